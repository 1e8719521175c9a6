' Edits one required-item record (CRITITEM) for a file number, or creates one, inside a dialog.
' The constructor picks add mode when no record is passed. Load then builds a blank record for an
' add, and LoadValues copies the record's fields into the controls, looking up the item list and
' the recipient card. Save copies the controls back onto that same object, writes it through
' CritItemsDAL and closes with OK, while Cancel closes with Cancel. The recipient drop-down opens
' an address book dialog in place of its popup and keeps the chosen card code in its Tag.
Imports Card = CALMENO.DAL.EDMX.Models.Card
Imports System.ComponentModel
Imports welteTix.ccLink

Public Class FileNumberRequiredItemsEditForm

    Private ReadOnly _dataPath As String = String.Empty
    Private ReadOnly _dbEngine As DbRoutines = Nothing
    Private ReadOnly _fileNo As String = String.Empty
    Private ReadOnly _isAdd As Boolean = False

    ''' <summary>
    ''' Not ReadOnly because Load replaces it with a fresh record in add mode, and Save later writes
    ''' that same object.
    ''' </summary>
    Private _critItem As CRITITEM = Nothing

    Public Sub New(ByVal dbEngine As DbRoutines, ByVal fileNo As String, ByVal dataPath As String, ByVal critItem As CRITITEM)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        _dbEngine = dbEngine
        _fileNo = fileNo
        _dataPath = dataPath
        _critItem = critItem
        ' A Nothing record means add mode, so LoadValues must not run before Load has filled
        ' _critItem.
        If _critItem Is Nothing Then
            _isAdd = True
        End If

    End Sub

    Private Sub RequiredItemsEditForm_Load(sender As Object, e As EventArgs) Handles Me.Load

        '   If it's an add, start a new record with today's date
        If _isAdd = True Then
            Me.Text = "Create New Required Item"

            Dim today As DateTime = Now

            _critItem = New CRITITEM
            ' No other field is set here, so TYPE, TOCODE and the other text fields start as
            ' Nothing.
            _critItem.ID = 0
            ' Only the date part is kept, which drops the time of day, so a new item's
            ' order date is today at midnight.
            _critItem.ORDERDATE = today.Date
        Else
            Me.Text = _critItem.TYPE & " - " & _critItem.FILENO
        End If

        LoadValues()

    End Sub

    Private Sub LoadValues()

        ' Both the display and value members are POREQDITEM, so SelectedValue is the item text
        ' itself and is what Save stores in TYPE.
        Dim payoffItems As List(Of PAYOFFSREQD) = (New PayoffReqdDAL(_dataPath, _dbEngine)).GetRecord()

        uxItemsDropDown.DataSource = payoffItems
        uxItemsDropDown.DisplayMember = "POREQDITEM"
        uxItemsDropDown.ValueMember = "POREQDITEM"
        uxItemsDropDown.SortStyle = Telerik.WinControls.Enumerations.SortStyle.None

        ' FindStringExact gives -1 when no entry matches, which includes a new record whose TYPE
        ' is Nothing.
        uxItemsDropDown.SelectedIndex = uxItemsDropDown.FindStringExact(_critItem.TYPE)
        If Me.uxItemsDropDown.SelectedIndex = -1 Then
            '   if there's no matching type, show it as text
            Me.uxItemsDropDown.Text = _critItem.TYPE
        End If

        ' Tag holds the card code and Text holds what is shown; Save reads only Tag, so the code
        ' survives even when the card name is displayed.
        uxToDropDown.Tag = _critItem.TOCODE
        uxToDropDown.Text = _critItem.TOCODE

        ' VB string comparison treats Nothing as equal to String.Empty, so a new record with no
        ' TOCODE skips the card lookup.
        If _critItem.TOCODE <> String.Empty Then

            Dim selectedCard As Card = New CardsDAL(_dataPath, _dbEngine).GetRecord(_critItem.TOCODE)
            ' When no card matches, the raw code set above stays as the displayed text.
            If selectedCard IsNot Nothing Then
                uxToDropDown.Text = selectedCard.CARDNAME
            End If

        End If

        uxNameAddressTextBox.Text = _critItem.NAMEADDRX

        If Not _critItem.ORDERDATE.HasValue Then
            '   show no date selected
            uxStartDatePicker.SetToNullValue()
        Else
            uxStartDatePicker.Value = _critItem.ORDERDATE.Value
        End If

        If Not _critItem.CRITDATE.HasValue Then
            '   show no date selected
            uxNeedByDatePicker.SetToNullValue()
        Else
            uxNeedByDatePicker.Value = _critItem.CRITDATE.Value
        End If

        If Not _critItem.RECVDDATE.HasValue Then
            '   show no date selected
            uxFinishedDatePicker.SetToNullValue()
        Else
            uxFinishedDatePicker.Value = _critItem.RECVDDATE.Value
        End If

        uxNotesTextBox.Text = _critItem.NOTES

    End Sub

    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click

        Try

            With _critItem
                .FILENO = _fileNo
                ' SelectedValue is Nothing when the text matches no list entry, so a typed or
                ' unlisted type is saved from Text instead.
                If Me.uxItemsDropDown.SelectedValue IsNot Nothing Then
                    .TYPE = CStr(Me.uxItemsDropDown.SelectedValue)
                Else
                    .TYPE = Me.uxItemsDropDown.Text
                End If
                .TOCODE = CStr(uxToDropDown.Tag)
                .NAMEADDRX = uxNameAddressTextBox.Text.Trim()

                ' The literal #12:00:00 AM# is midnight on 1/1/0001, which is DateTime.MinValue;
                ' that value is saved as no date with an empty string, and any other value gets an
                ' MM/dd/yyyy string, so the 7th of March becomes "03/07/" plus the year.
                If Me.uxStartDatePicker.Value = #12:00:00 AM# Then
                    .ORDERDATE = Nothing
                    .ORDERDATESTRING = String.Empty
                Else
                    .ORDERDATE = Me.uxStartDatePicker.Value
                    .ORDERDATESTRING = Me.uxStartDatePicker.Value.ToString("MM/dd/yyyy")
                End If

                If Me.uxNeedByDatePicker.Value = #12:00:00 AM# Then
                    .CRITDATE = Nothing
                    .CRITDATESTRING = String.Empty
                Else
                    .CRITDATE = Me.uxNeedByDatePicker.Value
                    .CRITDATESTRING = Me.uxNeedByDatePicker.Value.ToString("MM/dd/yyyy")
                End If

                If Me.uxFinishedDatePicker.Value = #12:00:00 AM# Then
                    .RECVDDATE = Nothing
                    .RECVDDATESTRING = String.Empty
                Else
                    .RECVDDATE = Me.uxFinishedDatePicker.Value
                    .RECVDDATESTRING = Me.uxFinishedDatePicker.Value.ToString("MM/dd/yyyy")
                End If

                .NOTES = uxNotesTextBox.Text.Trim()

            End With

            Dim updateDal As CritItemsDAL = New CritItemsDAL(_dataPath, _dbEngine)
            ' The same UpdateRecord call is used in both add and edit mode, keyed by the file
            ' number set above.
            updateDal.UpdateRecord(_critItem, _critItem.FILENO)

            DialogResult = DialogResult.OK
            Me.Close()

        Catch ex As Exception
            ' On failure only the message is shown, and the form stays open with DialogResult
            ' unchanged.
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub CancelOutButton_Click(sender As Object, e As EventArgs) Handles CancelOutButton.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub uxNeedByDatePicker_Opening(sender As Object, e As CancelEventArgs) Handles uxNeedByDatePicker.Opening

        If (uxNeedByDatePicker.Value = #12:00:00 AM#) Then
            ' An empty picker is seeded with Now, time of day included, so the calendar opens on
            ' the present instead of year 1.
            uxNeedByDatePicker.Value = Now
        End If

    End Sub

    Private Sub uxFinishedDatePicker_Opening(sender As Object, e As CancelEventArgs) Handles uxFinishedDatePicker.Opening
        If (uxFinishedDatePicker.Value = #12:00:00 AM#) Then
            uxFinishedDatePicker.Value = Now
        End If
    End Sub

    Private Sub uxStartDatePicker_Opening(sender As Object, e As CancelEventArgs) Handles uxStartDatePicker.Opening

        If (uxStartDatePicker.Value = #12:00:00 AM#) Then
            uxStartDatePicker.Value = Now
        End If

    End Sub

    ''' <summary>
    ''' Fills ClosingDateLabel with Telerik-style HTML text that describes the closing date and the
    ''' company's default critical-date rule.
    ''' </summary>
    Private Sub DisplayClosingDate(closingDate As Nullable(Of DateTime), fileStatus As String)

        ' Drops the last five characters of _dataPath, so the path must be at least five
        ' characters long or Substring throws; "abcdefgh" becomes "abc".
        Dim settings As dalreZa.CompanyOptions = dalreZa.CompanyOptions.GetSettings(_dataPath.Substring(0, _dataPath.Length - 5))

        ClosingDateLabel.Text = String.Empty

        ' A closing date of New Date, which is DateTime.MinValue, counts as not set, just like
        ' Nothing.
        If (closingDate.HasValue AndAlso closingDate <> New Date) Then
            ClosingDateLabel.Text = "<html>Closing: " & closingDate.Value.ToString("ddd MMM d, yyyy")

            If settings.CriticalDateDays > 0 Then
                ClosingDateLabel.Text += "  Critical Dates default to " & settings.CriticalDateDays & " days before Closing Date."
            End If

            ' Only status "O" adds nothing here; any other status appends the red closed notice.
            If fileStatus = "O" Then

            Else
                ClosingDateLabel.Text += "<br><color=Red><b>File has Closed...</b>"
            End If
        Else
            ClosingDateLabel.Text = "<html><color=Red>Closing Date has not been set."

            If settings.CriticalDateDaysAfterOrderDate > 0 Then
                ClosingDateLabel.Text += "  Critical Dates default to " & settings.CriticalDateDaysAfterOrderDate & " days after Date Ordered."
            End If

        End If

        ' The closing tag is added on every path, because each branch above opens with "<html>".
        ClosingDateLabel.Text += "</html>"

    End Sub

    Private Sub uxToDropDown_PopupOpening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uxToDropDown.PopupOpening

        ' Cancelling the built-in popup lets the address book dialog below stand in for it.
        e.Cancel = True

        Using addressBookDialog As AddressBookSelector = New AddressBookSelector(_dbEngine, _fileNo, _dataPath)

            addressBookDialog.ShowDialog()

            ' A cancelled selection leaves the code, displayed name and address text as they were.
            If addressBookDialog.DialogResult = DialogResult.Cancel Then
                Return
            End If

            uxToDropDown.Tag = addressBookDialog.SelectedCard.CardCode
            uxToDropDown.Text = addressBookDialog.SelectedCard.CardName

            ' Overwrites any typed name and address with three lines built from the chosen card.
            uxNameAddressTextBox.Text = addressBookDialog.SelectedCard.CardName & vbCrLf &
                addressBookDialog.SelectedCard.CardAddress & vbCrLf &
                addressBookDialog.SelectedCard.CardCityStateZip

        End Using

    End Sub

End Class
