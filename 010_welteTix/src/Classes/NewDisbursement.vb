' Converts one source row, either a ChecksWorkUp record or a Proceeds record, into a
' SafeEscrowModel.Disbursement held in d, which callers read back through Get. Each constructor
' fills the serialized fields and copies the source values into the pcds properties, which
' Model.vb marks XmlIgnore. An optional stored row, when given, supplies Group and ID. When no
' stored row is given, defaults apply: ID is 0, and the print option or a fixed "Check" decides
' Group and Medium.
Imports System.Web.Script.Serialization
Namespace Classes
Public Class NewDisbursement
    Public d As SafeEscrowModel.Disbursement
    Public Sub New(c As ChecksWorkUp, fileNo As String, sfProceed As tblSafeEscrowDisbursements, Optional amt As Decimal = -1, Optional description As String = "")
        d = New SafeEscrowModel.Disbursement
        ' The ID is the file number, then "_" and the trimmed charge code, then "_" and the
        ' sub-code if there is one. For example, fileNo "123", code "45 " and sub-code "A" give
        ' "123_45_A".
        d.ExternalId = fileNo & "_" & c.ChargeCode.Trim
        If Not String.IsNullOrEmpty(c.ChargeSubCodes) Then
            d.ExternalId &= "_" & c.ChargeSubCodes
        End If

        d.Description = c.ChargeDescription
        d.Payee = c.ChxsPayee
        d.Address = New Classes.SafeEscrowModel.Address

        ' Calling Trim here requires chksAddress1 to be non-null, unlike chksAddress2 below, which
        ' is null-checked first.
        If Not String.IsNullOrEmpty(c.chksAddress1.Trim) Then
            d.Address.Address1 = c.chksAddress1.Trim
        End If

        If Not String.IsNullOrWhiteSpace(c.chksAddress2) Then
            ' The text is read as "City, State Zip". "Springfield, New York 10001" gives City
            ' "Springfield", State "New York" and Zip "10001". "Springfield, IL 62701" gives State
            ' "IL" and Zip "62701". Text after a second comma is ignored, and the city part is not
            ' trimmed.
            Dim tmpSplit() As String = c.chksAddress2.Trim.Split(","c)
            If tmpSplit.Length > 0 Then
                d.Address.City = tmpSplit(0)
            End If
            If tmpSplit.Length > 1 Then
                Dim tmpSt() As String = tmpSplit(1).Trim.Split(" "c)
                If tmpSt.Length > 0 Then
                    ' With three or more tokens, every token except the last is joined into the
                    ' state. The concatenation starts from Nothing, which is why Trim removes the
                    ' leading space.
                    If tmpSt.Length > 2 Then
                        For i = 0 To tmpSt.Length - 2
                            d.Address.State &= " " & tmpSt(i)
                        Next
                        d.Address.State = d.Address.State.Trim
                    Else
                        d.Address.State = tmpSt(0)
                    End If
                End If
                If tmpSt.Length > 1 Then
                    d.Address.Zip = tmpSt(tmpSt.Length - 1)
                End If
            End If
        End If

        ' Print option "H" marks the disbursement as held and "T" makes it a wire. "G" only
        ' matters below, when there is no stored row.
        If c.chxsPrintOptions = "H" Then
            d.HoldStatus = "true"
        Else
            d.HoldStatus = "false"
        End If


        If c.chxsPrintOptions = "T" Then
            d.Medium = "Wire"
            d.CheckOrWire = "Wire"
        Else
            d.Medium = "Check"
            d.CheckOrWire = "Check"
        End If

        ' A stored row's Group must hold a value, because Value is read without a check.
        If Not sfProceed Is Nothing Then
            d.Group = sfProceed.Group.Value
            d.ID = sfProceed.ID
        Else
            d.Group = False
            If c.chxsPrintOptions = "G" Then
                d.Group = True
            End If
            d.ID = 0
        End If


        d.pcdsAmountOriginals = c.chxsAmountOriginals
        d.pcdsAmounts = c.chxsAmounts
        d.pcdsIncomeCodes = c.ChargeCode
        d.pcdsIncomeDescriptions = c.ChargeDescription
        d.pcdsIncomeGroups = c.ChargeGroups
        d.pcdsIncomeSubCodes = c.ChargeSubCodes
        d.pcdsPayors = c.PayeeOption
        ' -1 means "no override", so the row's own amount is used. Any other value replaces both
        ' Amount and Description, even when description is left at its "" default.
        If amt = -1 Then
            d.Amount = c.chxsAmounts
        Else
            d.Amount = amt
            d.Description = description
        End If


    End Sub

    ''' <summary>
    ''' The Address stays empty here, and Medium always copies CheckOrWire, which comes from the
    ''' stored row or defaults to "Check".
    ''' </summary>
    Public Sub New(c As Proceeds, fileNo As String, sfProceed As tblSafeEscrowProceed)
        d = New SafeEscrowModel.Disbursement
        d.ExternalId = fileNo & "_" & c.pcdsIncomeCodes.ToString.Trim
        d.Description = c.pcdsIncomeDescriptions
        d.Payee = c.pcdsPayors
        d.Address = New Classes.SafeEscrowModel.Address
        d.Amount = c.pcdsAmounts
        d.pcdsAmountOriginals = c.pcdsAmountOriginals
        d.pcdsAmounts = c.pcdsAmounts
        d.pcdsIncomeCodes = c.pcdsIncomeCodes
        d.pcdsIncomeDescriptions = c.pcdsIncomeDescriptions
        d.pcdsIncomeFlags = c.pcdsIncomeFlags
        d.pcdsIncomeGroups = c.pcdsIncomeGroups
        d.pcdsIncomeSubCodes = c.pcdsIncomeSubCodes
        d.pcdsLenderCredits = c.pcdsLenderCredits
        d.pcdsPaymentAdvices = c.pcdsPaymentAdvices
        d.pcdsPayors = c.pcdsPayors
        d.pcdsPrintOptions = c.pcdsPrintOptions
        If Not sfProceed Is Nothing Then
            d.CheckOrWire = sfProceed.CheckorWire
            d.Medium = d.CheckOrWire
            d.Group = sfProceed.Group.Value
            d.ID = sfProceed.ID
        Else
            d.CheckOrWire = "Check"
            d.Medium = d.CheckOrWire
            d.Group = False
            d.ID = 0
        End If

    End Sub

    ''' <summary>
    ''' Returns 0 when the nullable value is absent, and the value itself otherwise.
    ''' </summary>
    Private Function GetValue(val As Decimal?) As Decimal
        If Not val.HasValue Then
            Return 0
        End If
        Return Convert.ToDecimal(val)
    End Function

    ''' <summary>
    ''' Returns the same instance held in d, not a copy.
    ''' </summary>
    Public Function [Get]() As SafeEscrowModel.Disbursement
        Return d
    End Function

End Class
End Namespace
