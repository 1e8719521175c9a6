''' <summary>
''' Holds one record's values as public auto-implemented properties with no logic, validation or
''' cross-field rules, so callers read and assign every field directly and nothing keeps related
''' fields consistent. Many members come in parallel groups: party blocks sharing one
''' address-and-contact layout, date and time fields stored apart, and numeric, string and link
''' identifiers kept side by side. Most scalar fields are Nullable, so "not set" (Nothing) is a
''' value distinct from 0 or False, while string fields start as Nothing rather than empty.
''' </summary>
Public Class CCMASTERsAdmin

    ''' <summary>
    ''' The empty constructor leaves every property at its type default, so values are assigned
    ''' after construction, for example with an object initializer. That default is Nothing for
    ''' String and Nullable members, 0 for CCMasterID, ClientID and USENEWHUD, and False for
    ''' ISUPDATED.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' CCMasterID and ClientID are not Nullable, so a fresh instance reports 0 for both rather than
    ''' Nothing; code that tests for an unassigned identifier must compare against 0.
    ''' </summary>
    Public Property CCMasterID As Long
    Public Property ClientID As Integer
    ''' <summary>
    ''' String properties start as Nothing, not "", so calls such as FILENO.Trim() throw until a
    ''' value has been assigned; String.IsNullOrEmpty covers both cases.
    ''' </summary>
    Public Property FILENO As String
    Public Property TRACKNAME As String
    Public Property CBANKCODE As String
    Public Property SETLAGENT As String
    Public Property SETLSTREET As String
    Public Property SETLCITYST As String
    Public Property SETLCOUNTY As String
    Public Property SETLPHONE As String
    Public Property SETLSIGNER As String
    Public Property BNAMES As String
    Public Property BNAMESAKA As String
    Public Property BPROACKNOW As String
    Public Property SNAMES As String
    Public Property SNAMESAKA As String
    Public Property SPROACKNOW As String
    ''' <summary>
    ''' Dates and their times are stored separately, the date as Nullable DateTime and the time as
    ''' Nullable Integer. The same split applies to DUEBACKDAT/DUEBACKTIM and CLOSEDATE/CLOSETIME,
    ''' and nothing here combines them or clears the DateTime's own time part.
    ''' </summary>
    Public Property ORDMADEDAT As Nullable(Of DateTime)
    Public Property ORDMADETIM As Nullable(Of Integer)
    Public Property DUEBACKDAT As Nullable(Of DateTime)
    Public Property DUEBACKTIM As Nullable(Of Integer)
    Public Property FILESTATUS As String
    Public Property CLOSETYPE As Nullable(Of Integer)
    Public Property FHAVACASNO As String
    ''' <summary>
    ''' Nullable(Of Boolean) flags have three states, and VB comparisons propagate Nothing: with
    ''' REFINANCE unset, REFINANCE = True yields Nothing rather than False. Use GetValueOrDefault()
    ''' or HasValue when an unset flag must count as False.
    ''' </summary>
    Public Property REFINANCE As Nullable(Of Boolean)
    Public Property INSURED As Nullable(Of Boolean)
    Public Property DAYSELLER As Nullable(Of Boolean)
    Public Property TOINCLUSIV As Nullable(Of Boolean)
    ''' <summary>
    ''' ORDTAKENBY (Integer) sits next to SORDTAKENB (String), and ORDMKTREP/SRDMKTRE and
    ''' TITLEOPER/SITLEOPE follow the same pattern. Each pair holds a numeric and a text value that
    ''' this class never synchronizes, so updating one leaves the other unchanged.
    ''' </summary>
    Public Property ORDTAKENBY As Nullable(Of Integer)
    Public Property SORDTAKENB As String
    Public Property ORDMKTREP As Nullable(Of Integer)
    Public Property SRDMKTRE As String
    Public Property TITLEOPER As Nullable(Of Integer)
    Public Property SITLEOPE As String
    Public Property CLOSEOFCR As String
    Public Property CLOSEPREP As String
    Public Property CLOSEDATE As Nullable(Of DateTime)
    Public Property CLOSETIME As Nullable(Of Integer)
    ''' <summary>
    ''' LOANAMOUNT is a Nullable Integer while the neighbouring amounts are Decimal, so whatever is
    ''' stored here has no fractional part and a Decimal must be converted before assignment.
    ''' </summary>
    Public Property LOANAMOUNT As Nullable(Of Integer)
    Public Property SALESPRICE As Nullable(Of Decimal)
    Public Property ASMPAMOUNT As Nullable(Of Decimal)
    Public Property EQTYAMOUNT As Nullable(Of Decimal)
    Public Property INTRATE As Nullable(Of Decimal)
    ''' <summary>
    ''' LOANYEARS and LOANMONTHS are independent values; nothing here checks that one agrees with
    ''' the other, or either with FSTPAYDATE and MATURDATE.
    ''' </summary>
    Public Property LOANYEARS As Nullable(Of Integer)
    Public Property LOANMONTHS As Nullable(Of Integer)
    Public Property PIINITIAL As Nullable(Of Decimal)
    Public Property PIADJMENT As Nullable(Of Decimal)
    Public Property FSTPAYDATE As Nullable(Of DateTime)
    Public Property MATURDATE As Nullable(Of DateTime)
    Public Property RECSNDATE As Nullable(Of DateTime)
    Public Property INTBEGDATE As Nullable(Of DateTime)
    Public Property PAYSCHEDUL As Nullable(Of Integer)
    Public Property PMTADJMENT As Nullable(Of Decimal)
    Public Property INTERTYPE As Nullable(Of Integer)
    Public Property INTERDAYYR As Nullable(Of Integer)
    Public Property INTERFMDAT As Nullable(Of DateTime)
    Public Property INTERTODAT As Nullable(Of DateTime)
    Public Property INTERPERDY As Nullable(Of Decimal)
    Public Property INTINTERST As Nullable(Of Decimal)
    ''' <summary>
    ''' TOTCOMBASE, TOTCOMPCT and TOTCOMAMT are stored rather than computed, so changing the base or
    ''' percentage does not update the amount; the same holds for the MLSFEE amount, per and total
    ''' fields.
    ''' </summary>
    Public Property TOTCOMBASE As Nullable(Of Decimal)
    Public Property TOTCOMPCT As Nullable(Of Decimal)
    Public Property TOTCOMAMT As Nullable(Of Decimal)
    Public Property MLSFEE As Nullable(Of Boolean)
    Public Property MLSFEEAMT As Nullable(Of Decimal)
    Public Property MLSFEEPER As Nullable(Of Decimal)
    Public Property MLSFEETOT As Nullable(Of Decimal)
    Public Property MLSFEERED As String
    Public Property CUSHIONAMT As Nullable(Of Decimal)
    Public Property UWCODE As String
    Public Property UWSTUSE As String
    Public Property UWAREA As String
    Public Property BATCHID As String
    Public Property AGNTCODE As String
    Public Property LENDINSURE As String
    Public Property LENDATTMNT As String
    Public Property TITLEVEST As String
    Public Property TYPEESTATE As Nullable(Of Integer)
    Public Property LNDCEQLOAN As Nullable(Of Boolean)
    Public Property OWNCEQSALE As Nullable(Of Boolean)
    Public Property BASEFILE As Nullable(Of Boolean)
    Public Property PREVFILENO As String
    Public Property BNAMESJOIN As String
    Public Property SNAMESJOIN As String
    Public Property FILELOCKED As Nullable(Of Boolean)
    Public Property SETLCHRGS As Nullable(Of Boolean)
    ''' <summary>
    ''' The lender block defines the layout the other party blocks repeat: code, name, two street
    ''' lines, city, state, zip, county, two phones with extensions, fax, contact and email.
    ''' </summary>
    Public Property LENDCODE As String
    Public Property LOANNO As String
    Public Property LENDNAME As String
    Public Property LENDSTRET1 As String
    Public Property LENDSTRET2 As String
    Public Property LENDCITY As String
    Public Property LENDSTATE As String
    Public Property LENDZIP As String
    Public Property LENDCOUNTY As String
    Public Property LENDPHONE1 As String
    Public Property LENDPHEXT1 As String
    Public Property LENDPHONE2 As String
    Public Property LENDPHEXT2 As String
    Public Property LENDFAX As String
    Public Property LENDCONTCT As String
    Public Property LENDEMAIL As String
    ''' <summary>
    ''' The LND2 fields form a second lender address; its phones, fax, contact and email appear
    ''' further down as the LEND2 properties.
    ''' </summary>
    Public Property LND2STRET1 As String
    Public Property LND2STRET2 As String
    Public Property LND2CITY As String
    Public Property LND2STATE As String
    Public Property LND2ZIP As String
    Public Property LND2COUNTY As String
    Public Property LENDSHNAME As String
    Public Property STATEOFINC As String
    Public Property LENDPAYAT As String
    Public Property LENDLATPCT As Nullable(Of Decimal)
    Public Property LENDLATDAY As Nullable(Of Decimal)
    Public Property LENDDAYINS As Nullable(Of Decimal)
    Public Property LENDVACLS As Nullable(Of Boolean)
    Public Property LENDATTACH As String
    Public Property LENDTRUSTE As String
    ''' <summary>
    ''' The investor block follows the lender layout, but its second address (INT2) has no county
    ''' field.
    ''' </summary>
    Public Property INVTRCODE As String
    Public Property INVTNAME As String
    Public Property INVTSTRET1 As String
    Public Property INVTSTRET2 As String
    Public Property INVTCITY As String
    Public Property INVTSTATE As String
    Public Property INVTZIP As String
    Public Property INVTPHONE1 As String
    Public Property INVTPHEXT1 As String
    Public Property INVTPHONE2 As String
    Public Property INVTPHEXT2 As String
    Public Property INVTFAX As String
    Public Property INVTCONTCT As String
    Public Property INVTEMAIL As String
    Public Property INT2STRET1 As String
    Public Property INT2STRET2 As String
    Public Property INT2CITY As String
    Public Property INT2STATE As String
    Public Property INT2ZIP As String
    ''' <summary>
    ''' The SRCH block uses the same layout, and its second address uses the SRH2 prefix, which
    ''' includes a county.
    ''' </summary>
    Public Property SRCHCODE As String
    Public Property SRCHNAME As String
    Public Property SRCHSTRET1 As String
    Public Property SRCHSTRET2 As String
    Public Property SRCHCITY As String
    Public Property SRCHSTATE As String
    Public Property SRCHZIP As String
    Public Property SRCHCOUNTY As String
    Public Property SRCHPHONE1 As String
    Public Property SRCHPHEXT1 As String
    Public Property SRCHPHONE2 As String
    Public Property SRCHPHEXT2 As String
    Public Property SRCHFAX As String
    Public Property SRCHCONTCT As String
    Public Property SRCHEMAIL As String
    Public Property SRH2STRET1 As String
    Public Property SRH2STRET2 As String
    Public Property SRH2CITY As String
    Public Property SRH2STATE As String
    Public Property SRH2ZIP As String
    Public Property SRH2COUNTY As String
    ''' <summary>
    ''' The customer block stores the address with CUST and the second address with CUT2 (no
    ''' county); CUSTCOUNTY, CUSTQUICK and CUSTCARDSID appear further down.
    ''' </summary>
    Public Property CUSTCODE As String
    Public Property ORDEREDBY As String
    Public Property ORDBYCODE As String
    Public Property AGNTFILENO As String
    Public Property CUSTNAME As String
    Public Property CUSTSTRET1 As String
    Public Property CUSTSTRET2 As String
    Public Property CUSTCITY As String
    Public Property CUSTSTATE As String
    Public Property CUSTZIP As String
    Public Property CUSTPHONE1 As String
    Public Property CUSTPHEXT1 As String
    Public Property CUSTPHONE2 As String
    Public Property CUSTPHEXT2 As String
    Public Property CUSTFAX As String
    Public Property CUSTCONTCT As String
    Public Property CUSTEMAIL As String
    Public Property CUT2STRET1 As String
    Public Property CUT2STRET2 As String
    Public Property CUT2CITY As String
    Public Property CUT2STATE As String
    Public Property CUT2ZIP As String
    Public Property AGNTUWRATE As Nullable(Of Decimal)
    Public Property AGNTNUMBER As String
    Public Property AGNTSEARCH As Nullable(Of Decimal)
    Public Property AGNTREMIT As Nullable(Of Boolean)
    ''' <summary>
    ''' Two realty blocks with matching field sets sit side by side, numbered 1 and 2. Their second
    ''' addresses use the RL12 and RL22 prefixes, and their counties come later as RLT1COUNTY and
    ''' RLT2COUNTY.
    ''' </summary>
    Public Property REALTYCO1 As String
    Public Property RLT1NAME As String
    Public Property RLT1AGTCOD As String
    Public Property REALTYAGT1 As String
    Public Property RLT1STRET1 As String
    Public Property RLT1STRET2 As String
    Public Property RLT1CITY As String
    Public Property RLT1STATE As String
    Public Property RLT1ZIP As String
    Public Property RLT1PHONE1 As String
    Public Property RLT1PHEXT1 As String
    Public Property RLT1PHONE2 As String
    Public Property RLT1PHEXT2 As String
    Public Property RLT1FAX As String
    Public Property RLT1CONTCT As String
    Public Property RLT1EMAIL As String
    Public Property RLT1AGTEML As String
    Public Property RL12STRET1 As String
    Public Property RL12STRET2 As String
    Public Property RL12CITY As String
    Public Property RL12STATE As String
    Public Property RL12ZIP As String
    Public Property REALTYCO2 As String
    Public Property RLT2NAME As String
    Public Property RLT2AGTCOD As String
    Public Property REALTYAGT2 As String
    Public Property RLT2STRET1 As String
    Public Property RLT2STRET2 As String
    Public Property RLT2CITY As String
    Public Property RLT2STATE As String
    Public Property RLT2ZIP As String
    Public Property RLT2PHONE1 As String
    Public Property RLT2PHEXT1 As String
    Public Property RLT2PHONE2 As String
    Public Property RLT2PHEXT2 As String
    Public Property RLT2FAX As String
    Public Property RLT2CONTCT As String
    Public Property RLT2EMAIL As String
    Public Property RLT2AGTEML As String
    Public Property RL22STRET1 As String
    Public Property RL22STRET2 As String
    Public Property RL22CITY As String
    Public Property RL22STATE As String
    Public Property RL22ZIP As String
    Public Property OFFICECODE As String
    Public Property ORDERCLASS As String
    Public Property ORDERTYPE As String
    Public Property CUSTCLASS As String
    Public Property CANCELEDDT As Nullable(Of DateTime)
    Public Property AGENTCODE As String
    Public Property BSIGNHUD As String
    Public Property SSIGNHUD As String
    Public Property ORDBACKDAT As Nullable(Of DateTime)
    ''' <summary>
    ''' ORDBACKTIM is a Nullable Decimal, unlike the Integer time fields above and the TimeSpan ones
    ''' below, so code that copies times between these fields has to convert between the three
    ''' representations.
    ''' </summary>
    Public Property ORDBACKTIM As Nullable(Of Decimal)
    Public Property DISBURSEDT As Nullable(Of DateTime)
    Public Property REVERSEMTG As Nullable(Of Boolean)
    Public Property REVMTGAMT As Nullable(Of Decimal)
    ''' <summary>
    ''' USENEWHUD is a plain Integer and reads 0 on a new instance; it cannot express "not set".
    ''' </summary>
    Public Property USENEWHUD As Integer
    Public Property TECHFEE As Nullable(Of Decimal)
    Public Property TECHAPPLY As Nullable(Of Boolean)
    Public Property CPLNAME As String
    Public Property CPLSTRET1 As String
    Public Property CPLSTRET2 As String
    Public Property CPLCITY As String
    Public Property CPLSTATE As String
    Public Property CPLZIP As String
    ''' <summary>
    ''' ISUPDATED is a plain Boolean that starts False; no member of this class sets it.
    ''' </summary>
    Public Property ISUPDATED As Boolean
    Public Property INTEGRATED As Nullable(Of Boolean)
    Public Property DISCPOINTS As Nullable(Of Decimal)
    Public Property APPRSPROP As Nullable(Of Decimal)
    ''' <summary>
    ''' UPDATE_DATE and UPDATE_BY are ordinary properties that this class does not fill in on
    ''' assignment.
    ''' </summary>
    Public Property UPDATE_DATE As Nullable(Of DateTime)
    Public Property UPDATE_BY As String
    Public Property CUSTBY As String
    ''' <summary>
    ''' ORDERMDTIME, NEEDTIME and ORDERSTIME are Nullable TimeSpan values, a fourth time
    ''' representation alongside the Integer and Decimal ones.
    ''' </summary>
    Public Property ORDERMDTIME As Nullable(Of TimeSpan)
    ''' <summary>
    ''' These LEND2 contact fields complete the LND2 second-lender address block above.
    ''' </summary>
    Public Property LEND2PHONE1 As String
    Public Property LEND2PHEXT1 As String
    Public Property LEND2PHONE2 As String
    Public Property LEND2PHEXT2 As String
    Public Property LEND2FAX As String
    Public Property LEND2CONTCT As String
    Public Property LEND2EMAIL As String
    Public Property REALTOR1QUICK As String
    Public Property SEARCHERQUICK As String
    Public Property REALTOR2QUICK As String
    Public Property RLT1COUNTY As String
    Public Property RLT2COUNTY As String
    ''' <summary>
    ''' The CARDSID properties are Nullable Long links, one per party block, and stay Nothing until
    ''' assigned. They are not tied to the matching code strings (CUSTCODE, LENDCODE, SRCHCODE and
    ''' so on), so the two can disagree.
    ''' </summary>
    Public Property CUSTCARDSID As Nullable(Of Long)
    Public Property LENDCARDSID As Nullable(Of Long)
    Public Property LND2CARDSID As Nullable(Of Long)
    Public Property RLT1CARDSID As Nullable(Of Long)
    Public Property RLT2CARDSID As Nullable(Of Long)
    Public Property SRCHCARDSID As Nullable(Of Long)
    Public Property LENDQUICK As String
    Public Property BROKERQUICK As String
    Public Property AGNTEMAIL As String
    Public Property NEEDTIME As Nullable(Of TimeSpan)
    Public Property SRCHTYPE As String
    Public Property SALESPERSN As String
    Public Property FILENAME As String
    Public Property SELPHONE As String
    Public Property BUYPHONE As String
    Public Property ORDERSTIME As Nullable(Of TimeSpan)
    Public Property SRCHNTOS As String
    Public Property CUSTQUICK As String
    Public Property CUSTCOUNTY As String
    Public Property UWNAME As String
    Public Property CREATEDBY As String
    ''' <summary>
    ''' The brackets are needed because Operator is a VB keyword. Only the declaration needs them;
    ''' member access after a dot (record.OPERATOR) works without brackets.
    ''' </summary>
    Public Property [OPERATOR] As String
    Public Property SETLLICID As String
    Public Property SETLSIGNERLICID As String
    Public Property SETLSERPROVIDER As String
    Public Property SETLEMAIL As String
    ''' <summary>
    ''' The Is... and related flags are independent Nullable Booleans; nothing prevents combinations
    ''' such as IsInformantFile False with IsInformantLiteFile True.
    ''' </summary>
    Public Property IsComplete As Nullable(Of Boolean)
    Public Property IsClosersDocsFile As Nullable(Of Boolean)
    Public Property FileWasGivenInformantAccess As Nullable(Of Boolean)
    Public Property IsInformantFile As Nullable(Of Boolean)
    Public Property IsFileReadyForInformantBilling As Nullable(Of Boolean)
    Public Property IsInformantLiteFile As Nullable(Of Boolean)
    Public Property isBilledToClientAtPerFileRate As Nullable(Of Boolean)
    Public Property FLIPCASH As Nullable(Of Boolean)
    Public Property isDataCallFile As Nullable(Of Boolean)
    Public Property PropertyAddressSameAs As String
    ''' <summary>
    ''' Nullable(Of Date) is the same type as Nullable(Of DateTime), because Date is VB's alias for
    ''' DateTime, so these values assign freely to and from the DateTime fields above.
    ''' </summary>
    Public Property specialEffectiveDate As Nullable(Of Date)
    Public Property escrowDepositDeadline As Nullable(Of Date)
    ''' <summary>
    ''' The Applicable flag is stored separately from escrowDepositDeadline, and neither changes
    ''' when the other does. Readers must decide how to treat a deadline whose flag is False or
    ''' Nothing.
    ''' </summary>
    Public Property escrowDepositDeadlineApplicable As Nullable(Of Boolean)
    Public Property inspectionDeadline As Nullable(Of Date)
    Public Property loanCommitmentDeadline As Nullable(Of Date)
    Public Property customerEmailAddress As String
    Public Property processorEmailAddress As String
    ''' <summary>
    ''' The second escrow deadline repeats the same date-plus-flag pairing with the same
    ''' independence.
    ''' </summary>
    Public Property secondEscrowDepositDeadline As Nullable(Of Date)
    Public Property secondEscrowDepositDeadlineApplicable As Nullable(Of Boolean)
    ''' <summary>
    ''' quoteFile, emdFile, secondMtgFile and the uninsured flags are separate Nullable Booleans, so
    ''' several or none may be True at once.
    ''' </summary>
    Public Property quoteFile As Nullable(Of Boolean)
    Public Property emdFile As Nullable(Of Boolean)
    Public Property secondMtgFile As Nullable(Of Boolean)
    Public Property uninsured As Nullable(Of Boolean)
    ''' <summary>
    ''' cancellationrate is a Nullable Integer while priceplan, next to it, is free text; neither is
    ''' validated here.
    ''' </summary>
    Public Property cancellationrate As Nullable(Of Integer)
    Public Property priceplan As String
    Public Property uninsuredother As Nullable(Of Boolean)
    Public Property uninsuredemd As Nullable(Of Boolean)
    ''' <summary>
    ''' fileType is free text with no link to the Boolean file-kind flags above, so the two can
    ''' describe a record differently.
    ''' </summary>
    Public Property fileType As String

End Class
