' Implements the dialog that adds or edits one tracking activity (TRACKACT) for a file number.
' Load offers up to ten recent file numbers, and it creates a new activity stamped with the
' current start date and time when no Activity was passed in. LoadValues then binds the dropdowns
' and copies the activity's fields into the controls. The IsValidFile setter runs again whenever
' the file number or the activity text changes, and it decides which controls are enabled. On save
' the control values go back into Activity, which is written through TrackActDAL and then merged
' into MainForm1.trackingAll and the open page for that file.
Imports welteTix
Imports welteTix.ccLink
Imports TRACKACT = welteTix.TRACKACT
Imports System.ComponentModel

Imports Telerik.WinControls.UI.Data
Imports Telerik.WinControls.UI.Localization
Imports Telerik.WinControls.Data
Public Class TrackingEditForm
    ''' <summary>
    ''' Nothing on entry puts the form in add mode, and Load then replaces it with a new record.
    ''' Otherwise the caller's object is edited in place, because Save writes the control values
    ''' straight into it.
    ''' </summary>
    Public Property Activity As TRACKACT = Nothing
    Public Property FileTracking As BindingList(Of TRACKACT) = Nothing
    '------------------------------------------------------------------
    ' Populate structures with values for data elements that are being 
    ' edited on this form then puts them in a list for the custom control
    ' to consume and present to the user. This form lets the user
    ' enter data into a BindingList(Of name).
    '------------------------------------------------------------------
    Private _isAdd As Boolean = False
    ''' <summary>
    ''' Stays False while Load fills the controls, so the date ValueChanged handlers do not
    ''' overwrite the loaded times with Now.
    ''' </summary>
    Private _isLoaded As Boolean = False
    Private _activityNames As List(Of TRACKMSTR) = Nothing
    Private _defaultSize As Size
    Private _defaultLocation As Point
    ''' <summary>
    ''' Backing field for IsValidFile. ActivitiesDropDown_TextChanged reads this field directly so
    ''' that it does not run the setter's side effects just to check the flag.
    ''' </summary>
    Private _isValidFile As Boolean = False

    ''' <summary>
    ''' The setter does more than store the flag. It enables or disables every edit control and
    ''' filters the activity list, so callers assign it again to refresh that state.
    ''' </summary>
    Private Property IsValidFile As Boolean
        Get
            Return _isValidFile
        End Get
        Set(value As Boolean)
            _isValidFile = value
            SaveButton.Enabled = value
            ' The activity list is usable only for a known file. The enable lines at the end of
            ' the setter copy SaveButton.Enabled after the check below, so with no activity chosen
            ' the other fields stay disabled too.
            ActivitiesDropDown.Enabled = SaveButton.Enabled

            If ActivitiesDropDown.Enabled = True Then
                ' With a valid file but empty activity text, Save stays disabled. That in turn
                ' keeps the operator, manager, notes and date controls disabled.
                If ActivitiesDropDown.Text = String.Empty _
                Then
                    SaveButton.Enabled = False
                End If

                ' Every item is re-enabled first, because a previous file may have disabled
                ' different codes.
                For Each item In ActivitiesDropDown.Items
                    item.Enabled = True
                Next

                ' Reads this file's existing activity records on every call. Any code that already
                ' has a record for the file is disabled, so the same activity cannot be picked
                ' twice for one file. For example, if the file already has code X, item X is
                ' greyed out.
                Dim valFound = New TrackActDAL(MainForm1.dataPaths.DatabasesPath, MainForm1.dbEngine).Get_Field_Values(MainForm1.dataPaths.DatabasesPath, FileNumberDropDown.Text.Trim())
                For Each vactivity In valFound
                    For Each li In ActivitiesDropDown.Items
                        If vactivity.TACTCODE = li.Value Then
                            li.Enabled = False
                            Exit For
                        End If
                    Next
                Next
            End If

            AssignedToDropDown.Enabled = SaveButton.Enabled
            ManagerDropDown.Enabled = SaveButton.Enabled
            NotesTextBox.Enabled = SaveButton.Enabled
            StartDatePicker.Enabled = SaveButton.Enabled
            StartTimePicker.Enabled = SaveButton.Enabled
            NeedByDatePicker.Enabled = SaveButton.Enabled
            NeedByTimePicker.Enabled = SaveButton.Enabled
            FinishedDatePicker.Enabled = SaveButton.Enabled
            FinishedTimePicker.Enabled = SaveButton.Enabled
        End Set
    End Property

    ''' <summary>
    ''' Fields start locked until a file number is shown to exist in the master table.
    ''' </summary>
    Private Sub EditForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        IsValidFile = False

        ' Each of the ten recent-file slots is added only when it is set and its text is not
        ' empty, so the list may hold fewer than ten entries.
        If MainForm1.branchCurrent.Files.LastFile_1 IsNot Nothing Then
            If Not (MainForm1.branchCurrent.Files.LastFile_1.ToString = String.Empty) Then
                FileNumberDropDown.Items.Add(MainForm1.branchCurrent.Files.LastFile_1.ToString)
            End If
        End If
        If MainForm1.branchCurrent.Files.LastFile_2 IsNot Nothing Then
            If Not (MainForm1.branchCurrent.Files.LastFile_2.ToString = String.Empty) Then
                FileNumberDropDown.Items.Add(MainForm1.branchCurrent.Files.LastFile_2.ToString)
            End If
        End If
        If MainForm1.branchCurrent.Files.LastFile_3 IsNot Nothing Then
            If Not (MainForm1.branchCurrent.Files.LastFile_3.ToString = String.Empty) Then
                FileNumberDropDown.Items.Add(MainForm1.branchCurrent.Files.LastFile_3.ToString)
            End If
        End If
        If MainForm1.branchCurrent.Files.LastFile_4 IsNot Nothing Then
            If Not (MainForm1.branchCurrent.Files.LastFile_4.ToString = String.Empty) Then
                FileNumberDropDown.Items.Add(MainForm1.branchCurrent.Files.LastFile_4.ToString)
            End If
        End If
        If MainForm1.branchCurrent.Files.LastFile_5 IsNot Nothing Then
            If Not (MainForm1.branchCurrent.Files.LastFile_5.ToString = String.Empty) Then
                FileNumberDropDown.Items.Add(MainForm1.branchCurrent.Files.LastFile_5.ToString)
            End If
        End If
        If MainForm1.branchCurrent.Files.LastFile_6 IsNot Nothing Then
            If Not (MainForm1.branchCurrent.Files.LastFile_6.ToString = String.Empty) Then
                FileNumberDropDown.Items.Add(MainForm1.branchCurrent.Files.LastFile_6.ToString)
            End If
        End If
        If MainForm1.branchCurrent.Files.LastFile_7 IsNot Nothing Then
            If Not (MainForm1.branchCurrent.Files.LastFile_7.ToString = String.Empty) Then
                FileNumberDropDown.Items.Add(MainForm1.branchCurrent.Files.LastFile_7.ToString)
            End If
        End If
        If MainForm1.branchCurrent.Files.LastFile_8 IsNot Nothing Then
            If Not (MainForm1.branchCurrent.Files.LastFile_8.ToString = String.Empty) Then
                FileNumberDropDown.Items.Add(MainForm1.branchCurrent.Files.LastFile_8.ToString)
            End If
        End If
        If MainForm1.branchCurrent.Files.LastFile_9 IsNot Nothing Then
            If Not (MainForm1.branchCurrent.Files.LastFile_9.ToString = String.Empty) Then
                FileNumberDropDown.Items.Add(MainForm1.branchCurrent.Files.LastFile_9.ToString)
            End If
        End If
        If MainForm1.branchCurrent.Files.LastFile_10 IsNot Nothing Then
            If Not (MainForm1.branchCurrent.Files.LastFile_10.ToString = String.Empty) Then
                FileNumberDropDown.Items.Add(MainForm1.branchCurrent.Files.LastFile_10.ToString)
            End If
        End If

        FileNumberDropDown.MaxLength = 14
        ' Only add mode unlocks the file number below, so an existing activity cannot be moved to
        ' another file.
        FileNumberDropDown.Enabled = False

        FileNumberDescriptionLabel.Text = String.Empty

        If Activity Is Nothing Then
            _isAdd = True
            Me.Text = "Start New Tracking Activity"
            Dim rightNow As DateTime = Now
            ' The start time is also kept as an HHmmss integer. For example, 09:05:07 becomes
            ' 90507.
            Activity = New TRACKACT() With {.TACTSTDATE = rightNow,
                .TACTSTTIME = CInt(rightNow.ToString("HHmmss"))}

            FileNumberDropDown.Enabled = True
        Else
            Me.Text = Activity.TACTNAME & " - " & Activity.TACTFILENO
        End If


        ' _isLoaded is set only after LoadValues finishes, so programmatic value changes during
        ' loading do not reset the time pickers.
        LoadValues()

        _isLoaded = True
    End Sub
    Private Sub LoadValues()
        ' This is set first because it can fire FileNumberDropDown_TextChanged, which clears the
        ' activity and revalidates the file. Selecting the activity further down would be wiped
        ' out if the order were reversed.
        FileNumberDropDown.Text = Activity.TACTFILENO

        Dim operatorsList As List(Of [OPERATOR]) = New List(Of [OPERATOR])
        operatorsList.AddRange(MainForm1.operators)
        ' Drops the first operator entry and puts a "(Not Assigned)" entry numbered -1 in its
        ' place. Save then stores -1 as the operator when that entry is chosen. This throws if
        ' MainForm1.operators is empty.
        operatorsList.RemoveAt(0)  ' remove empty record
        Dim op As [OPERATOR] = New [OPERATOR]() With {.operName = "(Not Assigned)", .operNumber = -1}
        operatorsList.Insert(0, op)

        ' Assigned-to and manager share operatorsList but each gets its own BindingSource. A
        ' shared one would move both selections together.
        Dim bs1 As BindingSource = New BindingSource
        bs1.DataSource = operatorsList

        AssignedToDropDown.DisplayMember = "OPERNAME"
        AssignedToDropDown.ValueMember = "OPERNUMBER"
        AssignedToDropDown.DataSource = bs1
        ' Matching is by the stored operator name. A name that is no longer in the list is still
        ' shown as plain text. Save then sees no SelectedItem and keeps the stored operator
        ' values.
        AssignedToDropDown.SelectedIndex = AssignedToDropDown.FindStringExact(Activity.TACTOPERNM)
        If AssignedToDropDown.SelectedIndex = -1 Then
            AssignedToDropDown.Text = Activity.TACTOPERNM
        End If

        Dim bs2 As BindingSource = New BindingSource()
        _activityNames = New TrackMstrDAL(MainForm1.dataPaths.DatabasesPath, MainForm1.dbEngine).GetTrackMstr()
        bs2.DataSource = _activityNames


        ActivitiesDropDown.DisplayMember = "TRAKNAME"
        ActivitiesDropDown.ValueMember = "TRAKCODE"
        ' No sorting, so the activities appear in the order GetTrackMstr returns them.
        ActivitiesDropDown.SortStyle = Telerik.WinControls.Enumerations.SortStyle.None
        ActivitiesDropDown.DataSource = bs2
        ActivitiesDropDown.SelectedValue = Activity.TACTCODE
        ' A code not found among the master entries is still shown by its stored name.
        If ActivitiesDropDown.SelectedValue Is Nothing Then
            ActivitiesDropDown.Text = Activity.TACTNAME
        End If

        ' A date field that is Nothing clears both the date picker and the time picker. The same
        ' date value fills both, and the time picker presents its time part.
        If Activity.TACTSTDATE Is Nothing Then
            StartDatePicker.SetToNullValue()
            StartTimePicker.SetToNullValue()
        Else
            StartDatePicker.Value = Activity.TACTSTDATE
            StartTimePicker.Value = Activity.TACTSTDATE
        End If

        If Activity.TACTNDDATE Is Nothing Then
            NeedByDatePicker.SetToNullValue()
            NeedByTimePicker.SetToNullValue()
        Else
            NeedByDatePicker.Value = Activity.TACTNDDATE
            NeedByTimePicker.Value = Activity.TACTNDDATE
        End If

        If Activity.TACTEDDATE Is Nothing Then
            FinishedDatePicker.SetToNullValue()
            FinishedTimePicker.SetToNullValue()
        Else
            FinishedDatePicker.Value = Activity.TACTEDDATE
            FinishedTimePicker.Value = Activity.TACTEDDATE
        End If


        ' Separate BindingSource over the same list, for the same reason as bs1.
        Dim bs3 As BindingSource = New BindingSource
        bs3.DataSource = operatorsList

        ManagerDropDown.DisplayMember = "OPERNAME"
        ManagerDropDown.ValueMember = "OPERNUMBER"
        ManagerDropDown.DataSource = bs3
        ManagerDropDown.SelectedIndex = ManagerDropDown.FindStringExact(Activity.TACTMANGNM)
        If ManagerDropDown.SelectedIndex = -1 Then
            ManagerDropDown.Text = Activity.TACTMANGNM
        End If

        NotesTextBox.Text = Activity.TACTNOTES
    End Sub
    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click
        Try
            ' File numbers are stored upper-cased and trimmed.
            Activity.TACTFILENO = FileNumberDropDown.Text.ToUpper.Trim

            ' When no master entry is selected, the typed text is used as both the code and the
            ' name.
            If ActivitiesDropDown.SelectedValue IsNot Nothing Then
                Activity.TACTCODE = CStr(ActivitiesDropDown.SelectedValue)
                Activity.TACTNAME = ActivitiesDropDown.Text
            Else
                Activity.TACTCODE = ActivitiesDropDown.Text
                Activity.TACTNAME = ActivitiesDropDown.Text
            End If

            ' When there is no selection, for example because the name was not in the list, the
            ' previous operator number and name are left as they were.
            If AssignedToDropDown.SelectedItem IsNot Nothing Then
                Activity.TACTOPER = CInt(AssignedToDropDown.SelectedValue)
                Activity.TACTOPERNM = AssignedToDropDown.SelectedItem.Text
            End If
            If ManagerDropDown.SelectedItem IsNot Nothing Then
                Activity.TACTMANGER = CInt(ManagerDropDown.SelectedValue)
                Activity.TACTMANGNM = ManagerDropDown.SelectedItem.Text
            End If

            ' Date.MinValue is how this form reads an empty picker. It saves as a Nothing date
            ' with a time of -1.
            If StartDatePicker.Value = Date.MinValue Then
                Activity.TACTSTDATE = Nothing
                Activity.TACTSTTIME = -1
            Else
                ' The day comes from the date picker and the clock time from the time picker. For
                ' example, 2/3 plus 14:05:09 gives 2/3 14:05:09 and a stored time of 140509.
                Activity.TACTSTDATE = New Date(StartDatePicker.Value.Year, StartDatePicker.Value.Month, StartDatePicker.Value.Day, StartTimePicker.Value.Hour, StartTimePicker.Value.Minute, StartTimePicker.Value.Second)
                Activity.TACTSTTIME = CInt(StartTimePicker.Value.ToString("HHmmss"))
            End If
            If NeedByDatePicker.Value = Date.MinValue Then
                Activity.TACTNDDATE = Nothing
                Activity.TACTNDTIME = -1
            Else
                Activity.TACTNDDATE = New Date(NeedByDatePicker.Value.Year, NeedByDatePicker.Value.Month, NeedByDatePicker.Value.Day, NeedByTimePicker.Value.Hour, NeedByTimePicker.Value.Minute, NeedByTimePicker.Value.Second)
                Activity.TACTNDTIME = CInt(NeedByTimePicker.Value.ToString("HHmmss"))
            End If
            If FinishedDatePicker.Value = Date.MinValue Then
                Activity.TACTEDDATE = Nothing
                Activity.TACTEDTIME = -1
            Else
                Activity.TACTEDDATE = New Date(FinishedDatePicker.Value.Year, FinishedDatePicker.Value.Month, FinishedDatePicker.Value.Day, FinishedTimePicker.Value.Hour, FinishedTimePicker.Value.Minute, FinishedTimePicker.Value.Second)
                Activity.TACTEDTIME = CInt(FinishedTimePicker.Value.ToString("HHmmss"))
            End If

            Activity.TACTNOTES = NotesTextBox.Text.Trim

            ' update Database content/file itself
            Dim updates As TrackActDAL = New TrackActDAL(MainForm1.dataPaths.DatabasesPath, MainForm1.dbEngine)
            ' The database is written before the in-memory lists are updated. If a later step
            ' throws, the record is already saved, the Catch shows the message, and the dialog
            ' stays open.
            updates.UpdateRecord(Activity, Activity.TACTFILENO)
            '------------------------------------------------------------------
            ' Update controls in memory
            '------------------------------------------------------------------
            Dim trackedMatches = From a In MainForm1.trackingAll Where a.TACTFILENO = Activity.TACTFILENO AndAlso a.TACTCODE = Activity.TACTCODE Select a
            ' SingleOrDefault throws if trackingAll holds more than one entry with this file
            ' number and code. The Catch below then reports that exception.
            Dim trackedActivity = trackedMatches.SingleOrDefault
            ' A finished activity is removed from trackingAll. A new unfinished one is added. An
            ' existing unfinished one is updated in place in the Else branch.
            If trackedActivity Is Nothing OrElse Activity.TACTEDDATE IsNot Nothing Then
                ' Only unfinished activities are added to trackingAll; a finished one leaves it.
                If Activity.TACTEDDATE Is Nothing Then
                    MainForm1.trackingAll.Add(Activity)
                Else
                    MainForm1.trackingAll.Remove(trackedActivity)
                End If
                MainForm1.uxTrackingGridView.TableElement.Update(Telerik.WinControls.UI.GridUINotifyAction.Reset)
            Else
                ' Fields are copied onto the existing list object instead of replacing it, so the
                ' grid's bound item stays the same. Reset then redraws the grid.
                trackedActivity.ISCRITICAL = Activity.ISCRITICAL
                trackedActivity.RECORDID = Activity.RECORDID
                trackedActivity.TACTCODE = Activity.TACTCODE
                trackedActivity.TACTEDDATE = Activity.TACTEDDATE
                trackedActivity.TACTEDTIME = Activity.TACTEDTIME
                trackedActivity.TACTNDDATE = Activity.TACTNDDATE
                trackedActivity.TACTNDTIME = Activity.TACTNDTIME
                trackedActivity.TACTSTDATE = Activity.TACTSTDATE
                trackedActivity.TACTSTTIME = Activity.TACTSTTIME
                trackedActivity.TACTELAPSD = Activity.TACTELAPSD
                trackedActivity.TACTFILENO = Activity.TACTFILENO
                trackedActivity.TACTMANGER = Activity.TACTMANGER
                trackedActivity.TACTMANGNM = Activity.TACTMANGNM
                trackedActivity.TACTNAME = Activity.TACTNAME
                trackedActivity.TACTNOTES = Activity.TACTNOTES
                trackedActivity.TACTOPER = Activity.TACTOPER
                trackedActivity.TACTOPERNM = Activity.TACTOPERNM
                MainForm1.uxTrackingGridView.TableElement.Update(Telerik.WinControls.UI.GridUINotifyAction.Reset)
            End If

            ' A file's detail page is found by its tab text equal to the file number. Only the
            ' first such page is updated.
            For Each x As Telerik.WinControls.UI.RadPageViewPage In MainForm1.uxMainPageView.Pages
                If x.Text = Activity.TACTFILENO Then
                    ' The page's first control is expected to be a FileNumberInfo. TryCast gives
                    ' Nothing otherwise, and the next line would then throw.
                    Dim fileInfo = TryCast(x.Controls(0), FileNumberInfo)
                    Dim pageMatches = From a In fileInfo.FileTracking Where a.TACTFILENO = Activity.TACTFILENO AndAlso a.TACTCODE = Activity.TACTCODE Select a
                    Dim pageActivity = pageMatches.SingleOrDefault
                    ' A page that already lists this file number and code is left alone. Otherwise
                    ' the activity is appended to the page's list and its grid is reset.
                    If pageActivity IsNot Nothing Then
                        'already in there
                        Exit For
                    Else
                        fileInfo.FileTracking.Add(Activity)
                        fileInfo.uxFileTrackingGridView.TableElement.Update(Telerik.WinControls.UI.GridUINotifyAction.Reset)
                    End If
                    Exit For
                End If
            Next

            ' DialogResult OK is set only after every step succeeds. Any exception skips it and
            ' the form stays open.
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ' Any failure in saving or merging is shown as a plain message box.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CancelOutButton_Click(sender As Object, e As EventArgs) Handles CancelOutButton.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' An empty need-by picker is set to Now when its calendar opens, so it opens on today. After
    ''' load, that change also sets the time picker to Now.
    ''' </summary>
    Private Sub NeedByDatePicker_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles NeedByDatePicker.Opening
        If NeedByDatePicker.Value = Date.MinValue Then
            NeedByDatePicker.Value = Now
        End If
    End Sub

    Private Sub NeedByDatePicker_ValueChanged(sender As Object, e As EventArgs) Handles NeedByDatePicker.ValueChanged
        ' After load, picking a need-by date sets the time to the current time. Clearing the date
        ' clears the time too.
        If _isLoaded Then
            If NeedByDatePicker.Value = Date.MinValue Then
                NeedByTimePicker.SetToNullValue()
            Else
                NeedByTimePicker.Value = Now
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the need-by picker: an empty finished date becomes Now when its calendar opens.
    ''' </summary>
    Private Sub FinishedDatePicker_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles FinishedDatePicker.Opening
        If FinishedDatePicker.Value = Date.MinValue Then
            FinishedDatePicker.Value = Now
        End If
    End Sub

    Private Sub FinishedDatePicker_ValueChanged(sender As Object, e As EventArgs) Handles FinishedDatePicker.ValueChanged
        If _isLoaded Then
            If FinishedDatePicker.Value = Date.MinValue Then
                FinishedTimePicker.SetToNullValue()
            Else
                FinishedTimePicker.Value = Now
            End If
        End If
    End Sub

    ''' <summary>
    ''' The start picker has no Opening handler. Its time follows the same rule: Now when a date is
    ''' picked after load, cleared when the date is cleared.
    ''' </summary>
    Private Sub StartDatePicker_ValueChanged(sender As Object, e As EventArgs) Handles StartDatePicker.ValueChanged
        If _isLoaded Then
            If StartDatePicker.Value = Date.MinValue Then
                StartTimePicker.SetToNullValue()
            Else
                StartTimePicker.Value = Now
            End If
        End If
    End Sub

    ''' <summary>
    ''' Converts each typed character to upper case. Any error in the conversion is ignored, and the
    ''' key is then passed through unchanged.
    ''' </summary>
    Private Sub FileNumberDropDown_KeyPress(sender As Object, e As KeyPressEventArgs) Handles FileNumberDropDown.KeyPress
        On Error Resume Next

        e.KeyChar = e.KeyChar.ToString.ToUpper

    End Sub
    Private Sub FileNumberDropDown_TextChanged(sender As Object, e As EventArgs) Handles FileNumberDropDown.TextChanged
        ' clear activity
        ActivitiesDropDown.SelectedItem = Nothing
        ' Any file number change drops the chosen activity, since activity availability depends on
        ' the file.
        ActivitiesDropDown.Text = String.Empty

        Dim fileNumber As String = FileNumberDropDown.Text.ToUpper.Trim

        ' Empty text locks the form and clears the description without a database lookup.
        If fileNumber = String.Empty Then
            IsValidFile = False
            FileNumberDescriptionLabel.Text = String.Empty
            Exit Sub
        End If

        Dim masterDAL As CcMasterDAL = New CcMasterDAL(MainForm1.dataPaths.DatabasesPath, MainForm1.dbEngine)
        ' The file is valid only if the master table has a record for this exact upper-cased,
        ' trimmed number.
        Dim rec As CCMASTER = masterDAL.GetRecord(fileNumber)
        If rec Is Nothing Then
            IsValidFile = False
            FileNumberDescriptionLabel.Text = "(Not on file)"
        Else
            IsValidFile = True
            ' The label shows the record's track name, or the file number when the name is empty.
            If rec.TRACKNAME = String.Empty Then
                FileNumberDescriptionLabel.Text = rec.FILENO
            Else
                FileNumberDescriptionLabel.Text = rec.TRACKNAME
            End If

        End If
    End Sub

    ''' <summary>
    ''' While the file is valid, re-running the setter enables Save as soon as activity text is
    ''' present and refreshes the disabled codes. This queries the database on each text change.
    ''' </summary>
    Private Sub ActivitiesDropDown_TextChanged(sender As Object, e As EventArgs) Handles ActivitiesDropDown.TextChanged
        If _isValidFile Then
            IsValidFile = True
        End If
    End Sub

    Private Sub FileNumberDropDown_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles FileNumberDropDown.SelectedIndexChanged

    End Sub
End Class
