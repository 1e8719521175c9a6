' Reads and writes address-book cards in CARDS.DBF through a shared DbRoutines engine, and maps
' each record to a Card. Each public method starts with OpenDatabase, which also fetches every
' column pointer again. It then selects an index tag, finds its place with a seek, a find or a
' top-and-skip loop, and reads or writes through Get_Field_Values or Set_Field_Values. The table
' handle, the column pointers and the last return code are instance fields, so they are valid only
' between an open and its matching close. A failed open makes each public method return its empty
' result: an empty list, Nothing or False.
Imports CALMENO.DAL.EDMX.Models

''' <summary>
''' Data layer for CARDS.DBF, the address book. Cards are kept by their quick name (MCARDCODE) and
''' found by it, by access code or by card group. Every public call opens the table and closes it
''' again in its Finally block, so no handle is held between calls.
''' </summary>
Public Class CardsDAL
    ''' <summary>
    ''' The engine passed in by the constructor. Every table operation in this class goes through
    ''' it, and this class neither creates nor closes the engine itself.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Handle set by OpenDatabase, where 0 means no table is open. The Finally guards and
    ''' CloseDatabase test it against 0, so it must go back to 0 after every close. Because it is an
    ''' instance field, one instance can serve only one call at a time: a call that overlaps another
    ''' would replace the handle the first call is using.
    ''' </summary>
    Private _cards As Integer = 0
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Result code of the last engine call, compared against DbRoutines.RetCode.Success. It has
    ''' meaning only inside the method that just set it, because the next call on the instance
    ''' overwrites it.
    ''' </summary>
    Private _retCode As Short = 0

    ''' <summary>
    ''' Column pointers, one for each CARDS.DBF column this class maps. They start at 0,
    ''' Set_Field_Pointers fills them on each open, and they belong to the handle in _cards. They
    ''' may be used only between OpenDatabase and CloseDatabase.
    ''' </summary>
    Private _mcardcode As Integer = 0
    Private _cardname As Integer = 0
    Private _cardstret1 As Integer = 0
    Private _cardstret2 As Integer = 0
    Private _cardcity As Integer = 0
    Private _cardstate As Integer = 0
    Private _cardzip As Integer = 0
    Private _cardcounty As Integer = 0
    Private _cardphone1 As Integer = 0
    Private _cardphext1 As Integer = 0
    Private _cardphone2 As Integer = 0
    Private _cardphext2 As Integer = 0
    Private _cardfax As Integer = 0
    Private _cardcontct As Integer = 0
    Private _cardemail As Integer = 0
    Private _cardsales As Integer = 0
    Private _cardgroup As Integer = 0
    Private _cardnotes As Integer = 0
    Private _cardtaxid As Integer = 0
    Private _crd2stret1 As Integer = 0
    Private _crd2stret2 As Integer = 0
    Private _crd2city As Integer = 0
    Private _crd2state As Integer = 0
    Private _crd2zip As Integer = 0
    Private _crd2county As Integer = 0
    Private _cardcredit As Integer = 0
    Private _cardinact As Integer = 0
    Private _cardkeymgr As Integer = 0
    Private _lendshname As Integer = 0
    Private _stateofinc As Integer = 0
    Private _lendpayat As Integer = 0
    Private _lendlatpct As Integer = 0
    Private _lendlatday As Integer = 0
    Private _lenddayins As Integer = 0
    Private _lendvacls As Integer = 0
    Private _lendattach As Integer = 0
    Private _lendtruste As Integer = 0
    Private _cplname As Integer = 0
    Private _cplstret1 As Integer = 0
    Private _cplstret2 As Integer = 0
    Private _cplcity As Integer = 0
    Private _cplstate As Integer = 0
    Private _cplzip As Integer = 0
    Private _agntuwrate As Integer = 0
    Private _agntnumber As Integer = 0
    Private _agntsearch As Integer = 0
    Private _agntremit As Integer = 0
    Private _agntmisc As Integer = 0
    Private _agentmemo As Integer = 0
    Private _agntsigner As Integer = 0
    Private _cardstatrp As Integer = 0
    Private _cardrptpkg As Integer = 0
    Private _cardstatem As Integer = 0
    Private _informant As Integer = 0
    Private _accode As Integer = 0
    Private _password As Integer = 0
    Private _ordmaker As Integer = 0
    Private _reminder As Integer = 0
    Private _autonotice As Integer = 0
    Private _infgroups As Integer = 0
    Private _infemails As Integer = 0
    Private _nmlsstlic As Integer = 0
    Private _nmlsstlicc As Integer = 0
    Private _stlic As Integer = 0
    Private _stlicc As Integer = 0

    ''' <summary>
    ''' Only stores the data folder and the engine, and opens no file. A path that cannot be opened
    ''' therefore shows up later, as the empty result of whichever public method is called first.
    ''' </summary>
    Public Sub New(dataPath As String, dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub

    ''' <summary>
    ''' Looks up each column by name on the handle in _cards and stores the pointer in the matching
    ''' field. It must run after a successful open has set _cards and before any read or write,
    ''' which is why OpenDatabase calls it. Adding a column to Card means adding a field here, a
    ''' lookup in this method, and a line in both Get_Field_Values and Set_Field_Values.
    ''' </summary>
    Private Sub Set_Field_Pointers()
        Try
            _mcardcode = _dbEngine.GetFieldPointer(_cards, "MCARDCODE")
            _cardname = _dbEngine.GetFieldPointer(_cards, "CARDNAME")
            _cardstret1 = _dbEngine.GetFieldPointer(_cards, "CARDSTRET1")
            _cardstret2 = _dbEngine.GetFieldPointer(_cards, "CARDSTRET2")
            _cardcity = _dbEngine.GetFieldPointer(_cards, "CARDCITY")
            _cardstate = _dbEngine.GetFieldPointer(_cards, "CARDSTATE")
            _cardzip = _dbEngine.GetFieldPointer(_cards, "CARDZIP")
            _cardcounty = _dbEngine.GetFieldPointer(_cards, "CARDCOUNTY")
            _cardphone1 = _dbEngine.GetFieldPointer(_cards, "CARDPHONE1")
            _cardphext1 = _dbEngine.GetFieldPointer(_cards, "CARDPHEXT1")
            _cardphone2 = _dbEngine.GetFieldPointer(_cards, "CARDPHONE2")
            _cardphext2 = _dbEngine.GetFieldPointer(_cards, "CARDPHEXT2")
            _cardfax = _dbEngine.GetFieldPointer(_cards, "CARDFAX")
            _cardcontct = _dbEngine.GetFieldPointer(_cards, "CARDCONTCT")
            _cardemail = _dbEngine.GetFieldPointer(_cards, "CARDEMAIL")
            _cardsales = _dbEngine.GetFieldPointer(_cards, "CARDSALES")
            _cardgroup = _dbEngine.GetFieldPointer(_cards, "CARDGROUP")
            _cardnotes = _dbEngine.GetFieldPointer(_cards, "CARDNOTES")
            _cardtaxid = _dbEngine.GetFieldPointer(_cards, "CARDTAXID")
            _crd2stret1 = _dbEngine.GetFieldPointer(_cards, "CRD2STRET1")
            _crd2stret2 = _dbEngine.GetFieldPointer(_cards, "CRD2STRET2")
            _crd2city = _dbEngine.GetFieldPointer(_cards, "CRD2CITY")
            _crd2state = _dbEngine.GetFieldPointer(_cards, "CRD2STATE")
            _crd2zip = _dbEngine.GetFieldPointer(_cards, "CRD2ZIP")
            _crd2county = _dbEngine.GetFieldPointer(_cards, "CRD2COUNTY")
            _cardcredit = _dbEngine.GetFieldPointer(_cards, "CARDCREDIT")
            _cardinact = _dbEngine.GetFieldPointer(_cards, "CARDINACT")
            _cardkeymgr = _dbEngine.GetFieldPointer(_cards, "CARDKEYMGR")
            _lendshname = _dbEngine.GetFieldPointer(_cards, "LENDSHNAME")
            _stateofinc = _dbEngine.GetFieldPointer(_cards, "STATEOFINC")
            _lendpayat = _dbEngine.GetFieldPointer(_cards, "LENDPAYAT")
            _lendlatpct = _dbEngine.GetFieldPointer(_cards, "LENDLATPCT")
            _lendlatday = _dbEngine.GetFieldPointer(_cards, "LENDLATDAY")
            _lenddayins = _dbEngine.GetFieldPointer(_cards, "LENDDAYINS")
            _lendvacls = _dbEngine.GetFieldPointer(_cards, "LENDVACLS")
            _lendattach = _dbEngine.GetFieldPointer(_cards, "LENDATTACH")
            _lendtruste = _dbEngine.GetFieldPointer(_cards, "LENDTRUSTE")
            _cplname = _dbEngine.GetFieldPointer(_cards, "CPLNAME")
            _cplstret1 = _dbEngine.GetFieldPointer(_cards, "CPLSTRET1")
            _cplstret2 = _dbEngine.GetFieldPointer(_cards, "CPLSTRET2")
            _cplcity = _dbEngine.GetFieldPointer(_cards, "CPLCITY")
            _cplstate = _dbEngine.GetFieldPointer(_cards, "CPLSTATE")
            _cplzip = _dbEngine.GetFieldPointer(_cards, "CPLZIP")
            _agntuwrate = _dbEngine.GetFieldPointer(_cards, "AGNTUWRATE")
            _agntnumber = _dbEngine.GetFieldPointer(_cards, "AGNTNUMBER")
            _agntsearch = _dbEngine.GetFieldPointer(_cards, "AGNTSEARCH")
            _agntremit = _dbEngine.GetFieldPointer(_cards, "AGNTREMIT")
            _agntmisc = _dbEngine.GetFieldPointer(_cards, "AGNTMISC")
            _agentmemo = _dbEngine.GetFieldPointer(_cards, "AGENTMEMO")
            _agntsigner = _dbEngine.GetFieldPointer(_cards, "AGNTSIGNER")
            _cardstatrp = _dbEngine.GetFieldPointer(_cards, "CARDSTATRP")
            _cardrptpkg = _dbEngine.GetFieldPointer(_cards, "CARDRPTPKG")
            _cardstatem = _dbEngine.GetFieldPointer(_cards, "CARDSTATEM")
            _informant = _dbEngine.GetFieldPointer(_cards, "INFORMANT")
            _accode = _dbEngine.GetFieldPointer(_cards, "ACCODE")
            _password = _dbEngine.GetFieldPointer(_cards, "PASSWORD")
            _ordmaker = _dbEngine.GetFieldPointer(_cards, "ORDMAKER")
            _reminder = _dbEngine.GetFieldPointer(_cards, "REMINDER")
            _autonotice = _dbEngine.GetFieldPointer(_cards, "AUTONOTICE")
            _infgroups = _dbEngine.GetFieldPointer(_cards, "INFGROUPS")
            _infemails = _dbEngine.GetFieldPointer(_cards, "INFEMAILS")
            _nmlsstlic = _dbEngine.GetFieldPointer(_cards, "NMLSSTLIC")
            _nmlsstlicc = _dbEngine.GetFieldPointer(_cards, "NMLSSTLICC")
            _stlic = _dbEngine.GetFieldPointer(_cards, "STLIC")
            _stlicc = _dbEngine.GetFieldPointer(_cards, "STLICC")
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Builds a Card from the record the table is currently on, so the caller must first have moved
    ''' to a record with a top, skip, seek or find call that returned Success. Each column is read
    ''' with the accessor that matches its stored kind: strings for character columns, integers for
    ''' numeric codes, memos for long texts and booleans for flags.
    ''' </summary>
    Private Function Get_Field_Values() As Card
        Dim entItem As New Card()
        Try
            With entItem
                .MCARDCODE = _dbEngine.GetFieldValue_String(_mcardcode)
                .CARDNAME = _dbEngine.GetFieldValue_String(_cardname)
                .CARDSTRET1 = _dbEngine.GetFieldValue_String(_cardstret1)
                .CARDSTRET2 = _dbEngine.GetFieldValue_String(_cardstret2)
                .CARDCITY = _dbEngine.GetFieldValue_String(_cardcity)
                .CARDSTATE = _dbEngine.GetFieldValue_String(_cardstate)
                .CARDZIP = _dbEngine.GetFieldValue_String(_cardzip)
                .CARDCOUNTY = _dbEngine.GetFieldValue_String(_cardcounty)
                .CARDPHONE1 = _dbEngine.GetFieldValue_String(_cardphone1)
                .CARDPHEXT1 = _dbEngine.GetFieldValue_String(_cardphext1)
                .CARDPHONE2 = _dbEngine.GetFieldValue_String(_cardphone2)
                .CARDPHEXT2 = _dbEngine.GetFieldValue_String(_cardphext2)
                .CARDFAX = _dbEngine.GetFieldValue_String(_cardfax)
                .CARDCONTCT = _dbEngine.GetFieldValue_String(_cardcontct)
                .CARDEMAIL = _dbEngine.GetFieldValue_String(_cardemail)
                .CARDSALES = _dbEngine.GetFieldValue_Integer(_cardsales)
                .CARDGROUP = _dbEngine.GetFieldValue_Integer(_cardgroup)
                .CARDNOTES = _dbEngine.GetFieldValue_Memo(_cardnotes)
                .CARDTAXID = _dbEngine.GetFieldValue_String(_cardtaxid)
                .CRD2STRET1 = _dbEngine.GetFieldValue_String(_crd2stret1)
                .CRD2STRET2 = _dbEngine.GetFieldValue_String(_crd2stret2)
                .CRD2CITY = _dbEngine.GetFieldValue_String(_crd2city)
                .CRD2STATE = _dbEngine.GetFieldValue_String(_crd2state)
                .CRD2ZIP = _dbEngine.GetFieldValue_String(_crd2zip)
                .CRD2COUNTY = _dbEngine.GetFieldValue_String(_crd2county)
                ' Columns with fractions come back as Double and are converted to Decimal for the
                ' Card. CDec throws OverflowException for a value outside the Decimal range, and
                ' that ends the whole read.
                .CARDCREDIT = CDec(_dbEngine.GetFieldValue_Double(_cardcredit))
                .CARDINACT = _dbEngine.GetFieldValue_Boolean(_cardinact)
                .CARDKEYMGR = _dbEngine.GetFieldValue_Integer(_cardkeymgr)
                .LENDSHNAME = _dbEngine.GetFieldValue_String(_lendshname)
                .STATEOFINC = _dbEngine.GetFieldValue_String(_stateofinc)
                .LENDPAYAT = _dbEngine.GetFieldValue_String(_lendpayat)
                .LENDLATPCT = CDec(_dbEngine.GetFieldValue_Double(_lendlatpct))
                .LENDLATDAY = _dbEngine.GetFieldValue_Integer(_lendlatday)
                .LENDDAYINS = _dbEngine.GetFieldValue_Integer(_lenddayins)
                .LENDVACLS = _dbEngine.GetFieldValue_Boolean(_lendvacls)
                .LENDATTACH = _dbEngine.GetFieldValue_Memo(_lendattach)
                .LENDTRUSTE = _dbEngine.GetFieldValue_Memo(_lendtruste)
                .CPLNAME = _dbEngine.GetFieldValue_String(_cplname)
                .CPLSTRET1 = _dbEngine.GetFieldValue_String(_cplstret1)
                .CPLSTRET2 = _dbEngine.GetFieldValue_String(_cplstret2)
                .CPLCITY = _dbEngine.GetFieldValue_String(_cplcity)
                .CPLSTATE = _dbEngine.GetFieldValue_String(_cplstate)
                .CPLZIP = _dbEngine.GetFieldValue_String(_cplzip)
                .AGNTUWRATE = CDec(_dbEngine.GetFieldValue_Double(_agntuwrate))
                .AGNTNUMBER = _dbEngine.GetFieldValue_String(_agntnumber)
                .AGNTSEARCH = CDec(_dbEngine.GetFieldValue_Double(_agntsearch))
                .AGNTREMIT = _dbEngine.GetFieldValue_Boolean(_agntremit)
                .AGNTMISC = _dbEngine.GetFieldValue_Boolean(_agntmisc)
                .AGENTMEMO = _dbEngine.GetFieldValue_Memo(_agentmemo)
                .AGNTSIGNER = _dbEngine.GetFieldValue_String(_agntsigner)
                .CARDSTATRP = _dbEngine.GetFieldValue_Boolean(_cardstatrp)
                .CARDRPTPKG = _dbEngine.GetFieldValue_String(_cardrptpkg)
                .CARDSTATEM = _dbEngine.GetFieldValue_String(_cardstatem)
                .INFORMANT = _dbEngine.GetFieldValue_Integer(_informant)
                .ACCODE = _dbEngine.GetFieldValue_String(_accode)
                .PASSWORD = _dbEngine.GetFieldValue_String(_password)
                .ORDMAKER = _dbEngine.GetFieldValue_Boolean(_ordmaker)
                .REMINDER = _dbEngine.GetFieldValue_Boolean(_reminder)
                .AUTONOTICE = _dbEngine.GetFieldValue_Boolean(_autonotice)
                .INFGROUPS = _dbEngine.GetFieldValue_Boolean(_infgroups)
                .INFEMAILS = _dbEngine.GetFieldValue_Memo(_infemails)
                .NMLSSTLIC = _dbEngine.GetFieldValue_String(_nmlsstlic)
                .NMLSSTLICC = _dbEngine.GetFieldValue_String(_nmlsstlicc)
                .STLIC = _dbEngine.GetFieldValue_String(_stlic)
                .STLICC = _dbEngine.GetFieldValue_String(_stlicc)
            End With
        Catch ex As Exception
            ' Rethrown unchanged, so a read that fails partway never hands back a half-filled
            ' Card.
            Throw
        End Try
        Return entItem
    End Function

    ''' <summary>
    ''' Writes every field into the current record, so the caller must have locked it or started an
    ''' append. Nothing in a number or a flag is stored as 0 or F.
    ''' </summary>
    Private Sub Set_Field_Values(entItem As Card)
        Try
            With entItem
                ' Character and memo columns are written with an explicit FieldType. The numeric
                ' and logical columns are written without one, so how they are stored follows from
                ' the Card property passed in. Changing a property's type in Card changes what
                ' reaches the engine here.
                _dbEngine.SetFieldValue(_mcardcode, .MCARDCODE, FieldType.Character)
                _dbEngine.SetFieldValue(_cardname, .CARDNAME, FieldType.Character)
                _dbEngine.SetFieldValue(_cardstret1, .CARDSTRET1, FieldType.Character)
                _dbEngine.SetFieldValue(_cardstret2, .CARDSTRET2, FieldType.Character)
                _dbEngine.SetFieldValue(_cardcity, .CARDCITY, FieldType.Character)
                _dbEngine.SetFieldValue(_cardstate, .CARDSTATE, FieldType.Character)
                _dbEngine.SetFieldValue(_cardzip, .CARDZIP, FieldType.Character)
                _dbEngine.SetFieldValue(_cardcounty, .CARDCOUNTY, FieldType.Character)
                _dbEngine.SetFieldValue(_cardphone1, .CARDPHONE1, FieldType.Character)
                _dbEngine.SetFieldValue(_cardphext1, .CARDPHEXT1, FieldType.Character)
                _dbEngine.SetFieldValue(_cardphone2, .CARDPHONE2, FieldType.Character)
                _dbEngine.SetFieldValue(_cardphext2, .CARDPHEXT2, FieldType.Character)
                _dbEngine.SetFieldValue(_cardfax, .CARDFAX, FieldType.Character)
                _dbEngine.SetFieldValue(_cardcontct, .CARDCONTCT, FieldType.Character)
                _dbEngine.SetFieldValue(_cardemail, .CARDEMAIL, FieldType.Character)
                _dbEngine.SetFieldValue(_cardsales, .CARDSALES)
                _dbEngine.SetFieldValue(_cardgroup, .CARDGROUP)
                _dbEngine.SetFieldValue(_cardnotes, .CARDNOTES, FieldType.Memo)
                _dbEngine.SetFieldValue(_cardtaxid, .CARDTAXID, FieldType.Character)
                _dbEngine.SetFieldValue(_crd2stret1, .CRD2STRET1, FieldType.Character)
                _dbEngine.SetFieldValue(_crd2stret2, .CRD2STRET2, FieldType.Character)
                _dbEngine.SetFieldValue(_crd2city, .CRD2CITY, FieldType.Character)
                _dbEngine.SetFieldValue(_crd2state, .CRD2STATE, FieldType.Character)
                _dbEngine.SetFieldValue(_crd2zip, .CRD2ZIP, FieldType.Character)
                _dbEngine.SetFieldValue(_crd2county, .CRD2COUNTY, FieldType.Character)
                _dbEngine.SetFieldValue(_cardcredit, .CARDCREDIT)
                _dbEngine.SetFieldValue(_cardinact, .CARDINACT)
                _dbEngine.SetFieldValue(_cardkeymgr, .CARDKEYMGR)
                _dbEngine.SetFieldValue(_lendshname, .LENDSHNAME, FieldType.Character)
                _dbEngine.SetFieldValue(_stateofinc, .STATEOFINC, FieldType.Character)
                _dbEngine.SetFieldValue(_lendpayat, .LENDPAYAT, FieldType.Character)
                _dbEngine.SetFieldValue(_lendlatpct, .LENDLATPCT)
                _dbEngine.SetFieldValue(_lendlatday, .LENDLATDAY)
                _dbEngine.SetFieldValue(_lenddayins, .LENDDAYINS)
                _dbEngine.SetFieldValue(_lendvacls, .LENDVACLS)
                _dbEngine.SetFieldValue(_lendattach, .LENDATTACH, FieldType.Memo)
                _dbEngine.SetFieldValue(_lendtruste, .LENDTRUSTE, FieldType.Memo)
                _dbEngine.SetFieldValue(_cplname, .CPLNAME, FieldType.Character)
                _dbEngine.SetFieldValue(_cplstret1, .CPLSTRET1, FieldType.Character)
                _dbEngine.SetFieldValue(_cplstret2, .CPLSTRET2, FieldType.Character)
                _dbEngine.SetFieldValue(_cplcity, .CPLCITY, FieldType.Character)
                _dbEngine.SetFieldValue(_cplstate, .CPLSTATE, FieldType.Character)
                _dbEngine.SetFieldValue(_cplzip, .CPLZIP, FieldType.Character)
                _dbEngine.SetFieldValue(_agntuwrate, .AGNTUWRATE)
                _dbEngine.SetFieldValue(_agntnumber, .AGNTNUMBER, FieldType.Character)
                _dbEngine.SetFieldValue(_agntsearch, .AGNTSEARCH)
                _dbEngine.SetFieldValue(_agntremit, .AGNTREMIT)
                _dbEngine.SetFieldValue(_agntmisc, .AGNTMISC)
                _dbEngine.SetFieldValue(_agentmemo, .AGENTMEMO, FieldType.Memo)
                _dbEngine.SetFieldValue(_agntsigner, .AGNTSIGNER, FieldType.Character)
                _dbEngine.SetFieldValue(_cardstatrp, .CARDSTATRP)
                _dbEngine.SetFieldValue(_cardrptpkg, .CARDRPTPKG, FieldType.Character)
                _dbEngine.SetFieldValue(_cardstatem, .CARDSTATEM, FieldType.Character)
                _dbEngine.SetFieldValue(_informant, .INFORMANT)
                _dbEngine.SetFieldValue(_accode, .ACCODE, FieldType.Character)
                _dbEngine.SetFieldValue(_password, .PASSWORD, FieldType.Character)
                _dbEngine.SetFieldValue(_ordmaker, .ORDMAKER)
                _dbEngine.SetFieldValue(_reminder, .REMINDER)
                _dbEngine.SetFieldValue(_autonotice, .AUTONOTICE)
                _dbEngine.SetFieldValue(_infgroups, .INFGROUPS)
                _dbEngine.SetFieldValue(_infemails, .INFEMAILS, FieldType.Memo)
                _dbEngine.SetFieldValue(_nmlsstlic, .NMLSSTLIC, FieldType.Character)
                _dbEngine.SetFieldValue(_nmlsstlicc, .NMLSSTLICC, FieldType.Character)
                _dbEngine.SetFieldValue(_stlic, .STLIC, FieldType.Character)
                _dbEngine.SetFieldValue(_stlicc, .STLICC, FieldType.Character)
            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Every card, in name order.
    ''' </summary>
    Public Function GetRecord() As List(Of Card)
        ' Starts empty, so a failed open or an empty table returns an empty list and never
        ' Nothing.
        Dim arr As New List(Of Card)
        Try
            If OpenDatabase() Then
                ' The CARDNAME tag sets the walk order. TopDatabase moves to the first key and
                ' SkipDatabase to the next one. The loop stops at the first return code other than
                ' Success, which covers both the end of the table and an engine error.
                _dbEngine.SelectTag(_cards, "CARDNAME")
                _retCode = _dbEngine.TopDatabase(_cards)
                While _retCode = DbRoutines.RetCode.Success
                    arr.Add(Get_Field_Values())
                    _retCode = _dbEngine.SkipDatabase(_cards)
                End While
            End If
        Catch ex As Exception
            Throw
        Finally
            ' Closes whether the loop finished or threw. The guard skips the close when the open
            ' failed and _cards is still 0.
            If _cards <> 0 Then CloseDatabase()
        End Try
        Return arr
    End Function

    ''' <summary>
    ''' The cards of one group, in name order; an empty list when the group has none. -1 (the
    ''' selector's "&lt;&lt; All &gt;&gt;") gives every card.
    ''' </summary>
    Public Function GetRecord(cardGrpID As Integer) As List(Of Card)
        ' Checked before anything is opened, so the delegated call makes its own single open and
        ' close. Every other value, including 0 or a negative number other than -1, is searched as
        ' a group number.
        If cardGrpID = -1 Then Return GetRecord()
        Dim arr As New List(Of Card)
        Try
            If OpenDatabase() Then
                ' The CARDGROUP tag key starts with the group number right-aligned to its field
                ' width, so the padded number finds the group's cards as a key prefix.
                _dbEngine.SelectTag(_cards, "CARDGROUP")
                Dim pSearch As String = _dbEngine.PadSearch(_cardgroup, cardGrpID)
                ' FindDatabase and FindDatabaseNext walk the consecutive keys that begin with
                ' pSearch. For example, if the group field were four characters wide, group 7
                ' would become three spaces and a 7. It would match the keys of group 7 but not
                ' those of group 17, whose padded form is two spaces and 17.
                _retCode = _dbEngine.FindDatabase(_cards, pSearch)
                While _retCode = DbRoutines.RetCode.Success
                    arr.Add(Get_Field_Values())
                    _retCode = _dbEngine.FindDatabaseNext(_cards, pSearch)
                End While
            End If
        Catch ex As Exception
            Throw
        Finally
            If _cards <> 0 Then CloseDatabase()
        End Try
        Return arr
    End Function

    ''' <summary>
    ''' The card with this quick name (in any case), or Nothing when there is none.
    ''' </summary>
    Public Function GetRecord(CardCode As String) As Card
        ' Goes through GetRecordByTag, which seeks on the MCARDCODE tag using the MCARDCODE column
        ' pointer. A single card is returned even if the tag holds more than one entry for the
        ' value.
        Return GetRecordByTag("MCARDCODE", CardCode)
    End Function

    ''' <summary>
    ''' The card with this access code (in any case), or Nothing when there is none.
    ''' </summary>
    Public Function GetRecordByAccessCode(AccessCode As String) As Card
        ' Uses the ACCODE tag, so the table needs both a tag and a column named ACCODE.
        Return GetRecordByTag("ACCODE", AccessCode)
    End Function

    ''' <summary>
    ''' Adds the card when no card has its quick name, else rewrites that card. True when the record
    ''' was written.
    ''' </summary>
    Public Function UpdateRecord(entItem As Card) As Boolean
        ' Stays False after a failed open, a failed append start or finish, a refused lock or a
        ' failed unlock.
        Dim result As Boolean = False
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_cards, "MCARDCODE")
                ' Any seek result other than Success, an engine error included, leads to an append
                ' rather than an update. For example, saving a card whose quick name is already in
                ' the table overwrites that record, while a new quick name adds a record.
                _retCode = _dbEngine.SeekDatabase(_cards, _mcardcode, entItem.MCARDCODE)
                If _retCode <> DbRoutines.RetCode.Success Then
                    _retCode = _dbEngine.AddRecordStart(_cards)
                    If _retCode = DbRoutines.RetCode.Success Then
                        ' Fields are written between AddRecordStart and AddRecordFinish. The
                        ' append counts as done only when the finish returns Success.
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.AddRecordFinish(_cards)
                        If _retCode = DbRoutines.RetCode.Success Then result = True
                    End If
                ElseIf _dbEngine.LockTheRecord(_cards) Then
                    Set_Field_Values(entItem)
                    _retCode = _dbEngine.UnlockTheRecord(_cards)
                    If _retCode = DbRoutines.RetCode.Success Then result = True
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _cards <> 0 Then CloseDatabase()
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Marks the card with this quick name deleted. False when there is none.
    ''' </summary>
    Public Function DeleteRecord(cardCode As String) As Boolean
        Dim result As Boolean = False
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_cards, "MCARDCODE")
                _retCode = _dbEngine.SeekDatabase(_cards, _mcardcode, cardCode)
                ' The result is whatever the engine's DeleteRecord returns. A seek that fails
                ' keeps False and leaves the table untouched.
                If _retCode = DbRoutines.RetCode.Success Then result = _dbEngine.DeleteRecord(_cards)
            End If
        Catch ex As Exception
            Throw
        Finally
            If _cards <> 0 Then CloseDatabase()
        End Try
        Return result
    End Function

    ''' <summary>
    ''' True when the card with this quick name has text in its notes.
    ''' </summary>
    Public Function CardCodeHasNotes(sCardCode As String) As Boolean
        ' Goes through GetRecord, so the table is opened and closed once. A card that does not
        ' exist counts as having no notes.
        Dim entItem As Card = GetRecord(sCardCode)
        Return entItem IsNot Nothing AndAlso entItem.CARDNOTES <> String.Empty
    End Function

    ''' <summary>
    ''' Seeks the whole value, padded to its field, in the tag of the same name as the field.
    ''' </summary>
    Private Function GetRecordByTag(tagName As String, value As String) As Card
        ' Stays Nothing unless the seek succeeds, so a failed open and a missing key give the same
        ' Nothing.
        Dim entItem As Card = Nothing
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_cards, tagName)
                ' The pointer is looked up from the tag name on the open handle rather than taken
                ' from a stored field, so tagName must also be a column name. For MCARDCODE this
                ' yields the same pointer as _mcardcode.
                _retCode = _dbEngine.SeekDatabase(_cards, _dbEngine.GetFieldPointer(_cards, tagName), value)
                If _retCode = DbRoutines.RetCode.Success Then entItem = Get_Field_Values()
            End If
        Catch ex As Exception
            Throw
        Finally
            If _cards <> 0 Then CloseDatabase()
        End Try
        Return entItem
    End Function

    Private Function OpenDatabase() As Boolean
        ' The file name is appended directly to _dataPath, so the folder must end with a path
        ' separator. A folder of C:\Data\ opens C:\Data\CARDS.DBF, while C:\Data would give
        ' C:\DataCARDS.DBF.
        _cards = _dbEngine.OpenDatabase(_dataPath & "CARDS.DBF")
        ' A handle of 0 means the open failed. The pointer fields are then left as they were and
        ' must not be used.
        If _cards = 0 Then Return False
        ' Field pointers belong to this handle, so they are fetched again on every open.
        Set_Field_Pointers()
        Return True
    End Function

    Private Sub CloseDatabase()
        ' _cards is reset to 0 even when there was nothing to close. This keeps the Finally guards
        ' and the next OpenDatabase consistent with the real state.
        If _cards <> 0 Then _dbEngine.CloseDatabase(_cards)
        _cards = 0
    End Sub
End Class
