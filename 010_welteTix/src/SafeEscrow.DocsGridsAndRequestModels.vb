' Drives one escrow transaction's document upload, grid display tweaks, refresh, close guard and
' XML export, and declares the request and response types exchanged with the web API as JSON.
' Submitting documents checks the selected grid rows, uploads each one through UploadDocument and
' posts one TransactionRequest; on success, as with the refresh button, it shows three waiting
' bars and starts _OrderDetailsThread. The handlers share form state: ccMasterId, clientId, creds,
' args, SEModel and the background workers. Both closing handlers cancel while any of their listed
' workers is busy.
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Newtonsoft.Json
Imports welteTix.Classes.SafeEscrowModel
Imports welteTix.Models.Credentials
Imports welteTix.APIFunctions
Imports System.ComponentModel
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Runtime.Serialization
Imports welteTix.HelperFunctions

Partial Public Class SafeEscrow
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Two passes over the rows: the first only validates, so no file is uploaded when any selected
    ''' row lacks a document type. The second uploads or reuses each selected document and collects
    ''' it into the request.
    ''' </summary>
    Private Sub btnSubmitDocs_Click(sender As Object, e As EventArgs) Handles btnSubmitDocs.Click
        Dim tRequest As New TransactionRequest
        ' A branch must be chosen, since .Text is read from SelectedItem with no check.
        tRequest.Branch = uxBranch.SelectedItem.Text
        tRequest.ccMasterid = ccMasterId
        tRequest.ClientID = clientId
        tRequest.emailID = creds.userName
        ' The transaction id comes from the first order in the bound list, so at least one order
        ' must be loaded.
        Dim orderlist As List(Of OrderDetail) = Me.uxSafeEscrowOrders.DataSource
        tRequest.transactionid = orderlist(0).TransactionID
        tRequest.documents = New List(Of SEDocument)

        For Each row As GridViewRowInfo In Me.uxDocs.Rows
            ' Any nonzero value in Selected counts as checked.
            If row.Cells("Selected").Value <> 0 Then
                If CStr(row.Cells("DocumentType").Value) = String.Empty Then
                    MsgBox("Please select document Type", vbCritical + vbOKOnly, "Upload Documents")
                    Exit Sub
                End If
            End If
        Next

        For Each row As GridViewRowInfo In Me.uxDocs.Rows
            If row.Cells("Selected").Value <> 0 Then
                Dim docID As Long = 0
                Dim doc As New SEDocument
                ' In cloud mode, a row whose DocumentId is already set reuses that id and is not
                ' uploaded again. Otherwise every selected row is uploaded on each submit.
                If docsInCloud Then
                    If row.Cells("DocumentId").Value = 0 Then
                        ' A returned id of 0 ends the whole submit without posting. Rows handled
                        ' earlier in this loop keep their new DocumentId and cleared Selected
                        ' flag.
                        docID = UploadDocument(row.Cells("Path").Value)
                        If docID = 0 Then Exit Sub
                        doc.DocumentID = docID
                        doc.DocumentName = CStr(row.Cells("DocName").Value)
                        doc.DocumentType = CStr(row.Cells("DocumentType").Value)
                        ' Writing the id back and unchecking the row lets a later cloud-mode
                        ' submit reuse the id instead of uploading the file again.
                        row.Cells("DocumentId").Value = docID
                        row.Cells("Selected").Value = 0
                    Else
                        docID = CLng(row.Cells("DocumentId").Value)
                        doc.DocumentID = docID
                        doc.DocumentName = CStr(row.Cells("DocName").Value)
                        doc.DocumentType = CStr(row.Cells("DocumentType").Value)
                        row.Cells("Selected").Value = 0
                    End If
                Else
                    docID = UploadDocument(row.Cells("Path").Value)
                    If docID = 0 Then Exit Sub
                    doc.DocumentID = docID
                    doc.DocumentName = CStr(row.Cells("DocName").Value)
                    doc.DocumentType = CStr(row.Cells("DocumentType").Value)
                    row.Cells("DocumentId").Value = docID
                    row.Cells("Selected").Value = 0
                End If


                ' Selected rows are checked for a type before any upload, so this check is not
                ' expected to leave here.
                If doc.DocumentType = String.Empty Then
                    MsgBox("Please select document Type", vbCritical + vbOKOnly, "Upload Documents")
                    Exit Sub
                End If
                tRequest.documents.Add(doc)

            End If
        Next

        ' The list was created before the loop, so this branch fires when no row was selected.
        If tRequest.documents Is Nothing OrElse tRequest.documents.Count = 0 Then
            MsgBox("Please select document to upload", vbCritical + vbOKOnly, "Upload Documents")
            Exit Sub
        End If
        Dim response1 As Response
        Dim json As String = JsonConvert.SerializeObject(tRequest)
        ' The request goes out as JSON to the UploadDocuments endpoint. The reply's success flag
        ' picks the branch below.
        Dim responseText As String = CallBrariZaAPI(WebMethods.POSTMethod, "SafeEscrow/Transaction/UploadDocuments", json)
        response1 = JsonConvert.DeserializeObject(Of Response)(responseText)
        If response1.success = True Then
            MsgBox("Documents uploaded successfully", vbInformation + vbOKOnly, "Upload Documents")
            ' These are the same waiting-bar and worker steps as btnRefresh_Click, so a successful
            ' upload reloads the order details.
            Me.uxHoldsWaitingBar.Visible = True
            Me.uxHoldsWaitingBar.StartWaiting()
            Me.uxExceptionsWaitingBar.Visible = True
            Me.uxExceptionsWaitingBar.StartWaiting()
            Me.uxOrderswaitingBar.Visible = True
            Me.uxOrderswaitingBar.StartWaiting()
            ' RunWorkerAsync is skipped if the worker is still busy from an earlier refresh.
            If Not Me._OrderDetailsThread.IsBusy Then Me._OrderDetailsThread.RunWorkerAsync()
        Else
            MsgBox("Error :" + response1.ErrorMessage, vbCritical + vbOKOnly, "Upload Documents")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Only the ViewXML column acts. It opens a modal viewer with this form's ids and the first
    ''' order's SafeEscrowID, and Using disposes the dialog after ShowDialog returns.
    ''' </summary>
    Private Sub uxSafeEscrowOrders_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxSafeEscrowOrders.CommandCellClick
        Dim columnName As String = e.Column.Name
        If columnName = "ViewXML" Then
            Using formdialog As New frmViewReqResponse
                Dim orderlist As List(Of OrderDetail) = Me.uxSafeEscrowOrders.DataSource
                formdialog.ccMasterID = Me.ccMasterId
                formdialog.clientID = Me.clientId
                formdialog.rType = RequestType.SafeEscrow
                formdialog.args = Me.args
                formdialog.Partner = "SafeEscrow"
                With formdialog
                    formdialog.orderId = orderlist(0).SafeEscrowID.ToString()
                    .ShowDialog()
                End With
            End Using
        End If
    End Sub

    Private Sub uxSafeEscrowOrders_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxSafeEscrowOrders.CellFormatting
        ' The exact type is compared, so elements of a derived cell type are not matched.
        ' Collapsing fill and border leaves only the button's content visible.
        If e.CellElement.[GetType]() = GetType(GridCommandCellElement) Then
            Dim command As GridCommandCellElement = DirectCast(e.CellElement, GridCommandCellElement)
            If command IsNot Nothing Then
                command.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                command.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            End If
        End If
    End Sub

    Private Sub uxDocs_CellEditorInitialized(sender As Object, e As GridViewCellEventArgs) Handles uxDocs.CellEditorInitialized
        If e.ActiveEditor.[GetType]() = GetType(RadDropDownListEditor) Then
            Dim editor As RadDropDownListEditor = DirectCast(e.ActiveEditor, RadDropDownListEditor)
            If editor IsNot Nothing Then
                Dim editorElement As RadDropDownListEditorElement = DirectCast(editor.EditorElement, RadDropDownListEditorElement)
                ' The popup of a drop-down cell editor is given a minimum size of 300 by 300.
                editorElement.DropDownMinSize = New Size(300, 300)
            End If
        End If
    End Sub


    ''' <summary>
    ''' The grid reuses cell elements while scrolling, so each branch sets both states (enabled or
    ''' disabled, red or black). A value set for one row would otherwise carry over to another.
    ''' </summary>
    Private Sub uxPrintableChecksGrid_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxPrintableChecksGrid.CellFormatting
        If e.CellElement.ColumnInfo.Name = "Print" Then
            Dim holdItem As Hold = CType(e.Row.DataBoundItem, Hold)
            Dim commandCell As GridCommandCellElement = CType(e.CellElement, GridCommandCellElement)
            If commandCell IsNot Nothing Then
                ' Fill and border are hidden only when the button carries an image. Text-only
                ' buttons keep their normal look.
                If CType(e.CellElement.Children(0), RadButtonElement).Image IsNot Nothing Then
                    commandCell.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    commandCell.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                End If
            End If
            ' A hold with documentID 0 has nothing to show, so its Print cell is disabled.
            If holdItem.documentID = 0 Then
                e.CellElement.Enabled = False
            Else
                e.CellElement.Enabled = True
            End If
        ElseIf e.CellElement.ColumnInfo.Name = "ErrMsg" Then
            Dim holdItem As Hold = CType(e.Row.DataBoundItem, Hold)
            ' Red marks a failed hold that has a message. A failed hold with an empty message
            ' stays black.
            If holdItem.Success = False AndAlso Not String.IsNullOrEmpty(holdItem.ErrMsg) Then
                CType(e.CellElement, VisualElement).ForeColor = Color.Red
            Else
                CType(e.CellElement, VisualElement).ForeColor = Color.Black
            End If
        End If
    End Sub

    Private Sub uxPrintableChecksGrid_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxPrintableChecksGrid.CommandCellClick
        If e.Column.Name = "Print" Then
            Dim holdItem As Hold = CType(e.Row.DataBoundItem, Hold)
            ' The file name and document id of the bound hold are passed to ShowDocument.
            ShowDocument(holdItem.fileName, holdItem.documentID)
        End If
    End Sub

    Private Sub SafeEscrow_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is refused while any of these four workers runs.
        If _GenerateXMLThread.IsBusy OrElse _OrderDetailsThread.IsBusy OrElse _savedDocumentsThread.IsBusy OrElse _SubmitThread.IsBusy Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' The three bars are started even when the worker is already busy, because the guard below
    ''' only skips starting it again.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Me.uxHoldsWaitingBar.Visible = True
        Me.uxHoldsWaitingBar.StartWaiting()
        Me.uxExceptionsWaitingBar.Visible = True
        Me.uxExceptionsWaitingBar.StartWaiting()
        Me.uxOrderswaitingBar.Visible = True
        Me.uxOrderswaitingBar.StartWaiting()
        ' Clicking again before the previous refresh finishes starts nothing, since RunWorkerAsync
        ' refuses a busy worker.
        If Not Me._OrderDetailsThread.IsBusy Then Me._OrderDetailsThread.RunWorkerAsync()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub Safeescrow_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' Same guard as the FormClosing handler, with _LoadLendersUWThread added, so a load of
        ' lenders and underwriters also blocks closing.
        If _GenerateXMLThread.IsBusy OrElse _LoadLendersUWThread.IsBusy OrElse _OrderDetailsThread.IsBusy OrElse _savedDocumentsThread.IsBusy OrElse _SubmitThread.IsBusy Then e.Cancel = True
    End Sub
    ''' <summary>
    ''' Gives a merged-cell look. A cell equal to the one above draws neither text nor border; for
    ''' values A, A, B the second row's cell is blank and the first and third draw. The index comes
    ''' from the row's view but is used on grid.ChildRows, so both must list the same rows in the
    ''' same order.
    ''' </summary>
    Private Sub HideBorders(ByVal e As CellFormattingEventArgs, ByVal grid As RadGridView)
        Dim index As Integer = e.Row.ViewInfo.ChildRows.IndexOf(e.Row)
        If index >= 0 Then
            Dim showTopBorder As Boolean = True
            ' hide top border if prev row contains the same value in this column (index-1)
            If index - 1 >= 0 Then
                ' Appending an empty string turns Nothing into an empty string, so a null cell and
                ' an empty one compare equal.
                showTopBorder = (grid.ChildRows(index).Cells(e.ColumnIndex).Value & "" <> grid.ChildRows(index - 1).Cells(e.ColumnIndex).Value & "")
                CType(e.CellElement, LightVisualElement).DrawText = showTopBorder
                CType(e.CellElement, LightVisualElement).DrawBorder = showTopBorder
            End If
            If index + 1 < grid.ChildRows.Count Then
                ' The bottom border is hidden only when the next row matches and the row's second
                ' cell holds the text True.
                If (grid.ChildRows(index).Cells(e.ColumnIndex).Value & "" = grid.ChildRows(index + 1).Cells(e.ColumnIndex).Value & "" AndAlso grid.ChildRows(index).Cells(1).Value = "True") Then
                    ' hide bottom border if next row contains same value in this column (index+1)
                    If showTopBorder Then CType(e.CellElement, LightVisualElement).BorderBottomColor = Color.Transparent
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' For each grouped disbursement, counts the grouped rows with the same payee, starting from 1.
    ''' The row itself also matches, so a payee with two grouped rows gets 3 for each.
    ''' </summary>
    Private Sub mergeCells()
        Dim disburseList As List(Of Disbursement) = Me.uxReceipts.DataSource
        Dim rowSpan As Integer = 0
        For i As Integer = 0 To disburseList.Count - 1
            rowSpan = 1
            If disburseList(i).Group = True Then
                For Each d1 As Disbursement In disburseList
                    If disburseList(i).Payee = d1.Payee AndAlso d1.Group = True Then
                        rowSpan += 1
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' The row must be at least 1, because the previous row is read. A Nothing on either side
    ''' returns False, so two empty cells never count as the same.
    ''' </summary>
    Private Function sameCellValue(ByVal column As Integer, ByVal row As Integer) As Boolean
        Dim sourceValue As String = CType(uxReceipts.Rows(row).Cells(column).Value, String)
        Dim prevRowValue As String = CType(uxReceipts.Rows(row - 1).Cells(column).Value, String)
        If sourceValue Is Nothing OrElse prevRowValue Is Nothing Then
            Return False
        End If
        Return sourceValue = prevRowValue
    End Function


    ''' <summary>
    ''' Writes SEModel as indented XML, without a declaration and with each attribute on its own
    ''' line, to the file's archive folder, then opens that file. UpdateProceeds runs first, so the
    ''' export includes its changes.
    ''' </summary>
    Private Sub RadButton1_Click(sender As Object, e As EventArgs) Handles RadButton1.Click
        Me.UpdateProceeds()
        Dim xmlSettings As New XmlWriterSettings()
        xmlSettings.Indent = True
        xmlSettings.OmitXmlDeclaration = True
        xmlSettings.NewLineOnAttributes = True
        Dim disb As List(Of Disbursement) = SEModel.Disbursements
        Dim rec As List(Of Disbursement) = SEModel.Receipts
        ' The grouped lists are swapped into the model only for serialization, because
        ' XmlSerializer reads the Disbursements and Receipts properties. The originals saved above
        ' are put back once this work ends, whether or not it succeeds.
        Try
        SEModel.Disbursements = SEModel.groupedDisbursements
        SEModel.Receipts = SEModel.groupedReceipts
        Dim outputWriter As StringWriter = New StringWriter()
        Dim writer As XmlWriter = XmlWriter.Create(outputWriter, xmlSettings)
        Dim namespaces As XmlSerializerNamespaces = New XmlSerializerNamespaces()
        ' An empty prefix mapped to an empty namespace stops XmlSerializer from adding the xsi and
        ' xsd namespace declarations to the root.
        namespaces.Add("", "")
        Dim xmlSerializer1 As XmlSerializer = New XmlSerializer(SEModel.GetType())
        xmlSerializer1.Serialize(writer, SEModel, namespaces)
        Dim serializedImportBatch As String = outputWriter.ToString
        ' args(2) must end with a path separator, and the Archive Documents subfolder for the
        ' cleaned-up file name must already exist. WriteAllText replaces any earlier
        ' SafeEscrow.xml.
        Dim xmlPath As String = Me.args(2) & "Archive Documents\" & HelperFunctions.ValidFileName(Me.args(1).Trim()) & "\SafeEscrow.xml"
        System.IO.File.WriteAllText(xmlPath, serializedImportBatch)
        ' The "open" verb hands the file to whatever application is registered for .xml.
        Process.Start(New ProcessStartInfo() With {
                    .FileName = xmlPath,
                    .Verb = "open"
                            })
        Finally
        SEModel.Disbursements = disb
        SEModel.Receipts = rec
        End Try
    End Sub


End Class

''' <summary>
''' Json.NET serializes these public fields by name. The upload in this file fills only Branch,
''' ccMasterid, ClientID, emailID, transactionid and documents; the other fields go out at their
''' default values.
''' </summary>
Public Class TransactionRequest
    Public ccMasterid As Long
    Public ClientID As Integer
    Public emailID As String
    Public Underwriter As String
    Public Branch As String
    Public XML As String
    Public documents As List(Of SEDocument)
    Public transactionid As Guid
    Public safeEscrowID As Integer
    Public isUpdate As Boolean
    Public AuthCode As String
    Public finalLedger As Boolean
    Public ProceedsSave As List(Of tblSafeEscrowProceed)
    Public DisbursementsSave As List(Of tblSafeEscrowDisbursements)
End Class
Public Class CheckHoldRequest
    Public checksOrHolds As List(Of Hold)
    Public All As Boolean
    Public TransactionID As Guid
    Public ClientID As Integer
    Public ccMasterID As Long
    Public BranchName As String
    Public emailID As String
    Public SafeEscrowID As Integer
End Class

''' <summary>
''' Adds the file name and id of a ledger document to the fields inherited from Response. With
''' DataContract, only members marked DataMember are serialized, and Json.NET follows the same
''' opt-in.
''' </summary>
<DataContract()>
Public Class LedgerResponse
    Inherits Response
    <DataMember()>
    Public fileName As String
    <DataMember()>
    Public DocumentID As Long
End Class

''' <summary>
''' Reply listing each branch with its underwriters, the allowed document types, and the branch and
''' underwriter recorded for the file.
''' </summary>
<DataContract()>
Public Class LendersUnderwritersResponse
    Inherits Response
    Private _Branches As List(Of BranchUW)
    <DataMember()>
    Public Property Branches() As List(Of BranchUW)
        Get
            Return _Branches
        End Get
        Set(ByVal value As List(Of BranchUW))
            _Branches = value
        End Set
    End Property
    Private _DocumentTypes As List(Of String)
    <DataMember()>
    Public Property DocumentTypes() As List(Of String)
        Get
            Return _DocumentTypes
        End Get
        Set(ByVal value As List(Of String))
            _DocumentTypes = value
        End Set
    End Property
    Private _fileBranch As String
    <DataMember()>
    Public Property fileBranch() As String
        Get
            Return _fileBranch
        End Get
        Set(ByVal value As String)
            _fileBranch = value
        End Set
    End Property
    Private _fileUnderwriter As String
    <DataMember()>
    Public Property fileUnderwriter() As String
        Get
            Return _fileUnderwriter
        End Get
        Set(ByVal value As String)
            _fileUnderwriter = value
        End Set
    End Property
End Class
''' <summary>
''' One branch name paired with the underwriters offered under it.
''' </summary>
<DataContract()>
Public Class BranchUW
    Private _Branch As String
    <DataMember()>
    Public Property Branch() As String
        Get
            Return _Branch
        End Get
        Set(ByVal value As String)
            _Branch = value
        End Set
    End Property
    Private _UnderwritersList As List(Of String)
    <DataMember()>
    Public Property UnderwritersList() As List(Of String)
        Get
            Return _UnderwritersList
        End Get
        Set(ByVal value As List(Of String))
            _UnderwritersList = value
        End Set
    End Property
End Class

''' <summary>
''' One entry of TransactionRequest.documents. DocumentID is either the id returned by
''' UploadDocument or the id already stored in the row's DocumentId cell.
''' </summary>
<DataContract()>
Public Class SEDocument
    Private _DocumentID As Long
    <DataMember()>
    Public Property DocumentID() As Long
        Get
            Return _DocumentID
        End Get
        Set(ByVal value As Long)
            _DocumentID = value
        End Set
    End Property
    Private _DocumentName As String
    <DataMember()>
    Public Property DocumentName() As String
        Get
            Return _DocumentName
        End Get
        Set(ByVal value As String)
            _DocumentName = value
        End Set
    End Property
    Private _DocumentType As String
    <DataMember()>
    Public Property DocumentType() As String
        Get
            Return _DocumentType
        End Get
        Set(ByVal value As String)
            _DocumentType = value
        End Set
    End Property
End Class

''' <summary>
''' Distinct from SEDocument: this carries a name, type and date, and as Old_DocID the id the
''' document was sent under.
''' </summary>
<DataContract()>
Public Class SEDocuments
    Private _Old_DocID As Long
    <DataMember()>
    Public Property Old_DocID() As Long
        Get
            Return _Old_DocID
        End Get
        Set(ByVal value As Long)
            _Old_DocID = value
        End Set
    End Property
    Private _DocName As String
    <DataMember()>
    Public Property DocName() As String
        Get
            Return _DocName
        End Get
        Set(ByVal value As String)
            _DocName = value
        End Set
    End Property
    Private _DocType As String
    <DataMember()>
    Public Property DocType() As String
        Get
            Return _DocType
        End Get
        Set(ByVal value As String)
            _DocType = value
        End Set
    End Property
    Private _DocDate As DateTime
    <DataMember()>
    Public Property DocDate() As DateTime
        Get
            Return _DocDate
        End Get
        Set(ByVal value As DateTime)
            _DocDate = value
        End Set
    End Property
End Class

''' <summary>
''' Reply holding the order history, the actions offered, holds, stored documents, exceptions and
''' the ReleaseFunds text. Holds and exceptions are Response subclasses, so each carries its own
''' success and error fields.
''' </summary>
<DataContract()>
Public Class TransactionHistory
    Inherits Response
    Private _history As List(Of OrderDetail)
    <DataMember()>
    Public Property history As List(Of OrderDetail)
        Get
            Return _history
        End Get
        Set(value As List(Of OrderDetail))
            _history = value
        End Set
    End Property
    Private _AvailableActions As List(Of String)
    <DataMember()>
    Public Property AvailableActions As List(Of String)
        Get
            Return _AvailableActions
        End Get
        Set(value As List(Of String))
            _AvailableActions = value
        End Set
    End Property

    Private _holds As Holds
    <DataMember()>
    Public Property holds As Holds
        Get
            Return _holds
        End Get
        Set(value As Holds)
            _holds = value
        End Set
    End Property
    Private _Docs As List(Of SEDocuments)
    <DataMember()>
    Public Property Docs As List(Of SEDocuments)
        Get
            Return _Docs
        End Get
        Set(value As List(Of SEDocuments))
            _Docs = value
        End Set
    End Property
    Private _exceptions As Exceptions
    <DataMember()>
    Public Property exceptions As Exceptions
        Get
            Return _exceptions
        End Get
        Set(value As Exceptions)
            _exceptions = value
        End Set
    End Property
    Private _ReleaseFunds As String
    <DataMember()>
    Public Property ReleaseFunds As String
        Get
            Return _ReleaseFunds
        End Get
        Set(value As String)
            _ReleaseFunds = value
        End Set
    End Property
End Class
''' <summary>
''' The list is exposed as gbu, and DataMember gives no other name, so the serialized key is gbu.
''' </summary>
<DataContract()>
Public Class Exceptions
    Inherits Response
    Private _Exceptions As List(Of SEException)
    <DataMember()>
    Public Property gbu As List(Of SEException)
        Get
            Return _Exceptions
        End Get
        Set(value As List(Of SEException))
            _Exceptions = value
        End Set
    End Property
End Class
''' <summary>
''' One exception entry: a Guid id plus its message text.
''' </summary>
<DataContract()>
Public Class SEException
    Private _Id As Guid
    <DataMember()>
    Public Property Id As Guid
        Get
            Return _Id
        End Get
        Set(value As Guid)
            _Id = value
        End Set
    End Property
    Private _Message As String
    <DataMember()>
    Public Property Message As String
        Get
            Return _Message
        End Get
        Set(value As String)
            _Message = value
        End Set
    End Property
End Class
''' <summary>
''' Wraps the hold list, so a history's holds are reached as holds.holds. Hold rows are the items
''' behind uxPrintableChecksGrid.
''' </summary>
<DataContract()>
Public Class Holds
    Inherits Response
    Private _holds As List(Of Hold)
    <DataMember()>
    Public Property holds As List(Of Hold)
        Get
            Return _holds
        End Get
        Set(value As List(Of Hold))
            _holds = value
        End Set
    End Property
End Class
