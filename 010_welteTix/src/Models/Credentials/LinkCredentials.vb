' Data contracts for credential traffic: a user name and password pair, requests to validate a
' user or reset a password by email, and responses that carry a result, validation errors and a
' text description. Each member is marked DataMember so it takes part in serialization.
Imports System.Runtime.Serialization

Namespace Models.Credentials
<DataContract()>
Public Class LinkCredentials
	<DataMember()>
	Public Property userName As String
	<DataMember()>
	Public Property userPassword As String
End Class
<DataContract()>
Public Class StoredCredentialResponse
	<DataMember()>
	Public Property Result As Integer = 0
	<DataMember()>
	Public Property Credential As ccLink.tblCollaborationUserCredential
	<DataMember()>
	Public Property Errors As ValidationErrors
	<DataMember()>
	Public Property ErrorDescription As String = String.Empty
End Class
<DataContract()>
Public Class ResetPasswordByEmailResponse
	<DataMember()>
	Public Property success As Boolean
	<DataMember()>
	Public Property password As String
	<DataMember()>
	Public Property errorMessage As String
End Class
<DataContract()>
Public Class ResetPasswordByEmailRequest
	<DataMember()>
	Public Property userEmailAddress As String
	<DataMember()>
	Public Property Password As String
End Class
<DataContract()>
Public Class UserValidationResponse
	<DataMember()>
	Public Property Result As Result
	<DataMember()>
	Public Property Errors As ValidationErrors
	<DataMember()>
	Public Property ErrorDescription As String = String.Empty
End Class
<DataContract()>
Public Class CredentialsResults
	<DataMember()>
	Public Property Creds As LinkCredentials
	<DataMember()>
	Public Property Results As CredsResult
End Class
<DataContract()>
Public Class UserValidateRequest
	<DataMember()>
	Public Property EmailID As String = String.Empty
	<DataMember()>
	Public Property Password As String = String.Empty
End Class
End Namespace
