''' <summary>
''' Reads escrow wire records for one settlement file from a per-bank DBF table through a DbRoutines
''' engine. Each public query opens the table with OpenDatabase, which builds the file path, stores
''' the table handle and resolves field pointers. It then selects the WIREFILENO tag, pads the file
''' number into a search key and walks matching records, and finally closes the table again. The
''' handle and the field pointers are shared instance state and are only meaningful between an open
''' and the matching close. The engine is either supplied by the caller or created privately, and
''' that choice decides how a failed open is cleaned up.
''' </summary>
Public Class EscrowWiresDAL
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle returned by the engine; zero means no table is open, and CloseDatabase always
    ''' puts it back to zero.
    ''' </summary>
    Private _escrowWires As Integer = 0
    Private _dataPath As String = String.Empty
    Private _retCode As Short = 0
    Private _ownsEngine As Boolean = False

    ''' <summary>
    ''' Field pointers for the current handle, looked up again by Set_Field_Pointers on every
    ''' successful open.
    ''' </summary>
    Private _WIRENUMBER As Integer = 0
    Private _WIREFILENO As Integer = 0
    Private _WIREDATED As Integer = 0
    Private _WIREPAYEE As Integer = 0
    Private _WIREAMOUNT As Integer = 0
    Private _WIREACCTMO As Integer = 0
    Private _WIREACCTYR As Integer = 0
    Private _WIRESTMTMO As Integer = 0
    Private _WIRESTMTYR As Integer = 0
    Private _WIRESTATUS As Integer = 0
    Private _WIRECNTLNO As Integer = 0
    Private _WIREACCTDA As Integer = 0
    Private _WIRESTMTDA As Integer = 0
    Private _WIRESPARE As Integer = 0

    ''' <summary>
    ''' A Nothing engine makes the class create and own its own, which later allows OpenDatabase to
    ''' close all of that engine's tables after a failed open.
    ''' </summary>
    Public Sub New(ByVal dataPath As String,
                   dbEngine As DbRoutines)
        _dataPath = dataPath
        If dbEngine Is Nothing Then
            _dbEngine = New DbRoutines
            _ownsEngine = True
        Else
            _dbEngine = dbEngine
        End If
    End Sub

    ''' <summary>
    ''' Gives each field a blank or zero default, so callers of Get_Field_Values start from a known
    ''' object.
    ''' </summary>
    Private Function Initialize_Field_Values() As EscrowWires
        Return New EscrowWires With {
            .sWireNumber = String.Empty,
            .sWIREFILENO = String.Empty,
            .dWIREDATED = String.Empty,
            .sWIREPAYEE = String.Empty,
            .cWireAmount = 0,
            .nWIREACCTMO = 0,
            .nWIREACCTYR = 0,
            .nWIREACCTDA = 0,
            .nWIRESTMTMO = 0,
            .nWIRESTMTYR = 0,
            .nWIRESTMTDA = 0,
            .sWIRESTATUS = String.Empty,
            .sWIRECNTLNO = String.Empty,
            .sWIRESPARE = String.Empty
        }
    End Function

    ''' <summary>
    ''' Must run only after _escrowWires holds a valid handle; any lookup failure is rethrown to the
    ''' caller of OpenDatabase, so a half-set pointer list is never used silently.
    ''' </summary>
    Private Sub Set_Field_Pointers()
        Try
            _WIRENUMBER = _dbEngine.GetFieldPointer(_escrowWires, "WIRENUMBER")
            _WIREFILENO = _dbEngine.GetFieldPointer(_escrowWires, "WIREFILENO")
            _WIREDATED = _dbEngine.GetFieldPointer(_escrowWires, "WIREDATED")
            _WIREPAYEE = _dbEngine.GetFieldPointer(_escrowWires, "WIREPAYEE")
            _WIREAMOUNT = _dbEngine.GetFieldPointer(_escrowWires, "WIREAMOUNT")
            _WIREACCTMO = _dbEngine.GetFieldPointer(_escrowWires, "WIREACCTMO")
            _WIREACCTYR = _dbEngine.GetFieldPointer(_escrowWires, "WIREACCTYR")
            _WIRESTMTMO = _dbEngine.GetFieldPointer(_escrowWires, "WIRESTMTMO")
            _WIRESTMTYR = _dbEngine.GetFieldPointer(_escrowWires, "WIRESTMTYR")
            _WIRESTATUS = _dbEngine.GetFieldPointer(_escrowWires, "WIRESTATUS")
            _WIRECNTLNO = _dbEngine.GetFieldPointer(_escrowWires, "WIRECNTLNO")
            _WIREACCTDA = _dbEngine.GetFieldPointer(_escrowWires, "WIREACCTDA")
            _WIRESTMTDA = _dbEngine.GetFieldPointer(_escrowWires, "WIRESTMTDA")
            _WIRESPARE = _dbEngine.GetFieldPointer(_escrowWires, "WIRESPARE")
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Reads whichever record the last FindDatabase or FindDatabaseNext positioned on, so it has to
    ''' be called inside that search loop.
    ''' </summary>
    Private Function Get_Field_Values() As EscrowWires
        Dim escWire As EscrowWires = Initialize_Field_Values()
        Try
            escWire.sWireNumber = _dbEngine.GetFieldValue_String(_WIRENUMBER)
            escWire.sWIREFILENO = _dbEngine.GetFieldValue_String(_WIREFILENO)
            escWire.dWIREDATED = _dbEngine.GetFieldValue_Date(_WIREDATED)
            escWire.sWIREPAYEE = _dbEngine.GetFieldValue_String(_WIREPAYEE)
            escWire.cWireAmount = _dbEngine.GetFieldValue_Double(_WIREAMOUNT)
            escWire.nWIREACCTMO = _dbEngine.GetFieldValue_Integer(_WIREACCTMO)
            escWire.nWIREACCTYR = _dbEngine.GetFieldValue_Integer(_WIREACCTYR)
            escWire.nWIREACCTDA = _dbEngine.GetFieldValue_Integer(_WIREACCTDA)
            escWire.nWIRESTMTMO = _dbEngine.GetFieldValue_Integer(_WIRESTMTMO)
            escWire.nWIRESTMTYR = _dbEngine.GetFieldValue_Integer(_WIRESTMTYR)
            escWire.nWIRESTMTDA = _dbEngine.GetFieldValue_Integer(_WIRESTMTDA)
            escWire.sWIRESTATUS = _dbEngine.GetFieldValue_String(_WIRESTATUS)
            escWire.sWIRECNTLNO = _dbEngine.GetFieldValue_String(_WIRECNTLNO)
            escWire.sWIRESPARE = _dbEngine.GetFieldValue_String(_WIRESPARE)

        Catch ex As Exception
            Throw
        End Try
        Return escWire
    End Function

    ''' <summary>
    ''' Always returns 0. A failed write is rethrown, so the result cannot signal success.
    ''' </summary>
    Private Function Set_Field_Values(ByVal entWires As EscrowWires) As Integer
        Try
            With entWires
                _dbEngine.SetFieldValue(_WIRENUMBER, .sWireNumber)
                _dbEngine.SetFieldValue(_WIREFILENO, .sWIREFILENO)
                ' A Nothing date leaves the date field unwritten rather than cleared; otherwise
                ' CDate parses it and it is written as MM/dd/yyyy, so the fifth of March becomes
                ' 03/05 followed by the four-digit year.
                If Not .dWIREDATED Is Nothing Then
                    Dim fieldDate As Date = CDate(.dWIREDATED)
                    _dbEngine.SetFieldValue(_WIREDATED, fieldDate.ToString("MM/dd/yyyy"), DbRoutines.GetStringMethodTypes.DateType)
                End If
                _dbEngine.SetFieldValue(_WIREPAYEE, .sWIREPAYEE)
                _dbEngine.SetFieldValue(_WIREAMOUNT, .cWireAmount)
                ' CInt converts each month, year and day part to Integer before the write.
                _dbEngine.SetFieldValue(_WIREACCTMO, CInt(.nWIREACCTMO))
                _dbEngine.SetFieldValue(_WIREACCTYR, CInt(.nWIREACCTYR))
                _dbEngine.SetFieldValue(_WIREACCTDA, CInt(.nWIREACCTDA))
                _dbEngine.SetFieldValue(_WIRESTMTMO, CInt(.nWIRESTMTMO))
                _dbEngine.SetFieldValue(_WIRESTMTYR, CInt(.nWIRESTMTYR))
                _dbEngine.SetFieldValue(_WIRESTMTDA, CInt(.nWIRESTMTDA))
                _dbEngine.SetFieldValue(_WIRESTATUS, .sWIRESTATUS)
                _dbEngine.SetFieldValue(_WIRECNTLNO, .sWIRECNTLNO)
                _dbEngine.SetFieldValue(_WIRESPARE, .sWIRESPARE)

            End With
        Catch ex As Exception
            Throw
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Returns an empty list when the table cannot be opened, and the Finally block closes the
    ''' table even if reading a record throws.
    ''' </summary>
    Public Function GetRecords(ByVal fileNo As String,
                          bankCode As String) As List(Of EscrowWires)
        Dim lstEscrowWires As New List(Of EscrowWires)
        If (OpenDatabase(bankCode)) Then
            Try
            With _dbEngine
                _retCode = .SelectTag(_escrowWires, "WIREFILENO")
                ' PadSearch shapes the file number to the WIREFILENO field so it can match the
                ' index key under the tag selected above.
                Dim strFind As String = .PadSearch(_WIREFILENO, fileNo)
                _retCode = .FindDatabase(_escrowWires, strFind)
                ' Reading stops at the first return code that is not Success, which includes
                ' running past the last record for this file number.
                Do While _retCode = DbRoutines.RetCode.Success
                    Dim escWire As EscrowWires = Get_Field_Values()
                    If escWire IsNot Nothing Then
                        lstEscrowWires.Add(escWire)
                    End If
                    _retCode = .FindDatabaseNext(_escrowWires, strFind)
                Loop
            End With
            Finally
            CloseDatabase()
            End Try
        End If
        Return lstEscrowWires
    End Function

    ''' <summary>
    ''' Only checks that a first match exists, so it reads no records; it returns False both when
    ''' the table fails to open and when no wire carries this file number.
    ''' </summary>
    Public Function SettlementWiresExist(fileNo As String,
                                 bankCode As String) As Boolean
        Dim wiresExist As Boolean = False
        If (OpenDatabase(bankCode)) Then
            With _dbEngine
                _retCode = .SelectTag(_escrowWires, "WIREFILENO")
                Dim strFind As String = .PadSearch(_WIREFILENO, fileNo)
                _retCode = .FindDatabase(_escrowWires, strFind)
                If _retCode = DbRoutines.RetCode.Success Then
                    wiresExist = True
                End If
            End With
            CloseDatabase()
        End If
        Return wiresExist
    End Function
    Private Function OpenDatabase(ByVal bankCode As String) As Boolean
        Dim OpenDB As Boolean = False
        ' Drops the last six characters of the data path before appending the folder; for example
        ' "X:\Root\TITLE" becomes "X:\Root\ESCROW ACCOUNTING\", and a path shorter than six
        ' characters gives Left a negative length, which throws.
        Dim dbPath As String = Left(_dataPath, _dataPath.Length - 6) & "\ESCROW ACCOUNTING\"

        ' Each bank has its own table; bank code "01" opens ESCROW_WIRES_01.DBF in that folder.
        _escrowWires = _dbEngine.OpenDatabase(dbPath & "ESCROW_WIRES_" & bankCode & ".DBF")
        ' A zero handle means the open failed. CloseDatabasesAll is then called only on a
        ' private engine, so a caller's shared engine keeps its open tables.
        If _escrowWires = 0 Then
            If _ownsEngine Then _dbEngine.CloseDatabasesAll()
            OpenDB = False
        Else
            ' Pointers are refreshed against the new handle before any query reads fields.
            Set_Field_Pointers()
            OpenDB = True
        End If
        Return OpenDB
    End Function

    ''' <summary>
    ''' Closes only a handle that is actually open, and the reset to zero makes a second call
    ''' harmless.
    ''' </summary>
    Private Sub CloseDatabase()
        If _escrowWires <> 0 Then
            _dbEngine.CloseDatabase(_escrowWires)
        End If
        _escrowWires = 0
    End Sub

End Class
