' Fetches and saves a user's stored partner credentials through a web service, sending requests
' with Helper.SendBrariZaWebRequest and decoding the JSON replies. GetStoredCredentials always
' returns an object whose Credential is non-null, which SaveStoredCredentials needs because it
' reads that object's fields to build the save request. Both methods send the partner "PropLogix"
' as "ProLienSearch".
Imports welteTix.Models.Credentials
Imports dalreZa.CompanyOptions
Imports System.Web.Script.Serialization
Imports Newtonsoft.Json

Public Class APIFunctions
    Public Const GetDocumentConfig As String = "CCData\GetDocumentConfig?"

    Public Shared Function GetStoredCredentials(ByVal clientId As Integer, ByVal creds As LinkCredentials, ByVal partner As String) As StoredCredentialResponse
        Dim jsSerializer As JavaScriptSerializer = New JavaScriptSerializer()
        Dim responseCredentials As StoredCredentialResponse = New StoredCredentialResponse
        responseCredentials.Credential = New ccLink.tblCollaborationUserCredential()
        responseCredentials.Result = 1

        If partner = "PropLogix" Then
            partner = "ProLienSearch"
        End If

        jsSerializer.MaxJsonLength = Int32.MaxValue
        ' Only the email is passed through Uri.EscapeDataString, so characters such as @ or +
        ' survive the query string; partner and clientId are appended as they are.
        Dim responsestring As String = Helper.SendBrariZaWebRequest(WebMethods.GETMethod, "user/getstoredcredentials?emailaddress=" + Uri.EscapeDataString(creds.userName) + "&collabAgentName=" + partner + "&ClientID=" & clientId, "")
        ' The deserialized object replaces the default built above, so Result and Credential now
        ' come only from the reply.
        responseCredentials = jsSerializer.Deserialize(Of StoredCredentialResponse)(responsestring)

        ' Ensure Credential isn't null
        If responseCredentials.Credential Is Nothing Then
            responseCredentials.Credential = New ccLink.tblCollaborationUserCredential()
        End If

        Return responseCredentials
    End Function

    Public Shared Function SaveStoredCredentials(ByVal clientId As Integer, ByVal creds As LinkCredentials, ByVal credsCollab As StoredCredentialResponse, ByVal partner As String) As Boolean
        Dim apiresponse As Response
        Dim returnCredentials As StoredCredentialResponse = New StoredCredentialResponse
        Dim returnMessage As Boolean = False
        Try
            Dim Account = partner
            If partner = "PropLogix" Then
                partner = "ProLienSearch"
            End If
            ' credsCollab.Credential must not be null here; a null raises an exception that the
            ' Catch below turns into a message box and a False result.
            Dim user = New With {.emailaddress = creds.userName, .userid = credsCollab.Credential.CollabUserName, .pwd = credsCollab.Credential.CollabPassword, .collabAgentName = partner, .APIKey = credsCollab.Credential.APIKey, .ClientID = clientId}
            Dim returnstring As String = Helper.SendBrariZaWebRequest(WebMethods.POSTMethod, "user/SaveCredentials", JsonConvert.SerializeObject(user))
            apiresponse = JsonConvert.DeserializeObject(Of Response)(returnstring)
            If apiresponse.success = False Then

                MessageBox.Show(apiresponse.ErrorMessage, "SaveStoredCredentials")

            Else

                returnMessage = True

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, "SaveStoredCredentials")
        End Try
        ' True only when the service reported success; every other outcome, reported or thrown,
        ' has already been shown to the user.
        Return returnMessage

    End Function
End Class
