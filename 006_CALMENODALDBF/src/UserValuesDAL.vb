' Reads and writes USERVALUES.DBF under the data path through a shared DbRoutines engine, mapping
' its FILENO, USERVAR and USERVALUE fields to UserValue objects. Each public method opens the
' table, which also refreshes the field pointers. It then seeks under the FILENOVAR tag with keys
' built by PadSearch, and closes the table in its Finally block. The handle, pointers and return
' code are instance fields, so each public call replaces them.
Imports CALMENO.DAL.EDMX

Public Class UserValuesDAL
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle; zero means closed or not opened. The Finally blocks test it as a Boolean,
    ''' where any nonzero value counts as True.
    ''' </summary>
    Private _userValues As Int32 = 0
    Private _dataPath As String = String.Empty
    Private _retCode As Int16 = 0
    ''' <summary>
    ''' Field pointers are valid only for the handle that Set_Field_Pointers looked them up on.
    ''' </summary>
    Private _fileNo As Int32 = 0
    Private _userVar As Int32 = 0
    Private _userValue As Int32 = 0

    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub

    Private Function Initialize_Field_Values() As UserValue
        Return New UserValue With {
            .FileNo = String.Empty,
            .USERVAR = String.Empty,
            .USERVALUE1 = String.Empty
        }
    End Function

    Private Sub Set_Field_Pointers()
        Try
            _fileNo = _dbEngine.GetFieldPointer(_userValues, "FILENO")
            _userVar = _dbEngine.GetFieldPointer(_userValues, "USERVAR")
            _userValue = _dbEngine.GetFieldPointer(_userValues, "USERVALUE")
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Writes one UserValue into the current record, so the caller must have started an add or
    ''' locked a found record. FILENO is written only when fileNo is non-empty. USERVALUE is a memo
    ''' field, so it is written with FieldType.Memo.
    ''' </summary>
    Private Sub Set_Field_Values(ByVal entItem As UserValue, ByVal fileNo As String)
        Try
            With entItem
                fileNo = fileNo.ToUpper 'MUST BE UPPER FOR SEEKING PROPERLY
                If fileNo <> String.Empty Then _dbEngine.SetFieldValue(_fileNo, fileNo, FieldType.Character)
                _dbEngine.SetFieldValue(_userVar, .USERVAR, FieldType.Character)
                _dbEngine.SetFieldValue(_userValue, .USERVALUE1, FieldType.Memo)
            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Function Get_Field_Values() As UserValue
        'MAKE SURE THIS FUNCTION SYNCHRONIZES WITH SET PLEASE
        Get_Field_Values = Initialize_Field_Values()
        Try
            With Get_Field_Values
                .FileNo = _dbEngine.GetFieldValue_String(_fileNo)
                .USERVAR = _dbEngine.GetFieldValue_String(_userVar)
                .USERVALUE1 = _dbEngine.GetFieldValue_Memo(_userValue)
            End With

        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Collects every record matching the file number: the first comes from FindDatabase and the
    ''' rest from FindDatabaseNext until the code is not Success, so no match gives an empty list.
    ''' The table must already be open.
    ''' </summary>
    Private Function Get_Field_Values(ByVal fileNo As String) As List(Of UserValue)
        Get_Field_Values = New List(Of UserValue)
        Try
            Dim _searchKey As String

            fileNo = fileNo.ToUpper    'MUST BE UPPER FOR SEEKING PROPER RECORDS
            _dbEngine.SelectTag(_userValues, "FILENOVAR")
            ' The key holds only the padded FILENO part, whereas the other seeks append the padded
            ' USERVAR part to reach one variable.
            _searchKey = _dbEngine.PadSearch(_fileNo, fileNo)
            _retCode = _dbEngine.FindDatabase(_userValues, _searchKey)

            Do While _retCode = DbRoutines.RetCode.Success
                Dim cc As UserValue = Get_Field_Values()
                If cc Is Nothing = False Then Get_Field_Values.Add(cc)

                _retCode = _dbEngine.FindDatabaseNext(_userValues, _searchKey)
            Loop

        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' A table that fails to open gives an empty list, and the Finally block closes the table
    ''' whether or not the read throws.
    ''' </summary>
    Public Function GetRecord(ByVal fileNo As String) As List(Of UserValue)
        fileNo = fileNo.ToUpper 'MUST BE UPPER FOR SEEKING PROPERLY
        GetRecord = New List(Of UserValue)
        Try
            If OpenDatabase() Then
                'use current field values
                GetRecord = Get_Field_Values(fileNo)
            End If

        Catch ex As Exception
            Throw
        Finally
            If _userValues Then CloseDatabase()
        End Try
    End Function

    ''' <summary>
    ''' Every match overwrites the result, so the last matching record is returned, or Nothing when
    ''' none match or the open fails.
    ''' </summary>
    Public Function GetRecordByUserVar(ByVal UserVar As String, ByVal fileNo As String) As UserValue
        GetRecordByUserVar = Nothing
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_userValues, "FileNoVar")
                Dim _searchKey As String
                _searchKey = _dbEngine.PadSearch(_fileNo, fileNo) & _dbEngine.PadSearch(_userVar, UserVar)
                _retCode = _dbEngine.FindDatabase(_userValues, _searchKey)
                Do While _retCode = DbRoutines.RetCode.Success
                    'use current field values
                    GetRecordByUserVar = Get_Field_Values() 'this may change depending on what you're working with
                    _retCode = _dbEngine.FindDatabaseNext(_userValues, _searchKey)
                Loop
            End If

        Catch ex As Exception
            Throw
        Finally
            If _userValues Then CloseDatabase()
        End Try
    End Function

    ''' <summary>
    ''' Returns True if any add, delete or unlock reports Success; an empty list or a failed open
    ''' returns False. A missing record is added. A found one is locked and overwritten, then
    ''' deleted when its new value is empty or unlocked otherwise. Example: A='1' with no record is
    ''' added, and B='' with a record is deleted.
    ''' </summary>
    Public Function UpdateRecord(ByVal entItem As List(Of UserValue), ByVal fileNo As String) As Boolean
        'VARIABLES USED: FILE NO AND USER VAR / USERVAR1 FROM THE TOP DATA GRID
        UpdateRecord = False
        Try
            fileNo = fileNo.ToUpper() 'MUST BE UPPER FOR SEEKING PROPERLY
            If OpenDatabase() Then
                'use current field values
                _dbEngine.SelectTag(_userValues, "FILENOVAR") 'FILENOVAR
                For Each uv In entItem
                    Dim _searchKey As String = _dbEngine.PadSearch(_fileNo, fileNo) & _dbEngine.PadSearch(_userVar, uv.USERVAR)
                    _retCode = _dbEngine.FindDatabase(_userValues, _searchKey)
                    If _retCode <> DbRoutines.RetCode.Success Then
                        _retCode = _dbEngine.AddRecordStart(_userValues)
                        If _retCode = DbRoutines.RetCode.Success Then
                            Set_Field_Values(uv, fileNo)
                            _retCode = _dbEngine.AddRecordFinish(_userValues)
                            If _retCode = DbRoutines.RetCode.Success Then UpdateRecord = True
                        End If
                    Else
                        ' A record that cannot be locked is skipped and leaves the result
                        ' unchanged.
                        If _dbEngine.LockTheRecord(_userValues) = True Then
                            'REISSUE GET FROM THIS FUNCTION IF YOU HAVEN'T ALREADY THIS CAPTURES IT FRM THE TEXT BOX AREA
                            Set_Field_Values(uv, fileNo)
                            If uv.USERVALUE1 = String.Empty Then
                                _retCode = CShort(_dbEngine.DeleteRecord(_userValues))
                            Else
                                _retCode = _dbEngine.UnlockTheRecord(_userValues)
                            End If
                            If _retCode = DbRoutines.RetCode.Success Then UpdateRecord = True
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            Throw
        Finally
            If _userValues Then CloseDatabase()
        End Try
    End Function

    ''' <summary>
    ''' The file name is appended straight to _dataPath, so the path must already end with a
    ''' separator. A zero handle returns False without setting the pointers.
    ''' </summary>
    Private Function OpenDatabase() As Boolean
        _userValues = _dbEngine.OpenDatabase(_dataPath & "USERVALUES.DBF")
        If _userValues = 0 Then
            OpenDatabase = False
        Else
            Set_Field_Pointers()
            OpenDatabase = True
        End If
    End Function

    Private Sub CloseDatabase()
        If _userValues Then _dbEngine.CloseDatabase(_userValues)
        _userValues = 0
    End Sub

End Class
