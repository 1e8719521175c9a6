' Reads and writes search-type records in SEARCHTYPES.DBF through the DbRoutines engine, mapping
' one text column per row to a SEARCHTYPE entity. Each public method opens the table, works on it
' and closes it in a Finally block, so the handle and the column pointer live only for the
' duration of one call. OpenDatabase sets the handle and looks up the SEARCHTYPE1 column pointer,
' which the field helpers use to copy values between the current record and an entity. Lookups,
' deletes and updates select the SEARCHTYPE tag and search by the padded name.
Imports CALMENO.DAL.EDMX

Public Class SearchTypesDAL

    'Data Layer Globals
    Private _dbEngine As DbRoutines = Nothing 'Object for engine

    ''' <summary>
    ''' Table handle from the engine; 0 means not open, and CloseDatabase resets it to 0 after each
    ''' call.
    ''' </summary>
    Private _searchTypes As Integer = 0

    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Return code of the latest engine call, checked against DbRoutines.RetCode.Success before
    ''' each next step.
    ''' </summary>
    Private _retCode As Short = 0

    ''' <summary>
    ''' Pointer to the SEARCHTYPE1 column, refreshed on every open because it is obtained against
    ''' the current handle.
    ''' </summary>
    Private _searchType As Integer = 0

    Public Sub New(dataPath As String, dbEngine As DbRoutines)

        _dataPath = dataPath
        _dbEngine = dbEngine

    End Sub

    ''' <summary>
    ''' Returns a new entity with an empty SEARCHTYPE1, which Get_Field_Values then fills from the
    ''' current record.
    ''' </summary>
    Private Function Initialize_Field_Values() As CALMENO.DAL.EDMX.SEARCHTYPE

        Initialize_Field_Values = New CALMENO.DAL.EDMX.SEARCHTYPE With {
                .SEARCHTYPE1 = String.Empty
            }

    End Function
    Private Sub Set_Field_Pointers() 'Create pointers for fields for performance
        Try
            _searchType = _dbEngine.GetFieldPointer(_searchTypes, "SEARCHTYPE1")
        Catch ex As Exception
            Throw
        End Try
    End Sub
    Private Function Get_Field_Values() As CALMENO.DAL.EDMX.SEARCHTYPE
        Get_Field_Values = Initialize_Field_Values()
        Try
            ' Reads from the engine's current record, so the record must be positioned first by
            ' TopDatabase, SkipDatabase or FindDatabase.
            Get_Field_Values.SEARCHTYPE1 = _dbEngine.GetFieldValue_String(_searchType)
        Catch ex As Exception
            Throw
        End Try
    End Function
    Private Sub Set_Field_Values(entItem As CALMENO.DAL.EDMX.SEARCHTYPE)
        Try
            ' Writes into the record being added or the record just locked, as character data.
            _dbEngine.SetFieldValue(_searchType, entItem.SEARCHTYPE1, FieldType.Character)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Adds every item in one open of the table. True is set after any successful add and never
    ''' cleared, so one success among several failures still returns True; an empty list or a failed
    ''' open returns False.
    ''' </summary>
    Public Function AddRecord(entItems As List(Of CALMENO.DAL.EDMX.SEARCHTYPE)) As Boolean
        Try

            AddRecord = False
            If OpenDatabase() = True Then
                'Retrieve the Items to add.......
                For Each entItem As CALMENO.DAL.EDMX.SEARCHTYPE In entItems

                    _retCode = _dbEngine.AddRecordStart(_searchTypes)
                    If _retCode = DbRoutines.RetCode.Success Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.AddRecordFinish(_searchTypes)
                        If _retCode = DbRoutines.RetCode.Success Then
                            AddRecord = True
                        End If
                    End If
                Next
            End If

        Catch ex As Exception
            Throw
        Finally
            ' Runs on success and on a rethrown exception alike, closing the table whenever a
            ' handle was obtained.
            If _searchTypes <> 0 Then
                CloseDatabase()
            End If

        End Try
    End Function
    ''' <summary>
    ''' One-record add: AddRecordStart prepares the record, Set_Field_Values fills it,
    ''' AddRecordFinish stores it; True only when both report success.
    ''' </summary>
    Public Function AddRecord(entItem As CALMENO.DAL.EDMX.SEARCHTYPE) As Boolean
        Try

            AddRecord = False
            If OpenDatabase() = True Then
                'Retrieve the Items to add.......
                _retCode = _dbEngine.AddRecordStart(_searchTypes)
                If _retCode = DbRoutines.RetCode.Success Then
                    Set_Field_Values(entItem)
                    _retCode = _dbEngine.AddRecordFinish(_searchTypes)
                    If _retCode = DbRoutines.RetCode.Success Then
                        AddRecord = True
                    End If
                End If
            End If

        Catch ex As Exception
            Throw
        Finally
            If _searchTypes <> 0 Then
                CloseDatabase()
            End If

        End Try
    End Function

    Public Function DeleteRecord(SEARCHTYPEName As String) As Boolean
        Try
            DeleteRecord = False
            If OpenDatabase() = True Then

                ' The SEARCHTYPE tag must be active before PadSearch and FindDatabase so the
                ' lookup uses that index.
                _dbEngine.SelectTag(_searchTypes, "SEARCHTYPE")
                Dim _searchString As String = _dbEngine.PadSearch(_searchType, SEARCHTYPEName)

                _retCode = _dbEngine.FindDatabase(_searchTypes, _searchString)
                If _retCode = DbRoutines.RetCode.Success Then
                    ' Deletes only the record the search landed on; an unmatched name leaves the
                    ' result False.
                    DeleteRecord = _dbEngine.DeleteRecord(_searchTypes)
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _searchTypes <> 0 Then
                CloseDatabase()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Walks the table in SEARCHTYPE tag order from TopDatabase until SkipDatabase stops reporting
    ''' success. Errors are shown in a message box rather than rethrown, so the caller gets the
    ''' records read before the error, or an empty list if the open failed.
    ''' </summary>
    Public Function GetRecord() As List(Of CALMENO.DAL.EDMX.SEARCHTYPE)
        GetRecord = New List(Of CALMENO.DAL.EDMX.SEARCHTYPE)
        Try

            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_searchTypes, "SEARCHTYPE")

                _retCode = _dbEngine.TopDatabase(_searchTypes)

                Do While _retCode = DbRoutines.RetCode.Success
                    Dim entItem As CALMENO.DAL.EDMX.SEARCHTYPE = Get_Field_Values()
                    If entItem Is Nothing = False Then GetRecord.Add(entItem)

                    _retCode = _dbEngine.SkipDatabase(_searchTypes)
                Loop

            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            If _searchTypes <> 0 Then
                CloseDatabase()
            End If
        End Try

    End Function
    ''' <summary>
    ''' Returns the matching record, or Nothing when the open fails, nothing matches, or an error is
    ''' shown in a message box.
    ''' </summary>
    Public Function GetRecord(name As String) As CALMENO.DAL.EDMX.SEARCHTYPE
        GetRecord = Nothing
        Try

            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_searchTypes, "SEARCHTYPE")

                Dim _searchString As String = _dbEngine.PadSearch(_searchType, name)

                _retCode = _dbEngine.FindDatabase(_searchTypes, _searchString)

                If _retCode = DbRoutines.RetCode.Success Then
                    GetRecord = Get_Field_Values()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            If _searchTypes <> 0 Then
                CloseDatabase()
            End If
        End Try

    End Function
    ''' <summary>
    ''' Inserts or updates by name: an entity whose SEARCHTYPE1 is not found is added as a new
    ''' record, otherwise the found record is locked, overwritten and unlocked. Returns False if
    ''' locking is refused or unlocking does not report success.
    ''' </summary>
    Public Function UpdateRecord(entItem As CALMENO.DAL.EDMX.SEARCHTYPE) As Boolean
        Try
            UpdateRecord = False
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_searchTypes, "SEARCHTYPE")
                Dim _searchString As String = _dbEngine.PadSearch(_searchType, entItem.SEARCHTYPE1)

                _retCode = _dbEngine.FindDatabase(_searchTypes, _searchString)
                If _retCode <> DbRoutines.RetCode.Success Then

                    _retCode = _dbEngine.AddRecordStart(_searchTypes)
                    If _retCode = DbRoutines.RetCode.Success Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.AddRecordFinish(_searchTypes)
                        If _retCode = DbRoutines.RetCode.Success Then
                            UpdateRecord = True
                        End If
                    End If
                Else

                    If _dbEngine.LockTheRecord(_searchTypes) = True Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.UnlockTheRecord(_searchTypes)
                        If _retCode = DbRoutines.RetCode.Success Then
                            UpdateRecord = True
                        End If

                    End If
                End If
            End If

        Catch ex As Exception
            Throw
        Finally
            If _searchTypes <> 0 Then
                CloseDatabase()
            End If
        End Try
    End Function

    Private Function OpenDatabase() As Boolean
        ' The file name is appended directly to _dataPath, so that path must end with a directory
        ' separator.
        _searchTypes = _dbEngine.OpenDatabase(_dataPath & "SEARCHTYPES.DBF")
        If _searchTypes = 0 Then Return False
        Set_Field_Pointers()
        Return True
    End Function

    Private Sub CloseDatabase()
        If _searchTypes <> 0 Then _dbEngine.CloseDatabase(_searchTypes)
        _searchTypes = 0
    End Sub

    ''' <summary>
    ''' Case-insensitive: "T" or "t" gives True, any other text gives False.
    ''' </summary>
    Private Function ConvertToBoolean(value As String) As Boolean
        If value.ToUpper = "T" Then Return True Else Return False
    End Function

    Private Function ConvertToBoolean(value As Integer) As Boolean
        ' Every non-zero value, negative ones included, counts as True.
        If value = 0 Then Return False Else Return True
    End Function 'ConvertToBoolean
End Class
