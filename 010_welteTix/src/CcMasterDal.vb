' Every public method takes the same path. OpenDatabase gets a table handle and refreshes the
' column pointers, SelectTag picks an index, and SeekDatabase or FindDatabase positions the
' engine. Get_Field_Values or Set_Field_Values then moves data between that current record and a
' ccLink.CCMASTER object, and a Finally block closes the handle again. Reads start from
' Initialize_Field_Values and overwrite each mapped column. Writes run either while a record lock
' is held or between AddRecordStart and AddRecordFinish. AddRecord and UpdateRecord build a new
' file from the record stored under a fixed file number, overlaid with a set list of the caller's
' fields.
Imports welteTix

''' <summary>
''' Data access for the CCMASTER.DBF table. Each public method opens the table, does its work and
''' closes it again, so no table handle survives between calls. The handle, the column pointers and
''' _retCode are instance fields that every call overwrites, so an instance must serve one call at a
''' time.
''' </summary>
Partial Public Class CcMasterDAL

#Region " Class Member Declarations "
   ''' <summary>
   ''' This engine may be shared with other code through the constructor. It performs every table
   ''' operation in this class.
   ''' </summary>
   Private _dbEngine As DbRoutines = Nothing
   ''' <summary>
   ''' The handle of the open table; 0 means closed. The Finally blocks and CloseDatabase test this
   ''' value before closing.
   ''' </summary>
   Private _ccMaster As Int32 = 0
   ''' <summary>
   ''' Set once by the constructor and never changed. OpenDatabase appends "CCMASTER.DBF" to it
   ''' directly, so every call on one instance opens the file at this prefix plus that name.
   ''' </summary>
   Private _dataPath As String = String.Empty

   ''' <summary>
   ''' The last engine return code. Each step overwrites it, and the code compares it with
   ''' DbRoutines.RetCode.Success.
   ''' </summary>
   Private _retCode As Short = 0
   ''' <summary>
   ''' True only when the constructor created its own DbRoutines because none was passed in.
   ''' OpenDatabase reads it after a failed open to decide whether CloseDatabasesAll may be called.
   ''' For a borrowed engine it stays False, so tables that other code opened through that engine
   ''' are left alone.
   ''' </summary>
   Private _ownsEngine As Boolean = False

   ''' <summary>
   ''' Column pointers returned by GetFieldPointer. Each is valid only for the handle it was fetched
   ''' on, and Set_Field_Pointers refreshes all of them on every open.
   ''' </summary>
   Private _fileNo As Int32 = 0
   ''' <summary>
   ''' GetTrackingName gets this column through GetRecord, so TRACKNAME is read in the same full
   ''' Get_Field_Values pass as every other field rather than by a single-column read.
   ''' </summary>
   Private _trackName As Int32 = 0
   Private _cBankCode As Int32 = 0
   Private _setlAgent As Int32 = 0
   Private _setlStreet As Int32 = 0
   Private _setlCitySt As Int32 = 0
   Private _setlCounty As Int32 = 0
   Private _setlPhone As Int32 = 0
   Private _setlSigner As Int32 = 0
   ''' <summary>
   ''' BNAMES is a memo column. So are BNAMESAKA, BNAMESJOIN, SNAMES, SNAMESAKA, SNAMESJOIN,
   ''' LENDINSURE, LENDATTMNT, TITLEVEST, LENDATTACH, LENDTRUSTE, BSIGNHUD and SSIGNHUD. Each must
   ''' be read with GetFieldValue_Memo and written with FieldType.Memo.
   ''' </summary>
   Private _bNames As Int32 = 0
   Private _bNamesAka As Int32 = 0
   Private _bProAcknow As Int32 = 0
   Private _sNames As Int32 = 0
   Private _sNamesAka As Int32 = 0
   Private _sProAcknow As Int32 = 0
   ''' <summary>
   ''' Besides the full read and write, UpdateOrderMadeDate writes through this pointer on its own
   ''' while holding the record lock. That write relies on OpenDatabase having refreshed it, just as
   ''' the full writes do.
   ''' </summary>
   Private _ordMadeDat As Int32 = 0
   Private _ordMadeTim As Int32 = 0
   Private _dueBackDat As Int32 = 0
   Private _dueBackTim As Int32 = 0
   ''' <summary>
   ''' The upper-cased status is the leading part of the FSTITLOPER search key in
   ''' GetRecordsByFileStatus. The same status also starts the combined status-plus-user key used on
   ''' all four tags in GetRecordsByFileStatusAndUser.
   ''' </summary>
   Private _fileStatus As Int32 = 0
   Private _closeType As Int32 = 0
   Private _fhaVaCasNo As Int32 = 0
   Private _refinance As Int32 = 0
   ''' <summary>
   ''' INSURED, DAYSELLER and TOINCLUSIV hold flag text. It is read through ConvertToBoolean(String)
   ''' and written as "T" or "F", with Nothing written as "F".
   ''' </summary>
   Private _insured As Int32 = 0
   Private _daySeller As Int32 = 0
   Private _toInclusiv As Int32 = 0
   Private _ordTakenBy As Int32 = 0
   Private _sOrdTakenB As Int32 = 0
   Private _ordMktRep As Int32 = 0
   Private _srdMktRe As Int32 = 0
   Private _titleOper As Int32 = 0
   ''' <summary>
   ''' Besides mapping SITLEOPE, this pointer is handed to PadSearch in
   ''' GetRecordsByFileStatusAndUser. The way PadSearch sizes a value for this column therefore sets
   ''' the user part of every search key on all four tags there.
   ''' </summary>
   Private _sitleOpe As Int32 = 0
   Private _closeOfcr As Int32 = 0
   Private _closePrep As Int32 = 0
   ''' <summary>
   ''' GetRecordsByFileStatus filters on the CLOSEDATE that Get_Field_Values parses through this
   ''' pointer. A blank column leaves the property Nothing, and that file is dropped from the
   ''' date-range list.
   ''' </summary>
   Private _closeDate As Int32 = 0
   Private _closeTime As Int32 = 0
   ''' <summary>
   ''' GetRecordExtn reads this column twice. Get_Field_Values first reads it into the LOANAMOUNT
   ''' property. GetFieldValue_Double then reads it again to fill dLoanAmount while the same record
   ''' is still current.
   ''' </summary>
   Private _loanAmount As Int32 = 0
   Private _salesPrice As Int32 = 0
   Private _asmpAmount As Int32 = 0
   Private _eqtyAmount As Int32 = 0
   Private _intRate As Int32 = 0
   Private _loanYears As Int32 = 0
   Private _loanMonths As Int32 = 0
   Private _piInitial As Int32 = 0
   Private _piAdjment As Int32 = 0
   Private _fstPayDate As Int32 = 0
   Private _maturDate As Int32 = 0
   Private _recsnDate As Int32 = 0
   Private _intBegDate As Int32 = 0
   Private _paySchedul As Int32 = 0
   Private _pmtAdjment As Int32 = 0
   Private _interType As Int32 = 0
   Private _interDayYr As Int32 = 0
   Private _interFmDat As Int32 = 0
   Private _interToDat As Int32 = 0
   Private _interPerDy As Int32 = 0
   Private _intInterst As Int32 = 0
   Private _totComBase As Int32 = 0
   Private _totComPct As Int32 = 0
   Private _totComAmt As Int32 = 0
   Private _mlsFee As Int32 = 0
   Private _mlsFeeAmt As Int32 = 0
   Private _mlsFeePer As Int32 = 0
   Private _mlsFeeTot As Int32 = 0
   Private _mlsFeeRed As Int32 = 0
   Private _cushionAmt As Int32 = 0
   Private _uwCode As Int32 = 0
   Private _uwStUse As Int32 = 0
   Private _uwArea As Int32 = 0
   Private _batchId As Int32 = 0
   Private _agntCode As Int32 = 0
   Private _lendInsure As Int32 = 0
   Private _lendAttmnt As Int32 = 0
   Private _titleVest As Int32 = 0
   Private _typeEstate As Int32 = 0
   Private _lndCeqLoan As Int32 = 0
   Private _ownCeqSale As Int32 = 0
   ''' <summary>
   ''' BASEFILE is read and written as an ordinary flag. Nothing in this class ties it to the fixed
   ''' file number from which AddRecord and UpdateRecord read their base record.
   ''' </summary>
   Private _baseFile As Int32 = 0
   Private _prevFileNo As Int32 = 0
   Private _bNamesJoin As Int32 = 0
   Private _sNamesJoin As Int32 = 0
   Private _fileLocked As Int32 = 0
   Private _setlChrgs As Int32 = 0
   Private _lendCode As Int32 = 0
   Private _loanNo As Int32 = 0
   Private _lendName As Int32 = 0
   Private _lendStret1 As Int32 = 0
   Private _lendStret2 As Int32 = 0
   Private _lendCity As Int32 = 0
   Private _lendState As Int32 = 0
   Private _lendZip As Int32 = 0
   Private _lendCounty As Int32 = 0
   Private _lendPhone1 As Int32 = 0
   Private _lendPhExt1 As Int32 = 0
   Private _lendPhone2 As Int32 = 0
   Private _lendPhExt2 As Int32 = 0
   Private _lendFax As Int32 = 0
   Private _lendContct As Int32 = 0
   Private _lendEmail As Int32 = 0
   Private _lnd2Stret1 As Int32 = 0
   Private _lnd2Stret2 As Int32 = 0
   Private _lnd2City As Int32 = 0
   Private _lnd2State As Int32 = 0
   Private _lnd2Zip As Int32 = 0
   Private _lnd2County As Int32 = 0
   Private _lendShName As Int32 = 0
   Private _stateOfInc As Int32 = 0
   Private _lendPayAt As Int32 = 0
   Private _lendLatPct As Int32 = 0
   Private _lendLatDay As Int32 = 0
   Private _lendDayIns As Int32 = 0
   Private _lendVaCls As Int32 = 0
   Private _lendAttach As Int32 = 0
   Private _lendTruste As Int32 = 0
   Private _invtrCode As Int32 = 0
   Private _invtName As Int32 = 0
   Private _invtStret1 As Int32 = 0
   Private _invtStret2 As Int32 = 0
   Private _invtCity As Int32 = 0
   Private _invtState As Int32 = 0
   Private _invtZip As Int32 = 0
   Private _invtPhone1 As Int32 = 0
   Private _invtPhExt1 As Int32 = 0
   Private _invtPhone2 As Int32 = 0
   Private _invtPhExt2 As Int32 = 0
   Private _invtFax As Int32 = 0
   Private _invtContct As Int32 = 0
   Private _invtEmail As Int32 = 0
   Private _int2Stret1 As Int32 = 0
   Private _int2Stret2 As Int32 = 0
   Private _int2City As Int32 = 0
   Private _int2State As Int32 = 0
   Private _int2Zip As Int32 = 0
   Private _srchCode As Int32 = 0
   Private _srchName As Int32 = 0
   Private _srchStret1 As Int32 = 0
   Private _srchStret2 As Int32 = 0
   Private _srchCity As Int32 = 0
   Private _srchState As Int32 = 0
   Private _srchZip As Int32 = 0
   Private _srchCounty As Int32 = 0
   Private _srchPhone1 As Int32 = 0
   Private _srchPhExt1 As Int32 = 0
   Private _srchPhone2 As Int32 = 0
   Private _srchPhExt2 As Int32 = 0
   Private _srchFax As Int32 = 0
   Private _srchContct As Int32 = 0
   Private _srchEmail As Int32 = 0
   Private _srh2Stret1 As Int32 = 0
   Private _srh2Stret2 As Int32 = 0
   Private _srh2City As Int32 = 0
   Private _srh2State As Int32 = 0
   Private _srh2Zip As Int32 = 0
   Private _srh2County As Int32 = 0
   Private _custCode As Int32 = 0
   Private _orderedBy As Int32 = 0
   Private _ordByCode As Int32 = 0
   Private _agntFileNo As Int32 = 0
   Private _custName As Int32 = 0
   Private _custStret1 As Int32 = 0
   Private _custStret2 As Int32 = 0
   Private _custCity As Int32 = 0
   Private _custState As Int32 = 0
   Private _custZip As Int32 = 0
   Private _custPhone1 As Int32 = 0
   Private _custPhExt1 As Int32 = 0
   Private _custPhone2 As Int32 = 0
   Private _custPhExt2 As Int32 = 0
   Private _custFax As Int32 = 0
   Private _custContct As Int32 = 0
   Private _custEmail As Int32 = 0
   Private _cut2Stret1 As Int32 = 0
   Private _cut2Stret2 As Int32 = 0
   Private _cut2City As Int32 = 0
   Private _cut2State As Int32 = 0
   Private _cut2Zip As Int32 = 0
   Private _agntUwRate As Int32 = 0
   Private _agntNumber As Int32 = 0
   Private _agntSearch As Int32 = 0
   Private _agntRemit As Int32 = 0
   Private _realtyCo1 As Int32 = 0
   Private _rlt1Name As Int32 = 0
   Private _rlt1AgtCod As Int32 = 0
   Private _realtyAgt1 As Int32 = 0
   Private _rlt1Stret1 As Int32 = 0
   Private _rlt1Stret2 As Int32 = 0
   Private _rlt1City As Int32 = 0
   Private _rlt1State As Int32 = 0
   Private _rlt1Zip As Int32 = 0
   Private _rlt1Phone1 As Int32 = 0
   Private _rlt1PhExt1 As Int32 = 0
   Private _rlt1Phone2 As Int32 = 0
   Private _rlt1PhExt2 As Int32 = 0
   Private _rlt1Fax As Int32 = 0
   Private _rlt1Contct As Int32 = 0
   Private _rlt1Email As Int32 = 0
   Private _rlt1AgtEml As Int32 = 0
   Private _rl12Stret1 As Int32 = 0
   Private _rl12Stret2 As Int32 = 0
   Private _rl12City As Int32 = 0
   Private _rl12State As Int32 = 0
   Private _rl12Zip As Int32 = 0
   Private _realtyCo2 As Int32 = 0
   Private _rlt2Name As Int32 = 0
   Private _rlt2AgtCod As Int32 = 0
   Private _realtyAgt2 As Int32 = 0
   Private _rlt2Stret1 As Int32 = 0
   Private _rlt2Stret2 As Int32 = 0
   Private _rlt2City As Int32 = 0
   Private _rlt2State As Int32 = 0
   Private _rlt2Zip As Int32 = 0
   Private _rlt2Phone1 As Int32 = 0
   Private _rlt2PhExt1 As Int32 = 0
   Private _rlt2Phone2 As Int32 = 0
   Private _rlt2PhExt2 As Int32 = 0
   Private _rlt2Fax As Int32 = 0
   Private _rlt2Contct As Int32 = 0
   Private _rlt2Email As Int32 = 0
   Private _rlt2AgtEml As Int32 = 0
   Private _rl22Stret1 As Int32 = 0
   Private _rl22Stret2 As Int32 = 0
   Private _rl22City As Int32 = 0
   Private _rl22State As Int32 = 0
   Private _rl22Zip As Int32 = 0
   Private _officeCode As Int32 = 0
   Private _orderClass As Int32 = 0
   Private _orderType As Int32 = 0
   Private _custClass As Int32 = 0
   Private _canceledDt As Int32 = 0
   Private _agentCode As Int32 = 0
   Private _bSignHud As Int32 = 0
   Private _sSignHud As Int32 = 0
   Private _ordBackDat As Int32 = 0
   Private _ordBackTim As Int32 = 0
   Private _disburseDt As Int32 = 0
   Private _reverseMtg As Int32 = 0
   Private _revMtgAmt As Int32 = 0
   Private _useNewHud As Int32 = 0
   Private _techFee As Int32 = 0
   ''' <summary>
   ''' TECHAPPLY is the one flag column handled as a number. It is read with GetFieldValue_Integer
   ''' and the integer overload of ConvertToBoolean, and written with CInt of the property, instead
   ''' of as "T" or "F" text.
   ''' </summary>
   Private _techApply As Int32 = 0
   Private _cplName As Int32 = 0
   Private _cplStret1 As Int32 = 0
   Private _cplStret2 As Int32 = 0
   Private _cplCity As Int32 = 0
   Private _cplState As Int32 = 0
   Private _cplZip As Int32 = 0
   Private _isUpdated As Int32 = 0
   Private _integrated As Int32 = 0
   Private _discPoints As Int32 = 0
   Private _apprsProp As Int32 = 0
   ''' <summary>
   ''' FLIPCASH is one of the fields that AddRecord and UpdateRecord copy from entData onto the base
   ''' record when they create a file. On a new file its value therefore comes from the caller, not
   ''' from the stored base record.
   ''' </summary>
   Private _flipCash As Int32 = 0
#End Region


#Region " Constructors "
   ''' <summary>
   ''' A Nothing engine is replaced with a new DbRoutines. Passing one in lets callers share it with
   ''' other code. dataPath is used as the prefix of the table file name.
   ''' </summary>
   Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
      ' The path is stored exactly as given. Nothing here adds a trailing separator or checks the
      ' folder, so any problem with the path first surfaces when OpenDatabase tries to open the
      ' table.
      Me._dataPath = dataPath

      ' With no engine supplied, this instance creates one and owns it. With one supplied, it only
      ' borrows it. OpenDatabase's failure branch checks this difference.
      If dbEngine Is Nothing Then
         Me._dbEngine = New DbRoutines
         Me._ownsEngine = True
      Else
         ' _ownsEngine keeps its initial False on this path, so this class never calls
         ' CloseDatabasesAll on the borrowed engine.
         Me._dbEngine = dbEngine
      End If

   End Sub
#End Region


#Region " Public Functions "
   ''' <summary>
   ''' Public, so callers can build a blank record with the same defaults used when a record is
   ''' read.
   ''' </summary>
   Public Function Initialize_Field_Values() As ccLink.CCMASTER
      ' The defaults are FILESTATUS "O", CLOSETYPE 2 and INTERDAYYR 365. The time fields
      ' ORDMADETIM, DUEBACKTIM, CLOSETIME and ORDBACKTIM start at -1, AGNTREMIT and ISUPDATED
      ' start True, and every other field starts empty, zero or False. No date is assigned, so
      ' dates stay Nothing and Set_Field_Values skips them. Get_Field_Values starts from this
      ' object, so these are also the values of any column it does not read.
      Return New ccLink.CCMASTER With {.FILENO = String.Empty, .TRACKNAME = String.Empty, .CBANKCODE = String.Empty, .SETLAGENT = String.Empty, .SETLSTREET = String.Empty, .SETLCITYST = String.Empty, .SETLPHONE = String.Empty, .SETLCOUNTY = String.Empty, .SETLSIGNER = String.Empty, .BNAMES = String.Empty, .BNAMESAKA = String.Empty, .BPROACKNOW = String.Empty, .SNAMES = String.Empty, .SNAMESAKA = String.Empty, .SPROACKNOW = String.Empty, .ORDMADETIM = -1, .DUEBACKTIM = -1, .FILESTATUS = "O", .CLOSETYPE = 2, .FHAVACASNO = String.Empty, .REFINANCE = False, .INSURED = False, .DAYSELLER = False, .TOINCLUSIV = False, .ORDTAKENBY = 0, .SORDTAKENB = String.Empty, .ORDMKTREP = 0, .SRDMKTRE = String.Empty, .TITLEOPER = 0, .SITLEOPE = String.Empty, .CLOSEOFCR = String.Empty, .CLOSEPREP = String.Empty, .CLOSETIME = -1, .LOANAMOUNT = 0, .SALESPRICE = 0, .ASMPAMOUNT = 0, .EQTYAMOUNT = 0, .INTRATE = 0, .LOANYEARS = 0, .LOANMONTHS = 0, .PIINITIAL = 0, .PIADJMENT = 0, .PAYSCHEDUL = 0, .PMTADJMENT = 0, .INTERTYPE = 0, .INTERDAYYR = 365, .INTERPERDY = 0, .INTINTERST = 0, .TOTCOMBASE = 0, .TOTCOMPCT = 0, .TOTCOMAMT = 0, .MLSFEE = False, .MLSFEEAMT = 0, .MLSFEEPER = 0, .MLSFEETOT = 0, .MLSFEERED = String.Empty, .CUSHIONAMT = 0, .UWCODE = String.Empty, .UWSTUSE = String.Empty, .UWAREA = String.Empty, .BATCHID = String.Empty, .AGNTCODE = String.Empty, .LENDINSURE = String.Empty, .LENDATTMNT = String.Empty, .TITLEVEST = String.Empty, .TYPEESTATE = 0, .LNDCEQLOAN = False, .OWNCEQSALE = False, .BASEFILE = False, .PREVFILENO = String.Empty, .BNAMESJOIN = String.Empty, .SNAMESJOIN = String.Empty, .FILELOCKED = False, .SETLCHRGS = False, .LENDCODE = String.Empty, .LOANNO = String.Empty, .LENDNAME = String.Empty, .LENDSTRET1 = String.Empty, .LENDSTRET2 = String.Empty, .LENDCITY = String.Empty, .LENDSTATE = String.Empty, .LENDZIP = String.Empty, .LENDCOUNTY = String.Empty, .LENDPHONE1 = String.Empty, .LENDPHEXT1 = String.Empty, .LENDPHONE2 = String.Empty, .LENDPHEXT2 = String.Empty, .LENDFAX = String.Empty, .LENDCONTCT = String.Empty, .LENDEMAIL = String.Empty, .LND2STRET1 = String.Empty, .LND2STRET2 = String.Empty, .LND2CITY = String.Empty, .LND2STATE = String.Empty, .LND2ZIP = String.Empty, .LND2COUNTY = String.Empty, .LENDSHNAME = String.Empty, .STATEOFINC = String.Empty, .LENDPAYAT = String.Empty, .LENDLATPCT = 0, .LENDLATDAY = 0, .LENDDAYINS = 0, .LENDVACLS = False, .LENDATTACH = String.Empty, .LENDTRUSTE = String.Empty, .INVTRCODE = String.Empty, .INVTNAME = String.Empty, .INVTSTRET1 = String.Empty, .INVTSTRET2 = String.Empty, .INVTCITY = String.Empty, .INVTSTATE = String.Empty, .INVTZIP = String.Empty, .INVTPHONE1 = String.Empty, .INVTPHEXT1 = String.Empty, .INVTPHONE2 = String.Empty, .INVTPHEXT2 = String.Empty, .INVTFAX = String.Empty, .INVTCONTCT = String.Empty, .INVTEMAIL = String.Empty, .INT2STRET1 = String.Empty, .INT2STRET2 = String.Empty, .INT2CITY = String.Empty, .INT2STATE = String.Empty, .INT2ZIP = String.Empty, .SRCHCODE = String.Empty, .SRCHNAME = String.Empty, .SRCHSTRET1 = String.Empty, .SRCHSTRET2 = String.Empty, .SRCHCITY = String.Empty, .SRCHSTATE = String.Empty, .SRCHZIP = String.Empty, .SRCHCOUNTY = String.Empty, .SRCHPHONE1 = String.Empty, .SRCHPHEXT1 = String.Empty, .SRCHPHONE2 = String.Empty, .SRCHPHEXT2 = String.Empty, .SRCHFAX = String.Empty, .SRCHCONTCT = String.Empty, .SRCHEMAIL = String.Empty, .SRH2STRET1 = String.Empty, .SRH2STRET2 = String.Empty, .SRH2CITY = String.Empty, .SRH2STATE = String.Empty, .SRH2ZIP = String.Empty, .SRH2COUNTY = String.Empty, .CUSTCODE = String.Empty, .ORDEREDBY = String.Empty, .ORDBYCODE = String.Empty, .AGNTFILENO = String.Empty, .CUSTNAME = String.Empty, .CUSTSTRET1 = String.Empty, .CUSTSTRET2 = String.Empty, .CUSTCITY = String.Empty, .CUSTSTATE = String.Empty, .CUSTZIP = String.Empty, .CUSTPHONE1 = String.Empty, .CUSTPHEXT1 = String.Empty, .CUSTPHONE2 = String.Empty, .CUSTPHEXT2 = String.Empty, .CUSTFAX = String.Empty, .CUSTCONTCT = String.Empty, .CUSTEMAIL = String.Empty, .CUT2STRET1 = String.Empty, .CUT2STRET2 = String.Empty, .CUT2CITY = String.Empty, .CUT2STATE = String.Empty, .CUT2ZIP = String.Empty, .AGNTUWRATE = 0, .AGNTNUMBER = String.Empty, .AGNTSEARCH = 0, .AGNTREMIT = True, .REALTYCO1 = String.Empty, .RLT1NAME = String.Empty, .RLT1AGTCOD = String.Empty, .REALTYAGT1 = String.Empty, .RLT1STRET1 = String.Empty, .RLT1STRET2 = String.Empty, .RLT1CITY = String.Empty, .RLT1STATE = String.Empty, .RLT1ZIP = String.Empty, .RLT1PHONE1 = String.Empty, .RLT1PHEXT1 = String.Empty, .RLT1PHONE2 = String.Empty, .RLT1PHEXT2 = String.Empty, .RLT1FAX = String.Empty, .RLT1CONTCT = String.Empty, .RLT1EMAIL = String.Empty, .RLT1AGTEML = String.Empty, .RL12STRET1 = String.Empty, .RL12STRET2 = String.Empty, .RL12CITY = String.Empty, .RL12STATE = String.Empty, .RL12ZIP = String.Empty, .REALTYCO2 = String.Empty, .RLT2NAME = String.Empty, .RLT2AGTCOD = String.Empty, .REALTYAGT2 = String.Empty, .RLT2STRET1 = String.Empty, .RLT2STRET2 = String.Empty, .RLT2CITY = String.Empty, .RLT2STATE = String.Empty, .RLT2ZIP = String.Empty, .RLT2PHONE1 = String.Empty, .RLT2PHEXT1 = String.Empty, .RLT2PHONE2 = String.Empty, .RLT2PHEXT2 = String.Empty, .RLT2FAX = String.Empty, .RLT2CONTCT = String.Empty, .RLT2EMAIL = String.Empty, .RLT2AGTEML = String.Empty, .RL22STRET1 = String.Empty, .RL22STRET2 = String.Empty, .RL22CITY = String.Empty, .RL22STATE = String.Empty, .RL22ZIP = String.Empty, .OFFICECODE = String.Empty, .ORDERCLASS = String.Empty, .ORDERTYPE = String.Empty, .CUSTCLASS = String.Empty, .AGENTCODE = String.Empty, .BSIGNHUD = String.Empty, .SSIGNHUD = String.Empty, .ORDBACKTIM = -1, .REVERSEMTG = False, .REVMTGAMT = 0, .USENEWHUD = 0, .TECHFEE = 0, .TECHAPPLY = False, .CPLNAME = String.Empty, .CPLSTRET1 = String.Empty, .CPLSTRET2 = String.Empty, .CPLCITY = String.Empty, .CPLSTATE = String.Empty, .CPLZIP = String.Empty, .ISUPDATED = True, .INTEGRATED = False, .DISCPOINTS = 0, .APPRSPROP = 0, .UWNAME = String.Empty, .FLIPCASH = False}
   End Function
#End Region


#Region " Private Methods "
   ''' <summary>
   ''' Each column pointer is looked up by name on the currently open handle. The lookup runs after
   ''' every open because the pointers belong to that handle. Errors are rethrown. In callers that
   ''' open the table inside Try, their Finally block then closes it.
   ''' </summary>
   Private Sub Set_Field_Pointers()

      ' The Try only rethrows. If a lookup fails part way, the pointers assigned before it belong
      ' to the new handle, and the ones after it still hold the previous handle's values. The
      ' exception leaves OpenDatabase before it returns True, so no read or write runs with that
      ' mixed set.
      Try

         ' The lookups do not depend on each other or on their order. Adding a column needs five
         ' things: a field above, a lookup here, a read in Get_Field_Values, a write in
         ' Set_Field_Values and a default in Initialize_Field_Values. Without the read, the new
         ' property silently keeps its default.
         Me._fileNo = Me._dbEngine.GetFieldPointer(Me._ccMaster, "FILENO")

         Me._trackName = Me._dbEngine.GetFieldPointer(Me._ccMaster, "TRACKNAME")

         Me._cBankCode = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CbANKCODE")

         Me._setlAgent = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SETLAGENT")

         Me._setlStreet = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SETLSTREET")

         Me._setlCitySt = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SETLCITYST")

         Me._setlCounty = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SETLCOUNTY")

         Me._setlPhone = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SETLPHONE")

         Me._setlSigner = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SETLSIGNER")

         Me._bNames = Me._dbEngine.GetFieldPointer(Me._ccMaster, "BNAMES")

         Me._bNamesAka = Me._dbEngine.GetFieldPointer(Me._ccMaster, "BNAMESAKA")

         Me._bProAcknow = Me._dbEngine.GetFieldPointer(Me._ccMaster, "BPROACKNOW")

         Me._sNames = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SNAMES")

         Me._sNamesAka = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SNAMESAKA")

         Me._sProAcknow = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SPROACKNOW")

         ' ORDMADEDAT holds only the day, written as MM/dd/yyyy text. The time travels in the
         ' separate integer ORDMADETIM column, whose default is -1. DUEBACKDAT, CLOSEDATE and
         ' ORDBACKDAT have the same pairing with their time columns.
         Me._ordMadeDat = Me._dbEngine.GetFieldPointer(Me._ccMaster, "ORDMADEDAT")

         Me._ordMadeTim = Me._dbEngine.GetFieldPointer(Me._ccMaster, "ORDMADETIM")

         Me._dueBackDat = Me._dbEngine.GetFieldPointer(Me._ccMaster, "DUEBACKDAT")

         Me._dueBackTim = Me._dbEngine.GetFieldPointer(Me._ccMaster, "DUEBACKTIM")

         Me._fileStatus = Me._dbEngine.GetFieldPointer(Me._ccMaster, "FILESTATUS")

         Me._closeType = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CLOSETYPE")

         Me._fhaVaCasNo = Me._dbEngine.GetFieldPointer(Me._ccMaster, "FHAVACASNO")

         Me._refinance = Me._dbEngine.GetFieldPointer(Me._ccMaster, "REFINANCE")

         Me._insured = Me._dbEngine.GetFieldPointer(Me._ccMaster, "INSURED")

         Me._daySeller = Me._dbEngine.GetFieldPointer(Me._ccMaster, "DAYSELLER")

         Me._toInclusiv = Me._dbEngine.GetFieldPointer(Me._ccMaster, "TOINCLUSIV")

         Me._ordTakenBy = Me._dbEngine.GetFieldPointer(Me._ccMaster, "ORDTAKENBY")

         Me._sOrdTakenB = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SORDTAKENB")

         Me._ordMktRep = Me._dbEngine.GetFieldPointer(Me._ccMaster, "ORDMKTREP")

         Me._srdMktRe = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SRDMKTRE")

         Me._titleOper = Me._dbEngine.GetFieldPointer(Me._ccMaster, "TITLEOPER")

         Me._sitleOpe = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SITLEOPE")

         Me._closeOfcr = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CLOSEOFCR")

         Me._closePrep = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CLOSEPREP")

         Me._closeDate = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CLOSEDATE")

         Me._closeTime = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CLOSETIME")

         Me._loanAmount = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LOANAMOUNT")

         Me._salesPrice = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SALESPRICE")

         Me._asmpAmount = Me._dbEngine.GetFieldPointer(Me._ccMaster, "ASMPAMOUNT")

         Me._eqtyAmount = Me._dbEngine.GetFieldPointer(Me._ccMaster, "EQTYAMOUNT")

         Me._intRate = Me._dbEngine.GetFieldPointer(Me._ccMaster, "INTRATE")

         Me._loanYears = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LOANYEARS")

         Me._loanMonths = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LOANMONTHS")

         Me._piInitial = Me._dbEngine.GetFieldPointer(Me._ccMaster, "PIINITIAL")

         Me._piAdjment = Me._dbEngine.GetFieldPointer(Me._ccMaster, "PIADJMENT")

         Me._fstPayDate = Me._dbEngine.GetFieldPointer(Me._ccMaster, "FSTPAYDATE")

         Me._maturDate = Me._dbEngine.GetFieldPointer(Me._ccMaster, "MATURDATE")

         Me._recsnDate = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RECSNDATE")

         Me._intBegDate = Me._dbEngine.GetFieldPointer(Me._ccMaster, "INTBEGDATE")

         Me._paySchedul = Me._dbEngine.GetFieldPointer(Me._ccMaster, "PAYSCHEDUL")

         Me._pmtAdjment = Me._dbEngine.GetFieldPointer(Me._ccMaster, "PMTADJMENT")

         Me._interType = Me._dbEngine.GetFieldPointer(Me._ccMaster, "INTERTYPE")

         Me._interDayYr = Me._dbEngine.GetFieldPointer(Me._ccMaster, "INTERDAYYR")

         Me._interFmDat = Me._dbEngine.GetFieldPointer(Me._ccMaster, "INTERFMDAT")

         Me._interToDat = Me._dbEngine.GetFieldPointer(Me._ccMaster, "INTERTODAT")

         Me._interPerDy = Me._dbEngine.GetFieldPointer(Me._ccMaster, "INTERPERDY")

         Me._intInterst = Me._dbEngine.GetFieldPointer(Me._ccMaster, "INTINTERST")

         Me._totComBase = Me._dbEngine.GetFieldPointer(Me._ccMaster, "TOTCOMBASE")

         Me._totComPct = Me._dbEngine.GetFieldPointer(Me._ccMaster, "TOTCOMPCT")

         Me._totComAmt = Me._dbEngine.GetFieldPointer(Me._ccMaster, "TOTCOMAMT")

         Me._mlsFee = Me._dbEngine.GetFieldPointer(Me._ccMaster, "MLSFEE")

         Me._mlsFeeAmt = Me._dbEngine.GetFieldPointer(Me._ccMaster, "MLSFEEAMT")

         Me._mlsFeePer = Me._dbEngine.GetFieldPointer(Me._ccMaster, "MLSFEEPER")

         Me._mlsFeeTot = Me._dbEngine.GetFieldPointer(Me._ccMaster, "MLSFEETOT")

         Me._mlsFeeRed = Me._dbEngine.GetFieldPointer(Me._ccMaster, "MLSFEERED")

         Me._cushionAmt = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CUSHIONAMT")

         Me._uwCode = Me._dbEngine.GetFieldPointer(Me._ccMaster, "UWCODE")

         Me._uwStUse = Me._dbEngine.GetFieldPointer(Me._ccMaster, "UWSTUSE")

         Me._uwArea = Me._dbEngine.GetFieldPointer(Me._ccMaster, "UWAREA")

         Me._batchId = Me._dbEngine.GetFieldPointer(Me._ccMaster, "BATCHID")

         Me._agntCode = Me._dbEngine.GetFieldPointer(Me._ccMaster, "AGNTCODE")

         Me._lendInsure = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LENDINSURE")

         Me._lendAttmnt = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LENDATTMNT")

         Me._titleVest = Me._dbEngine.GetFieldPointer(Me._ccMaster, "TITLEVEST")

         Me._typeEstate = Me._dbEngine.GetFieldPointer(Me._ccMaster, "TYPEESTATE")

         Me._lndCeqLoan = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LNDCEQLOAN")

         Me._ownCeqSale = Me._dbEngine.GetFieldPointer(Me._ccMaster, "OWNCEQSALE")

         Me._baseFile = Me._dbEngine.GetFieldPointer(Me._ccMaster, "BASEFILE")

         Me._prevFileNo = Me._dbEngine.GetFieldPointer(Me._ccMaster, "PREVFILENO")

         Me._bNamesJoin = Me._dbEngine.GetFieldPointer(Me._ccMaster, "BNAMESJOIN")

         Me._sNamesJoin = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SNAMESJOIN")

         Me._fileLocked = Me._dbEngine.GetFieldPointer(Me._ccMaster, "FILELOCKED")

         Me._setlChrgs = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SETLCHRGS")

         Me._lendCode = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LENDCODE")

         Me._loanNo = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LOANNO")

         Me._lendName = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LENDNAME")

         Me._lendStret1 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LENDSTRET1")

         Me._lendStret2 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LENDSTRET2")

         Me._lendCity = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LENDCITY")

         Me._lendState = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LENDSTATE")

         Me._lendZip = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LENDZIP")

         Me._lendCounty = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LENDCOUNTY")

         Me._lendPhone1 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LENDPHONE1")

         Me._lendPhExt1 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LENDPHEXT1")

         Me._lendPhone2 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LENDPHONE2")

         Me._lendPhExt2 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LENDPHEXT2")

         Me._lendFax = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LENDFAX")

         Me._lendContct = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LENDCONTCT")

         Me._lendEmail = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LENDEMAIL")

         Me._lnd2Stret1 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LND2STRET1")

         Me._lnd2Stret2 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LND2STRET2")

         Me._lnd2City = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LND2CITY")

         Me._lnd2State = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LND2STATE")

         Me._lnd2Zip = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LND2ZIP")

         Me._lnd2County = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LND2COUNTY")

         Me._lendShName = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LENDSHNAME")

         Me._stateOfInc = Me._dbEngine.GetFieldPointer(Me._ccMaster, "STATEOFINC")

         Me._lendPayAt = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LENDPAYAT")

         Me._lendLatPct = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LENDLATPCT")

         Me._lendLatDay = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LENDLATDAY")

         Me._lendDayIns = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LENDDAYINS")

         Me._lendVaCls = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LENDVACLS")

         Me._lendAttach = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LENDATTACH")

         Me._lendTruste = Me._dbEngine.GetFieldPointer(Me._ccMaster, "LENDTRUSTE")

         Me._invtrCode = Me._dbEngine.GetFieldPointer(Me._ccMaster, "INVTRCODE")

         Me._invtName = Me._dbEngine.GetFieldPointer(Me._ccMaster, "INVTNAME")

         Me._invtStret1 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "INVTSTRET1")

         Me._invtStret2 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "INVTSTRET2")

         Me._invtCity = Me._dbEngine.GetFieldPointer(Me._ccMaster, "INVTCITY")

         Me._invtState = Me._dbEngine.GetFieldPointer(Me._ccMaster, "INVTSTATE")

         Me._invtZip = Me._dbEngine.GetFieldPointer(Me._ccMaster, "INVTZIP")

         Me._invtPhone1 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "INVTPHONE1")

         Me._invtPhExt1 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "INVTPHEXT1")

         Me._invtPhone2 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "INVTPHONE2")

         Me._invtPhExt2 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "INVTPHEXT2")

         Me._invtFax = Me._dbEngine.GetFieldPointer(Me._ccMaster, "INVTFAX")

         Me._invtContct = Me._dbEngine.GetFieldPointer(Me._ccMaster, "INVTCONTCT")

         Me._invtEmail = Me._dbEngine.GetFieldPointer(Me._ccMaster, "INVTEMAIL")

         Me._int2Stret1 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "INT2STRET1")

         Me._int2Stret2 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "INT2STRET2")

         Me._int2City = Me._dbEngine.GetFieldPointer(Me._ccMaster, "INT2CITY")

         Me._int2State = Me._dbEngine.GetFieldPointer(Me._ccMaster, "INT2STATE")

         Me._int2Zip = Me._dbEngine.GetFieldPointer(Me._ccMaster, "INT2ZIP")

         Me._srchCode = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SrchCODE")

         Me._srchName = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SrchNAME")

         Me._srchStret1 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SrchSTRET1")

         Me._srchStret2 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SrchSTRET2")

         Me._srchCity = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SrchCITY")

         Me._srchState = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SrchSTATE")

         Me._srchZip = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SrchZIP")

         Me._srchCounty = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SrchCOUNTY")

         Me._srchPhone1 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SrchPHONE1")

         Me._srchPhExt1 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SrchPHEXT1")

         Me._srchPhone2 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SrchPHONE2")

         Me._srchPhExt2 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SrchPHEXT2")

         Me._srchFax = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SrchFAX")

         Me._srchContct = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SrchCONTCT")

         Me._srchEmail = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SrchEMAIL")

         Me._srh2Stret1 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SRH2STRET1")

         Me._srh2Stret2 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SRH2STRET2")

         Me._srh2City = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SRH2CITY")

         Me._srh2State = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SRH2STATE")

         Me._srh2Zip = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SRH2ZIP")

         Me._srh2County = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SRH2COUNTY")

         Me._custCode = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CUSTCODE")

         Me._orderedBy = Me._dbEngine.GetFieldPointer(Me._ccMaster, "ORDEREDBY")

         Me._ordByCode = Me._dbEngine.GetFieldPointer(Me._ccMaster, "ORDBYCODE")

         Me._agntFileNo = Me._dbEngine.GetFieldPointer(Me._ccMaster, "AGNTFILENO")

         Me._custName = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CUSTNAME")

         Me._custStret1 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CUSTSTRET1")

         Me._custStret2 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CUSTSTRET2")

         Me._custCity = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CUSTCITY")

         Me._custState = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CUSTSTATE")

         Me._custZip = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CUSTZIP")

         Me._custPhone1 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CUSTPHONE1")

         Me._custPhExt1 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CUSTPHEXT1")

         Me._custPhone2 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CUSTPHONE2")

         Me._custPhExt2 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CUSTPHEXT2")

         Me._custFax = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CUSTFAX")

         Me._custContct = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CUSTCONTCT")

         Me._custEmail = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CUSTEMAIL")

         Me._cut2Stret1 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CUT2STRET1")

         Me._cut2Stret2 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CUT2STRET2")

         Me._cut2City = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CUT2CITY")

         Me._cut2State = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CUT2STATE")

         Me._cut2Zip = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CUT2ZIP")

         Me._agntUwRate = Me._dbEngine.GetFieldPointer(Me._ccMaster, "AGNTUWRATE")

         Me._agntNumber = Me._dbEngine.GetFieldPointer(Me._ccMaster, "AGNTNUMBER")

         Me._agntSearch = Me._dbEngine.GetFieldPointer(Me._ccMaster, "AGNTSEARCH")

         Me._agntRemit = Me._dbEngine.GetFieldPointer(Me._ccMaster, "AGNTREMIT")

         Me._realtyCo1 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "REALTYCO1")

         Me._rlt1Name = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RLT1NAME")

         Me._rlt1AgtCod = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RLT1AGTCOD")

         Me._realtyAgt1 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "REALTYAGT1")

         Me._rlt1Stret1 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RLT1STRET1")

         Me._rlt1Stret2 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RLT1STRET2")

         Me._rlt1City = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RLT1CITY")

         Me._rlt1State = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RLT1STATE")

         Me._rlt1Zip = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RLT1ZIP")

         Me._rlt1Phone1 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RLT1PHONE1")

         Me._rlt1PhExt1 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RLT1PHEXT1")

         Me._rlt1Phone2 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RLT1PHONE2")

         Me._rlt1PhExt2 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RLT1PHEXT2")

         Me._rlt1Fax = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RLT1FAX")

         Me._rlt1Contct = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RLT1CONTCT")

         Me._rlt1Email = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RLT1EMAIL")

         Me._rlt1AgtEml = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RLT1AGTEML")

         Me._rl12Stret1 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RL12STRET1")

         Me._rl12Stret2 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RL12STRET2")

         Me._rl12City = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RL12CITY")

         Me._rl12State = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RL12STATE")

         Me._rl12Zip = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RL12ZIP")

         Me._realtyCo2 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "REALTYCO2")

         Me._rlt2Name = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RLT2NAME")

         Me._rlt2AgtCod = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RLT2AGTCOD")

         Me._realtyAgt2 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "REALTYAGT2")

         Me._rlt2Stret1 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RLT2STRET1")

         Me._rlt2Stret2 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RLT2STRET2")

         Me._rlt2City = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RLT2CITY")

         Me._rlt2State = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RLT2STATE")

         Me._rlt2Zip = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RLT2ZIP")

         Me._rlt2Phone1 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RLT2PHONE1")

         Me._rlt2PhExt1 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RLT2PHEXT1")

         Me._rlt2Phone2 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RLT2PHONE2")

         Me._rlt2PhExt2 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RLT2PHEXT2")

         Me._rlt2Fax = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RLT2FAX")

         Me._rlt2Contct = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RLT2CONTCT")

         Me._rlt2Email = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RLT2EMAIL")

         Me._rlt2AgtEml = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RLT2AGTEML")

         Me._rl22Stret1 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RL22STRET1")

         Me._rl22Stret2 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RL22STRET2")

         Me._rl22City = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RL22CITY")

         Me._rl22State = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RL22STATE")

         Me._rl22Zip = Me._dbEngine.GetFieldPointer(Me._ccMaster, "RL22ZIP")

         Me._officeCode = Me._dbEngine.GetFieldPointer(Me._ccMaster, "OFFICECODE")

         Me._orderClass = Me._dbEngine.GetFieldPointer(Me._ccMaster, "ORDERCLASS")

         Me._orderType = Me._dbEngine.GetFieldPointer(Me._ccMaster, "ORDERTYPE")

         Me._custClass = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CUSTCLASS")

         Me._canceledDt = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CANCELEDDT")

         Me._agentCode = Me._dbEngine.GetFieldPointer(Me._ccMaster, "AGENTCODE")

         Me._bSignHud = Me._dbEngine.GetFieldPointer(Me._ccMaster, "BSIGNHUD")

         Me._sSignHud = Me._dbEngine.GetFieldPointer(Me._ccMaster, "SSIGNHUD")

         Me._ordBackDat = Me._dbEngine.GetFieldPointer(Me._ccMaster, "ORDBACKDAT")

         Me._ordBackTim = Me._dbEngine.GetFieldPointer(Me._ccMaster, "ORDBACKTIM")

         Me._disburseDt = Me._dbEngine.GetFieldPointer(Me._ccMaster, "DISBURSEDT")

         Me._reverseMtg = Me._dbEngine.GetFieldPointer(Me._ccMaster, "REVERSEMTG")

         Me._revMtgAmt = Me._dbEngine.GetFieldPointer(Me._ccMaster, "REVMTGAMT")

         Me._useNewHud = Me._dbEngine.GetFieldPointer(Me._ccMaster, "USENEWHUD")

         Me._techFee = Me._dbEngine.GetFieldPointer(Me._ccMaster, "TECHFEE")

         Me._techApply = Me._dbEngine.GetFieldPointer(Me._ccMaster, "TECHAPPLY")

         Me._cplName = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CPLNAME")

         Me._cplStret1 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CPLSTRET1")

         Me._cplStret2 = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CPLSTRET2")

         Me._cplCity = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CPLCITY")

         Me._cplState = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CPLSTATE")

         Me._cplZip = Me._dbEngine.GetFieldPointer(Me._ccMaster, "CPLZIP")

         Me._isUpdated = Me._dbEngine.GetFieldPointer(Me._ccMaster, "ISUPDATED")

         Me._integrated = Me._dbEngine.GetFieldPointer(Me._ccMaster, "INTEGRATED")

         Me._discPoints = Me._dbEngine.GetFieldPointer(Me._ccMaster, "DISCPOINTS")

         Me._apprsProp = Me._dbEngine.GetFieldPointer(Me._ccMaster, "APPRSPROP")

         Me._flipCash = Me._dbEngine.GetFieldPointer(Me._ccMaster, "FLIPCASH")

      Catch ex As Exception
         ' A bare Throw passes the original exception on with its stack trace unchanged.
         Throw
      End Try

   End Sub
   ''' <summary>
   ''' Reads whichever record the engine is currently positioned on. The caller must already have
   ''' opened the table and had SeekDatabase, FindDatabase or FindDatabaseNext return Success. Only
   ''' GetFieldValue calls are issued here. This lets the search loops call it once per hit, and
   ''' lets AddRecord and UpdateRecord read the base record before AddRecordStart.
   ''' </summary>
   Private Function Get_Field_Values() As ccLink.CCMASTER
      ' The record starts from the defaults, so any column not read below keeps its default value.
      ' UWNAME is not mapped to any column in this class.
      Dim entItem As ccLink.CCMASTER = Me.Initialize_Field_Values

      ' All the reads sit inside one Try. The first failing read, conversion or date parse stops
      ' the method, and the properties after it are never filled.
      Try

         With entItem
            ' FILENO is read back as stored, which is upper case for records that Set_Field_Values
            ' wrote. GetRecordsByFileStatusAndUser compares these values to drop repeats.
            .FILENO = Me._dbEngine.GetFieldValue_String(Me._fileNo)

            .TRACKNAME = Me._dbEngine.GetFieldValue_String(Me._trackName)

            .CBANKCODE = Me._dbEngine.GetFieldValue_String(Me._cBankCode)

            .SETLAGENT = Me._dbEngine.GetFieldValue_String(Me._setlAgent)

            .SETLSTREET = Me._dbEngine.GetFieldValue_String(Me._setlStreet)

            .SETLCITYST = Me._dbEngine.GetFieldValue_String(Me._setlCitySt)

            .SETLPHONE = Me._dbEngine.GetFieldValue_String(Me._setlPhone)

            .SETLCOUNTY = Me._dbEngine.GetFieldValue_String(Me._setlCounty)

            .CLOSEOFCR = Me._dbEngine.GetFieldValue_String(Me._closeOfcr)

            .CLOSEPREP = Me._dbEngine.GetFieldValue_String(Me._closePrep)

            ' The numeric ORDTAKENBY and the text SORDTAKENB are separate columns that are read
            ' and written separately. Nothing in this class keeps them in step. The same applies
            ' to ORDMKTREP with SRDMKTRE and to TITLEOPER with SITLEOPE.
            .ORDTAKENBY = Me._dbEngine.GetFieldValue_Integer(Me._ordTakenBy)

            .SORDTAKENB = Me._dbEngine.GetFieldValue_String(Me._sOrdTakenB)

            .ORDMKTREP = Me._dbEngine.GetFieldValue_Integer(Me._ordMktRep)

            .SRDMKTRE = Me._dbEngine.GetFieldValue_String(Me._srdMktRe)

            .TITLEOPER = Me._dbEngine.GetFieldValue_Integer(Me._titleOper)

            .SITLEOPE = Me._dbEngine.GetFieldValue_String(Me._sitleOpe)

            ' The name lists are memo columns, read with GetFieldValue_Memo and written with
            ' FieldType.Memo. The read and the write of each memo column must stay paired this
            ' way.
            .BNAMES = Me._dbEngine.GetFieldValue_Memo(Me._bNames)

            ' The reads here run in a different order from the writes in Set_Field_Values. Each
            ' call names its own column pointer, so the line order in either method does not
            ' matter.
            .BNAMESJOIN = Me._dbEngine.GetFieldValue_Memo(Me._bNamesJoin)

            .BNAMESAKA = Me._dbEngine.GetFieldValue_Memo(Me._bNamesAka)

            .BPROACKNOW = Me._dbEngine.GetFieldValue_String(Me._bProAcknow)

            .SNAMES = Me._dbEngine.GetFieldValue_Memo(Me._sNames)

            .SNAMESJOIN = Me._dbEngine.GetFieldValue_Memo(Me._sNamesJoin)

            .SNAMESAKA = Me._dbEngine.GetFieldValue_Memo(Me._sNamesAka)

            .SPROACKNOW = Me._dbEngine.GetFieldValue_String(Me._sProAcknow)

            ' A blank date comes back as an empty string. The property is then left as
            ' Initialize_Field_Values set it, and that method assigns no dates, so the property
            ' stays Nothing. Set_Field_Values skips Nothing dates, so a blank date read and
            ' written back stays blank.
            Dim work As String = Me._dbEngine.GetFieldValue_Date(Me._closeDate)
            ' Date.Parse with the invariant culture reads a numeric date month first. Text that is
            ' not a date throws FormatException, which the catch below shows and rethrows, so one
            ' bad date column stops the whole record from being returned.
            If work <> String.Empty Then
               .CLOSEDATE = Date.Parse(work, Globalization.CultureInfo.InvariantCulture)
            End If

            ' The time columns take the stored integer, which replaces the -1 default. A -1 read
            ' here means the column itself holds -1, for example a record written from the
            ' defaults with no time set.
            .CLOSETIME = Me._dbEngine.GetFieldValue_Integer(Me._closeTime)

            .LOANNO = Me._dbEngine.GetFieldValue_String(Me._loanNo)

            ' GetFieldValue_Double returns the column with its cents. GetRecordExtn describes the
            ' LOANAMOUNT property as a whole number, so this property does not keep the cents, and
            ' GetRecordExtn reads the column a second time for them.
            .LOANAMOUNT = Me._dbEngine.GetFieldValue_Double(Me._loanAmount)

            .SALESPRICE = Me._dbEngine.GetFieldValue_Double(Me._salesPrice)

            ' The same blank-to-Nothing rule as CLOSEDATE. UpdateOrderMadeDate writes this column
            ' with the same MM/dd/yyyy format and FieldType.Dates as Set_Field_Values, so both
            ' writers store the same kind of text.
            work = Me._dbEngine.GetFieldValue_Date(Me._ordMadeDat)
            If work <> String.Empty Then
               .ORDMADEDAT = Date.Parse(work, Globalization.CultureInfo.InvariantCulture)
            End If

            .ORDMADETIM = Me._dbEngine.GetFieldValue_Integer(Me._ordMadeTim)

            work = Me._dbEngine.GetFieldValue_Date(Me._dueBackDat)
            If work <> String.Empty Then
               .DUEBACKDAT = Date.Parse(work, Globalization.CultureInfo.InvariantCulture)
            End If

            .DUEBACKTIM = Me._dbEngine.GetFieldValue_Integer(Me._dueBackTim)

            .FILESTATUS = Me._dbEngine.GetFieldValue_String(Me._fileStatus)
            ' A blank status is reported as "O", the same default that Initialize_Field_Values and
            ' Set_Field_Values use. Callers therefore never see an empty status.
            If .FILESTATUS = String.Empty Then
               .FILESTATUS = "O"
            End If

            ' The stored value replaces the default of 2, so a column holding 0 reads as 0 here.
            ' The default only reaches the table through a record built from
            ' Initialize_Field_Values and then written.
            .CLOSETYPE = Me._dbEngine.GetFieldValue_Integer(Me._closeType)

            .FHAVACASNO = Me._dbEngine.GetFieldValue_String(Me._fhaVaCasNo)

            ' Flag columns are read through ConvertToBoolean(String). Only "T", in either case,
            ' becomes True; a blank or any other text becomes False.
            .REFINANCE = Me.ConvertToBoolean(Me._dbEngine.GetFieldValue_String(Me._refinance))

            .INSURED = Me.ConvertToBoolean(Me._dbEngine.GetFieldValue_String(Me._insured))

            .DAYSELLER = Me.ConvertToBoolean(Me._dbEngine.GetFieldValue_String(Me._daySeller))

            .TOINCLUSIV = Me.ConvertToBoolean(Me._dbEngine.GetFieldValue_String(Me._toInclusiv))

            .ASMPAMOUNT = Me._dbEngine.GetFieldValue_Double(Me._asmpAmount)

            .EQTYAMOUNT = Me._dbEngine.GetFieldValue_Double(Me._eqtyAmount)

            .INTRATE = Me._dbEngine.GetFieldValue_Double(Me._intRate)

            ' CShort throws OverflowException for values outside -32768 to 32767, for example
            ' 40000. The catch below then shows a message and rethrows the error.
            .LOANYEARS = CShort(Me._dbEngine.GetFieldValue_Integer(Me._loanYears))

            ' LOANMONTHS goes through the same CShort conversion as LOANYEARS, so an out-of-range
            ' value here also aborts the whole read.
            .LOANMONTHS = CShort(Me._dbEngine.GetFieldValue_Integer(Me._loanMonths))

            .PIINITIAL = Me._dbEngine.GetFieldValue_Double(Me._piInitial)

            .PIADJMENT = Me._dbEngine.GetFieldValue_Double(Me._piAdjment)

            ' FSTPAYDATE, MATURDATE, RECSNDATE and INTBEGDATE repeat the blank-to-Nothing pattern.
            ' The shared work variable is assigned before every test, so one date's text never
            ' carries over to the next column.
            work = Me._dbEngine.GetFieldValue_Date(Me._fstPayDate)
            If work <> String.Empty Then
               .FSTPAYDATE = Date.Parse(work, Globalization.CultureInfo.InvariantCulture)
            End If

            work = Me._dbEngine.GetFieldValue_Date(Me._maturDate)
            If work <> String.Empty Then
               .MATURDATE = Date.Parse(work, Globalization.CultureInfo.InvariantCulture)
            End If

            work = Me._dbEngine.GetFieldValue_Date(Me._recsnDate)
            If work <> String.Empty Then
               .RECSNDATE = Date.Parse(work, Globalization.CultureInfo.InvariantCulture)
            End If

            work = Me._dbEngine.GetFieldValue_Date(Me._intBegDate)
            If work <> String.Empty Then
               .INTBEGDATE = Date.Parse(work, Globalization.CultureInfo.InvariantCulture)
            End If

            ' PAYSCHEDUL is read as an integer, while Set_Field_Values writes it through CDbl. A
            ' schedule of 12 is therefore passed to the engine as the Double 12.
            .PAYSCHEDUL = Me._dbEngine.GetFieldValue_Integer(Me._paySchedul)

            .PMTADJMENT = Me._dbEngine.GetFieldValue_Double(Me._pmtAdjment)

            ' MLSFEE is the flag read through ConvertToBoolean(String). The MLS fee amounts that
            ' follow are Doubles, and MLSFEERED is text.
            .MLSFEE = Me.ConvertToBoolean(Me._dbEngine.GetFieldValue_String(Me._mlsFee))

            .MLSFEEAMT = Me._dbEngine.GetFieldValue_Double(Me._mlsFeeAmt)

            .MLSFEEPER = Me._dbEngine.GetFieldValue_Double(Me._mlsFeePer)

            .MLSFEETOT = Me._dbEngine.GetFieldValue_Double(Me._mlsFeeTot)

            .MLSFEERED = Me._dbEngine.GetFieldValue_String(Me._mlsFeeRed)

            .INTERTYPE = Me._dbEngine.GetFieldValue_Integer(Me._interType)

            ' As with CLOSETYPE, the stored day count replaces the 365 default. For example, a
            ' column holding 360 reads as 360.
            .INTERDAYYR = Me._dbEngine.GetFieldValue_Integer(Me._interDayYr)

            work = Me._dbEngine.GetFieldValue_Date(Me._interFmDat)
            If work <> String.Empty Then
               .INTERFMDAT = Date.Parse(work, Globalization.CultureInfo.InvariantCulture)
            End If

            work = Me._dbEngine.GetFieldValue_Date(Me._interToDat)
            If work <> String.Empty Then
               .INTERTODAT = Date.Parse(work, Globalization.CultureInfo.InvariantCulture)
            End If

            .INTERPERDY = Me._dbEngine.GetFieldValue_Double(Me._interPerDy)

            .INTINTERST = Me._dbEngine.GetFieldValue_Double(Me._intInterst)

            .TOTCOMBASE = Me._dbEngine.GetFieldValue_Double(Me._totComBase)

            .TOTCOMPCT = Me._dbEngine.GetFieldValue_Double(Me._totComPct)

            .TOTCOMAMT = Me._dbEngine.GetFieldValue_Double(Me._totComAmt)

            .CUSHIONAMT = Me._dbEngine.GetFieldValue_Double(Me._cushionAmt)

            .UWCODE = Me._dbEngine.GetFieldValue_String(Me._uwCode)

            .UWSTUSE = Me._dbEngine.GetFieldValue_String(Me._uwStUse)

            .UWAREA = Me._dbEngine.GetFieldValue_String(Me._uwArea)

            .BATCHID = Me._dbEngine.GetFieldValue_String(Me._batchId)

            .AGNTCODE = Me._dbEngine.GetFieldValue_String(Me._agntCode)

            .ORDEREDBY = Me._dbEngine.GetFieldValue_String(Me._orderedBy)

            .ORDBYCODE = Me._dbEngine.GetFieldValue_String(Me._ordByCode)

            .AGNTFILENO = Me._dbEngine.GetFieldValue_String(Me._agntFileNo)

            ' LENDINSURE, LENDATTMNT and TITLEVEST are memo columns too. Set_Field_Values writes
            ' them with FieldType.Memo, and they are written even when empty.
            .LENDINSURE = Me._dbEngine.GetFieldValue_Memo(Me._lendInsure)

            .LENDATTMNT = Me._dbEngine.GetFieldValue_Memo(Me._lendAttmnt)

            .TITLEVEST = Me._dbEngine.GetFieldValue_Memo(Me._titleVest)

            ' TYPEESTATE is read as an integer and written through CDbl, the same pairing as
            ' PAYSCHEDUL.
            .TYPEESTATE = Me._dbEngine.GetFieldValue_Integer(Me._typeEstate)

            .LNDCEQLOAN = Me.ConvertToBoolean(Me._dbEngine.GetFieldValue_String(Me._lndCeqLoan))

            .OWNCEQSALE = Me.ConvertToBoolean(Me._dbEngine.GetFieldValue_String(Me._ownCeqSale))

            .BASEFILE = Me.ConvertToBoolean(Me._dbEngine.GetFieldValue_String(Me._baseFile))

            .PREVFILENO = Me._dbEngine.GetFieldValue_String(Me._prevFileNo)

            ' FILELOCKED is an ordinary flag column here. IsRecordLocked tests LockTheRecord, not
            ' this column, and no method in this class sets or checks it around a lock.
            .FILELOCKED = Me.ConvertToBoolean(Me._dbEngine.GetFieldValue_String(Me._fileLocked))

            .SETLCHRGS = Me.ConvertToBoolean(Me._dbEngine.GetFieldValue_String(Me._setlChrgs))

            .SETLSIGNER = Me._dbEngine.GetFieldValue_String(Me._setlSigner)

            .LENDCODE = Me._dbEngine.GetFieldValue_String(Me._lendCode)

            .LENDNAME = Me._dbEngine.GetFieldValue_String(Me._lendName)

            .LENDSTRET1 = Me._dbEngine.GetFieldValue_String(Me._lendStret1)

            .LENDSTRET2 = Me._dbEngine.GetFieldValue_String(Me._lendStret2)

            .LENDCITY = Me._dbEngine.GetFieldValue_String(Me._lendCity)

            .LENDSTATE = Me._dbEngine.GetFieldValue_String(Me._lendState)

            .LENDZIP = Me._dbEngine.GetFieldValue_String(Me._lendZip)

            .LENDCOUNTY = Me._dbEngine.GetFieldValue_String(Me._lendCounty)

            .LENDPHONE1 = Me._dbEngine.GetFieldValue_String(Me._lendPhone1)

            .LENDPHEXT1 = Me._dbEngine.GetFieldValue_String(Me._lendPhExt1)

            .LENDPHONE2 = Me._dbEngine.GetFieldValue_String(Me._lendPhone2)

            .LENDPHEXT2 = Me._dbEngine.GetFieldValue_String(Me._lendPhExt2)

            .LENDFAX = Me._dbEngine.GetFieldValue_String(Me._lendFax)

            .LENDCONTCT = Me._dbEngine.GetFieldValue_String(Me._lendContct)

            .LENDEMAIL = Me._dbEngine.GetFieldValue_String(Me._lendEmail)

            .LND2STRET1 = Me._dbEngine.GetFieldValue_String(Me._lnd2Stret1)

            .LND2STRET2 = Me._dbEngine.GetFieldValue_String(Me._lnd2Stret2)

            .LND2CITY = Me._dbEngine.GetFieldValue_String(Me._lnd2City)

            .LND2STATE = Me._dbEngine.GetFieldValue_String(Me._lnd2State)

            .LND2ZIP = Me._dbEngine.GetFieldValue_String(Me._lnd2Zip)

            .LND2COUNTY = Me._dbEngine.GetFieldValue_String(Me._lnd2County)

            .LENDSHNAME = Me._dbEngine.GetFieldValue_String(Me._lendShName)

            .STATEOFINC = Me._dbEngine.GetFieldValue_String(Me._stateOfInc)

            .LENDPAYAT = Me._dbEngine.GetFieldValue_String(Me._lendPayAt)

            .LENDLATPCT = Me._dbEngine.GetFieldValue_Double(Me._lendLatPct)

            ' LENDLATDAY and LENDDAYINS are read as integers, and Set_Field_Values writes them
            ' with CInt to match.
            .LENDLATDAY = Me._dbEngine.GetFieldValue_Integer(Me._lendLatDay)

            .LENDDAYINS = Me._dbEngine.GetFieldValue_Integer(Me._lendDayIns)

            .LENDVACLS = Me.ConvertToBoolean(Me._dbEngine.GetFieldValue_String(Me._lendVaCls))

            .LENDATTACH = Me._dbEngine.GetFieldValue_Memo(Me._lendAttach)

            .LENDTRUSTE = Me._dbEngine.GetFieldValue_Memo(Me._lendTruste)

            .INVTRCODE = Me._dbEngine.GetFieldValue_String(Me._invtrCode)

            .INVTNAME = Me._dbEngine.GetFieldValue_String(Me._invtName)

            .INVTSTRET1 = Me._dbEngine.GetFieldValue_String(Me._invtStret1)

            .INVTSTRET2 = Me._dbEngine.GetFieldValue_String(Me._invtStret2)

            .INVTCITY = Me._dbEngine.GetFieldValue_String(Me._invtCity)

            .INVTSTATE = Me._dbEngine.GetFieldValue_String(Me._invtState)

            .INVTZIP = Me._dbEngine.GetFieldValue_String(Me._invtZip)

            .INVTPHONE1 = Me._dbEngine.GetFieldValue_String(Me._invtPhone1)

            .INVTPHEXT1 = Me._dbEngine.GetFieldValue_String(Me._invtPhExt1)

            .INVTPHONE2 = Me._dbEngine.GetFieldValue_String(Me._invtPhone2)

            .INVTPHEXT2 = Me._dbEngine.GetFieldValue_String(Me._invtPhExt2)

            .INVTFAX = Me._dbEngine.GetFieldValue_String(Me._invtFax)

            .INVTCONTCT = Me._dbEngine.GetFieldValue_String(Me._invtContct)

            .INVTEMAIL = Me._dbEngine.GetFieldValue_String(Me._invtEmail)

            .INT2STRET1 = Me._dbEngine.GetFieldValue_String(Me._int2Stret1)

            .INT2STRET2 = Me._dbEngine.GetFieldValue_String(Me._int2Stret2)

            .INT2CITY = Me._dbEngine.GetFieldValue_String(Me._int2City)

            .INT2STATE = Me._dbEngine.GetFieldValue_String(Me._int2State)

            .INT2ZIP = Me._dbEngine.GetFieldValue_String(Me._int2Zip)

            .REALTYCO1 = Me._dbEngine.GetFieldValue_String(Me._realtyCo1)

            .RLT1NAME = Me._dbEngine.GetFieldValue_String(Me._rlt1Name)

            .RLT1AGTCOD = Me._dbEngine.GetFieldValue_String(Me._rlt1AgtCod)

            .REALTYAGT1 = Me._dbEngine.GetFieldValue_String(Me._realtyAgt1)

            .RLT1STRET1 = Me._dbEngine.GetFieldValue_String(Me._rlt1Stret1)

            .RLT1STRET2 = Me._dbEngine.GetFieldValue_String(Me._rlt1Stret2)

            .RLT1CITY = Me._dbEngine.GetFieldValue_String(Me._rlt1City)

            .RLT1STATE = Me._dbEngine.GetFieldValue_String(Me._rlt1State)

            .RLT1ZIP = Me._dbEngine.GetFieldValue_String(Me._rlt1Zip)

            .RL12STRET1 = Me._dbEngine.GetFieldValue_String(Me._rl12Stret1)

            .RL12STRET2 = Me._dbEngine.GetFieldValue_String(Me._rl12Stret2)

            .RL12CITY = Me._dbEngine.GetFieldValue_String(Me._rl12City)

            .RL12STATE = Me._dbEngine.GetFieldValue_String(Me._rl12State)

            .RL12ZIP = Me._dbEngine.GetFieldValue_String(Me._rl12Zip)

            .RLT1PHONE1 = Me._dbEngine.GetFieldValue_String(Me._rlt1Phone1)

            .RLT1PHEXT1 = Me._dbEngine.GetFieldValue_String(Me._rlt1PhExt1)

            .RLT1PHONE2 = Me._dbEngine.GetFieldValue_String(Me._rlt1Phone2)

            .RLT1PHEXT2 = Me._dbEngine.GetFieldValue_String(Me._rlt1PhExt2)

            .RLT1FAX = Me._dbEngine.GetFieldValue_String(Me._rlt1Fax)

            .RLT1CONTCT = Me._dbEngine.GetFieldValue_String(Me._rlt1Contct)

            .RLT1EMAIL = Me._dbEngine.GetFieldValue_String(Me._rlt1Email)

            .RLT1AGTEML = Me._dbEngine.GetFieldValue_String(Me._rlt1AgtEml)

            .REALTYCO2 = Me._dbEngine.GetFieldValue_String(Me._realtyCo2)

            .RLT2NAME = Me._dbEngine.GetFieldValue_String(Me._rlt2Name)

            .RLT2AGTCOD = Me._dbEngine.GetFieldValue_String(Me._rlt2AgtCod)

            .REALTYAGT2 = Me._dbEngine.GetFieldValue_String(Me._realtyAgt2)

            .RLT2STRET1 = Me._dbEngine.GetFieldValue_String(Me._rlt2Stret1)

            .RLT2STRET2 = Me._dbEngine.GetFieldValue_String(Me._rlt2Stret2)

            .RLT2CITY = Me._dbEngine.GetFieldValue_String(Me._rlt2City)

            .RLT2STATE = Me._dbEngine.GetFieldValue_String(Me._rlt2State)

            .RLT2ZIP = Me._dbEngine.GetFieldValue_String(Me._rlt2Zip)

            .RL22STRET1 = Me._dbEngine.GetFieldValue_String(Me._rl22Stret1)

            .RL22STRET2 = Me._dbEngine.GetFieldValue_String(Me._rl22Stret2)

            .RL22CITY = Me._dbEngine.GetFieldValue_String(Me._rl22City)

            .RL22STATE = Me._dbEngine.GetFieldValue_String(Me._rl22State)

            .RL22ZIP = Me._dbEngine.GetFieldValue_String(Me._rl22Zip)

            .RLT2PHONE1 = Me._dbEngine.GetFieldValue_String(Me._rlt2Phone1)

            .RLT2PHEXT1 = Me._dbEngine.GetFieldValue_String(Me._rlt2PhExt1)

            .RLT2PHONE2 = Me._dbEngine.GetFieldValue_String(Me._rlt2Phone2)

            .RLT2PHEXT2 = Me._dbEngine.GetFieldValue_String(Me._rlt2PhExt2)

            .RLT2FAX = Me._dbEngine.GetFieldValue_String(Me._rlt2Fax)

            .RLT2CONTCT = Me._dbEngine.GetFieldValue_String(Me._rlt2Contct)

            .RLT2EMAIL = Me._dbEngine.GetFieldValue_String(Me._rlt2Email)

            .RLT2AGTEML = Me._dbEngine.GetFieldValue_String(Me._rlt2AgtEml)

            .CUSTCODE = Me._dbEngine.GetFieldValue_String(Me._custCode)

            .CUSTNAME = Me._dbEngine.GetFieldValue_String(Me._custName)

            .CUSTSTRET1 = Me._dbEngine.GetFieldValue_String(Me._custStret1)

            .CUSTSTRET2 = Me._dbEngine.GetFieldValue_String(Me._custStret2)

            .CUSTCITY = Me._dbEngine.GetFieldValue_String(Me._custCity)

            .CUSTSTATE = Me._dbEngine.GetFieldValue_String(Me._custState)

            .CUSTZIP = Me._dbEngine.GetFieldValue_String(Me._custZip)

            .CUSTPHONE1 = Me._dbEngine.GetFieldValue_String(Me._custPhone1)

            .CUSTPHEXT1 = Me._dbEngine.GetFieldValue_String(Me._custPhExt1)

            .CUSTPHONE2 = Me._dbEngine.GetFieldValue_String(Me._custPhone2)

            .CUSTPHEXT2 = Me._dbEngine.GetFieldValue_String(Me._custPhExt2)

            .CUSTFAX = Me._dbEngine.GetFieldValue_String(Me._custFax)

            .CUSTCONTCT = Me._dbEngine.GetFieldValue_String(Me._custContct)

            .CUSTEMAIL = Me._dbEngine.GetFieldValue_String(Me._custEmail)

            .CUT2STRET1 = Me._dbEngine.GetFieldValue_String(Me._cut2Stret1)

            .CUT2STRET2 = Me._dbEngine.GetFieldValue_String(Me._cut2Stret2)

            .CUT2CITY = Me._dbEngine.GetFieldValue_String(Me._cut2City)

            .CUT2STATE = Me._dbEngine.GetFieldValue_String(Me._cut2State)

            .CUT2ZIP = Me._dbEngine.GetFieldValue_String(Me._cut2Zip)

            .AGNTUWRATE = Me._dbEngine.GetFieldValue_Double(Me._agntUwRate)

            .AGNTNUMBER = Me._dbEngine.GetFieldValue_String(Me._agntNumber)

            ' AGNTSEARCH is read as a Double, and when it is not Nothing it is written back
            ' without conversion. Its default in Initialize_Field_Values is 0.
            .AGNTSEARCH = Me._dbEngine.GetFieldValue_Double(Me._agntSearch)

            ' AGNTREMIT defaults to True in Initialize_Field_Values. A blank stored value still
            ' reads as False here.
            .AGNTREMIT = Me.ConvertToBoolean(Me._dbEngine.GetFieldValue_String(Me._agntRemit))

            .SRCHCODE = Me._dbEngine.GetFieldValue_String(Me._srchCode)

            .SRCHNAME = Me._dbEngine.GetFieldValue_String(Me._srchName)

            .SRCHSTRET1 = Me._dbEngine.GetFieldValue_String(Me._srchStret1)

            .SRCHSTRET2 = Me._dbEngine.GetFieldValue_String(Me._srchStret2)

            .SRCHCITY = Me._dbEngine.GetFieldValue_String(Me._srchCity)

            .SRCHSTATE = Me._dbEngine.GetFieldValue_String(Me._srchState)

            .SRCHZIP = Me._dbEngine.GetFieldValue_String(Me._srchZip)

            .SRCHCOUNTY = Me._dbEngine.GetFieldValue_String(Me._srchCounty)

            .SRCHPHONE1 = Me._dbEngine.GetFieldValue_String(Me._srchPhone1)

            .SRCHPHEXT1 = Me._dbEngine.GetFieldValue_String(Me._srchPhExt1)

            .SRCHPHONE2 = Me._dbEngine.GetFieldValue_String(Me._srchPhone2)

            .SRCHPHEXT2 = Me._dbEngine.GetFieldValue_String(Me._srchPhExt2)

            .SRCHFAX = Me._dbEngine.GetFieldValue_String(Me._srchFax)

            .SRCHCONTCT = Me._dbEngine.GetFieldValue_String(Me._srchContct)

            .SRCHEMAIL = Me._dbEngine.GetFieldValue_String(Me._srchEmail)

            .SRH2STRET1 = Me._dbEngine.GetFieldValue_String(Me._srh2Stret1)

            .SRH2STRET2 = Me._dbEngine.GetFieldValue_String(Me._srh2Stret2)

            .SRH2CITY = Me._dbEngine.GetFieldValue_String(Me._srh2City)

            .SRH2STATE = Me._dbEngine.GetFieldValue_String(Me._srh2State)

            .SRH2ZIP = Me._dbEngine.GetFieldValue_String(Me._srh2Zip)

            .SRH2COUNTY = Me._dbEngine.GetFieldValue_String(Me._srh2County)

            .OFFICECODE = Me._dbEngine.GetFieldValue_String(Me._officeCode)

            .ORDERCLASS = Me._dbEngine.GetFieldValue_String(Me._orderClass)

            .ORDERTYPE = Me._dbEngine.GetFieldValue_String(Me._orderType)

            .CUSTCLASS = Me._dbEngine.GetFieldValue_String(Me._custClass)

            work = Me._dbEngine.GetFieldValue_Date(Me._canceledDt)
            If work <> String.Empty Then
               .CANCELEDDT = Date.Parse(work, Globalization.CultureInfo.InvariantCulture)
            End If

            .AGENTCODE = Me._dbEngine.GetFieldValue_String(Me._agentCode)

            ' BSIGNHUD and SSIGNHUD are memo columns as well, so they keep the same memo read and
            ' memo write pairing as the name lists.
            .BSIGNHUD = Me._dbEngine.GetFieldValue_Memo(Me._bSignHud)

            .SSIGNHUD = Me._dbEngine.GetFieldValue_Memo(Me._sSignHud)

            work = Me._dbEngine.GetFieldValue_Date(Me._ordBackDat)
            If work <> String.Empty Then
               .ORDBACKDAT = Date.Parse(work, Globalization.CultureInfo.InvariantCulture)
            End If

            ' ORDBACKTIM defaults to -1 like the other time columns, but here it takes the stored
            ' integer. Set_Field_Values writes it through CInt.
            .ORDBACKTIM = Me._dbEngine.GetFieldValue_Integer(Me._ordBackTim)

            work = Me._dbEngine.GetFieldValue_Date(Me._disburseDt)
            If work <> String.Empty Then
               .DISBURSEDT = Date.Parse(work, Globalization.CultureInfo.InvariantCulture)
            End If

            .REVERSEMTG = Me.ConvertToBoolean(Me._dbEngine.GetFieldValue_String(Me._reverseMtg))

            .REVMTGAMT = Me._dbEngine.GetFieldValue_Double(Me._revMtgAmt)

            ' USENEWHUD is read as an integer. Set_Field_Values writes it on every call with no
            ' Nothing test, so a record built from the defaults stores 0.
            .USENEWHUD = Me._dbEngine.GetFieldValue_Integer(Me._useNewHud)

            .TECHFEE = Me._dbEngine.GetFieldValue_Double(Me._techFee)

            ' TECHAPPLY is the only flag read as a number, and any nonzero value reads as True. It
            ' is written back with CInt on a Boolean, which gives -1 for True and 0 for False, and
            ' -1 reads back as True.
            .TECHAPPLY = Me.ConvertToBoolean(Me._dbEngine.GetFieldValue_Integer(Me._techApply))

            .CPLNAME = Me._dbEngine.GetFieldValue_String(Me._cplName)

            .CPLSTRET1 = Me._dbEngine.GetFieldValue_String(Me._cplStret1)

            .CPLSTRET2 = Me._dbEngine.GetFieldValue_String(Me._cplStret2)

            .CPLCITY = Me._dbEngine.GetFieldValue_String(Me._cplCity)

            .CPLSTATE = Me._dbEngine.GetFieldValue_String(Me._cplState)

            .CPLZIP = Me._dbEngine.GetFieldValue_String(Me._cplZip)

            ' ISUPDATED uses the string test. A stored "T" or "t" reads as True, and anything
            ' else, including a blank column, reads as False, even though the default is True.
            .ISUPDATED = Me.ConvertToBoolean(Me._dbEngine.GetFieldValue_String(Me._isUpdated))

            .INTEGRATED = Me.ConvertToBoolean(Me._dbEngine.GetFieldValue_String(Me._integrated))

            .DISCPOINTS = Me._dbEngine.GetFieldValue_Double(Me._discPoints)

            .APPRSPROP = Me._dbEngine.GetFieldValue_Double(Me._apprsProp)

            .FLIPCASH = Me.ConvertToBoolean(Me._dbEngine.GetFieldValue_String(Me._flipCash))

         End With

      Catch ex As Exception
         ' Errors are shown in a message box and then rethrown, so a partly filled record is
         ' never returned. Since entItem starts as a new object, this function never returns
         ' Nothing.
         If ex.InnerException IsNot Nothing Then
            ' When the failure wraps another exception, only the inner exception's text, with its
            ' stack trace, is shown. The outer exception is still the one rethrown below.
            MsgBox(ex.InnerException.ToString())
         Else
            MsgBox(ex.ToString())
         End If
         Throw
      End Try

      ' This line is reached only after every column above has been read without error.
      Return entItem
   End Function
   ''' <summary>
   ''' Copies entItem into the engine's current record buffer one column at a time. It does not
   ''' position, lock, add or commit anything itself. Callers must first lock a record found by
   ''' SeekDatabase, as UpdateRecord does, or call AddRecordStart, and they follow it with
   ''' UnlockTheRecord or AddRecordFinish. The FILENO property of entItem is never used; only the
   ''' fileNo parameter reaches that column.
   ''' </summary>
   Private Sub Set_Field_Values(ByVal entItem As ccLink.CCMASTER, ByVal fileNo As String)

      ' Errors are shown with MsgBox and then rethrown, so the caller does not go on to
      ' AddRecordFinish or UnlockTheRecord after a failed field write.
      Try

         With entItem

            ' The file number is stored upper-cased, which is why every lookup in this class
            ' upper-cases its key. An empty fileNo skips the FILENO write, so the column keeps
            ' whatever the engine already holds for it.
            fileNo = fileNo.ToUpper

            ' Example: fileNo "ab12" is stored as "AB12". A later GetRecord("Ab12") upper-cases
            ' its argument to the same "AB12", so the seek finds the record.
            If fileNo <> String.Empty Then
               _dbEngine.SetFieldValue(Me._fileNo, fileNo.ToUpper)
            End If

            _dbEngine.SetFieldValue(Me._trackName, .TRACKNAME)

            _dbEngine.SetFieldValue(Me._cBankCode, .CBANKCODE)

            _dbEngine.SetFieldValue(Me._setlAgent, .SETLAGENT)

            _dbEngine.SetFieldValue(Me._setlStreet, .SETLSTREET)

            _dbEngine.SetFieldValue(Me._setlCitySt, .SETLCITYST)

            _dbEngine.SetFieldValue(Me._setlCounty, .SETLCOUNTY)

            _dbEngine.SetFieldValue(Me._setlPhone, .SETLPHONE)

            _dbEngine.SetFieldValue(Me._setlSigner, .SETLSIGNER)

            _dbEngine.SetFieldValue(Me._bNames, .BNAMES, Enums.FieldType.Memo)

            _dbEngine.SetFieldValue(Me._bNamesAka, .BNAMESAKA, Enums.FieldType.Memo)

            _dbEngine.SetFieldValue(Me._bProAcknow, .BPROACKNOW)

            _dbEngine.SetFieldValue(Me._sNames, .SNAMES, Enums.FieldType.Memo)

            _dbEngine.SetFieldValue(Me._sNamesAka, .SNAMESAKA, Enums.FieldType.Memo)

            _dbEngine.SetFieldValue(Me._sProAcknow, .SPROACKNOW)

            ' Dates that are Nothing are skipped, so on an update the stored date stays. Dates are
            ' written as text in MM/dd/yyyy form, with a two-digit month first, then a two-digit
            ' day and a four-digit year, together with FieldType.Dates.
            If .ORDMADEDAT IsNot Nothing Then
               ' CDate unwraps the nullable value. The format keeps only month, day and year, so
               ' any time of day held in the property is not stored by this write.
               _dbEngine.SetFieldValue(Me._ordMadeDat, CDate(.ORDMADEDAT).ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
            End If

            ' The -1 default from Initialize_Field_Values is not Nothing. A record built from the
            ' defaults is therefore stored with -1 in the time columns unless the caller sets
            ' them.
            If .ORDMADETIM IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._ordMadeTim, .ORDMADETIM)
            End If
            Console.WriteLine(entItem.DUEBACKDAT)
            If .DUEBACKDAT IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._dueBackDat, CDate(.DUEBACKDAT).ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
            End If

            If .DUEBACKTIM IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._dueBackTim, .DUEBACKTIM)
            End If

            ' This matches the read side: an empty status is stored as "O". The assignment also
            ' changes the FILESTATUS of the object the caller passed in.
            If .FILESTATUS = String.Empty Then
               .FILESTATUS = "O"
            End If
            _dbEngine.SetFieldValue(Me._fileStatus, .FILESTATUS)

            ' CLOSETYPE defaults to 2 and is written whenever it is not Nothing, so a record built
            ' from the defaults is stored with 2.
            If .CLOSETYPE IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._closeType, .CLOSETYPE)
            End If

            _dbEngine.SetFieldValue(Me._fhaVaCasNo, .FHAVACASNO)

            If .REFINANCE IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._refinance, CStr(.REFINANCE))
            End If

            ' Flag columns hold "T" or "F". Nothing is written as "F", so an unset flag and a
            ' false flag cannot be told apart when read back.
            If .INSURED IsNot Nothing Then
               If .INSURED = True Then
                  _dbEngine.SetFieldValue(Me._insured, "T")
               Else
                  _dbEngine.SetFieldValue(Me._insured, "F")
               End If
            Else
               _dbEngine.SetFieldValue(Me._insured, "F")
            End If
            If .DAYSELLER IsNot Nothing Then
               If .DAYSELLER = True Then
                  _dbEngine.SetFieldValue(Me._daySeller, "T")
               Else
                  _dbEngine.SetFieldValue(Me._daySeller, "F")
               End If
            Else
               _dbEngine.SetFieldValue(Me._daySeller, "F")
            End If

            If .TOINCLUSIV IsNot Nothing Then
               If .TOINCLUSIV = True Then
                  _dbEngine.SetFieldValue(Me._toInclusiv, "T")
               Else
                  _dbEngine.SetFieldValue(Me._toInclusiv, "F")
               End If
            Else
               _dbEngine.SetFieldValue(Me._toInclusiv, "F")
            End If

            ' ORDTAKENBY is skipped when Nothing, so an update keeps the stored number. Its text
            ' partner SORDTAKENB, a few lines below, is always written, even when empty.
            If .ORDTAKENBY IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._ordTakenBy, .ORDTAKENBY)
            End If

            _dbEngine.SetFieldValue(Me._sOrdTakenB, .SORDTAKENB)

            If .ORDMKTREP IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._ordMktRep, .ORDMKTREP)
            End If

            _dbEngine.SetFieldValue(Me._srdMktRe, .SRDMKTRE)

            If .TITLEOPER IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._titleOper, .TITLEOPER)
            End If

            _dbEngine.SetFieldValue(Me._sitleOpe, .SITLEOPE)

            _dbEngine.SetFieldValue(Me._closeOfcr, .CLOSEOFCR)

            _dbEngine.SetFieldValue(Me._closePrep, .CLOSEPREP)

            ' CLOSEDATE is skipped when Nothing. AddRecord and UpdateRecord's insert path copy it
            ' from entData, so a caller with no close date gets no CLOSEDATE write, and
            ' GetRecordsByFileStatus then leaves that file out of any date range.
            If .CLOSEDATE IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._closeDate, CDate(.CLOSEDATE).ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
            End If

            If .CLOSETIME IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._closeTime, .CLOSETIME)
            End If

            ' The nullable amounts from here on are written only when set. On the update path an
            ' unset amount therefore keeps its stored value instead of being written as zero.
            If .LOANAMOUNT IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._loanAmount, CDbl(.LOANAMOUNT))
            End If
            If .SALESPRICE IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._salesPrice, .SALESPRICE)
            End If
            If .ASMPAMOUNT IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._asmpAmount, .ASMPAMOUNT)
            End If
            If .EQTYAMOUNT IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._eqtyAmount, .EQTYAMOUNT)
            End If
            If .INTRATE IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._intRate, .INTRATE)
            End If

            If .LOANYEARS IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._loanYears, .LOANYEARS)
            End If

            If .LOANMONTHS IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._loanMonths, .LOANMONTHS)
            End If

            If .PIINITIAL IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._piInitial, .PIINITIAL)
            End If
            If .PIADJMENT IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._piAdjment, .PIADJMENT)
            End If


            ' The remaining date columns follow the ORDMADEDAT pattern. CDate unwraps the value,
            ' the MM/dd/yyyy text carries no time, and Nothing leaves the column untouched.
            If .FSTPAYDATE IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._fstPayDate, CDate(.FSTPAYDATE).ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
            End If

            If .MATURDATE IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._maturDate, CDate(.MATURDATE).ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
            End If

            If .RECSNDATE IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._recsnDate, CDate(.RECSNDATE).ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
            End If

            If .INTBEGDATE IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._intBegDate, CDate(.INTBEGDATE).ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
            End If

            If .PAYSCHEDUL IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._paySchedul, CDbl(.PAYSCHEDUL))
            End If

            If .PMTADJMENT IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._pmtAdjment, .PMTADJMENT)
            End If

            If .INTERTYPE IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._interType, .INTERTYPE)
            End If

            ' INTERDAYYR defaults to 365 and is written whenever it is not Nothing.
            If .INTERDAYYR IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._interDayYr, .INTERDAYYR)
            End If

            If .INTERFMDAT IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._interFmDat, CDate(.INTERFMDAT).ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
            End If

            If .INTERTODAT IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._interToDat, CDate(.INTERTODAT).ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
            End If

            If .INTERPERDY IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._interPerDy, .INTERPERDY)
            End If
            If .INTINTERST IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._intInterst, .INTINTERST)
            End If
            If .TOTCOMBASE IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._totComBase, .TOTCOMBASE)
            End If
            If .TOTCOMPCT IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._totComPct, .TOTCOMPCT)
            End If
            If .TOTCOMAMT IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._totComAmt, .TOTCOMAMT)
            End If

            If .MLSFEE IsNot Nothing Then
               If .MLSFEE = True Then
                  _dbEngine.SetFieldValue(Me._mlsFee, "T")
               Else
                  _dbEngine.SetFieldValue(Me._mlsFee, "F")
               End If
            Else
               _dbEngine.SetFieldValue(Me._mlsFee, "F")
            End If
            If .MLSFEEAMT IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._mlsFeeAmt, .MLSFEEAMT)
            End If
            If .MLSFEEPER IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._mlsFeePer, .MLSFEEPER)
            End If
            If .MLSFEETOT IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._mlsFeeTot, .MLSFEETOT)
            End If

            ' MLSFEERED is a text column even though it sits among the MLS fee numbers, so it has
            ' no Nothing test and is written on every call.
            _dbEngine.SetFieldValue(Me._mlsFeeRed, .MLSFEERED)

            If .CUSHIONAMT IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._cushionAmt, .CUSHIONAMT)
            End If

            ' UWCODE, UWSTUSE and UWAREA are always written. UWNAME has no column in this class,
            ' so whatever a caller puts in it is never stored.
            _dbEngine.SetFieldValue(Me._uwCode, .UWCODE)

            _dbEngine.SetFieldValue(Me._uwStUse, .UWSTUSE)

            _dbEngine.SetFieldValue(Me._uwArea, .UWAREA)

            _dbEngine.SetFieldValue(Me._batchId, .BATCHID)

            _dbEngine.SetFieldValue(Me._agntCode, .AGNTCODE)

            _dbEngine.SetFieldValue(Me._lendInsure, .LENDINSURE, Enums.FieldType.Memo)

            _dbEngine.SetFieldValue(Me._lendAttmnt, .LENDATTMNT, Enums.FieldType.Memo)

            _dbEngine.SetFieldValue(Me._titleVest, .TITLEVEST, Enums.FieldType.Memo)

            If .TYPEESTATE IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._typeEstate, CDbl(.TYPEESTATE))
            End If

            If .LNDCEQLOAN IsNot Nothing Then
               If .LNDCEQLOAN = True Then
                  _dbEngine.SetFieldValue(Me._lndCeqLoan, "T")
               Else
                  _dbEngine.SetFieldValue(Me._lndCeqLoan, "F")
               End If
            Else
               _dbEngine.SetFieldValue(Me._lndCeqLoan, "F")
            End If
            If .OWNCEQSALE IsNot Nothing Then
               If .OWNCEQSALE = True Then
                  _dbEngine.SetFieldValue(Me._ownCeqSale, "T")
               Else
                  _dbEngine.SetFieldValue(Me._ownCeqSale, "F")
               End If
            Else
               _dbEngine.SetFieldValue(Me._ownCeqSale, "F")
            End If

            If .BASEFILE IsNot Nothing Then
               If .BASEFILE = True Then
                  _dbEngine.SetFieldValue(Me._baseFile, "T")
               Else
                  _dbEngine.SetFieldValue(Me._baseFile, "F")
               End If
            Else
               _dbEngine.SetFieldValue(Me._baseFile, "F")
            End If

            ' PREVFILENO is plain text written as given. Unlike the FILENO write above, it is not
            ' upper-cased.
            _dbEngine.SetFieldValue(Me._prevFileNo, .PREVFILENO)

            _dbEngine.SetFieldValue(Me._bNamesJoin, .BNAMESJOIN, Enums.FieldType.Memo)

            _dbEngine.SetFieldValue(Me._sNamesJoin, .SNAMESJOIN, Enums.FieldType.Memo)

            If .FILELOCKED IsNot Nothing Then
               If .FILELOCKED = True Then
                  _dbEngine.SetFieldValue(Me._fileLocked, "T")
               Else
                  _dbEngine.SetFieldValue(Me._fileLocked, "F")
               End If
            Else
               _dbEngine.SetFieldValue(Me._fileLocked, "F")
            End If
            If .SETLCHRGS IsNot Nothing Then
               If .SETLCHRGS = True Then
                  _dbEngine.SetFieldValue(Me._setlChrgs, "T")
               Else
                  _dbEngine.SetFieldValue(Me._setlChrgs, "F")
               End If
            Else
               _dbEngine.SetFieldValue(Me._setlChrgs, "F")
            End If

            _dbEngine.SetFieldValue(Me._lendCode, .LENDCODE)

            ' LOANNO is written on every call. It is not one of the fields AddRecord copies from
            ' entData, so a newly created file takes its LOANNO from the base record.
            _dbEngine.SetFieldValue(Me._loanNo, .LOANNO)

            _dbEngine.SetFieldValue(Me._lendName, .LENDNAME)

            _dbEngine.SetFieldValue(Me._lendStret1, .LENDSTRET1)

            _dbEngine.SetFieldValue(Me._lendStret2, .LENDSTRET2)

            _dbEngine.SetFieldValue(Me._lendCity, .LENDCITY)

            _dbEngine.SetFieldValue(Me._lendState, .LENDSTATE)

            _dbEngine.SetFieldValue(Me._lendZip, .LENDZIP)

            _dbEngine.SetFieldValue(Me._lendCounty, .LENDCOUNTY)

            _dbEngine.SetFieldValue(Me._lendPhone1, .LENDPHONE1)

            _dbEngine.SetFieldValue(Me._lendPhExt1, .LENDPHEXT1)

            _dbEngine.SetFieldValue(Me._lendPhone2, .LENDPHONE2)

            _dbEngine.SetFieldValue(Me._lendPhExt2, .LENDPHEXT2)

            _dbEngine.SetFieldValue(Me._lendFax, .LENDFAX)

            _dbEngine.SetFieldValue(Me._lendContct, .LENDCONTCT)

            _dbEngine.SetFieldValue(Me._lendEmail, .LENDEMAIL)

            _dbEngine.SetFieldValue(Me._lnd2Stret1, .LND2STRET1)

            _dbEngine.SetFieldValue(Me._lnd2Stret2, .LND2STRET2)

            _dbEngine.SetFieldValue(Me._lnd2City, .LND2CITY)

            _dbEngine.SetFieldValue(Me._lnd2State, .LND2STATE)

            _dbEngine.SetFieldValue(Me._lnd2Zip, .LND2ZIP)

            _dbEngine.SetFieldValue(Me._lnd2County, .LND2COUNTY)

            _dbEngine.SetFieldValue(Me._lendShName, .LENDSHNAME)

            _dbEngine.SetFieldValue(Me._stateOfInc, .STATEOFINC)

            _dbEngine.SetFieldValue(Me._lendPayAt, .LENDPAYAT)

            If .LENDLATPCT IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._lendLatPct, .LENDLATPCT)
            End If

            ' LENDLATDAY and LENDDAYINS pass through CInt for the write, matching the
            ' GetFieldValue_Integer reads in Get_Field_Values.
            If .LENDLATDAY IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._lendLatDay, CInt(.LENDLATDAY))
            End If

            If .LENDDAYINS IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._lendDayIns, CInt(.LENDDAYINS))
            End If

            If .LENDVACLS IsNot Nothing Then
               If .LENDVACLS = True Then
                  _dbEngine.SetFieldValue(Me._lendVaCls, "T")
               Else
                  _dbEngine.SetFieldValue(Me._lendVaCls, "F")
               End If
            Else
               _dbEngine.SetFieldValue(Me._lendVaCls, "F")
            End If

            _dbEngine.SetFieldValue(Me._lendAttach, .LENDATTACH, Enums.FieldType.Memo)

            _dbEngine.SetFieldValue(Me._lendTruste, .LENDTRUSTE, Enums.FieldType.Memo)

            ' None of the INVT, INT2, SRCH or SRH2 fields are in the copy lists of AddRecord and
            ' UpdateRecord, so on a new file they are all written from the base record's values.
            _dbEngine.SetFieldValue(Me._invtrCode, .INVTRCODE)

            _dbEngine.SetFieldValue(Me._invtName, .INVTNAME)

            _dbEngine.SetFieldValue(Me._invtStret1, .INVTSTRET1)

            _dbEngine.SetFieldValue(Me._invtStret2, .INVTSTRET2)

            _dbEngine.SetFieldValue(Me._invtCity, .INVTCITY)

            _dbEngine.SetFieldValue(Me._invtState, .INVTSTATE)

            _dbEngine.SetFieldValue(Me._invtZip, .INVTZIP)

            _dbEngine.SetFieldValue(Me._invtPhone1, .INVTPHONE1)

            _dbEngine.SetFieldValue(Me._invtPhExt1, .INVTPHEXT1)

            _dbEngine.SetFieldValue(Me._invtPhone2, .INVTPHONE2)

            _dbEngine.SetFieldValue(Me._invtPhExt2, .INVTPHEXT2)

            _dbEngine.SetFieldValue(Me._invtFax, .INVTFAX)

            _dbEngine.SetFieldValue(Me._invtContct, .INVTCONTCT)

            _dbEngine.SetFieldValue(Me._invtEmail, .INVTEMAIL)

            _dbEngine.SetFieldValue(Me._int2Stret1, .INT2STRET1)

            _dbEngine.SetFieldValue(Me._int2Stret2, .INT2STRET2)

            _dbEngine.SetFieldValue(Me._int2City, .INT2CITY)

            _dbEngine.SetFieldValue(Me._int2State, .INT2STATE)

            _dbEngine.SetFieldValue(Me._int2Zip, .INT2ZIP)

            _dbEngine.SetFieldValue(Me._srchCode, .SRCHCODE)

            _dbEngine.SetFieldValue(Me._srchName, .SRCHNAME)

            _dbEngine.SetFieldValue(Me._srchStret1, .SRCHSTRET1)

            _dbEngine.SetFieldValue(Me._srchStret2, .SRCHSTRET2)

            _dbEngine.SetFieldValue(Me._srchCity, .SRCHCITY)

            _dbEngine.SetFieldValue(Me._srchState, .SRCHSTATE)

            _dbEngine.SetFieldValue(Me._srchZip, .SRCHZIP)

            _dbEngine.SetFieldValue(Me._srchCounty, .SRCHCOUNTY)

            _dbEngine.SetFieldValue(Me._srchPhone1, .SRCHPHONE1)

            _dbEngine.SetFieldValue(Me._srchPhExt1, .SRCHPHEXT1)

            _dbEngine.SetFieldValue(Me._srchPhone2, .SRCHPHONE2)

            _dbEngine.SetFieldValue(Me._srchPhExt2, .SRCHPHEXT2)

            _dbEngine.SetFieldValue(Me._srchFax, .SRCHFAX)

            _dbEngine.SetFieldValue(Me._srchContct, .SRCHCONTCT)

            _dbEngine.SetFieldValue(Me._srchEmail, .SRCHEMAIL)

            _dbEngine.SetFieldValue(Me._srh2Stret1, .SRH2STRET1)

            _dbEngine.SetFieldValue(Me._srh2Stret2, .SRH2STRET2)

            _dbEngine.SetFieldValue(Me._srh2City, .SRH2CITY)

            _dbEngine.SetFieldValue(Me._srh2State, .SRH2STATE)

            _dbEngine.SetFieldValue(Me._srh2Zip, .SRH2ZIP)

            _dbEngine.SetFieldValue(Me._srh2County, .SRH2COUNTY)

            ' The CUST and CUT2 fields are likewise not copied from entData on insert, so a new
            ' file takes them from the base record, while an update writes the caller's values.
            _dbEngine.SetFieldValue(Me._custCode, .CUSTCODE)

            _dbEngine.SetFieldValue(Me._orderedBy, .ORDEREDBY)

            _dbEngine.SetFieldValue(Me._ordByCode, .ORDBYCODE)

            _dbEngine.SetFieldValue(Me._agntFileNo, .AGNTFILENO)

            _dbEngine.SetFieldValue(Me._custName, .CUSTNAME)

            _dbEngine.SetFieldValue(Me._custStret1, .CUSTSTRET1)

            _dbEngine.SetFieldValue(Me._custStret2, .CUSTSTRET2)

            _dbEngine.SetFieldValue(Me._custCity, .CUSTCITY)

            _dbEngine.SetFieldValue(Me._custState, .CUSTSTATE)

            _dbEngine.SetFieldValue(Me._custZip, .CUSTZIP)

            _dbEngine.SetFieldValue(Me._custPhone1, .CUSTPHONE1)

            _dbEngine.SetFieldValue(Me._custPhExt1, .CUSTPHEXT1)

            _dbEngine.SetFieldValue(Me._custPhone2, .CUSTPHONE2)

            _dbEngine.SetFieldValue(Me._custPhExt2, .CUSTPHEXT2)

            _dbEngine.SetFieldValue(Me._custFax, .CUSTFAX)

            _dbEngine.SetFieldValue(Me._custContct, .CUSTCONTCT)

            _dbEngine.SetFieldValue(Me._custEmail, .CUSTEMAIL)

            _dbEngine.SetFieldValue(Me._cut2Stret1, .CUT2STRET1)

            _dbEngine.SetFieldValue(Me._cut2Stret2, .CUT2STRET2)

            _dbEngine.SetFieldValue(Me._cut2City, .CUT2CITY)

            _dbEngine.SetFieldValue(Me._cut2State, .CUT2STATE)

            _dbEngine.SetFieldValue(Me._cut2Zip, .CUT2ZIP)

            If .AGNTUWRATE IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._agntUwRate, .AGNTUWRATE)
            End If

            _dbEngine.SetFieldValue(Me._agntNumber, .AGNTNUMBER)

            If .AGNTSEARCH IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._agntSearch, .AGNTSEARCH)
            End If

            ' AGNTREMIT defaults to True, but a Nothing value is written as "F" like every other
            ' flag.
            If .AGNTREMIT IsNot Nothing Then
               If .AGNTREMIT = True Then
                  _dbEngine.SetFieldValue(Me._agntRemit, "T")
               Else
                  _dbEngine.SetFieldValue(Me._agntRemit, "F")
               End If
            Else
               _dbEngine.SetFieldValue(Me._agntRemit, "F")
            End If

            _dbEngine.SetFieldValue(Me._realtyCo1, .REALTYCO1)

            _dbEngine.SetFieldValue(Me._rlt1Name, .RLT1NAME)

            _dbEngine.SetFieldValue(Me._rlt1AgtCod, .RLT1AGTCOD)

            _dbEngine.SetFieldValue(Me._realtyAgt1, .REALTYAGT1)

            _dbEngine.SetFieldValue(Me._rlt1Stret1, .RLT1STRET1)

            _dbEngine.SetFieldValue(Me._rlt1Stret2, .RLT1STRET2)

            _dbEngine.SetFieldValue(Me._rlt1City, .RLT1CITY)

            _dbEngine.SetFieldValue(Me._rlt1State, .RLT1STATE)

            _dbEngine.SetFieldValue(Me._rlt1Zip, .RLT1ZIP)

            _dbEngine.SetFieldValue(Me._rlt1Phone1, .RLT1PHONE1)

            _dbEngine.SetFieldValue(Me._rlt1PhExt1, .RLT1PHEXT1)

            _dbEngine.SetFieldValue(Me._rlt1Phone2, .RLT1PHONE2)

            _dbEngine.SetFieldValue(Me._rlt1PhExt2, .RLT1PHEXT2)

            _dbEngine.SetFieldValue(Me._rlt1Fax, .RLT1FAX)

            _dbEngine.SetFieldValue(Me._rlt1Contct, .RLT1CONTCT)

            _dbEngine.SetFieldValue(Me._rlt1Email, .RLT1EMAIL)

            _dbEngine.SetFieldValue(Me._rlt1AgtEml, .RLT1AGTEML)

            _dbEngine.SetFieldValue(Me._rl12Stret1, .RL12STRET1)

            _dbEngine.SetFieldValue(Me._rl12Stret2, .RL12STRET2)

            _dbEngine.SetFieldValue(Me._rl12City, .RL12CITY)

            _dbEngine.SetFieldValue(Me._rl12State, .RL12STATE)

            _dbEngine.SetFieldValue(Me._rl12Zip, .RL12ZIP)

            _dbEngine.SetFieldValue(Me._realtyCo2, .REALTYCO2)

            _dbEngine.SetFieldValue(Me._rlt2Name, .RLT2NAME)

            _dbEngine.SetFieldValue(Me._rlt2AgtCod, .RLT2AGTCOD)

            _dbEngine.SetFieldValue(Me._realtyAgt2, .REALTYAGT2)

            _dbEngine.SetFieldValue(Me._rlt2Stret1, .RLT2STRET1)

            _dbEngine.SetFieldValue(Me._rlt2Stret2, .RLT2STRET2)

            _dbEngine.SetFieldValue(Me._rlt2City, .RLT2CITY)

            _dbEngine.SetFieldValue(Me._rlt2State, .RLT2STATE)

            _dbEngine.SetFieldValue(Me._rlt2Zip, .RLT2ZIP)

            _dbEngine.SetFieldValue(Me._rlt2Phone1, .RLT2PHONE1)

            _dbEngine.SetFieldValue(Me._rlt2PhExt1, .RLT2PHEXT1)

            _dbEngine.SetFieldValue(Me._rlt2Phone2, .RLT2PHONE2)

            _dbEngine.SetFieldValue(Me._rlt2PhExt2, .RLT2PHEXT2)

            _dbEngine.SetFieldValue(Me._rlt2Fax, .RLT2FAX)

            _dbEngine.SetFieldValue(Me._rlt2Contct, .RLT2CONTCT)

            _dbEngine.SetFieldValue(Me._rlt2Email, .RLT2EMAIL)

            _dbEngine.SetFieldValue(Me._rlt2AgtEml, .RLT2AGTEML)

            _dbEngine.SetFieldValue(Me._rl22Stret1, .RL22STRET1)

            _dbEngine.SetFieldValue(Me._rl22Stret2, .RL22STRET2)

            _dbEngine.SetFieldValue(Me._rl22City, .RL22CITY)

            _dbEngine.SetFieldValue(Me._rl22State, .RL22STATE)

            _dbEngine.SetFieldValue(Me._rl22Zip, .RL22ZIP)

            ' OFFICECODE, ORDERCLASS, ORDERTYPE and CUSTCLASS are plain text and always written.
            ' On insert they come from the base record because the copy lists leave them out.
            _dbEngine.SetFieldValue(Me._officeCode, .OFFICECODE)

            _dbEngine.SetFieldValue(Me._orderClass, .ORDERCLASS)

            _dbEngine.SetFieldValue(Me._orderType, .ORDERTYPE)

            _dbEngine.SetFieldValue(Me._custClass, .CUSTCLASS)

            If .CANCELEDDT IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._canceledDt, CDate(.CANCELEDDT).ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
            End If

            _dbEngine.SetFieldValue(Me._agentCode, .AGENTCODE)

            _dbEngine.SetFieldValue(Me._bSignHud, .BSIGNHUD, Enums.FieldType.Memo)

            _dbEngine.SetFieldValue(Me._sSignHud, .SSIGNHUD, Enums.FieldType.Memo)

            If .ORDBACKDAT IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._ordBackDat, CDate(.ORDBACKDAT).ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
            End If

            If .ORDBACKTIM IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._ordBackTim, CInt(.ORDBACKTIM))
            End If

            If .DISBURSEDT IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._disburseDt, CDate(.DISBURSEDT).ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
            End If

            If .REVERSEMTG IsNot Nothing Then
               If .REVERSEMTG = True Then
                  _dbEngine.SetFieldValue(Me._reverseMtg, "T")
               Else
                  _dbEngine.SetFieldValue(Me._reverseMtg, "F")
               End If
            Else
               _dbEngine.SetFieldValue(Me._reverseMtg, "F")
            End If

            If .REVMTGAMT IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._revMtgAmt, .REVMTGAMT)
            End If

            _dbEngine.SetFieldValue(Me._useNewHud, .USENEWHUD)

            If .TECHFEE IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._techFee, .TECHFEE)
            End If

            If .TECHAPPLY IsNot Nothing Then
               ' CInt of True is -1, so TECHAPPLY is stored as -1 or 0. The integer overload of
               ' ConvertToBoolean reads any nonzero value as True.
               _dbEngine.SetFieldValue(Me._techApply, CInt(.TECHAPPLY))
            End If

            _dbEngine.SetFieldValue(Me._cplName, .CPLNAME)

            _dbEngine.SetFieldValue(Me._cplStret1, .CPLSTRET1)

            _dbEngine.SetFieldValue(Me._cplStret2, .CPLSTRET2)

            _dbEngine.SetFieldValue(Me._cplCity, .CPLCITY)

            _dbEngine.SetFieldValue(Me._cplState, .CPLSTATE)

            _dbEngine.SetFieldValue(Me._cplZip, .CPLZIP)

            If .APPRSPROP IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._apprsProp, .APPRSPROP)
            End If
            If .DISCPOINTS IsNot Nothing Then
               _dbEngine.SetFieldValue(Me._discPoints, .DISCPOINTS)
            End If

            If .INTEGRATED IsNot Nothing Then
               If .INTEGRATED = True Then
                  _dbEngine.SetFieldValue(Me._integrated, "T")
               Else
                  _dbEngine.SetFieldValue(Me._integrated, "F")
               End If
            Else
               _dbEngine.SetFieldValue(Me._integrated, "F")
            End If
            ' ISUPDATED defaults to True in Initialize_Field_Values, so a record built from the
            ' defaults is stored with "T".
            If .ISUPDATED Then
               ' ISUPDATED is tested directly rather than with IsNot Nothing. A True value writes
               ' "T", and any other value takes the Else branch and writes "F".
               _dbEngine.SetFieldValue(Me._isUpdated, "T")
            Else
               _dbEngine.SetFieldValue(Me._isUpdated, "F")
            End If

            If .FLIPCASH IsNot Nothing Then
               If .FLIPCASH = True Then
                  _dbEngine.SetFieldValue(Me._flipCash, "T")
               Else
                  _dbEngine.SetFieldValue(Me._flipCash, "F")
               End If
            Else
               _dbEngine.SetFieldValue(Me._flipCash, "F")
            End If

         End With

      Catch ex As Exception
         ' Only ex.Message is shown here, unlike the full text that Get_Field_Values shows. The
         ' rethrow passes the original exception on to AddRecord or UpdateRecord, whose Finally
         ' closes the table.
         MsgBox(ex.Message)
         Throw
      End Try

   End Sub

   ''' <summary>
   ''' Adds a record for fileNo and returns True only when AddRecordFinish succeeds. It returns
   ''' False when the table cannot be opened or AddRecordStart fails, and it rethrows engine
   ''' exceptions after the table is closed.
   ''' </summary>
   Public Function AddRecord(ByVal entData As ccLink.CCMASTER, ByVal fileNo As String) As Boolean
      ' The result stays False on every path except a successful AddRecordFinish.
      Dim success As Boolean = False
      ' entMaster stays Nothing unless the base record is found, and that Nothing is what selects
      ' the fallback to entData below.
      Dim entMaster As ccLink.CCMASTER = Nothing

      Try
         ' The file number is upper-cased once. That value is used both for the overlay's FILENO
         ' and for the FILENO column write, so the stored key matches the upper-cased seeks of the
         ' other methods.
         fileNo = fileNo.ToUpper

         ' Unlike UpdateRecord, this method never seeks fileNo itself, so it does not check
         ' whether a record with that file number already exists before adding one.
         If Me.OpenDatabase = True Then
            ' FILENO must be the active tag, because the SeekDatabase below is given the FILENO
            ' column pointer and a file-number key.
            _dbEngine.SelectTag(Me._ccMaster, "FILENO")

            ' Before a new record is built, the record stored under this fixed file number is
            ' read. If it is found, it becomes the base of the new record. Only the fields copied
            ' in the With block below come from entData; every other column, such as LENDSTRET2,
            ' the realtor fax numbers and every date except CLOSEDATE, is taken from that stored
            ' record.
            Me._retCode = _dbEngine.SeekDatabase(Me._ccMaster, Me._fileNo, "00000000000000")
            If Me._retCode = DbRoutines.RetCode.Success Then
               ' The base record is read into a new object. Only that copy is overlaid and written
               ' as a new record, so the stored base record itself is not changed.
               entMaster = Me.Get_Field_Values
            End If
            ' If the base record is missing, the caller's entData is written unchanged.
            ' Get_Field_Values never returns Nothing, so entMaster is Nothing here only when the
            ' seek failed.
            If entMaster Is Nothing Then
               ' In this branch the caller's own object is written, so the FILESTATUS defaulting
               ' in Set_Field_Values lands on entData itself rather than on a copy.
               entMaster = entData     ' No Name, Address, etc.  Create record with just close date, failed date, etc.
            Else
               With entMaster
                  ' UpdateRecord repeats this field list. A field added to one list must also be
                  ' added to the other, or records created through the two paths will differ.
                  ' Set_Field_Values writes the fileNo argument to the FILENO column, not this
                  ' property.
                  .FILENO = fileNo.ToUpper

                  ' Each assignment replaces the base value even when entData's value is Nothing
                  ' or empty. A Nothing CLOSEDATE means Set_Field_Values writes no CLOSEDATE,
                  ' while an empty LENDNAME is written and leaves that column blank on the new
                  ' record.
                  .CLOSEDATE = entData.CLOSEDATE
                  .REFINANCE = entData.REFINANCE
                  .LOANAMOUNT = entData.LOANAMOUNT
                  .SALESPRICE = entData.SALESPRICE
                  .CLOSETYPE = entData.CLOSETYPE
                  .AGNTFILENO = entData.AGNTFILENO

                  ' The six BNAMES and SNAMES memo fields are copied as a set, so none of them
                  ' keeps its value from the base record.
                  .BNAMES = entData.BNAMES
                  .BNAMESAKA = entData.BNAMESAKA
                  .BNAMESJOIN = entData.BNAMESJOIN
                  .SNAMES = entData.SNAMES
                  .SNAMESAKA = entData.SNAMESAKA
                  .SNAMESJOIN = entData.SNAMESJOIN

                  ' Only eight lender fields are copied here. Others, such as LENDCODE, LENDFAX,
                  ' LENDCOUNTY and the LND2 address, stay as they are in the base record.
                  .LENDNAME = entData.LENDNAME
                  .LENDSTRET1 = entData.LENDSTRET1
                  .LENDCITY = entData.LENDCITY
                  .LENDSTATE = entData.LENDSTATE
                  .LENDZIP = entData.LENDZIP
                  .LENDCONTCT = entData.LENDCONTCT
                  .LENDEMAIL = entData.LENDEMAIL
                  .LENDPHONE1 = entData.LENDPHONE1

                  ' The same eight fields are copied for each of the two realtor blocks.
                  ' REALTYCO1, RLT1AGTCOD, REALTYAGT1, the RL12 address and their second-block
                  ' counterparts keep their base values.
                  .RLT1NAME = entData.RLT1NAME
                  .RLT1STRET1 = entData.RLT1STRET1
                  .RLT1CITY = entData.RLT1CITY
                  .RLT1STATE = entData.RLT1STATE
                  .RLT1ZIP = entData.RLT1ZIP
                  .RLT1CONTCT = entData.RLT1CONTCT
                  .RLT1EMAIL = entData.RLT1EMAIL
                  .RLT1PHONE1 = entData.RLT1PHONE1

                  .RLT2NAME = entData.RLT2NAME
                  .RLT2STRET1 = entData.RLT2STRET1
                  .RLT2CITY = entData.RLT2CITY
                  .RLT2STATE = entData.RLT2STATE
                  .RLT2ZIP = entData.RLT2ZIP
                  .RLT2CONTCT = entData.RLT2CONTCT
                  .RLT2EMAIL = entData.RLT2EMAIL
                  .RLT2PHONE1 = entData.RLT2PHONE1

                  ' FLIPCASH and REFINANCE are the only flags copied from entData. Every other
                  ' flag, including AGNTREMIT and ISUPDATED, comes from the base record.
                  .FLIPCASH = entData.FLIPCASH

               End With
            End If

            ' AddRecordStart must succeed before any field is set. If it fails, nothing is
            ' written, success stays False and no exception is raised.
            If _dbEngine.AddRecordStart(_ccMaster) = DbRoutines.RetCode.Success Then
               ' Set_Field_Values reports its own errors in a message box and rethrows them, so
               ' AddRecordFinish does not run after a failed field write.
               Me.Set_Field_Values(entMaster, fileNo)

               ' Success depends only on AddRecordFinish once every field has been written.
               Me._retCode = _dbEngine.AddRecordFinish(_ccMaster)

               If Me._retCode = DbRoutines.RetCode.Success Then
                  success = True
               End If
            End If
         End If

      Catch ex As Exception
         ' The bare Throw passes engine and field-write errors on unchanged, and the Finally block
         ' below runs before the exception leaves this method.
         Throw
      Finally
         ' OpenDatabase leaves the handle at 0 when it fails, so the Finally block closes the
         ' table only if it was actually opened.
         If Me._ccMaster <> 0 Then
            Me.CloseDatabase()
         End If
      End Try

      ' False covers a failed open, a failed AddRecordStart and a failed AddRecordFinish alike, so
      ' callers cannot tell these cases apart from the result.
      Return success
   End Function
   ''' <summary>
   ''' Returns True only when a record with exactly this file number is found and its lock is
   ''' granted. It returns False when the table cannot be opened.
   ''' </summary>
   Public Function DeleteRecord(ByVal fileNo As String) As Boolean
      Dim success As Boolean = False

      Try
         ' Upper-casing makes the caller's case irrelevant: "ab12" and "AB12" both seek the key
         ' "AB12" and reach the same record.
         fileNo = fileNo.ToUpper

         If Me.OpenDatabase = True Then

            _dbEngine.SelectTag(Me._ccMaster, "FILENO")

            ' The file number is upper-cased before the seek because Set_Field_Values always
            ' stores FILENO upper-cased.
            Me._retCode = _dbEngine.SeekDatabase(Me._ccMaster, Me._fileNo, fileNo)

            If Me._retCode = DbRoutines.RetCode.Success Then
               ' The record is deleted only when this lock is granted. If the lock is refused,
               ' nothing is deleted and False is returned. No unlock follows; the table is closed
               ' in the Finally block.
               If _dbEngine.LockTheRecord(Me._ccMaster) Then
                  _dbEngine.DeleteRecord(Me._ccMaster)
                  success = True
               End If
            End If

         End If

      Catch ex As Exception
         Throw
      Finally
         If Me._ccMaster <> 0 Then
            Me.CloseDatabase()
         End If
      End Try

      Return success
   End Function
   ''' <summary>
   ''' Returns Nothing when the table cannot be opened or no record has exactly this file number.
   ''' Otherwise it returns the record, with its unread columns at their defaults.
   ''' </summary>
   Public Function GetRecord(ByVal fileNo As String) As ccLink.CCMASTER
      ' entItem stays Nothing when the open fails or the file is missing. GetTrackingName turns
      ' that Nothing into an empty string.
      Dim entItem As ccLink.CCMASTER = Nothing

      Try
         fileNo = fileNo.ToUpper

         If Me.OpenDatabase = True Then

            _dbEngine.SelectTag(Me._ccMaster, "FILENO")

            Me._retCode = _dbEngine.SeekDatabase(Me._ccMaster, Me._fileNo, fileNo)

            ' Only an exact SeekDatabase match is read. Partial file numbers are handled by
            ' GetRecordPartial.
            If Me._retCode = DbRoutines.RetCode.Success Then
               ' Each call returns a new object. Changes made to it reach the table only when it
               ' is passed to UpdateRecord.
               entItem = Me.Get_Field_Values()
            End If

         End If

      Catch ex As Exception
         Throw
      Finally
         If Me._ccMaster <> 0 Then
            Me.CloseDatabase()
         End If
      End Try

      Return entItem
   End Function
   ''' <summary>
   ''' Returns the files whose status and user match through any of four index tags, in tag order
   ''' with no repeats. The list is empty when nothing matches or the table cannot be opened.
   ''' </summary>
   Public Function GetRecordsByFileStatusAndUser(ByVal fileStatus As String, ByVal user As String) As List(Of ccLink.CCMASTER)
      ' All four passes add to this one list, which is both the result and the record of which
      ' files have already been found.
      Dim list As List(Of ccLink.CCMASTER) = New List(Of ccLink.CCMASTER)

      Try
         If Me.OpenDatabase = True Then
            ' PadSearch is given the SITLEOPE field pointer, so the user value is sized against
            ' that column. The same padded key is then used on all four tags below, so the user
            ' part of each tag has to line up with that width for a match. For example, status "o"
            ' and user "JD" give "O" followed by "JD" as PadSearch sizes it for SITLEOPE. Only the
            ' status is upper-cased; the user is passed in its original case.
            Dim userPad As String = _dbEngine.PadSearch(Me._sitleOpe, user)

            ' The first pass adds every match without a duplicate check. The later passes rely on
            ' this list to drop repeats.
            _dbEngine.SelectTag(Me._ccMaster, "FSTITLOPER")
            ' FindDatabase positions on the first record matching the status-plus-user key.
            ' FindDatabaseNext, given the same key, moves on until it stops returning Success,
            ' which ends the loop.
            Me._retCode = _dbEngine.FindDatabase(Me._ccMaster, fileStatus.ToUpper + userPad)
            While Me._retCode = DbRoutines.RetCode.Success
               Dim entMaster As ccLink.CCMASTER = Me.Get_Field_Values()

               ' Get_Field_Values always returns an object, so this check always passes. A read
               ' that fails part way throws, so no partly read record is added.
               If entMaster IsNot Nothing Then
                  list.Add(entMaster)
               End If
               Me._retCode = _dbEngine.FindDatabaseNext(Me._ccMaster, fileStatus.ToUpper + userPad)
            End While

            ' Second pass, on the FSCLOSPREP tag with the same status-plus-user key. From here on,
            ' every hit goes through the FILENO check before it is added.
            _dbEngine.SelectTag(Me._ccMaster, "FSCLOSPREP")
            Me._retCode = _dbEngine.FindDatabase(Me._ccMaster, fileStatus.ToUpper + userPad)
            While Me._retCode = DbRoutines.RetCode.Success
               ' Every hit is read in full before the FILENO check. A file found on several tags
               ' is therefore read once per tag, even though it is kept only once.
               Dim entMaster As ccLink.CCMASTER = Me.Get_Field_Values()

               If entMaster IsNot Nothing Then
                  ' A record already collected from an earlier tag is skipped by comparing FILENO.
                  ' A file that matches on more than one of the four tags therefore appears once,
                  ' at the place of the first tag that returned it. The check scans the whole list
                  ' for every hit, so the cost grows with the square of the number of results.
                  If list.Where(Function(x) x.FILENO = entMaster.FILENO).Count = 0 Then
                     list.Add(entMaster)
                  End If
               End If
               Me._retCode = _dbEngine.FindDatabaseNext(Me._ccMaster, fileStatus.ToUpper + userPad)
            End While

            ' Third pass, on the FSCLOSOFCR tag, with the same key and the same FILENO check as
            ' the second pass.
            _dbEngine.SelectTag(Me._ccMaster, "FSCLOSOFCR")
            Me._retCode = _dbEngine.FindDatabase(Me._ccMaster, fileStatus.ToUpper + userPad)
            While Me._retCode = DbRoutines.RetCode.Success
               Dim entMaster As ccLink.CCMASTER = Me.Get_Field_Values()

               If entMaster IsNot Nothing Then
                  If list.Where(Function(x) x.FILENO = entMaster.FILENO).Count = 0 Then
                     list.Add(entMaster)
                  End If
               End If
               Me._retCode = _dbEngine.FindDatabaseNext(Me._ccMaster, fileStatus.ToUpper + userPad)
            End While

            ' Fourth pass, on the FSORDTAKBY tag. A file that matches here but on none of the
            ' earlier tags is added at the end of the list.
            _dbEngine.SelectTag(Me._ccMaster, "FSORDTAKBY")
            Me._retCode = _dbEngine.FindDatabase(Me._ccMaster, fileStatus.ToUpper + userPad)
            While Me._retCode = DbRoutines.RetCode.Success
               Dim entMaster As ccLink.CCMASTER = Me.Get_Field_Values()

               If entMaster IsNot Nothing Then
                  If list.Where(Function(x) x.FILENO = entMaster.FILENO).Count = 0 Then
                     list.Add(entMaster)
                  End If
               End If
               Me._retCode = _dbEngine.FindDatabaseNext(Me._ccMaster, fileStatus.ToUpper + userPad)
            End While
         End If

      Catch ex As Exception
         Throw
      Finally
         If Me._ccMaster <> 0 Then
            Me.CloseDatabase()
         End If
      End Try

      ' The list is in the order the four tags were searched, with each file placed where it was
      ' first found.
      Return list

   End Function

   ''' <summary>
   ''' Returns every record that FindDatabase and FindDatabaseNext yield for fileNo on the FILENO
   ''' tag, in the order they are found. The list is empty when nothing matches or the table cannot
   ''' be opened.
   ''' </summary>
   Public Function GetRecordPartial(ByVal fileNo As String) As List(Of ccLink.CCMASTER)
      Dim list As List(Of ccLink.CCMASTER) = New List(Of ccLink.CCMASTER)

      Try
         fileNo = fileNo.ToUpper

         If Me.OpenDatabase = True Then

            _dbEngine.SelectTag(Me._ccMaster, "FILENO")

            ' The upper-cased key may be a partial file number. Unlike GetRecord, no exact-match
            ' test is made, and unlike the four-tag search, no FILENO check drops repeats.
            Me._retCode = _dbEngine.FindDatabase(Me._ccMaster, fileNo)

            While Me._retCode = DbRoutines.RetCode.Success
               Dim entMaster As ccLink.CCMASTER = Me.Get_Field_Values()

               ' Get_Field_Values never returns Nothing, so every record found is added.
               If entMaster IsNot Nothing Then
                  list.Add(entMaster)
               End If
               ' The key passed to FindDatabaseNext must be the same one used in the FindDatabase
               ' call above, so the loop continues the same search.
               Me._retCode = _dbEngine.FindDatabaseNext(Me._ccMaster, fileNo)
            End While

         End If

      Catch ex As Exception
         Throw
      Finally
         If Me._ccMaster <> 0 Then
            Me.CloseDatabase()
         End If
      End Try

      Return list

   End Function

   ''' <summary>
   ''' Reports whether another holder has the record locked, by trying the lock itself.
   ''' </summary>
   Public Function IsRecordLocked(ByVal fileNo As String) As Boolean

      Dim locked As Boolean = False

      fileNo = fileNo.ToUpper

      ' False is returned when the table cannot be opened, when the file number is not found and
      ' when the record is free. False alone therefore does not prove that the file exists.
      If Me.OpenDatabase = True Then

         _dbEngine.SelectTag(Me._ccMaster, "FILENO")

         ' The record is located with SeekDatabase, as in GetRecord, so only a record with
         ' exactly this file number is tested.
         Me._retCode = _dbEngine.SeekDatabase(Me._ccMaster, Me._fileNo, fileNo)

         If Me._retCode = DbRoutines.RetCode.Success Then

            ' The test takes the lock and releases it at once. True means LockTheRecord was
            ' refused. The answer can change as soon as the table is closed, so it does not hold
            ' the file for a later UpdateRecord or DeleteRecord.
            If _dbEngine.LockTheRecord(Me._ccMaster) = False Then
               locked = True
            Else
               ' The unlock result goes into _retCode but does not change the answer. locked is
               ' False once the lock has been taken.
               Me._retCode = _dbEngine.UnlockTheRecord(Me._ccMaster)
               locked = False
            End If

         End If

         ' CloseDatabase runs only inside the If, because a failed open has already left the
         ' handle at 0.
         Me.CloseDatabase()
      End If

      Return locked

   End Function

   ''' <summary>
   ''' Writes entData over the record for fileNo, or creates that record when none exists. It
   ''' returns True only when the unlock or AddRecordFinish succeeds.
   ''' </summary>
   Public Function UpdateRecord(ByVal entData As ccLink.CCMASTER, ByVal fileNo As String) As Boolean
      Dim success As Boolean = False
      Dim entMaster As ccLink.CCMASTER = Nothing

      Try
         ' The same upper-cased value goes to the seek, to Set_Field_Values and, on the insert
         ' path, to the FILENO property of the overlay.
         fileNo = fileNo.ToUpper

         If Me.OpenDatabase = True Then

            _dbEngine.SelectTag(Me._ccMaster, "FILENO")

            Me._retCode = _dbEngine.SeekDatabase(Me._ccMaster, Me._fileNo, fileNo.ToUpper)

            ' For an existing record the fields are written in place while the lock is held. The
            ' result follows the UnlockTheRecord return code. Set_Field_Values rethrows a failed
            ' field write, so the unlock is then skipped.
            If Me._retCode = DbRoutines.RetCode.Success Then
               ' If the lock is not granted, the record stays unchanged and False is returned. The
               ' insert branch is not tried.
               If Me._dbEngine.LockTheRecord(Me._ccMaster) = True Then
                  ' Set_Field_Values skips date and numeric properties that are Nothing, so those
                  ' columns keep their stored values. String properties are always written, so an
                  ' empty string clears its column.
                  Me.Set_Field_Values(entData, fileNo.ToUpper)

                  ' The unlock result alone decides success on this path.
                  Me._retCode = Me._dbEngine.UnlockTheRecord(Me._ccMaster)

                  If Me._retCode = DbRoutines.RetCode.Success Then
                     success = True
                  End If
               End If
            Else
               ' When the file number is not found, the record is created the same way AddRecord
               ' creates one: the stored base record overlaid with the listed entData fields. This
               ' makes UpdateRecord an insert as well as an update.
               Me._retCode = _dbEngine.SeekDatabase(Me._ccMaster, Me._fileNo, "00000000000000")
               If Me._retCode = DbRoutines.RetCode.Success Then
                  entMaster = Me.Get_Field_Values
               End If
               ' The same fallback as AddRecord: without a base record, the caller's entData is
               ' written whole.
               If entMaster Is Nothing Then
                  entMaster = entData     ' No Name, Address, etc.  Create record with just close date, failed date, etc.
               Else
                  ' This list must stay identical to the one in AddRecord. Otherwise a file
                  ' created here differs from one created by AddRecord.
                  With entMaster
                     .FILENO = fileNo.ToUpper

                     .CLOSEDATE = entData.CLOSEDATE
                     .REFINANCE = entData.REFINANCE
                     .LOANAMOUNT = entData.LOANAMOUNT
                     .SALESPRICE = entData.SALESPRICE
                     .CLOSETYPE = entData.CLOSETYPE
                     .AGNTFILENO = entData.AGNTFILENO

                     .BNAMES = entData.BNAMES
                     .BNAMESAKA = entData.BNAMESAKA
                     .BNAMESJOIN = entData.BNAMESJOIN
                     .SNAMES = entData.SNAMES
                     .SNAMESAKA = entData.SNAMESAKA
                     .SNAMESJOIN = entData.SNAMESJOIN

                     .LENDNAME = entData.LENDNAME
                     .LENDSTRET1 = entData.LENDSTRET1
                     .LENDCITY = entData.LENDCITY
                     .LENDSTATE = entData.LENDSTATE
                     .LENDZIP = entData.LENDZIP
                     .LENDCONTCT = entData.LENDCONTCT
                     .LENDEMAIL = entData.LENDEMAIL
                     .LENDPHONE1 = entData.LENDPHONE1

                     .RLT1NAME = entData.RLT1NAME
                     .RLT1STRET1 = entData.RLT1STRET1
                     .RLT1CITY = entData.RLT1CITY
                     .RLT1STATE = entData.RLT1STATE
                     .RLT1ZIP = entData.RLT1ZIP
                     .RLT1CONTCT = entData.RLT1CONTCT
                     .RLT1EMAIL = entData.RLT1EMAIL
                     .RLT1PHONE1 = entData.RLT1PHONE1

                     .RLT2NAME = entData.RLT2NAME
                     .RLT2STRET1 = entData.RLT2STRET1
                     .RLT2CITY = entData.RLT2CITY
                     .RLT2STATE = entData.RLT2STATE
                     .RLT2ZIP = entData.RLT2ZIP
                     .RLT2CONTCT = entData.RLT2CONTCT
                     .RLT2EMAIL = entData.RLT2EMAIL
                     .RLT2PHONE1 = entData.RLT2PHONE1

                     .FLIPCASH = entData.FLIPCASH

                  End With
               End If

               ' As in AddRecord, the fields are set between AddRecordStart and AddRecordFinish,
               ' and only AddRecordFinish decides the result.
               If _dbEngine.AddRecordStart(_ccMaster) = DbRoutines.RetCode.Success Then
                  ' fileNo is already upper-cased here, so the FILENO written on insert matches
                  ' the key that missed the first seek. A later UpdateRecord with the same number
                  ' then takes the update path.
                  Me.Set_Field_Values(entMaster, fileNo)

                  Me._retCode = _dbEngine.AddRecordFinish(_ccMaster)

                  If Me._retCode = DbRoutines.RetCode.Success Then
                     success = True
                  End If
               End If
            End If

         End If

      Catch ex As Exception
         Throw
      Finally
         ' The table is closed here on every path, including after a rethrown exception, as long
         ' as it was opened.
         If Me._ccMaster <> 0 Then
            Me.CloseDatabase()
         End If
      End Try

      ' True means either a successful unlock after an update or a successful AddRecordFinish
      ' after an insert. The result does not say which path ran.
      Return success
   End Function
#End Region

#Region " Private Methods "

   ''' <summary>
   ''' Called at the start of every public method. It overwrites _ccMaster with the new handle and,
   ''' on success, all column pointers, so it relies on the previous call having closed its own
   ''' table.
   ''' </summary>
   Private Function OpenDatabase() As Boolean
      ' dataPath is joined to the file name without a separator, so it must already end with one;
      ' "data\" gives "data\CCMASTER.DBF". A handle of 0 means the open failed.
      Me._ccMaster = _dbEngine.OpenDatabase(Me._dataPath + "CCMASTER.DBF")
      If Me._ccMaster = 0 Then
         ' On failure, CloseDatabasesAll is called only on an engine this class made. An engine
         ' passed to the constructor and shared with other code keeps its tables open.
         If _ownsEngine Then _dbEngine.CloseDatabasesAll()
         ' _ccMaster is already 0 here, so the callers' Finally blocks skip CloseDatabase after
         ' this failure.
         Return False
      Else
         ' The pointers are refreshed on every open because each public method opens and closes
         ' the table itself.
         Set_Field_Pointers()
         Return True
      End If

   End Function

   Private Sub CloseDatabase()
      If Me._ccMaster <> 0 Then
         Me._dbEngine.CloseDatabase(Me._ccMaster)
      End If

      ' The handle is reset to 0 even when it was already closed. This makes a second call
      ' harmless and tells the Finally checks that nothing is open.
      Me._ccMaster = 0

   End Sub

   ''' <summary>
   ''' Examples: "T" and "t" give True, while "F", "Y", a blank string and any longer text such as
   ''' "T " give False. ToUpper uses the current culture before the comparison.
   ''' </summary>
   Private Function ConvertToBoolean(ByVal value As String) As Boolean
      If value.ToUpper = "T" Then
         Return True
      Else
         Return False
      End If

   End Function

   Private Function ConvertToBoolean(ByVal value As Integer) As Boolean
      ' This overload is used for TECHAPPLY: 0 is False and anything else, including the -1 from
      ' CInt(True), is True.
      If value = 0 Then
         Return False
      Else
         Return True
      End If

   End Function

#End Region


End Class
