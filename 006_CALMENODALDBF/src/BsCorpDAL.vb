' Reads and writes rows of the BSCORP.DBF table through a DbRoutines engine, mapping each row to a
' BSCORP entity. Every public method follows the same path: open the table, which stores the
' handle in _bsCorp and resolves the column pointers; select the CORPFILENO tag; search with a
' key; close the table in its Finally block. The key is the padded file number, then the trimmed
' upper-case flag, then the padded order. Reads go through Get_Field_Values and writes through
' Set_Field_Values, and both need the pointers set at open time. The instance holds one handle at
' a time, so calls must not nest while the table is open. The list-and-flag UpdateRecord shows
' errors in a message box, while every other public method rethrows them.
Imports System.Windows.Forms
Imports CALMENO.DAL.EDMX

Public Class BsCorpDAL
    ''' <summary>
    ''' Engine supplied by the caller; every handle, pointer, search and value passes through it.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Handle of the open table, 0 when closed; the Finally blocks test it so a failed open is not
    ''' closed.
    ''' </summary>
    Private _bsCorp As Integer = 0
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Last engine return code, compared with DbRoutines.RetCode.Success after each step.
    ''' </summary>
    Private _retCode As Short = 0
    ''' <summary>
    ''' Column pointers stay 0 until OpenDatabase runs Set_Field_Pointers. They are looked up
    ''' against the current handle, so they are refreshed on every open.
    ''' </summary>
    Private _corpFileNo As Integer = 0
    Private _corpFlag As Integer = 0
    Private _corpOrder As Integer = 0
    Private _corpName As Integer = 0
    Private _corpState As Integer = 0
    Private _corpSign1 As Integer = 0
    Private _corpTitle1 As Integer = 0
    Private _corpSubNm1 As Integer = 0
    Private _corpSign2 As Integer = 0
    Private _corpTitle2 As Integer = 0
    Private _corpSubNm2 As Integer = 0
    Private _corpSign3 As Integer = 0
    Private _corpTitle3 As Integer = 0
    Private _corpSubNm3 As Integer = 0
    ''' <summary>
    ''' The data path is joined directly to BSCORP.DBF, so a folder path needs its own trailing
    ''' separator.
    ''' </summary>
    Public Sub New(dataPath As String, dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub
    ''' <summary>
    ''' Returns a blank entity with every text column empty and CORPORDER 0. Get_Field_Values starts
    ''' from this template before overwriting each column from the current row.
    ''' </summary>
    Public Function Initialize_Field_Values() As BSCORP
        Return New BSCORP() With
                {.CORPFILENO = String.Empty,
                 .CORPFLAG = String.Empty,
                 .CORPORDER = 0,
                 .CORPNAME = String.Empty,
                 .CORPSTATE = String.Empty,
                 .CORPSIGN1 = String.Empty,
                 .CORPTITLE1 = String.Empty,
                 .CORPSUBNM1 = String.Empty,
                 .CORPSIGN2 = String.Empty,
                 .CORPTITLE2 = String.Empty,
                 .CORPSUBNM2 = String.Empty,
                 .CORPSIGN3 = String.Empty,
                 .CORPTITLE3 = String.Empty,
                 .CORPSUBNM3 = String.Empty
                }
    End Function
    ''' <summary>
    ''' Resolves each column name to a pointer for the current handle. It must run after a
    ''' successful open and before any read, write or PadSearch.
    ''' </summary>
    Private Sub Set_Field_Pointers()
        Try
            _corpFileNo = _dbEngine.GetFieldPointer(_bsCorp, "CORPFILENO")
            _corpFlag = _dbEngine.GetFieldPointer(_bsCorp, "CORPFLAG")
            _corpOrder = _dbEngine.GetFieldPointer(_bsCorp, "CORPORDER")
            _corpName = _dbEngine.GetFieldPointer(_bsCorp, "CORPNAME")
            _corpState = _dbEngine.GetFieldPointer(_bsCorp, "CORPSTATE")
            _corpSign1 = _dbEngine.GetFieldPointer(_bsCorp, "CORPSIGN1")
            _corpTitle1 = _dbEngine.GetFieldPointer(_bsCorp, "CORPTITLE1")
            _corpSubNm1 = _dbEngine.GetFieldPointer(_bsCorp, "CORPSUBNM1")
            _corpSign2 = _dbEngine.GetFieldPointer(_bsCorp, "CORPSIGN2")
            _corpTitle2 = _dbEngine.GetFieldPointer(_bsCorp, "CORPTITLE2")
            _corpSubNm2 = _dbEngine.GetFieldPointer(_bsCorp, "CORPSUBNM2")
            _corpSign3 = _dbEngine.GetFieldPointer(_bsCorp, "CORPSIGN3")
            _corpTitle3 = _dbEngine.GetFieldPointer(_bsCorp, "CORPTITLE3")
            _corpSubNm3 = _dbEngine.GetFieldPointer(_bsCorp, "CORPSUBNM3")
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Copies the row the table is positioned on into a new entity: CORPORDER is read as an
    ''' integer, CORPNAME as a memo and the rest as strings. Callers only use it after a successful
    ''' find.
    ''' </summary>
    Private Function Get_Field_Values() As BSCORP
        Dim entItem As BSCORP = Initialize_Field_Values()
        Try
            entItem.CORPFILENO = _dbEngine.GetFieldValue_String(_corpFileNo)
            entItem.CORPFLAG = _dbEngine.GetFieldValue_String(_corpFlag)
            entItem.CORPORDER = _dbEngine.GetFieldValue_Integer(_corpOrder)
            entItem.CORPNAME = _dbEngine.GetFieldValue_Memo(_corpName)
            entItem.CORPSTATE = _dbEngine.GetFieldValue_String(_corpState)
            entItem.CORPSIGN1 = _dbEngine.GetFieldValue_String(_corpSign1)
            entItem.CORPTITLE1 = _dbEngine.GetFieldValue_String(_corpTitle1)
            entItem.CORPSUBNM1 = _dbEngine.GetFieldValue_String(_corpSubNm1)
            entItem.CORPSIGN2 = _dbEngine.GetFieldValue_String(_corpSign2)
            entItem.CORPTITLE2 = _dbEngine.GetFieldValue_String(_corpTitle2)
            entItem.CORPSUBNM2 = _dbEngine.GetFieldValue_String(_corpSubNm2)
            entItem.CORPSIGN3 = _dbEngine.GetFieldValue_String(_corpSign3)
            entItem.CORPTITLE3 = _dbEngine.GetFieldValue_String(_corpTitle3)
            entItem.CORPSUBNM3 = _dbEngine.GetFieldValue_String(_corpSubNm3)
        Catch ex As Exception
            Throw
        End Try
        Return entItem
    End Function
    ''' <summary>
    ''' Writes the entity into the current row, which must be a started add or a locked record.
    ''' CORPFILENO comes from the fileNo argument, not the entity, and is written upper-cased only
    ''' when non-empty, so an empty file number leaves that column unwritten. CORPORDER is skipped
    ''' when it has no value, and CORPNAME is written as a memo.
    ''' </summary>
    Private Sub Set_Field_Values(entItem As BSCORP, fileNo As String)
        Try
            With entItem
                fileNo = fileNo.ToUpper
                If fileNo <> String.Empty Then
                    _dbEngine.SetFieldValue(_corpFileNo, fileNo.ToUpper)
                End If
                _dbEngine.SetFieldValue(_corpFlag, .CORPFLAG)
                If .CORPORDER.HasValue Then
                    _dbEngine.SetFieldValue(_corpOrder, .CORPORDER.Value)
                End If
                _dbEngine.SetFieldValue(_corpName, .CORPNAME, FieldType.Memo)
                _dbEngine.SetFieldValue(_corpState, .CORPSTATE)
                _dbEngine.SetFieldValue(_corpSign1, .CORPSIGN1)
                _dbEngine.SetFieldValue(_corpTitle1, .CORPTITLE1)
                _dbEngine.SetFieldValue(_corpSubNm1, .CORPSUBNM1)
                _dbEngine.SetFieldValue(_corpSign2, .CORPSIGN2)
                _dbEngine.SetFieldValue(_corpTitle2, .CORPTITLE2)
                _dbEngine.SetFieldValue(_corpSubNm2, .CORPSUBNM2)
                _dbEngine.SetFieldValue(_corpSign3, .CORPSIGN3)
                _dbEngine.SetFieldValue(_corpTitle3, .CORPTITLE3)
                _dbEngine.SetFieldValue(_corpSubNm3, .CORPSUBNM3)
            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Adds one row and returns True only when both AddRecordStart and AddRecordFinish succeed,
    ''' False if the table cannot be opened. A Nothing fileNo throws on ToUpper before the open.
    ''' </summary>
    Public Function AddRecord(entItem As BSCORP, fileNo As String) As Boolean
        Dim retFlag As Boolean = False
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() = True Then
                _retCode = _dbEngine.AddRecordStart(_bsCorp)
                If _retCode = DbRoutines.RetCode.Success Then
                    Set_Field_Values(entItem, fileNo.ToUpper)
                    _retCode = _dbEngine.AddRecordFinish(_bsCorp)
                    If _retCode = DbRoutines.RetCode.Success Then
                        retFlag = True
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            ' Closing only a non-zero handle skips the close when the open failed or never ran.
            If _bsCorp <> 0 Then
                CloseDatabase()
            End If
        End Try
        Return retFlag
    End Function
    ''' <summary>
    ''' Adds each entity in turn under the same file number, and a failed add does not stop the
    ''' loop. The result is True when at least one add succeeded, even if others failed, and False
    ''' for an empty list.
    ''' </summary>
    Public Function AddRecord(entItems As List(Of BSCORP), fileNo As String) As Boolean
        Dim retFlag As Boolean = False
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() = True Then
                For Each entItem As BSCORP In entItems
                    _retCode = _dbEngine.AddRecordStart(_bsCorp)
                    If _retCode = DbRoutines.RetCode.Success Then
                        Set_Field_Values(entItem, fileNo.ToUpper)
                        _retCode = _dbEngine.AddRecordFinish(_bsCorp)
                        If _retCode = DbRoutines.RetCode.Success Then
                            retFlag = True
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            Throw
        Finally
            If _bsCorp <> 0 Then
                CloseDatabase()
            End If
        End Try
        Return retFlag
    End Function
    ''' <summary>
    ''' Removes only the first row found by file number, flag and order. It returns the engine's
    ''' delete result, or False when nothing matches.
    ''' </summary>
    Public Function DeleteRecord(fileNo As String, flag As String, order As Integer) As Boolean
        Dim retFlag As Boolean = False
        Try
            If OpenDatabase() = True Then
                fileNo = fileNo.ToUpper
                _dbEngine.SelectTag(_bsCorp, "CORPFILENO")
                ' The file number and order are padded through PadSearch with their own column
                ' pointers, while the flag is only trimmed and upper-cased before being joined
                ' between them.
                Dim searchString As String = _dbEngine.PadSearch(_corpFileNo, fileNo) +
                                             flag.ToUpper.Trim +
                                             _dbEngine.PadSearch(_corpOrder, order)
                _retCode = _dbEngine.FindDatabase(_bsCorp, searchString)
                If _retCode = DbRoutines.RetCode.Success Then
                    retFlag = _dbEngine.DeleteRecord(_bsCorp)
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _bsCorp <> 0 Then
                CloseDatabase()
            End If
        End Try
        Return retFlag
    End Function
    Public Function DeleteRecord(fileNo As String, flag As String) As Boolean
        Dim retFlag As Boolean = False
        Try
            If OpenDatabase() = True Then
                fileNo = fileNo.ToUpper
                _dbEngine.SelectTag(_bsCorp, "CORPFILENO")
                Dim searchString As String = _dbEngine.PadSearch(_corpFileNo, fileNo) +
                                             flag.ToUpper.Trim
                _retCode = _dbEngine.FindDatabase(_bsCorp, searchString)
                ' Each pass searches afresh after a delete, so the loop ends when nothing matches
                ' or a delete fails.
                ' retFlag holds only the last delete's result and stays False when nothing
                ' matched.
                While _retCode = DbRoutines.RetCode.Success
                    retFlag = _dbEngine.DeleteRecord(_bsCorp)
                    If retFlag = False Then Exit While
                    _retCode = _dbEngine.FindDatabase(_bsCorp, searchString)
                End While
            End If
        Catch ex As Exception
            Throw
        Finally
            If _bsCorp <> 0 Then
                CloseDatabase()
            End If
        End Try
        Return retFlag
    End Function
    ''' <summary>
    ''' Same repeat-search delete loop keyed on the file number alone. It returns the last delete's
    ''' result, which is False when nothing matched or a delete failed.
    ''' </summary>
    Public Function DeleteRecord(fileNo As String) As Boolean
        Dim retFlag As Boolean = False
        Try
            If OpenDatabase() = True Then
                fileNo = fileNo.ToUpper
                _dbEngine.SelectTag(_bsCorp, "CORPFILENO")
                Dim searchString As String = _dbEngine.PadSearch(_corpFileNo, fileNo)
                _retCode = _dbEngine.FindDatabase(_bsCorp, searchString)
                While _retCode = DbRoutines.RetCode.Success
                    retFlag = _dbEngine.DeleteRecord(_bsCorp)
                    If retFlag = False Then Exit While
                    _retCode = _dbEngine.FindDatabase(_bsCorp, searchString)
                End While
            End If
        Catch ex As Exception
            Throw
        Finally
            If _bsCorp <> 0 Then
                CloseDatabase()
            End If
        End Try
        Return retFlag
    End Function
    ''' <summary>
    ''' Collects the row from FindDatabase, then each row from FindDatabaseNext with the same key.
    ''' It returns an empty list, not Nothing, when the table cannot be opened or nothing matches.
    ''' </summary>
    Public Function GetRecord(fileNo As String) As List(Of BSCORP)
        Dim entRecords As New List(Of BSCORP)
        Try
            If OpenDatabase() = True Then
                fileNo = fileNo.ToUpper
                _dbEngine.SelectTag(_bsCorp, "CORPFILENO")
                Dim searchString As String = _dbEngine.PadSearch(_corpFileNo, fileNo)
                _retCode = _dbEngine.FindDatabase(_bsCorp, searchString)

                While _retCode = DbRoutines.RetCode.Success
                    Dim entItem As BSCORP = Get_Field_Values()
                    If Not entItem Is Nothing Then _
                    entRecords.Add(entItem)
                    ' The same key is reused, so rows are gathered in the order the selected tag
                    ' yields them.
                    _retCode = _dbEngine.FindDatabaseNext(_bsCorp, searchString)
                End While
            End If
        Catch ex As Exception
            Throw
        Finally
            If _bsCorp <> 0 Then
                CloseDatabase()
            End If
        End Try
        Return entRecords
    End Function
    ''' <summary>
    ''' Same walk with the flag added to the key; the syncing UpdateRecord overload uses it to learn
    ''' which rows are already stored.
    ''' </summary>
    Public Function GetRecord(fileNo As String, flag As String) As List(Of BSCORP)
        Dim entRecords As New List(Of BSCORP)
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_bsCorp, "CORPFILENO")
                Dim searchString As String = _dbEngine.PadSearch(_corpFileNo, fileNo) +
                                             flag.ToUpper.Trim
                _retCode = _dbEngine.FindDatabase(_bsCorp, searchString)
                While _retCode = DbRoutines.RetCode.Success
                    Dim entItem As BSCORP = Get_Field_Values()
                    If Not entItem Is Nothing Then _
                    entRecords.Add(entItem)
                    _retCode = _dbEngine.FindDatabaseNext(_bsCorp, searchString)
                End While
            End If
        Catch ex As Exception
            Throw
        Finally
            If _bsCorp <> 0 Then
                CloseDatabase()
            End If
        End Try
        Return entRecords
    End Function
    ''' <summary>
    ''' Returns the single row found by the full key, or Nothing when no row matches or the table
    ''' cannot be opened.
    ''' </summary>
    Public Function GetRecord(fileNo As String, flag As String, order As Integer) As BSCORP
        Dim retRecord As BSCORP = Nothing
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_bsCorp, "CORPFILENO")
                Dim searchString As String = _dbEngine.PadSearch(_corpFileNo, fileNo) +
                                             flag.ToUpper.Trim +
                                             _dbEngine.PadSearch(_corpOrder, order)
                _retCode = _dbEngine.FindDatabase(_bsCorp, searchString)
                If _retCode = DbRoutines.RetCode.Success Then
                    retRecord = Get_Field_Values()
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _bsCorp <> 0 Then
                CloseDatabase()
            End If
        End Try
        Return retRecord
    End Function
    ''' <summary>
    ''' Upserts one entity. When no row matches the file number and the entity's flag and order, a
    ''' new row is added; otherwise the found row is locked, overwritten and unlocked. CORPFLAG must
    ''' not be Nothing and CORPORDER must have a value, or building the key throws. True means the
    ''' add finished or the unlock succeeded, and a failed lock gives False.
    ''' </summary>
    Public Function UpdateRecord(entItem As BSCORP, fileNo As String) As Boolean
        Dim retFlag As Boolean = False
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_bsCorp, "CORPFILENO")
                Dim searchString As String = _dbEngine.PadSearch(_corpFileNo, fileNo.ToUpper) +
                                             entItem.CORPFLAG.ToUpper.Trim +
                                             _dbEngine.PadSearch(_corpOrder, entItem.CORPORDER.Value)
                _retCode = _dbEngine.FindDatabase(_bsCorp, searchString)
                If _retCode <> DbRoutines.RetCode.Success Then
                    _retCode = _dbEngine.AddRecordStart(_bsCorp)
                    If _retCode = DbRoutines.RetCode.Success Then
                        Set_Field_Values(entItem, fileNo)
                        _retCode = _dbEngine.AddRecordFinish(_bsCorp)
                        If _retCode = DbRoutines.RetCode.Success Then
                            retFlag = True
                        End If
                    End If
                Else
                    If _dbEngine.LockTheRecord(_bsCorp) = True Then
                        Set_Field_Values(entItem, fileNo)
                        _retCode = _dbEngine.UnlockTheRecord(_bsCorp)
                        If _retCode = DbRoutines.RetCode.Success Then
                            retFlag = True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _bsCorp <> 0 Then
                CloseDatabase()
            End If
        End Try
        Return retFlag
    End Function
    ''' <summary>
    ''' Runs the same upsert for each entity against one open table, selecting the tag once. The
    ''' result is True if any entity was added or updated, even when others failed.
    ''' </summary>
    Public Function UpdateRecord(entItems As List(Of BSCORP), fileNo As String) As Boolean
        Dim retFlag As Boolean = False
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_bsCorp, "CORPFILENO")
                For Each entItem As BSCORP In entItems
                    Dim searchString As String = _dbEngine.PadSearch(_corpFileNo, fileNo.ToUpper) +
                                                 entItem.CORPFLAG.ToUpper.Trim +
                                                 _dbEngine.PadSearch(_corpOrder, entItem.CORPORDER.Value)
                    _retCode = _dbEngine.FindDatabase(_bsCorp, searchString)
                    If _retCode <> DbRoutines.RetCode.Success Then
                        _retCode = _dbEngine.AddRecordStart(_bsCorp)
                        If _retCode = DbRoutines.RetCode.Success Then
                            Set_Field_Values(entItem, fileNo)
                            _retCode = _dbEngine.AddRecordFinish(_bsCorp)
                            If _retCode = DbRoutines.RetCode.Success Then
                                retFlag = True
                            End If
                        End If
                    Else
                        If _dbEngine.LockTheRecord(_bsCorp) = True Then
                            Set_Field_Values(entItem, fileNo)
                            _retCode = _dbEngine.UnlockTheRecord(_bsCorp)
                            If _retCode = DbRoutines.RetCode.Success Then
                                retFlag = True
                            End If
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            Throw
        Finally
            If _bsCorp <> 0 Then
                CloseDatabase()
            End If
        End Try
        Return retFlag
    End Function
    ''' <summary>
    ''' Makes the rows stored under fileNo and corpFlag match entItems by position: existing rows
    ''' are read first, then overwritten in turn, with surplus rows deleted or extra items added.
    ''' Rows are found by the existing row's order, but Set_Field_Values writes the item's own flag
    ''' and order, so a rewritten row can end up under a different key.
    ''' </summary>
    Public Function UpdateRecord(entItems As List(Of BSCORP), fileNo As String, corpFlag As String) As Boolean
        Dim retFlag As Boolean = False
        Try
            fileNo = fileNo.ToUpper
            corpFlag = corpFlag.ToUpper.Trim
            ' Read before OpenDatabase because GetRecord opens and closes the same handle itself;
            ' calling it while the table is open would leave _bsCorp at 0 for the rest of this
            ' method.
            Dim capCorps As List(Of BSCORP) = GetRecord(fileNo, corpFlag)

            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_bsCorp, "CORPFILENO")

                ' Cases are tested top down, so an empty list always deletes, even when nothing is
                ' stored, and equal counts fall to Case Else.
                Select Case entItems.Count
                    Case 0 '' Delete
                        Dim searchString As String = _dbEngine.PadSearch(_corpFileNo, fileNo) +
                                                     corpFlag
                        _retCode = _dbEngine.FindDatabase(_bsCorp, searchString)
                        While _retCode = DbRoutines.RetCode.Success
                            retFlag = _dbEngine.DeleteRecord(_bsCorp)
                            If retFlag = False Then Exit While
                            _retCode = _dbEngine.FindDatabase(_bsCorp, searchString)
                        End While
                        ' Reported as success whatever the deletes returned, including when no row
                        ' matched.
                        retFlag = True

                    ' Example: 3 stored rows and 2 items. ctr 3 deletes the row of capCorps(2),
                    ' ctr 2 overwrites the capCorps(1) row with entItems(1), and ctr 1 overwrites
                    ' the capCorps(0) row with entItems(0).
                    Case Is < capCorps.Count ''Delete Excess 
                        For ctr As Integer = capCorps.Count To 1 Step -1
                            Dim searchString As String = _dbEngine.PadSearch(_corpFileNo, fileNo) +
                                                         corpFlag +
                                                         _dbEngine.PadSearch(_corpOrder, capCorps(ctr - 1).CORPORDER.Value)
                            _retCode = _dbEngine.FindDatabase(_bsCorp, searchString)
                            If _retCode = DbRoutines.RetCode.Success Then
                                If ctr <= entItems.Count Then
                                    ' A row whose lock fails stays unchanged, and the method still
                                    ' reports success.
                                    If _dbEngine.LockTheRecord(_bsCorp) = True Then
                                        Set_Field_Values(entItems(ctr - 1), fileNo)
                                        _retCode = _dbEngine.UnlockTheRecord(_bsCorp)
                                    End If
                                Else
                                    retFlag = _dbEngine.DeleteRecord(_bsCorp)
                                End If
                            End If
                        Next
                        retFlag = True
                    Case Else
                        ' Example: 2 stored rows and 4 items. ctr 1 and 2 overwrite the rows found
                        ' through capCorps(0) and capCorps(1), then ctr 3 and 4 add new rows from
                        ' entItems(2) and entItems(3). With equal counts it only overwrites.
                        For ctr As Integer = 1 To entItems.Count
                            If ctr <= capCorps.Count Then
                                Dim searchString As String = _dbEngine.PadSearch(_corpFileNo, fileNo) +
                                                             corpFlag +
                                                             _dbEngine.PadSearch(_corpOrder, capCorps(ctr - 1).CORPORDER.Value)
                                _retCode = _dbEngine.FindDatabase(_bsCorp, searchString)
                                If _retCode = DbRoutines.RetCode.Success Then
                                    If _dbEngine.LockTheRecord(_bsCorp) = True Then
                                        Set_Field_Values(entItems(ctr - 1), fileNo)
                                        _retCode = _dbEngine.UnlockTheRecord(_bsCorp)
                                    End If
                                End If
                            Else
                                _retCode = _dbEngine.AddRecordStart(_bsCorp)
                                If _retCode = DbRoutines.RetCode.Success Then
                                    Set_Field_Values(entItems(ctr - 1), fileNo)
                                    _retCode = _dbEngine.AddRecordFinish(_bsCorp)
                                End If
                            End If
                        Next
                        ' Set regardless of individual lock, unlock or add results.
                        retFlag = True
                End Select
            End If
        Catch ex As Exception
            ' Errors here, including from the initial GetRecord or a missing CORPORDER, are shown
            ' to the user and not rethrown. The method then returns whatever retFlag held at that
            ' moment.
            MessageBox.Show(ex.Message.ToString())
        Finally
            If _bsCorp <> 0 Then
                CloseDatabase()
            End If
        End Try
        Return retFlag
    End Function
    ''' <summary>
    ''' Opens BSCORP.DBF from the data path. A zero handle means failure and returns False without
    ''' resolving the pointers.
    ''' </summary>
    Private Function OpenDatabase() As Boolean
        _bsCorp = _dbEngine.OpenDatabase(_dataPath + "BSCORP.DBF")
        If _bsCorp = 0 Then
            Return False
        End If
        Set_Field_Pointers()
        Return True
    End Function
    ''' <summary>
    ''' Zeroing the handle makes the Finally checks skip a second close.
    ''' </summary>
    Private Sub CloseDatabase()
        If _bsCorp <> 0 Then _dbEngine.CloseDatabase(_bsCorp)
        _bsCorp = 0
    End Sub
End Class
