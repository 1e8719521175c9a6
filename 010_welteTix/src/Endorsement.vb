Imports Newtonsoft.Json
Imports System.Globalization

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
                Dim dtString As String = Me.GetDateTime(CType(EFFDATE, String), CType(EFFTIME, Integer))
                If dtString = String.Empty Then
                    Return Nothing
                End If
                Return DateTime.ParseExact(dtString, "MM/dd/yyyy hh:mm:ss tt", CultureInfo.InvariantCulture)
            End If

        End Get
    End Property
    Private Function GetDateTime(effDate As String, effTime As Integer) As String

        Dim EffDateTime As Date = DateTime.MinValue
        Dim dtString As String = String.Empty

        If effDate IsNot Nothing AndAlso effDate <> String.Empty Then

            dtString = CType(effDate, Date).ToString("MM/dd/yyyy", CultureInfo.InvariantCulture)
            EffDateTime = DateTime.MinValue

            Dim sTime As String = "-1"
            sTime = effTime.ToString
            ' A time of -1 is not parsed; only the date is kept, at midnight.
            If sTime = "-1" Then
                EffDateTime = DateTime.ParseExact(dtString, "MM/dd/yyyy", CultureInfo.InvariantCulture)
            Else
                If sTime.Length < 6 Then
                    ' A shorter time lacks its leading zeros: 93015 becomes 093015, then
                    ' 09:30:15; 4530 becomes 004530, then 00:45:30.
                    sTime = sTime.PadLeft(6, "0"c)
                End If
                sTime = Mid(sTime, 1, 2) & ":" & Mid(sTime, 3, 2) & ":" & Mid(sTime, 5)
                EffDateTime = DateTime.ParseExact(dtString & " " & sTime, "MM/dd/yyyy HH:mm:ss", CultureInfo.InvariantCulture)
            End If

            ' The result uses a 12-hour clock with AM/PM.
            dtString = EffDateTime.ToString("MM/dd/yyyy hh:mm:ss tt", CultureInfo.InvariantCulture)

        End If

        Return dtString

    End Function
End Class
