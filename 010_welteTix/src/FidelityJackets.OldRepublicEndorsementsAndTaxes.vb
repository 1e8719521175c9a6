' Fills the Old Republic endorsement grids of the form for the property record that the form's
' arguments select. A background worker first asks the service for the underwriter's endorsement
' and fee lists, one lookup per state and policy date, and keeps each reply in orLookups. Its
' completion handler then calls OldRepublicEndorsementsandTaxes on the form's thread, which reads
' those replies back from the cache. That method binds the service lists to grids and turns the
' file's own rows in tiEndorsements into entries carrying the underwriter's codes, matched by
' description. ORPolicyType and the two effective dates decide which lookups run and which grids
' fill.
Imports Newtonsoft.Json
Imports welteTix.OldRepublic

Partial Public Class FidelityJackets
    Inherits Telerik.WinControls.UI.RadForm

#Region "Old Republic"

    ''' <summary>
    ''' The branch comes from ORPolicyType. "loan" uses lender rows (POLICYCD "L") with the lender
    ''' date, "owners" uses owner rows ("O") with the owner date, and "simultaneous" runs both,
    ''' owner first. In each branch, a tiEndorsements row whose ENDNAME equals a service
    ''' agentDescription gives one entry with that code and the row's own remit and premium amounts.
    ''' Rows with no match are dropped, unless they are client 133's combined "100, 300, 900" row,
    ''' which is split in three. A value other than the four handled ones changes nothing on the
    ''' form.
    ''' </summary>
    Private Sub OldRepublicEndorsementsandTaxes()
        ' The record is read only for PROPSTATE, which forms the cache key together with the
        ' policy date. _oldRepublicLoadThread_DoWork reads it with the same arguments; if the
        ' state came out different, the lookup would miss the cache and call the service here on
        ' the form's thread.
        Dim prop = New PropertyDAL(args(2), dbEngine).GetRecord(args(1).Trim(), 1)
        ' Lender rows are those with POLICYCD "L", and the owner filter below takes "O", so a row
        ' with any other code never reaches either grid.
        Dim getLExChange As Func(Of ccLink.TIENDORSEMENT, Boolean) = Function(i) (i.POLICYCD = "L")

        Dim getOEndorsement As Func(Of ccLink.TIENDORSEMENT, Boolean) = Function(i) (i.POLICYCD = "O")

        If ORPolicyType = "loan" Then
            rgORLenderGroupBox.Enabled = True
            rgOROwnergroupBox.Enabled = False
            ' The lender effective date is part of the cache key, so once the worker has finished,
            ' this returns the stored reply instead of calling the service again.
            Dim EndorsementResponse = EndorsementsAndTaxes(prop.PROPSTATE, ORlenderEffectiveDate)
            ' On failure only the message shows: the grids and ORloanEndorsemetns keep whatever an
            ' earlier run put in them.
            If EndorsementResponse.success = True Then
                uxLoanEndorsements.DataSource = EndorsementResponse.endorsements
                uxLoanTaxesandfees.DataSource = EndorsementResponse.feesandtaxes
                ' Runs after the lookup and before tiEndorsements is filtered, so the filter sees
                ' the rows as they are now rather than those left from an earlier run.
                GetTIendorsements()
                ' A fresh list each run, so entries from an earlier call are replaced rather than
                ' appended to.
                ORloanEndorsemetns = New List(Of OldRepublic.Endorsements)
                Dim tiEndorsementList As List(Of ccLink.TIENDORSEMENT) = tiEndorsements.Where(getLExChange).ToList()
                For Each tiEndorsementItem In tiEndorsementList
                    ' FirstOrDefault takes the first service entry with exactly this description,
                    ' so if the service lists two with the same description, only the first one's
                    ' code is used.
                    Dim or_endorsemnt As OldRepublic.WSEndorsementType = EndorsementResponse.endorsements.Where(Function(i) i.agentDescription = tiEndorsementItem.ENDNAME).FirstOrDefault
                    If Not or_endorsemnt Is Nothing Then
                        ' The amounts come from the file's row, not from the service; the service
                        ' entry only supplies its code and description.
                        Dim pcorEndorsement As New Endorsements
                        pcorEndorsement.EndorsementCode = or_endorsemnt.endorsementCode
                        pcorEndorsement.NetPremiumAmount = tiEndorsementItem.REMITDLR.Value
                        pcorEndorsement.PremiumAmount = tiEndorsementItem.PREMIUMDLR.Value
                        pcorEndorsement.agentDescription = or_endorsemnt.agentDescription
                        ORloanEndorsemetns.Add(pcorEndorsement)
                    Else
                        ' Checked only when the exact match failed. For client 133, a row whose
                        ' ENDNAME contains "100, 300, 900" stands for three endorsements. Each is
                        ' found in the service list by a lower-cased prefix of its description,
                        ' and each one found gets a third of the row's amounts. One whose prefix
                        ' is not in the list is skipped, so the entries then add up to less than
                        ' the row.
                        If tiEndorsementItem.ENDNAME.Contains("100, 300, 900") AndAlso clientId = 133 Then

                            ' Custom adding for 100, 300, 900 type endorsements of client 133
                            '100, 300, 900 endorsement segment
                            ' Add 100 ENDORSEMENT

                            or_endorsemnt = EndorsementResponse.endorsements.Where(Function(i) i.agentDescription.ToLower().StartsWith("100 no violation")).FirstOrDefault
                            If Not or_endorsemnt Is Nothing Then
                                Dim pcorEndorsement As New Endorsements
                                pcorEndorsement.EndorsementCode = or_endorsemnt.endorsementCode
                                ' Example: a row with REMITDLR 90 and PREMIUMDLR 150 gives 30 net
                                ' and 50 premium to each of the three entries. If the 300 entry is
                                ' absent from the service list, only 60 and 100 of the row reach
                                ' the grid.
                                pcorEndorsement.NetPremiumAmount = tiEndorsementItem.REMITDLR.Value / 3
                                pcorEndorsement.PremiumAmount = tiEndorsementItem.PREMIUMDLR.Value / 3
                                pcorEndorsement.agentDescription = or_endorsemnt.agentDescription
                                ORloanEndorsemetns.Add(pcorEndorsement)
                            End If


                            ' 300 ENDORSEMENT

                            or_endorsemnt = EndorsementResponse.endorsements.Where(Function(i) i.agentDescription.ToLower().StartsWith("300 survey exception")).FirstOrDefault
                            If Not or_endorsemnt Is Nothing Then
                                Dim pcorEndorsement As New Endorsements
                                pcorEndorsement.EndorsementCode = or_endorsemnt.endorsementCode
                                pcorEndorsement.NetPremiumAmount = tiEndorsementItem.REMITDLR.Value / 3
                                pcorEndorsement.PremiumAmount = tiEndorsementItem.PREMIUMDLR.Value / 3
                                pcorEndorsement.agentDescription = or_endorsemnt.agentDescription
                                ORloanEndorsemetns.Add(pcorEndorsement)
                            End If

                            ' 900 ENDORSEMENT
                            or_endorsemnt = EndorsementResponse.endorsements.Where(Function(i) i.agentDescription.ToLower().StartsWith("900 (8.1-06) environmental")).FirstOrDefault
                            If Not or_endorsemnt Is Nothing Then
                                Dim pcorEndorsement As New Endorsements
                                pcorEndorsement.EndorsementCode = or_endorsemnt.endorsementCode
                                pcorEndorsement.NetPremiumAmount = tiEndorsementItem.REMITDLR.Value / 3
                                pcorEndorsement.PremiumAmount = tiEndorsementItem.PREMIUMDLR.Value / 3
                                pcorEndorsement.agentDescription = or_endorsemnt.agentDescription
                                ORloanEndorsemetns.Add(pcorEndorsement)
                            End If

                        End If

                    End If

                Next


                ' Clearing the binding first makes the grid drop its old rows before it binds to
                ' the new list.
                rgORLoanEndorsements.DataSource = Nothing
                rgORLoanEndorsements.DataSource = ORloanEndorsemetns


            Else
                ' The reply's ErrorMessage is shown with the form's title as the caption.
                MsgBox(EndorsementResponse.ErrorMessage, MsgBoxStyle.Critical, Text)

            End If
        ElseIf ORPolicyType = "owners" Then
            rgORLenderGroupBox.Enabled = False
            rgOROwnergroupBox.Enabled = True
            Dim EndorsementResponse = EndorsementsAndTaxes(prop.PROPSTATE, OROwnerEffectiveDate)
            If EndorsementResponse.success = True Then
                uxOwnerTaxesAndFees.DataSource = EndorsementResponse.feesandtaxes
                uxOwnerEndorsements.DataSource = EndorsementResponse.endorsements
                GetTIendorsements()
                ' Same steps as the loan branch, but with owner rows, the owner date, and the
                ' owner grids and list.
                ORownerEndorsemetns = New List(Of OldRepublic.Endorsements)
                Dim tiEndorsementList As List(Of ccLink.TIENDORSEMENT) = tiEndorsements.Where(getOEndorsement).ToList()
                For Each tiEndorsementItem In tiEndorsementList
                    Dim or_endorsemnt = EndorsementResponse.endorsements.Where(Function(i) i.agentDescription = tiEndorsementItem.ENDNAME).FirstOrDefault
                    If Not or_endorsemnt Is Nothing Then
                        Dim pcorEndorsement As New Endorsements
                        pcorEndorsement.EndorsementCode = or_endorsemnt.endorsementCode
                        pcorEndorsement.NetPremiumAmount = tiEndorsementItem.REMITDLR.Value
                        pcorEndorsement.PremiumAmount = tiEndorsementItem.PREMIUMDLR.Value
                        pcorEndorsement.agentDescription = or_endorsemnt.agentDescription
                        ORownerEndorsemetns.Add(pcorEndorsement)
                    Else
                        ' Same three-way split as in the loan branch; here the three entries go to
                        ' the owner list.
                        If tiEndorsementItem.ENDNAME.Contains("100, 300, 900") AndAlso clientId = 133 Then

                            ' Custom adding for 100, 300, 900 type endorsements of client 133

                            ' Add 100 ENDORSEMENT
                            or_endorsemnt = EndorsementResponse.endorsements.Where(Function(i) i.agentDescription.ToLower().StartsWith("100 no violation")).FirstOrDefault
                            If Not or_endorsemnt Is Nothing Then
                                Dim pcorEndorsement As New Endorsements
                                pcorEndorsement.EndorsementCode = or_endorsemnt.endorsementCode
                                pcorEndorsement.NetPremiumAmount = tiEndorsementItem.REMITDLR.Value / 3
                                pcorEndorsement.PremiumAmount = tiEndorsementItem.PREMIUMDLR.Value / 3
                                pcorEndorsement.agentDescription = or_endorsemnt.agentDescription
                                ORownerEndorsemetns.Add(pcorEndorsement)
                            End If


                            ' 300 ENDORSEMENT

                            or_endorsemnt = EndorsementResponse.endorsements.Where(Function(i) i.agentDescription.ToLower().StartsWith("300 survey exception")).FirstOrDefault
                            If Not or_endorsemnt Is Nothing Then
                                Dim pcorEndorsement As New Endorsements
                                pcorEndorsement.EndorsementCode = or_endorsemnt.endorsementCode
                                pcorEndorsement.NetPremiumAmount = tiEndorsementItem.REMITDLR.Value / 3
                                pcorEndorsement.PremiumAmount = tiEndorsementItem.PREMIUMDLR.Value / 3
                                pcorEndorsement.agentDescription = or_endorsemnt.agentDescription
                                ORownerEndorsemetns.Add(pcorEndorsement)
                            End If

                            ' 900 ENDORSEMENT
                            or_endorsemnt = EndorsementResponse.endorsements.Where(Function(i) i.agentDescription.ToLower().StartsWith("900 (8.1-06) environmental")).FirstOrDefault
                            If Not or_endorsemnt Is Nothing Then
                                Dim pcorEndorsement As New Endorsements
                                pcorEndorsement.EndorsementCode = or_endorsemnt.endorsementCode
                                pcorEndorsement.NetPremiumAmount = tiEndorsementItem.REMITDLR.Value / 3
                                pcorEndorsement.PremiumAmount = tiEndorsementItem.PREMIUMDLR.Value / 3
                                pcorEndorsement.agentDescription = or_endorsemnt.agentDescription
                                ORownerEndorsemetns.Add(pcorEndorsement)
                            End If

                        End If
                    End If

                Next

                rgOROwnerEndorsements.DataSource = Nothing
                rgOROwnerEndorsements.DataSource = ORownerEndorsemetns
            Else
                MsgBox(EndorsementResponse.ErrorMessage, MsgBoxStyle.Critical, Text)

            End If

        ElseIf ORPolicyType = "simultaneous" Then
            ' Both group boxes are on and two lookups run, each with its own reply, grids and
            ' failure message. One run can therefore show the user two messages.
            rgORLenderGroupBox.Enabled = True
            rgOROwnergroupBox.Enabled = True
            'get owner ENDORSEMENTS
            ' This owner lookup runs first. The loan lookup below reloads tiEndorsements on its
            ' own.
            Dim EndorsementResponse = EndorsementsAndTaxes(prop.PROPSTATE, OROwnerEffectiveDate)
            If EndorsementResponse.success = True Then
                uxOwnerEndorsements.DataSource = EndorsementResponse.endorsements
                uxOwnerTaxesAndFees.DataSource = EndorsementResponse.feesandtaxes
                GetTIendorsements()
                ORownerEndorsemetns = New List(Of OldRepublic.Endorsements)
                Dim tiEndorsementList As List(Of ccLink.TIENDORSEMENT) = tiEndorsements.Where(getOEndorsement).ToList()
                For Each tiEndorsementItem In tiEndorsementList
                    Dim or_endorsemnt = EndorsementResponse.endorsements.Where(Function(i) i.agentDescription = tiEndorsementItem.ENDNAME).FirstOrDefault
                    If Not or_endorsemnt Is Nothing Then
                        Dim pcorEndorsement As New Endorsements
                        pcorEndorsement.EndorsementCode = or_endorsemnt.endorsementCode
                        pcorEndorsement.NetPremiumAmount = tiEndorsementItem.REMITDLR.Value
                        pcorEndorsement.PremiumAmount = tiEndorsementItem.PREMIUMDLR.Value
                        pcorEndorsement.agentDescription = or_endorsemnt.agentDescription
                        ORownerEndorsemetns.Add(pcorEndorsement)

                    Else
                        If tiEndorsementItem.ENDNAME.Contains("100, 300, 900") AndAlso clientId = 133 Then

                            ' Custom adding for 100, 300, 900 type endorsements of client 133

                            ' Add 100 ENDORSEMENT
                            or_endorsemnt = EndorsementResponse.endorsements.Where(Function(i) i.agentDescription.ToLower().StartsWith("100 no violation")).FirstOrDefault
                            If Not or_endorsemnt Is Nothing Then
                                Dim pcorEndorsement As New Endorsements
                                pcorEndorsement.EndorsementCode = or_endorsemnt.endorsementCode
                                pcorEndorsement.NetPremiumAmount = tiEndorsementItem.REMITDLR.Value / 3
                                pcorEndorsement.PremiumAmount = tiEndorsementItem.PREMIUMDLR.Value / 3
                                pcorEndorsement.agentDescription = or_endorsemnt.agentDescription
                                ORownerEndorsemetns.Add(pcorEndorsement)
                            End If


                            ' 300 ENDORSEMENT

                            or_endorsemnt = EndorsementResponse.endorsements.Where(Function(i) i.agentDescription.ToLower().StartsWith("300 survey exception")).FirstOrDefault
                            If Not or_endorsemnt Is Nothing Then
                                Dim pcorEndorsement As New Endorsements
                                pcorEndorsement.EndorsementCode = or_endorsemnt.endorsementCode
                                pcorEndorsement.NetPremiumAmount = tiEndorsementItem.REMITDLR.Value / 3
                                pcorEndorsement.PremiumAmount = tiEndorsementItem.PREMIUMDLR.Value / 3
                                pcorEndorsement.agentDescription = or_endorsemnt.agentDescription
                                ORownerEndorsemetns.Add(pcorEndorsement)
                            End If

                            ' 900 ENDORSEMENT
                            or_endorsemnt = EndorsementResponse.endorsements.Where(Function(i) i.agentDescription.ToLower().StartsWith("900 (8.1-06) environmental")).FirstOrDefault
                            If Not or_endorsemnt Is Nothing Then
                                Dim pcorEndorsement As New Endorsements
                                pcorEndorsement.EndorsementCode = or_endorsemnt.endorsementCode
                                pcorEndorsement.NetPremiumAmount = tiEndorsementItem.REMITDLR.Value / 3
                                pcorEndorsement.PremiumAmount = tiEndorsementItem.PREMIUMDLR.Value / 3
                                pcorEndorsement.agentDescription = or_endorsemnt.agentDescription
                                ORownerEndorsemetns.Add(pcorEndorsement)
                            End If

                        End If
                    End If

                Next

                rgOROwnerEndorsements.DataSource = Nothing
                rgOROwnerEndorsements.DataSource = ORownerEndorsemetns
            Else
                MsgBox(EndorsementResponse.ErrorMessage, MsgBoxStyle.Critical, Text)

            End If
            'Then loan endosements
            ' The second call uses the lender effective date. Its result is handled on its own, so
            ' the loan grids can fill even when the owner call failed.
            Dim LoanEndorsementResponse = EndorsementsAndTaxes(prop.PROPSTATE, ORlenderEffectiveDate)
            If LoanEndorsementResponse.success = True Then
                uxLoanEndorsements.DataSource = LoanEndorsementResponse.endorsements
                uxLoanTaxesandfees.DataSource = LoanEndorsementResponse.feesandtaxes
                ORloanEndorsemetns = New List(Of OldRepublic.Endorsements)
                ' tiEndorsements is reloaded here, so the loan rows come from this file even when
                ' the owner step failed.
                GetTIendorsements()
                Dim tiEndorsementList As List(Of ccLink.TIENDORSEMENT) = tiEndorsements.Where(getLExChange).ToList()
                For Each tiEndorsementItem In tiEndorsementList
                    ' Matching runs against the lender reply, so a description listed only in the
                    ' owner reply does not match here.
                    Dim or_endorsemnt As OldRepublic.WSEndorsementType = LoanEndorsementResponse.endorsements.Where(Function(i) i.agentDescription = tiEndorsementItem.ENDNAME).FirstOrDefault
                    If Not or_endorsemnt Is Nothing Then
                        Dim pcorEndorsement As New Endorsements
                        pcorEndorsement.EndorsementCode = or_endorsemnt.endorsementCode
                        pcorEndorsement.NetPremiumAmount = tiEndorsementItem.REMITDLR.Value
                        pcorEndorsement.PremiumAmount = tiEndorsementItem.PREMIUMDLR.Value
                        pcorEndorsement.agentDescription = or_endorsemnt.agentDescription
                        ORloanEndorsemetns.Add(pcorEndorsement)
                    Else
                        If tiEndorsementItem.ENDNAME.Contains("100, 300, 900") AndAlso clientId = 133 Then
                            ' Custom adding for 100, 300, 900 type endorsements of client 133

                            ' Add 100 ENDORSEMENT

                            or_endorsemnt = LoanEndorsementResponse.endorsements.Where(Function(i) i.agentDescription.ToLower().StartsWith("100 no violation")).FirstOrDefault
                            If Not or_endorsemnt Is Nothing Then
                                Dim pcorEndorsement As New Endorsements
                                pcorEndorsement.EndorsementCode = or_endorsemnt.endorsementCode
                                pcorEndorsement.NetPremiumAmount = tiEndorsementItem.REMITDLR.Value / 3
                                pcorEndorsement.PremiumAmount = tiEndorsementItem.PREMIUMDLR.Value / 3
                                pcorEndorsement.agentDescription = or_endorsemnt.agentDescription
                                ORloanEndorsemetns.Add(pcorEndorsement)
                            End If


                            ' 300 ENDORSEMENT

                            or_endorsemnt = LoanEndorsementResponse.endorsements.Where(Function(i) i.agentDescription.ToLower().StartsWith("300 survey exception")).FirstOrDefault
                            If Not or_endorsemnt Is Nothing Then
                                Dim pcorEndorsement As New Endorsements
                                pcorEndorsement.EndorsementCode = or_endorsemnt.endorsementCode
                                pcorEndorsement.NetPremiumAmount = tiEndorsementItem.REMITDLR.Value / 3
                                pcorEndorsement.PremiumAmount = tiEndorsementItem.PREMIUMDLR.Value / 3
                                pcorEndorsement.agentDescription = or_endorsemnt.agentDescription
                                ORloanEndorsemetns.Add(pcorEndorsement)
                            End If

                            ' 900 ENDORSEMENT
                            or_endorsemnt = LoanEndorsementResponse.endorsements.Where(Function(i) i.agentDescription.ToLower().StartsWith("900 (8.1-06) environmental")).FirstOrDefault
                            If Not or_endorsemnt Is Nothing Then
                                Dim pcorEndorsement As New Endorsements
                                pcorEndorsement.EndorsementCode = or_endorsemnt.endorsementCode
                                pcorEndorsement.NetPremiumAmount = tiEndorsementItem.REMITDLR.Value / 3
                                pcorEndorsement.PremiumAmount = tiEndorsementItem.PREMIUMDLR.Value / 3
                                pcorEndorsement.agentDescription = or_endorsemnt.agentDescription
                                ORloanEndorsemetns.Add(pcorEndorsement)
                            End If
                        End If

                    End If

                Next

                rgORLoanEndorsements.DataSource = Nothing
                rgORLoanEndorsements.DataSource = ORloanEndorsemetns


            Else
                MsgBox(LoanEndorsementResponse.ErrorMessage, MsgBoxStyle.Critical, Text)

            End If

        ElseIf ORPolicyType = "miscelaneous" Then

            ' Neither lookup runs for this type in the worker, and the grids keep what they had.
            MsgBox("not Implemented")
        End If
    End Sub

    ''' <summary>The underwriter's lists a lookup gave, one for each state and policy date.</summary>
    Private ReadOnly orLookups As New Dictionary(Of String, OldRepublic.OldRepublicEndorsementsResponse)

    ''' <summary>
    ''' The underwriter's endorsements and fees for a state on a policy date: asked of the service
    ''' once, then kept for OldRepublicEndorsementsandTaxes.
    ''' </summary>
    Private Function EndorsementsAndTaxes(state As String, policyDate As Date) As OldRepublic.OldRepublicEndorsementsResponse
        ' The "o" round-trip format keeps the full date and time, so two dates on the same day but
        ' at different times get separate entries and separate service calls. The "|" keeps the
        ' state apart from the date.
        Dim key As String = state & "|" & policyDate.ToString("o")
        ' Only a missing key triggers a call. Whatever the service returns is stored, including a
        ' reply with success False, so later calls for the same key get that reply without asking
        ' again. If the call or the parse throws, nothing is stored and the next call tries again.
        If Not orLookups.ContainsKey(key) Then
            ' The request body is this anonymous object as JSON: the email address from creds, the
            ' client id, the state and the policy date.
            Dim request = New With {.emailAddress = creds.userName, .ClientID = clientId, .state = state, .PolicyDate = policyDate}
            ' The reply text is parsed straight into OldRepublicEndorsementsResponse. This runs on
            ' the worker thread when reached from _oldRepublicLoadThread_DoWork, and on the form's
            ' thread when the fill step misses the cache.
            orLookups(key) = JsonConvert.DeserializeObject(Of OldRepublic.OldRepublicEndorsementsResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Client/CPLJacket/OldRepublic/OldRepublicGetEndorsementsandTaxes", JsonConvert.SerializeObject(request)))
        End If
        Return orLookups(key)
    End Function

    ''' <summary>
    ''' Asks the service for the lists on the policy dates the policy type needs, away from the
    ''' form's thread; RunWorkerCompleted then fills the form from them.
    ''' </summary>
    Private Sub _oldRepublicLoadThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _oldRepublicLoadThread.DoWork
        ' Reads the state with the same arguments as the fill step, so both build the same cache
        ' keys.
        Dim state As String = New PropertyDAL(args(2), dbEngine).GetRecord(args(1).Trim(), 1).PROPSTATE
        ' For "simultaneous" both lines run. The results are discarded here because they only need
        ' to be in orLookups. An exception ends DoWork and reaches RunWorkerCompleted as e.Error,
        ' so if the lender lookup throws, the owner lookup is never tried.
        If ORPolicyType = "loan" OrElse ORPolicyType = "simultaneous" Then EndorsementsAndTaxes(state, ORlenderEffectiveDate)
        If ORPolicyType = "owners" OrElse ORPolicyType = "simultaneous" Then EndorsementsAndTaxes(state, OROwnerEffectiveDate)
    End Sub

    Private Sub _oldRepublicLoadThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _oldRepublicLoadThread.RunWorkerCompleted
        ' The wait bar is stopped and hidden before anything else, so it goes away on both success
        ' and error.
        rgOldRepublicwaitingbar.StopWaiting()
        rgOldRepublicwaitingbar.Visible = False
        ' On error the grids are not filled, and the exception's message is the only trace.
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message, MsgBoxStyle.Critical, Text)
        Else
            ' Runs on the form's thread after DoWork has ended, so the lookups this asks for are
            ' already in orLookups, unless ORPolicyType or a date changed in the meantime.
            OldRepublicEndorsementsandTaxes()
        End If
    End Sub
#End Region

End Class
