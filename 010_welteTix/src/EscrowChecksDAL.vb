''' <summary>
''' Reads a bank's escrow checks (ESCROW ACCOUNTING\ESCROW_CHECKS_bank.DBF beside the company's
''' DATA folder) for one file, as EscrowWiresDAL reads its wires; ccData's sync steps (DoChecksExist,
''' IsOEFile) call it. Only the columns those callers read are loaded.
''' </summary>
Public Class EscrowChecksDAL
    Private _dbEngine As DbRoutines = Nothing
    Private _escrowChecks As Integer = 0
    Private _dataPath As String = String.Empty
    Private _retCode As Short = 0

    Private _CHXNUMBER As Integer = 0
    Private _CHXFILENO As Integer = 0
    Private _CHXDATED As Integer = 0
    Private _CHXPAYEE As Integer = 0
    Private _CHXAMOUNT As Integer = 0
    Private _CHXSTATUS As Integer = 0

    Public Sub New(ByVal dataPath As String, dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = If(dbEngine, New DbRoutines)
    End Sub

    ''' <summary>
    ''' The file's checks, chxDated as stored (yyyyMMdd); an empty list when the bank's table
    ''' can't be opened or holds none.
    ''' </summary>
    Public Function GetRecords(ByVal fileNo As String, bankCode As String) As List(Of EscrowChecks)
        Dim checks As New List(Of EscrowChecks)
        If OpenDatabase(bankCode) Then
            With _dbEngine
                _retCode = .SelectTag(_escrowChecks, "CHXFILENO")
                Dim strFind As String = .PadSearch(_CHXFILENO, fileNo)
                _retCode = .FindDatabase(_escrowChecks, strFind)
                Do While _retCode = DbRoutines.RetCode.Success
                    checks.Add(New EscrowChecks With {
                        .chxNumber = _dbEngine.GetFieldValue_String(_CHXNUMBER),
                        .chxFileNo = _dbEngine.GetFieldValue_String(_CHXFILENO),
                        .chxDated = _dbEngine.GetFieldValue_String(_CHXDATED),
                        .chxPayee = _dbEngine.GetFieldValue_String(_CHXPAYEE),
                        .chxAmount = _dbEngine.GetFieldValue_Double(_CHXAMOUNT),
                        .chxStatus = _dbEngine.GetFieldValue_String(_CHXSTATUS)})
                    _retCode = .FindDatabaseNext(_escrowChecks, strFind)
                Loop
            End With
            CloseDatabase()
        End If
        Return checks
    End Function

    ''' <summary>
    ''' True when the bank's table holds a check for the file.
    ''' </summary>
    Public Function SettlementChecksExist(fileNo As String, bankCode As String) As Boolean
        Dim checksExist As Boolean = False
        If OpenDatabase(bankCode) Then
            With _dbEngine
                _retCode = .SelectTag(_escrowChecks, "CHXFILENO")
                checksExist = (.FindDatabase(_escrowChecks, .PadSearch(_CHXFILENO, fileNo)) = 0)
            End With
            CloseDatabase()
        End If
        Return checksExist
    End Function

    Private Function OpenDatabase(ByVal bankCode As String) As Boolean
        ' As EscrowWiresDAL: the data path less its last six characters ("\DATA\") is the branch.
        Dim dbPath As String = Left(_dataPath, _dataPath.Length - 6) & "\ESCROW ACCOUNTING\"
        _escrowChecks = _dbEngine.OpenDatabase(dbPath & "ESCROW_CHECKS_" & bankCode & ".DBF")
        If _escrowChecks = 0 Then Return False
        _CHXNUMBER = _dbEngine.GetFieldPointer(_escrowChecks, "CHXNUMBER")
        _CHXFILENO = _dbEngine.GetFieldPointer(_escrowChecks, "CHXFILENO")
        _CHXDATED = _dbEngine.GetFieldPointer(_escrowChecks, "CHXDATED")
        _CHXPAYEE = _dbEngine.GetFieldPointer(_escrowChecks, "CHXPAYEE")
        _CHXAMOUNT = _dbEngine.GetFieldPointer(_escrowChecks, "CHXAMOUNT")
        _CHXSTATUS = _dbEngine.GetFieldPointer(_escrowChecks, "CHXSTATUS")
        Return True
    End Function

    Private Sub CloseDatabase()
        If _escrowChecks <> 0 Then _dbEngine.CloseDatabase(_escrowChecks)
        _escrowChecks = 0
    End Sub

End Class
