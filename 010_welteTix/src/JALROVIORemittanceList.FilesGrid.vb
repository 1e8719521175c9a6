' Builds the remittance grid for a list of files. For each file it loads the lender and owner
' policy records, endorsements, file master and property record, and turns each nonzero-premium
' policy, its endorsements and each CPL fee into child remittance rows. Those amounts are summed
' into one ExportExcel row per file. The file rows, policy rows and CPL rows are kept in the
' form's data, remits and cplremits fields, so a call with GetData False can rebind them without
' reloading. The grid is then bound to the file rows, with child templates linked by FileNo and a
' bottom summary row, while isCPLFeeByTransaction picks, by property state, whether CPL fees are
' charged once per file or once per CPL.
Imports System.IO
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Telerik.WinControls.UI.Export
Imports TelerikExport
Imports Telerik.WinControls.Export
Imports System.Drawing.Printing
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI.Docking
Imports CefSharp.WinForms
Imports CefSharp
Imports CefSharp.Web
Imports TXTextControl
Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.Text.Encoding
Imports System.Drawing.Drawing2D
Imports System.Web.UI.WebControls.Expressions
Imports welteTix.ccLink
Imports IxmeFen
Imports Telerik.WinControls.UI.TextBox.TextBoxLocalizationProvider
Imports Telerik.WinControls.UI.Export.HtmlToPdf

Partial Public Class JALROVIORemittanceList
    Inherits RadForm

    ''' <summary>
    ''' Sets Data Source for Export to Excel Function generation
    ''' </summary>
    Private Sub SetDataSource(ByVal files As List(Of RemittanceFiles), ByVal Grid As RadGridView, Optional GetData As Boolean = True)
        Try
            ' cplStates and its states list are created empty when missing, so the membership
            ' checks on the CPL rows never meet a null list. An empty list means CPL rows are
            ' still listed but add nothing to any file total.
            If cplStates Is Nothing Then
                cplStates = New CPLStates
            End If
            If cplStates.states Is Nothing Then
                cplStates.states = New List(Of String)
            End If
            ' With GetData False the loading loop is skipped and the existing data, remits and
            ' cplremits lists are rebound, so they must already hold lists from an earlier loading
            ' call.
            If GetData Then
                ' The three lists are replaced rather than appended to, so a reload never keeps
                ' rows from a previous call.
                data = New List(Of ExportExcel)
                remits = New List(Of remittance)
                cplremits = New List(Of remittance)
                Dim remitAmount As Decimal = 0
                Dim totalPremium As Decimal = 0
                For Each file In files
                    ' Both totals are reset for every file, so each ExportExcel row carries only
                    ' its own file's sums.
                    remitAmount = 0
                    totalPremium = 0
                    ' Each file costs five record lookups keyed by its file number, plus a remote
                    ' CPL query further down.
                    Dim liensurance As TILENDER = New TiLendersDAL(args(2), dbEngine).GetRecord(file.fileNo)
                    Dim ownInsurance As TIOWNER = New TiOwnersDAL(args(2), dbEngine).GetRecord(file.fileNo)
                    Dim endorsements As List(Of TIENDORSEMENT) = New TiEndorsementsDAL(args(2), dbEngine).GetTiEndorsements(file.fileNo)
                    Dim fileMaster As CCMASTER = New CcMasterDAL(args(2), dbEngine).GetRecord(file.fileNo)
                    Dim property1 As [PROPERTY] = New PropertyDAL(args(2), dbEngine).GetRecord(file.fileNo, 1)
                    ' Collects only the endorsements whose policy produced a remittance row, so
                    ' endorsements of a zero-premium policy never appear or count.
                    Dim policyEndorsements As New List(Of TIENDORSEMENT)
                    Dim exp As New ExportExcel
                    exp.FileNo = file.fileNo
                    exp.PropertyAddress = file.PropertyAddress
                    exp.TrackingNo = file.TrackingNo
                    exp.ccMasterID = file.ccMasterID
                    If Not liensurance Is Nothing Then
                        Dim prem = liensurance.PREMIUM
                        ' A zero premium skips the whole policy: no row, no policy date and none
                        ' of its endorsements.
                        If prem <> 0 Then
                            Dim lr As New remittance
                            lr.FileNo = file.fileNo
                            lr.RemitType = "Lender Remittance"
                            lr.RemitAmount = GetValue(liensurance.REMITTANCE)
                            lr.Premium = GetValue(liensurance.PREMIUM)
                            If liensurance.ISSUEDATE.HasValue Then
                                ' The lender issue date stays as PolicyDate only when no owner
                                ' policy with a nonzero premium and an issue date follows.
                                exp.PolicyDate = GetDateTime(liensurance.ISSUEDATE.Value, If(liensurance.ISSUETIME, -1))
                            End If
                            remits.Add(lr)
                            remitAmount += lr.RemitAmount
                            totalPremium += lr.Premium
                            If Not endorsements Is Nothing Then
                                ' Lender endorsements are those with POLICYCD "L"; owner ones use
                                ' "O" further down.
                                policyEndorsements.AddRange(endorsements.Where(Function(i) i.POLICYCD = "L").ToList)
                            End If
                        End If
                    End If
                    If Not ownInsurance Is Nothing Then
                        Dim prem = ownInsurance.PREMIUM
                        If prem <> 0 Then
                            Dim ow As New remittance
                            ow.RemitType = "Owner Remittance"
                            ow.RemitAmount = GetValue(ownInsurance.REMITTANCE)
                            ow.Premium = GetValue(ownInsurance.PREMIUM)
                            ' The reissue amounts are subtracted only when USENEWHUD is 2,
                            ' REISSUEAPP is set and False, and REISSUERMT is present. For example,
                            ' a remittance of 500 with REISSUERMT 120 becomes 380, and a premium
                            ' of 1000 with REISSUEPRM 300 becomes 700. A null REISSUEAPP leaves
                            ' both amounts unchanged.
                            If fileMaster.USENEWHUD = 2 Then
                                If ownInsurance.REISSUEAPP.HasValue AndAlso Not ownInsurance.REISSUEAPP Then
                                    If Not ownInsurance.REISSUERMT Is Nothing Then
                                        ow.RemitAmount -= GetValue(ownInsurance.REISSUERMT)
                                        ow.Premium -= GetValue(ownInsurance.REISSUEPRM)
                                    End If
                                End If
                            End If
                            ow.FileNo = file.fileNo
                            If ownInsurance.ISSUEDATE.HasValue Then
                                ' When a file has both policies, the owner issue date replaces the
                                ' lender date. A missing ISSUETIME is passed as -1 (no time).
                                exp.PolicyDate = GetDateTime(ownInsurance.ISSUEDATE.Value, If(ownInsurance.ISSUETIME, -1))
                            End If
                            remits.Add(ow)
                            remitAmount += ow.RemitAmount
                            totalPremium += ow.Premium
                            If Not endorsements Is Nothing Then
                                policyEndorsements.AddRange(endorsements.Where(Function(i) i.POLICYCD = "O").ToList)
                            End If
                        End If
                    End If
                    If Not policyEndorsements Is Nothing Then
                        ' Each endorsement becomes its own child row labelled with its name, and
                        ' its dollar premium and remittance are added to the file totals.
                        For Each oend In policyEndorsements
                            Dim endorsementRemit As New remittance
                            endorsementRemit.FileNo = file.fileNo
                            endorsementRemit.RemitType = "Endorsement: " & oend.ENDNAME
                            endorsementRemit.Premium = GetValue(oend.PREMIUMDLR)
                            endorsementRemit.RemitAmount = GetValue(oend.REMITDLR)
                            remits.Add(endorsementRemit)
                            remitAmount += endorsementRemit.RemitAmount
                            totalPremium += endorsementRemit.Premium
                        Next
                    End If
                    Dim fileCpls() As tblCPLJacket
                    ' The client is disposed right after the query. The query always names the
                    ' JALROVIO underwriter, whatever partner is set.
                    Using client As New TelteNexClient
                        fileCpls = client.GetCPLsByUnderwriterAndCCMasterID(file.ccMasterID, ClientID, "JALROVIO")
                    End Using
                    ' CPL fees need at least one returned record and a file master. The records
                    ' may mix CPLs and jackets; only CPLs are picked out below.
                    If Not fileCpls Is Nothing AndAlso fileCpls.Count > 0 AndAlso Not fileMaster Is Nothing Then
                        cplFees = GetCPLFee(fileMaster)
                        ' The property's state, turned into initials, drives both the fee mode and
                        ' every fee lookup for this file.
                        Dim stateInitials = StateRoutinesClass.StateNameToInitials(property1.PROPSTATE)
                        Dim feeByTransaction = isCPLFeeByTransaction(stateInitials)
                        Dim cplJackets = fileCpls.Where(Function(i) i.CPLorJacket = "CPL").OrderByDescending(Function(i) i.CreatedDateTIme).ToList
                        Dim count As Integer = 0
                        ' Per-transaction states get a single "CPL" row with no product name. That
                        ' row is added whenever any record came back, even if none of the records
                        ' is a CPL.
                        If feeByTransaction Then
                            Dim add As New remittance
                            add.FileNo = file.fileNo
                            add.RemitType = "CPL"
                            add.RemitAmount = GetFeeAmount(stateInitials, "", fileMaster.REFINANCE)
                            add.Premium = add.RemitAmount
                            cplremits.Add(add)
                            ' The fee reaches the file totals only when the state is in
                            ' cplStates.states, but the row is listed in cplremits either way.
                            If cplStates.states.Where(Function(i) i = stateInitials).Count > 0 Then
                                remitAmount += add.RemitAmount
                                totalPremium += add.Premium
                            End If
                        Else
                            ' Otherwise there is one row per CPL, newest first, labelled with its
                            ' policy number and priced by its product name. Only these rows record
                            ' Propertystate.
                            For Each Jacket As tblCPLJacket In cplJackets
                                Dim add As New remittance
                                add.FileNo = file.fileNo
                                add.RemitType = "CPL-" & Jacket.PolicyNumber
                                add.RemitAmount = 0
                                add.RemitAmount = GetFeeAmount(stateInitials, Jacket.ProductName, fileMaster.REFINANCE)
                                add.Premium = add.RemitAmount
                                If cplStates.states.Where(Function(i) i = stateInitials).Count > 0 Then
                                    remitAmount += add.RemitAmount
                                    totalPremium += add.Premium
                                End If
                                add.Propertystate = stateInitials
                                cplremits.Add(add)
                                count += 1
                            Next
                        End If
                    End If
                    ' Worked example: lender remit 300 and premium 1000, owner remit 150 and
                    ' premium 500, and one endorsement with remit 20 and premium 75 give
                    ' RemitAmount 470 and TotalPremium 1575. A listed-state CPL fee of 25 raises
                    ' these to 495 and 1600.
                    exp.RemitAmount = remitAmount
                    exp.TotalPremium = totalPremium
                    data.Add(exp)
                Next
            End If
            ' Updates are suspended while the data source, templates, relations and summary rows
            ' are rebuilt, and resumed by the EndUpdate below.
            Grid.TableElement.BeginUpdate()
            dataSource = data
            Grid.DataSource = dataSource
            Grid.AutoSizeColumnsMode = GridViewAutoSizeColumnsMode.Fill
            ' Existing relations, child templates and summary rows are cleared first so that a
            ' repeated call does not stack duplicates.
            Grid.Relations.Clear()
            Grid.MasterTemplate.Templates.Clear()
            ' This child template shows the remits list, which holds the lender, owner and
            ' endorsement rows, not the CPL rows.
            Dim Jackets As New GridViewTemplate
            Jackets.Caption = "Jackets"
            Jackets.AllowAddNewRow = False
            Jackets.EnableGrouping = False
            Jackets.ReadOnly = True
            Jackets.AutoSizeColumnsMode = GridViewAutoSizeColumnsMode.Fill
            ' A narrow, untitled first column that only holds space.
            Dim colfiller As New GridViewTextBoxColumn
            colfiller.Width = 2
            colfiller.HeaderText = String.Empty
            Jackets.Columns.Add(colfiller)
            Dim colRemitType As New GridViewTextBoxColumn
            colRemitType.FieldName = "RemitType"
            colRemitType.HeaderText = "Remit Type"
            Jackets.Columns.Add(colRemitType)

            Dim colPremium As New GridViewTextBoxColumn
            colPremium.FieldName = "Premium"
            colPremium.HeaderText = "Premium"
            colPremium.FormatString = "{0:C}"
            colPremium.TextAlignment = ContentAlignment.MiddleRight
            Jackets.Columns.Add(colPremium)

            Dim colRemitAmount As New GridViewDecimalColumn
            colRemitAmount.FieldName = "RemitAmount"
            colRemitAmount.HeaderText = "Remit Amount"
            colRemitAmount.FormatString = "{0:C}"
            Jackets.Columns.Add(colRemitAmount)

            ' The hidden FileNo column is the child key the relation below matches on, so it must
            ' stay in the template even though it is not shown.
            Dim colMyFileNo As New GridViewDecimalColumn
            colMyFileNo.FieldName = "FileNo"
            colMyFileNo.IsVisible = False
            Jackets.Columns.Add(colMyFileNo)

            ' Column generation is off, so only the columns declared above appear.
            Jackets.AutoGenerateColumns = False
            Jackets.DataSource = remits
            Grid.MasterTemplate.Templates.Add(Jackets)

            ' Each master row expands to the remits rows whose FileNo equals the FileNo of its
            ' ExportExcel row.
            Dim relation = New GridViewRelation(Grid.MasterTemplate)
            relation.ChildTemplate = Jackets
            relation.RelationName = "FileToRemits"
            relation.ParentColumnNames.Add("FileNo")
            relation.ChildColumnNames.Add("FileNo")
            Grid.Relations.Add(relation)
            ' The CPL child template is added only for the JALROVIO partner. CPL fees are still built
            ' above and can still reach the file totals whatever the partner is.
            If partner = "JALROVIO" Then
                Dim cpls As New GridViewTemplate
                cpls.Caption = "CPL"
                cpls.ReadOnly = True
                cpls.AllowAddNewRow = False
                cpls.EnableGrouping = False
                cpls.AutoSizeColumnsMode = GridViewAutoSizeColumnsMode.Fill
                Dim colfiller1 As New GridViewTextBoxColumn
                colfiller1.Width = 2
                colfiller1.HeaderText = String.Empty
                cpls.Columns.Add(colfiller1)
                Dim colRemitType1 As New GridViewTextBoxColumn
                colRemitType1.FieldName = "RemitType"
                colRemitType1.HeaderText = "Remit Type"
                cpls.Columns.Add(colRemitType1)

                Dim cplAmt As New GridViewTextBoxColumn
                ' The rows built above set Premium equal to RemitAmount, so the Net and Gross
                ' columns show the same value.
                cplAmt.FieldName = "Premium"
                cplAmt.HeaderText = "Net Amount"
                cplAmt.FormatString = "{0:C}"
                cplAmt.TextAlignment = ContentAlignment.MiddleRight
                cpls.Columns.Add(cplAmt)

                Dim colcpl As New GridViewDecimalColumn
                colcpl.FieldName = "RemitAmount"
                colcpl.HeaderText = "Gross Amount"
                colcpl.FormatString = "{0:C}"
                cpls.Columns.Add(colcpl)

                Dim colMyFileNo1 As New GridViewDecimalColumn
                colMyFileNo1.FieldName = "FileNo"
                colMyFileNo1.IsVisible = False
                cpls.Columns.Add(colMyFileNo1)

                cpls.AutoGenerateColumns = False
                cpls.DataSource = cplremits
                Grid.MasterTemplate.Templates.Add(cpls)

                ' Same FileNo link as the remits relation, but to the CPL rows. Both child
                ' templates hang off the same master rows.
                Dim cplrelation = New GridViewRelation(Grid.MasterTemplate)
                cplrelation.ChildTemplate = cpls
                cplrelation.RelationName = "CplRemit"
                cplrelation.ParentColumnNames.Add("FileNo")
                cplrelation.ChildColumnNames.Add("FileNo")
                Grid.Relations.Add(cplrelation)
            End If

            ' Each summary item sits under the master column given by its Name: the file count
            ' under FileNo, the premium sum under TotalPremium and the remittance sum under
            ' RemitAmount. Each also passes its own valuetoReturn key.
            Dim nofiles As New CustomSummaryItem()
            nofiles.Name = "FileNo"
            nofiles.FormatString = " No of Files: " & Environment.NewLine & "{0}"
            nofiles.valuetoReturn = "NoOfFiles"
            Dim premium As New CustomSummaryItem()
            premium.Name = "TotalPremium"
            premium.FormatString = "Premium Amount:" & Environment.NewLine & "{0:C}"
            premium.valuetoReturn = "TotalPremium"
            Dim remitamt As New CustomSummaryItem()
            remitamt.Name = "RemitAmount"
            remitamt.FormatString = "Remittance Amount : " & Environment.NewLine & "{0:C}"
            remitamt.valuetoReturn = "TotalRemit"
            Dim groupSummaryRowItem1 = New GridViewSummaryRowItem() From {nofiles, premium, remitamt}
            ' Clearing first keeps one summary row however often the grid is rebound.
            Grid.MasterTemplate.SummaryRowsBottom.Clear()
            Grid.MasterTemplate.SummaryRowsBottom.Add(groupSummaryRowItem1)
            ' The first row is made current only when there is one; an empty list has no row to
            ' select.
            If data.Count > 0 Then
                Grid.ChildRows(0).IsCurrent = True
            End If
            Grid.TableElement.EndUpdate()

            ' Column sizing runs after EndUpdate, once the new columns and data are in place.
            HelperFunctions.ResizeGridColumns(Grid)
        Catch ex As Exception
            ' Any failure while loading or binding is shown as the full exception text and not
            ' rethrown, so the caller carries on.
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True for the 13 listed state codes, which are charged one CPL fee per file; any
    ''' other code, including an empty one, gives False and a fee per CPL.
    ''' </summary>
    Private Function isCPLFeeByTransaction(ByVal propState As String) As Boolean
        Select Case propState
            Case "AR" : Return True
            Case "ID" : Return True
            Case "TN" : Return True
            Case "WV" : Return True
            Case "IA" : Return True
            Case "MD" : Return True
            Case "LA" : Return True
            Case "NH" : Return True
            Case "NE" : Return True
            Case "PA" : Return True
            Case "VT" : Return True
            Case "ME" : Return True
            Case "RI" : Return True
            Case Else : Return False
        End Select
    End Function

End Class
