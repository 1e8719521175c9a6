' Reads USER_VARIABLES.DBF under the data path through a shared DbRoutines engine, mapping its
' USERVARNB, USERVAR and VARTYPE fields to USER_VARIABLES objects. Each public method opens the
' table, which refreshes the field pointers, then walks or seeks it under a named tag and closes
' it in Finally. One GetRecord overload also pairs each variable with its value from a list of
' UserValue rows, producing UserVarValues.
Imports CALMENO.DAL.EDMX
Imports CALMENO.DAL.EDMX.Models

Public Class UserVariablesDAL
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle; zero when closed or not opened, and tested as a Boolean in the Finally blocks.
    ''' </summary>
    Private _userVariables As Int32 = 0
    Private _dataPath As String = String.Empty
    Private _retCode As Int16 = 0
    Private _userVar As Int32 = 0
    Private _userVarNB As Int32 = 0
    Private _VarType As Int32 = 0

    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub

    Private Function Initialize_Field_Values() As USER_VARIABLES
        Return New USER_VARIABLES With {
            .USERVARNB = String.Empty,
            .USERVAR = String.Empty,
            .VARTYPE = String.Empty
        }
    End Function

    Private Sub Set_Field_Pointers()
        Try
            _userVarNB = _dbEngine.GetFieldPointer(_userVariables, "USERVARNB")
            _userVar = _dbEngine.GetFieldPointer(_userVariables, "USERVAR")
            _VarType = _dbEngine.GetFieldPointer(_userVariables, "VARTYPE")
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the UserValuesDAL reader, a failure here shows the exception in a message box and
    ''' returns Nothing. The callers skip Nothing, so one unreadable record does not end the scan.
    ''' </summary>
    Private Function Get_Field_Values() As USER_VARIABLES
        'MAKE SURE THIS FUNCTION SYNCHRONIZES WITH SET PLEASE
        Get_Field_Values = Initialize_Field_Values()
        Try
            With Get_Field_Values
                .USERVARNB = _dbEngine.GetFieldValue_String(_userVarNB)
                .USERVAR = _dbEngine.GetFieldValue_String(_userVar)
                .VARTYPE = _dbEngine.GetFieldValue_String(_VarType)
            End With

        Catch ex As Exception
            MsgBox(ex.ToString)
            Get_Field_Values = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Walks the whole table in UserVar tag order, from TopDatabase through SkipDatabase, until the
    ''' return code is no longer Success. A failed open gives an empty list.
    ''' </summary>
    Public Function GetRecord() As List(Of USER_VARIABLES)
        GetRecord = New List(Of USER_VARIABLES)
        Try
            If OpenDatabase() Then
                'use current field values
                _dbEngine.SelectTag(_userVariables, "UserVar")
                _retCode = _dbEngine.TopDatabase(_userVariables)
                Do While _retCode = DbRoutines.RetCode.Success
                    Dim cc As USER_VARIABLES = Get_Field_Values()
                    If cc Is Nothing = False Then GetRecord.Add(cc)

                    _retCode = _dbEngine.SkipDatabase(_userVariables)
                Loop
            End If
        Catch ex As Exception
            Throw
        Finally
            If _userVariables Then CloseDatabase()
        End Try
    End Function

    ''' <summary>
    ''' For each variable, takes the USERVALUE1 of the first entry in userValues with the same
    ''' USERVAR, or Nothing when none match. Example: with userValues holding A='5', variable A gets
    ''' Value '5' and variable B gets Nothing. Variables with no stored value still appear in the
    ''' result.
    ''' </summary>
    Public Function GetRecord(ByVal userValues As List(Of UserValue)) As List(Of UserVarValues)
        GetRecord = New List(Of UserVarValues)
        Try
            If OpenDatabase() Then
                'use current field values
                _dbEngine.SelectTag(_userVariables, "UserVar")
                _retCode = _dbEngine.TopDatabase(_userVariables)
                Do While _retCode = DbRoutines.RetCode.Success
                    Dim uv As USER_VARIABLES = Get_Field_Values()
                    If uv Is Nothing = False Then
                        Dim uvv As New UserVarValues
                        uvv.UserVar = uv.USERVAR
                        uvv.VarType = uv.VARTYPE
                        uvv.Value = (From val As UserValue In userValues
                                            Where val.USERVAR = uv.USERVAR
                                            Select val.USERVALUE1).FirstOrDefault()
                        GetRecord.Add(uvv)
                    End If
                    _retCode = _dbEngine.SkipDatabase(_userVariables)
                Loop
            End If
        Catch ex As Exception
            Throw
        Finally
            If _userVariables Then CloseDatabase()
        End Try
    End Function

    ''' <summary>
    ''' Seeks under the UserVarNB tag. Each match overwrites the result, so the last match is
    ''' returned, or Nothing if none match or the open fails.
    ''' </summary>
    Public Function GetRecordByUserVarNB(ByVal UserVarNB As String) As USER_VARIABLES
        GetRecordByUserVarNB = Nothing
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_userVariables, "UserVarNB")
                Dim _searchKey As String = _dbEngine.PadSearch(_userVarNB, UserVarNB)
                _retCode = _dbEngine.FindDatabase(_userVariables, _searchKey)
                Do While _retCode = DbRoutines.RetCode.Success
                    'use current field values
                    GetRecordByUserVarNB = Get_Field_Values() 'this may change depending on what you're working with
                    _retCode = _dbEngine.FindDatabaseNext(_userVariables, _searchKey)
                Loop
            End If
        Catch ex As Exception
            Throw
        Finally
            If _userVariables Then CloseDatabase()
        End Try
    End Function

    ''' <summary>
    ''' The file name is appended straight to _dataPath. A zero handle returns False and leaves the
    ''' field pointers unset.
    ''' </summary>
    Private Function OpenDatabase() As Boolean
        _userVariables = _dbEngine.OpenDatabase(_dataPath & "USER_VARIABLES.DBF")
        If _userVariables = 0 Then
            OpenDatabase = False
        Else
            Set_Field_Pointers()
            OpenDatabase = True
        End If
    End Function

    ''' <summary>
    ''' Resets the handle to zero after closing, so a later Finally check does not close it again.
    ''' </summary>
    Private Sub CloseDatabase()
        If _userVariables Then _dbEngine.CloseDatabase(_userVariables)
        _userVariables = 0
    End Sub

End Class
