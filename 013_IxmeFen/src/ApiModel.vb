' Defines plain data holders that are passed between API calls: a serializable call result, a
' container with payor fields and per-payee lists, a string holder with nine slots, and a
' credentials pair that is compiled only under a symbol. None of these classes has logic beyond
' setting defaults. IRS1099DataStructure has no constructor, so its lists stay Nothing until gw is
' called, and gw must run before any entry is added.
Imports System
Imports System.Collections.Generic
Imports System.Linq
Imports System.Runtime.Serialization


Public Class APICallModels
    ' Generated Class to store the Data structures between API calls

End Class
''' <summary>
''' Under DataContractSerializer only members marked DataMember are written and read, so a new
''' property must carry the attribute to travel with the call.
''' </summary>
<DataContract()>
Public Class Response
    ' Generated Class to store the Data structures between API calls

    <DataMember()>
    Public Property success As Boolean    ' boolean Automatically Added As a Standard Call Component by the API
    <DataMember()>
    Public Property ErrorMessage As String    ' string Automatically Added As a Standard Call Component by the API
    <DataMember()>
    Public Property orderId As String    ' string User supplied string to track different calls. Sometimes from Client Communication Portal

End Class
Public Class IRS1099DataStructure
    Public Property dbRecordVersion As String
    Public Property PayorName As String
    Public Property PayorEIN As String
    Public Property ClosingFileName As String
    ''' <summary>
    ''' Int16 holds at most 32767, so assigning a larger payee count throws an overflow error.
    ''' </summary>
    Public Property NumberofPayees As Int16
    Public Property NameControl As List(Of String)
    Public Property Individual As List(Of String)
    Public Property IDNumber As List(Of String)
    Public Property PayeeName As List(Of String)
    Public Property MailAddress As List(Of String)
    Public Property cityName As List(Of String)
    Public Property StateAbbr As List(Of String)
    Public Property ZIPCode As List(Of String)
    Public Property PropertyDesc As List(Of String)
    Public Property PaymentAmt As List(Of Decimal)
    Public Property ReceiveServices As List(Of String)
    Public Property PrincipalResidence As List(Of String)
    Public Property ClosingDate As List(Of String)
    Public Property ActualDate As List(Of String)
    Public Property PaymentYear As List(Of Int16)
    Public Property ForeignCountry As List(Of String)
    Public Property CorrectedReturn As List(Of String)
    Public Property SellerPaidPropTaxes As List(Of Decimal)
    Public Property ContactPerson As List(Of String)
    Public Property ContactPhone As List(Of String)
    Public Property FilerAddress1 As String
    Public Property FilerAddress2 As String
    Public Property FilerCityStateZIP As String
    Public Property ForeignPerson As List(Of String)

    ''' <summary>
    ''' Resets every property: strings become String.Empty, NumberofPayees becomes 0, and each list
    ''' is replaced by a new empty list. Calling gw again therefore discards entries added earlier
    ''' instead of keeping them, and after it returns no property is Nothing.
    ''' </summary>
    Public Sub gw()
        dbRecordVersion = String.Empty
        PayorName = String.Empty
        PayorEIN = String.Empty
        ClosingFileName = String.Empty
        NumberofPayees = 0
        NameControl = New List(Of String)
        Individual = New List(Of String)
        IDNumber = New List(Of String)
        PayeeName = New List(Of String)
        MailAddress = New List(Of String)
        cityName = New List(Of String)
        StateAbbr = New List(Of String)
        ZIPCode = New List(Of String)
        PropertyDesc = New List(Of String)
        PaymentAmt = New List(Of Decimal)
        ReceiveServices = New List(Of String)
        PrincipalResidence = New List(Of String)
        ClosingDate = New List(Of String)
        ActualDate = New List(Of String)
        PaymentYear = New List(Of Int16)
        ForeignCountry = New List(Of String)
        CorrectedReturn = New List(Of String)
        SellerPaidPropTaxes = New List(Of Decimal)
        ContactPerson = New List(Of String)
        ContactPhone = New List(Of String)
        FilerAddress1 = String.Empty
        FilerAddress2 = String.Empty
        FilerCityStateZIP = String.Empty
        ForeignPerson = New List(Of String)
    End Sub

End Class
''' <summary>
''' Up to nine strings are held in fixed named slots rather than in a collection.
''' </summary>
Public Class ItemArray

    Public Property Item1 As String
    Public Property Item2 As String
    Public Property Item3 As String
    Public Property Item4 As String
    Public Property Item5 As String
    Public Property Item6 As String
    Public Property Item7 As String
    Public Property Item8 As String
    Public Property Item9 As String


    ' Default Constructor
    Public Sub New()
    End Sub
    Public Sub New(item1 As String)
        Me.Item1 = item1
    End Sub
    ''' <summary>
    ''' The overloads fill only the leading slots; for example New("a", "b") sets Item1 and Item2
    ''' and leaves Item3 through Item9 as Nothing. Item4 through Item9 can only be set through their
    ''' properties.
    ''' </summary>
    Public Sub New(item1 As String, item2 As String)
        Me.Item1 = item1
        Me.Item2 = item2
    End Sub
    Public Sub New(item1 As String, item2 As String, item3 As String)
        Me.Item1 = item1
        Me.Item2 = item2
        Me.Item3 = item3
    End Sub

End Class

#If LINKCREDENTIALS_REPEAT Then ' a repeat of welteTix.Models.Credentials.LinkCredentials (010), which is built
''' <summary>
''' This class is compiled only when the LINKCREDENTIALS_REPEAT symbol is defined; without that
''' symbol this file declares no LinkCredentials type.
''' </summary>
Public Class LinkCredentials
    Public Property userName As String
    Public Property userPassword As String
End Class
#End If
