''' <summary>
''' Brings the program back in front after a sign-in in the browser (the email code calls it with
''' the process's main window handle). Done with WinForms: the form that owns the handle is
''' activated; False when no form of this program has it.
''' </summary>
Public Class BrowserUi

    Public Shared Function SetForegroundWindow(ByVal hWnd As IntPtr) As Boolean
        Dim target As Control = Control.FromHandle(hWnd)
        If target Is Nothing Then Return False
        target.FindForm().Activate()
        Return True
    End Function

End Class
