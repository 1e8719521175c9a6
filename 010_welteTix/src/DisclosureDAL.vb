''' <summary>
''' Data access for DISCLOSURE.DBF. Each public call opens the table, works on the record whose
''' FILENO matches, and closes the table again, so no handle or field pointer is kept between calls.
''' Reading fills a ccLink.DISCLOSURE with every mapped column; saving writes only SETLEMAIL.
''' </summary>
Public Class DisclosureDAL

#Region " Instance Variables "

    ''' <summary>
    ''' Comes from the caller, or is created in the constructor. Every table operation goes through
    ''' it.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle from OpenDatabase. Zero means no table is open, and CloseDatabase sets it back
    ''' to zero.
    ''' </summary>
    Private _disclosure As Integer = 0

    ''' <summary>
    ''' This is joined straight onto the file name with no separator added, so it must end with one.
    ''' For example, "C:\Data\" gives "C:\Data\DISCLOSURE.DBF", while "C:\Data" gives
    ''' "C:\DataDISCLOSURE.DBF".
    ''' </summary>
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Holds the code from the last find, seek or unlock call.
    ''' </summary>
    Private _retCode As Short = 0
    ''' <summary>
    ''' Set only by the constructor: True when it built its own DbRoutines because the caller passed
    ''' Nothing, False when an engine was passed in. OpenDatabase reads it after a failed open and
    ''' calls CloseDatabasesAll only when it is True, so tables other objects have open on a shared
    ''' engine are left alone.
    ''' </summary>
    Private _ownsEngine As Boolean = False

    ''' <summary>
    ''' Field pointers. Each holds what GetFieldPointer returned for the handle that is open now.
    ''' They have meaning only between OpenDatabase and CloseDatabase, and they are reloaded on
    ''' every open.
    ''' </summary>
    Private _fileNo As Integer = 0
    ''' <summary>
    ''' DATEISSUED is read as text through GetFieldValue_Date, not as a date value. Get_Field_Values
    ''' parses that text itself, so the engine's date format and the invariant culture must agree
    ''' for the read to succeed.
    ''' </summary>
    Private _dateIssued As Integer = 0
    Private _purposeDes As Integer = 0
    ''' <summary>
    ''' PURPOSEDES, PRODUCT and MICNO are the first three string columns. They are copied into the
    ''' record as the engine returns them, with no trimming or case change in this class.
    ''' </summary>
    Private _product As Integer = 0
    Private _micNo As Integer = 0
    ''' <summary>
    ''' LOANINC opens a pattern that INTINC, PAYINC, PENINC and BALINC repeat: a flag column read as
    ''' an integer and turned into a Boolean, then integer and Decimal columns that qualify it, such
    ''' as LOANINCMON and LOANINCMAX.
    ''' </summary>
    Private _loanInc As Integer = 0
    Private _loanIncMon As Integer = 0
    Private _loanIncMax As Integer = 0
    Private _intInc As Integer = 0
    Private _intIncMon As Integer = 0
    ''' <summary>
    ''' INTINCSTYR is read as an integer. INTINCPCT and INTINCMXYR go through Double to Decimal even
    ''' though INTINCMXYR, like INTINCSTYR, has a year-like name. Its type here follows the read
    ''' call, not the name.
    ''' </summary>
    Private _intIncStYr As Integer = 0
    Private _intIncPct As Integer = 0
    Private _intIncMxYr As Integer = 0
    ''' <summary>
    ''' PAYPERIOD is the only field whose default in Initialize_Field_Values is -1. Once a record is
    ''' read, the stored integer replaces it, so -1 shows only in a record built from defaults
    ''' alone.
    ''' </summary>
    Private _payPeriod As Integer = 0
    Private _payInc As Integer = 0
    Private _payIncMon As Integer = 0
    ''' <summary>
    ''' PAYINCYR, PAYINCMAXY and PAYINCINTO are read as integers and PAYINCMAX as a Decimal.
    ''' Changing one of these types means changing the matching GetFieldValue_ call and the default
    ''' in Initialize_Field_Values together.
    ''' </summary>
    Private _payIncYr As Integer = 0
    Private _payIncMax As Integer = 0
    Private _payIncMaxY As Integer = 0
    Private _payIncInto As Integer = 0
    ''' <summary>
    ''' PENINC keeps the flag, maximum and month trio. It has no year columns, unlike the PAYINC
    ''' group just above.
    ''' </summary>
    Private _penInc As Integer = 0
    Private _penIncMax As Integer = 0
    Private _penIncMon As Integer = 0
    ''' <summary>
    ''' BALINC closes the increase groups with the same flag, Decimal maximum and integer month
    ''' layout as LOANINC and PENINC.
    ''' </summary>
    Private _balInc As Integer = 0
    Private _balIncMax As Integer = 0
    Private _balIncMon As Integer = 0
    ''' <summary>
    ''' The four payment projection columns share one pattern. The first has PROJINTOLY where
    ''' columns 2 to 4 have PROJFINPYn.
    ''' </summary>
    Private _projSeq1 As Integer = 0
    ''' <summary>
    ''' In each projection block, SEQ, START and END are read as integers. MINPI, MAXPI, MI, ESC,
    ''' ESTMN and ESTMX are read as Double and turned into Decimal.
    ''' </summary>
    Private _projStart1 As Integer = 0
    Private _projEnd1 As Integer = 0
    Private _projMinPi1 As Integer = 0
    Private _projMaxPi1 As Integer = 0
    ''' <summary>
    ''' PROJINTOLY is the one projection column that goes through ConvertToBoolean. It sits where
    ''' blocks 2 to 4 have PROJFINPYn, and those are copied as plain integers, so the fifth slot of
    ''' block 1 and of the other blocks hold different types.
    ''' </summary>
    Private _projIntOly As Integer = 0
    Private _projMi1 As Integer = 0
    Private _projEsc1 As Integer = 0
    Private _projEstMn1 As Integer = 0
    Private _projEstMx1 As Integer = 0

    ''' <summary>
    ''' Blocks 2, 3 and 4 differ only in their trailing digit, in the column names, the pointer
    ''' fields and the record properties. Any change to one block has to be made in
    ''' Set_Field_Pointers, Get_Field_Values and Initialize_Field_Values for the same digit.
    ''' </summary>
    Private _projSeq2 As Integer = 0
    Private _projStart2 As Integer = 0
    Private _projEnd2 As Integer = 0
    Private _projMinPi2 As Integer = 0
    Private _projMaxPi2 As Integer = 0
    Private _projFinPy2 As Integer = 0
    Private _projMi2 As Integer = 0
    Private _projEsc2 As Integer = 0
    Private _projEstMn2 As Integer = 0
    Private _projEstMx2 As Integer = 0
    Private _projSeq3 As Integer = 0
    Private _projStart3 As Integer = 0
    Private _projEnd3 As Integer = 0
    Private _projMinPi3 As Integer = 0
    Private _projMaxPi3 As Integer = 0
    Private _projFinPy3 As Integer = 0
    Private _projMi3 As Integer = 0
    Private _projEsc3 As Integer = 0
    Private _projEstMn3 As Integer = 0
    Private _projEstMx3 As Integer = 0
    Private _projSeq4 As Integer = 0
    Private _projStart4 As Integer = 0
    Private _projEnd4 As Integer = 0
    Private _projMinPi4 As Integer = 0
    Private _projMaxPi4 As Integer = 0
    Private _projFinPy4 As Integer = 0
    Private _projMi4 As Integer = 0
    Private _projEsc4 As Integer = 0
    Private _projEstMn4 As Integer = 0
    Private _projEstMx4 As Integer = 0
    ''' <summary>
    ''' PROJTOTAL stands outside the four numbered blocks and is read once, as a Decimal.
    ''' </summary>
    Private _projTotal As Integer = 0
    ''' <summary>
    ''' PROPTAXES, PROPTAXESC, HOMEOWN and HOMEOWNESC are four flags, each read as an integer. Each
    ''' is False when the stored value is 0 and True otherwise.
    ''' </summary>
    Private _propTaxes As Integer = 0
    Private _propTaxEsc As Integer = 0
    Private _homeOwn As Integer = 0
    Private _homeOwnEsc As Integer = 0
    ''' <summary>
    ''' The DOCS and PAGES columns for deed and mortgage are integer counts. TOTALDEED and TOTALMTG,
    ''' declared just below, are Decimal amounts.
    ''' </summary>
    Private _docsDeed As Integer = 0
    Private _pagesDeed As Integer = 0
    Private _docsMtg As Integer = 0
    Private _pagesMtg As Integer = 0
    Private _totalDeed As Integer = 0
    Private _totalMtg As Integer = 0
    ''' <summary>
    ''' LATEDAYS is read as an integer.
    ''' </summary>
    Private _lateDays As Integer = 0
    Private _lateDesc As Integer = 0

    ''' <summary>
    ''' Closing cost totals. Each pointer maps one to one onto the column and record property with
    ''' the same letters.
    ''' </summary>
    Private _totalAB As Integer = 0
    ''' <summary>
    ''' The letter before the final B, S or O picks the cost line, and the final letter picks the
    ''' column. Every one of these totals is read as a Double and stored as a Decimal, with 0D as
    ''' its default.
    ''' </summary>
    Private _totalAS As Integer = 0
    Private _totalAO As Integer = 0
    Private _totalBB As Integer = 0
    Private _totalBS As Integer = 0
    Private _totalBO As Integer = 0
    Private _totalCB As Integer = 0
    Private _totalCS As Integer = 0
    Private _totalCO As Integer = 0
    Private _totalDB As Integer = 0
    Private _totalDBAc As Integer = 0
    Private _totalDBPoc As Integer = 0
    Private _totalDS As Integer = 0
    Private _totalDSAc As Integer = 0
    Private _totalDSPoc As Integer = 0
    Private _totalDO As Integer = 0
    Private _totalEB As Integer = 0
    Private _totalES As Integer = 0
    Private _totalEO As Integer = 0
    Private _totalFB As Integer = 0
    Private _totalFS As Integer = 0
    Private _totalFO As Integer = 0
    Private _totalGB As Integer = 0
    Private _totalGS As Integer = 0
    Private _totalGO As Integer = 0
    Private _totalHB As Integer = 0
    Private _totalHS As Integer = 0
    Private _totalHO As Integer = 0
    Private _totalIB As Integer = 0
    Private _totalIBAC As Integer = 0
    Private _totalIBPOC As Integer = 0
    Private _totalIS As Integer = 0
    Private _totalISAC As Integer = 0
    Private _totalISPOC As Integer = 0
    Private _totalIO As Integer = 0
    Private _totalJB As Integer = 0
    Private _totalJBAC As Integer = 0
    Private _totalJBPOC As Integer = 0
    Private _totalJS As Integer = 0
    Private _totalJSAC As Integer = 0
    Private _totalJSPOC As Integer = 0
    Private _totalJO As Integer = 0
    ''' <summary>
    ''' The JC columns end in BAC, BPO, SAC, SPO and O. A DBF column name holds at most ten
    ''' characters, so TOTALJCBPO is as long as this name can be and stops short of the POC ending
    ''' the other lines use.
    ''' </summary>
    Private _totalJCBAC As Integer = 0
    Private _totalJCBPO As Integer = 0
    Private _totalJCSAC As Integer = 0
    Private _totalJCSPO As Integer = 0
    Private _totalJCO As Integer = 0
    ''' <summary>
    ''' TOTALK to TOTALN are single totals with no B, S or O split.
    ''' </summary>
    Private _totalK As Integer = 0
    Private _totalL As Integer = 0
    Private _totalM As Integer = 0
    Private _totalN As Integer = 0

    ''' <summary>
    ''' Each cost line has an estimate, a final value, a changed flag and a reason. The changed
    ''' flags are read as Boolean and the reasons as strings.
    ''' </summary>
    Private _estClosCst As Integer = 0
    ''' <summary>
    ''' The CST line has an estimate, changed flag, reason and a tolerance amount (CLOSCSTTOL), but
    ''' no FIN column. The POC, FIN, DWN, DEP, BWR, SEL and ADJ lines that follow each have both an
    ''' EST and a FIN column.
    ''' </summary>
    Private _closCstChg As Integer = 0
    Private _closCstRsn As Integer = 0
    Private _closCstTol As Integer = 0
    ''' <summary>
    ''' POC is the first line with the full four-column layout: ESTCLOS, FINCLOS, a CHG flag read as
    ''' Boolean and an RSN string.
    ''' </summary>
    Private _estClosPoc As Integer = 0
    Private _finClosPoc As Integer = 0
    Private _closPocChg As Integer = 0
    Private _closPocRsn As Integer = 0
    Private _estClosFin As Integer = 0
    Private _finClosFin As Integer = 0
    Private _closFinChg As Integer = 0
    Private _closFinRsn As Integer = 0
    Private _estClosDwn As Integer = 0
    Private _finClosDwn As Integer = 0
    Private _closDwnChg As Integer = 0
    Private _closDwnRsn As Integer = 0
    Private _estClosDep As Integer = 0
    Private _finClosDep As Integer = 0
    Private _closDepChg As Integer = 0
    Private _closDepRsn As Integer = 0
    Private _estClosBwr As Integer = 0
    Private _finClosBwr As Integer = 0
    Private _closBwrChg As Integer = 0
    Private _closBwrRsn As Integer = 0
    Private _estClosSel As Integer = 0
    Private _finClosSel As Integer = 0
    Private _closSelChg As Integer = 0
    Private _closSelRsn As Integer = 0
    Private _estClosAdj As Integer = 0
    Private _finClosAdj As Integer = 0
    Private _closAdjChg As Integer = 0
    Private _closAdjRsn As Integer = 0
    ''' <summary>
    ''' The CSH line has only the estimate and final amounts, with no changed flag or reason.
    ''' </summary>
    Private _estClosCsh As Integer = 0
    Private _finClosCsh As Integer = 0
    ''' <summary>
    ''' In the ADDL group, six columns go through a Boolean and back to an Integer, ADDLLATDAY is
    ''' copied as an integer and ADDLLATPCT is read as a Decimal.
    ''' </summary>
    Private _addlAssump As Integer = 0
    Private _addlDemand As Integer = 0
    Private _addlLatDay As Integer = 0
    Private _addlLatPct As Integer = 0
    Private _addlNeg As Integer = 0
    Private _addlPart As Integer = 0
    Private _addlEscrow As Integer = 0
    ''' <summary>
    ''' ADDLESCRSN is read with the same Boolean-to-Integer round trip as the ADDL flags, so the
    ''' record only ever holds 0 or -1 for it, whatever integer the table stores.
    ''' </summary>
    Private _addlEscRsn As Integer = 0
    ''' <summary>
    ''' TOTALPYMNT, FINANCECHR, FINANCEAMT, APR and TIP are five Decimal amounts.
    ''' </summary>
    Private _totalPymnt As Integer = 0
    Private _financeChr As Integer = 0
    Private _financeAmt As Integer = 0
    Private _apr As Integer = 0
    Private _tip As Integer = 0
    ''' <summary>
    ''' FORECLOSE is a flag read as an integer and turned into a Boolean.
    ''' </summary>
    Private _foreclose As Integer = 0
    ''' <summary>
    ''' The escrow columns from PROPESCROW to ESCWAIVER, and PAYOFFAMT after them, are all read as
    ''' Decimals.
    ''' </summary>
    Private _propEscrow As Integer = 0
    Private _propNonEsc As Integer = 0
    Private _iniEscrow As Integer = 0
    Private _monthEsc As Integer = 0
    Private _noEscProp As Integer = 0
    Private _escWaiver As Integer = 0
    Private _payoffAmt As Integer = 0
    ''' <summary>
    ''' The loan amount and the payoffs each have an estimate, a changed flag and a reason, but no
    ''' FIN column.
    ''' </summary>
    Private _estLoanAmt As Integer = 0
    Private _loanAmtChg As Integer = 0
    Private _loanAmtRsn As Integer = 0
    Private _estPayoffs As Integer = 0
    Private _payoffsChg As Integer = 0
    Private _payoffsRsn As Integer = 0
    Private _lndCrdBAC As Integer = 0
    Private _lndCrdBPOC As Integer = 0
    ''' <summary>
    ''' APOPTPAY, APSTEPPAY and APSEAPAY are three flags, each read as an integer and turned into a
    ''' Boolean.
    ''' </summary>
    Private _apOptPay As Integer = 0
    Private _apStepPay As Integer = 0
    Private _apSeaPay As Integer = 0
    ''' <summary>
    ''' AIRINDEX and AIRINDEXKY are read as strings. The rate columns from AIRMARGIN to AIRINTSUBS
    ''' are read as Decimals.
    ''' </summary>
    Private _airIndex As Integer = 0
    Private _airIndexKy As Integer = 0
    Private _airMargin As Integer = 0
    Private _airIntMin As Integer = 0
    Private _airIntFrst As Integer = 0
    Private _airIntSubs As Integer = 0
    ''' <summary>
    ''' The license and ID columns for the lender, the two RLT parties, the INVT party and the SETL
    ''' party are all read as strings. Each defaults to String.Empty.
    ''' </summary>
    Private _lendNmlsId As Integer = 0
    Private _lendCtNmls As Integer = 0
    Private _lendStLic As Integer = 0
    Private _lendStLicC As Integer = 0
    Private _rlt1StLic As Integer = 0
    Private _rlt1AgtStL As Integer = 0
    Private _rlt2StLic As Integer = 0
    Private _rlt2AgtStL As Integer = 0
    Private _invtNmlsId As Integer = 0
    Private _invtCtNmls As Integer = 0
    Private _invtStLic As Integer = 0
    Private _invtStLicC As Integer = 0
    ''' <summary>
    ''' SETLEMAIL is read with the others but is also the only column Set_Field_Values writes, so it
    ''' is the one pointer both the read path and the save path depend on.
    ''' </summary>
    Private _setlEmail As Integer = 0
    Private _setlStLic As Integer = 0
    Private _setlAgtStL As Integer = 0
    ''' <summary>
    ''' COMLSTPCT, COMSELPCT and TITLSLRCRD are Decimals. TITLSLRCRD is the last pointer
    ''' Set_Field_Pointers loads.
    ''' </summary>
    Private _comLstPct As Integer = 0
    Private _comSelPct As Integer = 0
    Private _titlSlrCrd As Integer = 0
    Private _loanIncPer As Integer = 0
    Private _intIncPer As Integer = 0
    Private _intIncStpe As Integer = 0
    Private _intIncMxpe As Integer = 0
    Private _payIncPer As Integer = 0
    Private _payIncStpe As Integer = 0
    Private _payIncMxpe As Integer = 0
    Private _payIncInpe As Integer = 0
    Private _penIncMxpe As Integer = 0
    Private _balIncPer As Integer = 0
#End Region

#Region " Constructor "

    ''' <summary>
    ''' If dbEngine is Nothing, this instance creates its own DbRoutines. Passing one in lets
    ''' several data-access objects work through the same engine.
    ''' </summary>
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        ' Runs the Object constructor before any field is set.
        MyBase.New()
        ' dataPath is stored without any check. If it is Nothing, the & in OpenDatabase treats it
        ' as an empty string, so the engine is handed the bare file name.
        _dataPath = dataPath
        ' The engine is chosen once, here, and every later call on this instance goes through it.
        If dbEngine Is Nothing Then
            ' An engine made here belongs to this instance alone. That is what allows OpenDatabase
            ' to close all of its databases after a failed open.
            _dbEngine = New DbRoutines
            _ownsEngine = True
        Else
            ' A passed-in engine is shared, and _ownsEngine stays False, so a failed open here
            ' closes nothing else on it.
            _dbEngine = dbEngine
        End If
    End Sub

#End Region

#Region " Private Functions "

    ''' <summary>
    ''' Defaults for a record. Get_Field_Values starts from this object, so any property not reached
    ''' before an exception keeps the value set here. DATEISSUED is not set here, so it keeps its
    ''' type default when the table holds an empty date.
    ''' </summary>
    Private Function Initialize_Field_Values() As ccLink.DISCLOSURE
        ' PAYPERIOD starts at -1, unlike the other numeric fields, which start at 0. A full read
        ' replaces it with the stored value. The ADDL* flags start at Integer 0 because the read
        ' stores them as integers, not Booleans.
        Return New ccLink.DISCLOSURE With {.PURPOSEDES = String.Empty,
                                           .PRODUCT = String.Empty,
                                           .MICNO = String.Empty,
                                           .LOANINC = False,
                                           .LOANINCMON = 0,
                                           .LOANINCMAX = 0D,
                                           .INTINC = False,
                                           .INTINCMON = 0,
                                           .INTINCSTYR = 0,
                                           .INTINCPCT = 0D,
                                           .INTINCMXYR = 0D,
                                           .PAYPERIOD = -1,
                                           .PAYINC = False,
                                           .PAYINCMON = 0,
                                           .PAYINCYR = 0,
                                           .PAYINCMAX = 0D,
                                           .PAYINCMAXY = 0,
                                           .PAYINCINTO = 0,
                                           .PENINC = False,
                                           .PENINCMAX = 0D,
                                           .PENINCMON = 0,
                                           .BALINC = False,
                                           .BALINCMAX = 0D,
                                           .BALINCMON = 0,
                                           .PROJSEQ1 = 0,
                                           .PROJSTART1 = 0,
                                           .PROJEND1 = 0,
                                           .PROJMINPI1 = 0D,
                                           .PROJMAXPI1 = 0D,
                                           .PROJINTOLY = False,
                                           .PROJMI1 = 0D,
                                           .PROJESC1 = 0D,
                                           .PROJESTMN1 = 0D,
                                           .PROJESTMX1 = 0D,
                                           .PROJSEQ2 = 0,
                                           .PROJSTART2 = 0,
                                           .PROJEND2 = 0,
                                           .PROJMINPI2 = 0D,
                                           .PROJMAXPI2 = 0D,
                                           .PROJFINPY2 = 0,
                                           .PROJMI2 = 0D,
                                           .PROJESC2 = 0D,
                                           .PROJESTMN2 = 0D,
                                           .PROJESTMX2 = 0D,
                                           .PROJSEQ3 = 0,
                                           .PROJSTART3 = 0,
                                           .PROJEND3 = 0,
                                           .PROJMINPI3 = 0D,
                                           .PROJMAXPI3 = 0D,
                                           .PROJFINPY3 = 0,
                                           .PROJMI3 = 0D,
                                           .PROJESC3 = 0D,
                                           .PROJESTMN3 = 0D,
                                           .PROJESTMX3 = 0D,
                                           .PROJSEQ4 = 0,
                                           .PROJSTART4 = 0,
                                           .PROJEND4 = 0,
                                           .PROJMINPI4 = 0D,
                                           .PROJMAXPI4 = 0D,
                                           .PROJFINPY4 = 0,
                                           .PROJMI4 = 0D,
                                           .PROJESC4 = 0D,
                                           .PROJESTMN4 = 0D,
                                           .PROJESTMX4 = 0D,
                                           .PROJTOTAL = 0D,
                                           .PROPTAXES = False,
                                           .PROPTAXESC = False,
                                           .HOMEOWN = False,
                                           .HOMEOWNESC = False,
                                           .DOCSDEED = 0,
                                           .PAGESDEED = 0,
                                           .DOCSMTG = 0,
                                           .PAGESMTG = 0,
                                           .TOTALDEED = 0D,
                                           .TOTALMTG = 0D,
                                           .LATEDAYS = 0,
                                           .TOTALAB = 0D,
                                           .TOTALAS = 0D,
                                           .TOTALAO = 0D,
                                           .TOTALBB = 0D,
                                           .TOTALBS = 0D,
                                           .TOTALBO = 0D,
                                           .TOTALCB = 0D,
                                           .TOTALCS = 0D,
                                           .TOTALCO = 0D,
                                           .TOTALDB = 0D,
                                           .TOTALDBAC = 0D,
                                           .TOTALDBPOC = 0D,
                                           .TOTALDS = 0D,
                                           .TOTALDSAC = 0D,
                                           .TOTALDSPOC = 0D,
                                           .TOTALDO = 0D,
                                           .TOTALEB = 0D,
                                           .TOTALES = 0D,
                                           .TOTALEO = 0D,
                                           .TOTALFB = 0D,
                                           .TOTALFS = 0D,
                                           .TOTALFO = 0D,
                                           .TOTALGB = 0D,
                                           .TOTALGS = 0D,
                                           .TOTALGO = 0D,
                                           .TOTALHB = 0D,
                                           .TOTALHS = 0D,
                                           .TOTALHO = 0D,
                                           .TOTALIB = 0D,
                                           .TOTALIBAC = 0D,
                                           .TOTALIBPOC = 0D,
                                           .TOTALIS = 0D,
                                           .TOTALISAC = 0D,
                                           .TOTALISPOC = 0D,
                                           .TOTALIO = 0D,
                                           .TOTALJB = 0D,
                                           .TOTALJBAC = 0D,
                                           .TOTALJBPOC = 0D,
                                           .TOTALJS = 0D,
                                           .TOTALJSAC = 0D,
                                           .TOTALJSPOC = 0D,
                                           .TOTALJO = 0D,
                                           .TOTALJCBAC = 0D,
                                           .TOTALJCBPO = 0D,
                                           .TOTALJCSAC = 0D,
                                           .TOTALJCSPO = 0D,
                                           .TOTALJCO = 0D,
                                           .TOTALK = 0D,
                                           .TOTALL = 0D,
                                           .TOTALM = 0D,
                                           .TOTALN = 0D,
                                           .ESTCLOSADJ = 0D,
                                           .FINCLOSADJ = 0D,
                                           .CLOSADJCHG = False,
                                           .CLOSADJRSN = String.Empty,
                                           .ESTCLOSBWR = 0D,
                                           .FINCLOSBWR = 0D,
                                           .CLOSBWRCHG = False,
                                           .CLOSBWRRSN = String.Empty,
                                           .ESTCLOSCSH = 0D,
                                           .FINCLOSCSH = 0D,
                                           .ESTCLOSCST = 0D,
                                           .CLOSCSTCHG = False,
                                           .CLOSCSTRSN = String.Empty,
                                           .CLOSCSTTOL = 0D,
                                           .ESTCLOSDEP = 0D,
                                           .FINCLOSDEP = 0D,
                                           .CLOSDEPCHG = False,
                                           .CLOSDEPRSN = String.Empty,
                                           .ESTCLOSDWN = 0D,
                                           .FINCLOSDWN = 0D,
                                           .CLOSDWNCHG = False,
                                           .CLOSDWNRSN = String.Empty,
                                           .ESTCLOSFIN = 0D,
                                           .FINCLOSFIN = 0D,
                                           .CLOSFINCHG = False,
                                           .CLOSFINRSN = String.Empty,
                                           .ESTCLOSPOC = 0D,
                                           .FINCLOSPOC = 0D,
                                           .CLOSPOCCHG = False,
                                           .CLOSPOCRSN = String.Empty,
                                           .ESTCLOSSEL = 0D,
                                           .FINCLOSSEL = 0D,
                                           .CLOSSELCHG = False,
                                           .CLOSSELRSN = String.Empty,
                                           .ADDLASSUMP = 0,
                                           .ADDLDEMAND = 0,
                                           .ADDLESCROW = 0,
                                           .ADDLLATDAY = 0,
                                           .ADDLNEG = 0,
                                           .ADDLPART = 0,
                                           .ADDLLATPCT = 0D,
                                           .ADDLESCRSN = 0,
                                           .TOTALPYMNT = 0D,
                                           .FINANCECHR = 0D,
                                           .FINANCEAMT = 0D,
                                           .APR = 0D,
                                           .TIP = 0D,
                                           .FORECLOSE = False,
                                           .PROPESCROW = 0D,
                                           .PROPNONESC = 0D,
                                           .INIESCROW = 0D,
                                           .MONTHESC = 0D,
                                           .NOESCPROP = 0D,
                                           .ESCWAIVER = 0D,
                                           .ESTPAYOFFS = 0D,
                                           .PAYOFFAMT = 0D,
                                           .PAYOFFSCHG = False,
                                           .PAYOFFSRSN = String.Empty,
                                           .ESTLOANAMT = 0D,
                                           .LOANAMTCHG = False,
                                           .LOANAMTRSN = String.Empty,
                                           .LNDCRDBAC = 0D,
                                           .LNDCRDBPOC = 0D,
                                           .APOPTPAY = False,
                                           .APSTEPPAY = False,
                                           .APSEAPAY = False,
                                           .AIRINDEX = String.Empty,
                                           .AIRINDEXKY = String.Empty,
                                           .AIRMARGIN = 0D,
                                           .AIRMINIIR = 0D,
                                           .AIRINTFRST = 0D,
                                           .AIRINTSUBS = 0D,
                                           .LENDNMLSID = String.Empty,
                                           .LENDCTNMLS = String.Empty,
                                           .LENDSTLIC = String.Empty,
                                           .LENDSTLICC = String.Empty,
                                           .INVTNMLSID = String.Empty,
                                           .INVTCTNMLS = String.Empty,
                                           .INVTSTLIC = String.Empty,
                                           .INVTSTLICC = String.Empty,
                                           .RLT1STLIC = String.Empty,
                                           .RLT1AGTSTL = String.Empty,
                                           .RLT2STLIC = String.Empty,
                                           .RLT2AGTSTL = String.Empty,
                                           .SETLEMAIL = String.Empty,
                                           .SETLSTLIC = String.Empty,
                                           .SETLAGTSTL = String.Empty,
                                           .COMLSTPCT = 0D,
                                           .COMSELPCT = 0D,
                                           .TITLSLRCRD = 0D}
    End Function

    ''' <summary>
    ''' Looks up each column name against the handle in _disclosure. This must run after a
    ''' successful OpenDatabase, because the pointers belong to that handle and later reads and
    ''' writes use them without checking. Any failure goes to OpenDatabase's caller unchanged.
    ''' </summary>
    Private Sub Set_Field_Pointers()
        ' The Try and Catch add no handling of their own. A failed lookup stops the remaining
        ' lookups and leaves every pointer after it with the value from the previous open, or 0 on
        ' the first open.
        Try
            ' FILENO is looked up first. Both PadSearch on the read path and SeekDatabase on the
            ' save path pass this pointer.
            _fileNo = _dbEngine.GetFieldPointer(_disclosure, "FILENO")
            _dateIssued = _dbEngine.GetFieldPointer(_disclosure, "DATEISSUED")
            _purposeDes = _dbEngine.GetFieldPointer(_disclosure, "PURPOSEDES")
            _product = _dbEngine.GetFieldPointer(_disclosure, "PRODUCT")
            _micNo = _dbEngine.GetFieldPointer(_disclosure, "MICNO")
            _loanInc = _dbEngine.GetFieldPointer(_disclosure, "LOANINC")
            _loanIncMon = _dbEngine.GetFieldPointer(_disclosure, "LOANINCMON")
            _loanIncMax = _dbEngine.GetFieldPointer(_disclosure, "LOANINCMAX")
            _intInc = _dbEngine.GetFieldPointer(_disclosure, "INTINC")
            _intIncMon = _dbEngine.GetFieldPointer(_disclosure, "INTINCMON")
            _intIncStYr = _dbEngine.GetFieldPointer(_disclosure, "INTINCSTYR")
            _intIncPct = _dbEngine.GetFieldPointer(_disclosure, "INTINCPCT")
            _intIncMxYr = _dbEngine.GetFieldPointer(_disclosure, "INTINCMXYR")
            ' Each lookup passes only the handle and a fixed column name, so the order of these
            ' lines does not change the result.
            _payPeriod = _dbEngine.GetFieldPointer(_disclosure, "PAYPERIOD")
            _payInc = _dbEngine.GetFieldPointer(_disclosure, "PAYINC")
            _payIncMon = _dbEngine.GetFieldPointer(_disclosure, "PAYINCMON")
            _payIncYr = _dbEngine.GetFieldPointer(_disclosure, "PAYINCYR")
            _payIncMax = _dbEngine.GetFieldPointer(_disclosure, "PAYINCMAX")
            _payIncMaxY = _dbEngine.GetFieldPointer(_disclosure, "PAYINCMAXY")
            _payIncInto = _dbEngine.GetFieldPointer(_disclosure, "PAYINCINTO")
            _penInc = _dbEngine.GetFieldPointer(_disclosure, "PENINC")
            _penIncMax = _dbEngine.GetFieldPointer(_disclosure, "PENINCMAX")
            _penIncMon = _dbEngine.GetFieldPointer(_disclosure, "PENINCMON")
            _balInc = _dbEngine.GetFieldPointer(_disclosure, "BALINC")
            _balIncMax = _dbEngine.GetFieldPointer(_disclosure, "BALINCMAX")
            _balIncMon = _dbEngine.GetFieldPointer(_disclosure, "BALINCMON")
            _projSeq1 = _dbEngine.GetFieldPointer(_disclosure, "PROJSEQ1")
            _projStart1 = _dbEngine.GetFieldPointer(_disclosure, "PROJSTART1")
            _projEnd1 = _dbEngine.GetFieldPointer(_disclosure, "PROJEND1")
            _projMinPi1 = _dbEngine.GetFieldPointer(_disclosure, "PROJMINPI1")
            _projMaxPi1 = _dbEngine.GetFieldPointer(_disclosure, "PROJMAXPI1")
            ' The block 1 column PROJINTOLY takes the slot that PROJFINPY2, PROJFINPY3 and
            ' PROJFINPY4 fill in the later blocks.
            _projIntOly = _dbEngine.GetFieldPointer(_disclosure, "PROJINTOLY")
            _projMi1 = _dbEngine.GetFieldPointer(_disclosure, "PROJMI1")
            _projEsc1 = _dbEngine.GetFieldPointer(_disclosure, "PROJESC1")
            _projEstMn1 = _dbEngine.GetFieldPointer(_disclosure, "PROJESTMN1")
            _projEstMx1 = _dbEngine.GetFieldPointer(_disclosure, "PROJESTMX1")
            _projSeq2 = _dbEngine.GetFieldPointer(_disclosure, "PROJSEQ2")
            _projStart2 = _dbEngine.GetFieldPointer(_disclosure, "PROJSTART2")
            _projEnd2 = _dbEngine.GetFieldPointer(_disclosure, "PROJEND2")
            _projMinPi2 = _dbEngine.GetFieldPointer(_disclosure, "PROJMINPI2")
            _projMaxPi2 = _dbEngine.GetFieldPointer(_disclosure, "PROJMAXPI2")
            _projFinPy2 = _dbEngine.GetFieldPointer(_disclosure, "PROJFINPY2")
            _projMi2 = _dbEngine.GetFieldPointer(_disclosure, "PROJMI2")
            _projEsc2 = _dbEngine.GetFieldPointer(_disclosure, "PROJESC2")
            _projEstMn2 = _dbEngine.GetFieldPointer(_disclosure, "PROJESTMN2")
            _projEstMx2 = _dbEngine.GetFieldPointer(_disclosure, "PROJESTMX2")
            _projSeq3 = _dbEngine.GetFieldPointer(_disclosure, "PROJSEQ3")
            _projStart3 = _dbEngine.GetFieldPointer(_disclosure, "PROJSTART3")
            _projEnd3 = _dbEngine.GetFieldPointer(_disclosure, "PROJEND3")
            _projMinPi3 = _dbEngine.GetFieldPointer(_disclosure, "PROJMINPI3")
            _projMaxPi3 = _dbEngine.GetFieldPointer(_disclosure, "PROJMAXPI3")
            _projFinPy3 = _dbEngine.GetFieldPointer(_disclosure, "PROJFINPY3")
            _projMi3 = _dbEngine.GetFieldPointer(_disclosure, "PROJMI3")
            _projEsc3 = _dbEngine.GetFieldPointer(_disclosure, "PROJESC3")
            _projEstMn3 = _dbEngine.GetFieldPointer(_disclosure, "PROJESTMN3")
            _projEstMx3 = _dbEngine.GetFieldPointer(_disclosure, "PROJESTMX3")
            _projSeq4 = _dbEngine.GetFieldPointer(_disclosure, "PROJSEQ4")
            _projStart4 = _dbEngine.GetFieldPointer(_disclosure, "PROJSTART4")
            _projEnd4 = _dbEngine.GetFieldPointer(_disclosure, "PROJEND4")
            _projMinPi4 = _dbEngine.GetFieldPointer(_disclosure, "PROJMINPI4")
            _projMaxPi4 = _dbEngine.GetFieldPointer(_disclosure, "PROJMAXPI4")
            _projFinPy4 = _dbEngine.GetFieldPointer(_disclosure, "PROJFINPY4")
            _projMi4 = _dbEngine.GetFieldPointer(_disclosure, "PROJMI4")
            _projEsc4 = _dbEngine.GetFieldPointer(_disclosure, "PROJESC4")
            _projEstMn4 = _dbEngine.GetFieldPointer(_disclosure, "PROJESTMN4")
            _projEstMx4 = _dbEngine.GetFieldPointer(_disclosure, "PROJESTMX4")
            _projTotal = _dbEngine.GetFieldPointer(_disclosure, "PROJTOTAL")
            _propTaxes = _dbEngine.GetFieldPointer(_disclosure, "PROPTAXES")
            _propTaxEsc = _dbEngine.GetFieldPointer(_disclosure, "PROPTAXESC")
            _homeOwn = _dbEngine.GetFieldPointer(_disclosure, "HOMEOWN")
            _homeOwnEsc = _dbEngine.GetFieldPointer(_disclosure, "HOMEOWNESC")
            _docsDeed = _dbEngine.GetFieldPointer(_disclosure, "DOCSDEED")
            _pagesDeed = _dbEngine.GetFieldPointer(_disclosure, "PAGESDEED")
            _docsMtg = _dbEngine.GetFieldPointer(_disclosure, "DOCSMTG")
            _pagesMtg = _dbEngine.GetFieldPointer(_disclosure, "PAGESMTG")
            _totalDeed = _dbEngine.GetFieldPointer(_disclosure, "TOTALDEED")
            _totalMtg = _dbEngine.GetFieldPointer(_disclosure, "TOTALMTG")
            _lateDays = _dbEngine.GetFieldPointer(_disclosure, "LATEDAYS")
            ' The closing cost totals are looked up in the same order as their declarations, from
            ' the A line to N.
            _totalAB = _dbEngine.GetFieldPointer(_disclosure, "TOTALAB")
            _totalAS = _dbEngine.GetFieldPointer(_disclosure, "TOTALAS")
            _totalAO = _dbEngine.GetFieldPointer(_disclosure, "TOTALAO")
            _totalBB = _dbEngine.GetFieldPointer(_disclosure, "TOTALBB")
            _totalBS = _dbEngine.GetFieldPointer(_disclosure, "TOTALBS")
            _totalBO = _dbEngine.GetFieldPointer(_disclosure, "TOTALBO")
            _totalCB = _dbEngine.GetFieldPointer(_disclosure, "TOTALCB")
            _totalCS = _dbEngine.GetFieldPointer(_disclosure, "TOTALCS")
            _totalCO = _dbEngine.GetFieldPointer(_disclosure, "TOTALCO")
            _totalDB = _dbEngine.GetFieldPointer(_disclosure, "TOTALDB")
            _totalDBAc = _dbEngine.GetFieldPointer(_disclosure, "TOTALDBAC")
            _totalDBPoc = _dbEngine.GetFieldPointer(_disclosure, "TOTALDBPOC")
            _totalDS = _dbEngine.GetFieldPointer(_disclosure, "TOTALDS")
            _totalDSAc = _dbEngine.GetFieldPointer(_disclosure, "TOTALDSAC")
            _totalDSPoc = _dbEngine.GetFieldPointer(_disclosure, "TOTALDSPOC")
            _totalDO = _dbEngine.GetFieldPointer(_disclosure, "TOTALDO")
            _totalEB = _dbEngine.GetFieldPointer(_disclosure, "TOTALEB")
            _totalES = _dbEngine.GetFieldPointer(_disclosure, "TOTALES")
            _totalEO = _dbEngine.GetFieldPointer(_disclosure, "TOTALEO")
            _totalFB = _dbEngine.GetFieldPointer(_disclosure, "TOTALFB")
            _totalFS = _dbEngine.GetFieldPointer(_disclosure, "TOTALFS")
            _totalFO = _dbEngine.GetFieldPointer(_disclosure, "TOTALFO")
            _totalGB = _dbEngine.GetFieldPointer(_disclosure, "TOTALGB")
            _totalGS = _dbEngine.GetFieldPointer(_disclosure, "TOTALGS")
            _totalGO = _dbEngine.GetFieldPointer(_disclosure, "TOTALGO")
            _totalHB = _dbEngine.GetFieldPointer(_disclosure, "TOTALHB")
            _totalHS = _dbEngine.GetFieldPointer(_disclosure, "TOTALHS")
            _totalHO = _dbEngine.GetFieldPointer(_disclosure, "TOTALHO")
            _totalIB = _dbEngine.GetFieldPointer(_disclosure, "TOTALIB")
            _totalIBAC = _dbEngine.GetFieldPointer(_disclosure, "TOTALIBAC")
            _totalIBPOC = _dbEngine.GetFieldPointer(_disclosure, "TOTALIBPOC")
            _totalIS = _dbEngine.GetFieldPointer(_disclosure, "TOTALIS")
            _totalISAC = _dbEngine.GetFieldPointer(_disclosure, "TOTALISAC")
            _totalISPOC = _dbEngine.GetFieldPointer(_disclosure, "TOTALISPOC")
            _totalIO = _dbEngine.GetFieldPointer(_disclosure, "TOTALIO")
            _totalJB = _dbEngine.GetFieldPointer(_disclosure, "TOTALJB")
            _totalJBAC = _dbEngine.GetFieldPointer(_disclosure, "TOTALJBAC")
            _totalJBPOC = _dbEngine.GetFieldPointer(_disclosure, "TOTALJBPOC")
            _totalJS = _dbEngine.GetFieldPointer(_disclosure, "TOTALJS")
            _totalJSAC = _dbEngine.GetFieldPointer(_disclosure, "TOTALJSAC")
            _totalJSPOC = _dbEngine.GetFieldPointer(_disclosure, "TOTALJSPOC")
            _totalJO = _dbEngine.GetFieldPointer(_disclosure, "TOTALJO")
            _totalJCBAC = _dbEngine.GetFieldPointer(_disclosure, "TOTALJCBAC")
            _totalJCBPO = _dbEngine.GetFieldPointer(_disclosure, "TOTALJCBPO")
            _totalJCSAC = _dbEngine.GetFieldPointer(_disclosure, "TOTALJCSAC")
            _totalJCSPO = _dbEngine.GetFieldPointer(_disclosure, "TOTALJCSPO")
            _totalJCO = _dbEngine.GetFieldPointer(_disclosure, "TOTALJCO")
            _totalK = _dbEngine.GetFieldPointer(_disclosure, "TOTALK")
            _totalL = _dbEngine.GetFieldPointer(_disclosure, "TOTALL")
            _totalM = _dbEngine.GetFieldPointer(_disclosure, "TOTALM")
            _totalN = _dbEngine.GetFieldPointer(_disclosure, "TOTALN")
            ' The EST, FIN, CHG and RSN columns for each cost line are looked up together, in the
            ' same order Get_Field_Values reads them.
            _estClosCst = _dbEngine.GetFieldPointer(_disclosure, "ESTCLOSCST")
            _closCstChg = _dbEngine.GetFieldPointer(_disclosure, "CLOSCSTCHG")
            _closCstRsn = _dbEngine.GetFieldPointer(_disclosure, "CLOSCSTRSN")
            _closCstTol = _dbEngine.GetFieldPointer(_disclosure, "CLOSCSTTOL")
            _estClosPoc = _dbEngine.GetFieldPointer(_disclosure, "ESTCLOSPOC")
            _finClosPoc = _dbEngine.GetFieldPointer(_disclosure, "FINCLOSPOC")
            _closPocChg = _dbEngine.GetFieldPointer(_disclosure, "CLOSPOCCHG")
            _closPocRsn = _dbEngine.GetFieldPointer(_disclosure, "CLOSPOCRSN")
            _estClosFin = _dbEngine.GetFieldPointer(_disclosure, "ESTCLOSFIN")
            _finClosFin = _dbEngine.GetFieldPointer(_disclosure, "FINCLOSFIN")
            _closFinChg = _dbEngine.GetFieldPointer(_disclosure, "CLOSFINCHG")
            _closFinRsn = _dbEngine.GetFieldPointer(_disclosure, "CLOSFINRSN")
            _estClosDwn = _dbEngine.GetFieldPointer(_disclosure, "ESTCLOSDWN")
            _finClosDwn = _dbEngine.GetFieldPointer(_disclosure, "FINCLOSDWN")
            _closDwnChg = _dbEngine.GetFieldPointer(_disclosure, "CLOSDWNCHG")
            _closDwnRsn = _dbEngine.GetFieldPointer(_disclosure, "CLOSDWNRSN")
            _estClosDep = _dbEngine.GetFieldPointer(_disclosure, "ESTCLOSDEP")
            _finClosDep = _dbEngine.GetFieldPointer(_disclosure, "FINCLOSDEP")
            _closDepChg = _dbEngine.GetFieldPointer(_disclosure, "CLOSDEPCHG")
            _closDepRsn = _dbEngine.GetFieldPointer(_disclosure, "CLOSDEPRSN")
            _estClosBwr = _dbEngine.GetFieldPointer(_disclosure, "ESTCLOSBWR")
            _finClosBwr = _dbEngine.GetFieldPointer(_disclosure, "FINCLOSBWR")
            _closBwrChg = _dbEngine.GetFieldPointer(_disclosure, "CLOSBWRCHG")
            _closBwrRsn = _dbEngine.GetFieldPointer(_disclosure, "CLOSBWRRSN")
            _estClosSel = _dbEngine.GetFieldPointer(_disclosure, "ESTCLOSSEL")
            _finClosSel = _dbEngine.GetFieldPointer(_disclosure, "FINCLOSSEL")
            _closSelChg = _dbEngine.GetFieldPointer(_disclosure, "CLOSSELCHG")
            _closSelRsn = _dbEngine.GetFieldPointer(_disclosure, "CLOSSELRSN")
            _estClosAdj = _dbEngine.GetFieldPointer(_disclosure, "ESTCLOSADJ")
            _finClosAdj = _dbEngine.GetFieldPointer(_disclosure, "FINCLOSADJ")
            _closAdjChg = _dbEngine.GetFieldPointer(_disclosure, "CLOSADJCHG")
            _closAdjRsn = _dbEngine.GetFieldPointer(_disclosure, "CLOSADJRSN")
            _estClosCsh = _dbEngine.GetFieldPointer(_disclosure, "ESTCLOSCSH")
            _finClosCsh = _dbEngine.GetFieldPointer(_disclosure, "FINCLOSCSH")
            ' ADDLLATDAY and ADDLLATPCT are looked up between the ADDL flags, though
            ' Get_Field_Values reads them with different calls.
            _addlAssump = _dbEngine.GetFieldPointer(_disclosure, "ADDLASSUMP")
            _addlDemand = _dbEngine.GetFieldPointer(_disclosure, "ADDLDEMAND")
            _addlLatDay = _dbEngine.GetFieldPointer(_disclosure, "ADDLLATDAY")
            _addlLatPct = _dbEngine.GetFieldPointer(_disclosure, "ADDLLATPCT")
            _addlNeg = _dbEngine.GetFieldPointer(_disclosure, "ADDLNEG")
            _addlPart = _dbEngine.GetFieldPointer(_disclosure, "ADDLPART")
            _addlEscrow = _dbEngine.GetFieldPointer(_disclosure, "ADDLESCROW")
            _addlEscRsn = _dbEngine.GetFieldPointer(_disclosure, "ADDLESCRSN")
            _totalPymnt = _dbEngine.GetFieldPointer(_disclosure, "TOTALPYMNT")
            _financeChr = _dbEngine.GetFieldPointer(_disclosure, "FINANCECHR")
            _financeAmt = _dbEngine.GetFieldPointer(_disclosure, "FINANCEAMT")
            _apr = _dbEngine.GetFieldPointer(_disclosure, "APR")
            _tip = _dbEngine.GetFieldPointer(_disclosure, "TIP")
            _foreclose = _dbEngine.GetFieldPointer(_disclosure, "FORECLOSE")
            _propEscrow = _dbEngine.GetFieldPointer(_disclosure, "PROPESCROW")
            _propNonEsc = _dbEngine.GetFieldPointer(_disclosure, "PROPNONESC")
            _iniEscrow = _dbEngine.GetFieldPointer(_disclosure, "INIESCROW")
            _monthEsc = _dbEngine.GetFieldPointer(_disclosure, "MONTHESC")
            _noEscProp = _dbEngine.GetFieldPointer(_disclosure, "NOESCPROP")
            _escWaiver = _dbEngine.GetFieldPointer(_disclosure, "ESCWAIVER")
            _payoffAmt = _dbEngine.GetFieldPointer(_disclosure, "PAYOFFAMT")
            _estLoanAmt = _dbEngine.GetFieldPointer(_disclosure, "ESTLOANAMT")
            _loanAmtChg = _dbEngine.GetFieldPointer(_disclosure, "LOANAMTCHG")
            _loanAmtRsn = _dbEngine.GetFieldPointer(_disclosure, "LOANAMTRSN")
            _estPayoffs = _dbEngine.GetFieldPointer(_disclosure, "ESTPAYOFFS")
            _payoffsChg = _dbEngine.GetFieldPointer(_disclosure, "PAYOFFSCHG")
            _payoffsRsn = _dbEngine.GetFieldPointer(_disclosure, "PAYOFFSRSN")
            _lndCrdBAC = _dbEngine.GetFieldPointer(_disclosure, "LNDCRDBAC")
            _lndCrdBPOC = _dbEngine.GetFieldPointer(_disclosure, "LNDCRDBPOC")
            _apOptPay = _dbEngine.GetFieldPointer(_disclosure, "APOPTPAY")
            _apStepPay = _dbEngine.GetFieldPointer(_disclosure, "APSTEPPAY")
            _apSeaPay = _dbEngine.GetFieldPointer(_disclosure, "APSEAPAY")
            _airIndex = _dbEngine.GetFieldPointer(_disclosure, "AIRINDEX")
            _airIndexKy = _dbEngine.GetFieldPointer(_disclosure, "AIRINDEXKY")
            _airMargin = _dbEngine.GetFieldPointer(_disclosure, "AIRMARGIN")
            ' The AIRINTMIN column's pointer is stored in _airIntMin.
            _airIntMin = _dbEngine.GetFieldPointer(_disclosure, "AIRINTMIN")
            _airIntFrst = _dbEngine.GetFieldPointer(_disclosure, "AIRINTFRST")
            _airIntSubs = _dbEngine.GetFieldPointer(_disclosure, "AIRINTSUBS")
            _lendNmlsId = _dbEngine.GetFieldPointer(_disclosure, "LENDNMLSID")
            _lendCtNmls = _dbEngine.GetFieldPointer(_disclosure, "LENDCTNMLS")
            _lendStLic = _dbEngine.GetFieldPointer(_disclosure, "LENDSTLIC")
            _lendStLicC = _dbEngine.GetFieldPointer(_disclosure, "LENDSTLICC")
            _rlt1StLic = _dbEngine.GetFieldPointer(_disclosure, "RLT1STLIC")
            _rlt1AgtStL = _dbEngine.GetFieldPointer(_disclosure, "RLT1AGTSTL")
            _rlt2StLic = _dbEngine.GetFieldPointer(_disclosure, "RLT2STLIC")
            _rlt2AgtStL = _dbEngine.GetFieldPointer(_disclosure, "RLT2AGTSTL")
            _invtNmlsId = _dbEngine.GetFieldPointer(_disclosure, "INVTNMLSID")
            _invtCtNmls = _dbEngine.GetFieldPointer(_disclosure, "INVTCTNMLS")
            _invtStLic = _dbEngine.GetFieldPointer(_disclosure, "INVTSTLIC")
            _invtStLicC = _dbEngine.GetFieldPointer(_disclosure, "INVTSTLICC")
            ' The SETLEMAIL pointer loaded here is the one Set_Field_Values writes through.
            _setlEmail = _dbEngine.GetFieldPointer(_disclosure, "SETLEMAIL")
            _setlStLic = _dbEngine.GetFieldPointer(_disclosure, "SETLSTLIC")
            _setlAgtStL = _dbEngine.GetFieldPointer(_disclosure, "SETLAGTSTL")
            _comLstPct = _dbEngine.GetFieldPointer(_disclosure, "COMLSTPCT")
            _comSelPct = _dbEngine.GetFieldPointer(_disclosure, "COMSELPCT")
            _titlSlrCrd = _dbEngine.GetFieldPointer(_disclosure, "TITLSLRCRD")


        Catch ex As Exception
            ' Throw without an argument keeps the original stack trace.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Copies the current record of the open table into a new DISCLOSURE, so the record must
    ''' already be positioned. Strings are copied as they are, numbers go through Double to Decimal,
    ''' and flag columns go through ConvertToBoolean.
    ''' </summary>
    Private Function Get_Field_Values() As ccLink.DISCLOSURE
        ' Starting from the defaults means every property has a defined value even where this
        ' method sets nothing, such as DATEISSUED on an empty date.
        Dim tmpInfo As ccLink.DISCLOSURE = Initialize_Field_Values()
        ' All reads run in one Try, so the first failing column stops the copy and skips every
        ' column after it.
        Try
            With tmpInfo
                ' An empty date comes back as an empty string. Skipping it avoids a failed parse
                ' and leaves DATEISSUED unset.
                Dim temp As String = _dbEngine.GetFieldValue_Date(_dateIssued)
                If temp <> String.Empty Then
                    ' The invariant culture reads an all-numeric date with the month first. The
                    ' engine's date text must use that order or a form without ambiguity, or the
                    ' parse throws FormatException and the Catch below handles it.
                    .DATEISSUED = Date.Parse(temp, Globalization.CultureInfo.InvariantCulture)
                End If
                ' No trimming is done here, so any padding the engine leaves in a string reaches
                ' the record unchanged.
                .PURPOSEDES = _dbEngine.GetFieldValue_String(_purposeDes)
                .PRODUCT = _dbEngine.GetFieldValue_String(_product)
                .MICNO = _dbEngine.GetFieldValue_String(_micNo)
                ' Flag columns are read as integers. 0 becomes False and any other value becomes
                ' True, so both 1 and -1 read as True.
                .LOANINC = ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_loanInc))
                ' Month and count columns go straight from GetFieldValue_Integer into the property
                ' with no conversion.
                .LOANINCMON = _dbEngine.GetFieldValue_Integer(_loanIncMon)
                ' CDec throws OverflowException for NaN or for a Double outside Decimal's range.
                ' The Catch below then passes the error on.
                .LOANINCMAX = CDec(_dbEngine.GetFieldValue_Double(_loanIncMax))
                .INTINC = ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_intInc))
                .INTINCMON = _dbEngine.GetFieldValue_Integer(_intIncMon)
                .INTINCSTYR = _dbEngine.GetFieldValue_Integer(_intIncStYr)
                ' The Double-to-Decimal conversion keeps at most 15 significant digits. A stored
                ' 4.25 arrives as exactly 4.25D, not as the Double's longer binary expansion.
                .INTINCPCT = CDec(_dbEngine.GetFieldValue_Double(_intIncPct))
                .INTINCMXYR = CDec(_dbEngine.GetFieldValue_Double(_intIncMxYr))
                ' The stored integer replaces the -1 default, so after a read a value of -1 can
                ' only come from the table.
                .PAYPERIOD = _dbEngine.GetFieldValue_Integer(_payPeriod)
                .PAYINC = ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_payInc))
                .PAYINCMON = _dbEngine.GetFieldValue_Integer(_payIncMon)
                .PAYINCYR = _dbEngine.GetFieldValue_Integer(_payIncYr)
                .PAYINCMAX = CDec(_dbEngine.GetFieldValue_Double(_payIncMax))
                .PAYINCMAXY = _dbEngine.GetFieldValue_Integer(_payIncMaxY)
                .PAYINCINTO = _dbEngine.GetFieldValue_Integer(_payIncInto)
                .PENINC = ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_penInc))
                .PENINCMAX = CDec(_dbEngine.GetFieldValue_Double(_penIncMax))
                .PENINCMON = _dbEngine.GetFieldValue_Integer(_penIncMon)
                .BALINC = ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_balInc))
                .BALINCMAX = CDec(_dbEngine.GetFieldValue_Double(_balIncMax))
                .BALINCMON = _dbEngine.GetFieldValue_Integer(_balIncMon)
                ' Block 1 starts with three integers, then five Decimals around the PROJINTOLY
                ' flag.
                .PROJSEQ1 = _dbEngine.GetFieldValue_Integer(_projSeq1)
                .PROJSTART1 = _dbEngine.GetFieldValue_Integer(_projStart1)
                .PROJEND1 = _dbEngine.GetFieldValue_Integer(_projEnd1)
                .PROJMINPI1 = CDec(_dbEngine.GetFieldValue_Double(_projMinPi1))
                .PROJMAXPI1 = CDec(_dbEngine.GetFieldValue_Double(_projMaxPi1))
                ' For example, a stored PROJINTOLY of 0 gives False, while 1 or -1 gives True.
                .PROJINTOLY = ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_projIntOly))
                .PROJMI1 = CDec(_dbEngine.GetFieldValue_Double(_projMi1))
                .PROJESC1 = CDec(_dbEngine.GetFieldValue_Double(_projEsc1))
                .PROJESTMN1 = CDec(_dbEngine.GetFieldValue_Double(_projEstMn1))
                .PROJESTMX1 = CDec(_dbEngine.GetFieldValue_Double(_projEstMx1))
                .PROJSEQ2 = _dbEngine.GetFieldValue_Integer(_projSeq2)
                .PROJSTART2 = _dbEngine.GetFieldValue_Integer(_projStart2)
                .PROJEND2 = _dbEngine.GetFieldValue_Integer(_projEnd2)
                .PROJMINPI2 = CDec(_dbEngine.GetFieldValue_Double(_projMinPi2))
                .PROJMAXPI2 = CDec(_dbEngine.GetFieldValue_Double(_projMaxPi2))
                ' PROJFINPY2, 3 and 4 are copied as integers, with no Boolean conversion.
                .PROJFINPY2 = _dbEngine.GetFieldValue_Integer(_projFinPy2)
                .PROJMI2 = CDec(_dbEngine.GetFieldValue_Double(_projMi2))
                .PROJESC2 = CDec(_dbEngine.GetFieldValue_Double(_projEsc2))
                .PROJESTMN2 = CDec(_dbEngine.GetFieldValue_Double(_projEstMn2))
                .PROJESTMX2 = CDec(_dbEngine.GetFieldValue_Double(_projEstMx2))
                .PROJSEQ3 = _dbEngine.GetFieldValue_Integer(_projSeq3)
                .PROJSTART3 = _dbEngine.GetFieldValue_Integer(_projStart3)
                .PROJEND3 = _dbEngine.GetFieldValue_Integer(_projEnd3)
                .PROJMINPI3 = CDec(_dbEngine.GetFieldValue_Double(_projMinPi3))
                .PROJMAXPI3 = CDec(_dbEngine.GetFieldValue_Double(_projMaxPi3))
                .PROJFINPY3 = _dbEngine.GetFieldValue_Integer(_projFinPy3)
                .PROJMI3 = CDec(_dbEngine.GetFieldValue_Double(_projMi3))
                .PROJESC3 = CDec(_dbEngine.GetFieldValue_Double(_projEsc3))
                .PROJESTMN3 = CDec(_dbEngine.GetFieldValue_Double(_projEstMn3))
                .PROJESTMX3 = CDec(_dbEngine.GetFieldValue_Double(_projEstMx3))
                .PROJSEQ4 = _dbEngine.GetFieldValue_Integer(_projSeq4)
                .PROJSTART4 = _dbEngine.GetFieldValue_Integer(_projStart4)
                .PROJEND4 = _dbEngine.GetFieldValue_Integer(_projEnd4)
                .PROJMINPI4 = CDec(_dbEngine.GetFieldValue_Double(_projMinPi4))
                .PROJMAXPI4 = CDec(_dbEngine.GetFieldValue_Double(_projMaxPi4))
                .PROJFINPY4 = _dbEngine.GetFieldValue_Integer(_projFinPy4)
                .PROJMI4 = CDec(_dbEngine.GetFieldValue_Double(_projMi4))
                .PROJESC4 = CDec(_dbEngine.GetFieldValue_Double(_projEsc4))
                .PROJESTMN4 = CDec(_dbEngine.GetFieldValue_Double(_projEstMn4))
                .PROJESTMX4 = CDec(_dbEngine.GetFieldValue_Double(_projEstMx4))
                ' PROJTOTAL is copied as read. Nothing here checks it against the four block
                ' totals.
                .PROJTOTAL = CDec(_dbEngine.GetFieldValue_Double(_projTotal))
                ' These four flags are converted one by one. A 0 in any of them gives False for
                ' that property alone.
                .PROPTAXES = ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_propTaxes))
                .PROPTAXESC = ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_propTaxEsc))
                .HOMEOWN = ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_homeOwn))
                .HOMEOWNESC = ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_homeOwnEsc))
                .DOCSDEED = _dbEngine.GetFieldValue_Integer(_docsDeed)
                .PAGESDEED = _dbEngine.GetFieldValue_Integer(_pagesDeed)
                .DOCSMTG = _dbEngine.GetFieldValue_Integer(_docsMtg)
                .PAGESMTG = _dbEngine.GetFieldValue_Integer(_pagesMtg)
                ' The deed and mortgage totals are Decimals, while the document and page counts
                ' above them are integers.
                .TOTALDEED = CDec(_dbEngine.GetFieldValue_Double(_totalDeed))
                .TOTALMTG = CDec(_dbEngine.GetFieldValue_Double(_totalMtg))
                .LATEDAYS = _dbEngine.GetFieldValue_Integer(_lateDays)
                ' The A to N totals are pure copies. Nothing here adds the B, S and O parts up or
                ' checks them against any other column.
                .TOTALAB = CDec(_dbEngine.GetFieldValue_Double(_totalAB))
                .TOTALAS = CDec(_dbEngine.GetFieldValue_Double(_totalAS))
                .TOTALAO = CDec(_dbEngine.GetFieldValue_Double(_totalAO))
                .TOTALBB = CDec(_dbEngine.GetFieldValue_Double(_totalBB))
                .TOTALBS = CDec(_dbEngine.GetFieldValue_Double(_totalBS))
                .TOTALBO = CDec(_dbEngine.GetFieldValue_Double(_totalBO))
                .TOTALCB = CDec(_dbEngine.GetFieldValue_Double(_totalCB))
                .TOTALCS = CDec(_dbEngine.GetFieldValue_Double(_totalCS))
                .TOTALCO = CDec(_dbEngine.GetFieldValue_Double(_totalCO))
                .TOTALDB = CDec(_dbEngine.GetFieldValue_Double(_totalDB))
                .TOTALDBAC = CDec(_dbEngine.GetFieldValue_Double(_totalDBAc))
                .TOTALDBPOC = CDec(_dbEngine.GetFieldValue_Double(_totalDBPoc))
                .TOTALDS = CDec(_dbEngine.GetFieldValue_Double(_totalDS))
                .TOTALDSAC = CDec(_dbEngine.GetFieldValue_Double(_totalDSAc))
                .TOTALDSPOC = CDec(_dbEngine.GetFieldValue_Double(_totalDSPoc))
                .TOTALDO = CDec(_dbEngine.GetFieldValue_Double(_totalDO))
                .TOTALEB = CDec(_dbEngine.GetFieldValue_Double(_totalEB))
                .TOTALES = CDec(_dbEngine.GetFieldValue_Double(_totalES))
                .TOTALEO = CDec(_dbEngine.GetFieldValue_Double(_totalEO))
                .TOTALFB = CDec(_dbEngine.GetFieldValue_Double(_totalFB))
                .TOTALFS = CDec(_dbEngine.GetFieldValue_Double(_totalFS))
                .TOTALFO = CDec(_dbEngine.GetFieldValue_Double(_totalFO))
                .TOTALGB = CDec(_dbEngine.GetFieldValue_Double(_totalGB))
                .TOTALGS = CDec(_dbEngine.GetFieldValue_Double(_totalGS))
                .TOTALGO = CDec(_dbEngine.GetFieldValue_Double(_totalGO))
                .TOTALHB = CDec(_dbEngine.GetFieldValue_Double(_totalHB))
                .TOTALHS = CDec(_dbEngine.GetFieldValue_Double(_totalHS))
                .TOTALHO = CDec(_dbEngine.GetFieldValue_Double(_totalHO))
                .TOTALIB = CDec(_dbEngine.GetFieldValue_Double(_totalIB))
                .TOTALIBAC = CDec(_dbEngine.GetFieldValue_Double(_totalIBAC))
                .TOTALIBPOC = CDec(_dbEngine.GetFieldValue_Double(_totalIBPOC))
                .TOTALIS = CDec(_dbEngine.GetFieldValue_Double(_totalIS))
                .TOTALISAC = CDec(_dbEngine.GetFieldValue_Double(_totalISAC))
                .TOTALISPOC = CDec(_dbEngine.GetFieldValue_Double(_totalISPOC))
                .TOTALIO = CDec(_dbEngine.GetFieldValue_Double(_totalIO))
                .TOTALJB = CDec(_dbEngine.GetFieldValue_Double(_totalJB))
                .TOTALJBAC = CDec(_dbEngine.GetFieldValue_Double(_totalJBAC))
                .TOTALJBPOC = CDec(_dbEngine.GetFieldValue_Double(_totalJBPOC))
                .TOTALJS = CDec(_dbEngine.GetFieldValue_Double(_totalJS))
                .TOTALJSAC = CDec(_dbEngine.GetFieldValue_Double(_totalJSAC))
                .TOTALJSPOC = CDec(_dbEngine.GetFieldValue_Double(_totalJSPOC))
                .TOTALJO = CDec(_dbEngine.GetFieldValue_Double(_totalJO))
                .TOTALJCBAC = CDec(_dbEngine.GetFieldValue_Double(_totalJCBAC))
                .TOTALJCBPO = CDec(_dbEngine.GetFieldValue_Double(_totalJCBPO))
                .TOTALJCSAC = CDec(_dbEngine.GetFieldValue_Double(_totalJCSAC))
                .TOTALJCSPO = CDec(_dbEngine.GetFieldValue_Double(_totalJCSPO))
                .TOTALJCO = CDec(_dbEngine.GetFieldValue_Double(_totalJCO))
                .TOTALK = CDec(_dbEngine.GetFieldValue_Double(_totalK))
                .TOTALL = CDec(_dbEngine.GetFieldValue_Double(_totalL))
                .TOTALM = CDec(_dbEngine.GetFieldValue_Double(_totalM))
                .TOTALN = CDec(_dbEngine.GetFieldValue_Double(_totalN))
                ' Each cost line is read in the same order: estimate, final where present, changed
                ' flag, then reason.
                .ESTCLOSCST = CDec(_dbEngine.GetFieldValue_Double(_estClosCst))
                ' The changed flags use the integer overload of ConvertToBoolean, so 0 gives False
                ' and any other stored number gives True.
                .CLOSCSTCHG = ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_closCstChg))
                ' Reason strings are copied as they are. An empty reason stays an empty string.
                .CLOSCSTRSN = _dbEngine.GetFieldValue_String(_closCstRsn)
                ' CLOSCSTTOL is read only for the CST line; no other line has a tolerance column.
                .CLOSCSTTOL = CDec(_dbEngine.GetFieldValue_Double(_closCstTol))
                .ESTCLOSPOC = CDec(_dbEngine.GetFieldValue_Double(_estClosPoc))
                .FINCLOSPOC = CDec(_dbEngine.GetFieldValue_Double(_finClosPoc))
                .CLOSPOCCHG = ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_closPocChg))
                .CLOSPOCRSN = _dbEngine.GetFieldValue_String(_closPocRsn)
                .ESTCLOSFIN = CDec(_dbEngine.GetFieldValue_Double(_estClosFin))
                .FINCLOSFIN = CDec(_dbEngine.GetFieldValue_Double(_finClosFin))
                .CLOSFINCHG = ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_closFinChg))
                .CLOSFINRSN = _dbEngine.GetFieldValue_String(_closFinRsn)
                .ESTCLOSDWN = CDec(_dbEngine.GetFieldValue_Double(_estClosDwn))
                .FINCLOSDWN = CDec(_dbEngine.GetFieldValue_Double(_finClosDwn))
                .CLOSDWNCHG = ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_closDwnChg))
                .CLOSDWNRSN = _dbEngine.GetFieldValue_String(_closDwnRsn)
                .ESTCLOSDEP = CDec(_dbEngine.GetFieldValue_Double(_estClosDep))
                .FINCLOSDEP = CDec(_dbEngine.GetFieldValue_Double(_finClosDep))
                .CLOSDEPCHG = ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_closDepChg))
                .CLOSDEPRSN = _dbEngine.GetFieldValue_String(_closDepRsn)
                .ESTCLOSBWR = CDec(_dbEngine.GetFieldValue_Double(_estClosBwr))
                .FINCLOSBWR = CDec(_dbEngine.GetFieldValue_Double(_finClosBwr))
                .CLOSBWRCHG = ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_closBwrChg))
                .CLOSBWRRSN = _dbEngine.GetFieldValue_String(_closBwrRsn)
                .ESTCLOSSEL = CDec(_dbEngine.GetFieldValue_Double(_estClosSel))
                .FINCLOSSEL = CDec(_dbEngine.GetFieldValue_Double(_finClosSel))
                .CLOSSELCHG = ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_closSelChg))
                .CLOSSELRSN = _dbEngine.GetFieldValue_String(_closSelRsn)
                .ESTCLOSADJ = CDec(_dbEngine.GetFieldValue_Double(_estClosAdj))
                .FINCLOSADJ = CDec(_dbEngine.GetFieldValue_Double(_finClosAdj))
                .CLOSADJCHG = ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_closAdjChg))
                .CLOSADJRSN = _dbEngine.GetFieldValue_String(_closAdjRsn)
                ' The CSH pair ends the cost lines. It has no CHG or RSN reads.
                .ESTCLOSCSH = CDec(_dbEngine.GetFieldValue_Double(_estClosCsh))
                .FINCLOSCSH = CDec(_dbEngine.GetFieldValue_Double(_finClosCsh))
                ' These six flags are stored on the record as Integer. CInt of a Boolean gives -1
                ' for True and 0 for False, so a stored 1 (or 5) comes back as -1, never 1. Code
                ' that tests these properties must compare against 0, not against 1.
                .ADDLASSUMP = CInt(ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_addlAssump)))
                .ADDLDEMAND = CInt(ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_addlDemand)))
                ' ADDLLATDAY is a count, not a flag, so it is copied without the Boolean round
                ' trip used on its neighbours.
                .ADDLLATDAY = _dbEngine.GetFieldValue_Integer(_addlLatDay)
                ' ADDLLATPCT is a Decimal, copied without the Boolean round trip.
                .ADDLLATPCT = CDec(_dbEngine.GetFieldValue_Double(_addlLatPct))
                .ADDLNEG = CInt(ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_addlNeg)))
                .ADDLPART = CInt(ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_addlPart)))
                .ADDLESCROW = CInt(ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_addlEscrow)))
                ' ADDLESCRSN uses the same conversion as the flags before it, so a stored 3
                ' becomes -1 and a stored 0 stays 0.
                .ADDLESCRSN = CInt(ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_addlEscRsn)))
                .TOTALPYMNT = CDec(_dbEngine.GetFieldValue_Double(_totalPymnt))
                .FINANCECHR = CDec(_dbEngine.GetFieldValue_Double(_financeChr))
                .FINANCEAMT = CDec(_dbEngine.GetFieldValue_Double(_financeAmt))
                ' APR and TIP are copied as Decimals with no scaling, so they keep whatever unit
                ' the table stores them in.
                .APR = CDec(_dbEngine.GetFieldValue_Double(_apr))
                .TIP = CDec(_dbEngine.GetFieldValue_Double(_tip))
                ' FORECLOSE is a Boolean property, unlike the ADDL flags, which are Integers.
                .FORECLOSE = ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_foreclose))
                .PROPESCROW = CDec(_dbEngine.GetFieldValue_Double(_propEscrow))
                .PROPNONESC = CDec(_dbEngine.GetFieldValue_Double(_propNonEsc))
                .INIESCROW = CDec(_dbEngine.GetFieldValue_Double(_iniEscrow))
                .MONTHESC = CDec(_dbEngine.GetFieldValue_Double(_monthEsc))
                .NOESCPROP = CDec(_dbEngine.GetFieldValue_Double(_noEscProp))
                .ESCWAIVER = CDec(_dbEngine.GetFieldValue_Double(_escWaiver))
                .PAYOFFAMT = CDec(_dbEngine.GetFieldValue_Double(_payoffAmt))
                .ESTLOANAMT = CDec(_dbEngine.GetFieldValue_Double(_estLoanAmt))
                ' LOANAMTCHG and PAYOFFSCHG follow the same flag pattern as the cost-line CHG
                ' columns.
                .LOANAMTCHG = ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_loanAmtChg))
                .LOANAMTRSN = _dbEngine.GetFieldValue_String(_loanAmtRsn)
                .ESTPAYOFFS = CDec(_dbEngine.GetFieldValue_Double(_estPayoffs))
                .PAYOFFSCHG = ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_payoffsChg))
                .PAYOFFSRSN = _dbEngine.GetFieldValue_String(_payoffsRsn)
                .LNDCRDBAC = CDec(_dbEngine.GetFieldValue_Double(_lndCrdBAC))
                .LNDCRDBPOC = CDec(_dbEngine.GetFieldValue_Double(_lndCrdBPOC))
                ' The three payment-type flags are converted on their own, so more than one can be
                ' True at once.
                .APOPTPAY = ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_apOptPay))
                .APSTEPPAY = ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_apStepPay))
                .APSEAPAY = ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_apSeaPay))
                ' The index name and key are kept as strings, so any numbers in them are not
                ' parsed here.
                .AIRINDEX = _dbEngine.GetFieldValue_String(_airIndex)
                .AIRINDEXKY = _dbEngine.GetFieldValue_String(_airIndexKy)
                .AIRMARGIN = CDec(_dbEngine.GetFieldValue_Double(_airMargin))
                ' The AIRINTMIN column feeds the AIRMINIIR property; the two names differ, so a
                ' search by one name will not find the other.
                .AIRMINIIR = CDec(_dbEngine.GetFieldValue_Double(_airIntMin))
                .AIRINTFRST = CDec(_dbEngine.GetFieldValue_Double(_airIntFrst))
                .AIRINTSUBS = CDec(_dbEngine.GetFieldValue_Double(_airIntSubs))
                ' All license and ID columns come back as strings, so leading zeros in an ID are
                ' kept.
                .LENDNMLSID = _dbEngine.GetFieldValue_String(_lendNmlsId)
                .LENDCTNMLS = _dbEngine.GetFieldValue_String(_lendCtNmls)
                .LENDSTLIC = _dbEngine.GetFieldValue_String(_lendStLic)
                .LENDSTLICC = _dbEngine.GetFieldValue_String(_lendStLicC)
                .RLT1STLIC = _dbEngine.GetFieldValue_String(_rlt1StLic)
                .RLT1AGTSTL = _dbEngine.GetFieldValue_String(_rlt1AgtStL)
                .RLT2STLIC = _dbEngine.GetFieldValue_String(_rlt2StLic)
                .RLT2AGTSTL = _dbEngine.GetFieldValue_String(_rlt2AgtStL)
                .INVTNMLSID = _dbEngine.GetFieldValue_String(_invtNmlsId)
                .INVTCTNMLS = _dbEngine.GetFieldValue_String(_invtCtNmls)
                .INVTSTLIC = _dbEngine.GetFieldValue_String(_invtStLic)
                .INVTSTLICC = _dbEngine.GetFieldValue_String(_invtStLicC)
                ' SETLEMAIL is the one column SaveDisclosure writes, so a read after a successful
                ' save returns the text just saved.
                .SETLEMAIL = _dbEngine.GetFieldValue_String(_setlEmail)
                .SETLSTLIC = _dbEngine.GetFieldValue_String(_setlStLic)
                .SETLAGTSTL = _dbEngine.GetFieldValue_String(_setlAgtStL)
                .COMLSTPCT = CDec(_dbEngine.GetFieldValue_Double(_comLstPct))
                .COMSELPCT = CDec(_dbEngine.GetFieldValue_Double(_comSelPct))
                ' TITLSLRCRD is the last column read. A failure before this line leaves it and
                ' every later property unread.
                .TITLSLRCRD = CDec(_dbEngine.GetFieldValue_Double(_titlSlrCrd))
            End With
        Catch ex As Exception
            ' The error is shown to the user and then passed on, so the caller never gets a
            ' partly filled record.
            MsgBox(If(ex.InnerException, ex).ToString)
            ' The record under construction is dropped when the exception leaves this method.
            Throw
        End Try

        ' Reached only when every read succeeded, so the record returned is complete.
        Return tmpInfo

    End Function

    ''' <summary>
    ''' Finds a record by file number in a table that is already open. Returns Nothing when no
    ''' record matches. Engine exceptions are passed on here; read errors inside the
    ''' parameterless overload are shown in a message box and then passed on.
    ''' </summary>
    Public Function Get_Field_Values(ByVal fileNo As String) As ccLink.DISCLOSURE
        ' Stays Nothing unless the find succeeds, and that Nothing is what callers test for "not
        ' found".
        Dim tmpInfo As ccLink.DISCLOSURE = Nothing
        ' This overload neither opens nor closes the table. It works on the handle already in
        ' _disclosure, so it needs an earlier OpenDatabase, as GetDisclosure provides.
        Try
            ' Keys are matched upper-cased, so "ab12" and "AB12" find the same record. A Nothing
            ' fileNo throws NullReferenceException at this call.
            fileNo = fileNo.ToUpper
            ' The FILENO tag is selected before the search so that the search runs on that index.
            _dbEngine.SelectTag(_disclosure, "FILENO")
            ' PadSearch takes the FILENO pointer, so it depends on Set_Field_Pointers having run
            ' for this handle.
            Dim searchKey As String = _dbEngine.PadSearch(_fileNo, fileNo)
            ' The code is kept in _retCode, so after the call the field still holds the result of
            ' this find.
            _retCode = _dbEngine.FindDatabase(_disclosure, searchKey)
            ' Any non-zero code leaves tmpInfo as Nothing, so no field of an unmatched record is
            ' returned.
            If _retCode = DbRoutines.RetCode.Success Then 'Success
                tmpInfo = Get_Field_Values()
            End If
        Catch ex As Exception
            ' Errors from SelectTag, PadSearch or FindDatabase are passed on with no message box.
            ' Only read errors inside the parameterless overload show one first.
            Throw
        End Try
        ' Returns either a full record or Nothing; no partly filled record reaches the caller.
        Return tmpInfo
    End Function

    ''' <summary>
    ''' Returns Nothing when no record has this file number. Because the table is opened for each
    ''' call, every call reads what is in the file at that moment.
    ''' </summary>
    Public Function GetDisclosure(ByVal fileNo As String) As ccLink.DISCLOSURE
        'Wrapper function that opens the database first, then retrieves the property information (from the Disclosure database)
        'Then closes the database.
        Dim tmpInfo As ccLink.DISCLOSURE = Nothing
        ' This runs before the Try, so a Nothing fileNo throws before any table is opened, and the
        ' Finally below does not run.
        fileNo = fileNo.ToUpper
        Try
            ' OpenDatabase has already loaded the field pointers when it returns True, which the
            ' read below needs.
            If Not OpenDatabase() Then
                ' When this is thrown, the Finally still runs CloseDatabase. The handle is already
                ' 0, so that call does nothing.
                Throw New InvalidOperationException("DISCLOSURE.DBF could not be opened.")
            End If
            ' The key is upper-cased again inside this call. Doing it twice gives the same result
            ' as doing it once.
            tmpInfo = Get_Field_Values(fileNo)
        Finally
            ' The table is closed whether the read succeeded, found nothing or threw, so no handle
            ' outlives this call.
            CloseDatabase()
        End Try
        ' The caller sees Nothing both when no record matches and when Get_Field_Values found
        ' nothing, but not when opening failed, which throws instead.
        Return tmpInfo
    End Function

    ''' <summary>
    ''' Only SETLEMAIL from entDISCLOSURE is written; every other property is ignored. The returned
    ''' string is always empty; an error raised during the save is passed on to the caller.
    ''' </summary>
    Public Function SaveDisclosure(ByVal entDISCLOSURE As ccLink.DISCLOSURE, ByVal fileNo As String) As String
        'Wrapper Function that saves disclosure information.
        'It opens the DISCLOSURE.dbf.  Finds the record to save the info to, then saves the info.

        'Close a Dbase was for closing on exit so I changed it to record save 
        fileNo = fileNo.ToUpper()
        ' Unlike GetDisclosure, a table that does not open raises no error here; the call just
        ' returns with nothing written.
        Try
            ' Set_Field_Values always returns 0, so _retCode is 0 after this line. Nothing is
            ' written when the table does not open.
            If OpenDatabase() Then _retCode = Set_Field_Values(entDISCLOSURE, fileNo)
        Finally
            ' Closes the handle even when Set_Field_Values threw, so the next call starts with no
            ' table open.
            CloseDatabase()
        End Try


        ' The seek, lock and unlock codes are not reported back; the caller gets the same empty
        ' string every time.
        Return String.Empty
    End Function

    ''' <summary>
    ''' Seeks the record for fileNo and writes SETLEMAIL while the record is locked. Nothing is
    ''' written if the seek fails or the lock is not granted, and errors are shown in a message box
    ''' and then passed on. Returns 0 when it completes.
    ''' </summary>
    Private Function Set_Field_Values(ByVal entDISCLOSURE As ccLink.DISCLOSURE, ByVal fileNo As String) As Integer
        ' Runs only inside SaveDisclosure, after OpenDatabase has set the handle and pointers.
        Try
            ' The key is upper-cased again here, matching the read path, so both paths search with
            ' the same case.
            fileNo = fileNo.ToUpper
            ' The FILENO tag is selected before the seek, as on the read path, so the seek uses
            ' that index.
            _dbEngine.SelectTag(_disclosure, "FILENO")
            ' SeekDatabase takes the field pointer and the raw key. The read path instead pads the
            ' key with PadSearch and calls FindDatabase.
            _retCode = _dbEngine.SeekDatabase(_disclosure, _fileNo, fileNo)
            ' Any other code skips both the lock and the write. The code is left in _retCode and
            ' nothing else is done with it.
            If _retCode = DbRoutines.RetCode.Success Then 'Success
                ' The lock is requested only after a successful seek, so the record locked is the
                ' one just found.
                If _dbEngine.LockTheRecord(_disclosure) = True Then
                    With entDISCLOSURE
                        ' Writes the property's string through the SETLEMAIL pointer using the
                        ' engine's StringType method. Every other property of entDISCLOSURE goes
                        ' unread.
                        _dbEngine.SetFieldValue(_setlEmail, .SETLEMAIL, DbRoutines.GetStringMethodTypes.StringType)
                    End With
                    ' The unlock result replaces the seek code in _retCode.
                    _retCode = _dbEngine.UnlockTheRecord(_disclosure)
                End If
            End If
        Catch ex As Exception
            ' If SetFieldValue throws, control jumps here and the UnlockTheRecord call above is
            ' not reached. SaveDisclosure's Finally then closes the table.
            MsgBox(If(ex.InnerException, ex).ToString)
            ' After the message box, the exception goes on to SaveDisclosure, where the Finally
            ' closes the table.
            Throw
        End Try

        ' This 0 is returned whether or not the seek, lock or write happened.
        Return 0
    End Function

    ''' <summary>
    ''' Opens DISCLOSURE.DBF under _dataPath and loads the field pointers. A zero handle means the
    ''' open failed. In that case every database of an engine this instance made is closed, not just
    ''' this one, and False is returned with no pointers set.
    ''' </summary>
    Private Function OpenDatabase() As Boolean
        ' The path is joined with &, not Path.Combine, so _dataPath must already end in a
        ' separator.
        _disclosure = _dbEngine.OpenDatabase(_dataPath & "DISCLOSURE.DBF")
        ' Zero is the engine's sign of a failed open. The field pointers are left as they were.
        If _disclosure = 0 Then
            ' With a shared engine nothing is closed here, so only an instance that made its own
            ' engine cleans up after a failed open.
            If _ownsEngine Then _dbEngine.CloseDatabasesAll()
            Return False
        End If
        ' Pointers are reloaded on every open because they belong to the new handle.
        Set_Field_Pointers()
        ' True means the handle and all the field pointers are ready for a find or a seek.
        Return True
    End Function

    ''' <summary>
    ''' Calling this again after a close does nothing, because the handle has been reset to zero.
    ''' </summary>
    Private Sub CloseDatabase()
        ' The engine is called only for a non-zero handle, so a close after a failed open, or a
        ' second close, makes no engine call.
        If _disclosure <> 0 Then _dbEngine.CloseDatabase(_disclosure)
        ' Setting the handle back to 0 is what makes the check above skip the engine on the next
        ' call.
        _disclosure = 0
    End Sub

    ''' <summary>
    ''' Only "T", in either case, gives True; "Y", "TRUE" and an empty string give False. A Nothing
    ''' value throws at ToUpper.
    ''' </summary>
    Private Function ConvertToBoolean(ByVal value As String) As Boolean
        ' ToUpper uses the current culture, so a lower-case "t" compares equal to "T" here.
        If value.ToUpper = "T" Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Any non-zero value counts as True, including negative values.
    ''' </summary>
    Private Function ConvertToBoolean(ByVal value As Integer) As Boolean
        ' For example, a stored 0 gives False, and 1, -1 or 5 give True. This overload is the one
        ' every flag read in Get_Field_Values uses.
        If value = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

#End Region

End Class
