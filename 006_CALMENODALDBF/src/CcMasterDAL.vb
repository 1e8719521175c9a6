' Holds the state of a CcMasterDAL object: a DbRoutines reference and a data path, both passed to
' the constructor, a Short return code, and a long run of Integer fields that each start at zero.
' The only constructor here takes the path and engine and stores them as given, with no check for
' Nothing or an empty path. Being Partial, the class may be declared in more than one place, and
' every declaration shares these private fields. The Imports line brings the CALMENO.DAL.EDMX
' namespace into scope here, so its types can be named without qualification.
Imports CALMENO.DAL.EDMX

Partial Public Class CcMasterDAL

#Region "Member Properties"
    ''' <summary>
    ''' Starts as Nothing and is set by New from its dbEngine argument. Nothing in this class checks
    ''' it, so if the caller passes Nothing the field stays Nothing after construction.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' An Integer with an explicit zero start. The explicit zero equals the Integer default, so
    ''' removing the initializer would not change the starting value.
    ''' </summary>
    Private _ccMaster As Integer = 0
    ''' <summary>
    ''' Starts as String.Empty rather than Nothing. New then overwrites it with whatever path is
    ''' passed, including Nothing or an empty string, so that starting value lasts only until the
    ''' constructor body runs.
    ''' </summary>
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' A Short, so it can hold only -32768 to 32767. Widening it to Integer would change the type
    ''' that any reader of this field sees. The constructor does not set it, so it reads 0 after
    ''' New.
    ''' </summary>
    Private _retCode As Short = 0
    ''' <summary>
    ''' Every field from here through _flipCash is declared Integer with an explicit zero. Each one
    ''' holds a 32-bit signed whole number from -2147483648 to 2147483647, whatever its name
    ''' suggests.
    ''' </summary>
    Private _fileNo As Integer = 0
    Private _trackName As Integer = 0
    Private _cBankCode As Integer = 0
    Private _setlAgent As Integer = 0
    Private _setlStreet As Integer = 0
    Private _setlCitySt As Integer = 0
    Private _setlCounty As Integer = 0
    Private _setlPhone As Integer = 0
    Private _setlSigner As Integer = 0
    Private _bNames As Integer = 0
    Private _bNamesAka As Integer = 0
    Private _bProAcknow As Integer = 0
    Private _sNames As Integer = 0
    Private _sNamesAka As Integer = 0
    Private _sProAcknow As Integer = 0
    Private _ordMadeDat As Integer = 0
    Private _ordMadeTim As Integer = 0
    Private _dueBackDat As Integer = 0
    Private _dueBackTim As Integer = 0
    Private _fileStatus As Integer = 0
    Private _closeType As Integer = 0
    Private _fhaVaCasNo As Integer = 0
    Private _refinance As Integer = 0
    Private _insured As Integer = 0
    Private _daySeller As Integer = 0
    Private _toInclusiv As Integer = 0
    Private _ordTakenBy As Integer = 0
    Private _sOrdTakenB As Integer = 0
    Private _ordMktRep As Integer = 0
    Private _srdMktRe As Integer = 0
    Private _titleOper As Integer = 0
    Private _sitleOpe As Integer = 0
    Private _closeOfcr As Integer = 0
    Private _closePrep As Integer = 0
    Private _closeDate As Integer = 0
    Private _closeTime As Integer = 0
    ''' <summary>
    ''' Like the fields around it, this is an Integer. A value with a fractional part, such as
    ''' 1234.56, cannot be kept here exactly: converting it to Integer rounds it to 1235.
    ''' </summary>
    Private _loanAmount As Integer = 0
    Private _salesPrice As Integer = 0
    Private _asmpAmount As Integer = 0
    Private _eqtyAmount As Integer = 0
    Private _intRate As Integer = 0
    Private _loanYears As Integer = 0
    Private _loanMonths As Integer = 0
    Private _piInitial As Integer = 0
    Private _piAdjment As Integer = 0
    Private _fstPayDate As Integer = 0
    Private _maturDate As Integer = 0
    Private _recsnDate As Integer = 0
    Private _intBegDate As Integer = 0
    Private _paySchedul As Integer = 0
    Private _pmtAdjment As Integer = 0
    Private _interType As Integer = 0
    Private _interDayYr As Integer = 0
    Private _interFmDat As Integer = 0
    Private _interToDat As Integer = 0
    Private _interPerDy As Integer = 0
    Private _intInterst As Integer = 0
    Private _totComBase As Integer = 0
    Private _totComPct As Integer = 0
    Private _totComAmt As Integer = 0
    Private _mlsFee As Integer = 0
    Private _mlsFeeAmt As Integer = 0
    Private _mlsFeePer As Integer = 0
    Private _mlsFeeTot As Integer = 0
    Private _mlsFeeRed As Integer = 0
    Private _cushionAmt As Integer = 0
    Private _uwCode As Integer = 0
    Private _uwStUse As Integer = 0
    Private _uwArea As Integer = 0
    ''' <summary>
    ''' An ordinary Integer like its neighbours. Nothing in this declaration ties it to any other
    ''' field, so a change to its type affects only the code that reads or writes it.
    ''' </summary>
    Private _batchId As Integer = 0
    Private _agntCode As Integer = 0
    Private _lendInsure As Integer = 0
    Private _lendAttmnt As Integer = 0
    Private _titleVest As Integer = 0
    Private _typeEstate As Integer = 0
    Private _lndCeqLoan As Integer = 0
    Private _ownCeqSale As Integer = 0
    Private _baseFile As Integer = 0
    Private _prevFileNo As Integer = 0
    Private _bNamesJoin As Integer = 0
    Private _sNamesJoin As Integer = 0
    Private _fileLocked As Integer = 0
    Private _setlChrgs As Integer = 0
    Private _lendCode As Integer = 0
    Private _loanNo As Integer = 0
    Private _lendName As Integer = 0
    Private _lendStret1 As Integer = 0
    Private _lendStret2 As Integer = 0
    Private _lendCity As Integer = 0
    Private _lendState As Integer = 0
    Private _lendZip As Integer = 0
    Private _lendCounty As Integer = 0
    Private _lendPhone1 As Integer = 0
    Private _lendPhExt1 As Integer = 0
    Private _lendPhone2 As Integer = 0
    Private _lendPhExt2 As Integer = 0
    Private _lendFax As Integer = 0
    Private _lendContct As Integer = 0
    Private _lendEmail As Integer = 0
    Private _lnd2Stret1 As Integer = 0
    Private _lnd2Stret2 As Integer = 0
    Private _lnd2City As Integer = 0
    Private _lnd2State As Integer = 0
    Private _lnd2Zip As Integer = 0
    Private _lnd2County As Integer = 0
    Private _lendShName As Integer = 0
    Private _stateOfInc As Integer = 0
    Private _lendPayAt As Integer = 0
    Private _lendLatPct As Integer = 0
    Private _lendLatDay As Integer = 0
    Private _lendDayIns As Integer = 0
    Private _lendVaCls As Integer = 0
    Private _lendAttach As Integer = 0
    Private _lendTruste As Integer = 0
    Private _invtrCode As Integer = 0
    Private _invtName As Integer = 0
    Private _invtStret1 As Integer = 0
    Private _invtStret2 As Integer = 0
    Private _invtCity As Integer = 0
    Private _invtState As Integer = 0
    Private _invtZip As Integer = 0
    Private _invtPhone1 As Integer = 0
    Private _invtPhExt1 As Integer = 0
    Private _invtPhone2 As Integer = 0
    Private _invtPhExt2 As Integer = 0
    Private _invtFax As Integer = 0
    Private _invtContct As Integer = 0
    Private _invtEmail As Integer = 0
    Private _int2Stret1 As Integer = 0
    Private _int2Stret2 As Integer = 0
    Private _int2City As Integer = 0
    Private _int2State As Integer = 0
    Private _int2Zip As Integer = 0
    Private _srchCode As Integer = 0
    Private _srchName As Integer = 0
    Private _srchStret1 As Integer = 0
    Private _srchStret2 As Integer = 0
    Private _srchCity As Integer = 0
    Private _srchState As Integer = 0
    Private _srchZip As Integer = 0
    Private _srchCounty As Integer = 0
    Private _srchPhone1 As Integer = 0
    Private _srchPhExt1 As Integer = 0
    Private _srchPhone2 As Integer = 0
    Private _srchPhExt2 As Integer = 0
    Private _srchFax As Integer = 0
    Private _srchContct As Integer = 0
    Private _srchEmail As Integer = 0
    Private _srh2Stret1 As Integer = 0
    Private _srh2Stret2 As Integer = 0
    Private _srh2City As Integer = 0
    Private _srh2State As Integer = 0
    Private _srh2Zip As Integer = 0
    Private _srh2County As Integer = 0
    ''' <summary>
    ''' This field and the ones after it follow the same pattern as the earlier groups. Each is a
    ''' separate Integer field with its own zero start, and no array or collection links them.
    ''' </summary>
    Private _custCode As Integer = 0
    Private _orderedBy As Integer = 0
    Private _ordByCode As Integer = 0
    Private _agntFileNo As Integer = 0
    Private _custName As Integer = 0
    Private _custStret1 As Integer = 0
    Private _custStret2 As Integer = 0
    Private _custCity As Integer = 0
    Private _custState As Integer = 0
    Private _custZip As Integer = 0
    Private _custPhone1 As Integer = 0
    Private _custPhExt1 As Integer = 0
    Private _custPhone2 As Integer = 0
    Private _custPhExt2 As Integer = 0
    Private _custFax As Integer = 0
    Private _custContct As Integer = 0
    Private _custEmail As Integer = 0
    Private _cut2Stret1 As Integer = 0
    Private _cut2Stret2 As Integer = 0
    Private _cut2City As Integer = 0
    Private _cut2State As Integer = 0
    Private _cut2Zip As Integer = 0
    Private _agntUwRate As Integer = 0
    Private _agntNumber As Integer = 0
    Private _agntSearch As Integer = 0
    Private _agntRemit As Integer = 0
    Private _realtyCo1 As Integer = 0
    Private _rlt1Name As Integer = 0
    Private _rlt1AgtCod As Integer = 0
    Private _realtyAgt1 As Integer = 0
    Private _rlt1Stret1 As Integer = 0
    Private _rlt1Stret2 As Integer = 0
    Private _rlt1City As Integer = 0
    Private _rlt1State As Integer = 0
    Private _rlt1Zip As Integer = 0
    Private _rlt1Phone1 As Integer = 0
    Private _rlt1PhExt1 As Integer = 0
    Private _rlt1Phone2 As Integer = 0
    Private _rlt1PhExt2 As Integer = 0
    Private _rlt1Fax As Integer = 0
    Private _rlt1Contct As Integer = 0
    Private _rlt1Email As Integer = 0
    Private _rlt1AgtEml As Integer = 0
    Private _rl12Stret1 As Integer = 0
    Private _rl12Stret2 As Integer = 0
    Private _rl12City As Integer = 0
    Private _rl12State As Integer = 0
    Private _rl12Zip As Integer = 0
    Private _realtyCo2 As Integer = 0
    Private _rlt2Name As Integer = 0
    Private _rlt2AgtCod As Integer = 0
    Private _realtyAgt2 As Integer = 0
    Private _rlt2Stret1 As Integer = 0
    Private _rlt2Stret2 As Integer = 0
    Private _rlt2City As Integer = 0
    Private _rlt2State As Integer = 0
    Private _rlt2Zip As Integer = 0
    Private _rlt2Phone1 As Integer = 0
    Private _rlt2PhExt1 As Integer = 0
    Private _rlt2Phone2 As Integer = 0
    Private _rlt2PhExt2 As Integer = 0
    Private _rlt2Fax As Integer = 0
    Private _rlt2Contct As Integer = 0
    Private _rlt2Email As Integer = 0
    Private _rlt2AgtEml As Integer = 0
    Private _rl22Stret1 As Integer = 0
    Private _rl22Stret2 As Integer = 0
    Private _rl22City As Integer = 0
    Private _rl22State As Integer = 0
    Private _rl22Zip As Integer = 0
    ''' <summary>
    ''' Another run of independent Integer fields. Reordering these declarations does not change any
    ''' value, because each initializer is a constant zero and none depends on another field.
    ''' </summary>
    Private _officeCode As Integer = 0
    Private _orderClass As Integer = 0
    Private _orderType As Integer = 0
    Private _custClass As Integer = 0
    Private _canceledDt As Integer = 0
    Private _agentCode As Integer = 0
    Private _bSignHud As Integer = 0
    Private _sSignHud As Integer = 0
    Private _ordBackDat As Integer = 0
    Private _ordBackTim As Integer = 0
    Private _disburseDt As Integer = 0
    Private _reverseMtg As Integer = 0
    Private _revMtgAmt As Integer = 0
    Private _useNewHud As Integer = 0
    Private _techFee As Integer = 0
    Private _techApply As Integer = 0
    Private _cplName As Integer = 0
    Private _cplStret1 As Integer = 0
    Private _cplStret2 As Integer = 0
    Private _cplCity As Integer = 0
    Private _cplState As Integer = 0
    Private _cplZip As Integer = 0
    ''' <summary>
    ''' Another Integer field starting at zero. It holds any value in the Integer range, not only
    ''' the two values of a Boolean.
    ''' </summary>
    Private _isUpdated As Integer = 0
    Private _integrated As Integer = 0
    Private _discPoints As Integer = 0
    Private _apprsProp As Integer = 0
    ''' <summary>
    ''' The last field in the region. A new field added after it follows the same rule: without an
    ''' initializer an Integer still starts at 0.
    ''' </summary>
    Private _flipCash As Integer = 0
#End Region

    ''' <summary>
    ''' The only constructor declared here, so this declaration gives no parameterless form. A
    ''' caller must supply both arguments, for example New CcMasterDAL(path, engine). The field
    ''' initializers above run before this body, so every field is already zero or empty when the
    ''' two assignments happen.
    ''' </summary>
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        ' Stored as passed, with no trimming, existence check or path normalization. Code that
        ' reads _dataPath sees exactly the caller's string.
        _dataPath = dataPath
        ' The two assignments do not depend on each other, so their order does not matter. A
        ' Nothing engine is stored as Nothing, and no exception is raised here.
        _dbEngine = dbEngine
    End Sub

End Class
