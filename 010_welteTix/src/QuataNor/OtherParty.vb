' Keeps contact and licensing text for an additional party in nineteen unvalidated String
' properties, the same shape as the other party classes but its own type, so values cannot be
' assigned across without per-property copying.
Namespace QuataNor
''' <summary>
''' With this attribute, formatters can copy every backing field of the class, including each
''' property still left as Nothing.
''' </summary>
<Serializable()>
Public Class OtherParty
    Public Property ID As String
    Public Property Contact As String
    Public Property ContactTitle As String
    Public Property Description As String
    Public Property EmailAddress As String
    Public Property EmailAddress2 As String
    Public Property Address As String
    Public Property Address2 As String
    Public Property City As String
    Public Property State As String
    Public Property Zip As String
    Public Property Mobile As String
    Public Property Phone As String
    Public Property NMLSID As String
    Public Property STLicenseID As String
    Public Property ContactNMLSID As String
    Public Property ContactSTLicenseID As String
    Public Property InsuredClause As String
    Public Property AlphaID As String
End Class
End Namespace
