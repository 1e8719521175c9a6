Public Class SDNSearchRequest
    Public Property ccMasterID As Long
    Public Property ClientID As Short
    Public Property fileNo As String
    Public Property officeID As String
    Public Property underwriterCode As String
    Public Property emailAddress As String
    ''' <summary>
    ''' Both lists start as Nothing until assigned; check before enumerating them.
    ''' </summary>
    Public Property includeParties As List(Of String)
    Public Property otherNames As List(Of String)
End Class

''' <summary>
''' One party of RennoMexPatriotSearch's grid: a buyer, seller or lender of the file, or a name the
''' user added (Type "Other"). The selected ones are sent in the search request.
''' </summary>
Public Class Parties
    Public Property Selected As Boolean
    Public Property Type As String
    Public Property FirstName As String
    Public Property MiddleName As String
    Public Property LastName As String
    Public Property FullName As String
End Class
