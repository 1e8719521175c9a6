' Lets the user pick a court for a property file, then submits that file to the reQuire service
' under it. Load looks up the property for file number args(1), converts its state to initials,
' fetches the courts for that state and binds them with CourtName shown and CourtGUID as the
' value. Double-clicking the list or pressing Select sends the chosen GUID to one of three save
' methods, chosen by selectedSection. Each posts the same request body to a different endpoint,
' reports the outcome and closes the form. The caller must fill args, dbEngine, ccMasterId,
' clientId, creds, credsCollab and selectedSection before the form loads.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Web
Imports System.Windows.Forms
Imports Newtonsoft.Json
Imports System.Web.Script.Serialization
Imports Telerik.WinControls.Enumerations


Public Class RequireForm

    ''' <summary>
    ''' Index 1 is the file number, used trimmed in every request, and index 2 goes to the
    ''' PropertyDAL constructor, so the array needs at least three elements.
    ''' </summary>
    Public args() As String
    Public errorDesc As String = "**SUCCESS**"
    Public logo As Image = Nothing
    Public partner As String = String.Empty
    ''' <summary>
    ''' creds supplies only userName, sent as userEmail on save; credsCollab supplies the collab
    ''' user name and password for the court lookup and each save, so both must be set or a
    ''' NullReferenceException follows.
    ''' </summary>
    Public creds As Models.Credentials.LinkCredentials = Nothing
    Public credsCollab As Models.Credentials.StoredCredentialResponse = Nothing
    Public docsInCloud As Boolean = False
    ''' <summary>
    ''' Held as a Long but narrowed with CInt on save, which throws OverflowException above
    ''' Int32.MaxValue.
    ''' </summary>
    Public ccMasterId As Long = 0
    Public clientId As Integer = 0

    Public dbEngine As DbRoutines = Nothing

    ''' <summary>
    ''' Must equal PaymentTracking, TitleCurative or DocumentDeed; any other value makes selection
    ''' do nothing and leaves the form open.
    ''' </summary>
    Public selectedSection As String = String.Empty

    Private Sub RequireForm_Load(sender As Object, e As EventArgs) Handles Me.Load


        RadPanel1.PanelElement.PanelBorder.Visibility = Telerik.WinControls.ElementVisibility.Collapsed

        Dim _propDal As PropertyDAL = New PropertyDAL(args(2), dbEngine)
        Dim _curProp As ccLink.PROPERTY = _propDal.GetRecord(args(1).Trim(), 1)

        ' Without a property there is no state to look up courts by, so the form closes before any
        ' web call.
        If _curProp Is Nothing Then
            MessageBox.Show("No property record was found.", Me.Text)
            Me.Close()
            Exit Sub
        End If

        ' The court query takes the state as initials, so PROPSTATE is converted first.
        Dim stateInit As String = HelperFunctions.StateNameToInitials(_curProp.PROPSTATE)

        ' Each text value is URL-encoded so that a space, & or = cannot break the query. The two
        ' ids are numbers and go in as they are. The reQuire user and password go in the body.
        Dim request As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("file/require/GetCourtInformationObjectsForStateCode?fileNumber=" & HttpUtility.UrlEncode(args(1).Trim()) & "&ccmasterid=" & ccMasterId & "&clientid=" & clientId & "&stateCode=" + HttpUtility.UrlEncode(stateInit)))
        request.Method = "POST"
        ' 60000 ms is 60 seconds. A timeout or an error status arrives as a WebException thrown
        ' from GetRequestStream or GetResponse.
        request.Timeout = 60000
        request.ContentType = "application/json"
        APIFunctions.WriteJsonBody(request, New With {.reQuireUserId = credsCollab.Credential.CollabUserName, .reQuirePassword = credsCollab.Credential.CollabPassword})

        Dim _js As New JavaScriptSerializer
        ' The default MaxJsonLength of 2,097,152 characters would make a large court list throw on
        ' Deserialize, so the limit is lifted.
        _js.MaxJsonLength = Int32.MaxValue

        Dim _r As List(Of CourtInformationObject) = Nothing
        Using sr As StreamReader = New StreamReader(request.GetResponse().GetResponseStream())
            Dim result = sr.ReadToEnd()
            ' An empty list binds cleanly but offers nothing to pick, and both selection handlers
            ' then exit at their SelectedItem check.
            _r = _js.Deserialize(Of List(Of CourtInformationObject))(result)
        End Using

        ' DisplayMember and ValueMember are set before DataSource so the first bind already uses
        ' them; SelectedValue then yields the CourtGUID that the save methods send.
        uxGuidGrid.DisplayMember = "CourtName"
        uxGuidGrid.ValueMember = "CourtGUID"
        uxGuidGrid.DataSource = _r

    End Sub

    ''' <summary>
    ''' Posts the file to SaveNewFile. SaveOrderCurative and SaveOrderDocumentDeed differ only in
    ''' endpoint, so a change to the request or to the result handling must be made in all three.
    ''' </summary>
    Private Sub SaveOrder(theGuid As String)

        Dim request As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("file/require/SaveNewFile"))
        request.Method = "POST"
        request.Timeout = 60000
        request.ContentType = "application/json"

        Dim theRequest As PaymentTrackingReQuireRequest = New PaymentTrackingReQuireRequest()
        theRequest.ccmasterid = CInt(ccMasterId)
        theRequest.clientID = clientId

        theRequest.fileNumber = args(1).Trim()
        theRequest.reQuireUserId = credsCollab.Credential.CollabUserName
        theRequest.reQuirePassword = credsCollab.Credential.CollabPassword
        ' Sent empty; this form attaches no XML.
        theRequest.reQuireTelteNexXML = String.Empty

        theRequest.courtGuid = theGuid
        theRequest.userEmail = creds.userName

        Dim _js As New JavaScriptSerializer
        _js.MaxJsonLength = Int32.MaxValue

        Dim json As String = _js.Serialize(theRequest)
        ' ContentLength is the UTF-8 byte count, not the string length: a body of 10 characters
        ' with one é is 11 bytes. It must be set before GetRequestStream and match what is
        ' written.
        Dim byteArray As Byte() = Encoding.UTF8.GetBytes(json)
        request.ContentLength = byteArray.Length

        Using dataStream As Stream = request.GetRequestStream()
            dataStream.Write(byteArray, 0, byteArray.Length)
        End Using

        Dim result As GetFileManagementResponse = Nothing

        Using streamReader As New StreamReader(request.GetResponse().GetResponseStream())
            Dim response As String = streamReader.ReadToEnd()
            result = _js.Deserialize(Of GetFileManagementResponse)(response)
        End Using

        ' A missing result and an OrderNo of 0 are both failures with the same message; a
        ' WebException from the calls above skips this and Me.Close and propagates out of the
        ' click handler.
        If result Is Nothing Then
            MessageBox.Show("There was a problem saving Order to reQuire. An order number was not received. Please make sure there is a unique book & page number for every mortgage.")
        Else
            If result.OrderNo = 0 Then
                MessageBox.Show("There was a problem saving Order to reQuire. An order number was not received. Please make sure there is a unique book & page number for every mortgage.")
            Else
                MessageBox.Show("Order successfully saved to reQuire.")
            End If
        End If

        ' The form closes after success and failure alike, so a retry means opening it again.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Same request as SaveOrder, posted to the title-curative endpoint.
    ''' </summary>
    Private Sub SaveOrderCurative(theGuid As String)

        Dim request As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("file/require/SaveNewFileForTitleCurative"))
        request.Method = "POST"
        request.Timeout = 60000
        request.ContentType = "application/json"

        Dim theRequest As PaymentTrackingReQuireRequest = New PaymentTrackingReQuireRequest()
        theRequest.ccmasterid = CInt(ccMasterId)
        theRequest.clientID = clientId

        theRequest.fileNumber = args(1).Trim()
        theRequest.reQuireUserId = credsCollab.Credential.CollabUserName
        theRequest.reQuirePassword = credsCollab.Credential.CollabPassword
        theRequest.reQuireTelteNexXML = String.Empty

        theRequest.courtGuid = theGuid
        theRequest.userEmail = creds.userName

        Dim _js As New JavaScriptSerializer
        _js.MaxJsonLength = Int32.MaxValue

        Dim json As String = _js.Serialize(theRequest)
        Dim byteArray As Byte() = Encoding.UTF8.GetBytes(json)
        request.ContentLength = byteArray.Length

        Using dataStream As Stream = request.GetRequestStream()
            dataStream.Write(byteArray, 0, byteArray.Length)
        End Using

        Dim result As GetFileManagementResponse = Nothing

        Using streamReader As New StreamReader(request.GetResponse().GetResponseStream())
            Dim response As String = streamReader.ReadToEnd()
            result = _js.Deserialize(Of GetFileManagementResponse)(response)
        End Using

        If result Is Nothing Then
            MessageBox.Show("There was a problem saving Order to reQuire. An order number was not received. Please make sure there is a unique book & page number for every mortgage.")
        Else
            If result.OrderNo = 0 Then
                MessageBox.Show("There was a problem saving Order to reQuire. An order number was not received. Please make sure there is a unique book & page number for every mortgage.")
            Else
                MessageBox.Show("Order successfully saved to reQuire.")
            End If
        End If

        Me.Close()

    End Sub

    ''' <summary>
    ''' Same request as SaveOrder, posted to the document-deed endpoint.
    ''' </summary>
    Private Sub SaveOrderDocumentDeed(theGuid As String)

        Dim request As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("file/require/SaveNewFileForDocumentDeed"))
        request.Method = "POST"
        request.Timeout = 60000
        request.ContentType = "application/json"

        Dim theRequest As PaymentTrackingReQuireRequest = New PaymentTrackingReQuireRequest()
        theRequest.ccmasterid = CInt(ccMasterId)
        theRequest.clientID = clientId

        theRequest.fileNumber = args(1).Trim()
        theRequest.reQuireUserId = credsCollab.Credential.CollabUserName
        theRequest.reQuirePassword = credsCollab.Credential.CollabPassword
        theRequest.reQuireTelteNexXML = String.Empty

        theRequest.courtGuid = theGuid
        theRequest.userEmail = creds.userName

        Dim _js As New JavaScriptSerializer
        _js.MaxJsonLength = Int32.MaxValue

        Dim json As String = _js.Serialize(theRequest)
        Dim byteArray As Byte() = Encoding.UTF8.GetBytes(json)
        request.ContentLength = byteArray.Length

        Using dataStream As Stream = request.GetRequestStream()
            dataStream.Write(byteArray, 0, byteArray.Length)
        End Using

        Dim result As GetFileManagementResponse = Nothing

        Using streamReader As New StreamReader(request.GetResponse().GetResponseStream())
            Dim response As String = streamReader.ReadToEnd()
            result = _js.Deserialize(Of GetFileManagementResponse)(response)
        End Using

        If result Is Nothing Then
            MessageBox.Show("There was a problem saving Order to reQuire. An order number was not received. Please make sure there is a unique book & page number for every mortgage.")
        Else
            If result.OrderNo = 0 Then
                MessageBox.Show("There was a problem saving Order to reQuire. An order number was not received. Please make sure there is a unique book & page number for every mortgage.")
            Else
                MessageBox.Show("Order successfully saved to reQuire.")
            End If
        End If

        Me.Close()

    End Sub

    Private Sub uxGuidGrid_DoubleClick(sender As Object, e As EventArgs) Handles uxGuidGrid.DoubleClick

        ' Guards the SelectedValue.ToString calls below, which have nothing to read without a
        ' selected item.
        If uxGuidGrid.SelectedItem Is Nothing Then Exit Sub

        ' This routing matches uxSelect_Click exactly; keep the two in step when adding a section.
        Select Case selectedSection
            Case "PaymentTracking"
                SaveOrder(uxGuidGrid.SelectedValue.ToString())
            Case "TitleCurative"
                SaveOrderCurative(uxGuidGrid.SelectedValue.ToString())
            Case "DocumentDeed"
                SaveOrderDocumentDeed(uxGuidGrid.SelectedValue.ToString())
        End Select

    End Sub

    Private Sub uxSelect_Click(sender As Object, e As EventArgs) Handles uxSelect.Click

        ' Same guard and routing as the double-click handler.
        If uxGuidGrid.SelectedItem Is Nothing Then Exit Sub

        Select Case selectedSection
            Case "PaymentTracking"
                SaveOrder(uxGuidGrid.SelectedValue.ToString())
            Case "TitleCurative"
                SaveOrderCurative(uxGuidGrid.SelectedValue.ToString())
            Case "DocumentDeed"
                SaveOrderDocumentDeed(uxGuidGrid.SelectedValue.ToString())
        End Select

    End Sub
End Class
