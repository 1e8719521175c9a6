' Defines data-contract shapes for the responses named for CPL loading values and CPL preview,
' along with the lookup tree that the first one carries. GetCPLLoadingValuesResponse returns an
' error flag and a message, together with lists of agencies, branches, counties, locations,
' products, property types, forms and covered parties. Under it, the SAWILookup classes nest as
' follows: a product holds form types and covered parties, a form type holds forms, and a form
' holds details and short-form endorsements. GetCPLPreviewResponse returns the same error pair
' with a URL. Each serialized member is a property marked DataMember, so its wire name is the
' property name as written.
Imports welteTix.TheFund.Services.CPL

Public Class SytatoModels

End Class

''' <summary>
''' No DataContract Name or Namespace is given, so the contract uses the class name and a namespace
''' derived from the CLR namespace. Renaming the class or moving it changes what peers must send.
''' </summary>
<Runtime.Serialization.DataContract>
Public Class GetCPLLoadingValuesResponse


    ''' <summary>
    ''' Nothing in this class ties errorDescription to hasErrors; whoever builds the response sets
    ''' each one separately.
    ''' </summary>
    <Runtime.Serialization.DataMember>
    Public Property hasErrors As Boolean
    <Runtime.Serialization.DataMember>
    Public Property errorDescription As String
    <Runtime.Serialization.DataMember>
    Public Property agencyList As List(Of String)
    ''' <summary>
    ''' Branches are typed objects rather than strings, so each one carries its name, a default flag
    ''' and that flag's presence marker.
    ''' </summary>
    <Runtime.Serialization.DataMember>
    Public Property branchesList As List(Of SAWILookupAgenciesAgencyBranch)
    <Runtime.Serialization.DataMember>
    Public Property CountiesList As List(Of String)
    <Runtime.Serialization.DataMember>
    Public Property LocationsList As List(Of String)
    <Runtime.Serialization.DataMember>
    Public Property ProductsList As List(Of String)
    <Runtime.Serialization.DataMember>
    Public Property PropertyTypesList As List(Of String)
    ''' <summary>
    ''' Holds full product objects, each with its own form types and covered parties, alongside the
    ''' plain product names in ProductsList.
    ''' </summary>
    <Runtime.Serialization.DataMember>
    Public Property SytatoXMLMessageOrdersOrderProductsList As List(Of SAWILookupAgenciesAgencyProduct)
    ''' <summary>
    ''' Each element is itself an array of covered parties, so reading one party takes two indexes.
    ''' For example, CoveredPartiesList(0)(1) is the second party of the first entry.
    ''' </summary>
    <Runtime.Serialization.DataMember>
    Public Property CoveredPartiesList As List(Of SAWILookupAgenciesAgencyProductCoveredParty())
    ''' <summary>
    ''' Unlike CoveredPartiesList, this holds single forms wrappers, not arrays.
    ''' </summary>
    <Runtime.Serialization.DataMember>
    Public Property CoveredPartiesForms As List(Of SAWILookupAgenciesAgencyProductCoveredPartyForms)
    <Runtime.Serialization.DataMember>
    Public Property FormList As List(Of String)
End Class
<Runtime.Serialization.DataContract>
Public Class SAWILookupAgenciesAgencyProduct
    ''' <summary>
    ''' Each property below only reads or writes its private backing field, with no checks, and
    ''' arrays and strings start as Nothing. The DataMember marks sit on the properties, so the
    ''' private field names never appear on the wire.
    ''' </summary>
    Private formTypesField As SAWILookupAgenciesAgencyProductFormType()

    Private coveredPartiesField As SAWILookupAgenciesAgencyProductCoveredParty()

    Private typeField As String

    <Runtime.Serialization.DataMember>
    Public Property formTypes() As SAWILookupAgenciesAgencyProductFormType()
        Get
            Return Me.formTypesField
        End Get
        Set(ByVal value As SAWILookupAgenciesAgencyProductFormType())
            Me.formTypesField = value
        End Set
    End Property

    <Runtime.Serialization.DataMember>
    Public Property coveredParties() As SAWILookupAgenciesAgencyProductCoveredParty()
        Get
            Return Me.coveredPartiesField
        End Get
        Set(ByVal value As SAWILookupAgenciesAgencyProductCoveredParty())
            Me.coveredPartiesField = value
        End Set
    End Property

    <Runtime.Serialization.DataMember>
    Public Property type() As String
        Get
            Return Me.typeField
        End Get
        Set(ByVal value As String)
            Me.typeField = value
        End Set
    End Property
End Class

<Runtime.Serialization.DataContract>
Public Class SAWILookupAgenciesAgencyProductCoveredParty
    ''' <summary>
    ''' A covered party holds one forms wrapper, not an array, and that wrapper holds one form. So a
    ''' covered party reaches at most one form name, whereas a form type's forms is an array.
    ''' </summary>
    Private formsField As SAWILookupAgenciesAgencyProductCoveredPartyForms

    Private typeField As String

    ''' <summary>
    ''' approvedAttorney, secondaryAgency and lenderSuccessorLanguage are plain strings with no
    ''' parsing here, so any meaning in their text is left to the code that reads them.
    ''' </summary>
    Private approvedAttorneyField As String

    Private secondaryAgencyField As String

    Private lenderSuccessorLanguageField As String

    <Runtime.Serialization.DataMember>
    Public Property forms() As SAWILookupAgenciesAgencyProductCoveredPartyForms
        Get
            Return Me.formsField
        End Get
        Set(ByVal value As SAWILookupAgenciesAgencyProductCoveredPartyForms)
            Me.formsField = value
        End Set
    End Property

    <Runtime.Serialization.DataMember>
    Public Property type() As String
        Get
            Return Me.typeField
        End Get
        Set(ByVal value As String)
            Me.typeField = value
        End Set
    End Property

    <Runtime.Serialization.DataMember>
    Public Property approvedAttorney() As String
        Get
            Return Me.approvedAttorneyField
        End Get
        Set(ByVal value As String)
            Me.approvedAttorneyField = value
        End Set
    End Property

    <Runtime.Serialization.DataMember>
    Public Property secondaryAgency() As String
        Get
            Return Me.secondaryAgencyField
        End Get
        Set(ByVal value As String)
            Me.secondaryAgencyField = value
        End Set
    End Property

    <Runtime.Serialization.DataMember>
    Public Property lenderSuccessorLanguage() As String
        Get
            Return Me.lenderSuccessorLanguageField
        End Get
        Set(ByVal value As String)
            Me.lenderSuccessorLanguageField = value
        End Set
    End Property

End Class

''' <summary>
''' Adds a level between a covered party and its form, so a name is reached as forms.form.name, and
''' either level can be Nothing.
''' </summary>
<Runtime.Serialization.DataContract>
Public Class SAWILookupAgenciesAgencyProductCoveredPartyForms
    Private formField As SAWILookupAgenciesAgencyProductCoveredPartyFormsForm

    <Runtime.Serialization.DataMember>
    Public Property form() As SAWILookupAgenciesAgencyProductCoveredPartyFormsForm
        Get
            Return Me.formField
        End Get
        Set(ByVal value As SAWILookupAgenciesAgencyProductCoveredPartyFormsForm)
            Me.formField = value
        End Set
    End Property
End Class

<Runtime.Serialization.DataContract>
Public Class SAWILookupAgenciesAgencyProductFormType
    Private formsField As SAWILookupAgenciesAgencyProductFormTypeForm()

    Private typeField As String

    ''' <summary>
    ''' Charges are kept as strings, so no numeric format is enforced. A caller that needs an amount
    ''' must parse it and handle text that does not parse.
    ''' </summary>
    Private additionalChargeField As String

    Private specialChargeField As String

    Private lenderSuccessorLanguageField As String

    <Runtime.Serialization.DataMember>
    Public Property forms() As SAWILookupAgenciesAgencyProductFormTypeForm()
        Get
            Return Me.formsField
        End Get
        Set(ByVal value As SAWILookupAgenciesAgencyProductFormTypeForm())
            Me.formsField = value
        End Set
    End Property

    <Runtime.Serialization.DataMember>
    Public Property type() As String
        Get
            Return Me.typeField
        End Get
        Set(ByVal value As String)
            Me.typeField = value
        End Set
    End Property

    <Runtime.Serialization.DataMember>
    Public Property additionalCharge() As String
        Get
            Return Me.additionalChargeField
        End Get
        Set(ByVal value As String)
            Me.additionalChargeField = value
        End Set
    End Property

    <Runtime.Serialization.DataMember>
    Public Property specialCharge() As String
        Get
            Return Me.specialChargeField
        End Get
        Set(ByVal value As String)
            Me.specialChargeField = value
        End Set
    End Property

    <Runtime.Serialization.DataMember>
    Public Property lenderSuccessorLanguage() As String
        Get
            Return Me.lenderSuccessorLanguageField
        End Get
        Set(ByVal value As String)
            Me.lenderSuccessorLanguageField = value
        End Set
    End Property
End Class

<Runtime.Serialization.DataContract>
Public Class SAWILookupAgenciesAgencyProductCoveredPartyFormsForm
    Private nameField As String

    <Runtime.Serialization.DataMember>
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set(ByVal value As String)
            Me.nameField = value
        End Set
    End Property
End Class
<Runtime.Serialization.DataContract>
Public Class SAWILookupAgenciesAgencyProductFormTypeForm
    ''' <summary>
    ''' formDetails and shortFormEndorsements are independent arrays; either can be Nothing or empty
    ''' without affecting the other or the name.
    ''' </summary>
    Private formDetailsField As SAWILookupAgenciesAgencyProductFormTypeFormFormDetail()

    Private shortFormEndorsementsField As SAWILookupAgenciesAgencyProductFormTypeFormEndorsement()

    Private nameField As String

    <Runtime.Serialization.DataMember>
    Public Property formDetails() As SAWILookupAgenciesAgencyProductFormTypeFormFormDetail()
        Get
            Return Me.formDetailsField
        End Get
        Set(ByVal value As SAWILookupAgenciesAgencyProductFormTypeFormFormDetail())
            Me.formDetailsField = value
        End Set
    End Property

    <Runtime.Serialization.DataMember>
    Public Property shortFormEndorsements() As SAWILookupAgenciesAgencyProductFormTypeFormEndorsement()
        Get
            Return Me.shortFormEndorsementsField
        End Get
        Set(ByVal value As SAWILookupAgenciesAgencyProductFormTypeFormEndorsement())
            Me.shortFormEndorsementsField = value
        End Set
    End Property

    <Runtime.Serialization.DataMember>
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set(ByVal value As String)
            Me.nameField = value
        End Set
    End Property
End Class
<Runtime.Serialization.DataContract>
Public Class SAWILookupAgenciesAgencyProductFormTypeFormFormDetail
    Private nameField As String

    Private typeField As String

    ''' <summary>
    ''' limit is a Byte, so it holds only 0 to 255 and is 0 when unset. Converting 256 into it
    ''' raises an overflow error, and deserializing a larger number fails.
    ''' </summary>
    Private limitField As Byte

    ''' <summary>
    ''' limitSpecified lets readers tell a limit given as 0 from one that was absent.
    ''' DataContractSerializer treats it as an ordinary member and does not apply the flag itself,
    ''' so readers must check it.
    ''' </summary>
    Private limitFieldSpecified As Boolean

    <Runtime.Serialization.DataMember>
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set(ByVal value As String)
            Me.nameField = value
        End Set
    End Property

    <Runtime.Serialization.DataMember>
    Public Property type() As String
        Get
            Return Me.typeField
        End Get
        Set(ByVal value As String)
            Me.typeField = value
        End Set
    End Property

    <Runtime.Serialization.DataMember>
    Public Property limit() As Byte
        Get
            Return Me.limitField
        End Get
        Set(ByVal value As Byte)
            Me.limitField = value
        End Set
    End Property

    <Runtime.Serialization.DataMember>
    Public Property limitSpecified() As Boolean
        Get
            Return Me.limitFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.limitFieldSpecified = value
        End Set
    End Property
End Class
<Runtime.Serialization.DataContract>
Public Class SAWILookupAgenciesAgencyProductFormTypeFormEndorsement
    Private nameField As String

    <Runtime.Serialization.DataMember>
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set(ByVal value As String)
            Me.nameField = value
        End Set
    End Property
End Class
<Runtime.Serialization.DataContract>
Public Class SAWILookupAgenciesAgencyBranch
    Private nameField As String

    ''' <summary>
    ''' defaultField reads False both when it was sent as False and when no value was sent.
    ''' defaultFieldSpecified separates those two cases for readers that check it.
    ''' </summary>
    Private defaultFieldField As Boolean

    Private defaultFieldFieldSpecified As Boolean

    <Runtime.Serialization.DataMember>
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set(ByVal value As String)
            Me.nameField = value
        End Set
    End Property

    <Runtime.Serialization.DataMember>
    Public Property defaultField() As Boolean
        Get
            Return Me.defaultFieldField
        End Get
        Set(ByVal value As Boolean)
            Me.defaultFieldField = value
        End Set
    End Property

    <Runtime.Serialization.DataMember>
    Public Property defaultFieldSpecified() As Boolean
        Get
            Return Me.defaultFieldFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.defaultFieldFieldSpecified = value
        End Set
    End Property
End Class

''' <summary>
''' Carries the same hasErrors and errorDescription pair as GetCPLLoadingValuesResponse, but the two
''' classes share no base, so a change to one pair does not reach the other.
''' </summary>
<Runtime.Serialization.DataContract>
Public Class GetCPLPreviewResponse
    <Runtime.Serialization.DataMember>
    Public Property hasErrors As Boolean
    <Runtime.Serialization.DataMember>
    Public Property errorDescription As String
    ''' <summary>
    ''' URL is a plain string, not a Uri, so nothing here checks that it is well formed.
    ''' </summary>
    <Runtime.Serialization.DataMember>
    Public Property URL As String
End Class
