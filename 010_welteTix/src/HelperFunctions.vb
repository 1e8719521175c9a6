Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml
Imports System.Xml.Serialization

''' <summary>
''' The shared helpers that 010's classes and the programs that use 010 call as
''' welteTix.HelperFunctions. This part holds the rules that need no dialog: file names, phone
''' numbers, state names, addresses, RTF text, times, the Boolean/Integer flags, buyer/seller
''' name phrases, closing types, Westcor keys and XML. HelperFunctions.DialogsAndDocuments.vb holds the members
''' that show dialogs, bind grids or reach the back end and the cloud store.
''' </summary>
Partial Public Class HelperFunctions

    Public Shared Function IsRTFText(ByVal sText As String) As Boolean

        Dim bRC As Boolean = False
        ' The length check comes first so Substring cannot throw on text shorter than five
        ' characters. The "{\rtf" match is case-sensitive.
        If sText.Length >= 5 Then
            If sText.Substring(0, 5) = "{\rtf" Then
                bRC = True
            End If
        End If

        Return bRC

    End Function

    ''' <summary>
    ''' Replaces each character Windows forbids in file names, e.g. "12/34:5" becomes "12!34^5".
    ''' Different inputs can map to one name: "A/B" and "A!B" both give "A!B".
    ''' </summary>
    Public Shared Function ValidFileName(ByVal fileNo As String) As String

        On Error Resume Next

        Dim validFileNumber As String = fileNo.Trim()

        If validFileNumber.Length = 0 Then

            Return validFileNumber

        End If

        validFileNumber = Replace(validFileNumber, "/", "!")
        validFileNumber = Replace(validFileNumber, "\", "@")
        validFileNumber = Replace(validFileNumber, "|", "#")
        validFileNumber = Replace(validFileNumber, "?", "$")
        validFileNumber = Replace(validFileNumber, "*", "%")
        validFileNumber = Replace(validFileNumber, ":", "^")
        validFileNumber = Replace(validFileNumber, "<", "(")
        validFileNumber = Replace(validFileNumber, ">", ")")
        validFileNumber = Replace(validFileNumber, """", "_")

        ValidFileName = validFileNumber

        Return ValidFileName

    End Function

    ''' <summary>
    ''' Turns stored "HHMM" or "HHMMSS" text into 12-hour time, e.g. "1430" gives "02:30 PM". Two
    ''' leading blanks count as hour 00. Any other length gives "__:__", and an unparsable time
    ''' gives "".
    ''' </summary>
    Public Shared Function FormatHHMMSS(ByVal ItemTime As Object, ByVal bShowSeconds As Boolean) As String


        Dim itemTimeStr = ItemTime.ToString()
        Dim sHours As String = Left(itemTimeStr, 2)
        Dim sTimeWithColons As String
        Dim sRC As String = ""
        If sHours = "  " Then
            sHours = "00"
        End If

        Select Case itemTimeStr.Length
            Case 4
                '"400" 
                sTimeWithColons = sHours & ":" & Right(itemTimeStr, 2)
                Dim dt As DateTime
                ' Today's date is prefixed only so TryParse accepts the text; the output format
                ' drops it.
                If DateTime.TryParse(DateTime.Now.Month.ToString() & "/" & DateTime.Now.Day.ToString() & "/" & DateTime.Now.Year.ToString() & " " & sTimeWithColons, dt) Then
                    sRC = dt.ToString("hh:mm tt")
                End If
            Case 6
                '"410333"  
                sTimeWithColons = sHours & ":" & Mid(itemTimeStr, 3, 2) & ":" & Right(itemTimeStr, 2)
                Dim dt As DateTime
                If DateTime.TryParse(DateTime.Now.Month.ToString() & "/" & DateTime.Now.Day.ToString() & "/" & DateTime.Now.Year.ToString() & " " & sTimeWithColons, dt) Then
                    If bShowSeconds Then
                        sRC = dt.ToString("hh:mm:ss tt")
                    Else
                        sRC = dt.ToString("hh:mm tt")
                    End If
                End If
            Case Else
                sRC = "__:__"
        End Select

        FormatHHMMSS = sRC

        Return sRC

    End Function

    Public Shared Function BooleanToInteger(ByVal value As Boolean) As Integer
        Select Case value
            Case True
                Return 1
            Case Else
                Return 0
        End Select
    End Function
    ''' <summary>
    ''' Only "true" (any case, trimmed) gives 1, so "1" or "yes" give 0.
    ''' </summary>
    Public Shared Function BooleanToInteger(ByVal value As String) As Integer
        Select Case value.Trim.ToLower
            Case "true"
                Return 1
            Case Else
                Return 0
        End Select
    End Function
    Public Shared Function IntegerToBoolean(ByVal value As Integer) As Boolean
        Select Case value
            Case 0
                Return False
            Case Else
                Return True
        End Select
    End Function
    ''' <summary>
    ''' Blank or "0" give False; anything else, including "false", gives True.
    ''' </summary>
    Public Shared Function IntegerToBoolean(ByVal value As String) As Boolean
        If value.Trim = String.Empty Then
            Return False
        End If
        Select Case value.Trim
            Case "0"
                Return False
            Case Else
                Return True
        End Select
    End Function

    ' Keeps only the digits and lays them out as "(###) ###-####", so "555.123.4567" gives
    ' "(555) 123-4567"; extra digits go into the area code. Empty input comes back as it was, and
    ' digits too many for a number come back bare.
    Public Shared Function PhoneNumberFormat(ByVal phone As String) As String
        If String.IsNullOrEmpty(phone) Then Return phone
        Dim digits As String = Regex.Replace(phone, "[^\d]", "")
        Dim number As Long
        If Not Long.TryParse(digits, number) Then Return digits
        Return number.ToString("(###) ###-####")
    End Function

    ' "New Jersey" or "NJ" gives "NJ"; String.Empty when the state is unknown.
    Public Shared Function StateNameToInitials(ByVal stateName As String) As String
        Return StateRoutinesClass.StateNameToInitials(stateName)
    End Function

    ' "NJ" gives "New Jersey"; String.Empty when the initials are unknown.
    Public Shared Function StateInitialsToName(ByVal initials As String) As String
        Return StateRoutinesClass.StateInitialsToName(initials)
    End Function

    ' The address as the labels and the buyer/seller property show it: the street lines, then
    ' "City, ST ZIP", one per line; empty parts leave no blank line.
    Public Shared Function MakeAddress(ByVal street1 As String, ByVal street2 As String, ByVal city As String, ByVal state As String, ByVal zip As String) As String
        Dim lines As New List(Of String)
        If Not String.IsNullOrWhiteSpace(street1) Then lines.Add(street1.Trim())
        If Not String.IsNullOrWhiteSpace(street2) Then lines.Add(street2.Trim())
        Dim cityLine As String = If(city, String.Empty).Trim()
        Dim stateZip As String = (If(state, String.Empty).Trim() & " " & If(zip, String.Empty).Trim()).Trim()
        If cityLine <> String.Empty AndAlso stateZip <> String.Empty Then cityLine &= ", "
        cityLine &= stateZip
        If cityLine <> String.Empty Then lines.Add(cityLine)
        Return String.Join(Environment.NewLine, lines)
    End Function

    ' The plain text of a memo that may hold RTF; text that is not RTF comes back as it was.
    Public Shared Function GetTextFromRTF(ByVal text As String) As String
        If text Is Nothing OrElse Not IsRTFText(text) Then Return text
        Using box As New RichTextBox()
            box.Rtf = text
            Return box.Text
        End Using
    End Function

    ' The Westcor key is saved as "email,agent number" (SetCollaborationCredentials); the first
    ' comma splits it, so "a@b.com,123" gives EmailAddress "a@b.com" and AgentNumber "123". An
    ' empty key, or one without a comma, leaves the agent number empty.
    Public Shared Function SplitWestorCredentials(ByVal apiKey As String) As WCCreds
        Dim creds As New WCCreds
        If String.IsNullOrEmpty(apiKey) Then Return creds
        Dim parts As String() = apiKey.Split(New Char() {","c}, 2)
        creds.EmailAddress = parts(0)
        If parts.Length > 1 Then creds.AgentNumber = parts(1)
        Return creds
    End Function

    ' CCMASTER.CLOSETYPE codes, which are the loanType values: 0 "FHA", 1 "VA", 2 "Conventional",
    ' 3 "Cash" ... 9 "USDA Rural Development". Any other code gives String.Empty.
    Public Shared Function GetClosingTypeDescription(ByVal closeType As Integer) As String
        Select Case closeType
            Case 0 : Return "FHA"
            Case 1 : Return "VA"
            Case 2 : Return "Conventional"
            Case 3 : Return "Cash"
            Case 4 : Return "RHS"
            Case 5 : Return "Other"
            Case 6 : Return "Local Agency"
            Case 7 : Return "Public And Indian Housing"
            Case 8 : Return "State Agency"
            Case 9 : Return "USDA Rural Development"
            Case Else : Return String.Empty
        End Select
    End Function

    ''' <summary>
    ''' The file's buyer and seller name fields (BNAMES/BNAMESAKA/BNAMESJOIN and the S ones) built
    ''' from all its parties: BSFLAG "B" are buyers, "S" sellers, each in BSORDER order. "A", "B"
    ''' and "C" give names "A, B And C"; the attach and joined forms add each party's BSATTACH and
    ''' BSJOINING.
    ''' </summary>
    Public Shared Function BuildBuyerSellerMemoNames(ByVal parties As List(Of ccLink.BSINFO)) As BuyerSellerPhrases
        Dim phrases As New BuyerSellerPhrases
        Dim names As String = String.Empty, attach As String = String.Empty, joined As String = String.Empty
        AppendPartyNames(parties.Where(Function(p) p.BSFLAG = "B").OrderBy(Function(p) p.BSORDER).ToList(), names, attach, joined)
        phrases.buyerNames = names : phrases.buyerNamesAttach = attach : phrases.buyerNamesJoined = joined
        names = String.Empty : attach = String.Empty : joined = String.Empty
        AppendPartyNames(parties.Where(Function(p) p.BSFLAG = "S").OrderBy(Function(p) p.BSORDER).ToList(), names, attach, joined)
        phrases.sellerNames = names : phrases.sellerNamesAttach = attach : phrases.sellerNamesJoined = joined
        Return phrases
    End Function

    ' One side's names, as 013's BuyerSeller.BuildBuyerSellerMemoNames builds them one name at a
    ' time (the pronoun it also builds has no field in BuyerSellerPhrases).
    Private Shared Sub AppendPartyNames(ByVal side As List(Of ccLink.BSINFO), ByRef names As String, ByRef attach As String, ByRef joined As String)
        For index As Integer = 1 To side.Count
            Dim party As ccLink.BSINFO = side(index - 1)
            If Len(party.BSNAME) = 0 Then Continue For
            ' " And " goes before the last of several names.
            If Len(names) <> 0 Then names &= If(side.Count > 1 AndAlso index = side.Count, " And ", ", ")
            names &= party.BSNAME

            If Len(attach) <> 0 Then attach &= " "
            attach &= party.BSNAME
            If Len(party.BSATTACH) <> 0 Then attach &= ", " & party.BSATTACH
            attach &= Joiner(party.BSJOINING)

            If Len(joined) <> 0 Then joined &= " "
            joined &= party.BSNAME & Joiner(party.BSJOINING)
        Next
    End Sub

    ' A joiner starting with a comma is attached directly, any other after a space.
    Private Shared Function Joiner(ByVal nameJoiner As String) As String
        If Len(nameJoiner) = 0 Then Return String.Empty
        Return If(Left(nameJoiner, 1) = ",", nameJoiner, " " & nameJoiner)
    End Function

    ''' <summary>
    ''' The object as UTF-8 XML text (TheFund's policy upload). defaultNamespace goes to the
    ''' XmlSerializer; namespaces lists the declarations the root carries, each as "prefix=uri".
    ''' No xsi/xsd declarations are written unless listed.
    ''' </summary>
    Public Shared Function SerializeObject(ByVal obj As Object, ByVal objType As Type, ByVal defaultNamespace As String, ByVal namespaces As List(Of String)) As String
        Dim declarations As New XmlSerializerNamespaces()
        declarations.Add(String.Empty, String.Empty)
        For Each declaration As String In namespaces
            Dim at As Integer = declaration.IndexOf("="c)
            declarations.Add(declaration.Substring(0, at), declaration.Substring(at + 1))
        Next
        Dim serializer As New XmlSerializer(objType, If(defaultNamespace = String.Empty, Nothing, defaultNamespace))
        Using ms As New MemoryStream()
            Using writer As XmlWriter = XmlWriter.Create(ms, New XmlWriterSettings With {.Encoding = New UTF8Encoding(False), .Indent = True})
                serializer.Serialize(writer, obj, declarations)
            End Using
            Return Encoding.UTF8.GetString(ms.ToArray())
        End Using
    End Function

End Class
