' Reads paragraph records from PARAGRAPHS.DBF through a shared DbRoutines engine and returns them
' as PARAGRAPH entities. Each public GetRecord opens the table, which also looks up the field
' pointers. It then walks records through an index tag, converts each current record with
' Get_Field_Values, and closes the table in Finally. The overload with no arguments returns every
' record in TYPE tag order. The other uses the TYPENAME tag to return only the records whose TYPE
' matches.
#Region "Imports Statements"
Imports CALMENO.DAL.EDMX
#End Region

Public Class ParagraphsDAL

#Region "Variables"
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle from OpenDatabase; 0 when closed.
    ''' </summary>
    Private _paragraphs As Integer = 0
    Private _dataPath As String = String.Empty
    Private _retCode As Short = 0
    ''' <summary>
    ''' These hold field pointers, not field values, and are refreshed on every open.
    ''' </summary>
    Private _id As Integer = 0
    Private _name As Integer = 0
    Private _type As Integer = 0
    Private _preamble As Integer = 0
    Private _text As Integer = 0
    Private _sequence As Integer = 0

#End Region

#Region "Constructors"
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub
#End Region

#Region "Methods"

    ''' <summary>
    ''' PARAGRAPHSID is never read from the file, so it stays 0 in every item returned.
    ''' </summary>
    Private Function Initialize_Field_Values() As PARAGRAPH
        Return New PARAGRAPH() With {.ID = New Long?(0),
                                     .NAME = String.Empty,
                                     .PARAGRAPHSID = 0,
                                     .PREAMBLE = String.Empty,
                                     .SEQUENCE = New Long?(0),
                                     .TEXT = String.Empty,
                                     .TYPE = String.Empty
                                     }
    End Function


    ''' <summary>
    ''' Must run after OpenDatabase has set _paragraphs; lookup errors propagate.
    ''' </summary>
    Private Sub Set_Field_Pointers()

        Try
            _id = _dbEngine.GetFieldPointer(_paragraphs, "ID")
            _name = _dbEngine.GetFieldPointer(_paragraphs, "NAME")
            _preamble = _dbEngine.GetFieldPointer(_paragraphs, "PREAMBLE")
            _sequence = _dbEngine.GetFieldPointer(_paragraphs, "SEQUENCE")
            _text = _dbEngine.GetFieldPointer(_paragraphs, "TEXT")
            _type = _dbEngine.GetFieldPointer(_paragraphs, "TYPE")

        Catch ex As Exception
            Throw
        End Try


    End Sub

    ''' <summary>
    ''' ID is read as an integer, SEQUENCE as a double and TEXT from a memo field. An error is shown
    ''' in a message box and the partly filled item is still returned, so this method always returns
    ''' an object.
    ''' </summary>
    Private Function Get_Field_Values() As PARAGRAPH

        Dim paragraphItem = Initialize_Field_Values()
        Try
            With paragraphItem
                .ID = _dbEngine.GetFieldValue_Integer(_id)
                .NAME = _dbEngine.GetFieldValue_String(_name)
                .PREAMBLE = _dbEngine.GetFieldValue_String(_preamble)
                .SEQUENCE = _dbEngine.GetFieldValue_Double(_sequence)
                .TEXT = _dbEngine.GetFieldValue_Memo(_text)
                .TYPE = _dbEngine.GetFieldValue_String(_type)

            End With
        Catch ex As Exception
            MsgBox(If(ex.InnerException, ex).ToString)
        End Try

        Return paragraphItem

    End Function

    ''' <summary>
    ''' TopDatabase moves to the first record in TYPE order, and SkipDatabase advances until it
    ''' returns anything but Success.
    ''' </summary>
    Public Function GetRecord() As List(Of PARAGRAPH)
        Dim allParagraphs = New List(Of PARAGRAPH)
        Try
            ' A Return inside Try still runs Finally, so the close is attempted with a 0 handle
            ' and only resets it.
            If Not OpenDataBase() Then
                Return allParagraphs
            End If
            _dbEngine.SelectTag(_paragraphs, "TYPE")
            _retCode = _dbEngine.TopDatabase(_paragraphs)
            While _retCode = DbRoutines.RetCode.Success
                Dim thisParagraph = Get_Field_Values()

                If thisParagraph IsNot Nothing Then
                    allParagraphs.Add(thisParagraph)

                End If
                _retCode = _dbEngine.SkipDatabase(_paragraphs)
            End While
        Catch ex As Exception
            Throw
        Finally
            CloseDatabase()
        End Try
        Return allParagraphs
    End Function

    ''' <summary>
    ''' Builds the search string by padding Type against the TYPE field pointer. FindDatabaseNext
    ''' with that same string collects each further match, so the list holds every matching record.
    ''' </summary>
    Public Function GetRecord(Type As String) As List(Of PARAGRAPH)
        Dim paragraphList = New List(Of PARAGRAPH)
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_paragraphs, "TYPENAME")

                Dim searchValue = _dbEngine.PadSearch(_type, Type)
                _retCode = _dbEngine.FindDatabase(_paragraphs, searchValue)
                While _retCode = DbRoutines.RetCode.Success
                    Dim thisParagraph = Get_Field_Values()
                    If thisParagraph IsNot Nothing Then
                        paragraphList.Add(thisParagraph)
                    End If
                    _retCode = _dbEngine.FindDatabaseNext(_paragraphs, searchValue)
                End While
            End If
        Catch ex As Exception
            Throw
        Finally
            CloseDatabase()
        End Try
        Return paragraphList
    End Function

    Private Function OpenDatabase() As Boolean
        ' Plain concatenation, so _dataPath needs a trailing separator.
        _paragraphs = _dbEngine.OpenDatabase(_dataPath & "PARAGRAPHS.DBF")
        If _paragraphs = 0 Then
            Return False
        End If
        Set_Field_Pointers()
        Return True
    End Function

    Private Sub CloseDatabase()
        ' A nonzero handle means the table is open; assigning Nothing then sets it back to 0.
        If _paragraphs Then
            _dbEngine.CloseDatabase(_paragraphs)
        End If
        _paragraphs = Nothing
    End Sub

#End Region
End Class
