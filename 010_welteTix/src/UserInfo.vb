' Collects a user name (used as the email address), first name and last name for a new account,
' with the names prefilled from the current branch's friendly name. The caller must set dataPath,
' clientNo and credsResult, with its Creds, before the form loads, because Load reads them. On
' submit, the code first checks for an existing local user, then POSTs a JSON request to the API.
' It writes the outcome into the shared credsResult and hides the form so the caller can read that
' result.
Imports welteTix.Classes
Imports System.Web.Script.Serialization
Public Class UserInfo

    Public dataPath As String = String.Empty
    Public clientNo As String = String.Empty
    ''' <summary>
    ''' Result object shared with the caller; every exit path of the create handler sets Results and
    ''' Creds.userName before hiding.
    ''' </summary>
    Public credsResult As Models.Credentials.CredentialsResults = Nothing

    Private Sub UserInfo_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Strips everything from the last "\DATA\" (any case) onward, so "C:\Office\Data\Files"
        ' gives branch path "C:\Office\". dataPath must contain that segment, or LastIndexOf
        ' returns -1 and Substring throws.
        Dim branch As dalreZa.Branches.Branch = dalreZa.Branches.GetCurrentByPath(dataPath.Substring(0, dataPath.ToUpper.LastIndexOf("\DATA\")) & "\")
        uxUserName.Text = credsResult.Creds.userName
        Dim names As String() = branch.EmailFriendlyName.Split(" "c)
        Select Case names.Count
            Case 0
                uxFirstName.Text = String.Empty
                uxLastName.Text = String.Empty
            Case 1
                uxFirstName.Text = names(0)
                uxLastName.Text = String.Empty
            ' Only the first two space-separated words are used, so "Mary Ann Smith" gives first
            ' name Mary and last name Ann.
            Case Else
                uxFirstName.Text = names(0)
                uxLastName.Text = names(1)
        End Select
    End Sub

    Private Sub uxCreateAccount_Click(sender As Object, e As EventArgs) Handles uxCreateAccount.Click
        If uxUserName.Text.Trim = String.Empty OrElse
           uxFirstName.Text.Trim = String.Empty OrElse
           uxLastName.Text.Trim = String.Empty Then
            MessageBox.Show("All fields must be completed.")
            Exit Sub
        End If
        Dim credsResp As New Response
        Try
            ' An existing active user short-circuits the web call: the result becomes
            ' AlreadyExists with no password, and the form hides without any message.
            Dim exists As Boolean = Credentials.DoesActiveUserExist(uxUserName.Text.Trim())
            If exists = True Then
                credsResult.Results = Models.Credentials.CredsResult.AlreadyExists
                credsResult.Creds.userName = uxUserName.Text.Trim()
                credsResult.Creds.userPassword = String.Empty
                Me.Hide()
                Exit Sub
            End If

            Dim webRequest As System.Net.WebRequest
            webRequest = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("user/sponsorSettlementAgent"))
            webRequest.Method = "POST"
            ' Timeout is in milliseconds, so 60000 means the call waits up to one minute.
            webRequest.Timeout = 60000
            webRequest.ContentType = "application/json"

            Dim setAgent As New SettlementAgentRequest
            setAgent.clientNo = clientNo
            setAgent.emailAddress = uxUserName.Text.Trim
            setAgent.firstName = uxFirstName.Text.Trim
            setAgent.lastName = uxLastName.Text.Trim
            Dim serializer As JavaScriptSerializer = New JavaScriptSerializer()
            ' The same serializer also deserializes the response, so the raised limit applies to
            ' both directions.
            serializer.MaxJsonLength = Int32.MaxValue
            Dim jsonData As String = serializer.Serialize(setAgent)
            Dim requestBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(jsonData)
            ' The length is the UTF-8 byte count, not the character count, and it must be set
            ' before the request stream is opened.
            webRequest.ContentLength = CLng(requestBytes.Length)
            Using sStream As System.IO.Stream = webRequest.GetRequestStream()
                sStream.Write(requestBytes, 0, requestBytes.Length)
            End Using
            Dim webResponse As System.Net.WebResponse = webRequest.GetResponse()
            Using sr As System.IO.StreamReader = New System.IO.StreamReader(webResponse.GetResponseStream())
                Dim responseString As String = sr.ReadToEnd()
                credsResp = serializer.Deserialize(Of Response)(responseString)

            End Using

            If credsResp.success = False Then
                'S-22635 Indicate Results.Failure to calling method when failure occurs
                credsResult.Results = Models.Credentials.CredsResult.Failure
                credsResult.Creds.userName = uxUserName.Text.Trim
                credsResult.Creds.userPassword = String.Empty
                MessageBox.Show("Could not create Closers' Link Account" & vbCrLf & credsResp.ErrorMessage)
                Call HelperFunctions.SendFailedAuthentication(clientNo, uxUserName.Text.Trim(), String.Empty)
            Else
                credsResult.Results = Models.Credentials.CredsResult.Success
                credsResult.Creds.userName = uxUserName.Text.Trim
                ' On success the password is read from the response's ErrorMessage field and saved
                ' with the credentials under dataPath.
                credsResult.Creds.userPassword = credsResp.ErrorMessage
                Credentials.SaveLinkCredentials(credsResult.Creds, dataPath)
                'call this here in case it was previously blocked before we set them as a settlement agent
                HelperFunctions.DeleteFailedAuthentication(clientNo, credsResult.Creds.userName)

                MessageBox.Show("An email has been sent to " & credsResult.Creds.userName & ". Please change this password on the next screen.")
            End If
        Catch ex As Exception
            ' Any exception lands here, including timeouts and the WebException that GetResponse
            ' raises for HTTP error statuses.
            credsResult.Results = Models.Credentials.CredsResult.Failure
            credsResult.Creds.userName = uxUserName.Text.Trim
            credsResult.Creds.userPassword = String.Empty
            MessageBox.Show("Could not create Closers' Link Account" & vbCrLf & ex.Message)
            Call HelperFunctions.SendFailedAuthentication(clientNo, uxUserName.Text.Trim(), String.Empty)
        End Try
        ' Hiding rather than closing keeps the form instance alive, so the caller can still read
        ' credsResult.
        Me.Hide()

    End Sub
End Class
