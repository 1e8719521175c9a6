Imports CALMENO.BLL
Imports CALMENO.DAL.EDMX

''' <summary>
''' The part of MergeDocumentVariables that gv, CheckVariable and HandleCards call: the value of one
''' variable, put in place of the variable's text.
''' </summary>
Partial Public Class MergeDocumentVariables

    ''' <summary>
    ''' Selects the variable's bracketed text in txt1 (the first one left, since the ones before it
    ''' were already replaced), works out its value from its definition and puts the value there.
    ''' DATANAME picks the source: USERVALUES (sAnswer already holds the file's value), TEMPLATES
    ''' (the template's text), CARDS (HandleCards), BSINFO (HandleBuyerSeller, which may insert a
    ''' table itself and set answerSet), or a record of the file whose field SHORTNAME is read:
    ''' CCMASTER, PROPERTY, TILENDERS, TIOWNERS, DISCLOSURE, DEEDS, BSCORP (the collection ones by
    ''' collectionIndex, counted from 1). A date takes the format picture (MM/dd/yyyy without one), a
    ''' number the picture or "#,##0.00". An empty value takes the second picture ("DATE;NONE").
    ''' With " IF " the value is kept only when the condition on [#] holds.
    ''' </summary>
    Private Sub GetValueOfVariable(ByVal ddVar As VARIABLE, ByVal variable As String, ByVal collectionIndex As Integer)
        SelectVariableText()

        Select Case If(ddVar.DATANAME, String.Empty).Trim.ToUpper
            Case "USERVALUES"
            Case "TEMPLATES"
                Dim template = New TemplateBLL(dataPath.TemplatesPath, dbEngine).GetRecordByName(variable)
                sAnswer = If(template Is Nothing, String.Empty, template.TEXT)
            Case "CARDS"
                HandleCards(variable, collectionIndex, ddVar)
            Case "BSINFO"
                HandleBuyerSeller(variable, collectionIndex, ddVar)
            Case Else
                sAnswer = FieldText(FileRecord(ddVar.DATANAME, collectionIndex), ddVar.SHORTNAME)
        End Select

        If Not answerSet Then
            Dim answer As String = FormatAnswer(sAnswer, ddVar.DATATYPE)
            If Not fullVariable.StartsWith("[") AndAlso Not ConditionHolds(answer) Then answer = String.Empty
            If answer = String.Empty AndAlso optionalFormatPicture <> String.Empty Then answer = optionalFormatPicture.Trim
            txt1.Selection.Text = answer
        End If
        sAnswer = String.Empty
    End Sub

    ''' <summary>
    ''' The variable's text runs from its "[" to the first "]" after it (as gv's pattern matched it).
    ''' After an IF, fullVariable has lost its "[" and holds the part before " IF ".
    ''' </summary>
    Private Sub SelectVariableText()
        Dim head As String = fullVariable.TrimEnd("]"c)
        If Not head.StartsWith("[") Then head = "[" & head
        Dim text As String = txt1.Text
        Dim start As Integer = text.IndexOf(head, StringComparison.OrdinalIgnoreCase)
        If start < 0 Then
            txt1.Selection.Length = 0
            Return
        End If
        Dim finish As Integer = text.IndexOf("]"c, start)
        If finish < 0 Then finish = start + head.Length - 1
        txt1.Selection.Start = start
        txt1.Selection.Length = finish - start + 1
    End Sub

    ''' <summary>
    ''' The file's record the definition names, loaded for the current file when FileInfo does not
    ''' hold it yet; Nothing when there is none.
    ''' </summary>
    Private Function FileRecord(ByVal dataName As String, ByVal collectionIndex As Integer) As Object
        Dim fileNo As String = FileInfo.Instance.CurrentFileNo
        With FileInfo.Instance
            Select Case If(dataName, String.Empty).Trim.ToUpper
                Case "PROPERTY", "PROPERTIES"
                    If .Properties Is Nothing OrElse .Properties.Count = 0 Then .Properties = New PropertyBLL(dataPath.DatabasesPath, dbEngine).GetRecord(fileNo)
                    Return ItemAt(.Properties, collectionIndex)
                Case "TILENDERS", "TILENDER"
                    If .entTILenders Is Nothing Then .entTILenders = New TILendersBLL(dataPath.DatabasesPath, dbEngine).GetRecord(fileNo)
                    Return .entTILenders
                Case "TIOWNERS", "TIOWNER"
                    If .entTIOwners Is Nothing Then .entTIOwners = New TIOwnersBLL(dataPath.DatabasesPath, dbEngine).GetRecord(fileNo)
                    Return .entTIOwners
                Case "DISCLOSURE"
                    If .entDisclosure Is Nothing Then .entDisclosure = New DisclosureBLL(dataPath.DatabasesPath, dbEngine).GetRecord(fileNo)
                    Return .entDisclosure
                Case "DEEDS", "DEED"
                    Return .DEEDS
                Case "BSCORP"
                    Return ItemAt(.BSCORP, collectionIndex)
                Case Else
                    If .ccMaster Is Nothing OrElse .ccMaster.FILENO <> fileNo Then .ccMaster = New CCMasterBLL(dataPath.DatabasesPath, dbEngine).GetRecord(fileNo)
                    Return .ccMaster
            End Select
        End With
    End Function

    Private Shared Function ItemAt(ByVal items As IList, ByVal collectionIndex As Integer) As Object
        If items Is Nothing OrElse collectionIndex < 1 OrElse collectionIndex > items.Count Then Return Nothing
        Return items(collectionIndex - 1)
    End Function

    ''' <summary>
    ''' The field's value as text; String.Empty for no record, no such field or no value.
    ''' </summary>
    Private Shared Function FieldText(ByVal record As Object, ByVal fieldName As String) As Object
        If record Is Nothing OrElse String.IsNullOrWhiteSpace(fieldName) Then Return String.Empty
        Dim field = record.GetType.GetProperty(fieldName.Trim, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
        If field Is Nothing Then Return String.Empty
        Return If(field.GetValue(record), String.Empty)
    End Function

    ''' <summary>
    ''' The named pictures first: UPPER and lower change the case, Month(Ordinal) and Day(Ordinal)
    ''' give a date's month or day as "5th", WORDS spells a number as dollars (a percent as a
    ''' percent). Any other picture is a date's or a number's format.
    ''' </summary>
    Private Function FormatAnswer(ByVal value As Object, ByVal dataType As String) As String
        If value Is Nothing Then Return String.Empty
        Dim isDateValue As Boolean = TypeOf value Is Date OrElse (If(dataType, String.Empty).Trim.ToUpper = "D" AndAlso IsDate(value))
        Select Case formatPictureUCase
            Case "UPPER" : Return value.ToString.ToUpper
            Case "LOWER" : Return value.ToString.ToLower
            Case "MONTH(ORDINAL)" : If isDateValue Then Return GetOrdinal(CDate(value).Month.ToString)
            Case "DAY(ORDINAL)" : If isDateValue Then Return GetOrdinal(CDate(value).Day.ToString)
            Case "WORDS" : If IsNumeric(value) Then Return If(If(dataType, String.Empty).Trim.ToUpper = "P", NumberSpelling.SpellPercents(CDbl(value)), NumberSpelling.SpellDollars(CDec(value))).Trim
        End Select
        If isDateValue Then
            Return CDate(value).ToString(If(formatPicture = String.Empty, "MM/dd/yyyy", formatPicture))
        End If
        If TypeOf value Is Decimal OrElse TypeOf value Is Double OrElse TypeOf value Is Single OrElse (If(dataType, String.Empty).Trim.ToUpper = "N" AndAlso IsNumeric(value)) Then
            Return CDec(value).ToString(If(formatPicture = String.Empty, "#,##0.00", formatPicture))
        End If
        If TypeOf value Is Boolean Then Return If(CBool(value), "Yes", "No")
        Return value.ToString
    End Function

    ''' <summary>
    ''' conditionalExpression is "[#] op value" (op one of = &lt;&gt; &lt; &gt; &lt;= &gt;=), [#]
    ''' standing for the answer; numbers compare as numbers, anything else as text ignoring case.
    ''' </summary>
    Private Function ConditionHolds(ByVal answer As String) As Boolean
        Dim m = System.Text.RegularExpressions.Regex.Match(conditionalExpression, "^\s*\[#\]\s*(<>|<=|>=|=|<|>)\s*(.*?)\s*\]?\s*$")
        If Not m.Success Then Return True
        Dim other As String = m.Groups(2).Value.Trim(""""c)
        Dim order As Integer
        Dim a, b As Decimal
        If Decimal.TryParse(answer.Replace(",", String.Empty), a) AndAlso Decimal.TryParse(other, b) Then
            order = a.CompareTo(b)
        Else
            order = String.Compare(answer, other, True)
        End If
        Select Case m.Groups(1).Value
            Case "=" : Return order = 0
            Case "<>" : Return order <> 0
            Case "<" : Return order < 0
            Case ">" : Return order > 0
            Case "<=" : Return order <= 0
            Case Else : Return order >= 0
        End Select
    End Function
End Class
