Module Input_Controls_Routines

#Region "Modal Dialog Options"

#End Region

#Region "Spin Editor Routine"

    ''' <summary>
    ''' Sets a Telerik.Winforms.UI.RadSpinEditor value
    ''' </summary>
    ''' <param name="control"></param>
    ''' <param name="value"></param>
    ''' <remarks>
    ''' Radspineditor is designed to allow a Null value WinDevelop does not recognize nulls.
    ''' Therefore you will never get a Null from Radspineditor. Besides that it throws an error
    ''' when a Double or Decimal is needed, Therfore this routine was created, note that 
    ''' the routine is overloaded to allow  supplying a decimal or double as input parameter. 
    ''' </remarks>
    Public Sub SetSpinEditorValue(ByVal control As Telerik.WinControls.UI.RadSpinEditor, ByVal value As Double)
        Try

            ' Zero is shown as an empty editor rather than 0.
            If value = 0 Then
                control.NullableValue = Nothing
            Else
                control.Value = CDec(value)
            End If

        Catch ex As Exception
            ' Errors are shown to the user and not rethrown, and the Decimal overload has no such
            ' handler.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the other same routine, routine was created to acept a decimal parameter
    ''' </summary>
    ''' <param name="control"></param>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetSpinEditorValue(ByVal control As Telerik.WinControls.UI.RadSpinEditor, ByVal value As Decimal)

        If value = 0 Then
            control.NullableValue = Nothing
        Else
            control.Value = value
        End If

    End Sub

    Public Function GetSpinEditorValue(ByVal control As Telerik.WinControls.UI.RadSpinEditor) As Decimal
        Dim result As Decimal

        ' An editor cleared by the setters reads back as 0, the same as an entered zero.
        If control.Value = 0 Then
            result = Decimal.Zero
        Else
            result = CDec(control.Value)
        End If

        Return result
    End Function

#End Region

    Public Function GetDate(ByVal Value As Date?) As String
        ' Date.MinValue is treated like null, so both give an empty string.
        If Value Is Nothing OrElse Value = Date.MinValue Then
            Return ""
        End If

        ' The output follows the current culture's short date format.
        Return CType(Value, Date).ToShortDateString
    End Function

    Public Function GetMaskZIPText(ByVal MaskControl As Telerik.WinControls.UI.RadMaskedEditBox) As String
        Dim Text As String = MaskControl.Text
        Dim PromptChar As String = CType(MaskControl.PromptChar, String)

        ' A leading prompt character means nothing was typed. A trailing one means only the first
        ' five digits were entered, so "12345-____" becomes "12345".
        If Left(Text, 1) = PromptChar Then
            Text = String.Empty
        ElseIf Right(Text, 1) = PromptChar Then
            Text = Left(Text, 5)
        End If

        Return Text
    End Function

End Module
