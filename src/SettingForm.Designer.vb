<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingForm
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SettingForm))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tbxFixedWidth = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbxFixedHeight = New System.Windows.Forms.TextBox()
        Me.rdbFixedHeight = New System.Windows.Forms.RadioButton()
        Me.rdbFixedWidth = New System.Windows.Forms.RadioButton()
        Me.cbxFixedSize = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SizeSelector1 = New draritro.trimde.SizeSelector()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(191, 431)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(100, 35)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(297, 432)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 35)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'tbxFixedWidth
        '
        Me.tbxFixedWidth.Enabled = False
        Me.tbxFixedWidth.Location = New System.Drawing.Point(176, 54)
        Me.tbxFixedWidth.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tbxFixedWidth.Name = "tbxFixedWidth"
        Me.tbxFixedWidth.Size = New System.Drawing.Size(38, 23)
        Me.tbxFixedWidth.TabIndex = 2
        Me.tbxFixedWidth.Text = "300"
        Me.tbxFixedWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.tbxFixedWidth, "横幅")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.tbxFixedHeight)
        Me.GroupBox1.Controls.Add(Me.tbxFixedWidth)
        Me.GroupBox1.Controls.Add(Me.rdbFixedHeight)
        Me.GroupBox1.Controls.Add(Me.rdbFixedWidth)
        Me.GroupBox1.Controls.Add(Me.cbxFixedSize)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 283)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(386, 115)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "トリミングの設定"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(222, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Pixel"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(222, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Pixel"
        '
        'tbxFixedHeight
        '
        Me.tbxFixedHeight.Enabled = False
        Me.tbxFixedHeight.Location = New System.Drawing.Point(176, 79)
        Me.tbxFixedHeight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tbxFixedHeight.Name = "tbxFixedHeight"
        Me.tbxFixedHeight.Size = New System.Drawing.Size(38, 23)
        Me.tbxFixedHeight.TabIndex = 2
        Me.tbxFixedHeight.Text = "400"
        Me.tbxFixedHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rdbFixedHeight
        '
        Me.rdbFixedHeight.AutoSize = True
        Me.rdbFixedHeight.Enabled = False
        Me.rdbFixedHeight.Location = New System.Drawing.Point(43, 79)
        Me.rdbFixedHeight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rdbFixedHeight.Name = "rdbFixedHeight"
        Me.rdbFixedHeight.Size = New System.Drawing.Size(97, 19)
        Me.rdbFixedHeight.TabIndex = 1
        Me.rdbFixedHeight.Text = "高さを指定する"
        Me.rdbFixedHeight.UseVisualStyleBackColor = True
        '
        'rdbFixedWidth
        '
        Me.rdbFixedWidth.AutoSize = True
        Me.rdbFixedWidth.Checked = True
        Me.rdbFixedWidth.Enabled = False
        Me.rdbFixedWidth.Location = New System.Drawing.Point(43, 54)
        Me.rdbFixedWidth.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rdbFixedWidth.Name = "rdbFixedWidth"
        Me.rdbFixedWidth.Size = New System.Drawing.Size(101, 19)
        Me.rdbFixedWidth.TabIndex = 1
        Me.rdbFixedWidth.TabStop = True
        Me.rdbFixedWidth.Text = "横幅を指定する"
        Me.rdbFixedWidth.UseVisualStyleBackColor = True
        '
        'cbxFixedSize
        '
        Me.cbxFixedSize.AutoSize = True
        Me.cbxFixedSize.Location = New System.Drawing.Point(21, 27)
        Me.cbxFixedSize.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cbxFixedSize.Name = "cbxFixedSize"
        Me.cbxFixedSize.Size = New System.Drawing.Size(150, 19)
        Me.cbxFixedSize.TabIndex = 0
        Me.cbxFixedSize.Text = "出力するサイズを固定する"
        Me.cbxFixedSize.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.SizeSelector1)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(409, 413)
        Me.Panel1.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(14, 14)
        Me.Label6.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(202, 28)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "トリミング比率の設定"
        '
        'SizeSelector1
        '
        Me.SizeSelector1.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SizeSelector1.Location = New System.Drawing.Point(14, 47)
        Me.SizeSelector1.Margin = New System.Windows.Forms.Padding(5)
        Me.SizeSelector1.Name = "SizeSelector1"
        Me.SizeSelector1.Size = New System.Drawing.Size(380, 227)
        Me.SizeSelector1.TabIndex = 4
        '
        'SettingForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(409, 479)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "SettingForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "トリミング比率の設定"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbxFixedHeight As System.Windows.Forms.TextBox
    Friend WithEvents tbxFixedWidth As System.Windows.Forms.TextBox
    Friend WithEvents rdbFixedHeight As System.Windows.Forms.RadioButton
    Friend WithEvents rdbFixedWidth As System.Windows.Forms.RadioButton
    Friend WithEvents cbxFixedSize As System.Windows.Forms.CheckBox
    Friend WithEvents SizeSelector1 As SizeSelector
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label6 As Label
End Class
