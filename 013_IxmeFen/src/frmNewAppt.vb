' Edits one calendar appointment held in the public CalItem, which the caller must set before the
' form loads, along with an optional screen position in nLeft/nTop. The item's date must also be
' set and non-empty. Load fills the description, file number, event, staff and time controls from
' CalItem while bLoading is set, so the change handlers mark the form dirty only for user edits.
' Saving copies the controls back into CalItem and writes it through OffcItemBLL. That happens on
' OK, or on closing with unsaved changes when the user answers Yes.
Imports CALMENO.BLL
Imports CALMENO.COM.Model
Imports CALMENO.DAL.EDMX
Imports CALMENO.DAL.EDMX.Models
Imports Telerik.WinControls.UI

Public Class frmNewAppt
    ''' <summary>
    ''' Set by NotifyUserChange on any user edit after loading, cleared after a completed save, and
    ''' checked in FormClosing to offer saving.
    ''' </summary>
    Private bChanges As Boolean
    ''' <summary>
    ''' True only while Load is populating controls, so the change events they raise don't set
    ''' bChanges.
    ''' </summary>
    Private bLoading As Boolean
    Private bApptItemAlreadyOpen As Boolean
    Private bApptEventAlreadyOpen As Boolean
    ''' <summary>
    ''' Screen position supplied by the caller; a zero value falls back to the shared windowPosition
    ''' in Load.
    ''' </summary>
    Public nLeft As Single
    Public nTop As Single
    Public CalItem As OffcItem

    Private Sub frmNewAppt_Load(eventSender As Object, eventArgs As System.EventArgs) Handles MyBase.Load
        Dim sSectionName As String = ""
        Dim nLength As Int16
        Dim nDecimals As Int16

        bLoading = True

        ' Text box limits come from the stored field lengths, so typed values can't exceed what
        ' the calendar columns hold.
        Dim oCalendarDb = New OffcItemBLL(dataPath.CalendarPath, dbEngine)
        oCalendarDb.GetFieldProperties("ItemDesc", sSectionName, nLength, nDecimals)
        txtItemDescription.MaxLength = nLength
        oCalendarDb.GetFieldProperties("ItemFileNo", sSectionName, nLength, nDecimals)
        txtFileNumber.MaxLength = nLength

        bChanges = False

        If Not CalItem Is Nothing Then
            If CalItem.ItemDate IsNot Nothing AndAlso CalItem.ItemDate <> New DateTime() Then
                fraTime.Text = CDate(CalItem.ItemDate).ToString("ddd, MMM dd, yyyy") & "    Event and File Number"
            Else
                Close()
            End If
        Else
            Close()

        End If


        ' A positive sequence means an existing record, so the title reads Edit; zero means a new
        ' one.
        If CalItem.ItemSeqn > 0 Then
            Text = "Edit Appointment"
        Else
            Text = "Add Appointment"
        End If

        fraTime.Text = String.Format("{0}   Event and File Number", CDate(CalItem.ItemDate).ToString("ddd, MMM dd, yyyy"))
        cboEvents.DisplayMember = "EVENTDESC"
        cboEvents.ValueMember = "EVENTID"
        cboEvents.DataSource = OfficeCalendar.GetEvents(False)
        cboEvents.SelectedValue = CalItem.ItemEvent

        cboStaff.DisplayMember = "OPERNAME"
        cboStaff.ValueMember = "OPERNUMBER"
        cboStaff.DataSource = (New OperatorBLL(dataPath.DatabasesPath, dbEngine)).GetRecord()
        cboStaff.SelectedValue = CalItem.ItemStaff

        txtFileNumber.Text = CalItem.ItemFileNo
        txtItemDescription.Text = CalItem.ItemDesc

        ' ItemTime is stored as an HHmmss integer; with no stored time the picker is left empty.
        If CalItem.ItemTime Is Nothing Then
            timeAppt.Value = Nothing
        Else
            timeAppt.Value = HelperFunctions.FormatHHMMSS(CalItem.ItemTime, False)
        End If

        bLoading = False

        If nLeft = 0 Then nLeft = windowPosition.Left
        If nTop = 0 Then nTop = windowPosition.Top
        Left = CInt(nLeft)
        Top = CInt(nTop)
    End Sub


    Private Sub frmNewAppt_KeyDown(eventSender As Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        On Error Resume Next
        ' Works with the KeyPress handler: KeyDown turns Enter into a Tab to move focus, and
        ' KeyPress swallows the Enter character itself.
        If KeyCode = Keys.Enter Then 'treat enter as tab key
            System.Windows.Forms.SendKeys.Send("{Tab}")
        End If

    End Sub

    Private Sub frmNewAppt_KeyPress(eventSender As Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)


        ' Keys.Enter equals 13, the carriage-return character code, so an Enter keystroke becomes
        ' a null character and is marked handled.
        If KeyAscii = Keys.Enter Then KeyAscii = 0
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub frmNewAppt_FormClosing(eventSender As Object, eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
        Dim nResponse As Int16
        ' Yes saves and then closes, Cancel keeps the form open, and No closes without saving.
        If True = bChanges Then
            nResponse = MsgBox("Save Changes?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, Text)
            If nResponse = MsgBoxResult.Yes Then
                SaveEventDateAndTime()
            ElseIf nResponse = MsgBoxResult.Cancel Then
                Cancel = True
            End If
        End If


        eventArgs.Cancel = Cancel
    End Sub

    Private Sub frmNewAppt_FormClosed(eventSender As Object, eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub cmdCancel_Click(eventSender As Object, eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(eventSender As Object, eventArgs As System.EventArgs) Handles cmdOk.Click
        SaveEventDateAndTime()
        Me.Close()
    End Sub

    Private Sub SaveEventDateAndTime()
        On Error Resume Next
        Dim Prompt As String
        Dim nResponse As Int16

        ' A missing sequence is treated as zero, which the rest of the method handles as a new
        ' appointment.
        If CalItem.ItemSeqn Is Nothing Then CalItem.ItemSeqn = 0
        ' An empty description warns only for new appointments, where Cancel aborts the save;
        ' edits of existing ones go ahead silently.
        If Trim(txtItemDescription.Text) = String.Empty Then
            If CalItem.ItemSeqn = 0 Then
                Prompt = "Warning - No description for appointment..."
                nResponse = MsgBox(Prompt, MsgBoxStyle.Question + MsgBoxStyle.OkCancel, Text)
                If nResponse = MsgBoxResult.Cancel Then Exit Sub

            End If
        End If

        Dim SaveCalItemData = CalItem
        With SaveCalItemData
            ' The picker's time is packed as an HHmmss integer, e.g. 2:30:05 PM formats to
            ' "143005" and is stored as 143005.
            .ItemTime = Convert.ToInt32(timeAppt.Value.Value.ToString("HHmmss"))
            .ItemDesc = txtItemDescription.Text
            .ItemFileNo = txtFileNumber.Text
            If Not IsDBNull(cboEvents.SelectedItem) Then
                .ItemEvent = cboEvents.SelectedItem.Value
            End If

            If cboStaff.SelectedItem IsNot Nothing Then
                .ItemStaff = cboStaff.SelectedItem.Value
            End If

        End With

        CalItem.ItemFileNo = txtFileNumber.Text

        Dim oCalendarDb = New OffcItemBLL(dataPath.CalendarPath, dbEngine)
        ' For event id 1, only one record per file number is kept. An existing one is shown, and
        ' the user must answer Yes to delete it before this one is saved; No abandons the save. If
        ' none is found, the item is forced onto the add path.
        If CalItem.ItemEvent = 1 Then
            Dim ExistingClosing = oCalendarDb.GetRecord(CalItem.ItemFileNo, CalItem.ItemEvent)
            If ExistingClosing IsNot Nothing Then
                Prompt = CalItem.ItemFileNo & " is scheduled for closing on " & ExistingClosing.ItemDate & " at " & HelperFunctions.FormatHHMMSS(ExistingClosing.ItemTime, False) & vbCr & vbCr & "Re-Schedule?"
                nResponse = MsgBox(Prompt, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Text)
                If nResponse = MsgBoxResult.Yes Then
                    oCalendarDb.DeleteRecord(ExistingClosing.ItemFileNo, ExistingClosing.ItemEvent)
                Else
                    Return
                End If
            Else
                CalItem.ItemSeqn = 0
            End If
        End If


        ' New items take the next sequence for their file number, e.g. a last sequence of 4 gives
        ' 5.
        If CalItem.ItemSeqn = 0 Then
            CalItem.ItemSeqn = oCalendarDb.GetLastSequence(CalItem.ItemFileNo) + 1

            Dim isSuccess = oCalendarDb.AddUpdateRecord(CalItem.ItemFileNo, CalItem)

            If isSuccess = False Then
                MsgBox("Error adding event. Please contact Closers' Choice.")
            End If
        Else
            Dim isSuccess = oCalendarDb.AddUpdateRecord(txtFileNumber.Text, CalItem)

            If isSuccess = False Then
                MsgBox("Error updating event. Please contact Closers' Choice.")
            End If
        End If

        ' Cleared so the FormClosing that follows OK doesn't ask to save again.
        bChanges = False

        ' With the sequence back at zero, a later save of the same CalItem object goes through the
        ' add path.
        CalItem.ItemSeqn = 0
    End Sub

    Private Sub timeAppt_Change(eventSender As Object, eventArgs As System.EventArgs) Handles timeAppt.ValueChanged
        NotifyUserChange()
    End Sub


    Private Sub txtFileNumber_TextChanged(eventSender As Object, eventArgs As System.EventArgs) Handles txtFileNumber.TextChanged
        NotifyUserChange()
    End Sub

    Private Sub txtFileNumber_KeyPress(eventSender As Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtFileNumber.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Each typed character is upper-cased, e.g. "a" becomes "A", so file numbers are entered
        ' in capitals.
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtItemDescription_TextChanged(eventSender As Object, eventArgs As System.EventArgs) Handles txtItemDescription.TextChanged
        NotifyUserChange()
    End Sub

    ''' <summary>
    ''' All edit handlers route through here; the bLoading check ignores the events raised while
    ''' Load fills the controls.
    ''' </summary>
    Private Sub NotifyUserChange()
        If Not bLoading Then bChanges = True
    End Sub

    Private Sub cboEvents_ItemChange(eventSender As Object, eventArgs As System.EventArgs) Handles cboEvents.SelectedIndexChanged
        NotifyUserChange()
    End Sub
End Class
