' Describes the request for creating a jacket as a tree of plain classes that carry no
' serialization attributes. FidelityCreateJacket sits at the root. It adds client, master and file
' identifiers to the token and email it inherits, and wraps the agent request. That request holds
' the property address and a list of policies. Each policy carries its form, endorsements, other
' fees and taxes, with Field as the leaf type shared by form, endorsement and fee data. Money is
' held as Double and dates as String throughout.
Namespace Jackets
''' <summary>
''' Public fields rather than properties; FidelityCreateJacket inherits both.
''' </summary>
Public Class userToken
    Public user_token As String
    Public emailAddress As String
End Class
Public Class FidelityCreateJacket
    Inherits userToken

    Public Property requestData As JacketAgentCreateJacket
    Public Property ClientID As String
    Public Property ccMasterID As String
    Public Property fileno As String
End Class

Public Class JacketAgentCreateJacket
    Public Property agentNumber As String
    Public Property checkAmount As Double
    Public Property checkNumber As String
    Public Property duplicateOverrideCode As String
    Public Property fileNumber As String
    ''' <summary>
    ''' Dates are plain strings, so no format is checked here; the caller must supply the format the
    ''' receiving side expects.
    ''' </summary>
    Public Property formEffectiveDate As String
    Public Property hoiAgentNumber As String
    Public Property jacketType As String
    Public Property policies As List(Of Policy)
    Public Property proForma As Boolean
    Public Property propertyAddress As Propertyaddress
    Public Property propertyType As String
    Public Property selectAgentName As String
    Public Property suspendAutoReporting As Boolean
    Public Property transactionId As String
End Class


Public Class Propertyaddress
    Public Property address1 As String
    Public Property address2 As String
    Public Property city As String
    Public Property county As String
    Public Property state As String
    Public Property zip As String
End Class

Public Class Policy
    Public Property calculatedPremium As Double
    Public Property effectiveDate As String
    ''' <summary>
    ''' A List here, while form and fee fields are arrays; completeEndorsement fills this from its
    ''' own List(Of Field).
    ''' </summary>
    Public Property endorsements As List(Of Endorsement)
    Public Property flatRemit As Boolean
    Public Property form As createJacketForm
    Public Property grossPremium As Double
    Public Property netPremium As Double
    Public Property otherFees As List(Of createJacketOtherfee)
    Public Property policyAmount As Double
    Public Property policyType As String
    Public Property taxes As Taxes
End Class
Public Class createJacketForm
    Public Property code As String
    Public Property description As String
    Public Property fields As Field()
    Public Property formName As String
End Class
Public Class Endorsement
    Public Property calculatedPremium As Double
    Public Property code As String
    Public Property fields As List(Of Field)
    Public Property grossPremium As Double
    Public Property netPremium As Double
End Class
Public Class Taxes
    Public Property cityCode As String
    Public Property cityName As String
    Public Property cityTax As Double
    Public Property countyCode As String
    Public Property countyName As String
    Public Property countyTax As Double
    Public Property countyTaxRequired As Boolean
    Public Property manualEntry As Boolean
End Class
Public Class createJacketOtherfee
    Public Property calculatedPremium As Double
    Public Property code As String
    Public Property effectiveDate As String
    Public Property fields As Field()
    Public Property grossPremium As Double
    Public Property netPremium As Double
End Class
Public Class Field
    Public Property allowEditAfterReported As Boolean
    Public Property dataType As String
    Public Property displayFormat As String
    Public Property key As String
    Public Property name As String
    Public Property promptUser As Boolean
    Public Property required As Boolean
    ''' <summary>
    ''' An Integer that reads 0 when unset, just as every Double and Boolean in these classes
    ''' defaults to 0 and False.
    ''' </summary>
    Public Property sequence As Integer
    Public Property value As String
    Public Property parentEndo As String
End Class
End Namespace
