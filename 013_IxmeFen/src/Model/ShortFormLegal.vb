' Holds short-form legal description data as public fields with no validation.
Namespace Model
Partial Public Class ShortFormLegal
    Public nSFLglParts As Short
    Public sSFLglParts As List(Of String)
    Public sSFLglCountyParish As String
    Public sSFLglBookDescription As String

End Class
End Namespace
