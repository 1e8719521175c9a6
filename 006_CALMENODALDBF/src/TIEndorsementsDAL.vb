' Reads, adds, updates and deletes rows of the TIENDORSEMENTS.DBF table through a DbRoutines
' engine, mapping each row to and from a TIEndorsements entity. Every public method opens the
' table, which also looks up the field pointers, does its work, and closes the table again in a
' Finally block, so no handle is kept between calls. Lookups select the FILENO tag and build a
' search string from padded key values: FindDatabase positions on the first match and
' FindDatabaseNext walks through the rest. Get_Field_Values copies the current row into an entity
' and Set_Field_Values writes an entity into the current row, so both need a prior find or
' AddRecordStart to have positioned the engine.
Imports CALMENO.DAL.EDMX.Models
Public Class TiEndorsementsDAL
    ''' <summary>
    ''' Shared engine passed in by the caller; this class only opens and closes its own table handle
    ''' on it.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle from OpenDatabase, where 0 means the table is not open; the Finally blocks and
    ''' CloseDatabase test it before closing.
    ''' </summary>
    Private _tiEndorsements As Integer = 0
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Holds the result of the latest engine call, which the loops compare with RetCode.Success to
    ''' decide whether to go on.
    ''' </summary>
    Private _retCode As Short = 0

    ''' <summary>
    ''' Field pointers for each column. They are valid only for the handle they were fetched with
    ''' and are fetched again on every open.
    ''' </summary>
    Private _fileNo As Integer = 0
    Private _uwCode As Integer = 0
    Private _uwState As Integer = 0
    Private _uwArea As Integer = 0
    Private _endName As Integer = 0
    Private _endNumber As Integer = 0
    Private _policyCd As Integer = 0
    Private _policyNo As Integer = 0
    Private _premiumDlr As Integer = 0
    Private _remitDlr As Integer = 0
    Private _issueDate As Integer = 0
    Private _issueTime As Integer = 0
    Private _effDate As Integer = 0
    Private _effTime As Integer = 0
    Private _status As Integer = 0
    Private _batchId As Integer = 0
    Private _agentCode As Integer = 0
    Private _endHud As Integer = 0

    ''' <summary>
    ''' dataPath is joined directly to the file name in OpenDatabase, so it must end with a path
    ''' separator.
    ''' </summary>
    Public Sub New(dataPath As String, dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub

    ''' <summary>
    ''' Builds an entity with empty strings and zero amounts, so columns that are not filled keep
    ''' these values. Both times start at -1. The two dates are left without a value, which
    ''' Set_Field_Values checks with HasValue.
    ''' </summary>
    Private Function Initialize_Field_Values() As TIEndorsements
        Dim tiEndorsementsItem = New TIEndorsements()
        tiEndorsementsItem.UWCODE = String.Empty
        tiEndorsementsItem.UWSTATE = String.Empty
        tiEndorsementsItem.UWAREA = String.Empty
        tiEndorsementsItem.ENDNAME = String.Empty
        tiEndorsementsItem.ENDNUMBER = String.Empty
        tiEndorsementsItem.POLICYCD = String.Empty
        tiEndorsementsItem.POLICYNO = String.Empty
        tiEndorsementsItem.PREMIUMDLR = 0D
        tiEndorsementsItem.REMITDLR = 0D
        tiEndorsementsItem.ISSUETIME = -1
        tiEndorsementsItem.EFFTIME = -1
        tiEndorsementsItem.STATUS = String.Empty
        tiEndorsementsItem.BATCHID = String.Empty
        tiEndorsementsItem.AGENTCODE = String.Empty
        tiEndorsementsItem.ENDHUD = String.Empty
        Return tiEndorsementsItem
    End Function

    ''' <summary>
    ''' Must run after each successful open, because the pointers belong to the handle just
    ''' returned. Every pointer later passed to the engine comes from here.
    ''' </summary>
    Private Sub Set_Field_Pointers()
        Try
            _fileNo = _dbEngine.GetFieldPointer(_tiEndorsements, "FILENO")
            _uwCode = _dbEngine.GetFieldPointer(_tiEndorsements, "UWCODE")
            _uwState = _dbEngine.GetFieldPointer(_tiEndorsements, "UWSTATE")
            _uwArea = _dbEngine.GetFieldPointer(_tiEndorsements, "UWAREA")
            _endName = _dbEngine.GetFieldPointer(_tiEndorsements, "ENDNAME")
            _endNumber = _dbEngine.GetFieldPointer(_tiEndorsements, "ENDNUMBER")
            _policyCd = _dbEngine.GetFieldPointer(_tiEndorsements, "POLICYCD")
            _policyNo = _dbEngine.GetFieldPointer(_tiEndorsements, "POLICYNO")
            _premiumDlr = _dbEngine.GetFieldPointer(_tiEndorsements, "PREMIUMDLR")
            _remitDlr = _dbEngine.GetFieldPointer(_tiEndorsements, "REMITDLR")
            _issueDate = _dbEngine.GetFieldPointer(_tiEndorsements, "ISSUEDATE")
            _issueTime = _dbEngine.GetFieldPointer(_tiEndorsements, "ISSUETIME")
            _effDate = _dbEngine.GetFieldPointer(_tiEndorsements, "EFFDATE")
            _effTime = _dbEngine.GetFieldPointer(_tiEndorsements, "EFFTIME")
            _status = _dbEngine.GetFieldPointer(_tiEndorsements, "STATUS")
            _batchId = _dbEngine.GetFieldPointer(_tiEndorsements, "BATCHID")
            _agentCode = _dbEngine.GetFieldPointer(_tiEndorsements, "AGENTCODE")
            _endHud = _dbEngine.GetFieldPointer(_tiEndorsements, "ENDHUD")

        Catch ex As Exception
            ' A bare Throw rethrows the original exception with its stack trace, so OpenDatabase
            ' fails and the caller's Finally still closes the table.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Returns the filled item. On a read error it shows the message and returns Nothing, so a
    ''' partly read row is never passed on.
    ''' </summary>
    Private Function Get_Field_Values() As TIEndorsements
        ' Starting from the defaults means an empty date column leaves ISSUEDATE or EFFDATE
        ' without a value rather than set to a placeholder date.
        Dim tiEndorsementsItem = Initialize_Field_Values()
        Try
            With tiEndorsementsItem
                .UWCODE = _dbEngine.GetFieldValue_String(_uwCode).Trim()
                .UWSTATE = _dbEngine.GetFieldValue_String(_uwState).Trim()
                .UWAREA = _dbEngine.GetFieldValue_String(_uwArea).Trim()
                .ENDNAME = _dbEngine.GetFieldValue_String(_endName).Trim()
                .ENDNUMBER = _dbEngine.GetFieldValue_String(_endNumber).Trim()
                .POLICYCD = _dbEngine.GetFieldValue_String(_policyCd).Trim()
                .POLICYNO = _dbEngine.GetFieldValue_String(_policyNo).Trim()
                .PREMIUMDLR = CDec(_dbEngine.GetFieldValue_Double(_premiumDlr))
                .REMITDLR = CDec(_dbEngine.GetFieldValue_Double(_remitDlr))
                ' The engine returns dates as text, and an empty string means the column holds no
                ' date.
                Dim issueDate As String = _dbEngine.GetFieldValue_Date(_issueDate)
                If issueDate <> String.Empty Then
                    ' The engine's date text is month first, so it is parsed with the invariant
                    ' culture.
                    .ISSUEDATE = Date.Parse(issueDate, Globalization.CultureInfo.InvariantCulture)
                End If
                ' The times are read as plain integers with no parsing. The -1 default is replaced
                ' by whatever the engine returns.
                .ISSUETIME = _dbEngine.GetFieldValue_Integer(_issueTime)
                issueDate = String.Empty
                ' The same variable is reused for the effective date. It is cleared first so no
                ' issue date text can remain if the read fails.
                issueDate = _dbEngine.GetFieldValue_Date(_effDate)
                If issueDate <> String.Empty Then
                    .EFFDATE = Date.Parse(issueDate, Globalization.CultureInfo.InvariantCulture)
                End If
                .EFFTIME = _dbEngine.GetFieldValue_Integer(_effTime)
                .STATUS = _dbEngine.GetFieldValue_String(_status).Trim()
                .BATCHID = _dbEngine.GetFieldValue_String(_batchId).Trim()
                .AGENTCODE = _dbEngine.GetFieldValue_String(_agentCode).Trim()
                .ENDHUD = _dbEngine.GetFieldValue_String(_endHud).Trim()
            End With
        Catch ex As Exception
            ' Shows the inner exception when there is one, since it usually carries the engine's
            ' real error.
            MsgBox(If(ex.InnerException, ex).ToString())
            Return Nothing
        End Try

        Return tiEndorsementsItem
    End Function

    ''' <summary>
    ''' FILENO is written from the parameter, not from entItem. The last argument is 1 only for the
    ''' two date fields. Any exception is passed on, so the fields after a failing one are not
    ''' written and the caller is told.
    ''' </summary>
    Private Sub Set_Field_Values(ByVal entItem As TIEndorsements, fileNo As String)
        Try
            With entItem
                ' The key column comes from the fileNo argument, so callers choose which file
                ' number the row is stored under.
                _dbEngine.SetFieldValue(_fileNo, fileNo, FieldType.Character)
                _dbEngine.SetFieldValue(_uwCode, .UWCODE, FieldType.Character)
                _dbEngine.SetFieldValue(_uwArea, .UWAREA, FieldType.Character)
                _dbEngine.SetFieldValue(_uwState, .UWSTATE, FieldType.Character)
                _dbEngine.SetFieldValue(_endName, .ENDNAME, FieldType.Character)
                _dbEngine.SetFieldValue(_endNumber, .ENDNUMBER, FieldType.Character)
                _dbEngine.SetFieldValue(_policyCd, .POLICYCD, FieldType.Character)
                _dbEngine.SetFieldValue(_policyNo, .POLICYNO, FieldType.Character)
                ' Amounts are written as character text made with CStr. PREMIUMDLR and REMITDLR
                ' must have values, since .Value is read unguarded.
                _dbEngine.SetFieldValue(_premiumDlr, CStr(.PREMIUMDLR.Value), FieldType.Character)
                _dbEngine.SetFieldValue(_remitDlr, CStr(.REMITDLR.Value), FieldType.Character)
                ' A missing date is not written at all, so on an update the column keeps what it
                ' held before.
                If .ISSUEDATE.HasValue Then
                    _dbEngine.SetFieldValue(_issueDate, CStr(.ISSUEDATE.Value), FieldType.Dates)
                End If
                _dbEngine.SetFieldValue(_issueTime, CStr(.ISSUETIME.Value), FieldType.Character)
                If .EFFDATE.HasValue Then
                    _dbEngine.SetFieldValue(_effDate, CStr(.EFFDATE.Value), FieldType.Dates)
                End If
                _dbEngine.SetFieldValue(_effTime, CStr(.EFFTIME.Value), FieldType.Character)
                _dbEngine.SetFieldValue(_status, .STATUS, FieldType.Character)
                _dbEngine.SetFieldValue(_batchId, .BATCHID, FieldType.Character)
                _dbEngine.SetFieldValue(_agentCode, .AGENTCODE, FieldType.Character)
                _dbEngine.SetFieldValue(_endHud, .ENDHUD, FieldType.Character)
            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Returns every row whose key starts with the file number followed by underwriter code, state
    ''' and area. Rows that fail to read are skipped, not added as Nothing.
    ''' </summary>
    Public Function GetRecord(UWCode As String, UWState As String, UWArea As String, fileNo As String) As List(Of TIEndorsements)
        Dim tiEndorsementsItems = New List(Of TIEndorsements)
        Try
            If OpenDatabase() Then
                ' Only the file number is upper-cased. The underwriter parts are matched exactly
                ' as passed.
                fileNo = fileNo.ToUpper
                _dbEngine.SelectTag(_tiEndorsements, "FILENO")
                ' The padded parts are joined in the order FILENO, UWCODE, UWSTATE, UWAREA.
                ' Changing that order changes the string sent to FindDatabase.
                Dim searchExpr As String = _dbEngine.PadSearch(_fileNo, fileNo) +
                                           _dbEngine.PadSearch(_uwCode, UWCode) +
                                           _dbEngine.PadSearch(_uwState, UWState) +
                                           _dbEngine.PadSearch(_uwArea, UWArea)
                _retCode = _dbEngine.FindDatabase(_tiEndorsements, searchExpr)
                ' FindDatabaseNext is called with the same search string, so the loop stops at the
                ' first row that no longer matches.
                While _retCode = DbRoutines.RetCode.Success
                    Dim tiEndorsementsItem As TIEndorsements = Get_Field_Values()
                    If tiEndorsementsItem IsNot Nothing Then
                        tiEndorsementsItems.Add(tiEndorsementsItem)
                    End If
                    _retCode = _dbEngine.FindDatabaseNext(_tiEndorsements, searchExpr)
                End While
            End If
        Catch
            Throw
        Finally
            ' Runs after a Return or a rethrow alike, so the handle is released on every exit path
            ' once the open succeeded.
            If _tiEndorsements <> 0 Then
                CloseDatabase()
            End If
        End Try
        Return tiEndorsementsItems
    End Function

    ''' <summary>
    ''' Returns all rows for one file number, with TIENDORSEMENTSID numbered in list order, not
    ''' taken from the table.
    ''' </summary>
    Public Function GetRecord(fileNo As String) As List(Of TIEndorsements)
        Dim tiEndorsementsItems = New List(Of TIEndorsements)
        Try
            If OpenDatabase() Then
                fileNo = fileNo.ToUpper
                Dim recordIndex As Integer = 1
                _dbEngine.SelectTag(_tiEndorsements, "FileNo")
                Dim searchExpr As String = _dbEngine.PadSearch(_fileNo, fileNo)
                _retCode = _dbEngine.FindDatabase(_tiEndorsements, searchExpr)

                While _retCode = DbRoutines.RetCode.Success
                    Dim tiEndorsementsItem As TIEndorsements = Get_Field_Values()
                    If tiEndorsementsItem IsNot Nothing Then
                        ' Only rows that read successfully get a number. For example, if three
                        ' rows match and the second fails to read, the list holds two items with
                        ' IDs 1 and 2.
                        tiEndorsementsItem.TIENDORSEMENTSID = recordIndex
                        recordIndex += 1
                        tiEndorsementsItems.Add(tiEndorsementsItem)
                    End If
                    _retCode = _dbEngine.FindDatabaseNext(_tiEndorsements, searchExpr)
                End While
            End If
        Catch
            Throw
        Finally
            If _tiEndorsements <> 0 Then
                CloseDatabase()
            End If
        End Try
        Return tiEndorsementsItems
    End Function

    ''' <summary>
    ''' Appends one row. Success depends only on AddRecordFinish, because the return value of
    ''' AddRecordStart is overwritten before it is checked.
    ''' </summary>
    Public Function AddRecord(entItem As TIEndorsements, fileno As String) As Boolean
        Dim success As Boolean = False
        Try
            If OpenDatabase() Then
                _retCode = _dbEngine.AddRecordStart(_tiEndorsements)
                ' If a field write throws, AddRecordFinish is skipped and the exception reaches
                ' the caller after the table is closed.
                Set_Field_Values(entItem, fileno)
                _retCode = _dbEngine.AddRecordFinish(_tiEndorsements)
                If _retCode = DbRoutines.RetCode.Success Then
                    success = True
                End If
            End If
        Catch
            Throw
        Finally
            If _tiEndorsements <> 0 Then
                CloseDatabase()
            End If
        End Try

        Return success
    End Function

    ''' <summary>
    ''' Like GetRecord(fileNo), except that each TIENDORSEMENTSID is the engine's physical record
    ''' number, so IDs can have gaps and follow table order.
    ''' </summary>
    Private Function Get_Field_Values(fileNo As String) As List(Of TIEndorsements)
        Dim tiEndorsementsList = New List(Of TIEndorsements)
        Try
            If OpenDatabase() Then
                fileNo = fileNo.ToUpper
                _dbEngine.SelectTag(_tiEndorsements, "FILENO")
                Dim searchExpr As String = _dbEngine.PadSearch(_fileNo, fileNo)
                _retCode = _dbEngine.FindDatabase(_tiEndorsements, searchExpr)

                While _retCode = DbRoutines.RetCode.Success
                    Dim tiEndorsementsItem As TIEndorsements = Get_Field_Values()
                    If tiEndorsementsItem IsNot Nothing Then
                        ' RecordNumber is read before FindDatabaseNext moves the position, so it
                        ' belongs to the row just read.
                        tiEndorsementsItem.TIENDORSEMENTSID = _dbEngine.RecordNumber(_tiEndorsements)
                        tiEndorsementsList.Add(tiEndorsementsItem)
                    End If
                    _retCode = _dbEngine.FindDatabaseNext(_tiEndorsements, searchExpr)
                End While
            End If
        Catch
            Throw
        Finally
            If _tiEndorsements <> 0 Then
                CloseDatabase()
            End If
        End Try
        Return tiEndorsementsList
    End Function

    ''' <summary>
    ''' Updates only the first row matching the file number and the entity's ENDNAME. The other key
    ''' columns are overwritten from the entity as well.
    ''' </summary>
    Public Function UpdateRecord(entITem As TIEndorsements, FileNo As String) As Boolean
        Dim success As Boolean = False
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_tiEndorsements, "FileNo")
                Dim searchExpr As String = _dbEngine.PadSearch(_fileNo, FileNo) +
                                           _dbEngine.PadSearch(_endName, entITem.ENDNAME)
                _retCode = _dbEngine.FindDatabase(_tiEndorsements, searchExpr)
                ' AndAlso keeps the lock attempt from running when no row was found. If the lock
                ' fails, nothing is written and the method returns False.
                If _retCode = DbRoutines.RetCode.Success AndAlso _dbEngine.LockTheRecord(_tiEndorsements) Then
                    Set_Field_Values(entITem, FileNo)
                    ' The unlock result decides success, so a write that raised no error but
                    ' failed to unlock is reported as False.
                    _retCode = _dbEngine.UnlockTheRecord(_tiEndorsements)
                    If _retCode = DbRoutines.RetCode.Success Then
                        success = True
                    End If
                End If
            End If
        Catch
            Throw
        Finally
            If _tiEndorsements <> 0 Then
                CloseDatabase()
            End If
        End Try
        Return success
    End Function

    ''' <summary>
    ''' Rewrites the underwriter code, state, area, agent code and batch ID of every row for the
    ''' file number and keeps their other columns as read.
    ''' </summary>
    Public Function UpdateRecord(fileNo As String, uwCode As String, uwState As String, uwArea As String, UWAgentCode As String, BatchID As String) As Boolean

        Dim success As Boolean = True

        Try

            If OpenDatabase() Then

                fileNo = fileNo.ToUpper
                _dbEngine.SelectTag(_tiEndorsements, "FileNo")
                Dim searchExpr As String = _dbEngine.PadSearch(_fileNo, fileNo)
                _retCode = _dbEngine.FindDatabase(_tiEndorsements, searchExpr)
                While _retCode = DbRoutines.RetCode.Success
                    ' Each row is read in full first, so Set_Field_Values writes back its own
                    ' endorsement data together with the five new values.
                    Dim ti = Get_Field_Values()
                    If ti IsNot Nothing Then
                        ti.UWCODE = uwCode
                        ti.UWAREA = uwArea
                        ti.UWSTATE = uwState
                        ti.AGENTCODE = UWAgentCode
                        ti.BATCHID = BatchID

                        ' A row that cannot be locked is skipped, and the loop goes on to the next
                        ' match.
                        If _dbEngine.LockTheRecord(_tiEndorsements) Then
                            Set_Field_Values(ti, fileNo)
                            _retCode = _dbEngine.UnlockTheRecord(_tiEndorsements)
                            If _retCode = DbRoutines.RetCode.Success Then
                                success = True
                            End If
                        End If
                    End If
                    ' The search continues from the current position with the original file number
                    ' string, whatever values have just been written.
                    _retCode = _dbEngine.FindDatabaseNext(_tiEndorsements, searchExpr)
                End While
            End If
        Catch
            Throw
        Finally
            If _tiEndorsements <> 0 Then
                CloseDatabase()
            End If
        End Try
        Return success
    End Function

    ''' <summary>
    ''' Deletes at most one row: the first match on file number, underwriter code, state, area and
    ''' endorsement name, in that order.
    ''' </summary>
    Public Function DeleteRecord(EndorsementName As String, UWCode As String, uwState As String, uwArea As String, FileNo As String) As Boolean
        Dim success As Boolean = False
        Try

            If OpenDatabase() Then
                _dbEngine.SelectTag(_tiEndorsements, "FileNo")
                Dim searchExpr As String = _dbEngine.PadSearch(_fileNo, FileNo) +
                                           _dbEngine.PadSearch(_uwCode, UWCode) +
                                           _dbEngine.PadSearch(_uwState, uwState) +
                                           _dbEngine.PadSearch(_uwArea, uwArea) +
                                           _dbEngine.PadSearch(_endName, EndorsementName)
                _retCode = _dbEngine.FindDatabase(_tiEndorsements, searchExpr)
                ' When nothing matches, no delete is attempted and False is returned. Otherwise
                ' the result is the engine's DeleteRecord result.
                If _retCode = DbRoutines.RetCode.Success Then
                    success = _dbEngine.DeleteRecord(_tiEndorsements)
                End If
            End If
        Catch
            Throw
        Finally
            If _tiEndorsements <> 0 Then
                CloseDatabase()
            End If
        End Try
        Return success
    End Function

    ''' <summary>
    ''' Same as the five-key overload, but matches on file number and endorsement name only, so it
    ''' removes the first such row whatever its underwriter values.
    ''' </summary>
    Public Function DeleteRecord(EndorsementName As String, FileNo As String) As Boolean
        Dim success As Boolean = False
        Try

            If OpenDatabase() Then
                _dbEngine.SelectTag(_tiEndorsements, "FileNo")
                Dim searchExpr As String = _dbEngine.PadSearch(_fileNo, FileNo) +
                                           _dbEngine.PadSearch(_endName, EndorsementName)
                _retCode = _dbEngine.FindDatabase(_tiEndorsements, searchExpr)
                If _retCode = DbRoutines.RetCode.Success Then
                    success = _dbEngine.DeleteRecord(_tiEndorsements)
                End If
            End If
        Catch
            Throw
        Finally
            If _tiEndorsements <> 0 Then
                CloseDatabase()
            End If
        End Try
        Return success
    End Function

    ''' <summary>
    ''' The public entry point to the record-number listing. Upper-casing twice gives the same
    ''' result as once.
    ''' </summary>
    Public Function GetTiEndorsements(fileNo As String) As List(Of TIEndorsements)
        fileNo = fileNo.ToUpper
        Return Get_Field_Values(fileNo)
    End Function

    ''' <summary>
    ''' Returns False when the engine gives a 0 handle. The field pointers are then left from the
    ''' previous open and must not be used.
    ''' </summary>
    Private Function OpenDatabase() As Boolean
        _tiEndorsements = _dbEngine.OpenDatabase(_dataPath + "TIENDORSEMENTS.DBF")
        If _tiEndorsements = 0 Then
            Return False
        End If
        ' Runs only after a nonzero handle, because pointer lookup needs an open table.
        Set_Field_Pointers()
        Return True
    End Function

    ''' <summary>
    ''' Safe to call when the table is already closed, since the handle is tested first.
    ''' </summary>
    Private Sub CloseDatabase()
        If _tiEndorsements <> 0 Then
            _dbEngine.CloseDatabase(_tiEndorsements)
        End If
        ' Resetting to 0 marks the table closed, so a later Finally or call does not close the
        ' same handle twice.
        _tiEndorsements = 0
    End Sub

End Class
