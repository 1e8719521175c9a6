''' <summary>
''' Dialog that loads a record's contract deadline dates into date pickers, lets the user edit them,
''' and hands the result back through the public effDates field. Load fetches the record by clientId
''' and ccMasterId, so both must be set before the form is shown, and btnSave also reads
''' entCcMaster. Save validates the pickers, then replaces effDates with the entered values and sets
''' success to True before closing. Cancel, or closing any other way, leaves the EffDate made in
''' Load with success False, which is how a reader tells a save from an abandonment.
''' </summary>
Public Class DeadlineDates

    Public clientId As Integer
    Public ccMasterId As Long
    Public entCcMaster As ccLink.CCMASTER
    Public effDates As welteTix.EffDate

    Private Sub DeadlineDates_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Created with success False up front so that a close without a successful save still
        ' leaves a non-null result flagged as unsaved.
        effDates = New EffDate()
        effDates.success = False
        Dim ccMaster As ccLink.CCMASTER
        Using ccLinkClient = New ccLink.TelteNexClient
            ccMaster = ccLinkClient.GetCCMASTERByCCMasterID(Me.clientId, Me.ccMasterId)
        End Using

        uxLoanCommitmentDate.Value = Date.Now
        uxSpecialEffDate.Value = Date.Now
        uxEscrowDeadlineDate.Value = Date.Now
        uxSecondEscrowDeadlineDate.Value = Date.Now
        uxInspectionDeadline.Value = Date.Now
        ' Each picker's NullDate is Date.MinValue, which is also what Nothing means for a VB Date,
        ' so btnSave can detect an empty picker with Value = Nothing.
        uxInspectionDeadline.NullDate = Date.MinValue
        uxLoanCommitmentDate.NullDate = Date.MinValue
        uxSpecialEffDate.NullDate = Date.MinValue
        uxEscrowDeadlineDate.NullDate = Date.MinValue
        uxSecondEscrowDeadlineDate.NullDate = Date.MinValue

        ' The loan-commitment box is ticked only when the record already holds a date; otherwise
        ' its picker is cleared and the box keeps its designer state.
        If ccMaster.loanCommitmentDeadline Is Nothing Then
            uxLoanCommitmentDate.SetToNullValue()
        Else
            ckLoanCmmitDeadline.Checked = True
            uxLoanCommitmentDate.Value = ccMaster.loanCommitmentDeadline
        End If

        If ccMaster.specialEffectiveDate Is Nothing Then
            uxSpecialEffDate.SetToNullValue()
        Else
            uxSpecialEffDate.Value = ccMaster.specialEffectiveDate
        End If

        If ccMaster.inspectionDeadline Is Nothing Then
            uxInspectionDeadline.SetToNullValue()
        Else
            uxInspectionDeadline.Value = ccMaster.inspectionDeadline
        End If

        ' Only the exact string "true" marks the deposit deadline as applicable; a missing or any
        ' other value unticks the box and clears the picker even if the record holds a date.
        If ccMaster.escrowDepositDeadlineApplicable IsNot Nothing AndAlso ccMaster.escrowDepositDeadlineApplicable = "true" Then
            uxEscrowDeadlineApplicable.Checked = True
            If ccMaster.escrowDepositDeadline Is Nothing Then
                uxEscrowDeadlineDate.SetToNullValue()
            Else
                uxEscrowDeadlineDate.Value = ccMaster.escrowDepositDeadline
            End If
        Else
            uxEscrowDeadlineApplicable.Checked = False
            uxEscrowDeadlineDate.SetToNullValue()
        End If

        If ccMaster.secondEscrowDepositDeadlineApplicable IsNot Nothing AndAlso ccMaster.secondEscrowDepositDeadlineApplicable = "true" Then
            ckSecondEscrowDeadlin.Checked = True
            If ccMaster.secondEscrowDepositDeadline Is Nothing Then
                uxSecondEscrowDeadlineDate.SetToNullValue()
            Else
                uxSecondEscrowDeadlineDate.Value = ccMaster.secondEscrowDepositDeadline
            End If
        Else
            ckSecondEscrowDeadlin.Checked = False
            uxSecondEscrowDeadlineDate.SetToNullValue()
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Checked is compared with 0, so this block runs only when the refinance box is unticked;
        ' a ticked box skips every check and saves whatever the pickers hold.
        If ckisRefinance.Checked = 0 Then
            If uxSpecialEffDate.Value = Nothing Then
                MsgBox("Please enter Contract Effective date")
                Exit Sub
            End If
            ' The escrow checks apply only when the record is not flagged as a refinance, and a
            ' Nothing flag counts as not a refinance.
            If Me.entCcMaster.REFINANCE Is Nothing OrElse Me.entCcMaster.REFINANCE = False Then
                If uxEscrowDeadlineApplicable.Checked = True AndAlso uxEscrowDeadlineDate.Value = Nothing Then
                    MsgBox("Please enter Escrow Deadline Date")
                    Exit Sub
                End If

                If ckSecondEscrowDeadlin.Checked = True AndAlso uxSecondEscrowDeadlineDate.Value = Nothing Then
                    MsgBox("Please enter Second Escrow Deadline Date")
                    Exit Sub
                End If
            End If
            ' Loan commitment is required only when the record has a close type other than 3; with
            ' no entity or no close type the check is skipped.
            If Me.entCcMaster IsNot Nothing AndAlso Me.entCcMaster.CLOSETYPE IsNot Nothing AndAlso Me.entCcMaster.CLOSETYPE <> 3 Then
                If ckLoanCmmitDeadline.Checked = True AndAlso uxLoanCommitmentDate.Value = Nothing Then
                    MsgBox("Please enter Loan Commitment Deadline Date")
                    Exit Sub
                End If
            End If
            If uxInspectionDeadline.Value = Nothing Then
                MsgBox("Please enter Inspection Deadline Date")
                Exit Sub
            End If
        End If

        ' A fresh EffDate means that deadlines whose boxes are unticked are left unset rather than
        ' copied from their pickers.
        Me.effDates = New EffDate()
        With Me.effDates
            .specialEffDate = Me.uxSpecialEffDate.Value
            .escrowApplicable = Me.uxEscrowDeadlineApplicable.Checked
            .secondescrowApplicable = Me.ckSecondEscrowDeadlin.Checked
            If uxEscrowDeadlineApplicable.Checked Then
                .escrowDeadlineDate = uxEscrowDeadlineDate.Value
            End If
            If .secondescrowApplicable Then
                .secondescrowDeadlineDate = uxSecondEscrowDeadlineDate.Value
            End If
            If ckLoanCmmitDeadline.Checked Then
                .loanCommitmentDeadline = uxLoanCommitmentDate.Value
            End If
            .InspectionDeadline = uxInspectionDeadline.Value
            ' success becomes True only here, after every validation has passed, and closing the
            ' form lets the reader pick up effDates.
            .success = True
        End With
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enables the label and picker together with the checkbox. The handlers below follow the same
    ''' pattern for the second deposit and loan commitment boxes, and each also runs when Load
    ''' changes Checked.
    ''' </summary>
    Private Sub uxEscrowDeadlineApplicable_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uxEscrowDeadlineApplicable.ToggleStateChanged
        If uxEscrowDeadlineApplicable.Checked Then
            lblEscrowDeadline.Enabled = True
            uxEscrowDeadlineDate.Enabled = True
        Else
            lblEscrowDeadline.Enabled = False
            uxEscrowDeadlineDate.Enabled = False
        End If
    End Sub

    Private Sub ckSecondEscrowDeadlin_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles ckSecondEscrowDeadlin.ToggleStateChanged
        If ckSecondEscrowDeadlin.Checked Then
            lblSecondEscDeadlineDate.Enabled = True
            uxSecondEscrowDeadlineDate.Enabled = True
        Else
            lblSecondEscDeadlineDate.Enabled = False
            uxSecondEscrowDeadlineDate.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Toggling only changes whether the date can be edited; btnSave ignores a picker that holds a
    ''' date while its box is unticked.
    ''' </summary>
    Private Sub ckLoanCmmitDeadline_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles ckLoanCmmitDeadline.ToggleStateChanged
        If ckLoanCmmitDeadline.Checked Then
            lblLoanComitDeadlineDate.Enabled = True
            uxLoanCommitmentDate.Enabled = True
        Else
            lblLoanComitDeadlineDate.Enabled = False
            uxLoanCommitmentDate.Enabled = False
        End If
    End Sub
End Class
