''' <summary>
''' Reads and writes rows of the CRITITEMS.DBF table through a welteTix.DbRoutines engine and maps
''' each row to a CRITITEM object. Each public method opens the table itself, works through it, and
''' closes it in a Finally block. Opening also looks up the column handles, so every field read or
''' write depends on OpenDatabase having succeeded first. The table handle, the column handles and
''' the last return code are shared by all methods, so one instance should not run two of them at
''' once. Reads turn stored dates into Date values, formatted strings and a critical flag; writes
''' add a new record or edit the matching one by ID.
''' </summary>
Public Class CritItemsDAL
    ''' <summary>
    ''' Either passed in by the caller and shared, or created in the constructor when the caller
    ''' passes Nothing.
    ''' </summary>
    Private _dbEngine As welteTix.DbRoutines = Nothing
    ''' <summary>
    ''' Table handle returned by the engine; zero means the table is not open, and the close checks
    ''' test for a nonzero value.
    ''' </summary>
    Private _critItems As Integer = 0
    ''' <summary>
    ''' Joined directly in front of the file name, so it must already end with a path separator.
    ''' </summary>
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' True only for an engine made here, which limits which instance may close every table on it.
    ''' </summary>
    Private _ownsEngine As Boolean = False

    ''' <summary>
    ''' Result of the last find, seek or record call; zero means success in every check in this
    ''' class.
    ''' </summary>
    Private _retCode As Short = 0
    ''' <summary>
    ''' Column handles filled by Set_Field_Pointers; they belong to the current open of the table
    ''' and are refreshed on each open.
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

    ''' <summary>
    ''' Passing Nothing for the engine makes this instance create and own one.
    ''' </summary>
    Public Sub New(dataPath As String, dbEngine As welteTix.DbRoutines)
        _dataPath = dataPath
        If dbEngine Is Nothing Then
            _dbEngine = New welteTix.DbRoutines
            _ownsEngine = True
        Else
            _dbEngine = dbEngine
        End If
    End Sub

    Friend Function OpenDatabase() As Boolean
        _critItems = _dbEngine.OpenDatabase(_dataPath & "CRITITEMS.DBF")

        ' A zero handle means the table did not open. CloseDatabasesAll closes every table on
        ' this engine, so it is called only when this instance made the engine.
        If _critItems = 0 Then
            If _ownsEngine Then Call _dbEngine.CloseDatabasesAll()
            Return False
        Else
            Call Set_Field_Pointers()
            Return True
        End If
    End Function

    ''' <summary>
    ''' VB treats any nonzero handle as True here; setting the handle to zero lets later close
    ''' checks and repeat calls skip the engine call.
    ''' </summary>
    Friend Sub CloseDatabase()
        If _critItems Then Call _dbEngine.CloseDatabase(_critItems)
        _critItems = 0
    End Sub

    ''' <summary>
    ''' Looks up every column by name once per open, so the per-row reads and writes need no name
    ''' lookups; any exception from a lookup reaches the caller unchanged.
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
    ''' Returns every record whose FILETYPE key matches the given file number, in tag order, or an
    ''' empty list when the table fails to open or nothing matches.
    ''' </summary>
    Public Function Get_Field_Values(fileNo As String) As List(Of CRITITEM)
        Dim returnValue As New List(Of CRITITEM)

        Try
            ' Set_Field_Values stores FILENO in upper case, so the search key is upper-cased to
            ' match it.
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                Call _dbEngine.SelectTag(_critItems, "FILETYPE")
                ' The search key is built from the FILENO column handle and the number, so its
                ' width follows that column.
                Dim searchString As String = _dbEngine.PadSearch(_fileNo, fileNo)

                _retCode = _dbEngine.FindDatabase(_critItems, searchString)
                If _retCode = 0 Then returnValue = New List(Of CRITITEM)

                ' FindDatabase gives the first match and FindDatabaseNext the following ones; the
                ' loop ends at the first nonzero code.
                While _retCode = 0
                    Dim entCritItem As New CRITITEM
                    With entCritItem
                        .CRITDATESTRING = String.Empty
                        .FILENO = _dbEngine.GetFieldValue_String(_fileNo)
                        .TYPE = _dbEngine.GetFieldValue_String(_type)
                        .ISCRITICAL = False
                        .ORDERDATESTRING = String.Empty
                        ' A new GUID is made on every read, so the same row gets a different
                        ' RECORDID on each call; ID is the stored key.
                        .RECORDID = System.Guid.NewGuid()
                        .RECVDDATESTRING = String.Empty
                        'Get Fields
                        Dim fldValue As String
                        ' An empty date string leaves the property unset (Nothing), and a set date
                        ' is parsed with the invariant culture.
                        fldValue = _dbEngine.GetFieldValue_Date(_orderDate)
                        If fldValue <> String.Empty Then .ORDERDATE = Date.Parse(fldValue, Globalization.CultureInfo.InvariantCulture)
                        fldValue = _dbEngine.GetFieldValue_Date(_critdate)
                        If fldValue <> String.Empty Then .CRITDATE = Date.Parse(fldValue, Globalization.CultureInfo.InvariantCulture)
                        fldValue = _dbEngine.GetFieldValue_Date(_recvdDate)
                        If fldValue <> String.Empty Then .RECVDDATE = Date.Parse(fldValue, Globalization.CultureInfo.InvariantCulture)
                        .TOCODE = _dbEngine.GetFieldValue_String(_toCode)
                        .NAMEADDRX = _dbEngine.GetFieldValue_String(_nameAddrx)
                        .CONTACT = _dbEngine.GetFieldValue_String(_contact)
                        .NOTES = _dbEngine.GetFieldValue_Memo(_notes)
                        .POLLOANNO = _dbEngine.GetFieldValue_String(_polLoanNo)
                        fldValue = _dbEngine.GetFieldValue_Date(_expMtgDate)
                        If fldValue <> String.Empty Then .EXPMTGDATE = Date.Parse(fldValue, Globalization.CultureInfo.InvariantCulture)
                        .BOOKNO = _dbEngine.GetFieldValue_String(_bookNo)
                        .PAGENO = _dbEngine.GetFieldValue_String(_pageNo)
                        .ZONE = _dbEngine.GetFieldValue_String(_zone)
                        ' NEW is stored as a "T" or "F" string; see ConvertToBoolean.
                        .NEW = ConvertToBoolean(_dbEngine.GetFieldValue_String(_new))
                        ' Both amounts are read as Double and converted to Decimal.
                        .COVERAGE = CDec(_dbEngine.GetFieldValue_Double(_coverage))
                        .PREMIUM = CDec(_dbEngine.GetFieldValue_Double(_premium))
                        .ID = _dbEngine.GetFieldValue_Integer(_id)
                        .OrderID = _dbEngine.GetFieldValue_String(_OrderId)

                        ' Display strings use MM/dd/yyyy, the same format Set_Field_Values writes
                        ' back.
                        If entCritItem.CRITDATE IsNot Nothing AndAlso IsDate(entCritItem.CRITDATE) Then
                            entCritItem.CRITDATESTRING = entCritItem.CRITDATE.Value.ToString("MM/dd/yyyy")
                        End If
                        If entCritItem.ORDERDATE IsNot Nothing AndAlso IsDate(entCritItem.ORDERDATE) Then
                            entCritItem.ORDERDATESTRING = entCritItem.ORDERDATE.Value.ToString("MM/dd/yyyy")
                        End If
                        If entCritItem.RECVDDATE IsNot Nothing AndAlso IsDate(entCritItem.RECVDDATE) Then
                            entCritItem.RECVDDATESTRING = entCritItem.RECVDDATE.Value.ToString("MM/dd/yyyy")
                        Else
                            ' An item is critical only when it has no received date and its
                            ' critical date is not in the future by a full day. TimeSpan.Days
                            ' drops the fraction: at 15:00, a critical date of tomorrow 00:00
                            ' gives -9 hours, Days 0, so the item is critical, while the day after
                            ' tomorrow gives -33 hours, Days -1, so it is not.
                            If entCritItem.CRITDATESTRING <> String.Empty Then
                                If Now.Subtract(entCritItem.CRITDATE.Value).Days >= 0 Then entCritItem.ISCRITICAL = True
                            End If
                        End If
                        returnValue.Add(entCritItem)
                    End With
                    _retCode = _dbEngine.FindDatabaseNext(_critItems, searchString)
                End While
            End If

        Catch ex As Exception
            Throw
        Finally
            ' Runs on success and on error, so the table is closed even when reading a field
            ' throws.
            If _critItems Then Call CloseDatabase()
        End Try

        Return returnValue
    End Function

    ''' <summary>
    ''' Walks the RECVDDATE tag with an eight-space key, returning the records whose received-date
    ''' key is blank, built the same way as in Get_Field_Values.
    ''' </summary>
    Public Function Get_Field_Values_Open(dataPath As String) As List(Of CRITITEM)
        Me.OpenDatabase()
        Dim returnValue As New List(Of CRITITEM)
        Try
            _dbEngine.SelectTag(_critItems, "RECVDDATE")
            _retCode = _dbEngine.FindDatabase(_critItems, "        ")
            While _retCode = 0
                ' Deleted records are skipped here, while Get_Field_Values adds every match it
                ' finds.
                If Not _dbEngine.IsRecordDeleted(_critItems) Then
                    Dim entCritItem As New CRITITEM
                    With entCritItem
                        .CRITDATESTRING = String.Empty
                        .FILENO = _dbEngine.GetFieldValue_String(_fileNo)
                        .TYPE = _dbEngine.GetFieldValue_String(_type)
                        .ISCRITICAL = False
                        .ORDERDATESTRING = String.Empty
                        .RECORDID = System.Guid.NewGuid()
                        .RECVDDATESTRING = String.Empty
                        'Get Fields
                        Dim fldValue As String
                        fldValue = _dbEngine.GetFieldValue_Date(_orderDate)
                        If fldValue <> String.Empty Then .ORDERDATE = Date.Parse(fldValue, Globalization.CultureInfo.InvariantCulture)
                        fldValue = _dbEngine.GetFieldValue_Date(_critdate)
                        If fldValue <> String.Empty Then .CRITDATE = Date.Parse(fldValue, Globalization.CultureInfo.InvariantCulture)
                        fldValue = _dbEngine.GetFieldValue_Date(_recvdDate)
                        If fldValue <> String.Empty Then .RECVDDATE = Date.Parse(fldValue, Globalization.CultureInfo.InvariantCulture)
                        .TOCODE = _dbEngine.GetFieldValue_String(_toCode)
                        .NAMEADDRX = _dbEngine.GetFieldValue_String(_nameAddrx)
                        .CONTACT = _dbEngine.GetFieldValue_String(_contact)
                        .NOTES = _dbEngine.GetFieldValue_Memo(_notes)
                        .POLLOANNO = _dbEngine.GetFieldValue_String(_polLoanNo)
                        fldValue = _dbEngine.GetFieldValue_Date(_expMtgDate)
                        If fldValue <> String.Empty Then .EXPMTGDATE = Date.Parse(fldValue, Globalization.CultureInfo.InvariantCulture)
                        .BOOKNO = _dbEngine.GetFieldValue_String(_bookNo)
                        .PAGENO = _dbEngine.GetFieldValue_String(_pageNo)
                        .ZONE = _dbEngine.GetFieldValue_String(_zone)
                        .NEW = ConvertToBoolean(_dbEngine.GetFieldValue_String(_new))
                        .COVERAGE = CDec(_dbEngine.GetFieldValue_Double(_coverage))
                        .PREMIUM = CDec(_dbEngine.GetFieldValue_Double(_premium))
                        .ID = _dbEngine.GetFieldValue_Integer(_id)
                        .OrderID = _dbEngine.GetFieldValue_String(_OrderId)

                        If entCritItem.CRITDATE IsNot Nothing AndAlso IsDate(entCritItem.CRITDATE) Then
                            entCritItem.CRITDATESTRING = entCritItem.CRITDATE.Value.ToString("MM/dd/yyyy")
                        End If
                        If entCritItem.ORDERDATE IsNot Nothing AndAlso IsDate(entCritItem.ORDERDATE) Then
                            entCritItem.ORDERDATESTRING = entCritItem.ORDERDATE.Value.ToString("MM/dd/yyyy")
                        End If
                        If entCritItem.RECVDDATE IsNot Nothing AndAlso IsDate(entCritItem.RECVDDATE) Then
                            entCritItem.RECVDDATESTRING = entCritItem.RECVDDATE.Value.ToString("MM/dd/yyyy")
                        Else
                            If entCritItem.CRITDATESTRING <> String.Empty Then
                                If Now.Subtract(entCritItem.CRITDATE.Value).Days >= 0 Then entCritItem.ISCRITICAL = True
                            End If
                        End If
                        returnValue.Add(entCritItem)
                    End With
                End If
                ' The same blank key is passed on each step, so the walk stays on records that
                ' match it.
                _retCode = _dbEngine.FindDatabaseNext(_critItems, "        ")
            End While
        Catch ex As Exception
            Throw
        Finally
            ' Called without a handle check because CloseDatabase does that check itself.
            Me.CloseDatabase()
        End Try
        Return returnValue
    End Function


    ''' <summary>
    ''' Adds or updates each item by ID and returns True only if every item is stored; an empty list
    ''' returns False.
    ''' </summary>
    Public Function UpdateRecord(entItems As List(Of CRITITEM), fileNo As String) As Boolean
        Dim returnValue As Boolean = False
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                Dim allSaved As Boolean = True
                For Each entCritItems In entItems
                    Dim itemSaved As Boolean = False
                    ' A missing or non-positive ID becomes the last ID tag value plus one, written
                    ' back into the caller's object. Example: last ID 41 gives 42; an empty table
                    ' gives Val of an empty string, 0, so the first ID is 1.
                    If entCritItems.ID Is Nothing OrElse Not entCritItems.ID > 0 Then
                        entCritItems.ID = (Val(_dbEngine.GetLastTagValue(_critItems, "ID"))) + 1
                    End If

                    ' The ID tag has to be selected here, after GetLastTagValue and before the
                    ' seek, because the seek searches on that tag.
                    _dbEngine.SelectTag(_critItems, "ID")
                    _retCode = _dbEngine.SeekDatabase(_critItems, entCritItems.ID)

                    ' A nonzero seek result means no record has this ID, so a new one is appended;
                    ' otherwise the found record is edited in place under a lock.
                    If _retCode <> 0 Then
                        _retCode = _dbEngine.AddRecordStart(_critItems)
                        If _retCode = 0 Then
                            Set_Field_Values(entCritItems, fileNo)
                            _retCode = _dbEngine.AddRecordFinish(_critItems)
                            ' The call returns True only when every item in the list was
                            ' saved.
                            If _retCode = 0 Then itemSaved = True
                        End If
                    Else
                        ' If the lock fails, nothing is written and the item counts as not saved.
                        If _dbEngine.LockTheRecord(_critItems) Then
                            Set_Field_Values(entCritItems, fileNo)
                            _retCode = _dbEngine.UnlockTheRecord(_critItems)
                            If _retCode = 0 Then itemSaved = True
                        End If
                    End If
                    ' One failure makes the result False, but the loop goes on, so later items are
                    ' still written.
                    allSaved = allSaved AndAlso itemSaved
                Next
                returnValue = allSaved AndAlso entItems.Count > 0
            End If
        Catch ex As Exception
            Throw
        Finally
            If _critItems Then CloseDatabase()
        End Try
        Return returnValue
    End Function

    ''' <summary>
    ''' Single-item form of the list overload, with the same ID rule and add-or-edit choice; True
    ''' only when the add or the lock and unlock cycle succeeds.
    ''' </summary>
    Public Function UpdateRecord(entItem As CRITITEM, fileNo As String) As Boolean
        Dim returnValue As Boolean = False
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                If entItem.ID Is Nothing OrElse Not entItem.ID > 0 Then
                    entItem.ID = (Val(_dbEngine.GetLastTagValue(_critItems, "ID"))) + 1
                End If

                _dbEngine.SelectTag(_critItems, "ID")
                _retCode = _dbEngine.SeekDatabase(_critItems, entItem.ID)

                If _retCode <> 0 Then
                    _retCode = _dbEngine.AddRecordStart(_critItems)
                    If _retCode = 0 Then
                        Set_Field_Values(entItem, fileNo)
                        _retCode = _dbEngine.AddRecordFinish(_critItems)
                        If _retCode = 0 Then returnValue = True
                    End If
                Else
                    If _dbEngine.LockTheRecord(_critItems) Then
                        Set_Field_Values(entItem, fileNo)
                        _retCode = _dbEngine.UnlockTheRecord(_critItems)
                        If _retCode = 0 Then returnValue = True
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _critItems Then CloseDatabase()
        End Try
        Return returnValue
    End Function


    ''' <summary>
    ''' Writes the item into the current record, so the caller must first start an add or lock an
    ''' existing record. Properties that are Nothing are skipped, so on an edit the stored value
    ''' stays as it was.
    ''' </summary>
    Private Sub Set_Field_Values(entCritItem As CRITITEM, fileNo As String)
        Try
            fileNo = fileNo.ToUpper
            ' An empty file number leaves FILENO as it is, so an edit without a number keeps the
            ' stored one.
            If fileNo <> String.Empty Then Call _dbEngine.SetFieldValue(_fileNo, fileNo)
            _dbEngine.SetFieldValue(_type, entCritItem.TYPE)
            _dbEngine.SetFieldValue(_nameAddrx, entCritItem.NAMEADDRX)
            If entCritItem.ID IsNot Nothing Then _dbEngine.SetFieldValue(_id, entCritItem.ID.Value)
            _dbEngine.SetFieldValue(_notes, entCritItem.NOTES, 2)
            ' Dates are written as MM/dd/yyyy strings, the format the read methods turn back into
            ' display strings.
            If entCritItem.ORDERDATE IsNot Nothing Then _dbEngine.SetFieldValue(_orderDate, entCritItem.ORDERDATE.Value.ToString("MM/dd/yyyy"), 1)
            If entCritItem.CRITDATE IsNot Nothing Then _dbEngine.SetFieldValue(_critdate, entCritItem.CRITDATE.Value.ToString("MM/dd/yyyy"), 1)
            If entCritItem.RECVDDATE IsNot Nothing Then _dbEngine.SetFieldValue(_recvdDate, entCritItem.RECVDDATE.Value.ToString("MM/dd/yyyy"), 1)
            _dbEngine.SetFieldValue(_toCode, entCritItem.TOCODE)
            _dbEngine.SetFieldValue(_contact, entCritItem.CONTACT)
            _dbEngine.SetFieldValue(_polLoanNo, entCritItem.POLLOANNO)
            If entCritItem.EXPMTGDATE IsNot Nothing Then _dbEngine.SetFieldValue(_expMtgDate, entCritItem.EXPMTGDATE.Value.ToString("MM/dd/yyyy"), 1)
            _dbEngine.SetFieldValue(_bookNo, entCritItem.BOOKNO)
            _dbEngine.SetFieldValue(_pageNo, entCritItem.PAGENO)
            _dbEngine.SetFieldValue(_zone, entCritItem.ZONE)
            ' A NEW value of Nothing is stored as "F", the same as False.
            If entCritItem.NEW IsNot Nothing Then
                If entCritItem.NEW Then
                    _dbEngine.SetFieldValue(_new, "T")
                Else
                    _dbEngine.SetFieldValue(_new, "F")
                End If
            Else
                _dbEngine.SetFieldValue(_new, "F")
            End If

            If entCritItem.COVERAGE IsNot Nothing Then _dbEngine.SetFieldValue(_coverage, entCritItem.COVERAGE.Value)
            If entCritItem.PREMIUM IsNot Nothing Then _dbEngine.SetFieldValue(_premium, entCritItem.PREMIUM.Value)
            _dbEngine.SetFieldValue(_OrderId, entCritItem.OrderID)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' The comparison ignores case, so "t" and "T" both give True; any other text, including an
    ''' empty string, gives False.
    ''' </summary>
    Friend Function ConvertToBoolean(value As String) As Boolean
        If value.ToUpper = "T" Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
