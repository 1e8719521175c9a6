''' <summary>
''' Holds one property assessment record as flat text values: site address, owner and assessee
''' mailing details, assessed and market values, tax data, legal description and building features.
''' Each public property reads and writes one private backing field, with no validation, conversion
''' or link to any other field, so the object keeps exactly the text it is given. The XML attributes
''' let XmlSerializer map each public property to a child element of the same name inside an
''' enclosing element. Serializable lets runtime serialization copy the private fields.
''' </summary>
<System.Serializable()>
<System.ComponentModel.DesignerCategory("code")>
<System.Xml.Serialization.XmlType(AnonymousType:=True)>
Public Class RealtyDataResultAssessmentInfo

#Region " Properties "

    ''' <summary>
    ''' Every backing field starts as String.Empty, so each getter on a fresh instance returns empty
    ''' text rather than Nothing. XmlSerializer runs these initializers through the implicit
    ''' parameterless constructor before it applies any elements, so an element missing from the
    ''' input leaves the empty default in place. The default holds only until a setter runs:
    ''' assigning Nothing stores Nothing.
    ''' </summary>
    Private _PUnitType As String = String.Empty
    Private _PUnit As String = String.Empty
    Private _PAddress As String = String.Empty
    Private _PCity As String = String.Empty
    Private _PState As String = String.Empty
    Private _PZip As String = String.Empty
    Private _PZip4 As String = String.Empty
    ''' <summary>
    ''' County name and APN are held as given. Nothing here checks that the APN has any particular
    ''' format or matches the county.
    ''' </summary>
    Private _CountyName As String = String.Empty
    Private _APN As String = String.Empty
    Private _UseCodeDescription As String = String.Empty
    Private _CensusTract As String = String.Empty
    Private _Zoning As String = String.Empty
    Private _TMBPage As String = String.Empty
    Private _TMBGrid As String = String.Empty
    ''' <summary>
    ''' The owner block and the assessee block further down have parallel mailing fields, but they
    ''' are independent. Setting an owner value never fills or changes the matching assessee value,
    ''' and either block may be empty while the other is filled.
    ''' </summary>
    Private _OwnerName As String = String.Empty
    Private _OwnerFlag As String = String.Empty
    Private _OwnerCareOfName As String = String.Empty
    Private _OwnerMailUnitType As String = String.Empty
    Private _OwnerMailUnit As String = String.Empty
    Private _OwnerMailAddress As String = String.Empty
    Private _OwnerMailCity As String = String.Empty
    Private _OwnerMailState As String = String.Empty
    Private _OwnerMailZip As String = String.Empty
    Private _OwnerMailZip4 As String = String.Empty
    ''' <summary>
    ''' RecordingDate is text, not a Date, so no parsing or culture conversion happens here. A
    ''' caller that needs a real date must parse it and handle empty or malformed text itself.
    ''' </summary>
    Private _RecordingDate As String = String.Empty
    Private _AssessmentYear As String = String.Empty
    ''' <summary>
    ''' Land, improvement and total assessed values are three separate strings. The total is stored,
    ''' not computed: land "100000" and improvement "250000" do not force the total to "350000".
    ''' Whatever the source sent is kept, and nothing checks that the three agree.
    ''' </summary>
    Private _AssessedLandValue As String = String.Empty
    Private _AssessedImprovement As String = String.Empty
    Private _TotalAssessedValue As String = String.Empty
    ''' <summary>
    ''' Two assessee names are kept in separate fields. The second one stays empty unless something
    ''' sets it, and nothing moves a value from one name to the other.
    ''' </summary>
    Private _Assessee1Name As String = String.Empty
    Private _Assessee2Name As String = String.Empty
    Private _AssesseeMailCareOfName As String = String.Empty
    Private _AssesseeMailUnitType As String = String.Empty
    Private _AssesseeMailUnit As String = String.Empty
    Private _AssesseeMailAddress As String = String.Empty
    Private _AssesseeMailCity As String = String.Empty
    Private _AssesseeMailState As String = String.Empty
    Private _AssesseeMailZip As String = String.Empty
    Private _AssesseeMailZip4 As String = String.Empty
    ''' <summary>
    ''' Market values mirror the assessed ones. Year, land, improvement and total are each
    ''' independent text, with no tie to the assessed figures above.
    ''' </summary>
    Private _MarketValueYear As String = String.Empty
    Private _MarketLandValue As String = String.Empty
    Private _MarketImprovementValue As String = String.Empty
    Private _TotalMarketValue As String = String.Empty
    ''' <summary>
    ''' Tax fields are stored verbatim. TaxAmount is not parsed, so currency symbols, separators or
    ''' decimals survive exactly as received, and any conversion to a number happens outside this
    ''' class.
    ''' </summary>
    Private _TaxRateCodeArea As String = String.Empty
    Private _TaxYear As String = String.Empty
    Private _TaxAmount As String = String.Empty
    Private _TaxDelinquentYear As String = String.Empty
    Private _TaxAccountID As String = String.Empty
    Private _HomeOwnerExemption As String = String.Empty
    Private _TaxExemptions As String = String.Empty
    ''' <summary>
    ''' The lot, block, section and related fields below hold separate pieces of a legal
    ''' description. None is derived from LegalBriefDescription, so both forms can be present and
    ''' need not agree.
    ''' </summary>
    Private _LotCode As String = String.Empty
    Private _LotNumber As String = String.Empty
    Private _LandLot As String = String.Empty
    Private _Block As String = String.Empty
    Private _Section As String = String.Empty
    Private _District As String = String.Empty
    Private _Unit As String = String.Empty
    Private _CityMuniTwp As String = String.Empty
    Private _SubdivisionName As String = String.Empty
    Private _PhaseNumber As String = String.Empty
    Private _TractNumber As String = String.Empty
    Private _SecTwpRngMer As String = String.Empty
    Private _LegalBriefDescription As String = String.Empty
    Private _MapRef As String = String.Empty
    ''' <summary>
    ''' LotSize carries no unit by itself; read it together with LotSizeUnits, because the same
    ''' number means a different area depending on that companion value.
    ''' </summary>
    Private _LotSize As String = String.Empty
    Private _LotSizeUnits As String = String.Empty
    ''' <summary>
    ''' Building characteristics from here to the end are counts, descriptions or codes kept as
    ''' text. Counts such as NumUnits or Bedrooms are not converted, so a non-numeric value only
    ''' fails at the point where a caller tries to convert it.
    ''' </summary>
    Private _BuildingArea As String = String.Empty
    Private _YearBuilt As String = String.Empty
    Private _NumBuildings As String = String.Empty
    Private _NumUnits As String = String.Empty
    Private _NumStories As String = String.Empty
    Private _Style As String = String.Empty
    Private _Bedrooms As String = String.Empty
    Private _Baths As String = String.Empty
    Private _PartialBaths As String = String.Empty
    Private _TotalRooms As String = String.Empty
    Private _GarageType As String = String.Empty
    Private _GarageNumCars As String = String.Empty
    Private _Basement As String = String.Empty
    Private _Foundation As String = String.Empty
    Private _Pool As String = String.Empty
    Private _FirePlace As String = String.Empty
    Private _TypeConstruction As String = String.Empty
    Private _ExteriorWalls As String = String.Empty
    Private _Heating As String = String.Empty
    Private _AC As String = String.Empty
    Private _RoofCover As String = String.Empty
    Private _Elevator As String = String.Empty

    ''' <summary>
    ''' Each property below has the same shape: the getter returns the backing field, and the setter
    ''' assigns the value as is, with no trimming, case change or null check. XmlSerializer uses the
    ''' property name as the element name. Renaming a property therefore changes the XML it reads
    ''' and writes, and an incoming element under the old name would no longer be matched.
    ''' </summary>
    Public Property PUnitType() As String
        Get
            Return _PUnitType
        End Get
        Set(ByVal Value As String)
            _PUnitType = Value
        End Set
    End Property

    Public Property PUnit() As String
        Get
            Return _PUnit
        End Get
        Set(ByVal Value As String)
            _PUnit = Value
        End Set
    End Property

    Public Property PAddress() As String
        Get
            Return _PAddress
        End Get
        Set(ByVal Value As String)
            _PAddress = Value
        End Set
    End Property

    Public Property PCity() As String
        Get
            Return _PCity
        End Get
        Set(ByVal Value As String)
            _PCity = Value
        End Set
    End Property

    Public Property PState() As String
        Get
            Return _PState
        End Get
        Set(ByVal Value As String)
            _PState = Value
        End Set
    End Property

    ''' <summary>
    ''' PZip and PZip4 are separate values. Nothing here joins them with a hyphen or checks their
    ''' lengths, so a caller that shows the full code must combine them and handle an empty PZip4.
    ''' </summary>
    Public Property PZip() As String
        Get
            Return _PZip
        End Get
        Set(ByVal Value As String)
            _PZip = Value
        End Set
    End Property

    Public Property PZip4() As String
        Get
            Return _PZip4
        End Get
        Set(ByVal Value As String)
            _PZip4 = Value
        End Set
    End Property

    Public Property CountyName() As String
        Get
            Return _CountyName
        End Get
        Set(ByVal Value As String)
            _CountyName = Value
        End Set
    End Property

    Public Property APN() As String
        Get
            Return _APN
        End Get
        Set(ByVal Value As String)
            _APN = Value
        End Set
    End Property

    Public Property UseCodeDescription() As String
        Get
            Return _UseCodeDescription
        End Get
        Set(ByVal Value As String)
            _UseCodeDescription = Value
        End Set
    End Property

    Public Property CensusTract() As String
        Get
            Return _CensusTract
        End Get
        Set(ByVal Value As String)
            _CensusTract = Value
        End Set
    End Property

    Public Property Zoning() As String
        Get
            Return _Zoning
        End Get
        Set(ByVal Value As String)
            _Zoning = Value
        End Set
    End Property

    Public Property TMBPage() As String
        Get
            Return _TMBPage
        End Get
        Set(ByVal Value As String)
            _TMBPage = Value
        End Set
    End Property

    Public Property TMBGrid() As String
        Get
            Return _TMBGrid
        End Get
        Set(ByVal Value As String)
            _TMBGrid = Value
        End Set
    End Property

    ''' <summary>
    ''' OwnerName holds the whole name in one string; it is never split into parts here.
    ''' </summary>
    Public Property OwnerName() As String
        Get
            Return _OwnerName
        End Get
        Set(ByVal Value As String)
            _OwnerName = Value
        End Set
    End Property

    ''' <summary>
    ''' OwnerFlag is plain text. This class gives it no meaning and does not restrict it to any set
    ''' of values.
    ''' </summary>
    Public Property OwnerFlag() As String
        Get
            Return _OwnerFlag
        End Get
        Set(ByVal Value As String)
            _OwnerFlag = Value
        End Set
    End Property

    Public Property OwnerCareOfName() As String
        Get
            Return _OwnerCareOfName
        End Get
        Set(ByVal Value As String)
            _OwnerCareOfName = Value
        End Set
    End Property

    Public Property OwnerMailUnitType() As String
        Get
            Return _OwnerMailUnitType
        End Get
        Set(ByVal Value As String)
            _OwnerMailUnitType = Value
        End Set
    End Property

    Public Property OwnerMailUnit() As String
        Get
            Return _OwnerMailUnit
        End Get
        Set(ByVal Value As String)
            _OwnerMailUnit = Value
        End Set
    End Property

    Public Property OwnerMailAddress() As String
        Get
            Return _OwnerMailAddress
        End Get
        Set(ByVal Value As String)
            _OwnerMailAddress = Value
        End Set
    End Property

    Public Property OwnerMailCity() As String
        Get
            Return _OwnerMailCity
        End Get
        Set(ByVal Value As String)
            _OwnerMailCity = Value
        End Set
    End Property

    Public Property OwnerMailState() As String
        Get
            Return _OwnerMailState
        End Get
        Set(ByVal Value As String)
            _OwnerMailState = Value
        End Set
    End Property

    Public Property OwnerMailZip() As String
        Get
            Return _OwnerMailZip
        End Get
        Set(ByVal Value As String)
            _OwnerMailZip = Value
        End Set
    End Property

    Public Property OwnerMailZip4() As String
        Get
            Return _OwnerMailZip4
        End Get
        Set(ByVal Value As String)
            _OwnerMailZip4 = Value
        End Set
    End Property

    ''' <summary>
    ''' If Nothing is assigned here or to any other property, XmlSerializer writes no element for
    ''' it. On the way back in, the missing element leaves the String.Empty default, so a round trip
    ''' turns Nothing into empty text.
    ''' </summary>
    Public Property RecordingDate() As String
        Get
            Return _RecordingDate
        End Get
        Set(ByVal Value As String)
            _RecordingDate = Value
        End Set
    End Property

    Public Property AssessmentYear() As String
        Get
            Return _AssessmentYear
        End Get
        Set(ByVal Value As String)
            _AssessmentYear = Value
        End Set
    End Property

    Public Property AssessedLandValue() As String
        Get
            Return _AssessedLandValue
        End Get
        Set(ByVal Value As String)
            _AssessedLandValue = Value
        End Set
    End Property

    Public Property AssessedImprovement() As String
        Get
            Return _AssessedImprovement
        End Get
        Set(ByVal Value As String)
            _AssessedImprovement = Value
        End Set
    End Property

    Public Property TotalAssessedValue() As String
        Get
            Return _TotalAssessedValue
        End Get
        Set(ByVal Value As String)
            _TotalAssessedValue = Value
        End Set
    End Property

    Public Property Assessee1Name() As String
        Get
            Return _Assessee1Name
        End Get
        Set(ByVal Value As String)
            _Assessee1Name = Value
        End Set
    End Property

    Public Property Assessee2Name() As String
        Get
            Return _Assessee2Name
        End Get
        Set(ByVal Value As String)
            _Assessee2Name = Value
        End Set
    End Property

    Public Property AssesseeMailCareOfName() As String
        Get
            Return _AssesseeMailCareOfName
        End Get
        Set(ByVal Value As String)
            _AssesseeMailCareOfName = Value
        End Set
    End Property

    Public Property AssesseeMailUnitType() As String
        Get
            Return _AssesseeMailUnitType
        End Get
        Set(ByVal Value As String)
            _AssesseeMailUnitType = Value
        End Set
    End Property

    Public Property AssesseeMailUnit() As String
        Get
            Return _AssesseeMailUnit
        End Get
        Set(ByVal Value As String)
            _AssesseeMailUnit = Value
        End Set
    End Property

    Public Property AssesseeMailAddress() As String
        Get
            Return _AssesseeMailAddress
        End Get
        Set(ByVal Value As String)
            _AssesseeMailAddress = Value
        End Set
    End Property

    Public Property AssesseeMailCity() As String
        Get
            Return _AssesseeMailCity
        End Get
        Set(ByVal Value As String)
            _AssesseeMailCity = Value
        End Set
    End Property

    Public Property AssesseeMailState() As String
        Get
            Return _AssesseeMailState
        End Get
        Set(ByVal Value As String)
            _AssesseeMailState = Value
        End Set
    End Property

    Public Property AssesseeMailZip() As String
        Get
            Return _AssesseeMailZip
        End Get
        Set(ByVal Value As String)
            _AssesseeMailZip = Value
        End Set
    End Property

    Public Property AssesseeMailZip4() As String
        Get
            Return _AssesseeMailZip4
        End Get
        Set(ByVal Value As String)
            _AssesseeMailZip4 = Value
        End Set
    End Property

    Public Property MarketValueYear() As String
        Get
            Return _MarketValueYear
        End Get
        Set(ByVal Value As String)
            _MarketValueYear = Value
        End Set
    End Property

    Public Property MarketLandValue() As String
        Get
            Return _MarketLandValue
        End Get
        Set(ByVal Value As String)
            _MarketLandValue = Value
        End Set
    End Property

    Public Property MarketImprovementValue() As String
        Get
            Return _MarketImprovementValue
        End Get
        Set(ByVal Value As String)
            _MarketImprovementValue = Value
        End Set
    End Property

    Public Property TotalMarketValue() As String
        Get
            Return _TotalMarketValue
        End Get
        Set(ByVal Value As String)
            _TotalMarketValue = Value
        End Set
    End Property

    Public Property TaxRateCodeArea() As String
        Get
            Return _TaxRateCodeArea
        End Get
        Set(ByVal Value As String)
            _TaxRateCodeArea = Value
        End Set
    End Property

    ''' <summary>
    ''' AssessmentYear, MarketValueYear and TaxYear are independent strings. A record may carry
    ''' values from different years, and nothing here reconciles them.
    ''' </summary>
    Public Property TaxYear() As String
        Get
            Return _TaxYear
        End Get
        Set(ByVal Value As String)
            _TaxYear = Value
        End Set
    End Property

    Public Property TaxAmount() As String
        Get
            Return _TaxAmount
        End Get
        Set(ByVal Value As String)
            _TaxAmount = Value
        End Set
    End Property

    Public Property TaxDelinquentYear() As String
        Get
            Return _TaxDelinquentYear
        End Get
        Set(ByVal Value As String)
            _TaxDelinquentYear = Value
        End Set
    End Property

    Public Property TaxAccountID() As String
        Get
            Return _TaxAccountID
        End Get
        Set(ByVal Value As String)
            _TaxAccountID = Value
        End Set
    End Property

    ''' <summary>
    ''' HomeOwnerExemption and TaxExemptions are separate strings; a value in one is never reflected
    ''' in the other.
    ''' </summary>
    Public Property HomeOwnerExemption() As String
        Get
            Return _HomeOwnerExemption
        End Get
        Set(ByVal Value As String)
            _HomeOwnerExemption = Value
        End Set
    End Property

    Public Property TaxExemptions() As String
        Get
            Return _TaxExemptions
        End Get
        Set(ByVal Value As String)
            _TaxExemptions = Value
        End Set
    End Property

    Public Property LotCode() As String
        Get
            Return _LotCode
        End Get
        Set(ByVal Value As String)
            _LotCode = Value
        End Set
    End Property

    Public Property LotNumber() As String
        Get
            Return _LotNumber
        End Get
        Set(ByVal Value As String)
            _LotNumber = Value
        End Set
    End Property

    Public Property LandLot() As String
        Get
            Return _LandLot
        End Get
        Set(ByVal Value As String)
            _LandLot = Value
        End Set
    End Property

    Public Property Block() As String
        Get
            Return _Block
        End Get
        Set(ByVal Value As String)
            _Block = Value
        End Set
    End Property

    Public Property Section() As String
        Get
            Return _Section
        End Get
        Set(ByVal Value As String)
            _Section = Value
        End Set
    End Property

    Public Property District() As String
        Get
            Return _District
        End Get
        Set(ByVal Value As String)
            _District = Value
        End Set
    End Property

    ''' <summary>
    ''' Unit is distinct from PUnit and is written as its own element, so setting one never affects
    ''' the other.
    ''' </summary>
    Public Property Unit() As String
        Get
            Return _Unit
        End Get
        Set(ByVal Value As String)
            _Unit = Value
        End Set
    End Property

    Public Property CityMuniTwp() As String
        Get
            Return _CityMuniTwp
        End Get
        Set(ByVal Value As String)
            _CityMuniTwp = Value
        End Set
    End Property

    Public Property SubdivisionName() As String
        Get
            Return _SubdivisionName
        End Get
        Set(ByVal Value As String)
            _SubdivisionName = Value
        End Set
    End Property

    Public Property PhaseNumber() As String
        Get
            Return _PhaseNumber
        End Get
        Set(ByVal Value As String)
            _PhaseNumber = Value
        End Set
    End Property

    Public Property TractNumber() As String
        Get
            Return _TractNumber
        End Get
        Set(ByVal Value As String)
            _TractNumber = Value
        End Set
    End Property

    Public Property SecTwpRngMer() As String
        Get
            Return _SecTwpRngMer
        End Get
        Set(ByVal Value As String)
            _SecTwpRngMer = Value
        End Set
    End Property

    Public Property LegalBriefDescription() As String
        Get
            Return _LegalBriefDescription
        End Get
        Set(ByVal Value As String)
            _LegalBriefDescription = Value
        End Set
    End Property

    Public Property MapRef() As String
        Get
            Return _MapRef
        End Get
        Set(ByVal Value As String)
            _MapRef = Value
        End Set
    End Property

    Public Property LotSize() As String
        Get
            Return _LotSize
        End Get
        Set(ByVal Value As String)
            _LotSize = Value
        End Set
    End Property

    Public Property LotSizeUnits() As String
        Get
            Return _LotSizeUnits
        End Get
        Set(ByVal Value As String)
            _LotSizeUnits = Value
        End Set
    End Property

    Public Property BuildingArea() As String
        Get
            Return _BuildingArea
        End Get
        Set(ByVal Value As String)
            _BuildingArea = Value
        End Set
    End Property

    Public Property YearBuilt() As String
        Get
            Return _YearBuilt
        End Get
        Set(ByVal Value As String)
            _YearBuilt = Value
        End Set
    End Property

    Public Property NumBuildings() As String
        Get
            Return _NumBuildings
        End Get
        Set(ByVal Value As String)
            _NumBuildings = Value
        End Set
    End Property

    Public Property NumUnits() As String
        Get
            Return _NumUnits
        End Get
        Set(ByVal Value As String)
            _NumUnits = Value
        End Set
    End Property

    Public Property NumStories() As String
        Get
            Return _NumStories
        End Get
        Set(ByVal Value As String)
            _NumStories = Value
        End Set
    End Property

    Public Property Style() As String
        Get
            Return _Style
        End Get
        Set(ByVal Value As String)
            _Style = Value
        End Set
    End Property

    Public Property Bedrooms() As String
        Get
            Return _Bedrooms
        End Get
        Set(ByVal Value As String)
            _Bedrooms = Value
        End Set
    End Property

    ''' <summary>
    ''' Baths and PartialBaths are kept apart: values such as "2" and "1" are never folded into a
    ''' single figure here.
    ''' </summary>
    Public Property Baths() As String
        Get
            Return _Baths
        End Get
        Set(ByVal Value As String)
            _Baths = Value
        End Set
    End Property

    Public Property PartialBaths() As String
        Get
            Return _PartialBaths
        End Get
        Set(ByVal Value As String)
            _PartialBaths = Value
        End Set
    End Property

    Public Property TotalRooms() As String
        Get
            Return _TotalRooms
        End Get
        Set(ByVal Value As String)
            _TotalRooms = Value
        End Set
    End Property

    Public Property GarageType() As String
        Get
            Return _GarageType
        End Get
        Set(ByVal Value As String)
            _GarageType = Value
        End Set
    End Property

    Public Property GarageNumCars() As String
        Get
            Return _GarageNumCars
        End Get
        Set(ByVal Value As String)
            _GarageNumCars = Value
        End Set
    End Property

    Public Property Basement() As String
        Get
            Return _Basement
        End Get
        Set(ByVal Value As String)
            _Basement = Value
        End Set
    End Property

    Public Property Foundation() As String
        Get
            Return _Foundation
        End Get
        Set(ByVal Value As String)
            _Foundation = Value
        End Set
    End Property

    Public Property Pool() As String
        Get
            Return _Pool
        End Get
        Set(ByVal Value As String)
            _Pool = Value
        End Set
    End Property

    Public Property FirePlace() As String
        Get
            Return _FirePlace
        End Get
        Set(ByVal Value As String)
            _FirePlace = Value
        End Set
    End Property

    Public Property TypeConstruction() As String
        Get
            Return _TypeConstruction
        End Get
        Set(ByVal Value As String)
            _TypeConstruction = Value
        End Set
    End Property

    Public Property ExteriorWalls() As String
        Get
            Return _ExteriorWalls
        End Get
        Set(ByVal Value As String)
            _ExteriorWalls = Value
        End Set
    End Property

    Public Property Heating() As String
        Get
            Return _Heating
        End Get
        Set(ByVal Value As String)
            _Heating = Value
        End Set
    End Property

    Public Property AC() As String
        Get
            Return _AC
        End Get
        Set(ByVal Value As String)
            _AC = Value
        End Set
    End Property

    Public Property RoofCover() As String
        Get
            Return _RoofCover
        End Get
        Set(ByVal Value As String)
            _RoofCover = Value
        End Set
    End Property

    ''' <summary>
    ''' Elevator is the last member. XmlSerializer reads and writes only public members, so a new
    ''' backing field is serialized to XML only if it gets a matching public property. The
    ''' Serializable runtime path copies private fields by name, so renaming a backing field breaks
    ''' data already stored that way.
    ''' </summary>
    Public Property Elevator() As String
        Get
            Return _Elevator
        End Get
        Set(ByVal Value As String)
            _Elevator = Value
        End Set
    End Property

#End Region


End Class
