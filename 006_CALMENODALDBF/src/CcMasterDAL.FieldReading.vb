' Copies the record the master table is currently on into a CCMasterExt, one column at a time,
' through _dbEngine and the class's field-pointer members. The result starts from
' Initialize_Field_Values, so any property whose assignment is skipped, such as a blank date,
' keeps that default. Text, memo, integer and double columns use the matching accessor, and flags
' go through ConvertToBoolean. Dates are parsed with the invariant culture, and three values are
' narrowed to Integer or Short. The method needs a current record, and on any error it shows a
' message box before rethrowing.
Imports CALMENO.DAL.EDMX.Models
Imports CALMENO.DAL.EDMX

Partial Public Class CcMasterDAL

    ''' <summary>
    ''' Reads the current record into a new CCMasterExt, one column per property. On any failure it
    ''' shows a message box and rethrows, so a partly read record is never returned.
    ''' </summary>
    Private Function Get_Field_Values() As CCMasterExt
        ' Starts from the defaults set by Initialize_Field_Values.
        Dim ce As CCMasterExt = Initialize_Field_Values()
        Try
            ' Reads run strictly top to bottom. A conversion that throws skips every later
            ' assignment, and the error is rethrown below.
            With ce
                .FILENO = _dbEngine.GetFieldValue_String(_fileNo)
                .TRACKNAME = _dbEngine.GetFieldValue_String(_trackName)
                .CBANKCODE = _dbEngine.GetFieldValue_String(_cBankCode)
                .SETLAGENT = _dbEngine.GetFieldValue_String(_setlAgent)
                .SETLSTREET = _dbEngine.GetFieldValue_String(_setlStreet)
                .SETLCITYST = _dbEngine.GetFieldValue_String(_setlCitySt)
                .SETLPHONE = _dbEngine.GetFieldValue_String(_setlPhone)
                .SETLCOUNTY = _dbEngine.GetFieldValue_String(_setlCounty)
                .CLOSEOFCR = _dbEngine.GetFieldValue_String(_closeOfcr)
                .CLOSEPREP = _dbEngine.GetFieldValue_String(_closePrep)
                ' ORDTAKENBY, ORDMKTREP and TITLEOPER are read as integers, and each one is
                ' followed by its own stored string column. This method copies both values and
                ' derives neither from the other, so the two can disagree if only one of them was
                ' written.
                .ORDTAKENBY = _dbEngine.GetFieldValue_Integer(_ordTakenBy)
                .SORDTAKENB = _dbEngine.GetFieldValue_String(_sOrdTakenB)
                .ORDMKTREP = _dbEngine.GetFieldValue_Integer(_ordMktRep)
                .SRDMKTRE = _dbEngine.GetFieldValue_String(_srdMktRe)
                .TITLEOPER = _dbEngine.GetFieldValue_Integer(_titleOper)
                .SITLEOPE = _dbEngine.GetFieldValue_String(_sitleOpe)
                ' The buyer and seller name lists are memo columns read with GetFieldValue_Memo.
                ' The acknowledgement fields BPROACKNOW and SPROACKNOW are plain strings.
                .BNAMES = _dbEngine.GetFieldValue_Memo(_bNames)
                .BNAMESJOIN = _dbEngine.GetFieldValue_Memo(_bNamesJoin)
                .BNAMESAKA = _dbEngine.GetFieldValue_Memo(_bNamesAka)
                .BPROACKNOW = _dbEngine.GetFieldValue_String(_bProAcknow)
                .SNAMES = _dbEngine.GetFieldValue_Memo(_sNames)
                .SNAMESJOIN = _dbEngine.GetFieldValue_Memo(_sNamesJoin)
                .SNAMESAKA = _dbEngine.GetFieldValue_Memo(_sNamesAka)
                .SPROACKNOW = _dbEngine.GetFieldValue_String(_sProAcknow)

                ' Dates come back as strings, and an empty string means the column is blank. A
                ' blank date leaves the property at its initialized value instead of being
                ' converted. A non-empty string that cannot be parsed as a date throws
                ' FormatException, and every field after it is left unread.
                Dim result As String = _dbEngine.GetFieldValue_Date(_closeDate)
                If result <> String.Empty Then
                    ' The invariant culture makes the parse independent of the user's regional
                    ' settings, so the same stored text gives the same date on every machine.
                    .CLOSEDATE = Date.Parse(result, Globalization.CultureInfo.InvariantCulture)
                End If
                ' Times are kept in integer columns separate from the date they belong to. They
                ' are read even when that date was blank.
                .CLOSETIME = _dbEngine.GetFieldValue_Integer(_closeTime)
                .LOANNO = _dbEngine.GetFieldValue_String(_loanNo)
                ' Converted through Decimal to Integer, so cents are lost. CInt rounds half to
                ' even, so 150000.5 becomes 150000 and 150001.5 becomes 150002. An amount above
                ' 2,147,483,647 throws OverflowException, which ends the whole read in the Catch.
                .LOANAMOUNT = CInt(CDec(_dbEngine.GetFieldValue_Double(_loanAmount)))
                ' SALESPRICE is assigned straight from the Double read, without the CInt narrowing
                ' used for LOANAMOUNT, so its fraction is not rounded away here.
                .SALESPRICE = _dbEngine.GetFieldValue_Double(_salesPrice)

                ' result is overwritten before each test, so a blank date never picks up the
                ' previous field's value.
                result = _dbEngine.GetFieldValue_Date(_ordMadeDat)
                If result <> String.Empty Then
                    .ORDMADEDAT = Date.Parse(result, Globalization.CultureInfo.InvariantCulture)
                End If
                .ORDMADETIM = _dbEngine.GetFieldValue_Integer(_ordMadeTim)

                result = _dbEngine.GetFieldValue_Date(_dueBackDat)
                If result <> String.Empty Then
                    .DUEBACKDAT = Date.Parse(result, Globalization.CultureInfo.InvariantCulture)
                End If
                .DUEBACKTIM = _dbEngine.GetFieldValue_Integer(_dueBackTim)
                .FILESTATUS = _dbEngine.GetFieldValue_String(_fileStatus)
                ' Only an exactly empty status is replaced. Any other value, including one the
                ' rest of the program does not recognise, is kept as read.
                If .FILESTATUS = String.Empty Then
                    .FILESTATUS = "O"
                End If
                .CLOSETYPE = _dbEngine.GetFieldValue_Integer(_closeType)
                .FHAVACASNO = _dbEngine.GetFieldValue_String(_fhaVaCasNo)
                ' These logical columns are read as strings and turned into Boolean by
                ' ConvertToBoolean. Which stored texts count as true is decided by that method,
                ' not here.
                .REFINANCE = Me.ConvertToBoolean(_dbEngine.GetFieldValue_String(_refinance))
                .INSURED = Me.ConvertToBoolean(_dbEngine.GetFieldValue_String(_insured))
                .DAYSELLER = Me.ConvertToBoolean(_dbEngine.GetFieldValue_String(_daySeller))
                .TOINCLUSIV = Me.ConvertToBoolean(_dbEngine.GetFieldValue_String(_toInclusiv))
                ' The assumed amount, the equity amount and the interest rate are copied as
                ' stored. No scaling is done, so a rate is kept in whatever form it was saved.
                .ASMPAMOUNT = _dbEngine.GetFieldValue_Double(_asmpAmount)
                .EQTYAMOUNT = _dbEngine.GetFieldValue_Double(_eqtyAmount)
                .INTRATE = _dbEngine.GetFieldValue_Double(_intRate)
                ' CShort accepts -32768 to 32767. A larger stored value throws OverflowException
                ' and stops the read here. LOANMONTHS on the next line has the same limit.
                .LOANYEARS = CShort(_dbEngine.GetFieldValue_Integer(_loanYears))
                .LOANMONTHS = CShort(_dbEngine.GetFieldValue_Integer(_loanMonths))
                .PIINITIAL = _dbEngine.GetFieldValue_Double(_piInitial)
                .PIADJMENT = _dbEngine.GetFieldValue_Double(_piAdjment)

                ' Four dates in a row, each with its own blank check. A blank date keeps its
                ' initialized value, while the dates around it are still parsed.
                result = _dbEngine.GetFieldValue_Date(_fstPayDate)
                If result <> String.Empty Then
                    .FSTPAYDATE = Date.Parse(result, Globalization.CultureInfo.InvariantCulture)
                End If

                result = _dbEngine.GetFieldValue_Date(_maturDate)
                If result <> String.Empty Then
                    .MATURDATE = Date.Parse(result, Globalization.CultureInfo.InvariantCulture)
                End If

                result = _dbEngine.GetFieldValue_Date(_recsnDate)
                If result <> String.Empty Then
                    .RECSNDATE = Date.Parse(result, Globalization.CultureInfo.InvariantCulture)
                End If

                result = _dbEngine.GetFieldValue_Date(_intBegDate)
                If result <> String.Empty Then
                    .INTBEGDATE = Date.Parse(result, Globalization.CultureInfo.InvariantCulture)
                End If

                .PAYSCHEDUL = _dbEngine.GetFieldValue_Integer(_paySchedul)
                .PMTADJMENT = _dbEngine.GetFieldValue_Double(_pmtAdjment)
                ' MLSFEE is a flag, and MLSFEEAMT, MLSFEEPER and MLSFEETOT are separate doubles.
                ' Nothing here recomputes the total from the amount and percent, so the stored
                ' total is taken as it is.
                .MLSFEE = Me.ConvertToBoolean(_dbEngine.GetFieldValue_String(_mlsFee))
                .MLSFEEAMT = _dbEngine.GetFieldValue_Double(_mlsFeeAmt)
                .MLSFEEPER = _dbEngine.GetFieldValue_Double(_mlsFeePer)
                .MLSFEETOT = _dbEngine.GetFieldValue_Double(_mlsFeeTot)
                .MLSFEERED = _dbEngine.GetFieldValue_String(_mlsFeeRed)

                ' INTERTYPE and INTERDAYYR are raw integer codes. Their values are not checked
                ' here, so any stored number passes through.
                .INTERTYPE = _dbEngine.GetFieldValue_Integer(_interType)
                .INTERDAYYR = _dbEngine.GetFieldValue_Integer(_interDayYr)

                result = _dbEngine.GetFieldValue_Date(_interFmDat)
                If result <> String.Empty Then
                    .INTERFMDAT = Date.Parse(result, Globalization.CultureInfo.InvariantCulture)
                End If

                result = _dbEngine.GetFieldValue_Date(_interToDat)
                If result <> String.Empty Then
                    .INTERTODAT = Date.Parse(result, Globalization.CultureInfo.InvariantCulture)
                End If

                .INTERPERDY = _dbEngine.GetFieldValue_Double(_interPerDy)
                ' INTERPERDY and INTINTERST are copied as stored. This method does not recompute
                ' interest from the rate, the day basis or the from and to dates read just above.
                .INTINTERST = _dbEngine.GetFieldValue_Double(_intInterst)
                .CUSHIONAMT = _dbEngine.GetFieldValue_Double(_cushionAmt)
                .UWCODE = _dbEngine.GetFieldValue_String(_uwCode)
                .UWSTUSE = _dbEngine.GetFieldValue_String(_uwStUse)
                .UWAREA = _dbEngine.GetFieldValue_String(_uwArea)
                .BATCHID = _dbEngine.GetFieldValue_String(_batchId)
                .AGNTCODE = _dbEngine.GetFieldValue_String(_agntCode)
                .ORDEREDBY = _dbEngine.GetFieldValue_String(_orderedBy)
                .ORDBYCODE = _dbEngine.GetFieldValue_String(_ordByCode)
                .AGNTFILENO = _dbEngine.GetFieldValue_String(_agntFileNo)
                .LENDINSURE = _dbEngine.GetFieldValue_Memo(_lendInsure)
                .LENDATTMNT = _dbEngine.GetFieldValue_Memo(_lendAttmnt)
                .TITLEVEST = _dbEngine.GetFieldValue_Memo(_titleVest)

                .TYPEESTATE = _dbEngine.GetFieldValue_Integer(_typeEstate)
                .LNDCEQLOAN = Me.ConvertToBoolean(_dbEngine.GetFieldValue_String(_lndCeqLoan))
                .OWNCEQSALE = Me.ConvertToBoolean(_dbEngine.GetFieldValue_String(_ownCeqSale))
                ' BASEFILE, PREVFILENO and FILELOCKED are only copied. Nothing here acts on the
                ' lock flag or checks that the base-file flag and the previous file number agree.
                .BASEFILE = Me.ConvertToBoolean(_dbEngine.GetFieldValue_String(_baseFile))
                .PREVFILENO = _dbEngine.GetFieldValue_String(_prevFileNo)
                .FILELOCKED = Me.ConvertToBoolean(_dbEngine.GetFieldValue_String(_fileLocked))
                .SETLCHRGS = Me.ConvertToBoolean(_dbEngine.GetFieldValue_String(_setlChrgs))
                .SETLSIGNER = _dbEngine.GetFieldValue_String(_setlSigner)
                ' The lender block is read from this table's own columns, not looked up from
                ' CARDS.DBF. These values therefore reflect what was stored with the file, even if
                ' the lender's card has changed since.
                .LENDCODE = _dbEngine.GetFieldValue_String(_lendCode)
                .LENDNAME = _dbEngine.GetFieldValue_String(_lendName)
                .LENDSTRET1 = _dbEngine.GetFieldValue_String(_lendStret1)
                .LENDSTRET2 = _dbEngine.GetFieldValue_String(_lendStret2)
                .LENDCITY = _dbEngine.GetFieldValue_String(_lendCity)
                .LENDSTATE = _dbEngine.GetFieldValue_String(_lendState)
                .LENDZIP = _dbEngine.GetFieldValue_String(_lendZip)
                .LENDCOUNTY = _dbEngine.GetFieldValue_String(_lendCounty)
                .LENDPHONE1 = _dbEngine.GetFieldValue_String(_lendPhone1)
                .LENDPHEXT1 = _dbEngine.GetFieldValue_String(_lendPhExt1)
                .LENDPHONE2 = _dbEngine.GetFieldValue_String(_lendPhone2)
                .LENDPHEXT2 = _dbEngine.GetFieldValue_String(_lendPhExt2)
                .LENDFAX = _dbEngine.GetFieldValue_String(_lendFax)
                .LENDCONTCT = _dbEngine.GetFieldValue_String(_lendContct)
                .LENDEMAIL = _dbEngine.GetFieldValue_String(_lendEmail)
                .LND2STRET1 = _dbEngine.GetFieldValue_String(_lnd2Stret1)
                .LND2STRET2 = _dbEngine.GetFieldValue_String(_lnd2Stret2)
                .LND2CITY = _dbEngine.GetFieldValue_String(_lnd2City)
                .LND2STATE = _dbEngine.GetFieldValue_String(_lnd2State)
                .LND2ZIP = _dbEngine.GetFieldValue_String(_lnd2Zip)
                .LND2COUNTY = _dbEngine.GetFieldValue_String(_lnd2County)
                .LENDSHNAME = _dbEngine.GetFieldValue_String(_lendShName)
                .STATEOFINC = _dbEngine.GetFieldValue_String(_stateOfInc)
                .LENDPAYAT = _dbEngine.GetFieldValue_String(_lendPayAt)
                ' LENDLATPCT is assigned from the Double read directly, whereas CardsDAL converts
                ' the column of the same name to Decimal with CDec.
                .LENDLATPCT = _dbEngine.GetFieldValue_Double(_lendLatPct)
                .LENDLATDAY = _dbEngine.GetFieldValue_Integer(_lendLatDay)
                .LENDDAYINS = _dbEngine.GetFieldValue_Integer(_lendDayIns)
                .LENDVACLS = Me.ConvertToBoolean(_dbEngine.GetFieldValue_String(_lendVaCls))
                .LENDATTACH = _dbEngine.GetFieldValue_Memo(_lendAttach)
                .LENDTRUSTE = _dbEngine.GetFieldValue_Memo(_lendTruste)
                ' The investor, realtor, customer and search blocks below follow the same pattern
                ' of plain string reads. Each block has a second address set, prefixed INT2, RL12,
                ' RL22, CUT2 and SRH2.
                .INVTRCODE = _dbEngine.GetFieldValue_String(_invtrCode)
                .INVTNAME = _dbEngine.GetFieldValue_String(_invtName)
                .INVTSTRET1 = _dbEngine.GetFieldValue_String(_invtStret1)
                .INVTSTRET2 = _dbEngine.GetFieldValue_String(_invtStret2)
                .INVTCITY = _dbEngine.GetFieldValue_String(_invtCity)
                .INVTSTATE = _dbEngine.GetFieldValue_String(_invtState)
                .INVTZIP = _dbEngine.GetFieldValue_String(_invtZip)
                .INVTPHONE1 = _dbEngine.GetFieldValue_String(_invtPhone1)
                .INVTPHEXT1 = _dbEngine.GetFieldValue_String(_invtPhExt1)
                .INVTPHONE2 = _dbEngine.GetFieldValue_String(_invtPhone2)
                .INVTPHEXT2 = _dbEngine.GetFieldValue_String(_invtPhExt2)
                .INVTFAX = _dbEngine.GetFieldValue_String(_invtFax)
                .INVTCONTCT = _dbEngine.GetFieldValue_String(_invtContct)
                .INVTEMAIL = _dbEngine.GetFieldValue_String(_invtEmail)
                .INT2STRET1 = _dbEngine.GetFieldValue_String(_int2Stret1)
                .INT2STRET2 = _dbEngine.GetFieldValue_String(_int2Stret2)
                .INT2CITY = _dbEngine.GetFieldValue_String(_int2City)
                .INT2STATE = _dbEngine.GetFieldValue_String(_int2State)
                .INT2ZIP = _dbEngine.GetFieldValue_String(_int2Zip)
                .REALTYCO1 = _dbEngine.GetFieldValue_String(_realtyCo1)
                .RLT1NAME = _dbEngine.GetFieldValue_String(_rlt1Name)
                .RLT1AGTCOD = _dbEngine.GetFieldValue_String(_rlt1AgtCod)
                .REALTYAGT1 = _dbEngine.GetFieldValue_String(_realtyAgt1)
                .RLT1STRET1 = _dbEngine.GetFieldValue_String(_rlt1Stret1)
                .RLT1STRET2 = _dbEngine.GetFieldValue_String(_rlt1Stret2)
                .RLT1CITY = _dbEngine.GetFieldValue_String(_rlt1City)
                .RLT1STATE = _dbEngine.GetFieldValue_String(_rlt1State)
                .RLT1ZIP = _dbEngine.GetFieldValue_String(_rlt1Zip)
                .RL12STRET1 = _dbEngine.GetFieldValue_String(_rl12Stret1)
                .RL12STRET2 = _dbEngine.GetFieldValue_String(_rl12Stret2)
                .RL12CITY = _dbEngine.GetFieldValue_String(_rl12City)
                .RL12STATE = _dbEngine.GetFieldValue_String(_rl12State)
                .RL12ZIP = _dbEngine.GetFieldValue_String(_rl12Zip)
                .RLT1PHONE1 = _dbEngine.GetFieldValue_String(_rlt1Phone1)
                .RLT1PHEXT1 = _dbEngine.GetFieldValue_String(_rlt1PhExt1)
                .RLT1PHONE2 = _dbEngine.GetFieldValue_String(_rlt1Phone2)
                .RLT1PHEXT2 = _dbEngine.GetFieldValue_String(_rlt1PhExt2)
                .RLT1FAX = _dbEngine.GetFieldValue_String(_rlt1Fax)
                .RLT1CONTCT = _dbEngine.GetFieldValue_String(_rlt1Contct)
                .RLT1EMAIL = _dbEngine.GetFieldValue_String(_rlt1Email)
                .RLT1AGTEML = _dbEngine.GetFieldValue_String(_rlt1AgtEml)
                .REALTYCO2 = _dbEngine.GetFieldValue_String(_realtyCo2)
                .RLT2NAME = _dbEngine.GetFieldValue_String(_rlt2Name)
                .RLT2AGTCOD = _dbEngine.GetFieldValue_String(_rlt2AgtCod)
                .REALTYAGT2 = _dbEngine.GetFieldValue_String(_realtyAgt2)
                .RLT2STRET1 = _dbEngine.GetFieldValue_String(_rlt2Stret1)
                .RLT2STRET2 = _dbEngine.GetFieldValue_String(_rlt2Stret2)
                .RLT2CITY = _dbEngine.GetFieldValue_String(_rlt2City)
                .RLT2STATE = _dbEngine.GetFieldValue_String(_rlt2State)
                .RLT2ZIP = _dbEngine.GetFieldValue_String(_rlt2Zip)
                .RL22STRET1 = _dbEngine.GetFieldValue_String(_rl22Stret1)
                .RL22STRET2 = _dbEngine.GetFieldValue_String(_rl22Stret2)
                .RL22CITY = _dbEngine.GetFieldValue_String(_rl22City)
                .RL22STATE = _dbEngine.GetFieldValue_String(_rl22State)
                .RL22ZIP = _dbEngine.GetFieldValue_String(_rl22Zip)
                .RLT2PHONE1 = _dbEngine.GetFieldValue_String(_rlt2Phone1)
                .RLT2PHEXT1 = _dbEngine.GetFieldValue_String(_rlt2PhExt1)
                .RLT2PHONE2 = _dbEngine.GetFieldValue_String(_rlt2Phone2)
                .RLT2PHEXT2 = _dbEngine.GetFieldValue_String(_rlt2PhExt2)
                .RLT2FAX = _dbEngine.GetFieldValue_String(_rlt2Fax)
                .RLT2CONTCT = _dbEngine.GetFieldValue_String(_rlt2Contct)
                .RLT2EMAIL = _dbEngine.GetFieldValue_String(_rlt2Email)
                .RLT2AGTEML = _dbEngine.GetFieldValue_String(_rlt2AgtEml)
                .CUSTCODE = _dbEngine.GetFieldValue_String(_custCode)
                .CUSTNAME = _dbEngine.GetFieldValue_String(_custName)
                .CUSTSTRET1 = _dbEngine.GetFieldValue_String(_custStret1)
                .CUSTSTRET2 = _dbEngine.GetFieldValue_String(_custStret2)
                .CUSTCITY = _dbEngine.GetFieldValue_String(_custCity)
                .CUSTSTATE = _dbEngine.GetFieldValue_String(_custState)
                .CUSTZIP = _dbEngine.GetFieldValue_String(_custZip)
                .CUSTPHONE1 = _dbEngine.GetFieldValue_String(_custPhone1)
                .CUSTPHEXT1 = _dbEngine.GetFieldValue_String(_custPhExt1)
                .CUSTPHONE2 = _dbEngine.GetFieldValue_String(_custPhone2)
                .CUSTPHEXT2 = _dbEngine.GetFieldValue_String(_custPhExt2)
                .CUSTFAX = _dbEngine.GetFieldValue_String(_custFax)
                .CUSTCONTCT = _dbEngine.GetFieldValue_String(_custContct)
                .CUSTEMAIL = _dbEngine.GetFieldValue_String(_custEmail)
                .CUT2STRET1 = _dbEngine.GetFieldValue_String(_cut2Stret1)
                .CUT2STRET2 = _dbEngine.GetFieldValue_String(_cut2Stret2)
                .CUT2CITY = _dbEngine.GetFieldValue_String(_cut2City)
                .CUT2STATE = _dbEngine.GetFieldValue_String(_cut2State)
                .CUT2ZIP = _dbEngine.GetFieldValue_String(_cut2Zip)
                ' AGNTUWRATE and AGNTSEARCH are assigned from Doubles here, without the CDec that
                ' CardsDAL applies to the columns of the same names.
                .AGNTUWRATE = _dbEngine.GetFieldValue_Double(_agntUwRate)
                .AGNTNUMBER = _dbEngine.GetFieldValue_String(_agntNumber)
                .AGNTSEARCH = _dbEngine.GetFieldValue_Double(_agntSearch)
                .AGNTREMIT = Me.ConvertToBoolean(_dbEngine.GetFieldValue_String(_agntRemit))
                .SRCHCODE = _dbEngine.GetFieldValue_String(_srchCode)
                .SRCHNAME = _dbEngine.GetFieldValue_String(_srchName)
                .SRCHSTRET1 = _dbEngine.GetFieldValue_String(_srchStret1)
                .SRCHSTRET2 = _dbEngine.GetFieldValue_String(_srchStret2)
                .SRCHCITY = _dbEngine.GetFieldValue_String(_srchCity)
                .SRCHSTATE = _dbEngine.GetFieldValue_String(_srchState)
                .SRCHZIP = _dbEngine.GetFieldValue_String(_srchZip)
                .SRCHCOUNTY = _dbEngine.GetFieldValue_String(_srchCounty)
                .SRCHPHONE1 = _dbEngine.GetFieldValue_String(_srchPhone1)
                .SRCHPHEXT1 = _dbEngine.GetFieldValue_String(_srchPhExt1)
                .SRCHPHONE2 = _dbEngine.GetFieldValue_String(_srchPhone2)
                .SRCHPHEXT2 = _dbEngine.GetFieldValue_String(_srchPhExt2)
                .SRCHFAX = _dbEngine.GetFieldValue_String(_srchFax)
                .SRCHCONTCT = _dbEngine.GetFieldValue_String(_srchContct)
                .SRCHEMAIL = _dbEngine.GetFieldValue_String(_srchEmail)
                .SRH2STRET1 = _dbEngine.GetFieldValue_String(_srh2Stret1)
                .SRH2STRET2 = _dbEngine.GetFieldValue_String(_srh2Stret2)
                .SRH2CITY = _dbEngine.GetFieldValue_String(_srh2City)
                .SRH2STATE = _dbEngine.GetFieldValue_String(_srh2State)
                .SRH2ZIP = _dbEngine.GetFieldValue_String(_srh2Zip)
                .SRH2COUNTY = _dbEngine.GetFieldValue_String(_srh2County)
                ' Office, order and customer class codes are copied as stored strings, with no
                ' lookup and no default.
                .OFFICECODE = _dbEngine.GetFieldValue_String(_officeCode)
                .ORDERCLASS = _dbEngine.GetFieldValue_String(_orderClass)
                .ORDERTYPE = _dbEngine.GetFieldValue_String(_orderType)
                .CUSTCLASS = _dbEngine.GetFieldValue_String(_custClass)
                ' Same blank-date rule as CLOSEDATE. An empty cancel date leaves CANCELEDDT at its
                ' initialized value rather than clearing it.
                result = _dbEngine.GetFieldValue_Date(_canceledDt)
                If result <> String.Empty Then
                    .CANCELEDDT = Date.Parse(result, Globalization.CultureInfo.InvariantCulture)
                End If
                ' AGENTCODE is a separate column from AGNTCODE, which was read earlier. Both are
                ' copied, and neither is filled from the other.
                .AGENTCODE = _dbEngine.GetFieldValue_String(_agentCode)
                .BSIGNHUD = _dbEngine.GetFieldValue_Memo(_bSignHud)
                .SSIGNHUD = _dbEngine.GetFieldValue_Memo(_sSignHud)

                result = _dbEngine.GetFieldValue_Date(_ordBackDat)
                If result <> String.Empty Then
                    .ORDBACKDAT = Date.Parse(result, Globalization.CultureInfo.InvariantCulture)
                End If
                .ORDBACKTIM = _dbEngine.GetFieldValue_Integer(_ordBackTim)

                result = _dbEngine.GetFieldValue_Date(_disburseDt)
                If result <> String.Empty Then
                    .DISBURSEDT = Date.Parse(result, Globalization.CultureInfo.InvariantCulture)
                End If
                ' REVERSEMTG and REVMTGAMT are read independently, so an amount can be present
                ' while the flag converts to False.
                .REVERSEMTG = Me.ConvertToBoolean(_dbEngine.GetFieldValue_String(_reverseMtg))
                .REVMTGAMT = _dbEngine.GetFieldValue_Double(_revMtgAmt)
                ' USENEWHUD is read as an integer code and kept as one, not passed through
                ' ConvertToBoolean like the flags.
                .USENEWHUD = _dbEngine.GetFieldValue_Integer(_useNewHud)
                .TECHFEE = _dbEngine.GetFieldValue_Double(_techFee)
                ' This flag is read as an integer, while every other flag in this method is read
                ' as a string. Keep the read call matched to the column's type if either one
                ' changes.
                .TECHAPPLY = Me.ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_techApply))
                .CPLNAME = _dbEngine.GetFieldValue_String(_cplName)
                .CPLSTRET1 = _dbEngine.GetFieldValue_String(_cplStret1)
                .CPLSTRET2 = _dbEngine.GetFieldValue_String(_cplStret2)
                .CPLCITY = _dbEngine.GetFieldValue_String(_cplCity)
                .CPLSTATE = _dbEngine.GetFieldValue_String(_cplState)
                .CPLZIP = _dbEngine.GetFieldValue_String(_cplZip)
                ' ISUPDATED and INTEGRATED are only read here, and this method never changes them.
                .ISUPDATED = Me.ConvertToBoolean(_dbEngine.GetFieldValue_String(_isUpdated))
                .INTEGRATED = Me.ConvertToBoolean(_dbEngine.GetFieldValue_String(_integrated))
                .DISCPOINTS = _dbEngine.GetFieldValue_Double(_discPoints)
                .APPRSPROP = _dbEngine.GetFieldValue_Double(_apprsProp)
                .FLIPCASH = Me.ConvertToBoolean(_dbEngine.GetFieldValue_String(_flipCash))
            End With
        Catch ex As Exception
            ' When there is an inner exception, only its full text is shown, not the outer
            ' message. The error is then rethrown. A non-interactive caller would block on the
            ' message box.
            If ex.InnerException IsNot Nothing Then
                MsgBox(ex.InnerException.ToString)
            Else
                MsgBox(ex.ToString)
            End If
            ' A bare Throw keeps the original exception and its stack trace. The caller therefore
            ' sees, for example, the FormatException from a bad date or the OverflowException from
            ' LOANYEARS.
            Throw
        End Try

        ' Reached only when every read succeeded. ce then holds the whole record, with blank dates
        ' left at their defaults and an empty FILESTATUS replaced by O.
        Return ce

    End Function

End Class
