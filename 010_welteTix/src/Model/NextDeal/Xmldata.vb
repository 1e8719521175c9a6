' Maps an XML document with an xmldata root onto a transaction ID and contact, attorney, realtor
' and documents sections for XmlSerializer.
Namespace Model.NextDeal
<System.Xml.Serialization.XmlRoot(ElementName:="xmldata")>
Public Class Xmldata
    ''' <summary>
    ''' Element names match case-sensitively, so differently cased tags leave these properties
    ''' Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlElement(ElementName:="transactionid")>
    Public Property Transactionid As String

    <System.Xml.Serialization.XmlElement(ElementName:="contactinfo")>
    Public Property Contactinfo As Contactinfo

    <System.Xml.Serialization.XmlElement(ElementName:="attorney")>
    Public Property Attorney As Attorney

    <System.Xml.Serialization.XmlElement(ElementName:="realtor")>
    Public Property Realtor As Realtor

    <System.Xml.Serialization.XmlElement(ElementName:="documents")>
    Public Property Documents As Documents
End Class
End Namespace
