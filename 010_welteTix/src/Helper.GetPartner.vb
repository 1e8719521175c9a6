Imports System.Text.RegularExpressions

''' <summary>
''' This piece of Helper holds the name a form shows for a partner.
''' </summary>
Partial Public Class Helper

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
