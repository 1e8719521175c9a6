''   The Offc DAL class.
Public Class OffcItemDAL
    '************************************************************
    '*  Class Name:     OffcItemDAL.vb                          *
    '*  Written:        03/17/18                                *
    '*  Purpose:        OFFCITEM database access class          *
    '*                                                          *
    '*                                                          *
    '************************************************************
    Dim _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle from the engine; zero while OFFCITEM.DBF is closed. Every public method opens
    ''' and closes it within one call.
    ''' </summary>
    Dim _offcItem As Integer = 0
    Dim _dataPath As String = String.Empty
    Dim _retCode As Short = 0
    'offcitem fields
    Dim _itemFileNo As Integer = 0
    Dim _itemEvent As Integer = 0
    Dim _itemStaff As Integer = 0
    Dim _itemDesc As Integer = 0
    Dim _itemSeqn As Integer = 0
    Dim _itemTime As Integer = 0
    Dim _itemDate As Integer = 0

    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = New DbRoutines
        _dbEngine = dbEngine
    End Sub
#Region "Database Close and Open"
    Private Function OpenDatabase() As Boolean
        _offcItem = _dbEngine.OpenDatabase(_dataPath & "OFFCITEM.DBF")
        If _offcItem = 0 Then
            ' The engine is always the caller's, so a failed open leaves its other tables open.
            Return False
        End If
        ' Field pointers are looked up against this open's handle, so each open refreshes them
        ' before any field is read or written.
        Set_Field_Pointers()
        Return True
    End Function
    Private Sub CloseDatabase()
        If _offcItem <> 0 Then
            _dbEngine.CloseDatabase(_offcItem)
        End If
        ' Resetting to zero lets callers test _offcItem to learn whether a close is still needed,
        ' as UpdateRecord's Finally does.
        _offcItem = 0
    End Sub
#End Region
#Region "Initialize Class Variables"
    Private Function Initialize_Field_Values() As OFFCITEM
        Return New OFFCITEM With {.ITEMFILENO = String.Empty, .ITEMEVENT = 0, .ITEMSTAFF = 0, .ITEMDESC = String.Empty, .ITEMSEQN = 0, .ITEMTIME = String.Empty, .ITEMDATE = String.Empty}
    End Function
    Private Sub Set_Field_Pointers()
        Try
            _itemFileNo = _dbEngine.GetFieldPointer(_offcItem, "ITEMFILENO")
            _itemEvent = _dbEngine.GetFieldPointer(_offcItem, "ITEMEVENT")
            _itemStaff = _dbEngine.GetFieldPointer(_offcItem, "ITEMSTAFF")
            _itemDesc = _dbEngine.GetFieldPointer(_offcItem, "ITEMDESC")
            _itemSeqn = _dbEngine.GetFieldPointer(_offcItem, "ITEMSEQN")
            _itemTime = _dbEngine.GetFieldPointer(_offcItem, "ITEMTIME")
            _itemDate = _dbEngine.GetFieldPointer(_offcItem, "ITEMDATE")
        Catch ex As Exception
            Throw
        End Try
    End Sub
#End Region

#Region "Get Record"
    ''  Gets a single record
    Private Function Get_Field_Values() As OFFCITEM
        ' Starts from default values, so any field after a failed read keeps its empty string or
        ' zero.
        Dim entItem As OFFCITEM = Initialize_Field_Values()
        Try
            Dim t As DateTime
            t = DateTime.MinValue
            entItem.ITEMFILENO = _dbEngine.GetFieldValue_String(_itemFileNo)
            entItem.ITEMEVENT = _dbEngine.GetFieldValue_Integer(_itemEvent)
            entItem.ITEMSTAFF = _dbEngine.GetFieldValue_Integer(_itemStaff)
            entItem.ITEMDESC = _dbEngine.GetFieldValue_String(_itemDesc)
            entItem.ITEMSEQN = _dbEngine.GetFieldValue_Integer(_itemSeqn)
            entItem.ITEMTIME = _dbEngine.GetFieldValue_String(_itemTime)
            entItem.ITEMDATE = _dbEngine.GetFieldValue_Date(_itemDate)
            entItem.ITEMTIME = _dbEngine.GetFieldValue_String(_itemTime)
        Catch ex As Exception
            ' A read failure is shown in a message box instead of being thrown. The partly filled
            ' record is still returned, so the list readers still add it.
            MsgBox(If(ex.InnerException, ex).ToString)
        End Try

        Return entItem
    End Function
    ' Gets list records
    Private Function Get_Field_Values(ByVal fileNo As String) As List(Of OFFCITEM)
        Dim entity As List(Of OFFCITEM) = New List(Of OFFCITEM)

        Try
            fileNo = fileNo.ToUpper()
            _dbEngine.SelectTag(_offcItem, "ITEMFILENO")
            ' PadSearch is given the ITEMFILENO field pointer and the upper-cased number. The same
            ' search string drives both the first find and each find-next, so the loop ends as
            ' soon as either find returns anything other than Success.
            Dim searchString As String = _dbEngine.PadSearch(_itemFileNo, fileNo)
            _retCode = _dbEngine.FindDatabase(_offcItem, searchString)
            While _retCode = DbRoutines.RetCode.Success
                Dim itm As OFFCITEM = Get_Field_Values()
                If Not itm Is Nothing Then
                    entity.Add(itm)
                End If
                _retCode = _dbEngine.FindDatabaseNext(_offcItem, searchString)
            End While
        Catch ex As Exception
            Throw
        End Try

        Return entity
    End Function
    Private Function Get_Field_Values(ByVal id As Integer) As OFFCITEM
        ' Stays Nothing when the ITEMSEQN seek does not succeed, so GetRecord(id) returns Nothing
        ' for an unknown sequence as well as for a failed open.
        Dim rec As OFFCITEM = Nothing
        Try
            _dbEngine.SelectTag(_offcItem, "ITEMSEQN")
            _retCode = _dbEngine.SeekDatabase(_offcItem, id)
            If _retCode = DbRoutines.RetCode.Success Then
                rec = Get_Field_Values()
            End If
        Catch ex As Exception
            Throw
        End Try

        Return rec
    End Function
    Public Function GetRecord(ByVal fileNo As String) As List(Of OFFCITEM)
        ' Callers may pass mixed case; the number is upper-cased here and again in
        ' Get_Field_Values(fileNo) before the search.
        fileNo = fileNo.ToUpper()
        ' A failed open gives an empty list, not Nothing.
        If Not OpenDatabase() Then Return New List(Of OFFCITEM)
        Dim items As List(Of OFFCITEM) = Get_Field_Values(fileNo)
        CloseDatabase()

        Return items
    End Function
    ''  Gets all the records
    Public Function GetRecord() As List(Of OFFCITEM)
        Dim entity As List(Of OFFCITEM) = New List(Of OFFCITEM)

        If Not OpenDatabase() Then Return entity
        ' Rows are read with the ITEMDATE tag selected, starting at TopDatabase and stepping one
        ' row at a time.
        _dbEngine.SelectTag(_offcItem, "ITEMDATE")
        _retCode = _dbEngine.TopDatabase(_offcItem)
        While (_retCode = DbRoutines.RetCode.Success)
            Dim dbItem As OFFCITEM = Get_Field_Values()
            ' Get_Field_Values always returns an instance, so every visited row is added, even one
            ' whose read failed.
            If Not dbItem Is Nothing Then entity.Add(dbItem)
            _retCode = _dbEngine.SkipDatabase(_offcItem, 1)
        End While
        CloseDatabase()

        Return entity
    End Function
    Public Function GetRecord(ByVal id As Integer) As OFFCITEM
        Dim fieldValues As OFFCITEM
        If Not OpenDatabase() Then Return Nothing
        fieldValues = Get_Field_Values(id)
        CloseDatabase()

        Return fieldValues
    End Function
#End Region
#Region "Record Add/Update"
    Private Sub Set_Field_Values(ByVal entItem As OFFCITEM)
        Try
            _dbEngine.SetFieldValue(_itemFileNo, entItem.ITEMFILENO, Enums.FieldType.Character)
            ' CInt narrows the Long. A value above Integer.MaxValue throws OverflowException,
            ' which is passed on to the caller, so the record is not finished.
            _dbEngine.SetFieldValue(_itemEvent, CInt(entItem.ITEMEVENT))
            _dbEngine.SetFieldValue(_itemStaff, CInt(entItem.ITEMSTAFF))
            _dbEngine.SetFieldValue(_itemDesc, entItem.ITEMDESC, Enums.FieldType.Character)
            _dbEngine.SetFieldValue(_itemSeqn, CInt(entItem.ITEMSEQN))
            _dbEngine.SetFieldValue(_itemTime, entItem.ITEMTIME, Enums.FieldType.Character)
            ' ITEMDATE is held as a string in OFFCITEM and is written with the Dates field type.
            _dbEngine.SetFieldValue(_itemDate, entItem.ITEMDATE, Enums.FieldType.Dates)
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Returns the engine code, zero on success. If the file does not open, -1 is returned.
    ''' </summary>
    Friend Function AddRecord(ByVal entItem As OFFCITEM) As Integer
        _retCode = -1
        If OpenDatabase() Then
            ' A sequence of zero or less is replaced by one past the last ITEMSEQN tag value, read
            ' through Val: a last value of "41" makes the new record 42. The change is made on the
            ' caller's object, so the caller sees the assigned number.
            If entItem.ITEMSEQN <= 0 Then entItem.ITEMSEQN = Val(_dbEngine.GetLastTagValue(_offcItem, "ITEMSEQN")) + 1
            _retCode = _dbEngine.AddRecordStart(_offcItem)
            If _retCode = DbRoutines.RetCode.Success Then
                Try
                    Set_Field_Values(entItem)
                Catch ex As Exception
                    ' Closing before rethrowing keeps the handle from staying open when a field
                    ' write fails; AddRecordFinish is then skipped.
                    CloseDatabase()
                    Throw
                End Try
                _retCode = _dbEngine.AddRecordFinish(_offcItem)
            End If
            CloseDatabase()
        End If

        Return _retCode
    End Function
    ''' <summary>
    ''' Saves by sequence number. A row found by the ITEMSEQN seek is locked and overwritten in
    ''' place; otherwise a new row is appended. Returns True only when the final engine call,
    ''' AddRecordFinish or UnlockTheRecord, reports Success.
    ''' </summary>
    Public Function UpdateRecord(ByVal entItem As OFFCITEM) As Boolean
        Dim result As Boolean = False
        Try
            If OpenDatabase() Then
                ' if seq is 0 then get the next applicable number otherwise save it
                If entItem.ITEMSEQN <= 0 Then entItem.ITEMSEQN = Val(_dbEngine.GetLastTagValue(_offcItem, "ITEMSEQN")) + 1
                _dbEngine.SelectTag(_offcItem, "ITEMSEQN")
                ' The seek uses the sequence number assigned above, so an item sent with zero is
                ' numbered before it is looked up.
                _retCode = _dbEngine.SeekDatabase(_offcItem, CDbl(entItem.ITEMSEQN))
                If _retCode <> DbRoutines.RetCode.Success Then
                    _retCode = _dbEngine.AddRecordStart(_offcItem)
                    If _retCode = DbRoutines.RetCode.Success Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.AddRecordFinish(_offcItem)
                        If _retCode = DbRoutines.RetCode.Success Then result = True
                    End If
                Else
                    ' If the lock is refused, nothing is written and the method returns False.
                    If _dbEngine.LockTheRecord(_offcItem) Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.UnlockTheRecord(_offcItem)
                        If _retCode = DbRoutines.RetCode.Success Then result = True
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            ' Runs both on success and on a thrown exception; the zero test skips the close when
            ' the open failed.
            If _offcItem <> 0 Then CloseDatabase()
        End Try

        Return result
    End Function
#End Region

End Class
