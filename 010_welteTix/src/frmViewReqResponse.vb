' Shows either caller-supplied HTML in a web browser or, when none is given, the request and
' response records fetched from the service for one order and request type. The caller must set
' the public fields before showing the form, and LoadData posts them as JSON and binds the
' returned lists to two grids. A ViewXML click in either grid copies that record's text into the
' popup's text control and stores whether it was a request or a response, with a formatted date.
' The save handler later uses both values in the file name. Toggling a checkbox in the response
' grid posts the change and rebinds that grid.
Imports Newtonsoft.Json

Public Class frmViewReqResponse
    Public orderId As String
    Public clientID As Integer
    Public args As String()
    Public ccMasterID As Long
    Public Partner As String
    Public rType As RequestType
    Private requestorresponse As String = String.Empty
    Private fileDate As String = String.Empty
    Public htmltoShow As String = String.Empty

    Private Sub frmViewReqResponse_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.CenterToParent()
        ' An empty htmltoShow selects data mode; with HTML supplied, no service call is made and
        ' the grids stay unbound.
        If String.IsNullOrEmpty(htmltoShow) Then
            LoadData()
            Me.Text = "View Request/Response"
        Else
            Me.Text = "Underwriter Request Review"
            WebBrowser1.Visible = True
            WebBrowser1.DocumentText = htmltoShow
        End If

    End Sub

    Private Sub LoadData()
        ' args(4) is sent as emailID, so args needs at least five entries; the save handler also
        ' reads args(1) and args(2).
        Dim para = New With {.rType = rType.ToString(), .orderID = orderId, .emailID = args(4), .ccMasterID = ccMasterID, .Partner = Partner, .ClientID = clientID}
        Dim json As String = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "/CCData/GetRequestResponses", JsonConvert.SerializeObject(para))
        Dim response As DataResponse = JsonConvert.DeserializeObject(Of DataResponse)(json)
        If response.success Then
            ' SafeEscrow shows the Type column in both grids; every other type shows it only in
            ' the response grid.
            If rType = RequestType.SafeEscrow Then
                uxRequestsGrid.Columns("Type").IsVisible = True
                uxResponseGrid.Columns("Type").IsVisible = True
            Else
                uxRequestsGrid.Columns("Type").IsVisible = False
                uxResponseGrid.Columns("Type").IsVisible = True
            End If
            uxRequestsGrid.DataSource = response.requests
            uxResponseGrid.DataSource = response.responses

        Else
            ' On failure both grids stay unbound and only the service's error text is reported.
            MsgBox("Error getting XML data - " & response.ErrorMessage)
        End If
    End Sub

    Private Sub uxRequestsGrid_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxRequestsGrid.CommandCellClick
        Select Case e.Column.Name
            Case "ViewXML"
                ' The cast relies on the grid being bound to the XMLData lists returned by
                ' LoadData or the update call.
                Dim data As XMLData = e.Row.DataBoundItem
                Me.TextControl1.Text = data.data
                requestorresponse = "Request"
                ' The format gives month-day-year, then a 12-hour hour and minute with no
                ' separator, then AM or PM, so the value has no colons and fits in a file name.
                fileDate = data.rdate.ToString("MM-dd-yyyy hhmm tt")
                RadPopupContainer1.Show()

        End Select
    End Sub

    Private Sub uxResponseGrid_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxResponseGrid.CommandCellClick
        Select Case e.Column.Name
            Case "ViewXML"
                Dim data As XMLData = e.Row.DataBoundItem
                Me.TextControl1.Text = data.data
                fileDate = data.rdate.ToString("MM-dd-yyyy hhmm tt")
                requestorresponse = "Response"
                RadPopupContainer1.Show()

        End Select
    End Sub


    ''' <summary>
    ''' A single handler serves both the popup's close button and uxClose, and it only hides the
    ''' popup, never the form.
    ''' </summary>
    Private Sub btnPopupClose_Click(sender As Object, e As EventArgs) Handles btnPopupClose.Click, uxClose.Click
        RadPopupContainer1.Hide()
    End Sub

    Private Sub uxRequestsGrid_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxRequestsGrid.CellFormatting
        ' The exact-type comparison styles only plain command cells. Hiding the fill and border
        ' leaves just the button's text visible.
        If e.CellElement.GetType() = GetType(Telerik.WinControls.UI.GridCommandCellElement) Then
            Dim cell As Telerik.WinControls.UI.GridCommandCellElement = e.CellElement
            If cell IsNot Nothing Then
                cell.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                cell.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            End If
        End If
    End Sub

    Private Sub uxResponseGrid_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxResponseGrid.CellFormatting
        If e.CellElement.GetType() = GetType(Telerik.WinControls.UI.GridCommandCellElement) Then
            Dim cell As Telerik.WinControls.UI.GridCommandCellElement = e.CellElement
            If cell IsNot Nothing Then
                cell.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                cell.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            End If
        End If
    End Sub

    Private Sub uxResponseGrid_ValueChanged(sender As Object, e As EventArgs) Handles uxResponseGrid.ValueChanged
        ' The handler acts only while the active editor is a checkbox, so edits to other cells do
        ' not trigger an update call.
        If TypeOf (Me.uxResponseGrid.ActiveEditor) Is Telerik.WinControls.UI.RadCheckBoxEditor Then
            Dim bActive As Boolean = CBool(DirectCast(Me.uxResponseGrid.ActiveEditor, Telerik.WinControls.UI.IValueEditor).Value)
            Dim trlist As New Dictionary(Of Long, Boolean)
            Dim data As List(Of XMLData) = Me.uxResponseGrid.DataSource
            Dim selectedData As XMLData = Me.uxResponseGrid.CurrentRow.DataBoundItem
            ' Each row whose TitlePartnerResponseID matches the current row is mapped to the new
            ' checked value, and that map is sent as the updates payload.
            For Each dr As XMLData In data
                If dr.TitlePartnerResponseID = selectedData.TitlePartnerResponseID Then
                    trlist.Add(dr.TitlePartnerResponseID, bActive)
                End If
            Next
            If trlist.Count > 0 Then
                Dim para = New With {.orderID = orderId, .Partner = Partner, .ccMasterID = ccMasterID, .ClientID = clientID, .emailID = args(4), .updates = trlist}
                Dim json As String = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "/CCData/UpdateTitlePartnerResponseActive", JsonConvert.SerializeObject(para))
                Dim response As DataResponse = JsonConvert.DeserializeObject(Of DataResponse)(json)
                If response.success Then
                    ' Clearing the data source first makes the grid drop its old binding before
                    ' the refreshed list is attached.
                    Me.uxResponseGrid.DataSource = Nothing
                    Me.uxResponseGrid.DataSource = response.responses
                End If

            End If
        End If

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        Dim sfd As SaveFileDialog = New SaveFileDialog()
        sfd.Filter = "Text Files|*.txt"
        ' The folder is args(2) joined directly to the fixed subfolder, so args(2) must already
        ' end with a path separator.
        sfd.InitialDirectory = args(2) & "ARCHIVE DOCUMENTS\" & args(1) & "\"
        ' For example, SafeEscrow, Response and an args(1) of 123 give SafeEscrow_Response_123_
        ' followed by fileDate and .txt. If no ViewXML was clicked, both stored parts are empty
        ' and the name keeps the bare underscores.
        Dim fn As String = rType.ToString() & "_" & requestorresponse & "_" & args(1) & "_" & fileDate & ".txt"
        sfd.FileName = fn
        sfd.FilterIndex = 1
        sfd.RestoreDirectory = True
        If sfd.ShowDialog() = DialogResult.OK Then
            Me.TextControl1.Save(sfd.FileName, TXTextControl.StreamType.PlainText)
        End If

    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Dim printDialog As PrintDialog = New PrintDialog()
        Dim printDoc As System.Drawing.Printing.PrintDocument = New System.Drawing.Printing.PrintDocument()
        printDialog.Document = printDoc

        printDialog.AllowSomePages = False
        printDialog.AllowPrintToFile = False

        ' limit values to the total number of pages
        printDialog.PrinterSettings.FromPage = 1
        ' The page range is capped at the text control's current page count.
        printDialog.PrinterSettings.ToPage = Me.TextControl1.Pages
        printDialog.UseEXDialog = True

        If printDialog.ShowDialog() = DialogResult.OK Then
            ' set the document with the selected settings
            Me.TextControl1.Print(printDoc)
        End If

    End Sub

End Class
