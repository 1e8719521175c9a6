' Steps a user through one or more title files, showing each file's lender policy, owner policy
' and endorsements read from the database, and builds one RemittanceFile per file viewed. Load
' shows the entry at key 1 of fileNos. Next saves the current file into remitFiles and loads the
' following key. On the last file, Submit replaces Next, saves the final file and sets bSubmit
' before closing. The shared fields fileNo, ccMasterID and index describe the file on screen, so
' AddFile must run before they move on. Callers must set fileNos, args and dbEngine before the
' form loads, because LoadFileData reads args(2) and dbEngine.
Imports welteTix.ccLink.TitleTerm
Imports System.IO
Imports welteTix.ccLink

Public Class JALROVIORemittance
    Private _docs As New List(Of AttachDocuments)
    Private Tilenders As ccLink.TILENDER
    Private TiOwners As ccLink.TIOWNER
    Public errorDesc As String = "**SUCCESS**"
    ''' <summary>
    ''' Keyed by a 1-based position; Item1 is the master ID and Item2 the file number, read that way
    ''' by the Load handler and btnNext_Click.
    ''' </summary>
    Public fileNos As Dictionary(Of Integer, Tuple(Of Long, String))
    Public clientNo As String = String.Empty
    Public ClientID As Integer = 0
    Public dbEngine As DbRoutines = Nothing
    Public docsInCloud As Boolean = False
    Public args() As String
    Public creds As Models.Credentials.LinkCredentials = Nothing
    Public remitFiles As List(Of RemittanceFile)
    Public bCancel As Boolean = False
    Public bSubmit As Boolean = False
    Public resp As RemitResponse
    Dim fileNo As String = String.Empty
    Dim ccMasterID As Long = 0
    ''' <summary>
    ''' Key into fileNos for the file currently on screen; it starts at 1 and only moves forward.
    ''' </summary>
    Dim index As Integer = 1


    Private Sub JALROVIORemittance_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        uxDocsInCloud.Text = docsInCloud.ToString
        uxDocsInCloudLabel.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        CommandBarSeparator1.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        uxDocsInCloud.Visibility = Telerik.WinControls.ElementVisibility.Collapsed



        ' Recreated on each load, so it only holds files saved during this showing of the form.
        remitFiles = New List(Of RemittanceFile)
        btnNext.BringToFront()
        ' Only key 1 is read here; a dictionary whose keys do not start at 1 would fail on this
        ' lookup.
        If fileNos IsNot Nothing AndAlso fileNos.Count > 0 Then
            fileNo = fileNos.Item(index).Item2
            ccMasterID = fileNos.Item(index).Item1
            LoadFileData()
        End If

    End Sub

    ''' <summary>
    ''' Formats whole amounts with thousands separators and no decimals, e.g. 250000 becomes
    ''' "250,000"; Nothing gives an empty string.
    ''' </summary>
    Private Function GetDecimalFormatted(ByVal value As Integer?) As String

        If value Is Nothing Then
            Return ""
        Else
            Return Convert.ToDecimal(value).ToString("#,##0")
        End If

    End Function

    ''' <summary>
    ''' Formats with thousands separators and two decimals, e.g. 1234.5 becomes "1,234.50"; Nothing
    ''' gives an empty string.
    ''' </summary>
    Private Function GetDecimalFormatted(ByVal value As Decimal?) As String

        If value Is Nothing Then
            Return ""
        Else
            Return Convert.ToDecimal(value).ToString("#,##0.00")
        End If

    End Function

    ''' <summary>
    ''' Fills the form for the current fileNo. The same controls are reused for every file, so each
    ''' policy branch either fills or clears its fields, keeping the previous file's values from
    ''' showing.
    ''' </summary>
    Private Sub LoadFileData()

        Text = "Remittance File No : " + fileNo

        Dim tiLendersDal = New TiLendersDAL(args(2), dbEngine)

        Tilenders = tiLendersDal.GetRecord(fileNo)

        Dim tiOwnersDal = New TiOwnersDAL(args(2), dbEngine)

        TiOwners = tiOwnersDal.GetRecord(fileNo)

        Dim tiEndoDal As TiEndorsementsDAL = New TiEndorsementsDAL(args(2), dbEngine)

        Dim tiEndo As List(Of ccLink.TIENDORSEMENT) = tiEndoDal.GetTiEndorsements(fileNo)

        Dim masterDal As CcMasterDAL = New CcMasterDAL(args(2), dbEngine)

        Dim master As ccLink.CCMASTER = masterDal.GetRecord(fileNo)

        ' A lender policy with zero coverage is treated the same as no policy: the panel is
        ' disabled and its fields blanked.
        If Tilenders Is Nothing OrElse Tilenders.COVERAGE = 0 Then
            uxLoanPolicy.Enabled = False
            txtLoanAmount.Text = String.Empty
            txtLoanPolicyCoverage.Text = String.Empty
            txtLoanPremium.Text = String.Empty
            txtLoanRemittance.Text = String.Empty
            txtLoanEffDateTime.Text = String.Empty
        Else
            uxLoanPolicy.Enabled = True
            txtLoanAmount.Text = GetDecimalFormatted(master.LOANAMOUNT)
            txtLoanPolicyCoverage.Text = GetDecimalFormatted(Tilenders.COVERAGE)
            txtLoanPremium.Text = GetDecimalFormatted(Tilenders.PREMIUM)
            txtLoanRemittance.Text = GetDecimalFormatted(Tilenders.REMITTANCE)
            ' A missing EFFTIME is passed as -1, which GetDateTime reads as no time.
            If Tilenders.EFFDATE IsNot Nothing Then
                txtLoanEffDateTime.Text = GetDateTime(Tilenders.EFFDATE, If(Tilenders.EFFTIME, -1))
            End If
        End If


        If TiOwners Is Nothing OrElse TiOwners.COVERAGE = 0 Then
            uxOwnerPolicy.Enabled = False
            txtSalesAmount.Text = String.Empty
            txtOwnerCoverage.Text = String.Empty
            txtOwnerPremium.Text = String.Empty
            txtOwnerRemittance.Text = String.Empty
            txtOwnerEffDate.Text = String.Empty
        Else
            uxOwnerPolicy.Enabled = True
            txtSalesAmount.Text = GetDecimalFormatted(master.SALESPRICE)
            txtOwnerCoverage.Text = GetDecimalFormatted(TiOwners.COVERAGE)

            Dim remittance As Decimal = TiOwners.REMITTANCE.Value
            Dim premium As Decimal = TiOwners.PREMIUM.Value

            ' True only when REISSUEAPP is explicitly False; Nothing counts as False. For example,
            ' remittance 500 with REISSUERMT 120 shows 380, and the premium is cut by REISSUEPRM
            ' the same way.
            Dim reissueAppcheck As Boolean? = If(TiOwners.REISSUEAPP Is Nothing, False, Not TiOwners.REISSUEAPP)

            If reissueAppcheck AndAlso TiOwners.REISSUERMT IsNot Nothing Then
                remittance -= Convert.ToDecimal(TiOwners.REISSUERMT)
                premium -= Convert.ToDecimal(TiOwners.REISSUEPRM)
            End If


            txtOwnerRemittance.Text = GetDecimalFormatted(remittance)
            txtOwnerPremium.Text = GetDecimalFormatted(premium)
            If TiOwners.EFFDATE IsNot Nothing Then
                txtOwnerEffDate.Text = GetDateTime(TiOwners.EFFDATE, If(TiOwners.EFFTIME, -1))
            End If
        End If

        ' The grid is bound to Endorsement copies; AddFile later turns the grid's data back into
        ' TIENDORSEMENT records.
        rgEndorsements.DataSource = GetEndorsements(tiEndo)

        ' When index equals the count, this is the last file, assuming keys run from 1 to Count.
        ' Submit then takes the place of Next.
        If fileNos.Count = index Then

            btnNext.Visible = False
            btnSubmit.Visible = True
            btnNext.SendToBack()
            btnSubmit.BringToFront()

        End If

    End Sub

    ''' <summary>
    ''' Returns the date as "MM/dd/yyyy hh:mm:ss tt", or an empty string when effDate is empty. An
    ''' effTime of -1 leaves the time at midnight, so it shows "12:00:00 AM".
    ''' </summary>
    Private Function GetDateTime(ByVal effDate As String, ByVal effTime As Integer) As String

        Dim dtConvert As DateTime = System.DateTime.MinValue

        Dim dtStr As String = String.Empty
        If effDate IsNot Nothing AndAlso effDate <> String.Empty Then
            dtStr = CType(effDate, DateTime).ToString("MM/dd/yyyy")

            dtConvert = System.DateTime.MinValue

            Dim t As String = "-1"

            t = effTime.ToString()
            If t = "-1" Then
                dtConvert = Date.Parse(dtStr, Globalization.CultureInfo.InvariantCulture)
            Else
                ' effTime is an HHmmss number, so leading zeros are restored first. For example,
                ' 93015 becomes "093015", then "09:30:15", and is shown as "09:30:15 AM".
                If t.Length < 6 Then t = t.PadLeft(6, "0"c)
                t = Mid(t, 1, 2) & ":" & Mid(t, 3, 2) & ":" & Mid(t, 5)
                dtConvert = Date.Parse(dtStr & " " & t, Globalization.CultureInfo.InvariantCulture)
            End If
            dtStr = dtConvert.ToString("MM/dd/yyyy hh:mm:ss tt")
        End If

        Return dtStr

    End Function

    ''' <summary>
    ''' Puts a file-type icon before the text of DocName cells. Icons are cached in ImageList1 by
    ''' extension, so each extension is fetched from the system only once.
    ''' </summary>
    Private Sub uxAttachDocumentsGridView_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs)
        If (e.Column.Name = "DocName") Then
            Dim type As String = IO.Path.GetExtension(e.CellElement.Text)
            ' A name without an extension yields an empty string, which becomes "." and is cached
            ' under that key.
            If type.IndexOf(".") = -1 Then
                type = "." + type
            End If
            If Not ImageList1.Images.ContainsKey(type) Then
                ImageList1.Images.Add(type, IconClass.GetSmallIconFromExtension(type).ToBitmap())
            End If

            CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).Image = ImageList1.Images.Item(type)

            CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ImageAlignment = ContentAlignment.MiddleLeft
            CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).TextImageRelation = TextImageRelation.ImageBeforeText

        Else
            ' Grid cell elements are recycled between columns, so any icon set for a DocName cell
            ' is cleared here for all other columns.
            e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageProperty, Telerik.WinControls.ValueResetFlags.Local)
            e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageAlignmentProperty, Telerik.WinControls.ValueResetFlags.Local)
            e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.TextImageRelationProperty, Telerik.WinControls.ValueResetFlags.Local)
        End If
    End Sub

    ''' <summary>
    ''' Opens RadForm1 as a modal dialog to upload docName for the current file. It then looks up
    ''' the new document's ID by its bare file name. Any exception is shown to the user, and 0 is
    ''' returned.
    ''' </summary>
    Private Function UploadDocument(ByVal docName As String) As Long
        Dim ret As Long = 0
        Try

            Using f As New RadForm1
                f.creds = creds
                f.uploadDocumentFullName = docName
                f.clientId = ClientID
                f.ccMasterId = ccMasterID
                f.ShowDialog()
            End Using


            ret = APIFunctions.GetDocumentIdByName(args(0), fileNo, System.IO.Path.GetFileName(docName), creds.userName, creds.userPassword)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return ret
    End Function

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Snapshots the file on screen into remitFiles, with the loaded policies and the grid's
    ''' endorsements. The document list starts empty.
    ''' </summary>
    Private Sub AddFile()
        Dim remitFile As RemittanceFile = New RemittanceFile()
        remitFile = New RemittanceFile()
        remitFile.lenderPolicy = Tilenders
        remitFile.ownerPolicy = TiOwners
        remitFile.FileNo = fileNo
        remitFile.ccMasterID = ccMasterID
        remitFile.endorsements = (GetTIEndorsements(rgEndorsements.DataSource))
        Dim docs As New List(Of Long)
        remitFile.documents = docs
        remitFiles.Add(remitFile)
    End Sub
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        Me.UseWaitCursor = True
        AddFile()
        Dim kvp As Tuple(Of Long, String) = Nothing
        ' Advances only if the next key exists. Otherwise the form closes with bSubmit still
        ' False, so the caller can tell it apart from a submit.
        If fileNos.TryGetValue(index + 1, kvp) Then
            index += 1
            fileNo = kvp.Item2
            ccMasterID = kvp.Item1
            LoadFileData()
        Else
            Me.Close()
        End If
        Me.UseWaitCursor = False

    End Sub

    ''' <summary>
    ''' Only reachable on the last file; saves it and flags the batch as submitted so the caller can
    ''' read remitFiles.
    ''' </summary>
    Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click
        AddFile()
        bSubmit = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Converts grid rows back to TIENDORSEMENT records. Rows built by GetEndorsements only had six
    ''' fields set, so the other copied fields hold whatever those Endorsement objects carry.
    ''' </summary>
    Private Function GetTIEndorsements(ByVal TiEndo As List(Of welteTix.Endorsement)) As List(Of welteTix.ccLink.TIENDORSEMENT)
        Dim ret As New List(Of ccLink.TIENDORSEMENT)
        If TiEndo IsNot Nothing Then
            For Each e As Endorsement In TiEndo
                Dim newE As New ccLink.TIENDORSEMENT()
                newE.ENDNAME = e.ENDNAME
                newE.POLICYCD = e.POLICYCD
                newE.PREMIUMDLR = e.PREMIUMDLR
                newE.REMITDLR = e.REMITDLR
                newE.EFFDATE = e.EFFDATE
                newE.EFFTIME = e.EFFTIME
                newE.AGENTCODE = e.AGENTCODE
                newE.BATCHID = e.BATCHID
                newE.ENDHUD = newE.ENDHUD
                newE.ENDNUMBER = e.ENDNUMBER
                newE.ISSUEDATE = e.ISSUEDATE
                newE.ISSUETIME = e.ISSUETIME
                newE.POLICYNO = e.POLICYNO
                newE.PREMIUMDLR = e.PREMIUMDLR
                newE.REMITDLR = e.REMITDLR
                newE.STATUS = e.STATUS
                newE.UWAREA = e.UWAREA
                newE.UWCODE = e.UWCODE
                newE.UWSTATE = e.UWSTATE
                ret.Add(newE)
            Next
        End If

        Return ret
    End Function

    ''' <summary>
    ''' Copies the six fields the grid displays from each database endorsement. A Nothing list gives
    ''' an empty list.
    ''' </summary>
    Private Function GetEndorsements(ByVal TiEndo As List(Of TIENDORSEMENT)) As List(Of Endorsement)
        Dim ret As New List(Of Endorsement)
        If TiEndo IsNot Nothing Then
            For Each e As TIENDORSEMENT In TiEndo
                Dim newE As New Endorsement
                newE.ENDNAME = e.ENDNAME
                newE.POLICYCD = e.POLICYCD
                newE.PREMIUMDLR = e.PREMIUMDLR
                newE.REMITDLR = e.REMITDLR
                newE.EFFDATE = e.EFFDATE
                newE.EFFTIME = e.EFFTIME
                ret.Add(newE)
            Next
        End If


        Return ret
    End Function

End Class
