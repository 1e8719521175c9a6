' Drives a time-keeping window: the user picks a branch, then an operator, a group, an activity
' and a file number, and the form writes start and end stamps to that operator's TsData record.
' Choosing a branch builds DataPaths and initializes the shared DbEngine. It then loads
' activities, groups, recent file numbers and operators, and setting the defaults fires the group
' and operator handlers in turn. Start, Finish, the operator handler and closing the form all look
' up the operator's open record through Get_Field_Values_Current and share _started, the start
' moment rebuilt from the stored date and HHmmss time. Timer1 reads _started to show the running
' time, so a branch must be selected before any data handler can reach the databases.
Imports Telerik.WinControls.Enumerations
Imports welteTix.ccLink
Imports welteTix


Public Class Main

#Region "Enumerations"

    ''' <summary>
    ''' Filled on each branch change from OperatorsDAL after Distinct; each item's Value in
    ''' uxOperatorDropDown is one of these objects.
    ''' </summary>
    Public Property OperatorsList As List(Of [OPERATOR])
    
    ''' <summary>
    ''' Every activity of the current branch; the group handler shows either all of it or the part
    ''' whose tsActGrpId matches the chosen group.
    ''' </summary>
    Public Property ActivityList() As List(Of TsActivity)
    ''' <summary>
    ''' Real groups of the current branch; the synthetic "-- ALL --" entry is added to the drop-down
    ''' only, not to this list.
    ''' </summary>
    Public Property GroupList() As List(Of TsGroups)
    ''' <summary>
    ''' Loaded once in Main_Load; MRUCompany picks the starting branch and DefaultOperator, when not
    ''' empty, overrides the remembered operator name.
    ''' </summary>
    Private personalOptions As dalreZa.TelteNex
    ''' <summary>
    ''' Each Branch supplies a display name, a Path used to build DataPaths and up to ten recent
    ''' file numbers.
    ''' </summary>
    Private branches As dalreZa.Branches
    ''' <summary>
    ''' Rebuilt from the selected branch's Path on each branch change; its DatabasesPath is passed
    ''' to every DAL and stays Nothing until a branch is selected.
    ''' </summary>
    Public Property DataPaths As Classes.DataPathClass
    Public Property LastFiles() As List(Of String)
    ''' <summary>
    ''' One engine, initialized against the branch's databases path and shared by the DALs; the file
    ''' search builds a separate one.
    ''' </summary>
    Public Property DbEngine As DbRoutines

    ''' <summary>
    ''' When True, closing the form skips the prompt to stop the current activity.
    ''' </summary>
    Private _initFail As Boolean
    Private _loadFail As Boolean

    ''' <summary>
    ''' Set by the operator drop-down; Start, Finish and closing do nothing with TsData while it is
    ''' Nothing.
    ''' </summary>
    Private _entOperatorCurrent As [OPERATOR]
    ''' <summary>
    ''' Set by the activity list selection; Start refuses to create a record while it is Nothing.
    ''' </summary>
    Private _entActivityCurrent As TsActivity
    Private _entGroupCurrent As TsGroups
    ''' <summary>
    ''' Start moment of the open activity, rebuilt from the saved date and HHmmss text so it carries
    ''' whole seconds, exactly as stored; the default DateTime value means no start is known.
    ''' </summary>
    Private _started As DateTime
    ''' <summary>
    ''' While True, the Start and Finish buttons are left disabled by every handler that enables
    ''' them.
    ''' </summary>
    Private _needsRebuild As Boolean
    ''' <summary>
    ''' Splash box shown during Main_Load and closed once the form is first shown.
    ''' </summary>
    Private fSplash As RadAboutBox1

#End Region

#Region "Main Form Events"

    ''' <summary>
    ''' Fields are reset before InitializeComponent, so handlers fired while the designer code runs
    ''' see empty lists and a Nothing DataPaths.
    ''' </summary>
    Public Sub New()

        ActivityList = Nothing
        GroupList = Nothing
        personalOptions = Nothing
        branches = Nothing
        LastFiles = New List(Of String)
        DbEngine = New DbRoutines()
        _initFail = False
        _loadFail = False
        _entOperatorCurrent = Nothing
        _entActivityCurrent = Nothing
        _entGroupCurrent = Nothing
        _needsRebuild = False
        fSplash = Nothing

        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Shows the splash, loads settings and branches, fills the branch drop-down and selects a
    ''' branch, which cascades into loading everything else; any exception is caught and dropped.
    ''' </summary>
    Private Sub Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            fSplash = New RadAboutBox1()
            fSplash.Show()
            ' Collapsing the fill element leaves these two buttons drawn without a background.
            uxStartTimerButton.ButtonElement.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            uxSearchButton.ButtonElement.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed

            ' Start stays off until an operator is chosen and a file number is entered.
            uxStartTimerButton.Enabled = False

            personalOptions = dalreZa.TelteNex.GetSettings()
            branches = dalreZa.Branches.GetSettings()
            ' With no branches there is nothing to connect to, so the user is told and the form is
            ' closed.
            If branches Is Nothing OrElse branches.Branches Is Nothing OrElse branches.Branches.Count() = 0 Then
                MessageBox.Show("Could not find any branches setup. Quitting...")
                Me.Close()
            End If

            ' Each item keeps the Branch object as its Value, so the selection handler can read
            ' its Path and recent files directly.
            For Each element As dalreZa.Branches.Branch In branches.Branches.ToList()
                Dim dropItem As New Telerik.WinControls.UI.RadListDataItem
                dropItem.Text = element.name
                dropItem.Value = element
                uxBranchDropDown.Items.Add(dropItem)
            Next

            ' Restore the form's last location
            Dim formLocation As Point = My.Settings.Location
            ' An empty Point means no location was saved yet, so the designer's default position
            ' is kept.
            If Not formLocation.IsEmpty Then Me.Location = My.Settings.Location

            Dim branchDropDown As Telerik.WinControls.UI.CommandBarDropDownList = uxBranchDropDown
            ' Turning sorting off keeps the order from the settings, so Items(0) below is the
            ' first configured branch.
            branchDropDown.DropDownListElement.SortStyle = Telerik.WinControls.Enumerations.SortStyle.None

            ' Set the branch drop down to the MRU branch
            If personalOptions.MRUCompany <> String.Empty Then
                ' SingleOrDefault gives Nothing when no branch has the MRU name, and throws if two
                ' share it; setting SelectedValue fires uxBranchDropDown_SelectedValueChanged,
                ' which loads the branch data.
                branchDropDown.SelectedValue = (From _t In branches.Branches
                                   Where _t.name = personalOptions.MRUCompany
                                   Select _t).SingleOrDefault
            End If
            ' Just select the first one if it's still nothing
            If branchDropDown.SelectedValue Is Nothing Then branchDropDown.SelectedItem = branchDropDown.Items(0)

            branchDropDown = Nothing

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Saves the user name and window location, then offers to close the operator's open TsData
    ''' record with the same end stamping as Finish.
    ''' </summary>
    Private Sub Main_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Try
            ' Stopping the timer first keeps a tick from running while the form is closing.
            Timer1.Stop()

            My.Settings.UserName = _entOperatorCurrent.operName
            My.Settings.Location = Me.Location

            If _initFail = True Then
                Exit Sub
            End If

            If _entOperatorCurrent IsNot Nothing Then

                Dim tmpEnd As DateTime

                Dim dalTsData As TsDataDAL
                Dim entTsData As TsData = Nothing

                dalTsData = New TsDataDAL(DataPaths.DatabasesPath, _DbEngine)

                ' Returns the operator's record that is still running, or Nothing when no activity
                ' is open.
                entTsData = dalTsData.Get_Field_Values_Current(_entOperatorCurrent.operNumber)
                If entTsData IsNot Nothing Then
                    If MessageBox.Show("Do you want to stop current activity before closing?", "Stop current activity", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

                        With entTsData

                            ' The file number is saved in upper case, matching what the KeyPress
                            ' handler forces while typing.
                            .tsFileNo = uxFileNumbersDropDown.Text.Trim().ToUpper()
                            .tsReferenc = uxReferenceTextBox.Text.Trim()

                            ' The end date is kept as MM/dd/yyyy text, and the end time as HHmmss
                            ' read back as a number: 14:05:09 becomes 140509.
                            .tsEndDate = Format(Now.Date, "MM/dd/yyyy")
                            .tsEndTime = Format(Now(), "HHmmss")

                            '------------------------------------------------------------------------
                            ' In case nothing was entered for the time, then assign something...
                            '------------------------------------------------------------------------
                            Dim strWork As String = String.Empty
                            strWork = .tsEndTime.ToString("000000")
                            If strWork.Length < 5 Then
                                tmpEnd = CType(entTsData.tsEndDate, Date)
                            Else
                                ' Builds text such as "03/04/2024 14:05:09" from the date and the
                                ' padded time, and CType parses it into a DateTime.
                                tmpEnd = CType(String.Format("{0} {1}:{2}:{3}", entTsData.tsEndDate, strWork.Substring(0, 2), strWork.Substring(2, 2), strWork.Substring(4, 2)), Date)
                            End If
                            ' _started was set by Start or by choosing the operator, so the span
                            ' covers the whole open activity.
                            Dim timeSpan As TimeSpan = tmpEnd - _started
                            ' CType rounds to the nearest whole minute, ties to even: 90 seconds
                            ' (1.5) gives 2, and 150 seconds (2.5) also gives 2.
                            Dim numberOfMinutes As Long = CType(timeSpan.TotalMinutes, Long)
                            ' On this path an activity under half a minute still records one
                            ' minute instead of zero.
                            If numberOfMinutes = 0 Then numberOfMinutes = 1
                            .tsElapsed = numberOfMinutes

                        End With

                        ' Writes the end stamps and elapsed minutes back to the same record.
                        dalTsData.UpdateRecord(entTsData)

                    End If
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shown fires after the first display, so the splash covers the whole load done in Main_Load.
    ''' </summary>
    Private Sub Main_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        'close splash form
        fSplash.Close()

    End Sub

    ''' <summary>
    ''' Refills the activity list with the activities of the chosen group; the synthetic group with
    ''' tsGrpIdent -1 shows them all.
    ''' </summary>
    Private Sub uxGroupsDropDown_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles uxGroupsDropDown.SelectedValueChanged
        Dim listTsActivity As List(Of TsActivity)

        Try

            _entGroupCurrent = CType(uxGroupsDropDown.SelectedValue, TsGroups)
            If _entGroupCurrent Is Nothing Then Exit Sub
            listTsActivity = New List(Of TsActivity)()

            ' -1 is the identifier given to the "-- ALL --" entry built in the branch handler.
            If _entGroupCurrent.tsGrpIdent = -1 Then
                listTsActivity = _ActivityList
            Else
                ' Keeps only activities whose tsActGrpId equals the group's identifier; a group
                ' with no activities gives an empty list and an empty box.
                listTsActivity = (From _t In _ActivityList
                                  Where _t.tsActGrpId = _entGroupCurrent.tsGrpIdent
                                  Select _t).ToList()
            End If


            If listTsActivity Is Nothing Then Exit Sub

            'Switch the activity list box
            Dim activityListControl As Telerik.WinControls.UI.RadListControl
            activityListControl = uxActivityListBox
            activityListControl.Items.Clear()

            For Each element As TsActivity In listTsActivity
                Dim activity As New Telerik.WinControls.UI.RadListDataItem

                activity.Text = element.tsActName
                ' The TsActivity object is kept as Value so the selection handler can cast it
                ' back.
                activity.Value = element
                activityListControl.Items.Add(activity)
            Next

            activityListControl = Nothing
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try


    End Sub
    ''' <summary>
    ''' Each typed character is replaced by its upper-case form, so file numbers are entered in
    ''' capitals.
    ''' </summary>
    Private Sub uxFileNumbersDropDown_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles uxFileNumbersDropDown.KeyPress
        e.KeyChar = CChar(e.KeyChar.ToString().ToUpper())
    End Sub
    ''' <summary>
    ''' Runs also when code assigns Text, such as the operator handler or the search grid, so the
    ''' reference box follows every change.
    ''' </summary>
    Private Sub uxFileNumbersDropDown_TextChanged(sender As System.Object, e As System.EventArgs) Handles uxFileNumbersDropDown.TextChanged
        SelectFileNumber(uxFileNumbersDropDown.Text.Trim())
    End Sub
    ''' <summary>
    ''' Closes any open record through Finish, then saves a new record stamped with the current date
    ''' and time for the selected operator, activity and file number, and starts the elapsed-time
    ''' display.
    ''' </summary>
    Private Sub uxStartTimerButton_Click(sender As System.Object, e As System.EventArgs) Handles uxStartTimerButton.Click
        ' Ensure proper handling of ending events. We may currently
        ' have an event running that must be ended before a new one can be 
        ' started. This should never happen, but in case it does.

        On Error Resume Next
        Dim started As String

        ' Runs the Finish handler so the operator's open record gets its end stamp before a new
        ' one is written.
        Me.uxFinishButton.PerformClick()

        ' Without a chosen activity nothing can be recorded, so both buttons and the timer are
        ' turned off.
        If _entActivityCurrent Is Nothing Then
            Me.uxFinishButton.Enabled = False
            Me.uxStartTimerButton.Enabled = False
            Me.Timer1.Stop()
            Exit Sub
        End If

        If _entOperatorCurrent Is Nothing Then
            Exit Sub
        End If

        Dim dalTsData = New TsDataDAL(_DataPaths.DatabasesPath, _DbEngine)
        ' A fresh record from Initialize_Field_Values is filled here and stored by UpdateRecord.
        Dim entTsData = dalTsData.Initialize_Field_Values()

        With entTsData
            .tsActId = _entActivityCurrent.tsActIdent
            .tsFileNo = uxFileNumbersDropDown.Text.Trim
            .tsReferenc = uxReferenceTextBox.Text.Trim
            .tsUserId = _entOperatorCurrent.operNumber
            .tsStartDat = Format(Now.Date, "MM/dd/yyyy")
            ' Seconds are cut off by the HHmmss format, so a start at 14:05:09.7 is stored as
            ' 140509.
            .tsStartTim = Format(Now(), "HHmmss")
        End With

        dalTsData.UpdateRecord(entTsData)

        uxCurrentActivityLabel.Text = entTsData.tsFileNo & " - " & _entActivityCurrent.tsActName
        uxElapsedLabel.Text = String.Empty
        started = String.Empty
        ' Padding restores leading zeros lost in the numeric time: 80512 becomes "080512".
        started = entTsData.tsStartTim.ToString("000000")

        If started.Length < 5 Then
            _started = CType(entTsData.tsStartDat, Date)
        Else
            ' _started is taken from the stored stamp rather than Now, so the live display and the
            ' later elapsed minutes agree with what was saved.
            _started = CType(String.Format("{0} {1}:{2}:{3}", entTsData.tsStartDat, started.Substring(0, 2),
                                          started.Substring(2, 2), started.Substring(4, 2)), Date)
        End If

        Me.uxFinishButton.Enabled = Not _needsRebuild
        ' The first tick comes after 100 ms so the label fills at once; the tick handler then
        ' switches to 5 seconds.
        Me.Timer1.Interval = 100
        Me.Timer1.Start()

    End Sub
    ''' <summary>
    ''' Points the form at the chosen branch: builds DataPaths, initializes the database engine,
    ''' then reloads recent file numbers, activities, groups and operators and picks default
    ''' selections; exceptions are caught and dropped.
    ''' </summary>
    Private Sub uxBranchDropDown_SelectedValueChanged(sender As System.Object, e As Telerik.WinControls.UI.Data.ValueChangedEventArgs) Handles uxBranchDropDown.SelectedValueChanged

        Dim selectedBranch As dalreZa.Branches.Branch
        Dim dalActivity As TsActivityDAL
        Dim dalGroups As TsGroupsDAL
        Dim strEntOperator As String

        Try
            If uxBranchDropDown.SelectedValue Is Nothing Then Exit Sub

            selectedBranch = TryCast(uxBranchDropDown.SelectedItem.Value, dalreZa.Branches.Branch)

            _DataPaths = New Classes.DataPathClass(selectedBranch.Path)

            ' If the engine cannot open the branch databases, the handler stops here and the lists
            ' from the previously loaded branch stay in place.
            If _DbEngine.InitializeCodebase(_DataPaths.DatabasesPath) = False Then
                MsgBox("There was an error initializing the databases...")
                Exit Sub
            End If

            ' Up to ten recent file numbers are copied in slot order 1 to 10, skipping empty
            ' slots.
            _LastFiles.Clear()
            If selectedBranch.Files IsNot Nothing Then
                With _LastFiles
                    If selectedBranch.Files.LastFile_1 IsNot Nothing Then .Add(selectedBranch.Files.LastFile_1)
                    If selectedBranch.Files.LastFile_2 IsNot Nothing Then .Add(selectedBranch.Files.LastFile_2)
                    If selectedBranch.Files.LastFile_3 IsNot Nothing Then .Add(selectedBranch.Files.LastFile_3)
                    If selectedBranch.Files.LastFile_4 IsNot Nothing Then .Add(selectedBranch.Files.LastFile_4)
                    If selectedBranch.Files.LastFile_5 IsNot Nothing Then .Add(selectedBranch.Files.LastFile_5)
                    If selectedBranch.Files.LastFile_6 IsNot Nothing Then .Add(selectedBranch.Files.LastFile_6)
                    If selectedBranch.Files.LastFile_7 IsNot Nothing Then .Add(selectedBranch.Files.LastFile_7)
                    If selectedBranch.Files.LastFile_8 IsNot Nothing Then .Add(selectedBranch.Files.LastFile_8)
                    If selectedBranch.Files.LastFile_9 IsNot Nothing Then .Add(selectedBranch.Files.LastFile_9)
                    If selectedBranch.Files.LastFile_10 IsNot Nothing Then .Add(selectedBranch.Files.LastFile_10)
                End With
            End If

            uxFileNumbersDropDown.Items.Clear()
            For Each element As String In _LastFiles
                Dim dropItem As New Telerik.WinControls.UI.RadListDataItem
                dropItem.Text = element
                dropItem.Value = element
                uxFileNumbersDropDown.Items.Add(dropItem)
            Next

            dalActivity = New TsActivityDAL(_DataPaths.DatabasesPath, _DbEngine)
            _ActivityList = dalActivity.GetRecord().ToList
            dalGroups = New TsGroupsDAL(_DataPaths.DatabasesPath, _DbEngine)
            _GroupList = dalGroups.GetRecord().ToList

            Dim comboGroups As Telerik.WinControls.UI.RadDropDownList
            comboGroups = uxGroupsDropDown

            comboGroups.Items.Clear()

            ' The synthetic group with identifier -1 lets the group handler show every activity.
            Dim groupAll As New TsGroups
            groupAll.tsGrpName = "-- ALL --"
            groupAll.tsGrpIdent = -1
            Dim groupAllItem As New Telerik.WinControls.UI.RadListDataItem
            groupAllItem.Text = groupAll.tsGrpName
            groupAllItem.Value = groupAll
            comboGroups.Items.Add(groupAllItem)

            For Each group As TsGroups In _GroupList
                Dim groupItem As New Telerik.WinControls.UI.RadListDataItem
                groupItem.Text = group.tsGrpName
                groupItem.Value = group
                comboGroups.Items.Add(groupItem)
            Next

            'Make the group default to <ALL>
            comboGroups.SelectedValue = groupAll
            comboGroups = Nothing

            'Switch the operators combo box based on the selected branch
            strEntOperator = String.Empty
            ' The current operator's name survives a branch switch; on the first load the name
            ' saved in settings is used.
            If _entOperatorCurrent IsNot Nothing Then
                strEntOperator = _entOperatorCurrent.operName
            Else
                strEntOperator = My.Settings.UserName
            End If

            Dim dalOperator = New OperatorsDAL(_DataPaths.DatabasesPath, _DbEngine)

            _OperatorsList = dalOperator.GetRecord().Distinct().ToList

            Dim comboOperators As Telerik.WinControls.UI.CommandBarDropDownList
            comboOperators = uxOperatorDropDown
            Dim defaultOperator As String
            comboOperators.Items.Clear()

            For Each entOperator As [OPERATOR] In _OperatorsList
                Dim operatorItem = New Telerik.WinControls.UI.RadListDataItem
                operatorItem.Text = entOperator.operName
                operatorItem.Value = entOperator
                comboOperators.Items.Add(operatorItem)
            Next

            comboOperators.DropDownListElement.SortStyle = SortStyle.None

            ' A DefaultOperator from the personal options wins over both the current and the saved
            ' operator name.
            defaultOperator = personalOptions.DefaultOperator
            If defaultOperator = String.Empty Then
                defaultOperator = strEntOperator
            End If

            If defaultOperator <> String.Empty Then
                Dim entOperatorDefault As [OPERATOR]
                ' Matches by name in the new branch's operators; no match gives Nothing and leaves
                ' the selection empty for the fallback below.
                entOperatorDefault = (From _t In _OperatorsList
                                Where _t.operName = defaultOperator
                                Select _t).SingleOrDefault()
                ' Setting SelectedValue fires the operator handler, which looks for that
                ' operator's open record.
                comboOperators.SelectedValue = entOperatorDefault
            End If

            'Apparently, set them up with the first entry
            If comboOperators.SelectedValue Is Nothing Then
                ' Falls back to the first operator in list order; with no operators, Items(0)
                ' throws and the Catch ends the handler.
                comboOperators.SelectedItem = Me.uxOperatorDropDown.Items(0)
            End If

            comboOperators = Nothing


        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Makes the chosen operator current and, if that operator has a record still running, shows
    ''' its file number, activity and start time so the timer resumes it.
    ''' </summary>
    Private Sub uxOperatorDropDown_SelectedValueChanged(sender As System.Object, e As Telerik.WinControls.UI.Data.ValueChangedEventArgs) Handles uxOperatorDropDown.SelectedValueChanged

        ' Any error skips to the next statement, so a failed lookup leaves later steps running
        ' with the values set so far.
        On Error Resume Next
        Dim sCurrentActivity As String = String.Empty
        Dim dalTsData As TsDataDAL
        Dim entTsData As TsData
        Dim dalActivity As TsActivityDAL
        Dim entActivity As TsActivity

        _entOperatorCurrent = CType(uxOperatorDropDown.SelectedValue, [OPERATOR])
        If _entOperatorCurrent Is Nothing Then
            uxStartTimerButton.Enabled = False
            Exit Sub
        Else
            uxStartTimerButton.Enabled = Not _needsRebuild
        End If

        dalTsData = New TsDataDAL(_DataPaths.DatabasesPath, _DbEngine)
        ' A record left open, for example by closing without stopping it, is picked up again here.
        entTsData = dalTsData.Get_Field_Values_Current(_entOperatorCurrent.operNumber)

        If entTsData IsNot Nothing Then
            dalActivity = New TsActivityDAL(_DataPaths.DatabasesPath, _DbEngine)
            entActivity = dalActivity.GetRecord(entTsData.tsActId)

            If entActivity IsNot Nothing Then sCurrentActivity = sCurrentActivity & entTsData.tsFileNo & " - " & entActivity.tsActName
            ' Setting Text fires TextChanged, which fills the reference box from the file number.
            uxFileNumbersDropDown.Text = entTsData.tsFileNo

            ' The activity is matched by name among the items now listed, which depend on the
            ' selected group.
            For iCntr As Integer = 0 To uxActivityListBox.Items.Count - 1 Step 1
                If uxActivityListBox.Items(iCntr).Text = entActivity.tsActName Then
                    uxActivityListBox.SelectedItem = uxActivityListBox.Items(iCntr)
                    Exit For
                End If
            Next

            Dim started As String
            started = String.Empty
            started = entTsData.tsStartTim.ToString("000000")

            If started.Length < 5 Then
                _started = CType(entTsData.tsStartDat, Date)
            Else
                _started = CType(String.Format("{0} {1}:{2}:{3}", entTsData.tsStartDat, started.Substring(0, 2), started.Substring(2, 2), started.Substring(4, 2)), Date)
            End If

        End If

        Me.uxFinishButton.Enabled = Not _needsRebuild
        ' The timer runs even with no open record; the tick handler deals with an unset _started.
        Me.Timer1.Start()
        Me.uxCurrentActivityLabel.Text = sCurrentActivity
    End Sub
    Private Sub ImportFromExcel()

    End Sub
    ''' <summary>
    ''' Stamps the end date and time on the operator's open record, stores the elapsed minutes, then
    ''' clears the display and stops the timer.
    ''' </summary>
    Private Sub uxFinishButton_Click(sender As System.Object, e As System.EventArgs) Handles uxFinishButton.Click
        On Error Resume Next
        Dim dalTsData As TsDataDAL
        Dim entTsData As TsData
        Dim tmpEnd As DateTime

        If _entOperatorCurrent Is Nothing Then
            Exit Sub
        End If

        dalTsData = New TsDataDAL(_DataPaths.DatabasesPath, _DbEngine)
        ' Nothing is written when the operator has no open record, but the display is still reset
        ' below.
        entTsData = dalTsData.Get_Field_Values_Current(_entOperatorCurrent.operNumber)

        If entTsData IsNot Nothing Then
            With entTsData
                .tsFileNo = uxFileNumbersDropDown.Text.Trim.ToUpper
                .tsReferenc = uxReferenceTextBox.Text.Trim

                .tsEndDate = Format(Now.Date, "MM/dd/yyyy")
                .tsEndTime = Format(Now(), "HHmmss")

                '------------------------------------------------------------------------
                ' In case nothing was entered for the time, then assign something...
                '------------------------------------------------------------------------
                Dim strWork As String = String.Empty
                strWork = .tsEndTime.ToString("000000")
                If strWork.Length < 5 Then
                    tmpEnd = CType(entTsData.tsEndDate, Date)
                Else
                    ' Stored times lose their leading zeros as numbers, so they are padded back to
                    ' six digits: 93015 gives "093015" (09:30:15) and 600 gives "000600" (00:06:00).
                    tmpEnd = CType(String.Format("{0} {1}:{2}:{3}", entTsData.tsEndDate, strWork.Substring(0, 2), strWork.Substring(2, 2), strWork.Substring(4, 2)), Date)
                End If
                Dim timeSpan As TimeSpan = tmpEnd - _started
                ' Unlike the closing path there is no one-minute floor here, so an activity of
                ' under 30 seconds stores 0.
                Dim numberOfMinutes As Long = CType(timeSpan.TotalMinutes, Long)
                .tsElapsed = numberOfMinutes

            End With

            dalTsData.UpdateRecord(entTsData)
        End If

        ' The label and button are reset whether or not a record was closed.
        uxCurrentActivityLabel.Text = "(Nothing Active)"
        uxElapsedLabel.Text = String.Empty
        uxFinishButton.Enabled = False
        Timer1.Stop()

    End Sub
    ''' <summary>
    ''' Double-click starts an activity only when Start itself is enabled, so the same preconditions
    ''' apply.
    ''' </summary>
    Private Sub uxActivityListBox_DoubleClick(sender As System.Object, e As System.EventArgs) Handles uxActivityListBox.DoubleClick
        If uxStartTimerButton.Enabled = True Then
            uxStartTimerButton_Click(sender, e)
        End If

    End Sub
    Private Sub uxActivityListBox_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles uxActivityListBox.SelectedValueChanged

        On Error Resume Next
        ' With errors resumed, a value that cannot be cast leaves the previous activity in place.
        _entActivityCurrent = CType(uxActivityListBox.SelectedValue, TsActivity)

    End Sub
    ''' <summary>
    ''' Shows the time since _started, or runs Finish when no start is known, then restarts itself
    ''' at 5 seconds.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        On Error Resume Next

        Dim txt_Elapsed As String
        txt_Elapsed = String.Empty

        ' Stopping during the work and restarting at the end keeps ticks from overlapping.
        Me.Timer1.Stop()

        ' Comparing with Nothing tests for the default DateTime, meaning no start was recorded.
        If _started <> Nothing Then
            Dim elapsed As TimeSpan
            elapsed = Now() - _started

            ' Days are shown apart from hours: 26 h 5 min 3 s displays as "1 day(s) 02:05:03".
            If elapsed.Days > 0 Then
                txt_Elapsed = elapsed.Days & " day(s) "
            End If

            txt_Elapsed = txt_Elapsed & elapsed.Hours.ToString("D2") & ":" &
                           elapsed.Minutes.ToString("D2") & ":" &
                           elapsed.Seconds.ToString("D2")

            uxElapsedLabel.Text = txt_Elapsed
        Else
            ' With no start known, Finish closes any open record and clears the display.
            Me.uxFinishButton.PerformClick()

            If _entActivityCurrent Is Nothing Then
                Me.uxFinishButton.Enabled = False
                Me.uxStartTimerButton.Enabled = False
                Me.Timer1.Stop()
                Exit Sub
            End If
        End If

        ' After the first quick tick the label refreshes every 5 seconds.
        Me.Timer1.Interval = 5000
        Me.Timer1.Start()
    End Sub
    Private Sub uxAboutButton_Click(sender As System.Object, e As System.EventArgs) Handles uxAboutButton.Click
        Dim fAbout = New RadAboutBox1()
        fAbout.ShowDialog()
    End Sub
    ''' <summary>
    ''' After confirmation, rebuilds the current branch's TsData databases while the form is
    ''' disabled.
    ''' </summary>
    Private Sub uxRebuildDatabaseButton_Click(sender As System.Object, e As System.EventArgs) Handles uxRebuildDatabaseButton.Click
        If MessageBox.Show("Rebuild Time Keeper databases?" & Environment.NewLine & Environment.NewLine & "Branch: " & uxBranchDropDown.Text, "Rebuild TsData", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub
        Me.Enabled = False

        Dim dalTsData As New TsDataDAL(_DataPaths.DatabasesPath, _DbEngine)
        ' RebuildTsData gets both the databases path and the local temp path; False means the
        ' database could not be opened exclusively.
        If dalTsData.RebuildTsData(_DataPaths.DatabasesPath, _DataPaths.LocalTempPath) = True Then
            MessageBox.Show("Rebuild Successful")
        Else
            MessageBox.Show("Could not open or obtain exclusive use of the database.")
        End If

        ' The form is enabled again whatever the rebuild result.
        Me.Enabled = True
    End Sub
    Private Sub uxEditButton_Click(sender As System.Object, e As System.EventArgs) Handles uxEditButton.Click
        Dim fMaintenance As New Maintenance()
        fMaintenance.ShowDialog()
    End Sub
    Private Sub uxReportingButton_Click(sender As System.Object, e As System.EventArgs) Handles uxReportingButton.Click
        Dim fReporting = New Reporting1()
        fReporting.ShowDialog()
    End Sub

#End Region

#Region "Auxilliary Routines"
    Private Sub uxBranchDropDown_RotateGesture(sender As System.Object, e As Telerik.WinControls.RotateGestureEventArgs) Handles uxBranchDropDown.RotateGesture

    End Sub

    Private Sub uxGroupsDropDown_SelectedIndexChanged(sender As System.Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxGroupsDropDown.SelectedIndexChanged

    End Sub
    Private Sub uxFileNumbersDropDown_SelectedIndexChanged(sender As System.Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxFileNumbersDropDown.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Each item in the popup takes the drop-down's own font, so the list matches the closed
    ''' control.
    ''' </summary>
    Private Sub uxFileNumbersDropDown_VisualListItemFormatting(sender As System.Object, args As Telerik.WinControls.UI.VisualItemFormattingEventArgs) Handles uxFileNumbersDropDown.VisualListItemFormatting
        args.VisualItem.Font = uxFileNumbersDropDown.Font
    End Sub

    Private Sub uxGroupsDropDown_VisualListItemFormatting(sender As System.Object, args As Telerik.WinControls.UI.VisualItemFormattingEventArgs) Handles uxGroupsDropDown.VisualListItemFormatting
        args.VisualItem.Font = uxGroupsDropDown.Font
    End Sub
    Private Sub uxBranchDropDown_Click(sender As System.Object, e As System.EventArgs) Handles uxBranchDropDown.Click

    End Sub
    Private Sub uxBranchDropDown_VisualItemFormatting(sender As System.Object, args As Telerik.WinControls.UI.VisualItemFormattingEventArgs) Handles uxBranchDropDown.VisualItemFormatting
        args.VisualItem.Font = uxBranchDropDown.Font
    End Sub
    Private Sub uxOperatorDropDown_Click(sender As System.Object, e As System.EventArgs) Handles uxOperatorDropDown.Click

    End Sub
    Private Sub uxOperatorDropDown_VisualItemFormatting(sender As System.Object, args As Telerik.WinControls.UI.VisualItemFormattingEventArgs) Handles uxOperatorDropDown.VisualItemFormatting
        args.VisualItem.Font = uxOperatorDropDown.Font
    End Sub
    ''' <summary>
    ''' Enables Start only for a non-empty file number and fills the reference box with the matching
    ''' master record's TRACKNAME, or clears it when there is none.
    ''' </summary>
    Private Sub SelectFileNumber(ByVal fileNumber As String)

        On Error Resume Next

        ' Until a branch is selected there is no database path, so nothing is looked up.
        If _DataPaths Is Nothing Then Exit Sub

        If fileNumber.Trim() = String.Empty Then
            uxStartTimerButton.Enabled = False
        Else
            uxStartTimerButton.Enabled = Not _needsRebuild
            Dim dalCcMaster = New CcMasterDAL(_DataPaths.DatabasesPath, _DbEngine)
            ' Looks up the exact file number; the partial search lives in uxSearchButton_Click.
            Dim entCcMaster = dalCcMaster.GetRecord(fileNumber)
            If entCcMaster Is Nothing Then
                uxReferenceTextBox.Text = String.Empty
            Else
                uxReferenceTextBox.Text = entCcMaster.TRACKNAME
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lists master records whose file number partly matches the typed text in a grid that closes
    ''' on losing focus or on a double-click pick.
    ''' </summary>
    Private Sub uxSearchButton_Click(sender As Object, e As EventArgs) Handles uxSearchButton.Click

        If uxFileNumbersDropDown.Text.Trim <> String.Empty Then
            ' The search uses its own engine, initialized on the same databases path, leaving
            ' DbEngine untouched.
            Dim searchEngine = New DbRoutines
            If searchEngine.InitializeCodebase(DataPaths.DatabasesPath) = False Then
                Exit Sub
            End If

            ' Get the Cc Master records that match the file number partially.
            Dim dalCcMaster = New CcMasterDAL(DataPaths.DatabasesPath, searchEngine)
            Dim listCcMaster = dalCcMaster.GetRecordPartial(uxFileNumbersDropDown.Text.Trim)

            ' With no matches the grid stays hidden and nothing changes.
            If listCcMaster.Count > 0 Then
                'Show the list of matching file numbers
                RadGridView1.DataSource = listCcMaster
                HelperFunctions.ResizeGridColumns(RadGridView1)
                RadGridView1.Visible = True
                RadGridView1.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hiding and unbinding on lost focus dismisses the results when the user clicks elsewhere.
    ''' </summary>
    Private Sub RadGridView1_LostFocus(sender As Object, e As EventArgs) Handles RadGridView1.LostFocus
        RadGridView1.Visible = False
        RadGridView1.DataSource = Nothing
    End Sub

    Private Sub RadGridView1_CellDoubleClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles RadGridView1.CellDoubleClick
        ' DataBoundItem is the CCMASTER object behind the clicked row, since the grid is bound to
        ' the search results.
        Dim selectedFile As CCMASTER = CType(e.Row.DataBoundItem, CCMASTER)
        ' The picked number goes into the box, whose TextChanged runs SelectFileNumber.
        uxFileNumbersDropDown.Text = selectedFile.FILENO.Trim()
        RadGridView1.Visible = False
        RadGridView1.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Keeps PictureBox1 centred horizontally whenever the form is resized.
    ''' </summary>
    Private Sub Main_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        On Error Resume Next
        ' A minimized form's size gives no useful centre, so the position is left alone.
        If Me.WindowState = FormWindowState.Minimized Then
            Exit Sub
        Else
            ' The halves are computed as Double and rounded into Left: width 800 and picture 200
            ' give 300.
            Me.PictureBox1.Left = (Me.Width / 2) - (Me.PictureBox1.Width / 2)
        End If
    End Sub

#End Region

End Class
