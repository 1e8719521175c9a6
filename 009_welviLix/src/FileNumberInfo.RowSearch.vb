' Holds a Telerik grid search row reference for this user control.
Imports System.ComponentModel

Partial Public Class FileNumberInfo
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' WithEvents lets this class's methods handle the row's events through Handles clauses.
    ''' </summary>
    Private WithEvents _rowSearch As Telerik.WinControls.UI.GridViewSearchRowInfo


End Class
