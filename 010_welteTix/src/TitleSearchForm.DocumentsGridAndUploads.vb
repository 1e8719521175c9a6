' Sets up the title-search documents grid so that each row's buttons are switched on or off
' according to which partner the form serves and the row's order status or document name. It also
' handles attaching local files and uploading one of them. isXchangeClient sorts partners into two
' groups, and the formatting handler checks it first for several columns. Attaching works in three
' steps: the upload button opens the file dialog at the case's archive folder, FileOk merges the
' chosen files into docs and rebinds the attach grid, and the grid's command cell removes a row.
' UploadDocument shows an upload dialog and then looks up the new document's id by its file name,
' returning 0 if that fails.
Imports welteTix.ccLink
Imports CefSharp
Imports CefSharp.WinForms
Imports dalreZa
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports System.ServiceModel
Imports Newtonsoft.Json
Imports TXTextControl
Imports System.IO
Imports FedexShipClassLib
Imports DTI.ImageMan
Imports System.Web
Imports welteTix.ccLinkServiceInterface
Imports Microsoft.Azure.Storage
Imports Microsoft.Azure.Storage.Blob

Imports welteTix.Models

Partial Public Class TitleSearchForm
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' The grid raises CellFormatting for each visible cell every time it repaints, and cell
    ''' elements are reused as rows scroll, so most branches set Enabled for both outcomes;
    ''' otherwise a state set for another row can stay on this one.
    ''' </summary>
    Private Sub uxTitleSearchDocumentsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxTitleSearchDocumentsGridView.CellFormatting
        If e.CellElement.ColumnInfo.Name = "View" Then
            Dim row As GridViewRowInfo = e.Row
            ' For partners in the second group, View is enabled only when the row's OrderStatus
            ' cell is exactly "Completed".
            If isXchangeClient() Then
                If row.Cells("OrderStatus").Value <> "Completed" Then
                    CType(e.CellElement, GridDataCellElement).Enabled = False
                Else
                    CType(e.CellElement, GridDataCellElement).Enabled = True
                End If
            Else
                Select Case Partner
                    Case "TheFund"
                        If row.Cells("OrderStatus").Value <> "Processed" Then
                        End If
                    Case "OldRepublicTitleSearch"
                        CType(e.CellElement, GridDataCellElement).Enabled = False
                    Case "IndependenceTitleSearch"
                        CType(e.CellElement, GridDataCellElement).Enabled = True
                    Case "WestcorTitleSearch"
                        If DocsInCloud = True Then
                            CType(e.CellElement, GridDataCellElement).Enabled = False
                        Else
                            CType(e.CellElement, GridDataCellElement).Enabled = True
                        End If
                    Case Else
                        'check if records have a downloadable link
                        If row.Cells("Documentname").Value = String.Empty Then
                            CType(e.CellElement, GridDataCellElement).Enabled = False
                        Else
                            CType(e.CellElement, GridDataCellElement).Enabled = True
                        End If
                End Select
            End If
        ElseIf e.CellElement.ColumnInfo.Name = "NotesDocs" Then
            If isXchangeClient() Then
                ' Rows here are expected to be bound to tblTitlePlantReq, because req.OrderStatus
                ' is read straight away on the next line.
                Dim req As tblTitlePlantReq = TryCast(e.Row.DataBoundItem, tblTitlePlantReq)
                ' Orders that are still "Created" or have been "Rejected" get no notes/docs
                ' button; any other status enables it.
                If req.OrderStatus = "Rejected" OrElse req.OrderStatus = "Created" Then
                    CType(e.CellElement, GridCommandCellElement).Enabled = False
                Else
                    CType(e.CellElement, GridCommandCellElement).Enabled = True
                End If
            Else
                Select Case Partner
                    Case "OldRepublicTitleSearch", "IndependenceTitleSearch"
                        CType(e.CellElement, GridCommandCellElement).Enabled = True
                    Case "WestcorTitleSearch"
                        CType(e.CellElement, GridCommandCellElement).Enabled = True
                        ' Only this partner case also replaces the button caption.
                        CType(TryCast(e.CellElement, GridCommandCellElement).CommandButton, RadButtonElement).Text = "Add Notes/Docs"
                    Case Else
                        CType(e.CellElement, GridCommandCellElement).Enabled = False
                End Select
            End If
        ElseIf e.CellElement.ColumnInfo.Name = "Refresh" Then
            Dim row As GridViewRowInfo = e.Row
            ' The column object is shared by all rows, so changing DefaultText changes the caption
            ' of every Refresh button; for example, three stored refreshResponses give "Refresh
            ' (3)".
            Dim gCommandColumn As GridViewCommandColumn = TryCast(e.CellElement.ColumnInfo, GridViewCommandColumn)
            gCommandColumn.UseDefaultText = True
            gCommandColumn.DefaultText = "Refresh (" & refreshResponses.Count & ")"
            ' Asks the table element to re-apply state so the new caption appears without waiting
            ' for the next repaint.
            Me.uxTitleSearchDocumentsGridView.TableElement.Update(GridUINotifyAction.StateChanged)

            Select Case Partner
                Case "WestcorTitleSearch"
                    CType(e.CellElement, GridCommandCellElement).Enabled = True
                    ' This partner case overwrites the counted caption with plain "Refresh".
                    gCommandColumn.DefaultText = "Refresh"
                Case "TheFund"
                    CType(e.CellElement, GridCommandCellElement).Enabled = True
                Case Else
                    If (Partner = "OldRepublicTitleSearch" Or Partner = "IndependenceTitleSearch" Or Partner = "TitleWrite") Then
                        If row.Cells("OrderStatus").Value = "Completed" Then
                            CType(e.CellElement, GridCommandCellElement).Enabled = True
                        Else
                            CType(e.CellElement, GridCommandCellElement).Enabled = True
                        End If
                    Else
                        ' In the remaining partner cases, an empty Documentname means there is
                        ' nothing to refresh, so the button is disabled.
                        If row.Cells("Documentname").Value = String.Empty Then
                            CType(e.CellElement, GridCommandCellElement).Enabled = False
                        Else
                            CType(e.CellElement, GridCommandCellElement).Enabled = True
                        End If
                    End If

            End Select
        ElseIf e.CellElement.ColumnInfo.Name = "NotesHistory" Then
            If isXchangeClient() Then
                Dim req As tblTitlePlantReq = DirectCast(e.Row.DataBoundItem, tblTitlePlantReq)
                If req.OrderStatus = "Rejected" OrElse req.OrderStatus = "Created" Then
                    CType(e.CellElement, GridCommandCellElement).Enabled = False
                Else
                    CType(e.CellElement, GridCommandCellElement).Enabled = True
                End If
            Else
                Select Case Partner
                    Case "OldRepublicTitleSearch", "WestcorTitleSearch", "IndependenceTitleSearch"
                        CType(e.CellElement, GridCommandCellElement).Enabled = True
                    Case Else
                        CType(e.CellElement, GridCommandCellElement).Enabled = False
                End Select
            End If
        ElseIf e.CellElement.ColumnInfo.Name = "Cancel" Then
            ' The TypeOf test guards the DirectCast, so rows bound to any other type keep whatever
            ' Enabled state they already had; otherwise the cell is enabled only while the order
            ' is "In Progress".
            If (TypeOf e.Row.DataBoundItem Is tblTitlePlantReq) Then
                Dim req As tblTitlePlantReq = DirectCast(e.Row.DataBoundItem, tblTitlePlantReq)
                CType(e.CellElement, GridDataCellElement).Enabled = (req.OrderStatus = "In Progress")
            End If
        ElseIf e.CellElement.ColumnInfo.Name = "Bringdown" Then
            If Partner = "WestcorTitleSearch" Then
                ' The client feature flag is nullable, so a missing value is treated the same as
                ' False and the Bringdown button stays disabled.
                If Not clientFeatures.UseBringDownForWestcor Is Nothing AndAlso clientFeatures.UseBringDownForWestcor = True Then
                    CType(e.CellElement, GridCommandCellElement).Enabled = True
                Else
                    CType(e.CellElement, GridCommandCellElement).Enabled = False
                End If
            ElseIf Partner = "OldRepublicTitleSearch" Then
                Dim row As GridViewRowInfo = e.Row
                ' Here the status must match "Complete" exactly; with "Completed" or any other
                ' text the button is disabled.
                If row.Cells("OrderStatus").Value = "Complete" Then
                    CType(e.CellElement, GridCommandCellElement).Enabled = True
                Else
                    CType(e.CellElement, GridCommandCellElement).Enabled = False
                End If
            ElseIf Partner = "TheFund" Then
                Dim row As GridViewRowInfo = e.Row
                If row.Cells("OrderStatus").Value = "Complete" Then
                    CType(e.CellElement, GridCommandCellElement).Enabled = True
                Else
                    CType(e.CellElement, GridCommandCellElement).Enabled = False
                End If
            End If
            ' This runs after the partner checks, and for tblTitlePlantReq rows its result
            ' replaces theirs: Bringdown is enabled only when OrderStatus is "Completed".
            If (TypeOf e.Row.DataBoundItem Is tblTitlePlantReq) Then
                Dim req As tblTitlePlantReq = DirectCast(e.Row.DataBoundItem, tblTitlePlantReq)
                CType(e.CellElement, GridDataCellElement).Enabled = (req.OrderStatus = "Completed")
            End If
            ' The exact type comparison skips subclasses of GridCommandCellElement; the first
            ' child element is taken as the button, and when it carries an image its fill and
            ' border are hidden so only the image shows.
            If e.CellElement.GetType() = GetType(GridCommandCellElement) Then
                Dim gcce As GridCommandCellElement = e.CellElement
                Dim rbe As RadButtonElement = e.CellElement.Children(0) 'Path: GridViewDataRowElement/GridCellElement/RadButtonElement
                Dim rb As RadButtonItem = rbe     'Path: RadButtonElement/RadButtonItem 
                If Not gcce Is Nothing AndAlso Not rb.Image Is Nothing Then
                    gcce.CommandButton.ButtonFillElement.Visibility = ElementVisibility.Hidden
                    gcce.CommandButton.BorderElement.Visibility = ElementVisibility.Hidden
                End If
            End If
        ElseIf e.CellElement.ColumnInfo.Name = "RequestResponse" Then
            ' RequestResponse is available only to partners in the first group.
            If isXchangeClient() Then
                CType(e.CellElement, GridCommandCellElement).Enabled = False
            Else
                CType(e.CellElement, GridCommandCellElement).Enabled = True
            End If
            ' Same image-only styling as the Bringdown button, applied to the RequestResponse
            ' button.
            If e.CellElement.GetType() = GetType(GridCommandCellElement) Then
                Dim gcce As GridCommandCellElement = e.CellElement
                Dim rbe As RadButtonElement = e.CellElement.Children(0) 'Path: GridViewDataRowElement/GridCellElement/RadButtonElement
                Dim rb As RadButtonItem = rbe                           'Path: RadButtonElement/RadButtonItem 
                If Not gcce Is Nothing AndAlso Not rb.Image Is Nothing Then
                    gcce.CommandButton.ButtonFillElement.Visibility = ElementVisibility.Hidden
                    gcce.CommandButton.BorderElement.Visibility = ElementVisibility.Hidden
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns False for the six partner values named below and True for every other value,
    ''' including an empty or unknown Partner.
    ''' </summary>
    Private Function isXchangeClient() As Boolean
        Dim isXchange As Boolean = False
        Select Case Partner
            Case "RedVisionTitleSearch"
                isXchange = False
            Case "WestcorTitleSearch"
                isXchange = False
            Case "TheFund"
                isXchange = False
            Case "OldRepublicTitleSearch"
                isXchange = False
            Case "IndependenceTitleSearch"
                isXchange = False
            Case "JALROVIO"
                isXchange = False
            Case "Beacon"
                isXchange = True
            Case Else
                isXchange = True
        End Select

        Return isXchange

    End Function

    Private Sub uxUploadDocumentsButton_Click(sender As Object, e As EventArgs) Handles uxUploadDocumentsButton.Click
        ' The start folder is built by plain string joining, so Args(2) must already end with a
        ' path separator; the trimmed Args(1) passes through ValidFileName before it becomes the
        ' folder name.
        HelperFunctions.DocumentsBrowse(OpenFileDialog1, Args(2) & "Archive Documents\" & HelperFunctions.ValidFileName(Args(1).Trim))
    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' DocumentsSelected gets the current list along with the dialog and returns the list to
        ' show; clearing DataSource first forces the grid to rebind even when the same list
        ' instance comes back.
        docs = HelperFunctions.DocumentsSelected(OpenFileDialog1, docs)
        Me.uxAttachDocumentsGridView.AutoGenerateColumns = False
        Me.uxAttachDocumentsGridView.DataSource = Nothing
        Me.uxAttachDocumentsGridView.DataSource = docs
        ' ChildRows(0) exists only when the list has at least one entry, so the first file is
        ' selected only in that case.
        If docs.Count > 0 Then
            uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
        End If
        HelperFunctions.ResizeGridColumns(Me.uxAttachDocumentsGridView)
    End Sub

    Private Sub uxAttachDocumentsGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxAttachDocumentsGridView.CommandCellClick
        ' The only command cell handled in this grid deletes the clicked row, so the command
        ' column acts as a remove button.
        uxAttachDocumentsGridView.Rows(e.RowIndex).Delete()
    End Sub

    ''' <summary>
    ''' Returns 0 if the dialog or the lookup throws (the exception message is shown to the user),
    ''' so callers should treat 0 as meaning no document was stored.
    ''' </summary>
    Private Function UploadDocument(ByVal docName As String) As Int64
        Dim documentId As Int64 = 0
        Try

            ' ShowDialog blocks until RadForm1 closes, and Using disposes it afterwards; the
            ' upload itself happens inside that form, using the credentials, client and master ids
            ' passed in.
            Using frm As New RadForm1

                frm.creds = Creds
                frm.uploadDocumentFullName = docName
                frm.clientId = ClientId
                frm.ccMasterId = CcMasterId
                frm.ShowDialog()
            End Using
            ' The id is found by file name only, without the folder, under the Args(0) and trimmed
            ' Args(1) keys and the user's credentials, so this lookup depends on the dialog having
            ' finished storing the file.
            documentId = APIFunctions.GetDocumentIdByName(Args(0), Args(1).Trim, Path.GetFileName(docName), Creds.userName, Creds.userPassword)

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
        Return documentId
    End Function

End Class
