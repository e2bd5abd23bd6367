''' <summary>
''' Lets the user pick a trimming size set and an optional fixed side length, editing the Settings
''' object given to the constructor. Load copies its values into the controls, the checkbox and
''' radio handlers keep only the text box for the chosen fixed side enabled, and OK checks the
''' input, writes it back, saves it with SaveDefault and closes the dialog. flgLoaded keeps the
''' radio handlers idle until Load has filled every control.
''' </summary>
Public Class SettingForm
    Dim orgSettings As Settings 'もともとの設定値
    ''' <summary>
    ''' Stays False if Load throws, so the radio handlers then never act.
    ''' </summary>
    Dim flgLoaded As Boolean = False

    ''' <summary>
    ''' With orgSettings left as Nothing, Load's first read throws inside its Try and the controls
    ''' keep their designer values.
    ''' </summary>
    Public Sub New()
        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        orgSettings = Nothing
    End Sub

    Public Sub New(ByVal _settings As Settings)
        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        orgSettings = _settings
    End Sub

    Private Sub SettingForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'フォームが表示されるときの処理
        Me.Text = MainForm.AppTitle & " - トリミング比率の設定"

        Try
            SizeSelector1.LoadSizeSet(orgSettings.PhotoSizeSet.Name)
            ' FixedSizeDirection True means the width is fixed.
            rdbFixedWidth.Checked = orgSettings.FixedSizeDirection
            rdbFixedHeight.Checked = Not orgSettings.FixedSizeDirection
            ' Changing Checked here raises cbxFixedSize_CheckedChanged, which has no flgLoaded
            ' guard and sets the enabled states from the radio values just loaded.
            cbxFixedSize.Checked = orgSettings.FixedSizeFlag
            tbxFixedWidth.Text = orgSettings.FixedSizeWidth.ToString
            tbxFixedHeight.Text = orgSettings.FixedSizeHeight.ToString

            ' Set last, so the radio handlers ignore the Checked changes made above.
            flgLoaded = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        'OKボタンがクリックされたときの処理'
        If IsNothing(SizeSelector1.SelectedSizeSet) Then
            MsgBox("トリミング比率を選択してください。", vbOKOnly + vbExclamation, MainForm.AppTitle)
            Return
        End If
        ' Both sizes are read before any field changes, so text that is no number changes nothing.
        Dim fixedWidth, fixedHeight As Integer
        ' OrElse skips the height parse once the width fails, so "12a" in the width box stops
        ' here.
        If Not Integer.TryParse(tbxFixedWidth.Text, fixedWidth) OrElse Not Integer.TryParse(tbxFixedHeight.Text, fixedHeight) Then
            MsgBox("サイズには数値を入力してください。", vbOKOnly + vbExclamation, MainForm.AppTitle)
            Return
        End If

        orgSettings.PhotoSizeSet = SizeSelector1.SelectedSizeSet
        orgSettings.FixedSizeFlag = cbxFixedSize.Checked
        orgSettings.FixedSizeDirection = rdbFixedWidth.Checked
        orgSettings.FixedSizeWidth = fixedWidth
        orgSettings.FixedSizeHeight = fixedHeight
        SaveDefault(orgSettings) 'デフォルト設定の保存
        ' Assigning DialogResult closes the modal dialog; the early Returns above keep it open.
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Unchecked disables both radios and both boxes; checked with height selected enables only the
    ''' height box, otherwise only the width box.
    ''' </summary>
    Private Sub cbxFixedSize_CheckedChanged(sender As Object, e As EventArgs) Handles cbxFixedSize.CheckedChanged
        rdbFixedHeight.Enabled = cbxFixedSize.Checked
        rdbFixedWidth.Enabled = cbxFixedSize.Checked

        If cbxFixedSize.Checked = False Then
            tbxFixedHeight.Enabled = cbxFixedSize.Checked
            tbxFixedWidth.Enabled = cbxFixedSize.Checked
        Else
            If rdbFixedHeight.Checked = True Then
                tbxFixedHeight.Enabled = cbxFixedSize.Checked
                tbxFixedWidth.Enabled = Not (cbxFixedSize.Checked)
            Else
                tbxFixedHeight.Enabled = Not (cbxFixedSize.Checked)
                tbxFixedWidth.Enabled = cbxFixedSize.Checked
            End If
        End If
    End Sub

    'サイズの固定方向が変わったとき
    Private Sub rdbFixedWidth_CheckedChanged(sender As Object, e As EventArgs) Handles rdbFixedWidth.CheckedChanged
        ' Switching sides raises this and the height handler; both apply the same rule, so their
        ' order does not matter.
        If flgLoaded = False Then Return

        If rdbFixedHeight.Checked = True Then
            tbxFixedHeight.Enabled = cbxFixedSize.Checked
            tbxFixedWidth.Enabled = Not (cbxFixedSize.Checked)
        Else
            tbxFixedHeight.Enabled = Not (cbxFixedSize.Checked)
            tbxFixedWidth.Enabled = cbxFixedSize.Checked
        End If
    End Sub

    Private Sub rdbFixedHeight_CheckedChanged(sender As Object, e As EventArgs) Handles rdbFixedHeight.CheckedChanged
        If flgLoaded = False Then Return

        If rdbFixedHeight.Checked = True Then
            tbxFixedHeight.Enabled = cbxFixedSize.Checked
            tbxFixedWidth.Enabled = Not (cbxFixedSize.Checked)
        Else
            tbxFixedHeight.Enabled = Not (cbxFixedSize.Checked)
            tbxFixedWidth.Enabled = cbxFixedSize.Checked
        End If
    End Sub


End Class
