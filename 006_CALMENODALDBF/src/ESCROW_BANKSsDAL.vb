' Reads, writes and deletes bank rows in the ESCROW_BANKS.DBF table through a DbRoutines engine,
' mapping each row to an ESCROW_BANKS entity. GetRecord, UpdateRecord and DeleteRecord each open
' the table, which also resolves a pointer for every column, work through those pointers, and
' close the table in a Finally block before returning. Readers start from the
' Initialize_Field_Values defaults and overlay column values, while writes push every entity
' property back through Set_Field_Values. Single-bank lookups, updates and deletes find a row by
' its BankCode key, and the full listing walks the table in BANKNAME tag order. Deleting a bank
' also deletes the per-bank tables handled by five other escrow DAL classes.
Imports CALMENO.DAL.EDMX

Public Class ESCROW_BANKSsDAL
    ''' <summary>
    ''' Engine that performs all table I/O. The caller supplies it, and DeleteRecord passes it on to
    ''' the related DAL classes, so they all share one engine.
    ''' </summary>
    Dim _dbEngine As DbRoutines = Nothing

    ''' <summary>
    ''' Handle of the open ESCROW_BANKS.DBF table, where 0 means closed. OpenDatabase sets it,
    ''' CloseDatabase resets it to 0, and every Finally block tests it before closing.
    ''' </summary>
    Dim _escrowBanks As Integer = 0
    ''' <summary>
    ''' Folder prefix joined directly to the file name in OpenDatabase, so it needs its own trailing
    ''' separator: "Data\" gives "Data\ESCROW_BANKS.DBF". The related DALs in DeleteRecord receive
    ''' it unchanged.
    ''' </summary>
    Private _dataPath As String = String.Empty

    ''' <summary>
    ''' Last engine return code. All methods share it and compare it with DbRoutines.RetCode.Success
    ''' to drive their loops and branches.
    ''' </summary>
    Dim _retCode As Short = 0
    ''' <summary>
    ''' Each of these integers holds the engine's pointer for one column and is valid only for the
    ''' handle it was resolved against. They stay 0 until Set_Field_Pointers runs after an open.
    ''' </summary>
    Dim _BankCode As Integer = 0
    Dim _BankName As Integer = 0
    Dim _Address1 As Integer = 0
    Dim _Address2 As Integer = 0
    Dim _CityState As Integer = 0
    Dim _BankAccountNo As Integer = 0
    Dim _Phone As Integer = 0
    Dim _BankAcctMO As Integer = 0
    Dim _BankAcctTDA As Integer = 0
    Dim _BankAcctYR As Integer = 0
    Dim _BankRecoMO As Integer = 0
    Dim _BankRecoDA As Integer = 0
    Dim _BankRecoYR As Integer = 0
    Dim _BankWipdMO As Integer = 0
    Dim _BankWipdDA As Integer = 0
    Dim _BankWipdYR As Integer = 0
    Dim _BankPurgMO As Integer = 0
    Dim _BankPurgDA As Integer = 0
    Dim _BankPurgYR As Integer = 0
    Dim _BankAutoDT As Integer = 0
    Dim _BankBegBal As Integer = 0
    Dim _BankEndBal As Integer = 0
    Dim _BankStmBal As Integer = 0
    Dim _BankAdjTrn As Integer = 0
    Dim _BankStmCrd As Integer = 0
    Dim _BankStmChg As Integer = 0
    Dim _BankVchrNO As Integer = 0
    Dim _BciAcctSTC As Integer = 0
    Dim _BCIAcctENC As Integer = 0
    Dim _BCICknoSTC As Integer = 0
    Dim _BCIDateSTC As Integer = 0
    Dim _BCICknoENC As Integer = 0
    Dim _BCIDateENC As Integer = 0
    Dim _BCIDateFMT As Integer = 0
    Dim _BCIAmtSTC As Integer = 0
    Dim _BCIAmtENC As Integer = 0
    Dim _BankDteTYP As Integer = 0
    Dim _BankCkSTK As Integer = 0
    Dim _BankCkpPOS As Integer = 0
    Dim _ChkCopies As Integer = 0
    Dim _ChkInvtory As Integer = 0
    Dim _ChkLowNme As Integer = 0
    Dim _ChkHinNmbr As Integer = 0
    Dim _PPUsePp As Integer = 0
    Dim _AuditTrail As Integer = 0
    Dim _MdyMoStmts As Integer = 0
    Dim _BankCkPPR As Integer = 0
    Dim _BankABANo As Integer = 0
    Dim _PRTSecLine As Integer = 0
    Dim _SecLineX As Integer = 0
    Dim _SecLineY As Integer = 0
    Dim _SecLineAng As Integer = 0
    ''' <summary>
    ''' Only stores the path and the engine. Nothing is opened until a record method runs.
    ''' </summary>
    Public Sub New(dataPath As String, dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine

    End Sub
    ''' <summary>
    ''' Builds an entity with a defined default for every property: empty strings for text, 0 for
    ''' counters, 0D for balances and False for flags. Both readers start from this, so any property
    ''' they do not read keeps these values.
    ''' </summary>
    Public Function Initialize_Field_Values() As ESCROW_BANKS
        Dim entItem As New ESCROW_BANKS
        With entItem
            .BankCode = String.Empty
            .BankName = String.Empty
            .Address1 = String.Empty
            .Address2 = String.Empty
            .CityState = String.Empty
            .BankAccountNo = String.Empty
            .Phone = String.Empty
            .BankAcctMO = 0
            .BankAcctTDA = 0
            .BankAcctYR = 0
            .BankRecoMO = 0
            .BankRecoDA = 0
            .BankRecoYR = 0
            .BankWipdMO = 0
            .BankWipdDA = 0
            .BankWipdYR = 0
            .BankPurgMO = 0
            .BankPurgDA = 0
            .BankPurgYR = 0
            .BankAutoDT = False
            .BankBegBal = 0D
            .BankEndBal = 0D
            .BankStmBal = 0D
            .BankAdjTrn = 0D
            .BankStmCrd = 0D
            .BankStmChg = 0D
            .BankVchrNO = 0
            .BciAcctSTC = 0
            .BCIAcctENC = 0
            .BCICknoSTC = 0
            .BCIDateSTC = 0
            .BCICknoENC = 0
            .BCIDateENC = 0
            .BCIDateFMT = 0
            .BCIAmtSTC = 0
            .BCIAmtENC = 0
            .BankDteTYP = 0
            .BankCkSTK = String.Empty
            .BankCkpPOS = String.Empty
            .ChkCopies = 0
            .ChkInvtory = False
            .ChkLowNme = 0
            .ChkHinNmbr = 0
            .PPUsePp = False
            .AuditTrail = False
            .MdyMoStmts = False
            .BankCkPPR = 0
            .BankABANo = String.Empty
            .PRTSecLine = False
            .SecLineX = 0
            .SecLineY = 0
            .SecLineAng = 0
        End With
        Return entItem
    End Function

    ''' <summary>
    ''' Resolves each column name in the open table to a pointer. It must follow a successful open
    ''' because it uses the current _escrowBanks handle; OpenDatabase calls it, so each open
    ''' refreshes every pointer. Column names differ from property names, e.g. "BANKADDR1" feeds
    ''' _Address1.
    ''' </summary>
    Private Sub Set_Field_Pointers()
        Try
            _BankCode = _dbEngine.GetFieldPointer(_escrowBanks, "BANKCODE")
            _BankName = _dbEngine.GetFieldPointer(_escrowBanks, "BANKNAME")
            _Address1 = _dbEngine.GetFieldPointer(_escrowBanks, "BANKADDR1")
            _Address2 = _dbEngine.GetFieldPointer(_escrowBanks, "BANKADDR2")
            _CityState = _dbEngine.GetFieldPointer(_escrowBanks, "BANKCITYST")
            _BankAccountNo = _dbEngine.GetFieldPointer(_escrowBanks, "BANKACCTNO")
            _Phone = _dbEngine.GetFieldPointer(_escrowBanks, "BANKPHONE")
            _BankAcctMO = _dbEngine.GetFieldPointer(_escrowBanks, "BANKACCTMO")
            _BankAcctTDA = _dbEngine.GetFieldPointer(_escrowBanks, "BANKACCTDA")
            _BankAcctYR = _dbEngine.GetFieldPointer(_escrowBanks, "BANKACCTYR")
            _BankRecoMO = _dbEngine.GetFieldPointer(_escrowBanks, "BANKRECOMO")
            _BankRecoDA = _dbEngine.GetFieldPointer(_escrowBanks, "BANKRECODA")
            _BankRecoYR = _dbEngine.GetFieldPointer(_escrowBanks, "BANKRECOYR")
            _BankWipdMO = _dbEngine.GetFieldPointer(_escrowBanks, "BANKWIPDMO")
            _BankWipdDA = _dbEngine.GetFieldPointer(_escrowBanks, "BANKWIPDDA")
            _BankWipdYR = _dbEngine.GetFieldPointer(_escrowBanks, "BANKWIPDYR")
            _BankPurgMO = _dbEngine.GetFieldPointer(_escrowBanks, "BANKPURGMO")
            _BankPurgDA = _dbEngine.GetFieldPointer(_escrowBanks, "BANKPURGDA")
            _BankPurgYR = _dbEngine.GetFieldPointer(_escrowBanks, "BANKPURGYR")
            _BankAutoDT = _dbEngine.GetFieldPointer(_escrowBanks, "BANKAUTODT")
            _BankBegBal = _dbEngine.GetFieldPointer(_escrowBanks, "BANKBEGBAL")
            _BankEndBal = _dbEngine.GetFieldPointer(_escrowBanks, "BANKENDBAL")
            _BankStmBal = _dbEngine.GetFieldPointer(_escrowBanks, "BANKSTMBAL")
            _BankAdjTrn = _dbEngine.GetFieldPointer(_escrowBanks, "BANKADJTRN")
            _BankStmCrd = _dbEngine.GetFieldPointer(_escrowBanks, "BANKSTMCRD")
            _BankStmChg = _dbEngine.GetFieldPointer(_escrowBanks, "BANKSTMCHG")
            _BankVchrNO = _dbEngine.GetFieldPointer(_escrowBanks, "BANKVCHRNO")
            _BciAcctSTC = _dbEngine.GetFieldPointer(_escrowBanks, "BCIACCTSTC")
            _BCIAcctENC = _dbEngine.GetFieldPointer(_escrowBanks, "BCIACCTENC")
            _BCICknoSTC = _dbEngine.GetFieldPointer(_escrowBanks, "BCICKNOSTC")
            _BCICknoENC = _dbEngine.GetFieldPointer(_escrowBanks, "BCICKNOENC")
            _BCIDateSTC = _dbEngine.GetFieldPointer(_escrowBanks, "BCIDATESTC")
            _BCIDateENC = _dbEngine.GetFieldPointer(_escrowBanks, "BCIDATEENC")
            _BCIDateFMT = _dbEngine.GetFieldPointer(_escrowBanks, "BCIDATEFMT")
            _BCIAmtSTC = _dbEngine.GetFieldPointer(_escrowBanks, "BCIAMTSTC")
            _BCIAmtENC = _dbEngine.GetFieldPointer(_escrowBanks, "BCIAMTENC")
            _BankDteTYP = _dbEngine.GetFieldPointer(_escrowBanks, "BANKDTETYP")
            _BankCkSTK = _dbEngine.GetFieldPointer(_escrowBanks, "BANKCKSTK")
            _BankCkpPOS = _dbEngine.GetFieldPointer(_escrowBanks, "BANKCKPPOS")
            _ChkCopies = _dbEngine.GetFieldPointer(_escrowBanks, "CHKCOPIES")
            _ChkInvtory = _dbEngine.GetFieldPointer(_escrowBanks, "CHKINVTORY")
            ' The _ChkLowNme pointer is resolved from the column named "CHKLOWNMBR".
            _ChkLowNme = _dbEngine.GetFieldPointer(_escrowBanks, "CHKLOWNMBR")
            _ChkHinNmbr = _dbEngine.GetFieldPointer(_escrowBanks, "CHKHINMBR")
            _PPUsePp = _dbEngine.GetFieldPointer(_escrowBanks, "PPUSEPP")
            _AuditTrail = _dbEngine.GetFieldPointer(_escrowBanks, "AUDITTRAIL")
            _MdyMoStmts = _dbEngine.GetFieldPointer(_escrowBanks, "MDYMOSTMTS")
            _BankCkPPR = _dbEngine.GetFieldPointer(_escrowBanks, "BANKCKPPR")
            _BankABANo = _dbEngine.GetFieldPointer(_escrowBanks, "BANKABANO")
            _PRTSecLine = _dbEngine.GetFieldPointer(_escrowBanks, "PRTSECLINE")
            _SecLineX = _dbEngine.GetFieldPointer(_escrowBanks, "SECLINEX")
            _SecLineY = _dbEngine.GetFieldPointer(_escrowBanks, "SECLINEY")
            _SecLineAng = _dbEngine.GetFieldPointer(_escrowBanks, "SECLINEANG")
        Catch ex As Exception
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Copies every column of the record the engine is currently positioned on into a new entity.
    ''' Each property uses the getter matching its type: text, integer, Boolean or Double. The table
    ''' must already be open and positioned on a record.
    ''' </summary>
    Private Function Get_Field_Values() As ESCROW_BANKS
        Dim entitem As ESCROW_BANKS = Initialize_Field_Values()

        Try
            entitem.BankCode = _dbEngine.GetFieldValue_String(_BankCode)
            entitem.BankName = _dbEngine.GetFieldValue_String(_BankName)
            entitem.Address1 = _dbEngine.GetFieldValue_String(_Address1)
            entitem.Address2 = _dbEngine.GetFieldValue_String(_Address2)
            entitem.CityState = _dbEngine.GetFieldValue_String(_CityState)
            entitem.BankAccountNo = _dbEngine.GetFieldValue_String(_BankAccountNo)
            entitem.Phone = _dbEngine.GetFieldValue_String(_Phone)
            entitem.BankAcctMO = _dbEngine.GetFieldValue_Integer(_BankAcctMO)
            entitem.BankAcctTDA = _dbEngine.GetFieldValue_Integer(_BankAcctTDA)
            entitem.BankAcctYR = _dbEngine.GetFieldValue_Integer(_BankAcctYR)
            entitem.BankRecoMO = _dbEngine.GetFieldValue_Integer(_BankRecoMO)
            entitem.BankRecoDA = _dbEngine.GetFieldValue_Integer(_BankRecoDA)
            entitem.BankRecoYR = _dbEngine.GetFieldValue_Integer(_BankRecoYR)
            entitem.BankWipdMO = _dbEngine.GetFieldValue_Integer(_BankWipdMO)
            entitem.BankWipdDA = _dbEngine.GetFieldValue_Integer(_BankWipdDA)
            entitem.BankWipdYR = _dbEngine.GetFieldValue_Integer(_BankWipdYR)
            entitem.BankPurgMO = _dbEngine.GetFieldValue_Integer(_BankPurgMO)
            entitem.BankPurgDA = _dbEngine.GetFieldValue_Integer(_BankPurgDA)
            entitem.BankPurgYR = _dbEngine.GetFieldValue_Integer(_BankPurgYR)
            entitem.BankAutoDT = _dbEngine.GetFieldValue_Boolean(_BankAutoDT)
            entitem.BankBegBal = _dbEngine.GetFieldValue_Double(_BankBegBal)
            entitem.BankEndBal = _dbEngine.GetFieldValue_Double(_BankEndBal)
            entitem.BankStmBal = _dbEngine.GetFieldValue_Double(_BankStmBal)
            entitem.BankAdjTrn = _dbEngine.GetFieldValue_Double(_BankAdjTrn)
            entitem.BankStmCrd = _dbEngine.GetFieldValue_Double(_BankStmCrd)
            entitem.BankStmChg = _dbEngine.GetFieldValue_Double(_BankStmChg)
            entitem.BankVchrNO = _dbEngine.GetFieldValue_Integer(_BankVchrNO)
            entitem.BciAcctSTC = _dbEngine.GetFieldValue_Integer(_BciAcctSTC)
            entitem.BCIAcctENC = _dbEngine.GetFieldValue_Integer(_BCIAcctENC)
            entitem.BCICknoSTC = _dbEngine.GetFieldValue_Integer(_BCICknoSTC)
            entitem.BCICknoENC = _dbEngine.GetFieldValue_Integer(_BCICknoENC)
            entitem.BCIDateSTC = _dbEngine.GetFieldValue_Integer(_BCIDateSTC)
            entitem.BCIDateENC = _dbEngine.GetFieldValue_Integer(_BCIDateENC)
            entitem.BCIDateFMT = _dbEngine.GetFieldValue_Integer(_BCIDateFMT)
            entitem.BCIAmtSTC = _dbEngine.GetFieldValue_Integer(_BCIAmtSTC)
            entitem.BCIAmtENC = _dbEngine.GetFieldValue_Integer(_BCIAmtENC)
            entitem.BankDteTYP = _dbEngine.GetFieldValue_Integer(_BankDteTYP)
            entitem.BankCkSTK = _dbEngine.GetFieldValue_String(_BankCkSTK)
            entitem.BankCkpPOS = _dbEngine.GetFieldValue_String(_BankCkpPOS)
            entitem.ChkCopies = _dbEngine.GetFieldValue_Integer(_ChkCopies)
            entitem.ChkInvtory = _dbEngine.GetFieldValue_Boolean(_ChkInvtory)
            entitem.ChkLowNme = _dbEngine.GetFieldValue_Integer(_ChkLowNme)
            entitem.ChkHinNmbr = _dbEngine.GetFieldValue_Integer(_ChkHinNmbr)
            entitem.PPUsePp = _dbEngine.GetFieldValue_Boolean(_PPUsePp)
            entitem.AuditTrail = _dbEngine.GetFieldValue_Boolean(_AuditTrail)
            entitem.MdyMoStmts = _dbEngine.GetFieldValue_Boolean(_MdyMoStmts)
            entitem.BankCkPPR = _dbEngine.GetFieldValue_Integer(_BankCkPPR)
            entitem.BankABANo = _dbEngine.GetFieldValue_String(_BankABANo)
            entitem.PRTSecLine = _dbEngine.GetFieldValue_Boolean(_PRTSecLine)
            entitem.SecLineX = _dbEngine.GetFieldValue_Integer(_SecLineX)
            entitem.SecLineY = _dbEngine.GetFieldValue_Integer(_SecLineY)
            entitem.SecLineAng = _dbEngine.GetFieldValue_Integer(_SecLineAng)

        Catch ex As Exception
            Throw
        End Try
        Return entitem

    End Function
    ''' <summary>
    ''' Light read for listings. It fills only BankCode and BankName from the current record; every
    ''' other property keeps its Initialize_Field_Values default.
    ''' </summary>
    Private Function Get_Field_Values_BankCode() As ESCROW_BANKS
        Dim entitem As ESCROW_BANKS = Initialize_Field_Values()

        Try
            entitem.BankCode = _dbEngine.GetFieldValue_String(_BankCode)
            entitem.BankName = _dbEngine.GetFieldValue_String(_BankName)
        Catch ex As Exception
            Throw
        End Try
        Return entitem

    End Function
    ''' <summary>
    ''' Writes every entity property into the current record through the field pointers, but does no
    ''' positioning or commit itself. UpdateRecord calls it between AddRecordStart and
    ''' AddRecordFinish for a new row, or between LockTheRecord and UnlockTheRecord for an existing
    ''' one.
    ''' </summary>
    Private Sub Set_Field_Values(entItem As ESCROW_BANKS)
        Try
            With entItem
                ' FieldType.Character is passed for every column whatever the property's type, so
                ' SetFieldValue decides how each value is converted.
                _dbEngine.SetFieldValue(_BankCode, .BankCode, FieldType.Character)
                _dbEngine.SetFieldValue(_BankName, .BankName, FieldType.Character)
                _dbEngine.SetFieldValue(_Address1, .Address1, FieldType.Character)
                _dbEngine.SetFieldValue(_Address2, .Address2, FieldType.Character)
                _dbEngine.SetFieldValue(_CityState, .CityState, FieldType.Character)
                _dbEngine.SetFieldValue(_BankAccountNo, .BankAccountNo, FieldType.Character)
                _dbEngine.SetFieldValue(_Phone, .Phone, FieldType.Character)
                _dbEngine.SetFieldValue(_BankAcctMO, .BankAcctMO, FieldType.Character)
                _dbEngine.SetFieldValue(_BankAcctTDA, .BankAcctTDA, FieldType.Character)
                _dbEngine.SetFieldValue(_BankAcctYR, .BankAcctYR, FieldType.Character)
                _dbEngine.SetFieldValue(_BankRecoMO, .BankRecoMO, FieldType.Character)
                _dbEngine.SetFieldValue(_BankRecoDA, .BankRecoDA, FieldType.Character)
                _dbEngine.SetFieldValue(_BankRecoYR, .BankRecoYR, FieldType.Character)
                _dbEngine.SetFieldValue(_BankWipdMO, .BankWipdMO, FieldType.Character)
                _dbEngine.SetFieldValue(_BankWipdDA, .BankWipdDA, FieldType.Character)
                _dbEngine.SetFieldValue(_BankWipdYR, .BankWipdYR, FieldType.Character)
                _dbEngine.SetFieldValue(_BankPurgMO, .BankPurgMO, FieldType.Character)
                _dbEngine.SetFieldValue(_BankPurgDA, .BankPurgDA, FieldType.Character)
                _dbEngine.SetFieldValue(_BankPurgYR, .BankPurgYR, FieldType.Character)
                _dbEngine.SetFieldValue(_BankAutoDT, .BankAutoDT, FieldType.Character)
                _dbEngine.SetFieldValue(_BankBegBal, .BankBegBal, FieldType.Character)
                _dbEngine.SetFieldValue(_BankEndBal, .BankEndBal, FieldType.Character)
                _dbEngine.SetFieldValue(_BankStmBal, .BankStmBal, FieldType.Character)
                _dbEngine.SetFieldValue(_BankAdjTrn, .BankAdjTrn, FieldType.Character)
                _dbEngine.SetFieldValue(_BankStmCrd, .BankStmCrd, FieldType.Character)
                _dbEngine.SetFieldValue(_BankStmChg, .BankStmChg, FieldType.Character)
                _dbEngine.SetFieldValue(_BankVchrNO, .BankVchrNO, FieldType.Character)
                _dbEngine.SetFieldValue(_BciAcctSTC, .BciAcctSTC, FieldType.Character)
                _dbEngine.SetFieldValue(_BCIAcctENC, .BCIAcctENC, FieldType.Character)
                _dbEngine.SetFieldValue(_BCICknoSTC, .BCICknoSTC, FieldType.Character)
                _dbEngine.SetFieldValue(_BCICknoENC, .BCICknoENC, FieldType.Character)
                _dbEngine.SetFieldValue(_BCIDateSTC, .BCIDateSTC, FieldType.Character)
                _dbEngine.SetFieldValue(_BCIDateENC, .BCIDateENC, FieldType.Character)
                _dbEngine.SetFieldValue(_BCIDateFMT, .BCIDateFMT, FieldType.Character)
                _dbEngine.SetFieldValue(_BCIAmtSTC, .BCIAmtSTC, FieldType.Character)
                _dbEngine.SetFieldValue(_BCIAmtENC, .BCIAmtENC, FieldType.Character)
                _dbEngine.SetFieldValue(_BankDteTYP, .BankDteTYP, FieldType.Character)
                _dbEngine.SetFieldValue(_BankCkSTK, .BankCkSTK, FieldType.Character)
                _dbEngine.SetFieldValue(_BankCkpPOS, .BankCkpPOS, FieldType.Character)
                _dbEngine.SetFieldValue(_ChkCopies, .ChkCopies, FieldType.Character)
                _dbEngine.SetFieldValue(_ChkInvtory, .ChkInvtory, FieldType.Character)
                _dbEngine.SetFieldValue(_ChkLowNme, .ChkLowNme, FieldType.Character)
                _dbEngine.SetFieldValue(_ChkHinNmbr, .ChkHinNmbr, FieldType.Character)
                _dbEngine.SetFieldValue(_PPUsePp, .PPUsePp, FieldType.Character)
                _dbEngine.SetFieldValue(_AuditTrail, .AuditTrail, FieldType.Character)
                _dbEngine.SetFieldValue(_MdyMoStmts, .MdyMoStmts, FieldType.Character)
                _dbEngine.SetFieldValue(_BankCkPPR, .BankCkPPR, FieldType.Character)
                _dbEngine.SetFieldValue(_BankABANo, .BankABANo, FieldType.Character)
                _dbEngine.SetFieldValue(_PRTSecLine, .PRTSecLine, FieldType.Character)
                _dbEngine.SetFieldValue(_SecLineX, .SecLineX, FieldType.Character)
                _dbEngine.SetFieldValue(_SecLineY, .SecLineY, FieldType.Character)
                _dbEngine.SetFieldValue(_SecLineAng, .SecLineAng, FieldType.Character)

            End With
        Catch ex As Exception
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Returns all banks in BANKNAME tag order. With OnlyBankNames True, each entry carries just
    ''' the code and name. If the table cannot be opened, the list comes back empty instead of
    ''' raising an error.
    ''' </summary>
    Public Function GetRecord(OnlyBankNames As Boolean) As List(Of ESCROW_BANKS)
        Dim lstItem As New List(Of ESCROW_BANKS)
        Try
            If OpenDatabase() Then
                ' Selecting the name tag before TopDatabase makes Top and Skip move in name order
                ' rather than physical record order.
                _dbEngine.SelectTag(_escrowBanks, "BANKNAME")
                _retCode = _dbEngine.TopDatabase(_escrowBanks)
                ' The loop ends on the first non-success code from TopDatabase or SkipDatabase, so
                ' an empty table gives an empty list. With three rows the sequence is Top, read,
                ' Skip, read, Skip, read, then Skip returns non-success, giving three entries.
                Do While _retCode = DbRoutines.RetCode.Success
                    Dim entItem As ESCROW_BANKS
                    If OnlyBankNames Then
                        entItem = Get_Field_Values_BankCode()
                    Else
                        entItem = Get_Field_Values()
                    End If
                    If entItem IsNot Nothing Then lstItem.Add(entItem)
                    _retCode = _dbEngine.SkipDatabase(_escrowBanks, 1)
                Loop
            End If
        Catch ex As Exception
            Throw
        Finally
            ' Runs on success and failure alike. The handle test skips closing when the open
            ' failed.
            If _escrowBanks <> 0 Then CloseDatabase()
        End Try
        Return lstItem
    End Function
    ''' <summary>
    ''' Looks up one bank by code. On a miss or a failed open it returns the freshly constructed
    ''' ESCROW_BANKS from its first line, not Nothing and not the Initialize_Field_Values defaults.
    ''' </summary>
    Public Function GetRecord(BankCode As String) As ESCROW_BANKS
        Dim entItem As New ESCROW_BANKS
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_escrowBanks, "BankCode")
                ' PadSearch takes the BankCode field pointer and the requested code and forms the
                ' search value. UpdateRecord and DeleteRecord make the same call, so all three
                ' search the key the same way.
                Dim fullName As String = _dbEngine.PadSearch(_BankCode, BankCode)
                _retCode = _dbEngine.FindDatabase(_escrowBanks, fullName)
                If _retCode = DbRoutines.RetCode.Success Then
                    entItem = Get_Field_Values()
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _escrowBanks <> 0 Then CloseDatabase()
        End Try
        Return entItem
    End Function
    ''' <summary>
    ''' Adds or replaces a bank keyed on entITem.BankCode and returns True only when the final
    ''' engine step reports success. RecordAdded tells the caller which path was taken.
    ''' </summary>
    Public Function UpdateRecord(entITem As ESCROW_BANKS, ByRef RecordAdded As Boolean) As Boolean
        Dim ret As Boolean = False
        RecordAdded = False
        Try
            If OpenDatabase() Then

                _dbEngine.SelectTag(_escrowBanks, "BankCode")
                Dim fullName As String = _dbEngine.PadSearch(_BankCode, entITem.BankCode)

                _retCode = _dbEngine.FindDatabase(_escrowBanks, fullName)

                ' Any non-success code from the find, not only a not-found result, takes the
                ' append path.
                If _retCode <> DbRoutines.RetCode.Success Then
                    'We're not on file go ahead and append a record
                    RecordAdded = True
                    _retCode = _dbEngine.AddRecordStart(_escrowBanks)
                    If _retCode = DbRoutines.RetCode.Success Then
                        Set_Field_Values(entITem)
                        ' Only AddRecordFinish commits the new row, and a failure there leaves ret
                        ' False.
                        _retCode = _dbEngine.AddRecordFinish(_escrowBanks)
                        If _retCode = DbRoutines.RetCode.Success Then
                            ret = True
                        End If

                    End If
                Else
                    ' If the lock cannot be taken, nothing is written and the method returns False
                    ' with RecordAdded False.
                    If _dbEngine.LockTheRecord(_escrowBanks) Then
                        Set_Field_Values(entITem)
                        ' Success is judged by the unlock's return code, after the fields have
                        ' been written.
                        _retCode = _dbEngine.UnlockTheRecord(_escrowBanks)
                        If _retCode = DbRoutines.RetCode.Success Then
                            ret = True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' Unlike the other public methods, this one shows errors to the user and does not
            ' rethrow them. The caller just sees False, and RecordAdded may already be True.
            MsgBox("Error adding/updating escrow Bank " & ex.Message)
        Finally
            If _escrowBanks <> 0 Then CloseDatabase()
        End Try

        Return ret

    End Function
    ''' <summary>
    ''' Deletes every row whose key matches BankCode, then the bank's related tables. It returns
    ''' True only when at least one row was deleted and all five related deletions succeed.
    ''' </summary>
    Public Function DeleteRecord(BankCode As String) As Boolean
        Dim rstat As Boolean = False
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_escrowBanks, "BankCode")
                Dim fullName As String = _dbEngine.PadSearch(_BankCode, BankCode)
                _retCode = _dbEngine.FindDatabase(_escrowBanks, fullName)
                ' The key is searched again after each delete, so all rows sharing the code are
                ' removed. The loop stops on the first failed delete or when no match remains;
                ' with two matching rows it runs find, delete, find, delete, and the third find
                ' fails with rstat still True.
                Do While _retCode = DbRoutines.RetCode.Success
                    rstat = _dbEngine.DeleteRecord(_escrowBanks)
                    If Not rstat Then Exit Do
                    _retCode = _dbEngine.FindDatabase(_escrowBanks, fullName)
                Loop
                ' When no row matched, rstat is still False and the related tables are left alone.
                If rstat Then
                    rstat = New Escrow_ChecksDAL(_dataPath, _dbEngine).DeleteDatabase(BankCode)
                    ' And does not short-circuit, so every DeleteDatabase call runs even after one
                    ' returns False. For example, checks True, deposits False and the rest True
                    ' gives False, with all five attempted.
                    rstat = rstat And New Escrow_DepositsDAL(_dataPath, _dbEngine).DeleteDatabase(BankCode)
                    rstat = rstat And New Escrow_DepoXfrsDAL(_dataPath, _dbEngine).DeleteDatabase(BankCode)
                    rstat = rstat And New Escrow_VouchersDAL(_dataPath, _dbEngine).DeleteDatabase(BankCode)
                    rstat = rstat And New Escrow_WiresDAL(_dataPath, _dbEngine).DeleteDatabase(BankCode)
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _escrowBanks <> 0 Then CloseDatabase()
        End Try
        Return rstat
    End Function
    ''' <summary>
    ''' Opens the table under _dataPath and resolves all field pointers. It returns False, leaving
    ''' _escrowBanks at 0, when the engine returns a zero handle. Each public record method calls it
    ''' first and pairs it with CloseDatabase in a Finally block.
    ''' </summary>
    Private Function OpenDatabase() As Boolean

        _escrowBanks = _dbEngine.OpenDatabase(_dataPath + "ESCROW_BANKS.DBF")
        If _escrowBanks = 0 Then Return False
        Set_Field_Pointers()
        Return True
    End Function

    ''' <summary>
    ''' Can be called when the table is already closed, because the guard skips the engine call.
    ''' Resetting the handle to 0 marks the table closed for the next Finally test.
    ''' </summary>
    Private Sub CloseDatabase()
        If _escrowBanks <> 0 Then _dbEngine.CloseDatabase(_escrowBanks)
        _escrowBanks = 0
    End Sub

End Class
