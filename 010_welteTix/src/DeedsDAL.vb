''' <summary>
''' Reads and writes deed rows of the DEEDS.DBF table through a DbRoutines engine, mapping each row
''' to a ccLink.DEED. Every public method opens the table, which also resolves the field pointers.
''' It then positions on a record through the IDENTIFY or FILEPROPDT tag, copies values between that
''' record and DEED objects, and closes the table in its Finally block. The table handle and field
''' pointers are instance state that is only valid between that open and close, so the private
''' helpers work only inside a public call. Lookups show errors in a message box and return what
''' they gathered, while adds, updates and deletes rethrow.
''' </summary>
Public Class DeedsDAL
    ''' <summary>
    ''' Engine either handed in by the caller and possibly shared, or created in the constructor;
    ''' _ownsEngine records which.
    ''' </summary>
    Dim _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle from OpenDatabase; zero means the table is closed or the open failed, and the
    ''' Finally blocks test it before closing.
    ''' </summary>
    Dim _deeds As Int32 = 0
    Dim _dataPath As String = String.Empty
    ''' <summary>
    ''' Return code of the last engine call, compared with DbRoutines.RetCode.Success to decide each
    ''' branch.
    ''' </summary>
    Dim _retCode As Int16 = 0
    ''' <summary>
    ''' True only when the constructor created the engine; OpenDatabase then closes all of the
    ''' engine's tables after a failed open.
    ''' </summary>
    Dim _ownsEngine As Boolean = False

    ''' <summary>
    ''' Field pointers filled by Set_Field_Pointers against the current handle; they are only
    ''' meaningful while that handle is open.
    ''' </summary>
    Dim _fileNo As Int32 = 0
    Dim _propId As Int32 = 0 : Dim _identify As Int32 = 0 : Dim _grantee As Int32 = 0 : Dim _grantor As Int32 = 0
    Dim _typeOfDeed As Int32 = 0 : Dim _instrDate As Int32 = 0 : Dim _manOfTitle As Int32 = 0 : Dim _recDate As Int32 = 0
    Dim _docNumber As Int32 = 0 : Dim _consider As Int32 = 0 : Dim _address As Int32 = 0 : Dim _otherInfo As Int32 = 0
    Dim _bookPage As Int32 = 0 : Dim _pageNo As Int32 = 0

    ''' <summary>
    ''' dataPath is joined directly to "DEEDS.DBF" in OpenDatabase, so it must already end with a
    ''' separator for the file to be found in that folder.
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
    ''' <summary>
    ''' Starting values for a DEED: -1 for IDENTIFY and PROPID, 0 for CONSIDER, empty strings and no
    ''' INSTRDATE. RECDATE is not set here, so it keeps the type's own default until a stored date
    ''' is read.
    ''' </summary>
    Private Function Initialize_Field_Values() As ccLink.DEED
        Return New ccLink.DEED With
            {
             .ADDRESS = String.Empty,
             .BOOKPAGE = String.Empty,
             .CONSIDER = 0,
             .DOCNUMBER = String.Empty,
             .GRANTEE = String.Empty,
             .GRANTOR = String.Empty,
             .IDENTIFY = -1,
             .INSTRDATE = Nothing,
             .MANOFTITLE = String.Empty,
             .OTHERINFO = String.Empty,
             .PAGENO = String.Empty,
             .PROPID = -1,
             .TYPEOFDEED = String.Empty
            }
    End Function
    ''' <summary>
    ''' Looks up each column by name on the handle just opened. It must run after every
    ''' OpenDatabase, because the pointers belong to that handle; the catch rethrows unchanged.
    ''' </summary>
    Private Sub Set_Field_Pointers()
        Try
            _fileNo = _dbEngine.GetFieldPointer(_deeds, "FILENO")
            _address = _dbEngine.GetFieldPointer(_deeds, "ADDRESS")
            _bookPage = _dbEngine.GetFieldPointer(_deeds, "BOOKPAGE")
            _consider = _dbEngine.GetFieldPointer(_deeds, "CONSIDER")
            _docNumber = _dbEngine.GetFieldPointer(_deeds, "DOCNUMBER")
            _grantee = _dbEngine.GetFieldPointer(_deeds, "GRANTEE")
            _grantor = _dbEngine.GetFieldPointer(_deeds, "GRANTOR")
            _identify = _dbEngine.GetFieldPointer(_deeds, "IDENTIFY")
            _instrDate = _dbEngine.GetFieldPointer(_deeds, "INSTRDATE")
            _manOfTitle = _dbEngine.GetFieldPointer(_deeds, "MANOFTITLE")
            _otherInfo = _dbEngine.GetFieldPointer(_deeds, "OTHERINFO")
            _pageNo = _dbEngine.GetFieldPointer(_deeds, "PAGENO")
            _propId = _dbEngine.GetFieldPointer(_deeds, "PROPID")
            _recDate = _dbEngine.GetFieldPointer(_deeds, "RECDATE")
            _typeOfDeed = _dbEngine.GetFieldPointer(_deeds, "TYPEOFDEED")
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Copies the record the engine is currently positioned on into a fresh DEED. GRANTEE, GRANTOR
    ''' and OTHERINFO are read as memo fields, and CONSIDER is read as a double.
    ''' </summary>
    Private Function Get_Field_Values() As ccLink.DEED
        Dim entItem As ccLink.DEED = Initialize_Field_Values()
        Try
            With entItem
                .ADDRESS = _dbEngine.GetFieldValue_String(_address)
                .BOOKPAGE = _dbEngine.GetFieldValue_String(_bookPage)
                .CONSIDER = _dbEngine.GetFieldValue_Double(_consider)
                .DOCNUMBER = _dbEngine.GetFieldValue_String(_docNumber)
                .GRANTEE = _dbEngine.GetFieldValue_Memo(_grantee)
                .GRANTOR = _dbEngine.GetFieldValue_Memo(_grantor)
                .IDENTIFY = _dbEngine.GetFieldValue_Integer(_identify)
                ' The engine returns dates as strings. An empty string leaves INSTRDATE as
                ' initialized, and anything else is parsed with the invariant culture, which reads
                ' month first, matching the MM/dd/yyyy text that Set_Field_Values writes.
                Dim dateValue As String = _dbEngine.GetFieldValue_Date(_instrDate)
                If dateValue <> String.Empty Then
                    .INSTRDATE = Date.Parse(dateValue, Globalization.CultureInfo.InvariantCulture)
                End If
                .MANOFTITLE = _dbEngine.GetFieldValue_String(_manOfTitle)
                .OTHERINFO = _dbEngine.GetFieldValue_Memo(_otherInfo)
                .PAGENO = _dbEngine.GetFieldValue_String(_pageNo)
                .PROPID = _dbEngine.GetFieldValue_Integer(_propId)
                ' dateValue is reused for RECDATE under the same rule: empty leaves the date
                ' unset.
                dateValue = _dbEngine.GetFieldValue_Date(_recDate)
                If dateValue <> String.Empty Then
                    .RECDATE = Date.Parse(dateValue, Globalization.CultureInfo.InvariantCulture)
                End If
                .TYPEOFDEED = _dbEngine.GetFieldValue_String(_typeOfDeed)
            End With
        Catch ex As Exception
            Throw
        End Try
        Return entItem
    End Function
    ''' <summary>
    ''' Writes a DEED into the record currently being added or locked. FILENO is written
    ''' upper-cased, and only when it is non-empty. Nullable fields without a value are skipped, so
    ''' the record keeps whatever it already holds, while string fields are always written, even
    ''' when empty.
    ''' </summary>
    Private Sub Set_Field_Values(entItem As ccLink.DEED, fileNo As String)
        Try
            fileNo = fileNo.ToUpper()
            With entItem
                If fileNo <> String.Empty Then _dbEngine.SetFieldValue(_fileNo, fileNo)
                If .PROPID.HasValue Then _dbEngine.SetFieldValue(_propId, .PROPID.Value)
                If .IDENTIFY.HasValue Then _dbEngine.SetFieldValue(_identify, .IDENTIFY.Value)
                _dbEngine.SetFieldValue(_grantee, .GRANTEE, DbRoutines.GetStringMethodTypes.MemoType)
                _dbEngine.SetFieldValue(_grantor, .GRANTOR, DbRoutines.GetStringMethodTypes.MemoType)
                _dbEngine.SetFieldValue(_typeOfDeed, .TYPEOFDEED)
                ' Dates go back as MM/dd/yyyy text with the DateType method, and CONSIDER below is
                ' converted to Double before it is written.
                If .INSTRDATE.HasValue Then _dbEngine.SetFieldValue(_instrDate, .INSTRDATE.Value.ToString("MM/dd/yyyy"), DbRoutines.GetStringMethodTypes.DateType)
                If .RECDATE.HasValue Then _dbEngine.SetFieldValue(_recDate, .RECDATE.Value.ToString("MM/dd/yyyy"), DbRoutines.GetStringMethodTypes.DateType)
                _dbEngine.SetFieldValue(_manOfTitle, .MANOFTITLE)
                _dbEngine.SetFieldValue(_bookPage, .BOOKPAGE)
                _dbEngine.SetFieldValue(_docNumber, .DOCNUMBER)
                If .CONSIDER.HasValue Then _dbEngine.SetFieldValue(_consider, CDbl(.CONSIDER.Value))
                _dbEngine.SetFieldValue(_address, .ADDRESS)
                _dbEngine.SetFieldValue(_otherInfo, .OTHERINFO, DbRoutines.GetStringMethodTypes.MemoType)
                _dbEngine.SetFieldValue(_pageNo, .PAGENO)
            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Adds each DEED as a new record. Each item's IDENTIFY is the last IDENTIFY tag value plus
    ''' one, read through Val, which yields 0 for an empty tag, so the first record gets 1; if the
    ''' last value is "41", the next item gets 42. The method returns True if any record finished
    ''' adding. An item whose AddRecordStart fails is skipped, and its IDENTIFY is left unchanged.
    ''' </summary>
    Public Overloads Function AddRecord(entItems As List(Of ccLink.DEED), fileNo As String) As Boolean
        Dim successful As Boolean = False
        Try
            ' A Nothing fileNo throws here, before anything is opened, and the exception is
            ' rethrown.
            fileNo = fileNo.ToUpper()
            If OpenDatabase() Then
                For Each entItem In entItems
                    Dim last As Integer = Val(_dbEngine.GetLastTagValue(_deeds, "IDENTIFY")) + 1
                    _retCode = _dbEngine.AddRecordStart(_deeds)
                    If _retCode = DbRoutines.RetCode.Success Then
                        entItem.IDENTIFY = last
                        Set_Field_Values(entItem, fileNo)
                        _retCode = _dbEngine.AddRecordFinish(_deeds)
                        If _retCode = DbRoutines.RetCode.Success Then successful = True
                    End If
                Next
            End If
        Catch ex As Exception
            Throw
        Finally
            ' CloseDatabase also resets the handle to zero, so the next call starts from a closed
            ' state.
            If _deeds <> 0 Then CloseDatabase()
        End Try
        Return successful
    End Function
    ''' <summary>
    ''' Single-item add. Unlike the list overload, IDENTIFY is assigned as last tag value plus one
    ''' before AddRecordStart, so the caller's object gets the new number even when the add fails.
    ''' </summary>
    Public Overloads Function AddRecord(entItem As ccLink.DEED, fileNo As String) As Boolean
        Dim successful As Boolean = False
        Try
            fileNo = fileNo.ToUpper()
            If OpenDatabase() Then
                entItem.IDENTIFY = Val(_dbEngine.GetLastTagValue(_deeds, "IDENTIFY")) + 1
                _retCode = _dbEngine.AddRecordStart(_deeds)
                If _retCode = DbRoutines.RetCode.Success Then
                    Set_Field_Values(entItem, fileNo)
                    _retCode = _dbEngine.AddRecordFinish(_deeds)
                    If _retCode = DbRoutines.RetCode.Success Then successful = True
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _deeds <> 0 Then CloseDatabase()
        End Try
        Return successful
    End Function
    ''' <summary>
    ''' Deletes only the one record that the seek on the IDENTIFY tag positions on. It returns False
    ''' when the open or seek fails or the record cannot be locked.
    ''' </summary>
    Public Overloads Function DeleteRecord(ByVal id As Long) As Boolean
        Dim successful As Boolean = False
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_deeds, "IDENTIFY")
                _retCode = _dbEngine.SeekDatabase(_deeds, id)
                If _retCode = DbRoutines.RetCode.Success Then
                    If _dbEngine.LockTheRecord(_deeds) Then
                        _dbEngine.DeleteRecord(_deeds)
                        successful = True
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _deeds <> 0 Then CloseDatabase()
        End Try
        Return successful
    End Function
    ''' <summary>
    ''' Deletes every deed of a file. The key is the upper-cased file number padded by PadSearch for
    ''' the FILENO field, searched on the FILEPROPDT tag, so it matches all records beginning with
    ''' that file number. It returns True if at least one record was deleted.
    ''' </summary>
    Public Overloads Function DeleteRecord(fileNo As String) As Boolean
        Dim successful As Boolean = False
        Try
            fileNo = fileNo.ToUpper()
            If OpenDatabase() Then
                _dbEngine.SelectTag(_deeds, "FILEPROPDT")
                Dim searchKey As String = _dbEngine.PadSearch(_fileNo, fileNo)
                _retCode = _dbEngine.FindDatabase(_deeds, searchKey)
                ' After each delete, FindDatabase runs again with the same key instead of
                ' FindDatabaseNext, so every pass restarts at the first remaining match. The loop
                ' ends once the key finds nothing or a record cannot be locked.
                While _retCode = DbRoutines.RetCode.Success
                    If _dbEngine.LockTheRecord(_deeds) Then
                        _dbEngine.DeleteRecord(_deeds)
                        successful = True
                    Else
                        Exit While
                    End If
                    _retCode = _dbEngine.FindDatabase(_deeds, searchKey)
                End While
            End If
        Catch ex As Exception
            Throw
        Finally
            If _deeds <> 0 Then CloseDatabase()
        End Try
        Return successful
    End Function
    ''' <summary>
    ''' Same restart-from-first loop as the file-only overload, but the key appends the padded
    ''' property id to the padded file number, so only that file's deeds for one property are
    ''' removed.
    ''' </summary>
    Public Overloads Function DeleteRecord(fileNo As String, propertyId As Long) As Boolean
        Dim successful As Boolean = False
        Try
            fileNo = fileNo.ToUpper()
            If OpenDatabase() Then
                _dbEngine.SelectTag(_deeds, "FILEPROPDT")
                Dim searchKey As String = _dbEngine.PadSearch(_fileNo, fileNo) & _dbEngine.PadSearch(_propId, propertyId)
                _retCode = _dbEngine.FindDatabase(_deeds, searchKey)
                While _retCode = DbRoutines.RetCode.Success
                    If _dbEngine.LockTheRecord(_deeds) Then
                        _dbEngine.DeleteRecord(_deeds)
                        successful = True
                    Else
                        Exit While
                    End If
                    _retCode = _dbEngine.FindDatabase(_deeds, searchKey)
                End While
            End If
        Catch ex As Exception
            Throw
        Finally
            If _deeds <> 0 Then CloseDatabase()
        End Try
        Return successful
    End Function
    ''' <summary>
    ''' Collects every deed of a file: FindDatabase takes the first match of the padded key on
    ''' FILEPROPDT, and FindDatabaseNext walks forward while matches continue. A failed open or no
    ''' match gives an empty list, and an error shows a message box and returns the records read so
    ''' far.
    ''' </summary>
    Public Overloads Function GetRecord(fileNo As String) As List(Of ccLink.DEED)
        Dim entItems As New List(Of ccLink.DEED)
        Try
            fileNo = fileNo.ToUpper()
            If OpenDatabase() Then
                _dbEngine.SelectTag(_deeds, "FILEPROPDT")
                Dim searchKey As String = _dbEngine.PadSearch(_fileNo, fileNo)
                _retCode = _dbEngine.FindDatabase(_deeds, searchKey)
                While _retCode = DbRoutines.RetCode.Success
                    Dim entItem As ccLink.DEED = Get_Field_Values()
                    If entItem IsNot Nothing Then entItems.Add(entItem)
                    _retCode = _dbEngine.FindDatabaseNext(_deeds, searchKey)
                End While
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString())
        Finally
            If _deeds <> 0 Then CloseDatabase()
        End Try
        Return entItems
    End Function
    ''' <summary>
    ''' Same walk as the file-only lookup, with the key extended by the padded property id so only
    ''' that property's deeds are returned.
    ''' </summary>
    Public Overloads Function GetRecord(fileNo As String, propertyId As Long) As List(Of ccLink.DEED)
        Dim entItems As New List(Of ccLink.DEED)
        Try
            fileNo = fileNo.ToUpper()
            If OpenDatabase() Then
                _dbEngine.SelectTag(_deeds, "FILEPROPDT")
                Dim searchKey As String = _dbEngine.PadSearch(_fileNo, fileNo) & _dbEngine.PadSearch(_propId, propertyId)
                _retCode = _dbEngine.FindDatabase(_deeds, searchKey)
                While _retCode = DbRoutines.RetCode.Success
                    Dim entItem As ccLink.DEED = Get_Field_Values()
                    If entItem IsNot Nothing Then entItems.Add(entItem)
                    _retCode = _dbEngine.FindDatabaseNext(_deeds, searchKey)
                End While
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString())
        Finally
            If _deeds <> 0 Then CloseDatabase()
        End Try
        Return entItems
    End Function
    ''' <summary>
    ''' Looks up one deed by IDENTIFY using FindDatabase with the numeric id. It returns Nothing
    ''' when the open fails, nothing matches, or an error is shown.
    ''' </summary>
    Public Overloads Function GetRecord(id As Long) As ccLink.DEED
        Dim entItem As ccLink.DEED = Nothing
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_deeds, "IDENTIFY")
                _retCode = _dbEngine.FindDatabase(_deeds, id)
                If _retCode = DbRoutines.RetCode.Success Then
                    entItem = Get_Field_Values()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString())
        Finally
            If _deeds <> 0 Then CloseDatabase()
        End Try
        Return entItem
    End Function
    ''' <summary>
    ''' Updates a deed if one with its IDENTIFY exists, otherwise adds it. A missing or non-positive
    ''' IDENTIFY is first replaced by last tag value plus one; with a last value of 41 the item gets
    ''' 42 before the seek. When the seek misses, the record is added with that IDENTIFY. When it
    ''' hits, the record is locked, overwritten and unlocked.
    ''' </summary>
    Public Overloads Function UpdateRecord(entItem As ccLink.DEED, fileNo As String) As Boolean
        Dim successful As Boolean = False
        Try
            fileNo = fileNo.ToUpper()
            If OpenDatabase() Then
                If Not entItem.IDENTIFY.HasValue OrElse entItem.IDENTIFY <= 0 Then
                    entItem.IDENTIFY = Val(_dbEngine.GetLastTagValue(_deeds, "IDENTIFY")) + 1
                End If
                _dbEngine.SelectTag(_deeds, "IDENTIFY")
                _retCode = _dbEngine.SeekDatabase(_deeds, entItem.IDENTIFY.Value)
                If _retCode <> DbRoutines.RetCode.Success Then
                    _retCode = _dbEngine.AddRecordStart(_deeds)
                    If _retCode = DbRoutines.RetCode.Success Then
                        Set_Field_Values(entItem, fileNo)
                        _retCode = _dbEngine.AddRecordFinish(_deeds)
                        If _retCode = DbRoutines.RetCode.Success Then successful = True
                    End If
                Else
                    If _dbEngine.LockTheRecord(_deeds) Then
                        Set_Field_Values(entItem, fileNo)
                        ' Success depends on the unlock result; if the lock fails, nothing is
                        ' written and the method returns False.
                        _retCode = _dbEngine.UnlockTheRecord(_deeds)
                        If _retCode = DbRoutines.RetCode.Success Then successful = True
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _deeds <> 0 Then CloseDatabase()
        End Try
        Return successful
    End Function
    ''' <summary>
    ''' Applies the same update-or-add rule to each item while the table stays open, selecting the
    ''' IDENTIFY tag again on every pass. It returns True if any item was added or updated.
    ''' </summary>
    Public Overloads Function UpdateRecord(entItems As List(Of ccLink.DEED), fileNo As String) As Boolean
        Dim successful As Boolean = False
        Try
            fileNo = fileNo.ToUpper()
            If OpenDatabase() Then
                For Each entItem In entItems
                    If Not entItem.IDENTIFY.HasValue OrElse entItem.IDENTIFY <= 0 Then
                        entItem.IDENTIFY = Val(_dbEngine.GetLastTagValue(_deeds, "IDENTIFY")) + 1
                    End If
                    _dbEngine.SelectTag(_deeds, "IDENTIFY")
                    _retCode = _dbEngine.SeekDatabase(_deeds, entItem.IDENTIFY.Value)
                    If _retCode <> DbRoutines.RetCode.Success Then
                        _retCode = _dbEngine.AddRecordStart(_deeds)
                        If _retCode = DbRoutines.RetCode.Success Then
                            Set_Field_Values(entItem, fileNo)
                            _retCode = _dbEngine.AddRecordFinish(_deeds)
                            If _retCode = DbRoutines.RetCode.Success Then successful = True
                        End If
                    Else
                        If _dbEngine.LockTheRecord(_deeds) Then
                            Set_Field_Values(entItem, fileNo)
                            _retCode = _dbEngine.UnlockTheRecord(_deeds)
                            If _retCode = DbRoutines.RetCode.Success Then successful = True
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            Throw
        Finally
            If _deeds <> 0 Then CloseDatabase()
        End Try
        Return successful
    End Function
    Private Function OpenDatabase() As Boolean
        _deeds = _dbEngine.OpenDatabase(_dataPath & "DEEDS.DBF")
        ' A zero handle means the open failed, and CloseDatabasesAll is then called on the engine,
        ' not just on this table, when this object owns the engine.
        If _deeds = 0 Then
            If _ownsEngine Then _dbEngine.CloseDatabasesAll()
            Return False
        Else
            ' Field pointers are resolved on every successful open because they are tied to the
            ' new handle.
            Set_Field_Pointers()
            Return True
        End If
    End Function
    ''' <summary>
    ''' Zeroing the handle marks the table closed, so a second call or the Finally test does
    ''' nothing.
    ''' </summary>
    Private Sub CloseDatabase()
        If _deeds <> 0 Then _dbEngine.CloseDatabase(_deeds)
        _deeds = 0
    End Sub

    ''' <summary>
    ''' Case-insensitive: "T" or "t" gives True, and any other text gives False; a Nothing value
    ''' throws at ToUpper.
    ''' </summary>
    Private Function ConvertToBoolean(value As String) As Boolean
        If value.ToUpper() = "T" Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Zero gives False; every other value, negative included, gives True.
    ''' </summary>
    Private Function ConvertToBoolean(value As Integer) As Boolean
        If value = 0 Then
            Return False
        Else
            Return True
        End If
    End Function
End Class
