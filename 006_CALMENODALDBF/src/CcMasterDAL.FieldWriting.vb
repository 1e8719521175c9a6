' Copies the values of one CCMasterExt entity into the row that _dbEngine is currently on, one
' SetFieldValue call per field written, in a single straight pass with no loops or early returns.
' The calls pair a field-name member of CcMasterDAL, such as _trackName, with the matching entity
' property, so the order of the lines here is the order the fields are written. Values are shaped
' by kind on the way: the file number is upper-cased, dates become text, flags become "T" or "F",
' some numbers go through CDbl or CInt, and long text is tagged as memo. The caller has to put
' _dbEngine on the right row first and store the row afterwards, since this code only sets values.
Imports CALMENO.DAL.EDMX
Imports CALMENO.DAL.EDMX.Models

Partial Public Class CcMasterDAL

    ''' <summary>
    ''' Writes every property of entItem into the current row of the dBase table through _dbEngine.
    ''' It does not move to, append or save a row. Fields are written one after another, so an
    ''' exception part-way through leaves the earlier fields set and the later ones unwritten.
    ''' </summary>
    Private Sub Set_Field_Values(entItem As CCMasterExt, fileNo As String)

        ' Every write sits inside this one Try, so any failure stops the pass at that field and
        ' goes to the Catch at the end, whether it comes from a conversion here or from
        ' SetFieldValue itself.
        Try
            ' The fileNo steps below use the parameter, not entItem, so they run before anything
            ' reads entItem. If entItem is Nothing and fileNo is not empty, the file number is
            ' still written, and the NullReferenceException only comes at the track name, which
            ' leaves that one field changed.
            With entItem
                'Set the record values
                fileNo = fileNo.ToUpper
                ' An empty file number skips this write and leaves the row's file number as it
                ' was. A Nothing fileNo throws at ToUpper above, before any field is written, and
                ' ends in the message box.
                If Not fileNo = String.Empty Then
                    ' fileNo is passed ByVal, so the upper-casing above changes only the local
                    ' copy and the caller's string stays as it was. The row gets the upper-case
                    ' form, for example "ab-12" is stored as "AB-12".
                    _dbEngine.SetFieldValue(_fileNo, fileNo.ToUpper)
                End If
                ' Plain properties like this one go to SetFieldValue on every call with no Nothing
                ' check, unlike the nullable ones further down. What such a field holds after a
                ' Nothing is therefore up to SetFieldValue.
                _dbEngine.SetFieldValue(_trackName, .TRACKNAME)
                _dbEngine.SetFieldValue(_cBankCode, .CBANKCODE)
                _dbEngine.SetFieldValue(_setlAgent, .SETLAGENT)
                _dbEngine.SetFieldValue(_setlStreet, .SETLSTREET)
                _dbEngine.SetFieldValue(_setlCitySt, .SETLCITYST)
                _dbEngine.SetFieldValue(_setlCounty, .SETLCOUNTY)
                _dbEngine.SetFieldValue(_setlPhone, .SETLPHONE)
                _dbEngine.SetFieldValue(_setlSigner, .SETLSIGNER)
                ' The extra FieldType.Memo argument sends these long name lists through the
                ' engine's memo path. The short text fields around them use the plain two-argument
                ' form.
                _dbEngine.SetFieldValue(_bNames, .BNAMES, FieldType.Memo)
                _dbEngine.SetFieldValue(_bNamesAka, .BNAMESAKA, FieldType.Memo)
                _dbEngine.SetFieldValue(_bProAcknow, .BPROACKNOW)
                _dbEngine.SetFieldValue(_sNames, .SNAMES, FieldType.Memo)
                _dbEngine.SetFieldValue(_sNamesAka, .SNAMESAKA, FieldType.Memo)
                _dbEngine.SetFieldValue(_sProAcknow, .SPROACKNOW)
                ' Nullable values are written only when present. When one is Nothing the call is
                ' skipped, so the field keeps whatever the current row already held. Dates go out
                ' as MM/dd/yyyy text with the extra argument 1, and a single-digit month or day
                ' gets a leading zero. The "/" in the format is the current culture's date
                ' separator, so a culture with a different separator changes the stored text.
                If Not (.ORDMADEDAT Is Nothing) Then _dbEngine.SetFieldValue(_ordMadeDat, .ORDMADEDAT.Value.ToString("MM/dd/yyyy"), FieldType.Dates)
                ' Time values are written as they are, without the formatting the dates get.
                If Not (.ORDMADETIM Is Nothing) Then _dbEngine.SetFieldValue(_ordMadeTim, .ORDMADETIM)
                ' Each date and its matching time are checked on their own, so a due-back date can
                ' be written while the row keeps an older due-back time, or the other way round.
                If Not (.DUEBACKDAT Is Nothing) Then _dbEngine.SetFieldValue(_dueBackDat, .DUEBACKDAT.Value.ToString("MM/dd/yyyy"), FieldType.Dates)
                If Not (.DUEBACKTIM Is Nothing) Then _dbEngine.SetFieldValue(_dueBackTim, .DUEBACKTIM)
                ' In Visual Basic a Nothing string compares equal to String.Empty, so both an
                ' empty and a missing status become "O". The default is also stored back on
                ' entItem, so the caller sees the changed status after this call.
                If .FILESTATUS = String.Empty Then .FILESTATUS = "O"
                ' The default is applied first, so this write never sends an empty or missing
                ' status. A status made only of spaces is not equal to String.Empty and goes out
                ' unchanged.
                _dbEngine.SetFieldValue(_fileStatus, .FILESTATUS)
                If Not (.CLOSETYPE Is Nothing) Then _dbEngine.SetFieldValue(_closeType, .CLOSETYPE)
                _dbEngine.SetFieldValue(_fhaVaCasNo, .FHAVACASNO)
                ' REFINANCE goes out as text made by CStr rather than as a "T" or "F" letter, so
                ' its stored form is whatever CStr gives for the property's type.
                If Not (.REFINANCE Is Nothing) Then _dbEngine.SetFieldValue(_refinance, CStr(.REFINANCE))

                ' Yes/no fields are stored as the single letters "T" and "F". A missing value is
                ' written as "F", so the field never keeps an older "T" after this call. The same
                ' pattern repeats for every flag below.
                If .INSURED IsNot Nothing Then
                    ' The IsNot check above has already ruled out Nothing, so this test reads only
                    ' the Boolean value: True writes "T" and False writes "F".
                    If .INSURED Then
                        _dbEngine.SetFieldValue(_insured, "T")
                    Else
                        _dbEngine.SetFieldValue(_insured, "F")
                    End If
                Else
                    _dbEngine.SetFieldValue(_insured, "F")
                End If

                If .DAYSELLER IsNot Nothing Then
                    If .DAYSELLER Then
                        _dbEngine.SetFieldValue(_daySeller, "T")
                    Else
                        _dbEngine.SetFieldValue(_daySeller, "F")
                    End If
                Else
                    _dbEngine.SetFieldValue(_daySeller, "F")
                End If

                If .TOINCLUSIV IsNot Nothing Then
                    If .TOINCLUSIV Then
                        _dbEngine.SetFieldValue(_toInclusiv, "T")
                    Else
                        _dbEngine.SetFieldValue(_toInclusiv, "F")
                    End If
                Else
                    _dbEngine.SetFieldValue(_toInclusiv, "F")
                End If

                ' The taken-by value is written only when present, while SORDTAKENB next to it is
                ' written every time. The market-rep and title-operator pairs below follow the
                ' same split.
                If Not (.ORDTAKENBY Is Nothing) Then _dbEngine.SetFieldValue(_ordTakenBy, .ORDTAKENBY)
                _dbEngine.SetFieldValue(_sOrdTakenB, .SORDTAKENB)
                If Not (.ORDMKTREP Is Nothing) Then _dbEngine.SetFieldValue(_ordMktRep, .ORDMKTREP)
                _dbEngine.SetFieldValue(_srdMktRe, .SRDMKTRE)
                If Not (.TITLEOPER Is Nothing) Then _dbEngine.SetFieldValue(_titleOper, .TITLEOPER)
                _dbEngine.SetFieldValue(_sitleOpe, .SITLEOPE)
                _dbEngine.SetFieldValue(_closeOfcr, .CLOSEOFCR)
                _dbEngine.SetFieldValue(_closePrep, .CLOSEPREP)
                If Not (.CLOSEDATE Is Nothing) Then _dbEngine.SetFieldValue(_closeDate, .CLOSEDATE.Value.ToString("MM/dd/yyyy"), FieldType.Dates)
                If Not (.CLOSETIME Is Nothing) Then _dbEngine.SetFieldValue(_closeTime, .CLOSETIME)
                ' CDbl turns the value into a Double before writing. Amounts with many decimal
                ' places may not be held exactly in binary floating point.
                If Not (.LOANAMOUNT Is Nothing) Then _dbEngine.SetFieldValue(_loanAmount, CDbl(.LOANAMOUNT))
                ' .Value unwraps the Nullable and would throw InvalidOperationException on a
                ' missing value, which is why each such read sits behind its own Nothing check.
                ' The unwrapped number is passed as it is, with no CDbl.
                If Not (.SALESPRICE Is Nothing) Then _dbEngine.SetFieldValue(_salesPrice, .SALESPRICE.Value)
                If Not (.ASMPAMOUNT Is Nothing) Then _dbEngine.SetFieldValue(_asmpAmount, .ASMPAMOUNT.Value)
                If Not (.EQTYAMOUNT Is Nothing) Then _dbEngine.SetFieldValue(_eqtyAmount, .EQTYAMOUNT.Value)
                If Not (.INTRATE Is Nothing) Then _dbEngine.SetFieldValue(_intRate, .INTRATE.Value)
                ' LOANYEARS and LOANMONTHS are handed over without .Value, so SetFieldValue
                ' receives the property itself rather than its unwrapped number.
                If Not (.LOANYEARS Is Nothing) Then _dbEngine.SetFieldValue(_loanYears, .LOANYEARS)
                If Not (.LOANMONTHS Is Nothing) Then _dbEngine.SetFieldValue(_loanMonths, .LOANMONTHS)
                If Not (.PIINITIAL Is Nothing) Then _dbEngine.SetFieldValue(_piInitial, .PIINITIAL.Value)
                If Not (.PIADJMENT Is Nothing) Then _dbEngine.SetFieldValue(_piAdjment, .PIADJMENT.Value)
                If Not (.FSTPAYDATE Is Nothing) Then _dbEngine.SetFieldValue(_fstPayDate, .FSTPAYDATE.Value.ToString("MM/dd/yyyy"), FieldType.Dates)
                If Not (.MATURDATE Is Nothing) Then _dbEngine.SetFieldValue(_maturDate, .MATURDATE.Value.ToString("MM/dd/yyyy"), FieldType.Dates)
                If Not (.RECSNDATE Is Nothing) Then _dbEngine.SetFieldValue(_recsnDate, .RECSNDATE.Value.ToString("MM/dd/yyyy"), FieldType.Dates)
                If Not (.INTBEGDATE Is Nothing) Then _dbEngine.SetFieldValue(_intBegDate, .INTBEGDATE.Value.ToString("MM/dd/yyyy"), FieldType.Dates)
                ' As with the loan amount, the guard keeps CDbl from seeing a missing value, and
                ' the schedule value is written as a Double.
                If Not (.PAYSCHEDUL Is Nothing) Then _dbEngine.SetFieldValue(_paySchedul, CDbl(.PAYSCHEDUL))
                If Not (.PMTADJMENT Is Nothing) Then _dbEngine.SetFieldValue(_pmtAdjment, .PMTADJMENT.Value)
                If Not (.INTERTYPE Is Nothing) Then _dbEngine.SetFieldValue(_interType, .INTERTYPE)
                If Not (.INTERDAYYR Is Nothing) Then _dbEngine.SetFieldValue(_interDayYr, .INTERDAYYR)
                ' The interest from and to dates are guarded and formatted separately, so one end
                ' of the interest period can change while the other keeps its stored date.
                If Not (.INTERFMDAT Is Nothing) Then _dbEngine.SetFieldValue(_interFmDat, .INTERFMDAT.Value.ToString("MM/dd/yyyy"), FieldType.Dates)
                If Not (.INTERTODAT Is Nothing) Then _dbEngine.SetFieldValue(_interToDat, .INTERTODAT.Value.ToString("MM/dd/yyyy"), FieldType.Dates)
                If Not (.INTERPERDY Is Nothing) Then _dbEngine.SetFieldValue(_interPerDy, .INTERPERDY.Value)
                If Not (.INTINTERST Is Nothing) Then _dbEngine.SetFieldValue(_intInterst, .INTINTERST.Value)
                If Not (.TOTCOMBASE Is Nothing) Then _dbEngine.SetFieldValue(_totComBase, .TOTCOMBASE.Value)
                If Not (.TOTCOMPCT Is Nothing) Then _dbEngine.SetFieldValue(_totComPct, .TOTCOMPCT.Value)
                If Not (.TOTCOMAMT Is Nothing) Then _dbEngine.SetFieldValue(_totComAmt, .TOTCOMAMT.Value)

                ' The MLS fee flag and the three MLS fee amounts after it are independent. A False
                ' or missing flag writes "F" but does not stop the amounts from being written when
                ' they are present.
                If .MLSFEE IsNot Nothing Then
                    If .MLSFEE Then
                        _dbEngine.SetFieldValue(_mlsFee, "T")
                    Else
                        _dbEngine.SetFieldValue(_mlsFee, "F")
                    End If
                Else
                    _dbEngine.SetFieldValue(_mlsFee, "F")
                End If

                If Not (.MLSFEEAMT Is Nothing) Then _dbEngine.SetFieldValue(_mlsFeeAmt, .MLSFEEAMT.Value)
                If Not (.MLSFEEPER Is Nothing) Then _dbEngine.SetFieldValue(_mlsFeePer, .MLSFEEPER.Value)
                If Not (.MLSFEETOT Is Nothing) Then _dbEngine.SetFieldValue(_mlsFeeTot, .MLSFEETOT.Value)
                ' MLSFEERED has no guard and is written on every call, unlike the MLS fee amounts
                ' just above.
                _dbEngine.SetFieldValue(_mlsFeeRed, .MLSFEERED)
                If Not (.CUSHIONAMT Is Nothing) Then _dbEngine.SetFieldValue(_cushionAmt, .CUSHIONAMT.Value)

                ' From here the underwriter, batch and agent codes and the lender text blocks are
                ' written unconditionally, in the order listed.
                _dbEngine.SetFieldValue(_uwCode, .UWCODE)
                _dbEngine.SetFieldValue(_uwStUse, .UWSTUSE)
                _dbEngine.SetFieldValue(_uwArea, .UWAREA)
                _dbEngine.SetFieldValue(_batchId, .BATCHID)
                _dbEngine.SetFieldValue(_agntCode, .AGNTCODE)
                _dbEngine.SetFieldValue(_lendInsure, .LENDINSURE, FieldType.Memo)
                _dbEngine.SetFieldValue(_lendAttmnt, .LENDATTMNT, FieldType.Memo)
                _dbEngine.SetFieldValue(_titleVest, .TITLEVEST, FieldType.Memo)
                ' TYPEESTATE is written as a Double through CDbl, and only when present.
                If Not (.TYPEESTATE Is Nothing) Then _dbEngine.SetFieldValue(_typeEstate, CDbl(.TYPEESTATE))

                If .LNDCEQLOAN IsNot Nothing Then
                    If .LNDCEQLOAN Then
                        _dbEngine.SetFieldValue(_lndCeqLoan, "T")
                    Else
                        _dbEngine.SetFieldValue(_lndCeqLoan, "F")
                    End If
                Else
                    _dbEngine.SetFieldValue(_lndCeqLoan, "F")
                End If

                If .OWNCEQSALE IsNot Nothing Then
                    If .OWNCEQSALE Then
                        _dbEngine.SetFieldValue(_ownCeqSale, "T")
                    Else
                        _dbEngine.SetFieldValue(_ownCeqSale, "F")
                    End If
                Else
                    _dbEngine.SetFieldValue(_ownCeqSale, "F")
                End If

                If .BASEFILE IsNot Nothing Then
                    If .BASEFILE Then
                        _dbEngine.SetFieldValue(_baseFile, "T")
                    Else
                        _dbEngine.SetFieldValue(_baseFile, "F")
                    End If
                Else
                    _dbEngine.SetFieldValue(_baseFile, "F")
                End If

                ' PREVFILENO is written exactly as held on entItem. Only the fileNo parameter is
                ' upper-cased.
                _dbEngine.SetFieldValue(_prevFileNo, .PREVFILENO)
                _dbEngine.SetFieldValue(_bNamesJoin, .BNAMESJOIN, FieldType.Memo)
                _dbEngine.SetFieldValue(_sNamesJoin, .SNAMESJOIN, FieldType.Memo)

                ' A missing FILELOCKED writes "F" like the other flags, so after this call the
                ' row's lock flag reflects only entItem, whatever the row held before.
                If .FILELOCKED IsNot Nothing Then
                    If .FILELOCKED Then
                        _dbEngine.SetFieldValue(_fileLocked, "T")
                    Else
                        _dbEngine.SetFieldValue(_fileLocked, "F")
                    End If
                Else
                    _dbEngine.SetFieldValue(_fileLocked, "F")
                End If

                If .SETLCHRGS IsNot Nothing Then
                    If .SETLCHRGS Then
                        _dbEngine.SetFieldValue(_setlChrgs, "T")
                    Else
                        _dbEngine.SetFieldValue(_setlChrgs, "F")
                    End If
                Else
                    _dbEngine.SetFieldValue(_setlChrgs, "F")
                End If

                ' The lender block writes a main address and a second address (the LND2 fields)
                ' straight from entItem, with none of them guarded.
                _dbEngine.SetFieldValue(_lendCode, .LENDCODE)
                _dbEngine.SetFieldValue(_loanNo, .LOANNO)
                _dbEngine.SetFieldValue(_lendName, .LENDNAME)
                _dbEngine.SetFieldValue(_lendStret1, .LENDSTRET1)
                _dbEngine.SetFieldValue(_lendStret2, .LENDSTRET2)
                _dbEngine.SetFieldValue(_lendCity, .LENDCITY)
                _dbEngine.SetFieldValue(_lendState, .LENDSTATE)
                _dbEngine.SetFieldValue(_lendZip, .LENDZIP)
                _dbEngine.SetFieldValue(_lendCounty, .LENDCOUNTY)
                _dbEngine.SetFieldValue(_lendPhone1, .LENDPHONE1)
                _dbEngine.SetFieldValue(_lendPhExt1, .LENDPHEXT1)
                _dbEngine.SetFieldValue(_lendPhone2, .LENDPHONE2)
                _dbEngine.SetFieldValue(_lendPhExt2, .LENDPHEXT2)
                _dbEngine.SetFieldValue(_lendFax, .LENDFAX)
                _dbEngine.SetFieldValue(_lendContct, .LENDCONTCT)
                _dbEngine.SetFieldValue(_lendEmail, .LENDEMAIL)
                _dbEngine.SetFieldValue(_lnd2Stret1, .LND2STRET1)
                _dbEngine.SetFieldValue(_lnd2Stret2, .LND2STRET2)
                _dbEngine.SetFieldValue(_lnd2City, .LND2CITY)
                _dbEngine.SetFieldValue(_lnd2State, .LND2STATE)
                _dbEngine.SetFieldValue(_lnd2Zip, .LND2ZIP)
                _dbEngine.SetFieldValue(_lnd2County, .LND2COUNTY)
                _dbEngine.SetFieldValue(_lendShName, .LENDSHNAME)
                _dbEngine.SetFieldValue(_stateOfInc, .STATEOFINC)
                _dbEngine.SetFieldValue(_lendPayAt, .LENDPAYAT)
                ' The late-charge percent keeps its own numeric type, while the two day counts
                ' below are rounded to Integer by CInt.
                If Not (.LENDLATPCT Is Nothing) Then _dbEngine.SetFieldValue(_lendLatPct, .LENDLATPCT.Value)
                ' CInt rounds to the nearest whole number, with halves going to the even number
                ' (2.5 gives 2, 3.5 gives 4). It throws OverflowException outside the Integer
                ' range, which stops the remaining fields from being written.
                If Not (.LENDLATDAY Is Nothing) Then _dbEngine.SetFieldValue(_lendLatDay, CInt(.LENDLATDAY.Value))
                If Not (.LENDDAYINS Is Nothing) Then _dbEngine.SetFieldValue(_lendDayIns, CInt(.LENDDAYINS.Value))

                If .LENDVACLS IsNot Nothing Then
                    If .LENDVACLS Then
                        _dbEngine.SetFieldValue(_lendVaCls, "T")
                    Else
                        _dbEngine.SetFieldValue(_lendVaCls, "F")
                    End If
                Else
                    _dbEngine.SetFieldValue(_lendVaCls, "F")
                End If

                ' LENDATTACH and LENDTRUSTE are long text and take the memo path. The investor
                ' fields after them use the plain form.
                _dbEngine.SetFieldValue(_lendAttach, .LENDATTACH, FieldType.Memo)
                _dbEngine.SetFieldValue(_lendTruste, .LENDTRUSTE, FieldType.Memo)
                ' Investor fields, with a second address under the INT2 prefix, are written on
                ' every call, the same way as the lender fields.
                _dbEngine.SetFieldValue(_invtrCode, .INVTRCODE)
                _dbEngine.SetFieldValue(_invtName, .INVTNAME)
                _dbEngine.SetFieldValue(_invtStret1, .INVTSTRET1)
                _dbEngine.SetFieldValue(_invtStret2, .INVTSTRET2)
                _dbEngine.SetFieldValue(_invtCity, .INVTCITY)
                _dbEngine.SetFieldValue(_invtState, .INVTSTATE)
                _dbEngine.SetFieldValue(_invtZip, .INVTZIP)
                _dbEngine.SetFieldValue(_invtPhone1, .INVTPHONE1)
                _dbEngine.SetFieldValue(_invtPhExt1, .INVTPHEXT1)
                _dbEngine.SetFieldValue(_invtPhone2, .INVTPHONE2)
                _dbEngine.SetFieldValue(_invtPhExt2, .INVTPHEXT2)
                _dbEngine.SetFieldValue(_invtFax, .INVTFAX)
                _dbEngine.SetFieldValue(_invtContct, .INVTCONTCT)
                _dbEngine.SetFieldValue(_invtEmail, .INVTEMAIL)
                _dbEngine.SetFieldValue(_int2Stret1, .INT2STRET1)
                _dbEngine.SetFieldValue(_int2Stret2, .INT2STRET2)
                _dbEngine.SetFieldValue(_int2City, .INT2CITY)
                _dbEngine.SetFieldValue(_int2State, .INT2STATE)
                _dbEngine.SetFieldValue(_int2Zip, .INT2ZIP)
                ' Search fields, with a second address under the SRH2 prefix, are written the same
                ' unguarded way.
                _dbEngine.SetFieldValue(_srchCode, .SRCHCODE)
                _dbEngine.SetFieldValue(_srchName, .SRCHNAME)
                _dbEngine.SetFieldValue(_srchStret1, .SRCHSTRET1)
                _dbEngine.SetFieldValue(_srchStret2, .SRCHSTRET2)
                _dbEngine.SetFieldValue(_srchCity, .SRCHCITY)
                _dbEngine.SetFieldValue(_srchState, .SRCHSTATE)
                _dbEngine.SetFieldValue(_srchZip, .SRCHZIP)
                _dbEngine.SetFieldValue(_srchCounty, .SRCHCOUNTY)
                _dbEngine.SetFieldValue(_srchPhone1, .SRCHPHONE1)
                _dbEngine.SetFieldValue(_srchPhExt1, .SRCHPHEXT1)
                _dbEngine.SetFieldValue(_srchPhone2, .SRCHPHONE2)
                _dbEngine.SetFieldValue(_srchPhExt2, .SRCHPHEXT2)
                _dbEngine.SetFieldValue(_srchFax, .SRCHFAX)
                _dbEngine.SetFieldValue(_srchContct, .SRCHCONTCT)
                _dbEngine.SetFieldValue(_srchEmail, .SRCHEMAIL)
                _dbEngine.SetFieldValue(_srh2Stret1, .SRH2STRET1)
                _dbEngine.SetFieldValue(_srh2Stret2, .SRH2STRET2)
                _dbEngine.SetFieldValue(_srh2City, .SRH2CITY)
                _dbEngine.SetFieldValue(_srh2State, .SRH2STATE)
                _dbEngine.SetFieldValue(_srh2Zip, .SRH2ZIP)
                _dbEngine.SetFieldValue(_srh2County, .SRH2COUNTY)
                ' Customer and ordering fields, with a second address under the CUT2 prefix,
                ' follow the same unguarded pattern.
                _dbEngine.SetFieldValue(_custCode, .CUSTCODE)
                _dbEngine.SetFieldValue(_orderedBy, .ORDEREDBY)
                _dbEngine.SetFieldValue(_ordByCode, .ORDBYCODE)
                _dbEngine.SetFieldValue(_agntFileNo, .AGNTFILENO)
                _dbEngine.SetFieldValue(_custName, .CUSTNAME)
                _dbEngine.SetFieldValue(_custStret1, .CUSTSTRET1)
                _dbEngine.SetFieldValue(_custStret2, .CUSTSTRET2)
                _dbEngine.SetFieldValue(_custCity, .CUSTCITY)
                _dbEngine.SetFieldValue(_custState, .CUSTSTATE)
                _dbEngine.SetFieldValue(_custZip, .CUSTZIP)
                _dbEngine.SetFieldValue(_custPhone1, .CUSTPHONE1)
                _dbEngine.SetFieldValue(_custPhExt1, .CUSTPHEXT1)
                _dbEngine.SetFieldValue(_custPhone2, .CUSTPHONE2)
                _dbEngine.SetFieldValue(_custPhExt2, .CUSTPHEXT2)
                _dbEngine.SetFieldValue(_custFax, .CUSTFAX)
                _dbEngine.SetFieldValue(_custContct, .CUSTCONTCT)
                _dbEngine.SetFieldValue(_custEmail, .CUSTEMAIL)
                _dbEngine.SetFieldValue(_cut2Stret1, .CUT2STRET1)
                _dbEngine.SetFieldValue(_cut2Stret2, .CUT2STRET2)
                _dbEngine.SetFieldValue(_cut2City, .CUT2CITY)
                _dbEngine.SetFieldValue(_cut2State, .CUT2STATE)
                _dbEngine.SetFieldValue(_cut2Zip, .CUT2ZIP)
                ' The underwriting rate and the search amount are written only when present and
                ' are unwrapped with .Value. AGNTNUMBER between them is written every time.
                If Not (.AGNTUWRATE Is Nothing) Then _dbEngine.SetFieldValue(_agntUwRate, .AGNTUWRATE.Value)
                _dbEngine.SetFieldValue(_agntNumber, .AGNTNUMBER)
                If Not (.AGNTSEARCH Is Nothing) Then _dbEngine.SetFieldValue(_agntSearch, .AGNTSEARCH.Value)

                If .AGNTREMIT IsNot Nothing Then
                    If .AGNTREMIT Then
                        _dbEngine.SetFieldValue(_agntRemit, "T")
                    Else
                        _dbEngine.SetFieldValue(_agntRemit, "F")
                    End If
                Else
                    _dbEngine.SetFieldValue(_agntRemit, "F")
                End If

                ' The two realty blocks have the same layout, company 1 fields and then company 2
                ' fields, each with its own second address. Neither block has any guard.
                _dbEngine.SetFieldValue(_realtyCo1, .REALTYCO1)
                _dbEngine.SetFieldValue(_rlt1Name, .RLT1NAME)
                _dbEngine.SetFieldValue(_rlt1AgtCod, .RLT1AGTCOD)
                _dbEngine.SetFieldValue(_realtyAgt1, .REALTYAGT1)
                _dbEngine.SetFieldValue(_rlt1Stret1, .RLT1STRET1)
                _dbEngine.SetFieldValue(_rlt1Stret2, .RLT1STRET2)
                _dbEngine.SetFieldValue(_rlt1City, .RLT1CITY)
                _dbEngine.SetFieldValue(_rlt1State, .RLT1STATE)
                _dbEngine.SetFieldValue(_rlt1Zip, .RLT1ZIP)
                _dbEngine.SetFieldValue(_rlt1Phone1, .RLT1PHONE1)
                _dbEngine.SetFieldValue(_rlt1PhExt1, .RLT1PHEXT1)
                _dbEngine.SetFieldValue(_rlt1Phone2, .RLT1PHONE2)
                _dbEngine.SetFieldValue(_rlt1PhExt2, .RLT1PHEXT2)
                _dbEngine.SetFieldValue(_rlt1Fax, .RLT1FAX)
                _dbEngine.SetFieldValue(_rlt1Contct, .RLT1CONTCT)
                _dbEngine.SetFieldValue(_rlt1Email, .RLT1EMAIL)
                _dbEngine.SetFieldValue(_rlt1AgtEml, .RLT1AGTEML)
                _dbEngine.SetFieldValue(_rl12Stret1, .RL12STRET1)
                _dbEngine.SetFieldValue(_rl12Stret2, .RL12STRET2)
                _dbEngine.SetFieldValue(_rl12City, .RL12CITY)
                _dbEngine.SetFieldValue(_rl12State, .RL12STATE)
                _dbEngine.SetFieldValue(_rl12Zip, .RL12ZIP)
                _dbEngine.SetFieldValue(_realtyCo2, .REALTYCO2)
                _dbEngine.SetFieldValue(_rlt2Name, .RLT2NAME)
                _dbEngine.SetFieldValue(_rlt2AgtCod, .RLT2AGTCOD)
                _dbEngine.SetFieldValue(_realtyAgt2, .REALTYAGT2)
                _dbEngine.SetFieldValue(_rlt2Stret1, .RLT2STRET1)
                _dbEngine.SetFieldValue(_rlt2Stret2, .RLT2STRET2)
                _dbEngine.SetFieldValue(_rlt2City, .RLT2CITY)
                _dbEngine.SetFieldValue(_rlt2State, .RLT2STATE)
                _dbEngine.SetFieldValue(_rlt2Zip, .RLT2ZIP)
                _dbEngine.SetFieldValue(_rlt2Phone1, .RLT2PHONE1)
                _dbEngine.SetFieldValue(_rlt2PhExt1, .RLT2PHEXT1)
                _dbEngine.SetFieldValue(_rlt2Phone2, .RLT2PHONE2)
                _dbEngine.SetFieldValue(_rlt2PhExt2, .RLT2PHEXT2)
                _dbEngine.SetFieldValue(_rlt2Fax, .RLT2FAX)
                _dbEngine.SetFieldValue(_rlt2Contct, .RLT2CONTCT)
                _dbEngine.SetFieldValue(_rlt2Email, .RLT2EMAIL)
                _dbEngine.SetFieldValue(_rlt2AgtEml, .RLT2AGTEML)
                _dbEngine.SetFieldValue(_rl22Stret1, .RL22STRET1)
                _dbEngine.SetFieldValue(_rl22Stret2, .RL22STRET2)
                _dbEngine.SetFieldValue(_rl22City, .RL22CITY)
                _dbEngine.SetFieldValue(_rl22State, .RL22STATE)
                _dbEngine.SetFieldValue(_rl22Zip, .RL22ZIP)
                ' Office, order and customer class codes are plain unguarded writes, taken from
                ' entItem even when empty.
                _dbEngine.SetFieldValue(_officeCode, .OFFICECODE)
                _dbEngine.SetFieldValue(_orderClass, .ORDERCLASS)
                _dbEngine.SetFieldValue(_orderType, .ORDERTYPE)
                _dbEngine.SetFieldValue(_custClass, .CUSTCLASS)
                ' When CANCELEDDT is missing no write happens, so a cancel date already in the row
                ' stays there after this call.
                If Not (.CANCELEDDT Is Nothing) Then _dbEngine.SetFieldValue(_canceledDt, .CANCELEDDT.Value.ToString("MM/dd/yyyy"), FieldType.Dates)
                _dbEngine.SetFieldValue(_agentCode, .AGENTCODE)
                ' HUD signature text for both sides goes through the memo path, like the other
                ' long text fields.
                _dbEngine.SetFieldValue(_bSignHud, .BSIGNHUD, FieldType.Memo)
                _dbEngine.SetFieldValue(_sSignHud, .SSIGNHUD, FieldType.Memo)

                If Not (.ORDBACKDAT Is Nothing) Then _dbEngine.SetFieldValue(_ordBackDat, .ORDBACKDAT.Value.ToString("MM/dd/yyyy"), FieldType.Dates)
                ' CInt rounds and can overflow here in the same way as the lender day counts
                ' above.
                If Not (.ORDBACKTIM Is Nothing) Then _dbEngine.SetFieldValue(_ordBackTim, CInt(.ORDBACKTIM.Value))
                ' The disbursement date uses the same guard and MM/dd/yyyy text as the other
                ' dates.
                If Not (.DISBURSEDT Is Nothing) Then _dbEngine.SetFieldValue(_disburseDt, .DISBURSEDT.Value.ToString("MM/dd/yyyy"), FieldType.Dates)

                If .REVERSEMTG IsNot Nothing Then
                    If .REVERSEMTG Then
                        _dbEngine.SetFieldValue(_reverseMtg, "T")
                    Else
                        _dbEngine.SetFieldValue(_reverseMtg, "F")
                    End If
                Else
                    _dbEngine.SetFieldValue(_reverseMtg, "F")
                End If

                ' REVMTGAMT is written only when present, whatever the REVERSEMTG flag just above
                ' holds.
                If Not (.REVMTGAMT Is Nothing) Then _dbEngine.SetFieldValue(_revMtgAmt, .REVMTGAMT.Value)
                ' USENEWHUD is passed on every call without conversion.
                _dbEngine.SetFieldValue(_useNewHud, .USENEWHUD)
                If Not (.TECHFEE Is Nothing) Then _dbEngine.SetFieldValue(_techFee, .TECHFEE.Value)
                ' TECHAPPLY is converted with CInt straight from the nullable once the guard has
                ' passed. If the value has a fraction, it rounds the same way as the day counts
                ' above.
                If Not (.TECHAPPLY Is Nothing) Then _dbEngine.SetFieldValue(_techApply, CInt(.TECHAPPLY))
                _dbEngine.SetFieldValue(_cplName, .CPLNAME)
                _dbEngine.SetFieldValue(_cplStret1, .CPLSTRET1)
                _dbEngine.SetFieldValue(_cplStret2, .CPLSTRET2)
                _dbEngine.SetFieldValue(_cplCity, .CPLCITY)
                _dbEngine.SetFieldValue(_cplState, .CPLSTATE)
                _dbEngine.SetFieldValue(_cplZip, .CPLZIP)
                ' APPRSPROP and DISCPOINTS are unwrapped and written as they are, and only when
                ' present.
                If Not (.APPRSPROP Is Nothing) Then _dbEngine.SetFieldValue(_apprsProp, .APPRSPROP.Value)
                If Not (.DISCPOINTS Is Nothing) Then _dbEngine.SetFieldValue(_discPoints, .DISCPOINTS.Value)

                If .INTEGRATED IsNot Nothing Then
                    If .INTEGRATED Then
                        _dbEngine.SetFieldValue(_integrated, "T")
                    Else
                        _dbEngine.SetFieldValue(_integrated, "F")
                    End If
                Else
                    _dbEngine.SetFieldValue(_integrated, "F")
                End If

                ' Unlike the other flags, this one has no Nothing check. In a Visual Basic If, a
                ' Nothing nullable Boolean tests as False, so a missing value still gives "F".
                If .ISUPDATED Then
                    _dbEngine.SetFieldValue(_isUpdated, "T")
                Else
                    _dbEngine.SetFieldValue(_isUpdated, "F")
                End If

                ' FLIPCASH is the last field written. Once it is set, every call made in this pass
                ' has returned without error.
                If .FLIPCASH IsNot Nothing Then
                    If .FLIPCASH Then
                        _dbEngine.SetFieldValue(_flipCash, "T")
                    Else
                        _dbEngine.SetFieldValue(_flipCash, "F")
                    End If
                Else
                    _dbEngine.SetFieldValue(_flipCash, "F")
                End If
            End With
        Catch ex As Exception
            ' The exception is shown to the user and rethrown, so the caller does not go on to
            ' append or unlock a partly written record.
            MsgBox(ex.Message)
            ' Throw with no operand rethrows the same exception with its original stack trace.
            ' MsgBox is modal, so the rethrow happens only after the user closes the message.
            Throw
        End Try

    End Sub

End Class
