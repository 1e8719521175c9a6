' Manages rows of the SEARCHERST.DBF table, each holding a numeric SRCHSID plus SRCHSCODE,
' SRCHSCONTY and SRCHSSTATE text, through the DbRoutines engine. Each public method opens the
' table, refreshes the four column pointers, works on the engine's current record and closes the
' table in its Finally block. Reads gather every record matching a code through the SRCHAVAIL tag,
' while deletes and updates seek one record by ID on the SRCHSID tag. AddRecord gives each new
' record the next ID after the last value under the SRCHSID tag.
Imports CALMENO.DAL.EDMX
Public Class SearchErstDAL
    'Data Layer Globals
    Private _dbEngine As DbRoutines = Nothing 'Object for engine

    ''' <summary>
    ''' Table handle; 0 means closed, and CloseDatabase sets it back to 0 after each call.
    ''' </summary>
    Private _searchErst As Integer = 0

    Private _dataPath As String = String.Empty
    Private _retCode As Short = 0

    ''' <summary>
    ''' Column pointers filled by Set_Field_Pointers on every open; they belong to the handle
    ''' current at that time.
    ''' </summary>
    Private _srchsID As Integer = 0
    Private _srchsCode As Integer = 0
    Private _srchsState As Integer = 0
    Private _srchsConty As Integer = 0

    Public Sub New(dataPath As String, dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine

        ' When the engine's Cb is 0, InitializeCodebase is run with this data path before any
        ' table is opened; an engine whose Cb is already non-zero is used as it is.
        If _dbEngine.Cb = 0 Then
            _dbEngine.InitializeCodebase(dataPath)
        End If

    End Sub

    ''' <summary>
    ''' Gives every property a non-null starting value, ID 0 and empty strings, before
    ''' Get_Field_Values overwrites them.
    ''' </summary>
    Private Function Initialize_Field_Values() As CALMENO.DAL.EDMX.SEARCHERST

        Initialize_Field_Values = New CALMENO.DAL.EDMX.SEARCHERST With {
                .SRCHSID = 0,
                .SRCHSCODE = String.Empty,
                .SRCHSCONTY = String.Empty,
                .SRCHSSTATE = String.Empty
            }

    End Function
    Private Sub Set_Field_Pointers() 'Create pointers for fields for performance
        Try

            _srchsID = _dbEngine.GetFieldPointer(_searchErst, "SRCHSID")
            _srchsCode = _dbEngine.GetFieldPointer(_searchErst, "SRCHSCODE")
            _srchsConty = _dbEngine.GetFieldPointer(_searchErst, "SRCHSCONTY")
            _srchsState = _dbEngine.GetFieldPointer(_searchErst, "SRCHSSTATE")

        Catch ex As Exception

            Throw

        End Try
    End Sub
    Private Function Get_Field_Values() As CALMENO.DAL.EDMX.SEARCHERST

        Get_Field_Values = Initialize_Field_Values()
        Try

            ' The ID is read as text and converted with CInt, so a blank or non-numeric value
            ' throws, and the exception is rethrown to the caller.
            Get_Field_Values.SRCHSID = CInt(_dbEngine.GetFieldValue_String(_srchsID))
            Get_Field_Values.SRCHSCODE = _dbEngine.GetFieldValue_String(_srchsCode)
            Get_Field_Values.SRCHSCONTY = _dbEngine.GetFieldValue_String(_srchsConty)
            Get_Field_Values.SRCHSSTATE = _dbEngine.GetFieldValue_String(_srchsState)
        Catch ex As Exception
            Throw
        End Try
    End Function
    Private Sub Set_Field_Values(entItem As CALMENO.DAL.EDMX.SEARCHERST)
        Try
            ' The ID is written back as character data through CStr, the reverse of the CInt read:
            ' 42 is stored as "42".
            _dbEngine.SetFieldValue(_srchsID, CStr(entItem.SRCHSID), FieldType.Character)
            _dbEngine.SetFieldValue(_srchsCode, entItem.SRCHSCODE, FieldType.Character)
            _dbEngine.SetFieldValue(_srchsConty, entItem.SRCHSCONTY, FieldType.Character)
            _dbEngine.SetFieldValue(_srchsState, entItem.SRCHSSTATE, FieldType.Character)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Collects every record matching SRCHSCODE: FindDatabase finds the first hit on the SRCHAVAIL
    ''' tag and FindDatabaseNext repeats the same padded search until it no longer reports success.
    ''' Errors are shown in a message box, and the list gathered so far, possibly empty, is
    ''' returned.
    ''' </summary>
    Public Function GetRecord(SRCHSCODE As String) As List(Of CALMENO.DAL.EDMX.SEARCHERST)
        GetRecord = New List(Of CALMENO.DAL.EDMX.SEARCHERST)
        Try

            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_searchErst, "SRCHAVAIL")
                Dim _searchString As String = _dbEngine.PadSearch(_srchsCode, SRCHSCODE)
                _retCode = _dbEngine.FindDatabase(_searchErst, _searchString)

                Do While _retCode = DbRoutines.RetCode.Success
                    Dim entItem As CALMENO.DAL.EDMX.SEARCHERST = Get_Field_Values()
                    If entItem Is Nothing = False Then GetRecord.Add(entItem)
                    _retCode = _dbEngine.FindDatabaseNext(_searchErst, _searchString)
                Loop

            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            If _searchErst <> 0 Then
                CloseDatabase()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Seeks the ID as text on the SRCHSID tag and deletes that record. Returns False when the
    ''' table cannot be opened, the ID is not found, or an error is shown in a message box.
    ''' </summary>
    Public Function DeleteRecord(srchsID As Integer) As Boolean
        Try
            If OpenDatabase() = True Then

                _dbEngine.SelectTag(_searchErst, "SRCHSID")
                _retCode = _dbEngine.SeekDatabase(_searchErst, _srchsID, CStr(srchsID))

                If _retCode = DbRoutines.RetCode.Success Then
                    DeleteRecord = _dbEngine.DeleteRecord(_searchErst)

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            If _searchErst <> 0 Then
                CloseDatabase()
            End If
        End Try
    End Function

    Public Function AddRecord(entItem As CALMENO.DAL.EDMX.SEARCHERST) As Boolean

        Try

            AddRecord = False

            If OpenDatabase() = True Then 'Retrieve the Items to add.......

                _retCode = _dbEngine.AddRecordStart(_searchErst)

                If _retCode = DbRoutines.RetCode.Success Then
                    ' The ID is one more than the last tag value, so "41" gives 42; a blank
                    ' value (an empty table) gives 1.
                    Dim lastSearch As String = _dbEngine.GetLastTagValue(_searchErst, "SRCHSID")
                    entItem.SRCHSID = Val(lastSearch) + 1
                    ' The computed ID is stored in entItem first, so Set_Field_Values copies it
                    ' into the new record along with the other fields.
                    Set_Field_Values(entItem)
                    _retCode = _dbEngine.AddRecordFinish(_searchErst)

                    If _retCode = DbRoutines.RetCode.Success Then
                        AddRecord = True
                    End If
                End If
            End If

        Catch ex As Exception
            Throw
        Finally
            If _searchErst <> 0 Then
                CloseDatabase()
            End If

        End Try
    End Function

    ''' <summary>
    ''' Seeks the entity's SRCHSID; if it is absent, a record is added carrying that ID as given,
    ''' not a new one from GetLastTagValue as in AddRecord; if found, the record is locked,
    ''' overwritten and unlocked. True only when the final add or unlock step reports success.
    ''' </summary>
    Public Function UpdateRecord(entItem As CALMENO.DAL.EDMX.SEARCHERST) As Boolean
        Try
            UpdateRecord = False

            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_searchErst, "SRCHSID")

                _retCode = _dbEngine.SeekDatabase(_searchErst, _srchsID, CStr(entItem.SRCHSID))

                If _retCode <> DbRoutines.RetCode.Success Then

                    _retCode = _dbEngine.AddRecordStart(_searchErst)

                    If _retCode = DbRoutines.RetCode.Success Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.AddRecordFinish(_searchErst)
                        If _retCode = DbRoutines.RetCode.Success Then
                            UpdateRecord = True
                        End If
                    End If

                Else

                    If _dbEngine.LockTheRecord(_searchErst) = True Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.UnlockTheRecord(_searchErst)
                        If _retCode = DbRoutines.RetCode.Success Then
                            UpdateRecord = True
                        End If

                    End If
                End If
            End If

        Catch ex As Exception
            Throw
        Finally
            If _searchErst <> 0 Then
                CloseDatabase()
            End If
        End Try
    End Function

    Private Function OpenDatabase() As Boolean
        ' The file name is appended directly to _dataPath, so the path needs its trailing
        ' separator.
        _searchErst = _dbEngine.OpenDatabase(_dataPath & "SEARCHERST.DBF")
        If _searchErst = 0 Then Return False
        Set_Field_Pointers()
        Return True
    End Function

    Private Sub CloseDatabase()
        If _searchErst <> 0 Then _dbEngine.CloseDatabase(_searchErst)
        _searchErst = 0
    End Sub
End Class
