' Defines plain data classes that XmlSerializer reads and writes for an order result payload.
' C2GoResult ties the others together: it holds the order identifiers, one ComplexityIndicator,
' lists of Documents and AddOns entries, and several date fields. Every property is a private
' field behind get and set accessors with no logic. Each property carries an XmlElement attribute
' that fixes its element name. Counts, dates and amounts are kept as strings, so nothing is parsed
' or validated here and callers must convert them. No field has an initializer, so a scalar or
' nested-object element missing from the XML leaves its property Nothing.
Namespace FATICC2Go

''' <summary>
''' Groups a result value, three requirement markers, the GIResult list, a single PIResult and two
''' document counts for one order.
''' </summary>
Public Class ComplexityIndicator


    Private _Result As String
    ''' <summary>
    ''' ElementName repeats the property name to pin the XML name. The property can be renamed
    ''' without changing the wire format. Editing this string stops matching, because XmlSerializer
    ''' compares element names case-sensitively.
    ''' </summary>
    <Xml.Serialization.XmlElement(ElementName:="Result")>
    Public Property Result() As String
        Get
            Return _Result
        End Get
        Set(ByVal value As String)
            _Result = value
        End Set
    End Property

    ''' <summary>
    ''' The three Requires values are strings rather than Booleans, so the consumer decides how text
    ''' such as "true" or "1" maps to a flag. An empty element gives an empty string, while a
    ''' missing element leaves Nothing.
    ''' </summary>
    Private _RequiresDocPull As String
    <Xml.Serialization.XmlElement(ElementName:="RequiresDocPull")>
    Public Property RequiresDocPull() As String
        Get
            Return _RequiresDocPull
        End Get
        Set(ByVal value As String)
            _RequiresDocPull = value
        End Set
    End Property

    Private _RequiresPlatMap As String
    <Xml.Serialization.XmlElement(ElementName:="RequiresPlatMap")>
    Public Property RequiresPlatMap() As String
        Get
            Return _RequiresPlatMap
        End Get
        Set(ByVal value As String)
            _RequiresPlatMap = value
        End Set
    End Property

    Private _RequiresTaxMap As String
    <Xml.Serialization.XmlElement(ElementName:="RequiresTaxMap")>
    Public Property RequiresTaxMap() As String
        Get
            Return _RequiresTaxMap
        End Get
        Set(ByVal value As String)
            _RequiresTaxMap = value
        End Set
    End Property


    ''' <summary>
    ''' This List uses XmlElement rather than XmlArray. Each GIResult entry is therefore a repeated
    ''' sibling element directly under ComplexityIndicator, with no wrapping element. The property
    ''' has no access modifier, which makes it Public in a class.
    ''' </summary>
    Private _GIResult As List(Of GIResult)
    <Xml.Serialization.XmlElement(ElementName:="GIResult")>
    Property GIResult() As List(Of GIResult)
        Get
            Return _GIResult
        End Get
        Set(ByVal value As List(Of GIResult))
            _GIResult = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike GIResult, this is a single nested object rather than a list, so one PIResult element
    ''' is expected.
    ''' </summary>
    Private _PIResult As PIResult
    <Xml.Serialization.XmlElement(ElementName:="PIResult")>
    Public Property PIResult() As PIResult
        Get
            Return _PIResult
        End Get
        Set(ByVal value As PIResult)
            _PIResult = value
        End Set
    End Property

    ''' <summary>
    ''' TotalNumOfDocs and NumOfDocsPulled are text, so convert them before comparing or
    ''' subtracting. As strings, "10" sorts before "9".
    ''' </summary>
    Private _TotalNumOfDocs As String
    <Xml.Serialization.XmlElement(ElementName:="TotalNumOfDocs")>
    Public Property TotalNumOfDocs() As String
        Get
            Return _TotalNumOfDocs
        End Get
        Set(ByVal value As String)
            _TotalNumOfDocs = value
        End Set
    End Property

    Private _NumOfDocsPulled As String
    <Xml.Serialization.XmlElement(ElementName:="NumOfDocsPulled")>
    Public Property NumOfDocsPulled() As String
        Get
            Return _NumOfDocsPulled
        End Get
        Set(ByVal value As String)
            _NumOfDocsPulled = value
        End Set
    End Property

    ''' <summary>
    ''' ResultCategory and Level are free text, and no set of allowed values is enforced here.
    ''' </summary>
    Private _ResultCategory As String
    <Xml.Serialization.XmlElement(ElementName:="ResultCategory")>
    Public Property ResultCategory() As String
        Get
            Return _ResultCategory
        End Get
        Set(ByVal value As String)
            _ResultCategory = value
        End Set
    End Property

    Private _Level As String
    <Xml.Serialization.XmlElement(ElementName:="Level")>
    Public Property Level() As String
        Get
            Return _Level
        End Get
        Set(ByVal value As String)
            _Level = value
        End Set
    End Property

End Class

''' <summary>
''' Describes one document entry despite the plural class name. C2GoResult.Documents holds the list
''' of these instances.
''' </summary>
Public Class Documents

    Private _Type As String
    <Xml.Serialization.XmlElement(ElementName:="Type")>
    Public Property Type() As String
        Get
            Return _Type
        End Get
        Set(ByVal value As String)
            _Type = value
        End Set
    End Property

    Private _Description As String
    <Xml.Serialization.XmlElement(ElementName:="Description")>
    Public Property Description() As String
        Get
            Return _Description
        End Get
        Set(ByVal value As String)
            _Description = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as plain text, and no URI validation happens when it is deserialized.
    ''' </summary>
    Private _Url As String
    <Xml.Serialization.XmlElement(ElementName:="Url")>
    Public Property Url() As String
        Get
            Return _Url
        End Get
        Set(ByVal value As String)
            _Url = value
        End Set
    End Property

    Private _SubTypeId As String
    <Xml.Serialization.XmlElement(ElementName:="SubTypeId")>
    Public Property SubTypeId() As String
        Get
            Return _SubTypeId
        End Get
        Set(ByVal value As String)
            _SubTypeId = value
        End Set
    End Property

    Private _Classification As String
    <Xml.Serialization.XmlElement(ElementName:="Classification")>
    Public Property Classification() As String
        Get
            Return _Classification
        End Get
        Set(ByVal value As String)
            _Classification = value
        End Set
    End Property

    Private _DocProviderRef As String
    <Xml.Serialization.XmlElement(ElementName:="DocProviderRef")>
    Public Property DocProviderRef() As String
        Get
            Return _DocProviderRef
        End Get
        Set(ByVal value As String)
            _DocProviderRef = value
        End Set
    End Property

    ''' <summary>
    ''' Codes and their descriptions, such as Type with TypeCode or SubType with SubTypeId, are
    ''' separate elements. Nothing here keeps a description consistent with its code.
    ''' </summary>
    Private _TypeCode As String
    <Xml.Serialization.XmlElement(ElementName:="TypeCode")>
    Public Property TypeCode() As String
        Get
            Return _TypeCode
        End Get
        Set(ByVal value As String)
            _TypeCode = value
        End Set
    End Property

    Private _InstrumentNumber As String
    <Xml.Serialization.XmlElement(ElementName:="InstrumentNumber")>
    Public Property InstrumentNumber() As String
        Get
            Return _InstrumentNumber
        End Get
        Set(ByVal value As String)
            _InstrumentNumber = value
        End Set
    End Property

    ''' <summary>
    ''' Kept as raw text with no date parsing, so its format is whatever the XML carries.
    ''' </summary>
    Private _RecordedDate As String
    <Xml.Serialization.XmlElement(ElementName:="RecordedDate")>
    Public Property RecordedDate() As String
        Get
            Return _RecordedDate
        End Get
        Set(ByVal value As String)
            _RecordedDate = value
        End Set
    End Property

    Private _SubType As String
    <Xml.Serialization.XmlElement(ElementName:="SubType")>
    Public Property SubType() As String
        Get
            Return _SubType
        End Get
        Set(ByVal value As String)
            _SubType = value
        End Set
    End Property

    Private _PhraseText As String
    <Xml.Serialization.XmlElement(ElementName:="PhraseText")>
    Public Property PhraseText() As String
        Get
            Return _PhraseText
        End Get
        Set(ByVal value As String)
            _PhraseText = value
        End Set
    End Property

    ''' <summary>
    ''' Each flag is its own repeated Flags element holding one string, with no wrapper element
    ''' around the set.
    ''' </summary>
    Private _Flags As List(Of String)
    <Xml.Serialization.XmlElement(ElementName:="Flags")>
    Public Property Flags() As List(Of String)
        Get
            Return _Flags
        End Get
        Set(ByVal value As List(Of String))
            _Flags = value
        End Set
    End Property

    ''' <summary>
    ''' Parties are flat strings, one repeated element each. The List keeps them in the order they
    ''' appear in the XML.
    ''' </summary>
    Private _BuyersAndBorrowers As List(Of String)
    <Xml.Serialization.XmlElement(ElementName:="BuyersAndBorrowers")>
    Public Property BuyersAndBorrowers() As List(Of String)
        Get
            Return _BuyersAndBorrowers
        End Get
        Set(ByVal value As List(Of String))
            _BuyersAndBorrowers = value
        End Set
    End Property

    Private _SellersAndLenders As List(Of String)
    <Xml.Serialization.XmlElement(ElementName:="SellersAndLenders")>
    Public Property SellersAndLenders() As List(Of String)
        Get
            Return _SellersAndLenders
        End Get
        Set(ByVal value As List(Of String))
            _SellersAndLenders = value
        End Set
    End Property

    ''' <summary>
    ''' Text rather than a numeric type, so currency symbols or separators in the XML are kept as is
    ''' and must be handled when converting.
    ''' </summary>
    Private _Amount As String
    <Xml.Serialization.XmlElement(ElementName:="Amount")>
    Public Property Amount() As String
        Get
            Return _Amount
        End Get
        Set(ByVal value As String)
            _Amount = value
        End Set
    End Property

    ''' <summary>
    ''' As with TypeCode, nothing ties this description to PlantProviderDocTypeCode.
    ''' </summary>
    Private _PlantProviderDocType As String
    <Xml.Serialization.XmlElement(ElementName:="PlantProviderDocType")>
    Public Property PlantProviderDocType() As String
        Get
            Return _PlantProviderDocType
        End Get
        Set(ByVal value As String)
            _PlantProviderDocType = value
        End Set
    End Property

    Private _PlantProviderDocTypeCode As String
    <Xml.Serialization.XmlElement(ElementName:="PlantProviderDocTypeCode")>
    Public Property PlantProviderDocTypeCode() As String
        Get
            Return _PlantProviderDocTypeCode
        End Get
        Set(ByVal value As String)
            _PlantProviderDocTypeCode = value
        End Set
    End Property

    ''' <summary>
    ''' These two name a related document by its instrument number and recorded date as text. No
    ''' link to another Documents instance is resolved here.
    ''' </summary>
    Private _ReferenceDocInstrumentNumber As String
    <Xml.Serialization.XmlElement(ElementName:="ReferenceDocInstrumentNumber")>
    Public Property ReferenceDocInstrumentNumber() As String
        Get
            Return _ReferenceDocInstrumentNumber
        End Get
        Set(ByVal value As String)
            _ReferenceDocInstrumentNumber = value
        End Set
    End Property

    Private _ReferenceDocRecordedDate As String
    <Xml.Serialization.XmlElement(ElementName:="ReferenceDocRecordedDate")>
    Public Property ReferenceDocRecordedDate() As String
        Get
            Return _ReferenceDocRecordedDate
        End Get
        Set(ByVal value As String)
            _ReferenceDocRecordedDate = value
        End Set
    End Property

End Class

''' <summary>
''' Holds one alert as name, code and description strings. C2GoResult keeps these as repeated AddOns
''' elements.
''' </summary>
Public Class AddOns

    Private _AlertName As String
    <Xml.Serialization.XmlElement(ElementName:="AlertName")>
    Public Property AlertName() As String
        Get
            Return _AlertName
        End Get
        Set(ByVal value As String)
            _AlertName = value
        End Set
    End Property

    Private _AlertCode As String
    <Xml.Serialization.XmlElement(ElementName:="AlertCode")>
    Public Property AlertCode() As String
        Get
            Return _AlertCode
        End Get
        Set(ByVal value As String)
            _AlertCode = value
        End Set
    End Property

    Private _AlertDescription As String
    <Xml.Serialization.XmlElement(ElementName:="AlertDescription")>
    Public Property AlertDescription() As String
        Get
            Return _AlertDescription
        End Get
        Set(ByVal value As String)
            _AlertDescription = value
        End Set
    End Property

End Class


''' <summary>
''' Aggregates the order identifiers, submitted data, property details, the complexity indicator,
''' the document and add-on lists, and seven date strings.
''' </summary>
Public Class C2GoResult

    ''' <summary>
    ''' OrderStatus, SubmittedData, PropertyInfo and ComplexityIndicator are nested complex types,
    ''' each serialized as a child element with its own content.
    ''' </summary>
    Private _OrderStatus As OrderStatus
    <Xml.Serialization.XmlElement(ElementName:="OrderStatus")>
    Property OrderStatus() As OrderStatus
        Get
            Return _OrderStatus
        End Get
        Set(ByVal value As OrderStatus)
            _OrderStatus = value
        End Set
    End Property

    ''' <summary>
    ''' Identifiers are strings, so leading zeros in a value such as "00123" are kept, which an
    ''' Integer would drop.
    ''' </summary>
    Private _TransactionID As String
    <Xml.Serialization.XmlElement(ElementName:="TransactionID")>
    Public Property TransactionID() As String
        Get
            Return _TransactionID
        End Get
        Set(ByVal value As String)
            _TransactionID = value
        End Set
    End Property

    Private _RequestorID As String
    <Xml.Serialization.XmlElement(ElementName:="RequestorID")>
    Public Property RequestorID() As String
        Get
            Return _RequestorID
        End Get
        Set(ByVal value As String)
            _RequestorID = value
        End Set
    End Property

    Private _OrderNumber As String
    <Xml.Serialization.XmlElement(ElementName:="OrderNumber")>
    Public Property OrderNumber() As String
        Get
            Return _OrderNumber
        End Get
        Set(ByVal value As String)
            _OrderNumber = value
        End Set
    End Property

    Private _ExternalOrderNumber As String
    <Xml.Serialization.XmlElement(ElementName:="ExternalOrderNumber")>
    Public Property ExternalOrderNumber() As String
        Get
            Return _ExternalOrderNumber
        End Get
        Set(ByVal value As String)
            _ExternalOrderNumber = value
        End Set
    End Property

    Private _SubmittedData As SubmittedData
    <Xml.Serialization.XmlElement(ElementName:="SubmittedData")>
    Public Property SubmittedData() As SubmittedData
        Get
            Return _SubmittedData
        End Get
        Set(ByVal value As SubmittedData)
            _SubmittedData = value
        End Set
    End Property

    Private _PropertyInfo As PropertyInfo
    <Xml.Serialization.XmlElement(ElementName:="PropertyInfo")>
    Property PropertyInfo() As PropertyInfo
        Get
            Return _PropertyInfo
        End Get
        Set(ByVal value As PropertyInfo)
            _PropertyInfo = value
        End Set
    End Property

    Private _ComplexityIndicator As ComplexityIndicator
    <Xml.Serialization.XmlElement(ElementName:="ComplexityIndicator")>
    Property ComplexityIndicator() As ComplexityIndicator
        Get
            Return _ComplexityIndicator
        End Get
        Set(ByVal value As ComplexityIndicator)
            _ComplexityIndicator = value
        End Set
    End Property

    ''' <summary>
    ''' Each entry is a repeated Documents sibling directly under the result, one per document, with
    ''' no enclosing list element.
    ''' </summary>
    Private _Documents As List(Of Documents)
    <Xml.Serialization.XmlElement(ElementName:="Documents")>
    Property Documents() As List(Of Documents)
        Get
            Return _Documents
        End Get
        Set(ByVal value As List(Of Documents))
            _Documents = value
        End Set
    End Property

    ''' <summary>
    ''' Repeated AddOns siblings, one per alert, laid out the same way as Documents.
    ''' </summary>
    Private _AddOns As List(Of AddOns)
    <Xml.Serialization.XmlElement(ElementName:="AddOns")>
    Property AddOns() As List(Of AddOns)
        Get
            Return _AddOns
        End Get
        Set(ByVal value As List(Of AddOns))
            _AddOns = value
        End Set
    End Property

    ''' <summary>
    ''' All seven dates are unparsed strings. Comparing them, for instance EffectiveDate against
    ''' ExpirationDate, needs conversion first, because text order need not match date order.
    ''' </summary>
    Private _EffectiveDate As String
    <Xml.Serialization.XmlElement(ElementName:="EffectiveDate")>
    Public Property EffectiveDate() As String
        Get
            Return _EffectiveDate
        End Get
        Set(ByVal value As String)
            _EffectiveDate = value
        End Set
    End Property

    Private _RunDate As String
    <Xml.Serialization.XmlElement(ElementName:="RunDate")>
    Public Property RunDate() As String
        Get
            Return _RunDate
        End Get
        Set(ByVal value As String)
            _RunDate = value
        End Set
    End Property

    Private _ExpirationDate As String
    <Xml.Serialization.XmlElement(ElementName:="ExpirationDate")>
    Public Property ExpirationDate() As String
        Get
            Return _ExpirationDate
        End Get
        Set(ByVal value As String)
            _ExpirationDate = value
        End Set
    End Property

    Private _PropertyDataEffectiveDate As String
    <Xml.Serialization.XmlElement(ElementName:="PropertyDataEffectiveDate")>
    Public Property PropertyDataEffectiveDate() As String
        Get
            Return _PropertyDataEffectiveDate
        End Get
        Set(ByVal value As String)
            _PropertyDataEffectiveDate = value
        End Set
    End Property

    Private _PiPlantEffectiveDate As String
    <Xml.Serialization.XmlElement(ElementName:="PiPlantEffectiveDate")>
    Public Property PiPlantEffectiveDate() As String
        Get
            Return _PiPlantEffectiveDate
        End Get
        Set(ByVal value As String)
            _PiPlantEffectiveDate = value
        End Set
    End Property

    Private _GiPlantEffectiveDate As String
    <Xml.Serialization.XmlElement(ElementName:="GiPlantEffectiveDate")>
    Public Property GiPlantEffectiveDate() As String
        Get
            Return _GiPlantEffectiveDate
        End Get
        Set(ByVal value As String)
            _GiPlantEffectiveDate = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing here derives this overall date from the Pi and Gi dates; each of the three is read
    ''' from its own element.
    ''' </summary>
    Private _OverallPlantEffectiveDate As String
    <Xml.Serialization.XmlElement(ElementName:="OverallPlantEffectiveDate")>
    Public Property OverallPlantEffectiveDate() As String
        Get
            Return _OverallPlantEffectiveDate
        End Get
        Set(ByVal value As String)
            _OverallPlantEffectiveDate = value
        End Set
    End Property

End Class
End Namespace
