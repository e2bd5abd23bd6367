<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUndo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRedo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTrimming = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAutoTrim = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTiltH = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTiltV = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuEllipse = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSmoothing = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCenterLineH = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCenterLineV = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSetting = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSettingRatio = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSettingAuto = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOption = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVersion = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGradeup = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.picPreview = New System.Windows.Forms.PictureBox()
        Me.MainCanvas = New draritro.trimde.MainCanvas()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuEdit, Me.mnuTrimming, Me.mnuSetting, Me.mnuHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(984, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuSave, Me.ToolStripSeparator1, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Text = "ファイル(&F)"
        '
        'mnuOpen
        '
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnuOpen.Text = "開く(&O)..."
        '
        'mnuSave
        '
        Me.mnuSave.Enabled = False
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuSave.Text = "保存(&S)..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Text = "終了(&X)"
        '
        'mnuEdit
        '
        Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUndo, Me.mnuRedo})
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Text = "編集(&E)"
        '
        'mnuUndo
        '
        Me.mnuUndo.Enabled = False
        Me.mnuUndo.Name = "mnuUndo"
        Me.mnuUndo.Text = "元に戻す(&U)"
        '
        'mnuRedo
        '
        Me.mnuRedo.Enabled = False
        Me.mnuRedo.Name = "mnuRedo"
        Me.mnuRedo.Text = "やり直し(&R)"
        '
        'mnuTrimming
        '
        Me.mnuTrimming.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAutoTrim, Me.mnuTiltH, Me.mnuTiltV, Me.ToolStripSeparator2, Me.mnuEllipse, Me.mnuSmoothing, Me.mnuCenterLineH, Me.mnuCenterLineV})
        Me.mnuTrimming.Name = "mnuTrimming"
        Me.mnuTrimming.Text = "トリミング(&T)"
        '
        'mnuAutoTrim
        '
        Me.mnuAutoTrim.Enabled = False
        Me.mnuAutoTrim.Name = "mnuAutoTrim"
        Me.mnuAutoTrim.Text = "オートトリミング(&A)"
        '
        'mnuTiltH
        '
        Me.mnuTiltH.Enabled = False
        Me.mnuTiltH.Name = "mnuTiltH"
        Me.mnuTiltH.Text = "傾き補正(水平)(&H)"
        '
        'mnuTiltV
        '
        Me.mnuTiltV.Enabled = False
        Me.mnuTiltV.Name = "mnuTiltV"
        Me.mnuTiltV.Text = "傾き補正(垂直)(&V)"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'mnuEllipse
        '
        Me.mnuEllipse.CheckOnClick = True
        Me.mnuEllipse.Name = "mnuEllipse"
        Me.mnuEllipse.Text = "楕円形(&E)"
        '
        'mnuSmoothing
        '
        Me.mnuSmoothing.CheckOnClick = True
        Me.mnuSmoothing.Name = "mnuSmoothing"
        Me.mnuSmoothing.Text = "ぼかし(&B)"
        '
        'mnuCenterLineH
        '
        Me.mnuCenterLineH.CheckOnClick = True
        Me.mnuCenterLineH.Name = "mnuCenterLineH"
        Me.mnuCenterLineH.Text = "左右の中央ライン(&C)"
        '
        'mnuCenterLineV
        '
        Me.mnuCenterLineV.CheckOnClick = True
        Me.mnuCenterLineV.Name = "mnuCenterLineV"
        Me.mnuCenterLineV.Text = "上下の中央ライン(&L)"
        '
        'mnuSetting
        '
        Me.mnuSetting.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSettingRatio, Me.mnuSettingAuto, Me.mnuOption})
        Me.mnuSetting.Name = "mnuSetting"
        Me.mnuSetting.Text = "設定(&S)"
        '
        'mnuSettingRatio
        '
        Me.mnuSettingRatio.Name = "mnuSettingRatio"
        Me.mnuSettingRatio.Text = "トリミング比率の設定(&R)..."
        '
        'mnuSettingAuto
        '
        Me.mnuSettingAuto.Name = "mnuSettingAuto"
        Me.mnuSettingAuto.Text = "オートトリミング 比率設定(&A)..."
        '
        'mnuOption
        '
        Me.mnuOption.Name = "mnuOption"
        Me.mnuOption.Text = "オプション設定(&O)..."
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuVersion, Me.mnuGradeup})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Text = "ヘルプ(&H)"
        '
        'mnuVersion
        '
        Me.mnuVersion.Name = "mnuVersion"
        Me.mnuVersion.Text = "バージョン情報(&A)..."
        '
        'mnuGradeup
        '
        Me.mnuGradeup.Name = "mnuGradeup"
        Me.mnuGradeup.Text = "機能の追加(&G)..."
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 639)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(984, 22)
        Me.StatusStrip1.TabIndex = 3
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Spring = True
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picPreview
        '
        Me.picPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPreview.Dock = System.Windows.Forms.DockStyle.Right
        Me.picPreview.Location = New System.Drawing.Point(744, 24)
        Me.picPreview.Name = "picPreview"
        Me.picPreview.Size = New System.Drawing.Size(240, 615)
        Me.picPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPreview.TabIndex = 2
        Me.picPreview.TabStop = False
        '
        'MainCanvas
        '
        Me.MainCanvas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainCanvas.Location = New System.Drawing.Point(0, 24)
        Me.MainCanvas.Name = "MainCanvas"
        Me.MainCanvas.Size = New System.Drawing.Size(744, 615)
        Me.MainCanvas.TabIndex = 1
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "画像ファイル (*.jpg;*.jpeg;*.png)|*.jpg;*.jpeg;*.png"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "jpg"
        Me.SaveFileDialog1.Filter = "JPEG ファイル (*.jpg)|*.jpg"
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(984, 661)
        Me.Controls.Add(Me.MainCanvas)
        Me.Controls.Add(Me.picPreview)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "trimde"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUndo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRedo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTrimming As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAutoTrim As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTiltH As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTiltV As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuEllipse As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSmoothing As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCenterLineH As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCenterLineV As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSettingRatio As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSettingAuto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOption As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuVersion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGradeup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents picPreview As System.Windows.Forms.PictureBox
    Friend WithEvents MainCanvas As draritro.trimde.MainCanvas
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
