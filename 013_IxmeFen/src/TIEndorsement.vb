' Works out the amount an endorsement's remittance is based on. It uses the endorsement's type and
' percent, the owner's and lender's premiums held on the shared FileInfo instance, and the
' settlement charge's item total.
Imports CALMENO.DAL.EDMX
Imports CALMENO.DAL.EDMX.Models

Public Class TIEndorsement

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Types 0 and 2 take Percent of a premium, type 1 uses a stored amount, and any other type
    ''' gives 0. Example for type 0: premiums of 500 and 300 with Percent 10 give 800 × 0.1 = 80.
    ''' </summary>
    Public Shared Function EndorsementRemitOn(setlChrgs As SETLCHRG, endorsement As Endorsement) As Decimal

        EndorsementRemitOn = 0

        Select Case endorsement.Type
            Case 0
                Dim insuranceAmt As Double?
                Dim rateAmt = FileInfo.Instance.entTIOwners.PREMIUM + FileInfo.Instance.entTILenders.PREMIUM
                If rateAmt IsNot Nothing Then
                    insuranceAmt = Convert.ToDouble(rateAmt)
                Else
                    insuranceAmt = Nothing
                End If
                Dim percent1 As Double? = endorsement.Percent
                Dim percent As Double?
                If percent1 IsNot Nothing Then
                    percent = percent1 * 0.01
                Else
                    percent = Nothing
                End If
                Dim EndorRemitOn As Double? = insuranceAmt * percent

                EndorsementRemitOn = EndorRemitOn

                ' For these lender calculation codes the percent result is discarded and the
                ' settlement charge's item total is used instead.
                If FileInfo.Instance.entTILenders.CALCTECODE = 1 OrElse
                                FileInfo.Instance.entTILenders.CALCTECODE = 7 OrElse
                                FileInfo.Instance.entTILenders.CALCTECODE = 13 Then
                    EndorsementRemitOn = setlChrgs.SITMTOTAL
                End If

            Case 1
                ' A negative stored REMITON means the charge's item total is used; zero and above
                ' are taken as given.
                If endorsement.REMITON < 0 Then
                    EndorsementRemitOn = setlChrgs.SITMTOTAL
                Else
                    EndorsementRemitOn = endorsement.REMITON
                End If

            Case 2
                Dim insuranceAmt As Double?
                ' Unlike type 0, only the owner's premium counts here, so 500 with Percent 10
                ' gives 50.
                Dim rateAmt = FileInfo.Instance.entTIOwners.PREMIUM
                If rateAmt IsNot Nothing Then
                    insuranceAmt = Convert.ToDouble(rateAmt)
                Else
                    insuranceAmt = Nothing
                End If
                Dim percent1 As Double? = endorsement.Percent
                Dim percent As Double?
                If percent1 IsNot Nothing Then
                    percent = percent1 * 0.01
                Else
                    percent = Nothing
                End If
                Dim EndorRemitOn As Double? = insuranceAmt * percent

                EndorsementRemitOn = EndorRemitOn
            Case Else
                EndorsementRemitOn = 0
        End Select

    End Function

End Class
