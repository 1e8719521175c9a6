''' <summary>
''' Plain property bag with no serialization attributes that groups the client and master
''' identifiers, file, office, underwriter and policy references, login credentials, email, reason
''' and void type for one request.
''' </summary>
Public Class JALROVIOVoidCPLRequest
    Public Property ClientID As Integer
    Public Property ccMasterID As Long
    Public Property fileNo As String
    Public Property officeID As String
    Public Property UWCode As String
    Public Property policyNumber As String
    Public Property username As String
    Public Property password As String
    Public Property emailAddress As String
    Public Property reason As String
    Public Property voidType As String
End Class
