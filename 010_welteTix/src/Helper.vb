Imports System.Text.RegularExpressions

''' <summary>
''' welteTix's Helper. It takes dalreZa.Helper's members (GetSettingsFolder) along, so files that
''' import dalreZa and write Helper still find them here.
''' </summary>
Partial Public Class Helper
    Inherits dalreZa.Helper

    ''' <summary>
    ''' The name shown for a partner key: the "TitleSearch" ending dropped and the words split, so
    ''' "OldRepublicTitleSearch" shows as "Old Republic".
    ''' </summary>
    Public Shared Function GetPartner(ByVal partner As String) As String
        If String.IsNullOrEmpty(partner) Then Return String.Empty
        If partner.Length > "TitleSearch".Length AndAlso partner.EndsWith("TitleSearch") Then
            partner = partner.Substring(0, partner.Length - "TitleSearch".Length)
        End If
        Return Regex.Replace(partner, "(?<=[a-z])(?=[A-Z])", " ")
    End Function
End Class
