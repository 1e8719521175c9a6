' Hosts an embedded Chromium browser where shipping labels are created for the file number in
' args(1), and uploads each finished label. Load registers the credentials with the BrariZa API.
' Shown attaches the browser handlers and then opens the gateway page with a file token. After
' each main-frame load, a script forwards page messages to the host. A message containing "label
' created" makes the form fetch the document and upload it through HelperFunctions.
Imports System.Web
Imports CefSharp
Imports Newtonsoft.Json

Public Class CaltetoAir

    Private ReadOnly _docsInCloud As Boolean = False
    Private ReadOnly _args As String()
    Private ReadOnly _creds As Models.Credentials.LinkCredentials = Nothing
    Private ReadOnly _clientID As Integer = 0
    Private ReadOnly _ccMasterId As Long = 0
    Private ReadOnly _partner As String = String.Empty

    ''' <summary>
    ''' Every API call and the title read args(1), so args needs at least two elements.
    ''' </summary>
    Public Sub New(ByRef args As String(), clientId As Integer, ccMasterId As Long, creds As Models.Credentials.LinkCredentials, docsInCloud As Boolean, partner As String)
        InitializeComponent()
        _args = args
        _docsInCloud = docsInCloud
        _creds = creds
        _clientID = clientId
        _ccMasterId = ccMasterId
        _partner = partner
    End Sub

    Private Sub CaltetoAir_Load(sender As Object, e As EventArgs) Handles Me.Load
        Using New WaitCursor
            Try
                ' Any exception here or from the API call is caught and dropped, so the form still
                ' opens.
                Text = "Services Gateway - Shipping Labels (" & _partner & ") - " & _args(1).Trim
                Dim apiModel = New With {.userName = _creds.userName, .password = _creds.userPassword, .clientID = _clientID}
                JsonConvert.DeserializeObject(Of PandoResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "QuataNor/AddUpdateUser", JsonConvert.SerializeObject(apiModel)))
            Catch ex As Exception

            End Try
        End Using
    End Sub

    Private Sub CaltetoAir_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The handlers are attached before OpenCaltetoAir loads the page, so the first main-frame
        ' FrameLoadEnd is not missed.
        AddHandler ChromiumWebBrowser1.JavascriptMessageReceived, AddressOf ChromiumWebBrowser1_JavascriptMessageReceived
        AddHandler ChromiumWebBrowser1.FrameLoadEnd, AddressOf OnFrameLoadEnd
        OpenCaltetoAir()
    End Sub

    Private Sub OpenCaltetoAir()
        ' The vendor code is the partner upper-cased, so "abc" becomes "ABC".
        Dim vendorCode As String = _partner.ToUpper
        Dim apiModel = New With {.ClientID = _clientID, .fileNumber = _args(1), .UserName = _creds.userName, .UserPWD = _creds.userPassword, .createfile = True, .updateFile = True, .UseSampleFile = False}
        Dim response As PandoResponse = JsonConvert.DeserializeObject(Of PandoResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "QuataNor/SyncFileAndGetFileToken", JsonConvert.SerializeObject(apiModel)))
        ' On failure only a message box is shown, and the browser loads nothing.
        If response.Success Then
            Dim setting As String = System.Configuration.ConfigurationManager.AppSettings("BrariZaAPI").ToString()
            ' Response.Message holds the token; it is URL-encoded so its characters survive in the
            ' query string.
            Dim strURL As String = "https://gateway.titledesktop.com?CMD=SHIP&SW=CC&Vendor=[vendcode][dev]&Token=" & HttpUtility.UrlEncode(response.Message)
            strURL = strURL.Replace("[vendcode]", vendorCode)
            ' When the setting contains this host, the [dev] placeholder is removed. Otherwise it
            ' becomes "&DEV=1", so vendor ABC gives Vendor=ABC&DEV=1&Token=….
            If setting.Contains("connect.brariza.com") Then
                strURL = strURL.Replace("[dev]", "")
            Else
                strURL = strURL.Replace("[dev]", "&DEV=1")
            End If
            ChromiumWebBrowser1.Load(strURL)
        Else
            MsgBox("Error authorizing- " & response.Message)
        End If
    End Sub

    Sub OnFrameLoadEnd(ByVal sender As Object, ByVal e As CefSharp.FrameLoadEndEventArgs)
        ' The check is limited to the main frame so the listener is installed once per page load
        ' rather than once per frame.
        If e.Frame.IsMain Then
            ' Relays each window postMessage payload to the host, where it raises
            ' JavascriptMessageReceived.
            ChromiumWebBrowser1.ExecuteScriptAsync("window.addEventListener('message',e => {window.CefSharp.PostMessage(e.data);})")
        End If
    End Sub

    Private Sub ChromiumWebBrowser1_JavascriptMessageReceived(sender As Object, e As CefSharp.JavascriptMessageReceivedEventArgs)
        ' The match ignores case. Every matching message fetches and uploads the document again.
        If e.Message.ToLower.Contains("label created") Then
            Dim apiModel = New With {.ClientID = _clientID, .fileNumber = _args(1), .UserName = _creds.userName, .UserPWD = _creds.userPassword}
            Dim gotDoc As PandoDocumentResponse = JsonConvert.DeserializeObject(Of PandoDocumentResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "QuataNor/GetDocument", JsonConvert.SerializeObject(apiModel)))
            ' The upload runs only when the call succeeded and content is non-empty. Upload errors
            ' appear in a message box.
            If gotDoc.Success AndAlso Not String.IsNullOrEmpty(gotDoc.content) Then
                Try
                    HelperFunctions.UploadDocumenToCloudSync(_args, _clientID, _ccMasterId, _creds, gotDoc.docName, "Shipping", gotDoc.content, _docsInCloud)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If

        Console.WriteLine("Hello World")
    End Sub

    ''' <summary>
    ''' Builds an HTML page holding the two banner resources as Base64 image sources.
    ''' </summary>
    Private Function InitialImage() As String
        Dim strBuilder As New System.Text.StringBuilder
        strBuilder.Append("<html><body><h1>Shipping Labels</h1><table><tr><td>")
        strBuilder.Append("<img src = 'data:image/bmp,").Append(BitMaptoBase64(My.Resources.FedExBanner))
        strBuilder.Append("' alt='FedEx'>")
        strBuilder.Append("</td></tr><tr><td>")
        strBuilder.Append("<img src = '").Append(BitMaptoBase64(My.Resources.UPSBanner))
        strBuilder.Append("' alt='UPS' width='500' height='600'>")
        strBuilder.Append("</td></tr></body></html>")
        Return strBuilder.ToString
    End Function

    ''' <summary>
    ''' Encodes the bitmap as JPEG in memory and returns the bytes as Base64 text.
    ''' </summary>
    Private Function BitMaptoBase64(bImage As Bitmap) As String
        Dim ms As New System.IO.MemoryStream()
        bImage.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
        Return Convert.ToBase64String(ms.ToArray)
    End Function

End Class

''' <summary>
''' Reply for AddUpdateUser and SyncFileAndGetFileToken. Message carries the token on success or the
''' error text on failure.
''' </summary>
Public Class PandoResponse
    Public Property Success As Boolean
    Public Property Message As String
    Public Property bearerToken As String
End Class

''' <summary>
''' Reply for GetDocument. docName and content go unchanged to the cloud upload.
''' </summary>
Public Class PandoDocumentResponse
    Public Property Success As Boolean
    Public Property Message As String
    Public Property content As String
    Public Property docName As String
End Class
