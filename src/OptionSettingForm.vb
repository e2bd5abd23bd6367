''' <summary>
''' Loads the saved options from My.Settings into the dialog's controls and writes them back only
''' when OK is clicked. Panel1's back colour holds the working background colour, and its change
''' handler keeps the RGB label in step. The quality number box and trackbar mirror each other
''' through their handlers.
''' </summary>
Public Class OptionSettingForm

    Private Sub OptionSettingForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Text = MainForm.AppTitle & " - オプション設定"
        ' An exception here is swallowed, so every control after the failing line keeps its
        ' designer value.
        Try
            Me.cbxFnameIchi.SelectedItem = My.Settings.FnameIchi

            Me.tbxFnameText.Text = My.Settings.FnameText
            If My.Settings.OutputSetting = True Then
                Me.rdbOutput.Checked = True
            Else
                Me.rdbOutput2.Checked = True
            End If

            If My.Settings.MovingLimit = True Then
                Me.rdbMovingLimit.Checked = True
            Else
                Me.rdbNoMovingLimit.Checked = True
            End If
            Me.Panel1.BackColor = My.Settings.BackColor
            ' This raises ValueChanged, which already moves the trackbar.
            Me.nudQuality.Value = My.Settings.OutputQuality
            Me.tkbQuality.Value = My.Settings.OutputQuality

            Me.cbxExif.Checked = My.Settings.CopyExif

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click

        If Me.rdbOutput.Checked = True Then
            My.Settings.OutputSetting = True

        Else
            My.Settings.OutputSetting = False

        End If

        My.Settings.FnameIchi = Me.cbxFnameIchi.SelectedItem
        My.Settings.FnameText = Me.tbxFnameText.Text

        ' Leaving rdbMovingLimit unchecked stores False; rdbNoMovingLimit is never read.
        My.Settings.MovingLimit = Me.rdbMovingLimit.Checked

        My.Settings.BackColor = Me.Panel1.BackColor

        My.Settings.OutputQuality = Me.nudQuality.Value

        My.Settings.CopyExif = Me.cbxExif.Checked

        ' Setting DialogResult on a modal form closes it.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub


    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        '背景設定ダイアログを設定
        Me.ColorDialog1.Color = My.Settings.BackColor
        If Me.ColorDialog1.ShowDialog() = DialogResult.OK Then
            Me.Panel1.BackColor = Me.ColorDialog1.Color
        End If
    End Sub

    Private Sub Panel1_BackColorChanged(sender As System.Object, e As System.EventArgs) Handles Panel1.BackColorChanged
        ' Each channel is padded to four characters, so R=5 shows as three spaces then 5.
        Me.Label2.Text = "( R , G , B ) = (" & Space(4 - Me.Panel1.BackColor.R.ToString.Length) & Me.Panel1.BackColor.R & " ," & Space(4 - Me.Panel1.BackColor.G.ToString.Length) & Me.Panel1.BackColor.G & " ," & Space(4 - Me.Panel1.BackColor.B.ToString.Length) & Me.Panel1.BackColor.B & " )"
    End Sub

    Private Sub nudQuality_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nudQuality.ValueChanged
        ' CInt turns the box's Decimal into the trackbar's Integer.
        Me.tkbQuality.Value = CInt(Me.nudQuality.Value)
    End Sub

    Private Sub tkbQuality_Scroll(sender As System.Object, e As System.EventArgs) Handles tkbQuality.Scroll
        ' Scroll fires only when the user drags, and the ValueChanged it causes writes back the
        ' same value, so the two handlers do not loop.
        Me.nudQuality.Value = Me.tkbQuality.Value
    End Sub
End Class
