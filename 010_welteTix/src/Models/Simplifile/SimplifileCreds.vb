' Holds the user name, password, organization ID and URI for a Simplifile connection; none of them
' has a default.
Imports SKCLNET

Namespace Models.Simplifile
    Public Class SimplifileCreds
        Property userName As String
        Property password As String
        Property organizationID As String
        Property URI As String
    End Class

End Namespace
