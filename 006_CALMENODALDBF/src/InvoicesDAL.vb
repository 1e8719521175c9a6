' Maps rows of INVOICES.DBF to Invoice entities through a shared DbRoutines engine. OpenDatabase
' stores the table handle in _invoices and resolves the column pointers. Get_Field_Values and
' Set_Field_Values then use those pointers to convert between the engine's values and the entity's
' typed properties. Of the public methods, only GetRecordCount touches the table; it opens it,
' reads the count and closes it again in its Finally block.
Imports System.Windows.Forms
Imports CALMENO.DAL.EDMX
Imports CALMENO.DAL.EDMX.Models

Public Class InvoicesDAL
    Private _dbEngine As DbRoutines = Nothing
    Private _invoices As Integer = 0
    Private _dataPath As String = String.Empty
    Private _retCode As Int16 = 0

    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub
    ''' <summary>
    ''' Returns a blank Invoice with zero numbers, empty strings and DATE set to Nothing.
    ''' Get_Field_Values starts from it.
    ''' </summary>
    Public Function Initialize_Field_Values() As EDMX.Models.Invoice
        Dim rec As EDMX.Models.Invoice = New EDMX.Models.Invoice

        With rec
            .BALANCE = Decimal.Zero
            .DATE = Nothing
            .INVNO = 0
            .PAYEE = String.Empty
            .REMITDESC = String.Empty
            .FILENO = String.Empty
        End With

        Return rec
    End Function

    Private _FileNo As Integer = 0
    Private _invNo As Integer = 0
    Private _date As Integer = 0
    Private _payee As Integer = 0
    Private _balance As Integer = 0
    Private _remitDesc As Integer = 0

    Private Sub Set_Field_Pointers()
        Try
            _FileNo = _dbEngine.GetFieldPointer(_invoices, "FILENO")
            _invNo = _dbEngine.GetFieldPointer(_invoices, "INVNO")
            _date = _dbEngine.GetFieldPointer(_invoices, "DATE")
            _payee = _dbEngine.GetFieldPointer(_invoices, "PAYEE")
            _balance = _dbEngine.GetFieldPointer(_invoices, "BALANCE")
            _remitDesc = _dbEngine.GetFieldPointer(_invoices, "REMITDESC")
        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Every column is read as a string and converted: CDec for BALANCE and CDate for DATE. Either
    ''' conversion throws if the stored text cannot be parsed, and the exception is rethrown to the
    ''' caller.
    ''' </summary>
    Private Function Get_Field_Values() As EDMX.Models.Invoice
        Dim rec As EDMX.Models.Invoice = Initialize_Field_Values()
        Try
            With rec
                .BALANCE = CDec(_dbEngine.GetFieldValue_String(_balance))
                .DATE = CDate(_dbEngine.GetFieldValue_String(_date))
                .INVNO = _dbEngine.GetFieldValue_String(_invNo)
                .PAYEE = _dbEngine.GetFieldValue_String(_payee)
                .REMITDESC = _dbEngine.GetFieldValue_String(_remitDesc)
                rec.FILENO = _dbEngine.GetFieldValue_String(_FileNo)
            End With
        Catch ex As Exception
            Throw
        End Try

        Return rec
    End Function

    ''' <summary>
    ''' Converts back for writing: INVNO through CInt, BALANCE through CDbl and DATE through CStr in
    ''' the current culture's format. .Value throws InvalidOperationException when BALANCE or DATE
    ''' has no value, so both must be set before calling.
    ''' </summary>
    Private Sub Set_Field_Values(ByVal entItem As EDMX.Models.Invoice)
        Try
            With entItem
                _dbEngine.SetFieldValue(_FileNo, .FILENO.ToUpper())
                _dbEngine.SetFieldValue(_invNo, CInt(.INVNO))
                _dbEngine.SetFieldValue(_balance, CDbl(.BALANCE.Value))
                _dbEngine.SetFieldValue(_date, CStr(.DATE.Value))
                _dbEngine.SetFieldValue(_payee, .PAYEE)
                _dbEngine.SetFieldValue(_remitDesc, .REMITDESC)
            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Returns zero when the table does not open or the engine throws. An exception is shown in a
    ''' message box instead of being passed on.
    ''' </summary>
    Public Function GetRecordCount() As Integer
        Dim recCount As Integer
        Try
            If OpenDatabase() Then
                recCount = _dbEngine.RecordCount(_invoices)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        Finally
            If _invoices <> 0 Then CloseDatabase()
        End Try


        Return recCount
    End Function

    ''' <summary>
    ''' A zero handle means the open failed, and column pointers are resolved only for a non-zero
    ''' handle.
    ''' </summary>
    Private Function OpenDatabase() As Boolean
        _invoices = _dbEngine.OpenDatabase(_dataPath & "INVOICES.DBF")
        If _invoices = 0 Then
            Return False
        Else
            Set_Field_Pointers()
            Return True
        End If

    End Function

    Private Sub CloseDatabase()
        If _invoices <> 0 Then _dbEngine.CloseDatabase(_invoices)
        _invoices = 0
    End Sub

End Class
