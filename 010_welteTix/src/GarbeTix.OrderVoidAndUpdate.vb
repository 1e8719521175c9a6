' Handles the Void and Update buttons on the orders grid. A click stores the row's tblCPLJacket in
' selectedOrdersGridRowData. OrderParameters, btnVoid_Click and UpdateOrder then read that field,
' so each request acts on the last row clicked. Void loads the reasons, and the popup's own button
' posts the void. Update reads the order's saved values, edits them in a GarbeTixUpdateOptions
' dialog and posts the result. A void or update that succeeds ends by calling
' uxRefreshOrders_Click.
Imports Newtonsoft.Json
Imports Telerik.WinControls.UI
Imports welteTix.ccLink

Partial Public Class GarbeTix
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>The file and the user, and the order of the row picked, as the GarbeTix routes take them.</summary>
    Private Function OrderParameters() As String
        ' Only the user name passes through Uri.EscapeDataString, so a plus sign or ampersand in
        ' it reaches the service as data rather than as a separator.
        Return "CCMasterID=" & CcMasterId.ToString & "&ClientID=" & ClientId.ToString & "&emailAddress=" & Uri.EscapeDataString(Creds.userName) & "&orderID=" & selectedOrdersGridRowData.PolicyId
    End Function

    ''' <summary>
    ''' Void shows the void popup with GarbeTix's void reasons; Update opens the order's options
    ''' (its endorsements and CPL address) and sends the changes. The row is kept in
    ''' selectedOrdersGridRowData. GarbeTix keeps the file's orders and documents, so the lists
    ''' are loaded again after a change.
    ''' </summary>
    Private Sub uxOrdersGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxOrdersGridView.CommandCellClick
        ' The row is stored before the column is checked, so any command click changes the row
        ' that a later void or update acts on. CType throws if the bound item is another type.
        selectedOrdersGridRowData = CType(e.Row.DataBoundItem, tblCPLJacket)
        Select Case e.Column.Name
            Case "Void"
                Dim reasons = JsonConvert.DeserializeObject(Of newGarbeTixVoidReasonsResponse)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/New/CPLJacket/GarbeTix/GetVoidReasons?" & OrderParameters(), ""))
                If reasons Is Nothing OrElse reasons.hasErrors Then
                    ' If() falls back to the fixed text when the reply did not parse or its
                    ' errorDescription is Nothing.
                    MsgBox(If(reasons?.errorDescription, "The void reasons could not be loaded."), MsgBoxStyle.Critical, Text)
                    Exit Sub
                End If
                ' The member names are set before DataSource, so the list binds with them on the
                ' first pass.
                uxVoidReason.DisplayMember = "void_reason"
                uxVoidReason.ValueMember = "void_reason_id"
                uxVoidReason.DataSource = reasons.voidReasonData
                ' BringToFront puts the popup above its sibling controls in the z-order.
                popupVoid.Visible = True
                popupVoid.BringToFront()
            Case "Update"
                UpdateOrder()
        End Select
    End Sub

    Private Sub btnCancelVoid_Click(sender As Object, e As EventArgs) Handles btnCancelVoid.Click
        popupVoid.Visible = False
    End Sub

    Private Sub btnVoid_Click(sender As Object, e As EventArgs) Handles btnVoid.Click
        ' The popup closes before the guard and the post, so it is gone even when nothing is sent
        ' or the void fails.
        popupVoid.Visible = False
        If selectedOrdersGridRowData Is Nothing Then Exit Sub
        ' JsonConvert writes the anonymous type's property names as the keys. The row's PolicyId
        ' goes out as productID, and both the reason's ID and its shown text are sent.
        Dim request = New With {.CCMasterID = CcMasterId, .ClientID = ClientId, .emailAddress = Creds.userName, .productID = selectedOrdersGridRowData.PolicyId,
            .voidReasonID = uxVoidReason.SelectedValue, .voidReason = uxVoidReason.Text}
        Dim response As newGarbeTixVoidOrderResponse
        Using New WaitCursor
            response = JsonConvert.DeserializeObject(Of newGarbeTixVoidOrderResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Client/New/CPLJacket/GarbeTix/VoidOrder", JsonConvert.SerializeObject(request)))
        End Using
        If response Is Nothing OrElse response.hasErrors Then
            MsgBox(If(response?.errorDescription, "The order could not be voided."), MsgBoxStyle.Critical, Text)
            Exit Sub
        End If
        ' orderStatus is the service's own text, shown as it arrives.
        MsgBox(selectedOrdersGridRowData.PolicyType & " " & selectedOrdersGridRowData.PolicyNumber & ": " & response.orderStatus, MsgBoxStyle.Information, Text)
        ' Calling the click handler directly restarts whichever of the two background loads is
        ' idle.
        uxRefreshOrders_Click(uxRefreshOrders, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' The order's options as GarbeTix keeps them (its agent, state, file type and category give the
    ''' endorsements offered; its saved endorsements are ticked), changed in GarbeTixUpdateOptions
    ''' and sent back.
    ''' </summary>
    Private Sub UpdateOrder()
        ' Unlike the other replies here, only a missing result is checked.
        Dim values = JsonConvert.DeserializeObject(Of tblGarbeTixCPLJacketOrderValue)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/New/CPLJacket/GarbeTix/GetOrderValues?" & OrderParameters(), ""))
        If values Is Nothing Then
            MsgBox("The order's options could not be loaded.", MsgBoxStyle.Critical, Text)
            Exit Sub
        End If
        ' UseCPL comes from the order's saved value. Using disposes the dialog on every exit,
        ' including the early ones below.
        Using options As New GarbeTixUpdateOptions With {.args = Args, .dbEngine = DbEngine, .UseCPL = values.useCPLAddress}
            options.LoadGUIValues()
            ' The endorsement query uses the order's saved agent, state, transaction type, file
            ' type and category, not this form's drop-downs.
            options.GetGarbeTixEndorsements("CCMasterID=" & CcMasterId.ToString & "&ClientID=" & ClientId.ToString & "&emailAddress=" & Uri.EscapeDataString(Creds.userName) & "&agentID=" & values.agentID &
                "&stateID=" & values.stateID & "&transactionTypeID=" & values.transactionTypeID & "&fileTypeID=" & values.fileTypeID & "&productCategoryID=" & values.productCategoryID)
            Dim saved = GetGarbeTixOrderEndorsements(selectedOrdersGridRowData.PolicyId)
            ' Endorsements are ticked only after their list has loaded. With no saved list, every
            ' row stays unticked.
            If saved IsNot Nothing Then options.SelectEndorsements(saved)
            ' Cancelling leaves the order untouched and skips the refresh.
            If options.ShowDialog() <> DialogResult.OK Then Exit Sub
            ' The dialog's controls can still be read here because it is closed but not yet
            ' disposed.
            Dim request = New With {.CCMasterID = CcMasterId, .ClientID = ClientId, .emailAddress = Creds.userName, .productID = selectedOrdersGridRowData.PolicyId,
                .useCPLAddress = options.uxInvestorUseCPL.Checked, .endorsementList = options.GetEndorsementList()}
            Dim response As newGarbeTixProductResponse
            Using New WaitCursor
                response = JsonConvert.DeserializeObject(Of newGarbeTixProductResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Client/New/CPLJacket/GarbeTix/UpdateProduct", JsonConvert.SerializeObject(request)))
            End Using
            If response Is Nothing OrElse response.hasErrors Then
                MsgBox(If(response?.errorDescription, "The order could not be updated."), MsgBoxStyle.Critical, Text)
                Exit Sub
            End If
        End Using
        ' This line is reached only after a successful update, once the dialog has been disposed.
        uxRefreshOrders_Click(uxRefreshOrders, EventArgs.Empty)
    End Sub

End Class
