' Backs the player quick-edit form's extra behaviour. Leaving the name box can reset its colour,
' and typing a ZIP code fills the state and city. An additional-contacts tab lists, adds, updates
' and deletes contacts through web requests. Other handlers export all address-book cards to xlsx
' and fill contact fields from a personnel report pick. Contacts are cached in addtlContacts, and
' every save or delete sets it to Nothing and calls LoadAdditionalContacts to fetch and rebind.
' The grid and button handlers do nothing until binitalized is set. The New button's Enabled state
' tells the save handler whether to add or update.
Imports Telerik.WinControls.Export
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Export
Imports Telerik.Windows.Documents.Spreadsheet.FormatProviders.OpenXml.Xlsx
Imports Telerik.Windows.Documents.Spreadsheet.Model
Imports Newtonsoft.Json
Imports CALMENO.BLL
Imports CALMENO.DAL.EDMX
Imports CALMENO.DAL.EDMX.Models
Partial Public Class frmPlayersQuickEdit
    Inherits Telerik.WinControls.UI.RadForm


    ''' <summary>
    ''' Each player type is tied to one bit of LockPlayerDropdown: 1, 2, 4, 8 or 16. When that bit
    ''' is clear, the name box background goes back to white. When the bit is set, or l_iEditWhat
    ''' matches no case, the colour is left as it is.
    ''' </summary>
    Private Sub txtName_Leave(eventSender As Object, eventArgs As EventArgs) Handles txtName.Leave
        Select Case l_iEditWhat
            Case PlayerTypes.iCustomer_Player
                'Dont allow blank dropdown true
                If (TelteNex_Public_Variables.ccApp.LockPlayerDropdown And 1) = 0 Then
                    txtName.BackColor = Color.White
                End If
            Case PlayerTypes.iLender_Player
                'Dont allow blank dropdown true
                If (TelteNex_Public_Variables.ccApp.LockPlayerDropdown And 2) = 0 Then
                    txtName.BackColor = Color.White
                End If
            Case PlayerTypes.iSearcher_Player
                'Dont allow blank dropdown true
                If (TelteNex_Public_Variables.ccApp.LockPlayerDropdown And 4) = 0 Then
                    txtName.BackColor = Color.White
                End If
            Case PlayerTypes.iRealtor1_Player
                If (TelteNex_Public_Variables.ccApp.LockPlayerDropdown And 8) = 0 Then
                    txtName.BackColor = Color.White
                End If
            Case PlayerTypes.iRealtor2_Player
                'Dont allow blank dropdown true
                If (TelteNex_Public_Variables.ccApp.LockPlayerDropdown And 16) = 0 Then
                    txtName.BackColor = Color.White
                End If
            Case PlayerTypes.iInvestor_Player
                'Dont allow blank dropdown true
                If (TelteNex_Public_Variables.ccApp.LockPlayerDropdown And 2) = 0 Then
                    txtName.BackColor = Color.White
                End If

        End Select

    End Sub 'txtName_Leave

    ''' <summary>
    ''' Looks up the ZIP code once at least five digits are typed, sets the state from the first
    ''' match and lists every distinct city for it.
    ''' </summary>
    Private Sub txtZip_Change(eventSender As Object, eventArgs As EventArgs) Handles txtZip.TextChanged
        Dim sPart As String = ""
        ' Text changes made before the control's handle exists, such as during form setup, are
        ' ignored.
        If txtZip.IsHandleCreated Then
            '01-Nov-17 change zip codes.
            If txtZip.Text Is Nothing Then
                _cboStates_0.Text = Nothing
                cboCity.Items.Clear()
                cboCity.SelectedIndex = -1 'To Clear Selected Text
                Exit Sub
            End If

            ' The state is cleared on every change, so a ZIP shorter than five digits leaves the
            ' state blank. The city list is only rebuilt on a full lookup.
            _cboStates_0.Text = Nothing
            ' Mask underscores and the hyphen are stripped. For example, "12345-6789" becomes
            ' "123456789" and "12345" is looked up, while "123__-____" becomes "123" and no lookup
            ' runs.
            sPart = txtZip.Text.ToString().Replace("_", "").Replace("-", "")

            If Len(sPart) >= 5 Then
                cboCity.Items.Clear()
                cboCity.SelectedIndex = -1 'To Clear Selected Text
                Dim zipCodeBLL As New ZipCodeBLL(TelteNex_Public_Variables.dataPath.DatabasesPath, TelteNex_Public_Variables.dbEngine)
                Dim zipCodes As List(Of ZIPCODE) = zipCodeBLL.GetRecordByZip(sPart.Substring(0, 5))

                If zipCodes.Count > 0 Then
                    ' The state is taken from the first matching record only.
                    _cboStates_0.Text = zipCodes(0).STATE
                    For Each zipCode As ZIPCODE In zipCodes
                        ' Several records can share a city, so duplicates are skipped.
                        If Not cboCity.Items.Contains(zipCode.CITY) Then
                            cboCity.Items.Add(zipCode.CITY)
                        End If
                    Next
                    If cboCity.Items.Count > 0 Then
                        cboCity.SelectedIndex = 0
                    End If
                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' Makes sure the file's master ID is known, loads contacts and contact types once into the
    ''' addtlContacts cache, then binds the type combo and the grid. If the grid ends up with no
    ''' rows, it calls the New handler so the tab opens ready to add a contact.
    ''' </summary>
    Private Sub LoadAdditionalContacts()
        Dim strContType As String = String.Empty
        ' A master ID of 0 is resolved through the service and stored back in the shared FileInfo,
        ' so later requests and saves use it.
        If FileInfo.Instance.ccMaster.CCMasterID = 0 Then
            Using client As New welteTix.ccLink.TelteNexClient
                FileInfo.Instance.ccMaster.CCMasterID = client.GetCCMasterIdByClientIdAndFileNo(FileInfo.Instance.tblclient.ClientId, FileInfo.Instance.CurrentFileNo)
            End Using
        End If

        ' The request is only sent when the cache is Nothing, which is why the save and delete
        ' handlers reset it before calling here.
        If addtlContacts Is Nothing Then
            addtlContacts = JsonConvert.DeserializeObject(Of GetFileAdditionalContactsResponse)(Helper.SendBrariZaWebRequest(WebMethods.GETMethod, $"FileAdditionalContact/GetFileAddtlContactByCode?ClientID={FileInfo.Instance.tblclient.ClientId}&ccMasterID={FileInfo.Instance.ccMaster.CCMasterID}", ""))
        End If
        If Not addtlContacts Is Nothing Then
            If Not addtlContacts.contactTypes Is Nothing Then
                uxContactType.DisplayMember = "ContactType"
                ' The combo shows each type's text but its SelectedValue is the type ID, which is
                ' what contacts store in ContactType.
                uxContactType.ValueMember = "ID"
                uxContactType.DataSource = addtlContacts.contactTypes
            End If
            ' The grid is only rebound when both lists came back, because each contact's type text
            ' is looked up from the type list.
            If Not addtlContacts.contacts Is Nothing AndAlso Not addtlContacts.contactTypes Is Nothing Then
                uxAdditionalContacts.DataSource = Nothing
                ' Each contact gets the text of the type whose ID equals its ContactType. A null
                ' ContactType or an unknown ID gives Nothing.
                For Each contact In addtlContacts.contacts
                    'lets add contact type text
                    contact.contactTypeText = (From ct In addtlContacts.contactTypes
                                               Where ct.ID = contact.ContactType).Select(Function(i) i.ContactType).FirstOrDefault
                Next

                uxAdditionalContacts.DataSource = addtlContacts.contacts
            End If
        End If

        'If no contacts go to add new
        If uxAdditionalContacts.Rows.Count = 0 Then btnAddtlCtctNew_Click(btnAddtlCtctNew, New EventArgs)
    End Sub

    ''' <summary>
    ''' This shows the actual contact data
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub uxAdditionalContacts_CurrentRowChanged(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.CurrentRowChangedEventArgs) Handles uxAdditionalContacts.CurrentRowChanged
        ' Copies the selected grid row's contact into the edit fields.
        If Not binitalized Then Exit Sub
        If e.CurrentRow IsNot Nothing Then
            Dim model As tblFileAdditionalContact = e.CurrentRow.DataBoundItem
            txtAddtlCtctName.Text = model.Name
            txtAddtlCtctEmail.Text = model.email
            txtAddtlCtctPhone1.Text = model.Phone1
            txtAddtlCtctPhone2.Text = model.Phone2
            txtAddtlCtctExtn1.Text = model.Extn1
            txtAddtlFax.Text = model.Fax1
            ' The type is set before the other-type check because txtOtherType's visibility
            ' follows the contact type selection handler.
            uxContactType.SelectedValue = model.ContactType
            ' this will change the contact info type to other if the contact is an other type
            If txtOtherType.Visible Then txtOtherType.Text = model.OtherContactType
        End If
    End Sub

    ''' <summary>
    ''' The delete button deletes the grid's current row, by its FileAdditionalContactID, with a GET
    ''' request. On failure the cache and grid are left untouched. On success the cache is cleared
    ''' and the list reloaded.
    ''' </summary>
    Private Sub uxAdditionalContacts_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxAdditionalContacts.CommandCellClick
        If Not binitalized Then Exit Sub
        If e.Column.Name = "Delete" Then
            Dim model As tblFileAdditionalContact = uxAdditionalContacts.CurrentRow.DataBoundItem
            Dim deleteResponse As Response = JsonConvert.DeserializeObject(Of Response)(Helper.SendBrariZaWebRequest(WebMethods.GETMethod, $"FileAdditionalContact/Delete?ContactID={model.FileAdditionalContactID}", ""))
            If Not deleteResponse.success Then
                MsgBox("Error Deleting Contact - " & deleteResponse.ErrorMessage & " Please try again")
                Exit Sub
            End If
            addtlContacts = Nothing
            'refresh the list
            LoadAdditionalContacts()
        End If
    End Sub

    ''' <summary>
    ''' Clears the edit fields and disables New. A disabled New button is what btnAddtlCtctSave
    ''' reads as add mode. The grid's current row is not changed.
    ''' </summary>
    Private Sub btnAddtlCtctNew_Click(sender As Object, e As EventArgs) Handles btnAddtlCtctNew.Click
        If Not binitalized Then Exit Sub
        txtAddtlCtctName.Text = ""
        txtAddtlCtctEmail.Text = ""
        txtAddtlCtctPhone1.Clear()
        txtAddtlCtctPhone2.Clear()
        txtAddtlCtctExtn1.Text = ""
        uxContactType.SelectedIndex = -1
        ' This stays disabled until a save in add mode re-enables it.
        btnAddtlCtctNew.Enabled = False
        txtOtherType.Text = ""
        txtAddtlFax.Clear()
    End Sub

    ''' <summary>
    ''' Validates the name and type, then posts either a new contact or the edited current row to
    ''' AddUpdate, and reloads the list afterwards whatever the outcome.
    ''' </summary>
    Private Sub btnAddtlCtctSave_Click(sender As Object, e As EventArgs) Handles btnAddtlCtctSave.Click
        If Not binitalized Then Exit Sub
        Dim Cont As tblFileAdditionalContact
        Dim saveResponse As Response

        If String.IsNullOrEmpty(txtAddtlCtctName.Text) Then
            MsgBox("Please enter contact Name", MsgBoxStyle.Critical, "Additional Contact")
            Exit Sub
        End If

        ' SelectedValue holds the type ID, so Nothing means no type was picked.
        If String.IsNullOrEmpty(uxContactType.SelectedValue) Then
            MsgBox("Please select Contact Type", MsgBoxStyle.Critical, "Additional Contact")
            Exit Sub
        End If

        ' The add path builds an anonymous object with the client and master IDs and no contact
        ' ID. The other-type text is sent only when that field is visible.
        If Not btnAddtlCtctNew.Enabled = True Then
            Dim OtherType As String = ""
            If txtOtherType.Visible Then OtherType = txtOtherType.Text
            Dim addCont = New With {
                .ClientID = FileInfo.Instance.tblclient.ClientId,
                .ccMasterID = FileInfo.Instance.ccMaster.CCMasterID,
                .Name = txtAddtlCtctName.Text,
                .email = txtAddtlCtctEmail.Text,
                .Phone1 = txtAddtlCtctPhone1.Text,
                .Phone2 = txtAddtlCtctPhone2.Text,
                .Extn1 = txtAddtlCtctExtn1.Text,
                .Fax1 = txtAddtlFax.Text,
                .ContactType = uxContactType.SelectedValue,
                .OtherContactType = OtherType
                }

            saveResponse = JsonConvert.DeserializeObject(Of Response)(Helper.SendBrariZaWebRequest(WebMethods.POSTMethod, "FileAdditionalContact/AddUpdate", JsonConvert.SerializeObject(addCont)))
            If Not saveResponse.success Then
                MsgBox("Error adding Contacts - " & saveResponse.ErrorMessage & ". Please try again")
            End If
            ' New is re-enabled even if the add failed, so the next save goes down the update
            ' path.
            btnAddtlCtctNew.Enabled = True
        Else

            ' The update path edits the bound row object in place and posts the whole object,
            ' including its FileAdditionalContactID.
            Cont = uxAdditionalContacts.CurrentRow.DataBoundItem
            With Cont
                .ContactType = uxContactType.SelectedValue
                .Name = txtAddtlCtctName.Text
                .email = txtAddtlCtctEmail.Text
                .Phone1 = txtAddtlCtctPhone1.Text
                .Phone2 = txtAddtlCtctPhone2.Text
                .Extn1 = txtAddtlCtctExtn1.Text
                .Fax1 = txtAddtlFax.Text
                ' The other-type text is blanked first, so switching away from an "other" type
                ' removes the old text.
                .OtherContactType = ""
                If txtOtherType.Visible Then .OtherContactType = txtOtherType.Text
            End With
            saveResponse = JsonConvert.DeserializeObject(Of Response)(Helper.SendBrariZaWebRequest(WebMethods.POSTMethod, "FileAdditionalContact/AddUpdate", JsonConvert.SerializeObject(Cont)))
            If Not saveResponse.success Then
                MsgBox("Error updating Contact - " & saveResponse.ErrorMessage & ". Please try again")
            End If
        End If
        ' Dropping the cache forces LoadAdditionalContacts to fetch again, so the grid shows the
        ' server's current data.
        addtlContacts = Nothing
        'refresh the list
        LoadAdditionalContacts()
    End Sub

    Private Sub playersTab_SelectedPageChanged(sender As Object, e As EventArgs) Handles playersTab.SelectedPageChanged
        'must be initialized at this point
        Select Case playersTab.SelectedPage.TabIndex
            ' The page whose TabIndex is 1 triggers a contacts load. Because of the cache, that
            ' load only fetches when there is no cached data yet.
            Case 1
                LoadAdditionalContacts()
            Case Else

        End Select


    End Sub

    Private Sub uxAdditionalContacts_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxAdditionalContacts.CellFormatting
        ' For Delete command cells whose button carries an image, the button fill and border are
        ' collapsed so only the image shows.
        If e.CellElement.ColumnInfo.Name = "Delete" AndAlso e.CellElement.[GetType]() = GetType(GridCommandCellElement) Then
            Dim commandCellElement As GridCommandCellElement = DirectCast(e.CellElement, GridCommandCellElement)
            If commandCellElement IsNot Nothing AndAlso Not DirectCast(e.CellElement.Children(0), RadButtonElement).Image Is Nothing Then
                commandCellElement.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                commandCellElement.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads every Card record into RadGridView1 and, if a file is chosen, exports that grid to
    ''' xlsx. It freezes headers and pinned parts, overwrites any existing file, and then opens the
    ''' file's folder.
    ''' </summary>
    Private Sub btnExportAddressBook_Click(sender As Object, e As EventArgs) Handles btnExportAddressBook.Click
        Dim cardsBll = New CardsBLL(TelteNex_Public_Variables.dataPath.DatabasesPath, TelteNex_Public_Variables.dbEngine)
        Dim gridData As List(Of CALMENO.DAL.EDMX.Models.Card) = cardsBll.GetRecord()
        RadGridView1.DataSource = Nothing
        RadGridView1.DataSource = gridData
        Dim sfd As New SaveFileDialog()

        sfd.FileName = "AddressBook"
        sfd.Filter = "xlsx files (*.xlsx)|*.xlsx|All files (*.*)|*.*"
        If sfd.ShowDialog() = DialogResult.OK Then
            Dim exportRenderer = New SpreadExportRenderer()
            Dim exporter As GridViewSpreadExport = New GridViewSpreadExport(Me.RadGridView1)
            ' The handler auto-fits column widths once the workbook has been built and before it
            ' is written.
            AddHandler exportRenderer.WorkbookCreated, AddressOf exportRenderer_WorkbookCreated
            exporter.ExportHierarchy = True
            exporter.FreezeHeaderRow = True
            exporter.FreezePinnedColumns = True
            exporter.FreezePinnedRows = True
            exporter.ExportVisualSettings = True
            exporter.SheetMaxRows = ExcelMaxRows._1048576
            exporter.ExportFormat = SpreadExportFormat.Xlsx
            exporter.FileExportMode = FileExportMode.CreateOrOverrideFile
            exporter.RunExport(sfd.FileName, exportRenderer)
            Process.Start(System.IO.Path.GetDirectoryName(sfd.FileName))

        End If
    End Sub

    Private Sub exportRenderer_WorkbookCreated(sender As Object, e As WorkbookCreatedEventArgs)
        ' Only the first sheet is auto-fitted, over its used cell range.
        Dim worksheet As Worksheet = DirectCast(e.Workbook.Sheets(0), Worksheet)
        worksheet.Columns(worksheet.UsedCellRange).AutoFitWidth()
    End Sub

    ''' <summary>
    ''' The other-type box and its label are hidden first, then shown only when the selected type's
    ''' text equals "other", ignoring case.
    ''' </summary>
    Private Sub uxContactType_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxContactType.SelectedIndexChanged
        txtOtherType.Visible = False
        lblOtherContactType.Visible = False
        If uxContactType.SelectedItem IsNot Nothing AndAlso uxContactType.SelectedItem.Text.ToLower() = "other" Then
            txtOtherType.Visible = True
            lblOtherContactType.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Opens the personnel report modally and reads its selectedPerson before disposing it. If a
    ''' person was picked, their name, first address, phones and email are copied into the contact
    ''' fields.
    ''' </summary>
    Private Sub btnDarwin_Click(sender As Object, e As EventArgs) Handles btnDarwin.Click
        Dim reportPersonForm As New DarwinReport
        Dim selectedPerson As Personnal = Nothing
        reportPersonForm.reportType = reportType.Personnal
        reportPersonForm.ShowDialog()
        selectedPerson = reportPersonForm.selectedPerson
        reportPersonForm.Dispose()
        If selectedPerson IsNot Nothing Then
            With selectedPerson
                txtContact.Text = selectedPerson.personName

                If Not .addresses Is Nothing AndAlso .addresses.Count > 0 Then
                    ' The street is found by removing the city, state and ZIP substrings from the
                    ' full address. For example, "10 Main St Springfield IL 62701" becomes "10
                    ' Main St" followed by the leftover spaces.
                    txtStreet1.Text = .addresses(0).address.Replace(.addresses(0).city, "").Replace(.addresses(0).state, "").Replace(.addresses(0).zip, "")
                    ' Setting the ZIP raises txtZip_Change, which fills the state and city list.
                    txtZip.Text = .addresses(0).zip
                End If

                If Not .phones Is Nothing AndAlso .phones.Count > 0 Then
                    ' Mobile numbers go to phone 2, Business to phone 1 with any extension, and
                    ' Fax to fax. A later phone of the same type overwrites an earlier one.
                    For Each personPhone As Phone In .phones
                        If personPhone.phoneType = "Mobile" Then
                            txtPhone2.Text = personPhone.phoneNumber
                        ElseIf personPhone.phoneType = "Business" Then
                            If Not String.IsNullOrEmpty(personPhone.phoneExtension) Then txtExt1.Text = personPhone.phoneExtension


                            txtPhone1.Text = personPhone.phoneNumber
                        ElseIf personPhone.phoneType = "Fax" Then
                            txtFax.Text = personPhone.phoneNumber
                        End If
                    Next
                End If


                txtContactEmail.Text = .emailAddress


            End With
        End If
    End Sub

End Class

''' <summary>
''' Contact model bound to the grid and posted as JSON to AddUpdate. contactTypeText is filled in on
''' the client from the contact type list.
''' </summary>
Public Class tblFileAdditionalContact
    Public Property FileAdditionalContactID As Long
    Public Property ClientID As Integer
    Public Property ccMasterID As Long
    Public Property Name As String
    Public Property email As String
    Public Property Phone1 As String
    Public Property Extn1 As String
    Public Property Phone2 As String
    Public Property Extn2 As String
    ''' <summary>
    ''' Nullable, so a contact with no type matches no type ID when its type text is looked up.
    ''' </summary>
    Public Property ContactType As Integer?
    Public Property contactTypeText As String
    ''' <summary>
    ''' This is to reset OTHER contact string to the actually entered string
    ''' </summary>
    Public ReadOnly Property contType As String
        Get
            ' For an "other" contact this returns the user's own type text instead of the word
            ' "other".
            If contactTypeText.ToLower = "other" Then Return OtherContactType
            Return contactTypeText
        End Get
    End Property
    Public Property Fax1 As String
    Public Property OtherContactType As String

End Class

''' <summary>
''' Shape of the contacts response that LoadAdditionalContacts deserializes, with the contacts and
''' the type list used to label them and fill the combo.
''' </summary>
Public Class GetFileAdditionalContactsResponse
    Public contacts As List(Of tblFileAdditionalContact)
    Public contactTypes As List(Of welteTix.tlkpContactType)
End Class
