' Click handlers for buttons on a file-detail user control start outside tools and note entry for
' the file the control is showing. Most handlers fill an 18-slot string array from the control's
' client number, file number, database path, current branch email identity, settlement agent and
' bank code, then pass it to a new welteTix.ccData instance. Some handlers call instead into the
' late-bound object created from "IxmeFen.StartProgram". Several handlers first call IsFileLocked
' and stop with a message when it reports True. Adding a note opens a modal dialog and then
' refreshes the notes grid through LoadFileNotes.
Imports System.IO
Imports System.Collections.Generic
Imports welviLix.Model
Imports System.Diagnostics
Imports System.Linq
Imports IxmeFen.StartProgram
Imports welteTix

Partial Public Class FileNumberInfo
    Inherits System.Windows.Forms.UserControl

    Private Sub uxHoaButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uxHoaButton.Click
        Try
            ' Dim param(17) gives indexes 0 to 17, which is 18 slots. Only 0 to 5, 16 and 17 are
            ' filled, so slots 6 to 15 stay Nothing. Slot 5 is always the literal "True". The same
            ' layout is repeated in every handler that builds this array, so a change to any slot
            ' must be made in each copy.
            Dim param(17) As String
            param(0) = _clientNo
            param(1) = _fileNo
            param(2) = _dataPaths.DatabasesPath
            param(3) = MainForm1.branchCurrent.EmailFriendlyName
            param(4) = MainForm1.branchCurrent.EmailAddress
            param(5) = "True"
            param(16) = _setlAgent
            param(17) = _bankCode
            Dim cc As welteTix.ccData = New welteTix.ccData()
            ' Any error from here is shown to the user in a message box.
            cc.StartHoaId(param, _docsInCloud)

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub


    Private Sub uxSpeedTextButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uxSpeedTextButton.Click
        'This button has been made an import to make a quick way to call SpeedText Name search function. 
        Try
            ' The object is created and started only once and is then kept on MainForm1.ccNet.
            ' Later clicks reuse it and skip Start, even if _clientNo has changed since the first
            ' call. All calls on it are late-bound, so member names are resolved only at run time.
            If (MainForm1.ccNet Is Nothing) Then
                MainForm1.ccNet = CreateObject("IxmeFen.StartProgram")
                MainForm1.ccNet.Start(_clientNo)
            End If
            ' Me.Handle passes this control's window handle to the called object.
            MainForm1.ccNet.SpeedText(_clientNo, _fileNo, Me.Handle)
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub

    Private Sub uxNextDealButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uxNextDealButton.Click
        Try
            Dim param(17) As String
            param(0) = _clientNo
            param(1) = _fileNo
            param(2) = _dataPaths.DatabasesPath
            param(3) = MainForm1.branchCurrent.EmailFriendlyName
            param(4) = MainForm1.branchCurrent.EmailAddress
            param(5) = "True"
            param(16) = _setlAgent
            param(17) = _bankCode
            Dim cc As welteTix.ccData = New welteTix.ccData()
            ' Builds the same array as the HOA button but goes through StartProgram with program
            ' code 35. Because the Catch block is empty, a failure gives the user no message.
            cc.StartProgram(35, param)

        Catch ex As Exception

        End Try
    End Sub
    Private Sub uxWiresafeButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim param(17) As String
            param(0) = _clientNo
            param(1) = _fileNo
            param(2) = _dataPaths.DatabasesPath
            param(3) = MainForm1.branchCurrent.EmailFriendlyName
            param(4) = MainForm1.branchCurrent.EmailAddress
            param(5) = "True"
            param(16) = _setlAgent
            param(17) = _bankCode
            Dim cc As welteTix.ccData = New welteTix.ccData()
            ' Same array as the other handlers, sent with program code 36.
            cc.StartProgram(36, param)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub uxPreDocsButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uxPreDocsButton.Click
        Try
            Dim param(17) As String
            param(0) = _clientNo
            param(1) = _fileNo
            param(2) = _dataPaths.DatabasesPath
            param(3) = MainForm1.branchCurrent.EmailFriendlyName
            param(4) = MainForm1.branchCurrent.EmailAddress
            param(5) = "True"
            param(16) = _setlAgent
            param(17) = _bankCode
            Dim cc As welteTix.ccData = New welteTix.ccData()
            ' Same array as the other handlers, sent with program code 37.
            cc.StartProgram(37, param)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub uxFedExButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uxFedExButton.Click
        Try
            Dim param(17) As String
            param(0) = _clientNo
            param(1) = _fileNo
            param(2) = _dataPaths.DatabasesPath
            param(3) = MainForm1.branchCurrent.EmailFriendlyName
            param(4) = MainForm1.branchCurrent.EmailAddress
            param(5) = "True"
            param(16) = _setlAgent
            param(17) = _bankCode
            Dim cc As welteTix.ccData = New welteTix.ccData()
            ' Same array as the other handlers, sent with program code 42.
            cc.StartProgram(42, param)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub uxCplJacketsButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uxCplJacketsButton.Click
        ' This path uses a shorter, three-slot array holding only the client number, file number
        ' and database path.
        Dim param1 As String() = New String(2) {}
        Dim cc = New ccData()
        ' The lock check runs before any underwriter routing, so a locked file never reaches
        ' StartCplJackets or the fallback executable.
        If IsFileLocked() Then
            MessageBox.Show("This file is currently in use and can not be updated.")
            Return
        End If
        ' Matching is a case-insensitive substring search, and the first branch that matches wins.
        ' A name holding two of these phrases goes to the earlier one. "Connecticut" is routed as
        ' CATIC and "National Consumer" as PRIBETOR.
        If InStr(1, _uwName, "First National", CompareMethod.Text) > 0 Then
            param1(0) = _clientNo
            param1(1) = _fileNo
            param1(2) = _dataPaths.DatabasesPath
            If Not cc Is Nothing Then cc.StartCplJackets(param1, _docsInCloud, MainForm1.personalOptions.MRUCompany, "FirstNational")
        ElseIf InStr(1, _uwName, "GarbeTix", CompareMethod.Text) > 0 Then
            param1(0) = _clientNo
            param1(1) = _fileNo
            param1(2) = _dataPaths.DatabasesPath
            If Not cc Is Nothing Then cc.StartCplJackets(param1, _docsInCloud, MainForm1.personalOptions.MRUCompany, "GarbeTix")
        ElseIf InStr(1, _uwName, "CATIC", CompareMethod.Text) > 0 Then
            param1(0) = _clientNo
            param1(1) = _fileNo
            param1(2) = _dataPaths.DatabasesPath
            If Not cc Is Nothing Then cc.StartCplJackets(param1, _docsInCloud, MainForm1.personalOptions.MRUCompany, "CATIC")
        ElseIf InStr(1, _uwName, "Connecticut", CompareMethod.Text) > 0 Then
            param1(0) = _clientNo
            param1(1) = _fileNo
            param1(2) = _dataPaths.DatabasesPath
            If Not cc Is Nothing Then cc.StartCplJackets(param1, _docsInCloud, MainForm1.personalOptions.MRUCompany, "CATIC")
        ElseIf InStr(1, _uwName, "Westcor", CompareMethod.Text) > 0 Then
            ' Example: _uwName "Westcor Land Title" fails the four earlier tests, matches here and
            ' is sent with the key "WestcorTitleSearch".
            param1(0) = _clientNo
            param1(1) = _fileNo
            param1(2) = _dataPaths.DatabasesPath
            If Not cc Is Nothing Then cc.StartCplJackets(param1, _docsInCloud, MainForm1.personalOptions.MRUCompany, "WestcorTitleSearch")
        ElseIf InStr(1, _uwName, "PRIBETOR", CompareMethod.Text) > 0 Then
            param1(0) = _clientNo
            param1(1) = _fileNo
            param1(2) = _dataPaths.DatabasesPath
            If Not cc Is Nothing Then cc.StartCplJackets(param1, _docsInCloud, MainForm1.personalOptions.MRUCompany, "PRIBETOR")
        ElseIf InStr(1, _uwName, "National Consumer", CompareMethod.Text) > 0 Then
            param1(0) = _clientNo
            param1(1) = _fileNo
            param1(2) = _dataPaths.DatabasesPath
            If Not cc Is Nothing Then cc.StartCplJackets(param1, _docsInCloud, MainForm1.personalOptions.MRUCompany, "PRIBETOR")
        ElseIf InStr(1, _uwName, "Investors", CompareMethod.Text) > 0 Then
            param1(0) = _clientNo
            param1(1) = _fileNo
            param1(2) = _dataPaths.DatabasesPath
            If Not cc Is Nothing Then cc.StartCplJackets(param1, _docsInCloud, MainForm1.personalOptions.MRUCompany, "Investors")
        Else
            ' This branch is reached when no phrase matches, including when _uwName is empty or
            ' Nothing, since InStr then returns 0. It launches ccCplJackets.exe from the startup
            ' folder through the shell with no arguments. If the file is not there, the click does
            ' nothing.
            If File.Exists(Application.StartupPath & "\ccCplJackets.exe") Then
                Dim pi = New ProcessStartInfo(Application.StartupPath & "\ccCplJackets.exe") With {
                    .UseShellExecute = True,
                    .Verb = "open"
                }
                Process.Start(pi)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any error while checking makes the result True, so callers treat the record as locked.
    ''' </summary>
    Private Function IsFileLocked() As Boolean
        Dim isLock As Boolean = False
        Try
            ' A new DbRoutines and CcMasterDAL are built on every call, so the lock state is read
            ' fresh each time and never cached. The DbRoutines is initialized with the databases
            ' path before it is handed to the DAL.
            Dim dbr = New DbRoutines()
            dbr.InitializeCodebase(_dataPaths.DatabasesPath)
            Dim ma = New welteTix.CcMasterDAL(_dataPaths.DatabasesPath, dbr)
            isLock = ma.IsRecordLocked(_fileNo)
        Catch ex As Exception
            isLock = True
        End Try
        Return isLock
    End Function

    Private Sub uxSafeEscrow_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub RadGroupBox3_Click(sender As Object, e As EventArgs) Handles RadGroupBox3.Click

    End Sub

    Private Sub uxErnst_Click(sender As Object, e As EventArgs) Handles uxErnst.Click
        ' Unlike the SpeedText button, this creates a new object on every click and does not store
        ' it. There is no Try here, so an error from the create or from either call is not caught
        ' in this handler.
        Dim startProgram As Object = CreateObject("IxmeFen.StartProgram")
        startProgram.Start(_clientNo)
        startProgram.ErnstRates(_fileNo, _clientNo)

    End Sub

    Private Sub uxNexsys_Click(sender As Object, e As EventArgs) Handles uxNexsys.Click
        Try
            ' The parameter array is filled before the lock check. A database error inside
            ' IsFileLocked counts as locked, so in that case the user sees the "in use" message
            ' and Nexsys does not open.
            Dim po = MainForm1.personalOptions
            Dim param(17) As String
            param(0) = _clientNo
            param(1) = _fileNo
            param(2) = _dataPaths.DatabasesPath
            param(3) = MainForm1.branchCurrent.EmailFriendlyName
            param(4) = MainForm1.branchCurrent.EmailAddress
            param(5) = "True"
            param(16) = _setlAgent
            param(17) = _bankCode
            If Not IsFileLocked() Then
                Dim cc As welteTix.ccData = New welteTix.ccData()
                cc.ShowNexsys(param, po.MRUCompany)
            Else
                MessageBox.Show("This file is currently in use and can not be updated.")
            End If


        Catch ex As Exception

        End Try
    End Sub


    Private Sub uxDocuSign_Click(sender As Object, e As EventArgs) Handles uxDocuSign.Click
        Try
            Dim po = MainForm1.personalOptions
            Dim param(17) As String
            param(0) = _clientNo
            param(1) = _fileNo
            param(2) = _dataPaths.DatabasesPath
            param(3) = MainForm1.branchCurrent.EmailFriendlyName
            param(4) = MainForm1.branchCurrent.EmailAddress
            param(5) = "True"
            param(16) = _setlAgent
            param(17) = _bankCode
            If Not IsFileLocked() Then
                Dim cc As welteTix.ccData = New welteTix.ccData()
                ' Follows the same steps as the Nexsys handler, including the lock check, but
                ' calls ShowDocuSign with the most recently used company.
                cc.ShowDocuSign(param, po.MRUCompany)
            Else
                MessageBox.Show("This file is currently in use and can not be updated.")
            End If


        Catch ex As Exception

        End Try
    End Sub

    Private Sub uxResendEmail_Click(sender As Object, e As EventArgs) Handles uxResendEmail.Click
        Dim cc As ccData = New ccData()
        ' This handler does no lock check and has no Try. It passes only the client and file
        ' numbers.
        cc.SendEmailToPlayersOnResendingFileCreation(_clientNo, _fileNo)
    End Sub

    Private Sub uxAddNote_Click(sender As Object, e As EventArgs) Handles uxAddNote.Click
        Dim note As AddNote = New AddNote()
        ' Any nonzero SaveNotesAsFile setting turns this on, and only 0 turns it off.
        note.saveNotesAsFile = (MainForm1.companyOptions.SaveNotesAsFile <> 0)
        note.BrariZaUser = MainForm1.branchCurrent.BrariZaUser
        note._fileNo = _fileNo
        note._clientId = _clientId
        note._clientNo = _clientNo
        note.dataPath = _dataPaths
        ' The dialog gets dbEngineDataLink, while LoadFileNotes reads with MainForm1.dbEngine.
        ' These are two different members of the main form.
        note.dbEngine = MainForm1.dbEngineDataLink
        ' ShowDialog blocks until the dialog closes, so the reload below runs afterward whether or
        ' not a note was saved.
        note.ShowDialog()
        LoadFileNotes()
    End Sub

    Private Sub LoadFileNotes()
        Dim noteStore = New welviLix.Model.FileNotes(_dataPaths.DatabasesPath, MainForm1.dbEngine)
        Dim notes As List(Of FILENOTE) = noteStore.GetRecord(_fileNo)


        ' Only rows whose NOTETYPE equals exactly "NOTE" are kept. Any other note type is left out
        ' of the grid.
        notes = notes.Where(Function(i) i.NOTETYPE = "NOTE").ToList()
        Dim list = New List(Of FILENOTE)()
        For Each note In notes
            list.Add(note)
        Next
        ' Each reload binds a newly built list, which replaces the grid's previous data source
        ' rather than adding to it.
        uxNotesGrid.DataSource = list
    End Sub

    Private Sub RadLabel8_Click(sender As Object, e As EventArgs) Handles RadLabel8.Click

    End Sub
End Class
