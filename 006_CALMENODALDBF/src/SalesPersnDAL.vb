' Manages salesperson records in SALESPERSN.DBF through the DbRoutines engine from the
' constructor, mapping the SALESNUMBR and SALESNAME fields to the SALESNMBR and SALESNAME
' properties of a SALESPERSN item. Each public method opens the table, does one job and closes it
' in Finally. OpenDatabase keeps the handle in _salesPersns and fetches the two field pointers
' that the get and set helpers use on the current record. New salespeople get a number one above
' the last SALESNUMBR tag value, so the add methods and UpdateRecord assign numbers themselves.
' Records are found by number on the SALESNUMBR tag or by name on the SALESNAME tag, the full list
' comes back in name order, and writers rethrow exceptions while readers show them in a message
' box.
Imports CALMENO.DAL.EDMX

Public Class SalesPersnDAL

#Region "Global Variables, Constants and Properties"

    ''' <summary>
    ''' Engine from the caller; all table access passes _salesPersns as the handle.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle; 0 means closed, and each Finally closes the table only when the handle is not
    ''' 0.
    ''' </summary>
    Private _salesPersns As Integer = 0
    Private _dataPath As String = String.Empty
    Private _retCode As Short = 0

    ''' <summary>
    ''' The table field is SALESNUMBR while the item property is SALESNMBR; this pointer links the
    ''' two.
    ''' </summary>
    Private _salesNumbr As Integer = 0
    ''' <summary>
    ''' Pointer to SALESNAME; OpenDatabase refreshes both pointers.
    ''' </summary>
    Private _salesName As Integer = 0

#End Region

#Region "Construstor"

    Public Sub New(dataPath As String, dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub

#End Region

#Region "Private general Proc"

    ''' <summary>
    ''' SALESNMBR starts at -1, which UpdateRecord's test of 0 or less treats as needing a new
    ''' number, and SALESNAME starts as empty text.
    ''' </summary>
    Private Function Initialize_Field_Values() As SALESPERSN

        Dim _salesPersn = New SALESPERSN

        _salesPersn.SALESNMBR = -1
        _salesPersn.SALESNAME = String.Empty

        Return _salesPersn

    End Function

    ''' <summary>
    ''' Both lookups must succeed; an exception here propagates out of OpenDatabase to the calling
    ''' method's handler.
    ''' </summary>
    Private Sub Set_Field_Pointers()

        Try
            _salesNumbr = _dbEngine.GetFieldPointer(_salesPersns, "SALESNUMBR")
            _salesName = _dbEngine.GetFieldPointer(_salesPersns, "SALESNAME")
        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Reads the number as an integer and the name as text from the record the engine currently
    ''' points at.
    ''' </summary>
    Private Function Get_Field_Values() As SALESPERSN
        Dim _salesPersn = Initialize_Field_Values()
        Try
            _salesPersn.SALESNMBR = _dbEngine.GetFieldValue_Integer(_salesNumbr)
            _salesPersn.SALESNAME = _dbEngine.GetFieldValue_String(_salesName)
        Catch ex As Exception
            Throw
        End Try
        Return _salesPersn
    End Function

    ''' <summary>
    ''' SALESNMBR.Value throws when the number is Nothing, so callers set it first, as the add
    ''' methods do. The number is written without a field type and the name as Character.
    ''' </summary>
    Private Sub Set_Field_Values(entItem As SALESPERSN)

        Try
            _dbEngine.SetFieldValue(_salesNumbr, entItem.SALESNMBR.Value)
            _dbEngine.SetFieldValue(_salesName, entItem.SALESNAME, FieldType.Character)
        Catch ex As Exception
            Throw
        End Try

    End Sub

#End Region

#Region "CRUD Proc"

    ''' <summary>
    ''' Numbers each item before appending it, replacing any SALESNMBR the caller set. Returns True
    ''' once any item finishes with Success; an empty list or a table that does not open gives
    ''' False.
    ''' </summary>
    Public Function AddRecord(entItems As List(Of SALESPERSN)) As Boolean

        Dim ret As Boolean = False

        Try
            ' Open dbf
            If OpenDatabase() Then
                ' Add Record 
                For Each entItem In entItems
                    ' The last tag value is read again for each item, so each number depends on
                    ' the table as it stands after the previous add; for example, a last value of
                    ' "42" gives 43 for the first item.
                    Dim lastId As Integer = Val(_dbEngine.GetLastTagValue(_salesPersns, "SALESNUMBR")) + 1
                    _retCode = _dbEngine.AddRecordStart(_salesPersns)
                    If (_retCode = DbRoutines.RetCode.Success) Then
                        entItem.SALESNMBR = lastId
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.AddRecordFinish(_salesPersns)
                        If (_retCode = DbRoutines.RetCode.Success) Then
                            ret = True
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            Throw
        Finally
            ' Close dbf
            If Not _salesPersns = 0 Then CloseDatabase()
        End Try

        Return ret

    End Function

    ''' <summary>
    ''' Assigns the next number to entItem before writing it, so the caller's SALESNMBR is replaced;
    ''' returns True only when start and finish both report Success.
    ''' </summary>
    Public Function AddRecord(entItem As SALESPERSN) As Boolean

        Dim ret As Boolean = False

        Try
            ' Open dbf
            If OpenDatabase() Then
                ' Add Record
                Dim lastId As Integer = Val(_dbEngine.GetLastTagValue(_salesPersns, "SALESNUMBR")) + 1
                _retCode = _dbEngine.AddRecordStart(_salesPersns)
                If (_retCode = DbRoutines.RetCode.Success) Then
                    entItem.SALESNMBR = lastId
                    Set_Field_Values(entItem)
                    _retCode = _dbEngine.AddRecordFinish(_salesPersns)
                    If (_retCode = DbRoutines.RetCode.Success) Then
                        ret = True
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            ' Close dbf
            If Not _salesPersns = 0 Then CloseDatabase()
        End Try

        Return ret

    End Function

    ''' <summary>
    ''' Deletes by number, using SeekDatabase on the SALESNUMBR tag; returns False if the table does
    ''' not open or the seek misses.
    ''' </summary>
    Public Function DeleteRecord(id As Long) As Boolean

        Dim ret As Boolean = False

        Try
            ' Open dbf
            If OpenDatabase() Then
                ' Delete Record
                _dbEngine.SelectTag(_salesPersns, "SALESNUMBR")
                _retCode = _dbEngine.SeekDatabase(_salesPersns, id)
                If (_retCode = DbRoutines.RetCode.Success) Then
                    ret = _dbEngine.DeleteRecord(_salesPersns)
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            ' Close dbf
            If Not _salesPersns = 0 Then CloseDatabase()
        End Try

        Return ret

    End Function

    ''' <summary>
    ''' Deletes by name on the SALESNAME tag, using a PadSearch key built against the name field.
    ''' </summary>
    Public Function DeleteRecord(name As String) As Boolean

        Dim ret As Boolean = False

        Try
            ' Open dbf
            If OpenDatabase() Then
                ' Delete Record
                _dbEngine.SelectTag(_salesPersns, "SALESNAME")
                Dim szSalesName As String = _dbEngine.PadSearch(_salesName, name)
                _retCode = _dbEngine.FindDatabase(_salesPersns, szSalesName)
                If (_retCode = DbRoutines.RetCode.Success) Then
                    ret = _dbEngine.DeleteRecord(_salesPersns)
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            ' Close dbf
            If Not _salesPersns = 0 Then CloseDatabase()
        End Try

        Return ret

    End Function

    ''' <summary>
    ''' Returns all salespeople in SALESNAME tag order and stops at the first non-Success move. An
    ''' empty table gives an empty list, and an error during the walk returns the rows read before
    ''' the message box.
    ''' </summary>
    Public Function GetRecord() As List(Of SALESPERSN)

        Dim _salesPersnList = New List(Of SALESPERSN)

        Try
            ' Open dbf
            If OpenDatabase() Then
                _dbEngine.SelectTag(_salesPersns, "SALESNAME")
                _retCode = _dbEngine.TopDatabase(_salesPersns)
                While _retCode = DbRoutines.RetCode.Success
                    Dim _salesPersn = Get_Field_Values()
                    If _salesPersn IsNot Nothing Then _salesPersnList.Add(_salesPersn)
                    _retCode = _dbEngine.SkipDatabase(_salesPersns)
                End While
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            ' Close dbf
            If Not _salesPersns = 0 Then CloseDatabase()
        End Try

        Return _salesPersnList

    End Function

    ''' <summary>
    ''' Finds by name on the SALESNAME tag; returns Nothing when the name is not found, the table
    ''' does not open, or an error was reported.
    ''' </summary>
    Public Function GetRecord(name As String) As SALESPERSN

        Dim _salesPersn As SALESPERSN = Nothing

        Try
            ' Open dbf
            If OpenDatabase() Then
                ' Get Record by Index
                _dbEngine.SelectTag(_salesPersns, "SALESNAME")
                Dim szSalesName As String = _dbEngine.PadSearch(_salesName, name)
                _retCode = _dbEngine.FindDatabase(_salesPersns, szSalesName)
                If (_retCode = DbRoutines.RetCode.Success) Then
                    _salesPersn = Get_Field_Values()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            ' Close dbf
            If Not _salesPersns = 0 Then CloseDatabase()
        End Try

        Return _salesPersn
    End Function

    ''' <summary>
    ''' Finds by number on the SALESNUMBR tag, passing the integer straight to FindDatabase without
    ''' PadSearch; returns Nothing in the same cases as the name lookup.
    ''' </summary>
    Public Function GetRecord(id As Integer) As SALESPERSN

        Dim _salesPersn As SALESPERSN = Nothing

        Try
            ' Open dbf
            If OpenDatabase() Then
                ' Get Record
                _dbEngine.SelectTag(_salesPersns, "SALESNUMBR")
                _retCode = _dbEngine.FindDatabase(_salesPersns, id)
                If (_retCode = DbRoutines.RetCode.Success) Then
                    _salesPersn = Get_Field_Values()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            ' Close dbf
            If Not _salesPersns = 0 Then CloseDatabase()
        End Try

        Return _salesPersn
    End Function

    ''' <summary>
    ''' Upsert keyed by SALESNMBR. A number of 0 or less is first replaced with a new one; then a
    ''' number not on the tag is appended, and a found one is locked, overwritten with both fields
    ''' and unlocked.
    ''' </summary>
    Public Function UpdateRecord(entItem As SALESPERSN) As Boolean

        Dim ret As Boolean = False

        Try
            ' Open dbf
            If OpenDatabase() Then

                ' A number of 0 or less gets the last SALESNUMBR tag value plus 1, e.g. "17"
                ' gives 18. A blank tag value (an empty table) gives 1, the same as in
                ' AddRecord. A SALESNMBR of Nothing does not pass this test, and .Value below
                ' then throws.
                If entItem.SALESNMBR <= 0 Then
                    Dim lastId As String = _dbEngine.GetLastTagValue(_salesPersns, "SALESNUMBR")

                    entItem.SALESNMBR = Val(lastId) + 1
                End If

                ' Update Record
                ' Get Record by Index
                _dbEngine.SelectTag(_salesPersns, "SALESNUMBR")
                ' Searches with the number as it stands after the reassignment above.
                _retCode = _dbEngine.FindDatabase(_salesPersns, entItem.SALESNMBR.Value)
                If (_retCode <> DbRoutines.RetCode.Success) Then
                    ' Add Record
                    _retCode = _dbEngine.AddRecordStart(_salesPersns)
                    If (_retCode = DbRoutines.RetCode.Success) Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.AddRecordFinish(_salesPersns)
                        If (_retCode = DbRoutines.RetCode.Success) Then
                            ret = True
                        End If
                    End If
                Else
                    ' A failed lock returns False without writing; after a successful lock, the
                    ' result follows the unlock return code.
                    If _dbEngine.LockTheRecord(_salesPersns) Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.UnlockTheRecord(_salesPersns)
                        If (_retCode = DbRoutines.RetCode.Success) Then
                            ret = True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            ' Close dbf
            If Not _salesPersns = 0 Then CloseDatabase()
        End Try

        Return ret
    End Function

#End Region

#Region "Private Proc"

    ''' <summary>
    ''' Opens SALESPERSN.DBF under _dataPath; a 0 handle returns False and neither field pointer is
    ''' fetched.
    ''' </summary>
    Private Function OpenDatabase() As Boolean

        _salesPersns = _dbEngine.OpenDatabase(_dataPath & "SALESPERSN.DBF")

        If (_salesPersns = 0) Then
            Return False
        End If

        Set_Field_Pointers()

        Return True

    End Function

    ''' <summary>
    ''' Resets the handle to 0 after closing, so later checks treat the table as closed.
    ''' </summary>
    Private Sub CloseDatabase()
        If Not (_salesPersns = 0) Then
            _dbEngine.CloseDatabase(_salesPersns)
        End If
        _salesPersns = 0
    End Sub

    ''' <summary>
    ''' "T" or "t" gives True and everything else gives False; Nothing throws at ToUpper.
    ''' </summary>
    Private Function ConvertToBoolean(value As String) As Boolean
        If value.ToUpper = "T" Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Zero gives False and every other value gives True, e.g. 2 gives True.
    ''' </summary>
    Private Function ConvertToBoolean(value As Integer) As Boolean
        If value = 0 Then
            Return False
        End If
        Return True
    End Function

#End Region

End Class
