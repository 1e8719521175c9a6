' Formats card and free-text address pieces into display strings and reduces phone numbers to
' digits. The two card helpers apply the same layout to different field sets and fill ByRef street
' and city/state/ZIP strings. The other two methods are pure string functions.
Imports System.Text.RegularExpressions

Public Class Cards
    Public Shared Sub GetCARDSCPLAddrCityState(card As CALMENO.DAL.EDMX.CARD, ByRef sAddress As String, ByRef sCityStateZip As String)
        ' A failing statement, such as reading a member of a null card, is skipped. The outputs
        ' may then come back partly filled instead of raising an error.
        On Error Resume Next
        sAddress = card.CPLSTRET1
        Dim sAddr2 As String = card.CPLSTRET2
        If Not String.IsNullOrEmpty(sAddr2) Then
            If Not String.IsNullOrEmpty(sAddress) Then sAddress = sAddress & Environment.NewLine
            sAddress = sAddress & sAddr2
        End If

        sCityStateZip = card.CPLCITY
        If Not String.IsNullOrEmpty(sCityStateZip) Then sCityStateZip = sCityStateZip & ", "
        ' Produces 'City, ST  12345', with two spaces before the ZIP. The comma is dropped when
        ' the city is empty.
        sCityStateZip = sCityStateZip & card.CPLSTATE & "  " & card.CPLZIP

    End Sub
    Public Shared Sub GetCARDSAddrCityState(card As CALMENO.DAL.EDMX.CARD, ByRef sAddress As String, ByRef sCityStateZip As String)
        On Error Resume Next
        sAddress = card.CARDSTRET1
        Dim sAddr2 As String = card.CARDSTRET2
        If Not String.IsNullOrEmpty(sAddr2) Then
            If Not String.IsNullOrEmpty(sAddress) Then sAddress = sAddress & Environment.NewLine
            sAddress = sAddress & sAddr2
        End If

        sCityStateZip = card.CARDCITY
        If Not String.IsNullOrEmpty(sCityStateZip) Then sCityStateZip = sCityStateZip & ", "
        sCityStateZip = sCityStateZip & card.CARDSTATE & "  " & card.CARDZIP

    End Sub


    Public Shared Function MultiLineAddress12CityStateZIP(ByVal sAddress1 As String, ByVal sAddress2 As String, ByVal sCityState As String) As String
        ' Each non-empty part is trimmed and placed on its own line. sAddress1 is trimmed without
        ' a null check, so it must not be Nothing.
        Dim tempaddy = sAddress1.Trim

        If Not String.IsNullOrEmpty(sAddress2) Then
            If tempaddy <> String.Empty Then tempaddy = tempaddy & Environment.NewLine
            tempaddy = tempaddy & sAddress2.Trim
        End If

        If Not String.IsNullOrEmpty(sCityState) Then
            If tempaddy <> String.Empty Then tempaddy = tempaddy & Environment.NewLine
            tempaddy = tempaddy & sCityState.Trim
        End If

        Return tempaddy

    End Function

    Public Shared Function GetPhoneNumber(phoneNum As String) As String

        If phoneNum Is Nothing Then
            Return String.Empty
        End If

        ' Removes every non-digit character, so '(555) 123-4567' becomes '5551234567'.
        Return Regex.Replace(phoneNum, "[^0-9]", "")

    End Function
End Class
