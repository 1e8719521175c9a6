''' <summary>
''' Holds one OFFCITEM row; every string starts empty and every number zero, so new instances carry
''' no Nothing values.
''' </summary>
Public Class OFFCITEM
    Public Property ITEMFILENO As String = String.Empty
    Public Property ITEMEVENT As Long = 0
    Public Property ITEMSTAFF As Long = 0
    Public Property ITEMDESC As String = String.Empty
    Public Property ITEMSEQN As Long = 0
    Public Property ITEMTIME As String = String.Empty
    Public Property ITEMDATE As String = String.Empty
End Class
