Namespace My
    ' The program's start (MyType WindowsForms): it opens CplJacketsForm and ends when it closes.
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
            ' Under Mono, WCF clients first made on several threads at once can fail while Mono reads
            ' their configuration (a NullReferenceException in its ConfigUtil). A file's page makes three
            ' at once (WebBrowserControl), so one is made here first; it opens no connection.
            Using warmUp As New Global.welteTix.WCFAtoms.WCFAtomsClient("BasicHttpBinding_IWCFAtoms")
            End Using
            Me.MainForm = Global.ccCplJackets.CplJacketsForm
        End Sub
    End Class
End Namespace
