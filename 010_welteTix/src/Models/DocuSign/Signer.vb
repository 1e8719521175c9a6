' Plain class holding a signer's email, name, recipient ID and signing group, with no data
' contract attributes.
Namespace Models.DocuSign
Public Class Signer
    Public Property SigningGroupId As String
    Public Property Email As String
    Public Property Name As String
    Public Property RecipientId As String
End Class
End Namespace
