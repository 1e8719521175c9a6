''' <summary>
''' The rate lookup's result rows that frmErnstRates shows: a settlement-charge line (HUDRate,
''' shown in rgHudData) and a closing-disclosure fee (CFPBRate).
''' </summary>
Public Class HUDRate
    Public Property LineNo As String
    Public Property Description As String
    Public Property Amount As Decimal
    Public Property BuyerPaid As Decimal
    Public Property SellerPaid As Decimal

    ''' <summary>
    ''' The charge line's default payer (FILEPROP.PCHRGDEF) splits the amount: 1 puts it on the
    ''' seller, 2 halves it between buyer and seller, anything else puts it on the buyer.
    ''' </summary>
    Public Sub New(lineNo As String, description As String, amount As Decimal, chargeDefault As Integer?)
        Me.LineNo = lineNo
        Me.Description = description
        Me.Amount = amount
        Select Case chargeDefault.GetValueOrDefault
            Case 1
                SellerPaid = amount
            Case 2
                SellerPaid = Math.Round(amount / 2, 2)
                BuyerPaid = amount - SellerPaid
            Case Else
                BuyerPaid = amount
        End Select
    End Sub
End Class

Public Class CFPBRate
    Public Property Description As String
    Public Property BuyerPaidAt As Decimal
    Public Property BuyerPaidBefore As Decimal
    Public Property SellerPaidAt As Decimal
    Public Property SellerPaidBefore As Decimal
    Public Property PaidByOthers As Decimal

    Public Sub New(description As String, buyerPaidAt As Decimal, buyerPaidBefore As Decimal, sellerPaidAt As Decimal, sellerPaidBefore As Decimal, paidByOthers As Decimal)
        Me.Description = description
        Me.BuyerPaidAt = buyerPaidAt
        Me.BuyerPaidBefore = buyerPaidBefore
        Me.SellerPaidAt = sellerPaidAt
        Me.SellerPaidBefore = sellerPaidBefore
        Me.PaidByOthers = paidByOthers
    End Sub

    Public ReadOnly Property Total As Decimal
        Get
            Return BuyerPaidAt + BuyerPaidBefore + SellerPaidAt + SellerPaidBefore + PaidByOthers
        End Get
    End Property
End Class
