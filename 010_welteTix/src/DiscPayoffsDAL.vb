' Reads records from the DISCPAYOFF.DBF table under the data path and returns them as DISCPAYOFF
' objects: either all records for a file number, or the one at a given position among them. Each
' public call opens the table, looks up the field pointers by name and searches the FILENO tag. It
' maps each matched record through the parameterless Get_Field_Values and closes the table in a
' Finally block. The table handle, the field pointers and the last return code are instance state
' shared by these steps, so two calls running at the same time on one instance would overwrite
' each other's handle.
Imports welteTix.ccLink

Public Class DiscPayoffsDAL

#Region "Class Variables"

    ''' <summary>
    ''' Engine used for every table operation; it may be shared with other classes, which is what
    ''' _ownsEngine tracks.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Handle of the open DISCPAYOFF table as returned by OpenDatabase; 0 means not open, and
    ''' CloseDatabase puts it back to 0.
    ''' </summary>
    Private _discPayoffs As Integer = 0
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Result of the last FindDatabase or FindDatabaseNext call; both search loops keep going only
    ''' while it equals RetCode.Success.
    ''' </summary>
    Private _retCode As Short = 0
    ''' <summary>
    ''' True only when the constructor created the engine, which allows OpenDatabase to close all of
    ''' the engine's tables after a failed open.
    ''' </summary>
    Private _ownsEngine As Boolean = False

    ''' <summary>
    ''' Column pointers from GetFieldPointer, looked up again after every open, so they only mean
    ''' something while the table is open; _fileNo is used to pad search keys, never to read a
    ''' value.
    ''' </summary>
    Private _fileNo As Integer = 0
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

#End Region

#Region "Constructor"

    ''' <summary>
    ''' When no engine is passed, this instance gets its own DbRoutines. A shared engine is not
    ''' closed by CloseDatabasesAll in OpenDatabase.
    ''' </summary>
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        _dataPath = dataPath
        If (dbEngine Is Nothing) Then
            _dbEngine = New DbRoutines()
            _ownsEngine = True
        Else
            _dbEngine = dbEngine
        End If
    End Sub

#End Region

#Region "Database Functions"

    ''' <summary>
    ''' Builds the starting record: -1 for LINENO and PAYEETYPE, 0 for ID and the amounts, empty
    ''' strings for text, False for ISMORTPAY; CALCULATED, ASOFDATE and PAIDONDATE are not assigned
    ''' here.
    ''' </summary>
    Private Function Initialize_Field_Values() As DISCPAYOFF
        Dim disctPayoff As New DISCPAYOFF() With {
            .ID = New Nullable(Of Long)(0),
            .LINENO = New Nullable(Of Integer)(-1),
            .TYPE = String.Empty,
            .TYPEKEY = String.Empty,
            .PAYEETYPE = New Nullable(Of Integer)(-1),
            .PAYEECODE = String.Empty,
            .PAYEENAME = String.Empty,
            .PAYEEADDRS = String.Empty,
            .ACCOUNTNO = String.Empty,
            .AMOUNT = New Nullable(Of Decimal)(0.0),
            .BALANCE = New Nullable(Of Decimal)(0.0),
            .PERDIEM = New Nullable(Of Decimal)(0.0),
            .ISMORTPAY = New Nullable(Of Boolean)(False),
            .ADDFEE1 = String.Empty,
            .ADDFEE1AMT = New Nullable(Of Decimal)(0.0),
            .ADDFEE2 = String.Empty,
            .ADDFEE2AMT = New Nullable(Of Decimal)(0.0),
            .ADDFEE3 = String.Empty,
            .ADDFEE3AMT = New Nullable(Of Decimal)(0.0),
            .ADDFEE4 = String.Empty,
            .ADDFEE4AMT = New Nullable(Of Decimal)(0.0),
            .ADDFEE5 = String.Empty,
            .ADDFEE5AMT = New Nullable(Of Decimal)(0.0)
        }

        Return disctPayoff
    End Function

    ''' <summary>
    ''' Resolves each column name against the current handle, so it must run after each successful
    ''' open. Any failure is rethrown unchanged, so OpenDatabase throws, and the caller's Finally
    ''' still closes the table because the handle is already set.
    ''' </summary>
    Private Sub Set_Field_Pointers()
        Try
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
    ''' Maps the record the engine is positioned on. After an error it returns Nothing instead
    ''' of a partly filled record.
    ''' </summary>
    Private Function Get_Field_Values() As DISCPAYOFF
        Dim discPayoff As DISCPAYOFF = Initialize_Field_Values()

        Try
            With discPayoff
                ' ID is read as an integer and widened to Long; the money columns below are read
                ' as Double and converted to Decimal.
                .ID = New Nullable(Of Long)(_dbEngine.GetFieldValue_Integer(_id))
                .LINENO = New Nullable(Of Integer)(_dbEngine.GetFieldValue_Integer(_lineNo))
                .TYPE = _dbEngine.GetFieldValue_String(_type)
                .TYPEKEY = _dbEngine.GetFieldValue_String(_typeKey)
                .PAYEETYPE = New Nullable(Of Integer)(_dbEngine.GetFieldValue_Integer(_payeeType))
                .PAYEECODE = _dbEngine.GetFieldValue_String(_payeeCode)
                .PAYEENAME = _dbEngine.GetFieldValue_String(_payeeName)
                .PAYEEADDRS = _dbEngine.GetFieldValue_String(_payeeAddrs)
                .ACCOUNTNO = _dbEngine.GetFieldValue_String(_accountNo)
                .AMOUNT = New Nullable(Of Decimal)(_dbEngine.GetFieldValue_Double(_amount))
                .BALANCE = New Nullable(Of Decimal)(_dbEngine.GetFieldValue_Double(_balance))
                .PERDIEM = New Nullable(Of Decimal)(_dbEngine.GetFieldValue_Double(_perDiem))
                .CALCULATED = New Nullable(Of Decimal)(_dbEngine.GetFieldValue_Double(_calculated))

                ' An empty date text leaves ASOFDATE as the initializer left it, which does not
                ' assign it.
                Dim dateValue As String = _dbEngine.GetFieldValue_Date(_asOfDate)
                If (dateValue <> String.Empty) Then
                    ' If Date.Parse cannot parse the text, the Catch below takes over, and no
                    ' record is returned.
                    .ASOFDATE = New Nullable(Of DateTime)(Date.Parse(dateValue, Globalization.CultureInfo.InvariantCulture))
                End If

                dateValue = _dbEngine.GetFieldValue_Date(_paidOnDate)
                If (dateValue <> String.Empty) Then
                    .PAIDONDATE = New Nullable(Of DateTime)(Date.Parse(dateValue, Globalization.CultureInfo.InvariantCulture))
                End If

                ' Any nonzero stored value counts as True, so 1 and -1 both give True and only 0
                ' gives False.
                .ISMORTPAY = New Nullable(Of Boolean)(ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_isMortPay)))
                .ADDFEE1 = _dbEngine.GetFieldValue_String(_addFee1)
                .ADDFEE1AMT = New Nullable(Of Decimal)(_dbEngine.GetFieldValue_Double(_addFee1Amt))
                .ADDFEE2 = _dbEngine.GetFieldValue_String(_addFee2)
                .ADDFEE2AMT = New Nullable(Of Decimal)(_dbEngine.GetFieldValue_Double(_addFee2Amt))
                .ADDFEE3 = _dbEngine.GetFieldValue_String(_addFee3)
                .ADDFEE3AMT = New Nullable(Of Decimal)(_dbEngine.GetFieldValue_Double(_addFee3Amt))
                .ADDFEE4 = _dbEngine.GetFieldValue_String(_addFee4)
                .ADDFEE4AMT = New Nullable(Of Decimal)(_dbEngine.GetFieldValue_Double(_addFee4Amt))
                .ADDFEE5 = _dbEngine.GetFieldValue_String(_addFee5)
                .ADDFEE5AMT = New Nullable(Of Decimal)(_dbEngine.GetFieldValue_Double(_addFee5Amt))
            End With
        Catch ex As Exception
            ' Reports the error in a message box and carries on, so the caller receives
            ' Nothing.
            MsgBox(If(ex.InnerException, ex).ToString())
            discPayoff = Nothing
        End Try

        Return discPayoff
    End Function

    ''' <summary>
    ''' Returns every record whose FILENO key matches, in the order the FILENO tag walks them; if
    ''' the first find fails the list is empty. A record whose mapping fails is skipped, so the list
    ''' can be shorter than the number of matches.
    ''' </summary>
    Public Function Get_Field_Values(ByVal fileNo As String) As List(Of DISCPAYOFF)
        Dim discPayoffs As List(Of DISCPAYOFF) = New List(Of DISCPAYOFF)()

        Try
            fileNo = fileNo.ToUpper()
            ' The FILENO tag is selected first so that FindDatabase and FindDatabaseNext search
            ' that index.
            _dbEngine.SelectTag(_discPayoffs, "FILENO")
            ' The key is built once from the upper-case file number and the FILENO field pointer,
            ' and the same key is reused for every FindDatabaseNext.
            Dim searchValue As String = _dbEngine.PadSearch(_fileNo, fileNo)
            _retCode = _dbEngine.FindDatabase(_discPayoffs, searchValue)
            If (_retCode = DbRoutines.RetCode.Success) Then
                discPayoffs = New List(Of DISCPAYOFF)()
            End If

            While (_retCode = DbRoutines.RetCode.Success)
                Dim discPayoff As DISCPAYOFF = Get_Field_Values()
                If (discPayoff IsNot Nothing) Then
                    discPayoffs.Add(discPayoff)
                End If

                _retCode = _dbEngine.FindDatabaseNext(_discPayoffs, searchValue)
            End While
        Catch ex As Exception
            Throw
        End Try

        Return discPayoffs
    End Function

    ''' <summary>
    ''' Returns the payoffNumber-th matching record, counting from 1, or Nothing when fewer records
    ''' match. With three records and payoffNumber 2, count becomes 1, the next find succeeds, count
    ''' becomes 2, and the loop exits on the second record, which is then mapped. With two records
    ''' and payoffNumber 3, the second FindDatabaseNext fails with count at 2, so Nothing is
    ''' returned.
    ''' </summary>
    Public Function Get_Field_Values(ByVal fileNo As String, ByVal payoffNumber As Short) As DISCPAYOFF
        Dim discPayoffLines As DISCPAYOFF = Nothing
        Dim count As Short = 0

        Try
            fileNo = fileNo.ToUpper()
            _dbEngine.SelectTag(_discPayoffs, "FILENO")
            Dim searchValue As String = _dbEngine.PadSearch(_fileNo, fileNo)
            _retCode = _dbEngine.FindDatabase(_discPayoffs, searchValue)

            While (_retCode = DbRoutines.RetCode.Success)
                count = count + 1
                ' Leaving the loop here keeps the engine positioned on the wanted record; calling
                ' FindDatabaseNext first would move past it.
                If (count = payoffNumber) Then
                    Exit While
                End If

                _retCode = _dbEngine.FindDatabaseNext(_discPayoffs, searchValue)
            End While

            If (count = payoffNumber) Then
                discPayoffLines = Get_Field_Values()
            End If
        Catch ex As Exception
            Throw
        End Try

        Return discPayoffLines
    End Function

#End Region

#Region "Public Functions"

    ''' <summary>
    ''' The file number is upper-cased before the Try, so a Nothing argument throws before the table
    ''' is opened. A failed open gives an empty list rather than an error, and errors raised during
    ''' the search surface only after the Finally has closed the table.
    ''' </summary>
    Public Function GetDiscPayoffs(ByVal fileNo As String) As List(Of DISCPAYOFF)
        Dim discPayoffs As List(Of DISCPAYOFF)
        fileNo = fileNo.ToUpper()
        Try
            If OpenDatabase() Then
                discPayoffs = Get_Field_Values(fileNo)
            Else
                discPayoffs = New List(Of DISCPAYOFF)()
            End If
        Finally
            CloseDatabase()
        End Try

        Return discPayoffs
    End Function

    ''' <summary>
    ''' Follows the same open, search and close cycle as GetDiscPayoffs, but returns Nothing when
    ''' the open fails or the requested position is not reached.
    ''' </summary>
    Public Function GetDiscPayoff(fileNo As String, ByVal payoffNumber As Short) As DISCPAYOFF
        Dim discPayoff As DISCPAYOFF = Nothing
        fileNo = fileNo.ToUpper()
        Try
            If OpenDatabase() Then
                discPayoff = Get_Field_Values(fileNo, payoffNumber)
            End If
        Finally
            CloseDatabase()
        End Try

        Return discPayoff
    End Function

#End Region

#Region "Database Level Functions"

    Private Function OpenDatabase() As Boolean
        ' The data path and file name are joined by plain concatenation, so the path must already
        ' end with a separator; a returned handle of 0 means the open failed.
        _discPayoffs = _dbEngine.OpenDatabase(_dataPath & "DISCPAYOFF.DBF")
        If (_discPayoffs = 0) Then
            ' This closes every table on the engine, so it runs only when this instance made the
            ' engine; a shared one keeps the tables other classes opened.
            If _ownsEngine Then _dbEngine.CloseDatabasesAll()
            Return False
        End If

        Set_Field_Pointers()
        Return True
    End Function

    ''' <summary>
    ''' Resetting the handle to 0 makes a repeated call do nothing, and lets the Finally blocks call
    ''' this safely even when the open failed.
    ''' </summary>
    Private Sub CloseDatabase()
        If (_discPayoffs <> 0) Then
            _dbEngine.CloseDatabase(_discPayoffs)
        End If

        _discPayoffs = 0
    End Sub

#End Region

#Region "Utility Functions"

    ''' <summary>
    ''' Compares case-insensitively with "T": "t" and "T" give True, and anything else, such as "Y"
    ''' or an empty string, gives False.
    ''' </summary>
    Private Function ConvertToBoolean(ByVal value As String) As Boolean
        If (value.ToUpper() = "T") Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Function ConvertToBoolean(ByVal value As Integer) As Boolean
        If (value = 0) Then
            Return False
        Else
            Return True
        End If
    End Function

#End Region

End Class
