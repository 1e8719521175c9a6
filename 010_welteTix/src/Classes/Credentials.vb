' Manages the user name and password a branch uses with a remote user service. It reads them for
' the branch folder that contains a data path, checks them with the service, and opens a
' SetLinkCredentials dialog for first setup, login or password change when the check fails.
' ValidateUser and ChangeCredentials drive the flow by calling GetLinkCredentials, then
' AuthenticateLinkUser, then ShowCredentialsScreen; SaveLinkCredentials writes a pair back to the
' branch settings. The remote calls build their URL with APIFunctions.MakeRequestPath, exchange
' JSON through JavaScriptSerializer, and each sets the process-wide
' ServicePointManager.SecurityProtocol before sending. Exceptions are caught inside the methods
' and turned into default values, sometimes after a message box.
Imports System.Web.Script.Serialization
Imports System.IO
Imports System.Net
Imports System.Text
Imports welteTix.Models

Namespace Classes
    ''' <summary>
    ''' Holds only Shared members and keeps no state of its own; everything persistent lives in the
    ''' dalreZa branch settings or on the server.
    ''' </summary>
    Public Class Credentials

        ''' <summary>
        ''' Returns the stored credentials for the branch owning dataPath, or a pair of empty
        ''' strings when no branch matches or anything throws, so callers never get Nothing fields.
        ''' </summary>
        Public Shared Function GetLinkCredentials(dataPath As String) As Models.Credentials.LinkCredentials

            ' Empty strings are the signal AuthenticateLinkUser reads as "Initial User Setup", so
            ' this default must stay empty rather than Nothing.
            Dim results As New Models.Credentials.LinkCredentials() With {
                .userName = String.Empty,
                .userPassword = String.Empty
            }
            Try

                'strip data from path
                Dim branchPath As String = dataPath.Substring(0, dataPath.ToUpper.LastIndexOf("\DATA\")) & "\"
                Dim branch As dalreZa.Branches.Branch = dalreZa.Branches.GetCurrentByPath(branchPath)
                If branch Is Nothing Then
                    Return results
                End If
                ' An empty stored user name falls back to the branch email address; this changes
                ' only the in-memory branch object, which is not saved here.
                If branch.BrariZaUser = String.Empty Then
                    branch.BrariZaUser = branch.EmailAddress
                End If
                results.userName = branch.BrariZaUser
                'decrypt password
                Dim m As New ccData()
                ' Pairs with SaveLinkCredentials, which passes the user name as the second
                ' argument to Encrypt and stores both fields together, so the same name is
                ' supplied here.
                results.userPassword = m.Decrypt(branch.BrariZaPassword, branch.BrariZaUser)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "GetLinkCredentials")
            End Try

            Return results

        End Function


        ''' <summary>
        ''' Opens the credentials dialog modally and returns the dialog's own result flag; any
        ''' exception shows a message and yields False.
        ''' </summary>
        Public Shared Function ShowCredentialsScreen(clientNo As String, dataPath As String, creds As Models.Credentials.LinkCredentials, screenPurpose As Models.Credentials.CredentialsScreenPurpose) As Boolean

            Dim result As Boolean = False
            Try
                Using frm As New SetLinkCredentials() With {.dataPath = dataPath, .clientNo = clientNo, .creds = creds, .screenPurpose = screenPurpose}
                    frm.ShowDialog()
                    ' Read after ShowDialog returns but before the Using block disposes the form.
                    result = frm.result
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            Return result

        End Function


        ''' <summary>
        ''' Lets the user change credentials only when the currently stored ones pass
        ''' AuthenticateLinkUser; otherwise it explains why and returns False without opening the
        ''' dialog.
        ''' </summary>
        Public Shared Function ChangeCredentials(clientNo As String, dataPath As String) As Boolean

            Dim result As Boolean = False
            Dim creds As Models.Credentials.LinkCredentials = welteTix.Classes.Credentials.GetLinkCredentials(dataPath)
            Dim authResult As Models.Credentials.UserValidationResponse = welteTix.Classes.Credentials.AuthenticateLinkUser(creds)

            If authResult.Result = Models.Credentials.Result.Success Then
                result = welteTix.Classes.Credentials.ShowCredentialsScreen(clientNo, dataPath, creds, Models.Credentials.CredentialsScreenPurpose.ChangePassword)
            Else
                MessageBox.Show("You must have valid credentials in order to change them.")
            End If

            Return result

        End Function


        ''' <summary>
        ''' Sends to the server only when both fields are filled. With an empty user name it reports
        ''' "Initial User Setup"; with a name but no password it asks the server whether that user
        ''' is active, giving "Invalid Password" if so and "Initial User Setup" if not.
        ''' </summary>
        Public Shared Function AuthenticateLinkUser(creds As Models.Credentials.LinkCredentials) As Models.Credentials.UserValidationResponse

            Try

                ' ValidateUser matches these description strings to pick the dialog mode, so
                ' changing the wording here changes which screen opens.
                If creds.userName <> String.Empty AndAlso creds.userPassword <> String.Empty Then
                    Return UserValidate(creds)
                Else
                    Dim description As String = String.Empty
                    If creds.userName = String.Empty Then
                        description = "Initial User Setup"
                    Else
                        ' DoesActiveUserExist returns False on any network or parse error, which
                        ' lands in the "Initial User Setup" branch.
                        If DoesActiveUserExist(creds.userName) Then
                            description = "Invalid Password"
                        Else
                            description = "Initial User Setup"
                        End If
                    End If
                    Return New Models.Credentials.UserValidationResponse() With {
                        .Result = welteTix.Models.Credentials.Result.Failure,
                        .Errors = welteTix.Models.Credentials.ValidationErrors.InvalidUserCredentials,
                        .ErrorDescription = description
                    }
                End If

            Catch ex As Exception
                ' A Nothing creds throws on the property read above and ends here, as does any
                ' other exception; "Invalid User Credentials" is not the setup string, so
                ' ValidateUser opens the Login screen.
                Return New Models.Credentials.UserValidationResponse() With {
                        .Result = welteTix.Models.Credentials.Result.Failure,
                        .Errors = welteTix.Models.Credentials.ValidationErrors.InvalidUserCredentials,
                        .ErrorDescription = "Invalid User Credentials"
                    }
            End Try

        End Function


        ''' <summary>
        ''' Returns True at once when the stored credentials validate; otherwise shows the dialog in
        ''' a mode chosen from the failure and returns the dialog's result.
        ''' </summary>
        Public Shared Function ValidateUser(clientNo As String, dataPath As String) As Boolean

            Dim result As Boolean = False
            Try

                Dim creds As Models.Credentials.LinkCredentials = welteTix.Classes.Credentials.GetLinkCredentials(dataPath)
                Dim authenticationResult As Models.Credentials.UserValidationResponse = welteTix.Classes.Credentials.AuthenticateLinkUser(creds)
                If authenticationResult.Result = Models.Credentials.Result.Success Then
                    Return True
                End If

                Select Case authenticationResult.Errors
                    Case Models.Credentials.ValidationErrors.InvalidUserCredentials
                        ' Case-insensitive comparison against the description set in
                        ' AuthenticateLinkUser; any other description, including "Unknown Error"
                        ' from UserValidate, falls to Login.
                        If String.Compare(authenticationResult.ErrorDescription, "Initial User Setup", True) = 0 Then
                            result = welteTix.Classes.Credentials.ShowCredentialsScreen(clientNo, dataPath, creds, Models.Credentials.CredentialsScreenPurpose.InitialSetup)
                        Else
                            result = welteTix.Classes.Credentials.ShowCredentialsScreen(clientNo, dataPath, creds, Models.Credentials.CredentialsScreenPurpose.Login)
                        End If
                    ' Reached only when the server reports a non-success result with no error
                    ' code.
                    Case Models.Credentials.ValidationErrors.None
                        result = welteTix.Classes.Credentials.ShowCredentialsScreen(clientNo, dataPath, creds, Models.Credentials.CredentialsScreenPurpose.ChangePassword)
                    Case Else
                        'default to false
                        result = False
                End Select

            Catch ex As Exception
                'we failed to validate so default to false
            End Try
            Return result

        End Function


        ''' <summary>
        ''' Asks the server whether an active user exists for the address; the body must deserialize
        ''' as a JSON Boolean, and any failure shows a message and returns False.
        ''' </summary>
        Public Shared Function DoesActiveUserExist(userEmailAddress As String) As Boolean

            Dim results As Boolean = False

            Try

                Dim request As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("user/DoesActiveUserExist?userEmailAddress=" & Uri.EscapeDataString(userEmailAddress)))
                request.Method = "GET"
                ' Timeout is in milliseconds, so 60 * 1000 allows 60 seconds.
                request.Timeout = 60 * 1000
                request.ContentType = "application/json"

                ' This codeblock fixes problems with .Net and TLS 1.2 (the connection couldn't validate)
                System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls Or SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12 'apply policies

                ' Get the response.
                Dim serializer As New JavaScriptSerializer() With {.MaxJsonLength = Integer.MaxValue}

                Using sr As New IO.StreamReader(request.GetResponse().GetResponseStream())
                    ' Read the content.
                    Dim responseFromServer As String = sr.ReadToEnd
                    results = serializer.Deserialize(Of Boolean)(responseFromServer)
                End Using

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            Return results

        End Function


        ''' <summary>
        ''' Asks the server to start a password reset for the address; on failure a message is shown
        ''' and a freshly constructed, unfilled response is returned.
        ''' </summary>
        Public Shared Function ResetPasswordByEmail(userEmailAddress As String) As Models.Credentials.ResetPasswordByEmailResponse

            Dim results As New Models.Credentials.ResetPasswordByEmailResponse()

            Try

                Dim request As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("user/ResetPasswordByEmail?userEmailAddress=" & Uri.EscapeDataString(userEmailAddress)))
                request.Method = "GET"
                request.Timeout = 60 * 1000
                request.ContentType = "application/json"

                ' This codeblock fixes problems with .Net and TLS 1.2 (the connection couldn't validate)
                System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls Or SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12 'apply policies

                ' Get the response.
                Dim serializer As New JavaScriptSerializer() With {.MaxJsonLength = Integer.MaxValue}

                Using sr As New IO.StreamReader(request.GetResponse().GetResponseStream())
                    ' Read the content.
                    Dim responseFromServer As String = sr.ReadToEnd
                    results = serializer.Deserialize(Of Models.Credentials.ResetPasswordByEmailResponse)(responseFromServer)
                End Using

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            Return results

        End Function


        ''' <summary>
        ''' Posts the address and new password as a JSON body; errors are swallowed and the unfilled
        ''' response created below is returned.
        ''' </summary>
        Public Shared Function ResetPasswordByEmailFromUser(userEmailAddress As String, password As String) As Models.Credentials.ResetPasswordByEmailResponse

            Dim results As New Models.Credentials.ResetPasswordByEmailResponse()

            Try

                Dim request As New Models.Credentials.ResetPasswordByEmailRequest()
                request.userEmailAddress = userEmailAddress
                request.Password = password

                Dim api As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("user/ResetPasswordByEmailFromUser"))
                api.Method = "POST"
                api.Timeout = 60 * 1000
                api.ContentType = "application/json"

                ' This codeblock fixes problems with .Net and TLS 1.2 (the connection couldn't validate)
                System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls Or SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12 'apply policies

                ' Serialize the request
                Dim serializer As New JavaScriptSerializer() With {.MaxJsonLength = Integer.MaxValue}
                ' Property names of ResetPasswordByEmailRequest become the JSON keys the server
                ' receives.
                Dim postData As String = serializer.Serialize(request)

                ' Convert to byte array
                Dim postDataBytes() As Byte = Encoding.UTF8.GetBytes(postData)

                ' Set the content length of the request.
                api.ContentLength = postDataBytes.Length

                ' Get the request stream.
                Using sr As Stream = api.GetRequestStream()

                    ' Write the data to the request stream.
                    sr.Write(postDataBytes, 0, postDataBytes.Length)

                End Using

                ' Get the response.
                Using ssr As New IO.StreamReader(api.GetResponse().GetResponseStream())

                    ' Read the content.
                    Dim responseFromServer As String = ssr.ReadToEnd
                    ' Replaces the default response wholesale, so any field the server omits takes
                    ' the model's default.
                    results = serializer.Deserialize(Of Models.Credentials.ResetPasswordByEmailResponse)(responseFromServer)

                End Using

            Catch ex As Exception
            End Try
            Return results

        End Function


        ''' <summary>
        ''' Encrypts the password and stores it with the user name on the first branch whose Path
        ''' matches dataPath, then saves the whole settings object once.
        ''' </summary>
        Public Shared Sub SaveLinkCredentials(creds As Models.Credentials.LinkCredentials, dataPath As String)

            Dim encrypter As New ccData()
            Try
                Dim settings As dalreZa.Branches
                'strip data from path
                Dim branchPath As String
                ' Unlike GetLinkCredentials, a path without "\DATA\" is used unchanged, so a bare
                ' branch folder can be passed directly.
                Dim dataFolderIndex As Integer = dataPath.ToUpper.LastIndexOf("\DATA\")
                If dataFolderIndex <> -1 Then
                    branchPath = dataPath.Substring(0, dataFolderIndex) & "\"
                    dataPath = branchPath
                End If
                settings = dalreZa.Branches.GetSettings()
                For Each branch As dalreZa.Branches.Branch In settings.Branches.ToList
                    'use path to find branch setting and update it
                    If String.Compare(dataPath, branch.Path, True) = 0 Then
                        With branch
                            .BrariZaUser = creds.userName
                            .BrariZaPassword = encrypter.Encrypt(creds.userPassword, creds.userName)
                        End With
                        ' Saving inside the loop and exiting keeps it to one write and leaves any
                        ' later branch with the same path untouched.
                        dalreZa.Branches.SaveSettings(settings)
                        Exit For
                    End If
                Next
            Catch ex As Exception
                MessageBox.Show(ex.Message, "SaveLinkCredentials")
            End Try

        End Sub

        ''' <summary>
        ''' Validates the pair with the server; returns the prefilled failure ("Unknown Error") when
        ''' creds is Nothing or when the request, response or parse fails.
        ''' </summary>
        Public Shared Function UserValidate(creds As Models.Credentials.LinkCredentials) As Models.Credentials.UserValidationResponse

            Dim results As New Models.Credentials.UserValidationResponse() With {
                .Result = Models.Credentials.Result.Failure,
                .ErrorDescription = "Unknown Error",
                .Errors = welteTix.Models.Credentials.ValidationErrors.InvalidUserCredentials
            }
            If creds Is Nothing Then
                Return results
            End If

            Try
                ' The request must be sent to the server; AuthenticateLinkUser only calls this
                ' when both fields are filled.
                Dim request As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("User/Validate"))
                request.Method = "POST"
                request.Timeout = 60 * 1000
                request.ContentType = "application/json"

                ' This codeblock fixes problems with .Net and TLS 1.2 (the connection couldn't validate)
                System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls Or SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12 'apply policies

                ' The actual POST content.  Serialize the request
                Dim validateReq As New Models.Credentials.UserValidateRequest() With {.EmailID = creds.userName, .Password = creds.userPassword}
                Dim serializer As New JavaScriptSerializer() With {.MaxJsonLength = Integer.MaxValue}
                ' ContentLength below is set from the UTF-8 byte count, not the character count,
                ' so a password with "é" adds two bytes; it must be set before GetRequestStream is
                ' opened.
                Dim postData As String = serializer.Serialize(validateReq)

                ' Convert to byte array
                Dim postDataBytes() As Byte = Encoding.UTF8.GetBytes(postData)

                ' Set the content length of the request.
                request.ContentLength = postDataBytes.Length

                ' Get the request stream.
                Using sr As Stream = request.GetRequestStream()

                    ' Write the data to the request stream.
                    sr.Write(postDataBytes, 0, postDataBytes.Length)

                End Using

                ' Get the response.
                Using ssr As New IO.StreamReader(request.GetResponse().GetResponseStream())

                    ' Read the content.
                    Dim responseFromServer As String = ssr.ReadToEnd
                    ' The server's response fully replaces the prefilled failure, including Result
                    ' and Errors.
                    results = serializer.Deserialize(Of Models.Credentials.UserValidationResponse)(responseFromServer)

                End Using

            Catch ex As Exception

            End Try

            Return results

        End Function

    End Class

End Namespace
