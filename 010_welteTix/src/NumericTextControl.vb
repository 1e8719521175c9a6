''' <summary>
''' This class implements a numeric textbox (generic) for the .Net framework with basic features.
''' </summary>
Class NumericTextControl
    Inherits Telerik.WinControls.UI.RadTextBox
#Region "variables"
    ''' <summary>
    ''' Set through AllowDecimal; it decides decimal or integer parsing, whether the Decimal or the
    ''' Long limit applies in ValidateMaxValue, and whether UpdateText keeps a fractional part.
    ''' </summary>
    Private m_allowDecimal As Boolean = False
    Private m_allowSeparator As Boolean = False
    ''' <summary>
    ''' Only ever cleared, in OnKeyUp; nothing in this class sets it.
    ''' </summary>
    Private skipEvent As Boolean = False
    ''' <summary>
    ''' Reset to zero at the start of each UpdateText call.
    ''' </summary>
    Private decimalCount As Integer = 0
    Private separatorCount As Integer = 0
    ''' <summary>
    ''' The culture symbols are read once in the constructor, so a culture change after the control
    ''' is created is not picked up.
    ''' </summary>
    Private numberFormatInfo As System.Globalization.NumberFormatInfo
    Private decimalSeparator As String
    Private groupSeparator As String
    Private negativeSign As String
    ''' <summary>
    ''' Only the first group size is used: UpdateText puts a group separator after every
    ''' groupSize(0) digits, counted from the right.
    ''' </summary>
    Private groupSize() As Integer
    ''' <summary>
    ''' Zero means "not set"; the IntMaxValue getter then returns Long.MaxValue.
    ''' </summary>
    Private _intMaxValue As Long
    Private _decimalMaxValue As Decimal
    Private _RightJustified As Boolean
    ''' <summary>
    ''' Zero means "not set"; the Precision getter then returns 2.
    ''' </summary>
    Private _precision As Integer
    Private _showDecimalIfZero As Boolean = True
    Private _blankIfZero As Boolean = True
    ''' <summary>
    ''' Raised while UpdateText or OnLostFocus rewrite Text, so the TextChanged they cause returns
    ''' early instead of reformatting again.
    ''' </summary>
    Private _preventevents As Boolean = False

#End Region

#Region "constructor"
    Public Sub New()
        numberFormatInfo = System.Globalization.CultureInfo.CurrentCulture.NumberFormat
        decimalSeparator = numberFormatInfo.NumberDecimalSeparator
        groupSeparator = numberFormatInfo.NumberGroupSeparator
        groupSize = numberFormatInfo.NumberGroupSizes
        negativeSign = numberFormatInfo.NegativeSign
        ' Setting this property also sets TextAlign, so every new control starts right-aligned.
        RightJustied = True
    End Sub
#End Region

#Region "overriden methods"
    ''' <summary>
    ''' Reformats text that arrives without a keypress (set by code or pasted) by parsing it and
    ''' passing the number through UpdateText; text that does not parse as the current mode's type
    ''' is cleared. UpdateText raises _preventevents, so its own Text assignments return at the
    ''' guard below.
    ''' </summary>
    Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
        MyBase.OnTextChanged(e)
        If _preventevents Then Exit Sub
        ' Empty or whitespace-only text is left as it is.
        If Me.Text.Trim <> "" Then
            Dim dValue As Decimal
            Dim iValue As Integer
            If AllowDecimal Then
                If Decimal.TryParse(Me.Text, dValue) Then
                    UpdateText(dValue.ToString())
                Else
                    Me.Text = ""
                End If
            Else
                If Integer.TryParse(Me.Text, iValue) Then
                    UpdateText(iValue.ToString())
                Else
                    Me.Text = ""
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds the text as it would be after inserting the key at the caret and formats that through
    ''' UpdateText; setting Handled stops the base box from inserting the same character a second
    ''' time.
    ''' </summary>
    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        MyBase.OnKeyPress(e)
        ' Check if it is a special key such as one of these characters
        If Not e.KeyChar = Convert.ToChar(Keys.Delete) Then
            If Not e.KeyChar = Convert.ToChar(Keys.Back) Then
                Dim sKeyChar As String = e.KeyChar.ToString()
                Dim buildText As String = Me.Text.Insert(Me.SelectionStart, sKeyChar)
                If [Char].IsDigit(e.KeyChar) Then
                    UpdateText(buildText)
                    e.Handled = True
                ElseIf sKeyChar.Equals(decimalSeparator) Then
                    ' A second decimal separator, or any separator when decimals are off, is
                    ' swallowed without changing the text.
                    If m_allowDecimal AndAlso Not Me.Text.Contains(decimalSeparator) Then
                        UpdateText(buildText)
                    End If
                    e.Handled = True
                ElseIf sKeyChar.Equals(groupSeparator) Then
                    If m_allowSeparator Then
                        UpdateText(buildText)
                    End If
                    e.Handled = True
                ElseIf sKeyChar.Equals(negativeSign) Then
                    ' A minus sign is passed on at any position; UpdateText keeps it only when it
                    ' ends up first.
                    UpdateText(buildText)
                    e.Handled = True
                Else
                    If Not e.KeyChar = vbBack Then
                        ' Enter reformats the text but stays unhandled, so the base control still
                        ' receives it; every other non-numeric key is swallowed.
                        If e.KeyChar = ControlChars.Cr Then
                            UpdateText(buildText)
                        Else
                            e.Handled = True
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        MyBase.OnKeyDown(e)
    End Sub


    ''' <summary>
    ''' Strips group separators and parentheses before converting. In decimal mode the value is
    ''' formatted with Precision decimals and written back only when ShowDecimalIfZero is off and
    ''' the fraction matches GetPrecisionZeroes; in integer mode the plain integer is written back
    ''' with no grouping.
    ''' </summary>
    Protected Overrides Sub OnLostFocus(ByVal e As System.EventArgs)
        If Not Me.Text = "" Then
            _preventevents = True
            If AllowDecimal Then
                Dim mydec As Decimal = Convert.ToDecimal(Me.Text.Replace(groupSeparator, "").Replace("(", "").Replace(")", ""))
                Dim sZeroPrefix As String = "N" & Precision
                Dim sDecimalValue As String = mydec.ToString(sZeroPrefix)
                If Not ShowDecimalIfZero AndAlso sDecimalValue.EndsWith(GetPrecisionZeroes()) Then
                    Me.Text = sDecimalValue.Replace(GetPrecisionZeroes(), "")
                End If
            Else
                ' Uses VB's implicit String-to-Integer conversion, which throws if the text cannot
                ' be converted.
                Dim iNumber As Integer = Me.Text.Replace(groupSeparator, "").Replace("(", "").Replace(")", "")
                Me.Text = iNumber.ToString()
            End If
            _preventevents = False
        End If
        MyBase.OnLostFocus(e)
    End Sub


    ''' <summary>
    ''' The loop runs Precision + 1 times, so Precision 2 gives ".000"; the leading period is a
    ''' literal, not the culture's decimal separator.
    ''' </summary>
    Private Function GetPrecisionZeroes() As String
        ' get zero precision
        Dim sResult As String = ""
        For p As Integer = 0 To Precision Step 1
            sResult += "0"
        Next
        sResult = sResult.Insert(0, ".")
        Return sResult
    End Function

    ''' <summary>
    ''' Returns False for a lone minus sign, a value above the active limit, or more fraction digits
    ''' than Precision. A lone decimal separator is accepted so that typing can begin with it.
    ''' </summary>
    Private Function ValidateMaxValue(ByVal input As String) As Boolean
        ' A lone minus has no value yet and is not accepted.
        If input = negativeSign Then Return False
        If AllowDecimal Then
            ' check if input is a single period
            If (input.Replace(groupSeparator, "")) = decimalSeparator Then

                Return True
            End If

            If Convert.ToDecimal(input.Replace(groupSeparator, "").Replace("(", "").Replace(")", "")) > DecimalMaxValue Then
                Return False
            End If

            ' Counts the characters after the separator: "12.345" with Precision 2 gives 6 - 1 - 2
            ' = 3, which is more than 2, so it is rejected.
            If input.IndexOf(decimalSeparator) > -1 AndAlso input.Length - 1 - input.IndexOf(decimalSeparator) > Precision Then

                Return False
            End If
        Else
            ' CLng throws on text it cannot convert.
            If CLng(input.Replace(groupSeparator, "").Replace("(", "").Replace(")", "")) > IntMaxValue Then

                Return False
            End If
        End If

        Return True
    End Function


    Protected Overrides Sub OnKeyUp(ByVal e As System.Windows.Forms.KeyEventArgs)
        MyBase.OnKeyUp(e)
        If skipEvent Then skipEvent = False
    End Sub
#End Region

#Region "properties"
    <System.ComponentModel.CategoryAttribute("Behavior"), System.ComponentModel.Description("Specifies if the input text is a decimal")>
    Public Property AllowDecimal() As Boolean
        Get
            Return m_allowDecimal
        End Get
        Set(ByVal value As Boolean)
            m_allowDecimal = value
        End Set
    End Property
    <System.ComponentModel.CategoryAttribute("Behavior"), System.ComponentModel.Description("Specifies if the input text is a decimal")>
    Public Property ShowDecimalIfZero() As Boolean
        Get
            Return _showDecimalIfZero
        End Get
        Set(value As Boolean)
            _showDecimalIfZero = value
        End Set
    End Property
    Public Property AllowSeparator() As Boolean
        Get
            Return m_allowSeparator
        End Get
        Set(ByVal value As Boolean)
            m_allowSeparator = value
        End Set
    End Property

    Public Property IntMaxValue() As Long
        Get
            ' Zero, the field's default, means the limit is Long.MaxValue.
            If _intMaxValue = 0 Then Return Long.MaxValue

            Return _intMaxValue
        End Get
        Set(ByVal value As Long)
            _intMaxValue = value
        End Set
    End Property

    Public Property Precision() As Integer
        Get
            ' A stored 0 reads back as 2, so a precision of zero cannot be set.
            If _precision = 0 Then Return 2
            Return _precision
        End Get
        Set(ByVal value As Integer)
            _precision = value
        End Set
    End Property

    Public Property DecimalMaxValue() As Decimal
        Get
            ' Zero, the field's default, means a limit of 99,999,999.99.
            If _decimalMaxValue = 0 Then Return 99999999.99D

            Return _decimalMaxValue
        End Get
        Set(ByVal value As Decimal)
            _decimalMaxValue = value
        End Set
    End Property
    Public Property RightJustied() As Boolean
        Get
            Return _RightJustified
        End Get
        Set(ByVal value As Boolean)
            _RightJustified = value
            If _RightJustified Then
                Me.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            Else
                Me.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
            End If

        End Set


    End Property


    Public Property StringNumeral() As String
        Get
            Return _StringNumeral
        End Get
        Set(ByVal value As String)
            _StringNumeral = value

        End Set
    End Property


    Private _StringNumeral As String

    Private _stringValue As String
    Public ReadOnly Property StringValue() As String
        Get
            If Text = "" Then
                Return ""
            Else
                Return Me.Text
            End If

        End Get

    End Property

    ''' <summary>
    ''' Strips group separators and parentheses, so a displayed "(-1,234)" parses as -1234. A format
    ''' or overflow failure shows a message box and returns 0.
    ''' </summary>
    Public ReadOnly Property IntValue() As Integer
        Get
            Try

                If Text = "" Then
                    Return 0
                Else
                    Return Integer.Parse(Me.Text.Replace(groupSeparator, "").Replace("(", "").Replace(")", ""), System.Globalization.NumberStyles.AllowLeadingSign Or System.Globalization.NumberStyles.AllowThousands)
                End If

            Catch ex As FormatException
                MessageBox.Show("invalid format 1: " + ex.Message)
                Return 0
            Catch e2 As OverflowException
                MessageBox.Show("Exceeded min/max value!")
                Return 0
            End Try

        End Get

    End Property

    Public ReadOnly Property DecimalValue() As Decimal
        Get
            Dim outValue As Decimal
            Try

                If Me.Text = "" Then
                    ' Nothing converts to 0D for a Decimal, so empty text reads as zero.
                    Return Nothing
                Else
                    outValue = Decimal.Parse(Me.Text.Replace(groupSeparator, "").Replace("(", "").Replace(")", ""), System.Globalization.NumberStyles.AllowLeadingSign Or System.Globalization.NumberStyles.AllowDecimalPoint Or System.Globalization.NumberStyles.AllowThousands)
                End If

            Catch ex As FormatException
                ' After the message the code falls through and returns outValue, which is still 0.
                MessageBox.Show("invalid format 2: " + ex.Message)
            End Try


            Return outValue

        End Get

    End Property

#End Region


    ''' <summary>
    ''' Walks the integer part in reverse so it can rebuild it right to left, putting a group
    ''' separator every groupSize(0) digits, then appends the fraction's digits. The result is
    ''' written back, formatted with Precision decimals, only when ValidateMaxValue accepts it;
    ''' rejected input leaves Text unchanged.
    ''' </summary>
    Public Sub UpdateText(ByVal input As String)
        ' Get text, and ignore all invalid inputs

        _preventevents = True
        decimalCount = 0
        separatorCount = 0
        Dim validated As String = ""
        Dim totalLength As Integer = 0

        Dim startLength As Integer = Me.Text.Length
        Dim startIdx As Integer = Me.SelectionStart

        Dim decimalChar As Char = decimalSeparator.ToCharArray()(0)
        ' split decimal
        Dim parts() As String = input.Split(decimalChar)

        Dim integerParts() As Char = parts(0).ToCharArray()
        Array.Reverse(integerParts)
        Dim stringBuilder As New Text.StringBuilder
        Dim valueStarted As Boolean = False

        ' Example with groupSize(0) = 3 and separators on: "1234" reverses to "4321"; the digits
        ' 4, 3 and 2 raise totalLength to 3, so a separator goes in before the 1, giving "1,234".
        For idx As Integer = 0 To integerParts.Length - 1 Step 1

            If Not integerParts(idx).ToString().Equals(groupSeparator) Then

                If Not integerParts(idx).ToString().Equals(decimalSeparator) OrElse Not (Not m_allowDecimal Or decimalCount > 0) Then

                    If integerParts(idx).ToString().Equals(negativeSign) Then

                        ' A minus sign is kept only when it is the last reversed character,
                        ' meaning it came first in the input, or just before an opening
                        ' parenthesis. A minus sign anywhere else is dropped.
                        If idx >= integerParts.Length - 1 OrElse (idx = integerParts.Length - 2 AndAlso integerParts(idx + 1) = "("c) Then
                            stringBuilder.Insert(0, integerParts(idx).ToString())
                            ' Also skips the opening parenthesis that follows the minus sign in
                            ' reversed order.
                            idx = idx + 1
                        End If
                    Else

                        If m_allowSeparator AndAlso totalLength > 0 AndAlso totalLength Mod groupSize(0) = 0 Then

                            stringBuilder.Insert(0, groupSeparator)
                            separatorCount += 1
                        End If

                        ' Non-digit characters such as parentheses never set valueStarted, so they
                        ' are not copied; the flag is reset after each character.
                        If [Char].IsDigit(integerParts(idx)) Then

                            totalLength += 1
                            valueStarted = True
                        End If

                        If valueStarted Then
                            stringBuilder.Insert(0, integerParts(idx).ToString())
                        End If

                        valueStarted = False
                    End If
                End If
            End If
        Next
        validated = stringBuilder.ToString()

        ' check if with decimal
        If m_allowDecimal AndAlso parts.Length > 1 Then
            Dim decimalParts() As Char = parts(1).ToCharArray()
            Dim sb2 As New Text.StringBuilder
            For Each decimalPart In decimalParts
                If [Char].IsDigit(decimalPart) Then
                    sb2.Append(decimalPart)
                End If
            Next
            validated = validated & decimalSeparator & sb2.ToString()
        End If

        If ValidateMaxValue(validated) Then

            ' A lone separator counts as zero.
            Dim dNumber As Decimal = If(validated.Replace(groupSeparator, "") = decimalSeparator, 0D, CDec(validated.Replace(groupSeparator, "")))
            If dNumber < 0 Then
                ' Negative values show in red as the N-formatted number, sign included, wrapped in
                ' parentheses.
                Me.Text = String.Format("({0})", dNumber.ToString("N" & Precision))
                Me.ForeColor = Color.Red
            Else
                Me.Text = dNumber.ToString("N" & Precision)
                Me.ForeColor = Color.Black
            End If

            If Not ShowDecimalIfZero AndAlso Me.Text.EndsWith(GetPrecisionZeroes()) Then
                Me.Text = Me.Text.Replace(GetPrecisionZeroes(), "")
            End If


            ' Moves the caret by comparing the validated length with the length of Text before the
            ' edit. If it is the same or shorter, the caret steps back one; if it is more than 2
            ' longer, it moves forward one; if exactly 2 longer, forward two; otherwise forward
            ' one.
            If validated.Length - startLength <= 0 AndAlso startIdx > 0 Then
                MyBase.SelectionStart = startIdx - 1
            ElseIf validated.Length - startLength > 2 Then
                MyBase.SelectionStart = startIdx + 1
            ElseIf validated.Length - startLength > 1 Then
                MyBase.SelectionStart = startIdx + 2
            Else
                MyBase.SelectionStart = startIdx + 1
            End If

        End If

        ' Runs even when validation rejected the input: any text whose value is zero is cleared,
        ' so "0.00" shows as empty. A lone "." is excluded because it would not convert.
        If Not Me.Text = "" AndAlso Me.Text <> "." Then

            ' if num is zero
            Dim dNumber As Double = Convert.ToDecimal(Me.Text.Replace("(", "").Replace(")", ""))
            If dNumber = 0 Then
                Me.Text = ""
            End If

        End If
        _preventevents = False
    End Sub
End Class
