' Reads the DISCPAYOFF.DBF table through a DbRoutines driver and maps its rows into DISCPAYOFF
' objects, either every row for a FILENO or one row picked by its position among those rows. The
' two public methods, GetDiscPayoffs and GetDiscPayoff, open the table, resolve the column handles
' and search the FILENO tag. They close the table in a Finally block, so it is closed even when
' the search throws. The table handle, the column handles and the last return code are instance
' fields that every method shares. Because of that, Set_Field_Pointers must run after each open
' and before any field read, and two overlapping calls on one instance would work on the same
' handle.
Imports CALMENO.DAL.EDMX

Public Class DiscPayoffsDAL
    Private _dbEngine As DbRoutines = Nothing               'Shared instance of the DBASE Driver
    ''' <summary>
    ''' Zero means no table is open: OpenDatabase sets it from the driver and CloseDatabase puts it
    ''' back to 0.
    ''' </summary>
    Private _discPayoffs As Integer = 0 ' DBASE Table Handle
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Holds the result of the latest Find or FindNext call, and the search loops run while it
    ''' equals DbRoutines.RetCode.Success.
    ''' </summary>
    Private _retCode As Short = 0        ' DBASE DBRoutine Return Code Value

    ' COLUMN VARIABLES

    Private _fileNo As Integer = 0
    ''' <summary>
    ''' Column handles stay 0 until Set_Field_Pointers fills them after an open; the FILENO handle
    ''' is used only to build the search key and is never read into the record.
    ''' </summary>
    Private _id As Integer = 0
    Private _lineNo As Integer = 0
    Private _type As Integer = 0
    Private _typeKey As Integer = 0
    Private _payeeType As Integer = 0
    Private _payeeCode As Integer = 0
    Private _payeeName As Integer = 0
    Private _payeeAddrs As Integer = 0
    Private _accountNo As Integer = 0
    Private _amount As Integer = 0
    Private _balance As Integer = 0
    Private _perDiem As Integer = 0
    Private _calculated As Integer = 0
    Private _asOfDate As Integer = 0
    Private _paidOnDate As Integer = 0
    Private _isMortPay As Integer = 0
    Private _addFee1 As Integer = 0
    Private _addFee1Amt As Integer = 0
    Private _addFee2 As Integer = 0
    Private _addFee2Amt As Integer = 0
    Private _addFee3 As Integer = 0
    Private _addFee3Amt As Integer = 0
    Private _addFee4 As Integer = 0
    Private _addFee4Amt As Integer = 0
    Private _addFee5 As Integer = 0
    Private _addFee5Amt As Integer = 0

    ''' <summary>
    ''' The path is joined straight onto "DISCPAYOFF.DBF" with no separator added, so dataPath must
    ''' already end with one.
    ''' </summary>
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        'Store the path and DBASE Driver for later use

        _dataPath = dataPath
        _dbEngine = dbEngine

    End Sub
    ''' <summary>
    ''' LINENO and PAYEETYPE start at -1 rather than 0. ASOFDATE and PAIDONDATE are not set here, so
    ''' they keep the DISCPAYOFF default unless a non-blank date is read later.
    ''' </summary>
    Private Function Initialize_Field_Values() As DISCPAYOFF
        'Define the Structure and Initialize the DISCPAYOFF Values

        Return New DISCPAYOFF With {
            .ID = 0,
            .LINENO = -1,
            .TYPE = String.Empty,
            .TYPEKEY = String.Empty,
            .PAYEETYPE = -1,
            .PAYEECODE = String.Empty,
            .PAYEENAME = String.Empty,
            .PAYEEADDRS = String.Empty,
            .ACCOUNTNO = String.Empty,
            .AMOUNT = Decimal.Zero,
            .BALANCE = Decimal.Zero,
            .PERDIEM = Decimal.Zero,
            .ISMORTPAY = False,
            .ADDFEE1 = String.Empty,
            .ADDFEE1AMT = Decimal.Zero,
            .ADDFEE2 = String.Empty,
            .ADDFEE2AMT = Decimal.Zero,
            .ADDFEE3 = String.Empty,
            .ADDFEE3AMT = Decimal.Zero,
            .ADDFEE4 = String.Empty,
            .ADDFEE4AMT = Decimal.Zero,
            .ADDFEE5 = String.Empty,
            .ADDFEE5AMT = Decimal.Zero
            }
    End Function

    Private Sub Set_Field_Pointers()
        'Retrieve the Field Handles assigned to the DISCPAYOFF Columns

        Try
            ' Each handle is looked up by column name on the table that is open now, so these
            ' handles are only valid for that open and must be fetched again after every reopen.
            _fileNo = _dbEngine.GetFieldPointer(_discPayoffs, "FILENO")
            _id = _dbEngine.GetFieldPointer(_discPayoffs, "ID")
            _lineNo = _dbEngine.GetFieldPointer(_discPayoffs, "LINENO")
            _type = _dbEngine.GetFieldPointer(_discPayoffs, "TYPE")
            _typeKey = _dbEngine.GetFieldPointer(_discPayoffs, "TYPEKEY")
            _payeeType = _dbEngine.GetFieldPointer(_discPayoffs, "PAYEETYPE")
            _payeeCode = _dbEngine.GetFieldPointer(_discPayoffs, "PAYEECODE")
            _payeeName = _dbEngine.GetFieldPointer(_discPayoffs, "PAYEENAME")
            _payeeAddrs = _dbEngine.GetFieldPointer(_discPayoffs, "PAYEEADDRS")
            _accountNo = _dbEngine.GetFieldPointer(_discPayoffs, "ACCOUNTNO")
            _amount = _dbEngine.GetFieldPointer(_discPayoffs, "AMOUNT")
            _balance = _dbEngine.GetFieldPointer(_discPayoffs, "BALANCE")
            _perDiem = _dbEngine.GetFieldPointer(_discPayoffs, "PERDIEM")
            _calculated = _dbEngine.GetFieldPointer(_discPayoffs, "CALCULATED")
            _asOfDate = _dbEngine.GetFieldPointer(_discPayoffs, "ASOFDATE")
            _paidOnDate = _dbEngine.GetFieldPointer(_discPayoffs, "PAIDONDATE")
            _isMortPay = _dbEngine.GetFieldPointer(_discPayoffs, "ISMORTPAY")
            _addFee1 = _dbEngine.GetFieldPointer(_discPayoffs, "ADDFEE1")
            _addFee1Amt = _dbEngine.GetFieldPointer(_discPayoffs, "ADDFEE1AMT")
            _addFee2 = _dbEngine.GetFieldPointer(_discPayoffs, "ADDFEE2")
            _addFee2Amt = _dbEngine.GetFieldPointer(_discPayoffs, "ADDFEE2AMT")
            _addFee3 = _dbEngine.GetFieldPointer(_discPayoffs, "ADDFEE3")
            _addFee3Amt = _dbEngine.GetFieldPointer(_discPayoffs, "ADDFEE3AMT")
            _addFee4 = _dbEngine.GetFieldPointer(_discPayoffs, "ADDFEE4")
            _addFee4Amt = _dbEngine.GetFieldPointer(_discPayoffs, "ADDFEE4AMT")
            _addFee5 = _dbEngine.GetFieldPointer(_discPayoffs, "ADDFEE5")
            _addFee5Amt = _dbEngine.GetFieldPointer(_discPayoffs, "ADDFEE5AMT")

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Reads whichever record the table is positioned on. If a read fails, a message box is
    ''' shown and Nothing is returned instead of a partly filled record, with no exception.
    ''' </summary>
    Private Function Get_Field_Values() As DISCPAYOFF
        'Assign the Record Values to the Structure

        Dim value As String = String.Empty

        ' Starts from the defaults, so any field this method does not assign keeps its initial
        ' value.
        Dim discPayoff As DISCPAYOFF = Initialize_Field_Values()

        Try
            With discPayoff
                .ID = _dbEngine.GetFieldValue_Integer(_id)
                .LINENO = _dbEngine.GetFieldValue_Integer(_lineNo)
                .TYPE = _dbEngine.GetFieldValue_String(_type)
                .TYPEKEY = _dbEngine.GetFieldValue_String(_typeKey)
                .PAYEETYPE = _dbEngine.GetFieldValue_Integer(_payeeType)
                .PAYEECODE = _dbEngine.GetFieldValue_String(_payeeCode)
                .PAYEENAME = _dbEngine.GetFieldValue_String(_payeeName)
                .PAYEEADDRS = _dbEngine.GetFieldValue_String(_payeeAddrs)
                .ACCOUNTNO = _dbEngine.GetFieldValue_String(_accountNo)
                ' The driver returns a Double, which is stored in a Decimal property; for example
                ' 125.5 becomes 125.5D.
                .AMOUNT = _dbEngine.GetFieldValue_Double(_amount)
                .BALANCE = _dbEngine.GetFieldValue_Double(_balance)
                .PERDIEM = _dbEngine.GetFieldValue_Double(_perDiem)
                ' A blank date leaves the field unset. A non-blank date is month first and is
                ' parsed with the invariant culture.
                value = _dbEngine.GetFieldValue_Date(_asOfDate)
                If value <> String.Empty Then
                    .ASOFDATE = Date.Parse(value, Globalization.CultureInfo.InvariantCulture)
                End If
                value = _dbEngine.GetFieldValue_Date(_paidOnDate)
                If value <> String.Empty Then
                    .PAIDONDATE = Date.Parse(value, Globalization.CultureInfo.InvariantCulture)
                End If
                ' The flag is read as an integer and goes to the Integer overload: 0 gives False,
                ' and any other value, such as 1 or -1, gives True.
                .ISMORTPAY = ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_isMortPay))
                .ADDFEE1 = _dbEngine.GetFieldValue_String(_addFee1)
                .ADDFEE1AMT = _dbEngine.GetFieldValue_Double(_addFee1Amt)
                .ADDFEE2 = _dbEngine.GetFieldValue_String(_addFee2)
                .ADDFEE2AMT = _dbEngine.GetFieldValue_Double(_addFee2Amt)
                .ADDFEE3 = _dbEngine.GetFieldValue_String(_addFee3)
                .ADDFEE3AMT = _dbEngine.GetFieldValue_Double(_addFee3Amt)
                .ADDFEE4 = _dbEngine.GetFieldValue_String(_addFee4)
                .ADDFEE4AMT = _dbEngine.GetFieldValue_Double(_addFee4Amt)
                .ADDFEE5 = _dbEngine.GetFieldValue_String(_addFee5)
                .ADDFEE5AMT = _dbEngine.GetFieldValue_Double(_addFee5Amt)
            End With

        Catch ex As Exception
            ' The inner exception is shown in full when there is one, because it usually holds the
            ' driver's own error; otherwise only the outer message is shown.
            If ex.InnerException IsNot Nothing Then
                MsgBox(ex.InnerException.ToString)
            Else
                MsgBox(ex.Message)
            End If
            discPayoff = Nothing
        End Try

        'Success...

        Return discPayoff

    End Function

    ''' <summary>
    ''' Returns every row whose FILENO matches, in tag order, or an empty list (never Nothing) when
    ''' nothing matches. Driver exceptions propagate to the caller.
    ''' </summary>
    Public Function Get_Field_Values(ByVal fileNo As String) As List(Of DISCPAYOFF)
        'Assign the Record Values to the Structure for the FILENO Requested

        Dim discPayoffs As List(Of DISCPAYOFF) = New List(Of DISCPAYOFF)

        Try
            ' The key is uppercased before searching, so "ab12" is searched as "AB12".
            fileNo = fileNo.ToUpper

            ' Selecting the FILENO tag makes FindDatabase and FindDatabaseNext search that index;
            ' this must happen before the key is built and the search runs.
            _dbEngine.SelectTag(_discPayoffs, "FILENO")
            ' Builds the search key from the FILENO column handle and the requested value.
            Dim searchDescript As String = _dbEngine.PadSearch(_fileNo, fileNo)

            'Find Matching Record

            _retCode = _dbEngine.FindDatabase(_discPayoffs, searchDescript)
            ' With no first match, the method returns the empty list without reading any row.
            If _retCode <> DbRoutines.RetCode.Success Then
                'Record Not Found

                Return discPayoffs
            End If

            ' FindDatabaseNext keeps returning Success only while rows still match the key, so the
            ' loop ends at the first non-match or at the end of the table.
            Do While _retCode = DbRoutines.RetCode.Success

                Dim discPayoff As DISCPAYOFF = Get_Field_Values()
                ' Get_Field_Values returns Nothing after showing a message for a row it cannot
                ' read, and that row is skipped, so the list can be shorter than the number of
                ' matching rows.
                If discPayoff IsNot Nothing Then
                    discPayoffs.Add(discPayoff)
                End If

                'Process Next Record

                _retCode = _dbEngine.FindDatabaseNext(_discPayoffs, searchDescript)
            Loop

        Catch ex As Exception
            Throw
        End Try

        Return discPayoffs

    End Function

    ''' <summary>
    ''' payoffNumber is a 1-based position among the rows that match fileNo. For example, with three
    ''' matches and payoffNumber 2, the first Find makes itemNo 1, the next FindNext makes it 2, and
    ''' the loop exits positioned on the second row. With payoffNumber 5, itemNo stops at 3 and
    ''' Nothing is returned.
    ''' </summary>
    Public Function Get_Field_Values(ByVal fileNo As String, ByVal payoffNumber As Short) As DISCPAYOFF
        'Assign the Record Values to the Structure for the DISC Payoff Requested

        Dim discPayoff As DISCPAYOFF = Nothing
        Dim itemNo As Short = 0

        Try
            fileNo = fileNo.ToUpper

            _dbEngine.SelectTag(_discPayoffs, "FILENO")
            Dim searchDescript As String = _dbEngine.PadSearch(_fileNo, fileNo)

            'Find Matching Record

            _retCode = _dbEngine.FindDatabase(_discPayoffs, searchDescript)
            While _retCode = DbRoutines.RetCode.Success
                'Process Payoff

                itemNo += 1
                ' Leaving the loop here keeps the table positioned on the requested row, which is
                ' the row Get_Field_Values then reads.
                If itemNo = payoffNumber Then Exit While

                'Process Next Record

                _retCode = _dbEngine.FindDatabaseNext(_discPayoffs, searchDescript)
            End While

            ' itemNo equals payoffNumber only when the loop stopped on the requested row;
            ' otherwise the result stays Nothing.
            If itemNo = payoffNumber Then
                discPayoff = Get_Field_Values()
            End If

        Catch ex As Exception
            Throw
        End Try

        Return discPayoff

    End Function
    ''' <summary>
    ''' Returns an empty list when the table cannot be opened. Search exceptions reach the caller
    ''' only after the table is closed.
    ''' </summary>
    Public Function GetDiscPayoffs(ByVal fileNo As String) As List(Of DISCPAYOFF)
        'Assign the Record Values to the Structure for the FILENO Requested

        Dim discPayoffs As New List(Of DISCPAYOFF)

        fileNo = fileNo.ToUpper

        Try
            If OpenDatabase() Then discPayoffs = Get_Field_Values(fileNo)
        Finally
            ' This runs even when OpenDatabase returned False, which is harmless because
            ' CloseDatabase does nothing when the handle is 0.
            CloseDatabase()
        End Try

        Return discPayoffs

    End Function
    ''' <summary>
    ''' Returns Nothing when the table cannot be opened or the requested position is past the last
    ''' matching row.
    ''' </summary>
    Public Function GetDiscPayoff(ByVal fileNo As String, ByVal payoffNumber As Short) As DISCPAYOFF
        'Assign the Record Values to the Structure for the PAYOFF Number Requested

        Dim discPayoff As DISCPAYOFF = Nothing

        fileNo = fileNo.ToUpper

        Try
            If OpenDatabase() Then discPayoff = Get_Field_Values(fileNo, payoffNumber)
        Finally
            CloseDatabase()
        End Try

        Return discPayoff

    End Function

    ''' <summary>
    ''' Returns False and skips the handle lookup when the driver hands back a 0 table handle; on
    ''' success the column handles are refreshed for this open.
    ''' </summary>
    Private Function OpenDatabase() As Boolean
        'Open DBF File and Set Field Tags for Searching

        _discPayoffs = _dbEngine.OpenDatabase(_dataPath & "DISCPAYOFF.DBF")
        ' This is the same test as handle = 0.
        If Not _discPayoffs <> 0 Then
            Return False
        End If

        Set_Field_Pointers()
        Return True

    End Function

    Private Sub CloseDatabase()
        'Close DBF File

        If _discPayoffs <> 0 Then _dbEngine.CloseDatabase(_discPayoffs)
        ' Resetting to 0 marks the table as closed, so a second CloseDatabase call does not close
        ' it again.
        _discPayoffs = 0

    End Sub
    ''' <summary>
    ''' The test ignores case, so "t" and "T" give True; any other text, including blank, gives
    ''' False.
    ''' </summary>
    Private Function ConvertToBoolean(ByVal value As String) As Boolean
        If value.ToUpper = "T" Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Only 0 counts as False; every other value, including negative ones, gives True.
    ''' </summary>
    Private Function ConvertToBoolean(ByVal value As Integer) As Boolean
        If value = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

End Class
