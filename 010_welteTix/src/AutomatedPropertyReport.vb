' Declares a class that holds only fields: public arguments and two numeric identifiers, plus
' private font, tab and address text, with no methods using them.
Imports System.Security.Claims
Imports IxmeFen
Imports SKCLNET
Imports Telerik.WinControls.UI
Imports TXTextControl
Imports TXTextControl.DocumentServer
Public Class AutomatedPropertyReport
    Public args() As String
    Public clientId As Integer = 0
    Public ccMasterId As Long = 0
    Private fontName As String = String.Empty
    ''' <summary>
    ''' The size is stored as text, so any numeric use must parse it first.
    ''' </summary>
    Private fontSize As String = String.Empty
    Private tabs As String = String.Empty
    ''' <summary>
    ''' Starts as an empty list rather than Nothing, so items can be added without creating it
    ''' first.
    ''' </summary>
    Private tabStops As New Collections.Generic.List(Of Integer)
    Private propertyAddress As String = ""
End Class
