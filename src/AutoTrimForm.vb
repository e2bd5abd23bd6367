''' <summary>
''' On load, titles the window and shows the saved top and face ratios.
''' </summary>
Public Class AutoTrimForm
    Private Sub AutoTrimForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = MainForm.AppTitle & " - オートトリミング 比率設定"
        ' A saved value outside the control's Minimum–Maximum range makes this assignment throw.
        Me.nudTop.Value = My.Settings.AutoTop
        Me.nudFace.Value = My.Settings.AutoFace
    End Sub

End Class
