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
