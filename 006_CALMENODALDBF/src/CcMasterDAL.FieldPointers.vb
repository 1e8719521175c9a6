' Resolves column names of the table held in _ccMaster into field pointers, one
' _dbEngine.GetFieldPointer call per column, and stores each result in its own private field of
' CcMasterDAL. Set_Field_Pointers is the only method in this file, and it runs every lookup in one
' fixed sequence. Each stored pointer keeps its value until the method runs again, and each run
' overwrites every field it reaches. Both _dbEngine and _ccMaster must be assigned before the
' method is called. Any exception from a lookup goes straight back to the caller.
Imports Oasis_4_10_2018.DbEngine

Partial Public Class CcMasterDAL

    ' Field pointer variables needed for field reading.
    '


    '+++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub Set_Field_Pointers()
        ' The Try block wraps all the lookups, so the first GetFieldPointer call that throws ends
        ' the run. Fields assigned above that call already hold their new pointers, and fields
        ' below it keep whatever they held before. The caller therefore cannot assume a complete
        ' set after a failure.
        Try
            ' Every line reads _dbEngine and _ccMaster and neither is changed here, so the same
            ' engine and table are used for the whole run. Each returned value is stored as is,
            ' with no check on it, so how an unknown name is reported is decided entirely by
            ' GetFieldPointer.
            _fileNo = _dbEngine.GetFieldPointer(_ccMaster, "FILENO")
            _trackName = _dbEngine.GetFieldPointer(_ccMaster, "TRACKNAME")
            ' Each name string is passed exactly as written, mixed case included. Whether
            ' "CbANKCODE" resolves to the intended column depends on how GetFieldPointer compares
            ' names, not on anything in this method.
            _cBankCode = _dbEngine.GetFieldPointer(_ccMaster, "CbANKCODE")
            ' This run of six lookups, SETLAGENT through SETLSIGNER, shares one prefix. As on
            ' every line, each call takes only the table and a name, so its place in the sequence
            ' matters only for which fields are already set if a later lookup throws.
            _setlAgent = _dbEngine.GetFieldPointer(_ccMaster, "SETLAGENT")
            _setlStreet = _dbEngine.GetFieldPointer(_ccMaster, "SETLSTREET")
            _setlCitySt = _dbEngine.GetFieldPointer(_ccMaster, "SETLCITYST")
            _setlCounty = _dbEngine.GetFieldPointer(_ccMaster, "SETLCOUNTY")
            _setlPhone = _dbEngine.GetFieldPointer(_ccMaster, "SETLPHONE")
            _setlSigner = _dbEngine.GetFieldPointer(_ccMaster, "SETLSIGNER")
            ' BNAMES, BNAMESAKA and BPROACKNOW here are matched by SNAMES, SNAMESAKA and
            ' SPROACKNOW just below, and BNAMESJOIN and BSIGNHUD have S partners further down. A
            ' column added to one of these groups needs its own lookup line wherever its partner
            ' is resolved.
            _bNames = _dbEngine.GetFieldPointer(_ccMaster, "BNAMES")
            _bNamesAka = _dbEngine.GetFieldPointer(_ccMaster, "BNAMESAKA")
            _bProAcknow = _dbEngine.GetFieldPointer(_ccMaster, "BPROACKNOW")
            _sNames = _dbEngine.GetFieldPointer(_ccMaster, "SNAMES")
            _sNamesAka = _dbEngine.GetFieldPointer(_ccMaster, "SNAMESAKA")
            _sProAcknow = _dbEngine.GetFieldPointer(_ccMaster, "SPROACKNOW")
            ' Date and time columns are resolved as adjacent pairs: ORDMADEDAT with ORDMADETIM,
            ' DUEBACKDAT with DUEBACKTIM, and later CLOSEDATE with CLOSETIME and ORDBACKDAT with
            ' ORDBACKTIM. Each half of a pair is still a separate lookup and can fail on its own.
            _ordMadeDat = _dbEngine.GetFieldPointer(_ccMaster, "ORDMADEDAT")
            _ordMadeTim = _dbEngine.GetFieldPointer(_ccMaster, "ORDMADETIM")
            _dueBackDat = _dbEngine.GetFieldPointer(_ccMaster, "DUEBACKDAT")
            _dueBackTim = _dbEngine.GetFieldPointer(_ccMaster, "DUEBACKTIM")
            _fileStatus = _dbEngine.GetFieldPointer(_ccMaster, "FILESTATUS")
            _closeType = _dbEngine.GetFieldPointer(_ccMaster, "CLOSETYPE")
            _fhaVaCasNo = _dbEngine.GetFieldPointer(_ccMaster, "FHAVACASNO")
            _refinance = _dbEngine.GetFieldPointer(_ccMaster, "REFINANCE")
            _insured = _dbEngine.GetFieldPointer(_ccMaster, "INSURED")
            _daySeller = _dbEngine.GetFieldPointer(_ccMaster, "DAYSELLER")
            _toInclusiv = _dbEngine.GetFieldPointer(_ccMaster, "TOINCLUSIV")
            _ordTakenBy = _dbEngine.GetFieldPointer(_ccMaster, "ORDTAKENBY")
            ' From here on, a field name does not always follow its column string letter for
            ' letter. For example, _srdMktRe takes "SRDMKTRE" and _sitleOpe takes "SITLEOPE". A
            ' text search for one spelling will miss the other, so renaming either side means
            ' checking both.
            _sOrdTakenB = _dbEngine.GetFieldPointer(_ccMaster, "SORDTAKENB")
            _ordMktRep = _dbEngine.GetFieldPointer(_ccMaster, "ORDMKTREP")
            _srdMktRe = _dbEngine.GetFieldPointer(_ccMaster, "SRDMKTRE")
            _titleOper = _dbEngine.GetFieldPointer(_ccMaster, "TITLEOPER")
            _sitleOpe = _dbEngine.GetFieldPointer(_ccMaster, "SITLEOPE")
            _closeOfcr = _dbEngine.GetFieldPointer(_ccMaster, "CLOSEOFCR")
            _closePrep = _dbEngine.GetFieldPointer(_ccMaster, "CLOSEPREP")
            _closeDate = _dbEngine.GetFieldPointer(_ccMaster, "CLOSEDATE")
            _closeTime = _dbEngine.GetFieldPointer(_ccMaster, "CLOSETIME")
            ' LOANAMOUNT, SALESPRICE, ASMPAMOUNT and EQTYAMOUNT are resolved consecutively. Only
            ' pointers are fetched here, and no value of any column is read, converted or
            ' range-checked in this method.
            _loanAmount = _dbEngine.GetFieldPointer(_ccMaster, "LOANAMOUNT")
            _salesPrice = _dbEngine.GetFieldPointer(_ccMaster, "SALESPRICE")
            _asmpAmount = _dbEngine.GetFieldPointer(_ccMaster, "ASMPAMOUNT")
            _eqtyAmount = _dbEngine.GetFieldPointer(_ccMaster, "EQTYAMOUNT")
            ' INTRATE, LOANYEARS and LOANMONTHS are resolved as three independent lookups. Nothing
            ' here links their values, so any rule relating them is outside this method.
            _intRate = _dbEngine.GetFieldPointer(_ccMaster, "INTRATE")
            _loanYears = _dbEngine.GetFieldPointer(_ccMaster, "LOANYEARS")
            _loanMonths = _dbEngine.GetFieldPointer(_ccMaster, "LOANMONTHS")
            _piInitial = _dbEngine.GetFieldPointer(_ccMaster, "PIINITIAL")
            _piAdjment = _dbEngine.GetFieldPointer(_ccMaster, "PIADJMENT")
            _fstPayDate = _dbEngine.GetFieldPointer(_ccMaster, "FSTPAYDATE")
            _maturDate = _dbEngine.GetFieldPointer(_ccMaster, "MATURDATE")
            _recsnDate = _dbEngine.GetFieldPointer(_ccMaster, "RECSNDATE")
            _intBegDate = _dbEngine.GetFieldPointer(_ccMaster, "INTBEGDATE")
            ' The INTER-prefixed lookups, INTERTYPE through INTERPERDY, sit together after
            ' PAYSCHEDUL and PMTADJMENT. Keeping related columns adjacent makes a missing or
            ' duplicated line easier to spot when the table layout changes.
            _paySchedul = _dbEngine.GetFieldPointer(_ccMaster, "PAYSCHEDUL")
            _pmtAdjment = _dbEngine.GetFieldPointer(_ccMaster, "PMTADJMENT")
            _interType = _dbEngine.GetFieldPointer(_ccMaster, "INTERTYPE")
            _interDayYr = _dbEngine.GetFieldPointer(_ccMaster, "INTERDAYYR")
            _interFmDat = _dbEngine.GetFieldPointer(_ccMaster, "INTERFMDAT")
            _interToDat = _dbEngine.GetFieldPointer(_ccMaster, "INTERTODAT")
            _interPerDy = _dbEngine.GetFieldPointer(_ccMaster, "INTERPERDY")
            _intInterst = _dbEngine.GetFieldPointer(_ccMaster, "INTINTERST")
            ' TOTCOMBASE, TOTCOMPCT and TOTCOMAMT are followed by five MLSFEE-prefixed columns.
            ' Each has its own field, so code elsewhere can reach any one of them without
            ' resolving the others.
            _totComBase = _dbEngine.GetFieldPointer(_ccMaster, "TOTCOMBASE")
            _totComPct = _dbEngine.GetFieldPointer(_ccMaster, "TOTCOMPCT")
            _totComAmt = _dbEngine.GetFieldPointer(_ccMaster, "TOTCOMAMT")
            _mlsFee = _dbEngine.GetFieldPointer(_ccMaster, "MLSFEE")
            _mlsFeeAmt = _dbEngine.GetFieldPointer(_ccMaster, "MLSFEEAMT")
            _mlsFeePer = _dbEngine.GetFieldPointer(_ccMaster, "MLSFEEPER")
            _mlsFeeTot = _dbEngine.GetFieldPointer(_ccMaster, "MLSFEETOT")
            _mlsFeeRed = _dbEngine.GetFieldPointer(_ccMaster, "MLSFEERED")
            _cushionAmt = _dbEngine.GetFieldPointer(_ccMaster, "CUSHIONAMT")
            ' UWCODE, UWSTUSE and UWAREA are looked up one after another. Their order has no
            ' effect on the results because no call depends on an earlier one.
            _uwCode = _dbEngine.GetFieldPointer(_ccMaster, "UWCODE")
            _uwStUse = _dbEngine.GetFieldPointer(_ccMaster, "UWSTUSE")
            _uwArea = _dbEngine.GetFieldPointer(_ccMaster, "UWAREA")
            _batchId = _dbEngine.GetFieldPointer(_ccMaster, "BATCHID")
            _agntCode = _dbEngine.GetFieldPointer(_ccMaster, "AGNTCODE")
            _lendInsure = _dbEngine.GetFieldPointer(_ccMaster, "LENDINSURE")
            _lendAttmnt = _dbEngine.GetFieldPointer(_ccMaster, "LENDATTMNT")
            _titleVest = _dbEngine.GetFieldPointer(_ccMaster, "TITLEVEST")
            _typeEstate = _dbEngine.GetFieldPointer(_ccMaster, "TYPEESTATE")
            _lndCeqLoan = _dbEngine.GetFieldPointer(_ccMaster, "LNDCEQLOAN")
            _ownCeqSale = _dbEngine.GetFieldPointer(_ccMaster, "OWNCEQSALE")
            ' BASEFILE and PREVFILENO are resolved here, alongside the JOIN and FILELOCKED
            ' columns. As with every line, a second call of this method simply replaces these
            ' pointers with fresh lookups.
            _baseFile = _dbEngine.GetFieldPointer(_ccMaster, "BASEFILE")
            _prevFileNo = _dbEngine.GetFieldPointer(_ccMaster, "PREVFILENO")
            _bNamesJoin = _dbEngine.GetFieldPointer(_ccMaster, "BNAMESJOIN")
            _sNamesJoin = _dbEngine.GetFieldPointer(_ccMaster, "SNAMESJOIN")
            _fileLocked = _dbEngine.GetFieldPointer(_ccMaster, "FILELOCKED")
            _setlChrgs = _dbEngine.GetFieldPointer(_ccMaster, "SETLCHRGS")
            ' The LEND-prefixed block runs from LENDCODE to LENDEMAIL. The LND2 lines after it
            ' cover a second street, city, state, zip and county only, with no phone, fax, contact
            ' or email columns.
            _lendCode = _dbEngine.GetFieldPointer(_ccMaster, "LENDCODE")
            _loanNo = _dbEngine.GetFieldPointer(_ccMaster, "LOANNO")
            _lendName = _dbEngine.GetFieldPointer(_ccMaster, "LENDNAME")
            _lendStret1 = _dbEngine.GetFieldPointer(_ccMaster, "LENDSTRET1")
            _lendStret2 = _dbEngine.GetFieldPointer(_ccMaster, "LENDSTRET2")
            _lendCity = _dbEngine.GetFieldPointer(_ccMaster, "LENDCITY")
            _lendState = _dbEngine.GetFieldPointer(_ccMaster, "LENDSTATE")
            _lendZip = _dbEngine.GetFieldPointer(_ccMaster, "LENDZIP")
            _lendCounty = _dbEngine.GetFieldPointer(_ccMaster, "LENDCOUNTY")
            _lendPhone1 = _dbEngine.GetFieldPointer(_ccMaster, "LENDPHONE1")
            _lendPhExt1 = _dbEngine.GetFieldPointer(_ccMaster, "LENDPHEXT1")
            _lendPhone2 = _dbEngine.GetFieldPointer(_ccMaster, "LENDPHONE2")
            _lendPhExt2 = _dbEngine.GetFieldPointer(_ccMaster, "LENDPHEXT2")
            _lendFax = _dbEngine.GetFieldPointer(_ccMaster, "LENDFAX")
            _lendContct = _dbEngine.GetFieldPointer(_ccMaster, "LENDCONTCT")
            _lendEmail = _dbEngine.GetFieldPointer(_ccMaster, "LENDEMAIL")
            ' LND2STRET1 through LND2COUNTY form the second address group for the preceding block.
            ' Adding a column to it means adding a matching field and a lookup line here.
            _lnd2Stret1 = _dbEngine.GetFieldPointer(_ccMaster, "LND2STRET1")
            _lnd2Stret2 = _dbEngine.GetFieldPointer(_ccMaster, "LND2STRET2")
            _lnd2City = _dbEngine.GetFieldPointer(_ccMaster, "LND2CITY")
            _lnd2State = _dbEngine.GetFieldPointer(_ccMaster, "LND2STATE")
            _lnd2Zip = _dbEngine.GetFieldPointer(_ccMaster, "LND2ZIP")
            _lnd2County = _dbEngine.GetFieldPointer(_ccMaster, "LND2COUNTY")
            _lendShName = _dbEngine.GetFieldPointer(_ccMaster, "LENDSHNAME")
            ' STATEOFINC and the remaining LEND-prefixed columns, LENDPAYAT through LENDTRUSTE,
            ' follow the second address group rather than the first LEND block. Line order here
            ' reflects grouping only.
            _stateOfInc = _dbEngine.GetFieldPointer(_ccMaster, "STATEOFINC")
            _lendPayAt = _dbEngine.GetFieldPointer(_ccMaster, "LENDPAYAT")
            _lendLatPct = _dbEngine.GetFieldPointer(_ccMaster, "LENDLATPCT")
            _lendLatDay = _dbEngine.GetFieldPointer(_ccMaster, "LENDLATDAY")
            _lendDayIns = _dbEngine.GetFieldPointer(_ccMaster, "LENDDAYINS")
            _lendVaCls = _dbEngine.GetFieldPointer(_ccMaster, "LENDVACLS")
            _lendAttach = _dbEngine.GetFieldPointer(_ccMaster, "LENDATTACH")
            _lendTruste = _dbEngine.GetFieldPointer(_ccMaster, "LENDTRUSTE")
            ' The INVT-prefixed block, INVTRCODE to INVTEMAIL, mirrors the LEND block's shape. Its
            ' INT2 group below stops at zip and has no county column, unlike LND2.
            _invtrCode = _dbEngine.GetFieldPointer(_ccMaster, "INVTRCODE")
            _invtName = _dbEngine.GetFieldPointer(_ccMaster, "INVTNAME")
            _invtStret1 = _dbEngine.GetFieldPointer(_ccMaster, "INVTSTRET1")
            _invtStret2 = _dbEngine.GetFieldPointer(_ccMaster, "INVTSTRET2")
            _invtCity = _dbEngine.GetFieldPointer(_ccMaster, "INVTCITY")
            _invtState = _dbEngine.GetFieldPointer(_ccMaster, "INVTSTATE")
            _invtZip = _dbEngine.GetFieldPointer(_ccMaster, "INVTZIP")
            _invtPhone1 = _dbEngine.GetFieldPointer(_ccMaster, "INVTPHONE1")
            _invtPhExt1 = _dbEngine.GetFieldPointer(_ccMaster, "INVTPHEXT1")
            _invtPhone2 = _dbEngine.GetFieldPointer(_ccMaster, "INVTPHONE2")
            _invtPhExt2 = _dbEngine.GetFieldPointer(_ccMaster, "INVTPHEXT2")
            _invtFax = _dbEngine.GetFieldPointer(_ccMaster, "INVTFAX")
            _invtContct = _dbEngine.GetFieldPointer(_ccMaster, "INVTCONTCT")
            _invtEmail = _dbEngine.GetFieldPointer(_ccMaster, "INVTEMAIL")
            ' INT2STRET1 through INT2ZIP are the five second-address columns for the INVT group.
            _int2Stret1 = _dbEngine.GetFieldPointer(_ccMaster, "INT2STRET1")
            _int2Stret2 = _dbEngine.GetFieldPointer(_ccMaster, "INT2STRET2")
            _int2City = _dbEngine.GetFieldPointer(_ccMaster, "INT2CITY")
            _int2State = _dbEngine.GetFieldPointer(_ccMaster, "INT2STATE")
            _int2Zip = _dbEngine.GetFieldPointer(_ccMaster, "INT2ZIP")
            ' These Srch-prefixed names are passed in mixed case, while the SRH2 names below are
            ' all upper case. Any match therefore relies on GetFieldPointer's own name comparison.
            _srchCode = _dbEngine.GetFieldPointer(_ccMaster, "SrchCODE")
            _srchName = _dbEngine.GetFieldPointer(_ccMaster, "SrchNAME")
            _srchStret1 = _dbEngine.GetFieldPointer(_ccMaster, "SrchSTRET1")
            _srchStret2 = _dbEngine.GetFieldPointer(_ccMaster, "SrchSTRET2")
            _srchCity = _dbEngine.GetFieldPointer(_ccMaster, "SrchCITY")
            _srchState = _dbEngine.GetFieldPointer(_ccMaster, "SrchSTATE")
            _srchZip = _dbEngine.GetFieldPointer(_ccMaster, "SrchZIP")
            _srchCounty = _dbEngine.GetFieldPointer(_ccMaster, "SrchCOUNTY")
            _srchPhone1 = _dbEngine.GetFieldPointer(_ccMaster, "SrchPHONE1")
            _srchPhExt1 = _dbEngine.GetFieldPointer(_ccMaster, "SrchPHEXT1")
            _srchPhone2 = _dbEngine.GetFieldPointer(_ccMaster, "SrchPHONE2")
            _srchPhExt2 = _dbEngine.GetFieldPointer(_ccMaster, "SrchPHEXT2")
            _srchFax = _dbEngine.GetFieldPointer(_ccMaster, "SrchFAX")
            _srchContct = _dbEngine.GetFieldPointer(_ccMaster, "SrchCONTCT")
            _srchEmail = _dbEngine.GetFieldPointer(_ccMaster, "SrchEMAIL")
            ' SRH2STRET1 through SRH2COUNTY give six second-address columns, including county,
            ' following the fifteen Srch lookups above.
            _srh2Stret1 = _dbEngine.GetFieldPointer(_ccMaster, "SRH2STRET1")
            _srh2Stret2 = _dbEngine.GetFieldPointer(_ccMaster, "SRH2STRET2")
            _srh2City = _dbEngine.GetFieldPointer(_ccMaster, "SRH2CITY")
            _srh2State = _dbEngine.GetFieldPointer(_ccMaster, "SRH2STATE")
            _srh2Zip = _dbEngine.GetFieldPointer(_ccMaster, "SRH2ZIP")
            _srh2County = _dbEngine.GetFieldPointer(_ccMaster, "SRH2COUNTY")
            ' CUSTCODE, ORDEREDBY, ORDBYCODE and AGNTFILENO precede the CUST address and contact
            ' block. Each is fetched independently of the others.
            _custCode = _dbEngine.GetFieldPointer(_ccMaster, "CUSTCODE")
            _orderedBy = _dbEngine.GetFieldPointer(_ccMaster, "ORDEREDBY")
            _ordByCode = _dbEngine.GetFieldPointer(_ccMaster, "ORDBYCODE")
            _agntFileNo = _dbEngine.GetFieldPointer(_ccMaster, "AGNTFILENO")
            _custName = _dbEngine.GetFieldPointer(_ccMaster, "CUSTNAME")
            _custStret1 = _dbEngine.GetFieldPointer(_ccMaster, "CUSTSTRET1")
            _custStret2 = _dbEngine.GetFieldPointer(_ccMaster, "CUSTSTRET2")
            _custCity = _dbEngine.GetFieldPointer(_ccMaster, "CUSTCITY")
            _custState = _dbEngine.GetFieldPointer(_ccMaster, "CUSTSTATE")
            _custZip = _dbEngine.GetFieldPointer(_ccMaster, "CUSTZIP")
            _custPhone1 = _dbEngine.GetFieldPointer(_ccMaster, "CUSTPHONE1")
            _custPhExt1 = _dbEngine.GetFieldPointer(_ccMaster, "CUSTPHEXT1")
            _custPhone2 = _dbEngine.GetFieldPointer(_ccMaster, "CUSTPHONE2")
            _custPhExt2 = _dbEngine.GetFieldPointer(_ccMaster, "CUSTPHEXT2")
            _custFax = _dbEngine.GetFieldPointer(_ccMaster, "CUSTFAX")
            _custContct = _dbEngine.GetFieldPointer(_ccMaster, "CUSTCONTCT")
            _custEmail = _dbEngine.GetFieldPointer(_ccMaster, "CUSTEMAIL")
            ' CUT2STRET1 through CUT2ZIP are the second-address columns for the CUST block. Like
            ' INT2, this group ends at zip.
            _cut2Stret1 = _dbEngine.GetFieldPointer(_ccMaster, "CUT2STRET1")
            _cut2Stret2 = _dbEngine.GetFieldPointer(_ccMaster, "CUT2STRET2")
            _cut2City = _dbEngine.GetFieldPointer(_ccMaster, "CUT2CITY")
            _cut2State = _dbEngine.GetFieldPointer(_ccMaster, "CUT2STATE")
            _cut2Zip = _dbEngine.GetFieldPointer(_ccMaster, "CUT2ZIP")
            ' The four AGNT-prefixed lookups here sit apart from AGNTCODE and AGNTFILENO higher
            ' up. A change to that group must be made in every place one of its members is
            ' resolved.
            _agntUwRate = _dbEngine.GetFieldPointer(_ccMaster, "AGNTUWRATE")
            _agntNumber = _dbEngine.GetFieldPointer(_ccMaster, "AGNTNUMBER")
            _agntSearch = _dbEngine.GetFieldPointer(_ccMaster, "AGNTSEARCH")
            _agntRemit = _dbEngine.GetFieldPointer(_ccMaster, "AGNTREMIT")
            ' The first realty group resolves REALTYCO1, RLT1NAME, RLT1AGTCOD and REALTYAGT1, then
            ' the RLT1 address and contact columns. That is eighteen lookups through RLT1AGTEML,
            ' followed by the RL12 second address.
            _realtyCo1 = _dbEngine.GetFieldPointer(_ccMaster, "REALTYCO1")
            _rlt1Name = _dbEngine.GetFieldPointer(_ccMaster, "RLT1NAME")
            _rlt1AgtCod = _dbEngine.GetFieldPointer(_ccMaster, "RLT1AGTCOD")
            _realtyAgt1 = _dbEngine.GetFieldPointer(_ccMaster, "REALTYAGT1")
            _rlt1Stret1 = _dbEngine.GetFieldPointer(_ccMaster, "RLT1STRET1")
            _rlt1Stret2 = _dbEngine.GetFieldPointer(_ccMaster, "RLT1STRET2")
            _rlt1City = _dbEngine.GetFieldPointer(_ccMaster, "RLT1CITY")
            _rlt1State = _dbEngine.GetFieldPointer(_ccMaster, "RLT1STATE")
            _rlt1Zip = _dbEngine.GetFieldPointer(_ccMaster, "RLT1ZIP")
            _rlt1Phone1 = _dbEngine.GetFieldPointer(_ccMaster, "RLT1PHONE1")
            _rlt1PhExt1 = _dbEngine.GetFieldPointer(_ccMaster, "RLT1PHEXT1")
            _rlt1Phone2 = _dbEngine.GetFieldPointer(_ccMaster, "RLT1PHONE2")
            _rlt1PhExt2 = _dbEngine.GetFieldPointer(_ccMaster, "RLT1PHEXT2")
            _rlt1Fax = _dbEngine.GetFieldPointer(_ccMaster, "RLT1FAX")
            _rlt1Contct = _dbEngine.GetFieldPointer(_ccMaster, "RLT1CONTCT")
            _rlt1Email = _dbEngine.GetFieldPointer(_ccMaster, "RLT1EMAIL")
            _rlt1AgtEml = _dbEngine.GetFieldPointer(_ccMaster, "RLT1AGTEML")
            ' RL12STRET1 through RL12ZIP are the second-address columns for the first realty
            ' group.
            _rl12Stret1 = _dbEngine.GetFieldPointer(_ccMaster, "RL12STRET1")
            _rl12Stret2 = _dbEngine.GetFieldPointer(_ccMaster, "RL12STRET2")
            _rl12City = _dbEngine.GetFieldPointer(_ccMaster, "RL12CITY")
            _rl12State = _dbEngine.GetFieldPointer(_ccMaster, "RL12STATE")
            _rl12Zip = _dbEngine.GetFieldPointer(_ccMaster, "RL12ZIP")
            ' The second realty group repeats the first group's layout column for column with 2 in
            ' place of 1. Its second address comes from the RL22 names.
            _realtyCo2 = _dbEngine.GetFieldPointer(_ccMaster, "REALTYCO2")
            _rlt2Name = _dbEngine.GetFieldPointer(_ccMaster, "RLT2NAME")
            _rlt2AgtCod = _dbEngine.GetFieldPointer(_ccMaster, "RLT2AGTCOD")
            _realtyAgt2 = _dbEngine.GetFieldPointer(_ccMaster, "REALTYAGT2")
            _rlt2Stret1 = _dbEngine.GetFieldPointer(_ccMaster, "RLT2STRET1")
            _rlt2Stret2 = _dbEngine.GetFieldPointer(_ccMaster, "RLT2STRET2")
            _rlt2City = _dbEngine.GetFieldPointer(_ccMaster, "RLT2CITY")
            _rlt2State = _dbEngine.GetFieldPointer(_ccMaster, "RLT2STATE")
            _rlt2Zip = _dbEngine.GetFieldPointer(_ccMaster, "RLT2ZIP")
            _rlt2Phone1 = _dbEngine.GetFieldPointer(_ccMaster, "RLT2PHONE1")
            _rlt2PhExt1 = _dbEngine.GetFieldPointer(_ccMaster, "RLT2PHEXT1")
            _rlt2Phone2 = _dbEngine.GetFieldPointer(_ccMaster, "RLT2PHONE2")
            _rlt2PhExt2 = _dbEngine.GetFieldPointer(_ccMaster, "RLT2PHEXT2")
            _rlt2Fax = _dbEngine.GetFieldPointer(_ccMaster, "RLT2FAX")
            _rlt2Contct = _dbEngine.GetFieldPointer(_ccMaster, "RLT2CONTCT")
            _rlt2Email = _dbEngine.GetFieldPointer(_ccMaster, "RLT2EMAIL")
            _rlt2AgtEml = _dbEngine.GetFieldPointer(_ccMaster, "RLT2AGTEML")
            ' RL22STRET1 through RL22ZIP close the second realty group. Together with the RL12
            ' lines, they are the only second-address groups in the realty sections.
            _rl22Stret1 = _dbEngine.GetFieldPointer(_ccMaster, "RL22STRET1")
            _rl22Stret2 = _dbEngine.GetFieldPointer(_ccMaster, "RL22STRET2")
            _rl22City = _dbEngine.GetFieldPointer(_ccMaster, "RL22CITY")
            _rl22State = _dbEngine.GetFieldPointer(_ccMaster, "RL22STATE")
            _rl22Zip = _dbEngine.GetFieldPointer(_ccMaster, "RL22ZIP")
            ' OFFICECODE, ORDERCLASS, ORDERTYPE and CUSTCLASS are resolved next to CANCELEDDT and
            ' AGENTCODE. AGENTCODE is a separate string from AGNTCODE above, and each has its own
            ' field.
            _officeCode = _dbEngine.GetFieldPointer(_ccMaster, "OFFICECODE")
            _orderClass = _dbEngine.GetFieldPointer(_ccMaster, "ORDERCLASS")
            _orderType = _dbEngine.GetFieldPointer(_ccMaster, "ORDERTYPE")
            _custClass = _dbEngine.GetFieldPointer(_ccMaster, "CUSTCLASS")
            _canceledDt = _dbEngine.GetFieldPointer(_ccMaster, "CANCELEDDT")
            _agentCode = _dbEngine.GetFieldPointer(_ccMaster, "AGENTCODE")
            _bSignHud = _dbEngine.GetFieldPointer(_ccMaster, "BSIGNHUD")
            _sSignHud = _dbEngine.GetFieldPointer(_ccMaster, "SSIGNHUD")
            _ordBackDat = _dbEngine.GetFieldPointer(_ccMaster, "ORDBACKDAT")
            _ordBackTim = _dbEngine.GetFieldPointer(_ccMaster, "ORDBACKTIM")
            _disburseDt = _dbEngine.GetFieldPointer(_ccMaster, "DISBURSEDT")
            ' REVERSEMTG and REVMTGAMT, then USENEWHUD, TECHFEE and TECHAPPLY, are single lookups.
            ' Nothing in this method ties any of them to the others.
            _reverseMtg = _dbEngine.GetFieldPointer(_ccMaster, "REVERSEMTG")
            _revMtgAmt = _dbEngine.GetFieldPointer(_ccMaster, "REVMTGAMT")
            _useNewHud = _dbEngine.GetFieldPointer(_ccMaster, "USENEWHUD")
            _techFee = _dbEngine.GetFieldPointer(_ccMaster, "TECHFEE")
            _techApply = _dbEngine.GetFieldPointer(_ccMaster, "TECHAPPLY")
            ' CPLNAME and the five CPL address columns form one more address group. Unlike the
            ' other groups, it has no phone or contact columns.
            _cplName = _dbEngine.GetFieldPointer(_ccMaster, "CPLNAME")
            _cplStret1 = _dbEngine.GetFieldPointer(_ccMaster, "CPLSTRET1")
            _cplStret2 = _dbEngine.GetFieldPointer(_ccMaster, "CPLSTRET2")
            _cplCity = _dbEngine.GetFieldPointer(_ccMaster, "CPLCITY")
            _cplState = _dbEngine.GetFieldPointer(_ccMaster, "CPLSTATE")
            _cplZip = _dbEngine.GetFieldPointer(_ccMaster, "CPLZIP")
            ' ISUPDATED and INTEGRATED are resolved like every other column. This method neither
            ' reads nor sets their values.
            _isUpdated = _dbEngine.GetFieldPointer(_ccMaster, "ISUPDATED")
            _integrated = _dbEngine.GetFieldPointer(_ccMaster, "INTEGRATED")
            _discPoints = _dbEngine.GetFieldPointer(_ccMaster, "DISCPOINTS")
            _apprsProp = _dbEngine.GetFieldPointer(_ccMaster, "APPRSPROP")
            ' FLIPCASH is the last lookup, so it is the one most likely to be left unassigned if
            ' an earlier call throws. A new column added at the end would follow the same pattern.
            _flipCash = _dbEngine.GetFieldPointer(_ccMaster, "FLIPCASH")

        Catch ex As Exception
            ' Throw with no argument rethrows the caught exception with its original stack trace.
            ' The caller sees the failure exactly as GetFieldPointer raised it, and no field is
            ' reset or cleaned up first.
            Throw
        End Try
    End Sub


End Class
