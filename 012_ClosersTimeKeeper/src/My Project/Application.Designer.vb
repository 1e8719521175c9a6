Namespace My
    ' The program's start (MyType WindowsForms): it opens Main and ends when Main closes; the
    ' settings (Location, UserName) are saved on the way out.
    Partial Friend Class MyApplication
        <Global.System.Diagnostics.DebuggerStepThrough()>
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThrough()>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Closers_Time_Keeper.Main
        End Sub
    End Class
End Namespace
