' Builds a read-only summary view of one closing file inside a WinForms user control. The
' constructor takes a file record, stores its identifiers and looks up the file's master id
' through a web client. It then enables or hides tabs, menu items and toolbar items according to
' that id, the client id and whether documents live in the cloud. Next it renders five
' HTML-formatted Telerik labels from the record plus operator, underwriter, buyer/seller and
' property rows read through DAL classes opened on the data paths and MainForm1.dbEngine. The
' fields it fills (file number, ids, settlement agent, bank code, underwriter name, context menus)
' are set once here. If any step throws, the remaining setup is skipped and only a message box
' reports it.
Imports System.ComponentModel
Imports welteTix
Imports welteTix.ccLink
Imports TRACKACT = welteTix.TRACKACT
Imports CRITITEM = welteTix.CRITITEM
Imports Telerik.WinControls.UI
Imports welteTix.clsCreditLetterTemplateFileInfo
Imports Telerik.WinControls
Imports System.Runtime.InteropServices
Imports IxmeFen
Imports welteTix.clsCreditLetterTemplateDAL
Imports Telerik.WinControls.Data
Imports System.Windows.Forms.Internal

Partial Public Class FileNumberInfo
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Raw file number copied from the CCMASTER record; it is used as the key for every DAL lookup
    ''' below except the buyer/seller query, which reads FILENO from the record directly.
    ''' </summary>
    Private _fileNo As String = String.Empty
    ''' <summary>
    ''' Holds the result of HelperFunctions.ValidFileName applied to _fileNo; it stays empty only if
    ''' the constructor fails before that call.
    ''' </summary>
    Private _fileNoValid As String = String.Empty
    ''' <summary>
    ''' Filled from the Long constructor argument, so a value outside the Integer range raises
    ''' OverflowException inside the constructor's Try and aborts the remaining setup.
    ''' </summary>
    Private _clientId As Integer = 0
    Private _clientNo As String = String.Empty
    ''' <summary>
    ''' Master id returned by the web client for this client/file pair; the constructor treats 0 as
    ''' "never synced" and disables the linking and gateway features.
    ''' </summary>
    Private _ccMasterId As Long = 0
    ''' <summary>
    ''' Cloud-document mode flag; it decides whether the emails menu gets an Add Notes entry,
    ''' whether the Notes grid column stays visible, and whether page 2 is disabled for unsynced
    ''' files.
    ''' </summary>
    Private _docsInCloud As Boolean = False

    ''' <summary>
    ''' Document and email lists start empty and are not filled by the constructor, so any binding
    ''' made before they are loaded shows no rows.
    ''' </summary>
    Private _docs As New BindingList(Of Documents)
    Private _emails As New BindingList(Of Documents)
    Private _titleSearches As New BindingList(Of tblTitleSearch)
    Private _lienSearches As New BindingList(Of tblLienSearch)
    Private _surveys As New BindingList(Of tblSurvey)
    ''' <summary>
    ''' Starts False; nothing in the constructor changes it.
    ''' </summary>
    Private _isDoubleClick As Boolean = False
    ''' <summary>
    ''' Context menus built in the constructor: documents get a single Open item, and emails get
    ''' Open plus, in cloud mode, a separator and Add Notes.
    ''' </summary>
    Private _contextDocs As New RadContextMenu()
    Private _contextEmails As New RadContextMenu()
    ''' <summary>
    ''' Settlement agent and bank code are copied from the file record; the agent is also printed in
    ''' the first summary label.
    ''' </summary>
    Private _setlAgent As String = String.Empty
    Private _bankCode As String = String.Empty
    ''' <summary>
    ''' Filled only when the file has an underwriter code, from UwCodesDAL.GetUwName; otherwise it
    ''' stays empty.
    ''' </summary>
    Private _uwName As String = String.Empty
    ''' <summary>
    ''' Starts False; the constructor never sets it.
    ''' </summary>
    Private _isLocked As Boolean = False

    ''' <summary>
    ''' Order matters: InitializeComponent must run first because every later step reaches into
    ''' designer-created controls. The master-id lookup has to finish before the tab enabling, and
    ''' the five labels are built in sequence from the same record. The clientId parameter is Long,
    ''' but the field it fills is Integer.
    ''' </summary>
    Public Sub New(myFile As CCMASTER, clientId As Long, clientNo As String, dataPath As DataPaths, docsInCloud As Boolean)
        ' One Try covers all of the setup, so an exception at any point (web call, DAL read,
        ' missing grid column, toolbar index) leaves the controls configured only up to that step.
        Try
            ' This call is required by the designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            _fileNo = myFile.FILENO
            ' The transformed copy is kept beside the raw number rather than replacing it, so
            ' lookups below still use the untouched FILENO.
            _fileNoValid = HelperFunctions.ValidFileName(_fileNo)
            _clientId = clientId
            _clientNo = clientNo
            _dataPaths = dataPath
            _docsInCloud = docsInCloud

            ' The Using block disposes the client right after this one synchronous lookup, so the
            ' constructor blocks until the service answers or throws. The call passes the Long
            ' parameter, not the converted field.
            Using clChoice As New TelteNexClient()
                _ccMasterId = clChoice.GetCCMasterIdByClientIdAndFileNo(clientId, _fileNo)
            End Using

            ' Collapses the second split panel at startup so only the first panel of the documents
            ' area is shown.
            uxDocumentsSplitContainer.SplitPanels(1).Collapsed = True

            _setlAgent = myFile.SETLAGENT
            _bankCode = myFile.CBANKCODE

            ' A zero id is read as "not synced yet": the user is warned, and pages are disabled by
            ' position. Reordering pages in the designer would change which tabs these indexes
            ' switch off.
            If _ccMasterId = 0 Then
                MessageBox.Show(Me, _fileNo & " has not been synced before. Open this file in Closers' Choice to sync it.", "Sync Not Performed", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                'disable linking and gateway tabs and prompt operator to open in closers' choice in order to sync it
                '  first time the file is opened.
                uxMainFilePageView.Pages(3).Enabled = False
                ' The gateway toolbar is switched off as a whole, alongside page 3, so its
                ' commands cannot run without a master id.
                uxGatewayCommandBar.Enabled = False

                ' The documents page is disabled only when documents are in the cloud; for local
                ' documents it stays usable even without a sync.
                If _docsInCloud Then uxMainFilePageView.Pages(2).Enabled = False
            End If

            'no credit letters until this is cleaned up, it resides in BuyerSellerAdd i.e. form
            If _clientId = 16 OrElse _clientId = 256 Then
                ' Only client ids 16 and 256 see the first item of this strip; every other client
                ' gets it collapsed, so the item also takes no space.
                CommandBarStripElement4.Items(0).Visibility = ElementVisibility.Visible
            Else
                CommandBarStripElement4.Items(0).Visibility = ElementVisibility.Collapsed
            End If

            'turn off twain, two components TWAIN32 or WIA no reliable way to integrate into our need right now
            '  temporary disabling until time allows to figure it out.
            CommandBarStripElement3.OverflowButton.DropDownMenu.Items(4).Visibility = ElementVisibility.Collapsed
            ' Items 1 through 4 of the overflow drop-down are collapsed, while item 0 stays
            ' visible; the indexes are positional, so the order of the designer items decides what
            ' is hidden.
            CommandBarStripElement3.OverflowButton.DropDownMenu.Items(3).Visibility = ElementVisibility.Collapsed
            CommandBarStripElement3.OverflowButton.DropDownMenu.Items(2).Visibility = ElementVisibility.Collapsed
            CommandBarStripElement3.OverflowButton.DropDownMenu.Items(1).Visibility = ElementVisibility.Collapsed

            ' A new bold Font is derived from the page's own font and applied only to the tab
            ' item, so the page contents keep their regular weight.
            Dim bFont As Font = New Font(uxFileInformationPageViewPage.Font, FontStyle.Bold)
            uxFileInformationPageViewPage.Item.Font = bFont
            uxFileInformationPageViewPage.Tag = True

            'standardizing visibility of tabs.
            uxTrackCritPageViewPage.Item.MinSize = New Size(175, 0)
            ' All three tabs get the same 175-pixel minimum width and centered text, so short and
            ' long captions line up evenly.
            uxTrackCritPageViewPage.Item.TextAlignment = ContentAlignment.MiddleCenter

            uxDocumentsPageViewPage.Item.MinSize = New Size(175, 0)
            uxDocumentsPageViewPage.Item.TextAlignment = ContentAlignment.MiddleCenter

            uxGatewayPageViewPage.Item.MinSize = New Size(175, 0)
            uxGatewayPageViewPage.Item.TextAlignment = ContentAlignment.MiddleCenter

            ' The loop indexes ViewElement.Items by the page count, which relies on the strip
            ' holding exactly one item per page in the same order.
            For i As Integer = 0 To uxMainFilePageView.Pages.Count - 1
                uxMainFilePageView.ViewElement.Items(i).DrawBorder = True
                uxMainFilePageView.ViewElement.Items(i).BorderColor = Color.FromArgb(110, 153, 210)
                uxMainFilePageView.ViewElement.Items(i).BorderBoxStyle = BorderBoxStyle.SingleBorder
            Next

            ' The group box background color feeds the "spacer" headings in the HTML below, which
            ' repeat a heading in this color.
            Dim backColor As Color = RadGroupBox1.BackColor

            ' ToArgb packs alpha, red, green and blue into one Int32, and Hex prints it as up to 8
            ' hex digits. For example, an opaque color (255,191,219,255) packs to &HFFBFDBFF,
            ' which is negative as an Int32, and Hex gives "FFBFDBFF". The labels then use
            ' "#FFBFDBFF", with alpha leading.
            Dim myHexValue = Hex(Convert.ToInt32(backColor.ToArgb))

            Dim item As RadMenuItem

            item = New RadMenuItem()
            item.Text = "Open"
            item.Name = "uxOpenDocument"
            ' The lambdas capture Me, so each menu click calls back into this control instance.
            AddHandler item.Click, Sub() OpenSelectedDocuments()
            _contextDocs.Items.Add(item)
            item = Nothing

            item = New RadMenuItem()
            item.Text = "Open"
            item.Name = "uxOpenEmail"
            AddHandler item.Click, Sub() OpenSelectedEmails()
            _contextEmails.Items.Add(item)

            ' In cloud mode the emails menu grows a separator and an Add Notes item. In local mode
            ' the grid's Notes column is hidden instead, which requires the designer grid to have
            ' a column named "Notes".
            If _docsInCloud Then
                _contextEmails.Items.Add(New RadMenuSeparatorItem())

                item = Nothing
                item = New RadMenuItem()
                item.Text = "Add Notes"
                item.Name = "uxAddNotesEmail"
                AddHandler item.Click, Sub() AddNotesEmail()
                _contextEmails.Items.Add(item)
            Else
                uxEmailsGrid.Columns("Notes").IsVisible = False
            End If

            ' Telerik labels render this limited HTML-like markup. Every field is a span with the
            ' same dark color and 10pt size, and a missing value is printed as "(Not Set)" instead
            ' of being dropped.
            Dim sTextFileInformn As String = "<html>"

            With myFile
                ' The file number line is the one field left out entirely when empty, rather than
                ' shown as "(Not Set)".
                If .FILENO <> String.Empty Then sTextFileInformn = sTextFileInformn & _
                    "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>File Number: </strong>" & .FILENO & "</span><br>"

                'check if the field is empty or not
                If .TRACKNAME <> String.Empty Then
                    ' The double <br> after the tracking name opens a blank gap that groups the
                    ' date and amount lines beneath it.
                    sTextFileInformn = sTextFileInformn & _
                    "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Tracking Name: </strong>" & .TRACKNAME & "</span><br><br>"
                Else
                    sTextFileInformn = sTextFileInformn & _
                    "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Tracking Name: </strong>(Not Set)</span><br><br>"
                End If

                ' CLOSEDATE is nullable; when present it is cast to Date and shown in the current
                ' culture's short date format.
                If .CLOSEDATE IsNot Nothing Then
                    sTextFileInformn = sTextFileInformn & _
                    "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Closing Date: </strong>" & CType(.CLOSEDATE, Date).ToShortDateString & "</span><br>"
                Else
                    sTextFileInformn = sTextFileInformn & _
                    "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Closing Date: </strong>(Not Set)</span><br>"
                End If

                ' A price of zero is treated the same as no price. Otherwise "C2" uses the current
                ' culture, so 250000 prints as "$250,000.00" under en-US.
                If .SALESPRICE IsNot Nothing AndAlso myFile.SALESPRICE <> 0 Then
                    sTextFileInformn = sTextFileInformn & _
                    "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Sales Price: </strong>" & CType(.SALESPRICE, Double).ToString("C2") & "</span><br>"
                Else
                    sTextFileInformn = sTextFileInformn & _
                    "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Sales Price: </strong>(Not Set)</span><br>"
                End If

                ' Loan amount follows the same zero-or-null rule as sales price, and ends with a
                ' double break that separates the money block from the people block.
                If .LOANAMOUNT IsNot Nothing AndAlso myFile.LOANAMOUNT <> 0 Then
                    sTextFileInformn = sTextFileInformn & _
                    "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Loan Amount: </strong>" & CType(.LOANAMOUNT, Double).ToString("C2") & "</span><br><br>"
                Else
                    sTextFileInformn = sTextFileInformn & _
                    "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Loan Amount: </strong>(Not Set)</span><br><br>"
                End If

                ' Prints the same SETLAGENT value the constructor stored earlier in _setlAgent.
                If .SETLAGENT <> String.Empty Then
                    sTextFileInformn = sTextFileInformn & _
                    "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Settlement Agent: </strong>" & .SETLAGENT & "</span><br>"
                Else
                    sTextFileInformn = sTextFileInformn & _
                    "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Settlement Agent: </strong>(Not Set)</span><br>"
                End If

                ' One OperatorsDAL instance serves both the preparer and the officer lookups.
                Dim oper As New OperatorsDAL(_dataPaths.DatabasesPath, MainForm1.dbEngine)

                ' An empty code prints "(Not Set)". A code with no operator row prints the raw
                ' code. A row with an email adds the address in parentheses as a link whose href
                ' is "#", so it only styles the text.
                If .CLOSEPREP = String.Empty Then
                    sTextFileInformn = sTextFileInformn & _
                    "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Closing Preparor: </strong>(Not Set)</span><br>"
                Else
                    ' GetRecord is keyed by the operator code stored on the file; a Nothing result
                    ' is handled just below instead of failing.
                    Dim operRecord As [OPERATOR] = oper.GetRecord(.CLOSEPREP)

                    If operRecord Is Nothing Then
                        sTextFileInformn = sTextFileInformn & _
                            "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Closing Preparor: </strong>" & .CLOSEPREP & "</span><br>"
                    Else
                        If operRecord.operEmail <> String.Empty Then
                            sTextFileInformn = sTextFileInformn & _
                            "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Closing Preparor: </strong>" & .CLOSEPREP & _
                            "  <a style=""text-decoration:none;"" href=""#"">" & "(" & operRecord.operEmail & ")" & "</a></span><br>"
                        Else
                            sTextFileInformn = sTextFileInformn & _
                            "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Closing Preparor: </strong>" & .CLOSEPREP & "</span><br>"
                        End If
                    End If
                End If

                ' The officer lines end without <br> because they are the last entries in this
                ' label.
                If .CLOSEOFCR = String.Empty Then
                    sTextFileInformn = sTextFileInformn & _
                        "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Closing Officer: </strong>(Not Set)</span>"
                Else
                    Dim operRecord As [OPERATOR] = oper.GetRecord(.CLOSEOFCR)

                    If operRecord Is Nothing Then
                        sTextFileInformn = sTextFileInformn & _
                            "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Closing Officer: </strong>" & .CLOSEOFCR & "</span>"
                    Else
                        If operRecord.operEmail <> String.Empty Then
                            sTextFileInformn = sTextFileInformn & _
                            "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Closing Officer: </strong>" & .CLOSEOFCR & _
                            "  <a style=""text-decoration:none;"" href=""#"">" & "(" & operRecord.operEmail & ")" & "</a></span>"
                        Else
                            sTextFileInformn = sTextFileInformn & _
                                "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Closing Officer: </strong>" & .CLOSEOFCR & "</span>"
                        End If
                    End If
                End If

                'add final html tag
                sTextFileInformn = sTextFileInformn & "</html>"

                ' This completes the first label. Its TextAlignment is then set twice, and the
                ' second assignment, TopLeft, is the value that stays in effect.
                uxPropertyLabel.Text = sTextFileInformn
                uxPropertyLabel.TextAlignment = ContentAlignment.MiddleLeft
                uxPropertyLabel.TextAlignment = ContentAlignment.TopLeft

                ' The string is reset for the second label (lender through selling agent), which
                ' is built the same way.
                sTextFileInformn = "<html>"

                ' An empty lender prints a single "(Not Set)" line. Otherwise the name is printed,
                ' and the contact and phone lines follow only when LENDCONTCT is filled; with an
                ' empty contact, the phones are skipped even if present.
                If .LENDNAME = String.Empty Then
                    sTextFileInformn = sTextFileInformn & _
                    "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Lender: </strong>(Not Set)</span><br><br>"
                Else
                    sTextFileInformn = sTextFileInformn & _
                    "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Lender: </strong>" & .LENDNAME & "</span><br>"

                    If .LENDCONTCT <> String.Empty Then
                        If .LENDEMAIL <> String.Empty Then
                            ' The second "Lender:" heading is drawn in the group box back color
                            ' computed above. It takes the same width as the visible heading on
                            ' the line before, so the contact text lines up under the lender name.
                            sTextFileInformn = sTextFileInformn & _
                            "<span style=""color:" & "#" & myHexValue & ";font-size:" & "10" & "pt;""><strong>Lender: </strong></span>" & _
                            "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;"">" & .LENDCONTCT & _
                            "  <a style=""text-decoration:none;"" href=""#"">" & "(" & .LENDEMAIL & ")" & "</a></span><br>"
                        Else
                            sTextFileInformn = sTextFileInformn & _
                            "<span style=""color:" & "#" & myHexValue & ";font-size:" & "10" & "pt;""><strong>Lender: </strong></span>" & _
                            "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;"">" & .LENDCONTCT & "</span><br>"
                        End If

                        ' The phone line always gets its spacer heading, so a contact with no
                        ' usable phones still produces an empty indented line followed by the
                        ' block's double break.
                        Dim _lendPhones As String = "<span style=""color:" & "#" & myHexValue & ";font-size:" & "10" & "pt;""><strong>Lender: </strong></span>" & _
                            "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;"">"

                        ' "(___) ___-____" is the unfilled input-mask text, so it counts as no
                        ' phone, just like an empty string. Phone 1 is followed by a run of spaces
                        ' to separate it from the cell number.
                        If myFile.LENDPHONE1 <> String.Empty AndAlso myFile.LENDPHONE1 <> "(___) ___-____" Then _lendPhones = _lendPhones & "Phone: " & .LENDPHONE1 & "          "
                        If myFile.LENDPHONE2 <> String.Empty AndAlso myFile.LENDPHONE2 <> "(___) ___-____" Then _lendPhones = _lendPhones & "Cell: " & .LENDPHONE2
                        _lendPhones = _lendPhones & "</span><br><br>"
                        sTextFileInformn = sTextFileInformn & _lendPhones
                    End If
                End If

                ' Customer, investor and both agent blocks repeat the lender pattern: a visible
                ' heading line, then spacer-headed contact and phone lines. They reuse the local
                ' name _lendPhones.
                If .CUSTNAME = String.Empty Then
                    sTextFileInformn = sTextFileInformn & _
                    "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Customer: </strong>(Not Set)</span><br><br>"
                Else
                    sTextFileInformn = sTextFileInformn & _
                    "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Customer: </strong>" & .CUSTNAME & "</span><br>"

                    If .CUSTCONTCT <> String.Empty Then
                        If .CUSTEMAIL <> String.Empty Then
                            sTextFileInformn = sTextFileInformn & _
                            "<span style=""color:" & "#" & myHexValue & ";font-size:" & "10" & "pt;""><strong>Customer: </strong></span>" & _
                            "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;"">" & .CUSTCONTCT & _
                            "  <a style=""text-decoration:none;"" href=""#"">" & "(" & .CUSTEMAIL & ")" & "</a></span><br>"
                        Else
                            sTextFileInformn = sTextFileInformn & _
                            "<span style=""color:" & "#" & myHexValue & ";font-size:" & "10" & "pt;""><strong>Customer: </strong></span>" & _
                            "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;"">" & .CUSTCONTCT & "</span><br>"
                        End If

                        Dim _lendPhones As String = "<span style=""color:" & "#" & myHexValue & ";font-size:" & "10" & "pt;""><strong>Customer: </strong></span>" & _
                            "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;"">"

                        ' Customer phones use the same mask filter, so only real numbers appear;
                        ' if both are blank, the line shows just the spacer heading.
                        If .CUSTPHONE1 <> String.Empty AndAlso .CUSTPHONE1 <> "(___) ___-____" Then _lendPhones = _lendPhones & "Phone: " & .CUSTPHONE1 & "          "
                        If .CUSTPHONE2 <> String.Empty AndAlso .CUSTPHONE2 <> "(___) ___-____" Then _lendPhones = _lendPhones & "Cell: " & .CUSTPHONE2
                        _lendPhones = _lendPhones & "</span><br><br>"

                        sTextFileInformn = sTextFileInformn & _lendPhones
                    End If
                End If

                ' An investor with no name prints "(Not Set)" followed by a blank line, keeping
                ' the spacing the same as for a filled block.
                If .INVTNAME = String.Empty Then
                    sTextFileInformn = sTextFileInformn & _
                    "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Investor: </strong>(Not Set)</span><br><br>"
                Else
                    sTextFileInformn = sTextFileInformn & _
                    "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Investor: </strong>" & .INVTNAME & "</span><br>"

                    ' Investor contact details appear only when INVTCONTCT is set; the email, if
                    ' any, is shown as a non-navigating "#" link.
                    If .INVTCONTCT <> String.Empty Then
                        If .INVTEMAIL <> String.Empty Then
                            sTextFileInformn = sTextFileInformn & _
                            "<span style=""color:" & "#" & myHexValue & ";font-size:" & "10" & "pt;""><strong>Investor: </strong></span>" & _
                            "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;"">" & .INVTCONTCT & _
                            "  <a style=""text-decoration:none;"" href=""#"">" & "(" & .INVTEMAIL & ")" & "</a></span><br>"
                        Else
                            sTextFileInformn = sTextFileInformn & _
                            "<span style=""color:" & "#" & myHexValue & ";font-size:" & "10" & "pt;""><strong>Investor: </strong></span>" & _
                            "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;"">" & .INVTCONTCT & "</span><br>"
                        End If

                        Dim _lendPhones As String = "<span style=""color:" & "#" & myHexValue & ";font-size:" & "10" & "pt;""><strong>Investor: </strong></span>" & _
                            "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;"">"

                        ' Same mask check as the other parties, applied to the two investor phone
                        ' fields.
                        If .INVTPHONE1 <> String.Empty AndAlso .INVTPHONE1 <> "(___) ___-____" Then _lendPhones = _lendPhones & "Phone: " & .INVTPHONE1 & "          "
                        If .INVTPHONE2 <> String.Empty AndAlso .INVTPHONE2 <> "(___) ___-____" Then _lendPhones = _lendPhones & "Cell: " & .INVTPHONE2
                        _lendPhones = _lendPhones & "</span><br><br>"

                        sTextFileInformn = sTextFileInformn & _lendPhones
                    End If
                End If
                ' Combines up to three underwriter parts, and each part is added only when the one
                ' before it is set. Codes "ABC","X","" give "ABC - X"; with UWCODE empty, the
                ' result stays empty even if the other parts are filled.
                Dim sStageuse As String = String.Empty

                If .UWCODE IsNot Nothing AndAlso .UWCODE <> String.Empty Then
                    sStageuse = .UWCODE

                    If .UWSTUSE IsNot Nothing AndAlso .UWSTUSE <> String.Empty Then
                        sStageuse = sStageuse & " - " & .UWSTUSE

                        If .UWAREA IsNot Nothing AndAlso .UWAREA <> String.Empty Then
                            sStageuse = sStageuse & " - " & .UWAREA
                        End If
                    End If
                End If

                ' With any underwriter code, the name from UwCodesDAL is shown on the visible line
                ' and the combined code text on the spacer-headed line. The name is also kept in
                ' _uwName.
                If sStageuse <> String.Empty Then
                    Dim uwCodes As New UwCodesDAL(_dataPaths.UnderwriterPath, MainForm1.dbEngine)
                    _uwName = uwCodes.GetUwName(.UWCODE)
                    sTextFileInformn = sTextFileInformn & _
                    "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Underwriter: </strong>" & _uwName & "</span><br>"
                    sTextFileInformn = sTextFileInformn & _
                    "<span style=""color:" & "#" & myHexValue & ";font-size:" & "10" & "pt;""><strong>Underwriter: </strong></span>" & _
                    "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;"">" & sStageuse & "</span><br><br>"
                Else
                    sTextFileInformn = sTextFileInformn & _
                    "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Underwriter: </strong>(Not Set)</span><br><br>"
                End If

                ' Broker lines have no space after the colon and no contact details; only the
                ' agent entries carry an email and phones.
                If .RLT1NAME = String.Empty Then
                    sTextFileInformn = sTextFileInformn & _
                    "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Listing Broker:</strong>(Not Set)</span><br>"
                Else
                    sTextFileInformn = sTextFileInformn & _
                    "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Listing Broker:</strong>" & .RLT1NAME & "</span><br>"
                End If

                ' When REALTYAGT1 is set, an email is appended if present, then a spacer-headed
                ' phone line that is always emitted, even when both phones are blank or masked.
                If .REALTYAGT1 = String.Empty Then
                    sTextFileInformn = sTextFileInformn & _
                    "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Listing Agent: </strong>(Not Set)</span><br><br>"
                Else
                    If .RLT1EMAIL <> String.Empty Then
                        sTextFileInformn = sTextFileInformn & _
                        "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Listing Agent: </strong>" & .REALTYAGT1 & _
                        "  <a style=""text-decoration:none;"" href=""#"">" & "(" & .RLT1EMAIL & ")" & "</a></span><br>"
                    Else
                        sTextFileInformn = sTextFileInformn & _
                        "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Listing Agent: </strong>" & .REALTYAGT1 & "</span><br>"
                    End If
                    Dim _lendPhones As String = "<span style=""color:" & "#" & myHexValue & ";font-size:" & "10" & "pt;""><strong>Listing Agent: </strong></span>" & _
                        "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;"">"

                    ' Phone 1 is tested partly through myFile and partly through the With target;
                    ' both refer to the same record.
                    If myFile.RLT1PHONE1 <> String.Empty AndAlso .RLT1PHONE1 <> "(___) ___-____" Then _lendPhones = _lendPhones & "Phone: " & .RLT1PHONE1 & "          "
                    If .RLT1PHONE2 <> String.Empty AndAlso .RLT1PHONE2 <> "(___) ___-____" Then _lendPhones = _lendPhones & "Cell: " & .RLT1PHONE2
                    _lendPhones = _lendPhones & "</span><br><br>"
                    sTextFileInformn = sTextFileInformn & _lendPhones
                End If

                ' The selling broker line ends with a double break only when empty, so a filled
                ' broker sits directly above its agent line.
                If .RLT2NAME = String.Empty Then
                    sTextFileInformn = sTextFileInformn & _
                    "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Selling Broker:</strong>(Not Set)</span><br><br>"
                Else
                    sTextFileInformn = sTextFileInformn & _
                    "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Selling Broker:</strong>" & .RLT2NAME & "</span><br>"
                End If

                ' When empty, the selling agent line closes the label with a single break; when
                ' filled, its phone line ends with a double break.
                If .REALTYAGT2 = String.Empty Then
                    sTextFileInformn = sTextFileInformn & _
                    "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Selling Agent:  </strong>(Not Set)</span><br>"
                Else
                    If .RLT2EMAIL <> String.Empty Then
                        sTextFileInformn = sTextFileInformn & _
                        "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Selling Agent: </strong>" & .REALTYAGT2 & _
                         "  <a style=""text-decoration:none;"" href=""#"">" & "(" & .RLT2EMAIL & ")" & "</a></span><br>"
                    Else
                        sTextFileInformn = sTextFileInformn & _
                        "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Selling Agent: </strong>" & .REALTYAGT2 & "</span><br>"
                    End If

                    Dim _lendPhones As String = "<span style=""color:" & "#" & myHexValue & ";font-size:" & "10" & "pt;""><strong>Selling Agent: </strong></span>" & _
                        "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;"">"

                    ' Same mask filter as the listing agent.
                    If .RLT2PHONE1 <> String.Empty AndAlso .RLT2PHONE1 <> "(___) ___-____" Then _lendPhones = _lendPhones & "Phone: " & .RLT2PHONE1 & "          "
                    If .RLT2PHONE2 <> String.Empty AndAlso .RLT2PHONE2 <> "(___) ___-____" Then _lendPhones = _lendPhones & "Cell: " & .RLT2PHONE2
                    _lendPhones = _lendPhones & "</span><br><br>"
                    sTextFileInformn = sTextFileInformn & _lendPhones

                End If

                sTextFileInformn = sTextFileInformn & "</html>"

                ' This completes the second label, which gets the same double alignment assignment
                ' as the first, ending at TopLeft.
                RadLabel8.Text = sTextFileInformn
                RadLabel8.TextAlignment = ContentAlignment.MiddleLeft
                RadLabel8.TextAlignment = ContentAlignment.TopLeft

                'instead of using a subreport for grid I just create it in code here bc issues came up later
                sTextFileInformn = "<html>"
                ' Buyers are read with role code "B" and sellers, further down, with "S" from the
                ' same BsInfoDAL, keyed by FILENO.
                Dim buyerString As String = String.Empty

                Dim bsDAL As New BsInfoDAL(_dataPaths.DatabasesPath, MainForm1.dbEngine)
                Dim buyers As List(Of BSINFO) = bsDAL.GetRecord(.FILENO, "B")

                ' bPhoneString is shared by the buyer and seller loops and is rebuilt for each
                ' person before use.
                Dim bPhoneString As String = String.Empty

                ' An empty buyer list produces a single bold "No Buyers" line instead of the
                ' per-buyer blocks.
                If buyers.Count > 0 Then
                    For Each buyer In buyers
                        ' Each buyer line is labelled with BSORDER rather than its position in the
                        ' list, so the numbering shown is whatever order value is stored.
                        buyerString &= "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Buyer " & buyer.BSORDER.ToString & ": </strong>" & buyer.BSNAME & "</span>"

                        ' Only the first non-empty of the three email fields is shown: EMAIL1,
                        ' then EMAIL2, then EMAIL3.
                        If buyer.BSEMAIL1 <> String.Empty Then
                            buyerString &= "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><a style=""text-decoration:none;"" href=""#"">" & "(" & buyer.BSEMAIL1 & ")" & "</a></span>"
                        ElseIf buyer.BSEMAIL2 <> String.Empty Then
                            buyerString &= "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><a style=""text-decoration:none;"" href=""#"">" & "(" & buyer.BSEMAIL2 & ")" & "</a></span>"
                        ElseIf buyer.BSEMAIL3 <> String.Empty Then
                            buyerString &= "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><a style=""text-decoration:none;"" href=""#"">" & "(" & buyer.BSEMAIL3 & ")" & "</a></span>"
                        End If

                        buyerString &= "<br>"

                        ' Placeholders are written into the BSINFO objects themselves, so any
                        ' later code holding these same objects sees "(No Street)" and the others
                        ' instead of empty strings.
                        If buyer.BSSTREET = String.Empty Then buyer.BSSTREET = "(No Street)"
                        If buyer.BSCITY = String.Empty Then buyer.BSCITY = "(No City)"
                        If buyer.BSSTATE = String.Empty Then buyer.BSSTATE = "(No State)"
                        If buyer.BSZIP = String.Empty Then buyer.BSZIP = "(No Zip)"

                        If buyer.BSORDER <> buyers.Count Then
                            buyerString &= "<span style=""color:" & "#" & myHexValue & ";font-size:" & "10" & "pt;""><strong>Buyer " & buyer.BSORDER.ToString & ": </strong>" & _
                            "</span><span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;"">" & buyer.BSSTREET & ", " & buyer.BSCITY & ", " & buyer.BSSTATE & "  " & buyer.BSZIP & "</span>"
                        Else
                            buyerString &= "<span style=""color:" & "#" & myHexValue & ";font-size:" & "10" & "pt;""><strong>Buyer " & _
                                buyer.BSORDER.ToString & ": </strong></span><span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;"">" & _
                                buyer.BSSTREET & ", " & buyer.BSCITY & ", " & buyer.BSSTATE & "  " & buyer.BSZIP & "</span>"
                        End If

                        buyerString &= "<br>"

                        ' The phone line always starts with a spacer heading in the back color, so
                        ' a buyer with no phones still gets an indented empty line.
                        bPhoneString = "<span style=""color:" & "#" & myHexValue & ";font-size:" & "10" & "pt;""><strong>Buyer " & buyer.BSORDER.ToString & ": </strong></span>"

                        ' A phone with a type prints as "type: number". For example, type "Home"
                        ' and number "555-0100" print "Home: 555-0100"; without a type the label
                        ' "Phone:" is used.
                        If buyer.BSPHONE1 <> String.Empty Then
                            If buyer.BSPHONE1TY <> String.Empty Then
                                bPhoneString = bPhoneString & _
                            "</strong></span>" & "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;"">" & buyer.BSPHONE1TY & ": " & buyer.BSPHONE1 & "</span>   "
                            Else
                                bPhoneString = bPhoneString & _
                            "</span><span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;"">Phone: " & buyer.BSPHONE1 & "</span>"
                            End If
                        End If

                        If buyer.BSPHONE2 <> String.Empty Then
                            If buyer.BSPHONE2TY <> String.Empty Then
                                bPhoneString = bPhoneString & _
                            "</span>" & "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;"">" & buyer.BSPHONE2TY & ": " & buyer.BSPHONE2 & "</span>   "
                            Else
                                bPhoneString = bPhoneString & _
                            "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;"">Phone: " & buyer.BSPHONE2 & "</span>"
                            End If
                        End If

                        ' A third phone repeats the spacer heading before its own text, so it is
                        ' set apart on the line from phones 1 and 2.
                        If buyer.BSPHONE3 <> String.Empty Then

                            If bPhoneString = String.Empty Then bPhoneString = bPhoneString & "<span style=""color:" & "#" & myHexValue & ";font-size:" & "10" & "pt;""><strong>Buyer " & _
                                buyer.BSORDER.ToString & ": </strong></span>   "

                            If buyer.BSPHONE3TY <> String.Empty Then
                                bPhoneString = bPhoneString & _
                            "<span style=""color:" & "#" & myHexValue & ";font-size:" & "10" & "pt;""><strong>Buyer " & buyer.BSORDER.ToString & ": </strong></span>" & "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;"">" & buyer.BSPHONE3TY & ": " & _
                            buyer.BSPHONE3 & "</span>   "
                            Else
                                bPhoneString = bPhoneString & _
                            "<span style=""color:" & "#" & myHexValue & ";font-size:" & "10" & "pt;""><strong>Buyer " & buyer.BSORDER.ToString & ": </strong></span>" & "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;"">Phone: " & _
                            buyer.BSPHONE3 & "</span>   "
                            End If
                        End If

                        ' The phone line is appended after the address line for every buyer,
                        ' whether or not any phone was found.
                        buyerString = buyerString & bPhoneString

                        ' A blank-line separator follows every buyer whose BSORDER differs from
                        ' the list count. With orders 1, 2 and 3, gaps follow buyers 1 and 2 but
                        ' not 3. This relies on the orders running from 1 to the count.
                        If buyer.BSORDER <> buyers.Count Then buyerString = buyerString & "<br><br>"
                    Next
                Else
                    buyerString = buyerString & "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>No Buyers</strong></span>"
                End If
                ' The buyers label is wrapped in its own html tags; unlike the first two labels,
                ' its alignment is left as set in the designer.
                sTextFileInformn = sTextFileInformn & buyerString & "</html>"
                RadLabel5.Text = sTextFileInformn

                sTextFileInformn = "<html>"
                Dim sellerString As String = String.Empty

                ' Sellers come from the same DAL instance and are processed like buyers, except
                ' for how the phone line is handled.
                Dim sinfo As List(Of BSINFO) = bsDAL.GetRecord(.FILENO, "S")

                ' An empty seller list produces a single bold "No Sellers" line.
                If sinfo.Count > 0 Then
                    For Each seller In sinfo
                        sellerString &= "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Seller " & seller.BSORDER.ToString & ": </strong>" & seller.BSNAME & "</span>"

                        ' The same first-non-empty email rule as for buyers applies.
                        If seller.BSEMAIL1 <> String.Empty Then
                            sellerString &= "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><a style=""text-decoration:none;"" href=""#"">" & "(" & seller.BSEMAIL1 & ")" & "</a></span>"
                        ElseIf seller.BSEMAIL2 <> String.Empty Then
                            sellerString &= "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><a style=""text-decoration:none;"" href=""#"">" & "(" & seller.BSEMAIL2 & ")" & "</a></span>"
                        ElseIf seller.BSEMAIL3 <> String.Empty Then
                            sellerString &= "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><a style=""text-decoration:none;"" href=""#"">" & "(" & seller.BSEMAIL3 & ")" & "</a></span>"
                        End If

                        sellerString &= "<br>"

                        ' Empty seller address parts are overwritten in place with placeholders,
                        ' just as for buyers.
                        If seller.BSSTREET = String.Empty Then seller.BSSTREET = "(No Street)"
                        If seller.BSCITY = String.Empty Then seller.BSCITY = "(No City)"
                        If seller.BSSTATE = String.Empty Then seller.BSSTATE = "(No State)"
                        If seller.BSZIP = String.Empty Then seller.BSZIP = "(No Zip)"

                        If seller.BSORDER <> sinfo.Count Then
                            sellerString &= "<span style=""color:" & "#" & myHexValue & ";font-size:" & "10" & "pt;""><strong>Seller " & seller.BSORDER.ToString & ": </strong>" & _
                            "</span><span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;"">" & seller.BSSTREET & ", " & seller.BSCITY & ", " & seller.BSSTATE & "  " & seller.BSZIP & "</span>"
                        Else
                            sellerString &= "<span style=""color:" & "#" & myHexValue & ";font-size:" & "10" & "pt;""><strong>Seller " & _
                                seller.BSORDER.ToString & ": </strong></span><span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;"">" & _
                                seller.BSSTREET & ", " & seller.BSCITY & ", " & seller.BSSTATE & "  " & seller.BSZIP & "</span>"
                        End If

                        ' Unlike buyers, a seller gets a phone line, and the break before it, only
                        ' when at least one of the three phones is non-empty. A seller with no
                        ' phones ends at the address line.
                        If seller.BSPHONE1 <> String.Empty OrElse seller.BSPHONE2 <> String.Empty OrElse seller.BSPHONE3 <> String.Empty Then
                            sellerString = sellerString & "<br>"
                            bPhoneString = "<span style=""color:" & "#" & myHexValue & ";font-size:" & "10" & "pt;""><strong>Seller " & _
                                seller.BSORDER.ToString & ": </strong></span>"

                            ' Each phone is printed as "type: number" or "Phone: number" and
                            ' followed by spaces, so several phones share one line.
                            If seller.BSPHONE1 <> String.Empty Then
                                If seller.BSPHONE1TY <> String.Empty Then
                                    bPhoneString = bPhoneString & _
                                "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;"">" & seller.BSPHONE1TY & _
                                ": " & seller.BSPHONE1 & "</span>   "
                                Else
                                    bPhoneString = bPhoneString & _
                                "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;"">Phone: " & seller.BSPHONE1 & "</span>   "
                                End If
                            End If

                            ' bPhoneString already starts with the seller heading at this point,
                            ' so phone 2 is appended to the same line.
                            If seller.BSPHONE2 <> String.Empty Then
                                If bPhoneString = String.Empty Then bPhoneString = bPhoneString & _
                                    "<span style=""color:" & "#" & myHexValue & ";font-size:" & "10" & "pt;""><strong>Seller " &
                                    seller.BSORDER.ToString & ": </strong></span>   "
                                If seller.BSPHONE2TY <> String.Empty Then
                                    bPhoneString = bPhoneString & _
                                "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;"">" & seller.BSPHONE2TY & _
                                ": " & seller.BSPHONE2 & "</span>   "
                                Else
                                    bPhoneString = bPhoneString & _
                                "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;"">Phone: " & seller.BSPHONE2 & "</span>   "
                                End If
                            End If

                            ' Phone 3 is appended the same way, after any of phones 1 and 2.
                            If seller.BSPHONE3 <> String.Empty Then
                                If bPhoneString = String.Empty Then bPhoneString = bPhoneString & _
                                    "<span style=""color:" & "#" & myHexValue & ";font-size:" & "10" & "pt;""><strong>Seller " & _
                                    seller.BSORDER.ToString & ": </strong></span>"
                                If seller.BSPHONE3TY <> String.Empty Then
                                    bPhoneString = bPhoneString & _
                                    "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;"">" & seller.BSPHONE3TY & ": " & seller.BSPHONE3 & "</span>   "
                                Else
                                    bPhoneString = bPhoneString & _
                                    "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;"">Phone: " & seller.BSPHONE3 & "</span>   "
                                End If
                            End If
                            sellerString = sellerString & bPhoneString
                        End If
                        ' Separator logic matches the buyers loop: no trailing gap after the
                        ' seller whose BSORDER equals the list count.
                        If seller.BSORDER <> sinfo.Count Then sellerString = sellerString & "<br><br>"
                    Next
                Else
                    sellerString = sellerString & _
                    "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>No Sellers</strong></span>"
                End If

                sTextFileInformn = sTextFileInformn & sellerString & "</html>"
                RadLabel6.Text = sTextFileInformn
                sTextFileInformn = "<html>"

                ' Properties are read by _fileNo. Unlike buyers and sellers, they are numbered by
                ' their position in the list through count, not by a stored order field.
                Dim propDal As New PropertyDAL(_dataPaths.DatabasesPath, MainForm1.dbEngine)
                Dim props As List(Of [PROPERTY]) = propDal.GetRecord(_fileNo)
                Dim count As Integer = 0
                Dim addStr As String = String.Empty

                ' An empty list leaves addStr empty, so the properties label renders as an empty
                ' html block with no "(Not Set)" text.
                For Each prop In props
                    count += 1

                    ' Empty address parts are replaced in place on each PROPERTY object before
                    ' formatting.
                    If prop.PROPSTREET = String.Empty Then prop.PROPSTREET = "(No Street)"
                    If prop.PROPCITY = String.Empty Then prop.PROPCITY = "(No City)"
                    If prop.PROPSTATE = String.Empty Then prop.PROPSTATE = "(No State)"
                    If prop.PROPZIP = String.Empty Then prop.PROPZIP = "(No Zip)"

                    ' A single property is labelled "Property Address". With two, the text is
                    ' "Property 1: …" then a blank line, then "Property 2: …" with no trailing
                    ' break.
                    If props.Count > 1 Then
                        If count <> props.Count Then
                            addStr = addStr & "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Property " & count.ToString & ": </strong>" & prop.PROPSTREET & ", " & prop.PROPCITY & ", " & prop.PROPSTATE & "  " & prop.PROPZIP & "</span><br><br>"
                        Else
                            addStr = addStr & "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Property " & count.ToString & ": </strong>" & prop.PROPSTREET & ", " & prop.PROPCITY & ", " & prop.PROPSTATE & "  " & prop.PROPZIP & "</span>"
                        End If
                    Else
                        addStr = addStr & "<span style=""color:" & "#040203" & ";font-size:" & "10" & "pt;""><strong>Property Address: </strong>" & prop.PROPSTREET & ", " & prop.PROPCITY & ", " & prop.PROPSTATE & "  " & prop.PROPZIP & "</span>"
                    End If
                Next

                sTextFileInformn = sTextFileInformn & addStr & "</html>"
                ' The properties label is the last of the five HTML labels.
                RadLabel7.Text = sTextFileInformn

                ' The borders of both scrollable panels are collapsed so the labels inside them
                ' show without a frame.
                RadScrollablePanel1.PanelElement.Border.Visibility = ElementVisibility.Collapsed
                RadScrollablePanel2.PanelElement.Border.Visibility = ElementVisibility.Collapsed
            End With

            ' A check box element cannot sit directly in a command bar strip, so it is wrapped in
            ' a CommandBarHostItem before insertion.
            Dim myHost As New CommandBarHostItem()
            uxEmailsCheckBox.Text = "Include Emails"
            ' Checked is set to False before the handler is attached at the next step, so this
            ' initial value does not raise ToggleStateChanged.
            uxEmailsCheckBox.Checked = False
            ' The element is assigned to a variable of the base RadToggleButtonElement type only
            ' to reach its ToggleStateChanged event.
            Dim elem As RadToggleButtonElement = uxEmailsCheckBox
            AddHandler elem.ToggleStateChanged, AddressOf uxEmailsCheckBox_ToggleStateChanged
            myHost.HostedItem = uxEmailsCheckBox
            myHost.VisibleInStrip = True
            ' The hosted check box goes in at position 15, which requires the strip to already
            ' hold at least 15 items. Otherwise Insert throws and the catch below skips the
            ' notes-page step.
            CommandBarStripElement1.Items.Insert(15, myHost)

            ' The notes page tab is made visible as the final setup step, so an earlier exception
            ' leaves it in its designer state.
            uxNotesPage.Item.Visibility = ElementVisibility.Visible

        Catch ex As Exception
            ' Only the exception message is shown, with the control's name as the caption; the
            ' control is still returned to the caller in whatever state it reached.
            MessageBox.Show(ex.Message, "FileNumberInfo")
        End Try
    End Sub
    ''' <summary>
    ''' Public tracking-action and required-item lists start as new empty BindingLists; the
    ''' constructor does not fill them.
    ''' </summary>
    Public Property FileTracking As New BindingList(Of TRACKACT)
    Public Property FileRequired As New BindingList(Of CRITITEM)

    ''' <summary>
    ''' As a field initializer, this runs before the constructor body in VB, so the element already
    ''' exists when the constructor sets its text and hosts it in the strip.
    ''' </summary>
    Private uxEmailsCheckBox As New RadCheckBoxElement()

End Class
