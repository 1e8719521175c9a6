''' <summary>
''' Kinds of field content numbered 1 to 4, so zero, the default, names none of them.
''' </summary>
Public Enum FieldDataType
    Text = 1
    Image = 2
    [Date] = 3
    Currency = 4
End Enum
