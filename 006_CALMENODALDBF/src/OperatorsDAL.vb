''' <summary>
''' Manages the operator rows of OPERATORS.DBF through a DbRoutines engine supplied to the
''' constructor. Each row has OPERNUMBER, OPERNAME, OPEREMAIL and OPERLIC columns. The class adds
''' rows, deletes by number or name, reads all rows or one row, and does insert-or-update. Every
''' public method opens the table, which stores the handle in _operators and resolves the column
''' pointers, works on the current record and closes the table in its Finally block. A new row's
''' number is one more than the value GetLastTagValue returns for the OPERNUMBER tag. Read methods
''' show errors in a message box and return what they have, while write and delete methods rethrow.
''' </summary>
Public Class OperatorsDAL
    Private ReadOnly _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle. A value of 0 means closed, which every Finally block checks before calling
    ''' CloseDatabase.
    ''' </summary>
    Private _operators As Integer = 0
    Private ReadOnly _dataPath As String = String.Empty
    Private _retCode As Short = 0
    ''' <summary>
    ''' Column pointers, refreshed by Set_Field_Pointers on each open and shared by Get_Field_Values
    ''' and Set_Field_Values.
    ''' </summary>
    Private _operNumber As Integer = 0
    Private _operName As Integer = 0
    Private _operEmail As Integer = 0
    Private _operLic As Integer = 0

    ''' <summary>
    ''' Instantiate new instance of an operator DAL object
    ''' </summary>
    ''' <param name="dataPath">Physically location of the dbf file.</param>
    Sub New(dataPath As String, dbEngine As DbRoutines)
        Me._dataPath = dataPath
        Me._dbEngine = dbEngine
    End Sub

    ''' <summary>
    ''' Defaults are OPERNUMBER -1 and empty strings, and Get_Field_Values replaces all of them.
    ''' </summary>
    Private Function Initialize_Field_Values() As EDMX.OPERATOR
        Return New EDMX.OPERATOR With {
            .OPERNUMBER = -1,
            .OPERNAME = String.Empty,
            .OPEREMAIL = String.Empty,
            .OPERLIC = String.Empty
        }
    End Function

    ''' <summary>
    ''' Set the field pointers.
    ''' </summary>
    Private Sub Set_Field_Pointers()
        Try
            '  Set the pointers of the table we are working with.
            _operNumber = _dbEngine.GetFieldPointer(_operators, "OPERNUMBER")
            _operName = _dbEngine.GetFieldPointer(_operators, "OPERNAME")
            _operEmail = _dbEngine.GetFieldPointer(_operators, "OPEREMAIL")
            _operLic = _dbEngine.GetFieldPointer(_operators, "OPERLIC")
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Reads the record the table is positioned on, so a find, seek or top must come first.
    ''' </summary>
    Private Function Get_Field_Values() As EDMX.OPERATOR
        Dim objOperator As EDMX.OPERATOR = Initialize_Field_Values()

        Try
            objOperator.OPERNUMBER = _dbEngine.GetFieldValue_Integer(_operNumber)
            objOperator.OPERNAME = _dbEngine.GetFieldValue_String(_operName)
            objOperator.OPEREMAIL = _dbEngine.GetFieldValue_String(_operEmail)
            objOperator.OPERLIC = _dbEngine.GetFieldValue_String(_operLic)
        Catch ex As Exception
            Throw
        End Try
        Return objOperator
    End Function

    Private Sub Set_Field_Values(ByVal entItem As EDMX.OPERATOR)
        Try
            ' Reading .Value needs OPERNUMBER to hold a value. The add methods assign it just
            ' before this call. Any exception in this method is passed on to the caller, so
            ' fields after the failing one are not written.
            _dbEngine.SetFieldValue(_operNumber, entItem.OPERNUMBER.Value)
            _dbEngine.SetFieldValue(_operName, entItem.OPERNAME, FieldType.Character)
            _dbEngine.SetFieldValue(_operEmail, entItem.OPEREMAIL, FieldType.Character)
            _dbEngine.SetFieldValue(_operLic, entItem.OPERLIC, FieldType.Character)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Returns True if at least one item finished with code 0. Items whose add returns a non-zero
    ''' code are skipped without stopping the loop.
    ''' </summary>
    Public Function AddRecord(entItems As List(Of EDMX.OPERATOR)) As Boolean
        Dim bIsSuccess As Boolean = False

        Try
            If OpenDatabase() Then
                For Each operItem In entItems
                    ' Example: if GetLastTagValue returns "12", this row gets 13. The value is
                    ' read again for each item, before AddRecordStart.
                    Dim autoIncrement As Integer = CInt(Val(_dbEngine.GetLastTagValue(_operators, "OPERNUMBER")) + 1)
                    _retCode = _dbEngine.AddRecordStart(_operators)
                    If _retCode = DbRoutines.RetCode.Success Then
                        ' The new number is assigned to the item before its fields are written,
                        ' replacing whatever number it carried.
                        operItem.OPERNUMBER = autoIncrement
                        Set_Field_Values(operItem)
                        _retCode = _dbEngine.AddRecordFinish(_operators)
                        If _retCode = DbRoutines.RetCode.Success Then bIsSuccess = True
                    End If
                Next
            End If
        Catch ex As Exception
            Throw
        Finally
            If (_operators <> 0) Then CloseDatabase()
        End Try
        Return bIsSuccess
    End Function

    ''' <summary>
    ''' Add a new record.
    ''' </summary>
    Public Function AddRecord(entItem As EDMX.OPERATOR) As Boolean
        ' Same steps as the list version for a single entity. The result is False when the open,
        ' the start of the add or its finish does not succeed.
        Dim bIsSuccess As Boolean = False

        Try
            If OpenDatabase() Then
                Dim autoIncrement As Integer = CInt(Val(_dbEngine.GetLastTagValue(_operators, "OPERNUMBER")) + 1)
                _retCode = _dbEngine.AddRecordStart(_operators)
                If _retCode = DbRoutines.RetCode.Success Then
                    entItem.OPERNUMBER = autoIncrement
                    Set_Field_Values(entItem)
                    _retCode = _dbEngine.AddRecordFinish(_operators)
                    If _retCode = DbRoutines.RetCode.Success Then bIsSuccess = True
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If (_operators <> 0) Then CloseDatabase()
        End Try
        Return bIsSuccess
    End Function

    ''' <summary>
    ''' Positions on the row with SeekDatabase under the OPERNUMBER tag and deletes only that
    ''' record. The result is True only when a match is found and DeleteRecord returns True.
    ''' </summary>
    Public Function DeleteRecord(id As Integer) As Boolean
        Dim result As Boolean = False
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_operators, "OPERNUMBER")
                _retCode = _dbEngine.SeekDatabase(_operators, id)
                If _retCode = DbRoutines.RetCode.Success Then
                    result = _dbEngine.DeleteRecord(_operators)
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If (_operators <> 0) Then CloseDatabase()
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Looks up the name through a PadSearch key under the OPERNAME tag and deletes only the first
    ''' match, even when several rows share the name.
    ''' </summary>
    Public Function DeleteRecord(name As String) As Boolean
        Dim result As Boolean = False
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_operators, "OPERNAME")
                Dim padStr As String = _dbEngine.PadSearch(_operName, name)
                _retCode = _dbEngine.FindDatabase(_operators, padStr)
                If _retCode = DbRoutines.RetCode.Success Then
                    result = _dbEngine.DeleteRecord(_operators)
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If (_operators <> 0) Then CloseDatabase()
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Returns all records ordered by name.
    ''' </summary>
    Public Function GetRecord() As List(Of EDMX.OPERATOR)
        ' Walks the OPERNAME tag from the top, one SkipDatabase step at a time, so the list comes
        ' back in name order. On an error the message is shown and the rows read so far are
        ' returned.
        Dim operators As New List(Of EDMX.OPERATOR)
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_operators, "OPERNAME")
                _retCode = _dbEngine.TopDatabase(_operators)
                While _retCode = DbRoutines.RetCode.Success
                    Dim objOperator As EDMX.OPERATOR = Get_Field_Values()
                    If (objOperator IsNot Nothing) Then operators.Add(objOperator)
                    _retCode = _dbEngine.SkipDatabase(_operators)
                End While
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            If (_operators <> 0) Then CloseDatabase()
        End Try
        Return operators
    End Function

    Public Function GetRecord(ByVal name As String) As EDMX.OPERATOR
        ' Holds the first row whose name matches the PadSearch key. It stays Nothing when there is
        ' no match, the open fails or an error is shown.
        Dim objOperator As EDMX.OPERATOR = Nothing
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_operators, "OPERNAME")
                Dim padStr As String = _dbEngine.PadSearch(_operName, name)
                _retCode = _dbEngine.FindDatabase(_operators, padStr)
                If _retCode = DbRoutines.RetCode.Success Then
                    objOperator = Get_Field_Values()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            If (_operators <> 0) Then CloseDatabase()
        End Try
        Return objOperator
    End Function

    ''' <summary>
    ''' Returns a single Operator object.
    ''' </summary>
    ''' <param name="id">Controled by calling class.</param>
    Public Function GetRecord(ByVal id As Integer) As EDMX.OPERATOR
        ' Unlike DeleteRecord(id), this finds the row with FindDatabase under the OPERNUMBER tag.
        ' The result stays Nothing when no row matches.
        Dim objOperator As EDMX.OPERATOR = Nothing
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_operators, "OPERNUMBER")
                _retCode = _dbEngine.FindDatabase(_operators, id)
                If _retCode = DbRoutines.RetCode.Success Then
                    objOperator = Get_Field_Values()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            If (_operators <> 0) Then CloseDatabase()
        End Try
        Return objOperator
    End Function

    ''' <summary>
    ''' Update an existing record.
    ''' </summary>
    Public Function UpdateRecord(entItem As EDMX.OPERATOR) As Boolean
        ' Works as insert-or-update. A missing number or one of 0 or less is replaced by the next tag value. A
        ' number that is not found is added as a new row. Otherwise the row is locked, rewritten
        ' and unlocked, and success depends on the unlock code. If the lock fails, nothing is
        ' written and the result is False.
        Dim bIsSuccess As Boolean = False
        Try
            If OpenDatabase() Then

                ' Example: a number of 0 with a last tag value of "12" becomes 13 before the
                ' lookup, and the new number is written into entItem.
                If (Not entItem.OPERNUMBER.HasValue OrElse entItem.OPERNUMBER <= 0) Then
                    entItem.OPERNUMBER = CInt(Val(_dbEngine.GetLastTagValue(_operators, "OPERNUMBER")) + 1)
                End If

                _dbEngine.SelectTag(_operators, "OPERNUMBER")
                ' OPERNUMBER always holds a value here, because the block above fills in a missing
                ' one.
                _retCode = _dbEngine.FindDatabase(_operators, entItem.OPERNUMBER.Value)
                ' When no row is found, the entity is inserted with its current number.
                If _retCode <> DbRoutines.RetCode.Success Then
                    _retCode = _dbEngine.AddRecordStart(_operators)
                    If _retCode = DbRoutines.RetCode.Success Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.AddRecordFinish(_operators)
                        If _retCode = DbRoutines.RetCode.Success Then bIsSuccess = True
                    End If
                Else
                    If _dbEngine.LockTheRecord(_operators) Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.UnlockTheRecord(_operators)
                        If _retCode = DbRoutines.RetCode.Success Then bIsSuccess = True
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If (_operators <> 0) Then CloseDatabase()
        End Try
        Return bIsSuccess
    End Function

    ''' <summary>
    ''' Opens the file named by appending OPERATORS.DBF to _dataPath. The column pointers are
    ''' resolved only for a non-zero handle.
    ''' </summary>
    Private Function OpenDatabase() As Boolean
        _operators = _dbEngine.OpenDatabase(_dataPath & "OPERATORS.DBF")
        If _operators = 0 Then
            Return False
        Else
            Set_Field_Pointers()
            Return True
        End If
    End Function

    Private Sub CloseDatabase()
        If _operators <> 0 Then
            _dbEngine.CloseDatabase(_operators)
        End If
        ' False converts to 0, so the handle reads as closed afterwards.
        _operators = False
    End Sub

    ''' <summary>
    ''' Returns True for "T" in either case and False for any other text. A Nothing value throws at
    ''' ToUpper.
    ''' </summary>
    Private Function ConvertToBoolean(value As String) As Boolean
        If value.ToUpper() = "T" Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Comparing an Integer with False compares it with 0, so 0 gives False and any other value
    ''' gives True.
    ''' </summary>
    Private Function ConvertToBoolean(value As Integer) As Boolean
        If value = False Then Return False
        Return True
    End Function

End Class
