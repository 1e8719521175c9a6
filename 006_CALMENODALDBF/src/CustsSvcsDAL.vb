' Wraps one DBF table (CUSTSSVCS.DBF under the given data path) behind list, add, update and
' delete calls that work through a shared DbRoutines engine. Each public call opens the table,
' which resolves the field pointers, then does its work, and closes the table in a Finally block.
' Get_Field_Values turns the current row into a CUSTSSVC entity, and Set_Field_Values writes an
' entity back. Exceptions inside the public calls are shown in a message box instead of
' propagating, so callers only see an empty list or False.
Imports CALMENO.DAL.EDMX

Public Class CustsSvcsDAL
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle returned by the engine; 0 means closed, and a nonzero value is treated as True
    ''' by the "If _custsSvcs Then" checks before closing.
    ''' </summary>
    Private _custsSvcs As Integer = 0
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Last engine status, shared by all methods; loops continue only while it equals
    ''' RetCode.Success.
    ''' </summary>
    Private _retCode As Short = 0

    'CUSTSSVC Table
    Private _csrvAmount As Integer = 0
    ''' <summary>
    ''' Field pointers belong to the handle current when Set_Field_Pointers ran, so they are
    ''' re-fetched on every open.
    ''' </summary>
    Private _csrvChrGcd As Integer = 0
    Private _csrvcode As Integer = 0
    Private _csrvgroup As Integer = 0
    Private _csrvid As Integer = 0
    Private _csrvname As Integer = 0
    Private _csrvstate As Integer = 0
    Private _csrvupgrad As Integer = 0

    Sub New(ByVal dataPath As String, dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub

#Region "Record Handling"
    'Initialise Record Values
    Private Function Initialize_Field_Values() As CUSTSSVC

        ' Defaults give Get_Field_Values a complete record to fill in, with blank strings, zeros
        ' and False before any field is read.
        Return New CUSTSSVC With {.CSRVAMOUNT = 0,
                                    .CSRVCHRGCD = String.Empty,
                                    .CSRVCODE = String.Empty,
                                    .CSRVGROUP = 0,
                                    .CSRVID = 0,
                                    .CSRVNAME = String.Empty,
                                    .CSRVSTATE = String.Empty,
                                    .CSRVUPGRAD = False,
                                    .CustSvcsID = 0}
    End Function

    ''' <summary>
    ''' Must run after OpenDatabase has set _custsSvcs, since every lookup uses that handle;
    ''' failures are rethrown to the public caller's handler.
    ''' </summary>
    Private Sub Set_Field_Pointers()
        Try
            _csrvAmount = _dbEngine.GetFieldPointer(_custsSvcs, "CSRVAMOUNT")
            _csrvChrGcd = _dbEngine.GetFieldPointer(_custsSvcs, "CSRVCHRGCD")
            _csrvcode = _dbEngine.GetFieldPointer(_custsSvcs, "CSRVCODE")
            _csrvgroup = _dbEngine.GetFieldPointer(_custsSvcs, "CSRVGROUP")
            _csrvid = _dbEngine.GetFieldPointer(_custsSvcs, "CSRVID")
            _csrvname = _dbEngine.GetFieldPointer(_custsSvcs, "CSRVNAME")
            _csrvstate = _dbEngine.GetFieldPointer(_custsSvcs, "CSRVSTATE")
            _csrvupgrad = _dbEngine.GetFieldPointer(_custsSvcs, "CSRVUPGRAD")
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Reads whichever row the engine is currently positioned on, so callers must first position it
    ''' with Top, Skip or Find.
    ''' </summary>
    Private Function Get_Field_Values() As CUSTSSVC
        Dim recCUCSvcs As CUSTSSVC = Initialize_Field_Values()

        Try
            ' The amount is read as a double and narrowed to Decimal for the entity.
            recCUCSvcs.CSRVAMOUNT = CDec(_dbEngine.GetFieldValue_Double(_csrvAmount))
            recCUCSvcs.CSRVCHRGCD = _dbEngine.GetFieldValue_String(_csrvChrGcd)
            recCUCSvcs.CSRVCODE = _dbEngine.GetFieldValue_String(_csrvcode)
            recCUCSvcs.CSRVGROUP = _dbEngine.GetFieldValue_Integer(_csrvgroup)
            recCUCSvcs.CSRVID = _dbEngine.GetFieldValue_Integer(_csrvid)
            recCUCSvcs.CSRVNAME = _dbEngine.GetFieldValue_String(_csrvname)
            recCUCSvcs.CSRVSTATE = _dbEngine.GetFieldValue_String(_csrvstate)
            recCUCSvcs.CSRVUPGRAD = _dbEngine.GetFieldValue_Boolean(_csrvupgrad)

            'Derived Fields
            With recCUCSvcs
                ' CustSvcsID mirrors CSRVID; the conversion from the nullable ID needs CSRVID to
                ' hold a value.
                .CustSvcsID = CInt(.CSRVID.Value)
            End With
        Catch ex As Exception
            Throw
        End Try

        Return recCUCSvcs

    End Function

    ''' <summary>
    ''' Every field is written as character data, so numbers and the Boolean are turned into strings
    ''' with CStr first.
    ''' </summary>
    Private Sub Set_Field_Values(ByVal entItem As CUSTSSVC)
        Try
            With entItem
                _dbEngine.SetFieldValue(_csrvAmount, CStr(.CSRVAMOUNT.Value), FieldType.Character)
                _dbEngine.SetFieldValue(_csrvChrGcd, .CSRVCHRGCD, FieldType.Character)
                _dbEngine.SetFieldValue(_csrvcode, .CSRVCODE, FieldType.Character)
                _dbEngine.SetFieldValue(_csrvgroup, CStr(.CSRVGROUP.Value), FieldType.Character)
                _dbEngine.SetFieldValue(_csrvid, CStr(.CSRVID.Value), FieldType.Character)
                _dbEngine.SetFieldValue(_csrvname, .CSRVNAME, FieldType.Character)
                _dbEngine.SetFieldValue(_csrvstate, .CSRVSTATE, FieldType.Character)
                _dbEngine.SetFieldValue(_csrvupgrad, CStr(.CSRVUPGRAD.Value), FieldType.Character)
            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub
#End Region

#Region "CRUD Handling"
    'Read File
    Public Function GetRecord() As List(Of CUSTSSVC)

        ' Returns every row in NAME tag order by starting at the top and skipping one row until
        ' the engine reports anything but success.
        Dim _recCustSvcs As CUSTSSVC = Nothing
        Dim _srchRecords As New List(Of CUSTSSVC)

        Try
            If OpenDatabase() Then
                'Select the NAME tag
                _dbEngine.SelectTag(_custsSvcs, "NAME")

                'Set the file at the Top.
                _retCode = _dbEngine.TopDatabase(_custsSvcs)

                While _retCode = DbRoutines.RetCode.Success
                    _recCustSvcs = Get_Field_Values()
                    If _recCustSvcs IsNot Nothing Then
                        _srchRecords.Add(_recCustSvcs)
                    End If
                    _retCode = _dbEngine.SkipDatabase(_custsSvcs, 1)
                End While

            End If
        Catch ex As Exception
            ' On error the rows gathered so far are still returned after the message is shown.
            MsgBox(ex.Message.ToString)
        Finally
            If _custsSvcs Then CloseDatabase()
        End Try
        Return _srchRecords

    End Function

    Public Function GetRecord(ByVal code As String) As List(Of CUSTSSVC)

        Dim _recCustSvcs As CUSTSSVC = Nothing
        Dim _srchRecords As New List(Of CUSTSSVC)

        Try
            If OpenDatabase() Then
                'Select the CSRVCODEST tag
                _dbEngine.SelectTag(_custsSvcs, "CSRVCODEST")

                ' Builds the search key from the code, using the CSRVCODE field pointer so the key
                ' matches that field's layout.
                Dim Key As String = _dbEngine.PadSearch(_csrvcode, code)

                _retCode = _dbEngine.FindDatabase(_custsSvcs, Key)

                ' FindDatabaseNext with the same key keeps collecting rows until no further row
                ' matches the code.
                While _retCode = DbRoutines.RetCode.Success
                    _recCustSvcs = Get_Field_Values()
                    If _recCustSvcs IsNot Nothing Then
                        _srchRecords.Add(_recCustSvcs)
                    End If
                    _retCode = _dbEngine.FindDatabaseNext(_custsSvcs, Key)
                End While

            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            If _custsSvcs Then CloseDatabase()
        End Try
        Return _srchRecords

    End Function

    'Add Record
    Public Function AddRecord(ByVal entItem As CUSTSSVC, ByRef RecordExists As Boolean) As Boolean
        Dim _success As Boolean = False

        Try

            If OpenDatabase() Then

                'Get and increment last value reference
                entItem.CSRVID = CLng(Val(_dbEngine.GetLastTagValue(_custsSvcs, "CSRVID")))
                entItem.CSRVID += 1

                ' Add the record.
                _retCode = _dbEngine.AddRecordStart(_custsSvcs)

                ' Fields can only be set between AddRecordStart and AddRecordFinish; if the start
                ' fails, nothing is written and False is returned.
                If _retCode = DbRoutines.RetCode.Success Then
                    ' Set the databases field values. 
                    Set_Field_Values(entItem)
                    ' Add the record to the database.
                    _retCode = _dbEngine.AddRecordFinish(_custsSvcs)
                    If _retCode = DbRoutines.RetCode.Success Then
                        _success = True
                    ElseIf _retCode = 20 Then
                        RecordExists = True
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            If _custsSvcs Then CloseDatabase()
        End Try

        Return _success
    End Function

    'Delete Record
    Public Function DeleteRecord(ID As Long) As Boolean

        Dim _success As Boolean = False

        Try
            If OpenDatabase() Then

                'Find and Delete the record
                _dbEngine.SelectTag(_custsSvcs, "CSRVID")

                ' The Long ID is passed as a Double to build a key on the CSRVID tag selected
                ' above.
                Dim Key As String = _dbEngine.PadSearch(_csrvid, CDbl(ID))

                _retCode = _dbEngine.FindDatabase(_custsSvcs, Key)

                While _retCode = DbRoutines.RetCode.Success
                    If _retCode = DbRoutines.RetCode.Success Then
                        _success = _dbEngine.DeleteRecord(_custsSvcs)
                    End If
                    ' A failed delete stops the loop at once and leaves the result False.
                    If Not _success Then Exit While
                    ' The same key is searched again rather than stepping on, so the loop runs
                    ' until FindDatabase finds no match or a delete fails.
                    _retCode = _dbEngine.FindDatabase(_custsSvcs, Key)
                End While
            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            If _custsSvcs Then CloseDatabase()
        End Try
        Return _success
    End Function

    ' Update Record
    Public Function UpdateRecord(ByVal entItem As CUSTSSVC) As Boolean
        Dim _success As Boolean = False

        Try
            If OpenDatabase() Then

                'Find and Update the record
                _dbEngine.SelectTag(_custsSvcs, "CSRVID")

                ' Only the first row that matches the ID is updated.
                Dim Key As String = _dbEngine.PadSearch(_csrvid, CDbl(entItem.CSRVID.Value))

                _retCode = _dbEngine.FindDatabase(_custsSvcs, Key)

                If _retCode = DbRoutines.RetCode.Success Then
                    ' If the lock is refused, no fields are written and the result stays False.
                    If _dbEngine.LockTheRecord(_custsSvcs) Then
                        'Write the changed record to the file & unlock.
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.UnlockTheRecord(_custsSvcs)
                        ' Success depends on the unlock status, which follows the field writes.
                        If _retCode = DbRoutines.RetCode.Success Then _success = True
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            If _custsSvcs Then CloseDatabase()
        End Try
        Return _success
    End Function
#End Region

#Region "Database Handling"
    Private Function OpenDatabase() As Boolean
        ' Each open replaces the stored handle, so calls must not overlap on the same instance.
        _custsSvcs = _dbEngine.OpenDatabase(_dataPath & "CUSTSSVCS.DBF")
        If _custsSvcs = 0 Then
            Return False
        Else
            ' Pointers are refreshed here so every public method can read and write fields right
            ' after opening.
            Set_Field_Pointers()
            Return True
        End If
    End Function

    Private Sub CloseDatabase()
        If _custsSvcs Then _dbEngine.CloseDatabase(_custsSvcs)
        ' Resetting the handle to 0 makes a second close a no-op and marks the table as shut for
        ' the Finally checks.
        _custsSvcs = 0
    End Sub
#End Region

End Class
