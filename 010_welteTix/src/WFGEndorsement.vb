' The caller fills the public fields before showing the form. Load reads creds, clientId, stateID
' and jacketID, and the order click reads jacketReq, args, ccMasterId, docsInCloud and partner.
' Endorsements are fetched once on load and shown as check items. A successful order with a
' document is uploaded first, and the id returned by the upload goes into the jacket record. One
' serializer reads both replies and writes the request.
Imports System.Web.Script.Serialization
Imports Telerik.WinControls.UI

''' <summary>
''' WFG jacket order, opened by WFGCplJackets with the jacket request it built: lists the
''' endorsements WFG offers for the state and jacket type, sends the request with the ticked ones
''' to WFGCreateJacket, stores the returned jacket document and records the jacket.
''' </summary>
Public Class WFGEndorsement
    Inherits RadForm

    Public args() As String
    Public creds As Models.Credentials.LinkCredentials = Nothing
    Public docsInCloud As Boolean = False
    Public ccMasterId As Long = 0
    Public clientId As Integer = 0
    Public instrumentType As String = String.Empty
    Public stateID As String = String.Empty
    Public jacketID As String = String.Empty
    Public jacketReq As WFGJacketRequest = Nothing
    Public partner As String = String.Empty
    Public dbEngine As DbRoutines = Nothing

    ''' <summary>
    ''' The length limit is raised to the maximum so a reply carrying the whole jacket document in
    ''' one string is not rejected as too long.
    ''' </summary>
    Private ReadOnly serializer As New JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
    Private ReadOnly uxEndorsements As New CheckedListBox With {.Dock = DockStyle.Fill, .CheckOnClick = True, .DisplayMember = "Name"}
    Private WithEvents btnOrder As New RadButton With {.Text = "Order Jacket", .Size = New Size(110, 28)}
    Private ReadOnly btnCancel As New RadButton With {.Text = "Cancel", .Size = New Size(90, 28), .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 40, .FlowDirection = FlowDirection.RightToLeft}
        buttons.Controls.AddRange(New Control() {btnCancel, btnOrder})
        ' The fill list is added before the bottom panel, so the panel docks first and the list
        ' gets only the space above it.
        Controls.Add(uxEndorsements)
        Controls.Add(buttons)
        ClientSize = New Size(460, 360)
        StartPosition = FormStartPosition.CenterParent
        CancelButton = btnCancel
        Text = "Endorsements"
    End Sub

    Private Sub WFGEndorsement_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim response As String = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/WFG/WFGJacketGetEndorsements?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId.ToString & "&StateID=" & stateID & "&JacketID=" & jacketID, String.Empty)
        Dim endorsements = serializer.Deserialize(Of WFGCplJackets.WFGDataResponse)(response)
        ' A reply that parses to Nothing leaves the list empty, with no message.
        If endorsements Is Nothing Then Exit Sub
        If endorsements.HasErrors Then
            MsgBox(endorsements.ErrorDescription, MsgBoxStyle.Critical, Text)
        ElseIf endorsements.PairsList IsNot Nothing Then
            ' The NVPair objects themselves become the items, which lets the order click cast
            ' CheckedItems back to NVPair.
            uxEndorsements.Items.AddRange(endorsements.PairsList.ToArray())
        End If
    End Sub

    ''' <summary>
    ''' A refused order shows WFG's message and keeps the dialog open; an order that came back with
    ''' a document is stored as "Jacket_name.pdf" and recorded under the jacket's number and type.
    ''' </summary>
    Private Sub btnOrder_Click(sender As Object, e As EventArgs) Handles btnOrder.Click
        ' The list is rebuilt on every click, so a retry after a refused order sends only the
        ' current ticks. With nothing ticked, an empty list is sent.
        jacketReq.EndorsementsList = uxEndorsements.CheckedItems.Cast(Of NVPair).Select(Function(p) New EndorstmentListValue With {.Name = p.Name, .Value = p.Value}).ToList()
        Dim jacketResponse As WFGJacketResponse
        Using New WaitCursor
            jacketResponse = serializer.Deserialize(Of WFGJacketResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Client/CPLJacket/WFG/WFGCreateJacket", serializer.Serialize(jacketReq)))
        End Using
        If jacketResponse Is Nothing OrElse jacketResponse.HasErrors Then
            MessageBox.Show(If(jacketResponse Is Nothing, "No response", jacketResponse.ErrorDescription))
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(jacketResponse.JacketBytes) Then
            Dim documentName As String = "Jacket_" & jacketResponse.JacketDocumentName
            ' The test ignores case and looks anywhere in the name. A returned name "a.PDF" gives
            ' "Jacket_a.PDF", while "a" gives "Jacket_a.pdf".
            If Not documentName.ToLower.Contains(".pdf") Then documentName &= ".pdf"
            Dim documentID As Long = HelperFunctions.UploadDocumentToCloud(args, clientId, ccMasterId, creds, documentName, "PolicyJacket", jacketResponse.JacketBytes, docsInCloud)
            Using ccService As New ccLink.TelteNexClient
                ' The record carries the id returned by the upload and uses the same
                ' "PolicyJacket" type.
                ccService.InsertIntoTblCPLJacket("PolicyJacket", ccMasterId, clientId, documentID, partner, creds.userName, jacketResponse.JacketNumber, jacketResponse.JacketType, 0)
            End Using
        End If
        DialogResult = DialogResult.OK
        Close()
    End Sub

End Class
