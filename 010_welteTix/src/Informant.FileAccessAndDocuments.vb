' Manages who may view a file's documents, the file's attached-document list, buyer and seller
' sponsorship state and the file-notes viewer on this form. Each group checkbox sends its own
' change to the server: unchecking removes that group's viewer level, and checking calls
' SetFileAccess. The shared _loading flag is set whenever code flips checkboxes itself, so the
' toggle handlers skip those changes instead of making extra server calls. Saved documents load on
' a background worker: DoWork fills _docs, RunWorkerCompleted binds the grid, and the form refuses
' to close while that worker is busy. RefreshBuyersSellers builds _buyers and _sellers, and
' SyncBuyerSellerControls reads them to enable the sponsor and access buttons.
Imports Newtonsoft.Json
Imports System.IO.Compression
Imports EASendMail
Imports System.IO
Imports System.Net
Imports TXTextControl.DocumentServer.PDF
Imports System.ComponentModel
Imports TXTextControl
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports welteTix.ccLink

Partial Public Class Informant
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Skipped while _loading is True, so checkbox changes made by other methods on this form reach
    ''' no server; an indeterminate state falls to Case Else and changes nothing.
    ''' </summary>
    Private Sub uxAllowFileAccessBuyers_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles uxAllowFileAccessBuyers.ToggleStateChanged
        If Not _loading Then
            Select Case args.ToggleState
                ' The string passed to RemoveFileAccess must equal the checkbox name after
                ' "uxAllowFileAccess", because a failed removal uses it to find this checkbox and
                ' check it again.
                Case Enumerations.ToggleState.Off
                    'Delete
                    RemoveFileAccess("Buyers")
                ' SetFileAccess takes no group argument, so checking any one group goes through
                ' the same call.
                Case Enumerations.ToggleState.On
                    'Insert
                    SetFileAccess()
                Case Else
                    'Leave as is
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the buyers handler; "Sellers" maps to the server viewer level "Seller".
    ''' </summary>
    Private Sub uxAllowFileAccessSellers_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles uxAllowFileAccessSellers.ToggleStateChanged
        If Not _loading Then
            Select Case args.ToggleState
                Case Enumerations.ToggleState.Off
                    'Delete
                    RemoveFileAccess("Sellers")
                Case Enumerations.ToggleState.On
                    'Insert
                    SetFileAccess()
                Case Else
                    'Leave as is
            End Select
        End If
    End Sub

    ''' <summary>
    ''' "Lender" is passed through unchanged as the server viewer level.
    ''' </summary>
    Private Sub uxAllowFileAccessLender_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles uxAllowFileAccessLender.ToggleStateChanged
        If Not _loading Then
            Select Case args.ToggleState
                Case Enumerations.ToggleState.Off
                    'Delete
                    RemoveFileAccess("Lender")
                Case Enumerations.ToggleState.On
                    'Insert
                    SetFileAccess()
                Case Else
                    'Leave as is
            End Select
        End If
    End Sub
    ''' <summary>
    ''' "Customer" is passed through unchanged as the server viewer level.
    ''' </summary>
    Private Sub uxAllowFileAccessCustomer_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles uxAllowFileAccessCustomer.ToggleStateChanged
        If Not _loading Then
            Select Case args.ToggleState
                Case Enumerations.ToggleState.Off
                    'Delete
                    RemoveFileAccess("Customer")
                Case Enumerations.ToggleState.On
                    'Insert
                    SetFileAccess()
                Case Else
                    'Leave as is
            End Select
        End If
    End Sub
    ''' <summary>
    ''' "ListingBroker" maps to the viewer level "Seller Real Estate Agent" in RemoveFileAccess.
    ''' </summary>
    Private Sub uxAllowFileAccessListingBroker_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles uxAllowFileAccessListingBroker.ToggleStateChanged
        If Not _loading Then
            Select Case args.ToggleState
                Case Enumerations.ToggleState.Off
                    'Delete
                    RemoveFileAccess("ListingBroker")
                Case Enumerations.ToggleState.On
                    'Insert
                    SetFileAccess()
                Case Else
                    'Leave as is
            End Select
        End If
    End Sub
    ''' <summary>
    ''' "SellingBroker" maps to the viewer level "Buyer Real Estate Agent" in RemoveFileAccess.
    ''' </summary>
    Private Sub uxAllowFileAccessSellingBroker_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles uxAllowFileAccessSellingBroker.ToggleStateChanged
        If Not _loading Then
            Select Case args.ToggleState
                Case Enumerations.ToggleState.Off
                    'Delete
                    RemoveFileAccess("SellingBroker")
                Case Enumerations.ToggleState.On
                    'Insert
                    SetFileAccess()
                Case Else
                    'Leave as is
            End Select
        End If
    End Sub

    ''' <summary>
    ''' "Investor" maps to the viewer level "Investor Broker" in RemoveFileAccess.
    ''' </summary>
    Private Sub uxAllowFileAccessInvestor_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles uxAllowFileAccessInvestor.ToggleStateChanged
        If Not _loading Then
            Select Case args.ToggleState
                Case Enumerations.ToggleState.Off
                    'Delete
                    RemoveFileAccess("Investor")
                Case Enumerations.ToggleState.On
                    'Insert
                    SetFileAccess()
                Case Else
                    'Leave as is
            End Select
        End If
    End Sub

    ''' <summary>
    ''' One server call deletes every viewer entry for this file. The checkboxes are cleared
    ''' afterwards inside the same Try, so if that call throws, all seven boxes keep their current
    ''' state and nothing is shown to the user.
    ''' </summary>
    Private Sub uxDenyAccess_Click(sender As Object, e As EventArgs) Handles uxDenyAccess.Click

        Using New WaitCursor
            Try
                Using proxy As New ccLink.TelteNexClient
                    proxy.DeleteInformantFileViewableByCCMasterID(ccMasterId, clientId)
                End Using
                ' With _loading set, the seven Off changes below do not each call RemoveFileAccess
                ' for entries the server has already deleted.
                _loading = True
                uxAllowFileAccessBuyers.ToggleState = Enumerations.ToggleState.Off
                uxAllowFileAccessSellers.ToggleState = Enumerations.ToggleState.Off
                uxAllowFileAccessListingBroker.ToggleState = Enumerations.ToggleState.Off
                uxAllowFileAccessSellingBroker.ToggleState = Enumerations.ToggleState.Off
                uxAllowFileAccessCustomer.ToggleState = Enumerations.ToggleState.Off
                uxAllowFileAccessInvestor.ToggleState = Enumerations.ToggleState.Off
                uxAllowFileAccessLender.ToggleState = Enumerations.ToggleState.Off
                _loading = False
            Catch ex As Exception
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Turns a checkbox group name into the viewer-level text the server stores and deletes only
    ''' that level for this file. A name not listed below leaves viewLevels empty, and the call is
    ''' still made with an empty array.
    ''' </summary>
    Private Sub RemoveFileAccess(ByVal who As String)
        Dim viewLevels As New List(Of String)
        Try

            ' For example, "ListingBroker" adds "Seller Real Estate Agent", so only that viewer
            ' level is removed.
            Select Case who
                Case "Buyers"
                    viewLevels.Add("Buyer")
                Case "Sellers"
                    viewLevels.Add("Seller")
                Case "Lender"
                    viewLevels.Add("Lender")
                Case "Customer"
                    viewLevels.Add("Customer")
                Case "Investor"
                    viewLevels.Add("Investor Broker")
                Case "ListingBroker"
                    viewLevels.Add("Seller Real Estate Agent")
                Case "SellingBroker"
                    viewLevels.Add("Buyer Real Estate Agent")
            End Select

            Using proxy As New ccLink.TelteNexClient
                proxy.DeleteInformantFileViewableByViewerListByCCMasterID(ccMasterId, clientId, viewLevels.ToArray())
            End Using
        Catch ex As Exception
            ' The group keeps its access on the server, so its checkbox (named after the group) is
            ' turned back on.
            _loading = True
            ' Controls.Find searches nested containers; with who = "Lender" it finds
            ' uxAllowFileAccessLender. The surrounding _loading stops this change from calling
            ' SetFileAccess.
            CType(Controls.Find("uxAllowFileAccess" & who, True)(0), RadCheckBox).ToggleState = Enumerations.ToggleState.On
            _loading = False
            MsgBox("Unable to update file access. Please try again.")
        End Try
    End Sub

    ''' <summary>
    ''' Closing is cancelled while the saved-documents worker runs, so its completion handler never
    ''' binds a grid on a closed form; the user must close again once loading ends.
    ''' </summary>
    Private Sub Informant_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        If _savedDocumentsThread.IsBusy Then
            e.Cancel = True
            Return
        End If

    End Sub

    Private Sub uxOrderedItemsGrid_RowFormatting(ByVal sender As Object, ByVal e As RowFormattingEventArgs) Handles uxOrderedItemsGrid.RowFormatting

    End Sub
    ''' <summary>
    ''' Rebuilds _buyers and _sellers with one BuyerSellerInfo per row of _entBsInfo, then rebinds
    ''' the four list controls. An exception ends the loop early, but the rows added so far are
    ''' still bound.
    ''' </summary>
    Private Sub RefreshBuyersSellers()
        Try
            _buyers.Clear()
            _sellers.Clear()
            For Each row As ccLink.BSINFO In _entBsInfo
                Dim lstItem As New DescriptionTextListDataItem
                lstItem.Text = row.BSNAME

                Dim buyerSeller As New BuyerSellerInfo
                ' With BSORDER 2 and BSNAME "Smith" the name is "2. Smith"; the lists below use it
                ' as ValueMember.
                buyerSeller.name = row.BSORDER.ToString & ". " & row.BSNAME
                buyerSeller.errors = String.Empty
                buyerSeller.sponsored = "false"
                buyerSeller.BsOrder = row.BSORDER
                ' Any flag other than "S" is checked as "Buyer" for sponsorship, but the row is
                ' only added to a list when the flag is "B" or "S".
                Dim bsFlag As String = "Buyer"
                If row.BSFLAG = "S" Then
                    bsFlag = "Seller"
                End If

                ' The three addresses are checked in order, and the first one that is sponsored
                ' ends the checks.
                If IsPlayerSponsored(row.BSEMAIL1, bsFlag) Then
                    buyerSeller.sponsored = "true"
                ElseIf IsPlayerSponsored(row.BSEMAIL2, bsFlag) Then
                    buyerSeller.sponsored = "true"
                ElseIf IsPlayerSponsored(row.BSEMAIL3, bsFlag) Then
                    buyerSeller.sponsored = "true"
                End If

                ' Errors are only computed for unsponsored players; an empty result is what
                ' SyncBuyerSellerControls counts as still able to be sponsored.
                If buyerSeller.sponsored = "false" Then
                    Select Case row.BSFLAG
                        Case "B"
                            buyerSeller.errors = CanPlayerBeSponsored("Buyers", row.BSInfoID, row.BSORDER)
                        Case "S"
                            buyerSeller.errors = CanPlayerBeSponsored("Sellers", row.BSInfoID, row.BSORDER)
                    End Select
                End If

                ' The first address longer than two characters becomes the contact address; if
                ' none is, emailAddress is not set.
                If row.BSEMAIL1.Length > 2 Then
                    buyerSeller.emailAddress = row.BSEMAIL1
                ElseIf row.BSEMAIL2.Length > 2 Then
                    buyerSeller.emailAddress = row.BSEMAIL2
                ElseIf row.BSEMAIL3.Length > 2 Then
                    buyerSeller.emailAddress = row.BSEMAIL3
                End If

                Select Case row.BSFLAG
                    Case "B"
                        _buyers.Add(buyerSeller)
                    Case "S"
                        _sellers.Add(buyerSeller)
                End Select
            Next
        Catch ex As Exception
        End Try

        ' Clearing DataSource first makes the control bind again even though the same list
        ' instance is assigned, and ValueMember is set before that binding.
        uxBuyersList.DataSource = Nothing
        uxBuyersList.ValueMember = "name"
        uxBuyersList.DataSource = _buyers

        uxSellersList.DataSource = Nothing
        uxSellersList.ValueMember = "name"
        uxSellersList.DataSource = _sellers

        ' The second pair of lists is bound to the same list instances, so both pairs always show
        ' the same entries.
        uxBuyersList2.DataSource = Nothing
        uxBuyersList2.ValueMember = "name"
        uxBuyersList2.DataSource = _buyers

        uxSellersList2.DataSource = Nothing
        uxSellersList2.ValueMember = "name"
        uxSellersList2.DataSource = _sellers

        Dim templateInfo = New With {.ClientID = clientId, .TemplateType = 2, .emailID = creds.userName}
    End Sub

    ''' <summary>
    ''' Sets the checkboxes to grant access to buyers and sellers only, then calls SetFileAccess
    ''' once. Buyer or seller boxes that are disabled keep their current state.
    ''' </summary>
    Private Sub uxAllowBuyersSellers_Click(sender As Object, e As EventArgs) Handles uxAllowBuyersSellers.Click

        ' With _loading set, the five Off changes below do not each call RemoveFileAccess.
        _loading = True
        If uxAllowFileAccessBuyers.Enabled = True Then
            uxAllowFileAccessBuyers.ToggleState = Enumerations.ToggleState.On
        End If
        If uxAllowFileAccessSellers.Enabled = True Then
            uxAllowFileAccessSellers.ToggleState = Enumerations.ToggleState.On
        End If

        uxAllowFileAccessListingBroker.ToggleState = Enumerations.ToggleState.Off
        uxAllowFileAccessSellingBroker.ToggleState = Enumerations.ToggleState.Off
        uxAllowFileAccessCustomer.ToggleState = Enumerations.ToggleState.Off
        uxAllowFileAccessInvestor.ToggleState = Enumerations.ToggleState.Off
        uxAllowFileAccessLender.ToggleState = Enumerations.ToggleState.Off
        _loading = False
        SetFileAccess()
    End Sub

    Private Sub uxUploadDocumentsButton_Click(sender As Object, e As EventArgs) Handles uxUploadDocumentsButton.Click
        ' The start folder is args(2) plus "Archive Documents\" plus the cleaned file name from
        ' args(1), so args(2) has to end with a path separator.
        HelperFunctions.DocumentsBrowse(OpenFileDialog1, args(2) & "Archive Documents\" & HelperFunctions.ValidFileName(args(1).Trim))
    End Sub

    ''' <summary>
    ''' After the user confirms files, they are merged into _docs, and each entry with DocumentId 0
    ''' opens RadForm1 modally with the file path and file identifiers.
    ''' </summary>
    Private Sub OpenFileDialog1_FileOk(sender As Object, e As CancelEventArgs) Handles OpenFileDialog1.FileOk

        Try
            ' _docs is replaced by the returned list, so the loop below sees both the new and the
            ' earlier entries.
            _docs = HelperFunctions.DocumentsSelected(OpenFileDialog1, _docs)
            For Each doc As AttachDocuments In _docs
                If doc.DocumentId = 0 Then
                    Using customize As New RadForm1
                        customize.creds = creds
                        customize.uploadDocumentFullName = doc.Path
                        customize.ccMasterId = ccMasterId
                        customize.clientId = clientId
                        customize.ShowDialog()
                    End Using
                End If
            Next
        Catch ex As Exception
        End Try
        ' This is outside the Try, so the saved list is reloaded even when processing failed.
        ' RunWorkerAsync requires the worker to be idle, so a load still running is left to finish.
        If Not _savedDocumentsThread.IsBusy Then _savedDocumentsThread.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Asks the web API whether this client and file have a time tracker and converts the response
    ''' body with CBool. Any failure, such as the 60-second timeout or a body CBool cannot convert,
    ''' returns False.
    ''' </summary>
    Private Function DoesClientHaveTimeTracker() As Boolean
        Dim hasTimeTracker As Boolean = False
        Try
            Dim request As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("client/doesClientHaveTimeTracker?ClientID=" & clientId & "&ccMasterID=" & ccMasterId))
            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"

            'Get the response  
            Using dataStream = New StreamReader(request.GetResponse().GetResponseStream())
                hasTimeTracker = CBool(dataStream.ReadToEnd())
            End Using
        Catch ex As Exception
        End Try
        Return hasTimeTracker
    End Function

    ''' <summary>
    ''' Asks the web API to email the listed users about the document in the current grid row, whose
    ''' id is read from cell index 1. Every failure is swallowed, and the confirmation box only
    ''' appears if the request completes.
    ''' </summary>
    Private Sub SendEmailNotification(users As List(Of String))
        Try
            Dim docId As Long = uxAttachDocumentsGridView.CurrentRow.Cells(1).Value
            Dim docViewers As String = "&docViewers="
            For Each user As String In users
                docViewers += user & ","
            Next

            ' Removes the trailing comma: users "a" and "b" give "&docViewers=a,b". With an empty
            ' list, the "=" is removed instead, giving "&docViewers".
            docViewers = docViewers.Substring(0, docViewers.Length - 1)
            Dim request As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("user/Informant/sendemailnotification?FileClientID=" & clientId & "&ccMasterID=" & ccMasterId & "&CurrentUserId=" & creds.userName & "&docID=" & docId & docViewers & "&specialNotes=" & Uri.EscapeDataString(If(uxSpecialNotes.Text, String.Empty))))
            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"

            'Get the response  
            Using dataStream = New StreamReader(request.GetResponse().GetResponseStream())
            End Using
            ' The response is opened only so the request runs; its body is never read.
            MessageBox.Show("Email notifications have been sent to the appropriate parties.", "Emails Sent")
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Shows a file-type icon before names in the DocName column. Icons are cached in ImageList1 by
    ''' extension, so the shell is asked once per extension.
    ''' </summary>
    Private Sub uxAttachDocumentsGridView_CellFormatting(ByVal sender As Object, ByVal e As CellFormattingEventArgs) Handles uxAttachDocumentsGridView.CellFormatting
        If e.Column.Name = "DocName" Then

            Dim extension As String = Path.GetExtension(e.CellElement.Text)
            ' Path.GetExtension returns an empty string for a name with no extension, so such
            ' names share the key ".".
            If extension.IndexOf(".") = -1 Then
                extension = "." & extension
            End If
            If Not ImageList1.Images.ContainsKey(extension) Then
                ImageList1.Images.Add(extension, IconClass.GetSmallIconFromExtension(extension).ToBitmap())
            End If

            e.CellElement.Image = ImageList1.Images.Item(extension)
            e.CellElement.ImageAlignment = ContentAlignment.MiddleLeft
            e.CellElement.TextImageRelation = TextImageRelation.ImageBeforeText
        Else
            ' Grid cell elements are reused while scrolling, so other columns clear the local icon
            ' settings; without this, icons would show up in the wrong columns.
            e.CellElement.ResetValue(LightVisualElement.ImageProperty, Telerik.WinControls.ValueResetFlags.Local)
            e.CellElement.ResetValue(LightVisualElement.ImageAlignmentProperty, Telerik.WinControls.ValueResetFlags.Local)
            e.CellElement.ResetValue(LightVisualElement.TextImageRelationProperty, Telerik.WinControls.ValueResetFlags.Local)
        End If
    End Sub

    ''' <summary>
    ''' Sets the sponsor and access buttons for buyers, then sellers, from the sponsored and errors
    ''' values that RefreshBuyersSellers stored. An empty list leaves bAllSponsored True, so that
    ''' group's sponsor button is disabled and its access checkbox is enabled.
    ''' </summary>
    Private Sub SyncBuyerSellerControls()
        'set buyers first
        Dim bAllSponsored As Boolean = True
        Dim bSomeSponsored As Boolean = False
        Dim bSponsorLeft As Boolean = False
        For Each b As BuyerSellerInfo In _buyers
            If b.sponsored = "false" Then
                bAllSponsored = False
                If b.errors.Length = 0 Then
                    bSponsorLeft = True
                End If
            Else
                bSomeSponsored = True
            End If
        Next

        ' Example: one buyer sponsored and one unsponsored with errors gives bSomeSponsored True
        ' and bSponsorLeft False, so the sponsor button is disabled and access is first turned off
        ' here.
        If bAllSponsored = True Then
            'disable sponsor button. its sponsored
            uxSponsorBuyers.Enabled = False

            'enable view access button
            uxAllowFileAccessBuyers.Enabled = True
        ElseIf bSomeSponsored = True Then
            uxSponsorBuyers.Enabled = bSponsorLeft
            uxAllowFileAccessBuyers.Enabled = bSponsorLeft
        Else
            uxSponsorBuyers.Enabled = bSponsorLeft
            uxAllowFileAccessBuyers.Enabled = False
        End If

        ' Whatever the branch above chose, access is enabled when anyone in the group is
        ' sponsored, which turns access back on in that example.
        If bSomeSponsored = True Then
            uxAllowFileAccessBuyers.Enabled = True
        End If


        'set sellers
        bAllSponsored = True
        ' Sellers reuse the same three flags, so they are reset before the second pass.
        bSomeSponsored = False
        bSponsorLeft = False
        For Each s As BuyerSellerInfo In _sellers
            If s.sponsored = "false" Then
                bAllSponsored = False
                If s.errors.Length = 0 Then
                    bSponsorLeft = True
                End If
            Else
                bSomeSponsored = True
            End If
        Next

        If bAllSponsored = True Then
            'disable sponsor button. its sponsored
            uxSponsorSellers.Enabled = False

            'enable view access button
            uxAllowFileAccessSellers.Enabled = True
        ElseIf bSomeSponsored = True Then
            uxSponsorSellers.Enabled = bSponsorLeft
            uxAllowFileAccessSellers.Enabled = bSponsorLeft
        Else
            uxSponsorSellers.Enabled = bSponsorLeft
            uxAllowFileAccessSellers.Enabled = False
        End If


        If bSomeSponsored = True Then
            uxAllowFileAccessSellers.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' While the NoteDesc cell is formatted, fills CreatedDate and CreatedBy from the note key. In
    ''' the key, characters 0–3 are the year, 4–5 the month, 6–7 the day and 8–13 the hours, minutes
    ''' and seconds, and everything from 14 onward is the creator with parentheses removed. Keys
    ''' shorter than 15 characters are left alone.
    ''' </summary>
    Private Sub uxFileNotesGrid_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxFileNotesGrid.CellFormatting
        If e.CellElement.ColumnInfo.Name = "NoteDesc" Then
            Dim key As String = e.CellElement.RowInfo.Cells("Key").Value.ToString
            If key.Length >= 15 Then
                Dim myDate As String = key.Substring(4, 2) & "/" & key.Substring(6, 2) & "/" & key.Substring(0, 4)
                Dim myTime As String = key.Substring(8, 2) & ":" & key.Substring(10, 2) & ":" & key.Substring(12, 2)
                e.CellElement.RowInfo.Cells("CreatedDate").Value = (CDate(myDate & " " & myTime)).ToString("MM/dd/yyyy @ HH:mm tt")
                e.CellElement.RowInfo.Cells("CreatedBy").Value = key.Substring(14).Replace("(", String.Empty).Replace(")", String.Empty)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A share checkbox set to 0 unshares the current row's note, and one set to 1 shares it under
    ''' the current user; other editors and values do nothing.
    ''' </summary>
    Private Sub uxFileNotesGrid_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles uxFileNotesGrid.ValueChanged
        If _loading Then Exit Sub
        If TypeOf uxFileNotesGrid.ActiveEditor Is RadCheckBoxEditor Then
            Dim editorValue As Object = uxFileNotesGrid.ActiveEditor.Value
            If editorValue = 0 Then
                DeleteFileNoteToShare(uxFileNotesGrid.CurrentRow.Cells("Key").Value)
            ElseIf editorValue = 1 Then
                AddFileNoteToShare(uxFileNotesGrid.CurrentRow.Cells("Key").Value, creds.userName)
            End If
        End If
    End Sub

    Private Sub uxFileNotesGrid_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles uxFileNotesGrid.SelectionChanged
        If _loading Then Exit Sub
        If uxFileNotesGrid.CurrentRow Is Nothing Then Exit Sub

        ' The text is cleared before loading, so the note's RTF replaces the previous note instead
        ' of being added to it.
        _textControl.Text = String.Empty
        _textControl.Load(uxFileNotesGrid.CurrentRow.Cells("Text").Value.ToString, StringStreamType.RichTextFormat)
    End Sub

    Private Sub ux1_SelectedPageChanged(sender As Object, e As EventArgs) Handles ux1.SelectedPageChanged
        If _loading Then Exit Sub
        If uxFileNotesGrid.CurrentRow Is Nothing Then Exit Sub

        ' The note text is reloaded when the notes page is shown, because selection changes made
        ' while another page was selected are not reflected there.
        If ux1.SelectedPage.Name = "RadPageViewPage4" Then 'RadPageViewPage4 = FileNotes
            _textControl.Text = String.Empty
            _textControl.Load(uxFileNotesGrid.CurrentRow.Cells("Text").Value.ToString, StringStreamType.RichTextFormat)
        End If
    End Sub

    ''' <summary>
    ''' Makes the tab being selected bold and all other tabs regular. e.Page is the target page, and
    ''' On Error Resume Next skips any page whose font cannot be set.
    ''' </summary>
    Private Sub ux1_SelectedPageChanging(sender As Object, e As RadPageViewCancelEventArgs) Handles ux1.SelectedPageChanging
        On Error Resume Next
        For Each page As RadPageViewPage In ux1.Pages
            If page.Name = e.Page.Name Then
                Dim fntBold As New Font(page.Font, FontStyle.Bold)
                page.Item.Font = fntBold
            Else
                Dim fntNonBold As New Font(page.Font, FontStyle.Regular)
                page.Item.Font = fntNonBold
            End If
        Next
    End Sub

    Private Sub _savedDocumentsThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _savedDocumentsThread.DoWork
        ' Runs on the worker thread and only replaces _docs; the grid is bound later on the UI
        ' thread in RunWorkerCompleted.
        _docs = HelperFunctions.GetSavedDocuments(clientId, ccMasterId, args(2), args(1).Trim, True, Nothing)
    End Sub

    Private Sub _savedDocumentsThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _savedDocumentsThread.RunWorkerCompleted

        ' BeginUpdate and EndUpdate group the sort change and rebinding into a single refresh.
        uxAttachDocumentsGridView.TableElement.BeginUpdate()
        uxAttachDocumentsGridView.SortDescriptors.Clear()

        uxAttachDocumentsGridView.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("DocName", System.ComponentModel.ListSortDirection.Ascending))
        uxAttachDocumentsGridView.EnableSorting = True

        uxAttachDocumentsGridView.DataSource = Nothing
        uxAttachDocumentsGridView.DataSource = _docs
        ' Making the first row current means code that reads CurrentRow, such as
        ' SendEmailNotification, has a row as soon as any document is listed.
        If _docs.Count > 0 Then uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
        uxAttachDocumentsGridView.TableElement.EndUpdate()

        HelperFunctions.ResizeGridColumns(uxAttachDocumentsGridView)
    End Sub

    Private Sub _textControl_Click(sender As Object, e As EventArgs) Handles _textControl.Click

    End Sub

    Private Sub _textControl_KeyDown(sender As Object, e As KeyEventArgs) Handles _textControl.KeyDown
        ' Ctrl+A selects all text in the note viewer.
        If e.Control AndAlso e.KeyCode = Keys.A Then
            _textControl.SelectAll()
        End If
    End Sub

End Class
