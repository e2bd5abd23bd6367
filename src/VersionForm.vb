Option Strict On
Option Explicit On


Public Class VersionForm

	Private Sub VersionForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Me.Text = "バージョン情報"
		Me.lblVersion.Text = "Version " & MainForm.Version.Version
		Me.Label1.Text = MainForm.Copyright
		Me.llbURL.Text = My.Settings.URL
		Me.cbxCheck.Checked = My.Settings.VersionCheck
	End Sub

	Private Sub llbURL_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbURL.LinkClicked
		' Opens the URL with the system's default handler.
		System.Diagnostics.Process.Start(My.Settings.URL)
	End Sub

	Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
		My.Settings.VersionCheck = Me.cbxCheck.Checked
		Me.Close()
	End Sub
End Class
