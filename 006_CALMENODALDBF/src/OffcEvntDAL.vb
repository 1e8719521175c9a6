Imports CALMENO.DAL.EDMX.Models

''' <summary>
''' Data layer for OFFCEVNT.DBF, the office calendar's event list, in the calendars folder that the
''' data path names. The table is opened and closed within the call.
''' </summary>
Public Class OffcEvntDAL
    Private _dbEngine As DbRoutines = Nothing
    Private _offcEvnt As Integer = 0
    Private _dataPath As String = String.Empty
    Private _retCode As Short = 0

    Private _eventId As Integer = 0
    Private _eventDesc As Integer = 0

    Public Sub New(dataPath As String, dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub

    Private Sub Set_Field_Pointers()
        _eventId = _dbEngine.GetFieldPointer(_offcEvnt, "EVENTID")
        _eventDesc = _dbEngine.GetFieldPointer(_offcEvnt, "EVENTDESC")
    End Sub

    ''' <summary>
    ''' Every event, in event number order.
    ''' </summary>
    Public Function GetRecord() As List(Of OffcEvnt)
        Dim arr As New List(Of OffcEvnt)
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_offcEvnt, "EVENTID")
                _retCode = _dbEngine.TopDatabase(_offcEvnt)
                While _retCode = DbRoutines.RetCode.Success
                    arr.Add(New OffcEvnt(_dbEngine.GetFieldValue_Integer(_eventId), _dbEngine.GetFieldValue_String(_eventDesc)))
                    _retCode = _dbEngine.SkipDatabase(_offcEvnt)
                End While
            End If
        Catch ex As Exception
            Throw
        Finally
            If _offcEvnt <> 0 Then CloseDatabase()
        End Try
        Return arr
    End Function

    Private Function OpenDatabase() As Boolean
        _offcEvnt = _dbEngine.OpenDatabase(_dataPath & "OFFCEVNT.DBF")
        If _offcEvnt = 0 Then Return False
        Set_Field_Pointers()
        Return True
    End Function

    Private Sub CloseDatabase()
        If _offcEvnt <> 0 Then _dbEngine.CloseDatabase(_offcEvnt)
        _offcEvnt = 0
    End Sub
End Class
