''' <summary>
''' Reads and writes rows of the CRITITEMS.DBF table through a DbRoutines engine, mapping each row
''' to and from a CRITITEM. Each public operation first calls OpenDatabase, which stores the table
''' handle in _critItems and looks up the column pointers. It then selects an index tag, seeks or
''' walks the matching records, and closes the table again through CloseDatabase. The handle,
''' pointer and return-code fields are shared by every method, so one call must finish before the
''' next one uses the same instance. Reads parse non-empty date strings with the invariant culture
''' and map NEW from "T". Writes send dates as MM/dd/yyyy and NEW as "T" or "F", and an item without
''' an ID gets the last ID on the ID tag plus one.
''' </summary>
Public Class CritItemsDAL

    ''' <summary>
    ''' Engine that holds the open table and its current record position; every read, seek, lock and
    ''' write below acts on whatever record it is positioned on.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing

    ''' <summary>
    ''' Table handle returned by the engine's OpenDatabase; 0 means no table is open. The Finally
    ''' blocks test it as a Boolean (nonzero is True), so CloseDatabase runs only when an open
    ''' succeeded.
    ''' </summary>
    Private _critItems As Integer = 0
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' True only when the constructor created the engine itself; OpenDatabase checks it before
    ''' closing every table on the engine.
    ''' </summary>
    Private _ownsEngine As Boolean = False
    ''' <summary>
    ''' Return code of the most recent engine call, compared against DbRoutines.RetCode.Success.
    ''' AddRecord hands it back to the caller as its result.
    ''' </summary>
    Private _retCode As Short = 0
    ''' <summary>
    ''' This field and the ones after it are column pointers that Set_Field_Pointers fills on each
    ''' open. The GetFieldValue and SetFieldValue calls take them in place of column names, so they
    ''' are only meaningful while _critItems is open.
    ''' </summary>
    Private _fileNo As Integer = 0
    Private _type As Integer = 0
    Private _orderDate As Integer = 0
    Private _critdate As Integer = 0
    Private _recvdDate As Integer = 0
    Private _toCode As Integer = 0
    Private _nameAddrx As Integer = 0
    Private _contact As Integer = 0
    Private _notes As Integer = 0
    Private _polLoanNo As Integer = 0
    Private _expMtgDate As Integer = 0
    Private _bookNo As Integer = 0
    Private _pageNo As Integer = 0
    Private _zone As Integer = 0
    ''' <summary>
    ''' Pointer to the NEW column, which holds "T" or "F" rather than a Boolean.
    ''' </summary>
    Private _New As Integer = 0
    Private _coverage As Integer = 0
    Private _premium As Integer = 0
    Private _id As Integer = 0
    Private _OrderId As Integer = 0

    ''' <summary>
    ''' A Nothing engine gets a private DbRoutines. Only that one is closed whole by
    ''' CloseDatabasesAll in OpenDatabase; a shared engine is left as it is.
    ''' </summary>
    Public Sub New(dataPath As String, dbEngine As DbRoutines)
        ' The path is joined directly to the file name in OpenDatabase, so it must end with a
        ' separator: "data\" opens "data\CRITITEMS.DBF", while "data" would open
        ' "dataCRITITEMS.DBF".
        _dataPath = dataPath
        If dbEngine Is Nothing Then
            _dbEngine = New DbRoutines
            _ownsEngine = True
        Else
            _dbEngine = dbEngine
        End If
    End Sub

    ''' <summary>
    ''' Builds an empty item. Dates are Nothing, so Set_Field_Values skips writing them. ID is -1,
    ''' which the add and update methods treat as "no ID yet" because they assign a new one whenever
    ''' ID &lt;= 0.
    ''' </summary>
    Public Function Initialize_Field_Values() As ccLink.CRITITEM

        Return New ccLink.CRITITEM() With {
            .TYPE = String.Empty,
            .ORDERDATE = Nothing,
            .CRITDATE = Nothing,
            .RECVDDATE = Nothing,
            .TOCODE = String.Empty,
            .NAMEADDRX = String.Empty,
            .CONTACT = String.Empty,
            .NOTES = String.Empty,
            .POLLOANNO = String.Empty,
            .EXPMTGDATE = Nothing,
            .BOOKNO = String.Empty,
            .PAGENO = String.Empty,
            .ZONE = String.Empty,
            .[NEW] = False,
            .COVERAGE = 0,
            .PREMIUM = 0,
            .ID = -1,
            .OrderID = 0
        }

    End Function

    ''' <summary>
    ''' Resolves each column by name against the handle in _critItems, so it must run after the
    ''' table is opened; OpenDatabase calls it on every open. Any exception from a lookup passes
    ''' unchanged to OpenDatabase's caller.
    ''' </summary>
    Private Sub Set_Field_Pointers()

        Try
            _fileNo = _dbEngine.GetFieldPointer(_critItems, "FILENO")
            _type = _dbEngine.GetFieldPointer(_critItems, "TYPE")
            _orderDate = _dbEngine.GetFieldPointer(_critItems, "ORDERDATE")
            _critdate = _dbEngine.GetFieldPointer(_critItems, "CRITDATE")
            _recvdDate = _dbEngine.GetFieldPointer(_critItems, "RECVDDATE")
            _toCode = _dbEngine.GetFieldPointer(_critItems, "TOCODE")
            _nameAddrx = _dbEngine.GetFieldPointer(_critItems, "NAMEADDRX")
            _contact = _dbEngine.GetFieldPointer(_critItems, "CONTACT")
            _notes = _dbEngine.GetFieldPointer(_critItems, "NOTES")
            _polLoanNo = _dbEngine.GetFieldPointer(_critItems, "POLLOANNO")
            _expMtgDate = _dbEngine.GetFieldPointer(_critItems, "EXPMTGDATE")
            _bookNo = _dbEngine.GetFieldPointer(_critItems, "BOOKNO")
            _pageNo = _dbEngine.GetFieldPointer(_critItems, "PAGENO")
            _zone = _dbEngine.GetFieldPointer(_critItems, "ZONE")
            _New = _dbEngine.GetFieldPointer(_critItems, "NEW")
            _coverage = _dbEngine.GetFieldPointer(_critItems, "COVERAGE")
            _premium = _dbEngine.GetFieldPointer(_critItems, "PREMIUM")
            _id = _dbEngine.GetFieldPointer(_critItems, "ID")
            _OrderId = _dbEngine.GetFieldPointer(_critItems, "ORDERID")
        Catch ex As Exception
            Throw
        End Try


    End Sub

    ''' <summary>
    ''' Reads whatever record the engine is positioned on. A read error shows a message box and
    ''' is then passed on to the caller, so no partly read item is returned.
    ''' FILENO, RECORDID, ISCRITICAL and the date strings are never filled here.
    ''' </summary>
    Private Function Get_Field_Values() As ccLink.CRITITEM
        ' Starting from the defaults means a blank date column leaves its property as Nothing
        ' instead of a parsed value.
        Dim returnValue As ccLink.CRITITEM = Me.Initialize_Field_Values

        Try

            With returnValue
                .TYPE = _dbEngine.GetFieldValue_String(_type)
                ' The engine returns dates as strings, and an empty string means a blank date. Any
                ' other string is parsed with the invariant culture, so the result does not depend
                ' on the machine's regional settings. A string that cannot be parsed throws into
                ' the Catch below.
                Dim dateString As String = _dbEngine.GetFieldValue_Date(_orderDate)
                If dateString <> String.Empty Then
                    .ORDERDATE = Date.Parse(dateString, Globalization.CultureInfo.InvariantCulture)
                End If
                dateString = _dbEngine.GetFieldValue_Date(_critdate)
                If dateString <> String.Empty Then
                    .CRITDATE = Date.Parse(dateString, Globalization.CultureInfo.InvariantCulture)
                End If
                dateString = _dbEngine.GetFieldValue_Date(_recvdDate)
                If dateString <> String.Empty Then
                    .RECVDDATE = Date.Parse(dateString, Globalization.CultureInfo.InvariantCulture)
                End If
                .TOCODE = _dbEngine.GetFieldValue_String(_toCode)
                .NAMEADDRX = _dbEngine.GetFieldValue_String(_nameAddrx)
                .CONTACT = _dbEngine.GetFieldValue_String(_contact)
                .NOTES = _dbEngine.GetFieldValue_Memo(_notes)
                .POLLOANNO = _dbEngine.GetFieldValue_String(_polLoanNo)
                dateString = _dbEngine.GetFieldValue_Date(_expMtgDate)
                If dateString <> String.Empty Then
                    .EXPMTGDATE = Date.Parse(dateString, Globalization.CultureInfo.InvariantCulture)
                End If
                .BOOKNO = _dbEngine.GetFieldValue_String(_bookNo)
                .PAGENO = _dbEngine.GetFieldValue_String(_pageNo)
                .ZONE = _dbEngine.GetFieldValue_String(_zone)
                ' ConvertToBoolean gives True only for "T", so a blank or any other value in the
                ' column reads as False.
                .[NEW] = ConvertToBoolean(_dbEngine.GetFieldValue_String(_New))
                .COVERAGE = _dbEngine.GetFieldValue_Double(_coverage)
                .PREMIUM = _dbEngine.GetFieldValue_Double(_premium)
                .ID = _dbEngine.GetFieldValue_Integer(_id)
                .OrderID = _dbEngine.GetFieldValue_String(_OrderId)
            End With

        Catch ex As Exception
            ' Shows the inner exception when there is one, because that is usually the engine's
            ' own error, and then rethrows.
            MsgBox(If(ex.InnerException, ex).ToString)
            Throw
        End Try

        Return returnValue
    End Function
    ''' <summary>
    ''' Returns every record whose FILETYPE key matches the given file number. Unlike
    ''' GetRecord(fileNo), it fills each item directly, including FILENO, RECORDID, ISCRITICAL and
    ''' the MM/dd/yyyy display strings. The result is an empty list when the table cannot be opened
    ''' or nothing matches.
    ''' </summary>
    Public Function Get_Field_Values(fileNo As String) As List(Of CRITITEM)

        Dim listValues As New List(Of CRITITEM)

        Try
            ' Set_Field_Values stores FILENO in upper case, so the search key is upper-cased to
            ' match. A Nothing fileNo throws here, before the table is opened.
            fileNo = fileNo.ToUpper

            If OpenDatabase() Then
                ' FindDatabase searches on the currently selected tag, so the tag must be chosen
                ' first. PadSearch builds the key from the FILENO column and the number.
                _dbEngine.SelectTag(_critItems, "FILETYPE")
                Dim tag As String = _dbEngine.PadSearch(_fileNo, fileNo)
                _retCode = _dbEngine.FindDatabase(_critItems, tag)
                If _retCode = DbRoutines.RetCode.Success Then
                    listValues = New List(Of CRITITEM)
                End If
                Do While _retCode = DbRoutines.RetCode.Success
                    Dim item As New CRITITEM

                    With item

                        .CRITDATESTRING = String.Empty
                        .FILENO = _dbEngine.GetFieldValue_String(_fileNo)
                        .TYPE = _dbEngine.GetFieldValue_String(_type)
                        .ISCRITICAL = False
                        .ORDERDATESTRING = String.Empty
                        ' A fresh Guid is made on every read, so the same row gets a different
                        ' RECORDID on each call; it cannot be used to match rows across reads.
                        .RECORDID = Guid.NewGuid
                        .RECVDDATESTRING = String.Empty

                        Dim dateString As String = _dbEngine.GetFieldValue_Date(_orderDate)

                        If dateString <> String.Empty Then .ORDERDATE = Date.Parse(dateString, Globalization.CultureInfo.InvariantCulture)
                        dateString = _dbEngine.GetFieldValue_Date(_critdate)
                        If dateString <> String.Empty Then .CRITDATE = Date.Parse(dateString, Globalization.CultureInfo.InvariantCulture)
                        dateString = _dbEngine.GetFieldValue_Date(_recvdDate)
                        If dateString <> String.Empty Then .RECVDDATE = Date.Parse(dateString, Globalization.CultureInfo.InvariantCulture)

                        .TOCODE = _dbEngine.GetFieldValue_String(_toCode)
                        .NAMEADDRX = _dbEngine.GetFieldValue_String(_nameAddrx)
                        .CONTACT = _dbEngine.GetFieldValue_String(_contact)
                        .NOTES = _dbEngine.GetFieldValue_Memo(_notes)

                        .POLLOANNO = _dbEngine.GetFieldValue_String(_polLoanNo)
                        dateString = _dbEngine.GetFieldValue_Date(_expMtgDate)
                        If dateString <> String.Empty Then .EXPMTGDATE = Date.Parse(dateString, Globalization.CultureInfo.InvariantCulture)

                        .BOOKNO = _dbEngine.GetFieldValue_String(_bookNo)
                        .PAGENO = _dbEngine.GetFieldValue_String(_pageNo)
                        .ZONE = _dbEngine.GetFieldValue_String(_zone)
                        .[NEW] = ConvertToBoolean(_dbEngine.GetFieldValue_String(_New))
                        .COVERAGE = CDec(_dbEngine.GetFieldValue_Double(_coverage))
                        .PREMIUM = CDec(_dbEngine.GetFieldValue_Double(_premium))
                        .ID = _dbEngine.GetFieldValue_Integer(_id)
                        .OrderID = _dbEngine.GetFieldValue_String(_OrderId)

                        ' Display strings are month first and zero padded with a four-digit year;
                        ' a missing date leaves the string empty.
                        If .CRITDATE.HasValue AndAlso IsDate(item.CRITDATE) Then
                            .CRITDATESTRING = .CRITDATE.Value.ToString("MM/dd/yyyy")
                        End If

                        ' CRITDATESTRING is non-empty only when CRITDATE has a value, so the
                        ' subtraction below never sees a missing date.
                        If item.CRITDATESTRING <> String.Empty Then
                            ' TimeSpan.Days truncates toward zero. A CRITDATE at midnight today,
                            ' or at midnight tomorrow (about -0.4 days, which becomes 0), gives
                            ' Days = 0 and is marked critical. A CRITDATE two days ahead gives -1
                            ' and is not marked.
                            If Now.Subtract(item.CRITDATE).Days >= 0 Then
                                item.ISCRITICAL = True
                            End If
                        End If

                        If item.ORDERDATE.HasValue AndAlso IsDate(item.ORDERDATE) Then
                            .ORDERDATESTRING = item.ORDERDATE.Value.ToString("MM/dd/yyyy")
                        End If

                        If .RECVDDATE.HasValue AndAlso IsDate(item.RECVDDATE) Then
                            .RECVDDATESTRING = .RECVDDATE.Value.ToString("MM/dd/yyyy")
                        End If

                        listValues.Add(item)
                    End With

                    ' Continues with the same key from the current position; the loop ends at the
                    ' first return code that is not Success.
                    _retCode = _dbEngine.FindDatabaseNext(_critItems, tag)
                Loop

            End If

        Catch ex As Exception
            Throw
        Finally
            ' OpenDatabase leaves the handle at 0 when it fails, so this check skips closing a
            ' table that never opened.
            If _critItems Then
                CloseDatabase()
            End If
        End Try

        Return listValues

    End Function

    ''' <summary>
    ''' Lists the records whose RECVDDATE key is eight spaces, meaning the received date is blank.
    ''' Records flagged as deleted are skipped. Each item is built the same way as in
    ''' Get_Field_Values(fileNo), including ISCRITICAL and the display strings.
    ''' </summary>
    Public Function Get_Field_Values_Open(dataPath As String) As List(Of CRITITEM)
        Me.OpenDatabase()
        Dim dateString As String
        Dim critItemList As New List(Of CRITITEM)
        Try

            _dbEngine.SelectTag(_critItems, "RECVDDATE")
            ' Eight spaces is the key for a blank value on the RECVDDATE tag, and FindDatabaseNext
            ' below must use the same key.
            _retCode = _dbEngine.FindDatabase(_critItems, "        ")
            Do While _retCode = DbRoutines.RetCode.Success
                If Not _dbEngine.IsRecordDeleted(_critItems) Then
                    Dim item As New CRITITEM
                    With item
                        .CRITDATESTRING = String.Empty
                        .FILENO = _dbEngine.GetFieldValue_String(_fileNo)
                        .TYPE = _dbEngine.GetFieldValue_String(_type)
                        .ISCRITICAL = False
                        .ORDERDATESTRING = String.Empty
                        .RECORDID = Guid.NewGuid
                        .RECVDDATESTRING = String.Empty
                        dateString = _dbEngine.GetFieldValue_Date(_orderDate)
                        If dateString <> String.Empty Then .ORDERDATE = Date.Parse(dateString, Globalization.CultureInfo.InvariantCulture)
                        dateString = _dbEngine.GetFieldValue_Date(_critdate)
                        If dateString <> String.Empty Then .CRITDATE = Date.Parse(dateString, Globalization.CultureInfo.InvariantCulture)
                        dateString = _dbEngine.GetFieldValue_Date(_recvdDate)
                        If dateString <> String.Empty Then .RECVDDATE = Date.Parse(dateString, Globalization.CultureInfo.InvariantCulture)
                        .TOCODE = _dbEngine.GetFieldValue_String(_toCode)
                        .NAMEADDRX = _dbEngine.GetFieldValue_String(_nameAddrx)
                        .CONTACT = _dbEngine.GetFieldValue_String(_contact)
                        .NOTES = _dbEngine.GetFieldValue_Memo(_notes)

                        .POLLOANNO = _dbEngine.GetFieldValue_String(_polLoanNo)
                        dateString = _dbEngine.GetFieldValue_Date(_expMtgDate)
                        If dateString <> String.Empty Then .EXPMTGDATE = Date.Parse(dateString, Globalization.CultureInfo.InvariantCulture)
                        .BOOKNO = _dbEngine.GetFieldValue_String(_bookNo)
                        .PAGENO = _dbEngine.GetFieldValue_String(_pageNo)
                        .ZONE = _dbEngine.GetFieldValue_String(_zone)
                        .[NEW] = ConvertToBoolean(_dbEngine.GetFieldValue_String(_New))
                        .COVERAGE = CDec(_dbEngine.GetFieldValue_Double(_coverage))
                        .PREMIUM = CDec(_dbEngine.GetFieldValue_Double(_premium))
                        .ID = _dbEngine.GetFieldValue_Integer(_id)
                        .OrderID = _dbEngine.GetFieldValue_String(_OrderId)

                        If .CRITDATE.HasValue AndAlso IsDate(item.CRITDATE) Then
                            .CRITDATESTRING = .CRITDATE.Value.ToString("MM/dd/yyyy")
                        End If

                        If item.CRITDATESTRING <> String.Empty Then
                            If Now.Subtract(item.CRITDATE).Days >= 0 Then
                                item.ISCRITICAL = True
                            End If
                        End If

                        If item.ORDERDATE.HasValue AndAlso IsDate(item.ORDERDATE) Then
                            .ORDERDATESTRING = item.ORDERDATE.Value.ToString("MM/dd/yyyy")
                        End If

                        If .RECVDDATE.HasValue AndAlso IsDate(item.RECVDDATE) Then
                            .RECVDDATESTRING = .RECVDDATE.Value.ToString("MM/dd/yyyy")
                        End If
                        critItemList.Add(item)
                    End With

                End If
                _retCode = _dbEngine.FindDatabaseNext(_critItems, "        ")
            Loop

        Catch ex As Exception
            Throw
        Finally
            ' Closes without checking the handle; CloseDatabase checks the handle itself, so this
            ' is harmless when nothing is open.
            CloseDatabase()
        End Try

        Return critItemList
    End Function
    ''' <summary>
    ''' Saves each item as an upsert. An item with no ID gets a new one. The item is then sought on
    ''' the ID tag: if it is missing a new record is appended, and if it exists it is locked,
    ''' overwritten and unlocked. The result is True when at least one item was saved, because
    ''' success is never set back to False; it is not proof that every item was saved.
    ''' </summary>
    Public Function UpdateRecord(entItems As List(Of CRITITEM), fileNo As String) As Boolean
        Dim success As Boolean = False

        Try
            fileNo = fileNo.ToUpper

            If OpenDatabase() Then
                For Each entItem As CRITITEM In entItems
                    If (entItem.ID Is Nothing OrElse entItem.ID <= 0) Then
                        ' Val of the last value on the ID tag plus one, e.g. a last ID of 41 gives
                        ' 42. Val returns 0 for an empty or non-numeric string, so the first ID in
                        ' an empty table is 1. This runs again for each item, after any earlier
                        ' append.
                        entItem.ID = Val(_dbEngine.GetLastTagValue(_critItems, "ID")) + 1
                    End If
                    _dbEngine.SelectTag(_critItems, "ID")
                    ' Any return code other than Success is treated as "not found" and leads to an
                    ' append.
                    _retCode = _dbEngine.SeekDatabase(_critItems, entItem.ID)
                    If _retCode <> DbRoutines.RetCode.Success Then
                        _retCode = _dbEngine.AddRecordStart(_critItems)
                        If _retCode = DbRoutines.RetCode.Success Then
                            Set_Field_Values(entItem, fileNo)
                            _retCode = _dbEngine.AddRecordFinish(_critItems)
                            If _retCode = DbRoutines.RetCode.Success Then
                                success = True
                            End If
                        End If
                    Else
                        ' An existing record is written only while it is locked. If the lock
                        ' fails, the item is skipped without an error.
                        If _dbEngine.LockTheRecord(_critItems) Then
                            Set_Field_Values(entItem, fileNo)
                            ' Whether the item counts as saved is judged by the unlock's return
                            ' code.
                            _retCode = _dbEngine.UnlockTheRecord(_critItems)
                            If _retCode = DbRoutines.RetCode.Success Then
                                success = True
                            End If
                        End If
                    End If
                Next

            End If

        Catch ex As Exception

            Throw

        Finally

            If _critItems Then
                CloseDatabase()
            End If

        End Try

        Return success

    End Function
    ''' <summary>
    ''' Does the same upsert as the list overload for a single item. Here the result tells whether
    ''' this one item was added or updated.
    ''' </summary>
    Public Function UpdateRecord(entItem As CRITITEM, fileNo As String) As Boolean
        Dim success As Boolean = False

        Try
            fileNo = fileNo.ToUpper

            If OpenDatabase() Then
                If (entItem.ID Is Nothing OrElse entItem.ID <= 0) Then
                    entItem.ID = Val(_dbEngine.GetLastTagValue(_critItems, "ID")) + 1
                End If
                _dbEngine.SelectTag(_critItems, "ID")
                _retCode = _dbEngine.SeekDatabase(_critItems, entItem.ID)
                If _retCode <> DbRoutines.RetCode.Success Then
                    _retCode = _dbEngine.AddRecordStart(_critItems)
                    If _retCode = DbRoutines.RetCode.Success Then
                        Set_Field_Values(entItem, fileNo)
                        _retCode = _dbEngine.AddRecordFinish(_critItems)
                        If _retCode = DbRoutines.RetCode.Success Then
                            success = True
                        End If
                    End If
                Else
                    If _dbEngine.LockTheRecord(_critItems) Then
                        Set_Field_Values(entItem, fileNo)
                        _retCode = _dbEngine.UnlockTheRecord(_critItems)
                        If _retCode = DbRoutines.RetCode.Success Then
                            success = True
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            Throw
        Finally
            If _critItems Then
                CloseDatabase()
            End If

        End Try

        Return success
    End Function
    ''' <summary>
    ''' Writes the item into the current record buffer, so the caller must first start an append
    ''' with AddRecordStart or lock a record it has positioned on. FILENO is written only when
    ''' fileNo is not empty, so an empty value keeps the stored number on an update. ID, dates,
    ''' COVERAGE and PREMIUM are skipped when Nothing, which leaves the stored values in place
    ''' rather than clearing them. Text columns are always written.
    ''' </summary>
    Private Sub Set_Field_Values(entCritItem As ccLink.CRITITEM, fileNo As String)
        Try
            fileNo = fileNo.ToUpper

            If fileNo <> String.Empty Then
                _dbEngine.SetFieldValue(_fileNo, fileNo)
            End If

            _dbEngine.SetFieldValue(_type, entCritItem.TYPE)
            _dbEngine.SetFieldValue(_nameAddrx, entCritItem.NAMEADDRX)
            If entCritItem.ID IsNot Nothing Then _dbEngine.SetFieldValue(_id, entCritItem.ID)
            _dbEngine.SetFieldValue(_notes, entCritItem.NOTES, DbRoutines.GetStringMethodTypes.MemoType)

            ' Each date is sent as an MM/dd/yyyy string and flagged as DateType, so the engine
            ' converts it into the date column.
            If entCritItem.ORDERDATE IsNot Nothing Then _dbEngine.SetFieldValue(_orderDate, entCritItem.ORDERDATE.Value.ToString("MM/dd/yyyy"), DbRoutines.GetStringMethodTypes.DateType)

            If entCritItem.CRITDATE IsNot Nothing Then _dbEngine.SetFieldValue(_critdate, entCritItem.CRITDATE.Value.ToString("MM/dd/yyyy"), DbRoutines.GetStringMethodTypes.DateType)

            If entCritItem.RECVDDATE IsNot Nothing Then _dbEngine.SetFieldValue(_recvdDate, entCritItem.RECVDDATE.Value.ToString("MM/dd/yyyy"), DbRoutines.GetStringMethodTypes.DateType)

            _dbEngine.SetFieldValue(_toCode, entCritItem.TOCODE)
            _dbEngine.SetFieldValue(_contact, entCritItem.CONTACT)
            _dbEngine.SetFieldValue(_polLoanNo, entCritItem.POLLOANNO)

            If entCritItem.EXPMTGDATE IsNot Nothing Then _dbEngine.SetFieldValue(_expMtgDate, entCritItem.EXPMTGDATE.Value.ToString("MM/dd/yyyy"), DbRoutines.GetStringMethodTypes.DateType)

            _dbEngine.SetFieldValue(_bookNo, entCritItem.BOOKNO)
            _dbEngine.SetFieldValue(_pageNo, entCritItem.PAGENO)
            _dbEngine.SetFieldValue(_zone, entCritItem.ZONE)

            ' NEW is always written: only an explicit True gives "T", while Nothing or False gives
            ' "F".
            If entCritItem.[NEW] IsNot Nothing AndAlso entCritItem.[NEW] = True Then
                _dbEngine.SetFieldValue(_New, "T")
            Else
                _dbEngine.SetFieldValue(_New, "F")
            End If
            If entCritItem.COVERAGE IsNot Nothing Then _dbEngine.SetFieldValue(_coverage, entCritItem.COVERAGE)
            If entCritItem.PREMIUM IsNot Nothing Then _dbEngine.SetFieldValue(_premium, entCritItem.PREMIUM)
            _dbEngine.SetFieldValue(_OrderId, entCritItem.OrderID)

        Catch ex As Exception
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Writes the same columns, under the same rules, for a CRITITEM argument.
    ''' </summary>
    Private Sub Set_Field_Values(entCritItem As CRITITEM, fileNo As String)
        Try

            fileNo = fileNo.ToUpper
            If fileNo <> String.Empty Then
                _dbEngine.SetFieldValue(_fileNo, fileNo)
            End If

            _dbEngine.SetFieldValue(_type, entCritItem.TYPE)
            _dbEngine.SetFieldValue(_nameAddrx, entCritItem.NAMEADDRX)

            If entCritItem.ID IsNot Nothing Then _dbEngine.SetFieldValue(_id, entCritItem.ID)
            _dbEngine.SetFieldValue(_notes, entCritItem.NOTES, DbRoutines.GetStringMethodTypes.MemoType)

            If entCritItem.ORDERDATE IsNot Nothing Then _dbEngine.SetFieldValue(_orderDate, entCritItem.ORDERDATE.Value.ToString("MM/dd/yyyy"), DbRoutines.GetStringMethodTypes.DateType)

            If entCritItem.CRITDATE IsNot Nothing Then _dbEngine.SetFieldValue(_critdate, entCritItem.CRITDATE.Value.ToString("MM/dd/yyyy"), DbRoutines.GetStringMethodTypes.DateType)

            If entCritItem.RECVDDATE IsNot Nothing Then _dbEngine.SetFieldValue(_recvdDate, entCritItem.RECVDDATE.Value.ToString("MM/dd/yyyy"), DbRoutines.GetStringMethodTypes.DateType)

            _dbEngine.SetFieldValue(_toCode, entCritItem.TOCODE)
            _dbEngine.SetFieldValue(_contact, entCritItem.CONTACT)
            _dbEngine.SetFieldValue(_polLoanNo, entCritItem.POLLOANNO)

            If entCritItem.EXPMTGDATE IsNot Nothing Then _dbEngine.SetFieldValue(_expMtgDate, entCritItem.EXPMTGDATE.Value.ToString("MM/dd/yyyy"), DbRoutines.GetStringMethodTypes.DateType)

            _dbEngine.SetFieldValue(_bookNo, entCritItem.BOOKNO)
            _dbEngine.SetFieldValue(_pageNo, entCritItem.PAGENO)
            _dbEngine.SetFieldValue(_zone, entCritItem.ZONE)

            If entCritItem.[NEW] IsNot Nothing AndAlso entCritItem.[NEW] = True Then
                _dbEngine.SetFieldValue(_New, "T")
            Else
                _dbEngine.SetFieldValue(_New, "F")
            End If
            If entCritItem.COVERAGE IsNot Nothing Then _dbEngine.SetFieldValue(_coverage, entCritItem.COVERAGE)
            If entCritItem.PREMIUM IsNot Nothing Then _dbEngine.SetFieldValue(_premium, entCritItem.PREMIUM)
            _dbEngine.SetFieldValue(_OrderId, entCritItem.OrderID)

        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Appends one record without first seeking its ID. It returns the code of the last engine
    ''' step: AddRecordStart's if that failed, otherwise AddRecordFinish's. It returns -1 when the
    ''' table cannot be opened.
    ''' </summary>
    Friend Function AddRecord(entItem As ccLink.CRITITEM, fileNo As String) As Integer

        fileNo = fileNo.ToUpper
        If OpenDatabase() Then
            If (entItem.ID Is Nothing OrElse entItem.ID <= 0) Then
                ' New IDs are assigned the same way as in UpdateRecord: the last ID on the ID tag
                ' plus one.
                entItem.ID = Val(_dbEngine.GetLastTagValue(_critItems, "ID")) + 1
            End If
            _retCode = _dbEngine.AddRecordStart(_critItems)

            If _retCode = DbRoutines.RetCode.Success Then
                Set_Field_Values(entItem, fileNo)
                _retCode = _dbEngine.AddRecordFinish(_critItems)
            End If
            CloseDatabase()
        Else
            _retCode = -1
        End If

        Return _retCode

    End Function
    ''' <summary>
    ''' Appends each item in turn and returns only the code of the last item's final step, so an
    ''' earlier item's failure is not reported. With an empty list it returns _retCode unchanged
    ''' from the previous operation on this instance.
    ''' </summary>
    Friend Function AddRecord(entItems As List(Of ccLink.CRITITEM), fileNo As String) As Integer

        fileNo = fileNo.ToUpper
        If OpenDatabase() Then

            For Each entItem As ccLink.CRITITEM In entItems
                If (entItem.ID Is Nothing OrElse entItem.ID <= 0) Then
                    entItem.ID = Val(_dbEngine.GetLastTagValue(_critItems, "ID")) + 1
                End If
                _retCode = _dbEngine.AddRecordStart(_critItems)

                If _retCode = DbRoutines.RetCode.Success Then
                    Set_Field_Values(entItem, fileNo)
                    _retCode = _dbEngine.AddRecordFinish(_critItems)
                End If
            Next
            CloseDatabase()
        Else
            _retCode = -1
        End If

        Return _retCode

    End Function

    ''' <summary>
    ''' Finds the first record with this ID on the ID tag and deletes it once it is locked. It
    ''' returns True as soon as the delete is issued, and False when the record is missing, the lock
    ''' fails or the table cannot be opened.
    ''' </summary>
    Public Function DeleteRecord(id As Long) As Boolean
        Dim success As Boolean = False
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_critItems, "ID")
                _retCode = _dbEngine.FindDatabase(_critItems, id)
                If _retCode = DbRoutines.RetCode.Success Then
                    If _dbEngine.LockTheRecord(_critItems) Then
                        _dbEngine.DeleteRecord(_critItems)
                        success = True
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _critItems Then
                CloseDatabase()
            End If
        End Try
        Return success
    End Function
    ''' <summary>
    ''' Deletes every record matching the file number that can be locked; records that fail to lock
    ''' stay in place. It returns True if at least one delete was issued and False when nothing
    ''' matched.
    ''' </summary>
    Public Function DeleteRecord(fileNo As String) As Boolean
        Dim success As Boolean = False
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                _dbEngine.SelectTag(_critItems, "FILETYPE")
                Dim tag As String = _dbEngine.PadSearch(_fileNo, fileNo)
                _retCode = _dbEngine.FindDatabase(_critItems, tag)
                Do While _retCode = DbRoutines.RetCode.Success
                    If _dbEngine.LockTheRecord(_critItems) Then
                        _dbEngine.DeleteRecord(_critItems)
                        success = True
                    End If

                    ' Searches onward with the same key after each delete, so every match is
                    ' visited.
                    _retCode = _dbEngine.FindDatabaseNext(_critItems, tag)
                Loop

            End If
        Catch ex As Exception
            Throw
        Finally
            If _critItems Then
                CloseDatabase()
            End If
        End Try
        Return success
    End Function
    ''' <summary>
    ''' Returns the first record with this ID, read by the private Get_Field_Values. It returns
    ''' Nothing when there is no match or the table cannot be opened.
    ''' </summary>
    Public Function GetRecord(id As Long) As ccLink.CRITITEM
        Dim returnValue As ccLink.CRITITEM = Nothing
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_critItems, "ID")
                _retCode = _dbEngine.FindDatabase(_critItems, id)
                If _retCode = DbRoutines.RetCode.Success Then
                    returnValue = Get_Field_Values()
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _critItems Then
                CloseDatabase()
            End If
        End Try
        Return returnValue
    End Function
    ''' <summary>
    ''' Walks the same FILETYPE matches as Get_Field_Values(fileNo) but reads each one with the
    ''' private reader. The result is an empty list when nothing matches.
    ''' </summary>
    Public Function GetRecord(fileNo As String) As List(Of ccLink.CRITITEM)

        Dim returnValue As List(Of ccLink.CRITITEM) = New List(Of ccLink.CRITITEM)

        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                _dbEngine.SelectTag(_critItems, "FILETYPE")
                Dim tag As String = _dbEngine.PadSearch(_fileNo, fileNo)
                _retCode = _dbEngine.FindDatabase(_critItems, tag)
                If _retCode = DbRoutines.RetCode.Success Then
                    returnValue = New List(Of ccLink.CRITITEM)
                End If
                Do While _retCode = DbRoutines.RetCode.Success

                    ' A read error in the private reader shows a message box and rethrows, so one
                    ' bad row ends the whole walk.
                    Dim item As ccLink.CRITITEM = Get_Field_Values()
                    If item IsNot Nothing Then returnValue.Add(item)

                    _retCode = _dbEngine.FindDatabaseNext(_critItems, tag)
                Loop

            End If

        Catch ex As Exception
            Throw
        Finally
            If _critItems Then
                CloseDatabase()
            End If
        End Try

        Return returnValue
    End Function
    ''' <summary>
    ''' Walks the blank-received-date records like Get_Field_Values_Open, skipping deleted ones, but
    ''' reads each with the private reader. It closes the table only if it was opened.
    ''' </summary>
    Public Function GetRecordOpen() As List(Of ccLink.CRITITEM)
        Dim critItemList As New List(Of ccLink.CRITITEM)
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_critItems, "RECVDDATE")
                _retCode = _dbEngine.FindDatabase(_critItems, "        ")
                If _retCode = DbRoutines.RetCode.Success Then
                    critItemList = New List(Of ccLink.CRITITEM)
                End If
                Do While _retCode = DbRoutines.RetCode.Success

                    If Not _dbEngine.IsRecordDeleted(_critItems) Then
                        Dim item As ccLink.CRITITEM = Get_Field_Values()
                        If item IsNot Nothing Then critItemList.Add(item)
                    End If

                    _retCode = _dbEngine.FindDatabaseNext(_critItems, "        ")
                Loop

            End If
        Catch ex As Exception
            Throw
        Finally
            If _critItems Then
                CloseDatabase()
            End If
        End Try
        Return critItemList

    End Function

    ''' <summary>
    ''' Searches the ORDERID tag for the given value and returns the first match, or Nothing when
    ''' there is none.
    ''' </summary>
    Public Function GetRecordByOrderId(orderId As Long) As ccLink.CRITITEM
        Dim returnValue As ccLink.CRITITEM = Nothing
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_critItems, "ORDERID")
                _retCode = _dbEngine.FindDatabase(_critItems, orderId)
                If _retCode = DbRoutines.RetCode.Success Then
                    returnValue = Get_Field_Values()
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _critItems Then
                CloseDatabase()
            End If
        End Try
        Return returnValue
    End Function
    ''' <summary>
    ''' Upserts a single ccLink.CRITITEM by ID, with the same add-or-lock-and-overwrite steps as the
    ''' other UpdateRecord overloads.
    ''' </summary>
    Public Function UpdateRecord(entItem As ccLink.CRITITEM, fileNo As String) As Boolean
        Dim success As Boolean = False

        Try
            fileNo = fileNo.ToUpper

            If OpenDatabase() Then
                If (entItem.ID Is Nothing OrElse entItem.ID <= 0) Then
                    entItem.ID = Val(_dbEngine.GetLastTagValue(_critItems, "ID")) + 1
                End If
                _dbEngine.SelectTag(_critItems, "ID")
                _retCode = _dbEngine.SeekDatabase(_critItems, entItem.ID)
                If _retCode <> DbRoutines.RetCode.Success Then
                    _retCode = _dbEngine.AddRecordStart(_critItems)
                    If _retCode = DbRoutines.RetCode.Success Then
                        Set_Field_Values(entItem, fileNo)
                        _retCode = _dbEngine.AddRecordFinish(_critItems)
                        If _retCode = DbRoutines.RetCode.Success Then
                            success = True
                        End If
                    End If
                Else
                    If _dbEngine.LockTheRecord(_critItems) Then
                        Set_Field_Values(entItem, fileNo)
                        _retCode = _dbEngine.UnlockTheRecord(_critItems)
                        If _retCode = DbRoutines.RetCode.Success Then
                            success = True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _critItems Then
                CloseDatabase()
            End If
        End Try

        Return success

    End Function
    ''' <summary>
    ''' Upserts each ccLink.CRITITEM in turn. It returns True if any one of them was saved.
    ''' </summary>
    Public Function UpdateRecord(entItems As List(Of ccLink.CRITITEM), fileNo As String) As Boolean
        Dim success As Boolean = False
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then

                For Each entItem As ccLink.CRITITEM In entItems
                    If (entItem.ID Is Nothing OrElse entItem.ID <= 0) Then
                        entItem.ID = Val(_dbEngine.GetLastTagValue(_critItems, "ID")) + 1
                    End If

                    _dbEngine.SelectTag(_critItems, "ID")
                    _retCode = _dbEngine.SeekDatabase(_critItems, entItem.ID)
                    If _retCode <> DbRoutines.RetCode.Success Then
                        _retCode = _dbEngine.AddRecordStart(_critItems)
                        If _retCode = DbRoutines.RetCode.Success Then
                            Set_Field_Values(entItem, fileNo)
                            _retCode = _dbEngine.AddRecordFinish(_critItems)
                            If _retCode = DbRoutines.RetCode.Success Then
                                success = True
                            End If
                        End If
                    Else
                        If _dbEngine.LockTheRecord(_critItems) Then
                            Set_Field_Values(entItem, fileNo)
                            _retCode = _dbEngine.UnlockTheRecord(_critItems)
                            If _retCode = DbRoutines.RetCode.Success Then
                                success = True
                            End If
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            Throw
        Finally
            If _critItems Then
                CloseDatabase()
            End If
        End Try

        Return success

    End Function

    ''' <summary>
    ''' Sets the received date on the record with this order ID, but only when that record has no
    ''' received date yet. If it already has one, nothing is written and True is returned, so an
    ''' existing received date is never overwritten. It returns False when no record matches.
    ''' </summary>
    Friend Function UpdateRecordReceivedDate(orderId As String, receivedDate As String, fileNo As String) As Boolean
        Dim success As Boolean = False
        Dim item As ccLink.CRITITEM
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                _dbEngine.SelectTag(_critItems, "ORDERID")
                ' This seek takes the ORDERID column pointer together with the value, unlike the
                ' ID seeks, which pass only the key.
                _retCode = _dbEngine.SeekDatabase(_critItems, _OrderId, orderId)
                If _retCode = DbRoutines.RetCode.Success Then
                    item = Get_Field_Values()
                    ' A Date set to Nothing is Date.MinValue, so a stored date equal to that
                    ' default counts as blank, just like Nothing.
                    Dim recvdDate As Date = Nothing
                    If item.RECVDDATE Is Nothing OrElse item.RECVDDATE = recvdDate Then
                        If _dbEngine.LockTheRecord(_critItems) Then
                            ' The string is converted implicitly to a Date, so a string that is
                            ' not a valid date throws and passes to the caller.
                            item.RECVDDATE = receivedDate
                            ' The whole item read above is written back, so every other column
                            ' keeps the value it was read with. An empty fileNo leaves FILENO
                            ' unchanged.
                            Set_Field_Values(item, fileNo)
                            _retCode = _dbEngine.UnlockTheRecord(_critItems)
                            If _retCode = DbRoutines.RetCode.Success Then
                                success = True
                            End If
                        End If
                    Else
                        success = True
                    End If

                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _critItems Then
                CloseDatabase()
            End If
        End Try

        Return success

    End Function

    ''' <summary>
    ''' Opens CRITITEMS.DBF under the data path and keeps the handle. Every public method calls
    ''' this, so the table is opened and closed once per call. On success the column pointers are
    ''' looked up again, because they belong to the new handle.
    ''' </summary>
    Friend Function OpenDatabase() As Boolean

        _critItems = _dbEngine.OpenDatabase(_dataPath + "CRITITEMS.DBF")
        If _critItems = 0 Then
            ' This closes every table open on the engine, so it is called only when this instance
            ' made the engine.
            If _ownsEngine Then _dbEngine.CloseDatabasesAll()
            Return False
        Else
            Set_Field_Pointers()
            Return True
        End If

    End Function
    ''' <summary>
    ''' Closes only an open handle and then always resets it to 0, so calling it twice is harmless
    ''' and later Finally checks see the table as closed.
    ''' </summary>
    Friend Sub CloseDatabase()
        If _critItems Then
            _dbEngine.CloseDatabase(_critItems)
        End If
        _critItems = 0
    End Sub
    ''' <summary>
    ''' The comparison ignores case, so "t" also gives True, while "F", "Y" or an empty string give
    ''' False. A Nothing value throws on ToUpper.
    ''' </summary>
    Friend Function ConvertToBoolean(value As String) As Boolean
        If value.ToUpper = "T" Then Return True
        Return False
    End Function

End Class
