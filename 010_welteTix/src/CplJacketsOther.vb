''' <summary>
''' The CPL window that StartCplJackets opens for The Fund ("TheFundCPLJacket"): the general CPL
''' form, CplJackets, with every member the caller sets.
''' </summary>
Public Class CplJacketsOther
    Inherits CplJackets
End Class
