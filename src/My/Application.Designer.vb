Namespace My

    ''' <summary>
    ''' MainForm を開き、終了時に My.Settings を保存する。
    ''' </summary>
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        ''' <summary>
        ''' Mono は変更されていない設定を空の値で保存し、次の起動でその空の値が使われるので、
        ''' 保存の前にすべての設定を値ごと書き込む対象にする。
        ''' </summary>
        Private Sub MyApplication_Shutdown(sender As Object, e As Global.System.EventArgs) Handles Me.Shutdown
            For Each value As Global.System.Configuration.SettingsPropertyValue In My.Settings.PropertyValues
                value.PropertyValue = value.PropertyValue
            Next
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.draritro.trimde.MainForm
        End Sub
    End Class

End Namespace
