' Maps rows of the ZIPCODES.DBF table to ZIPCODE objects through a DbRoutines engine, for lookups,
' additions, upserts, deletions and a bulk STATE rewrite. Every public method opens the table,
' resolves the column pointers, works on it and closes it in a Finally block, so no handle is kept
' between calls. Lookups choose an index tag and build a search key by joining PadSearch results
' for the state, county and city columns in that order, then walk the matches. Methods share the
' handle, the column pointers and the last return code as instance fields, so an instance should
' not serve overlapping calls.
Imports System.Collections.Generic
Imports welteTix
Imports welteTix.ccLink

Public Class ZipCodeDAL

#Region "Class Level Variable"

    ''' <summary>
    ''' Engine through which every table call goes. The constructor always sets it, so it is never
    ''' Nothing afterwards.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Handle of the open table. Zero means closed or failed to open, and the Finally blocks test
    ''' it to decide whether to close.
    ''' </summary>
    Private _zipCodes As Integer = 0
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Return code of the most recent engine call. Zero is treated as success or "record found",
    ''' and any other value ends a search loop.
    ''' </summary>
    Private _retCode As Short = 0
    ''' <summary>
    ''' Column pointers, resolved again on each open. Get_Field_Values and Set_Field_Values read
    ''' them, so they are only valid while the table is open.
    ''' </summary>
    Private _city As Integer = 0
    Private _state As Integer = 0
    Private _zip As Integer = 0
    Private _county As Integer = 0
    Private _stateFip As Integer = 0
    Private _countyFip As Integer = 0
    Private _stCntyFip As Integer = 0

    ''' <summary>
    ''' dataPath is joined directly to the file name, so it must end with a path separator. Passing
    ''' Nothing for dbEngine makes the instance create its own DbRoutines.
    ''' </summary>
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        _dataPath = dataPath
        If dbEngine Is Nothing Then
            _dbEngine = New DbRoutines()
        Else
            _dbEngine = dbEngine
        End If
    End Sub

#End Region ' Class Level Variable

#Region "Private Helper Methods"

    ''' <summary>
    ''' Gives every column an empty string, so a field the engine does not overwrite is left empty
    ''' rather than Nothing.
    ''' </summary>
    Private Function Initialize_Field_Values() As ZIPCODE
        Return New ZIPCODE() With {
            .CITY = String.Empty,
            .STATE = String.Empty,
            .ZIP = String.Empty,
            .COUNTY = String.Empty,
            .STATEFIP = String.Empty,
            .COUNTYFIP = String.Empty,
            .STCNTYFIP = String.Empty
        }
    End Function

    ''' <summary>
    ''' Must run after a successful open and before any field read or write. OpenDatabase calls it
    ''' right after getting a nonzero handle.
    ''' </summary>
    Private Sub Set_Field_Pointers()
        Try
            _city = _dbEngine.GetFieldPointer(_zipCodes, "CITY")
            _state = _dbEngine.GetFieldPointer(_zipCodes, "STATE")
            _zip = _dbEngine.GetFieldPointer(_zipCodes, "ZIP")
            _county = _dbEngine.GetFieldPointer(_zipCodes, "COUNTY")
            _stateFip = _dbEngine.GetFieldPointer(_zipCodes, "STATEFIP")
            _countyFip = _dbEngine.GetFieldPointer(_zipCodes, "COUNTYFIP")
            _stCntyFip = _dbEngine.GetFieldPointer(_zipCodes, "STCNTYFIP")

        Catch ex1 As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Reads the columns of the record the engine is currently positioned on. It never returns
    ''' Nothing, because it starts from the empty-initialised object.
    ''' </summary>
    Private Function Get_Field_Values() As ZIPCODE
        Dim entItem As ZIPCODE = Initialize_Field_Values()

        Try
            With entItem
                .CITY = _dbEngine.GetFieldValue_String(_city)
                .STATE = _dbEngine.GetFieldValue_String(_state)
                .ZIP = _dbEngine.GetFieldValue_String(_zip)
                .COUNTY = _dbEngine.GetFieldValue_String(_county)
                .STATEFIP = _dbEngine.GetFieldValue_String(_stateFip)
                .COUNTYFIP = _dbEngine.GetFieldValue_String(_countyFip)
                .STCNTYFIP = _dbEngine.GetFieldValue_String(_stCntyFip)
            End With

        Catch ex1 As Exception
            Throw
        End Try

        Return entItem
    End Function

    ''' <summary>
    ''' Writes every column from entItem into the current record, so callers must first position on
    ''' a record or start an add.
    ''' </summary>
    Private Sub Set_Field_Values(ByVal entItem As ZIPCODE)
        Try
            With entItem
                _dbEngine.SetFieldValue(_city, .CITY, 0)
                _dbEngine.SetFieldValue(_state, .STATE, 0)
                _dbEngine.SetFieldValue(_zip, .ZIP, 0)
                _dbEngine.SetFieldValue(_county, .COUNTY, 0)
                _dbEngine.SetFieldValue(_stateFip, .STATEFIP, 0)
                _dbEngine.SetFieldValue(_countyFip, .COUNTYFIP, 0)
                _dbEngine.SetFieldValue(_stCntyFip, .STCNTYFIP, 0)
            End With

        Catch ex1 As Exception
            Throw
        End Try
    End Sub

#End Region ' Private Helper Methods

#Region "Table Maintenance Methods"

    ''' <summary>
    ''' Adds without checking for an existing row. It returns True only when both AddRecordStart and
    ''' AddRecordFinish return 0, and False when the open fails.
    ''' </summary>
    Public Function AddRecord(ByVal entItem As ZIPCODE) As Boolean
        Dim retVal As Boolean = False

        Try
            If OpenDatabase() Then
                _retCode = _dbEngine.AddRecordStart(_zipCodes)
                If _retCode = 0 Then
                    Set_Field_Values(entItem)
                    _retCode = _dbEngine.AddRecordFinish(_zipCodes)
                    If _retCode = 0 Then
                        retVal = True
                    End If
                End If
            End If

        Catch ex As Exception
            Throw
        Finally
            ' An Integer used as a condition is true for any nonzero handle, so the table is
            ' closed only if it was opened.
            If _zipCodes Then
                CloseDatabase()
            End If
        End Try

        Return retVal
    End Function

    ''' <summary>
    ''' Deletes every record whose key starts with the given state and county. The result is True
    ''' even when nothing matched or the open failed.
    ''' </summary>
    Public Function DeleteRecord(ByVal state As String, ByVal County As String) As Boolean
        Dim retVal As Boolean = True

        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_zipCodes, "STCNTYCITY")
                Dim searchStr As String = _dbEngine.PadSearch(_state, state) + _dbEngine.PadSearch(_county, County)
                ' After each delete, the search starts again from FindDatabase instead of stepping
                ' forward. The loop ends only when no record with the key remains.
                _retCode = _dbEngine.FindDatabase(_zipCodes, searchStr)
                While _retCode = 0
                    If _retCode = 0 Then
                        _dbEngine.DeleteRecord(_zipCodes)
                    End If

                    _retCode = _dbEngine.FindDatabase(_zipCodes, searchStr)
                End While
            End If

        Catch ex As Exception
            Throw
        Finally
            If _zipCodes Then
                CloseDatabase()
            End If
        End Try

        Return retVal
    End Function


    ''' <summary>
    ''' Same as the two-part overload, with the city appended as the third key segment, so it
    ''' removes only that city's rows.
    ''' </summary>
    Public Function DeleteRecord(ByVal state As String, ByVal County As String, ByVal City As String) As Boolean
        Dim retVal As Boolean = True

        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_zipCodes, "STCNTYCITY")
                Dim searchStr As String = _dbEngine.PadSearch(_state, state) + _dbEngine.PadSearch(_county, County) + _dbEngine.PadSearch(_city, City)
                _retCode = _dbEngine.FindDatabase(_zipCodes, searchStr)
                While _retCode = 0
                    If _retCode = 0 Then
                        _dbEngine.DeleteRecord(_zipCodes)
                    End If

                    _retCode = _dbEngine.FindDatabase(_zipCodes, searchStr)
                End While
            End If

        Catch ex As Exception
            Throw
        Finally
            If _zipCodes Then
                CloseDatabase()
            End If
        End Try

        Return retVal
    End Function

    ''' <summary>
    ''' Deletes only the rows in the state/county/city group whose ZIP column equals zip exactly, as
    ''' a case-sensitive string comparison.
    ''' </summary>
    Public Function DeleteRecord(ByVal state As String, ByVal County As String, ByVal City As String, ByVal Zip As String) As Boolean
        Dim retVal As Boolean = True

        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_zipCodes, "STCNTYCITY")
                Dim searchStr As String = _dbEngine.PadSearch(_state, state) + _dbEngine.PadSearch(_county, County) + _dbEngine.PadSearch(_city, City)
                _retCode = _dbEngine.FindDatabase(_zipCodes, searchStr)
                While _retCode = 0
                    ' Example: a city holds rows A(zip 1), B(zip 2), C(zip 1), and zip is "1". A
                    ' is deleted and the search restarts at B, which does not match, so it steps
                    ' on to C. C is deleted and the search restarts at B again. Stepping on from B
                    ' finds nothing, so the loop ends.
                    If Get_Field_Values().ZIP = Zip Then
                        _dbEngine.DeleteRecord(_zipCodes)
                        _retCode = _dbEngine.FindDatabase(_zipCodes, searchStr)
                    Else
                        ' A row that does not match is skipped with FindDatabaseNext. Restarting
                        ' from FindDatabase here would land on the same row and loop forever.
                        _retCode = _dbEngine.FindDatabaseNext(_zipCodes, searchStr)
                    End If
                End While
            End If

        Catch ex As Exception
            Throw
        Finally
            If _zipCodes Then
                CloseDatabase()
            End If
        End Try

        Return retVal
    End Function

    ''' <summary>
    ''' Uses the STCITY tag instead of STCNTYCITY, with only the state as the key, and removes every
    ''' row found for it.
    ''' </summary>
    Public Function DeleteRecord(ByVal state As String) As Boolean
        Dim retVal As Boolean = True

        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_zipCodes, "STCITY")
                Dim searchStr As String = _dbEngine.PadSearch(_state, state)
                _retCode = _dbEngine.FindDatabase(_zipCodes, searchStr)
                While _retCode = 0
                    If _retCode = 0 Then
                        _dbEngine.DeleteRecord(_zipCodes)
                    End If

                    _retCode = _dbEngine.FindDatabase(_zipCodes, searchStr)
                End While
            End If

        Catch ex As Exception
            Throw
        Finally
            If _zipCodes Then
                CloseDatabase()
            End If
        End Try

        Return retVal
    End Function

#End Region ' Table Maintenance Methods

#Region "Get Methods"

    ''' <summary>
    ''' Returns all rows whose key starts with the state, using just the leading segment of the
    ''' STCNTYCITY key.
    ''' </summary>
    Public Function GetRecord(ByVal state As String) As List(Of ZIPCODE)
        Dim entList As List(Of ZIPCODE) = New List(Of ZIPCODE)
        Dim entItem As ZIPCODE = Nothing

        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_zipCodes, "STCNTYCITY")
                Dim searchStr As String = _dbEngine.PadSearch(_state, state)
                _retCode = _dbEngine.FindDatabase(_zipCodes, searchStr)
                While _retCode = 0
                    entItem = Get_Field_Values()
                    If Not entItem Is Nothing Then
                        entList.Add(entItem)
                    End If

                    _retCode = _dbEngine.FindDatabaseNext(_zipCodes, searchStr)
                End While
            End If

        Catch ex As Exception
            ' Unlike the maintenance methods, a failure here shows a message box and does not
            ' throw. The caller gets whatever rows were read before the error, possibly none.
            MsgBox(ex.Message.ToString)
        Finally
            If _zipCodes Then
                CloseDatabase()
            End If
        End Try

        Return entList
    End Function

    ''' <summary>
    ''' Walks the whole table in STCNTYCITY order, from TopDatabase through SkipDatabase, and
    ''' returns one (STATE, COUNTY) pair per row. Pairs repeat once for each row that shares them.
    ''' </summary>
    Public Function GetRecord() As List(Of Tuple(Of String, String))
        Dim entList As List(Of Tuple(Of String, String)) = New List(Of Tuple(Of String, String))
        Dim entItem As ZIPCODE = Nothing

        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_zipCodes, "STCNTYCITY")

                _retCode = _dbEngine.TopDatabase(_zipCodes)
                While _retCode = 0
                    entItem = Get_Field_Values()
                    If Not entItem Is Nothing Then
                        entList.Add(New Tuple(Of String, String)(entItem.STATE, entItem.COUNTY))
                    End If

                    _retCode = _dbEngine.SkipDatabase(_zipCodes)
                End While
            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            If _zipCodes Then
                CloseDatabase()
            End If
        End Try

        Return entList
    End Function

    ''' <summary>
    ''' Same as the state-only lookup, with the county appended to the key to narrow the matches.
    ''' </summary>
    Public Function GetRecord(ByVal state As String, ByVal county As String) As List(Of ZIPCODE)
        Dim entList As List(Of ZIPCODE) = New List(Of ZIPCODE)
        Dim entItem As ZIPCODE = Nothing

        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_zipCodes, "STCNTYCITY")
                Dim searchStr As String = _dbEngine.PadSearch(_state, state) + _dbEngine.PadSearch(_county, county)
                _retCode = _dbEngine.FindDatabase(_zipCodes, searchStr)
                While _retCode = 0
                    entItem = Get_Field_Values()
                    If Not entItem Is Nothing Then
                        entList.Add(entItem)
                    End If

                    _retCode = _dbEngine.FindDatabaseNext(_zipCodes, searchStr)
                End While
            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            If _zipCodes Then
                CloseDatabase()
            End If
        End Try

        Return entList
    End Function


    ''' <summary>
    ''' Matches on all three key segments. It still returns a list, because several rows, such as
    ''' different ZIPs, can share a city.
    ''' </summary>
    Public Function GetRecord(ByVal state As String, ByVal county As String, ByVal city As String) As List(Of ZIPCODE)
        Dim entList As List(Of ZIPCODE) = New List(Of ZIPCODE)
        Dim entItem As ZIPCODE = Nothing

        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_zipCodes, "STCNTYCITY")
                Dim searchStr As String = _dbEngine.PadSearch(_state, state) + _dbEngine.PadSearch(_county, county) + _dbEngine.PadSearch(_city, city)
                _retCode = _dbEngine.FindDatabase(_zipCodes, searchStr)
                While _retCode = 0
                    entItem = Get_Field_Values()
                    If Not entItem Is Nothing Then
                        entList.Add(entItem)
                    End If

                    _retCode = _dbEngine.FindDatabaseNext(_zipCodes, searchStr)
                End While
            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            If _zipCodes Then
                CloseDatabase()
            End If
        End Try

        Return entList
    End Function

    ''' <summary>
    ''' Searches on the ZIP tag. The result is a list because the lookup does not assume that a ZIP
    ''' value appears only once.
    ''' </summary>
    Public Function GetRecordByZip(ByVal zip As String) As List(Of ZIPCODE)
        Dim entList As List(Of ZIPCODE) = New List(Of ZIPCODE)
        Dim entItem As ZIPCODE = Nothing

        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_zipCodes, "ZIP")
                Dim searchStr As String = _dbEngine.PadSearch(_zip, zip)
                _retCode = _dbEngine.FindDatabase(_zipCodes, searchStr)
                While _retCode = 0
                    entItem = Get_Field_Values()
                    If Not entItem Is Nothing Then
                        entList.Add(entItem)
                    End If

                    _retCode = _dbEngine.FindDatabaseNext(_zipCodes, searchStr)
                End While
            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            If _zipCodes Then
                CloseDatabase()
            End If
        End Try

        Return entList
    End Function

#End Region ' Get Methods

#Region "Update Methods"

    ''' <summary>
    ''' Upsert keyed on ZIP. If no row is found it adds one; otherwise it overwrites the first row
    ''' found under a record lock.
    ''' </summary>
    Public Function UpdateRecord(ByVal entItem As ZIPCODE) As Boolean
        Dim retVal As Boolean = False

        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_zipCodes, "ZIP")
                Dim searchStr As String = _dbEngine.PadSearch(_zip, entItem.ZIP)
                _retCode = _dbEngine.FindDatabase(_zipCodes, searchStr)
                ' A nonzero code from FindDatabase is taken to mean "no such ZIP", and the branch
                ' falls through to an add.
                If _retCode <> 0 Then
                    _retCode = _dbEngine.AddRecordStart(_zipCodes)
                    If _retCode = 0 Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.AddRecordFinish(_zipCodes)
                        If _retCode = 0 Then
                            retVal = True
                        End If
                    End If
                Else
                    ' When the lock cannot be taken, nothing is written and the method returns
                    ' False. Success is judged by the unlock code, not by the field writes.
                    If _dbEngine.LockTheRecord(_zipCodes) Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.UnlockTheRecord(_zipCodes)
                        If _retCode = 0 Then
                            retVal = True
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            Throw
        Finally
            If _zipCodes Then
                CloseDatabase()
            End If
        End Try

        Return retVal
    End Function

    ''' <summary>
    ''' Rewrites the STATE column to "D.C." on each row found for the key built from an empty state
    ''' segment and the county "District of Columbia". It returns True if at least one row was
    ''' locked, written and unlocked with code 0.
    ''' </summary>
    Public Function UpdateZipsForDC() As Boolean
        Dim retVal As Boolean = False

        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_zipCodes, "STCNTYCITY")
                Dim searchStr As String = _dbEngine.PadSearch(_state, String.Empty) + _dbEngine.PadSearch(_county, "District of Columbia")
                _retCode = _dbEngine.FindDatabase(_zipCodes, searchStr)
                _retCode = _dbEngine.FindDatabase(_zipCodes, searchStr)
                While _retCode = 0
                    If _dbEngine.LockTheRecord(_zipCodes) Then
                        ' The row is read, changed and written back whole, so every column except
                        ' STATE keeps its current value.
                        Dim item As ZIPCODE = Get_Field_Values()
                        item.STATE = "D.C."
                        Set_Field_Values(item)
                        _retCode = _dbEngine.UnlockTheRecord(_zipCodes)
                        If _retCode = 0 Then
                            retVal = True
                        End If
                    End If

                    _retCode = _dbEngine.FindDatabaseNext(_zipCodes, searchStr)
                End While
            End If

        Catch ex As Exception
            Throw
        Finally
            If _zipCodes Then
                CloseDatabase()
            End If
        End Try

        Return retVal
    End Function

#End Region ' Update Methods

#Region "Database Methods"

    ''' <summary>
    ''' A zero handle from the engine means the open failed. Each caller then skips its work and
    ''' returns its default result.
    ''' </summary>
    Private Function OpenDatabase() As Boolean
        _zipCodes = _dbEngine.OpenDatabase(_dataPath & "ZIPCODES.DBF")
        If _zipCodes = 0 Then
            Return False
        Else
            Set_Field_Pointers()
            Return True
        End If
    End Function

    Private Sub CloseDatabase()
        If _zipCodes Then
            _dbEngine.CloseDatabase(_zipCodes)
        End If
        ' The handle is reset even when it was already zero, so a later open starts from a known
        ' state.
        _zipCodes = 0
    End Sub

    ''' <summary>
    ''' "t" and "T" give True, and every other string gives False. A Nothing value throws when
    ''' ToUpper is called.
    ''' </summary>
    Private Function ConvertToBoolean(ByVal value As String) As Boolean
        If value.ToUpper = "T" Then Return True Else Return False
    End Function

    ''' <summary>
    ''' Any nonzero value gives True, for example -1 or 5.
    ''' </summary>
    Private Function ConvertToBoolean(ByVal value As Integer) As Boolean
        If value = 0 Then Return False Else Return True
    End Function

#End Region ' Database Methods

End Class
