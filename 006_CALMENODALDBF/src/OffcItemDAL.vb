' Reads, writes and deletes office item records in the OFFCITEM.DBF table through the DbRoutines
' engine handed to the constructor. Every public method follows the same sequence: open the table,
' select the ITEMFILENO index tag, build a padded seek key, find the record, act on it, and close
' the table in a Finally block. Opening the table also refreshes the field pointers that the
' private read and write helpers use. The open handle and the last return code live in instance
' fields, so one instance should serve one call at a time.
Imports CALMENO.DAL.EDMX.Models
Imports System.Collections.Generic
Imports System.Linq

Public Class OffcItemDAL
#Region "Declarations"
    ''' <summary>
    ''' Engine that owns the table and its record buffer; every read, write, seek and skip goes
    ''' through it.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle returned by OpenDatabase; zero means the table is not open, and the Finally
    ''' blocks and CloseDatabase test for that.
    ''' </summary>
    Private _offcItem As Integer = 0
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Status of the last engine call, compared against DbRoutines.RetCode.Success after each find,
    ''' skip, add or unlock.
    ''' </summary>
    Private _retCode As Short = 0

    'Fields
    Private _itemDate As Integer = 0
    Private _itemTime As Integer = 0
    Private _itemSeqn As Integer = 0
    Private _itemDesc As Integer = 0
    Private _itemStaff As Integer = 0
    Private _itemEvent As Integer = 0
    Private _itemFileNo As Integer = 0

#End Region
#Region "Constructors"
    Public Sub New(dataPath As String, dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub
#End Region
#Region "Private Methods"
    ''' <summary>
    ''' Default values for a fresh entity; ItemTime and ItemSeqn start at -1 so a value never read
    ''' can be told apart from a stored zero.
    ''' </summary>
    Private Function Initialize_Field_Values() As OffcItem
        Return New OffcItem With {
            .ItemDate = Date.MinValue,
            .ItemTime = -1,
            .ItemSeqn = -1,
            .ItemDesc = String.Empty,
            .ItemStaff = 0,
            .ItemEvent = 0,
            .ItemFileNo = String.Empty
        }
    End Function
    Private Sub Set_Field_Pointers()
        Try
            ' Looks up each field by its column name in the current handle; the pointers are only
            ' valid for as long as that handle stays open.
            _itemDate = _dbEngine.GetFieldPointer(_offcItem, "ITEMDATE")
            _itemTime = _dbEngine.GetFieldPointer(_offcItem, "ITEMTIME")
            _itemSeqn = _dbEngine.GetFieldPointer(_offcItem, "ITEMSEQN")
            _itemDesc = _dbEngine.GetFieldPointer(_offcItem, "ITEMDESC")
            _itemStaff = _dbEngine.GetFieldPointer(_offcItem, "ITEMSTAFF")
            _itemEvent = _dbEngine.GetFieldPointer(_offcItem, "ITEMEVENT")
            _itemFileNo = _dbEngine.GetFieldPointer(_offcItem, "ITEMFILENO")
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Reads the current record buffer, so it must be called after a successful FindDatabase or
    ''' SkipDatabase has positioned the table.
    ''' </summary>
    Private Function Get_Field_Values() As OffcItem
        Dim entItem As OffcItem = Initialize_Field_Values()
        Try
            Dim _strDate As String = _dbEngine.GetFieldValue_Date(_itemDate)
            ' An empty date string leaves ItemDate at Date.MinValue instead of failing in
            ' Date.Parse.
            If _strDate <> String.Empty Then
                entItem.ItemDate = Date.Parse(_strDate, Globalization.CultureInfo.InvariantCulture)
            End If
            entItem.ItemTime = _dbEngine.GetFieldValue_Integer(_itemTime)
            entItem.ItemSeqn = _dbEngine.GetFieldValue_Integer(_itemSeqn)
            entItem.ItemDesc = _dbEngine.GetFieldValue_String(_itemDesc)
            entItem.ItemStaff = _dbEngine.GetFieldValue_Integer(_itemStaff)
            entItem.ItemEvent = _dbEngine.GetFieldValue_Integer(_itemEvent)
            entItem.ItemFileNo = _dbEngine.GetFieldValue_String(_itemFileNo)
        Catch ex As Exception
            Throw
        End Try
        Return entItem
    End Function
    ''' <summary>
    ''' Fills the current record buffer from the entity; the caller must first position the table on
    ''' a record or start an add. The return value is always 0.
    ''' </summary>
    Private Function Set_Field_Values(entOffcItem As OffcItem) As Integer
        Try
            With entOffcItem
                ' Nullable date, time and sequence are written only when they have a value, so on
                ' an update a Nothing leaves the stored field as it was.
                If (.ItemDate.HasValue) Then
                    ' Dates are written as MM/dd/yyyy text, for example 03/07/2024 for 7 March
                    ' 2024.
                    _dbEngine.SetFieldValue(_itemDate, .ItemDate.Value.ToString("MM/dd/yyyy"), FieldType.Dates)
                End If
                If (.ItemTime.HasValue) Then
                    _dbEngine.SetFieldValue(_itemTime, CLng(.ItemTime.Value))
                End If
                If (.ItemSeqn.HasValue) Then
                    _dbEngine.SetFieldValue(_itemSeqn, .ItemSeqn.Value)
                End If
                _dbEngine.SetFieldValue(_itemStaff, .ItemStaff)
                _dbEngine.SetFieldValue(_itemEvent, .ItemEvent)
                _dbEngine.SetFieldValue(_itemDesc, .ItemDesc, False)
                _dbEngine.SetFieldValue(_itemFileNo, .ItemFileNo, False)
            End With
        Catch ex As Exception
            Throw ex
        End Try
        Return 0
    End Function
#End Region
#Region "Public Methods"
    ''' <summary>
    ''' If no record matches, this returns an empty New OffcItem rather than Nothing, unlike the
    ''' overload that also takes an event ID.
    ''' </summary>
    Public Function GetRecord(fileNo As String) As OffcItem
        Dim entItem As New OffcItem
        Try
            If (OpenDatabase() = True) Then
                'Set database INDEX to FILENO
                _dbEngine.SelectTag(_offcItem, "ITEMFILENO")
                'Search database by FILENO
                Dim seekStr As String = _dbEngine.PadSearch(_itemFileNo, fileNo)
                ' The seek key is the file number padded to the field's width, so a shorter file
                ' number still matches the stored value.
                _retCode = _dbEngine.FindDatabase(_offcItem, seekStr)
                If (_retCode = DbRoutines.RetCode.Success) Then
                    entItem = Get_Field_Values()
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If (Not _offcItem = 0) Then
                CloseDatabase()
            End If
        End Try
        Return entItem
    End Function
    ''' <summary>
    ''' Returns the highest ItemSeqn among the records for fileNo, or 0 when none are found. For
    ''' example, records with sequences 1, 3 and 2 give 3.
    ''' </summary>
    Public Function GetLastSequence(fileNo As String) As Integer
        Dim entItems As New List(Of OffcItem)
        Try
            If (OpenDatabase() = True) Then
                'Set database INDEX to FILENO
                _dbEngine.SelectTag(_offcItem, "ITEMFILENO")
                'Search database by FILENO
                Dim seekStr As String = _dbEngine.PadSearch(_itemFileNo, fileNo)
                _retCode = _dbEngine.FindDatabase(_offcItem, seekStr)
                ' Starting at the first match, records are collected while SkipDatabase keeps
                ' returning 0 and the record still belongs to this file.
                While _retCode = DbRoutines.RetCode.Success
                    Dim entItem As OffcItem = Get_Field_Values()
                    ' Skipping along the ITEMFILENO tag can move onto another file's record, so
                    ' the stored file number is padded again and compared with the seek key to end
                    ' the walk.
                    If _dbEngine.PadSearch(_itemFileNo, entItem.ItemFileNo) <> seekStr Then
                        Exit While
                    End If
                    If Not entItem Is Nothing Then
                        entItems.Add(entItem)
                    End If
                    'Get next record
                    _retCode = _dbEngine.SkipDatabase(_offcItem)
                End While
            End If
            If entItems.Count > 0 Then
                Return entItems.Max(Function(i) i.ItemSeqn).Value
            End If
            Return 0
        Catch ex As Exception
            Throw
        Finally
            If (Not _offcItem = 0) Then
                CloseDatabase()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Returns Nothing when there is no match on file number plus event.
    ''' </summary>
    Public Function GetRecord(fileNo As String, eventID As Integer) As OffcItem
        Dim entItem As OffcItem = Nothing
        Try
            If (OpenDatabase() = True) Then
                'Set database INDEX to FILENO
                _dbEngine.SelectTag(_offcItem, "ITEMFILENO")
                'Search database by FILENO
                Dim seekStr As String = _dbEngine.PadSearch(_itemFileNo, fileNo) & _dbEngine.PadSearch(_itemEvent, eventID)
                _retCode = _dbEngine.FindDatabase(_offcItem, seekStr)
                If (_retCode = DbRoutines.RetCode.Success) Then
                    entItem = Get_Field_Values()
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If (Not _offcItem = 0) Then
                CloseDatabase()
            End If
        End Try
        Return entItem
    End Function
    Public Function DeleteRecord(fileNo As String) As Boolean
        ' The function-name variable stays False if the table fails to open or no record is found.
        DeleteRecord = False
        Try
            If OpenDatabase() Then
                'Set database INDEX to FILENO
                _dbEngine.SelectTag(_offcItem, "ITEMFILENO")
                'Search database by FILENO
                Dim seekStr As String = _dbEngine.PadSearch(_itemFileNo, fileNo)
                ' Only the first record matching the file number is deleted; any others for the
                ' same file remain.
                _retCode = _dbEngine.FindDatabase(_offcItem, seekStr)
                If (_retCode = DbRoutines.RetCode.Success) Then
                    'Delete record if found
                    DeleteRecord = _dbEngine.DeleteRecord(_offcItem)
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If (Not _offcItem = 0) Then
                CloseDatabase()
            End If
        End Try
    End Function
    Public Function DeleteRecord(fileNo As String, itemEvent As Integer) As Boolean
        DeleteRecord = False
        Try
            If (OpenDatabase() = True) Then
                ' The file number is upper-cased before the key is built here and in
                ' AddupdateRecord, but GetRecord and GetLastSequence search with the case they are
                ' given.
                fileNo = fileNo.ToUpper
                'Set database INDEX to FILENO
                _dbEngine.SelectTag(_offcItem, "ITEMFILENO")
                'Search database by FILENO, EVENT
                Dim seekStr As String = _dbEngine.PadSearch(_itemFileNo, fileNo) &
                 _dbEngine.PadSearch(_itemEvent, itemEvent)
                _retCode = _dbEngine.FindDatabase(_offcItem, seekStr)
                If (_retCode = DbRoutines.RetCode.Success) Then
                    'Delete record if found
                    DeleteRecord = _dbEngine.DeleteRecord(_offcItem)
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If (Not _offcItem = 0) Then
                CloseDatabase()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Updates the record matching file number plus event if one exists, otherwise appends a new
    ''' one, and returns True only if the final engine step succeeds.
    ''' </summary>
    Public Function AddupdateRecord(fileNo As String, entItem As OffcItem) As Boolean
        AddupdateRecord = False
        Try
            If (OpenDatabase() = True) Then
                fileNo = fileNo.ToUpper
                'Set database INDEX to FILENO
                _dbEngine.SelectTag(_offcItem, "ITEMFILENO")
                'Search database by FILENO, EVENT
                Dim seekStr As String = _dbEngine.PadSearch(_itemFileNo, fileNo) &
                 _dbEngine.PadSearch(_itemEvent, entItem.ItemEvent)
                _retCode = _dbEngine.FindDatabase(_offcItem, seekStr)
                If _retCode = DbRoutines.RetCode.Success Then
                    'Update existing
                    Set_Field_Values(entItem)
                    _retCode = _dbEngine.UnlockTheRecord(_offcItem)
                    If _retCode = DbRoutines.RetCode.Success Then
                        AddupdateRecord = True
                    End If
                Else
                    'Add new record
                    _retCode = _dbEngine.AddRecordStart(_offcItem)
                    If _retCode = DbRoutines.RetCode.Success Then
                        ' The caller's entity is changed here, so its ItemFileNo holds the
                        ' upper-cased file number after a successful add.
                        entItem.ItemFileNo = fileNo
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.AddRecordFinish(_offcItem)
                        If _retCode = DbRoutines.RetCode.Success Then
                            AddupdateRecord = True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If (Not _offcItem = 0) Then
                CloseDatabase()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Reports type, length and decimals for ITEMDESC or ITEMFILENO only, matched
    ''' case-insensitively. Any other name leaves the ByRef arguments unchanged.
    ''' </summary>
    Public Sub GetFieldProperties(propertyName As String, ByRef fieldType As String, ByRef fieldLength As Integer, ByRef fieldDecimals As Integer)
        Try
            If OpenDatabase() Then
                Select Case propertyName.ToLower
                    Case "itemdesc"
                        _dbEngine.GetFieldPropertiesByPointer(_itemDesc, fieldType, fieldLength, fieldDecimals)
                    Case "itemfileno"
                        _dbEngine.GetFieldPropertiesByPointer(_itemFileNo, fieldType, fieldLength, fieldDecimals)
                End Select
            End If
        Finally
            If (Not _offcItem = 0) Then
                CloseDatabase()
            End If
        End Try
    End Sub
    Private Function OpenDatabase() As Boolean
        'Open OffcItem database
        _offcItem = _dbEngine.OpenDatabase(_dataPath & "OFFCITEM.DBF")
        If (_offcItem = 0) Then
            Return False
        End If
        ' Field pointers are loaded only after a nonzero handle, since they are looked up against
        ' that handle.
        Set_Field_Pointers()
        Return True
    End Function
    Private Sub CloseDatabase()
        If (Not _offcItem = 0) Then
            _dbEngine.CloseDatabase(_offcItem)
        End If
        ' Resetting to zero lets later Finally guards and the next OpenDatabase see the table as
        ' closed.
        _offcItem = 0
    End Sub
#End Region
End Class
