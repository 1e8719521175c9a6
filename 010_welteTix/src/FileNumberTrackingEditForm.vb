''' <summary>
''' Adds or edits one tracking activity for a single file number in a modal dialog. The constructor
''' chooses the mode: a null activity means add, and Load then builds a new record stamped with the
''' current date and time. LoadValues fills the operator, manager and activity drop-downs and copies
''' the record's dates and notes into the controls. Save copies the controls back into the same
''' record, writes it through TrackActDAL.UpdateRecord for the file number, and closes with OK.
''' Cancel closes without writing. Date.MinValue in a date picker stands for "no date" both on load
''' and on save.
''' </summary>
Public Class FileNumberTrackingEditForm

    Private ReadOnly _dataPath As String = String.Empty
    Private ReadOnly _dbEngine As DbRoutines = Nothing
    Private ReadOnly _fileNo As String = String.Empty
    Private ReadOnly _isAdd As Boolean = False
    ''' <summary>
    ''' Not ReadOnly because Load replaces it in add mode. In edit mode Save changes the caller's
    ''' own object in place, even if the database write then fails.
    ''' </summary>
    Private _activity As TRACKACT = Nothing

    Sub New(ByVal dbEngine As DbRoutines, ByVal fileNo As String, ByVal dataPath As String, ByVal activity As TRACKACT)

        ' This call is required by the designer.
        InitializeComponent()
        _dbEngine = dbEngine
        _fileNo = fileNo
        _dataPath = dataPath
        _activity = activity
        ' A null activity is the only signal for add mode, and the flag is fixed here for the life
        ' of the form.
        If _activity Is Nothing Then
            _isAdd = True
        End If
    End Sub

    Private Sub TrackingEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If _isAdd Then
            Me.Text = "Start New Tracking Activity"
            ' Now is read once so that the date and the HHmmss time come from the same instant.
            ' For example, 14:05:09 gives TACTSTTIME "140509".
            Dim _now As DateTime = Now
            _activity = New TRACKACT
            _activity.TACTSTDATE = _now
            _activity.TACTSTTIME = _now.ToString("HHmmss")
        Else
            Me.Text = _activity.TACTNAME & " - " & _activity.TACTFILENO
        End If

        ' Must run after the add-mode branch, because LoadValues dereferences _activity.
        LoadValues()
    End Sub

    Private Sub LoadValues()
        Dim OperatorList As List(Of [OPERATOR]) = New OperatorsDAL(_dataPath, _dbEngine).GetRecord()
        ' A placeholder with number -1 at index 0 lets the user pick no operator. The same list,
        ' copied below, also feeds the manager drop-down.
        Dim nullOper As New [OPERATOR]
        nullOper.operName = "(Not Assigned)"
        nullOper.operNumber = -1
        OperatorList.Insert(0, nullOper)
        AssignedToDropDown.DataSource = OperatorList
        AssignedToDropDown.DisplayMember = "OPERNAME"
        AssignedToDropDown.ValueMember = "OPERNUMBER"

        'find the assigned to
        AssignedToDropDown.SelectedIndex = AssignedToDropDown.FindStringExact(_activity.TACTOPERNM)
        ' FindStringExact matches the stored name against display text, not the number. If the
        ' name is not in the list, the stored name is still shown as free text.
        If AssignedToDropDown.SelectedIndex = -1 Then
            AssignedToDropDown.Text = _activity.TACTOPERNM
        End If

        Dim actMasterList As List(Of ccLink.TRACKMSTR) = New TrackMstrDAL(_dataPath, _dbEngine).GetTrackMstr()
        ActivitiesDropDown.DataSource = actMasterList
        ActivitiesDropDown.DisplayMember = "TRAKNAME"
        ActivitiesDropDown.ValueMember = "TRAKCODE"

        ' Find the actual activity
        ActivitiesDropDown.SortStyle = Telerik.WinControls.Enumerations.SortStyle.None
        ' Selection is by activity code. If the code is not in the master list, SelectedValue
        ' stays Nothing and the stored name is shown as typed text instead.
        ActivitiesDropDown.SelectedValue = _activity.TACTCODE
        If ActivitiesDropDown.SelectedValue Is Nothing Then
            ActivitiesDropDown.Text = _activity.TACTNAME
        End If

        ' A missing date is shown as the MinValue sentinel, which Save turns back into Nothing and
        ' the Opening handlers replace with Now.
        If (_activity.TACTSTDATE Is Nothing) Then
            Me.uxStartDatePicker.Value = Date.MinValue
            Me.uxStartTimePicker.Value = Nothing
        Else
            Me.uxStartDatePicker.Value = _activity.TACTSTDATE
            Me.uxStartTimePicker.Value = _activity.TACTSTDATE
        End If

        If (_activity.TACTNDDATE Is Nothing) Then
            Me.uxNeedByDatePicker.Value = Date.MinValue
            Me.uxNeedByTimePicker.Value = Nothing
        Else
            Me.uxNeedByDatePicker.Value = _activity.TACTNDDATE
            Me.uxNeedByTimePicker.Value = _activity.TACTNDDATE
        End If

        If (_activity.TACTEDDATE Is Nothing) Then
            Me.uxFinishedDatePicker.Value = Date.MinValue
            Me.uxFinishedTimePicker.Value = Nothing
        Else
            Me.uxFinishedDatePicker.Value = _activity.TACTEDDATE
            Me.uxFinishedTimePicker.Value = _activity.TACTEDDATE
        End If

        ' ToList makes a separate list object, so the manager drop-down is not bound to the same
        ' list as the operator drop-down.
        Dim Manager As List(Of [OPERATOR]) = OperatorList.ToList
        ManagerDropDown.DataSource = Manager
        ManagerDropDown.DisplayMember = "OPERNAME"
        ManagerDropDown.ValueMember = "OPERNUMBER"

        'find the Manager
        ManagerDropDown.SelectedIndex = ManagerDropDown.FindStringExact(_activity.TACTMANGNM)
        If ManagerDropDown.SelectedIndex = -1 Then
            ManagerDropDown.Text = _activity.TACTMANGNM
        End If

        Me.NotesTextBox.Text = _activity.TACTNOTES
    End Sub

    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click
        ' Any failure shows its message and leaves the dialog open. Fields already copied into
        ' _activity keep their new values.
        Try
            ' The file number always comes from the constructor, not from the record.
            _activity.TACTFILENO = _fileNo

            ' A name typed in that is not on the master list is stored as both code and name.
            If Not ActivitiesDropDown.SelectedValue Is Nothing Then
                _activity.TACTCODE = ActivitiesDropDown.SelectedValue
                _activity.TACTNAME = ActivitiesDropDown.Text
            Else
                ' Activity is not on the Master list yet.  
                _activity.TACTCODE = ActivitiesDropDown.Text
                _activity.TACTNAME = ActivitiesDropDown.Text
            End If

            ' With nothing selected, the existing operator fields are kept unchanged, and the same
            ' holds for the manager below.
            If Not AssignedToDropDown.SelectedItem Is Nothing Then
                _activity.TACTOPER = AssignedToDropDown.SelectedValue
                _activity.TACTOPERNM = AssignedToDropDown.SelectedItem.Text
            End If

            If Not ManagerDropDown.SelectedItem Is Nothing Then
                _activity.TACTMANGER = ManagerDropDown.SelectedValue
                _activity.TACTMANGNM = ManagerDropDown.SelectedItem.Text
            End If

            ' A cleared picker stores no date, a time of -1 and an empty display string.
            If Me.uxStartDatePicker.Value = Date.MinValue Then
                _activity.TACTSTDATE = Nothing
                _activity.TACTSTTIME = -1
                _activity.TACTSTDATEDisplay = String.Empty
            Else
                ' Joins the date part of the date picker with the time part of the time picker. A
                ' time of 14:05:09 gives TACTSTTIME "140509" and a display ending "@ 02:05 PM".
                _activity.TACTSTDATE = New Date(Me.uxStartDatePicker.Value.Year, Me.uxStartDatePicker.Value.Month, Me.uxStartDatePicker.Value.Day, Me.uxStartTimePicker.Value.Value.Hour, Me.uxStartTimePicker.Value.Value.Minute, Me.uxStartTimePicker.Value.Value.Second)
                _activity.TACTSTTIME = Me.uxStartTimePicker.Value.Value.ToString("HHmmss")
                _activity.TACTSTDATEDisplay = _activity.TACTSTDATE.Value.ToString("MM/dd/yyyy @ hh:mm tt")
            End If

            ' Same clear-or-combine rule as the start date, applied to the need-by date.
            If Me.uxNeedByDatePicker.Value = Date.MinValue Then
                _activity.TACTNDDATE = Nothing
                _activity.TACTNDTIME = -1
                _activity.TACTNDDATEDisplay = String.Empty
            Else
                _activity.TACTNDDATE = New Date(Me.uxNeedByDatePicker.Value.Year, Me.uxNeedByDatePicker.Value.Month, Me.uxNeedByDatePicker.Value.Day, Me.uxNeedByTimePicker.Value.Value.Hour, Me.uxNeedByTimePicker.Value.Value.Minute, Me.uxNeedByTimePicker.Value.Value.Second)
                _activity.TACTNDTIME = Me.uxNeedByTimePicker.Value.Value.ToString("HHmmss")
                _activity.TACTNDDATEDisplay = _activity.TACTNDDATE.Value.ToString("MM/dd/yyyy @ hh:mm tt")
            End If

            ' Same rule again for the finished date.
            If Me.uxFinishedDatePicker.Value = Date.MinValue Then
                _activity.TACTEDDATE = Nothing
                _activity.TACTEDTIME = -1
                _activity.TACTEDDATEDisplay = String.Empty
            Else
                _activity.TACTEDDATE = New Date(Me.uxFinishedDatePicker.Value.Year, Me.uxFinishedDatePicker.Value.Month, Me.uxFinishedDatePicker.Value.Day, Me.uxFinishedTimePicker.Value.Value.Hour, Me.uxFinishedTimePicker.Value.Value.Minute, Me.uxFinishedTimePicker.Value.Value.Second)
                _activity.TACTEDTIME = Me.uxFinishedTimePicker.Value.Value.ToString("HHmmss")
                _activity.TACTEDDATEDisplay = _activity.TACTEDDATE.Value.ToString("MM/dd/yyyy @ hh:mm tt")
            End If

            _activity.TACTNOTES = Me.NotesTextBox.Text.Trim  'Notes go here.

            'update the database with the changes to the activity.
            Dim tdal As TrackActDAL = New TrackActDAL(_dataPath, _dbEngine)
            ' DialogResult is set only after the write returns, so the caller sees OK only for a
            ' completed update.
            tdal.UpdateRecord(_activity, _fileNo)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CancelOutButton_Click(sender As Object, e As EventArgs) Handles CancelOutButton.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub uxStartDatePicker_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles uxStartDatePicker.Opening
        ' Opening an empty picker starts it at the current moment rather than at the MinValue
        ' sentinel. The two handlers below do the same for their own pickers.
        If Me.uxStartDatePicker.Value = Date.MinValue Then
            Me.uxStartDatePicker.Value = Now
        End If
    End Sub

    Private Sub uxNeedByDatePicker_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles uxNeedByDatePicker.Opening
        If Me.uxNeedByDatePicker.Value = Date.MinValue Then
            Me.uxNeedByDatePicker.Value = Now
        End If
    End Sub

    Private Sub uxFinishedDatePicker_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles uxFinishedDatePicker.Opening
        If Me.uxFinishedDatePicker.Value = Date.MinValue Then
            Me.uxFinishedDatePicker.Value = Now
        End If
    End Sub
End Class
