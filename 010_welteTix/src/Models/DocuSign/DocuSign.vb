' Plain data types for a DocuSign exchange. A request bundles order, account and client
' identifiers with the documents and signers to send, and Accounts returns a list of accounts,
' each with its own base URL.
Namespace Models.DocuSign
Public Class Document
    Public Property EncryptedWithKeyManager As String
    Public Property Pages As String
    Public Property Order As String
    Public Property DocumentId As String
    ''' <summary>
    ''' The file content travels as Base64 text, and page count and order are held as strings as
    ''' well.
    ''' </summary>
    Public Property DocumentBase64 As String
    Public Property Name As String


End Class
Public Class DocusignRequest
    Public Property orderID As String
    Public Property ccMasterID As Long
    Public Property emailAddress As String
    Public Property AccountID As String
    Public Property ClientID As Integer
    Public Property docs As List(Of Document)
    Public Property signers As List(Of Signer)

    ''' <summary>
    ''' This property is spelled baseurl in lowercase, while Account spells it baseURL.
    ''' </summary>
    Public Property baseurl As String
End Class
<Runtime.Serialization.DataContract()>
Public Class Accounts
    Inherits Response
    <Runtime.Serialization.DataMember()>
    Public Property accounts As List(Of Account)

End Class
<Runtime.Serialization.DataContract>
Public Class Account

    <Runtime.Serialization.DataMember()>
    Public Property AccountID As String
    <Runtime.Serialization.DataMember()>
    Public Property AccountName As String
    <Runtime.Serialization.DataMember()>
    Public Property baseURL As String

End Class


End Namespace
