' Turns a tax type from the response model, together with the jurisdiction of its taxing entity,
' into a display label starting with "Transfer Taxes - ". Jurisdiction changes the label only for
' deed and mortgage taxes. Every other listed type maps to one fixed label, and an unlisted type
' comes back as its enum member name.
Imports IxmeFen.Model

Partial Public Class frmErnstRates
  Inherits Telerik.WinControls.UI.RadForm

  ''' <summary>
  ''' Reads no form state. Jurisdiction is looked at only in the DeedTax and MortgageTax branches,
  ''' so for any other type the caller's jurisdiction has no effect.
  ''' </summary>
  Public Function GetTaxType(ByVal t As Model.Response.CFPB2015CFPBTaxTaxType,
                             ByVal Jurisdiction As Model.Response.CFPB2015CFPBTaxTaxingEntityTaxingEntityJurisdiction) As String

    Select Case t
      Case Model.Response.CFPB2015CFPBTaxTaxType.AuditorTransferFee
        Return "Transfer Taxes - Auditor Transfer Fee"
      Case Model.Response.CFPB2015CFPBTaxTaxType.DeedConservationFund
        Return "Transfer Taxes - Deed Conservation Fund"
      Case Model.Response.CFPB2015CFPBTaxTaxType.DeedIntangibleTax
        Return "Transfer Taxes - Intangible"
      Case Model.Response.CFPB2015CFPBTaxTaxType.DeedRecordationTax
        Return "Transfer Taxes - Deed Recordation"
      Case Model.Response.CFPB2015CFPBTaxTaxType.DeedTax
        ' City gets no suffix here, while the mortgage branch says "City". A jurisdiction other
        ' than City, State or County returns nothing in this branch. Control then leaves the
        ' Select and reaches the enum-name return below.
        If Jurisdiction = Model.Response.CFPB2015CFPBTaxTaxingEntityTaxingEntityJurisdiction.City Then
          Return "Transfer Taxes - Deed"
        ElseIf Jurisdiction = Model.Response.CFPB2015CFPBTaxTaxingEntityTaxingEntityJurisdiction.State Then
          Return "Transfer Taxes - Deed State"
        ElseIf Jurisdiction = Model.Response.CFPB2015CFPBTaxTaxingEntityTaxingEntityJurisdiction.County Then
          Return "Transfer Taxes - Deed County"
        End If
      Case Model.Response.CFPB2015CFPBTaxTaxType.GranteeTax
        Return "Transfer Taxes - Grantee"
      Case Model.Response.CFPB2015CFPBTaxTaxType.GrantorTax
        Return "Transfer Taxes - Grantor"
      Case Model.Response.CFPB2015CFPBTaxTaxType.LandBankTax
        Return "Transfer Taxes - Land Bank"
      Case Model.Response.CFPB2015CFPBTaxTaxType.MansionTax
        Return "Transfer Taxes - Mansion"
      Case Model.Response.CFPB2015CFPBTaxTaxType.MortgageConservationFund
        Return "Transfer Taxes - Mortgage Conservation Fund"
      ' This differs from the deed intangible label only by the trailing "Tax", which keeps the
      ' two intangible types apart once they are shown as text.
      Case Model.Response.CFPB2015CFPBTaxTaxType.MortgageIntangibleTax
        Return "Transfer Taxes - Intangible Tax"
      Case Model.Response.CFPB2015CFPBTaxTaxType.MortgageRecordationTax
        Return "Transfer Taxes - Mortgage Recordation"
      Case Model.Response.CFPB2015CFPBTaxTaxType.MortgageTax
        If Jurisdiction = Model.Response.CFPB2015CFPBTaxTaxingEntityTaxingEntityJurisdiction.City Then
          Return "Transfer Taxes - Mortgage City"
        ElseIf Jurisdiction = Model.Response.CFPB2015CFPBTaxTaxingEntityTaxingEntityJurisdiction.State Then
          Return "Transfer Taxes - Mortgage State"
        ElseIf Jurisdiction = Model.Response.CFPB2015CFPBTaxTaxingEntityTaxingEntityJurisdiction.County Then
          Return "Transfer Taxes - Mortgage County"
        End If
      Case Model.Response.CFPB2015CFPBTaxTaxType.SalesDisclosureFormFee
        Return "Transfer Taxes - Sales DisclosureForm Fee"

    End Select

    ' This is reached for tax types not listed above, and for deed or mortgage taxes whose
    ' jurisdiction matched no branch. For example, MortgageTax with an unmatched jurisdiction
    ' yields "MortgageTax".
    Return t.ToString()
  End Function

End Class
