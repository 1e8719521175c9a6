' Declares classes that XmlSerializer maps to XML elements for contact, attorney, realtor and
' document data; they hold no logic. Attorney and Realtor have the same members but different root
' names. XML element names are case-sensitive, so TIN must appear in upper case while the other
' elements are lower case.
Imports System.Xml.Serialization

Namespace Model.NextDeal
  ''' <summary>
  ''' XmlRoot sets the element name only when Contactinfo is the top object being serialized. When
  ''' it is nested as a property, the attribute on the containing member decides the name.
  ''' </summary>
  <XmlRoot(ElementName:="contactinfo")>
  Public Class Contactinfo
    <XmlElement(ElementName:="firstname")>
    Public Property Firstname As String
    <XmlElement(ElementName:="middle")>
    Public Property Middle As String
    <XmlElement(ElementName:="lastname")>
    Public Property Lastname As String
    <XmlElement(ElementName:="entity")>
    Public Property Entity As String
    <XmlElement(ElementName:="email")>
    Public Property Email As String
    <XmlElement(ElementName:="work")>
    Public Property Work As String
    <XmlElement(ElementName:="mobile")>
    Public Property Mobile As String
    <XmlElement(ElementName:="home")>
    Public Property Home As String
    <XmlElement(ElementName:="TIN")>
    Public Property TIN As String
    <XmlElement(ElementName:="address")>
    Public Property Address As String
    <XmlElement(ElementName:="city")>
    Public Property City As String
    <XmlElement(ElementName:="state")>
    Public Property State As String
    <XmlElement(ElementName:="zip")>
    Public Property Zip As String
    <XmlElement(ElementName:="position")>
    Public Property Position As String
    <XmlElement(ElementName:="company")>
    Public Property Company As String
    <XmlElement(ElementName:="url")>
    Public Property Url As String
  End Class

  <XmlRoot(ElementName:="attorney")>
  Public Class Attorney
    <XmlElement(ElementName:="firstname")>
    Public Property Firstname As String
    <XmlElement(ElementName:="middle")>
    Public Property Middle As String
    <XmlElement(ElementName:="lastname")>
    Public Property Lastname As String
    <XmlElement(ElementName:="company")>
    Public Property Company As String
    <XmlElement(ElementName:="email")>
    Public Property Email As String
    <XmlElement(ElementName:="web")>
    Public Property Web As String
    <XmlElement(ElementName:="phone")>
    Public Property Phone As String
  End Class

  <XmlRoot(ElementName:="realtor")>
  Public Class Realtor
    <XmlElement(ElementName:="firstname")>
    Public Property Firstname As String
    <XmlElement(ElementName:="middle")>
    Public Property Middle As String
    <XmlElement(ElementName:="lastname")>
    Public Property Lastname As String
    <XmlElement(ElementName:="company")>
    Public Property Company As String
    <XmlElement(ElementName:="email")>
    Public Property Email As String
    <XmlElement(ElementName:="web")>
    Public Property Web As String
    <XmlElement(ElementName:="phone")>
    Public Property Phone As String
  End Class

  <XmlRoot(ElementName:="document")>
  Public Class Document
    <XmlElement(ElementName:="name")>
    Public Property Name As String
    <XmlElement(ElementName:="type")>
    Public Property Type As String
    ''' <summary>
    ''' Held as a plain string, so binary content must already be encoded as text before
    ''' serialization.
    ''' </summary>
    <XmlElement(ElementName:="documentdata")>
    Public Property Documentdata As String
  End Class

  <XmlRoot(ElementName:="documents")>
  Public Class Documents
    ''' <summary>
    ''' A single Document rather than a list, so this shape carries one document element.
    ''' </summary>
    <XmlElement(ElementName:="document")>
    Public Property Document As Document
  End Class

End Namespace
