' Builds the remittance grid for a batch of files, with one summary row per file holding its total
' premium and remittance. Under each summary row are child rows for lender, owner and endorsement
' remittances and, for one partner value, a second child band of CPL fees. SetDataSource fills the
' form's shared lists data, remits and cplremits from the data-access classes and a service
' client. It then binds those lists to the grid, joining parent and child rows on FileNo.
' isCPLFeeByTransaction decides whether a state's CPL fee is one entry per file or one entry per
' CPL. Passing GetData as False rebinds the lists left by an earlier call without reloading them.
Imports welteTix.ccLink
Imports Telerik.WinControls.UI

Partial Public Class TheFundRemittance
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' With GetData False the loading loop is skipped and whatever data, remits and cplremits hold
    ''' from an earlier call is rebound. If data was never filled, the binding step throws and the
    ''' error ends in the message box below.
    ''' </summary>
    Private Sub SetDataSource(files As List(Of RemittanceFiles), Grid As RadGridView, Optional GetData As Boolean = True)
        Try
            ' cplStates.states is made non-null because the CPL branches query it. While it stays
            ' empty, CPL fees are listed as child rows but never added to a file's totals.
            If cplStates Is Nothing Then cplStates = New CPLStates
            If cplStates.states Is Nothing Then cplStates.states = New List(Of String)
            ' The three shared lists are replaced rather than cleared, so any grid template still
            ' bound to the old lists keeps its old rows until the rebinding below.
            If GetData = True Then
                data = New List(Of ExportExcel)
                remits = New List(Of remittance)
                cplremits = New List(Of remittance)
                For Each file In files
                    Dim fileinfo As New ExportExcel()
                    Dim tiLender = New TiLendersDAL(args(2), dbEngine).GetRecord(file.fileNo)
                    Dim tiOwner = New TiOwnersDAL(args(2), dbEngine).GetRecord(file.fileNo)
                    Dim tiEnds = New TiEndorsementsDAL(args(2), dbEngine).GetTiEndorsements(file.fileNo)
                    Dim ccMaster = New CcMasterDAL(args(2), dbEngine).GetRecord(file.fileNo)
                    ' Only property record 1 is read; its state drives the CPL fee lookup further
                    ' down.
                    Dim prop = New PropertyDAL(args(2), dbEngine).GetRecord(file.fileNo, 1)
                    Dim tiLenderEnds As New List(Of TIENDORSEMENT)
                    fileinfo.FileNo = file.fileNo
                    fileinfo.PropertyAddress = file.PropertyAddress
                    fileinfo.TrackingNo = file.TrackingNo
                    fileinfo.ccMasterID = file.ccMasterID
                    ' These running totals collect every remittance counted for the file and
                    ' become the parent row's RemitAmount and TotalPremium.
                    Dim remitAmount As Decimal = 0
                    Dim premAmount As Decimal = 0
                    If tiLender IsNot Nothing Then
                        ' A lender policy with zero premium produces no child row, and its "L"
                        ' endorsements are also skipped.
                        If tiLender.PREMIUM <> 0 Then
                            Dim lenderRemit As New remittance
                            lenderRemit.FileNo = file.fileNo
                            lenderRemit.RemitType = "Lender Remittance"
                            lenderRemit.RemitAmount = GetValue(tiLender.REMITTANCE)
                            lenderRemit.Premium = GetValue(tiLender.PREMIUM)
                            ' When both lender and owner policies carry an issue date, the owner
                            ' block runs later and its date overwrites this one.
                            If tiLender.ISSUEDATE IsNot Nothing Then
                                fileinfo.PolicyDate = GetDateTime(CStr(tiLender.ISSUEDATE.Value), If(tiLender.ISSUETIME, -1))
                            End If
                            remits.Add(lenderRemit)
                            remitAmount += lenderRemit.RemitAmount
                            premAmount += lenderRemit.Premium
                            If tiEnds IsNot Nothing Then
                                tiLenderEnds.AddRange(tiEnds.Where(Function(i) i.POLICYCD = "L").ToList())
                            End If
                        End If
                    End If
                    If tiOwner IsNot Nothing Then
                        ' The owner policy follows the same zero-premium rule as the lender
                        ' policy, and its "O" endorsements depend on it in the same way.
                        If tiOwner.PREMIUM <> 0 Then
                            Dim ownerRemit As New remittance
                            ownerRemit.RemitType = "Owner Remittance"
                            ownerRemit.RemitAmount = GetValue(tiOwner.REMITTANCE)
                            ownerRemit.Premium = GetValue(tiOwner.PREMIUM)
                            If ccMaster IsNot Nothing AndAlso ccMaster.USENEWHUD = 2 Then
                                ' The reissue amounts are subtracted only when USENEWHUD is 2 and
                                ' REISSUEAPP holds False; a Nothing REISSUEAPP counts as not
                                ' applying. Example: remittance 1200 and premium 1500, with
                                ' REISSUERMT 200 and REISSUEPRM 300, give an owner row of 1000 and
                                ' 1200.
                                If CBool(If(tiOwner.REISSUEAPP Is Nothing, False, Not tiOwner.REISSUEAPP)) Then
                                    If tiOwner.REISSUERMT IsNot Nothing Then
                                        ownerRemit.RemitAmount -= GetValue(tiOwner.REISSUERMT)
                                        ownerRemit.Premium -= GetValue(tiOwner.REISSUEPRM)
                                    End If
                                End If
                            End If
                            ownerRemit.FileNo = file.fileNo
                            If tiOwner.ISSUEDATE IsNot Nothing Then
                                fileinfo.PolicyDate = GetDateTime(CStr(tiOwner.ISSUEDATE.Value), If(tiOwner.ISSUETIME, -1))
                            End If
                            remits.Add(ownerRemit)
                            remitAmount += ownerRemit.RemitAmount
                            premAmount += ownerRemit.Premium
                            ' Owner endorsements go into the same list as lender endorsements, so
                            ' both are emitted by the single loop below.
                            If tiEnds IsNot Nothing Then
                                tiLenderEnds.AddRange(tiEnds.Where(Function(i) i.POLICYCD = "O").ToList())
                            End If
                        End If
                    End If
                    ' Each endorsement becomes its own child row named after ENDNAME, and its
                    ' PREMIUMDLR and REMITDLR amounts are added to the file totals.
                    If tiLenderEnds IsNot Nothing Then
                        For Each item In tiLenderEnds
                            Dim endRemit As New remittance
                            endRemit.FileNo = file.fileNo
                            endRemit.RemitType = $"Endorsement: {item.ENDNAME}"
                            endRemit.Premium = GetValue(item.PREMIUMDLR)
                            endRemit.RemitAmount = GetValue(item.REMITDLR)
                            remits.Add(endRemit)
                            remitAmount += endRemit.RemitAmount
                            premAmount += endRemit.Premium
                        Next
                    End If
                    Dim tempCpls() As tblCPLJacket
                    ' CPLs are fetched per file through the service client, which is disposed
                    ' after each call.
                    Using client As New TelteNexClient
                        tempCpls = client.GetCPLsByUnderwriterAndCCMasterID(file.ccMasterID, ClientID, partner)
                    End Using
                    If tempCpls IsNot Nothing Then
                        If tempCpls.Count > 0 Then
                            ' Without a ccMaster record or a property record, the file's CPLs
                            ' produce no rows at all.
                            If ccMaster IsNot Nothing AndAlso prop IsNot Nothing Then
                                Dim stateInitials = StateRoutinesClass.StateNameToInitials(prop.PROPSTATE)
                                Dim bComm = isCPLFeeByTransaction(stateInitials)
                                ' Only entries marked "CPL" are kept, ordered newest first, so
                                ' per-CPL rows appear in that order.
                                Dim lastTrueCpl = (From i In tempCpls Where i.CPLorJacket = "CPL" Select i Order By i.CreatedDateTIme Descending).ToList
                                Dim tempCount = 0
                                ' In per-transaction states a single CPL row is added for the
                                ' file, however many CPLs exist, and its fee is looked up with an
                                ' empty product name.
                                If bComm Then
                                    Dim cplremit As New remittance
                                    cplremit.FileNo = file.fileNo
                                    cplremit.RemitType = "CPL"
                                    cplremit.RemitAmount = GetFeeAmount(stateInitials, "", ccMaster.REFINANCE)
                                    cplremit.Premium = cplremit.RemitAmount
                                    cplremits.Add(cplremit)
                                    ' The fee is always listed under the CPL band but is added to
                                    ' the file totals only when the state appears in
                                    ' cplStates.states.
                                    If cplStates.states.Where(Function(a) a = stateInitials).Count > 0 Then
                                        remitAmount += cplremit.RemitAmount
                                        premAmount += cplremit.Premium
                                    End If
                                Else
                                    ' In the other states one row is added per CPL, with the fee
                                    ' looked up by the CPL's product name and the refinance flag.
                                    For Each item In lastTrueCpl
                                        Dim cplremit As New remittance
                                        cplremit.FileNo = file.fileNo
                                        cplremit.RemitType = "CPL-" & item.PolicyNumber
                                        cplremit.RemitAmount = 0
                                        cplremit.RemitAmount = GetFeeAmount(stateInitials, item.ProductName, ccMaster.REFINANCE)
                                        ' Premium is set equal to the fee, so the "Net Amount" and
                                        ' "Gross Amount" columns of the CPL band show the same
                                        ' value.
                                        cplremit.Premium = cplremit.RemitAmount
                                        If cplStates.states.Where(Function(a) a = stateInitials).Count > 0 Then
                                            remitAmount += cplremit.RemitAmount
                                            premAmount += cplremit.Premium
                                        End If
                                        ' Propertystate is set only on per-CPL rows; the
                                        ' per-transaction row leaves it unset.
                                        cplremit.Propertystate = stateInitials
                                        cplremits.Add(cplremit)
                                        tempCount += 1
                                    Next
                                End If
                            End If
                        End If
                    End If
                    ' Example: a lender row of 800 plus an owner row of 1000 plus a 50 endorsement
                    ' gives a RemitAmount of 1850 for the parent row.
                    fileinfo.RemitAmount = remitAmount
                    fileinfo.TotalPremium = premAmount
                    data.Add(fileinfo)
                Next
            End If
            ' Layout updates are suspended while templates and relations are rebuilt, and the
            ' Finally block resumes them even if a step throws.
            Grid.TableElement.BeginUpdate()
            Try
            ' The parent rows bind to the ExportExcel list, whose FileNo is the parent key of both
            ' relations.
            dataSource = data
            Grid.DataSource = dataSource
            Grid.AutoSizeColumnsMode = GridViewAutoSizeColumnsMode.Fill
            Dim masterTemplate As GridViewTemplate = CType(Grid.MasterTemplate, GridViewTemplate)
            ' The relations, templates and summary rows are cleared first so that repeated calls do
            ' not stack relations, child grids or summary rows.
            Grid.Relations.Clear()
            masterTemplate.Templates.Clear()

            Dim template1 As New Telerik.WinControls.UI.GridViewTemplate()
            template1.Caption = "Jackets"
            template1.AllowAddNewRow = False
            template1.EnableGrouping = False
            template1.ReadOnly = True
            template1.AutoSizeColumnsMode = GridViewAutoSizeColumnsMode.Fill

            Dim column0 As GridViewTextBoxColumn = New GridViewTextBoxColumn()
            ' This narrow, unnamed column has no field and works as an indent in front of the
            ' child columns.
            column0.Width = 2
            column0.HeaderText = String.Empty
            template1.Columns.Add(column0)

            Dim column1 As GridViewTextBoxColumn = New GridViewTextBoxColumn()
            column1.FieldName = "RemitType"
            column1.HeaderText = "Remit Type"
            template1.Columns.Add(column1)
            Dim column4 As New Telerik.WinControls.UI.GridViewTextBoxColumn()
            column4.FieldName = "Premium"
            column4.HeaderText = "Premium"
            column4.FormatString = "{0:C}"
            column4.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
            template1.Columns.Add(column4)

            Dim column2 As New Telerik.WinControls.UI.GridViewDecimalColumn()
            column2.FieldName = "RemitAmount"
            column2.HeaderText = "Remit Amount"
            column2.FormatString = "{0:C}"
            template1.Columns.Add(column2)
            Dim column3 As GridViewDecimalColumn = New GridViewDecimalColumn()
            ' The hidden FileNo column must exist in the child template because the relation's
            ' ChildColumnNames refer to it.
            column3.FieldName = "FileNo"
            column3.IsVisible = False
            template1.Columns.Add(column3)
            ' With column generation off, only the columns declared above appear, even though
            ' remittance may have other properties.
            template1.AutoGenerateColumns = False
            template1.DataSource = remits
            masterTemplate.Templates.Add(template1)

            ' The relation links each parent row to the remits entries with the same FileNo, which
            ' is how one shared list is split per file.
            Dim relation1 As GridViewRelation = New GridViewRelation(masterTemplate)
            relation1.ChildTemplate = template1
            relation1.RelationName = "FileToRemits"
            relation1.ParentColumnNames.Add("FileNo")
            relation1.ChildColumnNames.Add("FileNo")

            Grid.Relations.Add(relation1)
            ' The CPL child band is added only for this one partner value; for other partners
            ' cplremits is still filled but never shown.
            If partner = "JALROVIO" Then
                Dim template2 As New Telerik.WinControls.UI.GridViewTemplate()
                template2.Caption = "CPL"
                template2.ReadOnly = True
                template2.AllowAddNewRow = False
                template2.EnableGrouping = False
                template2.AutoSizeColumnsMode = GridViewAutoSizeColumnsMode.Fill

                Dim column5 As GridViewTextBoxColumn = New GridViewTextBoxColumn()
                column5.Width = 2
                column5.HeaderText = String.Empty
                template2.Columns.Add(column5)

                Dim column6 As New Telerik.WinControls.UI.GridViewTextBoxColumn()
                column6.FieldName = "RemitType"
                column6.HeaderText = "Remit Type"
                template2.Columns.Add(column6)
                Dim column7 As New Telerik.WinControls.UI.GridViewTextBoxColumn()
                column7.FieldName = "Premium"
                ' The Premium field is labelled "Net Amount" and RemitAmount "Gross Amount" here.
                column7.HeaderText = "Net Amount"
                column7.FormatString = "{0:C}"
                column7.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
                template2.Columns.Add(column7)

                Dim column8 As New Telerik.WinControls.UI.GridViewDecimalColumn()
                column8.FieldName = "RemitAmount"
                column8.HeaderText = "Gross Amount"
                column8.FormatString = "{0:C}"
                template2.Columns.Add(column8)
                Dim column9 As GridViewDecimalColumn = New GridViewDecimalColumn()
                column9.FieldName = "FileNo"
                column9.IsVisible = False
                template2.Columns.Add(column9)
                template2.AutoGenerateColumns = False
                template2.DataSource = cplremits
                masterTemplate.Templates.Add(template2)

                Dim relation2 As GridViewRelation = New GridViewRelation(masterTemplate)
                relation2.ChildTemplate = template2
                relation2.RelationName = "CplRemit"
                relation2.ParentColumnNames.Add("FileNo")
                relation2.ChildColumnNames.Add("FileNo")

                Grid.Relations.Add(relation2)
            End If
            ' Each summary item takes its displayed figure from valuetoReturn, and the format
            ' strings put the label on one line and the value on the next.
            Dim fileItem As New CustomSummaryItem
            fileItem.Name = "FileNo"
            fileItem.FormatString = " No of Files: " & Environment.NewLine & "{0}"
            fileItem.valuetoReturn = "NoOfFiles"
            Dim prem As New CustomSummaryItem
            prem.Name = "TotalPremium"
            prem.FormatString = "Premium Amount:" & Environment.NewLine & "{0:C}"
            prem.valuetoReturn = "TotalPremium"
            Dim remitItem As New CustomSummaryItem
            remitItem.Name = "RemitAmount"
            remitItem.FormatString = "Remittance Amount : " & Environment.NewLine & "{0:C}"
            remitItem.valuetoReturn = "TotalRemit"
            Dim CustomSummaryRowItem As New GridViewSummaryRowItem
            CustomSummaryRowItem.Add(fileItem)
            CustomSummaryRowItem.Add(prem)
            CustomSummaryRowItem.Add(remitItem)
            ' The bottom summary rows are cleared before adding, so repeated calls show a single
            ' summary row.
            masterTemplate.SummaryRowsBottom.Clear()
            masterTemplate.SummaryRowsBottom.Add(CustomSummaryRowItem)
            ' The first parent row is made current only when there is at least one file, since
            ' ChildRows(0) would fail on an empty grid.
            If data.Count > 0 Then Grid.ChildRows(0).IsCurrent = True
            Finally
                Grid.TableElement.EndUpdate()
            End Try
            ' Column resizing runs after EndUpdate, so it measures the grid once layout has
            ' resumed.
            HelperFunctions.ResizeGridColumns(Grid)
        Catch ex As Exception
            ' Any failure, including data-access or service errors, is shown to the user as the
            ' full exception text instead of being rethrown.
            MsgBox(ex.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' The match is exact and case-sensitive against two-letter initials. Thirteen states return
    ''' True; anything else returns False, including lowercase input, a full state name or an empty
    ''' string.
    ''' </summary>
    Private Function isCPLFeeByTransaction(propState As String) As Boolean
        Select Case propState
            Case "AR", "ID", "IA", "LA", "ME", "MD", "NE", "NH", "PA", "RI", "TN", "VT", "WV"
                Return True
            Case Else
                Return False
        End Select
    End Function
End Class
