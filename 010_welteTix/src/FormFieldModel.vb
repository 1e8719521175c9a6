Imports System
Imports System.Collections.Generic

''' <summary>
''' Options starts as Nothing, so assign a list before adding entries.
''' </summary>
Public Class FormFieldModel
    Public Property Name As String
    Public Property Label As String
    Public Property Options As List(Of TextValueModel)

End Class

''' <summary>
''' One choice of a drop-down that the service describes: Text is shown, Value is kept, and Group
''' sorts the jacket policy choices into OWNER and LOAN.
''' </summary>
Public Class TextValueModel
    Public Property Text As String
    Public Property Value As String
    Public Property Group As String
End Class

''' <summary>
''' A lender choice of the AmTrust CPL and jacket lists: Text is shown and Value kept, as in
''' TextValueModel.
''' </summary>
Public Class TextValueAddressModel
    Inherits TextValueModel
End Class
