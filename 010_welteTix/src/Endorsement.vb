Imports Newtonsoft.Json

Public Class Endorsement
    Inherits ccLink.TIENDORSEMENT

    Private _EffectiveDate As DateTime

    ''' <summary>
    ''' The EFFDATE and EFFTIME columns combined into a DateTime by concatenating a string and
    ''' converting the string to a DateTime object. 
    ''' </summary>
    ''' <returns>Empty DateTime if EFFDATE is NULL. Otherwise, the combined value of EFFDATE and EFFTIME.</returns>
    Public ReadOnly Property EffectiveDate As DateTime
        Get
            'MM/dd/yyyy hh:mm:ss tt
            If EFFDATE Is Nothing Then
                ' Nothing for a DateTime yields DateTime.MinValue, the earliest possible date.
                Return Nothing
            Else
                Return Me.GetDateTime(CType(EFFDATE, String), CType(EFFTIME, Integer))
            End If

        End Get
    End Property
    Private Function GetDateTime(effDate As String, effTime As Integer) As String

        Dim EffDateTime As Date = DateTime.MinValue
        Dim dtString As String = String.Empty

        If effDate IsNot Nothing AndAlso effDate <> String.Empty Then

            dtString = CType(effDate, Date).ToString("MM/dd/yyyy")
            EffDateTime = DateTime.MinValue

            Dim sTime As String = "-1"
            sTime = effTime.ToString
            ' Times with fewer than five digits, such as 4530, are not parsed; only the date is
            ' kept, at midnight.
            If sTime = "-1" OrElse sTime.Length < 5 Then
                EffDateTime = CType("#" & dtString & "#", Date)
            Else
                If sTime.Length < 6 Then
                    ' A five-digit time lacks its leading hour zero: 93015 becomes 093015, then
                    ' 09:30:15.
                    sTime = "0" & sTime
                End If
                sTime = Mid(sTime, 1, 2) & ":" & Mid(sTime, 3, 2) & ":" & Mid(sTime, 5)
                EffDateTime = CType("#" & dtString & " " & sTime & "#", Date)
            End If

            ' The result uses a 12-hour clock with AM/PM.
            dtString = EffDateTime.ToString("MM/dd/yyyy hh:mm:ss tt")

        End If

        Return dtString

    End Function
End Class
