''' <summary>
''' Gathers the inputs for a search by file number. emailID, additionalNotificationEmail,
''' credentials and the storage ID list stay Nothing until set, unlike the empty-string defaults on
''' the other string properties.
''' </summary>
Public Class WCRequestSearchByFileNo
    Public Property FileNo As String = String.Empty
    Public Property ClientNo As String = String.Empty
    Public Property searchType As Integer = 0
    Public Property searchTypeString As String = String.Empty
    Public Property NeededBy As Date
    Public Property Notes As String = String.Empty
    Public Property User As String = String.Empty
    Public Property emailID As String
    Public Property credentials As WCCreds
    Public Property ccorderID As Integer
    Public Property optionalDocumentStorageID As List(Of Long)
    Public Property additionalNotificationEmail As String
End Class
