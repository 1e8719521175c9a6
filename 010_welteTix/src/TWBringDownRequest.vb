''' <summary>
''' Carries the fields of a TW bringdown request as plain auto-properties with no serialization
''' attributes. Numeric fields start at zero, dueDate at DateTime.MinValue and strings at Nothing
''' until they are set.
''' </summary>
Public Class TWBringDownRequest
    Public Property jwtToken As String
    Public Property ccMasterID As Long
    Public Property orderNumber As String
    Public Property emailID As String
    Public Property ClientID As Integer
    Public Property bringdownType As String
    Public Property dueDate As DateTime
    Public Property ProductID As Integer
    Public Property ProductName As String
    Public Property Buyers As String
    Public Property alertEmails As String
    Public Property Note As String
    Public Property CustomerRefno As String
    Public Property Status As String


End Class
