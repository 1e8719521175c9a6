' Lets the user browse, add, edit, delete and reorder message templates of one type (speed text or
' email), reading them from and writing them to a web service, and fills bracketed tokens in a
' chosen template with values from a file's records. Load sets up the editor and toolbar, then
' LoadTemplates binds the grid; selecting a row copies that template into the editor, and the add,
' update and delete handlers post to the service and reload the grid on success. Double-clicking a
' row, or calling GetTemplateText, runs MergeVariables, which leaves its output in the public
' SelectedTemplate field for the caller to read. Callers set ClientID, fileNo and templateType
' before the form loads, because Load and every request read them. Reordering changes SortOrder
' only in the bound list and sets sortupdated, which the closing handler checks before the form
' may close.
Imports System.Text.RegularExpressions
Imports CC.Data.Model
Imports CALMENO.DAL.EDMX
Imports MessageTemplateType = CALMENO.COM.Model.MessageTemplateType

Public Class SpeedTextTemplate
    ''' <summary>
    ''' Sent with every template request; must be set by the caller before the form is shown.
    ''' </summary>
    Public ClientID As Integer
    ''' <summary>
    ''' File whose records fill the tokens on double-click; when empty or Nothing, MergeVariables
    ''' returns the template unchanged.
    ''' </summary>
    Public fileNo As String
    ''' <summary>
    ''' Output of MergeVariables; stays empty unless a row is double-clicked or GetTemplateText
    ''' runs.
    ''' </summary>
    Public SelectedTemplate As String = String.Empty
    ''' <summary>
    ''' Compared only against MessageTemplateType.SpeedText; any other value takes the email path,
    ''' with rich text and an enabled formatting toolbar.
    ''' </summary>
    Public templateType As Integer

    Private fontNames As New List(Of String)

    ''' <summary>
    ''' Its DoWork handler fetches the template list off the UI thread, and its completion handler
    ''' binds the list and reselects row selRowIndex.
    ''' </summary>
    Private WithEvents _ReloadTemplatesThread As New System.ComponentModel.BackgroundWorker

    ''' <summary>
    ''' Row index to reselect after a reorder or reload; set by btnUp and btnDown before the grid is
    ''' rebound.
    ''' </summary>
    Dim selRowIndex As Integer
    ''' <summary>
    ''' True while Load fills the controls, so SyncToolbarControlsTextControl returns early and does
    ''' not read the editor's selection into a half-built toolbar.
    ''' </summary>
    Dim bLoading As Boolean = False
    ''' <summary>
    ''' Set by the up and down buttons and cleared once the order is posted; while it is true,
    ''' FormClosing asks whether to save.
    ''' </summary>
    Private sortupdated As Boolean = False
    Private Sub SpeedTextTemplate_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Set before any control is touched, because filling the dropdowns and setting the font
        ' can raise the editor and toolbar events.
        bLoading = True
        txtMessage.ScrollBars = ScrollBars.Vertical
        txtMessage.Enabled = False
        txtTemplateName.Enabled = False
        ckClientTemplate.Enabled = False
        btnUpdate.Visible = False

        ' Speed text templates are plain text, so the formatting command bar is disabled; email
        ' templates keep it enabled.
        If templateType = MessageTemplateType.SpeedText Then
            Me.Text = "Speed Text Templates"
            CommandBar.Enabled = False
        Else
            Me.Text = "Email Templates"
            CommandBar.Enabled = True
        End If

        ' The font dropdown lists every font family installed on the machine.
        Dim insfonts As New Drawing.Text.InstalledFontCollection()
        For Each ff As FontFamily In insfonts.Families
            fontNames.Add(ff.Name)
        Next
        FontNameDropDown.DataSource = fontNames

        ' Each size item carries an Integer value, so SetDefaultFont and
        ' SyncToolbarControlsTextControl can select it by a point size.
        For x As Integer = 8 To 20
            Dim a As New Telerik.WinControls.UI.RadListDataItem
            a.Text = x.ToString()
            a.Value = x
            FontSizeDropDown.Items.Add(a)
        Next

        ' Defaults go into the editor and toolbar before the grid is bound and any template is
        ' shown.
        SetDefaultFont()

        LoadTemplates()
        bLoading = False
    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub LoadTemplates()
        ' The same request shape is used by GetTemplateText and the background worker; the
        ' deserialized list replaces the grid's data source outright.
        Dim reqData = New With {.ClientID = ClientID, .TemplateType = templateType, .emailID = ccBranch.BrariZaUser}
        Dim result = Helper.SendBrariZaWebRequest(WebMethods.POSTMethod, "ccData/GetMessageTemplatesByClientID", Newtonsoft.Json.JsonConvert.SerializeObject(reqData))
        Dim templates = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of TemplateList))(result)
        uxTemplates.DataSource = templates
    End Sub
    Private Sub SetDefaultFont()
        ' Application-wide font settings apply only when they exist; the branch email settings
        ' below are applied in either case.
        If ccApp.FontsMargins IsNot Nothing Then
            FontNameDropDown.SelectedValue = ccApp.FontsMargins.TextFontName
            FontSizeDropDown.SelectedValue = ccApp.FontsMargins.TextFontSize

            BoldToggleButton.ToggleState = HelperFunctions.BooleanToInteger(ccApp.FontsMargins.TextFontBold)
            ItalicToggleButton.ToggleState = HelperFunctions.BooleanToInteger(ccApp.FontsMargins.TextFontItalic)
            UnderlineToggleButton.ToggleState = HelperFunctions.BooleanToInteger(ccApp.FontsMargins.TextFontUnderline)
            StrikeThruToggleButton.ToggleState = HelperFunctions.BooleanToInteger(ccApp.FontsMargins.TextFontStrikethru)

            ' The color is stored as a Win32 integer, so FromWin32 turns it back into a Color.
            txtMessage.Font = New Font(New FontFamily(ccApp.FontsMargins.TextFontName), ccApp.FontsMargins.TextFontSize)
            txtMessage.Selection.ForeColor = System.Drawing.ColorTranslator.FromWin32(ccApp.FontsMargins.TextForeColor)

            txtMessage.Selection.FontName = ccApp.FontsMargins.TextFontName
            ' The editor's selection size is in twips, 20 per point, so 11 pt is stored as 220;
            ' SyncToolbarControlsTextControl divides by 20 again.
            txtMessage.Selection.FontSize = ccApp.FontsMargins.TextFontSize * 20
        End If

        ' A branch email font or size, when set, replaces the application setting in the
        ' dropdowns.
        If ccBranch.EmailFontName <> String.Empty Then
            FontNameDropDown.SelectedValue = ccBranch.EmailFontName
        End If
        If ccBranch.EmailFontSize <> 0 Then
            FontSizeDropDown.SelectedValue = ccBranch.EmailFontSize
        End If
    End Sub
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' Speed text keeps plain text in both fields; an email template sends the RTF document as
        ' template and its plain text as templateText.
        Dim message = ""
        Dim htmlmessage = ""
        If templateType = MessageTemplateType.SpeedText Then
            message = txtMessage.Text
            htmlmessage = message
        Else
            txtMessage.Save(message, TXTextControl.StringStreamType.RichTextFormat)
            htmlmessage = txtMessage.Text
        End If
        ' The check runs on the editor's plain text, so an email document with formatting but no
        ' visible text is refused.
        If String.IsNullOrEmpty(txtTemplateName.Text) OrElse String.IsNullOrEmpty(txtMessage.Text) Then
            MsgBox("Please enter Template Name and  Template Text", MsgBoxStyle.Critical, Me.Text)
            Return
        End If
        ' Add, update and delete all post to the same endpoint; here IsDelete is False and
        ' MessageTemplateID is 0.
        Dim reqData = New With {.IsDelete = False, .MessageTemplateID = 0, .templateName = txtTemplateName.Text, .templateType = templateType,
            .templateText = htmlmessage, .template = message, .ClientTemplate = ckClientTemplate.Checked, .ClientID = ClientID, .emailID = ccBranch.BrariZaUser}

        Dim result = Helper.SendBrariZaWebRequest(WebMethods.POSTMethod, "ccData/AddNewMessageTemplate", Newtonsoft.Json.JsonConvert.SerializeObject(reqData))
        Dim response = Newtonsoft.Json.JsonConvert.DeserializeObject(Of Response)(result)
        ' On success the form switches from add mode to update mode and reloads the list from the
        ' server.
        If response.success Then
            txtMessage.Text = ""
            MsgBox("Message Template added!", MsgBoxStyle.Information, "Add Template")
            btnAdd.Visible = False
            btnUpdate.Visible = True
            LoadTemplates()
        Else
            MsgBox("Error Adding template -" & response.ErrorMessage, MsgBoxStyle.Critical, "Add Template")
        End If


    End Sub

    ''' <summary>
    ''' Picking a template merges it against fileNo, puts the result in SelectedTemplate and closes
    ''' the form for the caller to read.
    ''' </summary>
    Private Sub uxTemplates_CellDoubleClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxTemplates.CellDoubleClick
        Dim templateData As TemplateList = e.Row.DataBoundItem
        ' A row with no bound item leaves the form open and SelectedTemplate unchanged.
        If templateData Is Nothing Then Return
        SelectedTemplate = templateData.Template
        MergeVariables(SelectedTemplate, Me.fileNo, Nothing)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Works without the grid: it fetches the email templates of the client in FileInfo.Instance,
    ''' using CloserLinkUserName as the user, and returns the merged RTF.
    ''' </summary>
    Public Function GetTemplateText(TemplateName As String, CloserLinkUserName As String, sfileNo As String, keys() As String, values() As String) As String
        Dim reqData = New With {.ClientID = FileInfo.Instance.tblclient.ClientId, .TemplateType = CALMENO.COM.Model.MessageTemplateType.EmailTemplate, .emailID = CloserLinkUserName}
        Dim result = Helper.SendBrariZaWebRequest(WebMethods.POSTMethod, "ccData/GetMessageTemplatesByClientID", Newtonsoft.Json.JsonConvert.SerializeObject(reqData))
        Dim templates = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of TemplateList))(result)
        ' The name must match exactly, with case; of several matches the first is used.
        Dim template = templates.Where(Function(i) i.TemplateName = TemplateName).FirstOrDefault
        ' A template is rejected when its templateText is empty, even though the merge below runs
        ' on its Template field.
        If template Is Nothing OrElse String.IsNullOrEmpty(template.templateText) Then
            Throw New Exception("Template " & TemplateName & " not found")
        End If
        ' Keys and values pair by index; a repeated key makes Add throw, and a values array
        ' shorter than keys throws on the index.
        Dim dv As New Dictionary(Of String, String)
        For idx As Integer = 0 To keys.Length - 1
            dv.Add(keys(idx), values(idx))
        Next
        ' MergeVariables writes its output to SelectedTemplate, so the function returns that field
        ' and replaces any earlier value in it.
        MergeVariables(template.Template, sfileNo, dv)
        Return SelectedTemplate
    End Function
    ''' <summary>
    ''' Replaces each bracketed token with a value from the file's property and master records, then
    ''' stores the text in SelectedTemplate.
    ''' </summary>
    Private Sub MergeVariables(template As String, sFileNo As String, values As Dictionary(Of String, String))
        If Not String.IsNullOrEmpty(sFileNo) Then

            ' Both records are loaded once per call, before the token loop, from the database path
            ' and engine in TelteNex_Public_Variables.
            Dim propRecords As List(Of [PROPERTY]) = New CALMENO.BLL.PropertyBLL(TelteNex_Public_Variables.dataPath.DatabasesPath, TelteNex_Public_Variables.dbEngine).GetRecord(sFileNo)
            Dim ccRecord As CCMASTER = New CALMENO.BLL.CCMasterBLL(TelteNex_Public_Variables.dataPath.DatabasesPath, TelteNex_Public_Variables.dbEngine).GetRecord(sFileNo)

            ' The lazy pattern takes the shortest bracketed run, so "[A] and [B]" yields two
            ' matches; matches come from the template as passed in, while replacements go into the
            ' working copy.
            For Each _match As Match In Regex.Matches(template, "\[(.*?)\]", RegexOptions.IgnoreCase)
                Dim eVal = _match.Value.Substring(1, _match.Value.Length - 2)

                ' Splitting on " as " parts a token into name and format: "ClosingDate as MMMM d"
                ' gives {"ClosingDate", "MMMM d"}.
                Dim str As String() = New String() {" as "}
                Dim EVal1 As String() = eVal.Split(str, StringSplitOptions.None)
                Dim Val As String = ""
                ' Token names are matched after upper-casing and trimming, so case does not
                ' matter; a name with no Case leaves Val empty and the token is erased.
                Select Case EVal1(0).ToUpper().Trim()
                    Case "CLOSINGDATE"
                        ' A file with no closing date (Nothing, or Date.MinValue as its record is
                        ' read) leaves Val empty.
                        If ccRecord.CLOSEDATE.GetValueOrDefault <> Date.MinValue Then Val = ccRecord.CLOSEDATE.Value
                        ' The date goes to Val as a string and is parsed back, so an empty Val
                        ' fails TryParse and the token becomes empty.
                        Dim d As Date
                        If Date.TryParse(Val, d) Then

                            ' With the menu's "dddd, MMMM d, yyyy" the text after " as " is used
                            ' as the format; with no " as " part the default "MMM dd, yyyy" is
                            ' used.
                            If EVal1.Length > 1 Then Val = d.ToString(EVal1(1).Trim()) Else Val = d.ToString("MMM dd, yyyy")
                        End If
                    Case "CLOSINGTIME"
                        ' The time comes from OfficeCalendar's closing event; any format given
                        ' after " as " is not used here.
                        Val = (New OfficeCalendar).GetCalendarEventTime(OfficeCalendar.calendarEventsEnum.eventClosingDate, False)

                    Case "PROPERTY_1_ADDRESS"
                        ' Only the first property record is used, as "street, city, state zip";
                        ' with no records the token is erased.
                        If propRecords IsNot Nothing AndAlso propRecords.Count > 0 Then
                            Val = propRecords(0).PROPSTREET & ", "
                            Val &= propRecords(0).PROPCITY & ", " & propRecords(0).PROPSTATE & " " & propRecords(0).PROPZIP
                        End If
                    Case "MARKETINGREPRESENTATIVE"
                        Val = ccRecord.SRDMKTRE
                    Case "CLOSINGPREPAROR"
                        Val = ccRecord.CLOSEPREP
                    ' Both names give the file number as passed in, not a field from the record.
                    Case "DATAFILENUMBER", "FILENUMBER"
                        Val = sFileNo
                    Case "SELLINGBROKERCOMPANY"
                        Val = ccRecord.RLT2NAME
                    Case "SETTLEMENTOFFICEREMAIL"
                        ' The officer code on the file is looked up in the operator table; with no
                        ' code, or no operator found, the token is erased.
                        If String.IsNullOrEmpty(ccRecord.CLOSEOFCR) Then
                            Val = ""
                        Else
                            Dim operRecord As [OPERATOR] = New CALMENO.BLL.OperatorBLL(TelteNex_Public_Variables.dataPath.DatabasesPath, TelteNex_Public_Variables.dbEngine).GetRecord(ccRecord.CLOSEOFCR)
                            If operRecord IsNot Nothing Then
                                Val = operRecord.OPEREMAIL
                            End If
                        End If
                    Case "SETTLEMENTOFFICER"
                        Val = ccRecord.CLOSEOFCR

                    Case "LISTINGBROKERCOMPANY"
                        Val = ccRecord.RLT1NAME

                    Case "PREPAREDBYEMAIL", "EMAILADDRESS"
                        ' Both token names are filled with ccBranch.BrariZaUser, not with a
                        ' value from the file.
                        Val = ccBranch.BrariZaUser

                    Case "PREPAREDBY"
                        Val = ccRecord.CLOSEPREP
                    Case "BUYERSCOMBINED"
                        Val = ccRecord.BNAMESJOIN
                    Case "SELLERSCOMBINED"
                        Val = ccRecord.SNAMESJOIN
                    ' Runs only when GetTemplateText passes values, and that dictionary must then
                    ' contain "BUYERSELLERLINK"; from a double-click the token is simply erased at
                    ' the end of the loop.
                    Case "BUYERSELLERLINK"
                        If Not values Is Nothing Then
                            ' The visible link text is always "Click Here"; the target is the
                            ' caller's value.
                            Dim url As TXTextControl.HypertextLink = New TXTextControl.HypertextLink("Click Here", values("BUYERSELLERLINK"))
                            Using tx As New TXTextControl.ServerTextControl
                                ' A server-side text control edits the RTF without touching the
                                ' form's editor and is disposed when the block ends.
                                tx.Create()
                                tx.Clear()
                                tx.FontSettings.EmbeddableFontsOnly = True
                                tx.Load(template, TXTextControl.StringStreamType.RichTextFormat)
                                ' The position is found while the token is still in the text,
                                ' before it is replaced.
                                Dim location As Integer = tx.Find("BUYERSELLERLINK")
                                ' The token is rebuilt from its name as typed, so it matches the
                                ' template only when the token has no " as " part.
                                Dim code = "[" & EVal1(0) & "]"
                                ' The token becomes one space, giving the link a character to sit
                                ' on.
                                template = template.Replace(code, " ")
                                tx.Clear()
                                tx.Load(template, TXTextControl.StringStreamType.RichTextFormat)
                                ' Selecting one character at location - 1 aims at the place the
                                ' opening bracket held, now taken by that space.
                                tx.Select(location - 1, 1)
                                tx.HypertextLinks.Add(url)
                                ' The RTF with the link replaces the working template; the Replace
                                ' below then finds no token and changes nothing.
                                tx.Save(template, TXTextControl.StringStreamType.RichTextFormat)
                            End Using
                        End If
                End Select
                ' Replace swaps every copy of this exact token, so a repeated token is done on its
                ' first match and later matches change nothing.
                template = template.Replace(_match.Value, Val)
            Next

        End If
        ' Set on every path, including when there is no file number and the template is unchanged.
        SelectedTemplate = template
    End Sub
    ''' <summary>
    ''' A current row puts the editor into update mode with that template; no current row resets it
    ''' to an empty add mode.
    ''' </summary>
    Private Sub uxTemplates_CurrentRowChanged(sender As Object, e As Telerik.WinControls.UI.CurrentRowChangedEventArgs) Handles uxTemplates.CurrentRowChanged
        If e.CurrentRow IsNot Nothing Then
            txtMessage.Enabled = True
            txtTemplateName.Enabled = True
            ckClientTemplate.Enabled = True
            Dim templateData As TemplateList = e.CurrentRow.DataBoundItem
            ' Stored templates may be RTF or plain text, so the content is checked before choosing
            ' how to load it.
            If HelperFunctions.IsRTFText(templateData.Template) Then
                txtMessage.Load(templateData.Template, TXTextControl.StringStreamType.RichTextFormat)
            Else
                txtMessage.Text = templateData.Template
            End If
            txtTemplateName.Text = templateData.TemplateName
            ' A template without a UserID is shown as a client template.
            If String.IsNullOrEmpty(templateData.UserID) Then
                ckClientTemplate.Checked = True
            Else
                ckClientTemplate.Checked = False
            End If
            btnAdd.Visible = False
            btnUpdate.Visible = True
        Else
            ''set default font
            SetDefaultFont()
            ' Default font is applied first, then the editor is cleared and locked until New is
            ' clicked.
            txtMessage.Clear()
            txtTemplateName.Text = ""

            txtMessage.Enabled = False
            txtTemplateName.Enabled = False
            ckClientTemplate.Enabled = False

            btnUpdate.Visible = False
            btnAdd.Visible = True
        End If
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        txtTemplateName.Text = ""
        ' ResetContents clears formatting as well as text, so SetDefaultFont runs afterwards to
        ' apply the defaults again.
        txtMessage.ResetContents()
        txtTemplateName.Enabled = True
        txtMessage.Enabled = True
        ckClientTemplate.Enabled = True
        btnUpdate.Visible = False
        btnAdd.Visible = True
        SetDefaultFont()
    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        Dim message As String = String.Empty
        Dim htmlmessage As String = String.Empty
        ' Splits the content the same way as btnAdd_Click, plain text for speed text and RTF plus
        ' plain text for email.
        If templateType = MessageTemplateType.SpeedText Then
            message = txtMessage.Text
            htmlmessage = txtMessage.Text
        Else
            txtMessage.Save(message, TXTextControl.StringStreamType.RichTextFormat)
            htmlmessage = txtMessage.Text
        End If
        ' An empty message sends nothing and shows no prompt.
        If message <> "" Then
            ' The template ID is read from cell 3 of the current row, so it depends on the grid's
            ' column order.
            Dim reqData = New With {.template = message, .templateName = txtTemplateName.Text, .TemplateText = htmlmessage, .TemplateType = templateType, .IsDelete = False,
                .MessageTemplateID = uxTemplates.CurrentRow.Cells(3).Value, .ClientTemplate = ckClientTemplate.Checked, .ClientID = ClientID, .emailID = ccBranch.BrariZaUser}
            Dim result = Helper.SendBrariZaWebRequest(WebMethods.POSTMethod, "ccData/AddNewMessageTemplate", Newtonsoft.Json.JsonConvert.SerializeObject(reqData))
            Dim response = Newtonsoft.Json.JsonConvert.DeserializeObject(Of Response)(result)
            ' On success the editor is cleared and the list reloaded; the form stays in update
            ' mode.
            If response.success Then
                txtMessage.Text = ""
                MsgBox("Message Template Updated!", MsgBoxStyle.Information, "Update Template")
                LoadTemplates()
            Else
                MsgBox("Error Updating template -" & response.ErrorMessage, MsgBoxStyle.Critical, "Update Template")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any command cell click deletes that row's template at once, with no confirmation; only the
    ''' ID, the flag and the owner are sent.
    ''' </summary>
    Private Sub uxTemplates_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxTemplates.CommandCellClick
        Dim templateData As TemplateList = e.Row.DataBoundItem
        Dim reqData = New With {.IsDelete = True, .MessageTemplateID = templateData.MessageTemplateID, .ClientID = ClientID, .emailID = ccBranch.BrariZaUser}

        Dim result = Helper.SendBrariZaWebRequest(WebMethods.POSTMethod, "ccData/AddNewMessageTemplate", Newtonsoft.Json.JsonConvert.SerializeObject(reqData))
        Dim response = Newtonsoft.Json.JsonConvert.DeserializeObject(Of Response)(result)
        If response.success Then
            txtMessage.Text = ""
            MsgBox("Message Template deleted!", MsgBoxStyle.Information, "Delete Template")
            LoadTemplates()
        Else
            MsgBox("Error Deleting template -" & response.ErrorMessage, MsgBoxStyle.Critical, "Delete Template")
        End If
    End Sub

    Private Sub uxTemplates_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxTemplates.CellFormatting
        ' The exact type test limits this to command cells; the button's fill and border are
        ' collapsed so that only its content shows.
        If e.CellElement.GetType() = GetType(Telerik.WinControls.UI.GridCommandCellElement) Then
            Dim cellElement = CType(e.CellElement, Telerik.WinControls.UI.GridCommandCellElement)
            If (Not cellElement Is Nothing) Then
                cellElement.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                cellElement.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            End If
        End If
    End Sub
    ''' <summary>
    ''' One handler serves all four alignment buttons and picks the alignment by the button's Name.
    ''' </summary>
    Private Sub Alignment_ToggleStateChanged(ByVal sender As Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles AlignLeftToggleButton.ToggleStateChanged, AlignCenterToggleButton.ToggleStateChanged, AlignRightToggleButton.ToggleStateChanged, AlignJustifyToggleButton.ToggleStateChanged
        Dim trb As Telerik.WinControls.UI.CommandBarToggleButton = CType(sender, Telerik.WinControls.UI.CommandBarToggleButton)
        If Not trb Is Nothing Then
            ' Only a button turning On changes the alignment; the others are turned Off below, and
            ' their own events then do nothing.
            If trb.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On] Then
                Select Case trb.Name
                    Case "AlignLeftToggleButton"
                        txtMessage.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Left
                    Case "AlignRightToggleButton"
                        txtMessage.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Right
                    Case "AlignCenterToggleButton"
                        txtMessage.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Center
                    Case "AlignJustifyToggleButton"
                        txtMessage.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Justify
                End Select

                ' All four buttons are set again from the editor, so only the one matching the
                ' paragraph stays On.
                Me.AlignLeftToggleButton.ToggleState = HelperFunctions.BooleanToInteger(txtMessage.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Left)
                Me.AlignRightToggleButton.ToggleState = HelperFunctions.BooleanToInteger(txtMessage.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Right)
                Me.AlignCenterToggleButton.ToggleState = HelperFunctions.BooleanToInteger(txtMessage.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Center)
                Me.AlignJustifyToggleButton.ToggleState = HelperFunctions.BooleanToInteger(txtMessage.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Justify)
            End If

            txtMessage.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Copies the format at the caret into the toolbar; runs on every caret move through
    ''' txtMessage_InputPositionChanged.
    ''' </summary>
    Public Sub SyncToolbarControlsTextControl()
        If bLoading Then Return
        Me.BoldToggleButton.ToggleState = HelperFunctions.BooleanToInteger(txtMessage.Selection.Bold)
        Me.ItalicToggleButton.ToggleState = HelperFunctions.BooleanToInteger(txtMessage.Selection.Italic)
        ' Any underline style other than None shows as on.
        Me.UnderlineToggleButton.ToggleState = HelperFunctions.BooleanToInteger(Not txtMessage.Selection.Underline = TXTextControl.FontUnderlineStyle.None)
        Me.StrikeThruToggleButton.ToggleState = HelperFunctions.BooleanToInteger(txtMessage.Selection.Strikeout)

        Me.AlignLeftToggleButton.ToggleState = HelperFunctions.BooleanToInteger(txtMessage.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Left)
        Me.AlignRightToggleButton.ToggleState = HelperFunctions.BooleanToInteger(txtMessage.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Right)
        Me.AlignCenterToggleButton.ToggleState = HelperFunctions.BooleanToInteger(txtMessage.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Center)
        Me.AlignJustifyToggleButton.ToggleState = HelperFunctions.BooleanToInteger(txtMessage.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Justify)

        ' An empty font name, as for a selection that mixes fonts, leaves the dropdown as it is.
        If (txtMessage.Selection.FontName <> String.Empty) Then
            FontNameDropDown.SelectedValue = txtMessage.Selection.FontName
        End If

        ' Twips back to points, rounded: 240 gives 12, and 230 gives 11.5, which rounds to the
        ' even 12.
        FontSizeDropDown.SelectedValue = CType(txtMessage.Selection.FontSize / 20, Integer)

        FontColorDialogButton.ForeColor = txtMessage.Selection.ForeColor
        FontBackColorDialogButton.ForeColor = txtMessage.Selection.TextBackColor

        ' Branch email font and size win again after each caret move, so the dropdowns show the
        ' branch settings whenever they are set.
        If (ccBranch.EmailFontName <> String.Empty) Then
            FontNameDropDown.SelectedValue = ccBranch.EmailFontName
        End If
        If (ccBranch.EmailFontSize <> 0) Then
            FontSizeDropDown.SelectedValue = ccBranch.EmailFontSize
        End If

    End Sub

    Private Sub FontNameDropDown_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles FontNameDropDown.TextChanged
        ' Typed text that matches no item in the list is not applied.
        If (FontNameDropDown.SelectedItem Is Nothing) Then
            Return
        End If
        Dim fontName As String = FontNameDropDown.Text
        If (fontName.Length > 0) Then
            txtMessage.Selection.FontName = fontName
        End If
        txtMessage.Focus()
    End Sub


    Private Sub FontSizeDropDown_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles FontSizeDropDown.TextChanged
        If FontSizeDropDown.Text.Trim() <> String.Empty Then
            ' TextChanging lets only digits through, so the text converts to a whole point size,
            ' applied in twips.
            Dim fontSize As Integer = CInt(FontSizeDropDown.Text.Trim())
            txtMessage.Selection.FontSize = fontSize * 20
            txtMessage.Focus()
        End If
    End Sub
    Private Sub FontNameDropDown_VisualItemFormatting(ByVal sender As Object, ByVal args As Telerik.WinControls.UI.VisualItemFormattingEventArgs) Handles FontNameDropDown.VisualItemFormatting
        ' Each font name in the list is drawn in its own font at 10 pt.
        args.VisualItem.Font = New Font(args.VisualItem.Text, 10)
    End Sub
    Private Sub txtMessage_InputPositionChanged(sender As Object, e As EventArgs) Handles txtMessage.InputPositionChanged
        SyncToolbarControlsTextControl()
    End Sub

    Private Sub BoldToggleButton_ToggleStateChanged(ByVal sender As Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles BoldToggleButton.ToggleStateChanged
        ' The state is cast to a number; any state other than zero sets bold, as for italic and
        ' strikeout below.
        txtMessage.Selection.Bold = (CType(args.ToggleState, UInteger) <> 0)
    End Sub
    Private Sub ItalicToggleButton_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles ItalicToggleButton.ToggleStateChanged
        txtMessage.Selection.Italic = (CType(args.ToggleState, UInteger) <> 0)
    End Sub
    Private Sub UnderlineToggleButton_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles UnderlineToggleButton.ToggleStateChanged
        ' Only the On state gives a single underline; any other state removes it.
        If args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On] Then
            txtMessage.Selection.Underline = TXTextControl.FontUnderlineStyle.Single
        Else
            txtMessage.Selection.Underline = TXTextControl.FontUnderlineStyle.None
        End If
    End Sub
    Private Sub StrikeThruToggleButton_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles StrikeThruToggleButton.ToggleStateChanged
        txtMessage.Selection.Strikeout = (CType(args.ToggleState, UInteger) <> 0)
    End Sub
    Private Sub FontColorDialogButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FontColorDialogButton.Click
        ' The dialog starts from the selection's color and offers only the basic palette; the
        ' button's text color shows the color chosen.
        Using dlg As New ColorDialog()
            dlg.AllowFullOpen = False
            dlg.AnyColor = True
            dlg.Color = txtMessage.Selection.ForeColor
            dlg.FullOpen = False
            If dlg.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                txtMessage.Selection.ForeColor = dlg.Color
                FontColorDialogButton.ForeColor = dlg.Color
            End If
            txtMessage.Focus()
        End Using
    End Sub
    Private Sub FontBackColorDialogButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FontBackColorDialogButton.Click
        Using dlg As New ColorDialog()
            dlg.AllowFullOpen = False
            dlg.AnyColor = True
            dlg.Color = txtMessage.Selection.TextBackColor
            dlg.FullOpen = False
            If dlg.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                txtMessage.Selection.TextBackColor = dlg.Color
                FontBackColorDialogButton.ForeColor = dlg.Color
            End If
            txtMessage.Focus()
        End Using
    End Sub
    Private Sub FontLargerButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FontLargerButton.Click
        ' As in TextChanged, an empty box (the user cleared it) is skipped: there is no size to change.
        If FontSizeDropDown.Text.Trim() = String.Empty Then Return
        ' Setting the text raises FontSizeDropDown_TextChanged, which applies the new size; there
        ' is no upper limit.
        Dim currentFontSize As Integer = CType(FontSizeDropDown.Text, Integer)
        currentFontSize += 1
        FontSizeDropDown.Text = currentFontSize.ToString()
    End Sub
    Private Sub FontSmallerButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FontSmallerButton.Click
        If FontSizeDropDown.Text.Trim() = String.Empty Then Return
        Dim currentFontSize As Integer = CType(FontSizeDropDown.Text, Integer)
        currentFontSize -= 1
        ' The size never goes below 6: from 6, one step down gives 5, which is set back to 6.
        If (currentFontSize < 6) Then
            currentFontSize = 6
        End If
        FontSizeDropDown.Text = currentFontSize.ToString()
    End Sub
    Private Sub FontSizeDropDown_TextChanging(sender As Object, e As Telerik.WinControls.TextChangingEventArgs) Handles FontSizeDropDown.TextChanging
        ' Any edit holding a non-digit is cancelled; an empty text is allowed.
        e.Cancel = e.NewValue.Any(Function(character) Not Char.IsNumber(character))
    End Sub

    Private Sub txtMessage_TextContextMenuOpening(sender As Object, e As TXTextControl.TextContextMenuEventArgs) Handles txtMessage.TextContextMenuOpening
        ' Speed text templates get no context menu; for email, a Hyperlink item is added under
        ' Insert.
        If (templateType = MessageTemplateType.SpeedText) Then
            e.Cancel = True
        End If

        Dim contextMenu As ContextMenuStrip = e.TextContextMenu
        For Each item As Object In contextMenu.Items
            If item.Text = "Insert" Then
                Dim toolStripButton As New ToolStripMenuItem("Hyperlink")
                AddHandler toolStripButton.Click, AddressOf HyperLink_Click
                item.DropDownItems.Add(toolStripButton)
            End If
        Next
    End Sub
    Private Sub HyperLink_Click(sender As Object, e As EventArgs)
        Dim dialog As New TXTextControl.HyperlinkDialog(txtMessage)
        dialog.ShowDialog()
        ' After the dialog every link is colored again, including the one just added.
        HighlightHyperlinks(txtMessage, True)
    End Sub
    Private Sub HighlightHyperlinks(ByVal tx As TXTextControl.TextControl, ByVal Highlight As Boolean)
        ' The caret and selection are saved and restored, so coloring the links does not move the
        ' user's place.
        Dim selStart As Integer = tx.Selection.Start
        Dim selLength As Integer = tx.Selection.Length
        For Each lnk As TXTextControl.HypertextLink In tx.HypertextLinks
            ' The link's start is shifted back one to line up with Selection.Start.
            tx.Selection.Start = lnk.Start - 1
            tx.Selection.Length = lnk.Length
            If Highlight Then
                tx.Selection.ForeColor = Color.Blue
                tx.Selection.Underline = TXTextControl.FontUnderlineStyle.Single
            Else
                tx.Selection.ForeColor = Color.Black
                tx.Selection.Underline = TXTextControl.FontUnderlineStyle.None
            End If
        Next
        tx.Selection.Start = selStart
        tx.Selection.Length = selLength
    End Sub

    ''' <summary>
    ''' Moves the selected template one row up in the grid only; nothing is saved until Update Order
    ''' or the closing prompt.
    ''' </summary>
    Private Sub btnUp_Click(sender As Object, e As EventArgs) Handles btnUp.Click
        If uxTemplates.SelectedRows.Count = 0 Then Return
        ' The first row cannot move up.
        If uxTemplates.SelectedRows(0).Index = 0 Then Return

        selRowIndex = uxTemplates.SelectedRows(0).Index
        sortupdated = True
        Dim templates As List(Of TemplateList) = uxTemplates.DataSource
        ' The two SortOrder values are swapped by one step each: rows 3 and 4 become 4 and 3. This
        ' assumes neighbours differ by exactly one.
        templates.Item(selRowIndex).SortOrder -= 1
        templates.Item(selRowIndex - 1).SortOrder += 1

        ' The list is rebound in SortOrder order, and the selection follows the moved row to its
        ' new index.
        uxTemplates.DataSource = templates.OrderBy(Function(i) i.SortOrder).ToList
        uxTemplates.CurrentRow = uxTemplates.Rows(selRowIndex - 1)
        uxTemplates.CurrentRow.IsSelected = True

    End Sub

    Private Sub btnDown_Click(sender As Object, e As EventArgs) Handles btnDown.Click
        If uxTemplates.SelectedRows.Count = 0 Then Return
        ' The last row cannot move down.
        If uxTemplates.SelectedRows(0).Index = uxTemplates.Rows.Count - 1 Then Return
        selRowIndex = uxTemplates.SelectedRows(0).Index
        sortupdated = True
        Dim templates As List(Of TemplateList) = uxTemplates.DataSource
        ' Mirror of btnUp_Click: the selected row gains one and the row below loses one.
        templates.Item(selRowIndex).SortOrder += 1
        templates.Item(selRowIndex + 1).SortOrder -= 1

        uxTemplates.DataSource = templates.OrderBy(Function(i) i.SortOrder).ToList
        uxTemplates.CurrentRow = uxTemplates.Rows(selRowIndex + 1)
        uxTemplates.CurrentRow.IsSelected = True
    End Sub

    ''' <summary>
    ''' Posts the given list to the order endpoint, binds the server's list and reselects row
    ''' selRowIndex.
    ''' </summary>
    Private Sub UpdateRow(rows As List(Of TemplateList))
        Dim reqData = New With {.templates = rows, .ClientID = ClientID, .TemplateType = templateType, .emailAddress = ccBranch.BrariZaUser}
        Dim result = Helper.SendBrariZaWebRequest(WebMethods.POSTMethod, "ccData/UpdateMessageTemplateOrder", Newtonsoft.Json.JsonConvert.SerializeObject(reqData))
        Dim templates = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of TemplateList))(result)
        rdwbLoadTemplate.Visible = True

        uxTemplates.DataSource = templates


        rdwbLoadTemplate.Visible = False

        uxTemplates.CurrentRow = uxTemplates.Rows(selRowIndex)
        uxTemplates.CurrentRow.IsSelected = True
        sortupdated = False

    End Sub

    ''' <summary>
    ''' Posts the whole bound list with its current SortOrder values and binds the list the server
    ''' returns.
    ''' </summary>
    Private Sub btnUpdateOrder_Click(sender As Object, e As EventArgs) Handles btnUpdateOrder.Click

        Dim reqData = New With {.templates = uxTemplates.DataSource, .ClientID = ClientID, .TemplateType = templateType, .emailAddress = ccBranch.BrariZaUser}
        Dim result = Helper.SendBrariZaWebRequest(WebMethods.POSTMethod, "ccData/UpdateMessageTemplateSortOrder", Newtonsoft.Json.JsonConvert.SerializeObject(reqData))
        Dim templates = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of TemplateList))(result)
        ' The flag is cleared before the reply is checked, so closing no longer prompts.
        sortupdated = False

        ' Setting the source to Nothing first makes the grid rebind even if the new list is the
        ' same object.
        uxTemplates.DataSource = Nothing
        uxTemplates.DataSource = templates
    End Sub

    ''' <summary>
    ''' Runs on a worker thread, so it touches no control; the list goes to RunWorkerCompleted
    ''' through e.Result.
    ''' </summary>
    Private Sub _ReloadTemplatesThread_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles _ReloadTemplatesThread.DoWork

        Try
            Dim reqData = New With {.ClientID = ClientID, .TemplateType = templateType, .emailID = ccBranch.BrariZaUser}
            Dim result = Helper.SendBrariZaWebRequest(WebMethods.POSTMethod, "ccData/GetMessageTemplatesByClientID", Newtonsoft.Json.JsonConvert.SerializeObject(reqData))
            Dim templates = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of TemplateList))(result)
            e.Result = templates


        Catch ex As Exception


        End Try

    End Sub

    Private Sub _ReloadTemplatesThread_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _ReloadTemplatesThread.RunWorkerCompleted
        ' Runs on the UI thread; with no result the grid stays as it was.
        If Not e.Result Is Nothing Then
            Dim ds As Object = e.Result

            uxTemplates.DataSource = ds
            rdwbLoadTemplate.Visible = False

            ' Reselects the row from selRowIndex, which must still exist in the new list.
            uxTemplates.CurrentRow = uxTemplates.Rows(selRowIndex)
            uxTemplates.CurrentRow.IsSelected = True
        End If


    End Sub

    Private Sub mnuBuyerSellerLink_Click(sender As Object, e As EventArgs) Handles mnuBuyerSellerLink.Click
        ' Each menu item replaces the current selection with its token, in the form MergeVariables
        ' matches.
        txtMessage.Selection.Text = "[BuyerSellerLink]"
    End Sub

    Private Sub mnuClosingDate_Click(sender As Object, e As EventArgs) Handles mnuClosingDate.Click
        ' Text after " as " is the date format MergeVariables applies.
        txtMessage.Selection.Text = "[ClosingDate as dddd, MMMM d, yyyy]"
    End Sub

    Private Sub mnuCloseTime_Click(sender As Object, e As EventArgs) Handles mnuCloseTime.Click
        ' MergeVariables ignores the format text after " as " for ClosingTime.
        txtMessage.Selection.Text = "[ClosingTime as hh:mm:ss AMPM]"
    End Sub

    Private Sub mnufileNum_Click(sender As Object, e As EventArgs) Handles mnufileNum.Click
        txtMessage.Selection.Text = "[filenumber]"
    End Sub

    Private Sub mnuMarketingRep_Click(sender As Object, e As EventArgs) Handles mnuMarketingRep.Click
        txtMessage.Selection.Text = "[MarketingRepresentative]"
    End Sub

    Private Sub mnuPropAddress_Click(sender As Object, e As EventArgs) Handles mnuPropAddress.Click
        ' "Formatted" is not read; the address is always built in one fixed form.
        txtMessage.Selection.Text = "[Property_1_Address as Formatted]"
    End Sub

    Private Sub mnuSellingBroker_Click(sender As Object, e As EventArgs) Handles mnuSellingBroker.Click
        txtMessage.Selection.Text = "[SellingBrokerCompany]"
    End Sub

    Private Sub mnusettlementOffEmail_Click(sender As Object, e As EventArgs) Handles mnusettlementOffEmail.Click
        txtMessage.Selection.Text = "[SettlementOfficerEmail]"
    End Sub

    Private Sub mnusettlementOfficer_Click(sender As Object, e As EventArgs) Handles mnusettlementOfficer.Click
        txtMessage.Selection.Text = "[SettlementOfficer]"
    End Sub

    Private Sub nuListingBroker_Click(sender As Object, e As EventArgs) Handles nuListingBroker.Click
        txtMessage.Selection.Text = "[ListingBrokerCompany]"
    End Sub

    Private Sub mnuEmail_Click(sender As Object, e As EventArgs) Handles mnuEmail.Click
        txtMessage.Selection.Text = "[PreparedByEmail]"
    End Sub

    Private Sub mnuPreparedBy_Click(sender As Object, e As EventArgs) Handles mnuPreparedBy.Click
        txtMessage.Selection.Text = "[PreparedBy]"
    End Sub

    Private Sub mnuBuyer_Click(sender As Object, e As EventArgs) Handles mnuBuyer.Click
        txtMessage.Selection.Text = "[BuyersCombined]"
    End Sub

    Private Sub mnuSeller_Click(sender As Object, e As EventArgs) Handles mnuSeller.Click
        txtMessage.Selection.Text = "[SellersCombined]"
    End Sub

    ''' <summary>
    ''' Only an unsaved order change stops the close.
    ''' </summary>
    Private Sub SpeedTextTemplate_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If sortupdated Then
            Dim res As System.Windows.Forms.DialogResult = MsgBox("Message templates order has been updated but not saved. Would you like to save?", MsgBoxStyle.YesNoCancel, "Order Updated")
            If res = System.Windows.Forms.DialogResult.Yes Then
                ' Yes saves the order but still cancels this close; with sortupdated now False,
                ' the next close goes through.
                Call Me.btnUpdateOrder_Click(btnUpdateOrder, New EventArgs)
                e.Cancel = True
            ElseIf res = System.Windows.Forms.DialogResult.Cancel Then
                e.Cancel = True
            End If
        End If
    End Sub
End Class
