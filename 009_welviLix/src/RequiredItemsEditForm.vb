' Edits one required item (a CRITITEM) in a dialog, or creates one when the caller sets CritItem
' to Nothing before showing it. Load fills the file-number choices from the branch's recent files
' and loads the list of item types, then LoadValues copies the record into the controls. Typing or
' setting a file number looks it up in CCMASTER, and only a file that is found enables Save and
' the editing controls through IsValidFile. Save copies the controls back into CritItem and writes
' it through CritItemsDAL. It then mirrors the change into MainForm1's shared criticalItemsAll
' list and into the open page for that file number, refreshing their grids.
Imports welviLix.MainForm
Imports TelteNex.YourHouse

Public Class RequiredItemsEditForm
    ''' <summary>
    ''' Because this starts as a new CRITITEM, the add branch in Load runs only when the caller
    ''' assigns Nothing before the form loads.
    ''' </summary>
    Public Property CritItem As New CRITITEM
    ''' <summary>
    ''' Filled in Load and bound as the data source of uxItemsDropDown by LoadValues, so it must be
    ''' loaded first.
    ''' </summary>
    Dim criticalItemNames As New List(Of welteTix.ccLink.PAYOFFSREQD)
    Dim _isAdd As Boolean = False
    ''' <summary>
    ''' Write-only switch that turns Save and every editing control on or off together; each control
    ''' copies SaveButton.Enabled, so they cannot drift apart. The file number dropdown is not part
    ''' of the set, so an unknown number can still be corrected.
    ''' </summary>
    Private WriteOnly Property IsValidFile As Boolean
        Set(value As Boolean)
            SaveButton.Enabled = value
            uxItemsDropDown.Enabled = SaveButton.Enabled
            uxToDropDown.Enabled = SaveButton.Enabled
            uxNameAddressTextBox.Enabled = SaveButton.Enabled
            uxNotesTextBox.Enabled = SaveButton.Enabled
            uxStartDatePicker.Enabled = SaveButton.Enabled
            uxNeedByDatePicker.Enabled = SaveButton.Enabled
            uxFinishedDatePicker.Enabled = SaveButton.Enabled
        End Set
    End Property
    Private Sub RequiredItemsEditForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim dateNow As DateTime
        ' Start locked; the controls open up only after a file number resolves in
        ' FileNumberDropDown_TextChanged.
        IsValidFile = False
        ''load the file numbers

        With MainForm1.branchCurrent.Files
            If .LastFile_1 IsNot Nothing AndAlso .LastFile_1.ToString <> "" Then
                uxFileNumberDropDown.Items.Add(.LastFile_1.ToString)
            End If
            If .LastFile_2 IsNot Nothing AndAlso .LastFile_2.ToString <> "" Then
                uxFileNumberDropDown.Items.Add(.LastFile_2.ToString)
            End If
            If .LastFile_3 IsNot Nothing AndAlso .LastFile_3.ToString <> "" Then
                uxFileNumberDropDown.Items.Add(.LastFile_3.ToString)
            End If
            If .LastFile_4 IsNot Nothing AndAlso .LastFile_4.ToString <> "" Then
                uxFileNumberDropDown.Items.Add(.LastFile_4.ToString)
            End If
            If .LastFile_5 IsNot Nothing AndAlso .LastFile_5.ToString <> "" Then
                uxFileNumberDropDown.Items.Add(.LastFile_5.ToString)
            End If
            If .LastFile_6 IsNot Nothing AndAlso .LastFile_6.ToString <> "" Then
                uxFileNumberDropDown.Items.Add(.LastFile_6.ToString)
            End If
            If .LastFile_7 IsNot Nothing AndAlso .LastFile_7.ToString <> "" Then
                uxFileNumberDropDown.Items.Add(.LastFile_7.ToString)
            End If
            If .LastFile_8 IsNot Nothing AndAlso .LastFile_8.ToString <> "" Then
                uxFileNumberDropDown.Items.Add(.LastFile_8.ToString)
            End If
            If .LastFile_9 IsNot Nothing AndAlso .LastFile_9.ToString <> "" Then
                uxFileNumberDropDown.Items.Add(.LastFile_9.ToString)
            End If
            If .LastFile_10 IsNot Nothing AndAlso .LastFile_10.ToString <> "" Then
                uxFileNumberDropDown.Items.Add(.LastFile_10.ToString)
            End If

        End With

        uxFileNumberDropDown.MaxLength = 14
        ' The file number is fixed for an existing item; only the add branch below enables the
        ' dropdown again.
        uxFileNumberDropDown.Enabled = False

        If CritItem Is Nothing Then
            _isAdd = True
            Me.Text = "Create New Required Item"
            dateNow = Now()
            CritItem = New CRITITEM
            ' ID 0 marks a record not yet saved; the order date defaults to today with the time
            ' stripped.
            CritItem.ID = 0
            CritItem.ORDERDATE = dateNow.Date
            uxFileNumberDropDown.Enabled = True
        Else
            ' For example, TYPE "Survey" and FILENO "A123" give the title "Survey - A123".
            Me.Text = CritItem.TYPE & " - " & CritItem.FILENO
        End If
        ''get the reqd items cards
        Dim items As New welteTix.PayoffReqdDAL(MainForm1.dataPaths.DatabasesPath, MainForm1.dbEngine)
        criticalItemNames = items.GetRecord
        LoadValues()


    End Sub

    Private Sub LoadValues()
        ' Assigning the text raises FileNumberDropDown_TextChanged when the value differs, which
        ' looks up the file and sets IsValidFile; with no file number yet, the controls stay
        ' disabled until one is typed.
        uxFileNumberDropDown.Text = CritItem.FILENO

        ' Display and value are both the POREQDITEM text, so SelectedValue on save is the same
        ' string the user sees; SortStyle None keeps the order returned by PayoffReqdDAL.
        uxItemsDropDown.DisplayMember = "POREQDITEM"
        uxItemsDropDown.ValueMember = "POREQDITEM"
        uxItemsDropDown.SortStyle = Telerik.WinControls.Enumerations.SortStyle.None
        uxItemsDropDown.DataSource = criticalItemNames

        uxItemsDropDown.SelectedIndex = uxItemsDropDown.FindStringExact(CritItem.TYPE)
        ' Index -1 means the stored type is not in the current list; showing it as free text keeps
        ' it from being lost, and Save falls back to this text when nothing is selected.
        If uxItemsDropDown.SelectedIndex = -1 Then
            uxItemsDropDown.Text = CritItem.TYPE
        End If

        ' Tag keeps the card code that Save writes back, while Text shows the card name when the
        ' code resolves through CardsDAL, otherwise the raw code.
        uxToDropDown.Tag = CritItem.TOCODE
        uxToDropDown.Text = CritItem.TOCODE
        If CritItem.TOCODE <> String.Empty Then
            Dim card As Card
            Dim cardDAL As New CardsDAL(MainForm1.dataPaths.DatabasesPath, MainForm1.dbEngine)
            card = cardDAL.GetRecord(CritItem.TOCODE)
            If card IsNot Nothing Then
                uxToDropDown.Text = card.CARDNAME
            End If
        End If
        uxNameAddressTextBox.Text = CritItem.NAMEADDRX
        ' A missing date clears the picker; Save maps a Date.MinValue picker value back to
        ' Nothing, so empty dates round-trip.
        If CritItem.ORDERDATE Is Nothing Then
            uxStartDatePicker.SetToNullValue()
        Else
            uxStartDatePicker.Value = CritItem.ORDERDATE.Value
        End If
        If CritItem.CRITDATE Is Nothing Then
            uxNeedByDatePicker.SetToNullValue()

        Else
            uxNeedByDatePicker.Value = CritItem.CRITDATE.Value
        End If
        If CritItem.RECVDDATE Is Nothing Then
            uxFinishedDatePicker.SetToNullValue()
        Else
            uxFinishedDatePicker.Value = CritItem.RECVDDATE.Value
        End If
        uxNotesTextBox.Text = CritItem.NOTES
    End Sub

    Private Sub SaveButton_Click(sender As System.Object, e As System.EventArgs) Handles SaveButton.Click
        Try
            Dim critItemFromCriticItemsList As CRITITEM
            With Me.CritItem
                ' Stored upper-cased and trimmed, matching the CCMASTER lookup in
                ' FileNumberDropDown_TextChanged.
                .FILENO = uxFileNumberDropDown.Text.ToUpper.Trim
                ' A selected list entry wins; otherwise the free text typed, or restored by
                ' LoadValues, becomes the type.
                If uxItemsDropDown.SelectedValue IsNot Nothing Then
                    .TYPE = CStr(uxItemsDropDown.SelectedValue)
                Else
                    .TYPE = uxItemsDropDown.Text
                End If

                ' Read from Tag, not Text, so the stored value is the card code and not the
                ' displayed name.
                .TOCODE = CStr(uxToDropDown.Tag)
                .NAMEADDRX = uxNameAddressTextBox.Text.Trim
                ' Each date is saved both as a nullable value and as an MM/dd/yyyy string; an
                ' empty picker clears both.
                If uxStartDatePicker.Value = Date.MinValue Then
                    .ORDERDATE = Nothing
                    .ORDERDATESTRING = String.Empty
                Else
                    .ORDERDATE = uxStartDatePicker.Value
                    .ORDERDATESTRING = uxStartDatePicker.Value.ToString("MM/dd/yyyy")
                End If
                If uxNeedByDatePicker.Value = Date.MinValue Then
                    .CRITDATE = Nothing
                    .CRITDATESTRING = String.Empty
                Else
                    .CRITDATE = uxNeedByDatePicker.Value
                    .CRITDATESTRING = uxNeedByDatePicker.Value.ToString("MM/dd/yyyy")
                End If
                If uxFinishedDatePicker.Value = Date.MinValue Then
                    .RECVDDATE = Nothing
                    .RECVDDATESTRING = String.Empty
                Else
                    .RECVDDATE = uxFinishedDatePicker.Value
                    .RECVDDATESTRING = uxFinishedDatePicker.Value.ToString("MM/dd/yyyy")
                End If
                .NOTES = uxNotesTextBox.Text.Trim
            End With
            Dim dao As New CritItemsDAL(MainForm1.dataPaths.DatabasesPath, MainForm1.dbEngine)
            ' The database write comes first; if it throws, the catch shows the message and
            ' neither the in-memory lists nor the dialog result change.
            dao.UpdateRecord(Me.CritItem, CritItem.FILENO)
            ' ''replace or add the record to the "criticalitems" datalist in MainForm1
            critItemFromCriticItemsList = MainForm1.criticalItemsAll.Where(Function(c) c.ID = Me.CritItem.ID).Select(Function(c) c).SingleOrDefault
            ' The lookup above matches on ID; SingleOrDefault throws if more than one entry shares
            ' the ID, and that also lands in the catch.
            If critItemFromCriticItemsList Is Nothing Then
                ' Not in the shared list: an item with no received date is added, and one with a
                ' received date goes through Remove instead.
                If Me.CritItem.RECVDDATE Is Nothing Then
                    ''add the record
                    MainForm1.criticalItemsAll.Add(Me.CritItem)
                Else
                    MainForm1.criticalItemsAll.Remove(Me.CritItem)
                End If
                MainForm1.uxCriticalItemsGridView.TableElement.Update(Telerik.WinControls.UI.GridUINotifyAction.DataChanged) ''update the grid
            Else
                ''update the record
                critItemFromCriticItemsList.BOOKNO = Me.CritItem.BOOKNO
                ' Fields are copied onto the existing list instance rather than replacing it, so
                ' the object the grid is bound to changes in place; this includes fields the form
                ' never edits, such as BOOKNO and PREMIUM.
                critItemFromCriticItemsList.CONTACT = Me.CritItem.CONTACT
                critItemFromCriticItemsList.COVERAGE = Me.CritItem.COVERAGE
                critItemFromCriticItemsList.CRITDATE = Me.CritItem.CRITDATE
                critItemFromCriticItemsList.CRITDATESTRING = Me.CritItem.CRITDATESTRING
                critItemFromCriticItemsList.EXPMTGDATE = Me.CritItem.EXPMTGDATE
                critItemFromCriticItemsList.FILENO = Me.CritItem.FILENO
                critItemFromCriticItemsList.ID = Me.CritItem.ID
                critItemFromCriticItemsList.ISCRITICAL = Me.CritItem.ISCRITICAL
                critItemFromCriticItemsList.NAMEADDRX = Me.CritItem.NAMEADDRX
                critItemFromCriticItemsList.NOTES = Me.CritItem.NOTES
                critItemFromCriticItemsList.ORDERDATE = Me.CritItem.ORDERDATE
                critItemFromCriticItemsList.ORDERDATESTRING = Me.CritItem.ORDERDATESTRING
                critItemFromCriticItemsList.OrderID = Me.CritItem.OrderID
                critItemFromCriticItemsList.PAGENO = Me.CritItem.PAGENO
                critItemFromCriticItemsList.POLLOANNO = Me.CritItem.POLLOANNO
                critItemFromCriticItemsList.PREMIUM = Me.CritItem.PREMIUM
                critItemFromCriticItemsList.RECORDID = Me.CritItem.RECORDID
                critItemFromCriticItemsList.RECVDDATE = Me.CritItem.RECVDDATE
                critItemFromCriticItemsList.RECVDDATESTRING = Me.CritItem.RECVDDATESTRING
                critItemFromCriticItemsList.TOCODE = Me.CritItem.TOCODE
                critItemFromCriticItemsList.TYPE = Me.CritItem.TYPE
                critItemFromCriticItemsList.ZONE = Me.CritItem.ZONE

                MainForm1.uxCriticalItemsGridView.TableElement.Update(Telerik.WinControls.UI.GridUINotifyAction.DataChanged) ''update the grid
            End If

            ''update the "Required Item" list in the individual FileNumberInfo object
            ''find the page - update or add this object

            For Each page As Telerik.WinControls.UI.RadPageViewPage In MainForm1.uxMainPageView.Pages
                ' Only an open page whose caption equals the saved file number is touched, and the
                ' loop stops at the first match.
                If page.Text = Me.CritItem.FILENO Then
                    ' The page's first control is expected to be the FileNumberInfo view holding
                    ' that file's required items.
                    Dim filenoInfo As FileNumberInfo = TryCast(page.Controls(0), FileNumberInfo)
                    Dim requiredItem = filenoInfo.FileRequired.Where(Function(c) c.ID = Me.CritItem.ID).Select(Function(c) c).SingleOrDefault
                    ' Entries already present are not altered here; a missing one is added only
                    ' while it has no received date.
                    If requiredItem Is Nothing Then
                        If Me.CritItem.RECVDDATE Is Nothing OrElse Me.CritItem.RECVDDATE = Nothing Then ''may use it again the next time this form is reopened
                            filenoInfo.FileRequired.Add(Me.CritItem)
                            filenoInfo.uxFileRequiredItemsGridView.TableElement.Update(Telerik.WinControls.UI.GridUINotifyAction.DataChanged) ''update the grid
                        End If
                    End If
                    Exit For
                End If
            Next
            ' OK tells the caller the item was saved and the shared lists were updated.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub CancelOutButton_Click(sender As System.Object, e As System.EventArgs) Handles CancelOutButton.Click
        ' Nothing is written, because only SaveButton_Click copies the controls into CritItem.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' An empty need-by picker opens on the current date and time instead of Date.MinValue, which
    ''' Save would treat as no date.
    ''' </summary>
    Private Sub NeedByDatePicker_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles uxNeedByDatePicker.Opening
        If uxNeedByDatePicker.Value = Date.MinValue Then
            uxNeedByDatePicker.Value = Now()
        End If
    End Sub

    ''' <summary>
    ''' Same seeding for the finished date; the start date picker has no such handler.
    ''' </summary>
    Private Sub FinishedDatePicker_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles uxFinishedDatePicker.Opening
        If uxFinishedDatePicker.Value = Date.MinValue Then
            uxFinishedDatePicker.Value = Now()
        End If
    End Sub

    Private Sub FileNumberDropDown_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles uxFileNumberDropDown.KeyPress
        ' Upper-cases each character as it is typed; On Error Resume Next lets a key whose
        ' conversion fails pass through unchanged.
        On Error Resume Next
        e.KeyChar = CChar(e.KeyChar.ToString.ToUpper)
    End Sub

    Private Sub FileNumberDropDown_TextChanged(sender As Object, e As System.EventArgs) Handles uxFileNumberDropDown.TextChanged
        Dim enteredFileNumber As String = uxFileNumberDropDown.Text.ToUpper.Trim
        ' A blank entry disables editing and clears both labels without querying the database.
        If enteredFileNumber = String.Empty Then
            IsValidFile = False
            FileNumberDescriptionLabel.Text = String.Empty
            ClosingDateLabel.Text = String.Empty
            Return
        End If

        '' search CCMASTER
        Dim ccMaster As welteTix.ccLink.CCMASTER
        Dim masterDAL As New welteTix.CcMasterDAL(MainForm1.dataPaths.DatabasesPath, MainForm1.dbEngine)
        ccMaster = masterDAL.GetRecord(enteredFileNumber)
        ' No CCMASTER record: editing stays disabled and the label says so.
        If ccMaster Is Nothing Then
            IsValidFile = False
            FileNumberDescriptionLabel.Text = "(Not on file)"
            ClosingDateLabel.Text = String.Empty
        Else
            IsValidFile = True
            ''found a master file record
            ''if exists - supply name, closingdate, status
            If ccMaster.TRACKNAME = String.Empty Then
                ' TRACKNAME is preferred as the description; an empty one falls back to the file
                ' number itself.
                FileNumberDescriptionLabel.Text = ccMaster.FILENO
            Else
                FileNumberDescriptionLabel.Text = ccMaster.TRACKNAME
            End If
            DisplayClosingDate(ccMaster.CLOSEDATE, ccMaster.FILESTATUS)
        End If
    End Sub

    ''' <summary>
    ''' Builds the closing-date label in its HTML-like text markup, using red for warnings. A date
    ''' counts as set only if it is neither Nothing nor Date.MinValue. The critical-date sentences
    ''' are text only; nothing here computes CRITDATE. With CriticalDateDays 5 and a status other
    ''' than O, the label shows the closing date, then "Critical Dates default to 5 days before
    ''' Closing Date.", then a red line saying the file has closed.
    ''' </summary>
    Private Sub DisplayClosingDate(closingDate As Date?, fileStatus As String)
        ClosingDateLabel.Text = String.Empty
        If closingDate IsNot Nothing AndAlso closingDate <> Date.MinValue Then
            ClosingDateLabel.Text = "<html>Closing: " & closingDate.Value.ToString("ddd MMM d, yyyy")
            If MainForm1.companyOptions.CriticalDateDays > 0 Then
                ClosingDateLabel.Text = ClosingDateLabel.Text & "  Critical Dates default to " & MainForm1.companyOptions.CriticalDateDays & " days before Closing Date."
            End If
            ' Any status other than O counts as closed.
            If fileStatus <> "O" Then
                ClosingDateLabel.Text = ClosingDateLabel.Text & "<br><color=Red><b>File has Closed...</b>"
            End If
            ClosingDateLabel.Text = ClosingDateLabel.Text & "</html>"
        Else
            ClosingDateLabel.Text = "<html><color=Red>Closing Date has not been set."
            If MainForm1.companyOptions.CriticalDateDaysAfterOrderDate > 0 Then
                ClosingDateLabel.Text = ClosingDateLabel.Text & "  Critical Dates default to " & MainForm1.companyOptions.CriticalDateDaysAfterOrderDate & " days after Date Ordered."
            End If
            ClosingDateLabel.Text = ClosingDateLabel.Text & "</html>"

        End If
    End Sub

    ''' <summary>
    ''' The list popup is always cancelled and replaced by the address book dialog; cancelling that
    ''' dialog leaves the current card and address as they were.
    ''' </summary>
    Private Sub uxToDropDown_PopupOpening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles uxToDropDown.PopupOpening
        e.Cancel = True
        Using savFF As New AddressBookSelector
            savFF.ShowDialog()
            If savFF.DialogResult = DialogResult.Cancel Then
                Return
            End If
            uxToDropDown.Tag = savFF.SelectedCard.CardCode
            uxToDropDown.Text = savFF.SelectedCard.CardName
            ' Picking a card overwrites the name-and-address box with three CRLF-separated lines:
            ' name, street address, then city, state and zip.
            uxNameAddressTextBox.Text = savFF.SelectedCard.CardName & vbCrLf & savFF.SelectedCard.CardAddress & vbCrLf & savFF.SelectedCard.CardCityStateZip
        End Using

    End Sub

    Dim _defaultSize As Size
    Dim _defaultLocation As Point
    Private Sub RequiredItemsEditForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown

    End Sub

End Class
