' Keeps the buyer/seller form's text boxes, phone rows, street picker and zip lookup in step with
' the shared master record and the in-memory buyer, seller and corporation lists, then saves them.
' Most handlers act only once bFormLoaded is set and bDataLoading is clear, so values pushed into
' the controls while a record loads are not written back. iCurrentTab chooses the field set: 0
' writes buyer (B...) fields, any other value writes seller (S...) fields. Enter and Leave
' handlers raise and clear bMultiLineTextWithFocus for the multi-line boxes. CommitToDatabase runs
' last, storing the lists, corporation rows, trimmed title vesting and the two notes kept in
' sBNotes and sSNotes.
Imports System.ComponentModel
Imports CALMENO.DAL.EDMX
Imports CALMENO.DAL.EDMX.Models
Imports CALMENO.BLL
Imports Telerik.WinControls.Enumerations
Imports Telerik.WinControls.UI

Partial Friend Class frmBuyersSellers
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' The Select Case is inverted: ToggleState.On is compared with each option button's state in
    ''' turn, so only the first button that is on gets the trimmed text. If no button is on, nothing
    ''' is stored.
    ''' </summary>
    Private Sub txtNames_TextChanged(sender As Object, e As EventArgs) Handles txtNames.TextChanged

        If bFormLoaded Then
            If bDataLoading = False Then

                ' Tab 0 is the buyer page, so the same box fills BNAMES, BNAMESJOIN or BNAMESAKA
                ' there and the matching SNAMES fields on any other tab.
                If iCurrentTab = 0 Then

                    'CASE vbChecked
                    Select Case ToggleState.On

                        Case _optNames_0.ToggleState
                            FileInfo.Instance.ccMaster.BNAMES = txtNames.Text.Trim
                        Case _optNames_1.ToggleState
                            FileInfo.Instance.ccMaster.BNAMESJOIN = txtNames.Text.Trim
                        Case _optNames_2.ToggleState
                            FileInfo.Instance.ccMaster.BNAMESAKA = txtNames.Text.Trim

                    End Select
                Else

                    'CASE vbChecked
                    Select Case ToggleState.On

                        Case _optNames_0.ToggleState
                            FileInfo.Instance.ccMaster.SNAMES = txtNames.Text.Trim
                        Case _optNames_1.ToggleState
                            FileInfo.Instance.ccMaster.SNAMESJOIN = txtNames.Text.Trim
                        Case _optNames_2.ToggleState
                            FileInfo.Instance.ccMaster.SNAMESAKA = txtNames.Text.Trim

                    End Select
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only clears the multi-line flag after the form has loaded, while txtNotes_Leave below clears
    ''' it whatever the load state.
    ''' </summary>
    Private Sub txtNames_Leave(sender As Object, e As EventArgs) Handles txtNames.Leave

        If bFormLoaded Then
            bMultiLineTextWithFocus = False
        End If
    End Sub

    Private Sub txtNotes_Enter(sender As Object, e As EventArgs) Handles txtNotes.Enter

        If bFormLoaded Then
            bMultiLineTextWithFocus = True
        End If
    End Sub

    ''' <summary>
    ''' Notes are held in sBNotes and sSNotes rather than on the master record; CommitToDatabase
    ''' reads these two strings to build the note rows it saves.
    ''' </summary>
    Private Sub txtNotes_TextChanged(sender As Object, e As EventArgs) Handles txtNotes.TextChanged

        If bFormLoaded Then
            If bDataLoading = False Then

                If iCurrentTab = 0 Then
                    sBNotes = txtNotes.Text.Trim
                Else
                    sSNotes = txtNotes.Text.Trim
                End If
            End If
        End If
    End Sub

    Private Sub txtNotes_Leave(sender As Object, e As EventArgs) Handles txtNotes.Leave

        bMultiLineTextWithFocus = False
    End Sub

    ''' <summary>
    ''' The three phone boxes share one handler, and so does Enter below, so PhoneNumberSync runs on
    ''' every edit and also on focus with no edit. Neither handler checks bDataLoading, so edits
    ''' made while a record loads reach it too.
    ''' </summary>
    Private Sub PhoneTextChanged(sender As Object, e As EventArgs) Handles _txtPhone_0.TextChanged, _txtPhone_1.TextChanged, _txtPhone_2.TextChanged

        If bFormLoaded Then
            PhoneNumberSync()
        End If
    End Sub

    Private Sub PhoneEnter(sender As Object, e As EventArgs) Handles _txtPhone_0.Enter, _txtPhone_1.Enter, _txtPhone_2.Enter

        If bFormLoaded Then
            PhoneNumberSync()
        End If
    End Sub

    ''' <summary>
    ''' When a phone box is left with an empty masked value, the extension and phone type on the
    ''' same row are cleared. The row is found by the control's Name string, so renaming a phone box
    ''' stops its row from being cleared.
    ''' </summary>
    Private Sub PhoneLeave(sender As Object, e As EventArgs) Handles _txtPhone_0.Leave, _txtPhone_1.Leave, _txtPhone_2.Leave
        Dim txtMaskedEdit As RadMaskedEditBox = CType(sender, RadMaskedEditBox)
        If txtMaskedEdit.Value.ToString = String.Empty Then
            Select Case txtMaskedEdit.Name
                Case "_txtPhone_0"
                    _txtExt_0.Text = String.Empty
                    _cboPhoneType_0.Text = String.Empty
                Case "_txtPhone_1"
                    _txtExt_1.Text = String.Empty
                    _cboPhoneType_1.Text = String.Empty
                Case "_txtPhone_2"
                    _txtExt_2.Text = String.Empty
                    _cboPhoneType_2.Text = String.Empty
            End Select
        End If

    End Sub

    Private Sub txtPronounAcknowledgment_TextChanged(sender As Object, e As EventArgs) Handles txtPronounAcknowledgment.TextChanged

        If bFormLoaded Then
            If bDataLoading = False Then

                If iCurrentTab = 0 Then
                    FileInfo.Instance.ccMaster.BPROACKNOW = txtPronounAcknowledgment.Text.Trim
                Else
                    FileInfo.Instance.ccMaster.SPROACKNOW = txtPronounAcknowledgment.Text.Trim
                End If
            End If
        End If
    End Sub

    Private Sub txtSignHud_Enter(sender As Object, e As EventArgs) Handles txtSignHud.Enter

        bMultiLineTextWithFocus = True
    End Sub

    Private Sub txtSignHud_Leave(sender As Object, e As EventArgs) Handles txtSignHud.Leave

        bMultiLineTextWithFocus = False
    End Sub

    ''' <summary>
    ''' Turns a picked list item back into address fields. Items look like "B2 - 12 Oak St, Town, ST
    ''' 12345": the text before " - " is "B2", the flag is "B" and the index is 2 - 1 = 1, the
    ''' second buyer record whose street is not empty. Typed text with no " - " is ignored. The
    ''' local bs hides the form member of the same name that BuildFullName updates.
    ''' </summary>
    Private Sub txtStreet_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles txtStreet.SelectedIndexChanged
        Dim iHyphentPosition As Integer
        Dim sPropertyFieldSearchText As String
        Dim sFlagFromList As String
        Dim iListIndex As Integer
        Dim bs As BSINFO
        Dim prop As [PROPERTY]

        If bFormLoaded AndAlso txtStreet.SelectedItem IsNot Nothing Then

            'We are getting here as a pick from the list
            iHyphentPosition = txtStreet.Text.IndexOf(" - ")
            If iHyphentPosition <> -1 Then

                'Locate the preceding search value
                sPropertyFieldSearchText = txtStreet.Text.Substring(0, iHyphentPosition)

                'Re-index back into the list to get the right data
                'Compare versus the flags
                sFlagFromList = sPropertyFieldSearchText.Substring(0, 1)
                ' The number after the flag is 1-based in the list text, so one is subtracted to
                ' get the position that ElementAt expects.
                iListIndex = CInt(sPropertyFieldSearchText.Substring(1)) - 1
                ' Each branch must filter and order records exactly as txtStreet_PopupOpening
                ' numbered them, otherwise the index selects a different record.
                Select Case sFlagFromList

                    Case "B"

                        bs = bsInfo.Where(Function(r) r.BSFLAG = "B" AndAlso r.BSSTREET <> String.Empty).ElementAt(iListIndex)
                        txtStreet.Text = bs.BSSTREET
                        cboCity.Text = bs.BSCITY
                        cboStates.Text = bs.BSSTATE
                        txtZip.Value = bs.BSZIP

                    Case "S"

                        bs = bsInfo.Where(Function(r) r.BSFLAG = "S" AndAlso r.BSSTREET <> String.Empty).ElementAt(iListIndex)
                        txtStreet.Text = bs.BSSTREET
                        cboCity.Text = bs.BSCITY
                        cboStates.Text = bs.BSSTATE
                        txtZip.Value = bs.BSZIP

                    Case "P"

                        ' Property rows are counted over every street that is not empty, matching
                        ' the P numbering built when the popup opens.
                        prop = FileInfo.Instance.Properties.Where(Function(p) p.PROPSTREET <> String.Empty).ElementAt(iListIndex)
                        txtStreet.Text = prop.PROPSTREET
                        cboCity.Text = prop.PROPCITY
                        cboStates.Text = prop.PROPSTATE
                        txtZip.Value = prop.PROPZIP

                End Select
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fills the street list each time the popup opens: property addresses first as P1, P2..., then
    ''' buyer and seller addresses, each with its own counter starting at 1.
    ''' </summary>
    Private Sub txtStreet_PopupOpening(sender As Object, e As ComponentModel.CancelEventArgs) Handles txtStreet.PopupOpening
        Dim iBSIndex As Integer
        Dim iSIndex As Integer

        'Store the content of the text box
        Dim sCurrentText = txtStreet.Text

        'Fill the combo with the content
        Dim iCount As Integer = 0
        For Each prop As [PROPERTY] In FileInfo.Instance.Properties

            If prop.PROPSTREET <> String.Empty Then
                iCount += 1
                txtStreet.Items.Add("P" & iCount.ToString & " - " & prop.PROPSTREET & ", " & prop.PROPCITY & ", " & prop.PROPSTATE & "  " & prop.PROPZIP)
            End If
        Next

        iBSIndex = 0
        iSIndex = 0
        ' Records with an empty street, or with a flag other than B or S, are skipped and use up
        ' no number, so the numbers line up with the filtered ElementAt lookups in
        ' txtStreet_SelectedIndexChanged.
        For Each BSRecord As BSINFO In bsInfo

            If BSRecord.BSSTREET <> String.Empty Then
                Select Case BSRecord.BSFLAG

                    Case "B"
                        iBSIndex += 1
                        txtStreet.Items.Add("B" & iBSIndex.ToString & " - " & BSRecord.BSSTREET & ", " & BSRecord.BSCITY & ", " & BSRecord.BSSTATE & "  " & BSRecord.BSZIP)

                    Case "S"
                        iSIndex += 1
                        txtStreet.Items.Add("S" & iSIndex.ToString & " - " & BSRecord.BSSTREET & ", " & BSRecord.BSCITY & ", " & BSRecord.BSSTATE & "  " & BSRecord.BSZIP)

                End Select
            End If
        Next

        ' Puts back the text captured before the items were added, so what the user typed stays in
        ' the box.
        txtStreet.Text = sCurrentText
    End Sub

    ''' <summary>
    ''' Suffix edits rebuild the full name only outside data loading; the Leave handler below
    ''' rebuilds it whenever the box is left, and BuildFullName itself still requires bFormLoaded.
    ''' </summary>
    Private Sub txtSuffix_TextChanged(sender As Object, e As EventArgs) Handles txtSuffix.TextChanged

        If bFormLoaded Then
            If bDataLoading = False Then

                BuildFullName()
            End If
        End If
    End Sub

    Private Sub txtSuffix_Leave(sender As Object, e As EventArgs) Handles txtSuffix.Leave
        BuildFullName()
    End Sub

    ''' <summary>
    ''' Title vesting is written to the master record on each edit. The refresh button is enabled
    ''' only while the trimmed text is empty, and disabled once anything is typed.
    ''' </summary>
    Private Sub txtTitleVestedIn_TextChanged(sender As Object, e As EventArgs) Handles txtTitleVestedIn.TextChanged

        If bFormLoaded Then
            If bDataLoading = False Then

                FileInfo.Instance.ccMaster.TITLEVEST = txtTitleVestedIn.Text.Trim
                If txtTitleVestedIn.Text.Trim.Length = 0 Then
                    cmdRefreshTitleVested.Enabled = True 'EnableControl
                Else
                    cmdRefreshTitleVested.Enabled = False 'DisableControl
                End If
            End If
        End If
    End Sub

    Private Sub txtTitleVestedIn_Enter(sender As Object, e As EventArgs) Handles txtTitleVestedIn.Enter

        bMultiLineTextWithFocus = True
    End Sub

    Private Sub txtTitleVestedIn_Leave(sender As Object, e As EventArgs) Handles txtTitleVestedIn.Leave

        bMultiLineTextWithFocus = False
    End Sub

    ''' <summary>
    ''' Looks the zip up by its first five characters, so "12345-6789" searches "12345"; shorter
    ''' values do nothing. City and state are cleared before the lookup, so a zip with no match
    ''' leaves both empty.
    ''' </summary>
    Private Sub txtZip_TextChanged(sender As Object, e As EventArgs) Handles txtZip.TextChanged
        Dim sZipCode As String = String.Empty
        Dim zip As List(Of ZIPCODE)

        If bFormLoaded Then

            If bDataLoading = False Then

                sZipCode = txtZip.Value.ToString
                If sZipCode.Length >= 5 Then

                    cboCity.Text = String.Empty
                    'Get the data from the zipcode file for the current zip
                    zip = New ZipCodeBLL(dataPath.DatabasesPath, dbEngine).GetRecordByZip(sZipCode.Substring(0, 5))
                    'Clear the zip code dropdown
                    cboCity.Items.Clear()
                    cboStates.SelectedIndex = -1

                    ' On a match the state comes from the first row, the city combo is bound to
                    ' all rows returned for that zip, and the first city is selected.
                    If zip.Count > 0 Then

                        cboStates.Text = zip(0).STATE
                        cboCity.DisplayMember = "CITY"
                        cboCity.ValueMember = "CITY"
                        cboCity.DataSource = zip
                        cboCity.Items(0).Selected = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Joins first, middle, last name and suffix, each trimmed, with one space between them and
    ''' blanks skipped. For "Ann", "", "Lee", "Jr" the string builds as " Ann Lee Jr", and the final
    ''' Trim drops the leading space to give "Ann Lee Jr".
    ''' </summary>
    Private Sub BuildFullName()
        Dim sFullName As String

        If bFormLoaded Then

            sFullName = String.Empty

            Dim sText = txtFirstName.Text.Trim
            If sText <> String.Empty Then
                sFullName = sFullName & " " & sText
            End If

            sText = txtMiddleName.Text.Trim
            If sText <> String.Empty Then
                sFullName = sFullName & " " & sText
            End If

            sText = txtLastName.Text.Trim
            If sText <> String.Empty Then
                sFullName = sFullName & " " & sText
            End If

            sText = txtSuffix.Text.Trim
            If sText <> String.Empty Then
                sFullName = sFullName & " " & sText
            End If
            txtFullName.Text = sFullName.Trim
            fraBuyerSellerInfo.Text = sFullName.Trim

            ' The name is copied into the form-level bs record when one is set, so the list entry
            ' being edited follows the name boxes.
            If bs IsNot Nothing Then

                bs.BSNAME = sFullName.Trim
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the combined name strings for buyers ("B") or sellers (any other flag) from the
    ''' current list. The four strings are handed to BuyerSeller.BuildBuyerSellerMemoNames on each
    ''' pass together with the record's position and the list total, and whatever they hold after
    ''' the last record replaces the master fields. An empty list stores four empty strings.
    ''' </summary>
    Private Sub BuildJoinedNames(BuyerSellerFlag As String)
        Dim sBuildNames As String
        Dim sBuildAKANames As String
        Dim sBuildPronounAcknowledgment As String
        Dim sBuildJoinedNames As String
        Dim iTotalNames As Integer
        Dim iNameCount As Integer

        If bFormLoaded Then

            sBuildNames = String.Empty
            sBuildAKANames = String.Empty
            sBuildPronounAcknowledgment = String.Empty
            sBuildJoinedNames = String.Empty


            If BuyerSellerFlag = "B" Then

                iTotalNames = buyers.Count
                iNameCount = 0
                For Each br As BSINFO In buyers.ToList

                    iNameCount += 1
                    BuyerSeller.BuildBuyerSellerMemoNames(sBuildNames, sBuildAKANames, sBuildPronounAcknowledgment, sBuildJoinedNames, br.BSNAME, br.BSATTACH, br.BSJOINING, br.BSTYPE, iNameCount, iTotalNames)
                Next

                FileInfo.Instance.ccMaster.BNAMES = sBuildNames
                FileInfo.Instance.ccMaster.BNAMESJOIN = sBuildJoinedNames
                FileInfo.Instance.ccMaster.BNAMESAKA = sBuildAKANames
                FileInfo.Instance.ccMaster.BPROACKNOW = sBuildPronounAcknowledgment

                ' Setting the text box raises txtPronounAcknowledgment_TextChanged, which writes
                ' the same trimmed value back to the master record unless data is loading.
                txtPronounAcknowledgment.Text = FileInfo.Instance.ccMaster.BPROACKNOW
            Else

                iTotalNames = sellers.Count
                iNameCount = 0

                For Each sr As BSINFO In sellers.ToList

                    iNameCount += 1
                    BuyerSeller.BuildBuyerSellerMemoNames(sBuildNames, sBuildAKANames, sBuildPronounAcknowledgment, sBuildJoinedNames, sr.BSNAME, sr.BSATTACH, sr.BSJOINING, sr.BSTYPE, iNameCount, iTotalNames)
                Next

                FileInfo.Instance.ccMaster.SNAMES = sBuildNames
                FileInfo.Instance.ccMaster.SNAMESJOIN = sBuildJoinedNames
                FileInfo.Instance.ccMaster.SNAMESAKA = sBuildAKANames
                FileInfo.Instance.ccMaster.SPROACKNOW = sBuildPronounAcknowledgment
                txtPronounAcknowledgment.Text = FileInfo.Instance.ccMaster.SPROACKNOW
            End If
        End If
    End Sub


    ''' <summary>
    ''' Saves the page in a fixed order: look for blank names, ask once, delete blank records if the
    ''' user agrees, renumber, store both lists and both corporation lists, then store the title
    ''' vesting and the two notes.
    ''' </summary>
    Private Sub CommitToDatabase()
        Dim NameMissing As Boolean = False
        Dim iNewOrder As Integer

        If bFormLoaded Then

            '*******************************************************************
            'Need to remove anyt blank names
            'Determine if there are entries with blank names
            '*******************************************************************

            For Each b As BSINFO In buyers.ToList

                If b.BSNAME = String.Empty Then

                    NameMissing = True
                    Exit For
                End If
            Next

            If NameMissing = False Then

                For Each b As BSINFO In sellers.ToList

                    If b.BSNAME = String.Empty Then

                        NameMissing = True
                        Exit For
                    End If
                Next
            End If

            ' iResult starts as No, so when no name is blank, or when the user answers No, the
            ' delete branch is skipped and blank-named records are saved as they are.
            Dim iResult = DialogResult.No
            If NameMissing Then

                'Prmopt the user
                iResult = MessageBox.Show("Some records contain blank names. Remove?", "Blank Names Found", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
            End If

            Cursor.Current = Cursors.WaitCursor


            'If the user requested delete blank names
            Dim infoBLL As New BsInfoBLL(dataPath.DatabasesPath, dbEngine)
            Dim corpBLL As New BsCorpBLL(dataPath.DatabasesPath, dbEngine)
            If iResult = DialogResult.Yes Then

                ' The blank records are copied into their own list first, so removing them from
                ' buyers does not disturb the loop that walks them.
                Dim blankEntries = (From b In buyers Where b.BSFLAG = "B" AndAlso String.IsNullOrEmpty(b.BSNAME) Select b).ToList

                NameMissing = False
                'Can only get here if the user answered YES when prompted
                For Each b As BSINFO In blankEntries

                    For Each c As BSCORP In buyersCorp
                        ' Corporation rows are paired with their record by order number, so they
                        ' must be matched and deleted before renumbering changes BSORDER. Leaving
                        ' the loop right after Remove means buyersCorp is not enumerated again
                        ' after it has been changed, and at most one row is removed per record.
                        If c.CORPORDER = b.BSORDER Then

                            corpBLL.DeleteRecord(FileInfo.Instance.CurrentFileNo, "B", c.CORPORDER)
                            buyersCorp.Remove(c)
                            Exit For
                        End If
                    Next

                    infoBLL.DeleteRecord(FileInfo.Instance.CurrentFileNo, "B", b.BSORDER)
                    buyers.Remove(b)
                    NameMissing = True
                Next

                'Reset the order
                iNewOrder = 0
                ' Renumbering happens only when something was deleted, giving the remaining buyers
                ' orders 1, 2, 3... with no gaps; corporation orders are not renumbered here.
                If NameMissing Then

                    For Each b In buyers
                        iNewOrder += 1
                        b.BSORDER = iNewOrder
                    Next
                End If

                NameMissing = False
                ' Sellers go through the same delete-then-renumber steps, using the S flag and
                ' sellersCorp.
                blankEntries = (From b In sellers Where b.BSFLAG = "S" AndAlso String.IsNullOrEmpty(b.BSNAME) Select b).ToList
                For Each b As BSINFO In blankEntries

                    For Each c As BSCORP In sellersCorp

                        If c.CORPORDER = b.BSORDER Then

                            corpBLL.DeleteRecord(FileInfo.Instance.CurrentFileNo, "S", c.CORPORDER)
                            sellersCorp.Remove(c)
                            Exit For
                        End If
                    Next

                    infoBLL.DeleteRecord(FileInfo.Instance.CurrentFileNo, "S", b.BSORDER)
                    sellers.Remove(b)
                    NameMissing = True
                Next

                If NameMissing Then
                    iNewOrder = 0
                    For Each b In sellers
                        iNewOrder += 1
                        b.BSORDER = iNewOrder
                    Next
                End If
            End If

            ' The buyer and seller lists are passed as new List copies, while the corporation
            ' lists are passed directly.
            infoBLL.UpdateRecord(New List(Of BSINFO)(buyers), FileInfo.Instance.CurrentFileNo, "B")
            infoBLL.UpdateRecord(New List(Of BSINFO)(sellers), FileInfo.Instance.CurrentFileNo, "S")
            corpBLL.UpdateRecord(buyersCorp, FileInfo.Instance.CurrentFileNo, "B")
            corpBLL.UpdateRecord(sellersCorp, FileInfo.Instance.CurrentFileNo, "S")

            ' Trailing carriage-return/line-feed pairs are stripped from the trimmed title vesting
            ' before it is stored back on the master record.
            Dim ccamended As String = String_Routines.StringStrippedTrailing(FileInfo.Instance.ccMaster.TITLEVEST.Trim, vbCrLf)
            FileInfo.Instance.ccMaster.TITLEVEST = ccamended

            ccamended = String.Empty
            ' Buyer notes are trimmed, stripped of trailing line breaks and trimmed again; seller
            ' notes below skip the last Trim.
            ccamended = String_Routines.StringStrippedTrailing(sBNotes.Trim, vbCrLf).Trim
            'UpdateNotes repository
            Dim noteBLL As New FileNoteBLL(dataPath.DatabasesPath, dbEngine)
            Dim newFileNote As New CALMENO.DAL.EDMX.Models.FileNotes()

            ' Notes are stored as FileNotes rows of type BPHN for buyers and SPHN for sellers,
            ' with an empty key and the same text as both description and body.
            newFileNote.NOTETYPE = "BPHN"
            newFileNote.KEY = String.Empty
            newFileNote.NOTEDESC = ccamended
            newFileNote.TEXT = ccamended
            noteBLL.AddRecord(newFileNote, FileInfo.Instance.CurrentFileNo)

            ccamended = String.Empty
            ccamended = String_Routines.StringStrippedTrailing(Trim(sSNotes), vbCrLf)
            Dim SfileNote As New CALMENO.DAL.EDMX.Models.FileNotes()

            SfileNote.NOTETYPE = "SPHN"
            SfileNote.KEY = String.Empty
            SfileNote.NOTEDESC = ccamended
            SfileNote.TEXT = ccamended

            noteBLL.AddRecord(SfileNote, FileInfo.Instance.CurrentFileNo)
            Cursor.Current = Cursors.Default
        End If
    End Sub

End Class
