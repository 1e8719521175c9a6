' Reads and writes tax-authority names in TAXNAME.DBF, each row holding an author and a search
' code. Each public call opens the table, does its work and closes it. Lookups, deletes and
' updates all go through the TAXAUTHOR tag with a PadSearch key, and each uses only the first
' match. The full list numbers rows by their position in tag order.
Imports CALMENO.DAL.EDMX
Public Class TaxNameDAL
    ''' <summary>
    ''' Table handle. It is 0 when the table is closed and is checked in every Finally block before
    ''' closing.
    ''' </summary>
    Private _taxName As Integer = 0
    Private _dbEngine As DbRoutines = Nothing
    Private _dataPath As String = String.Empty
    Private _retCode As Short = 0
    Private _taxAuthor As Int32 = 0
    Private _taxsrChCd As Int32 = 0


    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub

#Region "Private.."
    ''' <summary>
    ''' Blank starting values for a row read from disk. TaxNameID is not set here; only
    ''' Get_Field_Values_All fills it.
    ''' </summary>
    Private Function Initialize_Field_Values() As TAXNAME
        Return New TAXNAME() With {.TAXAUTHOR = String.Empty, .TAXSRCHCD = String.Empty}
    End Function
    Private Sub Set_Field_Pointers()
        Try
            _taxAuthor = _dbEngine.GetFieldPointer(_taxName, "TAXAUTHOR")
            _taxsrChCd = _dbEngine.GetFieldPointer(_taxName, "TAXSRCHCD")
        Catch ex As Exception
            Throw
        End Try
    End Sub
    Private Sub Set_Field_Values(ByVal entItem As TAXNAME)
        Try
            With entItem

                _dbEngine.SetFieldValue(_taxAuthor, .TAXAUTHOR)

                _dbEngine.SetFieldValue(_taxsrChCd, .TAXSRCHCD)

            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub
    Private Function Get_Field_Values() As TAXNAME
        Dim rtnVal As TAXNAME = Initialize_Field_Values()
        Try
            'Don't take whitespace from database.  Do not trim.  
            rtnVal.TAXAUTHOR = _dbEngine.GetFieldValue_String(_taxAuthor)
            rtnVal.TAXSRCHCD = _dbEngine.GetFieldValue_String(_taxsrChCd)

        Catch ex As Exception
            Throw
        End Try
        Return rtnVal
    End Function
    ''' <summary>
    ''' Reads all rows in TAXAUTHOR tag order and numbers them 1, 2, 3 in that order, so the third
    ''' row read gets 3. TaxNameID is not a stored column, so a row's number shifts when rows before
    ''' it are added or deleted.
    ''' </summary>
    Private Function Get_Field_Values_All() As List(Of TAXNAME)
        Dim rtnVal As List(Of TAXNAME) = New List(Of TAXNAME)
        Dim taxNameID As Int32 = 1
        Try
            _dbEngine.SelectTag(_taxName, "TAXAUTHOR")
            _retCode = _dbEngine.TopDatabase(_taxName)
            Do While _retCode = DbRoutines.RetCode.Success
                Dim item = Get_Field_Values()
                If item IsNot Nothing Then
                    item.TaxNameID = taxNameID
                    taxNameID += 1
                    rtnVal.Add(item)
                End If
                _retCode = _dbEngine.SkipDatabase(_taxName, 1)
            Loop
        Catch ex As Exception
            Throw
        End Try
        Return rtnVal
    End Function


#End Region

#Region "Get.."
    Public Function GetRecord() As List(Of TAXNAME)
        Dim rtnVal As New List(Of TAXNAME)
        Try
            If OpenDatabase() Then
                rtnVal = Get_Field_Values_All()
            End If
        Catch ex As Exception

            Throw
        Finally
            If _taxName <> 0 Then CloseDatabase()
        End Try
        Return rtnVal
    End Function

    ''' <summary>
    ''' Returns the first row whose author matches the padded key. If there is no match, it returns
    ''' a new TAXNAME whose fields are left unset.
    ''' </summary>
    Public Function GetRecord(ByVal TAXANAME As String) As TAXNAME
        Dim rtnVal As New TAXNAME()
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_taxName, "TAXAUTHOR")
                Dim key As String = _dbEngine.PadSearch(_taxAuthor, TAXANAME)
                _retCode = _dbEngine.FindDatabase(_taxName, key)
                If _retCode = DbRoutines.RetCode.Success Then
                    rtnVal = Get_Field_Values()
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _taxName <> 0 Then CloseDatabase()
        End Try
        Return rtnVal
    End Function

#End Region

#Region "Add.."
    ''' <summary>
    ''' Appends a row without checking for duplicates. Lookups by TAXAUTHOR elsewhere return only
    ''' the first row for a repeated author.
    ''' </summary>
    Public Function AddRecord(ByVal entItem As TAXNAME) As Boolean
        Dim success As Boolean = False
        Try
            If OpenDatabase() Then

                _retCode = _dbEngine.AddRecordStart(_taxName)
                If _retCode = DbRoutines.RetCode.Success Then
                    Set_Field_Values(entItem)
                    _retCode = _dbEngine.AddRecordFinish(_taxName)
                    success = (_retCode = DbRoutines.RetCode.Success)

                End If
            End If
        Catch ex As Exception
            success = False
            Throw
        Finally
            If _taxName <> 0 Then CloseDatabase()
        End Try
        Return success
    End Function

#End Region

#Region "Delete.."

    ''' <summary>
    ''' Deletes only the first row matching the author; later rows with the same author remain.
    ''' Returns False when nothing matches or the table won't open.
    ''' </summary>
    Public Function DeleteRecord(ByVal TAXAUTHOR As String) As Boolean
        Dim success As Boolean = False
        Try
            If OpenDatabase() Then

                _dbEngine.SelectTag(_taxName, "TAXAUTHOR")
                Dim key As String = _dbEngine.PadSearch(_taxAuthor, TAXAUTHOR)
                _retCode = _dbEngine.FindDatabase(_taxName, key)
                If _retCode = DbRoutines.RetCode.Success Then
                    success = _dbEngine.DeleteRecord(_taxName)
                End If

            End If
        Catch ex As Exception
            Throw
        Finally
            If _taxName <> 0 Then CloseDatabase()
        End Try
        Return success
    End Function

#End Region

#Region "Update.."
    ''' <summary>
    ''' The row is found by the author being written, so this rewrites TAXSRCHCD for an existing
    ''' author and cannot rename one. An unknown author or a refused lock returns False.
    ''' </summary>
    Public Function UpdateRecord(ByVal entItem As TAXNAME) As Boolean
        Dim success As Boolean = False
        Try
            If OpenDatabase() Then

                _dbEngine.SelectTag(_taxName, "TAXAUTHOR")
                Dim key As String = _dbEngine.PadSearch(_taxAuthor, entItem.TAXAUTHOR)

                _retCode = _dbEngine.FindDatabase(_taxName, key)
                If _retCode = DbRoutines.RetCode.Success Then
                    If _dbEngine.LockTheRecord(_taxName) Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.UnlockTheRecord(_taxName)
                        If _retCode = DbRoutines.RetCode.Success Then
                            success = True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _taxName <> 0 Then CloseDatabase()
        End Try
        Return success
    End Function

#End Region


#Region "Open/Close Database.."
    ''' <summary>
    ''' Opens TAXNAME.DBF by appending it to _dataPath, then resolves both field pointers on the new
    ''' handle. A handle of 0 means the open failed, and the caller skips its work.
    ''' </summary>
    Private Function OpenDatabase() As Boolean
        _taxName = _dbEngine.OpenDatabase(_dataPath + "TAXNAME.DBF")
        If _taxName = 0 Then
            Return False
        End If
        Set_Field_Pointers()
        Return True
    End Function
    ''' <summary>
    ''' Zeroing the handle makes the Finally guards treat the table as closed after this call.
    ''' </summary>
    Private Sub CloseDatabase()
        If _taxName <> 0 Then
            _dbEngine.CloseDatabase(_taxName)
        End If
        _taxName = 0
    End Sub
#End Region

End Class
