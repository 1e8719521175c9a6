' Implements a Telerik WinForms dialog where the user picks one product and submits a bring-down
' update for a Sytato title-search order. The caller must set the public fields before showing it,
' and `creds` must be non-null because both `Load` and `Submit` read `creds.userName` without
' checking. On load, it asks the API for the available products and binds them to the list view.
' On submit, it posts a `SytatoBringDownRequest` built from the selected product and the
' instructions text. On success, it records the returned order through `TelteNexClient` and
' closes.
Imports welteTix.ccLink
Imports Newtonsoft.Json
Imports Telerik.WinControls.UI
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports dalreZa.CCLogging
Public Class BringDownSytato
    Public DataPath As String = String.Empty
    Public FileNo As String = String.Empty
    Public ClientNo As String = String.Empty
    Public DocsInCloud As Boolean = False
    Public OrderGuid As String
    Public OrderID As String
    Dim allDocs As New List(Of Models.Simplifile.Documents)
    Public clientId As Integer = 0
    Public ccMasterId As Long = 0
    Public credsCollab As welteTix.Models.Credentials.StoredCredentialResponse = Nothing
    Public creds As welteTix.Models.Credentials.LinkCredentials = Nothing

    Private Sub GetDocumentTypes()

    End Sub

    ''' <summary>
    ''' Sets the popup's minimum width to the widest item text plus 20 pixels so no item is clipped.
    ''' For example, if the widest item is 130 pixels, the minimum size becomes 150×20. Any
    ''' exception is swallowed, and the popup then keeps its default size.
    ''' </summary>
    Private Sub AdjustWidth_PopupOpened(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim list As RadDropDownListEditorElement = DirectCast(sender, RadDropDownListEditorElement)
            Dim dropDownWidth As Integer = 0

            Dim itemsStackElement As DefaultListControlStackContainer = DirectCast(list.ListElement.Children(0), DefaultListControlStackContainer)
            For Each item As RadListVisualItem In itemsStackElement.Children
                Dim tp As New Telerik.WinControls.Primitives.TextParams()
                tp.text = item.Text
                If item.GetTextSize(tp).Width > dropDownWidth Then
                    dropDownWidth = item.GetTextSize(tp).ToSize().Width
                End If
            Next
            list.Popup.MinimumSize = New Size(dropDownWidth + 20, 20)
        Catch ex As Exception
            Dim exception = ex
        End Try
    End Sub

    Private Sub BringDownSytato_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' A null `OrderGuid` or user name is sent as an empty query value. Both are escaped before
        ' being added to the URL, and `clientId` is added as a plain integer.
        Dim res = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/TitleSearch/Sytato/GetBringDownProducts?orderGuid=" & Uri.EscapeDataString(If(OrderGuid, "")) & "&emailAddress=" & Uri.EscapeDataString(If(creds.userName, "")) & "&ClientID=" & clientId, "")
        Dim productRes As SytatoBringDownProductsResponse = JsonConvert.DeserializeObject(Of SytatoBringDownProductsResponse)(res)
        If productRes.success Then
            ' The display and value members are set before `DataSource`, so the binding shows
            ' `Name` and yields `Id` as each item's value.
            RadListView1.DisplayMember = "Name"
            RadListView1.ValueMember = "Id"
            RadListView1.DataSource = productRes.Products
            If RadListView1.Items.Count > 0 Then
                ' Preselecting the first product means Submit works without an explicit choice
                ' whenever the list is non-empty.
                RadListView1.SelectedIndex = 0
            End If
        Else
            MsgBox("Error getting products : " & productRes.ErrorMessage)
        End If
    End Sub

    Private Sub uxSubmitDocuments_Click(sender As Object, e As EventArgs) Handles uxSubmitDocuments.Click
        If RadListView1.SelectedItem Is Nothing Then
            MsgBox("Please select a product.", vbExclamation, "Sytato Update")
            Exit Sub
        End If
        Dim returnDetail = String.Empty
        Dim SimplifileService As New Sytato.WebServicesSoapClient
        If SimplifileService IsNot Nothing Then
            Dim req As New SytatoBringDownRequest
            req.ccMasterid = ccMasterId
            req.ClientID = clientId
            req.comment = uxInstructionsTextBox.Text
            req.emailAddress = creds.userName
            req.Products = New List(Of String)
            ' Only the one selected product is sent, wrapped in a list to match the request's
            ' `Products` shape.
            req.Products.Add(CStr(RadListView1.SelectedItem.Value))
            ' The request's `orderID` carries `OrderGuid`, while `OrderID` is passed separately to
            ' the local save below.
            req.orderID = OrderGuid
            Dim res = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Client/TitleSearch/Sytato/BringDown", JsonConvert.SerializeObject(req))
            Dim resp As SytatoBringDownResponse = JsonConvert.DeserializeObject(Of SytatoBringDownResponse)(res)
            If resp.success Then
                Using titleHub As New ccLink.TelteNexClient
                    ' Stores the provider's returned order ID and status against this master
                    ' record. Here the instructions are trimmed, unlike the untrimmed text sent in
                    ' the request.
                    titleHub.SaveTitleSearchOrderForACCMasterID(ccMasterId, clientId, resp.orderID, resp.orderStatus, creds.userName, "Sytato", "Other", "", uxInstructionsTextBox.Text.Trim, String.Empty, OrderID, "Update", 0L, "", "Update", "")
                End Using
                MsgBox("Update submitted succesfully", vbInformation, "Sytato Update")
                Me.Close()
            Else
                ' On failure the form stays open, so the user can correct the input and submit
                ' again.
                MsgBox(resp.ErrorMessage, vbCritical, "Sytato Update")
            End If
        End If
    End Sub

    Private Sub uxTitleSearchDocumentsGroupBox_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
