' Maintains the one-column PREFIX.DBF table of prefix strings through a shared DbRoutines engine,
' supporting list, look-up, add, update and delete by prefix value. Each public method opens the
' table, which also looks up the PREFIX field pointer. It then searches or walks the PREFIX index
' tag, reads the current record with Get_Field_Values or writes it with Set_Field_Values, and
' closes in Finally. The two read methods show errors in a message box and return what they have
' gathered, while the write and delete methods rethrow.
#Region "Imports Statements"
Imports CALMENO.DAL.EDMX
#End Region

Public Class PrefixesDAL

#Region "Variables"
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle from OpenDatabase; 0 when closed.
    ''' </summary>
    Private _prefixes As Integer = 0
    Private _dataPath As String = String.Empty
    Private _retCode As Short = 0
    ''' <summary>
    ''' Field pointer for the PREFIX column, not a prefix value.
    ''' </summary>
    Private _prefix As Integer = 0
#End Region

#Region "Constructors"
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub
#End Region

#Region "Methods"

    ''' <summary>
    ''' PREFIX1 carries the value of the PREFIX column.
    ''' </summary>
    Private Function Initialize_Field_Values() As PREFIX
        Return New PREFIX() With {.PREFIX1 = String.Empty}
    End Function


    ''' <summary>
    ''' Must follow a successful OpenDatabase; a lookup error propagates.
    ''' </summary>
    Private Sub Set_Field_Pointers()

        Try
            _prefix = _dbEngine.GetFieldPointer(_prefixes, "PREFIX")

        Catch ex As Exception
            Throw
        End Try


    End Sub

    ''' <summary>
    ''' Reads the current record's PREFIX value and rethrows any error.
    ''' </summary>
    Private Function Get_Field_Values() As PREFIX
        Dim prefixItem = Initialize_Field_Values()
        Try
            With prefixItem
                .PREFIX1 = _dbEngine.GetFieldValue_String(_prefix)
            End With
        Catch ex As Exception
            Throw
        End Try

        Return prefixItem

    End Function

    ''' <summary>
    ''' Writes into whichever record is current, so callers call it between AddRecordStart and
    ''' AddRecordFinish, or while the found record is locked.
    ''' </summary>
    Private Sub Set_Field_Values(entItem As PREFIX)

        Try
            With entItem
                _dbEngine.SetFieldValue(_prefix, .PREFIX1, CType(0, Int16))
            End With
        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Adds each item in list order, and one failed item does not stop the rest. The result is True
    ''' if at least one add finished with Success: with three items where only the second fails, it
    ''' returns True. It returns False for an empty list or a failed open.
    ''' </summary>
    Public Function AddRecord(entItems As List(Of PREFIX)) As Boolean
        Dim retBool As Boolean = False
        Try
            If OpenDatabase() Then
                For Each entItem In entItems
                    _retCode = _dbEngine.AddRecordStart(_prefixes)
                    If _retCode = DbRoutines.RetCode.Success Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.AddRecordFinish(_prefixes)
                        If _retCode = DbRoutines.RetCode.Success Then
                            retBool = True
                        End If
                    End If
                Next


            End If
        Catch ex As Exception
            Throw
        Finally
            If _prefixes Then CloseDatabase()
        End Try
        Return retBool
    End Function

    ''' <summary>
    ''' True only when both AddRecordStart and AddRecordFinish return Success.
    ''' </summary>
    Public Function AddRecord(entItem As PREFIX) As Boolean
        Dim retBool As Boolean = False
        Try
            If OpenDatabase() Then
                _retCode = _dbEngine.AddRecordStart(_prefixes)
                If _retCode = DbRoutines.RetCode.Success Then
                    Set_Field_Values(entItem)
                    _retCode = _dbEngine.AddRecordFinish(_prefixes)
                    If _retCode = DbRoutines.RetCode.Success Then
                        retBool = True
                    End If
                End If

            End If
        Catch ex As Exception
            Throw
        Finally
            If _prefixes Then CloseDatabase()
        End Try
        Return retBool
    End Function


    ''' <summary>
    ''' Only the first match is deleted; a duplicate prefix would remain.
    ''' </summary>
    Public Function DeleteRecord(prefixName As String) As Boolean
        Dim retBool As Boolean = False
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_prefixes, "PREFIX")
                ' The name is padded against the PREFIX field pointer so the search string fits
                ' the PREFIX tag.
                Dim searchValue = _dbEngine.PadSearch(_prefix, prefixName)
                _retCode = _dbEngine.FindDatabase(_prefixes, searchValue)
                If _retCode = DbRoutines.RetCode.Success Then
                    retBool = _dbEngine.DeleteRecord(_prefixes)
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _prefixes Then CloseDatabase()
        End Try
        Return retBool
    End Function

    ''' <summary>
    ''' Walks the whole table in PREFIX tag order. On error it shows a message and returns the items
    ''' collected so far.
    ''' </summary>
    Public Function GetRecord() As List(Of PREFIX)
        Dim prefixes = New List(Of PREFIX)

        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_prefixes, "PREFIX")
                _retCode = _dbEngine.TopDatabase(_prefixes)
                While _retCode = DbRoutines.RetCode.Success

                    Dim thisPrefix = Get_Field_Values()
                    If thisPrefix IsNot Nothing Then

                        prefixes.Add(thisPrefix)
                    End If
                    _retCode = _dbEngine.SkipDatabase(_prefixes)
                End While

            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            If _prefixes Then CloseDatabase()
        End Try
        Return prefixes
    End Function

    ''' <summary>
    ''' Returns Nothing when the open fails, when no record matches, or after an error.
    ''' </summary>
    Public Function GetRecord(name As String) As PREFIX
        Dim foundPrefix As PREFIX = Nothing
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_prefixes, "PREFIX")
                Dim searchValue = _dbEngine.PadSearch(_prefix, name)
                _retCode = _dbEngine.FindDatabase(_prefixes, searchValue)
                If _retCode = DbRoutines.RetCode.Success Then
                    foundPrefix = Get_Field_Values()

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            If _prefixes Then CloseDatabase()
        End Try
        Return foundPrefix
    End Function

    ''' <summary>
    ''' Searches by the entity's own prefix. If no record is found, a new one is added. If one is
    ''' found, it is locked, rewritten and unlocked, so a found record keeps the same prefix value.
    ''' For example, updating an existing prefix returns True once the unlock reports Success, and
    ''' returns False if the lock fails.
    ''' </summary>
    Public Function UpdateRecord(entItem As PREFIX) As Boolean
        Dim isComplete As Boolean = False
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_prefixes, "PREFIX")
                Dim searchString = _dbEngine.PadSearch(_prefix, entItem.PREFIX1)
                _retCode = _dbEngine.FindDatabase(_prefixes, searchString)
                If _retCode <> DbRoutines.RetCode.Success Then
                    _retCode = _dbEngine.AddRecordStart(_prefixes)
                    If _retCode = DbRoutines.RetCode.Success Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.AddRecordFinish(_prefixes)
                        If _retCode = DbRoutines.RetCode.Success Then
                            isComplete = True
                        End If
                    End If

                ElseIf _dbEngine.LockTheRecord(_prefixes) Then
                    Set_Field_Values(entItem)
                    _retCode = _dbEngine.UnlockTheRecord(_prefixes)
                    If _retCode = DbRoutines.RetCode.Success Then
                        isComplete = True
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _prefixes Then CloseDatabase()
        End Try
        Return isComplete

    End Function

    ''' <summary>
    ''' Plain concatenation, so _dataPath needs a trailing separator.
    ''' </summary>
    Private Function OpenDatabase() As Boolean
        _prefixes = _dbEngine.OpenDatabase(_dataPath & "PREFIX.DBF")
        If _prefixes = 0 Then
            Return False
        End If
        Set_Field_Pointers()
        Return True
    End Function

    ''' <summary>
    ''' A nonzero handle means the table is open; assigning Nothing then sets it back to 0.
    ''' </summary>
    Private Sub CloseDatabase()
        If _prefixes Then
            _dbEngine.CloseDatabase(_prefixes)
        End If
        _prefixes = Nothing
    End Sub

    ''' <summary>
    ''' Only "T" or "t" gives True and any other text gives False; a Nothing value throws on
    ''' ToUpper.
    ''' </summary>
    Private Function ConvertToBoolean(value As String) As Boolean
        Dim retValue As Boolean
        If value.ToUpper = "T" Then
            retValue = True
        Else : retValue = False
        End If
        Return retValue

    End Function

    ''' <summary>
    ''' Any nonzero value, negative included, gives True.
    ''' </summary>
    Private Function ConvertToBoolean(value As Integer) As Boolean
        Dim retValue As Boolean
        If value = 0 Then
            retValue = False
        Else : retValue = True
        End If
        Return retValue
    End Function


#End Region
End Class
