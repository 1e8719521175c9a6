' Base Telerik form that gives each derived form the shared FileInfo singleton.
Option Strict On
Option Explicit On


Imports IxmeFen.FileInfo

Public Class FormBase
    Inherits Telerik.WinControls.UI.RadForm

    Public ReadOnly Property FileInfoInstance As FileInfo
        Get
            Return FileInfo.Instance
        End Get
    End Property

End Class
