' Reads and writes ZIP code records in ZIPCODES.DBF through a DbRoutines engine. Each public
' operation first opens the file and resolves field pointers by column name. It then selects an
' index tag (STCNTYCITY, STCITY or ZIP) and searches with a key built from PadSearch segments. A
' Finally block closes the file, so no handle survives between calls. The handle, pointer and
' return-code fields are per-instance state rebuilt on every call, so calls on one instance must
' not overlap. Read methods show exceptions in a message box and return what they collected, while
' write methods rethrow.
Imports System.Collections.Generic

Public Class ZipCodeDAL
    ''' <summary>
    ''' Engine used for every file operation. A null engine passed to the constructor is replaced
    ''' with a new DbRoutines.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Handle of the open ZIPCODES.DBF. Zero means the file is not open, which the Finally blocks
    ''' and CloseDatabase test before closing.
    ''' </summary>
    Private _zipCodes As Integer = 0
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Last engine return code. It drives each search loop and is compared with
    ''' DbRoutines.RetCode.Success.
    ''' </summary>
    Private _retCode As Short = 0

    ''' <summary>
    ''' Column pointers for the open handle, filled by Set_Field_Pointers. They only mean something
    ''' while _zipCodes is open.
    ''' </summary>
    Private _city As Integer = 0
    Private _state As Integer = 0
    Private _zip As Integer = 0
    Private _county As Integer = 0
    Private _stateFip As Integer = 0
    Private _countyFip As Integer = 0
    Private _stCntyFip As Integer = 0

    ''' <summary>
    ''' The file name is appended directly to dataPath, so the path needs a trailing separator. For
    ''' example, "data\" gives "data\ZIPCODES.DBF", but "data" gives "dataZIPCODES.DBF".
    ''' </summary>
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        MyBase.New()
        _dataPath = dataPath
        If dbEngine Is Nothing Then
            _dbEngine = New DbRoutines
        Else
            _dbEngine = dbEngine
        End If
    End Sub

    ''' <summary>
    ''' Starts every field at String.Empty rather than Nothing, so a fresh ZIPCODE holds seven empty
    ''' strings.
    ''' </summary>
    Private Function Initialize_Field_Values() As ZIPCODE
        Initialize_Field_Values = New ZIPCODE()
        With Initialize_Field_Values
            .CITY = String.Empty
            .STATE = String.Empty
            .ZIP = String.Empty
            .COUNTY = String.Empty
            .STATEFIP = String.Empty
            .COUNTYFIP = String.Empty
            .STCNTYFIP = String.Empty
        End With
    End Function

    ''' <summary>
    ''' Looks up each column by name in the currently open handle. It must run after the file is
    ''' opened and before any field read, write or PadSearch. Any lookup error is rethrown
    ''' unchanged.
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
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Reads the current record's seven columns as strings. It builds a new object on every call
    ''' and never returns Nothing, so the read loops' Nothing checks always add the record.
    ''' </summary>
    Private Function Get_Field_Values() As ZIPCODE
        Get_Field_Values = Initialize_Field_Values()
        Try
            With Get_Field_Values
                .CITY = _dbEngine.GetFieldValue_String(_city)
                .STATE = _dbEngine.GetFieldValue_String(_state)
                .ZIP = _dbEngine.GetFieldValue_String(_zip)
                .COUNTY = _dbEngine.GetFieldValue_String(_county)
                .STATEFIP = _dbEngine.GetFieldValue_String(_stateFip)
                .COUNTYFIP = _dbEngine.GetFieldValue_String(_countyFip)
                .STCNTYFIP = _dbEngine.GetFieldValue_String(_stCntyFip)
            End With
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Writes all seven fields as Character values into the current record. Callers first call
    ''' AddRecordStart or LockTheRecord, and afterwards AddRecordFinish or UnlockTheRecord.
    ''' </summary>
    Private Sub Set_Field_Values(ByVal entItem As ZIPCODE)
        Try
            With entItem
                _dbEngine.SetFieldValue(_city, .CITY, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_state, .STATE, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_zip, .ZIP, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_county, .COUNTY, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_stateFip, .STATEFIP, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_countyFip, .COUNTYFIP, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_stCntyFip, .STCNTYFIP, Enums.FieldType.Character)
            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Appends a record without checking for an existing ZIP, so the same ZIP can be added twice.
    ''' It returns True only when open, AddRecordStart and AddRecordFinish all succeed, and False if
    ''' the file cannot be opened.
    ''' </summary>
    Public Function AddRecord(ByVal entItem As ZIPCODE) As Boolean
        AddRecord = False
        Try
            If OpenDatabase() = True Then
                _retCode = _dbEngine.AddRecordStart(_zipCodes)
                If _retCode = DbRoutines.RetCode.Success Then
                    Set_Field_Values(entItem)
                    _retCode = _dbEngine.AddRecordFinish(_zipCodes)
                    If _retCode = DbRoutines.RetCode.Success Then
                        AddRecord = True
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            ' Close only when the open produced a handle. A failed open leaves _zipCodes at zero.
            If _zipCodes <> 0 Then
                CloseDatabase()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Deletes every record whose STCNTYCITY key starts with the padded state followed by the
    ''' padded county. It returns True whether or not anything matched or a delete failed, so only
    ''' an exception reports a failure.
    ''' </summary>
    Public Function DeleteRecord(ByVal state As String, ByVal County As String) As Boolean
        DeleteRecord = True
        Try
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_zipCodes, "STCNTYCITY")
                ' Segments are concatenated in state-then-county order, each padded by PadSearch
                ' for its own column, so together they form a prefix of the tag's key.
                Dim searchString As String = _dbEngine.PadSearch(_state, state) & _dbEngine.PadSearch(_county, County)
                _retCode = _dbEngine.FindDatabase(_zipCodes, searchString)
                Do While _retCode = DbRoutines.RetCode.Success
                    If _retCode = DbRoutines.RetCode.Success Then
                        If Not _dbEngine.DeleteRecord(_zipCodes) Then Exit Do
                    End If
                    ' The search starts again from the beginning after each delete. The loop
                    ' ends when no matching record is left or a delete fails.
                    _retCode = _dbEngine.FindDatabase(_zipCodes, searchString)
                Loop
            End If
        Catch ex As Exception
            Throw
        Finally
            If _zipCodes <> 0 Then
                CloseDatabase()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Same as the two-argument delete, with the padded city appended to the key. It also returns
    ''' True regardless of outcome.
    ''' </summary>
    Public Function DeleteRecord(ByVal state As String, ByVal County As String, ByVal City As String) As Boolean
        DeleteRecord = True
        Try
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_zipCodes, "STCNTYCITY")
                Dim searchString As String = _dbEngine.PadSearch(_state, state) & _dbEngine.PadSearch(_county, County) &
                                             _dbEngine.PadSearch(_city, City)
                _retCode = _dbEngine.FindDatabase(_zipCodes, searchString)
                Do While _retCode = DbRoutines.RetCode.Success
                    If _retCode = DbRoutines.RetCode.Success Then
                        If Not _dbEngine.DeleteRecord(_zipCodes) Then Exit Do
                    End If
                    _retCode = _dbEngine.FindDatabase(_zipCodes, searchString)
                Loop
            End If
        Catch ex As Exception
            Throw
        Finally
            If _zipCodes <> 0 Then
                CloseDatabase()
            End If
        End Try
    End Function

    ''' <summary>
    ''' The search key still covers only state, county and city. Zip is not in the key and is
    ''' instead compared exactly against each hit's ZIP field.
    ''' </summary>
    Public Function DeleteRecord(ByVal state As String, ByVal County As String, ByVal City As String, ByVal Zip As String) As Boolean
        DeleteRecord = True
        Try
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_zipCodes, "STCNTYCITY")
                Dim searchString As String = _dbEngine.PadSearch(_state, state) & _dbEngine.PadSearch(_county, County) &
                                             _dbEngine.PadSearch(_city, City)
                _retCode = _dbEngine.FindDatabase(_zipCodes, searchString)
                Do While _retCode = DbRoutines.RetCode.Success
                    ' A match is deleted and the search restarts from the first hit. A miss
                    ' advances with FindDatabaseNext. Example: hits A(10001) and B(10002) with Zip
                    ' "10002": A misses, B is deleted, the restart finds A, A misses again, and
                    ' the next search fails, so the loop ends.
                    If Get_Field_Values.ZIP = Zip Then
                        If Not _dbEngine.DeleteRecord(_zipCodes) Then Exit Do
                        _retCode = _dbEngine.FindDatabase(_zipCodes, searchString)
                    Else
                        _retCode = _dbEngine.FindDatabaseNext(_zipCodes, searchString)
                    End If
                Loop
            End If
        Catch ex As Exception
            Throw
        Finally
            If _zipCodes <> 0 Then
                CloseDatabase()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Deletes every record for one state. Unlike the other overloads it searches the STCITY tag
    ''' with the padded state alone, and it always returns True.
    ''' </summary>
    Public Function DeleteRecord(ByVal state As String) As Boolean
        DeleteRecord = True
        Try
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_zipCodes, "STCITY")
                Dim searchString As String = _dbEngine.PadSearch(_state, state)
                _retCode = _dbEngine.FindDatabase(_zipCodes, searchString)
                Do While _retCode = DbRoutines.RetCode.Success
                    If _retCode = DbRoutines.RetCode.Success Then
                        If Not _dbEngine.DeleteRecord(_zipCodes) Then Exit Do
                    End If
                    _retCode = _dbEngine.FindDatabase(_zipCodes, searchString)
                Loop
            End If
        Catch ex As Exception
            Throw
        Finally
            If _zipCodes <> 0 Then
                CloseDatabase()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Collects every record whose STCNTYCITY key starts with the padded state, in tag order.
    ''' FindDatabaseNext moves past each hit without restarting.
    ''' </summary>
    Public Function GetRecord(ByVal state As String) As List(Of ZIPCODE)
        GetRecord = New List(Of ZIPCODE)
        Try
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_zipCodes, "STCNTYCITY")
                Dim searchString As String = _dbEngine.PadSearch(_state, state)
                _retCode = _dbEngine.FindDatabase(_zipCodes, searchString)
                Do While _retCode = DbRoutines.RetCode.Success
                    Dim zipcode = Get_Field_Values()
                    If zipcode IsNot Nothing Then
                        GetRecord.Add(zipcode)
                    End If
                    _retCode = _dbEngine.FindDatabaseNext(_zipCodes, searchString)
                Loop
            End If
        Catch ex As Exception
            ' The exception is shown rather than rethrown. Exit Function returns the records
            ' gathered so far, and Finally still closes the file.
            MsgBox(ex.Message.ToString)
            Exit Function
        Finally
            If _zipCodes <> 0 Then
                CloseDatabase()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Walks the whole file in STCNTYCITY order from TopDatabase via SkipDatabase, giving one
    ''' (STATE, COUNTY) pair per record. Pairs are not de-duplicated, so a county with three records
    ''' yields three identical pairs. If the file cannot be opened, the list is empty.
    ''' </summary>
    Public Function GetRecord() As List(Of System.Tuple(Of String, String))
        GetRecord = New List(Of Tuple(Of String, String))
        Try
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_zipCodes, "STCNTYCITY")
                _retCode = _dbEngine.TopDatabase(_zipCodes)
                Do While _retCode = DbRoutines.RetCode.Success
                    Dim zipcode = Get_Field_Values()
                    If zipcode IsNot Nothing Then
                        GetRecord.Add(New Tuple(Of String, String)(zipcode.STATE, zipcode.COUNTY))
                    End If
                    _retCode = _dbEngine.SkipDatabase(_zipCodes)
                Loop
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            Exit Function
        Finally
            If _zipCodes <> 0 Then
                CloseDatabase()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns the records matching the padded state and county prefix. On an exception it returns
    ''' the partial list after a message box.
    ''' </summary>
    Public Function GetRecord(ByVal state As String, ByVal county As String) As List(Of ZIPCODE)
        GetRecord = New List(Of ZIPCODE)
        Try
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_zipCodes, "STCNTYCITY")
                Dim searchString As String = _dbEngine.PadSearch(_state, state) & _dbEngine.PadSearch(_county, county)
                _retCode = _dbEngine.FindDatabase(_zipCodes, searchString)
                Do While _retCode = DbRoutines.RetCode.Success
                    Dim zipcode = Get_Field_Values()
                    If zipcode IsNot Nothing Then
                        GetRecord.Add(zipcode)
                    End If
                    _retCode = _dbEngine.FindDatabaseNext(_zipCodes, searchString)
                Loop
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            Exit Function
        Finally
            If _zipCodes <> 0 Then
                CloseDatabase()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns the records matching the padded state, county and city prefix, collected the same
    ''' way as the other reads.
    ''' </summary>
    Public Function GetRecord(ByVal state As String, ByVal county As String, ByVal city As String) As List(Of ZIPCODE)
        GetRecord = New List(Of ZIPCODE)
        Try
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_zipCodes, "STCNTYCITY")
                Dim searchString As String = _dbEngine.PadSearch(_state, state) & _dbEngine.PadSearch(_county, county) &
                                             _dbEngine.PadSearch(_city, city)
                _retCode = _dbEngine.FindDatabase(_zipCodes, searchString)
                Do While _retCode = DbRoutines.RetCode.Success
                    Dim zipcode = Get_Field_Values()
                    If zipcode IsNot Nothing Then
                        GetRecord.Add(zipcode)
                    End If
                    _retCode = _dbEngine.FindDatabaseNext(_zipCodes, searchString)
                Loop
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            Exit Function
        Finally
            If _zipCodes <> 0 Then
                CloseDatabase()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Searches the ZIP tag and returns a list, because more than one record can share a ZIP.
    ''' </summary>
    Public Function GetRecordByZip(ByVal zip As String) As List(Of ZIPCODE)
        GetRecordByZip = New List(Of ZIPCODE)
        Try
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_zipCodes, "ZIP")
                Dim searchString As String = _dbEngine.PadSearch(_zip, zip)
                _retCode = _dbEngine.FindDatabase(_zipCodes, searchString)
                Do While _retCode = DbRoutines.RetCode.Success
                    Dim zipcode = Get_Field_Values()
                    If zipcode IsNot Nothing Then
                        GetRecordByZip.Add(zipcode)
                    End If
                    _retCode = _dbEngine.FindDatabaseNext(_zipCodes, searchString)
                Loop
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            Exit Function
        Finally
            If _zipCodes <> 0 Then
                CloseDatabase()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Works as an upsert by ZIP. When no record is found, a new one is added from entItem. When
    ''' one is found, the first hit is locked and all seven fields are overwritten.
    ''' </summary>
    Public Function UpdateRecord(ByVal entItem As ZIPCODE) As Boolean
        UpdateRecord = False
        Try
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_zipCodes, "ZIP")
                Dim searchString = _dbEngine.PadSearch(_zip, entItem.ZIP)
                _retCode = _dbEngine.FindDatabase(_zipCodes, searchString)
                ' Any non-success result from the search, not only "not found", takes the add
                ' path.
                If _retCode <> DbRoutines.RetCode.Success Then
                    _retCode = _dbEngine.AddRecordStart(_zipCodes)
                    If _retCode = DbRoutines.RetCode.Success Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.AddRecordFinish(_zipCodes)
                        If _retCode = DbRoutines.RetCode.Success Then
                            UpdateRecord = True
                        End If
                    End If
                ElseIf _dbEngine.LockTheRecord(_zipCodes) Then
                    Set_Field_Values(entItem)
                    _retCode = _dbEngine.UnlockTheRecord(_zipCodes)
                    If _retCode = DbRoutines.RetCode.Success Then
                        UpdateRecord = True
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _zipCodes <> 0 Then
                CloseDatabase()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Finds records keyed by a padded empty state plus the county "District of Columbia" and sets
    ''' their STATE to "D.C.". Each record is read and rewritten while it is locked.
    ''' </summary>
    Public Function UpdateZipsForDC() As Boolean
        UpdateZipsForDC = False
        Try
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_zipCodes, "STCNTYCITY")
                Dim searchString As String = _dbEngine.PadSearch(_state, String.Empty) &
                                             _dbEngine.PadSearch(_county, "District of Columbia")
                _retCode = _dbEngine.FindDatabase(_zipCodes, searchString)
                _retCode = _dbEngine.FindDatabase(_zipCodes, searchString)
                Do While _retCode = DbRoutines.RetCode.Success
                    If _dbEngine.LockTheRecord(_zipCodes) Then
                        Dim zipcode = Get_Field_Values()
                        zipcode.STATE = "D.C."
                        Set_Field_Values(zipcode)

                        _retCode = _dbEngine.UnlockTheRecord(_zipCodes)
                        ' The result becomes True once any one record is written and unlocked. A
                        ' later failure does not reset it to False.
                        If _retCode = DbRoutines.RetCode.Success Then
                            UpdateZipsForDC = True
                        End If
                    End If

                    _retCode = _dbEngine.FindDatabaseNext(_zipCodes, searchString)
                Loop
            End If
        Catch ex As Exception
            Throw
        Finally
            If _zipCodes <> 0 Then
                CloseDatabase()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Opens the file and resolves the field pointers again on every open, so they always belong to
    ''' the current handle. A zero handle returns False without touching the pointers.
    ''' </summary>
    Private Function OpenDatabase() As Boolean
        _zipCodes = _dbEngine.OpenDatabase(_dataPath & "ZIPCODES.DBF")
        ' For an Integer, Nothing is zero, so this tests for a failed open.
        If _zipCodes = Nothing Then
            OpenDatabase = False
        Else
            Set_Field_Pointers()
            OpenDatabase = True
        End If
    End Function

    ''' <summary>
    ''' Resets the handle to zero after closing, so a repeated close or a Finally check does
    ''' nothing.
    ''' </summary>
    Private Sub CloseDatabase()
        If _zipCodes <> Nothing Then
            _dbEngine.CloseDatabase(_zipCodes)
        End If
        _zipCodes = Nothing
    End Sub

    ''' <summary>
    ''' Only "t" or "T" gives True. Anything else, including "Y", "1" or an empty string, gives
    ''' False, and a Nothing value throws on ToUpper.
    ''' </summary>
    Private Function ConvertToBoolean(ByVal value As String) As Boolean
        If value.ToUpper = "T" Then
            ConvertToBoolean = True
        Else
            ConvertToBoolean = False
        End If
    End Function

    ''' <summary>
    ''' Any nonzero value gives True, so both 1 and -1 map to True and only 0 maps to False.
    ''' </summary>
    Private Function ConvertToBoolean(ByVal value As Integer) As Boolean
        If value = 0 Then
            ConvertToBoolean = False
        Else
            ConvertToBoolean = True
        End If
    End Function
End Class
