' Loads every row of DOCTYPES.DBF, in table order, into a list of DOCTYPE objects through a
' DbRoutines driver. GetRecord opens the table, resolves the column handles through
' Set_Field_Pointers, and walks from the top with SkipDatabase until the driver stops returning
' Success. The table is closed in a Finally block. A read error is shown in a message box, and the
' rows collected before the error are returned.
Imports CALMENO.DAL.EDMX

Public Class DocTypesDAL
    Private _dbEngine As DbRoutines = Nothing               'Shared instance of the DBASE Driver
    ''' <summary>
    ''' Zero means no table is open: OpenDatabase sets it and CloseDatabase resets it to 0.
    ''' </summary>
    Private _docTypes As Integer = 0 ' DBASE Table Handle
    Private _dataPath As String = String.Empty
    Private _retCode As Short = 0        ' DBASE DBRoutine Return Code Value

    ' COLUMN VARIABLES

    Private _docName As Integer = 0
    ''' <summary>
    ''' Column handles are 0 until Set_Field_Pointers fills them after each open.
    ''' </summary>
    Private _docSuffix As Integer = 0
    Private _docClass As Integer = 0
    Private _type As Integer = 0
    Private _copies As Integer = 0
    Private _buyerDoc As Integer = 0
    Private _sellerDoc As Integer = 0
    Private _notaryDoc As Integer = 0
    Private _autoPub As Integer = 0
    Private _pubType As Integer = 0

    ''' <summary>
    ''' The path is joined straight onto "DOCTYPES.DBF", so dataPath must already end with a
    ''' separator.
    ''' </summary>
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        'Store the path and DBASE Driver for later use

        _dataPath = dataPath
        _dbEngine = dbEngine

    End Sub
    ''' <summary>
    ''' Every flag starts False and every text field starts empty, so a row that fails partway never
    ''' reaches the list with Nothing values.
    ''' </summary>
    Private Function Initialize_Field_Values() As DOCTYPE
        'Define the Structure and Initialize the DOCTYPE Values

        Return New DOCTYPE With {
            .DOCNAME = String.Empty,
            .DOCSUFFIX = String.Empty,
            .DOCCLASS = String.Empty,
            .TYPE = 0,
            .COPIES = 0,
            .BUYERDOC = False,
            .SELLERDOC = False,
            .AUTOPUB = False,
            .NOTARYDOC = False,
            .PUBTYPE = String.Empty
            }
    End Function

    ''' <summary>
    ''' Handles belong to the table that is open now and are fetched again on every open.
    ''' </summary>
    Private Sub Set_Field_Pointers()
        'Retrieve the Field Handles assigned to the DOCTYPE Columns

        Try
            _docName = _dbEngine.GetFieldPointer(_docTypes, "DOCNAME")
            _docSuffix = _dbEngine.GetFieldPointer(_docTypes, "DOCSUFFIX")
            _docClass = _dbEngine.GetFieldPointer(_docTypes, "DOCCLASS")
            _type = _dbEngine.GetFieldPointer(_docTypes, "TYPE")
            _copies = _dbEngine.GetFieldPointer(_docTypes, "COPIES")
            _buyerDoc = _dbEngine.GetFieldPointer(_docTypes, "BUYERDOC")
            _sellerDoc = _dbEngine.GetFieldPointer(_docTypes, "SELLERDOC")
            _autoPub = _dbEngine.GetFieldPointer(_docTypes, "AUTOPUB")
            _notaryDoc = _dbEngine.GetFieldPointer(_docTypes, "NOTARYDOC")
            _pubType = _dbEngine.GetFieldPointer(_docTypes, "PUBTYPE")

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Unlike the payoff reader, errors here are rethrown, so GetRecord's Catch stops the whole
    ''' scan rather than skipping one row.
    ''' </summary>
    Private Function Get_Field_Values() As DOCTYPE
        'Assign the Record Values to the Structure

        Dim docType As DOCTYPE = Initialize_Field_Values()

        Try
            With docType
                .DOCNAME = _dbEngine.GetFieldValue_String(_docName)
                .DOCSUFFIX = _dbEngine.GetFieldValue_String(_docSuffix)
                .DOCCLASS = _dbEngine.GetFieldValue_String(_docClass)
                .TYPE = _dbEngine.GetFieldValue_Integer(_type)
                .COPIES = _dbEngine.GetFieldValue_Integer(_copies)
                ' The flag columns are read as text, and only an exact uppercase "T" gives True;
                ' "t", "F" or a blank all give False.
                If _dbEngine.GetFieldValue_String(_buyerDoc) = "T" Then
                    .BUYERDOC = True
                Else
                    .BUYERDOC = False
                End If
                If _dbEngine.GetFieldValue_String(_sellerDoc) = "T" Then
                    .SELLERDOC = True
                Else
                    .SELLERDOC = False
                End If
                If _dbEngine.GetFieldValue_String(_autoPub) = "T" Then
                    .AUTOPUB = True
                Else
                    .AUTOPUB = False
                End If
                If _dbEngine.GetFieldValue_String(_notaryDoc) = "T" Then
                    .NOTARYDOC = True
                Else
                    .NOTARYDOC = False
                End If
                .PUBTYPE = _dbEngine.GetFieldValue_String(_pubType)
            End With

        Catch ex As Exception
            Throw
        End Try

        'Success...

        Return docType

    End Function
    ''' <summary>
    ''' Returns all rows, or an empty list when the table cannot be opened.
    ''' </summary>
    Public Function GetRecord() As List(Of DOCTYPE)
        Dim docTypes As List(Of DOCTYPE) = New List(Of DOCTYPE)

        Try
            If Not OpenDatabase() Then
                Return docTypes
            End If

            ' TopDatabase moves to the first row; for an empty table it does not return Success,
            ' so the loop never runs.
            _retCode = _dbEngine.TopDatabase(_docTypes)
            Do While _retCode = DbRoutines.RetCode.Success

                Dim docType As DOCTYPE = Get_Field_Values()
                If docType IsNot Nothing Then
                    docTypes.Add(docType)
                End If

                'Process Next Record

                _retCode = _dbEngine.SkipDatabase(_docTypes)
            Loop

        Catch ex As Exception
            ' Only the message is shown, and the rows already added are still returned.
            MsgBox(ex.Message.ToString)
        Finally
            ' The table is closed only if a handle was obtained, so a failed open does not call
            ' the driver's close.
            If _docTypes <> 0 Then
                CloseDatabase()
            End If
        End Try

        Return docTypes

    End Function
    Private Function OpenDatabase() As Boolean
        'Open DBF File and Set Field Tags for Searching

        _docTypes = _dbEngine.OpenDatabase(_dataPath & "DOCTYPES.DBF")
        If Not _docTypes <> 0 Then
            Return False
        End If

        Set_Field_Pointers()
        Return True

    End Function

    ''' <summary>
    ''' Resetting the handle to 0 lets the Finally check in GetRecord and any later close see that
    ''' the table is shut.
    ''' </summary>
    Private Sub CloseDatabase()
        'Close DBF File

        If _docTypes <> 0 Then _dbEngine.CloseDatabase(_docTypes)
        _docTypes = 0

    End Sub

End Class
