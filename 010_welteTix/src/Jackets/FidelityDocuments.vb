' Holds the data shapes for a search and its document results. PatriotSearchRequest gathers an
' agent number, an order number, a property address and four lists of buyer and seller names,
' split into individuals and entities. FidelityCreatePatriotSearch wraps that request with
' CCMasterID, ClientID and FileNo on top of userToken. CreatePatriotSearchResponse returns a
' RootObject with one file result per buyer or seller category, plus a cancellation flag. All of
' these are nested in FidelityDocuments, so outside code reaches them through that class.
Imports welteTix.ccMaster

Namespace Jackets
Public Class FidelityDocuments

    Public Property docType As String
    Public Property docID As Long
    Public Property docName As String

    ''' <summary>
    ''' This is the only constructor, and it takes both type and ID, so Visual Basic supplies no
    ''' parameterless New. docName stays Nothing until it is assigned.
    ''' </summary>
    Public Sub New(_docType As String, _docID As Long)
        Me.docType = _docType
        Me.docID = _docID
    End Sub

    'Individual Buyer Details
    Public Class IndividualBuyerDetails
        Public LastName As String
        Public FirstName As String
    End Class

    'Individual Seller Details
    Public Class IndividualSellerDetails
        Public LastName As String
        Public FirstName As String
    End Class

    'Entity Buyer Details
    Public Class EntityBuyerDetails
        Public EntityName As String
    End Class

    'Entity Seller Details
    Public Class EntitySellerDetails
        Public EntityName As String
    End Class

    'Fetch Document Details from Patriot Associate

    <Runtime.Serialization.DataContract>
    Public Class IndividualBuyer
        ''' <summary>
        ''' FileDetails maps string keys to string values, and FileContent is kept as one string.
        ''' The four result classes share this same two-member shape but are distinct types, so a
        ''' value of one cannot be assigned to another.
        ''' </summary>
        <Runtime.Serialization.DataMember>
        Public FileDetails As Dictionary(Of String, String)
        <Runtime.Serialization.DataMember>
        Public FileContent As String
    End Class

    <Runtime.Serialization.DataContract>
    Public Class IndividualSeller
        <Runtime.Serialization.DataMember>
        Public FileDetails As Dictionary(Of String, String)
        <Runtime.Serialization.DataMember>
        Public FileContent As String
    End Class

    <Runtime.Serialization.DataContract>
    Public Class EntityBuyer
        <Runtime.Serialization.DataMember>
        Public FileDetails As Dictionary(Of String, String)
        <Runtime.Serialization.DataMember>
        Public FileContent As String
    End Class

    <Runtime.Serialization.DataContract>
    Public Class EntitySeller
        <Runtime.Serialization.DataMember>
        Public FileDetails As Dictionary(Of String, String)
        <Runtime.Serialization.DataMember>
        Public FileContent As String
    End Class


    'Fidelity Document Search Request

    Public Class PatriotSearchRequest
        Public AgentNumber As String
        Public OrderNumber As String
        Public PropertyAddress As String
        ''' <summary>
        ''' The four lists have no initializer, so each is Nothing until a caller assigns it.
        ''' Readers must tell an absent list apart from an empty one.
        ''' </summary>
        Public individualBuyerDetails As List(Of IndividualBuyerDetails)
        Public individualSellerDetails As List(Of IndividualSellerDetails)
        Public entityBuyerDetails As List(Of EntityBuyerDetails)
        Public entitySellerDetails As List(Of EntitySellerDetails)
    End Class

    Public Class FidelityCreatePatriotSearch
        Inherits userToken
        Public requestData As PatriotSearchRequest
        Public CCMasterID As Long
        Public ClientID As Integer
        Public FileNo As String
    End Class

    <Runtime.Serialization.DataContract>
    Public Class CreatePatriotSearchResponse
        Inherits Response

        <Runtime.Serialization.DataMember>
        Public robj As RootObject
    End Class

    <Runtime.Serialization.DataContract>
    Public Class RootObject
        <Runtime.Serialization.DataMember>
        Public IndividualBuyer As IndividualBuyer
        <Runtime.Serialization.DataMember>
        Public IndividualSeller As IndividualSeller
        <Runtime.Serialization.DataMember>
        Public EntityBuyer As EntityBuyer
        <Runtime.Serialization.DataMember>
        Public EntitySeller As EntitySeller
        ''' <summary>
        ''' IsTaskCancelled is a plain Boolean, so it reads False when the incoming data leaves it
        ''' out.
        ''' </summary>
        <Runtime.Serialization.DataMember>
        Public IsTaskCancelled As Boolean
    End Class

End Class
End Namespace
