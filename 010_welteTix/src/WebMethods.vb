''' <summary>
''' The choice of HTTP verb; NONE is 0, so an unset value selects neither verb.
''' </summary>
Public Enum WebMethods
    NONE = 0
    POSTMethod = 1
    GETMethod = 2
End Enum
