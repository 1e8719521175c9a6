''' <summary>
''' Plain holder with no data-contract attributes. It carries a token, identity fields, notes text,
''' a List of Long named docs and a type string.
''' </summary>
Public Class TWNotesDocumentsRequest

    Public Property jwtToken As String
    Public Property emailID As String
    Public Property ClientNo As String
    Public Property ClientID As Int16
    Public Property FileNo As String
    Public Property orderID As String
    Public Property Notes As String
    Public Property docs As List(Of Long)
    Public Property Type As String
    Public Property ccMasterID As Long

End Class
