' Helpers for the remittance form that turn a property state and covered party into a fee amount,
' format an effective date and integer time as text, and unwrap nullable decimals. The fee lookup
' shares the cplFees list: states not listed take the next unused entry and mark it used, so the
' order of calls decides which fee each one gets.
Imports System.Data.SqlClient
Imports System.Runtime.CompilerServices
Imports Newtonsoft.Json

Partial Public Class TheFundRemittance
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' The state code must match exactly, including case. The party is compared after lowercasing:
    ''' "lender" and "seller" must match exactly, while any party containing "buyer" counts as a
    ''' buyer. An unrecognised party in AL, OH or IL returns 0.
    ''' </summary>
    Private Function GetFeeAmount(ByVal propState As String, ByVal Covparty As String, ByVal isRefiance As Boolean) As Decimal
        If Covparty Is Nothing Then
            Covparty = String.Empty
        End If

        ' Creating an empty list here keeps the fallback lookup from failing when no fees were
        ' loaded; that case then returns 0.
        If cplFees Is Nothing Then
            cplFees = New List(Of CPLFee)
        End If

        Covparty = Covparty.ToLower()

        Dim bFee As Decimal = 0
        Dim rtnAmount As Decimal
        Select Case propState
            Case "AL"
                If Covparty = "lender" Then
                    bFee = 25
                ElseIf Covparty.Contains("buyer") Then
                    bFee = 25
                ElseIf Covparty = "seller" Then
                    bFee = 50
                End If
                rtnAmount = bFee
            Case "AZ", "CO", "CT", "MO", "NV", "UT"
                rtnAmount = 25
            Case "NJ"
                rtnAmount = 75
            Case "SC"
                rtnAmount = 20
            Case "VA"
                rtnAmount = 35
            ' These states share one Case, and the inner branch sets their rates: for example,
            ' "PA" gets 125, while "IA" falls through to 25.
            Case "AR", "ID", "IA", "LA", "ME", "MD", "NE", "NH", "PA", "RI", "TN", "VT", "WV"
                If propState = "MD" Then
                    rtnAmount = 45
                ElseIf propState = "PA" Then
                    rtnAmount = 125
                ElseIf propState = "RI" Then
                    rtnAmount = 35
                ElseIf propState = "TN" Then
                    rtnAmount = 50
                ElseIf propState = "WV" Then
                    rtnAmount = 50
                Else
                    rtnAmount = 25
                End If
            Case "DE"
                rtnAmount = 75
            Case "DC", "GA", "MS"
                rtnAmount = 50
            Case "OH"
                If Covparty = "lender" Then
                    bFee = 40
                ElseIf Covparty.Contains("buyer") Then
                    bFee = 20
                ElseIf Covparty = "seller" Then
                    bFee = 55
                End If
                rtnAmount = bFee
            Case "IL"
                If Covparty = "lender" Then
                    bFee = 40
                ElseIf Covparty.Contains("buyer") Then
                    ' An Illinois buyer pays 50 on a refinance and 25 otherwise.
                    If isRefiance Then
                        bFee = 50
                    Else
                        bFee = 25
                    End If
                ElseIf Covparty = "seller" Then
                    bFee = 50

                End If
                rtnAmount = bFee
            Case Else
                ' Each call for an unlisted state consumes one list entry. With fees 30 and 40
                ' loaded, the first call returns 30, the second 40, and any further call returns
                ' 0.
                Dim fee = cplFees.Where(Function(i) i.used = False).FirstOrDefault()
                If fee IsNot Nothing Then

                    fee.used = True
                    rtnAmount = fee.Fee
                Else
                    rtnAmount = bFee
                End If


        End Select
        Return rtnAmount
    End Function


    ''' <summary>
    ''' effTime holds HHmmss as a number. -1, or fewer than five digits, yields midnight. 93015 is
    ''' padded to "093015" and becomes "09:30:15 AM". 143000 becomes "02:30:00 PM". A missing or
    ''' empty date returns an empty string.
    ''' </summary>
    Private Function GetDateTime(ByVal effDate As String, ByVal effTime As Integer) As String
        Dim DateTimetoReturn As Date = Date.MinValue
        Dim workDate = String.Empty
        If effDate IsNot Nothing AndAlso effDate <> String.Empty Then
            workDate = CDate(effDate).ToString("MM/dd/yyyy")
            DateTimetoReturn = Date.MinValue
            Dim szTime As String = "-1"
            szTime = effTime.ToString()
            If szTime = "-1" Then
                DateTimetoReturn = Date.Parse(workDate, Globalization.CultureInfo.InvariantCulture)
            ElseIf (szTime.Length < 5) Then
                DateTimetoReturn = Date.Parse(workDate, Globalization.CultureInfo.InvariantCulture)
            Else

                If szTime.Length < 6 Then
                    szTime = "0" & szTime
                End If
                szTime = Mid(szTime, 1, 2) & ":" & Mid(szTime, 3, 2) & ":" & Mid(szTime, 5)
                DateTimetoReturn = Date.Parse(workDate & " " & szTime, Globalization.CultureInfo.InvariantCulture)
            End If
            workDate = DateTimetoReturn.ToString("MM/dd/yyyy hh:mm:ss tt")
        End If
        Return workDate
    End Function

    ''' <summary>
    ''' Nothing becomes 0, so callers always get a usable amount.
    ''' </summary>
    Private Function GetValue(val As Decimal?) As Decimal
        Dim rtnValue As Decimal = 0
        If val.HasValue Then
            rtnValue = val
        End If
        Return rtnValue
    End Function

End Class
