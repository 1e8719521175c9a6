' Reads and writes order-type records in the ORDERTYPE.DBF table through the DbRoutines engine,
' mapping the single ORDERTYPE column of each row to an ORDERTYPE entity. Each public method opens
' the table, does its work and closes it again in its Finally block, so no table handle stays open
' between calls. OpenDatabase stores the handle in a field and refreshes the column pointer, which
' Get_Field_Values and Set_Field_Values then use to copy values between the engine's current
' record and an entity. Lookups, deletes and updates select the ORDERTYPE tag and search by the
' padded order-type name.
Imports CALMENO.DAL.EDMX

Public Class OrderTypesDAL
    'Data Layer Globals
    Private _dbEngine As DbRoutines = Nothing 'Object for engine

    ''' <summary>
    ''' Table handle returned by the engine; 0 means the table is not open, and CloseDatabase sets
    ''' it back to 0 at the end of each call.
    ''' </summary>
    Private _orderTypes As Integer = 0

    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Return code of the most recent engine call, overwritten step by step and compared with
    ''' DbRoutines.RetCode.Success to decide whether to go on.
    ''' </summary>
    Private _retCode As Short = 0

    ''' <summary>
    ''' Field pointer for the ORDERTYPE column, valid only for the handle it was looked up against
    ''' in Set_Field_Pointers.
    ''' </summary>
    Private _orderType As Integer = 0

    Public Sub New(dataPath As String, dbEngine As DbRoutines)

        _dataPath = dataPath
        _dbEngine = dbEngine

    End Sub

    ''' <summary>
    ''' Returns a new entity with ORDERTYPE1 set to an empty string, the starting point that
    ''' Get_Field_Values fills from the current record.
    ''' </summary>
    Private Function Initialize_Field_Values() As CALMENO.DAL.EDMX.ORDERTYPE

        Initialize_Field_Values = New CALMENO.DAL.EDMX.ORDERTYPE With {
            .ORDERTYPE1 = String.Empty
        }

    End Function
    Private Sub Set_Field_Pointers() 'Create pointers for fields for performance
        Try
            ' Looked up again on every open because the pointer is obtained against the handle in
            ' _orderTypes; any failure is passed straight up to the caller.
            _orderType = _dbEngine.GetFieldPointer(_orderTypes, "ORDERTYPE")
        Catch ex As Exception

            Throw

        End Try
    End Sub
    Private Function Get_Field_Values() As CALMENO.DAL.EDMX.ORDERTYPE
        Get_Field_Values = Initialize_Field_Values()
        Try
            ' Reads from whichever record the engine is positioned on, so callers must first
            ' position it with TopDatabase, SkipDatabase or FindDatabase.
            Get_Field_Values.ORDERTYPE1 = _dbEngine.GetFieldValue_String(_orderType)
        Catch ex As Exception
            Throw
        End Try
    End Function
    Private Sub Set_Field_Values(entItem As CALMENO.DAL.EDMX.ORDERTYPE)
        Try
            ' Writes into the record being added or the record just locked; the value is sent as
            ' character data.
            _dbEngine.SetFieldValue(_orderType, entItem.ORDERTYPE1, FieldType.Character)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Adds each list item as a new record within one open of the table. The result is set to True
    ''' once any item is stored and never set back, so a list where only the second of two items
    ''' succeeds still returns True, while an empty list or a failed open returns False.
    ''' </summary>
    Public Function AddRecord(entItems As List(Of CALMENO.DAL.EDMX.ORDERTYPE)) As Boolean
        Try

            AddRecord = False
            If OpenDatabase() = True Then
                'Retrieve the Items to add.......
                For Each entItem As CALMENO.DAL.EDMX.ORDERTYPE In entItems

                    _retCode = _dbEngine.AddRecordStart(_orderTypes)
                    If _retCode = DbRoutines.RetCode.Success Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.AddRecordFinish(_orderTypes)
                        If _retCode = DbRoutines.RetCode.Success Then
                            AddRecord = True
                        End If
                    End If
                Next
            End If

        Catch ex As Exception
            Throw
        Finally
            ' Runs even when an exception is rethrown, so once the table was opened it is closed
            ' on every path.
            If _orderTypes <> 0 Then
                CloseDatabase()
            End If

        End Try
    End Function
    ''' <summary>
    ''' Single-entity add: AddRecordStart prepares a new record, Set_Field_Values fills it and
    ''' AddRecordFinish stores it; True only when both engine calls report success.
    ''' </summary>
    Public Function AddRecord(entItem As CALMENO.DAL.EDMX.ORDERTYPE) As Boolean
        Try

            AddRecord = False
            If OpenDatabase() = True Then
                'Retrieve the Items to add.......
                _retCode = _dbEngine.AddRecordStart(_orderTypes)
                If _retCode = DbRoutines.RetCode.Success Then
                    Set_Field_Values(entItem)
                    _retCode = _dbEngine.AddRecordFinish(_orderTypes)
                    If _retCode = DbRoutines.RetCode.Success Then
                        AddRecord = True
                    End If
                End If
            End If

        Catch ex As Exception
            Throw
        Finally
            If _orderTypes <> 0 Then
                CloseDatabase()
            End If

        End Try
    End Function

    Public Function DeleteRecord(ORDERTYPEName As String) As Boolean
        Try
            DeleteRecord = False
            If OpenDatabase() = True Then

                ' The tag is selected before PadSearch and FindDatabase so that the search runs
                ' against the ORDERTYPE index.
                _dbEngine.SelectTag(_orderTypes, "ORDERTYPE")
                Dim _searchString As String = _dbEngine.PadSearch(_orderType, ORDERTYPEName)

                _retCode = _dbEngine.FindDatabase(_orderTypes, _searchString)
                If _retCode = DbRoutines.RetCode.Success Then
                    ' Only the record found by the search is deleted; a name that is not found
                    ' leaves the result False.
                    DeleteRecord = _dbEngine.DeleteRecord(_orderTypes)
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _orderTypes <> 0 Then
                CloseDatabase()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Walks the table in ORDERTYPE tag order from TopDatabase, stopping at the first non-success
    ''' return from SkipDatabase. Exceptions are shown in a message box instead of being rethrown,
    ''' so the caller receives the records collected before the error, or an empty list if the table
    ''' could not be opened.
    ''' </summary>
    Public Function GetRecord() As List(Of CALMENO.DAL.EDMX.ORDERTYPE)
        GetRecord = New List(Of CALMENO.DAL.EDMX.ORDERTYPE)
        Try

            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_orderTypes, "ORDERTYPE")

                _retCode = _dbEngine.TopDatabase(_orderTypes)

                Do While _retCode = DbRoutines.RetCode.Success
                    Dim entItem As CALMENO.DAL.EDMX.ORDERTYPE = Get_Field_Values()
                    If entItem Is Nothing = False Then GetRecord.Add(entItem)

                    _retCode = _dbEngine.SkipDatabase(_orderTypes)
                Loop

            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            If _orderTypes <> 0 Then
                CloseDatabase()
            End If
        End Try

    End Function
    ''' <summary>
    ''' Returns the matching record, or Nothing when the table cannot be opened, no record matches,
    ''' or an error is shown in a message box.
    ''' </summary>
    Public Function GetRecord(name As String) As CALMENO.DAL.EDMX.ORDERTYPE
        GetRecord = Nothing
        Try

            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_orderTypes, "ORDERTYPE")

                Dim _searchString As String = _dbEngine.PadSearch(_orderType, name)

                _retCode = _dbEngine.FindDatabase(_orderTypes, _searchString)

                If _retCode = DbRoutines.RetCode.Success Then
                    GetRecord = Get_Field_Values()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            If _orderTypes <> 0 Then
                CloseDatabase()
            End If
        End Try

    End Function
    ''' <summary>
    ''' Inserts or updates by name: if FindDatabase does not find the entity's ORDERTYPE1 a new
    ''' record is added; otherwise the found record is locked, overwritten and unlocked. Returns
    ''' False if the lock is refused or the unlock does not report success.
    ''' </summary>
    Public Function UpdateRecord(entItem As CALMENO.DAL.EDMX.ORDERTYPE) As Boolean
        Try
            UpdateRecord = False
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_orderTypes, "ORDERTYPE")
                Dim _searchString As String = _dbEngine.PadSearch(_orderType, entItem.ORDERTYPE1)

                _retCode = _dbEngine.FindDatabase(_orderTypes, _searchString)
                If _retCode <> DbRoutines.RetCode.Success Then

                    _retCode = _dbEngine.AddRecordStart(_orderTypes)
                    If _retCode = DbRoutines.RetCode.Success Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.AddRecordFinish(_orderTypes)
                        If _retCode = DbRoutines.RetCode.Success Then
                            UpdateRecord = True
                        End If
                    End If
                Else

                    If _dbEngine.LockTheRecord(_orderTypes) = True Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.UnlockTheRecord(_orderTypes)
                        If _retCode = DbRoutines.RetCode.Success Then
                            UpdateRecord = True
                        End If

                    End If
                End If
            End If

        Catch ex As Exception
            Throw
        Finally
            If _orderTypes <> 0 Then
                CloseDatabase()
            End If
        End Try
    End Function

    Private Function OpenDatabase() As Boolean
        ' The file name is appended directly to _dataPath, so the path must already end with a
        ' directory separator.
        _orderTypes = _dbEngine.OpenDatabase(_dataPath & "ORDERTYPE.DBF")
        If _orderTypes = 0 Then Return False
        Set_Field_Pointers()
        Return True
    End Function

    Private Sub CloseDatabase()
        If _orderTypes <> 0 Then _dbEngine.CloseDatabase(_orderTypes)
        _orderTypes = 0
    End Sub

    ''' <summary>
    ''' Case-insensitive: "t" and "T" give True, any other text gives False.
    ''' </summary>
    Private Function ConvertToBoolean(value As String) As Boolean
        If value.ToUpper = "T" Then Return True Else Return False
    End Function

    Private Function ConvertToBoolean(value As Integer) As Boolean
        ' Any non-zero value, including a negative one, counts as True.
        If value = 0 Then Return False Else Return True
    End Function 'ConvertToBoolean
End Class
