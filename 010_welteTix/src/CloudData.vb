' Declares plain data types with no logic of their own. PRIBETORReportSendClass and the
' AddressUSPS, AddressValidateResponse and Address2 chain are marked for data-contract
' serialization. AddressValidate3 is marked for XmlSerializer, and ThreadParameters is a set of
' public fields with constructor defaults. The address contracts nest in one direction:
' AddressUSPS holds AddressValidateResponse, which holds Address2, so a payload must follow that
' same nesting to fill the inner fields. The ccData partial class adds no members here.
Imports System.Data.SqlClient
Imports DTI.ImageMan

Partial Public Class ccData

End Class

''' <summary>
''' No DataMember gives a Name, so each serialized member name equals its property name, including
''' underscores and the lower-case emailAddress. Renaming a property therefore changes the expected
''' wire name.
''' </summary>
<System.Runtime.Serialization.DataContract()>
Public Class PRIBETORReportSendClass

    <System.Runtime.Serialization.DataMember()>
    Public Property Agency_File_Number As String

    <System.Runtime.Serialization.DataMember()>
    Public Property Branch_ID As Integer

    <System.Runtime.Serialization.DataMember()>
    Public Property Closing_Officer As String

    ''' <summary>
    ''' DataContractSerializer does not run constructors, so members absent from the input keep type
    ''' defaults: zero for Decimal and Integer, False for Refinance, DateTime.MinValue here, and
    ''' Nothing for strings.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()>
    Public Property Closing_Date As DateTime

    <System.Runtime.Serialization.DataMember()>
    Public Property Closing_Fees As Decimal

    <System.Runtime.Serialization.DataMember()>
    Public Property Premium As Decimal

    <System.Runtime.Serialization.DataMember()>
    Public Property Marketing_Rep As String

    <System.Runtime.Serialization.DataMember()>
    Public Property RE_Broker_1 As String

    <System.Runtime.Serialization.DataMember()>
    Public Property RE_Broker_1_Agent As String

    <System.Runtime.Serialization.DataMember()>
    Public Property RE_Broker_2 As String

    <System.Runtime.Serialization.DataMember()>
    Public Property RE_Broker_2_Agent As String

    <System.Runtime.Serialization.DataMember()>
    Public Property Refinance As Boolean

    <System.Runtime.Serialization.DataMember()>
    Public Property Sales_Price As Decimal

    <System.Runtime.Serialization.DataMember()>
    Public Property Finance_Amount As Decimal

    <System.Runtime.Serialization.DataMember()>
    Public Property UW_Code As String

    <System.Runtime.Serialization.DataMember()>
    Public Property Status As String

    <System.Runtime.Serialization.DataMember()>
    Public Property ClientID As Integer

    <System.Runtime.Serialization.DataMember()>
    Public Property emailAddress As String
End Class

Public Class ThreadParameters

    ''' <summary>
    ''' Every string field starts as String.Empty rather than Nothing. Of the five Boolean flags,
    ''' only deleteDownloads starts True; the other four start False.
    ''' </summary>
    Public Sub New()
        clientNo = String.Empty
        fileNo = String.Empty
        dataPath = String.Empty
        friendlyName = String.Empty
        agencyName = String.Empty
        bankCode = String.Empty
        clientId = 0
        ccMasterId = 0
        deleteDownloads = True
        documentName = String.Empty
        uninsuredFile = False
        quoteFile = False
        secondMtgFile = False
        emdFile = False
        emailAddress = String.Empty

    End Sub

    Public clientNo As String

    Public fileNo As String

    Public dataPath As String

    Public friendlyName As String

    Public agencyName As String

    Public bankCode As String

    Public clientId As Integer

    Public ccMasterId As Long

    Public deleteDownloads As Boolean

    Public documentName As String

    Public uninsuredFile As Boolean

    Public quoteFile As Boolean

    Public secondMtgFile As Boolean

    Public emdFile As Boolean

    Public emailAddress As String

End Class

''' <summary>
''' XmlSerializer matches element names case-sensitively, so input must use exactly Address1, City,
''' Zip5 and the other names given. This class carries no data-contract attributes.
''' </summary>
Public Class AddressValidate3
    <System.Xml.Serialization.XmlElement("Address1")>
    Public Property Address1 As String

    <System.Xml.Serialization.XmlElement("Address2")>
    Public Property Address2 As String

    <System.Xml.Serialization.XmlElement("City")>
    Public Property City As String

    <System.Xml.Serialization.XmlElement("State")>
    Public Property State As String

    <System.Xml.Serialization.XmlElement("Zip5")>
    Public Property Zip5 As String

    <System.Xml.Serialization.XmlElement("Zip4")>
    Public Property Zip4 As String
End Class

''' <summary>
''' The single wrapper property means the outermost object must contain an AddressValidateResponse
''' member, whose Address member is read as Address2.
''' </summary>
<System.Runtime.Serialization.DataContract()>
Public Class AddressUSPS
    <System.Runtime.Serialization.DataMember()>
    Public Property AddressValidateResponse As AddressValidateResponse
End Class

<System.Runtime.Serialization.DataContract()>
Public Class AddressValidateResponse
    <System.Runtime.Serialization.DataMember()>
    Public Property Address As Address2
End Class

''' <summary>
''' Address2 has gbs where AddressValidate3 has Address2, so the two shapes do not line up member
''' for member when values are copied between them.
''' </summary>
<System.Runtime.Serialization.DataContract()>
Public Class Address2
    <System.Runtime.Serialization.DataMember()>
    Public Property Address1 As String
    <System.Runtime.Serialization.DataMember()>
    Public Property gbs As String
    <System.Runtime.Serialization.DataMember()>
    Public Property City As String
    <System.Runtime.Serialization.DataMember()>
    Public Property State As String
    <System.Runtime.Serialization.DataMember()>
    Public Property Zip5 As String
    <System.Runtime.Serialization.DataMember()>
    Public Property Zip4 As String
End Class
