''' <summary>
''' Holds one recorded property transaction as XML-serializable data: recording references, first
''' and second loan details, buyer name and mailing address, legal description pieces, and seller
''' and sale details. Each text property starts as an empty string, so a new instance, or one whose
''' XML lacks an element, reads "" rather than Nothing for that field. AnonymousType:=True marks the
''' XML type as having no name of its own.
''' </summary>
<Serializable()>
<System.ComponentModel.DesignerCategory("code")>
<System.Xml.Serialization.XmlType(AnonymousType:=True)>
Public Class RealtyDataResultTransaction

    Public Property TypeCD As String = String.Empty
    ''' <summary>
    ''' Kept as raw text, so no date parsing or format check happens here.
    ''' </summary>
    Public Property RecordingDate As String = String.Empty
    Public Property DocumentNumber As String = String.Empty
    Public Property DocumentType As String = String.Empty
    Public Property Book As String = String.Empty
    Public Property Page As String = String.Empty
    Public Property MultiAPN As String = String.Empty
    ''' <summary>
    ''' Loan amounts and the rate are text, unlike SalePrice, so they are never parsed when the XML
    ''' is read.
    ''' </summary>
    Public Property Loan1Amount As String = String.Empty
    Public Property Loan1Type As String = String.Empty
    Public Property MortDoc As String = String.Empty
    Public Property LenderName As String = String.Empty
    Public Property TypeFinancing As String = String.Empty
    Public Property Loan1Rate As String = String.Empty
    Public Property Loan2Amount As String = String.Empty
    Public Property BuyerName As String = String.Empty
    Public Property BuyerMailCareOfName As String = String.Empty
    Public Property BuyerMailUnit As String = String.Empty
    Public Property BuyerMailUnitType As String = String.Empty
    Public Property BuyerMailAddress As String = String.Empty
    Public Property BuyerMailCity As String = String.Empty
    Public Property BuyerMailState As String = String.Empty
    Public Property BuyerMailZip As String = String.Empty
    Public Property BuyerMailZip4 As String = String.Empty
    Public Property BuyerVesting As String = String.Empty
    Public Property LotNumber As String = String.Empty
    Public Property Block As String = String.Empty
    Public Property Section As String = String.Empty
    Public Property District As String = String.Empty
    Public Property LandLot As String = String.Empty
    Public Property Unit As String = String.Empty
    Public Property CityMuniTwp As String = String.Empty
    Public Property SubdivisionName As String = String.Empty
    Public Property PhaseNumber As String = String.Empty
    Public Property TractNumber As String = String.Empty
    Public Property LegalBriefDescription As String = String.Empty
    Public Property SecTwpRngMer As String = String.Empty
    Public Property MapRef As String = String.Empty
    Public Property SellerName As String = String.Empty
    ''' <summary>
    ''' This is the only non-text member and the only one without an initializer, so it defaults to
    ''' 0. Its XML element text must parse as a decimal or reading fails.
    ''' </summary>
    Public Property SalePrice As Decimal
    Public Property SaleType As String = String.Empty
    Public Property PartialInterestXfr As String = String.Empty
End Class
