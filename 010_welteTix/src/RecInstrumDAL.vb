''' <summary>
''' Loads the list of instruments from RECINSTRUM.DBF into RecInstrum objects. GetRecord opens the
''' table through OpenDatabase, which also looks up the INSTRUMENT field pointer. It visits every
''' row from TopDatabase through SkipDatabase with the INSTRUMENT tag selected, and closes the table
''' in its Finally block. The handle lives in _recInstrum and is zero whenever the table is closed.
''' All access goes through one DbRoutines engine, either the caller's or one made here.
''' </summary>
Public Class RecInstrumDAL
    '************************************************************
    '*  Class Name:     RecInstrumDAL.vb                     *
    '*  Written:        06/05/22                                *
    '*  Purpose:        RECINSTRUM data access database method class*
    '*                                                          *
    '*                                                          *
    '************************************************************
    Dim _dbEngine As DbRoutines = Nothing
    Dim _recInstrum As Integer = 0
    Dim _dataPath As String = String.Empty
    Dim _retCode As Short = 0
    Dim _instrument As Integer = 0
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        _dataPath = dataPath
        ' A Nothing engine is replaced by a new DbRoutines owned by this object.
        If dbEngine Is Nothing Then
            _dbEngine = New DbRoutines
        Else
            _dbEngine = dbEngine
        End If
    End Sub
    Public Function Initialize_Field_Values() As RecInstrum
        Return New RecInstrum With {.Instrument = String.Empty}
    End Function
    Private Sub Set_Field_Pointers()
        _instrument = _dbEngine.GetFieldPointer(_recInstrum, "INSTRUMENT")
    End Sub
    Private Function Get_Field_Values() As RecInstrum
        Dim entItem As RecInstrum = Initialize_Field_Values()
        ' Errors from the read are dropped, so a failed row comes back with an empty Instrument
        ' and is then filtered out by GetRecord.
        Try
            entItem.Instrument = _dbEngine.GetFieldValue_String(_instrument)
        Catch ex As Exception
        End Try

        Return entItem
    End Function
    Private Sub Set_Field_Values(ByVal entItem As RecInstrum)
        Try
            With entItem
                _dbEngine.SetFieldValue(_instrument, .Instrument, Enums.FieldType.Character)
            End With
        Catch ex As Exception
        End Try
    End Sub
    Public Function GetRecord() As List(Of RecInstrum)
        Dim entity As List(Of RecInstrum) = New List(Of RecInstrum)
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_recInstrum, "INSTRUMENT")
                _retCode = _dbEngine.TopDatabase(_recInstrum)
                While (_retCode = DbRoutines.RetCode.Success)
                    Dim dbItem As RecInstrum = Get_Field_Values()
                    ' Only non-empty instruments are kept: a row blank in the file and a row that
                    ' failed to read are both left out.
                    If dbItem.Instrument <> String.Empty Then entity.Add(dbItem)
                    _retCode = _dbEngine.SkipDatabase(_recInstrum)
                End While
            End If
        Catch ex As Exception
            Throw
        Finally
            ' Closes only when the open succeeded; CloseDatabase also puts the handle back to zero
            ' for the next call.
            If _recInstrum <> 0 Then CloseDatabase()
        End Try
        Return entity
    End Function
    Public Function OpenDatabase() As Boolean
        ' With a data path of "data\" the opened file is "data\RECINSTRUM.DBF". Zero back from the
        ' engine means failure, and GetRecord then returns an empty list.
        _recInstrum = _dbEngine.OpenDatabase(String.Format("{0}RECINSTRUM.DBF", _dataPath))
        If _recInstrum = 0 Then
            Return False
        End If
        Set_Field_Pointers()
        Return True
    End Function
    Private Sub CloseDatabase()
        If _recInstrum <> 0 Then _dbEngine.CloseDatabase(_recInstrum)
        _recInstrum = 0
    End Sub
End Class
