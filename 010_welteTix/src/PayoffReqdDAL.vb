''' <summary>
''' Reads and writes rows of PAYOFFSREQD.DBF as ccLink.PAYOFFSREQD objects holding two strings,
''' POREQDITEM and POREQDDOC. Each public data method opens the table itself through OpenDatabase,
''' which also looks up both field pointers, so no prior call is needed. It then does its work and
''' closes the table in a Finally block. Lookups, deletes and updates seek by item name with the
''' OPERNUMBER tag selected, while the full listing uses the POREQDITEM tag. UpdateRecord adds the
''' row when the seek misses and rewrites it under a record lock when it hits.
''' </summary>
Public Class PayoffReqdDAL
    '************************************************************
    '*  Class Name:     PayoffReqdDAL.vb                     *
    '*  Written:        01/14/18                                *
    '*  Purpose:        PAYOFFSREQD data access database method class*
    '*                                                          *
    '*                                                          *
    '************************************************************
    Dim _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Handle of the open table, zero while closed; the Finally blocks test it so that a failed
    ''' open is never closed.
    ''' </summary>
    Dim _payoffsReqd As Integer = 0
    Dim _dataPath As String = String.Empty
    Dim _retCode As Short = 0
    Dim _poReqdItem As Integer = 0
    Dim _poReqdDoc As Integer = 0
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = New DbRoutines
        _dbEngine = dbEngine
    End Sub
    Public Function Initialize_Field_Values() As ccLink.PAYOFFSREQD
        Return New ccLink.PAYOFFSREQD With {.POREQDITEM = String.Empty, .POREQDDOC = String.Empty}
    End Function
    ''' <summary>
    ''' Pointers come from the current handle, so this runs after every successful open, before any
    ''' field access.
    ''' </summary>
    Public Sub Set_Field_Pointers()
        _poReqdItem = _dbEngine.GetFieldPointer(_payoffsReqd, "POREQDITEM")
        _poReqdDoc = _dbEngine.GetFieldPointer(_payoffsReqd, "POREQDDOC")
    End Sub
    Private Function Get_Field_Values() As ccLink.PAYOFFSREQD
        Dim entItem As ccLink.PAYOFFSREQD = Initialize_Field_Values()

        Try
            entItem.POREQDITEM = _dbEngine.GetFieldValue_String(_poReqdItem)
            entItem.POREQDDOC = _dbEngine.GetFieldValue_String(_poReqdDoc)
        Catch ex As Exception
            ' A read failure is rethrown, so GetRecord() abandons the whole listing rather than
            ' adding a partial row; the caller's Finally still closes the table.
            Throw
        End Try

        Return entItem
    End Function
    ''' <summary>
    ''' A write failure is passed on to the caller, so AddRecordFinish does not run.
    ''' </summary>
    Private Sub Set_Field_Values(ByVal entItem As ccLink.PAYOFFSREQD)
        Try
            With entItem
                _dbEngine.SetFieldValue(_poReqdItem, .POREQDITEM, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_poReqdDoc, .POREQDDOC, Enums.FieldType.Character)
            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub
    Public Function AddRecord(ByVal entItem As ccLink.PAYOFFSREQD) As Boolean
        Dim result As Boolean = False
        Try
            If OpenDatabase() Then
                ' True only when both AddRecordStart and AddRecordFinish report Success; a failed
                ' open returns False without an exception.
                _retCode = _dbEngine.AddRecordStart(_payoffsReqd)
                If _retCode = DbRoutines.RetCode.Success Then
                    Set_Field_Values(entItem)
                    _retCode = _dbEngine.AddRecordFinish(_payoffsReqd)
                    If _retCode = DbRoutines.RetCode.Success Then result = True
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _payoffsReqd <> 0 Then CloseDatabase()
        End Try

        Return result
    End Function
    Public Function DeleteRecord(ByVal itemName As String) As Boolean
        Dim result As Boolean = False
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_payoffsReqd, "OPERNUMBER")
                ' The seek is made with the item field pointer and the given name, under the
                ' OPERNUMBER tag selected above.
                _retCode = _dbEngine.SeekDatabase(_payoffsReqd, _poReqdItem, itemName)
                If _retCode = DbRoutines.RetCode.Success Then
                    If _dbEngine.LockTheRecord(_payoffsReqd) Then
                        ' The result turns True once the row is found and locked and the delete
                        ' has been issued; a refused lock leaves it False.
                        _dbEngine.DeleteRecord(_payoffsReqd)
                        result = True
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _payoffsReqd <> 0 Then CloseDatabase()
        End Try

        Return result
    End Function
    Public Function GetRecord(ByVal itemName As String) As ccLink.PAYOFFSREQD
        ' Stays Nothing when the open fails or no row matches itemName.
        Dim entItem As ccLink.PAYOFFSREQD = Nothing
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_payoffsReqd, "OPERNUMBER")
                _retCode = _dbEngine.SeekDatabase(_payoffsReqd, _poReqdItem, itemName)
                If _retCode = DbRoutines.RetCode.Success Then entItem = Get_Field_Values()
            End If
        Catch ex As Exception
            Throw
        Finally
            If _payoffsReqd <> 0 Then CloseDatabase()
        End Try

        Return entItem
    End Function
    Public Function GetRecord() As List(Of ccLink.PAYOFFSREQD)
        Dim entity As List(Of ccLink.PAYOFFSREQD) = New List(Of ccLink.PAYOFFSREQD)
        Try
            If OpenDatabase() Then
                ' Rows are read from TopDatabase onward with the POREQDITEM tag selected.
                _dbEngine.SelectTag(_payoffsReqd, "POREQDITEM")
                _retCode = _dbEngine.TopDatabase(_payoffsReqd)
                While (_retCode = DbRoutines.RetCode.Success)
                    Dim dbItem As ccLink.PAYOFFSREQD = Get_Field_Values()
                    ' Get_Field_Values either returns an instance or throws, so every row reached
                    ' is added.
                    If Not dbItem Is Nothing Then entity.Add(dbItem)
                    _retCode = _dbEngine.SkipDatabase(_payoffsReqd)
                End While
            End If
        Catch ex As Exception
            Throw
        Finally
            If _payoffsReqd <> 0 Then CloseDatabase()
        End Try
        Return entity
    End Function

    Public Function UpdateRecord(ByVal entItem As ccLink.PAYOFFSREQD) As Boolean
        Dim result As Boolean = False
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_payoffsReqd, "OPERNUMBER")
                ' The row is found by the object's own POREQDITEM, so an object whose item name
                ' has no matching row is added as a new row.
                _retCode = _dbEngine.SeekDatabase(_payoffsReqd, _poReqdItem, entItem.POREQDITEM)
                If _retCode <> DbRoutines.RetCode.Success Then
                    _retCode = _dbEngine.AddRecordStart(_payoffsReqd)
                    If _retCode = DbRoutines.RetCode.Success Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.AddRecordFinish(_payoffsReqd)
                        If _retCode = DbRoutines.RetCode.Success Then
                            result = True
                        End If
                    End If
                Else
                    If _dbEngine.LockTheRecord(_payoffsReqd) Then
                        ' Fields are overwritten in the locked current row. True needs
                        ' UnlockTheRecord to report Success, and a refused lock returns False with
                        ' nothing written.
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.UnlockTheRecord(_payoffsReqd)
                        If _retCode = DbRoutines.RetCode.Success Then
                            result = True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _payoffsReqd <> 0 Then CloseDatabase()
        End Try

        Return result
    End Function
    Public Function OpenDatabase() As Boolean
        ' The file name is appended straight onto _dataPath, so the path must already end with a
        ' separator.
        _payoffsReqd = _dbEngine.OpenDatabase(String.Format("{0}PAYOFFSREQD.DBF", _dataPath))
        If _payoffsReqd = 0 Then
            ' The engine is always the caller's, so a failed open leaves its other tables open.
            Return False
        End If
        Set_Field_Pointers()
        Return True
    End Function
    Private Sub CloseDatabase()
        If _payoffsReqd <> 0 Then
            _dbEngine.CloseDatabase(_payoffsReqd)
        End If
        _payoffsReqd = 0
    End Sub
End Class
