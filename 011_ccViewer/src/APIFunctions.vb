' Builds API request addresses by appending a relative path to the base address read from the
' BrariZaAPI application setting.
Imports System.Configuration.ConfigurationManager
Imports System.Threading.Thread
Imports IxmeFen
Imports Newtonsoft.Json
Public Class APIFunctions

    Public Shared Function MakeRequestPath(ByVal path As String) As String
        ' If the BrariZaAPI key is absent, AppSettings returns Nothing and ToString throws
        ' NullReferenceException.
        Dim link As String = AppSettings("BrariZaAPI").ToString()
        ' Adds a slash only when the base lacks one, so base "host/api" and path "items" yield
        ' "host/api/items".
        If Right(link, 1) <> "/" Then
            link &= "/"
        End If

        Return link & path
    End Function

End Class
