' Reads and writes records of the SERVICES.DBF table through a DbRoutines engine, and maps each
' row to a SERVICE entity. Every public method opens the table, caches field pointers, does its
' work and closes the table in a Finally block, so the handle and pointers last for one call only.
' Get_Field_Values and Set_Field_Values copy data between the current record and a SERVICE, and
' they rely on Set_Field_Pointers having run after the latest open. Errors inside public methods
' are shown in a message box instead of being thrown, so callers see only a shorter list or a
' False result.
Imports System.IO
Imports CALMENO.DAL.EDMX

Public Class ServicesDAL

    ''' <summary>
    ''' The caller supplies the table engine, and this class only opens and closes tables through
    ''' it.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Handle of the open SERVICES table; 0 means not open, which OpenDatabase treats as failure
    ''' and CloseDatabase restores after each call.
    ''' </summary>
    Private _services As Integer = 0

    Dim _dataPath As String = String.Empty
    ''' <summary>
    ''' Last engine return code, overwritten by each navigation, add or unlock call; the loops
    ''' compare it against DbRoutines.RetCode.Success.
    ''' </summary>
    Private _retCode As Short = 0
    ''' <summary>
    ''' This field and the ones below hold field pointers from GetFieldPointer, tied to the handle
    ''' from the latest OpenDatabase.
    ''' </summary>
    Dim _name As Integer = 0
    Dim _state As Integer = 0
    Dim _ID As Integer = 0
    Dim _type As Integer = 0
    Dim _amount As Integer = 0
    Dim _upgrade As Integer = 0
    Dim _group As Integer = 0
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        'Iniialize Data Path And Database Engine
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub

    'Create An Instance Of An Entity Object*******************************************************
    Private Function Initialize_Field_Values() As SERVICE

        ' Starting values for an entity; Get_Field_Values overwrites each one from the current
        ' record.
        Return New SERVICE With {.AMOUNT = 0,
                                  .GROUP = 0,
                                  .ID = 0,
                                  .NAME = String.Empty,
                                  .STATE = String.Empty,
                                  .TYPE = String.Empty,
                                  .UPGRADE = False
                                 }
    End Function


    'Set The Field Pointers To Speed Up The Get & Put Calls***************************************
    Private Sub Set_Field_Pointers()

        Try
            ' Looking each name up once per open lets the get and put calls use integer pointers
            ' instead of field names.
            _amount = _dbEngine.GetFieldPointer(_services, "AMOUNT")
            _group = _dbEngine.GetFieldPointer(_services, "GROUP")
            _ID = _dbEngine.GetFieldPointer(_services, "ID")
            _name = _dbEngine.GetFieldPointer(_services, "NAME")
            _state = _dbEngine.GetFieldPointer(_services, "STATE")
            _type = _dbEngine.GetFieldPointer(_services, "TYPE")
            _upgrade = _dbEngine.GetFieldPointer(_services, "UPGRADE")

        Catch ex As Exception
            ' Rethrows unchanged so the public method's handler shows the message and its Finally
            ' still closes the table.
            Throw
        End Try

    End Sub

    'Moving Data From The Physical Fields To The Dataset*******************************************
    Private Function Get_Field_Values() As SERVICE

        Dim entItem As SERVICE = Initialize_Field_Values()

        Try

            ' All values come from the record the engine is positioned on, so the caller must move
            ' there first with TopDatabase, SkipDatabase or FindDatabase.
            entItem.AMOUNT = _dbEngine.GetFieldValue_Double(_amount)
            entItem.GROUP = _dbEngine.GetFieldValue_Integer(_group)
            entItem.ID = _dbEngine.GetFieldValue_Integer(_ID)
            entItem.NAME = _dbEngine.GetFieldValue_String(_name)
            entItem.STATE = _dbEngine.GetFieldValue_String(_state)
            entItem.TYPE = _dbEngine.GetFieldValue_String(_type)
            entItem.UPGRADE = _dbEngine.GetFieldValue_Boolean(_upgrade)

        Catch ex As Exception
            Throw
        End Try

        Return entItem

    End Function

    'Moving Data From THe Dataset To The Physical Fields******************************************
    Private Sub Set_Field_Values(ByVal entItem As SERVICE)

        Try
            With entItem

                ' The numeric properties are passed with FieldType.Character, while the string
                ' properties below use the overload without a field type.
                _dbEngine.SetFieldValue(_amount, .AMOUNT, FieldType.Character)
                _dbEngine.SetFieldValue(_group, .GROUP, FieldType.Character)
                _dbEngine.SetFieldValue(_ID, .ID, FieldType.Character)
                _dbEngine.SetFieldValue(_name, .NAME)
                _dbEngine.SetFieldValue(_state, .STATE)
                _dbEngine.SetFieldValue(_type, .TYPE)
                ' UPGRADE is stored as a single letter; True writes T and False writes F, and
                ' GetFieldValue_Boolean reads it back.
                If .UPGRADE = True Then
                    _dbEngine.SetFieldValue(_upgrade, "T")
                Else
                    _dbEngine.SetFieldValue(_upgrade, "F")
                End If

            End With
        Catch ex As Exception
            Throw
        End Try

    End Sub

    'Get The Record******************************************************************************
    Public Function GetRecord() As List(Of SERVICE)

        ' Stays empty if the table cannot be opened; if an error occurs mid-scan, the records read
        ' so far are still returned.
        Dim records As List(Of SERVICE) = New List(Of SERVICE)


        'Setting local variables
        Dim entItem As SERVICE

        Try

            'Open Database
            If OpenDatabase() = True Then

                'Select The Indexed Tag "NAME".
                _dbEngine.SelectTag(_services, "NAME")

                'Find The First Record
                _retCode = _dbEngine.TopDatabase(_services)

                'Loop Until Return Code Is Not Zero
                Do While _retCode = DbRoutines.RetCode.Success

                    entItem = Get_Field_Values()
                    If entItem IsNot Nothing Then
                        records.Add(entItem)
                    End If

                    'Get Next Record
                    _retCode = _dbEngine.SkipDatabase(_services, 1)

                Loop

            End If

        Catch ex As Exception
            ' Errors are reported to the user here rather than passed up, and the Finally block
            ' still closes the table.
            MsgBox(ex.Message.ToString)
        Finally
            'Close Database
            If _services <> 0 Then CloseDatabase()
        End Try

        Return records

    End Function

    'Add The Record******************************************************************************
    Public Function AddRecord(ByVal entItem As SERVICE, ByRef RecordExists As Boolean) As Boolean

        ' The result stays False unless AddRecordFinish succeeds; RecordExists is only ever set,
        ' never cleared, so its value on return depends on what the caller passed in.
        AddRecord = False

        Try

            'Open Database
            If OpenDatabase() Then

                'Start The Add Record Process
                _retCode = _dbEngine.AddRecordStart(_services)

                'Check The Return Code
                If _retCode = DbRoutines.RetCode.Success Then

                    'Fill The Dataset Areas With Data
                    Call Set_Field_Values(entItem)

                    'Finish The Add Record Process
                    _retCode = _dbEngine.AddRecordFinish(_services)

                    'Check The Return Code
                    If _retCode = DbRoutines.RetCode.Success Then
                        AddRecord = True
                    ElseIf _retCode = 20 Then
                        ' A finish code of 20 sets the caller's RecordExists flag, while the
                        ' function still returns False.
                        RecordExists = True
                    End If

                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            'Close Database
            If _services <> 0 Then CloseDatabase()
        End Try

    End Function

    'Delete The Record******************************************************************************
    Public Function DeleteRecord(ByVal ID As Int64) As Boolean

        ' Becomes True only when the most recent delete succeeded; if no record has this ID, it
        ' stays False.
        DeleteRecord = False

        Dim searchstring As String

        Try

            'Open Database
            If OpenDatabase() Then

                'Select The Indexed Tag "ID".
                _dbEngine.SelectTag(_services, "ID")

                ' PadSearch builds the key for the ID field so FindDatabase can match it against
                ' the ID tag.
                searchstring = _dbEngine.PadSearch(_ID, ID)

                'Find A Record.
                _retCode = _dbEngine.FindDatabase(_services, searchstring)

                'Loop Until Return Code Is Not Zero
                Do While _retCode = DbRoutines.RetCode.Success

                    'Check The Return Code
                    If _retCode = DbRoutines.RetCode.Success Then DeleteRecord = _dbEngine.DeleteRecord(_services)
                    ' The search repeats after each delete, so every record with this ID is
                    ' removed in turn; a failed delete ends the loop and the function returns
                    ' False.
                    If Not DeleteRecord Then Exit Do

                    'Find A Record.
                    _retCode = _dbEngine.FindDatabase(_services, searchstring)

                Loop

            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            'Close Database
            If _services <> 0 Then CloseDatabase()
        End Try

    End Function

    'Update The Record******************************************************************************
    Public Function UpdateRecord(ByVal entItem As SERVICE) As Boolean

        ' True only if the record is found, locked and then unlocked with a success code; an ID
        ' that is not found leaves the table unchanged.
        UpdateRecord = False
        Dim searchstring As String
        Try

            'Open Database
            If OpenDatabase() Then

                'Select The Indexed Tag "ID".
                _dbEngine.SelectTag(_services, "ID")

                ' Only the first record found for this ID is updated.
                searchstring = _dbEngine.PadSearch(_ID, entItem.ID.Value)

                'Find A Record.
                _retCode = _dbEngine.FindDatabase(_services, searchstring)

                If _retCode = DbRoutines.RetCode.Success Then

                    'Lock The Record For Updating
                    If _dbEngine.LockTheRecord(_services) = True Then

                        'Update The Dataset Areas
                        Call Set_Field_Values(entItem)

                        'Unlock The Record
                        _retCode = _dbEngine.UnlockTheRecord(_services)

                        ' The new values are written between LockTheRecord and UnlockTheRecord,
                        ' and success depends on the unlock return code.
                        If _retCode = DbRoutines.RetCode.Success Then
                            UpdateRecord = True
                        End If
                    End If
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            'Close Database
            If _services <> 0 Then CloseDatabase()
        End Try

    End Function

    'Open The Database***************************************************************************
    Private Function OpenDatabase() As Boolean

        ' dataPath is joined directly to the file name, so it must end with a path separator; for
        ' example, Data\ gives Data\SERVICES.DBF.
        _services = _dbEngine.OpenDatabase(_dataPath & "SERVICES.DBF")

        If _services = 0 Then
            OpenDatabase = False
        Else
            ' Pointers are looked up again on every open because they belong to the new handle in
            ' _services.
            Set_Field_Pointers()
            OpenDatabase = True
        End If

    End Function

    'Close The Database**************************************************************************
    Private Sub CloseDatabase()

        'Close The Database
        If _services <> 0 Then _dbEngine.CloseDatabase(_services)
        ' Reset so that the Finally checks in each public method, and the next OpenDatabase, start
        ' from a closed state.
        _services = 0

    End Sub

End Class
