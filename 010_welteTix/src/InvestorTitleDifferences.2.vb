Imports welteTix.Constants
Imports welteTix.Repository
Imports welteTix.ccLink
Imports welteTix.Helpers
Imports welteTix.ModCalculation
Imports welteTix.Model
Imports welteTix.ModConstants
Imports welteTix.Settings
Imports System.Net.WebRequestMethods
Imports welteTix.Utility
Imports welteTix.ModString
Imports DTI.ImageMan
Imports welteTix.Forms
Imports System.Data.SqlClient
Imports IxmeFen
Imports welteTix.Modules
Imports Telerik.WinControls
Imports welteTix.Constants.Enums
Imports welteTix.TelteNex
Imports followUpBoss


Partial Public Class InvestorTitleDifferences
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Whitespace-only input also comes back as "".
    ''' </summary>
    Private Function Trims(val As String) As String
        ' VB string = treats Nothing as equal to "", so null and empty both return "" here and
        ' Trim is never called on Nothing.
        If val = Nothing Then Return ""
        Return val.Trim
    End Function

    Private Sub uxAcceptChanges_MouseMove(sender As Object, e As MouseEventArgs) Handles uxAcceptChanges.MouseMove

    End Sub

End Class
