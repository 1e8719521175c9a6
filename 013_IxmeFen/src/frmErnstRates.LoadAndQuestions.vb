' Loads the current file's records and sets up the wizard, then asks the BrariZa web service for
' jurisdictions and questions and builds the rate-question table. The load handler checks the
' collaboration credentials and fills FileInfo.Instance with the master, property, title-insurance
' and settlement or disclosure records. GetJurisdiction and GetQuestions both post JSON built from
' FileInfo.Instance.Properties(0) and the master's loan and sales amounts. SetQuestions lays the
' returned questions out in three columns: question label, input control and element label.
' GetRates later reads that table back by column position, so it depends on the column layout
' SetQuestions builds.
Imports welteTix.ccLink
Imports CALMENO.DAL.EDMX
Imports welteTix.CC.Models
Imports IxmeFen.UserControls
Imports CALMENO.DAL
Imports CALMENO.DAL.DBF

Imports CALMENO.BLL
Imports Newtonsoft.Json
Imports CALMENO.DAL.EDMX.Models
Imports Telerik.WinControls.UI
Imports welteTix.Models.Credentials


Partial Public Class frmErnstRates
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' The client record has to exist before ClientId is read for authentication and for the
    ''' master-id lookup. If the credentials are rejected, or no property is found, the form closes
    ''' and returns before the wizard is wired.
    ''' </summary>
    Private Sub ErnstRates_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        bLoading = True

        creds = New LinkCredentials()


        creds.userName = ccBranch.BrariZaUser
        creds.userPassword = ccBranch.BrariZaPassword


        ' The client row is fetched only when the shared FileInfo singleton does not already hold
        ' one.
        If FileInfo.Instance.tblclient Is Nothing Then

            Using ccClient As New TelteNexClient()
                FileInfo.Instance.tblclient = ccClient.GetClientByClientID(FileInfo.Instance.ClientNo)
            End Using
        End If

        ' A Nothing result means the user has no collaboration login for this service, so the form
        ' is closed at once.
        credsCollab = CredsHelper.AuthenticateCollaborationCredentials(FileInfo.Instance.tblclient.ClientId, creds, "Ernst")
        If credsCollab Is Nothing Then
            Me.Close()
            Return
        End If
        uxPartnerLogin.Text = credsCollab.Credential.CollabUserName

        uxUserName.Text = creds.userName
        Me.Text = "Ernst - " & FileInfo.Instance.CurrentFileNo
        endorsements = Nothing

        ' The wizard's Finish button runs SaveRates and its Cancel button runs btnCancel_Click.
        ' The Help button is hidden.
        AddHandler RadWizard1.CommandArea.FinishButton.Click, AddressOf SaveRates
        AddHandler RadWizard1.CommandArea.CancelButton.Click, AddressOf btnCancel_Click
        RadWizard1.HelpButton.Visibility = Telerik.WinControls.ElementVisibility.Collapsed

        Dim ccMasterbll As New CALMENO.BLL.CCMasterBLL(dataPath.DatabasesPath, dbEngine)
        FileInfo.Instance.ccMaster = ccMasterbll.GetRecord(FileInfo.Instance.CurrentFileNo)

        Dim propertybll As New CALMENO.BLL.PropertyBLL(dataPath.DatabasesPath, dbEngine)
        FileInfo.Instance.Properties = propertybll.GetRecord(FileInfo.Instance.CurrentFileNo)

        Dim tilendersbll As New CALMENO.BLL.TILendersBLL(dataPath.DatabasesPath, dbEngine)
        FileInfo.Instance.entTILenders = tilendersbll.GetRecord(FileInfo.Instance.CurrentFileNo)

        Dim tiownersbll As New CALMENO.BLL.TIOwnersBLL(dataPath.DatabasesPath, dbEngine)
        FileInfo.Instance.entTIOwners = tiownersbll.GetRecord(FileInfo.Instance.CurrentFileNo)

        Using ccClient As New TelteNexClient()
            ccMasterId = ccClient.GetCCMasterIdByClientIdAndFileNo(FileInfo.Instance.tblclient.ClientId, FileInfo.Instance.CurrentFileNo)
        End Using

        ' The list starts empty on every load, so no settlement charges are carried over from an
        ' earlier use of the form.
        SavesetlChrgs = New List(Of CALMENO.DAL.EDMX.Models.SetlChrgs)
        If FileInfo.Instance.ccMaster IsNot Nothing Then
            txtLoanAmount.Text = FileInfo.Instance.ccMaster.LOANAMOUNT.Value
            txtSalesPrice.Text = FileInfo.Instance.ccMaster.SALESPRICE.Value

            ' An explicit estate type on the master wins when it is present and non-zero.
            ' Otherwise owner and lender coverage choose the type: both non-zero gives 7, owner
            ' only gives 3, lender only gives 1. For example, owner coverage 250000 with lender
            ' coverage 0 calls setRateType(3), which enables only the deed group. When neither
            ' coverage is non-zero, the groups keep their designer state.
            If FileInfo.Instance.ccMaster.TYPEESTATE IsNot Nothing AndAlso FileInfo.Instance.ccMaster.TYPEESTATE Then
                setRateType(FileInfo.Instance.ccMaster.TYPEESTATE.Value)
            ElseIf FileInfo.Instance.entTIOwners IsNot Nothing AndAlso FileInfo.Instance.entTIOwners.COVERAGE <> 0 AndAlso FileInfo.Instance.entTILenders IsNot Nothing AndAlso FileInfo.Instance.entTILenders.COVERAGE <> 0 Then
                setRateType(7)
            ElseIf FileInfo.Instance.entTIOwners IsNot Nothing AndAlso FileInfo.Instance.entTIOwners.COVERAGE <> 0 Then
                setRateType(3)
            ElseIf FileInfo.Instance.entTILenders IsNot Nothing AndAlso FileInfo.Instance.entTILenders.COVERAGE <> 0 Then
                setRateType(1)
            End If

            If FileInfo.Instance.ccMaster.USENEWHUD = 1 Then
                Dim ccSetlbll As New SetlChrgsBLL(dataPath.DatabasesPath, dbEngine)
                FileInfo.Instance.setlChrgs = ccSetlbll.GetRecord(FileInfo.Instance.CurrentFileNo)
                txtPgesDeed.Text = FileInfo.Instance.setlChrgs.Where(Function(i) i.SITMNO = 1202 And i.SITMSUB = "D").FirstOrDefault()?.SITMPAGES.ToString()
                txtPgesMtg.Text = FileInfo.Instance.setlChrgs.Where(Function(i) i.SITMNO = 1202 And i.SITMSUB = "M").FirstOrDefault()?.SITMPAGES.ToString()
                txtReleasePages.Text = FileInfo.Instance.setlChrgs.Where(Function(i) i.SITMNO = 1202 And i.SITMSUB = "R").FirstOrDefault()?.SITMPAGES.ToString()
            ElseIf FileInfo.Instance.ccMaster.USENEWHUD = 2 Then
                discItems = New DiscItemBLL(dataPath.DatabasesPath, dbEngine).GetRecord(FileInfo.Instance.CurrentFileNo)

                Dim bb As New DisclosureBLL(dataPath.DatabasesPath, dbEngine)
                FileInfo.Instance.entDisclosure = bb.GetRecord(FileInfo.Instance.CurrentFileNo)
                If FileInfo.Instance.entDisclosure IsNot Nothing Then
                    txtPgesDeed.Text = FileInfo.Instance.entDisclosure.PAGESDEED.Value
                    txtPgesMtg.Text = FileInfo.Instance.entDisclosure.PAGESMTG.Value
                End If

                SaveDisclosure = FileInfo.Instance.entDisclosure
                SaveDiscItems = New List(Of CALMENO.DAL.EDMX.DISCITEM)
            End If
        End If

        ' The property list is read again through the DAL, replacing what the BLL loaded earlier.
        ' The emptiness check that follows keeps Properties(0) valid for GetJurisdiction and
        ' GetQuestions.
        FileInfo.Instance.Properties = New CALMENO.DAL.DBF.PropertyDAL(dataPath.DatabasesPath, dbEngine).GetRecord(FileInfo.Instance.CurrentFileNo)

        If FileInfo.Instance.Properties Is Nothing OrElse FileInfo.Instance.Properties.Count <= 0 Then
            MsgBox("Property Not found ", MsgBoxStyle.Critical, " File " & FileInfo.Instance.CurrentFileNo)
            Me.Close()
            Return
        End If

        ' Each rate type is a tuple of (code, caption). The combo shows Item2 and uses Item1 as
        ' the value.
        uxRateType.DisplayMember = "Item2"
        uxRateType.ValueMember = "Item1"

        uxRateType.DataSource = GetRateTypes()

        ' The default is Purchase. A master marked REFINANCE selects MortRefi instead. A missing
        ' master yields Nothing, which the If treats as false.
        Dim id As String = "Mort"

        If FileInfo.Instance.ccMaster?.REFINANCE Then
            id = "MortRefi"
        End If

        uxRateType.SelectedValue = id
        ' Jurisdictions are fetched only after a rate type is selected, because GetJurisdiction
        ' does nothing when SelectedItem is Nothing.
        GetJurisdiction()
        bLoading = False

    End Sub


    ''' <summary>
    ''' Code 1 enables only the mortgage group, 3 only the deed group and 7 both. Any other value
    ''' leaves both groups as they were.
    ''' </summary>
    Private Sub setRateType(value As Integer)
        If value = 1 Then
            rgDeed.Enabled = False
            rgMortgage.Enabled = True
        ElseIf value = 3 Then
            rgDeed.Enabled = True
            rgMortgage.Enabled = False
        ElseIf value = 7 Then
            rgDeed.Enabled = True
            rgMortgage.Enabled = True
        End If
    End Sub



    Private Function GetRateTypes() As List(Of Tuple(Of String, String))
        Return New List(Of Tuple(Of String, String)) From {
            New Tuple(Of String, String)("Mort", "Purchase"),
            New Tuple(Of String, String)("MortRefi", "Refinance"),
            New Tuple(Of String, String)("Deed", "Deed"),
            New Tuple(Of String, String)("DeedAmend", "Deed Amendment"),
            New Tuple(Of String, String)("Assn", "Assignment"),
            New Tuple(Of String, String)("Rel", "Release"),
            New Tuple(Of String, String)("SUBORD", "Subordination"),
            New Tuple(Of String, String)("POA", "Power of Attorney")
        }
    End Function
    ''' <summary>
    ''' Text containing a colon becomes HTML with the part before the colon in bold. For example,
    ''' "Loan Type: Purchase" becomes "&lt;html&gt;&lt;b&gt;Loan Type:&lt;/b&gt;
    ''' Purchase&lt;/html&gt;". Labels fill their table cell and do not size to their text.
    ''' </summary>
    Private Function GetLabel(text As String, Optional visible As Boolean = True) As RadLabel
        If text.Contains(":") Then
            text = "<html><b>" + text
            text = text.Replace(":", ":</b>  ")
            text += "</html>"

        End If
        Dim lbl As New RadLabel With {
                .Text = text,
                .Visible = visible,
                .Anchor = AnchorStyles.Top,
                .Dock = DockStyle.Fill,
                .AutoSize = False,
                .Font = New Font("Segoe UI", 10.0F)
        }
        Return lbl

    End Function


    Private Function GetButton(text As String) As RadButton
        Dim b As New RadButton()
        b.Text = text
        Return b

    End Function

    ''' <summary>
    ''' A default of zero shows an empty box rather than "0". Any other integer is shown as its
    ''' text.
    ''' </summary>
    Private Function GetNumeric(defaultvalue As Integer) As NumericControl
        Dim txt As New NumericControl()
        txt.Mask = "d"
        txt.MaskType = Telerik.WinControls.UI.MaskType.Numeric
        txt.Anchor = AnchorStyles.Left
        txt.Width = 50
        If defaultvalue <> 0 Then
            txt.Text = defaultvalue
        Else
            txt.Text = ""
        End If

        Return txt

    End Function

    ''' <summary>
    ''' Returns a Yes/No switch left-anchored in its cell and preset to the given value.
    ''' </summary>
    Private Function GetYesNo(DefaultValue As Boolean) As RadToggleSwitch
        Dim btn As New RadToggleSwitch()
        btn.OnText = "Yes"
        btn.OffText = "No"
        btn.Value = DefaultValue
        btn.Anchor = AnchorStyles.Left
        Return btn
    End Function

    ''' <summary>
    ''' The request carries the first property's state, zip and county, plus the loan and sales
    ''' amounts, which are Nothing when no master record was loaded.
    ''' </summary>
    Private Sub GetJurisdiction()
        If uxRateType.SelectedItem IsNot Nothing Then
            Dim model = New With {
                .State = FileInfo.Instance.Properties(0).PROPSTATE,
                .MortgageAmount = FileInfo.Instance.ccMaster?.LOANAMOUNT,
                .SalesPrice = FileInfo.Instance.ccMaster?.SALESPRICE,
                .ZipCode = FileInfo.Instance.Properties(0).PROPZIP,
                .County = FileInfo.Instance.Properties(0).PROPCOUNTY,
                .emailID = ccBranch.BrariZaUser
            }
            Dim str As String = Helper.SendBrariZaWebRequest(WebMethods.POSTMethod, "Ernst\GetJurisdiction", JsonConvert.SerializeObject(model))
            Dim answer = JsonConvert.DeserializeObject(Of GetQuestionsResponse)(str)
            ' With more than one jurisdiction, a placeholder with an empty PageRec is put first so
            ' the user has to choose one. A single jurisdiction is bound on its own and ends up
            ' selected.
            If answer.Indexes.Count > 1 Then
                Dim ind As New ErnstIndex
                ind.Juris = " -- Please Select --"
                ind.PageRec = ""
                answer.Indexes.Insert(0, ind)
            End If
            ' bLoading is held True only while the combo is rebound, and is False again on return.
            bLoading = True
            uxJurisdiction.DisplayMember = "Juris"
            uxJurisdiction.ValueMember = "PageRec"
            uxJurisdiction.DataSource = answer.Indexes
            bLoading = False

        End If

    End Sub

    ''' <summary>
    ''' The document list always starts with Mort or MortRefi. Deed is added when deed pages were
    ''' entered, then each checked extra document. For example, a refinance with deed pages "3" and
    ''' Release checked sends MortRefi, Deed and Rel.
    ''' </summary>
    Private Sub GetQuestions()
        Dim documents As New List(Of String)
        If FileInfo.Instance.ccMaster?.REFINANCE.GetValueOrDefault Then
            documents.Add("MortRefi")
        Else
            documents.Add("Mort")
        End If
        If txtPgesDeed.Text <> "" Then
            documents.Add("Deed")
        End If
        If chkAssignment.Checked Then
            documents.Add("Assn")
        End If
        If chkRelease.Checked Then
            documents.Add("Rel")
        End If
        If chkSubordination.Checked Then
            documents.Add("SUBORD")
        End If
        If chkPOA.Checked Then
            documents.Add("POA")
        End If

        ' PageRec comes from the chosen jurisdiction item. It is the same value SetQuestions
        ' matches against each question's Page list.
        Dim model = New With {
            .State = FileInfo.Instance.Properties(0).PROPSTATE,
            .MortgageType = documents,
            .MortgageAmount = FileInfo.Instance.ccMaster?.LOANAMOUNT,
            .SalesPrice = FileInfo.Instance.ccMaster?.SALESPRICE,
            .ZipCode = FileInfo.Instance.Properties(0).PROPZIP,
            .County = FileInfo.Instance.Properties(0).PROPCOUNTY,
            .emailID = ccBranch.BrariZaUser,
            .PageRec = uxJurisdiction.SelectedItem.Value
        }

        Dim str As String = Helper.SendBrariZaWebRequest(WebMethods.POSTMethod, "Ernst\GetQuestions", JsonConvert.SerializeObject(model))

        Dim answer = JsonConvert.DeserializeObject(Of GetQuestionsResponse)(str)
        SetQuestions(answer.questions)
    End Sub

    ''' <summary>
    ''' RowCount starts at the number of questions and drops by one for each question skipped.
    ''' Percent row styles are added so that every row index used below has a style to resize.
    ''' </summary>
    Private Sub SetQuestions(questions As List(Of ErnstQuestions))
        tableQuestions.Controls.Clear()
        tableQuestions.RowCount = questions.Count

        If tableQuestions.RowStyles.Count < tableQuestions.RowCount Then
            For i As Integer = 0 To tableQuestions.RowCount - tableQuestions.RowStyles.Count - 1
                tableQuestions.RowStyles.Add(New RowStyle(SizeType.Percent))
            Next
        End If
        Dim rowStyle As TableLayoutRowStyleCollection = tableQuestions.RowStyles
        Dim index As Short = 0
        For Each q In questions
            ' A Page that is empty or "ALL" shows the question for every jurisdiction. Otherwise
            ' Page is a space-separated list of PageRec codes. For example, "A1 B2" is shown only
            ' when the selected jurisdiction value is A1 or B2.
            If Not String.IsNullOrEmpty(q.Page) AndAlso q.Page.ToUpper <> "ALL" AndAlso Not q.Page.Split(" ").ToList.Contains(uxJurisdiction.SelectedValue) Then
                tableQuestions.RowCount -= 1
                Continue For
            End If
            tableQuestions.Controls.Add(GetLabel(q.Question), 0, index)
            ' Row height follows the question length: under 70 characters gives 30, 71 to 179
            ' gives 70, and up to 349 gives 90. A question of exactly 70 characters fails the
            ' first two tests and gets 90. Anything of 350 or more gets 200.
            If q.Question.Length < 70 Then
                rowStyle(index).Height = 30
                rowStyle(index).SizeType = SizeType.Absolute
            ElseIf q.Question.Length > 70 AndAlso q.Question.Length < 180 Then
                rowStyle(index).Height = 70
                rowStyle(index).SizeType = SizeType.Absolute
            ElseIf q.Question.Length < 350 Then
                rowStyle(index).Height = 90
                rowStyle(index).SizeType = SizeType.Absolute
            Else
                rowStyle(index).Height = 200
                rowStyle(index).SizeType = SizeType.Absolute
            End If


            ' Boolean questions get a Yes/No switch and FloatingPoint questions get a numeric box.
            ' CInt rounds a stored fraction to a whole number. Other types leave column 1 of the
            ' row empty.
            If q.Type = ErnstQuestions.ValueTypes.Boolean Then
                Dim value As Boolean = False
                If q.Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(q.Value) Then
                    value = CBool(q.Value)
                End If
                tableQuestions.Controls.Add(GetYesNo(value), 1, index)

            ElseIf q.Type = ErnstQuestions.ValueTypes.FloatingPoint Then
                Dim value As Integer = 0
                If q.Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(q.Value) Then
                    value = CInt(q.Value)
                End If
                tableQuestions.Controls.Add(GetNumeric(value), 1, index)
            End If
            ' Column 2 holds the element name, which GetRates reads back as the key for each
            ' answer.
            tableQuestions.Controls.Add(GetLabel(q.Element), 2, index)

            index += 1

        Next
    End Sub


    ''' <summary>
    ''' Every row's element label and input are read back and collected into a
    ''' PropertyStateQuestions, which is then passed to CreateXML.
    ''' </summary>
    Private Sub GetRates()
        Dim txt As String = String.Empty
        Dim answer As String = String.Empty
        Dim questions As New welteTix.CC.Models.PropertyStateQuestions

        For i As Integer = 0 To tableQuestions.RowCount - 1

            ' The text is read as GetLabel stored it, so an element containing a colon comes back
            ' wrapped in the HTML markup.
            txt = DirectCast(tableQuestions.GetControlFromPosition(2, i), RadLabel).Text

            Dim ctl As Control = tableQuestions.GetControlFromPosition(1, i)
            ' A switch is sent as "1" or "0", and a masked edit box sends its own Value.
            If ctl.GetType() = GetType(RadToggleSwitch) Then
                If DirectCast(ctl, RadToggleSwitch).Value = True Then
                    answer = "1"
                Else
                    answer = "0"
                End If
            ElseIf TypeOf ctl Is RadMaskedEditBox Then
                answer = DirectCast(ctl, RadMaskedEditBox).Value
            End If
            SetAnswer(questions, txt, answer)
        Next
        CreateXML(questions)

    End Sub



End Class
