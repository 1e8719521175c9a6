' Holds one tracked activity record for data binding or serialization. The class has no logic,
' only the properties; the nullable fields let a date, time or ID be absent rather than defaulted.
Imports welteTix.dalreZa
Imports System.Xml.Serialization
Imports IxmeFen
Imports Newtonsoft.Json
Imports System.Windows.Forms
Imports System.Net.Http.Headers
Imports System.Net.Http


Public Class TRACKACT

    Public Property TACTFILENO As String
    Public Property RECORDID As Guid
    Public Property ISCRITICAL As Boolean
    Public Property TACTOPERNM As String
    Public Property TACTMANGNM As String
    Public Property TACTNAME As String
    Public Property TACTCODE As String
    Public Property TACTOPER() As Integer?
    ''' <summary>
    ''' Each nullable date is paired with a separate nullable integer time. Each of the three dates
    ''' also has a string display property that this class never derives from it.
    ''' </summary>
    Public Property TACTSTDATE() As Date?
    Public Property TACTSTTIME() As Integer?
    Public Property TACTNDDATE() As Date?
    Public Property TACTNDTIME() As Integer?
    Public Property TACTEDDATE() As Date?
    Public Property TACTEDTIME() As Integer?
    Public Property TACTELAPSD As String
    Public Property TACTMANGER() As Integer?
    Public Property TACTNOTES() As String
    Public Property TACTSTDATEDisplay As String
    Public Property TACTNDDATEDisplay As String
    Public Property TACTEDDATEDisplay As String

End Class
