<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class OptionSettingForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OptionSettingForm))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.rdbOutput2 = New System.Windows.Forms.RadioButton()
        Me.rdbOutput = New System.Windows.Forms.RadioButton()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.tbxFnameText = New System.Windows.Forms.TextBox()
        Me.cbxFnameIchi = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rdbNoMovingLimit = New System.Windows.Forms.RadioButton()
        Me.rdbMovingLimit = New System.Windows.Forms.RadioButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cbxExif = New System.Windows.Forms.CheckBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.nudQuality = New System.Windows.Forms.NumericUpDown()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.tkbQuality = New System.Windows.Forms.TrackBar()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.nudQuality, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tkbQuality, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(211, 288)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(103, 34)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(320, 288)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(103, 34)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox10)
        Me.TabPage5.Controls.Add(Me.GroupBox11)
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage5.Size = New System.Drawing.Size(418, 242)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "出力設定"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox10.Controls.Add(Me.Label28)
        Me.GroupBox10.Controls.Add(Me.rdbOutput2)
        Me.GroupBox10.Controls.Add(Me.rdbOutput)
        Me.GroupBox10.Location = New System.Drawing.Point(7, 110)
        Me.GroupBox10.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox10.Size = New System.Drawing.Size(400, 120)
        Me.GroupBox10.TabIndex = 13
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "出力先フォルダ"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(9, 29)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(200, 15)
        Me.Label28.TabIndex = 1
        Me.Label28.Text = "出力先フォルダに関する設定を行います。"
        '
        'rdbOutput2
        '
        Me.rdbOutput2.AutoSize = True
        Me.rdbOutput2.Location = New System.Drawing.Point(20, 84)
        Me.rdbOutput2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rdbOutput2.Name = "rdbOutput2"
        Me.rdbOutput2.Size = New System.Drawing.Size(282, 19)
        Me.rdbOutput2.TabIndex = 0
        Me.rdbOutput2.TabStop = True
        Me.rdbOutput2.Text = "前回出力した場所を、出力時の既定フォルダにします。"
        Me.rdbOutput2.UseVisualStyleBackColor = True
        '
        'rdbOutput
        '
        Me.rdbOutput.AutoSize = True
        Me.rdbOutput.Location = New System.Drawing.Point(20, 56)
        Me.rdbOutput.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rdbOutput.Name = "rdbOutput"
        Me.rdbOutput.Size = New System.Drawing.Size(363, 19)
        Me.rdbOutput.TabIndex = 0
        Me.rdbOutput.TabStop = True
        Me.rdbOutput.Text = "常に、開いた画像ファイルのある場所を、出力時の既定フォルダにします。"
        Me.rdbOutput.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox11.Controls.Add(Me.tbxFnameText)
        Me.GroupBox11.Controls.Add(Me.cbxFnameIchi)
        Me.GroupBox11.Controls.Add(Me.Label31)
        Me.GroupBox11.Controls.Add(Me.Label34)
        Me.GroupBox11.Controls.Add(Me.Label35)
        Me.GroupBox11.Location = New System.Drawing.Point(7, 8)
        Me.GroupBox11.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox11.Size = New System.Drawing.Size(400, 95)
        Me.GroupBox11.TabIndex = 13
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "出力ファイル名"
        '
        'tbxFnameText
        '
        Me.tbxFnameText.Location = New System.Drawing.Point(206, 54)
        Me.tbxFnameText.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tbxFnameText.Name = "tbxFnameText"
        Me.tbxFnameText.Size = New System.Drawing.Size(82, 23)
        Me.tbxFnameText.TabIndex = 2
        Me.tbxFnameText.Text = "_"
        '
        'cbxFnameIchi
        '
        Me.cbxFnameIchi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxFnameIchi.FormattingEnabled = True
        Me.cbxFnameIchi.Items.AddRange(New Object() {"後に", "前に"})
        Me.cbxFnameIchi.Location = New System.Drawing.Point(119, 54)
        Me.cbxFnameIchi.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cbxFnameIchi.Name = "cbxFnameIchi"
        Me.cbxFnameIchi.Size = New System.Drawing.Size(80, 23)
        Me.cbxFnameIchi.TabIndex = 1
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(296, 58)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(55, 15)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "を付ける。"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(20, 58)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(85, 15)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "元のファイル名の"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(17, 26)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(233, 15)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "出力する際のファイル名の既定値を設定します。"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(6, 5)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(426, 270)
        Me.TabControl1.TabIndex = 10
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage1.Size = New System.Drawing.Size(418, 242)
        Me.TabPage1.TabIndex = 5
        Me.TabPage1.Text = "動作設定"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 138)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox2.Size = New System.Drawing.Size(400, 71)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "背景色の設定"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(73, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 15)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Label2"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(285, 24)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(102, 34)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "色の変更"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(16, 22)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(37, 36)
        Me.Panel1.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.rdbNoMovingLimit)
        Me.GroupBox1.Controls.Add(Me.rdbMovingLimit)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 10)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(400, 120)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "範囲選択の制限"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(223, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "範囲選択時の制限に関する設定を行います。"
        '
        'rdbNoMovingLimit
        '
        Me.rdbNoMovingLimit.AutoSize = True
        Me.rdbNoMovingLimit.Location = New System.Drawing.Point(20, 84)
        Me.rdbNoMovingLimit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rdbNoMovingLimit.Name = "rdbNoMovingLimit"
        Me.rdbNoMovingLimit.Size = New System.Drawing.Size(317, 19)
        Me.rdbNoMovingLimit.TabIndex = 0
        Me.rdbNoMovingLimit.TabStop = True
        Me.rdbNoMovingLimit.Text = "画像からはみ出した部分も選択、および移動できるようにする。"
        Me.rdbNoMovingLimit.UseVisualStyleBackColor = True
        '
        'rdbMovingLimit
        '
        Me.rdbMovingLimit.AutoSize = True
        Me.rdbMovingLimit.Location = New System.Drawing.Point(20, 56)
        Me.rdbMovingLimit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rdbMovingLimit.Name = "rdbMovingLimit"
        Me.rdbMovingLimit.Size = New System.Drawing.Size(291, 19)
        Me.rdbMovingLimit.TabIndex = 0
        Me.rdbMovingLimit.TabStop = True
        Me.rdbMovingLimit.Text = "画像の範囲内のみを選択、および移動できるようにする。"
        Me.rdbMovingLimit.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.GroupBox9)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(418, 242)
        Me.TabPage2.TabIndex = 6
        Me.TabPage2.Text = "JPEG設定"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.cbxExif)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 111)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox3.Size = New System.Drawing.Size(404, 114)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Exif情報"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(115, 81)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(279, 15)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "撮影に使用した機器、撮影条件などが保持されています。"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(114, 60)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(275, 15)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "JPEG画像に埋め込まれた情報のことで、撮影した日時や"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 15)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Exif情報とは・・・"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(26, 51)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(0, 15)
        Me.Label7.TabIndex = 1
        '
        'cbxExif
        '
        Me.cbxExif.AutoSize = True
        Me.cbxExif.Checked = True
        Me.cbxExif.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbxExif.Location = New System.Drawing.Point(14, 26)
        Me.cbxExif.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cbxExif.Name = "cbxExif"
        Me.cbxExif.Size = New System.Drawing.Size(380, 19)
        Me.cbxExif.TabIndex = 0
        Me.cbxExif.Text = "元画像のExif情報をトリミングされた画像にも付加する（サムネイルは除く）"
        Me.cbxExif.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.nudQuality)
        Me.GroupBox9.Controls.Add(Me.Label26)
        Me.GroupBox9.Controls.Add(Me.Label30)
        Me.GroupBox9.Controls.Add(Me.tkbQuality)
        Me.GroupBox9.Location = New System.Drawing.Point(8, 10)
        Me.GroupBox9.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox9.Size = New System.Drawing.Size(404, 94)
        Me.GroupBox9.TabIndex = 3
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "出力画質"
        '
        'nudQuality
        '
        Me.nudQuality.Location = New System.Drawing.Point(342, 36)
        Me.nudQuality.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.nudQuality.Name = "nudQuality"
        Me.nudQuality.Size = New System.Drawing.Size(48, 23)
        Me.nudQuality.TabIndex = 3
        Me.nudQuality.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(300, 19)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(29, 15)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "高い"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(13, 20)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(29, 15)
        Me.Label30.TabIndex = 1
        Me.Label30.Text = "低い"
        '
        'tkbQuality
        '
        Me.tkbQuality.BackColor = System.Drawing.Color.White
        Me.tkbQuality.Location = New System.Drawing.Point(6, 34)
        Me.tkbQuality.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tkbQuality.Maximum = 100
        Me.tkbQuality.Name = "tkbQuality"
        Me.tkbQuality.Size = New System.Drawing.Size(324, 45)
        Me.tkbQuality.TabIndex = 2
        Me.tkbQuality.TickFrequency = 5
        Me.tkbQuality.Value = 95
        Me.nudQuality.Value = New Decimal(New Integer() {95, 0, 0, 0})
        '
        'OptionSettingForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(435, 335)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "OptionSettingForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "オプション設定"
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.nudQuality, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbQuality, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents rdbOutput2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbOutput As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents tbxFnameText As System.Windows.Forms.TextBox
    Friend WithEvents cbxFnameIchi As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rdbNoMovingLimit As System.Windows.Forms.RadioButton
    Friend WithEvents rdbMovingLimit As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cbxExif As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents nudQuality As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents tkbQuality As System.Windows.Forms.TrackBar
End Class
