''' <summary>
''' Reads and writes disc item rows in the DISCITEMS.DBF table through a DbRoutines engine,
''' converting each row to and from a ccLink.DISCITEM record. Each add, get, delete and update
''' method, and GetNextLineNo, opens the table itself, which also resolves the column pointers into
''' the shared pointer fields. It then does its work and closes the table in a Finally block, so no
''' table handle survives between calls. Because every method shares the single _discItems handle,
''' one table method cannot be called while another has the table open. Rows are found through the
''' named index tags ID, FILENO, FILESECLIN and FILEDESCKY, using search keys built from padded
''' field segments, and file numbers are uppercased before any write or search. Get_Field_Values and
''' Set_Field_Values hold all of the mapping between columns and record properties.
''' </summary>
Public Class DiscItemsDAL
#Region "Class Variables"
    ''' <summary>
    ''' Engine that performs all table I/O. It is either passed in by the caller or created by the
    ''' constructor.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle returned by OpenDatabase. Zero means the table is not open, and every Finally
    ''' block checks it before closing.
    ''' </summary>
    Private _discItems As Int32 = 0
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Last status code returned by the engine, compared against DbRoutines.RetCode.Success after
    ''' each step.
    ''' </summary>
    Private _retCode As Int16 = 0
    ''' <summary>
    ''' True only when the constructor created the engine itself. In that case OpenDatabase may
    ''' close all of the engine's databases after a failed open.
    ''' </summary>
    Private _ownsEngine As Boolean = False

    ''' <summary>
    ''' Column pointers from here down are valid only after Set_Field_Pointers runs inside
    ''' OpenDatabase. They are reloaded on every open, so a value from an earlier open must not be
    ''' reused.
    ''' </summary>
    Private _id As Int32 = 0
    Private _fileNo As Int32 = 0
    Private _section As Int32 = 0
    Private _lineNo As Int32 = 0
    Private _descName As Int32 = 0
    Private _descKey As Int32 = 0
    Private _payeeType As Int32 = 0
    Private _payeeCode As Int32 = 0
    Private _payeeName As Int32 = 0
    Private _payeeAddrs As Int32 = 0
    Private _paidAtBuy As Int32 = 0
    Private _paidPocBuy As Int32 = 0
    Private _paidAtSel As Int32 = 0
    Private _paidPocSel As Int32 = 0
    Private _paidLender As Int32 = 0
    Private _paidOther As Int32 = 0
    Private _paidTotal As Int32 = 0
    Private _annual As Int32 = 0
    Private _months As Int32 = 0
    Private _perMonth As Int32 = 0
    Private _fromDate As Int32 = 0
    Private _thruDate As Int32 = 0
    Private _proCode As Int32 = 0
    Private _proInitial As Int32 = 0
    Private _financed As Int32 = 0
    Private _sellerCrdt As Int32 = 0
    Private _typeCode As Int32 = 0
    Private _firstTime As Int32 = 0
    Private _titleIncom As Int32 = 0
    Private _titleAdj As Int32 = 0
    Private _withhold As Int32 = 0
    Private _check As Int32 = 0
#End Region

#Region "Constructors"
    ''' <summary>
    ''' The table path is built as dataPath &amp; "DISCITEMS.DBF" with no separator added, so
    ''' dataPath must already end with one. A Nothing engine makes this instance create and own a
    ''' new DbRoutines.
    ''' </summary>
    Public Sub New(dataPath As String, dbEngine As DbRoutines)
        _dataPath = dataPath
        If dbEngine Is Nothing Then
            _dbEngine = New DbRoutines
            _ownsEngine = True
        Else
            _dbEngine = dbEngine
        End If
    End Sub
#End Region

#Region "Field Values"
    ''' <summary>
    ''' Builds a record with default values, used both as the starting point for reads and as the
    ''' template for new rows. FROMDATE and THRUDATE are left unset, so Set_Field_Values skips them
    ''' unless a caller fills them in. LINENO and PAYEETYPE start at -1, and because they hold a
    ''' value, they are written as -1 unless the caller replaces them.
    ''' </summary>
    Public Function Initialize_Field_Values() As welteTix.ccLink.DISCITEM
        Dim retRec = New welteTix.ccLink.DISCITEM With {.ID = 0,
                                                          .SECTION = String.Empty,
                                                          .LINENO = -1,
                                                          .DESCNAME = String.Empty,
                                                          .DESCKEY = String.Empty,
                                                          .PAYEETYPE = -1,
                                                          .PAYEECODE = String.Empty,
                                                          .PAYEENAME = String.Empty,
                                                          .PAYEEADDRS = String.Empty,
                                                          .PAIDATBUY = 0.0,
                                                          .PAIDPOCBUY = 0.0,
                                                          .PAIDATSEL = 0.0,
                                                          .PAIDPOCSEL = 0.0,
                                                          .PAIDLENDER = 0.0,
                                                          .PAIDOTHER = 0.0,
                                                          .PAIDTOTAL = 0.0,
                                                          .ANNUAL = 0.0,
                                                          .MONTHS = 0,
                                                          .PERMONTH = 0.0,
                                                          .PROCODE = String.Empty,
                                                          .PROINITIAL = 0.0,
                                                          .FINANCED = False,
                                                          .SELLERCRDT = False,
                                                          .TYPECODE = String.Empty,
                                                          .FIRSTTIME = "T",
                                                          .TITLEINCOM = "F",
                                                          .TITLEADJ = 0.0,
                                                          .WITHHOLD = 0,
                                                          .CHECK = 0
                                                          }
        Return retRec
    End Function

    ''' <summary>
    ''' Looks up each column's pointer by name on the currently open _discItems handle. It must run
    ''' after a successful open and before any Get_Field_Values or Set_Field_Values call. Any lookup
    ''' error is rethrown to the caller.
    ''' </summary>
    Private Sub Set_Field_Pointers()
        Try
            _id = _dbEngine.GetFieldPointer(_discItems, "ID")
            _fileNo = _dbEngine.GetFieldPointer(_discItems, "FILENO")
            _section = _dbEngine.GetFieldPointer(_discItems, "SECTION")
            _lineNo = _dbEngine.GetFieldPointer(_discItems, "LINENO")
            _descName = _dbEngine.GetFieldPointer(_discItems, "DESCNAME")
            _descKey = _dbEngine.GetFieldPointer(_discItems, "DESCKEY")
            _payeeType = _dbEngine.GetFieldPointer(_discItems, "PAYEETYPE")
            _payeeCode = _dbEngine.GetFieldPointer(_discItems, "PAYEECODE")
            _payeeName = _dbEngine.GetFieldPointer(_discItems, "PAYEENAME")
            _payeeAddrs = _dbEngine.GetFieldPointer(_discItems, "PAYEEADDRS")
            _paidAtBuy = _dbEngine.GetFieldPointer(_discItems, "PAIDATBUY")
            _paidPocBuy = _dbEngine.GetFieldPointer(_discItems, "PAIDPOCBUY")
            _paidAtSel = _dbEngine.GetFieldPointer(_discItems, "PAIDATSEL")
            _paidPocSel = _dbEngine.GetFieldPointer(_discItems, "PAIDPOCSEL")
            _paidLender = _dbEngine.GetFieldPointer(_discItems, "PAIDLENDER")
            _paidOther = _dbEngine.GetFieldPointer(_discItems, "PAIDOTHER")
            _paidTotal = _dbEngine.GetFieldPointer(_discItems, "PAIDTOTAL")
            _annual = _dbEngine.GetFieldPointer(_discItems, "ANNUAL")
            _months = _dbEngine.GetFieldPointer(_discItems, "MONTHS")
            _perMonth = _dbEngine.GetFieldPointer(_discItems, "PERMONTH")
            _fromDate = _dbEngine.GetFieldPointer(_discItems, "FROMDATE")
            _thruDate = _dbEngine.GetFieldPointer(_discItems, "THRUDATE")
            _proCode = _dbEngine.GetFieldPointer(_discItems, "PROCODE")
            _proInitial = _dbEngine.GetFieldPointer(_discItems, "PROINITIAL")
            _financed = _dbEngine.GetFieldPointer(_discItems, "FINANCED")
            _sellerCrdt = _dbEngine.GetFieldPointer(_discItems, "SELLERCRDT")
            _typeCode = _dbEngine.GetFieldPointer(_discItems, "TYPECODE")
            _firstTime = _dbEngine.GetFieldPointer(_discItems, "FIRSTTIME")
            _titleIncom = _dbEngine.GetFieldPointer(_discItems, "TITLEINCOM")
            _titleAdj = _dbEngine.GetFieldPointer(_discItems, "TITLEADJ")
            _withhold = _dbEngine.GetFieldPointer(_discItems, "WITHHOLD")
            _fileNo = _dbEngine.GetFieldPointer(_discItems, "FILENO")
            _check = _dbEngine.GetFieldPointer(_discItems, "CHECK")
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Copies the columns of the record the engine is currently positioned on into a new DISCITEM.
    ''' Callers must have located a row with FindDatabase, FindDatabaseNext or SeekDatabase first.
    ''' </summary>
    Private Function Get_Field_Values() As welteTix.ccLink.DISCITEM
        ' Starting from the defaults means a column that is skipped below, such as an empty date,
        ' keeps its default or unset value.
        Dim retItems = Initialize_Field_Values()
        Dim discDate As String = String.Empty

        Try
            With retItems
                .ID = _dbEngine.GetFieldValue_Integer(_id)
                .SECTION = _dbEngine.GetFieldValue_String(_section)
                .LINENO = _dbEngine.GetFieldValue_Integer(_lineNo)
                .DESCNAME = _dbEngine.GetFieldValue_String(_descName)
                .DESCKEY = _dbEngine.GetFieldValue_String(_descKey)
                .PAYEETYPE = _dbEngine.GetFieldValue_Integer(_payeeType)
                .PAYEECODE = _dbEngine.GetFieldValue_String(_payeeCode)
                .PAYEENAME = _dbEngine.GetFieldValue_String(_payeeName)
                .PAYEEADDRS = _dbEngine.GetFieldValue_String(_payeeAddrs)
                .PAIDATBUY = _dbEngine.GetFieldValue_Double(_paidAtBuy)
                .PAIDPOCBUY = _dbEngine.GetFieldValue_Double(_paidPocBuy)
                .PAIDATSEL = _dbEngine.GetFieldValue_Double(_paidAtSel)
                .PAIDPOCSEL = _dbEngine.GetFieldValue_Double(_paidPocSel)
                .PAIDLENDER = _dbEngine.GetFieldValue_Double(_paidLender)
                .PAIDOTHER = _dbEngine.GetFieldValue_Double(_paidOther)
                .PAIDTOTAL = _dbEngine.GetFieldValue_Double(_paidTotal)
                .ANNUAL = _dbEngine.GetFieldValue_Double(_annual)
                .MONTHS = _dbEngine.GetFieldValue_Integer(_months)
                .PERMONTH = _dbEngine.GetFieldValue_Double(_perMonth)
                ' The date column comes back as a string. An empty string leaves FROMDATE unset.
                ' Otherwise the string is parsed with the invariant culture, so the format does
                ' not depend on the machine's regional settings.
                discDate = _dbEngine.GetFieldValue_Date(_fromDate)
                If Not discDate = String.Empty Then
                    .FROMDATE = Date.Parse(discDate, Globalization.CultureInfo.InvariantCulture)
                End If
                discDate = _dbEngine.GetFieldValue_Date(_thruDate)
                If Not discDate = String.Empty Then
                    .THRUDATE = Date.Parse(discDate, Globalization.CultureInfo.InvariantCulture)
                End If
                .PROCODE = _dbEngine.GetFieldValue_String(_proCode)
                .PROINITIAL = _dbEngine.GetFieldValue_Double(_proInitial)
                ' Flags are stored as integers. ConvertToBoolean turns any nonzero value into
                ' True, so the -1 that Set_Field_Values writes for True reads back as True.
                .FINANCED = ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_financed))
                .SELLERCRDT = ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_sellerCrdt))
                .TYPECODE = _dbEngine.GetFieldValue_String(_typeCode)
                .FIRSTTIME = _dbEngine.GetFieldValue_String(_firstTime)
                .TITLEINCOM = _dbEngine.GetFieldValue_String(_titleIncom)
                .TITLEADJ = _dbEngine.GetFieldValue_Double(_titleAdj)
                .WITHHOLD = _dbEngine.GetFieldValue_Integer(_withhold)
                .CHECK = _dbEngine.GetFieldValue_Integer(_check)
            End With
        Catch ex As Exception
            Throw
        End Try

        Return retItems
    End Function

    ''' <summary>
    ''' Writes record properties into the current row, which must already be started with
    ''' AddRecordStart or locked with LockTheRecord. Nullable properties with no value are skipped,
    ''' so on an update their stored column is left as it was. String properties are always written,
    ''' even when empty.
    ''' </summary>
    Private Sub Set_Field_Values(entItems As welteTix.ccLink.DISCITEM, fileNo As String)
        Try
            ' ToUpper throws on a Nothing fileNo. An empty fileNo leaves the FILENO column
            ' untouched.
            fileNo = fileNo.ToUpper
            With entItems
                'Filenos must be populated as upper case
                If Not fileNo = String.Empty Then
                    _dbEngine.SetFieldValue(_fileNo, fileNo)
                End If
                If .ID.HasValue Then
                    ' The ID is written as a Double, and IDs are read back through
                    ' GetFieldValue_Integer.
                    _dbEngine.SetFieldValue(_id, CDbl(.ID.Value))
                End If
                ' String columns are written unconditionally, so a Nothing or empty property
                ' overwrites the stored text.
                _dbEngine.SetFieldValue(_section, .SECTION)
                If .LINENO.HasValue Then
                    _dbEngine.SetFieldValue(_lineNo, .LINENO.Value)
                End If
                _dbEngine.SetFieldValue(_descName, .DESCNAME)
                _dbEngine.SetFieldValue(_descKey, .DESCKEY)
                If .PAYEETYPE.HasValue Then
                    _dbEngine.SetFieldValue(_payeeType, .PAYEETYPE.Value)
                End If
                _dbEngine.SetFieldValue(_payeeCode, .PAYEECODE)
                _dbEngine.SetFieldValue(_payeeName, .PAYEENAME)
                _dbEngine.SetFieldValue(_payeeAddrs, .PAYEEADDRS)
                If .PAIDATBUY.HasValue Then
                    _dbEngine.SetFieldValue(_paidAtBuy, CDbl(.PAIDATBUY.Value))
                End If
                If .PAIDPOCBUY.HasValue Then
                    _dbEngine.SetFieldValue(_paidPocBuy, CDbl(.PAIDPOCBUY.Value))
                End If
                If .PAIDATSEL.HasValue Then
                    _dbEngine.SetFieldValue(_paidAtSel, CDbl(.PAIDATSEL.Value))
                End If
                If .PAIDPOCSEL.HasValue Then
                    _dbEngine.SetFieldValue(_paidPocSel, CDbl(.PAIDPOCSEL.Value))
                End If
                If .PAIDLENDER.HasValue Then
                    _dbEngine.SetFieldValue(_paidLender, CDbl(.PAIDLENDER.Value))
                End If
                If .PAIDOTHER.HasValue Then
                    _dbEngine.SetFieldValue(_paidOther, CDbl(.PAIDOTHER.Value))
                End If
                If .PAIDTOTAL.HasValue Then
                    _dbEngine.SetFieldValue(_paidTotal, CDbl(.PAIDTOTAL.Value))
                End If
                If .ANNUAL.HasValue Then
                    _dbEngine.SetFieldValue(_annual, CDbl(.ANNUAL.Value))
                End If
                If .MONTHS.HasValue Then
                    _dbEngine.SetFieldValue(_months, .MONTHS.Value)
                End If
                If .PERMONTH.HasValue Then
                    _dbEngine.SetFieldValue(_perMonth, CDbl(.PERMONTH.Value))
                End If
                If .FROMDATE.HasValue Then
                    ' Dates are written as month/day/year text with the DateType conversion flag.
                    ' Get_Field_Values reads them back by parsing that text with the invariant
                    ' culture.
                    _dbEngine.SetFieldValue(_fromDate, .FROMDATE.Value.ToString("MM/dd/yyyy"), DbRoutines.GetStringMethodTypes.DateType)
                End If
                If .THRUDATE.HasValue Then
                    _dbEngine.SetFieldValue(_thruDate, .THRUDATE.Value.ToString("MM/dd/yyyy"), DbRoutines.GetStringMethodTypes.DateType)
                End If
                _dbEngine.SetFieldValue(_proCode, .PROCODE)
                If .PROINITIAL.HasValue Then
                    _dbEngine.SetFieldValue(_proInitial, CDbl(.PROINITIAL.Value))
                End If
                ' Unlike the other nullable columns, FINANCED and SELLERCRDT are always written. A
                ' missing value becomes 0, so an update with no flag clears it.
                If .FINANCED.HasValue Then
                    ' In Visual Basic, CInt(True) is -1 and CInt(False) is 0, so the column holds
                    ' -1 or 0.
                    _dbEngine.SetFieldValue(_financed, CInt(.FINANCED.Value))
                Else
                    _dbEngine.SetFieldValue(_financed, 0)
                End If
                If .SELLERCRDT.HasValue Then
                    _dbEngine.SetFieldValue(_sellerCrdt, CInt(.SELLERCRDT.Value))
                Else
                    _dbEngine.SetFieldValue(_sellerCrdt, 0)
                End If
                _dbEngine.SetFieldValue(_typeCode, .TYPECODE)
                _dbEngine.SetFieldValue(_firstTime, .FIRSTTIME)
                _dbEngine.SetFieldValue(_titleIncom, .TITLEINCOM)
                If .TITLEADJ.HasValue Then
                    _dbEngine.SetFieldValue(_titleAdj, CDbl(.TITLEADJ.Value))
                End If
                If .WITHHOLD.HasValue Then
                    _dbEngine.SetFieldValue(_withhold, .WITHHOLD.Value)
                End If
                If .CHECK.HasValue Then
                    _dbEngine.SetFieldValue(_check, .CHECK.Value)
                End If
            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub
#End Region

#Region "Public Methods"
    ''' <summary>
    ''' Just what the name says.
    ''' </summary>
    ''' <param name="fileNo">the file to which this item was added.</param>
    ''' <param name="section">The section to which this item was added.</param>
    ''' <param name="itemName">The name of the item added.</param>
    ''' <param name="toWho">The contact or lender to which this amount is paid.</param>
    ''' <param name="amount">The dollar amount to be paid.</param>
    ''' <param name="whoPays">Buyer or Seller depending on who is responsible for this item.</param>
    Public Function AddRecord(fileNo As String, section As String, itemName As String, toWho As String, amount As Decimal, whoPays As String) As Boolean
        Dim retValue As Boolean = False
        Dim maxDisc As Double = 0

        Try
            ' Uppercasing happens before the line-number lookup so the search key matches the
            ' uppercased file numbers that are stored.
            fileNo = fileNo.ToUpper
            ' This runs before OpenDatabase on purpose. GetNextLineNo opens and then closes the
            ' shared handle, setting _discItems back to 0, so calling it after this method opened
            ' the table would leave this method with a closed table.
            Dim lineNo As Integer = GetNextLineNo(fileNo, section)

            If OpenDatabase() Then
                ' The new ID is the last value on the ID tag plus one, with Val turning that value
                ' into a number. For example, a last ID of "41" gives 42. Val returns 0 for text
                ' it cannot read as a number, so an empty table gives ID 1.
                maxDisc = Val(_dbEngine.GetLastTagValue(_discItems, "ID")) + 1

                _retCode = _dbEngine.AddRecordStart(_discItems)
                If _retCode = DbRoutines.RetCode.Success Then
                    Dim items As ccLink.DISCITEM = Initialize_Field_Values()
                    items.ID = CLng(maxDisc)
                    items.SECTION = section
                    items.LINENO = lineNo
                    items.DESCNAME = itemName
                    items.DESCKEY = "Other"
                    items.PAYEENAME = toWho
                    ' The comparison is case-sensitive. Only the exact string "Buyer" fills
                    ' PAIDATBUY; any other value, including "buyer" or an empty string, puts the
                    ' amount in PAIDATSEL.
                    If whoPays = "Buyer" Then
                        items.PAIDATBUY = amount
                    Else
                        items.PAIDATSEL = amount
                    End If
                    ' The record starts from the defaults, so columns this overload does not set
                    ' are written with their default values. For example, PAYEETYPE is written as
                    ' -1 and FIRSTTIME as "T".
                    Set_Field_Values(items, fileNo)
                    _retCode = _dbEngine.AddRecordFinish(_discItems)
                    If _retCode = DbRoutines.RetCode.Success Then
                        retValue = True
                    End If
                End If
            End If
        Catch ex As Exception
            ' Errors are shown to the user and not rethrown, so the caller only sees a False
            ' return.
            MsgBox(ex.Message.ToString)
        Finally
            ' Runs on every path, including after an exception, so the table is never left open
            ' after this method.
            If Not _discItems = 0 Then
                CloseDatabase()
            End If
        End Try

        Return retValue
    End Function

    ''' <summary>
    ''' Adds the caller's record as a new row. It always replaces the caller's ID with the next ID
    ''' from the tag, and because the assignment is made on entItem itself, the caller's record ends
    ''' up holding the new ID. Unlike the other overload, it does not assign a line number, so
    ''' LINENO is whatever the caller set.
    ''' </summary>
    Public Function AddRecord(entItem As welteTix.ccLink.DISCITEM, fileNo As String) As Boolean
        Dim retValue As Boolean = False
        Dim maxDisc As Double = 0

        Try
            fileNo = fileNo.ToUpper

            If OpenDatabase() Then
                maxDisc = Val(_dbEngine.GetLastTagValue(_discItems, "ID")) + 1

                _retCode = _dbEngine.AddRecordStart(_discItems)
                If _retCode = DbRoutines.RetCode.Success Then
                    entItem.ID = CLng(maxDisc)
                    Set_Field_Values(entItem, fileNo)
                    _retCode = _dbEngine.AddRecordFinish(_discItems)
                    If _retCode = DbRoutines.RetCode.Success Then
                        retValue = True
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            If Not _discItems = 0 Then
                CloseDatabase()
            End If
        End Try

        Return retValue
    End Function

    ''' <summary>
    ''' Deletes all disc items for a file number.
    ''' </summary>
    ''' <param name="fileNo">File number to be searched.</param>
    ''' <returns>Returns True if found and deleted, False otherwise.</returns>
    Private Function DeleteRecord(fileNo As String) As Boolean
        ' Removes every row whose FILESECLIN key starts with the padded file number. The result is
        ' True if at least one row was locked and deleted.
        Dim retValue As Boolean = False
        Dim searchVar As String = String.Empty

        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                _dbEngine.SelectTag(_discItems, "FILESECLIN")
                searchVar = _dbEngine.PadSearch(_fileNo, fileNo)
                _retCode = _dbEngine.FindDatabase(_discItems, searchVar)
                ' Each pass searches again with FindDatabase instead of FindDatabaseNext. The loop
                ' ends when the search returns anything other than Success.
                While _retCode = DbRoutines.RetCode.Success
                    If _dbEngine.LockTheRecord(_discItems) Then
                        _dbEngine.DeleteRecord(_discItems)
                        retValue = True
                    End If
                    _retCode = _dbEngine.FindDatabase(_discItems, searchVar)
                End While
            End If
        Catch ex As Exception
            Throw
        Finally
            If Not _discItems = 0 Then
                CloseDatabase()
            End If
        End Try

        Return retValue
    End Function

    ''' <summary>
    ''' Deletes all disc items for a file number/disc section.
    ''' </summary>
    ''' <param name="fileNo">File number to be searched.</param>
    ''' <param name="section">Disc section to be searched.</param>
    Private Function DeleteRecord(fileNo As String, section As String) As Boolean
        ' Same as the file-only delete, but the search key adds the padded section after the
        ' padded file number. Only rows matching both are removed.
        Dim retValue As Boolean = False
        Dim searchVar As String = String.Empty

        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                _dbEngine.SelectTag(_discItems, "FILESECLIN")
                ' Key segments are concatenated in the order of the FILESECLIN tag (file, then
                ' section). Each one is padded by PadSearch for its own column, so a partial key
                ' lines up with the start of the index key.
                searchVar = _dbEngine.PadSearch(_fileNo, fileNo) & _dbEngine.PadSearch(_section, section)
                _retCode = _dbEngine.FindDatabase(_discItems, searchVar)
                While _retCode = DbRoutines.RetCode.Success
                    If _dbEngine.LockTheRecord(_discItems) Then
                        _dbEngine.DeleteRecord(_discItems)
                        retValue = True
                    End If
                    _retCode = _dbEngine.FindDatabase(_discItems, searchVar)
                End While
            End If
        Catch ex As Exception
            Throw
        Finally
            If Not _discItems = 0 Then
                CloseDatabase()
            End If
        End Try

        Return retValue
    End Function

    ''' <summary>
    ''' Deletes a single disc item for a file number/disc section/line number.
    ''' </summary>
    ''' <param name="fileNo">File number to be searched.</param>
    ''' <param name="section">Disc section to be searched.</param>
    ''' <param name="lineNo">Line number to be searched.</param>
    Private Function DeleteRecord(fileNo As String, section As String, lineNo As Integer) As Boolean
        ' Deletes at most one row: the first match for the full file, section and line key. It
        ' returns True only if that row was found, locked and deleted.
        Dim retValue As Boolean = False
        Dim searchVar As String = String.Empty

        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                _dbEngine.SelectTag(_discItems, "FILESECLIN")
                searchVar = _dbEngine.PadSearch(_fileNo, fileNo) & _dbEngine.PadSearch(_section, section) & _dbEngine.PadSearch(_lineNo, lineNo)
                _retCode = _dbEngine.FindDatabase(_discItems, searchVar)
                If _retCode = DbRoutines.RetCode.Success Then
                    If _dbEngine.LockTheRecord(_discItems) Then
                        _dbEngine.DeleteRecord(_discItems)
                        retValue = True
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If Not _discItems = 0 Then
                CloseDatabase()
            End If
        End Try

        Return retValue
    End Function

    ''' <summary>
    ''' Returns all of the Disc Items for a file number.
    ''' </summary>
    ''' <param name="fileNo">File number for which Disc Item records will be retrieved. Reqd.</param>
    ''' <returns>Returns all of the Disc Items for a file number.</returns>
    Public Function GetRecord(fileNo As String) As List(Of welteTix.ccLink.DISCITEM)
        ' Collects every row for the file number, reading them in FILENO tag order. If the table
        ' cannot be opened, or no row matches, the list is empty.
        Dim retList As New List(Of welteTix.ccLink.DISCITEM)
        Dim searchVar As String = String.Empty

        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                ' The search key is just the padded file number. FindDatabase positions on the
                ' first match, and FindDatabaseNext moves on while rows still match.
                _dbEngine.SelectTag(_discItems, "FILENO")
                searchVar = _dbEngine.PadSearch(_fileNo, fileNo)
                _retCode = _dbEngine.FindDatabase(_discItems, searchVar)
                While _retCode = DbRoutines.RetCode.Success
                    Dim discItm = Get_Field_Values()
                    If Not discItm Is Nothing Then
                        retList.Add(discItm)
                    End If
                    _retCode = _dbEngine.FindDatabaseNext(_discItems, searchVar)
                End While
            End If
        Catch ex As Exception
            ' Errors are shown to the user, and whatever rows were collected before the failure
            ' are still returned.
            MsgBox(ex.Message.ToString)
        Finally
            If Not _discItems = 0 Then
                CloseDatabase()
            End If
        End Try

        Return retList
    End Function

    ''' <summary>
    ''' Finds the first row whose FILEDESCKY key matches the padded file number followed by the
    ''' padded description key. It returns Nothing when nothing matches or the open fails.
    ''' </summary>
    Public Function GetRecord(fileNo As String, key As String) As welteTix.ccLink.DISCITEM
        Dim retItem As welteTix.ccLink.DISCITEM = Nothing
        Dim searchVar As String = String.Empty

        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                _dbEngine.SelectTag(_discItems, "FILEDESCKY")
                searchVar = _dbEngine.PadSearch(_fileNo, fileNo) & _dbEngine.PadSearch(_descKey, key)
                _retCode = _dbEngine.FindDatabase(_discItems, searchVar)
                If _retCode = DbRoutines.RetCode.Success Then
                    retItem = Get_Field_Values()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            If Not _discItems = 0 Then
                CloseDatabase()
            End If
        End Try

        Return retItem
    End Function
    ''' <summary>
    ''' Upserts one record by ID: if the ID is found, the row is overwritten; if not, the record is
    ''' added as a new row. It returns True only when the add finishes or the unlock succeeds.
    ''' Errors are rethrown, not shown to the user.
    ''' </summary>
    Public Function UpdateRecord(entItem As ccLink.DISCITEM, fileNo As String) As Boolean
        Dim retValue As Boolean = False

        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                ' A missing, zero or negative ID gets the next ID (last ID tag value plus one),
                ' and this is written back into the caller's record. For example, ID 0 with a last
                ' tag value of 17 becomes 18.
                If (Not entItem.ID.HasValue) OrElse (entItem.ID <= 0) Then
                    entItem.ID = CLng(Val(_dbEngine.GetLastTagValue(_discItems, "ID")) + 1.0)
                End If
                _dbEngine.SelectTag(_discItems, "ID")
                ' The seek is done as an Int32, so an ID too large for Int32 fails the CInt
                ' conversion and throws.
                _retCode = _dbEngine.SeekDatabase(_discItems, CInt(entItem.ID.Value))
                If _retCode <> DbRoutines.RetCode.Success Then
                    _retCode = _dbEngine.AddRecordStart(_discItems)
                    If _retCode = DbRoutines.RetCode.Success Then
                        Set_Field_Values(entItem, fileNo)
                        _retCode = _dbEngine.AddRecordFinish(_discItems)
                        If _retCode = DbRoutines.RetCode.Success Then
                            retValue = True
                        End If
                    End If
                Else
                    ' Existing rows are changed in place while locked. Unlocking is the step that
                    ' decides success, and if the lock fails, nothing is written and the result
                    ' stays False.
                    If _dbEngine.LockTheRecord(_discItems) Then
                        Set_Field_Values(entItem, fileNo)
                        _retCode = _dbEngine.UnlockTheRecord(_discItems)
                        If _retCode = DbRoutines.RetCode.Success Then
                            retValue = True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If Not _discItems = 0 Then
                CloseDatabase()
            End If
        End Try

        Return retValue
    End Function

    ''' <summary>
    ''' Applies the single-record upsert to each item on one open of the table. The result is True
    ''' if any item was added or updated, so one success among failures still returns True. An empty
    ''' list returns False.
    ''' </summary>
    Public Function UpdateRecord(entItems As List(Of welteTix.ccLink.DISCITEM), fileNo As String) As Boolean
        Dim retValue As Boolean = False

        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                ' The tag is selected again for each item because the add path may change the
                ' table's position.
                For Each discItm As ccLink.DISCITEM In entItems
                    If (Not discItm.ID.HasValue) OrElse (discItm.ID <= 0) Then
                        ' Each new ID is read from the ID tag after the previous item was added,
                        ' so several items without IDs get consecutive numbers. For example, with
                        ' a last ID of 5, two such items get 6 and 7.
                        discItm.ID = CLng(Val(_dbEngine.GetLastTagValue(_discItems, "ID")) + 1)
                    End If
                    _dbEngine.SelectTag(_discItems, "ID")
                    _retCode = _dbEngine.SeekDatabase(_discItems, CInt(discItm.ID.Value))
                    If _retCode <> DbRoutines.RetCode.Success Then
                        _retCode = _dbEngine.AddRecordStart(_discItems)
                        If _retCode = DbRoutines.RetCode.Success Then
                            Set_Field_Values(discItm, fileNo)
                            _retCode = _dbEngine.AddRecordFinish(_discItems)
                            If _retCode = DbRoutines.RetCode.Success Then
                                retValue = True
                            End If
                        End If
                    Else
                        If _dbEngine.LockTheRecord(_discItems) Then
                            Set_Field_Values(discItm, fileNo)
                            _retCode = _dbEngine.UnlockTheRecord(_discItems)
                            If _retCode = DbRoutines.RetCode.Success Then
                                retValue = True
                            End If
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            Throw
        Finally
            If Not _discItems = 0 Then
                CloseDatabase()
            End If
        End Try

        Return retValue
    End Function

    ''' <summary>
    ''' Returns the next line number for a fileno/section/
    ''' </summary>
    ''' <param name="fileNo">File number to be searched.</param>
    ''' <param name="section">Disc section</param>
    ''' <returns>Returns the next line no.</returns>
    Public Function GetNextLineNo(fileNo As String, section As String) As Integer
        Dim retValue As Integer = -1
        Dim searchVar As String = String.Empty

        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                ' Records the active tag so it can be selected again after the scan switches to
                ' FILESECLIN.
                Dim wasTagged As Integer = _dbEngine.GetTag(_discItems)
                fileNo = fileNo.ToUpper
                _dbEngine.SelectTag(_discItems, "FILESECLIN")
                searchVar = _dbEngine.PadSearch(_fileNo, fileNo)
                ' The section is searched with the same padded key for both the first search and
                ' each next search, so the scan stops at the first row with a different file or
                ' section.
                _retCode = _dbEngine.FindDatabase(_discItems, searchVar & _dbEngine.PadSearch(_section, section))
                While _retCode = DbRoutines.RetCode.Success
                    retValue = _dbEngine.GetFieldValue_Integer(_lineNo)
                    _retCode = _dbEngine.FindDatabaseNext(_discItems, searchVar & _dbEngine.PadSearch(_section, section))
                End While
                ' The -1 starting value tells "no rows found" apart from a real line number. Line
                ' numbers are therefore assumed never to be -1 in stored rows.
                If retValue = -1 Then
                    retValue = 1
                Else
                    retValue += 1
                End If
                If Not wasTagged = 0 Then
                    _dbEngine.SelectTag(_discItems, wasTagged) ' Leave tag on file as found!! A Pain!
                End If
            End If
        Catch ex As Exception
        Finally
            If Not _discItems = 0 Then
                CloseDatabase()
            End If
        End Try

        Return retValue
    End Function
#End Region

#Region "Private Methods"
    ''' <summary>
    ''' Opens the table and loads the column pointers. It returns False, with _discItems left at 0,
    ''' when the engine returns a zero handle. Every caller closes the table in its Finally block.
    ''' </summary>
    Private Function OpenDatabase() As Boolean
        Dim retValue As Boolean
        _discItems = _dbEngine.OpenDatabase(_dataPath & "DISCITEMS.DBF")
        If _discItems = 0 Then
            ' A failed open closes every database of an engine this class made, not only this table.
            If _ownsEngine Then _dbEngine.CloseDatabasesAll()
            retValue = False
        Else
            ' The pointers are resolved on every open because they belong to the handle just
            ' returned.
            Set_Field_Pointers()
            retValue = True
        End If
        Return retValue
    End Function
    ''' <summary>
    ''' Closes the table only if a handle is held, then sets the handle to zero. This means calling
    ''' it twice is harmless, and later checks of _discItems see the table as closed.
    ''' </summary>
    Private Sub CloseDatabase()
        If Not _discItems = 0 Then
            _dbEngine.CloseDatabase(_discItems)
        End If
        _discItems = 0
    End Sub
    ''' <summary>
    ''' Case-insensitive text flag: only "T" or "t" gives True. Any other string, including an empty
    ''' one, gives False. A Nothing value throws on ToUpper.
    ''' </summary>
    Private Function ConvertToBoolean(value As String) As Boolean
        Dim retValue As Boolean
        If value.ToUpper = "T" Then
            retValue = True
        Else
            retValue = False
        End If
        Return retValue
    End Function
    ''' <summary>
    ''' Integer flag: zero is False, and every other value, including the -1 written for True, is
    ''' True.
    ''' </summary>
    Private Function ConvertToBoolean(value As Int32) As Boolean
        Dim retValue As Boolean
        If value = 0 Then
            retValue = False
        Else
            retValue = True
        End If
        Return retValue
    End Function
#End Region

End Class
