' Moves disclosure data between the DISCLOSURE.DBF table and Entity.DISCLOSURE objects through the
' supplied DbRoutines engine, keyed by a trimmed, upper-cased file number. A read runs GetRecord,
' OpenDatabase, Set_Field_Pointers, a search on the FILENO tag and then Get_Field_Values, which
' takes a default entity from Initialize_Field_Values and overwrites it with the current record's
' columns. A write runs AddRecord or UpdateRecord, which make a record current by starting an add
' or by finding and locking one, then call Set_Field_Values and finish the add or release the
' lock. The handle and column pointers are instance state that OpenDatabase sets and CloseDatabase
' resets, so every helper that reads or writes columns must run between those two calls.
Imports Entity = CALMENO.DAL.EDMX

''' <summary>
''' Data access for DISCLOSURE.DBF, one record per file number. Each public call opens the table,
''' does its work and closes it again in a Finally block, so no handle is kept between calls. The
''' handle and all field pointers are instance fields, so two calls running at once on one instance
''' would share and overwrite them. Each thread needs its own instance.
''' </summary>
Public Class DisclosureDAL

#Region " Private Data "

    ''' <summary>
    ''' The engine is supplied by the caller. This class opens and closes its own table through it
    ''' but never disposes it.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle from OpenDatabase; zero means the table is not open.
    ''' </summary>
    Private _disclosure As Integer = 0
    ''' <summary>
    ''' Folder prefix for the table file, joined by plain concatenation, so it must end with a path
    ''' separator.
    ''' </summary>
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Last status code from the engine. Find, add-finish and unlock all report success as 0.
    ''' </summary>
    Private _retCode As Short = 0

    ''' <summary>
    ''' Field pointers, one per column, filled by name in Set_Field_Pointers after every open. They
    ''' belong to the handle that was open at the time and are not cleared on close. They must not
    ''' be used until OpenDatabase has run again.
    ''' </summary>
    Private _fileNo As Integer = 0
    ''' <summary>
    ''' Pointer for the date column. Get_Field_Values reads it through GetFieldValue_Date, and
    ''' Set_Field_Values writes it only when the entity's DATEISSUED has a value. It is one of two
    ''' columns a save may leave untouched; the other is INTINCMXYR.
    ''' </summary>
    Private _dateIssued As Integer = 0
    ''' <summary>
    ''' First of the text columns. Text is read with GetFieldValue_String and written with
    ''' FieldType.Character, and every text column in this class follows that pair. The date column
    ''' is the only non-numeric column handled any other way.
    ''' </summary>
    Private _purposeDes As Integer = 0
    Private _product As Integer = 0
    Private _micNo As Integer = 0
    ''' <summary>
    ''' A flag column. It is read as an integer and passed through ConvertToBoolean, and written
    ''' back through ConvertToInteger. The INTINC, PAYINC, PENINC and BALINC pointers below are
    ''' handled the same way, so a change to one conversion has to be made on both the read and the
    ''' write side.
    ''' </summary>
    Private _loanInc As Integer = 0
    ''' <summary>
    ''' An integer column. It is read with GetFieldValue_Integer and written through
    ''' ConvertToInteger, like the other MON, YR and count columns in this class.
    ''' </summary>
    Private _loanIncMon As Integer = 0
    ''' <summary>
    ''' An amount column. It is read with GetFieldValue_Double and written through ConvertToDecimal,
    ''' like most of the amount columns below.
    ''' </summary>
    Private _loanIncMax As Integer = 0
    Private _intInc As Integer = 0
    Private _intIncMon As Integer = 0
    Private _intIncStYr As Integer = 0
    Private _intIncPct As Integer = 0
    ''' <summary>
    ''' Unlike the other amount columns, this one is written with CInt of a nullable value rather
    ''' than through ConvertToDecimal, and only when the value is present. Reads still take it back
    ''' with GetFieldValue_Double.
    ''' </summary>
    Private _intIncMxYr As Integer = 0
    ''' <summary>
    ''' Initialize_Field_Values gives PAYPERIOD -1, but Get_Field_Values either overwrites it with
    ''' the stored integer or throws. A returned entity therefore shows -1 only when the column
    ''' itself holds -1.
    ''' </summary>
    Private _payPeriod As Integer = 0
    Private _payInc As Integer = 0
    Private _payIncMon As Integer = 0
    Private _payIncYr As Integer = 0
    Private _payIncMax As Integer = 0
    Private _payIncMaxY As Integer = 0
    Private _payIncInto As Integer = 0
    Private _penInc As Integer = 0
    Private _penIncMax As Integer = 0
    Private _penIncMon As Integer = 0
    Private _balInc As Integer = 0
    Private _balIncMax As Integer = 0
    Private _balIncMon As Integer = 0
    ''' <summary>
    ''' First of four projection blocks of ten columns each. Each block holds SEQ, START and END as
    ''' integers and MINPI and MAXPI as amounts. A sixth slot follows, then MI, ESC, ESTMN and ESTMX
    ''' as amounts. The sixth slot is PROJINTOLY in block 1 and PROJFINPY in blocks 2 to 4.
    ''' </summary>
    Private _projSeq1 As Integer = 0
    Private _projStart1 As Integer = 0
    Private _projEnd1 As Integer = 0
    Private _projMinPi1 As Integer = 0
    Private _projMaxPi1 As Integer = 0
    ''' <summary>
    ''' Read and written as a Boolean flag through ConvertToBoolean and ConvertToInteger. The
    ''' PROJFINPY columns in the same position of blocks 2 to 4 are plain integers instead.
    ''' </summary>
    Private _projIntOly As Integer = 0
    Private _projMi1 As Integer = 0
    Private _projEsc1 As Integer = 0
    Private _projEstMn1 As Integer = 0
    Private _projEstMx1 As Integer = 0
    Private _projSeq2 As Integer = 0
    Private _projStart2 As Integer = 0
    Private _projEnd2 As Integer = 0
    Private _projMinPi2 As Integer = 0
    Private _projMaxPi2 As Integer = 0
    ''' <summary>
    ''' An integer column that takes the place of block 1's flag. It is read with
    ''' GetFieldValue_Integer and written through ConvertToInteger, with no Boolean conversion on
    ''' either side.
    ''' </summary>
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
    ''' A single amount that follows the four projection blocks. It is read as Double and written
    ''' through ConvertToDecimal.
    ''' </summary>
    Private _projTotal As Integer = 0
    ''' <summary>
    ''' Four flag columns, PROPTAXES, PROPTAXESC, HOMEOWN and HOMEOWNESC. Each goes through
    ''' ConvertToBoolean when read and ConvertToInteger when written.
    ''' </summary>
    Private _propTaxes As Integer = 0
    Private _propTaxEsc As Integer = 0
    Private _homeOwn As Integer = 0
    Private _homeOwnEsc As Integer = 0
    ''' <summary>
    ''' The DOCS and PAGES columns for deed and mortgage are integers, while TOTALDEED and TOTALMTG
    ''' are amounts read as Double and written as Decimal.
    ''' </summary>
    Private _docsDeed As Integer = 0
    Private _pagesDeed As Integer = 0
    Private _docsMtg As Integer = 0
    Private _pagesMtg As Integer = 0
    Private _totalDeed As Integer = 0
    Private _totalMtg As Integer = 0
    ''' <summary>
    ''' An integer column, read and written like the other counts.
    ''' </summary>
    Private _lateDays As Integer = 0
    Private _lateDesc As Integer = 0
    Private _totalAB As Integer = 0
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
    Private _totalJCBAC As Integer = 0
    Private _totalJCBPO As Integer = 0
    Private _totalJCSAC As Integer = 0
    Private _totalJCSPO As Integer = 0
    Private _totalJCO As Integer = 0
    Private _totalK As Integer = 0
    Private _totalL As Integer = 0
    Private _totalM As Integer = 0
    Private _totalN As Integer = 0
    ''' <summary>
    ''' The CLOS groups begin here. CST has EST, CHG, RSN and TOL. POC, FIN, DWN, DEP, BWR, SEL and
    ''' ADJ each have EST, FIN, CHG and RSN, and CSH has only EST and FIN. EST, FIN and TOL are
    ''' amounts, CHG is a flag and RSN is text.
    ''' </summary>
    Private _estClosCst As Integer = 0
    Private _closCstChg As Integer = 0
    Private _closCstRsn As Integer = 0
    Private _closCstTol As Integer = 0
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
    Private _estClosCsh As Integer = 0
    Private _finClosCsh As Integer = 0
    ''' <summary>
    ''' In the ADDL group, ASSUMP, DEMAND, NEG, PART, ESCROW and ESCRSN are read through
    ''' ConvertToBoolean and then CInt, which gives -1 or 0. LATDAY is a plain integer and LATPCT an
    ''' amount.
    ''' </summary>
    Private _addlAssump As Integer = 0
    Private _addlDemand As Integer = 0
    Private _addlLatDay As Integer = 0
    Private _addlLatPct As Integer = 0
    Private _addlNeg As Integer = 0
    Private _addlPart As Integer = 0
    Private _addlEscrow As Integer = 0
    Private _addlEscRsn As Integer = 0
    ''' <summary>
    ''' TOTALPYMNT, FINANCECHR, FINANCEAMT, APR and TIP are amounts. FORECLOSE, after them, is a
    ''' Boolean flag.
    ''' </summary>
    Private _totalPymnt As Integer = 0
    Private _financeChr As Integer = 0
    Private _financeAmt As Integer = 0
    Private _apr As Integer = 0
    Private _tip As Integer = 0
    Private _foreclose As Integer = 0
    ''' <summary>
    ''' AGGTOTAL, AGGBUYER and AGGSELLER are amounts. AGGPAYEE, the last of the group, is text.
    ''' </summary>
    Private _aggTotal As Integer = 0
    Private _aggBuyer As Integer = 0
    Private _aggSeller As Integer = 0
    ''' <summary>
    ''' Declared without an initializer, but an Integer field still starts at 0, the same value
    ''' every other pointer here starts with.
    ''' </summary>
    Private _aggPayee As Integer
    ''' <summary>
    ''' Six amount columns, from PROPESCROW through ESCWAIVER, all read as Double and written
    ''' through ConvertToDecimal.
    ''' </summary>
    Private _propEscrow As Integer = 0
    Private _propNonEsc As Integer = 0
    Private _iniEscrow As Integer = 0
    Private _monthEsc As Integer = 0
    Private _noEscProp As Integer = 0
    Private _escWaiver As Integer = 0
    ''' <summary>
    ''' The payoff and loan-amount groups. ESTPAYOFFS and PAYOFFAMT are amounts, PAYOFFSCHG is a
    ''' flag and PAYOFFSRSN is text. ESTLOANAMT is an amount, LOANAMTCHG a flag and LOANAMTRSN text.
    ''' </summary>
    Private _payoffAmt As Integer = 0
    Private _estLoanAmt As Integer = 0
    Private _loanAmtChg As Integer = 0
    Private _loanAmtRsn As Integer = 0
    Private _estPayoffs As Integer = 0
    Private _payoffsChg As Integer = 0
    Private _payoffsRsn As Integer = 0
    ''' <summary>
    ''' Two amount columns, LNDCRDBAC and LNDCRDBPOC.
    ''' </summary>
    Private _lndCrdBAC As Integer = 0
    Private _lndCrdBPOC As Integer = 0
    ''' <summary>
    ''' Three flag columns, APOPTPAY, APSTEPPAY and APSEAPAY, converted the same way as the other
    ''' Boolean flags.
    ''' </summary>
    Private _apOptPay As Integer = 0
    Private _apStepPay As Integer = 0
    Private _apSeaPay As Integer = 0
    ''' <summary>
    ''' AIRINDEX and AIRINDEXKY are text. The four AIR columns after them are amounts.
    ''' </summary>
    Private _airIndex As Integer = 0
    Private _airIndexKy As Integer = 0
    Private _airMargin As Integer = 0
    ''' <summary>
    ''' Holds the pointer for the column named AIRINTMIN. Both Get_Field_Values and Set_Field_Values
    ''' pair it with the entity property AIRMINIIR, not with a property named after the column.
    ''' </summary>
    Private _airIntMin As Integer = 0
    Private _airIntFrst As Integer = 0
    Private _airIntSubs As Integer = 0
    ''' <summary>
    ''' Every column from here through _setlAgtStL is text, read with GetFieldValue_String and
    ''' written with FieldType.Character.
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
    Private _setlEmail As Integer = 0
    Private _setlStLic As Integer = 0
    Private _setlAgtStL As Integer = 0
    ''' <summary>
    ''' COMLSTPCT, COMSELPCT and TITLSLRCRD are amounts. TITLSLRCRD is the last column that
    ''' Set_Field_Pointers looks up and that the read and write methods touch.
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

#Region " Constructors "

    ''' <summary>
    ''' Only stores the arguments; nothing is opened here. A bad path or missing table shows up on
    ''' the first Get, Add or Update call. A dataPath of "Data\" opens "Data\DISCLOSURE.DBF", while
    ''' "Data" would open "DataDISCLOSURE.DBF".
    ''' </summary>
    Public Sub New(dataPath As String, dbEngine As DbRoutines)
        ' Stored as given, with no check. String concatenation with & treats Nothing as an empty
        ' string, so a Nothing dataPath makes OpenDatabase ask for the bare name DISCLOSURE.DBF.
        _dataPath = dataPath
        ' Not checked for Nothing either. A Nothing engine makes the first OpenDatabase call throw
        ' a NullReferenceException, and because the handle is still zero at that point, the public
        ' method's Finally skips the close.
        _dbEngine = dbEngine
    End Sub
#End Region

#Region " Initialize Table Field Values "

    ''' <summary>
    ''' Builds the entity that Get_Field_Values fills in. Every mapped property gets a default
    ''' except DATEISSUED, which stays Nothing until a non-empty date is read. If reading stops part
    ''' way, the properties not yet reached keep these values. PAYPERIOD is the one number that
    ''' starts at -1 rather than 0.
    ''' </summary>
    Private Function Initialize_Field_Values() As Entity.DISCLOSURE
        ' Booleans start False, text String.Empty, amounts 0D and counts 0. The six ADDL
        ' properties that hold converted flags start at the integer 0 that a False flag produces
        ' when read. INTINCMXYR starts at 0D rather than Nothing. FILENO is neither set here nor
        ' read by Get_Field_Values, so a returned entity's FILENO keeps the entity type's own
        ' default.
        Return New Entity.DISCLOSURE With {
            .PURPOSEDES = String.Empty,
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
            .AGGTOTAL = 0D,
            .AGGBUYER = 0D,
            .AGGSELLER = 0D,
            .AGGPAYEE = String.Empty,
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
            .TITLSLRCRD = 0D
        }
    End Function

#End Region

#Region " Public Interface "

    ''' <summary>
    ''' Returns the record whose FILENO matches the trimmed, upper-cased key, or Nothing. Nothing
    ''' comes back both when the table cannot be opened and when no record matches, so the result
    ''' alone does not tell these apart. A Nothing fileNo throws before the table is opened.
    ''' </summary>
    Public Function GetRecord(fileNo As String) As Entity.DISCLOSURE
        ' Stays Nothing on every path that does not reach Get_Field_Values. That is why a failed
        ' open and a search miss both produce Nothing.
        Dim entItem As Entity.DISCLOSURE = Nothing

        Try

            ' Receives the key built by PadSearch. The padding comes from the engine and the
            ' FILENO pointer, not from this method.
            Dim tmpString As String

            ' Set_Field_Values stores keys trimmed and upper-cased, so the search key is
            ' normalized the same way. " ab12 " and "AB12" find the same record.
            fileNo = fileNo.Trim.ToUpper

            ' OpenDatabase returns False only for a zero handle. If it throws during the pointer
            ' lookup instead, control goes to the Catch and then the Finally, which closes the
            ' handle that was already assigned.
            If OpenDatabase() Then

                ' FindDatabase below searches on the FILENO tag chosen here.
                _dbEngine.SelectTag(_disclosure, "FILENO")
                ' The key is built from the FILENO field pointer, so it needs the pointers that
                ' OpenDatabase has just set.
                tmpString = _dbEngine.PadSearch(_fileNo, fileNo)

                ' Zero means a matching record was found and is now current; Get_Field_Values
                ' reads from that current record.
                _retCode = _dbEngine.FindDatabase(_disclosure, tmpString)

                ' Every code other than Success is treated as "no record", so an engine error
                ' during the search also yields Nothing rather than an exception.
                If _retCode = DbRoutines.RetCode.Success Then

                    ' Reached only when the search left a record current. If Get_Field_Values
                    ' throws, the exception leaves the method and nothing is returned.
                    entItem = Get_Field_Values()
                End If

            End If

        Catch ex As Exception
            ' The exception is rethrown unchanged; the Finally below closes the table before it
            ' leaves this method.
            Throw
        Finally
            ' The handle is tested as a Boolean, so any nonzero value counts as open. It is
            ' nonzero whenever OpenDatabase got as far as opening the file, even if the pointer
            ' lookup threw afterwards. The table is therefore closed on every path that opened it.
            If _disclosure Then CloseDatabase()
        End Try

        ' Returned after the Finally has already closed the table and reset the handle to zero.
        Return entItem
    End Function

    ''' <summary>
    ''' Appends a new record without searching first. Calling it with a file number that is already
    ''' stored adds a second record with the same FILENO. UpdateRecord searches first and only
    ''' appends when there is no match. Returns True only when AddRecordFinish reports 0.
    ''' </summary>
    Public Function AddRecord(entItem As Entity.DISCLOSURE, fileNo As String) As Boolean
        ' Stays False when the open fails, when AddRecordStart returns nonzero or when
        ' AddRecordFinish reports anything but Success. Only an exception leaves the method in any
        ' other way.
        Dim blnRet As Boolean = False

        Try

            ' A Nothing fileNo throws here, before anything is opened. The handle is still zero
            ' from the last close, so the Finally does nothing. An empty or all-space key is not
            ' rejected; it reaches Set_Field_Values as an empty string.
            fileNo = fileNo.Trim.ToUpper

            ' Unlike UpdateRecord, this method selects no tag and makes no search, so the FILENO
            ' pointer is used only for the key written in Set_Field_Values.
            If OpenDatabase() Then
                ' AddRecordStart, AddRecordFinish and UnlockTheRecord all report success as 0.
                If _dbEngine.AddRecordStart(_disclosure) = 0 Then

                    ' An error while filling the fields is shown inside Set_Field_Values and
                    ' rethrown, so the record is not finished below.
                    Set_Field_Values(entItem, fileNo)

                    ' Reached only when Set_Field_Values returned normally. The finish code is
                    ' kept in _retCode after the call.
                    _retCode = _dbEngine.AddRecordFinish(_disclosure)
                    ' Once the fields are set, only AddRecordFinish decides the result.
                    If _retCode = DbRoutines.RetCode.Success Then blnRet = True

                End If
            End If

        Catch ex As Exception
            ' The exception is rethrown unchanged after the Finally closes the table.
            Throw
        Finally
            If _disclosure Then CloseDatabase()
        End Try

        ' Returned after the table is closed. False covers a failed open, a refused start and a
        ' failed finish alike, so the caller cannot tell these apart from this value.
        Return blnRet
    End Function

    ''' <summary>
    ''' Saves by file number. It updates the matching record in place, or appends a new one when
    ''' none is found, so it also serves as the add path for new keys. It returns False without
    ''' writing anything if the table will not open, the add cannot start or the record cannot be
    ''' locked.
    ''' </summary>
    Public Function UpdateRecord(entItem As Entity.DISCLOSURE, fileNo As String) As Boolean
        ' Stays False unless an append is finished or an in-place update is unlocked with Success.
        Dim blnRet As Boolean = False

        Try

            ' A Nothing fileNo throws here, before the table is opened, so the Finally finds no
            ' handle to close.
            fileNo = fileNo.Trim.ToUpper

            ' When the open fails, the method returns False without searching, adding or locking.
            If OpenDatabase() Then

                ' The tag is selected on every call because the table was just reopened. The code
                ' does not rely on any tag chosen during an earlier call.
                _dbEngine.SelectTag(_disclosure, "FILENO")
                ' Uses the same normalization and key building as GetRecord, so a key saved here
                ' is found there.
                Dim searchKey As String = _dbEngine.PadSearch(_fileNo, fileNo)

                ' The search code goes into _retCode and is later overwritten by the finish or
                ' unlock code. After the call, _retCode therefore holds the last engine step, not
                ' the search result.
                _retCode = _dbEngine.FindDatabase(_disclosure, searchKey)

                ' Any nonzero code from FindDatabase leads to the append branch, not only a plain
                ' miss.
                If _retCode <> DbRoutines.RetCode.Success Then
                    ' If the add cannot start, nothing is written and the method returns False. No
                    ' lock is attempted in this branch.
                    If _dbEngine.AddRecordStart(_disclosure) = 0 Then
                        ' Same rule as in AddRecord: an error inside Set_Field_Values is
                        ' rethrown and stops the finish call below.
                        Set_Field_Values(entItem, fileNo)

                        ' Reached only when Set_Field_Values did not throw. The append is then
                        ' decided by this finish code alone.
                        _retCode = _dbEngine.AddRecordFinish(_disclosure)
                        ' As in AddRecord, only the finish code decides the result.
                        If _retCode = DbRoutines.RetCode.Success Then blnRet = True

                    End If
                Else
                    ' The field writes below happen only while the lock is held. If the lock
                    ' cannot be taken, nothing is written and no retry is made.
                    If _dbEngine.LockTheRecord(_disclosure) Then
                        ' The entity's values overwrite the locked record's columns. Columns the
                        ' method skips, such as an absent date, keep their stored content.
                        Set_Field_Values(entItem, fileNo)

                        ' The unlock's return code is the success signal for an in-place update;
                        ' zero counts as saved.
                        _retCode = _dbEngine.UnlockTheRecord(_disclosure)
                        ' If the unlock reports anything but Success, the method returns False
                        ' even though Set_Field_Values has already run on the locked record.
                        If _retCode = DbRoutines.RetCode.Success Then blnRet = True
                    End If
                End If

            End If

        Catch ex As Exception
            ' The exception is rethrown unchanged after the Finally closes the table.
            Throw
        Finally
            If _disclosure Then CloseDatabase()
        End Try

        ' True means either a finished append or an unlocked in-place update. The value does not
        ' say which of the two happened.
        Return blnRet
    End Function

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Looks up each column by name on the handle just opened, so the names must match the DBF
    ''' header. It runs on every open, and the results are only good while that handle stays open.
    ''' </summary>
    Private Sub Set_Field_Pointers()

        Try

            ' The FILENO pointer has two uses: it is the source PadSearch uses to build keys in
            ' GetRecord and UpdateRecord, and it is the column that Set_Field_Values writes the
            ' key into.
            _fileNo = _dbEngine.GetFieldPointer(_disclosure, "FILENO")
            ' Each lookup is by name only and fills its own field. The order of these lines does
            ' not have to match the order in which values are read or written.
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
            ' Only block 1 looks up PROJINTOLY. Blocks 2 to 4 look up PROJFINPY2, PROJFINPY3 and
            ' PROJFINPY4 in the same place in the sequence.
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
            _lateDesc = _dbEngine.GetFieldPointer(_disclosure, "LATEDESC")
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
            _aggTotal = _dbEngine.GetFieldPointer(_disclosure, "AGGTOTAL")
            _aggBuyer = _dbEngine.GetFieldPointer(_disclosure, "AGGBUYER")
            _aggSeller = _dbEngine.GetFieldPointer(_disclosure, "AGGSELLER")
            ' AGGPAYEE is the only text column in the AGG group. The three lookups before it are
            ' amounts.
            _aggPayee = _dbEngine.GetFieldPointer(_disclosure, "AGGPAYEE")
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
            ' The AIRINTMIN column is stored in _airIntMin, which the read and write methods pair
            ' with the entity property AIRMINIIR.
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
            _setlEmail = _dbEngine.GetFieldPointer(_disclosure, "SETLEMAIL")
            _setlStLic = _dbEngine.GetFieldPointer(_disclosure, "SETLSTLIC")
            _setlAgtStL = _dbEngine.GetFieldPointer(_disclosure, "SETLAGTSTL")
            _comLstPct = _dbEngine.GetFieldPointer(_disclosure, "COMLSTPCT")
            _comSelPct = _dbEngine.GetFieldPointer(_disclosure, "COMSELPCT")
            ' This is the last lookup. Once it returns, OpenDatabase reports True to its caller.
            _titlSlrCrd = _dbEngine.GetFieldPointer(_disclosure, "TITLSLRCRD")

        Catch ex As Exception
            ' The exception is rethrown to OpenDatabase and from there to the public method. The
            ' handle is already set by then, so that method's Finally still closes the table.
            Throw

        End Try

    End Sub

    ''' <summary>
    ''' Reads the current record of the open table into a new entity. Call it only right after a
    ''' successful FindDatabase: the reads use field pointers alone and take whatever record is
    ''' current.
    ''' </summary>
    Private Function Get_Field_Values() As Entity.DISCLOSURE
        ' Starting from the defaults is what leaves DATEISSUED as Nothing when the stored date is
        ' empty. Every other mapped property is then overwritten by the reads below.
        Dim entItem As Entity.DISCLOSURE = Initialize_Field_Values()

        Try
            With entItem

                ' Holds the raw date text from the engine before it is parsed.
                Dim dateStr As String
                ' Date.Parse with the invariant culture reads an all-number date month first,
                ' whatever the machine's culture. Text it cannot parse throws a FormatException,
                ' which the Catch below shows and rethrows.
                dateStr = _dbEngine.GetFieldValue_Date(_dateIssued)
                ' An empty date string leaves DATEISSUED as Nothing instead of failing the
                ' conversion.
                If dateStr <> String.Empty Then .DATEISSUED = Date.Parse(dateStr, Globalization.CultureInfo.InvariantCulture)

                ' Text values are assigned exactly as GetFieldValue_String returns them. This
                ' method does no trimming.
                .PURPOSEDES = _dbEngine.GetFieldValue_String(_purposeDes)
                .PRODUCT = _dbEngine.GetFieldValue_String(_product)
                .MICNO = _dbEngine.GetFieldValue_String(_micNo)
                ' Logical values are kept in the table as numbers and turned into Booleans here;
                ' Set_Field_Values converts them back. If a column's type changes, both sides must
                ' change together.
                .LOANINC = DbRoutines.ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_loanInc))
                ' Integer columns are assigned as GetFieldValue_Integer returns them, with no
                ' range check in this method.
                .LOANINCMON = _dbEngine.GetFieldValue_Integer(_loanIncMon)
                ' Amounts are read back as Double and written as Decimal, so a value with more
                ' than 15 significant digits does not survive a round trip exactly.
                .LOANINCMAX = _dbEngine.GetFieldValue_Double(_loanIncMax)
                .INTINC = DbRoutines.ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_intInc))
                .INTINCMON = _dbEngine.GetFieldValue_Integer(_intIncMon)
                .INTINCSTYR = _dbEngine.GetFieldValue_Integer(_intIncStYr)
                .INTINCPCT = _dbEngine.GetFieldValue_Double(_intIncPct)
                .INTINCMXYR = _dbEngine.GetFieldValue_Double(_intIncMxYr)
                .PAYPERIOD = _dbEngine.GetFieldValue_Integer(_payPeriod)
                .PAYINC = DbRoutines.ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_payInc))
                .PAYINCMON = _dbEngine.GetFieldValue_Integer(_payIncMon)
                .PAYINCYR = _dbEngine.GetFieldValue_Integer(_payIncYr)
                .PAYINCMAX = _dbEngine.GetFieldValue_Double(_payIncMax)
                .PAYINCMAXY = _dbEngine.GetFieldValue_Integer(_payIncMaxY)
                .PAYINCINTO = _dbEngine.GetFieldValue_Integer(_payIncInto)
                .PENINC = DbRoutines.ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_penInc))
                .PENINCMAX = _dbEngine.GetFieldValue_Double(_penIncMax)
                .PENINCMON = _dbEngine.GetFieldValue_Integer(_penIncMon)
                .BALINC = DbRoutines.ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_balInc))
                .BALINCMAX = _dbEngine.GetFieldValue_Double(_balIncMax)
                .BALINCMON = _dbEngine.GetFieldValue_Integer(_balIncMon)
                ' The projection blocks are read in column order, ten properties per block, and
                ' Set_Field_Values writes them in the same order.
                .PROJSEQ1 = _dbEngine.GetFieldValue_Integer(_projSeq1)
                .PROJSTART1 = _dbEngine.GetFieldValue_Integer(_projStart1)
                .PROJEND1 = _dbEngine.GetFieldValue_Integer(_projEnd1)
                .PROJMINPI1 = _dbEngine.GetFieldValue_Double(_projMinPi1)
                .PROJMAXPI1 = _dbEngine.GetFieldValue_Double(_projMaxPi1)
                .PROJINTOLY = DbRoutines.ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_projIntOly))
                .PROJMI1 = _dbEngine.GetFieldValue_Double(_projMi1)
                .PROJESC1 = _dbEngine.GetFieldValue_Double(_projEsc1)
                .PROJESTMN1 = _dbEngine.GetFieldValue_Double(_projEstMn1)
                .PROJESTMX1 = _dbEngine.GetFieldValue_Double(_projEstMx1)
                .PROJSEQ2 = _dbEngine.GetFieldValue_Integer(_projSeq2)
                .PROJSTART2 = _dbEngine.GetFieldValue_Integer(_projStart2)
                .PROJEND2 = _dbEngine.GetFieldValue_Integer(_projEnd2)
                .PROJMINPI2 = _dbEngine.GetFieldValue_Double(_projMinPi2)
                .PROJMAXPI2 = _dbEngine.GetFieldValue_Double(_projMaxPi2)
                ' From the second projection on, a PROJFINPY column is read in the slot the first
                ' projection uses for PROJINTOLY. Only the first projection carries the PROJINTOLY
                ' flag.
                .PROJFINPY2 = _dbEngine.GetFieldValue_Integer(_projFinPy2)
                .PROJMI2 = _dbEngine.GetFieldValue_Double(_projMi2)
                .PROJESC2 = _dbEngine.GetFieldValue_Double(_projEsc2)
                .PROJESTMN2 = _dbEngine.GetFieldValue_Double(_projEstMn2)
                .PROJESTMX2 = _dbEngine.GetFieldValue_Double(_projEstMx2)
                .PROJSEQ3 = _dbEngine.GetFieldValue_Integer(_projSeq3)
                .PROJSTART3 = _dbEngine.GetFieldValue_Integer(_projStart3)
                .PROJEND3 = _dbEngine.GetFieldValue_Integer(_projEnd3)
                .PROJMINPI3 = _dbEngine.GetFieldValue_Double(_projMinPi3)
                .PROJMAXPI3 = _dbEngine.GetFieldValue_Double(_projMaxPi3)
                .PROJFINPY3 = _dbEngine.GetFieldValue_Integer(_projFinPy3)
                .PROJMI3 = _dbEngine.GetFieldValue_Double(_projMi3)
                .PROJESC3 = _dbEngine.GetFieldValue_Double(_projEsc3)
                .PROJESTMN3 = _dbEngine.GetFieldValue_Double(_projEstMn3)
                .PROJESTMX3 = _dbEngine.GetFieldValue_Double(_projEstMx3)
                .PROJSEQ4 = _dbEngine.GetFieldValue_Integer(_projSeq4)
                .PROJSTART4 = _dbEngine.GetFieldValue_Integer(_projStart4)
                .PROJEND4 = _dbEngine.GetFieldValue_Integer(_projEnd4)
                .PROJMINPI4 = _dbEngine.GetFieldValue_Double(_projMinPi4)
                .PROJMAXPI4 = _dbEngine.GetFieldValue_Double(_projMaxPi4)
                .PROJFINPY4 = _dbEngine.GetFieldValue_Integer(_projFinPy4)
                .PROJMI4 = _dbEngine.GetFieldValue_Double(_projMi4)
                .PROJESC4 = _dbEngine.GetFieldValue_Double(_projEsc4)
                .PROJESTMN4 = _dbEngine.GetFieldValue_Double(_projEstMn4)
                .PROJESTMX4 = _dbEngine.GetFieldValue_Double(_projEstMx4)
                .PROJTOTAL = _dbEngine.GetFieldValue_Double(_projTotal)
                .PROPTAXES = DbRoutines.ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_propTaxes))
                .PROPTAXESC = DbRoutines.ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_propTaxEsc))
                .HOMEOWN = DbRoutines.ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_homeOwn))
                .HOMEOWNESC = DbRoutines.ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_homeOwnEsc))
                .DOCSDEED = _dbEngine.GetFieldValue_Integer(_docsDeed)
                .PAGESDEED = _dbEngine.GetFieldValue_Integer(_pagesDeed)
                .DOCSMTG = _dbEngine.GetFieldValue_Integer(_docsMtg)
                .PAGESMTG = _dbEngine.GetFieldValue_Integer(_pagesMtg)
                .TOTALDEED = _dbEngine.GetFieldValue_Double(_totalDeed)
                .TOTALMTG = _dbEngine.GetFieldValue_Double(_totalMtg)
                .LATEDAYS = _dbEngine.GetFieldValue_Integer(_lateDays)
                ' The lettered totals are all amounts; none of them is converted to a flag.
                .TOTALAB = _dbEngine.GetFieldValue_Double(_totalAB)
                .TOTALAS = _dbEngine.GetFieldValue_Double(_totalAS)
                .TOTALAO = _dbEngine.GetFieldValue_Double(_totalAO)
                .TOTALBB = _dbEngine.GetFieldValue_Double(_totalBB)
                .TOTALBS = _dbEngine.GetFieldValue_Double(_totalBS)
                .TOTALBO = _dbEngine.GetFieldValue_Double(_totalBO)
                .TOTALCB = _dbEngine.GetFieldValue_Double(_totalCB)
                .TOTALCS = _dbEngine.GetFieldValue_Double(_totalCS)
                .TOTALCO = _dbEngine.GetFieldValue_Double(_totalCO)
                .TOTALDB = _dbEngine.GetFieldValue_Double(_totalDB)
                .TOTALDBAC = _dbEngine.GetFieldValue_Double(_totalDBAc)
                .TOTALDBPOC = _dbEngine.GetFieldValue_Double(_totalDBPoc)
                .TOTALDS = _dbEngine.GetFieldValue_Double(_totalDS)
                .TOTALDSAC = _dbEngine.GetFieldValue_Double(_totalDSAc)
                .TOTALDSPOC = _dbEngine.GetFieldValue_Double(_totalDSPoc)
                .TOTALDO = _dbEngine.GetFieldValue_Double(_totalDO)
                .TOTALEB = _dbEngine.GetFieldValue_Double(_totalEB)
                .TOTALES = _dbEngine.GetFieldValue_Double(_totalES)
                .TOTALEO = _dbEngine.GetFieldValue_Double(_totalEO)
                .TOTALFB = _dbEngine.GetFieldValue_Double(_totalFB)
                .TOTALFS = _dbEngine.GetFieldValue_Double(_totalFS)
                .TOTALFO = _dbEngine.GetFieldValue_Double(_totalFO)
                .TOTALGB = _dbEngine.GetFieldValue_Double(_totalGB)
                .TOTALGS = _dbEngine.GetFieldValue_Double(_totalGS)
                .TOTALGO = _dbEngine.GetFieldValue_Double(_totalGO)
                .TOTALHB = _dbEngine.GetFieldValue_Double(_totalHB)
                .TOTALHS = _dbEngine.GetFieldValue_Double(_totalHS)
                .TOTALHO = _dbEngine.GetFieldValue_Double(_totalHO)
                .TOTALIB = _dbEngine.GetFieldValue_Double(_totalIB)
                .TOTALIBAC = _dbEngine.GetFieldValue_Double(_totalIBAC)
                .TOTALIBPOC = _dbEngine.GetFieldValue_Double(_totalIBPOC)
                .TOTALIS = _dbEngine.GetFieldValue_Double(_totalIS)
                .TOTALISAC = _dbEngine.GetFieldValue_Double(_totalISAC)
                .TOTALISPOC = _dbEngine.GetFieldValue_Double(_totalISPOC)
                .TOTALIO = _dbEngine.GetFieldValue_Double(_totalIO)
                .TOTALJB = _dbEngine.GetFieldValue_Double(_totalJB)
                .TOTALJBAC = _dbEngine.GetFieldValue_Double(_totalJBAC)
                .TOTALJBPOC = _dbEngine.GetFieldValue_Double(_totalJBPOC)
                .TOTALJS = _dbEngine.GetFieldValue_Double(_totalJS)
                .TOTALJSAC = _dbEngine.GetFieldValue_Double(_totalJSAC)
                .TOTALJSPOC = _dbEngine.GetFieldValue_Double(_totalJSPOC)
                .TOTALJO = _dbEngine.GetFieldValue_Double(_totalJO)
                .TOTALJCBAC = _dbEngine.GetFieldValue_Double(_totalJCBAC)
                .TOTALJCBPO = _dbEngine.GetFieldValue_Double(_totalJCBPO)
                .TOTALJCSAC = _dbEngine.GetFieldValue_Double(_totalJCSAC)
                .TOTALJCSPO = _dbEngine.GetFieldValue_Double(_totalJCSPO)
                .TOTALJCO = _dbEngine.GetFieldValue_Double(_totalJCO)
                .TOTALK = _dbEngine.GetFieldValue_Double(_totalK)
                .TOTALL = _dbEngine.GetFieldValue_Double(_totalL)
                .TOTALM = _dbEngine.GetFieldValue_Double(_totalM)
                .TOTALN = _dbEngine.GetFieldValue_Double(_totalN)
                ' Each CLOS group is read as estimate amount, final amount, flag and text. The CST
                ' group is different: it has a TOL amount after its text and no FIN column.
                .ESTCLOSCST = _dbEngine.GetFieldValue_Double(_estClosCst)
                .CLOSCSTCHG = DbRoutines.ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_closCstChg))
                .CLOSCSTRSN = _dbEngine.GetFieldValue_String(_closCstRsn)
                .CLOSCSTTOL = _dbEngine.GetFieldValue_Double(_closCstTol)
                .ESTCLOSPOC = _dbEngine.GetFieldValue_Double(_estClosPoc)
                .FINCLOSPOC = _dbEngine.GetFieldValue_Double(_finClosPoc)
                .CLOSPOCCHG = DbRoutines.ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_closPocChg))
                .CLOSPOCRSN = _dbEngine.GetFieldValue_String(_closPocRsn)
                .ESTCLOSFIN = _dbEngine.GetFieldValue_Double(_estClosFin)
                .FINCLOSFIN = _dbEngine.GetFieldValue_Double(_finClosFin)
                .CLOSFINCHG = DbRoutines.ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_closFinChg))
                .CLOSFINRSN = _dbEngine.GetFieldValue_String(_closFinRsn)
                .ESTCLOSDWN = _dbEngine.GetFieldValue_Double(_estClosDwn)
                .FINCLOSDWN = _dbEngine.GetFieldValue_Double(_finClosDwn)
                .CLOSDWNCHG = DbRoutines.ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_closDwnChg))
                .CLOSDWNRSN = _dbEngine.GetFieldValue_String(_closDwnRsn)
                .ESTCLOSDEP = _dbEngine.GetFieldValue_Double(_estClosDep)
                .FINCLOSDEP = _dbEngine.GetFieldValue_Double(_finClosDep)
                .CLOSDEPCHG = DbRoutines.ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_closDepChg))
                .CLOSDEPRSN = _dbEngine.GetFieldValue_String(_closDepRsn)
                .ESTCLOSBWR = _dbEngine.GetFieldValue_Double(_estClosBwr)
                .FINCLOSBWR = _dbEngine.GetFieldValue_Double(_finClosBwr)
                .CLOSBWRCHG = DbRoutines.ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_closBwrChg))
                .CLOSBWRRSN = _dbEngine.GetFieldValue_String(_closBwrRsn)
                .ESTCLOSSEL = _dbEngine.GetFieldValue_Double(_estClosSel)
                .FINCLOSSEL = _dbEngine.GetFieldValue_Double(_finClosSel)
                .CLOSSELCHG = DbRoutines.ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_closSelChg))
                .CLOSSELRSN = _dbEngine.GetFieldValue_String(_closSelRsn)
                .ESTCLOSADJ = _dbEngine.GetFieldValue_Double(_estClosAdj)
                .FINCLOSADJ = _dbEngine.GetFieldValue_Double(_finClosAdj)
                .CLOSADJCHG = DbRoutines.ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_closAdjChg))
                .CLOSADJRSN = _dbEngine.GetFieldValue_String(_closAdjRsn)
                ' CSH has only the estimate and final amounts, with no flag or reason column.
                .ESTCLOSCSH = _dbEngine.GetFieldValue_Double(_estClosCsh)
                .FINCLOSCSH = _dbEngine.GetFieldValue_Double(_finClosCsh)
                ' CInt of a Boolean is -1 for True and 0 for False in Visual Basic. These six ADDL
                ' flags therefore reach the entity as -1 or 0, never 1, and a test against 1 will
                ' not match a set flag. The other flags in this method stay Boolean.
                .ADDLASSUMP = CInt(DbRoutines.ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_addlAssump)))
                .ADDLDEMAND = CInt(DbRoutines.ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_addlDemand)))
                ' ADDLLATDAY sits among the converted flags but is read as a plain integer, so it
                ' keeps its stored number, such as 15, rather than becoming -1 or 0.
                .ADDLLATDAY = _dbEngine.GetFieldValue_Integer(_addlLatDay)
                ' ADDLLATPCT is an amount read as Double.
                .ADDLLATPCT = _dbEngine.GetFieldValue_Double(_addlLatPct)
                .ADDLNEG = CInt(DbRoutines.ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_addlNeg)))
                .ADDLPART = CInt(DbRoutines.ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_addlPart)))
                .ADDLESCROW = CInt(DbRoutines.ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_addlEscrow)))
                .ADDLESCRSN = CInt(DbRoutines.ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_addlEscRsn)))
                ' TOTALPYMNT through TIP are amounts.
                .TOTALPYMNT = _dbEngine.GetFieldValue_Double(_totalPymnt)
                .FINANCECHR = _dbEngine.GetFieldValue_Double(_financeChr)
                .FINANCEAMT = _dbEngine.GetFieldValue_Double(_financeAmt)
                .APR = _dbEngine.GetFieldValue_Double(_apr)
                .TIP = _dbEngine.GetFieldValue_Double(_tip)
                ' FORECLOSE stays a Boolean property, unlike the ADDL flags above it, which become
                ' -1 or 0.
                .FORECLOSE = DbRoutines.ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_foreclose))
                .AGGTOTAL = _dbEngine.GetFieldValue_Double(_aggTotal)
                .AGGBUYER = _dbEngine.GetFieldValue_Double(_aggBuyer)
                .AGGSELLER = _dbEngine.GetFieldValue_Double(_aggSeller)
                ' AGGPAYEE is read as text, the only non-amount value in its group.
                .AGGPAYEE = _dbEngine.GetFieldValue_String(_aggPayee)
                .PROPESCROW = _dbEngine.GetFieldValue_Double(_propEscrow)
                .PROPNONESC = _dbEngine.GetFieldValue_Double(_propNonEsc)
                .INIESCROW = _dbEngine.GetFieldValue_Double(_iniEscrow)
                .MONTHESC = _dbEngine.GetFieldValue_Double(_monthEsc)
                .NOESCPROP = _dbEngine.GetFieldValue_Double(_noEscProp)
                .ESCWAIVER = _dbEngine.GetFieldValue_Double(_escWaiver)
                .PAYOFFAMT = _dbEngine.GetFieldValue_Double(_payoffAmt)
                .ESTLOANAMT = _dbEngine.GetFieldValue_Double(_estLoanAmt)
                ' The loan-amount flag and reason. The payoff group below is read in the order
                ' estimate, flag, reason.
                .LOANAMTCHG = DbRoutines.ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_loanAmtChg))
                .LOANAMTRSN = _dbEngine.GetFieldValue_String(_loanAmtRsn)
                .ESTPAYOFFS = _dbEngine.GetFieldValue_Double(_estPayoffs)
                .PAYOFFSCHG = DbRoutines.ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_payoffsChg))
                .PAYOFFSRSN = _dbEngine.GetFieldValue_String(_payoffsRsn)
                .LNDCRDBAC = _dbEngine.GetFieldValue_Double(_lndCrdBAC)
                .LNDCRDBPOC = _dbEngine.GetFieldValue_Double(_lndCrdBPOC)
                .APOPTPAY = DbRoutines.ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_apOptPay))
                .APSTEPPAY = DbRoutines.ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_apStepPay))
                .APSEAPAY = DbRoutines.ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_apSeaPay))
                .AIRINDEX = _dbEngine.GetFieldValue_String(_airIndex)
                .AIRINDEXKY = _dbEngine.GetFieldValue_String(_airIndexKy)
                .AIRMARGIN = _dbEngine.GetFieldValue_Double(_airMargin)
                ' The entity property AIRMINIIR receives the AIRINTMIN column through _airIntMin.
                .AIRMINIIR = _dbEngine.GetFieldValue_Double(_airIntMin)
                .AIRINTFRST = _dbEngine.GetFieldValue_Double(_airIntFrst)
                .AIRINTSUBS = _dbEngine.GetFieldValue_Double(_airIntSubs)
                ' The LEND, RLT, INVT and SETL values up to SETLAGTSTL are all read as text.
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
                .SETLEMAIL = _dbEngine.GetFieldValue_String(_setlEmail)
                .SETLSTLIC = _dbEngine.GetFieldValue_String(_setlStLic)
                .SETLAGTSTL = _dbEngine.GetFieldValue_String(_setlAgtStL)
                ' COMLSTPCT, COMSELPCT and TITLSLRCRD are amounts and the last values read.
                .COMLSTPCT = _dbEngine.GetFieldValue_Double(_comLstPct)
                .COMSELPCT = _dbEngine.GetFieldValue_Double(_comSelPct)
                .TITLSLRCRD = _dbEngine.GetFieldValue_Double(_titlSlrCrd)

            End With
        Catch ex As Exception
            ' The error is shown in a message box and then rethrown, so GetRecord does not pass
            ' on a half-filled entity. The message box waits for the user before the table is
            ' closed.
            MsgBox(If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ex.ToString))
            Throw
        End Try

        ' Reached only when every read finished. An error from any read leaves the method through
        ' the Catch instead.
        Return entItem
    End Function

    ''' <summary>
    ''' Writes every mapped property of entItem into the current record. That is either a new record
    ''' started by AddRecordStart or one held by LockTheRecord. It does not add, finish or unlock
    ''' anything itself; the caller does that afterwards.
    ''' </summary>
    Private Sub Set_Field_Values(entItem As Entity.DISCLOSURE, fileNo As String)

        Try
            ' The key is written in the same trimmed, upper-case form that GetRecord and
            ' UpdateRecord search for. Callers have already normalized it.
            _dbEngine.SetFieldValue(_fileNo, fileNo.Trim.ToUpper, FieldType.Character)
            ' A date is written only when one is present; otherwise the column keeps its current
            ' content, so an update cannot clear a stored date. In a custom .NET format string the
            ' "/" is replaced by the current culture's date separator. Under a culture that uses a
            ' dot or a dash, the text written here uses that character instead of a slash.
            If entItem.DATEISSUED.HasValue Then _dbEngine.SetFieldValue(_dateIssued, entItem.DATEISSUED.Value.ToString("MM/dd/yyyy"), FieldType.Dates)
            ' Text properties are passed with FieldType.Character. This method does no trimming or
            ' length check on them.
            _dbEngine.SetFieldValue(_purposeDes, entItem.PURPOSEDES, FieldType.Character)
            _dbEngine.SetFieldValue(_product, entItem.PRODUCT, FieldType.Character)
            _dbEngine.SetFieldValue(_micNo, entItem.MICNO, FieldType.Character)
            ' Flags go through ConvertToInteger, the reverse of the ConvertToBoolean used when
            ' reading.
            _dbEngine.SetFieldValue(_loanInc, DbRoutines.ConvertToInteger(entItem.LOANINC))
            _dbEngine.SetFieldValue(_loanIncMon, DbRoutines.ConvertToInteger(entItem.LOANINCMON))
            ' Amounts go through ConvertToDecimal, while counts and flags go through
            ' ConvertToInteger.
            _dbEngine.SetFieldValue(_loanIncMax, DbRoutines.ConvertToDecimal(entItem.LOANINCMAX))
            _dbEngine.SetFieldValue(_intInc, DbRoutines.ConvertToInteger(entItem.INTINC))
            _dbEngine.SetFieldValue(_intIncMon, DbRoutines.ConvertToInteger(entItem.INTINCMON))
            _dbEngine.SetFieldValue(_intIncStYr, DbRoutines.ConvertToInteger(entItem.INTINCSTYR))
            _dbEngine.SetFieldValue(_intIncPct, DbRoutines.ConvertToDecimal(entItem.INTINCPCT))
            ' This is written only when INTINCMXYR has a value. When it is Nothing the column
            ' keeps whatever the record already holds, so an update cannot clear it this way. CInt
            ' rounds to the nearest whole number and sends ties to the even one: 2.5 is stored as
            ' 2, 3.5 as 4 and 2.6 as 3. The read side takes the column back as a Double, so any
            ' fraction is lost on a round trip.
            If entItem.INTINCMXYR.HasValue Then _dbEngine.SetFieldValue(_intIncMxYr, CInt(entItem.INTINCMXYR.Value))
            ' PAYPERIOD is written as given, so an entity that still holds the -1 default stores
            ' -1.
            _dbEngine.SetFieldValue(_payPeriod, DbRoutines.ConvertToInteger(entItem.PAYPERIOD))
            _dbEngine.SetFieldValue(_payInc, DbRoutines.ConvertToInteger(entItem.PAYINC))
            _dbEngine.SetFieldValue(_payIncMon, DbRoutines.ConvertToInteger(entItem.PAYINCMON))
            _dbEngine.SetFieldValue(_payIncYr, DbRoutines.ConvertToInteger(entItem.PAYINCYR))
            _dbEngine.SetFieldValue(_payIncMax, DbRoutines.ConvertToDecimal(entItem.PAYINCMAX))
            _dbEngine.SetFieldValue(_payIncMaxY, DbRoutines.ConvertToInteger(entItem.PAYINCMAXY))
            _dbEngine.SetFieldValue(_payIncInto, DbRoutines.ConvertToInteger(entItem.PAYINCINTO))
            _dbEngine.SetFieldValue(_penInc, DbRoutines.ConvertToInteger(entItem.PENINC))
            _dbEngine.SetFieldValue(_penIncMax, DbRoutines.ConvertToDecimal(entItem.PENINCMAX))
            _dbEngine.SetFieldValue(_penIncMon, DbRoutines.ConvertToInteger(entItem.PENINCMON))
            _dbEngine.SetFieldValue(_balInc, DbRoutines.ConvertToInteger(entItem.BALINC))
            _dbEngine.SetFieldValue(_balIncMax, DbRoutines.ConvertToDecimal(entItem.BALINCMAX))
            _dbEngine.SetFieldValue(_balIncMon, DbRoutines.ConvertToInteger(entItem.BALINCMON))
            ' The projection blocks are written in the same order in which they are read.
            _dbEngine.SetFieldValue(_projSeq1, DbRoutines.ConvertToInteger(entItem.PROJSEQ1))
            _dbEngine.SetFieldValue(_projStart1, DbRoutines.ConvertToInteger(entItem.PROJSTART1))
            _dbEngine.SetFieldValue(_projEnd1, DbRoutines.ConvertToInteger(entItem.PROJEND1))
            _dbEngine.SetFieldValue(_projMinPi1, DbRoutines.ConvertToDecimal(entItem.PROJMINPI1))
            _dbEngine.SetFieldValue(_projMaxPi1, DbRoutines.ConvertToDecimal(entItem.PROJMAXPI1))
            ' PROJINTOLY is written as a flag, while the PROJFINPY values in blocks 2 to 4 are
            ' written as integers.
            _dbEngine.SetFieldValue(_projIntOly, DbRoutines.ConvertToInteger(entItem.PROJINTOLY))
            _dbEngine.SetFieldValue(_projMi1, DbRoutines.ConvertToDecimal(entItem.PROJMI1))
            _dbEngine.SetFieldValue(_projEsc1, DbRoutines.ConvertToDecimal(entItem.PROJESC1))
            _dbEngine.SetFieldValue(_projEstMn1, DbRoutines.ConvertToDecimal(entItem.PROJESTMN1))
            _dbEngine.SetFieldValue(_projEstMx1, DbRoutines.ConvertToDecimal(entItem.PROJESTMX1))
            _dbEngine.SetFieldValue(_projSeq2, DbRoutines.ConvertToInteger(entItem.PROJSEQ2))
            _dbEngine.SetFieldValue(_projStart2, DbRoutines.ConvertToInteger(entItem.PROJSTART2))
            _dbEngine.SetFieldValue(_projEnd2, DbRoutines.ConvertToInteger(entItem.PROJEND2))
            _dbEngine.SetFieldValue(_projMinPi2, DbRoutines.ConvertToDecimal(entItem.PROJMINPI2))
            _dbEngine.SetFieldValue(_projMaxPi2, DbRoutines.ConvertToDecimal(entItem.PROJMAXPI2))
            _dbEngine.SetFieldValue(_projFinPy2, DbRoutines.ConvertToInteger(entItem.PROJFINPY2))
            _dbEngine.SetFieldValue(_projMi2, DbRoutines.ConvertToDecimal(entItem.PROJMI2))
            _dbEngine.SetFieldValue(_projEsc2, DbRoutines.ConvertToDecimal(entItem.PROJESC2))
            _dbEngine.SetFieldValue(_projEstMn2, DbRoutines.ConvertToDecimal(entItem.PROJESTMN2))
            _dbEngine.SetFieldValue(_projEstMx2, DbRoutines.ConvertToDecimal(entItem.PROJESTMX2))
            _dbEngine.SetFieldValue(_projSeq3, DbRoutines.ConvertToInteger(entItem.PROJSEQ3))
            _dbEngine.SetFieldValue(_projStart3, DbRoutines.ConvertToInteger(entItem.PROJSTART3))
            _dbEngine.SetFieldValue(_projEnd3, DbRoutines.ConvertToInteger(entItem.PROJEND3))
            _dbEngine.SetFieldValue(_projMinPi3, DbRoutines.ConvertToDecimal(entItem.PROJMINPI3))
            _dbEngine.SetFieldValue(_projMaxPi3, DbRoutines.ConvertToDecimal(entItem.PROJMAXPI3))
            _dbEngine.SetFieldValue(_projFinPy3, DbRoutines.ConvertToInteger(entItem.PROJFINPY3))
            _dbEngine.SetFieldValue(_projMi3, DbRoutines.ConvertToDecimal(entItem.PROJMI3))
            _dbEngine.SetFieldValue(_projEsc3, DbRoutines.ConvertToDecimal(entItem.PROJESC3))
            _dbEngine.SetFieldValue(_projEstMn3, DbRoutines.ConvertToDecimal(entItem.PROJESTMN3))
            _dbEngine.SetFieldValue(_projEstMx3, DbRoutines.ConvertToDecimal(entItem.PROJESTMX3))
            _dbEngine.SetFieldValue(_projSeq4, DbRoutines.ConvertToInteger(entItem.PROJSEQ4))
            _dbEngine.SetFieldValue(_projStart4, DbRoutines.ConvertToInteger(entItem.PROJSTART4))
            _dbEngine.SetFieldValue(_projEnd4, DbRoutines.ConvertToInteger(entItem.PROJEND4))
            _dbEngine.SetFieldValue(_projMinPi4, DbRoutines.ConvertToDecimal(entItem.PROJMINPI4))
            _dbEngine.SetFieldValue(_projMaxPi4, DbRoutines.ConvertToDecimal(entItem.PROJMAXPI4))
            _dbEngine.SetFieldValue(_projFinPy4, DbRoutines.ConvertToInteger(entItem.PROJFINPY4))
            _dbEngine.SetFieldValue(_projMi4, DbRoutines.ConvertToDecimal(entItem.PROJMI4))
            _dbEngine.SetFieldValue(_projEsc4, DbRoutines.ConvertToDecimal(entItem.PROJESC4))
            _dbEngine.SetFieldValue(_projEstMn4, DbRoutines.ConvertToDecimal(entItem.PROJESTMN4))
            _dbEngine.SetFieldValue(_projEstMx4, DbRoutines.ConvertToDecimal(entItem.PROJESTMX4))
            _dbEngine.SetFieldValue(_projTotal, DbRoutines.ConvertToDecimal(entItem.PROJTOTAL))
            _dbEngine.SetFieldValue(_propTaxes, DbRoutines.ConvertToInteger(entItem.PROPTAXES))
            _dbEngine.SetFieldValue(_propTaxEsc, DbRoutines.ConvertToInteger(entItem.PROPTAXESC))
            _dbEngine.SetFieldValue(_homeOwn, DbRoutines.ConvertToInteger(entItem.HOMEOWN))
            _dbEngine.SetFieldValue(_homeOwnEsc, DbRoutines.ConvertToInteger(entItem.HOMEOWNESC))
            ' The deed columns and then the mortgage columns are written as count, pages, total.
            ' The read order differs, which has no effect because each write goes to its own
            ' pointer.
            _dbEngine.SetFieldValue(_docsDeed, DbRoutines.ConvertToInteger(entItem.DOCSDEED))
            _dbEngine.SetFieldValue(_pagesDeed, DbRoutines.ConvertToInteger(entItem.PAGESDEED))
            _dbEngine.SetFieldValue(_totalDeed, DbRoutines.ConvertToDecimal(entItem.TOTALDEED))
            _dbEngine.SetFieldValue(_docsMtg, DbRoutines.ConvertToInteger(entItem.DOCSMTG))
            _dbEngine.SetFieldValue(_pagesMtg, DbRoutines.ConvertToInteger(entItem.PAGESMTG))
            _dbEngine.SetFieldValue(_totalMtg, DbRoutines.ConvertToDecimal(entItem.TOTALMTG))
            _dbEngine.SetFieldValue(_lateDays, DbRoutines.ConvertToInteger(entItem.LATEDAYS))
            ' The lettered totals are written as amounts in the same order as they are read.
            _dbEngine.SetFieldValue(_totalAB, DbRoutines.ConvertToDecimal(entItem.TOTALAB))
            _dbEngine.SetFieldValue(_totalAS, DbRoutines.ConvertToDecimal(entItem.TOTALAS))
            _dbEngine.SetFieldValue(_totalAO, DbRoutines.ConvertToDecimal(entItem.TOTALAO))
            _dbEngine.SetFieldValue(_totalBB, DbRoutines.ConvertToDecimal(entItem.TOTALBB))
            _dbEngine.SetFieldValue(_totalBS, DbRoutines.ConvertToDecimal(entItem.TOTALBS))
            _dbEngine.SetFieldValue(_totalBO, DbRoutines.ConvertToDecimal(entItem.TOTALBO))
            _dbEngine.SetFieldValue(_totalCB, DbRoutines.ConvertToDecimal(entItem.TOTALCB))
            _dbEngine.SetFieldValue(_totalCS, DbRoutines.ConvertToDecimal(entItem.TOTALCS))
            _dbEngine.SetFieldValue(_totalCO, DbRoutines.ConvertToDecimal(entItem.TOTALCO))
            _dbEngine.SetFieldValue(_totalDB, DbRoutines.ConvertToDecimal(entItem.TOTALDB))
            _dbEngine.SetFieldValue(_totalDBAc, DbRoutines.ConvertToDecimal(entItem.TOTALDBAC))
            _dbEngine.SetFieldValue(_totalDBPoc, DbRoutines.ConvertToDecimal(entItem.TOTALDBPOC))
            _dbEngine.SetFieldValue(_totalDS, DbRoutines.ConvertToDecimal(entItem.TOTALDS))
            _dbEngine.SetFieldValue(_totalDSAc, DbRoutines.ConvertToDecimal(entItem.TOTALDSAC))
            _dbEngine.SetFieldValue(_totalDSPoc, DbRoutines.ConvertToDecimal(entItem.TOTALDSPOC))
            _dbEngine.SetFieldValue(_totalDO, DbRoutines.ConvertToDecimal(entItem.TOTALDO))
            _dbEngine.SetFieldValue(_totalEB, DbRoutines.ConvertToDecimal(entItem.TOTALEB))
            _dbEngine.SetFieldValue(_totalES, DbRoutines.ConvertToDecimal(entItem.TOTALES))
            _dbEngine.SetFieldValue(_totalEO, DbRoutines.ConvertToDecimal(entItem.TOTALEO))
            _dbEngine.SetFieldValue(_totalFB, DbRoutines.ConvertToDecimal(entItem.TOTALFB))
            _dbEngine.SetFieldValue(_totalFS, DbRoutines.ConvertToDecimal(entItem.TOTALFS))
            _dbEngine.SetFieldValue(_totalFO, DbRoutines.ConvertToDecimal(entItem.TOTALFO))
            _dbEngine.SetFieldValue(_totalGB, DbRoutines.ConvertToDecimal(entItem.TOTALGB))
            _dbEngine.SetFieldValue(_totalGS, DbRoutines.ConvertToDecimal(entItem.TOTALGS))
            _dbEngine.SetFieldValue(_totalGO, DbRoutines.ConvertToDecimal(entItem.TOTALGO))
            _dbEngine.SetFieldValue(_totalHB, DbRoutines.ConvertToDecimal(entItem.TOTALHB))
            _dbEngine.SetFieldValue(_totalHS, DbRoutines.ConvertToDecimal(entItem.TOTALHS))
            _dbEngine.SetFieldValue(_totalHO, DbRoutines.ConvertToDecimal(entItem.TOTALHO))
            _dbEngine.SetFieldValue(_totalIB, DbRoutines.ConvertToDecimal(entItem.TOTALIB))
            _dbEngine.SetFieldValue(_totalIBAC, DbRoutines.ConvertToDecimal(entItem.TOTALIBAC))
            _dbEngine.SetFieldValue(_totalIBPOC, DbRoutines.ConvertToDecimal(entItem.TOTALIBPOC))
            _dbEngine.SetFieldValue(_totalIS, DbRoutines.ConvertToDecimal(entItem.TOTALIS))
            _dbEngine.SetFieldValue(_totalISAC, DbRoutines.ConvertToDecimal(entItem.TOTALISAC))
            _dbEngine.SetFieldValue(_totalISPOC, DbRoutines.ConvertToDecimal(entItem.TOTALISPOC))
            _dbEngine.SetFieldValue(_totalIO, DbRoutines.ConvertToDecimal(entItem.TOTALIO))
            _dbEngine.SetFieldValue(_totalJB, DbRoutines.ConvertToDecimal(entItem.TOTALJB))
            _dbEngine.SetFieldValue(_totalJBAC, DbRoutines.ConvertToDecimal(entItem.TOTALJBAC))
            _dbEngine.SetFieldValue(_totalJBPOC, DbRoutines.ConvertToDecimal(entItem.TOTALJBPOC))
            _dbEngine.SetFieldValue(_totalJS, DbRoutines.ConvertToDecimal(entItem.TOTALJS))
            _dbEngine.SetFieldValue(_totalJSAC, DbRoutines.ConvertToDecimal(entItem.TOTALJSAC))
            _dbEngine.SetFieldValue(_totalJSPOC, DbRoutines.ConvertToDecimal(entItem.TOTALJSPOC))
            _dbEngine.SetFieldValue(_totalJO, DbRoutines.ConvertToDecimal(entItem.TOTALJO))
            _dbEngine.SetFieldValue(_totalJCBAC, DbRoutines.ConvertToDecimal(entItem.TOTALJCBAC))
            _dbEngine.SetFieldValue(_totalJCBPO, DbRoutines.ConvertToDecimal(entItem.TOTALJCBPO))
            _dbEngine.SetFieldValue(_totalJCSAC, DbRoutines.ConvertToDecimal(entItem.TOTALJCSAC))
            _dbEngine.SetFieldValue(_totalJCSPO, DbRoutines.ConvertToDecimal(entItem.TOTALJCSPO))
            _dbEngine.SetFieldValue(_totalJCO, DbRoutines.ConvertToDecimal(entItem.TOTALJCO))
            _dbEngine.SetFieldValue(_totalK, DbRoutines.ConvertToDecimal(entItem.TOTALK))
            _dbEngine.SetFieldValue(_totalL, DbRoutines.ConvertToDecimal(entItem.TOTALL))
            _dbEngine.SetFieldValue(_totalM, DbRoutines.ConvertToDecimal(entItem.TOTALM))
            _dbEngine.SetFieldValue(_totalN, DbRoutines.ConvertToDecimal(entItem.TOTALN))
            ' CST writes EST, CHG, RSN and TOL, the same four columns read for that group.
            _dbEngine.SetFieldValue(_estClosCst, DbRoutines.ConvertToDecimal(entItem.ESTCLOSCST))
            _dbEngine.SetFieldValue(_closCstChg, DbRoutines.ConvertToInteger(entItem.CLOSCSTCHG))
            _dbEngine.SetFieldValue(_closCstRsn, entItem.CLOSCSTRSN, FieldType.Character)
            _dbEngine.SetFieldValue(_closCstTol, DbRoutines.ConvertToDecimal(entItem.CLOSCSTTOL))
            _dbEngine.SetFieldValue(_estClosPoc, DbRoutines.ConvertToDecimal(entItem.ESTCLOSPOC))
            _dbEngine.SetFieldValue(_finClosPoc, DbRoutines.ConvertToDecimal(entItem.FINCLOSPOC))
            _dbEngine.SetFieldValue(_closPocChg, DbRoutines.ConvertToInteger(entItem.CLOSPOCCHG))
            _dbEngine.SetFieldValue(_closPocRsn, entItem.CLOSPOCRSN, FieldType.Character)
            _dbEngine.SetFieldValue(_estClosFin, DbRoutines.ConvertToDecimal(entItem.ESTCLOSFIN))
            _dbEngine.SetFieldValue(_finClosFin, DbRoutines.ConvertToDecimal(entItem.FINCLOSFIN))
            _dbEngine.SetFieldValue(_closFinChg, DbRoutines.ConvertToInteger(entItem.CLOSFINCHG))
            _dbEngine.SetFieldValue(_closFinRsn, entItem.CLOSFINRSN, FieldType.Character)
            _dbEngine.SetFieldValue(_estClosDwn, DbRoutines.ConvertToDecimal(entItem.ESTCLOSDWN))
            _dbEngine.SetFieldValue(_finClosDwn, DbRoutines.ConvertToDecimal(entItem.FINCLOSDWN))
            _dbEngine.SetFieldValue(_closDwnChg, DbRoutines.ConvertToInteger(entItem.CLOSDWNCHG))
            _dbEngine.SetFieldValue(_closDwnRsn, entItem.CLOSDWNRSN, FieldType.Character)
            _dbEngine.SetFieldValue(_estClosDep, DbRoutines.ConvertToDecimal(entItem.ESTCLOSDEP))
            _dbEngine.SetFieldValue(_finClosDep, DbRoutines.ConvertToDecimal(entItem.FINCLOSDEP))
            _dbEngine.SetFieldValue(_closDepChg, DbRoutines.ConvertToInteger(entItem.CLOSDEPCHG))
            _dbEngine.SetFieldValue(_closDepRsn, entItem.CLOSDEPRSN, FieldType.Character)
            _dbEngine.SetFieldValue(_estClosBwr, DbRoutines.ConvertToDecimal(entItem.ESTCLOSBWR))
            _dbEngine.SetFieldValue(_finClosBwr, DbRoutines.ConvertToDecimal(entItem.FINCLOSBWR))
            _dbEngine.SetFieldValue(_closBwrChg, DbRoutines.ConvertToInteger(entItem.CLOSBWRCHG))
            _dbEngine.SetFieldValue(_closBwrRsn, entItem.CLOSBWRRSN, FieldType.Character)
            _dbEngine.SetFieldValue(_estClosSel, DbRoutines.ConvertToDecimal(entItem.ESTCLOSSEL))
            _dbEngine.SetFieldValue(_finClosSel, DbRoutines.ConvertToDecimal(entItem.FINCLOSSEL))
            _dbEngine.SetFieldValue(_closSelChg, DbRoutines.ConvertToInteger(entItem.CLOSSELCHG))
            _dbEngine.SetFieldValue(_closSelRsn, entItem.CLOSSELRSN, FieldType.Character)
            _dbEngine.SetFieldValue(_estClosAdj, DbRoutines.ConvertToDecimal(entItem.ESTCLOSADJ))
            _dbEngine.SetFieldValue(_finClosAdj, DbRoutines.ConvertToDecimal(entItem.FINCLOSADJ))
            _dbEngine.SetFieldValue(_closAdjChg, DbRoutines.ConvertToInteger(entItem.CLOSADJCHG))
            _dbEngine.SetFieldValue(_closAdjRsn, entItem.CLOSADJRSN, FieldType.Character)
            _dbEngine.SetFieldValue(_estClosCsh, DbRoutines.ConvertToDecimal(entItem.ESTCLOSCSH))
            _dbEngine.SetFieldValue(_finClosCsh, DbRoutines.ConvertToDecimal(entItem.FINCLOSCSH))
            ' The ADDL flag values read by this class are -1 when set and 0 otherwise, and they
            ' are written back through ConvertToInteger.
            _dbEngine.SetFieldValue(_addlAssump, DbRoutines.ConvertToInteger(entItem.ADDLASSUMP))
            _dbEngine.SetFieldValue(_addlDemand, DbRoutines.ConvertToInteger(entItem.ADDLDEMAND))
            ' ADDLLATDAY is written as a plain integer, matching its read.
            _dbEngine.SetFieldValue(_addlLatDay, DbRoutines.ConvertToInteger(entItem.ADDLLATDAY))
            _dbEngine.SetFieldValue(_addlLatPct, DbRoutines.ConvertToDecimal(entItem.ADDLLATPCT))
            _dbEngine.SetFieldValue(_addlNeg, DbRoutines.ConvertToInteger(entItem.ADDLNEG))
            _dbEngine.SetFieldValue(_addlPart, DbRoutines.ConvertToInteger(entItem.ADDLPART))
            _dbEngine.SetFieldValue(_addlEscrow, DbRoutines.ConvertToInteger(entItem.ADDLESCROW))
            _dbEngine.SetFieldValue(_addlEscRsn, DbRoutines.ConvertToInteger(entItem.ADDLESCRSN))
            _dbEngine.SetFieldValue(_totalPymnt, DbRoutines.ConvertToDecimal(entItem.TOTALPYMNT))
            _dbEngine.SetFieldValue(_financeChr, DbRoutines.ConvertToDecimal(entItem.FINANCECHR))
            _dbEngine.SetFieldValue(_financeAmt, DbRoutines.ConvertToDecimal(entItem.FINANCEAMT))
            _dbEngine.SetFieldValue(_apr, DbRoutines.ConvertToDecimal(entItem.APR))
            _dbEngine.SetFieldValue(_tip, DbRoutines.ConvertToDecimal(entItem.TIP))
            _dbEngine.SetFieldValue(_foreclose, DbRoutines.ConvertToInteger(entItem.FORECLOSE))
            _dbEngine.SetFieldValue(_aggTotal, DbRoutines.ConvertToDecimal(entItem.AGGTOTAL))
            _dbEngine.SetFieldValue(_aggBuyer, DbRoutines.ConvertToDecimal(entItem.AGGBUYER))
            _dbEngine.SetFieldValue(_aggSeller, DbRoutines.ConvertToDecimal(entItem.AGGSELLER))
            ' AGGPAYEE is written as text.
            _dbEngine.SetFieldValue(_aggPayee, entItem.AGGPAYEE, FieldType.Character)
            _dbEngine.SetFieldValue(_propEscrow, DbRoutines.ConvertToDecimal(entItem.PROPESCROW))
            _dbEngine.SetFieldValue(_propNonEsc, DbRoutines.ConvertToDecimal(entItem.PROPNONESC))
            _dbEngine.SetFieldValue(_iniEscrow, DbRoutines.ConvertToDecimal(entItem.INIESCROW))
            _dbEngine.SetFieldValue(_monthEsc, DbRoutines.ConvertToDecimal(entItem.MONTHESC))
            _dbEngine.SetFieldValue(_noEscProp, DbRoutines.ConvertToDecimal(entItem.NOESCPROP))
            _dbEngine.SetFieldValue(_escWaiver, DbRoutines.ConvertToDecimal(entItem.ESCWAIVER))
            ' ESTPAYOFFS is written before PAYOFFAMT, the reverse of the read order. Each goes to
            ' its own pointer.
            _dbEngine.SetFieldValue(_estPayoffs, DbRoutines.ConvertToDecimal(entItem.ESTPAYOFFS))
            _dbEngine.SetFieldValue(_payoffAmt, DbRoutines.ConvertToDecimal(entItem.PAYOFFAMT))
            _dbEngine.SetFieldValue(_payoffsChg, DbRoutines.ConvertToInteger(entItem.PAYOFFSCHG))
            _dbEngine.SetFieldValue(_payoffsRsn, entItem.PAYOFFSRSN, FieldType.Character)
            _dbEngine.SetFieldValue(_estLoanAmt, DbRoutines.ConvertToDecimal(entItem.ESTLOANAMT))
            _dbEngine.SetFieldValue(_loanAmtChg, DbRoutines.ConvertToInteger(entItem.LOANAMTCHG))
            _dbEngine.SetFieldValue(_loanAmtRsn, entItem.LOANAMTRSN, FieldType.Character)
            _dbEngine.SetFieldValue(_lndCrdBAC, DbRoutines.ConvertToDecimal(entItem.LNDCRDBAC))
            _dbEngine.SetFieldValue(_lndCrdBPOC, DbRoutines.ConvertToDecimal(entItem.LNDCRDBPOC))
            _dbEngine.SetFieldValue(_apOptPay, DbRoutines.ConvertToInteger(entItem.APOPTPAY))
            _dbEngine.SetFieldValue(_apStepPay, DbRoutines.ConvertToInteger(entItem.APSTEPPAY))
            _dbEngine.SetFieldValue(_apSeaPay, DbRoutines.ConvertToInteger(entItem.APSEAPAY))
            _dbEngine.SetFieldValue(_airIndex, entItem.AIRINDEX, FieldType.Character)
            _dbEngine.SetFieldValue(_airIndexKy, entItem.AIRINDEXKY, FieldType.Character)
            _dbEngine.SetFieldValue(_airMargin, DbRoutines.ConvertToDecimal(entItem.AIRMARGIN))
            ' AIRMINIIR goes back to the AIRINTMIN column through _airIntMin.
            _dbEngine.SetFieldValue(_airIntMin, DbRoutines.ConvertToDecimal(entItem.AIRMINIIR))
            _dbEngine.SetFieldValue(_airIntFrst, DbRoutines.ConvertToDecimal(entItem.AIRINTFRST))
            _dbEngine.SetFieldValue(_airIntSubs, DbRoutines.ConvertToDecimal(entItem.AIRINTSUBS))
            ' The SETL text columns are written before the LEND, RLT and INVT ones, while the read
            ' side handles SETL last. Since each write targets its own pointer, the order does not
            ' change the result.
            _dbEngine.SetFieldValue(_setlEmail, entItem.SETLEMAIL, FieldType.Character)
            _dbEngine.SetFieldValue(_setlStLic, entItem.SETLSTLIC, FieldType.Character)
            _dbEngine.SetFieldValue(_setlAgtStL, entItem.SETLAGTSTL, FieldType.Character)
            _dbEngine.SetFieldValue(_lendNmlsId, entItem.LENDNMLSID, FieldType.Character)
            _dbEngine.SetFieldValue(_lendCtNmls, entItem.LENDCTNMLS, FieldType.Character)
            _dbEngine.SetFieldValue(_lendStLic, entItem.LENDSTLIC, FieldType.Character)
            _dbEngine.SetFieldValue(_lendStLicC, entItem.LENDSTLICC, FieldType.Character)
            _dbEngine.SetFieldValue(_rlt1StLic, entItem.RLT1STLIC, FieldType.Character)
            _dbEngine.SetFieldValue(_rlt1AgtStL, entItem.RLT1AGTSTL, FieldType.Character)
            _dbEngine.SetFieldValue(_rlt2StLic, entItem.RLT2STLIC, FieldType.Character)
            _dbEngine.SetFieldValue(_rlt2AgtStL, entItem.RLT2AGTSTL, FieldType.Character)
            _dbEngine.SetFieldValue(_invtNmlsId, entItem.INVTNMLSID, FieldType.Character)
            _dbEngine.SetFieldValue(_invtCtNmls, entItem.INVTCTNMLS, FieldType.Character)
            _dbEngine.SetFieldValue(_invtStLic, entItem.INVTSTLIC, FieldType.Character)
            _dbEngine.SetFieldValue(_invtStLicC, entItem.INVTSTLICC, FieldType.Character)
            ' COMLSTPCT, COMSELPCT and TITLSLRCRD are written as amounts.
            _dbEngine.SetFieldValue(_comLstPct, DbRoutines.ConvertToDecimal(entItem.COMLSTPCT))
            _dbEngine.SetFieldValue(_comSelPct, DbRoutines.ConvertToDecimal(entItem.COMSELPCT))
            ' TITLSLRCRD is the last write. Once it returns, the caller finishes the add or
            ' releases the lock.
            _dbEngine.SetFieldValue(_titlSlrCrd, DbRoutines.ConvertToDecimal(entItem.TITLSLRCRD))

        Catch ex As Exception
            ' Errors are shown and then rethrown, so AddRecord or UpdateRecord does not finish or
            ' unlock the record and does not return True. Fields after the one that
            ' failed are left as they were before this call.
            MsgBox(If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ex.ToString))
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Returns True when the table opened and every column pointer was looked up. It either returns
    ''' False for a zero handle or lets a pointer-lookup exception pass to the public caller. It
    ''' never closes the table itself.
    ''' </summary>
    Private Function OpenDatabase() As Boolean

        ' The handle is assigned before the pointers are looked up. If Set_Field_Pointers throws,
        ' the public method's Finally therefore still sees a nonzero handle and closes the table.
        ' The file name is joined to _dataPath by plain concatenation.
        _disclosure = _dbEngine.OpenDatabase(_dataPath & "DISCLOSURE.DBF")

        ' A zero handle means the open failed. The public methods then return Nothing or False
        ' without throwing.
        If _disclosure = 0 Then
            ' Assigning to the function name sets the return value. The pointers from an earlier
            ' open are not refreshed on this path.
            OpenDatabase = False
        Else
            ' The pointers are refreshed on every open because they belong to the handle just
            ' returned.
            Set_Field_Pointers()
            ' Reached only when Set_Field_Pointers finished every lookup without throwing.
            OpenDatabase = True
        End If

    End Function

    ''' <summary>
    ''' Can be called more than once. After the first call the handle is zero and the engine close
    ''' is skipped.
    ''' </summary>
    Private Sub CloseDatabase()
        ' The engine is given the handle itself. The column pointers stay set after the close and
        ' are replaced by the next OpenDatabase.
        If _disclosure Then _dbEngine.CloseDatabase(_disclosure)
        ' Assigning Nothing to an Integer gives 0. That is the not-open value tested above and in
        ' every public method's Finally.
        _disclosure = Nothing
    End Sub

#End Region

End Class
