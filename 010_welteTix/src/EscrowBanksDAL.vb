''' <summary>
''' Loads escrow bank records from the ESCROW_BANKS.DBF table through a DbRoutines engine, which the
''' caller either supplies or leaves for the class to create. Each lookup opens the table, caches
''' field pointers, reads records into EscrowBanks objects and closes the table again. One lookup
''' seeks a single bank on the BANKCODE tag, and the other walks the whole table in BANKNAME tag
''' order. Only the bank code and name are copied into each returned object. Its other properties
''' keep the values a new EscrowBanks starts with.
''' </summary>
Public Class EscrowBanksDAL

    Dim _dbEngine As DbRoutines = Nothing

    ''' <summary>
    ''' Table handle from DbRoutines.OpenDatabase. Zero means closed, and CloseDatabase restores
    ''' that value.
    ''' </summary>
    Dim _escrowBanks As Integer = 0
    Dim _dataPath As String = String.Empty
    Dim _retCode As Short = 0
    ''' <summary>
    ''' True only when the constructor created the engine. In that case OpenDatabase may close every
    ''' table in the engine on failure, without touching tables that a supplied engine holds for
    ''' other callers.
    ''' </summary>
    Dim _ownsEngine As Boolean = False

    ''' <summary>
    ''' Column pointers, each filled by Set_Field_Pointers after a successful open and used with the
    ''' engine's get, set and search calls. They stay zero until then.
    ''' </summary>
    Dim _BankCode As Integer = 0
    Dim _BankName As Integer = 0
    Dim _BankAddr1 As Integer = 0
    Dim _BankAddr2 As Integer = 0
    Dim _BankCityST As Integer = 0
    Dim _BankAcctNO As Integer = 0
    Dim _BankPhone As Integer = 0
    Dim _BankAcctMO As Integer = 0
    Dim _BankAcctDA As Integer = 0
    Dim _BankAcctYR As Integer = 0


    Dim _BankRecoMO As Integer = 0
    Dim _BankRecoDA As Integer = 0
    Dim _BankRecoYR As Integer = 0

    Dim _BankWIPDMO As Integer = 0
    Dim _BankWIPDDA As Integer = 0
    Dim _BankWIPDYR As Integer = 0

    Dim _BankPurgMO As Integer = 0
    Dim _BankPurgDA As Integer = 0
    Dim _BankPurgYR As Integer = 0

    Dim _BankAutoDT As Integer = 0
    Dim _BankBEGBAL As Integer = 0
    Dim _BankENDBAL As Integer = 0
    Dim _BankSTMBAL As Integer = 0
    Dim _BankADJTRN As Integer = 0
    Dim _BankSTMCRD As Integer = 0
    Dim _BankSTMCHG As Integer = 0
    Dim _BankVCHRNO As Integer = 0
    Dim _BCIACCTSTC As Integer = 0
    Dim _BCIACCTENC As Integer = 0
    Dim _BCICKNOSTC As Integer = 0
    Dim _BCICKNOENC As Integer = 0
    Dim _BCIDATESTC As Integer = 0
    Dim _BCIDATEENC As Integer = 0
    Dim _BCIDATEFMT As Integer = 0
    Dim _BCIAMTSTC As Integer = 0
    Dim _BCIAMTENC As Integer = 0
    Dim _BankDTETYP As Integer = 0
    Dim _BankCKSTK As Integer = 0
    Dim _BankCKPPOS As Integer = 0
    Dim _BankPaperSize As Integer = 0
    Dim _BankAlternateCheckStub As Integer = 0

    Dim _CheckCopiesPrint As Integer = 0
    Dim _CheckNumberInventory As Integer = 0
    Dim _CheckInventoryLowNumber As Integer = 0
    Dim _CheckInventoryHiNumber As Integer = 0
    Dim _BankUsePosPay As Integer = 0
    Dim _BankAuditTrails As Integer = 0
    Dim _BankMDYDatesWithMonthlyStatements As Integer = 0
    Dim _BankABANumber As Integer = 0
    Dim _PRTSECLINE As Integer = 0
    Dim _SECLINEX As Integer = 0
    Dim _SECLINEY As Integer = 0
    Dim _SECLINEANG As Integer = 0

    Public Sub New(dataPath As String, dbEngine As DbRoutines)
        _dataPath = dataPath
        ' When no engine is passed in, the instance creates and owns its own DbRoutines.
        If dbEngine Is Nothing Then
            _dbEngine = New DbRoutines()
            _ownsEngine = True
        Else
            _dbEngine = dbEngine
        End If
    End Sub

    Private Function Initialize_Field_Values() As EscrowBanks
        Return New EscrowBanks()
    End Function

    ''' <summary>
    ''' Looks up column pointers on the handle just opened. It must run before any read or
    ''' PadSearch, and a failed lookup is rethrown to the caller.
    ''' </summary>
    Private Sub Set_Field_Pointers()
        Try
            ''Initialize the data pointer
            _BankCode = _dbEngine.GetFieldPointer(_escrowBanks, "BankCode")
            _BankName = _dbEngine.GetFieldPointer(_escrowBanks, "BankName")
            _BankAddr1 = _dbEngine.GetFieldPointer(_escrowBanks, "BankAddr1")
            _BankAddr2 = _dbEngine.GetFieldPointer(_escrowBanks, "BankAddr2")
            _BankCityST = _dbEngine.GetFieldPointer(_escrowBanks, "BankCityST")
            _BankAcctNO = _dbEngine.GetFieldPointer(_escrowBanks, "BankAcctNO")
            _BankPhone = _dbEngine.GetFieldPointer(_escrowBanks, "BankPhone")
            _BankAcctMO = _dbEngine.GetFieldPointer(_escrowBanks, "BankAcctMO")
            _BankAcctDA = _dbEngine.GetFieldPointer(_escrowBanks, "BankAcctDA")
            _BankAcctYR = _dbEngine.GetFieldPointer(_escrowBanks, "BankAcctYR")


            _BankRecoMO = _dbEngine.GetFieldPointer(_escrowBanks, "BankRecoMO")
            _BankRecoDA = _dbEngine.GetFieldPointer(_escrowBanks, "BankRecoDA")
            _BankRecoYR = _dbEngine.GetFieldPointer(_escrowBanks, "BankRecoYR")


            _BankWIPDMO = _dbEngine.GetFieldPointer(_escrowBanks, "BankWIPDMO")
            _BankWIPDDA = _dbEngine.GetFieldPointer(_escrowBanks, "BankWIPDDA")
            _BankWIPDYR = _dbEngine.GetFieldPointer(_escrowBanks, "BankWIPDYR")

            _BankPurgMO = _dbEngine.GetFieldPointer(_escrowBanks, "BankPurgMO")
            _BankPurgDA = _dbEngine.GetFieldPointer(_escrowBanks, "BankPurgDA")
            _BankPurgYR = _dbEngine.GetFieldPointer(_escrowBanks, "BankPurgYR")

            _BankAutoDT = _dbEngine.GetFieldPointer(_escrowBanks, "BankAutoDT")
            _BankBEGBAL = _dbEngine.GetFieldPointer(_escrowBanks, "BankBEGBAL")
            _BankENDBAL = _dbEngine.GetFieldPointer(_escrowBanks, "BankENDBAL")
            _BankSTMBAL = _dbEngine.GetFieldPointer(_escrowBanks, "BankSTMBAL")
            _BankADJTRN = _dbEngine.GetFieldPointer(_escrowBanks, "BankADJTRN")
            _BankSTMCRD = _dbEngine.GetFieldPointer(_escrowBanks, "BankSTMCRD")
            _BankSTMCHG = _dbEngine.GetFieldPointer(_escrowBanks, "BankSTMCHG")
            _BankVCHRNO = _dbEngine.GetFieldPointer(_escrowBanks, "BankVCHRNO")
            _BCIACCTSTC = _dbEngine.GetFieldPointer(_escrowBanks, "BCIACCTSTC")
            _BCIACCTENC = _dbEngine.GetFieldPointer(_escrowBanks, "BCIACCTENC")
            _BCICKNOSTC = _dbEngine.GetFieldPointer(_escrowBanks, "BCICKNOSTC")
            _BCICKNOENC = _dbEngine.GetFieldPointer(_escrowBanks, "BCICKNOENC")
            _BCIDATESTC = _dbEngine.GetFieldPointer(_escrowBanks, "BCIDATESTC")
            _BCIDATEENC = _dbEngine.GetFieldPointer(_escrowBanks, "BCIDATEENC")
            _BCIDATEFMT = _dbEngine.GetFieldPointer(_escrowBanks, "BCIDATEFMT")
            _BCIAMTSTC = _dbEngine.GetFieldPointer(_escrowBanks, "BCIAMTSTC")
            _BCIAMTENC = _dbEngine.GetFieldPointer(_escrowBanks, "BCIAMTENC")
            _BankDTETYP = _dbEngine.GetFieldPointer(_escrowBanks, "BankDTETYP")
            _BankCKSTK = _dbEngine.GetFieldPointer(_escrowBanks, "BankCKSTK")
            _BankCKPPOS = _dbEngine.GetFieldPointer(_escrowBanks, "BankCKPPOS")
            _BankPaperSize = _dbEngine.GetFieldPointer(_escrowBanks, "BankPaperSize")
            _BankAlternateCheckStub = _dbEngine.GetFieldPointer(_escrowBanks, "BankAlternateCheckStub")
            _BCIDATEFMT = _dbEngine.GetFieldPointer(_escrowBanks, "BCIDATEFMT")

            _BCIDATEFMT = _dbEngine.GetFieldPointer(_escrowBanks, "BCIDATEFMT")
            _BCIDATEFMT = _dbEngine.GetFieldPointer(_escrowBanks, "BCIDATEFMT")
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Reads from the record the engine is currently positioned on. Exceptions propagate unchanged.
    ''' </summary>
    Private Function Get_Field_Values() As EscrowBanks
        Dim entItem As EscrowBanks = Initialize_Field_Values()
        Try

            entItem.BankCode = _dbEngine.GetFieldValue_String(_BankCode)
            entItem.BankName = _dbEngine.GetFieldValue_String(_BankName)
        Catch ex As Exception
            Throw
        End Try
        Return entItem
    End Function

    Private Function Set_Field_Values(entBanks As EscrowBanks) As Integer
        Try

            With entBanks
                _dbEngine.SetFieldValue(_BankCode, .BankCode)
                _dbEngine.SetFieldValue(_BankName, .BankName)

            End With
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Returns the bank whose code matches. When the seek fails or the table cannot be opened, a
    ''' new EscrowBanks is returned rather than Nothing.
    ''' </summary>
    Public Function GetRecords(ByVal bankCode As String) As EscrowBanks
        Dim result As New EscrowBanks

        If OpenDatabase() = True Then
            With _dbEngine
                _retCode = .SelectTag(_escrowBanks, "BANKCODE")
                ' The code is padded by PadSearch against the BankCode field before the seek on
                ' the BANKCODE tag.
                Dim pSearch As String = .PadSearch(_BankCode, bankCode)
                _retCode = .FindDatabase(_escrowBanks, pSearch)
                If _retCode = DbRoutines.RetCode.Success Then
                    result = Get_Field_Values()
                End If
            End With
            CloseDatabase()
        End If

        Return result
    End Function

    ''' <summary>
    ''' Returns all banks sorted by the BANKNAME tag. A failed open yields an empty list.
    ''' </summary>
    Public Function GetRecords() As List(Of EscrowBanks)
        Dim result As New List(Of EscrowBanks)
        If OpenDatabase() = True Then
            With _dbEngine
                _retCode = .SelectTag(_escrowBanks, "BANKNAME")

                ' Moves to the first record in tag order. SkipDatabase then advances one record
                ' per pass, and the loop ends at the first status other than Success.
                _retCode = .TopDatabase(_escrowBanks)
                While (_retCode = DbRoutines.RetCode.Success)
                    Dim entItem As EscrowBanks = Get_Field_Values()
                    result.Add(entItem)
                    _retCode = .SkipDatabase(_escrowBanks, 1)
                End While
            End With
            CloseDatabase()
        End If
        Return result
    End Function


    Private Function OpenDatabase() As Boolean

        Dim result As Boolean
        ' Drops the last six characters of the data path and appends the ESCROW ACCOUNTING folder
        ' without changing case. For example, "C:\WTX123456" becomes "C:\WTX\ESCROW ACCOUNTING\".
        ' Left throws when the path has fewer than six characters.
        Dim path As String = Left(_dataPath, (_dataPath.Length - 6)) & "\ESCROW ACCOUNTING\"

        _escrowBanks = _dbEngine.OpenDatabase(path & "ESCROW_BANKS.DBF")
        If _escrowBanks = 0 Then
            ' On failure, every table open in this engine is closed, but only when this class
            ' created the engine itself.
            If _ownsEngine Then
                _dbEngine.CloseDatabasesAll()
            End If
            result = False
        Else
            ' Pointers are fetched again on every open because they come from the handle just
            ' returned.
            Set_Field_Pointers()
            result = True
        End If

        Return result

    End Function

    ''' <summary>
    ''' Always resets the handle to zero, so calling it when nothing is open does nothing else.
    ''' </summary>
    Private Sub CloseDatabase()
        If _escrowBanks <> 0 Then
            _dbEngine.CloseDatabase(_escrowBanks)
        End If
        _escrowBanks = 0
    End Sub

End Class
