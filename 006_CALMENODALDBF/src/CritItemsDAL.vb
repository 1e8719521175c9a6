' Maps CRITITEM entities to and from the records of CRITITEMS.DBF through a shared DbRoutines
' engine. Each public operation follows the same path. It opens the table, which also resolves
' every column's field pointer, selects an index tag (ID, FILETYPE, ORDERID or RECVDDATE) and
' positions on a record with FindDatabase or SeekDatabase. It then reads that record with
' Get_Field_Values, or writes it with Set_Field_Values inside AddRecordStart/AddRecordFinish or
' LockTheRecord/UnlockTheRecord, and finally closes the table. The table handle and field pointers
' are instance fields rewritten on every open and zeroed on close, so calls on one instance rely
' on running one at a time. Dates cross the engine as strings: they are parsed with the invariant
' culture on read and formatted as month/day/year on write.
Imports CALMENO.DAL.EDMX

Public Class CritItemsDAL
    ''' <summary>
    ''' Engine supplied by the caller. Every open, seek, read, write and close in this class goes
    ''' through it.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Handle of the open table, set by OpenDatabase and reset to 0 by CloseDatabase. A value of 0
    ''' means closed, and the Finally blocks test it before closing.
    ''' </summary>
    Private _critItems As Integer = 0
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Last return code from the engine. The AddRecord overloads return it directly, and they set
    ''' it to -1 when the table could not be opened.
    ''' </summary>
    Private _retCode As Short = 0

    ''' <summary>
    ''' Field pointers for each column, looked up by name in Set_Field_Pointers on every open. They
    ''' stay 0 until the first open and are only meaningful while _critItems is open.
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
    Private _new As Integer = 0
    Private _coverage As Integer = 0
    Private _premium As Integer = 0
    Private _id As Integer = 0
    Private _OrderId As Integer = 0

    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        MyBase.New()
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub

    ''' <summary>
    ''' Builds a blank entity that Get_Field_Values fills in. The dates are left unset, so a blank
    ''' date in the file stays Nothing. ID -1 marks an unsaved item, which the add and update
    ''' methods replace because they test ID &lt;= 0.
    ''' </summary>
    Public Function Initialize_Field_Values() As CRITITEM
        ' Set all the FIELDS to initial values

        Return (New CRITITEM() With {
                .[TYPE] = String.Empty,
                .TOCODE = String.Empty,
                .NAMEADDRX = String.Empty,
                .CONTACT = String.Empty,
                .NOTES = String.Empty,
                .POLLOANNO = String.Empty,
                .BOOKNO = String.Empty,
                .PAGENO = String.Empty,
                .ZONE = String.Empty,
                .[NEW] = False,
                .COVERAGE = 0D,
                .PREMIUM = 0D,
                .ID = -1,
                .OrderID = CStr(0)
        })
    End Function

    ''' <summary>
    ''' Called only from OpenDatabase, after _critItems holds a non-zero handle, because every
    ''' lookup is made against that handle. The Catch rethrows the exception unchanged, so a missing
    ''' column fails the open.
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
            _new = _dbEngine.GetFieldPointer(_critItems, "NEW")
            _coverage = _dbEngine.GetFieldPointer(_critItems, "COVERAGE")
            _premium = _dbEngine.GetFieldPointer(_critItems, "PREMIUM")
            _id = _dbEngine.GetFieldPointer(_critItems, "ID")
            _OrderId = _dbEngine.GetFieldPointer(_critItems, "ORDERID")

        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Reads the record the engine is currently positioned on, so the caller must first get Success
    ''' from a find or seek. Starting from Initialize_Field_Values keeps any date field whose stored
    ''' string is blank as Nothing.
    ''' </summary>
    Private Function Get_Field_Values() As CRITITEM
        Dim _newCritItem As CRITITEM

        _newCritItem = Initialize_Field_Values()

        Try
            With _newCritItem
                .[TYPE] = _dbEngine.GetFieldValue_String(_type)
                ' The engine returns dates as strings. An empty string means no date and skips the
                ' parse, which would otherwise throw on blank input.
                Dim sTemp As String = _dbEngine.GetFieldValue_Date(_orderDate)
                If sTemp <> String.Empty Then
                    .ORDERDATE = Date.Parse(sTemp, Globalization.CultureInfo.InvariantCulture)
                End If
                sTemp = _dbEngine.GetFieldValue_Date(_critdate)
                If sTemp <> String.Empty Then
                    .CRITDATE = Date.Parse(sTemp, Globalization.CultureInfo.InvariantCulture)
                End If
                sTemp = _dbEngine.GetFieldValue_Date(_recvdDate)
                If sTemp <> String.Empty Then
                    .RECVDDATE = Date.Parse(sTemp, Globalization.CultureInfo.InvariantCulture)
                End If
                .TOCODE = _dbEngine.GetFieldValue_String(_toCode)
                .NAMEADDRX = _dbEngine.GetFieldValue_String(_nameAddrx)
                .CONTACT = _dbEngine.GetFieldValue_String(_contact)
                .NOTES = _dbEngine.GetFieldValue_Memo(_notes)
                .POLLOANNO = _dbEngine.GetFieldValue_String(_polLoanNo)
                sTemp = _dbEngine.GetFieldValue_Date(_expMtgDate)
                If sTemp <> String.Empty Then
                    .EXPMTGDATE = Date.Parse(sTemp, Globalization.CultureInfo.InvariantCulture)
                End If

                .BOOKNO = _dbEngine.GetFieldValue_String(_bookNo)
                .PAGENO = _dbEngine.GetFieldValue_String(_pageNo)
                .ZONE = _dbEngine.GetFieldValue_String(_zone)
                ' NEW is stored as a character flag. ConvertToBoolean maps only "T" (either case)
                ' to True.
                .[NEW] = ConvertToBoolean(_dbEngine.GetFieldValue_String(_new))
                .COVERAGE = _dbEngine.GetFieldValue_Double(_coverage)
                .PREMIUM = _dbEngine.GetFieldValue_Double(_premium)
                .ID = _dbEngine.GetFieldValue_Integer(_id)
                .OrderID = _dbEngine.GetFieldValue_String(_OrderId)
            End With
        Catch ex As Exception
            Throw
        End Try

        Return _newCritItem
    End Function


    ''' <summary>
    ''' Writes into the current record buffer, so the caller must already be inside AddRecordStart
    ''' or hold LockTheRecord. A Nothing ID, date, COVERAGE or PREMIUM skips that column's write, so
    ''' an update leaves its stored value in place. A Nothing NEW is written as "F". fileNo must not
    ''' be Nothing, because ToUpper is called on it.
    ''' </summary>
    Private Sub Set_Field_Values(ByVal entCritItem As CRITITEM, fileNo As String)
        Try
            fileNo = fileNo.ToUpper
            ' A blank fileNo leaves FILENO untouched. Updates that pass an empty fileNo therefore
            ' keep the file number already stored.
            If fileNo <> String.Empty Then
                _dbEngine.SetFieldValue(_fileNo, fileNo, FieldType.Character)
            End If
            _dbEngine.SetFieldValue(_type, entCritItem.[TYPE], FieldType.Character)

            _dbEngine.SetFieldValue(_nameAddrx, entCritItem.NAMEADDRX, FieldType.Character)
            If entCritItem.ID.HasValue Then
                _dbEngine.SetFieldValue(_id, entCritItem.ID.Value)
            End If
            _dbEngine.SetFieldValue(_notes, entCritItem.NOTES, FieldType.Memo)
            If entCritItem.ORDERDATE.HasValue Then
                Dim dte As DateTime = entCritItem.ORDERDATE.Value
                ' Dates are written as two-digit month, two-digit day and four-digit year,
                ' matching the string form the engine's date fields take here.
                _dbEngine.SetFieldValue(_orderDate, dte.ToString("MM/dd/yyyy"), FieldType.Dates)
            End If
            If entCritItem.CRITDATE.HasValue Then
                Dim dte As DateTime = entCritItem.CRITDATE.Value
                _dbEngine.SetFieldValue(_critdate, dte.ToString("MM/dd/yyyy"), FieldType.Dates)
            End If
            If entCritItem.RECVDDATE.HasValue Then
                Dim dte As DateTime = entCritItem.RECVDDATE.Value
                _dbEngine.SetFieldValue(_recvdDate, dte.ToString("MM/dd/yyyy"), FieldType.Dates)
            End If
            _dbEngine.SetFieldValue(_toCode, entCritItem.TOCODE, FieldType.Character)
            _dbEngine.SetFieldValue(_contact, entCritItem.CONTACT, FieldType.Character)

            _dbEngine.SetFieldValue(_polLoanNo, entCritItem.POLLOANNO, FieldType.Character)
            If entCritItem.EXPMTGDATE.HasValue Then
                Dim dte As DateTime = entCritItem.EXPMTGDATE.Value
                _dbEngine.SetFieldValue(_expMtgDate, dte.ToString("MM/dd/yyyy"), FieldType.Dates)
            End If
            _dbEngine.SetFieldValue(_bookNo, entCritItem.BOOKNO, FieldType.Character)
            _dbEngine.SetFieldValue(_pageNo, entCritItem.PAGENO, FieldType.Character)
            _dbEngine.SetFieldValue(_zone, entCritItem.ZONE, FieldType.Character)
            If entCritItem.[NEW].HasValue Then
                If entCritItem.[NEW].Value Then
                    _dbEngine.SetFieldValue(_new, "T", FieldType.Character)
                Else
                    _dbEngine.SetFieldValue(_new, "F", FieldType.Character)
                End If
            Else
                _dbEngine.SetFieldValue(_new, "F", FieldType.Character)
            End If
            If entCritItem.COVERAGE.HasValue Then
                ' The entity holds COVERAGE and PREMIUM as Decimal, and they are converted to
                ' Double for the engine's numeric setter.
                _dbEngine.SetFieldValue(_coverage, CDbl(entCritItem.COVERAGE.Value))
            End If
            If entCritItem.PREMIUM.HasValue Then
                _dbEngine.SetFieldValue(_premium, CDbl(entCritItem.PREMIUM.Value))
            End If
            _dbEngine.SetFieldValue(_OrderId, entCritItem.OrderID, FieldType.Character)
        Catch ex As Exception
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' Appends one record and returns the engine code of AddRecordFinish, or of AddRecordStart if
    ''' that failed, or -1 if the open failed. fileNo is upper-cased before Set_Field_Values writes
    ''' it to FILENO.
    ''' </summary>
    Friend Function AddRecord(ByVal entItem As CRITITEM, fileNo As String) As Integer
        fileNo = fileNo.ToUpper
        If OpenDatabase() Then
            ' A new ID is the last value on the ID tag plus one. For example, "41" gives 42, and
            ' an empty tag gives Val("") = 0, so the first ID is 1. A Nothing ID compares as
            ' Nothing in this test, so it is not replaced and no ID is written.
            If entItem.ID <= 0 Then
                entItem.ID = CType(Val(_dbEngine.GetLastTagValue(_critItems, "ID")) + 1, Long)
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
    ''' Adds each item in order, reading the last ID again for every item so that IDs given earlier
    ''' in the loop are counted. A failed item does not stop the loop, and only the code of the last
    ''' item is returned.
    ''' </summary>
    Friend Function AddRecord(ByVal entItems As List(Of CRITITEM), fileNo As String) As Integer
        fileNo = fileNo.ToUpper
        If OpenDatabase() Then
            For Each entItem As CRITITEM In entItems
                If entItem.ID <= 0 Then
                    entItem.ID = CType(Val(_dbEngine.GetLastTagValue(_critItems, "ID")) + 1, Long)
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
    ''' Returns True only when the ID is found and the engine's DeleteRecord reports success. It
    ''' returns False when the table can't be opened or no record matches.
    ''' </summary>
    Public Function DeleteRecord(ByVal id As Long) As Boolean
        Dim bRetVal As Boolean = False

        Try
            If OpenDatabase() Then
                ' The tag must be selected before FindDatabase because the search key is matched
                ' against the active index.
                _dbEngine.SelectTag(_critItems, "ID")
                _retCode = _dbEngine.FindDatabase(_critItems, id)
                If _retCode = DbRoutines.RetCode.Success Then
                    bRetVal = _dbEngine.DeleteRecord(_critItems)
                End If
            End If
        Catch ex As System.Exception
            Throw
        Finally
            If _critItems <> 0 Then CloseDatabase()
        End Try

        Return bRetVal
    End Function
    ''' <summary>
    ''' Deletes every record whose FILETYPE key matches the padded search string built from fileNo.
    ''' It returns False if the open fails or nothing matches.
    ''' </summary>
    Public Function DeleteRecord(ByVal fileNo As String) As Boolean
        Dim bRetVal As Boolean = False

        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_critItems, "FILETYPE")
                Dim searchString As String = _dbEngine.PadSearch(_fileNo, fileNo)
                _retCode = _dbEngine.FindDatabase(_critItems, searchString)
                ' FindDatabase is called again after each delete instead of FindDatabaseNext.
                ' The loop ends when no record with this key is found or a delete fails. The
                ' result is that of the last delete. The key is not upper-cased here, so pass
                ' it as stored.
                Do While _retCode = DbRoutines.RetCode.Success
                    bRetVal = _dbEngine.DeleteRecord(_critItems)
                    If bRetVal = False Then Exit Do
                    _retCode = _dbEngine.FindDatabase(_critItems, searchString)
                Loop
            End If
        Catch ex As System.Exception
            Throw
        Finally
            If _critItems <> 0 Then CloseDatabase()
        End Try

        Return bRetVal
    End Function

    ''' <summary>
    ''' Looks up by a Long ID and returns Nothing when no record matches. Calls made with an Integer
    ''' bind to the Integer overload instead, which behaves differently.
    ''' </summary>
    Public Function GetRecord(ByVal id As Long) As CRITITEM
        Dim returnedCritItem As CRITITEM = Nothing

        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_critItems, "ID")
                _retCode = _dbEngine.FindDatabase(_critItems, id)
                If _retCode = DbRoutines.RetCode.Success Then returnedCritItem = Get_Field_Values()
            End If
        Catch ex As System.Exception
            Throw
        Finally
            If _critItems <> 0 Then CloseDatabase()
        End Try
        Return returnedCritItem
    End Function
    ''' <summary>
    ''' Collects every record matching the upper-cased fileNo on the FILETYPE tag. FindDatabaseNext
    ''' moves forward while the same key still matches. It returns an empty list, never Nothing,
    ''' when the open fails or nothing matches.
    ''' </summary>
    Public Function GetRecord(ByVal fileNo As String) As List(Of CRITITEM)
        Dim returnedItems As New List(Of CRITITEM)

        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                _dbEngine.SelectTag(_critItems, "FILETYPE")
                Dim searchString As String = _dbEngine.PadSearch(_fileNo, fileNo)
                _retCode = _dbEngine.FindDatabase(_critItems, searchString)
                If _retCode = DbRoutines.RetCode.Success Then
                    returnedItems = New List(Of CRITITEM)
                    Do While _retCode = DbRoutines.RetCode.Success
                        Dim entItem As CRITITEM = Get_Field_Values()
                        If Not entItem Is Nothing Then
                            returnedItems.Add(entItem)
                        End If
                        _retCode = _dbEngine.FindDatabaseNext(_critItems, searchString)
                    Loop
                End If
            End If
        Catch ex As System.Exception
            Throw
        Finally
            If _critItems <> 0 Then CloseDatabase()
        End Try
        Return returnedItems
    End Function
    ''' <summary>
    ''' Integer-ID lookup that pads the key with PadSearch before searching. Unlike the Long
    ''' overload, it returns a new empty CRITITEM rather than Nothing when no record is found, so
    ''' callers cannot test the result for Nothing.
    ''' </summary>
    Public Function GetRecord(ByVal ID As Integer) As CRITITEM
        Dim entItem As New CRITITEM

        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_critItems, "ID")
                Dim searchString As String = _dbEngine.PadSearch(_id, ID)
                _retCode = _dbEngine.FindDatabase(_critItems, searchString)
                If _retCode = DbRoutines.RetCode.Success Then
                    entItem = Get_Field_Values()
                End If
            End If
        Catch ex As System.Exception
            Throw
        Finally
            If _critItems <> 0 Then CloseDatabase()
        End Try
        Return entItem
    End Function

    ''' <summary>
    ''' Finds the record by padded ID, then changes only NAMEADDRX and writes every field back from
    ''' the values just read. It returns True only when the lock is taken and UnlockTheRecord
    ''' reports Success.
    ''' </summary>
    Public Function UpdateRecord(fileNo As String, ID As Integer, MtgPayeeNameAddress As String) As Boolean
        UpdateRecord = False

        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_critItems, "ID")
                Dim searchString As String = _dbEngine.PadSearch(_id, ID)
                _retCode = _dbEngine.FindDatabase(_critItems, searchString)
                If _retCode = DbRoutines.RetCode.Success Then
                    Dim entItem As CRITITEM = Get_Field_Values()
                    ' Set_Field_Values rewrites all columns, so the record must be read first to
                    ' keep the other fields unchanged.
                    If Not entItem Is Nothing Then
                        entItem.NAMEADDRX = MtgPayeeNameAddress
                        If _dbEngine.LockTheRecord(_critItems) Then
                            Set_Field_Values(entItem, fileNo)
                            _retCode = _dbEngine.UnlockTheRecord(_critItems)
                            If _retCode = DbRoutines.RetCode.Success Then UpdateRecord = True
                        End If
                    End If
                End If
            End If
        Catch ex As System.Exception
            UpdateRecord = False
            Throw
        Finally
            If _critItems <> 0 Then CloseDatabase()
        End Try
        Return UpdateRecord
    End Function


    ''' <summary>
    ''' Lists items with no received date. Eight spaces is the key of a blank dBase date on the
    ''' RECVDDATE tag. Only this method checks IsRecordDeleted, so deleted records are skipped here
    ''' but not in the other readers.
    ''' </summary>
    Public Function GetRecordOpen() As List(Of CRITITEM)
        Dim entItems As New List(Of CRITITEM)

        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_critItems, "RECVDDATE")
                _retCode = _dbEngine.FindDatabase(_critItems, "        ")
                If _retCode = DbRoutines.RetCode.Success Then
                    entItems = New List(Of CRITITEM)
                    Do While _retCode = DbRoutines.RetCode.Success
                        If Not _dbEngine.IsRecordDeleted(_critItems) Then
                            Dim newCritItem As CRITITEM = Get_Field_Values()
                            If Not newCritItem Is Nothing Then
                                entItems.Add(newCritItem)
                            End If
                        End If
                        _retCode = _dbEngine.FindDatabaseNext(_critItems, "        ")
                    Loop

                End If
            End If
        Catch ex As System.Exception
            Throw
        Finally
            If _critItems <> 0 Then CloseDatabase()
        End Try
        Return entItems
    End Function

    ''' <summary>
    ''' Seeks on the ORDERID tag with the numeric key as given and returns Nothing when no record
    ''' matches.
    ''' </summary>
    Public Function GetRecordByOrderId(orderId As Long) As CRITITEM
        Dim returnedCritItem As CRITITEM = Nothing

        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_critItems, "ORDERID")
                _retCode = _dbEngine.FindDatabase(_critItems, orderId)
                If _retCode = DbRoutines.RetCode.Success Then returnedCritItem = Get_Field_Values()
            End If
        Catch ex As System.Exception
            Throw
        Finally
            If _critItems <> 0 Then CloseDatabase()
        End Try
        Return returnedCritItem
    End Function

    ''' <summary>
    ''' Inserts or updates by ID. An item with ID &lt;= 0 gets the next ID, for example 42 after 41,
    ''' and the seek on the new ID then fails, so the item is appended. A found ID is locked and
    ''' overwritten in place. It returns True only when the final engine call reports Success.
    ''' </summary>
    Public Function UpdateRecord(ByVal entItem As CRITITEM, fileNo As String) As Boolean
        Dim bRetVal As Boolean = False

        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                If entItem.ID <= 0 Then
                    entItem.ID = CType(Val(_dbEngine.GetLastTagValue(_critItems, "ID")) + 1, Long)
                End If
                _dbEngine.SelectTag(_critItems, "ID")
                ' ID.Value throws if ID is still Nothing, which the <= 0 test above does not
                ' replace, so callers must supply an ID or a value of 0 or less.
                _retCode = _dbEngine.SeekDatabase(_critItems, entItem.ID.Value)
                If _retCode <> DbRoutines.RetCode.Success Then
                    _retCode = _dbEngine.AddRecordStart(_critItems)
                    If _retCode = DbRoutines.RetCode.Success Then
                        Set_Field_Values(entItem, fileNo)
                        _retCode = _dbEngine.AddRecordFinish(_critItems)
                        If _retCode = DbRoutines.RetCode.Success Then
                            bRetVal = True
                        End If
                    End If
                Else
                    If _dbEngine.LockTheRecord(_critItems) Then
                        Set_Field_Values(entItem, fileNo)
                        _retCode = _dbEngine.UnlockTheRecord(_critItems)
                        If _retCode = DbRoutines.RetCode.Success Then bRetVal = True
                    End If
                End If
            End If
        Catch ex As System.Exception
            Throw
        Finally
            If _critItems <> 0 Then CloseDatabase()
        End Try

        Return bRetVal
    End Function
    ''' <summary>
    ''' Inserts or updates each item as the single-item overload does. bRetVal is never reset to
    ''' False, so True means at least one item was written, not all of them. Failures on later items
    ''' are not reported.
    ''' </summary>
    Public Function UpdateRecord(ByVal entItems As List(Of CRITITEM), fileNo As String) As Boolean
        Dim bRetVal As Boolean = False

        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                For Each entItem As CRITITEM In entItems
                    If entItem.ID <= 0 Then
                        entItem.ID = CType(Val(_dbEngine.GetLastTagValue(_critItems, "ID")) + 1, Long)
                    End If
                    ' The ID tag is selected again for each item, before the seek, so every seek
                    ' runs on the ID index.
                    _dbEngine.SelectTag(_critItems, "ID")
                    _retCode = _dbEngine.SeekDatabase(_critItems, entItem.ID.Value)
                    If _retCode <> DbRoutines.RetCode.Success Then
                        _retCode = _dbEngine.AddRecordStart(_critItems)
                        If _retCode = DbRoutines.RetCode.Success Then
                            Set_Field_Values(entItem, fileNo)
                            _retCode = _dbEngine.AddRecordFinish(_critItems)
                            If _retCode = DbRoutines.RetCode.Success Then
                                bRetVal = True
                            End If
                        End If
                    Else
                        If _dbEngine.LockTheRecord(_critItems) Then
                            Set_Field_Values(entItem, fileNo)
                            _retCode = _dbEngine.UnlockTheRecord(_critItems)
                            If _retCode = DbRoutines.RetCode.Success Then bRetVal = True
                        End If
                    End If
                Next
            End If
        Catch ex As System.Exception
            Throw
        Finally
            If _critItems <> 0 Then CloseDatabase()
        End Try

        Return bRetVal
    End Function

    ''' <summary>
    ''' Finds the record by ORDERID, sets only RECVDDATE and writes back the other fields as read.
    ''' That removes the record from the blank-date set that GetRecordOpen returns. It returns True
    ''' only if the lock is taken and the unlock reports Success.
    ''' </summary>
    Friend Function UpdateRecordReceivedDate(orderId As Long, receivedDate As Date, fileNo As String) As Boolean
        Dim bRetVal As Boolean = False
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                _dbEngine.SelectTag(_critItems, "ORDERID")
                _retCode = _dbEngine.SeekDatabase(_critItems, orderId)
                If _retCode = DbRoutines.RetCode.Success Then
                    ' The values are read before locking, and Set_Field_Values then writes them
                    ' back unchanged apart from RECVDDATE.
                    Dim entItem As CRITITEM = Get_Field_Values()
                    If _dbEngine.LockTheRecord(_critItems) Then
                        entItem.RECVDDATE = receivedDate
                        Set_Field_Values(entItem, fileNo)
                        _retCode = _dbEngine.UnlockTheRecord(_critItems)
                        If _retCode = DbRoutines.RetCode.Success Then bRetVal = True
                    End If
                End If
            End If
        Catch ex As System.Exception
            Throw
        Finally
            If _critItems <> 0 Then CloseDatabase()
        End Try

        Return bRetVal
    End Function

    ''' <summary>
    ''' The file name is appended directly to _dataPath, so the path must already end with a
    ''' separator. A handle of 0 means the open failed, and the field pointers are then left as they
    ''' were.
    ''' </summary>
    Friend Function OpenDatabase() As Boolean
        _critItems = _dbEngine.OpenDatabase(_dataPath & "CRITITEMS.DBF")
        If _critItems = 0 Then
            OpenDatabase = False
        Else
            Set_Field_Pointers()
            OpenDatabase = True
        End If
        Return OpenDatabase
    End Function
    ''' <summary>
    ''' Can be called more than once, because it closes only a non-zero handle. Zeroing the handle
    ''' stops the Finally blocks from closing the table a second time.
    ''' </summary>
    Friend Sub CloseDatabase()
        If _critItems <> 0 Then
            Call _dbEngine.CloseDatabase(_critItems)
        End If
        _critItems = 0
    End Sub
    ''' <summary>
    ''' Returns True only for "T" in either case. "F", blanks and any other text give False, and the
    ''' value must not be Nothing because ToUpper is called on it.
    ''' </summary>
    Friend Function ConvertToBoolean(value As String) As Boolean
        If value.ToUpper = "T" Then
            Return True
        Else
            Return False
        End If
    End Function


End Class
