''' <summary>
''' Reads, adds and upserts rows of the TICOMMITS.DBF table keyed by FILENO, through a DbRoutines
''' engine that is either supplied or created here. Each public call opens the table, looks up field
''' pointers by name, works on the engine's current record, and closes the table in a Finally block,
''' so no handle is kept between calls. Get_Field_Values and Set_Field_Values copy data between the
''' current record and a ccLink.TICOMMIT entity. They use the pointers stored in the fields, so they
''' only work between OpenDatabase and CloseDatabase. File numbers are uppercased before every
''' search or write.
''' </summary>
Public Class TiCommitsDAL
    ''' <summary>
    ''' This engine is shared with the caller when one is passed to the constructor; otherwise it is
    ''' created here and marked by _ownsEngine.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle returned by OpenDatabase; zero means closed or not opened, and the Finally
    ''' blocks and CloseDatabase test it against zero.
    ''' </summary>
    Private _tiCommit As Integer = Nothing
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Holds the last return code from the engine, compared with DbRoutines.RetCode.Success; each
    ''' step overwrites it.
    ''' </summary>
    Private _retCode As Short = Nothing
    Private _ownsEngine As Boolean = False

    ''' <summary>
    ''' One pointer per column, filled by Set_Field_Pointers after each open and used by the field
    ''' getters and setters.
    ''' </summary>
    Private _fileNo As Integer = Nothing
    Private _uwCode As Integer = Nothing
    Private _uwState As Integer = Nothing
    Private _uwArea As Integer = Nothing
    Private _commitNo As Integer = Nothing
    Private _issueDate As Integer = Nothing
    Private _issueTime As Integer = Nothing
    Private _effDate As Integer = Nothing
    Private _effTime As Integer = Nothing
    Private _status As Integer = Nothing

    ''' <summary>
    ''' Passing Nothing makes this object create and own its engine, which lets OpenDatabase call
    ''' CloseDatabasesAll when an open fails.
    ''' </summary>
    Public Sub New(dataPath As String, dbEngine As DbRoutines)
        _dataPath = dataPath
        If dbEngine Is Nothing Then
            _dbEngine = New DbRoutines()
            _ownsEngine = True
        Else
            _dbEngine = dbEngine
        End If
    End Sub

    ''' <summary>
    ''' Strings start empty and both times start at -1; the initializer does not set the dates or
    ''' STATUS. Because the times then have values, Set_Field_Values writes -1 for them unless a
    ''' caller clears them.
    ''' </summary>
    Public Function Initialize_Field_Values() As ccLink.TICOMMIT
        Return New ccLink.TICOMMIT() With {
            .UWCODE = String.Empty,
            .UWSTATE = String.Empty,
            .UWAREA = String.Empty,
            .COMMITNO = String.Empty,
            .ISSUETIME = -1,
            .EFFTIME = -1
    }
    End Function

    ''' <summary>
    ''' Must run after a successful open, since every pointer belongs to the handle in _tiCommit;
    ''' any exception is passed on unchanged.
    ''' </summary>
    Private Sub Set_Field_Pointers()
        Try
            _fileNo = _dbEngine.GetFieldPointer(_tiCommit, "FILENO")
            _uwCode = _dbEngine.GetFieldPointer(_tiCommit, "UWCODE")
            _uwState = _dbEngine.GetFieldPointer(_tiCommit, "UWSTATE")
            _uwArea = _dbEngine.GetFieldPointer(_tiCommit, "UWAREA")
            _commitNo = _dbEngine.GetFieldPointer(_tiCommit, "COMMITNO")
            _issueDate = _dbEngine.GetFieldPointer(_tiCommit, "ISSUEDATE")
            _issueTime = _dbEngine.GetFieldPointer(_tiCommit, "ISSUETIME")
            _effDate = _dbEngine.GetFieldPointer(_tiCommit, "EFFDATE")
            _effTime = _dbEngine.GetFieldPointer(_tiCommit, "EFFTIME")
            _status = _dbEngine.GetFieldPointer(_tiCommit, "STATUS")
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Function Get_Field_Values() As ccLink.TICOMMIT
        ' With Resume Next, a failing read or a date string Date.Parse cannot read is skipped and
        ' the remaining fields are still read. The failed fields keep their
        ' Initialize_Field_Values defaults instead of throwing.
        On Error Resume Next
        Dim entTICOMMIT = Initialize_Field_Values()
        With entTICOMMIT
            .UWCODE = _dbEngine.GetFieldValue_String(Me._uwCode).Trim()
            .UWSTATE = _dbEngine.GetFieldValue_String(Me._uwState).Trim()
            .UWAREA = _dbEngine.GetFieldValue_String(Me._uwArea).Trim()
            .COMMITNO = _dbEngine.GetFieldValue_String(Me._commitNo).Trim()
            ' The engine returns dates as text; an empty string means a blank date and leaves
            ' ISSUEDATE unset instead of being parsed.
            Dim dateVal As String = _dbEngine.GetFieldValue_Date(Me._issueDate)
            If dateVal <> String.Empty Then
                .ISSUEDATE = Date.Parse(dateVal, Globalization.CultureInfo.InvariantCulture)
            End If
            .ISSUETIME = _dbEngine.GetFieldValue_Integer(Me._issueTime)
            dateVal = _dbEngine.GetFieldValue_Date(Me._effDate)
            If dateVal <> String.Empty Then
                .EFFDATE = Date.Parse(dateVal, Globalization.CultureInfo.InvariantCulture)
            End If
            .EFFTIME = _dbEngine.GetFieldValue_Integer(Me._effTime)
            .STATUS = _dbEngine.GetFieldValue_String(Me._status).Trim()
        End With
        Return entTICOMMIT
    End Function

    ''' <summary>
    ''' Any exception here is shown in a message box and then rethrown, so the caller's
    ''' AddRecordFinish or UnlockTheRecord does not run.
    ''' </summary>
    Private Sub Set_Field_Values(entTICOMMIT As ccLink.TICOMMIT, fileNo As String)
        Try
            ' Uppercasing here makes the stored FILENO match the uppercase key that GetRecord and
            ' UpdateRecord search with.
            fileNo = fileNo.ToUpper()
            With entTICOMMIT
                ' An empty fileNo leaves the FILENO column as the engine has it, and only the
                ' other columns are written.
                If fileNo <> String.Empty Then
                    _dbEngine.SetFieldValue(Me._fileNo, fileNo, Enums.FieldType.Character)
                End If
                _dbEngine.SetFieldValue(Me._uwCode, .UWCODE, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(Me._uwState, .UWSTATE, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(Me._uwArea, .UWAREA, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(Me._commitNo, .COMMITNO, Enums.FieldType.Character)
                ' Nullable dates and times are written only when they have a value. Dates go out
                ' typed as Dates, as a two-digit month, two-digit day and four-digit year
                ' separated by slashes.
                If .ISSUEDATE.HasValue Then
                    _dbEngine.SetFieldValue(Me._issueDate, .ISSUEDATE.Value.ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
                End If
                If .ISSUETIME.HasValue Then
                    _dbEngine.SetFieldValue(Me._issueTime, .ISSUETIME.Value)
                End If
                If .EFFDATE.HasValue Then
                    _dbEngine.SetFieldValue(Me._effDate, .EFFDATE.Value.ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
                End If
                If .EFFTIME.HasValue Then
                    _dbEngine.SetFieldValue(Me._effTime, .EFFTIME.Value)
                End If
                _dbEngine.SetFieldValue(Me._status, .STATUS, Enums.FieldType.Character)
            End With
        Catch ex As Exception
            MsgBox(If(ex.InnerException, ex).ToString())
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Appends a new record without first searching for the FILENO. Returns True only when
    ''' AddRecordFinish reports Success.
    ''' </summary>
    Public Function AddRecord(entItem As ccLink.TICOMMIT, fileNo As String) As Boolean
        Dim retVal As Boolean = False

        Try
            ' A Nothing fileNo throws here, before the table is opened, and the exception goes to
            ' the caller.
            fileNo = fileNo.ToUpper()
            If OpenDatabase() Then
                _retCode = _dbEngine.AddRecordStart(_tiCommit)
                If _retCode = DbRoutines.RetCode.Success Then
                    Set_Field_Values(entItem, fileNo)
                    _retCode = _dbEngine.AddRecordFinish(_tiCommit)
                    If _retCode = DbRoutines.RetCode.Success Then
                        retVal = True
                    End If
                Else
                    ' When the first AddRecordStart fails, the same steps are tried once more; a
                    ' second failure returns False with nothing written.
                    _retCode = _dbEngine.AddRecordStart(_tiCommit)
                    If _retCode = DbRoutines.RetCode.Success Then
                        Set_Field_Values(entItem, fileNo)
                        _retCode = _dbEngine.AddRecordFinish(_tiCommit)
                        If _retCode = DbRoutines.RetCode.Success Then
                            retVal = True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            ' The close in Finally runs on success, on failure and on exception alike, so the
            ' handle is released even when Set_Field_Values rethrows.
            If _tiCommit <> 0 Then
                CloseDatabase()
            End If
        End Try
        Return retVal
    End Function

    ''' <summary>
    ''' Returns Nothing when the table cannot be opened or no record matches; otherwise it returns
    ''' the first match found on the FILENO tag.
    ''' </summary>
    Public Function GetRecord(fileNo As String) As ccLink.TICOMMIT
        Dim retResult As ccLink.TICOMMIT = Nothing
        Try
            fileNo = fileNo.ToUpper()
            If OpenDatabase() Then
                ' The FILENO tag is selected before FindDatabase so the search uses that index.
                ' PadSearch builds the key from the FILENO field pointer and the uppercased file
                ' number.
                _dbEngine.SelectTag(_tiCommit, "FILENO")
                Dim searchBy As String = _dbEngine.PadSearch(_fileNo, fileNo)
                _retCode = _dbEngine.FindDatabase(_tiCommit, searchBy)
                If _retCode = DbRoutines.RetCode.Success Then
                    retResult = Get_Field_Values()
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _tiCommit <> 0 Then
                CloseDatabase()
            End If
        End Try
        Return retResult
    End Function

    ''' <summary>
    ''' Works as an upsert. A FILENO that is not found is added as a new record, and one that is
    ''' found is locked, overwritten and unlocked.
    ''' </summary>
    Public Function UpdateRecord(entItem As ccLink.TICOMMIT, fileNo As String) As Boolean
        Dim retVal As Boolean = False

        Try
            fileNo = fileNo.ToUpper()
            If OpenDatabase() Then

                _dbEngine.SelectTag(_tiCommit, "FILENO")

                ' Any code other than Success, not only a not-found result, sends control to the
                ' add branch.
                _retCode = _dbEngine.SeekDatabase(_tiCommit, Me._fileNo, fileNo)
                If _retCode <> DbRoutines.RetCode.Success Then
                    _retCode = _dbEngine.AddRecordStart(_tiCommit)
                    If _retCode = DbRoutines.RetCode.Success Then
                        Set_Field_Values(entItem, fileNo)
                        _retCode = _dbEngine.AddRecordFinish(_tiCommit)
                        If _retCode = DbRoutines.RetCode.Success Then
                            retVal = True
                        End If
                    End If
                ElseIf _dbEngine.LockTheRecord(_tiCommit) Then
                    ' If LockTheRecord returns False, nothing is written and False is returned. On
                    ' success, the fields go to the current record and UnlockTheRecord's code
                    ' decides the result.
                    Set_Field_Values(entItem, fileNo)
                    _retCode = _dbEngine.UnlockTheRecord(_tiCommit)
                    If _retCode = DbRoutines.RetCode.Success Then
                        retVal = True
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _tiCommit <> 0 Then
                CloseDatabase()
            End If
        End Try
        Return retVal
    End Function

    Private Function OpenDatabase() As Boolean
        ' _dataPath is joined by plain concatenation, so it must already end with a directory
        ' separator; data\ gives data\TICOMMITS.DBF.
        _tiCommit = _dbEngine.OpenDatabase(_dataPath + "TICOMMITS.DBF")
        If _tiCommit = 0 Then
            ' This runs only on an engine this object made, not on one given to the constructor.
            If _ownsEngine Then _dbEngine.CloseDatabasesAll()
            Return False
        Else
            ' Pointers are looked up again on every open because they are tied to the handle just
            ' returned.
            Set_Field_Pointers()
            Return True
        End If
    End Function

    Private Sub CloseDatabase()

        If _tiCommit <> 0 Then
            _dbEngine.CloseDatabase(_tiCommit)
        End If
        ' Resetting to zero lets the Finally checks and a later OpenDatabase tell that no table is
        ' held.
        _tiCommit = 0
    End Sub

End Class
