' Connects the file-information form's link buttons, activity grids and clickable HTML labels to
' routines in ccData and in late-bound COM objects. Most link buttons fill the same string-array
' layout from the current file, branch and file record. They then hand it to a new ccData, either
' with a numeric program selector or through a dedicated start method. The CPL jacket button
' instead chooses a route string by matching text in the underwriter name. Each grid has a Load
' method that binds a fresh sorted list, and the add buttons call it again after their modal
' dialog closes; the label MouseDown handlers read the clicked link text from the label's internal
' text primitive and open the email forms for that party code.
Imports System.IO
Imports TXTextControl
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Primitives
Imports Telerik.WinControls.TextPrimitiveUtils
Imports System.Reflection
Imports welteTix.Models
Imports dalreZa.Branches

Partial Public Class FileNumberInfo
    Inherits Telerik.WinControls.UI.RadForm

#Region "Link Buttons"

    Private Sub uxOrderExpressButton_Click(sender As Object, e As EventArgs) _
        Handles uxOrderExpressButton.Click
        Try
            ' Reads company options for the current branch's path and passes its AllowUserGroups
            ' flag plus the branch's user group to ccData; an exception from either call is caught
            ' and discarded, so the click ends with no message.
            Dim setting = dalreZa.CompanyOptions.GetSettings(_currentBranch.Path)
            Dim linkRoutines = New ccData()
            linkRoutines.GetOrderExpressOrders(_clientNo, _dataPath, _fileNo, setting.AllowUserGroups, _currentBranch.MyUserGroup)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub uxPaymentTrackingButton_Click(sender As Object, e As EventArgs) _
        Handles uxPaymentTrackingButton.Click
        Try
            ' Dim myParams(17) gives 18 slots, indexes 0 to 17. Only slots 0 to 5, 16 and 17 are
            ' filled, so slots 6 to 15 reach ccData as Nothing. The same layout is rebuilt in each
            ' link handler below, so changing what one slot holds means changing every copy.
            Dim myParams(17) As String
            myParams(0) = _clientNo
            myParams(1) = _fileNo
            myParams(2) = _dataPath
            myParams(3) = _currentBranch.EmailFriendlyName
            myParams(4) = _currentBranch.EmailAddress
            ' Slot 5 always holds the literal string "True", not a Boolean.
            myParams(5) = "True"
            ' Settlement agent and bank code come from the loaded file record myFile; if myFile is
            ' Nothing, the NullReferenceException falls into the empty Catch and nothing is
            ' launched.
            myParams(16) = myFile.SETLAGENT
            myParams(17) = myFile.CBANKCODE
            Dim linkRoutines = New ccData()
            ' The integer tells StartProgram which program to launch; the sibling handlers differ
            ' only in this number (32, 35, 36, 37, 42) or in calling a dedicated method instead.
            linkRoutines.StartProgram(31, myParams)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub uxTitleCurativeButton_Click(sender As Object, e As EventArgs) _
        Handles uxTitleCurativeButton.Click
        Try
            Dim myParams(17) As String
            myParams(0) = _clientNo
            myParams(1) = _fileNo
            myParams(2) = _dataPath
            myParams(3) = _currentBranch.EmailFriendlyName
            myParams(4) = _currentBranch.EmailAddress
            myParams(5) = "True"
            myParams(16) = myFile.SETLAGENT
            myParams(17) = myFile.CBANKCODE
            Dim linkRoutines = New ccData()
            ' Identical array to the payment tracking handler, launched with selector 32.
            linkRoutines.StartProgram(32, myParams)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub uxTaxCertificateButton_Click(sender As Object, e As EventArgs) _
        Handles uxTaxCertificateButton.Click
        Try
            Dim myParams(17) As String
            myParams(0) = _clientNo
            myParams(1) = _fileNo
            myParams(2) = _dataPath
            myParams(3) = _currentBranch.EmailFriendlyName
            myParams(4) = _currentBranch.EmailAddress
            myParams(5) = "True"
            myParams(16) = myFile.SETLAGENT
            myParams(17) = myFile.CBANKCODE
            Dim linkRoutines = New ccData()
            ' Unlike the StartProgram handlers, the tax certificate start also receives the form's
            ' _docsInCloud setting.
            linkRoutines.StartTaxCertificate(myParams, _docsInCloud)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub uxHoaButton_Click(sender As Object, e As EventArgs) _
        Handles uxHoaButton.Click
        Try
            Dim myParams(17) As String
            myParams(0) = _clientNo
            myParams(1) = _fileNo
            myParams(2) = _dataPath
            myParams(3) = _currentBranch.EmailFriendlyName
            myParams(4) = _currentBranch.EmailAddress
            myParams(5) = "True"
            myParams(16) = myFile.SETLAGENT
            myParams(17) = myFile.CBANKCODE
            Dim linkRoutines = New ccData()
            ' Same array plus _docsInCloud, as in the tax certificate handler.
            linkRoutines.StartHoaId(myParams, _docsInCloud)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub uxSpeedTextButton_Click(sender As Object, e As EventArgs) _
        Handles uxSpeedTextButton.Click
        Try
            ' ccnet is a form-level late-bound COM object created on the first click only.
            ' Start(_clientNo) runs just at creation, and later clicks reuse that instance without
            ' calling Start again.
            If ccnet Is Nothing Then
                ccnet = CreateObject("IxmeFen.StartProgram")
                ccnet.Start(_clientNo)
            End If
            ' Passes the form's window handle as the third argument, after client and file number.
            ccnet.SpeedText(_clientNo, _fileNo, Me.Handle)
            ' Re-applies the Fluent theme to the whole application after the external call
            ' returns, as the label handlers also do.
            ThemeResolutionService.ApplicationThemeName = "Fluent"
        Catch ex As Exception
        End Try
    End Sub

    Private Sub uxNextDealButton_Click(sender As Object, e As EventArgs)
        Try
            Dim myParams(17) As String
            myParams(0) = _clientNo
            myParams(1) = _fileNo
            myParams(2) = _dataPath
            myParams(3) = _currentBranch.EmailFriendlyName
            myParams(4) = _currentBranch.EmailAddress
            myParams(5) = "True"
            myParams(16) = myFile.SETLAGENT
            myParams(17) = myFile.CBANKCODE
            Dim linkRoutines = New ccData()
            ' Selector 35, otherwise the same array and call as the other StartProgram handlers.
            linkRoutines.StartProgram(35, myParams)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub uxWiresafeButton_Click(sender As Object, e As EventArgs)
        Try
            Dim myParams(17) As String
            myParams(0) = _clientNo
            myParams(1) = _fileNo
            myParams(2) = _dataPath
            myParams(3) = _currentBranch.EmailFriendlyName
            myParams(4) = _currentBranch.EmailAddress
            myParams(5) = "True"
            myParams(16) = myFile.SETLAGENT
            myParams(17) = myFile.CBANKCODE
            Dim linkRoutines = New ccData()
            ' Selector 36, otherwise identical to the handlers above.
            linkRoutines.StartProgram(36, myParams)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub uxPreDocsButton_Click(sender As Object, e As EventArgs) _
        Handles uxPreDocsButton.Click
        Try
            Dim myParams(17) As String
            myParams(0) = _clientNo
            myParams(1) = _fileNo
            myParams(2) = _dataPath
            myParams(3) = _currentBranch.EmailFriendlyName
            myParams(4) = _currentBranch.EmailAddress
            myParams(5) = "True"
            myParams(16) = myFile.SETLAGENT
            myParams(17) = myFile.CBANKCODE
            Dim linkRoutines = New ccData()
            ' Selector 37 with the shared array layout.
            linkRoutines.StartProgram(37, myParams)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Public and not bound to an event, so it runs only when called; builds the same array and
    ''' launches selector 42.
    ''' </summary>
    Public Sub StartShippingLabels()
        Try
            Dim myParams(17) As String
            myParams(0) = _clientNo
            myParams(1) = _fileNo
            myParams(2) = _dataPath
            myParams(3) = _currentBranch.EmailFriendlyName
            myParams(4) = _currentBranch.EmailAddress
            myParams(5) = "True"
            myParams(16) = myFile.SETLAGENT
            myParams(17) = myFile.CBANKCODE
            Dim linkRoutines = New ccData()
            linkRoutines.StartProgram(42, myParams)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub uxCplJacketsButton_Click(sender As Object, e As EventArgs) _
        Handles uxCplJacketsButton.Click
        ' Only three slots are used here (client, file, data path), unlike the 18-slot array the
        ' other link buttons send.
        Dim myParams(2) As String
        Dim linkRoutines = New ccData()

        ' InStr with CompareMethod.Text ignores case and returns the 1-based position of the key
        ' in _uwName, or 0 when absent, so "> 0" means "contains". The ElseIf chain is tested top
        ' to bottom and every matching branch exits, so the first key found wins. A name
        ' containing both the first key and a later one always takes the first route. If _uwName
        ' is Nothing or empty, InStr gives 0 for every key and control reaches the executable
        ' fallback.
        If InStr(1, _uwName, "First National", CompareMethod.Text) > 0 Then
            myParams(0) = _clientNo
            myParams(1) = _fileNo
            myParams(2) = _dataPath
            linkRoutines?.StartCplJackets(myParams, _docsInCloud, _currentBranch.name, "FirstNational")
            Exit Sub
        ElseIf InStr(1, _uwName, "GarbeTix", CompareMethod.Text) > 0 Then
            myParams(0) = _clientNo
            myParams(1) = _fileNo
            myParams(2) = _dataPath
            linkRoutines?.StartCplJackets(myParams, _docsInCloud, _currentBranch.name, "GarbeTix")
            Exit Sub
        ElseIf InStr(1, _uwName, "CATIC", CompareMethod.Text) > 0 Then
            myParams(0) = _clientNo
            myParams(1) = _fileNo
            myParams(2) = _dataPath
            linkRoutines?.StartCplJackets(myParams, _docsInCloud, _currentBranch.name, "CATIC")
            Exit Sub
        ElseIf InStr(1, _uwName, "Connecticut", CompareMethod.Text) > 0 Then
            myParams(0) = _clientNo
            myParams(1) = _fileNo
            myParams(2) = _dataPath
            linkRoutines?.StartCplJackets(myParams, _docsInCloud, _currentBranch.name, "CATIC")
            Exit Sub
        ElseIf InStr(1, _uwName, "Westcor", CompareMethod.Text) > 0 Then
            myParams(0) = _clientNo
            myParams(1) = _fileNo
            myParams(2) = _dataPath
            linkRoutines?.StartCplJackets(myParams, _docsInCloud, _currentBranch.name, "WestcorTitleSearch")
            Exit Sub
        ElseIf InStr(1, _uwName, "PRIBETOR", CompareMethod.Text) > 0 Then
            myParams(0) = _clientNo
            myParams(1) = _fileNo
            myParams(2) = _dataPath
            linkRoutines?.StartCplJackets(myParams, _docsInCloud, _currentBranch.name, "PRIBETOR")
            Exit Sub
        ElseIf InStr(1, _uwName, "National Consumer", CompareMethod.Text) > 0 Then
            myParams(0) = _clientNo
            myParams(1) = _fileNo
            myParams(2) = _dataPath
            linkRoutines?.StartCplJackets(myParams, _docsInCloud, _currentBranch.name, "PRIBETOR")
            Exit Sub
        ElseIf InStr(1, _uwName, "Investors", CompareMethod.Text) > 0 Then
            myParams(0) = _clientNo
            myParams(1) = _fileNo
            myParams(2) = _dataPath
            linkRoutines?.StartCplJackets(myParams, _docsInCloud, _currentBranch.name, "Investors")
            Exit Sub
        ElseIf InStr(1, _uwName, "Fidelity", CompareMethod.Text) > 0 Then
            myParams(0) = _clientNo
            myParams(1) = _fileNo
            myParams(2) = _dataPath
            linkRoutines?.StartCplJackets(myParams, _docsInCloud, _currentBranch.name, "Fidelity")
            Exit Sub
        ElseIf InStr(1, _uwName, "Common", CompareMethod.Text) > 0 Then
            myParams(0) = _clientNo
            myParams(1) = _fileNo
            myParams(2) = _dataPath
            linkRoutines?.StartCplJackets(myParams, _docsInCloud, _currentBranch.name, "Fidelity")
            Exit Sub
        ElseIf InStr(1, _uwName, "Chicago", CompareMethod.Text) > 0 Then
            myParams(0) = _clientNo
            myParams(1) = _fileNo
            myParams(2) = _dataPath
            linkRoutines?.StartCplJackets(myParams, _docsInCloud, _currentBranch.name, "Fidelity")
            Exit Sub
        ElseIf InStr(1, _uwName, "Ticor", CompareMethod.Text) > 0 Then
            myParams(0) = _clientNo
            myParams(1) = _fileNo
            myParams(2) = _dataPath
            linkRoutines?.StartCplJackets(myParams, _docsInCloud, _currentBranch.name, "Fidelity")
            Exit Sub
        ElseIf InStr(1, _uwName, "Fund", CompareMethod.Text) > 0 Then
            myParams(0) = _clientNo
            myParams(1) = _fileNo
            myParams(2) = _dataPath
            linkRoutines?.StartCplJackets(myParams, _docsInCloud, _currentBranch.name, "TheFundCPLJacket")
            Exit Sub
        ElseIf InStr(1, _uwName, "Attorney", CompareMethod.Text) > 0 Then
            myParams(0) = _clientNo
            myParams(1) = _fileNo
            myParams(2) = _dataPath
            linkRoutines?.StartCplJackets(myParams, _docsInCloud, _currentBranch.name, "TheFundCPLJacket")
            Exit Sub
        ElseIf InStr(1, _uwName, "Old Republic", CompareMethod.Text) > 0 Then
            myParams(0) = _clientNo
            myParams(1) = _fileNo
            myParams(2) = _dataPath
            linkRoutines?.StartCplJackets(myParams, _docsInCloud, _currentBranch.name, "TheFundCPLJacket")
            Exit Sub
        ElseIf InStr(1, _uwName, "Alliant", CompareMethod.Text) > 0 Then
            myParams(0) = _clientNo
            myParams(1) = _fileNo
            myParams(2) = _dataPath
            linkRoutines?.StartCplJackets(myParams, _docsInCloud, _currentBranch.name, "AlliantNational")
            Exit Sub
        ElseIf InStr(1, _uwName, "WFG", CompareMethod.Text) > 0 Then
            myParams(0) = _clientNo
            myParams(1) = _fileNo
            myParams(2) = _dataPath
            linkRoutines?.StartCplJackets(myParams, _docsInCloud, _currentBranch.name, "WFGTitleSearch")
            Exit Sub
        ElseIf InStr(1, _uwName, "Will", CompareMethod.Text) > 0 Then
            myParams(0) = _clientNo
            myParams(1) = _fileNo
            myParams(2) = _dataPath
            linkRoutines?.StartCplJackets(myParams, _docsInCloud, _currentBranch.name, "WFGTitleSearch")
            Exit Sub
        ElseIf InStr(1, _uwName, "First Am", CompareMethod.Text) > 0 Then
            myParams(0) = _clientNo
            myParams(1) = _fileNo
            myParams(2) = _dataPath
            linkRoutines?.StartCplJackets(myParams, _docsInCloud,_currentBranch.name, "JALROVIO")
            Exit Sub
        ElseIf InStr(1, _uwName, "JALROVIO", CompareMethod.Text) > 0 Then
            myParams(0) = _clientNo
            myParams(1) = _fileNo
            myParams(2) = _dataPath
            linkRoutines?.StartCplJackets(myParams, _docsInCloud,_currentBranch.name, "JALROVIO")
            Exit Sub
        ElseIf InStr(1, _uwName, "TRGC", CompareMethod.Text) > 0 Then
            myParams(0) = _clientNo
            myParams(1) = _fileNo
            myParams(2) = _dataPath
            linkRoutines?.StartCplJackets(myParams, _docsInCloud,_currentBranch.name, "TRGCCPLJacket")
            Exit Sub
        ElseIf InStr(1, _uwName, "Title Resources", CompareMethod.Text) > 0 Then
            myParams(0) = _clientNo
            myParams(1) = _fileNo
            myParams(2) = _dataPath
            linkRoutines?.StartCplJackets(myParams, _docsInCloud,_currentBranch.name, "TRGCCPLJacket")
            Exit Sub
        ElseIf InStr(1, _uwName, "Sytato", CompareMethod.Text) > 0 Then
            myParams(0) = _clientNo
            myParams(1) = _fileNo
            myParams(2) = _dataPath
            linkRoutines?.StartCplJackets(myParams, _docsInCloud,_currentBranch.name, "SytatoCPLJacket")
            Exit Sub
        ElseIf InStr(1, _uwName, "AMTRUST", CompareMethod.Text) > 0 Then
            myParams(0) = _clientNo
            myParams(1) = _fileNo
            myParams(2) = _dataPath
            linkRoutines?.StartCplJackets(myParams, _docsInCloud,_currentBranch.name, "Amtrust")
            Exit Sub
        ElseIf File.Exists(Application.StartupPath & "\ccCplJackets.exe") Then
            Dim psi As New System.Diagnostics.ProcessStartInfo(Application.StartupPath & "\ccCplJackets.exe")
            psi.UseShellExecute = True
            psi.Verb = "open"
            System.Diagnostics.Process.Start(psi)
        End If

    End Sub

    Private Sub uxErnst_Click(sender As Object, e As EventArgs)
        ' Creates a new COM object on every click rather than reusing ccnet. It calls Start with
        ' the client number, then ErnstRates with the file number first and the client number
        ' second. With no Try, a CreateObject failure for an unregistered ProgID is raised
        ' straight from the click.
        Dim ccLinkCreditCalc As Object = CreateObject("IxmeFen.StartProgram")
        ccLinkCreditCalc.Start(_clientNo)
        ccLinkCreditCalc.ErnstRates(_fileNo, _clientNo)
    End Sub

    Private Sub uxNexsys_Click(sender As Object, e As EventArgs)
        Try
            Dim myParams(17) As String
            myParams(0) = _clientNo
            myParams(1) = _fileNo
            myParams(2) = _dataPath
            myParams(3) = _currentBranch.EmailFriendlyName
            myParams(4) = _currentBranch.EmailAddress
            myParams(5) = "True"
            myParams(16) = myFile.SETLAGENT
            myParams(17) = myFile.CBANKCODE
            Dim linkRoutines = New ccData()
            ' The shared array goes to ShowNexsys together with the branch name.
            linkRoutines.ShowNexsys(myParams, _currentBranch.name)
        Catch ex As Exception
        End Try

    End Sub

#End Region


    ''' <summary>
    ''' Resets DataSource to Nothing, then binds a new list of TRACKACT rows for the current file
    ''' ordered by TACTNAME; TrackActDAL receives _dataPath both in its constructor and in the query
    ''' call.
    ''' </summary>
    Private Sub LoadTrackingGrid()
        Try
            uxFileTrackingGridView.EnableSorting = True
            uxFileTrackingGridView.DataSource = Nothing

            ' ToList already builds a list, and the List constructor copies it once more. OrderBy
            ' is a stable sort, so activities with equal TACTNAME keep the order the DAL returned
            ' them in.
            uxFileTrackingGridView.DataSource = New List(Of TRACKACT)(New TrackActDAL(_dataPath, _dbEngine).Get_Field_Values(_dataPath, _fileNo).OrderBy(Function(x) x.TACTNAME).ToList)


            ' Column widths are recomputed after every rebind so they fit the new rows.
            ResizeGridColumns(uxFileTrackingGridView)

        Catch ex As Exception
            ' Any failure in loading or binding is shown in a message box headed by the method
            ' name; since DataSource may already be cleared, the grid can be left empty.
            MessageBox.Show("LoadTrackingGrid" & vbCrLf & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub LoadRequiredItemsGrid()
        Try
            uxFileRequiredItemsGridView.EnableSorting = True
            uxFileRequiredItemsGridView.DataSource = Nothing

            ' Same pattern as the tracking grid for CRITITEM rows ordered by TYPE; this query
            ' takes only the file number, while the DAL constructor still gets the path and
            ' engine.
            uxFileRequiredItemsGridView.DataSource = New List(Of CRITITEM)(New CritItemsDAL(_dataPath, _dbEngine).Get_Field_Values(_fileNo).OrderBy(Function(x) x.TYPE).ToList)

            ResizeGridColumns(uxFileRequiredItemsGridView)

        Catch ex As Exception
            MessageBox.Show("LoadRequiredItemsGrid" & vbCrLf & vbCrLf & ex.Message)
        End Try
    End Sub


    ' Formatting for all grids
    Private Sub Grids_ViewCellFormatting(sender As Object, e As CellFormattingEventArgs) _
        Handles _
         uxFileTrackingGridView.ViewCellFormatting,
         uxFileRequiredItemsGridView.ViewCellFormatting,
         uxEmailsGrid.ViewCellFormatting,
         uxTitleSearchDocumentsGridView.ViewCellFormatting,
         uxLienSearchDocumentsGridView.ViewCellFormatting,
         uxSurveyDocumentsGridView.ViewCellFormatting,
         uxNotesGrid.ViewCellFormatting,
         uxDocsGrid.ViewCellFormatting,
         uxEndorsementsGridView.ViewCellFormatting

        ' Runs for each cell of the nine grids listed above each time it is formatted: header
        ' cells get bold 10-point Segoe UI, every other cell regular 10-point.
        If TypeOf e.CellElement Is GridHeaderCellElement Then
            e.CellElement.Font = New Drawing.Font("Segoe UI", 10, FontStyle.Bold)
        Else
            e.CellElement.Font = New Drawing.Font("Segoe UI", 10, FontStyle.Regular)
        End If
    End Sub

    ' Add Tracking Activity
    Private Sub uxAddTrackingActivityButton_Click(sender As Object, e As EventArgs) _
        Handles uxAddTrackingActivityButton.Click

        ' Nothing is passed as the last constructor argument. The dialog result is ignored: the
        ' grid is reloaded after every close, saved or cancelled, and Using then disposes the
        ' form.
        Using frm As FileNumberTrackingEditForm = New FileNumberTrackingEditForm(_dbEngine, _fileNo, _dataPath, Nothing)

            frm.ShowDialog()
            LoadTrackingGrid()

        End Using
    End Sub

    ' Add Required Item
    Private Sub uxAddRequiredItemButton_Click(sender As Object, e As EventArgs) _
        Handles uxAddRequiredItemButton.Click

        ' Same flow for required items: modal edit form, then LoadRequiredItemsGrid after every
        ' close.
        Using frm As FileNumberRequiredItemsEditForm = New FileNumberRequiredItemsEditForm(_dbEngine, _fileNo, _dataPath, Nothing)

            frm.ShowDialog()
            LoadRequiredItemsGrid()

        End Using
    End Sub

    ' Add FILENOTE record
    Private Sub uxAddFileNoteButton_Click(sender As Object, e As EventArgs) _
        Handles uxAddFileNoteButton.Click

        ' The note form receives the signed-in user name from creds; the notes grid is rebuilt
        ' once the dialog closes.
        Using frm As FileNumberFileNotesAddForm = New FileNumberFileNotesAddForm(_dbEngine, _fileNo, _dataPath, creds.userName)

            frm.ShowDialog()
            LoadFileNotesGrid()

        End Using
    End Sub


    ' File Notes
    Private Sub LoadFileNotesGrid()
        ' Loads every FILENOTE for the file, then keeps only those whose NOTETYPE is exactly
        ' "NOTE"; other note types never appear in this grid.
        Dim records = New Model.FileNotes(_dataPath, _dbEngine).GetRecord(_fileNo)
        records = records.Where(Function(i) i.NOTETYPE = "NOTE").ToList

        ' Copies the filtered rows into a typed list and sorts it by KEY. With no Try in this
        ' method, a data error propagates to whichever handler called it.
        Dim tempList As List(Of Model.FILENOTE) = New List(Of Model.FILENOTE)

        For Each r In records
            tempList.Add(r)
        Next
        tempList = New List(Of Model.FILENOTE)(tempList.OrderBy(Function(x) x.KEY).ToList)

        uxNotesGrid.EnableSorting = True
        uxNotesGrid.DataSource = Nothing
        uxNotesGrid.DataSource = tempList

        ' Auto resize the column widths
        ResizeGridColumns(uxNotesGrid)

    End Sub

#Region "Open File Routine"

    ' ===== uxFileInfoLabel Valid links =====
    ' DSENDER
    ' SETLAGENT

    Private Sub uxFileInfoLabel_MouseDown(sender As Object, e As MouseEventArgs) _
        Handles uxFileInfoLabel.MouseDown

        ' Walks the label's element tree to the second child of its third child and reads the
        ' non-public textPrimitiveImpl field by reflection to reach the HTML text block. This
        ' depends on the library's internal layout: if the indexes or the field name stop
        ' matching, the indexing or the Nothing returned by GetField throws, and nothing here
        ' catches it.
        Dim prim As FormattedTextBlock = CType(uxFileInfoLabel.LabelElement.Children(2).Children(1).GetType().GetField("textPrimitiveImpl", (BindingFlags.SetProperty Or BindingFlags.NonPublic Or BindingFlags.Instance)).GetValue(uxFileInfoLabel.LabelElement.Children(2).Children(1)), TextPrimitiveHtmlImpl).TextBlock
        Dim block As FormattedText = IsMouseOverBlock(prim, e, uxFileInfoLabel)

        ' A Nothing result from IsMouseOverBlock skips straight to the refresh, so clicks that hit
        ' no text run open nothing.
        If block IsNot Nothing Then

            Dim b As String = block.Text

            ' Parentheses are stripped, so a run whose text is "(DSENDER)" becomes the code
            ' "DSENDER".
            b = b.Replace("(", String.Empty)
            b = b.Replace(")", String.Empty)

            Dim linkRoutines = New ccData()
            ' The cleaned code goes in as the eleventh argument of ShowEmailForms; the remaining
            ' arguments are fixed placeholders plus client, file, data path, branch name and
            ' _docsInCloud.
            linkRoutines.ShowEmailForms(Nothing, _clientNo, _fileNo, _dataPath, _currentBranch.name, _docsInCloud, String.Empty, 0, False, "", b, "")

            '' set Telerik theme
            ThemeResolutionService.ApplicationThemeName = "Fluent"

        End If

        ' Repaints the label after every click, whether or not a link was hit.
        uxFileInfoLabel.Refresh()
    End Sub

#End Region

#Region "Players Open Partes routine"

    ' ===== uxPlayersLabel Valid links =====
    ' setlagent - Title Agent
    ' bsnd - Buyer Sender
    ' ssnd - Seller Sender
    ' bagt - Buyer Agents
    ' sagt - Seller Agents
    ' search - Title Search
    ' lsearch - Title Search
    ' lendagent - Lender Agents
    Private Sub uxPlayersLabel_MouseDown(sender As Object, e As MouseEventArgs) _
        Handles uxPlayersLabel.MouseDown

        ' Same reflection path and private field as the file-info label, so it fails the same way
        ' if the label's internal elements change.
        Dim prim As FormattedTextBlock = CType(uxPlayersLabel.LabelElement.Children(2).Children(1).GetType().GetField("textPrimitiveImpl", (BindingFlags.SetProperty Or BindingFlags.NonPublic Or BindingFlags.Instance)).GetValue(uxPlayersLabel.LabelElement.Children(2).Children(1)), TextPrimitiveHtmlImpl).TextBlock
        Dim block As FormattedText = IsMouseOverBlock(prim, e, uxPlayersLabel)

        If block IsNot Nothing Then

            Dim b As String = block.Text

            ' For example, "(bagt)" becomes "bagt", which ShowEmailForms receives as the party
            ' code.
            b = b.Replace("(", String.Empty)
            b = b.Replace(")", String.Empty)

            Dim linkRoutines = New ccData()
            linkRoutines.ShowEmailForms(Nothing, _clientNo, _fileNo, _dataPath, _currentBranch.name, _docsInCloud, String.Empty, 0, False, "", b, "")

            '' set Telerik theme
            ThemeResolutionService.ApplicationThemeName = "Fluent"

        End If

        ' Refresh runs on every MouseDown, hit or miss.
        uxPlayersLabel.Refresh()

    End Sub

#End Region

#Region "Buyer Open Partes routine"

    ' ===== uxBuyersLabel Valid links =====
    ' bagt - Buyer A Buyer Agents
    ' b2agt - Buyer A Buyer Agents 2
    ' b3agt - Buyer A Buyer Agents 3
    ' b4agt - Buyer A Buyer Agents 4
    Private Sub uxBuyersLabel_MouseDown(sender As Object, e As MouseEventArgs) _
        Handles uxBuyersLabel.MouseDown

        ' Same lookup as the other label handlers; the buyer agent codes listed above reach
        ' ShowEmailForms through the same eleventh argument.
        Dim prim As FormattedTextBlock = CType(uxBuyersLabel.LabelElement.Children(2).Children(1).GetType().GetField("textPrimitiveImpl", (BindingFlags.SetProperty Or BindingFlags.NonPublic Or BindingFlags.Instance)).GetValue(uxBuyersLabel.LabelElement.Children(2).Children(1)), TextPrimitiveHtmlImpl).TextBlock
        Dim block As FormattedText = IsMouseOverBlock(prim, e, uxBuyersLabel)

        If block IsNot Nothing Then

            Dim b As String = block.Text

            b = b.Replace("(", String.Empty)
            b = b.Replace(")", String.Empty)

            Dim linkRoutines = New ccData()
            linkRoutines.ShowEmailForms(Nothing, _clientNo, _fileNo, _dataPath, _currentBranch.name, _docsInCloud, String.Empty, 0, False, "", b, "")

            '' set Telerik theme
            ThemeResolutionService.ApplicationThemeName = "Fluent"

        End If

        ' Repaints after every click, as the other label handlers do.
        uxBuyersLabel.Refresh()
    End Sub

#End Region

#Region "Seller Open Partes routine"

    ' ===== uxSellersLabel Valid links =====
    ' sagt - Sellers A Buyer Agents
    ' s2agt - Sellers A Seller Agents 2
    ' s3agt - Sellers A Seller Agents 3
    ' s4agt - Sellers A Seller Agents 4
    Private Sub uxSellersLabel_MouseDown(sender As Object, e As MouseEventArgs) _
        Handles uxSellersLabel.MouseDown

        ' Same lookup for the seller agent codes; each of the four label handlers repeats this
        ' chain, so a change to the element path has to be applied to all of them.
        Dim prim As FormattedTextBlock = CType(uxSellersLabel.LabelElement.Children(2).Children(1).GetType().GetField("textPrimitiveImpl", (BindingFlags.SetProperty Or BindingFlags.NonPublic Or BindingFlags.Instance)).GetValue(uxSellersLabel.LabelElement.Children(2).Children(1)), TextPrimitiveHtmlImpl).TextBlock
        Dim block As FormattedText = IsMouseOverBlock(prim, e, uxSellersLabel)

        If block IsNot Nothing Then

            Dim b As String = block.Text

            b = b.Replace("(", String.Empty)
            b = b.Replace(")", String.Empty)

            Dim linkRoutines = New ccData()
            linkRoutines.ShowEmailForms(Nothing, _clientNo, _fileNo, _dataPath, _currentBranch.name, _docsInCloud, String.Empty, 0, False, "", b, "")

            '' set Telerik theme
            ThemeResolutionService.ApplicationThemeName = "Fluent"

        End If

        ' Refresh runs on every click, hit or miss.
        uxSellersLabel.Refresh()
    End Sub

#End Region

End Class
