' Opens OUTSALES.DBF through a shared DbRoutines engine, looks up the integer field pointers the
' engine needs, and maps the current record to and from an OUTSALE entity. The table handle in
' _outsales and the pointer fields are state shared by every method. OpenDatabase must run first
' so that Set_Field_Pointers fills the pointers against the new handle, and CloseDatabase resets
' the handle to 0 afterwards. DeleteRecord follows this open, search, act, close pattern to remove
' every record that matches a file number and property id.
Imports System.Windows.Forms
Imports CALMENO.DAL.EDMX

Public Class OutSalesDAL

#Region "Variables"
    ''' <summary>
    ''' Engine supplied by the caller; every table call in this class goes through it.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Handle returned by the engine's OpenDatabase; 0 means the table is not open.
    ''' </summary>
    Private _outsales As Integer = 0
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Last engine return code; the loops compare it with DbRoutines.RetCode.Success.
    ''' </summary>
    Private _retCode As Short = 0
#End Region

#Region "Constructors"
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub
#End Region

#Region "Field Pointers"
    ''' <summary>
    ''' Pointers are valid only for the handle that was open when Set_Field_Pointers ran, and they
    ''' are looked up again on every open.
    ''' </summary>
    Private _fileNo As Int32 = 0
    Private _propID As Int32 = 0
    Private _identify As Int32 = 0
    Private _TGrantee As Int32 = 0
    Private _grantor As Int32 = 0
    Private _instrDate As Int32 = 0
    Private _recDate As Int32 = 0
    Private _bookPage As Int32 = 0
    Private _otherInfo As Int32 = 0
    Private _page As Int32 = 0
#End Region

#Region "Methods"

    ''' <summary>
    ''' Produces an entity whose text fields start as empty strings rather than Nothing.
    ''' </summary>
    Private Function Initialize_Field_Values() As OUTSALE
        Return New OUTSALE() With {.TBOOKPAGE = String.Empty,
                                    .TGRANTEE = String.Empty,
                                    .TGRANTOR = String.Empty,
                                    .TIDENTIFY = String.Empty,
                                    .TINSTRDATE = String.Empty,
                                    .TOTHERINFO = String.Empty,
                                    .TPAGE = String.Empty,
                                    .TPROPID = String.Empty,
                                    .TRECDATE = String.Empty
                                    }
    End Function

    ''' <summary>
    ''' Each column name is looked up on the current _outsales handle, so this must follow a
    ''' successful OpenDatabase; any failure propagates to the caller.
    ''' </summary>
    Private Sub Set_Field_Pointers()

        Try
            _fileNo = _dbEngine.GetFieldPointer(_outsales, "TFILENO")
            _propID = _dbEngine.GetFieldPointer(_outsales, "TPROPID")
            _identify = _dbEngine.GetFieldPointer(_outsales, "TIDENTIFY")
            _TGrantee = _dbEngine.GetFieldPointer(_outsales, "TGRANTEE")
            _grantor = _dbEngine.GetFieldPointer(_outsales, "TGRANTOR")
            _instrDate = _dbEngine.GetFieldPointer(_outsales, "TINSTRDATE")
            _recDate = _dbEngine.GetFieldPointer(_outsales, "TRECDATE")
            _bookPage = _dbEngine.GetFieldPointer(_outsales, "TBOOKPAGE")
            _otherInfo = _dbEngine.GetFieldPointer(_outsales, "TOTHERINFO")
            _page = _dbEngine.GetFieldPointer(_outsales, "TPAGE")

        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Reads whichever record the engine's cursor is on, using the pointers set at open, and
    ''' rethrows any read error.
    ''' </summary>
    Private Function Get_Field_Values() As OUTSALE
        Dim entItem = Initialize_Field_Values()
        Try
            With entItem
                .TBOOKPAGE = _dbEngine.GetFieldValue_String(_bookPage)
                .TGRANTEE = _dbEngine.GetFieldValue_String(_TGrantee)
                .TGRANTOR = _dbEngine.GetFieldValue_String(_grantor)
                .TIDENTIFY = _dbEngine.GetFieldValue_String(_identify)
                .TINSTRDATE = _dbEngine.GetFieldValue_String(_instrDate)
                .TOTHERINFO = _dbEngine.GetFieldValue_String(_otherInfo)
                .TPAGE = _dbEngine.GetFieldValue_String(_page)
                .TPROPID = _dbEngine.GetFieldValue_String(_propID)
                .TRECDATE = _dbEngine.GetFieldValue_String(_recDate)
            End With
        Catch ex As Exception
            Throw
        End Try

        Return entItem

    End Function

    ''' <summary>
    ''' Writes the entity into the current record, tagging the two date fields as Dates and the rest
    ''' as Character.
    ''' </summary>
    Private Sub Set_Field_Values(ByVal entItem As OutSale)

        Try
            With entItem
                _dbEngine.SetFieldValue(_propID, .TPROPID.Value, FieldType.Character)
                _dbEngine.SetFieldValue(_identify, .TIDENTIFY.Value, FieldType.Character)
                _dbEngine.SetFieldValue(_TGrantee, .TGRANTEE, FieldType.Character)
                _dbEngine.SetFieldValue(_grantor, .TGRANTOR, FieldType.Character)
                _dbEngine.SetFieldValue(_instrDate, .TINSTRDATE.Value, FieldType.Dates)
                _dbEngine.SetFieldValue(_recDate, .TRECDATE.Value, FieldType.Dates)
                _dbEngine.SetFieldValue(_bookPage, .TBOOKPAGE, FieldType.Character)
                _dbEngine.SetFieldValue(_otherInfo, .TOTHERINFO, FieldType.Character)
                _dbEngine.SetFieldValue(_page, .TPAGE, FieldType.Character)

            End With
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Returns the result of the last DeleteRecord call only, so if three records match and the
    ''' third delete fails the result is False; it is also False when the open fails or nothing
    ''' matches.
    ''' </summary>
    Public Function DeleteRecord(fileNo As String, Propident As Integer) As Boolean
        Dim _retBool As Boolean = False
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_outsales, "TPROPDT")
                ' Each part is padded by the engine against its own field pointer, and the two are
                ' joined into one search string for the TPROPDT tag.
                Dim searchString = _dbEngine.PadSearch(_fileNo, fileNo) & _dbEngine.PadSearch(_propID, Propident)
                _retCode = _dbEngine.FindDatabase(_outsales, searchString)
                While _retCode = DbRoutines.RetCode.Success
                    _retBool = _dbEngine.DeleteRecord(_outsales)
                    ' The same search string is reused so the loop walks every further match.
                    _retCode = _dbEngine.FindDatabaseNext(_outsales, searchString)
                End While
            End If
        Catch ex As Exception
            Throw
        Finally

            ' The handle is nonzero only after a successful open, so the close runs only then,
            ' including when an exception is rethrown.
            If _outsales Then CloseDatabase()
        End Try
        Return _retBool
    End Function

    Private Function OpenDatabase() As Boolean

        ' The path is joined by plain concatenation, so _dataPath must already end with a
        ' directory separator.
        _outsales = _dbEngine.OpenDatabase(_dataPath & "OUTSALES.DBF")
        If _outsales = 0 Then
            Return False
        End If
        Set_Field_Pointers()

        Return True

    End Function

    Private Sub CloseDatabase()
        If _outsales Then
            _dbEngine.CloseDatabase(_outsales)
        End If
        ' Assigning Nothing to an Integer stores 0, which makes later If _outsales tests False.
        _outsales = Nothing

    End Sub

#End Region

End Class
