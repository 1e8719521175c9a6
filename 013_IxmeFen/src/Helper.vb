Imports System.IO
Imports System.Xml.Serialization

''' <summary>
''' The dialogs' Helper calls: the BrariZa
''' web API (handed on to welteTix's APIFunctions.CallBrariZaAPI, which reads the BrariZaAPI
''' appSetting), the state lists (welteTix's StateRoutinesClass) and the request serialization.
''' </summary>
Public Class Helper

    ''' <summary>
    ''' Sends a GET or a POST with the JSON body to the BrariZa API route and returns the reply text
    ''' (empty after an error, which CallBrariZaAPI shows).
    ''' </summary>
    Public Shared Function SendBrariZaWebRequest(method As WebMethods, methodName As String, Optional jsonPostData As String = "") As String
        Return welteTix.APIFunctions.CallBrariZaAPI(method, methodName, jsonPostData)
    End Function

    ''' <summary>
    ''' "MAPLE RIDGE estates" gives "Maple Ridge Estates"; Nothing gives String.Empty.
    ''' </summary>
    Public Shared Function TitleCase(ByVal text As String) As String
        If String.IsNullOrEmpty(text) Then Return String.Empty
        Return StrConv(text, VbStrConv.ProperCase)
    End Function

    ''' <summary>
    ''' "New Jersey" or "NJ" gives "NJ"; text that names no state comes back as it was.
    ''' </summary>
    Public Shared Function GetStateAbbr(ByVal state As String) As String
        Dim abbr As String = StateRoutinesClass.StateNameToInitials(state)
        If abbr = String.Empty Then Return If(state, String.Empty)
        Return abbr
    End Function

    ''' <summary>
    ''' The states for a drop-down bound on "Value", whose value is the abbreviation the files keep
    ''' ("NJ" to "NJ"), in name order; addBlank puts an empty entry first.
    ''' </summary>
    Public Shared Function GetStates(ByVal addBlank As Boolean) As Dictionary(Of String, String)
        Return StateRoutinesClass.LoadStates(addBlank).ToDictionary(Function(s) s.abbreviation, Function(s) s.abbreviation)
    End Function

    ''' <summary>
    ''' The states for a drop-down bound on "Value", whose value is the upper-case abbreviation.
    ''' </summary>
    Public Shared Function GetStatesUpperCase() As Dictionary(Of String, String)
        Return StateRoutinesClass.LoadStates(False).ToDictionary(Function(s) s.abbreviation, Function(s) s.abbreviation.ToUpperInvariant())
    End Function

    ''' <summary>
    ''' Fills a state drop-down with the abbreviations (what the underwriter tables keep).
    ''' </summary>
    Public Shared Sub LoadStates(ByVal combo As Object, ByVal addBlank As Boolean)
        combo.DisplayMember = "Key"
        combo.ValueMember = "Key"
        combo.DataSource = GetStates(addBlank).ToList()
    End Sub

    ''' <summary>
    ''' The object as XML text, without the xsi/xsd namespace declarations.
    ''' </summary>
    Public Shared Function SerializeObj(ByVal obj As Object) As String
        Dim ns As New XmlSerializerNamespaces
        ns.Add(String.Empty, String.Empty)
        Using sw As New StringWriter
            Call New XmlSerializer(obj.GetType).Serialize(sw, obj, ns)
            Return sw.ToString
        End Using
    End Function
End Class
