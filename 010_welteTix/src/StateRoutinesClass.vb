''' <summary>
''' One state (or the District of Columbia or Puerto Rico), as the state drop-downs bind it:
''' DisplayMember/ValueMember "abbreviation" or "name".
''' </summary>
Public Class StateItem
    Public Property abbreviation As String
    Public Property name As String
End Class

''' <summary>
''' The state names and their postal initials that the forms, the IRS import and HelperFunctions
''' share. A lookup that finds nothing returns String.Empty, which is how the callers tell an invalid
''' state.
''' </summary>
Public Class StateRoutinesClass

    Private Shared ReadOnly States As String(,) = {
        {"AL", "Alabama"}, {"AK", "Alaska"}, {"AZ", "Arizona"}, {"AR", "Arkansas"}, {"CA", "California"},
        {"CO", "Colorado"}, {"CT", "Connecticut"}, {"DE", "Delaware"}, {"DC", "District of Columbia"},
        {"FL", "Florida"}, {"GA", "Georgia"}, {"HI", "Hawaii"}, {"ID", "Idaho"}, {"IL", "Illinois"},
        {"IN", "Indiana"}, {"IA", "Iowa"}, {"KS", "Kansas"}, {"KY", "Kentucky"}, {"LA", "Louisiana"},
        {"ME", "Maine"}, {"MD", "Maryland"}, {"MA", "Massachusetts"}, {"MI", "Michigan"},
        {"MN", "Minnesota"}, {"MS", "Mississippi"}, {"MO", "Missouri"}, {"MT", "Montana"},
        {"NE", "Nebraska"}, {"NV", "Nevada"}, {"NH", "New Hampshire"}, {"NJ", "New Jersey"},
        {"NM", "New Mexico"}, {"NY", "New York"}, {"NC", "North Carolina"}, {"ND", "North Dakota"},
        {"OH", "Ohio"}, {"OK", "Oklahoma"}, {"OR", "Oregon"}, {"PA", "Pennsylvania"},
        {"PR", "Puerto Rico"}, {"RI", "Rhode Island"}, {"SC", "South Carolina"}, {"SD", "South Dakota"},
        {"TN", "Tennessee"}, {"TX", "Texas"}, {"UT", "Utah"}, {"VT", "Vermont"}, {"VA", "Virginia"},
        {"WA", "Washington"}, {"WV", "West Virginia"}, {"WI", "Wisconsin"}, {"WY", "Wyoming"}}

    ''' <summary>
    ''' The states in name order; addBlank puts an empty first item, which a drop-down shows as no
    ''' choice.
    ''' </summary>
    Public Shared Function LoadStates(ByVal addBlank As Boolean) As List(Of StateItem)
        Dim list As New List(Of StateItem)
        If addBlank Then list.Add(New StateItem With {.abbreviation = String.Empty, .name = String.Empty})
        For i As Integer = 0 To States.GetUpperBound(0)
            list.Add(New StateItem With {.abbreviation = States(i, 0), .name = States(i, 1)})
        Next
        Return list
    End Function

    ''' <summary>
    ''' "NJ" or "nj" gives "New Jersey"; anything that is not a known abbreviation gives String.Empty.
    ''' </summary>
    Public Shared Function StateInitialsToName(ByVal initials As String) As String
        Dim s As String = Clean(initials)
        For i As Integer = 0 To States.GetUpperBound(0)
            If States(i, 0) = s Then Return States(i, 1)
        Next
        Return String.Empty
    End Function

    ''' <summary>
    ''' "New Jersey" (any case, periods and commas ignored) or "NJ" gives "NJ"; an unknown name or
    ''' abbreviation gives String.Empty.
    ''' </summary>
    Public Shared Function StateNameToInitials(ByVal stateName As String) As String
        Dim s As String = Clean(stateName)
        For i As Integer = 0 To States.GetUpperBound(0)
            If States(i, 0) = s OrElse States(i, 1).ToUpperInvariant() = s Then Return States(i, 0)
        Next
        Return String.Empty
    End Function

    ''' <summary>
    ''' Splits a city line that also holds the state and ZIP ("Newark, NJ 07102" or "Newark NJ") from
    ''' its end: a trailing ZIP goes to zipCode, a trailing known state to stateAbbr, and the rest,
    ''' without its comma, stays in cityName. A part not found leaves its argument as it was.
    ''' </summary>
    Public Sub DecodeCityStateZipBackwards(ByRef cityName As String, ByRef stateAbbr As String, ByRef zipCode As String)
        Dim parts As New List(Of String)(cityName.Replace(",", " ").Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries))
        If parts.Count > 1 AndAlso parts(parts.Count - 1).Replace("-", String.Empty).All(AddressOf Char.IsDigit) Then
            zipCode = parts(parts.Count - 1).Replace("-", String.Empty)
            parts.RemoveAt(parts.Count - 1)
        End If
        If parts.Count > 1 AndAlso StateNameToInitials(parts(parts.Count - 1)) <> String.Empty Then
            stateAbbr = StateNameToInitials(parts(parts.Count - 1))
            parts.RemoveAt(parts.Count - 1)
        End If
        cityName = String.Join(" ", parts)
    End Sub

    Private Shared Function Clean(ByVal s As String) As String
        If s Is Nothing Then Return String.Empty
        Return s.Replace(".", String.Empty).Replace(",", String.Empty).Trim().ToUpperInvariant()
    End Function
End Class
