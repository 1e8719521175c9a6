' Wraps calls to a remote JSON web API. Each request method builds a message object, serializes it
' with Newtonsoft.Json and posts it through SendHttpRequest, which returns either a useful payload
' or a string beginning with "ERROR". SendHttpRequest unwraps two reply shapes, a Success/Message
' envelope and a token reply marked by TokenType, so callers get bare text. GetAuthorization
' obtains a bearer token that the caller then passes to GetFileToken for the Authorization header,
' while CreatePandoDatabase posts without one. The remaining classes are plain message shapes
' whose property names become the JSON field names.
Imports System.IO
Imports System.Net
Imports Newtonsoft.Json

Namespace QuataNor
Public Class Pando

    ''' <summary>
    ''' GetFileToken reads indexes 1 and 2, so this array needs at least three elements before that
    ''' call.
    ''' </summary>
    Public args As String()
    ''' <summary>
    ''' Passed with args(2) to CcMasterDAL in GetFileToken.
    ''' </summary>
    Public dbEngine As DbRoutines

    ''' <summary>
    ''' An empty user name or password returns at once with no request sent. On success the string
    ''' SendHttpRequest returns, which is the bare token once a TokenType reply is unwrapped, is
    ''' stored in orderId. Any reply starting with ERROR goes to ErrorMessage instead.
    ''' </summary>
    Public Function GetAuthorization(userName As String, password As String) As Response
        Dim myResponse As New Response
        If userName.Length = 0 Or password.Length = 0 Then
            myResponse.ErrorMessage = "Username and password are required!"
            myResponse.success = False
            Return myResponse
        End If
        ' The anonymous type serializes with the property names as written, giving
        ' {"userName":…,"password":…}.
        Dim credentials As Object = New With {
            .userName = userName,
            .password = password
        }

        Dim postString As String = JsonConvert.SerializeObject(credentials)
        ' An empty auth token means SendHttpRequest adds no Authorization header to this call.
        Dim responseString As String = SendHttpRequest("POST", "", GetPandoBaseURL() & "Authorization/token", postString)
        ' Success is judged only by the ERROR prefix convention that SendHttpRequest follows for
        ' every failure path.
        If Not responseString.StartsWith("ERROR") Then
            myResponse.orderId = responseString
            myResponse.success = True
        Else
            myResponse.ErrorMessage = responseString
            myResponse.success = False
        End If
        Return myResponse
    End Function

    ''' <summary>
    ''' Asks the service for a file token using the bearer token from GetAuthorization. When
    ''' strApplicationData is given, the parsed data travels with the request and both file flags
    ''' are turned on. The result is the token text or an ERROR string.
    ''' </summary>
    Public Function GetFileToken(strClient As String, strTitle As String, strUserName As String, strPassword As String, strAuthToken As String, Optional strApplicationData As String = "") As String
        'Get Token
        If strUserName.IndexOf("~") > 0 Then
            ' A user name of the form client~user overrides strClient, so "C1 ~ u1" gives client
            ' "C1" and user "u1". Because the test is IndexOf > 0, a leading ~ does not trigger
            ' the split.
            strClient = strUserName.Split("~"c)(0).Trim
            strUserName = strUserName.Split("~"c)(1).Trim
        End If
        ' Anything after a ~ in the client is dropped, so "C1~X" becomes "C1".
        If strClient.IndexOf("~") > 0 Then
            strClient = strClient.Split("~"c)(0).Trim
        End If
        Dim requestToken As New TokenRequestAPIMessage
        requestToken.Client = strClient
        requestToken.Title = strTitle
        requestToken.User = strUserName
        requestToken.UserPWD = strPassword
        ' Both flags stay False unless application data is supplied, so a plain call only asks for
        ' a token.
        requestToken.CreateFile = False
        requestToken.UpdateFile = False
        Dim myCustomer As ccLink.CCMASTER
        ' args(1) is upper-cased to form the lookup key, and args(2) goes to the DAL together with
        ' dbEngine.
        myCustomer = New CcMasterDAL(args(2), dbEngine).GetRecord(args(1).ToUpper)
        If strApplicationData.Length > 0 Then
            Dim myApplicationData As New ApplicationResponseAPIMessage
            myApplicationData._Application = New Application
            Dim ApplicationInfo As Application = myApplicationData._Application
            ' If the JSON is malformed, an ERROR string is returned and no request is sent.
            Try
                ' The caller's JSON replaces the object built above and is attached whole, so its
                ' fields are serialized again inside this request.
                myApplicationData = JsonConvert.DeserializeObject(Of ApplicationResponseAPIMessage)(strApplicationData)
            Catch ex As Exception
                Return "ERROR " & ex.Message
            End Try
            requestToken.ApplicationData = myApplicationData
            requestToken.UpdateFile = True
            requestToken.CreateFile = True
        End If
        Dim postString As String = JsonConvert.SerializeObject(requestToken)
        Return SendHttpRequest("POST", strAuthToken, GetPandoBaseURL() & "Data/GetToken", postString)
    End Function

    ''' <summary>
    ''' Network failures do not throw out of this method. It returns the response body, an unwrapped
    ''' Message or Token, or a string starting with "ERROR". Callers tell success from failure only
    ''' by that prefix.
    ''' </summary>
    Public Function SendHttpRequest(requestMethod As String, strAuthToken As String, strURL As String, poststring As String) As String
        Dim responseString As String = "OK"
        ' This sets a process-wide ServicePointManager setting on every call, which limits later
        ' connections in the process to TLS 1.1 and 1.2.
        System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12
        Dim request As System.Net.HttpWebRequest = CType(System.Net.WebRequest.Create(strURL), System.Net.HttpWebRequest)
        If strAuthToken.Length > 0 Then
            request.Headers.Add("Authorization", "Bearer " & strAuthToken)
        End If
        request.ContentType = "application/json"
        request.Method = requestMethod
        ' A failure while writing the body is returned as ERROR with the exception message.
        ' Any failure from GetResponse below becomes ERROR.
        Try
            ' A body is written only for POST or PUT with non-empty text, so other methods are
            ' sent without one.
            If (requestMethod = "POST" Or requestMethod = "PUT") And poststring.Length > 0 Then
                request.Method = requestMethod
                Using sw As New StreamWriter(request.GetRequestStream())
                    sw.Write(poststring)
                    sw.Flush()
                    sw.Close()
                End Using
            End If
        Catch ex As Exception
            Return "ERROR " & ex.Message
        End Try

        Try
            Dim response As System.Net.HttpWebResponse = CType(request.GetResponse(), System.Net.HttpWebResponse)
            Using sr As New StreamReader(response.GetResponseStream())
                responseString = sr.ReadToEnd()
            End Using
        Catch ex As System.Net.WebException
            ' A non-success HTTP status raises a WebException. When the server sends an error
            ' body, it is appended after "ERROR " so the caller sees the explanation. A
            ' ContentLength of -1, meaning unknown, is still read.
            responseString = "ERROR"
            If ex.Response IsNot Nothing Then
                If ex.Response.ContentLength <> 0 Then
                    Using errorResponse As System.IO.Stream = ex.Response.GetResponseStream()
                        Using sr As New StreamReader(errorResponse)
                            responseString = "ERROR " & sr.ReadToEnd()
                        End Using
                    End Using
                End If
            End If
        Catch ex As Exception
            ' Any other failure yields a bare "ERROR" with no detail.
            responseString = "ERROR"
        End Try
        ' The envelope is found by a quoted substring test. For example
        ' {"Success":true,"Message":"abc"} becomes abc, and {"Success":false,"Message":"bad"}
        ' becomes "ERROR bad".
        If responseString.IndexOf("""Success""") >= 0 Then
            Try
                Dim myresult As BoolAPIMessage = JsonConvert.DeserializeObject(Of BoolAPIMessage)(responseString)
                If myresult.Success Then
                    responseString = myresult.Message
                Else
                    responseString = "ERROR " & myresult.Message
                End If
            Catch ex As Exception
                responseString = "ERROR "
            End Try
        End If
        ' This runs after the envelope step, so a Message that itself holds a token reply is
        ' unwrapped a second time into the bare token.
        If responseString.IndexOf("TokenType") >= 0 Then
            Try
                Dim myresult As AuthorizationResponseAPIMessage = JsonConvert.DeserializeObject(Of AuthorizationResponseAPIMessage)(responseString)
                responseString = myresult.Token
            Catch ex As Exception
                responseString = "ERROR "
            End Try
        End If
        Return responseString
    End Function

    ''' <summary>
    ''' The request is posted without a bearer token, and the result follows the same ERROR-prefix
    ''' convention as the other calls.
    ''' </summary>
    Public Function CreatePandoDatabase(strClientID As String, strClientName As String, strOwnerCode As String) As String
        Dim requestToken As New CreatePandoRequestAPIMessage
        requestToken.ClientName = strClientName
        requestToken.ClientID = strClientID
        requestToken.OwnerCode = strOwnerCode
        Dim postString As String = JsonConvert.SerializeObject(requestToken)
        Return SendHttpRequest("POST", "", GetPandoBaseURL() & "Data/CreatePandoClient", postString)
    End Function

    ''' <summary>
    ''' Every endpoint path is appended straight to this value, so it must keep its trailing slash.
    ''' </summary>
    Public Function GetPandoBaseURL() As String
        Return "https://apidev.example/api/"
    End Function

End Class

''' <summary>
''' This is the body for Data/GetToken. GetFileToken never sets Theme or ThemeColor, so they
''' serialize as null.
''' </summary>
Public Class TokenRequestAPIMessage
    Public Property Client As String
    Public Property Title As String
    Public Property [User] As String
    Public Property UserPWD As String
    Public Property Theme As String
    Public Property ThemeColor As String
    Public Property ApplicationData As ApplicationResponseAPIMessage = Nothing
    Public Property CreateFile As Boolean = False
    Public Property UpdateFile As Boolean = False
End Class

''' <summary>
''' Each request shape here carries a Token alongside its payload. Newtonsoft.Json writes property
''' names unchanged, so renaming a property changes the field name on the wire.
''' </summary>
Public Class ApplicationRequestAPIMessage
    Public Property Token As String
End Class

Public Class MessagesRequestAPIMessage
    Public Property Token As String
End Class

Public Class MessageRequestAPIMessage
    Public Property Token As String
    Public Property Message As String
    Public Property UserID As String
    Public Property CreatedBy As String
    Public Property CreatedOn As String
    Public Property [ID] As String
End Class

Public Class NoteRequestAPIMessage
    Public Property Token As String
    Public Property ID As String
    Public Property Note As String
    Public Property Vendor As String
    Public Property VendorOrderId As String
    Public Property Direction As String
End Class

Public Class CommitmentRequestAPIMessage
    Public Property Token As String
    Public Property LegalDescription As String
    Public Property TitleVested As String
    Public Property OpenCommitment1 As String
    Public Property OpenCommitment2 As String
    ''' <summary>
    ''' If this list is left unset, it is sent as null rather than as an empty array.
    ''' </summary>
    Public Property Exceptions As List(Of ExceptionRequirements)
End Class

Public Class UpdatePartyRequestAPIMessage
    Public Property Token As String
    Public Property Key As String
    Public Property LastName As String
    Public Property FirstName As String
    Public Property Entity As Boolean
    Public Property Group As Boolean
End Class

Public Class UpdateCondoRequestAPIMessage
    Public Property Token As String
    Public Property Condo As String
    Public Property Unit As String
    Public Property CondoPercent As String
    Public Property MasterDeedBook As String
    Public Property MasterDeedPage As String
    Public Property MasterInstNumber As String
    Public Property MasterDeedDate As String
    Public Property MasterDeedRecorded As String
End Class

Public Class UpdateFiledMapRequestAPIMessage
    Public Property Token As String
    Public Property TaxSubdivision1 As String
    Public Property MapFiled1 As String
    Public Property MapFilingDate As String
    Public Property MapBlockParcel1 As String
    Public Property MapLot1 As String
End Class

Public Class AddEndorsementRequestAPIMessage
    Public Property Token As String
    ''' <summary>
    ''' The empty parentheses are the property's parameter list, so this holds a single Endorsement,
    ''' not an array.
    ''' </summary>
    Public Property myEndorsement() As Endorsement
End Class

Public Class AddUnderwriterOrderRequestAPIMessage
    Public Property Token As String
    ''' <summary>
    ''' As with myEndorsement, this holds one UnderwriterOrder.
    ''' </summary>
    Public Property Order() As UnderwriterOrder
End Class

Public Class DocumentRequestAPIMessage
    Public Property Token As String
    ''' <summary>
    ''' This holds one Document, not an array.
    ''' </summary>
    Public Property Document() As Document
End Class

Public Class UsersRequestAPIMessage
    Public Property Token As String
End Class

Public Class CompaniesRequestAPIMessage
    Public Property Token As String
End Class

''' <summary>
''' The service's plain reply: Success, and the text (the token, or why it failed) in Message.
''' </summary>
Public Class BoolAPIMessage
    Public Property Success As Boolean
    Public Property Message As String
End Class
End Namespace
