' Loads and formats the order maintenance form. On load it hides the import button and fetches the
' client's feature flags, closing the form when none come back. It then relabels the update and
' check-down tabs for clients on the newer flow, sorts the completed grid by file number and
' starts the new-orders background worker. Four CellFormatting handlers draw the Updates and
' Reopen command cells from each bound tblTitlePlantRequest row, and the click handlers either
' open the updates dialog or call ReopenOrder. ReopenOrder asks the web service to move an order
' back to In-Progress, then writes a formatted note with the shared text control, either as an RTF
' file in the archive folder or as a FILENOTE record.
Imports System.ComponentModel
Imports System.Threading

Imports welteTix.ccLink

Imports TXTextControl
Imports TXTextControl.DocumentServer.PDF

Imports Telerik.WinControls.UI
Imports System.IO

Partial Public Class OrderExpressOrders
    Inherits Telerik.WinControls.UI.RadForm

    'Form used to maintain all orders.  The ability to switch
    'between 'In-Progress', 'Completed' as well as 'Canceled/Rejected' orders are
    'available with this form.  Another main purpose of this form is the opening of
    'individual files downloaded into cloud storage.

    'used to determine if client has updated update/checkdown functionality via calling down 'services gateway' variable below

#Region "background workers"

#End Region

#Region "form events"

    ''' <summary>
    ''' Every step sits inside one Try, so a failure in any lookup, the feature fetch or the cloud
    ''' check shows its message and closes the form. The WaitCursor covers the whole block and is
    ''' disposed on every exit path, including the early Return.
    ''' </summary>
    Private Sub OrderExpressOrders_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Services Gateway - Order Express Orders"
        RadPanel2.PanelElement.PanelBorder.Visibility = Telerik.WinControls.ElementVisibility.Collapsed

        Using New WaitCursor
            Try
                'check secondary settings for this client on whether to show the Import Order functionality
                If (clientId = 591) Then
                    uxImport.Visible = True
                Else
                    Using client As New TelteNexClient
                        Dim c As ccLink.tblClient = client.GetClientByClientID(clientId)

                        If (c IsNot Nothing AndAlso c.DoesClientDoTitleSearch.HasValue) Then
                            If (c.DoesClientDoTitleSearch) Then
                                uxImport.Visible = True
                            End If
                        End If
                    End Using
                End If

                'hide import order radButton
                '**************************************************************************************************
                'as of 8/17/2022, the functionality for importing orders is no longer used and thus is being hidden
                '**************************************************************************************************
                uxImport.Visible = False

                'get client feature updates, else close and return
                _clientFeatures = APIFunctions.GetClientFeaturesAndUpdatesOnLaunch(clientId, True)
                ' A Nothing result closes the form before the grids are sorted or the worker is
                ' started, and the Return skips the rest of Load.
                If (_clientFeatures Is Nothing) Then
                    Me.Close()
                    Return
                End If

                'the the renaming of 'Update Order' -> Update Orders; Check Down Order -> Check Down Orders
                'and the associated renaming of the report radButtons, need to also be done for clients using
                'the newer update/checkdown functionality too
                If (_clientFeatures.useCheckdownUpdate.HasValue AndAlso _clientFeatures.useCheckdownUpdate.Value) Then
                    ' Only a stored True renames the pages and radios; a null flag or False keeps
                    ' the designer captions.
                    uxUpdateOrdersPageViewPage.Text = "Update Orders"
                    uxCheckDownOrderPageViewPage.Text = "Check Down Orders"

                    uxUpdateOrdersReportRadio.Text = "Update Orders Report"
                    uxCheckDownOrdersReportRadio.Text = "Check Down Orders Report"
                End If

                'setup sort order for completedOrders
                uxCompletedOrdersGrid.SortDescriptors.Clear()
                ' Clearing first makes FileNo ascending the only sort on the completed grid,
                ' whatever the designer had set.
                uxCompletedOrdersGrid.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("FileNo", ListSortDirection.Ascending))
                uxCompletedOrdersGrid.EnableSorting = True

                uxCompletedOrdersGrid.EnableFastScrolling = True

                ' RunWorkerAsync returns at once, so Load carries on while the worker runs;
                ' calling it again while the worker is still busy would throw.
                _newOrdersThread.RunWorkerAsync()

                oeSponsorsOnly = ViewForSponsorsOnly()

                ' Any exception in this block is shown to the user and the form closes.
                _docsInCloud = APIFunctions.AreDocsInCloudForAClient(args(0))
            Catch ex As Exception
                MessageBox.Show(ex.Message, "OrderExpressOrders")
                Me.Close()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Formats new-orders cells as they are painted. When the company name is non-empty, a
    ''' CreatedBy cell shows it above the creator: company "ABC" with creator "user1" gives "ABC", a
    ''' line break, then "user1". Otherwise the cell shows only CreatedBy, and a null CreatedBy
    ''' leaves the text untouched. Exceptions are shown in a message box instead of escaping the
    ''' paint cycle.
    ''' </summary>
    Private Sub uxNewOrdersGrid_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxNewOrdersGrid.CellFormatting
        Try
            'set 'created by' to the ancillary user if the ancillary flag is set.  In customer email, 
            '*do not* provide the ancillary user full name.  Instead, provide only the 'company name'
            If (e.CellElement.ColumnInfo.Name = "CreatedBy") Then
                Dim rowView As tblTitlePlantRequest = _
                    DirectCast(e.Row.DataBoundItem, tblTitlePlantRequest)

                If (rowView IsNot Nothing) Then
                    If (rowView.CreatedBy IsNot Nothing) Then
                        If (rowView.AncillaryUserCompanyName IsNot Nothing) Then
                            If (rowView.AncillaryUserCompanyName <> String.Empty) Then
                                e.CellElement.Text = rowView.AncillaryUserCompanyName + vbCrLf + rowView.CreatedBy
                            Else
                                e.CellElement.Text = rowView.CreatedBy
                            End If
                        Else
                            e.CellElement.Text = rowView.CreatedBy
                        End If
                    End If
                End If
            End If

            ' The exact type test lets only plain command cells through, not subclasses. When the
            ' cell's button already carries an image, its fill and border are collapsed so only
            ' the icon shows; text-only buttons keep their normal look.
            If (e.CellElement.GetType() Is GetType(GridCommandCellElement)) Then
                Dim cell As GridCommandCellElement = DirectCast(e.CellElement, GridCommandCellElement)

                If (cell IsNot Nothing) Then
                    ' The first child is assumed to be the button, and any other element makes the
                    ' cast throw, which the Catch below turns into a message box.
                    Dim btn As RadButtonElement = DirectCast(e.CellElement.Children(0), RadButtonElement)
                    If (btn.Image IsNot Nothing) Then
                        cell.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                        cell.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    End If
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Picks the Updates icon from UpdateAvailable: 1 shows the new-updates image and draws the
    ''' cell fill, 2 shows the review image, and any other value hides the cell. Every branch sets
    ''' Visibility because the grid reuses cell elements across rows, so a cell hidden for one row
    ''' must be made visible again for the next. This handler has no Try, so a failing cast here
    ''' reaches the grid.
    ''' </summary>
    Private Sub uxInProgressOrdersGrid_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxInProgressOrdersGrid.CellFormatting
        If (e.CellElement.ColumnInfo.Name = "Updates") Then
            Dim rowView As tblTitlePlantRequest = _
                DirectCast(e.Row.DataBoundItem, tblTitlePlantRequest)

            If (rowView IsNot Nothing) Then
                ' A value of 1 indicates that an update is available and will display the image
                If rowView.UpdateAvailable = 1 Then
                    Dim btn As RadButtonElement = DirectCast(e.CellElement.Children(0), RadButtonElement)
                    btn.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
                    btn.Image = My.Resources.new_updates_available
                    e.CellElement.DrawFill = True
                    e.CellElement.Visibility = Telerik.WinControls.ElementVisibility.Visible
                ElseIf rowView.UpdateAvailable = 2 Then
                    Dim btn As RadButtonElement = DirectCast(e.CellElement.Children(0), RadButtonElement)
                    btn.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
                    btn.Image = My.Resources.review_updates
                    e.CellElement.Visibility = Telerik.WinControls.ElementVisibility.Visible
                Else
                    ' Hidden rather than Collapsed keeps the cell's space, so the column layout
                    ' stays the same for rows without updates.
                    e.CellElement.Visibility = Telerik.WinControls.ElementVisibility.Hidden
                End If
            End If
        End If

        ' This runs after the Updates branch, so an image assigned just above already gets its
        ' fill and border collapsed in the same formatting pass.
        If (e.CellElement.GetType() Is GetType(GridCommandCellElement)) Then
            Dim cell As GridCommandCellElement = DirectCast(e.CellElement, GridCommandCellElement)

            If (cell IsNot Nothing) Then
                Dim btn As RadButtonElement = DirectCast(e.CellElement.Children(0), RadButtonElement)
                If (btn.Image IsNot Nothing) Then
                    cell.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    cell.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the same Updates icon rule and command-cell styling as the in-progress grid, here to
    ''' the check-down grid.
    ''' </summary>
    Private Sub uxCheckDownOrdersGrid_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxCheckDownOrdersGrid.CellFormatting
        If (e.CellElement.ColumnInfo.Name = "Updates") Then
            Dim rowView As tblTitlePlantRequest =
                DirectCast(e.Row.DataBoundItem, tblTitlePlantRequest)

            If (rowView IsNot Nothing) Then
                ' A value of 1 indicates that an update is available and will display the image
                If rowView.UpdateAvailable = 1 Then
                    Dim btn As RadButtonElement = DirectCast(e.CellElement.Children(0), RadButtonElement)
                    btn.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
                    btn.Image = My.Resources.new_updates_available
                    e.CellElement.DrawFill = True
                    e.CellElement.Visibility = Telerik.WinControls.ElementVisibility.Visible
                ElseIf rowView.UpdateAvailable = 2 Then
                    Dim btn As RadButtonElement = DirectCast(e.CellElement.Children(0), RadButtonElement)
                    btn.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
                    btn.Image = My.Resources.review_updates
                    e.CellElement.Visibility = Telerik.WinControls.ElementVisibility.Visible
                Else
                    e.CellElement.Visibility = Telerik.WinControls.ElementVisibility.Hidden
                End If
            End If
        End If

        If (e.CellElement.GetType() Is GetType(GridCommandCellElement)) Then
            Dim cell As GridCommandCellElement = DirectCast(e.CellElement, GridCommandCellElement)

            If (cell IsNot Nothing) Then
                Dim btn As RadButtonElement = DirectCast(e.CellElement.Children(0), RadButtonElement)
                If (btn.Image IsNot Nothing) Then
                    cell.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    cell.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles two command columns on the completed grid. Updates follows the same 1, 2 or other
    ''' rule as the other grids, while Reopen is enabled or disabled per row.
    ''' </summary>
    Private Sub uxCompletedOrdersGrid_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxCompletedOrdersGrid.CellFormatting
        Select Case e.CellElement.ColumnInfo.Name
            Case "Updates"
                Dim rowView As tblTitlePlantRequest =
                DirectCast(e.Row.DataBoundItem, tblTitlePlantRequest)

                If (rowView IsNot Nothing) Then
                    ' A value of 1 indicates that an update is available and will display the image
                    If rowView.UpdateAvailable = 1 Then
                        Dim btn As RadButtonElement = DirectCast(e.CellElement.Children(0), RadButtonElement)
                        btn.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
                        btn.Image = My.Resources.new_updates_available
                        e.CellElement.DrawFill = True
                        e.CellElement.Visibility = Telerik.WinControls.ElementVisibility.Visible
                    ElseIf rowView.UpdateAvailable = 2 Then
                        Dim btn As RadButtonElement = DirectCast(e.CellElement.Children(0), RadButtonElement)
                        btn.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
                        btn.Image = My.Resources.review_updates
                        e.CellElement.Visibility = Telerik.WinControls.ElementVisibility.Visible
                    Else
                        e.CellElement.Visibility = Telerik.WinControls.ElementVisibility.Hidden
                    End If
                End If
            Case "Reopen"
                Dim rowView As tblTitlePlantRequest =
                  DirectCast(e.Row.DataBoundItem, tblTitlePlantRequest)
                If (rowView IsNot Nothing) Then

                    Dim useOrderExpressCompleteWebUI As Boolean = False
                    ' The dictionary caches, per underwriter client id, whether that client does
                    ' title search, so the service is called once per id rather than on every
                    ' repaint. A client the service cannot find is cached as False, which keeps
                    ' Reopen disabled for all of its rows without asking again.
                    If _completedOrdersDict.ContainsKey(rowView.UnderWriterClientID) Then
                        useOrderExpressCompleteWebUI = _completedOrdersDict(rowView.UnderWriterClientID)
                    Else
                        Using client As New TelteNexClient
                            Dim c As ccLink.tblClient = Nothing
                            c = client.GetClientByClientID(rowView.UnderWriterClientID)
                            If c IsNot Nothing Then
                                useOrderExpressCompleteWebUI = c.DoesClientDoTitleSearch.GetValueOrDefault(False)
                            End If

                            _completedOrdersDict.Add(rowView.UnderWriterClientID, useOrderExpressCompleteWebUI)
                        End Using
                    End If

                    ' Reopen is clickable only when both the underwriter flag and the row's
                    ' isTitleRequest are true; for example, flag True with isTitleRequest False
                    ' disables it.
                    If useOrderExpressCompleteWebUI AndAlso rowView.isTitleRequest Then
                        e.CellElement.Enabled = True
                    Else
                        e.CellElement.Enabled = False
                    End If
                End If
        End Select

        ' Runs after the Select, so a Reopen or Updates button that already has an image is drawn
        ' as a bare icon.
        If (e.CellElement.GetType() Is GetType(GridCommandCellElement)) Then
            Dim cell As GridCommandCellElement = DirectCast(e.CellElement, GridCommandCellElement)

            If (cell IsNot Nothing) Then
                Dim btn As RadButtonElement = DirectCast(e.CellElement.Children(0), RadButtonElement)
                If (btn.Image IsNot Nothing) Then
                    cell.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    cell.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles clicks on the completed grid's command cells. Updates opens the updates dialog for
    ''' the row, and Reopen sends the order back to In-Progress and reloads the grids.
    ''' </summary>
    Private Sub uxCompletedOrdersGrid_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles _
        uxCompletedOrdersGrid.CommandCellClick
        Select Case e.Column.Name
            Case "Updates"
                Dim rowView As tblTitlePlantRequest =
                DirectCast(e.Row.DataBoundItem, tblTitlePlantRequest)

                If (rowView IsNot Nothing) Then
                    'get ccMasterId so file note is added correctly
                    Dim ccMasterId As Long = 0
                    Using client As New TelteNexClient
                        ' The master id comes from the row's ClientID and AgentFileNum; an
                        ' exception from this call is not caught in this handler.
                        ccMasterId = client.GetCCMasterIdByClientIdAndFileNo(rowView.ClientID, rowView.AgentFileNum)
                    End Using

                    ' The dialog gets this form's args, database engine, credentials and cloud
                    ' flag. ShowDialog blocks until the dialog closes, and Using disposes it
                    ' afterwards.
                    Using o As New OrderExpressUpdates
                        o.args = Me.args
                        o.dbEngine = Me.dbEngine
                        o.fileNo = rowView.AgentFileNum
                        o.clientId = Me.clientId
                        o.ccMasterId = ccMasterId
                        o.TitlePlantRequestID = rowView.TitlePlantRequestID
                        o.docsInCloud = _docsInCloud
                        o.creds = creds
                        o.ShowDialog()
                    End Using
                End If

            Case "Reopen"
                Dim rowView = DirectCast(e.Row.DataBoundItem, tblTitlePlantRequest)
                If (rowView IsNot Nothing) Then
                    ' RefreshAllGrids runs even when the reopen fails, because ReopenOrder shows
                    ' its own message and returns nothing to the caller.
                    ReopenOrder(rowView.OrderNumber, rowView.AgentFileNum, rowView.UnderWriterClientID)
                    RefreshAllGrids()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Canceled orders offer only Reopen, which is handled the same way as on the completed grid.
    ''' </summary>
    Private Sub uxCanceledOrdersGrid_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles _
        uxCanceledOrdersGrid.CommandCellClick
        If (e.Column.Name = "Reopen") Then
            Dim rowView = DirectCast(e.Row.DataBoundItem, tblTitlePlantRequest)
            If (rowView IsNot Nothing) Then
                ReopenOrder(rowView.OrderNumber, rowView.AgentFileNum, rowView.UnderWriterClientID)
                RefreshAllGrids()
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Reverts one order on the server and then records a note about it. The note is built in
    ''' _textControl: a bold, underlined header with the timestamp and user, two points above the
    ''' configured size, then the message at the base size. Options.xml decides whether the note
    ''' goes to an RTF file under the archive folder or into the file-notes table. Every failure,
    ''' from the request to the save, ends in a message box, and nothing is thrown to the caller.
    ''' </summary>
    Private Sub ReopenOrder(ByVal orderNumber As String, ByVal fileNo As String, ByVal uwClientId As Long)
        'set necessary variables
        Dim fontNameValue As String = String.Empty
        ' These empty defaults remain when Options.xml lacks a node; an empty font size later
        ' makes the size conversion throw, which the Catch handles.
        Dim fontSizeValue As String = String.Empty
        Dim tabStopValue As String = String.Empty
        Dim tabsList As New List(Of Integer)
        Dim saveNotesInFile As Boolean = False

        Try

            'set up webrequest
            Dim request As System.Net.WebRequest = _
                System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("client/orderexpress/" & _
            "revertOrderFromCompletedToInProcessWithUser?orderNumber=" & Uri.EscapeDataString(orderNumber) & "&underwriterClientID=" & _
                        uwClientId.ToString() & "&actedByUser=" & Uri.EscapeDataString(creds.userName)))
            'set the Method property of the Request to GET.
            request.Method = "GET"
            ' The order number and user name are escaped with Uri.EscapeDataString so spaces or
            ' ampersands cannot break the query. The service gets 60000 ms, one minute, before
            ' GetResponse throws.
            request.Timeout = 60000

            'set the ContentType property of the request.
            request.ContentType = "application/json"

            'create the JavaScriptSerializer
            Dim serializer As System.Web.Script.Serialization.JavaScriptSerializer = _
                New System.Web.Script.Serialization.JavaScriptSerializer()
            serializer.MaxJsonLength = Integer.MaxValue

            'get the response.
            Dim reponseResults As Boolean
            ' The whole body is read and converted to Boolean, so "true" passes, "false" stops
            ' below, and text that is neither throws into the Catch.
            Using sr As New IO.StreamReader(request.GetResponse().GetResponseStream())
                reponseResults = sr.ReadToEnd()
            End Using

            ' A failure stops before any note is written, so a note exists only for orders the
            ' server actually reverted.
            If (reponseResults = False) Then
                MessageBox.Show("File: " + fileNo + " could not be re-opened.", "ReopenOrder")
                Return
            End If

            'read the options file
            Dim doc As New System.Xml.XmlDocument()
            ' Options.xml is looked for after upper-casing args(2) and dropping its last six
            ' characters; a 20-character path, for example, keeps its first 14. If the file cannot
            ' be read, the order has already been reverted on the server but no note is written.
            doc.Load(args(2).ToUpper().Substring(0, args(2).Length - 6) + "\Options.xml")

            'option nodes
            Dim node As System.Xml.XmlNode = doc.DocumentElement.SelectSingleNode("/CompanyOptions/FontsMargins")

            ' Only the three known child names are read. Other children are ignored, and a
            ' repeated name keeps its last value.
            For Each childNode As System.Xml.XmlNode In node.ChildNodes
                Select Case childNode.Name
                    Case "TextFontName"
                        fontNameValue = childNode.InnerText
                    Case "TextFontSize"
                        fontSizeValue = childNode.InnerText
                    Case "TextTabStops"
                        tabStopValue = childNode.InnerText
                End Select
            Next

            'Options higher up the tree
            node = Nothing
            node = doc.DocumentElement.SelectSingleNode("/CompanyOptions/SaveNotesAsFile")

            'if node is nothing, then leave at false, else set to true
            If node IsNot Nothing Then
                ' Only the exact text "1" turns file saving on; any other text, such as "true",
                ' keeps notes in the database.
                If node.InnerText = "1" Then
                    saveNotesInFile = True
                End If
            End If

            'start text control
            Dim tabStopPosition As Integer = 0
            Dim addTabPosition As Integer = 0
            If tabStopValue = String.Empty Then
                tabStopValue = ".5"
            End If
            ' Tab stops are in twips, 1440 per inch. The default ".5" gives 720, so the loop below
            ' adds 14 evenly spaced stops at 720, 1440 and so on up to 10080.
            addTabPosition = CDbl(tabStopValue) * 1440

            For x As Integer = 1 To 14
                tabStopPosition += addTabPosition
                tabsList.Add(tabStopPosition)
            Next

            'do the actual adding of the text
            Dim ccDateTime As DateTime = DateTime.Now()
            ' Replacing Text clears whatever the shared control held, so each note starts fresh.
            ' The header is the date, a 12-hour time and the user, followed by a blank line.
            _textControl.Text = ccDateTime.ToString("MM/dd/yyyy @ hh:mm:ss") + " (" + creds.userName + ")" + vbCrLf & vbCrLf
            _textControl.Refresh()

            'now to page top and add text
            _textControl.SelectAll()
            _textControl.Selection.FontName = fontNameValue
            ' The header is two points above the configured size and multiplied by 20 because the
            ' control measures font size in twips; size "10" gives 12 * 20 = 240.
            _textControl.Selection.FontSize = CInt(CDbl(fontSizeValue) + 2) * 20
            _textControl.Selection.Bold = True
            _textControl.Selection.Italic = False
            _textControl.Selection.Strikeout = False
            _textControl.Selection.Underline = TXTextControl.FontUnderlineStyle.Single
            _textControl.ParagraphFormat.TabPositions = tabsList.ToArray()
            _textControl.Selection.Length = 0

            'now insert new text
            _textControl.Selection.Start = _textControl.Text.Length
            ' The start is kept so that the message inserted at the end can be reselected once its
            ' text is in place.
            Dim start As Integer = _textControl.Selection.Start
            Dim reopenOrderMessage As String = "File: " + fileNo + " was re-opened and moved to In-Progress"
            _textControl.Selection.Text = reopenOrderMessage
            ' The inserted message picks up the header's bold, underlined style at the insertion
            ' point. It is therefore reselected by start and length and reset to the base size
            ' with no bold or underline; size "10" gives 200.
            _textControl.Selection.Start = start
            _textControl.Selection.Length = reopenOrderMessage.Length
            _textControl.Selection.FontSize = CInt(fontSizeValue) * 20
            _textControl.Selection.Bold = False
            _textControl.Selection.Italic = False
            _textControl.Selection.Strikeout = False
            _textControl.Selection.Underline = TXTextControl.FontUnderlineStyle.None

            If (saveNotesInFile = True) Then
                ' args(2) is joined directly as a folder prefix, so it must end with a separator.
                ' The file number passes through ValidFileName before it becomes a folder name.
                Dim archiveDirectory As String = args(2) + "ARCHIVE DOCUMENTS\" + HelperFunctions.ValidFileName(fileNo)

                'make directory if not found
                If (System.IO.Directory.Exists(archiveDirectory) = False) Then
                    System.IO.Directory.CreateDirectory(archiveDirectory)
                End If

                'save file
                If (System.IO.Directory.Exists(archiveDirectory)) Then
                    ' The name is a 24-hour timestamp, the user in parentheses and "[].sfn". A
                    ' note saved at 14:05:09 by user1 ends in "140509(user1)[].sfn", so names sort
                    ' in time order.
                    Dim fileName As String = archiveDirectory + "\" + ccDateTime.ToString("yyyyMMddHHmmss") + "(" + creds.userName + ")" + "[].sfn"

                    ' Saving as RTF keeps both the header and body formatting in the file.
                    _textControl.Save(fileName, TXTextControl.StreamType.RichTextFormat)
                Else
                    'do nothing as we were not able to make the directory
                    'If can't write to directory, then can't do anything about it
                End If

            Else

                ' This local DbRoutines shadows the form's dbEngine, so the form's own connection
                ' is left alone. It is opened on args(2) for this note only; if initialisation
                ' returns False, no note is written and no message is shown.
                Dim dbEngine As New DbRoutines
                If dbEngine.InitializeCodebase(args(2)) = True Then
                    Dim fileNote As New ccLink.FILENOTE

                    With fileNote
                        ' KEY has the same stem as the archive file name without ".sfn", so both
                        ' storage paths name a note the same way.
                        .KEY = ccDateTime.ToString("yyyyMMddHHmmss") + "(" + creds.userName + ")" + "[]"
                        .NOTETYPE = "NOTE"
                        .NOTEDESC = reopenOrderMessage
                        ' The whole control content, header and message together, is saved into
                        ' TEXT as an RTF string.
                        _textControl.Save(.TEXT, TXTextControl.StringStreamType.RichTextFormat)
                    End With

                    Dim dal As New FileNotesDAL(args(2), dbEngine)
                    ' The file number is upper-cased and trimmed before it selects the file the
                    ' note is added to.
                    dal.AddRecord(fileNote, fileNo.ToUpper.Trim)

                    ' Both calls run only after a successful initialisation, which releases the
                    ' databases opened for this single note.
                    dbEngine.CloseDatabasesAll()
                    dbEngine.ResetCodebase()
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ReopenOrder")
        End Try
    End Sub
End Class
