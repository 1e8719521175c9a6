' Reads and writes deed rows in DEEDS.DBF through the DbRoutines engine, mapping each row to an
' EDMX.DEED entity. Every public method opens the table with OpenDatabase, which also caches the
' field pointers through Set_Field_Pointers, then does its work and closes the table in its
' Finally block, so no handle is held between calls. Lookups by identifier use the IDENTIFY tag.
' Lookups by file number, or by file number plus property, use the FILEPROPDT tag with a partial
' key built by PadSearch. Adds and updates assign the next IDENTIFY from the last tag value and
' then fill the record through Set_Field_Values. Write and delete methods rethrow errors, while
' the read methods show them in a message box and return what they have.
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.Linq

Public Class DeedsDAL

#Region "Private Class Members"
    ''' <summary>
    ''' Engine supplied by the caller; every open, seek, read and write in this class goes through
    ''' it.
    ''' </summary>
    Dim _dbEngine As DbRoutines = Nothing

    ''' <summary>
    ''' Table handle from the last OpenDatabase; zero means the table is not open, and CloseDatabase
    ''' sets it back to zero.
    ''' </summary>
    Dim _deeds As Integer = 0
    Dim _dataPath As String = String.Empty

    ''' <summary>
    ''' Return code of the most recent engine call, compared against DbRoutines.RetCode.Success to
    ''' choose the next step.
    ''' </summary>
    Dim _retCode As Short = 0
    '---------------------------------------------------------------
    Dim _fileNo As Integer = 0
    ''' <summary>
    ''' Like _fileNo above, each of these holds a DEEDS.DBF field pointer that Set_Field_Pointers
    ''' fills on every open and that the engine's get and set calls take; they stay zero until the
    ''' first successful open.
    ''' </summary>
    Dim _propId As Integer = 0
    Dim _identify As Integer = 0
    Dim _grantee As Integer = 0
    Dim _grantor As Integer = 0
    Dim _typeOfDeed As Integer = 0
    Dim _instrDate As Integer = 0
    Dim _manOfTitle As Integer = 0
    Dim _recDate As Integer = 0
    Dim _docNumber As Integer = 0
    Dim _consider As Integer = 0
    Dim _address As Integer = 0
    Dim _otherInfo As Integer = 0
    Dim _bookPage As Integer = 0
    Dim _pageNo As Integer = 0
#End Region


#Region "Public Class Methods"

    ''' <summary>
    ''' Stores the settings only; the table is not opened until a public method needs it.
    ''' </summary>
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)

        _dataPath = dataPath
        _dbEngine = dbEngine

    End Sub

#End Region


#Region "Private Class Methods"

    ''' <summary>
    ''' Builds an entity with each listed member set to an empty or sentinel value (-1 for IDENTIFY
    ''' and PROPID, Nothing for INSTRDATE) before Get_Field_Values overwrites them; RECDATE is not
    ''' listed, so it keeps the type's default.
    ''' </summary>
    Private Function Initialize_Field_Values() As EDMX.DEED

        Return New EDMX.DEED With {
            .ADDRESS = String.Empty,
            .BOOKPAGE = String.Empty,
            .CONSIDER = 0D,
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
    ''' Only T, in either case, yields True; any other text, including TRUE, yields False because
    ''' the whole upper-cased string is compared.
    ''' </summary>
    Private Function ConvertToBoolean(ByVal value As String) As Boolean

        If (value.ToUpper = "T") Then
            Return True
        Else
            Return False
        End If

    End Function


    ''' <summary>
    ''' Must run after every successful open, because the pointers are looked up against the current
    ''' _deeds handle; OpenDatabase calls it for that reason. Any exception from the engine is
    ''' passed on to OpenDatabase and its caller.
    ''' </summary>
    Private Sub Set_Field_Pointers()

        Try
            _fileNo = _dbEngine.GetFieldPointer(_deeds, "FILENO")
            '-----------------------------------------------------------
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
    ''' Copies the record the engine is positioned on into a new entity, so it must follow a
    ''' successful FindDatabase or FindDatabaseNext. GRANTEE, GRANTOR and OTHERINFO are read as memo
    ''' fields, dates as text, CONSIDER as Double and the two identifiers as Integer. Errors are
    ''' passed on, so a caller never receives a half-filled entity from it.
    ''' </summary>
    Private Function Get_Field_Values() As EDMX.DEED

        Dim entity As EDMX.DEED = Initialize_Field_Values()

        Dim value As String = ""

        Try
            With entity
                .ADDRESS = _dbEngine.GetFieldValue_String(_address)
                .BOOKPAGE = _dbEngine.GetFieldValue_String(_bookPage)
                .CONSIDER = _dbEngine.GetFieldValue_Double(_consider)
                .DOCNUMBER = _dbEngine.GetFieldValue_String(_docNumber)
                .GRANTEE = _dbEngine.GetFieldValue_Memo(_grantee)
                .GRANTOR = _dbEngine.GetFieldValue_Memo(_grantor)
                .IDENTIFY = _dbEngine.GetFieldValue_Integer(_identify)
                ' An empty date string leaves INSTRDATE at Nothing instead of being passed to
                ' Date.Parse, which would fail on empty text.
                value = _dbEngine.GetFieldValue_Date(_instrDate)
                If (value <> String.Empty) Then
                    ' InvariantCulture reads an all-numeric date month first, the same order that
                    ' Set_Field_Values writes with MM/dd/yyyy.
                    .INSTRDATE = Date.Parse(value, Globalization.CultureInfo.InvariantCulture)
                End If
                .MANOFTITLE = _dbEngine.GetFieldValue_String(_manOfTitle)
                .OTHERINFO = _dbEngine.GetFieldValue_Memo(_otherInfo)
                .PAGENO = _dbEngine.GetFieldValue_String(_pageNo)
                .PROPID = _dbEngine.GetFieldValue_Integer(_propId)
                value = _dbEngine.GetFieldValue_Date(_recDate)
                If (value <> String.Empty) Then
                    .RECDATE = Date.Parse(value, Globalization.CultureInfo.InvariantCulture)
                End If
                .TYPEOFDEED = _dbEngine.GetFieldValue_String(_typeOfDeed)
            End With


        Catch ex As Exception
            Throw
        End Try

        Return entity

    End Function

    ''' <summary>
    ''' Writes into the current record, so call it only between AddRecordStart and AddRecordFinish
    ''' or while the record is locked. Nullable members without a value are skipped, which keeps
    ''' their stored values on update. Exceptions raised here are passed on to the caller.
    ''' </summary>
    Private Sub Set_Field_Values(ByVal entItem As EDMX.DEED, ByVal fileNo As String)

        Try

            'Set all of the fields with values from the given object...

            fileNo = fileNo.ToUpper()

            ' An empty file number leaves FILENO as it is, so an update need not restate the file;
            ' the value is upper-cased above to match the upper-cased keys the lookups build.
            If (fileNo <> String.Empty) Then
                _dbEngine.SetFieldValue(_fileNo, fileNo, FieldType.Character)
            End If

            If entItem.PROPID.HasValue Then
                _dbEngine.SetFieldValue(_propId, entItem.PROPID.Value)
            End If

            If (entItem.IDENTIFY.HasValue) Then
                _dbEngine.SetFieldValue(_identify, entItem.IDENTIFY.Value)
            End If

            ' Text and memo members are written whatever they hold, unlike the nullable members
            ' before and after them, which are skipped when they have no value.
            _dbEngine.SetFieldValue(_grantee, entItem.GRANTEE, FieldType.Memo)
            _dbEngine.SetFieldValue(_grantor, entItem.GRANTOR, FieldType.Memo)
            _dbEngine.SetFieldValue(_typeOfDeed, entItem.TYPEOFDEED, FieldType.Character)

            ' Dates are written as MM/dd/yyyy text with FieldType.Dates, and Get_Field_Values
            ' parses them back month first.
            If entItem.INSTRDATE.HasValue Then _dbEngine.SetFieldValue(_instrDate, entItem.INSTRDATE.Value.ToString("MM/dd/yyyy"), FieldType.Dates)
            If entItem.RECDATE.HasValue Then _dbEngine.SetFieldValue(_recDate, entItem.RECDATE.Value.ToString("MM/dd/yyyy"), FieldType.Dates)

            _dbEngine.SetFieldValue(_manOfTitle, entItem.MANOFTITLE, FieldType.Character)
            _dbEngine.SetFieldValue(_bookPage, entItem.BOOKPAGE, FieldType.Character)
            _dbEngine.SetFieldValue(_docNumber, entItem.DOCNUMBER, FieldType.Character)

            If (entItem.CONSIDER.HasValue) Then
                ' CONSIDER is converted to Double for the numeric field; Get_Field_Values reads it
                ' back with GetFieldValue_Double.
                _dbEngine.SetFieldValue(_consider, CDbl(entItem.CONSIDER.Value))
            End If

            _dbEngine.SetFieldValue(_address, entItem.ADDRESS, FieldType.Character)
            _dbEngine.SetFieldValue(_otherInfo, entItem.OTHERINFO, FieldType.Memo)
            _dbEngine.SetFieldValue(_pageNo, entItem.PAGENO, FieldType.Character)

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Adds every entity in the list under the given file number within one open of the table.
    ''' Returns True if at least one record was saved, since a later failure does not reset it; an
    ''' empty list or a failed open returns False.
    ''' </summary>
    Public Function AddRecord(ByVal entItems As List(Of EDMX.DEED), ByVal fileNo As String) As Boolean

        'Adds the given records to the deeds database...

        Dim success As Boolean = False

        Dim newIdent As Integer = 0

        Try

            fileNo = fileNo.ToUpper()

            If OpenDatabase() Then

                '1. Add the new records...

                For Each entItem As EDMX.DEED In entItems

                    'Get the next identifier...

                    newIdent = CInt(Val(_dbEngine.GetLastTagValue(_deeds, "IDENTIFY")) + 1.0#)
                    ' The new identifier is the last IDENTIFY tag value plus one, e.g. a last
                    ' value of 41 gives 42, and it is written back into the caller's entity.
                    entItem.IDENTIFY = newIdent

                    'Start the new record...

                    _retCode = _dbEngine.AddRecordStart(_deeds)

                    ' If AddRecordStart fails, the item is skipped but keeps the identifier
                    ' assigned above.
                    If (_retCode = DbRoutines.RetCode.Success) Then

                        'Set the individual field values...   

                        Set_Field_Values(entItem, fileNo)

                        'Save the new record...

                        _retCode = _dbEngine.AddRecordFinish(_deeds)

                        If (_retCode = DbRoutines.RetCode.Success) Then
                            success = True
                        End If

                    End If

                Next

            End If

        Catch ex As Exception
            Throw

        Finally
            ' A nonzero handle converts to True, so the table is closed only when OpenDatabase got
            ' it open, including when a later step threw.
            If (_deeds) Then
                CloseDatabase()
            End If
        End Try

        Return success

    End Function

    ''' <summary>
    ''' Same steps as the list overload for one entity; returns True only when AddRecordFinish
    ''' reports success.
    ''' </summary>
    Public Function AddRecord(ByVal entItem As EDMX.DEED, ByVal fileNo As String) As Boolean

        'Adds the given record to the deeds database...

        Dim success As Boolean = False

        Try

            fileNo = fileNo.ToUpper()

            If OpenDatabase() Then

                '1. Add the new record...

                'Get the next identifier...

                entItem.IDENTIFY = CInt(Val(_dbEngine.GetLastTagValue(_deeds, "IDENTIFY")) + 1.0#)

                'Start the new record...

                _retCode = _dbEngine.AddRecordStart(_deeds)

                If (_retCode = DbRoutines.RetCode.Success) Then

                    'Set the individual field values...   

                    Set_Field_Values(entItem, fileNo)

                    'Save the new record...

                    _retCode = _dbEngine.AddRecordFinish(_deeds)

                    If (_retCode = DbRoutines.RetCode.Success) Then
                        success = True
                    End If

                End If

            End If

        Catch ex As Exception
            Throw

        Finally
            If (_deeds) Then
                CloseDatabase()
            End If
        End Try

        Return success

    End Function

    ''' <summary>
    ''' Seeks the IDENTIFY tag for the exact id, converted to Double for the numeric key, and
    ''' deletes that one record. Returns False when the table does not open or no record matches.
    ''' </summary>
    Public Function DeleteRecord(ByVal id As Long) As Boolean

        'Deletes the given record from the deeds database...

        Dim success As Boolean = False

        Try

            If OpenDatabase() Then

                'Position to the record...

                _dbEngine.SelectTag(_deeds, "IDENTIFY")

                _retCode = _dbEngine.SeekDatabase(_deeds, CDbl(id))

                If (_retCode = DbRoutines.RetCode.Success) Then

                    'Delete the record...

                    success = _dbEngine.DeleteRecord(_deeds)

                End If

            End If

        Catch ex As Exception
            Throw

        Finally
            If (_deeds) Then
                CloseDatabase()
            End If
        End Try

        Return success

    End Function

    ''' <summary>
    ''' Deletes every record whose FILEPROPDT key begins with the file number and returns the result
    ''' of the last delete: False when nothing matched or a delete failed, True when each match was
    ''' removed.
    ''' </summary>
    Public Function DeleteRecord(ByVal fileNo As String) As Boolean

        'Deletes records from the deeds database based on a filing number...

        Dim success As Boolean = False

        Dim partialKey As String = String.Empty

        Try

            fileNo = fileNo.ToUpper()

            If OpenDatabase() Then

                '1. Find the record based on the file number...

                _dbEngine.SelectTag(_deeds, "FILEPROPDT")

                'Create the partial key...

                partialKey = _dbEngine.PadSearch(_fileNo, fileNo)

                ' The prefix is built from the upper-cased file number alone, so it covers every
                ' property filed under it.
                _retCode = _dbEngine.FindDatabase(_deeds, partialKey)

                Do While (_retCode = DbRoutines.RetCode.Success)

                    '2. Delete the record found...

                    success = _dbEngine.DeleteRecord(_deeds)
                    If Not success Then Exit Do

                    ' FindDatabase runs again from the start after each delete instead of stepping
                    ' to the next record. The loop ends when no record with this key prefix
                    ' remains or a delete fails.
                    _retCode = _dbEngine.FindDatabase(_deeds, partialKey)

                Loop

            End If

        Catch ex As Exception
            Throw

        Finally
            If (_deeds) Then
                CloseDatabase()
            End If
        End Try

        Return success

    End Function

    ''' <summary>
    ''' Narrows the delete to one property of a file: the prefix adds the PROPID segment after
    ''' FILENO, so other properties under the same file are kept. The return value follows the same
    ''' rule as the file-only overload.
    ''' </summary>
    Public Function DeleteRecord(ByVal fileNo As String, ByVal propertyId As Long) As Boolean

        'Deletes records from the deeds database based on a filing number...

        Dim success As Boolean = False

        Dim partialKey As String = String.Empty

        Try

            fileNo = fileNo.ToUpper()

            If OpenDatabase() Then

                '1. Find the record based on the file number...

                _dbEngine.SelectTag(_deeds, "FILEPROPDT")

                'Create the partial key...

                partialKey = _dbEngine.PadSearch(_fileNo, fileNo) &
                             _dbEngine.PadSearch(_propId, CDbl(propertyId))

                _retCode = _dbEngine.FindDatabase(_deeds, partialKey)

                Do While (_retCode = DbRoutines.RetCode.Success)

                    '2. Delete the record found...

                    success = _dbEngine.DeleteRecord(_deeds)
                    If Not success Then Exit Do

                    _retCode = _dbEngine.FindDatabase(_deeds, partialKey)

                Loop

            End If

        Catch ex As Exception
            Throw

        Finally
            If (_deeds) Then
                CloseDatabase()
            End If
        End Try

        Return success

    End Function

    ''' <summary>
    ''' Collects every record found under the file number on the FILEPROPDT tag. Errors are shown in
    ''' a message box and not thrown, so a caller gets whatever was read before the failure, or an
    ''' empty list.
    ''' </summary>
    Public Function GetRecord(ByVal fileNo As String) As List(Of EDMX.DEED)

        'Returns the record from the deeds database for the given file...

        Dim deeds As New List(Of EDMX.DEED)

        Dim deed As EDMX.DEED = Nothing

        Dim partialKey As String = String.Empty

        Try

            fileNo = fileNo.ToUpper()

            If OpenDatabase() Then

                _dbEngine.SelectTag(_deeds, "FILEPROPDT")

                'Create the partial key...

                partialKey = _dbEngine.PadSearch(_fileNo, fileNo)

                _retCode = _dbEngine.FindDatabase(_deeds, partialKey)

                Do While (_retCode = DbRoutines.RetCode.Success)

                    'Get the record data...

                    deed = Get_Field_Values()

                    If deed IsNot Nothing Then
                        deeds.Add(deed)
                    End If

                    'Get next record...

                    _retCode = _dbEngine.FindDatabaseNext(_deeds, partialKey)

                Loop

            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString(), MsgBoxStyle.OkOnly)

        Finally
            If (_deeds) Then
                CloseDatabase()
            End If
        End Try

        Return deeds

    End Function

    ''' <summary>
    ''' Same as the file-only read, but the prefix adds the PROPID segment, so only records of that
    ''' property within the file are returned.
    ''' </summary>
    Public Function GetRecord(ByVal fileNo As String, ByVal propertyId As Long) As List(Of EDMX.DEED)

        'Returns the record from the deeds database for the given file...

        Dim deeds As New List(Of EDMX.DEED)

        Dim deed As EDMX.DEED = Nothing

        Dim partialKey As String = String.Empty

        Try

            fileNo = fileNo.ToUpper()

            If OpenDatabase() Then

                _dbEngine.SelectTag(_deeds, "FILEPROPDT")

                'Create the partial key...

                partialKey = _dbEngine.PadSearch(_fileNo, fileNo) &
                             _dbEngine.PadSearch(_propId, CDbl(propertyId))

                _retCode = _dbEngine.FindDatabase(_deeds, partialKey)

                Do While (_retCode = DbRoutines.RetCode.Success)

                    'Get the record data...

                    deed = Get_Field_Values()

                    If deed IsNot Nothing Then
                        deeds.Add(deed)
                    End If

                    'Get next record...

                    _retCode = _dbEngine.FindDatabaseNext(_deeds, partialKey)

                Loop

            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString(), MsgBoxStyle.OkOnly)

        Finally
            If (_deeds) Then
                CloseDatabase()
            End If
        End Try

        Return deeds

    End Function

    ''' <summary>
    ''' Finds the single record with this IDENTIFY value through FindDatabase, not the SeekDatabase
    ''' used by the delete and update paths. Returns Nothing when the table does not open, no record
    ''' matches or an error is shown.
    ''' </summary>
    Public Function GetRecord(ByVal id As Long) As EDMX.DEED

        'Returns the record from the deeds database for the given id...

        Dim deed As EDMX.DEED = Nothing

        Try

            If OpenDatabase() Then

                _dbEngine.SelectTag(_deeds, "IDENTIFY")

                _retCode = _dbEngine.FindDatabase(_deeds, CDbl(id))

                If (_retCode = DbRoutines.RetCode.Success) Then

                    'Get the record data...

                    deed = Get_Field_Values()

                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString(), MsgBoxStyle.OkOnly)

        Finally
            If (_deeds) Then
                CloseDatabase()
            End If
        End Try

        Return deed

    End Function

    ''' <summary>
    ''' Saves one entity either in place or as a new record. An IDENTIFY that is missing or not
    ''' above zero is first replaced with the last tag value plus one, e.g. 0 with a last value of
    ''' 17 becomes 18. The seek on IDENTIFY then picks the path: no match adds a record, while a
    ''' match is locked, rewritten and unlocked. Returns True only when the final add or unlock
    ''' succeeds.
    ''' </summary>
    Public Function UpdateRecord(ByVal entItem As EDMX.DEED, ByVal fileNo As String) As Boolean

        'Updates a record in the deeds database...

        Dim success As Boolean = False

        Try

            fileNo = fileNo.ToUpper()

            If OpenDatabase() Then

                If (Not entItem.IDENTIFY.HasValue) OrElse (entItem.IDENTIFY.Value <= 0) Then
                    entItem.IDENTIFY = CInt(Val(_dbEngine.GetLastTagValue(_deeds, "IDENTIFY")) + 1.0#)
                End If

                _dbEngine.SelectTag(_deeds, "IDENTIFY")

                'Position to the deed record to be updated...

                _retCode = _dbEngine.SeekDatabase(_deeds, entItem.IDENTIFY.Value)

                'Check for record not found...

                If (_retCode <> DbRoutines.RetCode.Success) Then

                    'Start the new record...

                    _retCode = _dbEngine.AddRecordStart(_deeds)

                    If (_retCode = DbRoutines.RetCode.Success) Then

                        'Set the individual field values...   

                        Set_Field_Values(entItem, fileNo)

                        'Save the new record...

                        _retCode = _dbEngine.AddRecordFinish(_deeds)

                        If (_retCode = DbRoutines.RetCode.Success) Then
                            success = True
                        End If

                    End If

                Else

                    'record already exists, lock and update...

                    If (_dbEngine.LockTheRecord(_deeds)) Then

                        'Set the individual field values...   

                        Set_Field_Values(entItem, fileNo)

                        'Unlock the record...

                        _retCode = _dbEngine.UnlockTheRecord(_deeds)

                        ' Success depends on the unlock; a failed lock skips both the write and
                        ' this check, which leaves False.
                        If (_retCode = DbRoutines.RetCode.Success) Then
                            success = True
                        End If

                    End If

                End If

            End If

        Catch ex As Exception
            Throw

        Finally
            If (_deeds) Then
                CloseDatabase()
            End If
        End Try

        Return success

    End Function

    ''' <summary>
    ''' Runs the single-entity update steps for each item within one open of the table, selecting
    ''' IDENTIFY again each time. Returns True if any item was added or updated, so failures of
    ''' other items do not show in the result.
    ''' </summary>
    Public Function UpdateRecord(ByVal entItems As List(Of EDMX.DEED), ByVal fileNo As String) As Boolean

        'Updates records in the deeds database...

        Dim success As Boolean = False

        Try

            fileNo = fileNo.ToUpper()

            If OpenDatabase() Then

                For Each entItem As EDMX.DEED In entItems

                    If (Not entItem.IDENTIFY.HasValue) OrElse (entItem.IDENTIFY.Value <= 0) Then
                        entItem.IDENTIFY = CInt(Val(_dbEngine.GetLastTagValue(_deeds, "IDENTIFY")) + 1.0#)
                    End If

                    _dbEngine.SelectTag(_deeds, "IDENTIFY")

                    'Position to the deed record to be updated...

                    _retCode = _dbEngine.SeekDatabase(_deeds, entItem.IDENTIFY.Value)

                    'Check for record not found...

                    If (_retCode <> DbRoutines.RetCode.Success) Then

                        'Start the new record...

                        _retCode = _dbEngine.AddRecordStart(_deeds)

                        If (_retCode = DbRoutines.RetCode.Success) Then

                            'Set the individual field values...   

                            Set_Field_Values(entItem, fileNo)

                            'Save the new record...

                            _retCode = _dbEngine.AddRecordFinish(_deeds)

                            If (_retCode = DbRoutines.RetCode.Success) Then
                                success = True
                            End If

                        End If

                    Else

                        'record already exists, lock and update...

                        If (_dbEngine.LockTheRecord(_deeds)) Then

                            'Set the individual field values...   

                            Set_Field_Values(entItem, fileNo)

                            'Unlock the record...

                            _retCode = _dbEngine.UnlockTheRecord(_deeds)

                            If (_retCode = DbRoutines.RetCode.Success) Then
                                success = True
                            End If

                        End If

                    End If

                Next

            End If

        Catch ex As Exception
            Throw

        Finally
            If (_deeds) Then
                CloseDatabase()
            End If
        End Try

        Return success

    End Function

    ''' <summary>
    ''' Joins the data path and file name by plain concatenation, so dataPath must end with a
    ''' separator, e.g. data\ gives data\DEEDS.DBF. A zero handle means the open failed, and False
    ''' is returned without setting field pointers.
    ''' </summary>
    Private Function OpenDatabase() As Boolean

        _deeds = _dbEngine.OpenDatabase(_dataPath + "DEEDS.DBF")

        If (_deeds = 0) Then
            Return False
        End If

        Set_Field_Pointers()

        Return True

    End Function

    ''' <summary>
    ''' Sets the handle to zero even when it was already zero, so the Finally checks and the next
    ''' OpenDatabase start from a closed state.
    ''' </summary>
    Private Sub CloseDatabase()

        If _deeds Then
            _dbEngine.CloseDatabase(_deeds)
        End If

        _deeds = 0

    End Sub

    ''' <summary>
    ''' Zero maps to False and any other value to True, e.g. both -1 and 1 give True.
    ''' </summary>
    Private Function ConvertToBoolean(ByVal value As Integer) As Boolean

        If (value = 0) Then
            Return False
        End If

        Return True

    End Function

#End Region

End Class
