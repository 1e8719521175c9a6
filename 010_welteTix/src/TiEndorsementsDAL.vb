' Reads every endorsement row for a file number from TIENDORSEMENTS.DBF and appends new rows,
' through a DbRoutines engine that is either supplied or created here. Each public call opens the
' table, looks up field pointers by name, works on the engine's current record and closes the
' table in a Finally block, so no handle is kept between calls. A read walks all records matching
' the uppercased FILENO key with FindDatabase and FindDatabaseNext, copying each one into a
' ccLink.TIENDORSEMENT. An add copies an entity into a new record between AddRecordStart and
' AddRecordFinish. The field getters and setters use the pointers set at open, so they only work
' while the table is open.
Imports System.Collections.Generic

''' <summary>
''' Offers only reading by file number and appending; it has no path that changes an existing
''' record.
''' </summary>
Public Class TiEndorsementsDAL
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle from OpenDatabase; zero means closed or not opened, and every Finally block and
    ''' CloseDatabase test it.
    ''' </summary>
    Private _tiEndorsements As Integer = Nothing
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Last engine return code; the read loop in Get_Field_Values(fileNo) keeps going while it
    ''' equals Success.
    ''' </summary>
    Private _retCode As Short = Nothing
    Private _ownsEngine As Boolean = False

    ''' <summary>
    ''' Column pointers, looked up again by Set_Field_Pointers after each open and used by the
    ''' getters and setters.
    ''' </summary>
    Private _fileNo As Integer = Nothing
    Private _uwCode As Integer = Nothing
    Private _uwState As Integer = Nothing
    Private _uwArea As Integer = Nothing
    Private _endName As Integer = Nothing
    Private _endNumber As Integer = Nothing
    Private _policyCd As Integer = Nothing
    Private _policyNo As Integer = Nothing
    Private _premiumDlr As Integer = Nothing
    Private _remitDlr As Integer = Nothing
    Private _issueDate As Integer = Nothing
    Private _issueTime As Integer = Nothing
    Private _effDate As Integer = Nothing
    Private _effTime As Integer = Nothing
    Private _status As Integer = Nothing
    Private _batchId As Integer = Nothing
    Private _agentCode As Integer = Nothing
    Private _endHud As Integer = Nothing

    ''' <summary>
    ''' Passing Nothing makes this object create and own its engine; CloseDatabasesAll is called
    ''' after a failed open only on an owned engine.
    ''' </summary>
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        _dataPath = dataPath
        If dbEngine Is Nothing Then
            _dbEngine = New DbRoutines()
            _ownsEngine = True
        Else
            _dbEngine = dbEngine
        End If
    End Sub

    ''' <summary>
    ''' Strings start empty, both amounts start at 0 and both times at -1, and the dates are left
    ''' unset. Because the amounts and times then have values, Set_Field_Values writes 0 and -1 for
    ''' them unless a caller clears them.
    ''' </summary>
    Private Function Initialize_Field_Values() As ccLink.TIENDORSEMENT
        Return New ccLink.TIENDORSEMENT() With {
                .UWCODE = String.Empty,
                .UWSTATE = String.Empty,
                .UWAREA = String.Empty,
                .ENDNAME = String.Empty,
                .ENDNUMBER = String.Empty,
                .POLICYCD = String.Empty,
                .POLICYNO = String.Empty,
                .PREMIUMDLR = 0,
                .REMITDLR = 0,
                .ISSUETIME = -1,
                .EFFTIME = -1,
                .STATUS = String.Empty,
                .BATCHID = String.Empty,
                .AGENTCODE = String.Empty,
                .ENDHUD = String.Empty
    }
    End Function

    ''' <summary>
    ''' Must run after a successful open, since each pointer belongs to the handle in
    ''' _tiEndorsements; any exception is passed on unchanged.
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
            Throw
        End Try
    End Sub

    Private Function Get_Field_Values() As ccLink.TIENDORSEMENT
        ' The defaults are created before the Try, so a failing read still returns an entity.
        ' Fields read before the failure are filled and the rest keep their defaults.
        Dim retTiEndorsement = Initialize_Field_Values()
        Try
            With retTiEndorsement
                .UWCODE = _dbEngine.GetFieldValue_String(_uwCode).Trim()
                .UWSTATE = _dbEngine.GetFieldValue_String(_uwState).Trim()
                .UWAREA = _dbEngine.GetFieldValue_String(_uwArea).Trim()
                .ENDNAME = _dbEngine.GetFieldValue_String(_endName).Trim()
                .ENDNUMBER = _dbEngine.GetFieldValue_String(_endNumber).Trim()
                .POLICYCD = _dbEngine.GetFieldValue_String(_policyCd).Trim()
                .POLICYNO = _dbEngine.GetFieldValue_String(_policyNo).Trim()
                ' Amounts are read as Double and converted with CDec, so a stored 12.5 comes back
                ' as the Decimal 12.5.
                .PREMIUMDLR = CDec(_dbEngine.GetFieldValue_Double(_premiumDlr))
                .REMITDLR = CDec(_dbEngine.GetFieldValue_Double(_remitDlr))
                ' An empty date string means a blank date and leaves ISSUEDATE unset. A non-empty
                ' one is parsed with the invariant culture, and a string it cannot read throws to
                ' the Catch below.
                Dim dateVal As String = _dbEngine.GetFieldValue_Date(_issueDate)
                If dateVal <> String.Empty Then
                    .ISSUEDATE = Date.Parse(dateVal, Globalization.CultureInfo.InvariantCulture)
                End If
                .ISSUETIME = _dbEngine.GetFieldValue_Integer(_issueTime)
                dateVal = String.Empty
                dateVal = _dbEngine.GetFieldValue_Date(_effDate)
                If dateVal <> String.Empty Then
                    .EFFDATE = Date.Parse(dateVal, Globalization.CultureInfo.InvariantCulture)
                End If
                .EFFTIME = _dbEngine.GetFieldValue_Integer(_effTime)
                .STATUS = _dbEngine.GetFieldValue_String(_status).Trim()
                .BATCHID = _dbEngine.GetFieldValue_String(_batchId).Trim()
                .AGENTCODE = _dbEngine.GetFieldValue_String(_agentCode).Trim()
                .ENDHUD = _dbEngine.GetFieldValue_String(_endHud).Trim()
            End With
        Catch ex As Exception
            ' The error is only shown, not rethrown, so the caller gets a partly filled entity and
            ' its loop goes on.
            MsgBox(If(ex.InnerException, ex).ToString())
        End Try
        Return retTiEndorsement
    End Function

    ''' <summary>
    ''' Exceptions are shown and then rethrown, so AddRecord does not call AddRecordFinish after a
    ''' failed field write.
    ''' </summary>
    Private Sub Set_Field_Values(entItem As ccLink.TIENDORSEMENT, fileNo As String)
        Try
            With entItem
                ' FILENO is always written here, so an empty fileNo stores an empty key.
                _dbEngine.SetFieldValue(_fileNo, fileNo, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_uwCode, .UWCODE, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_uwState, .UWSTATE, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_uwArea, .UWAREA, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_endName, .ENDNAME, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_endNumber, .ENDNUMBER, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_policyCd, .POLICYCD, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_policyNo, .POLICYNO, Enums.FieldType.Character)
                ' Amounts go back as Double via CDbl; a Nothing amount leaves the column as the
                ' engine has it.
                If .PREMIUMDLR.HasValue Then
                    _dbEngine.SetFieldValue(_premiumDlr, CDbl(.PREMIUMDLR.Value))
                End If
                If .REMITDLR.HasValue Then
                    _dbEngine.SetFieldValue(_remitDlr, CDbl(.REMITDLR.Value))
                End If
                ' Dates are written typed as Dates, as a two-digit month, two-digit day and
                ' four-digit year separated by slashes. Unset dates and times are skipped.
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
                _dbEngine.SetFieldValue(Me._batchId, .BATCHID, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(Me._agentCode, .AGENTCODE, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(Me._endHud, .ENDHUD, Enums.FieldType.Character)
            End With
        Catch ex As Exception
            MsgBox(If(ex.InnerException, ex).ToString())
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Needs the table already open with pointers set, so only GetTiEndorsements calls it.
    ''' FindDatabase moves to the first FILENO match, and FindDatabaseNext with the same padded key
    ''' moves to each next match until a non-Success code ends the loop. No match gives an empty
    ''' list.
    ''' </summary>
    Private Function Get_Field_Values(fileNo As String) As List(Of ccLink.TIENDORSEMENT)
        Dim tiEndorsements As New List(Of ccLink.TIENDORSEMENT)
        Try
            fileNo = fileNo.ToUpper()
            ' Selecting the FILENO tag first makes the finds use that index; PadSearch builds the
            ' key from the FILENO field pointer and the value.
            _dbEngine.SelectTag(_tiEndorsements, "FILENO")
            Dim searchBy As String = _dbEngine.PadSearch(_fileNo, fileNo)
            _retCode = _dbEngine.FindDatabase(_tiEndorsements, searchBy)
            While _retCode = DbRoutines.RetCode.Success
                Dim bureauItem = Get_Field_Values()
                ' Each entity is stored before the next find moves the record, since the
                ' parameterless Get_Field_Values reads whatever record is current.
                If bureauItem IsNot Nothing Then
                    tiEndorsements.Add(bureauItem)
                End If
                _retCode = _dbEngine.FindDatabaseNext(_tiEndorsements, searchBy)
            End While
        Catch ex As Exception
            Throw
        End Try
        Return tiEndorsements
    End Function

    ''' <summary>
    ''' Returns an empty list, not Nothing, when the table cannot be opened or no record matches.
    ''' </summary>
    Public Function GetTiEndorsements(fileNo As String) As List(Of ccLink.TIENDORSEMENT)
        Dim tiEndorsements As New List(Of ccLink.TIENDORSEMENT)
        Try
            ' A Nothing fileNo throws here, before the table is opened.
            fileNo = fileNo.ToUpper()
            If OpenDatabase() Then
                tiEndorsements = Get_Field_Values(fileNo)
            End If
        Catch ex As Exception
            Throw
        Finally
            ' Closing in Finally releases the handle even when the read loop throws.
            If _tiEndorsements <> 0 Then
                CloseDatabase()
            End If
        End Try
        Return tiEndorsements
    End Function

    ''' <summary>
    ''' Returns True only when AddRecordFinish reports Success. A blank or whitespace ENDNAME
    ''' returns False without starting a record, though the table is still opened and closed.
    ''' </summary>
    Public Function AddRecord(entItem As ccLink.TIENDORSEMENT, fileNo As String) As Boolean
        Dim retVal As Boolean = False

        Try
            If OpenDatabase() Then
                If Not String.IsNullOrWhiteSpace(entItem.ENDNAME) Then
                    _retCode = _dbEngine.AddRecordStart(_tiEndorsements)
                    If _retCode = DbRoutines.RetCode.Success Then
                        ' The file number is uppercased here so that it matches the uppercase key
                        ' GetTiEndorsements searches with; a Nothing fileNo throws at this point,
                        ' after AddRecordStart.
                        Set_Field_Values(entItem, fileNo.ToUpper())
                        _retCode = _dbEngine.AddRecordFinish(_tiEndorsements)
                        If _retCode = DbRoutines.RetCode.Success Then
                            retVal = True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            ' The close runs after an exception rethrown from Set_Field_Values as well as on a
            ' normal return.
            If _tiEndorsements <> 0 Then
                CloseDatabase()
            End If
        End Try
        Return retVal
    End Function

    Private Function OpenDatabase() As Boolean
        ' _dataPath is joined by plain concatenation, so it must end with a directory separator;
        ' data\ gives data\TIENDORSEMENTS.DBF.
        _tiEndorsements = _dbEngine.OpenDatabase(_dataPath + "TIENDORSEMENTS.DBF")
        If _tiEndorsements = 0 Then
            ' This runs only on an engine this object made, not on one given to the constructor.
            If _ownsEngine Then _dbEngine.CloseDatabasesAll()
            Return False
        Else
            ' Pointers are looked up again on each open because they are tied to the handle just
            ' returned.
            Set_Field_Pointers()
            Return True
        End If
    End Function

    Private Sub CloseDatabase()

        If _tiEndorsements <> 0 Then
            _dbEngine.CloseDatabase(_tiEndorsements)
        End If
        ' Zeroing the handle lets the Finally checks and later calls tell that the table is
        ' closed.
        _tiEndorsements = 0
    End Sub

End Class
