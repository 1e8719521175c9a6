' Supplies two custom Telerik RadGridView columns whose data-row cells show a small integer as a
' row of radio buttons instead of text. Each column's GetCellType makes the grid build the
' matching cell element for data rows. That cell builds its buttons once in CreateChildElements,
' sets their on/off state from the cell's Value in SetContentCore, and places them at fixed
' offsets in ArrangeOverride. A mouse press on a button writes that button's number into Value.
' IsCompatible limits reuse of a cell element to the same column type on a data row.
Option Explicit On

Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI
Imports System.ComponentModel

#Region "Apply To"
''' <summary>
''' Two-button cell where a press writes 0 or 1. SetContentCore and ArrangeOverride address the
''' buttons by their index in Children, so the order in which they are added matters.
''' </summary>
Public Class RadioButtonCellElementApplyTo
    Inherits GridDataCellElement

    ''' <summary>
    ''' The buttons are kept in fields so that DisposeManagedResources can detach the same handlers
    ''' that CreateChildElements attached.
    ''' </summary>
    Private radioButtonElement1 As RadRadioButtonElement
    Private radioButtonElement2 As RadRadioButtonElement
    Public Sub New(column As GridViewColumn, row As GridRowElement)
        MyBase.New(column, row)
    End Sub

    ''' <summary>
    ''' Returning the stock cell type makes the theme style this cell like an ordinary data cell
    ''' rather than looking up styles for the custom class.
    ''' </summary>
    Protected Overrides ReadOnly Property ThemeEffectiveType() As Type
        Get
            Return GetType(GridDataCellElement)
        End Get
    End Property

    Public Overrides Sub Initialize(column As Telerik.WinControls.UI.GridViewColumn, row As Telerik.WinControls.UI.GridRowElement)
        MyBase.Initialize(column, row)
    End Sub

    ''' <summary>
    ''' Handlers are removed before the base disposal so that the buttons no longer call back into
    ''' this element once it is torn down.
    ''' </summary>
    Protected Overrides Sub DisposeManagedResources()
        RemoveHandler radioButtonElement1.MouseDown, AddressOf radioButtonElement1_MouseDown
        RemoveHandler radioButtonElement2.MouseDown, AddressOf radioButtonElement2_MouseDown
        MyBase.DisposeManagedResources()
    End Sub

    Protected Overrides Sub CreateChildElements()
        MyBase.CreateChildElements()
        radioButtonElement1 = New RadRadioButtonElement()
        radioButtonElement1.Margin = New Padding(5, 2, 0, 0)
        ' The 100 by 20 minimum matches the rectangles given to each button in ArrangeOverride.
        radioButtonElement1.MinSize = New Size(100, 20)
        radioButtonElement1.Text = "Loan Policy"
        radioButtonElement2 = New RadRadioButtonElement()
        radioButtonElement2.Margin = New Padding(0, 2, 0, 0)
        radioButtonElement2.MinSize = New Size(100, 20)
        radioButtonElement2.Text = "Owner's Policy"
        ' The add order fixes each button's index in Children, which the index lookups elsewhere
        ' depend on.
        Me.Children.Add(radioButtonElement1)
        Me.Children.Add(radioButtonElement2)
        AddHandler radioButtonElement1.MouseDown, AddressOf radioButtonElement1_MouseDown
        AddHandler radioButtonElement2.MouseDown, AddressOf radioButtonElement2_MouseDown
    End Sub

    ''' <summary>
    ''' Reads the cell's own Value rather than the value argument.
    ''' </summary>
    Protected Overrides Sub SetContentCore(value As Object)
        Dim buttonValue As Integer
        ' All children are cleared first so that at most one shows as on, and none on a row the
        ' grid hands this element after another. The cast expects every child to be a
        ' RadRadioButtonElement.
        For buttonValue = 0 To Me.Children.Count - 1
            DirectCast(Me.Children(buttonValue), RadRadioButtonElement).ToggleState = Telerik.WinControls.Enumerations.ToggleState.Off
        Next

        ' A null or DBNull value leaves every button off.
        If Me.Value Is Nothing OrElse Me.Value Is DBNull.Value Then
            Return
        End If

        ' Value goes through ToString and Integer.Parse, so both a stored 1 and the text "1" turn
        ' the second button on. Non-numeric text throws a FormatException. A number outside 0 to 2
        ' reaches Case Else and leaves every button off after the clearing loop.
        Select Case Integer.Parse(Me.Value.ToString())
            Case 0
                DirectCast(Me.Children(0), RadRadioButtonElement).ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
                Exit Select
            Case 1
                DirectCast(Me.Children(1), RadRadioButtonElement).ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
                Exit Select
            Case 2
                DirectCast(Me.Children(2), RadRadioButtonElement).ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
                Exit Select
            Case Else
                Return
        End Select
    End Sub

    ''' <summary>
    ''' The rectangles are fixed: x = 0 and x = 105 leave a 5-pixel gap between the 100-wide
    ''' buttons. The method returns finalSize unchanged, so the cell keeps the size the grid
    ''' assigned whatever the buttons need.
    ''' </summary>
    Protected Overrides Function ArrangeOverride(finalSize As SizeF) As SizeF
        Me.Children(0).Arrange(New System.Drawing.RectangleF(0, 0, 100, 20))
        Me.Children(1).Arrange(New System.Drawing.RectangleF(105, 0, 100, 20))
        Return finalSize
    End Function

    ''' <summary>
    ''' The grid may hand an existing cell element to another cell. This accepts reuse only for this
    ''' column type on a data row, so a cell of another kind never receives these buttons.
    ''' </summary>
    Public Overrides Function IsCompatible(data As GridViewColumn, context As Object) As Boolean
        Return TypeOf data Is RadioButtonColumnApplyTo AndAlso TypeOf context Is GridDataRowElement
    End Function

    ''' <summary>
    ''' The choice is recorded on mouse press by setting Value directly. The redraw of the buttons
    ''' then comes from SetContentCore reading that Value.
    ''' </summary>
    Private Sub radioButtonElement1_MouseDown(sender As Object, e As MouseEventArgs)
        Me.Value = 0
    End Sub

    Private Sub radioButtonElement2_MouseDown(sender As Object, e As MouseEventArgs)
        Me.Value = 1
    End Sub
End Class
''' <summary>
''' Three-button version of the cell, writing 0, 1 or 2. It uses the same index-based lookup and
''' layout pattern.
''' </summary>
Public Class RadioButtonCellElementTabOrder
    Inherits GridDataCellElement

    Private radioButtonElement1 As RadRadioButtonElement
    Private radioButtonElement2 As RadRadioButtonElement
    Private radioButtonElement3 As RadRadioButtonElement
    Public Sub New(column As GridViewColumn, row As GridRowElement)
        MyBase.New(column, row)
    End Sub

    Protected Overrides ReadOnly Property ThemeEffectiveType() As Type
        Get
            Return GetType(GridDataCellElement)
        End Get
    End Property

    Public Overrides Sub Initialize(column As Telerik.WinControls.UI.GridViewColumn, row As Telerik.WinControls.UI.GridRowElement)
        MyBase.Initialize(column, row)
    End Sub

    Protected Overrides Sub DisposeManagedResources()
        RemoveHandler radioButtonElement1.MouseDown, AddressOf radioButtonElement1_MouseDown
        RemoveHandler radioButtonElement2.MouseDown, AddressOf radioButtonElement2_MouseDown
        RemoveHandler radioButtonElement3.MouseDown, AddressOf radioButtonElement3_MouseDown
        MyBase.DisposeManagedResources()
    End Sub

    Protected Overrides Sub CreateChildElements()
        MyBase.CreateChildElements()
        radioButtonElement1 = New RadRadioButtonElement()
        radioButtonElement1.Margin = New Padding(5, 2, 0, 0)
        radioButtonElement1.MinSize = New Size(65, 20)
        radioButtonElement1.Text = "First"
        ' Each button is created with Enabled False and gray text. Its MouseDown handler is still
        ' attached below.
        radioButtonElement1.Enabled = False
        radioButtonElement1.ForeColor = System.Drawing.Color.Gray
        radioButtonElement2 = New RadRadioButtonElement()
        radioButtonElement2.Margin = New Padding(0, 2, 0, 0)
        radioButtonElement2.MinSize = New Size(65, 20)
        radioButtonElement2.Text = "Second"
        radioButtonElement2.Enabled = False
        radioButtonElement2.ForeColor = System.Drawing.Color.Gray
        radioButtonElement3 = New RadRadioButtonElement()
        radioButtonElement3.Margin = New Padding(0, 2, 0, 0)
        radioButtonElement3.MinSize = New Size(65, 20)
        radioButtonElement3.Text = "Third"
        radioButtonElement3.Enabled = False
        radioButtonElement3.ForeColor = System.Drawing.Color.Gray
        Me.Children.Add(radioButtonElement1)
        Me.Children.Add(radioButtonElement2)
        Me.Children.Add(radioButtonElement3)
        AddHandler radioButtonElement1.MouseDown, AddressOf radioButtonElement1_MouseDown
        AddHandler radioButtonElement2.MouseDown, AddressOf radioButtonElement2_MouseDown
        AddHandler radioButtonElement3.MouseDown, AddressOf radioButtonElement3_MouseDown
    End Sub

    ''' <summary>
    ''' Same mapping as the apply-to cell. Null or DBNull, or a number outside 0 to 2, clears all
    ''' three buttons.
    ''' </summary>
    Protected Overrides Sub SetContentCore(value As Object)
        Dim buttonValue As Integer
        ' Clearing every button first means a reused element never keeps a stale selection from
        ' the row it showed before.
        For buttonValue = 0 To Me.Children.Count - 1
            DirectCast(Me.Children(buttonValue), RadRadioButtonElement).ToggleState = Telerik.WinControls.Enumerations.ToggleState.Off
        Next

        If Me.Value Is Nothing OrElse Me.Value Is DBNull.Value Then
            Return
        End If

        ' Example: a Value of 2 parses to 2 and turns the third button on, with the other two
        ' already off from the loop.
        Select Case Integer.Parse(Me.Value.ToString())
            Case 0
                DirectCast(Me.Children(0), RadRadioButtonElement).ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
                Exit Select
            Case 1
                DirectCast(Me.Children(1), RadRadioButtonElement).ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
                Exit Select
            Case 2
                DirectCast(Me.Children(2), RadRadioButtonElement).ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
                Exit Select
            Case Else
                Return
        End Select
    End Sub

    ''' <summary>
    ''' Three 65-wide buttons at x = 0, 70 and 140 leave 5-pixel gaps and span 205 pixels in all.
    ''' </summary>
    Protected Overrides Function ArrangeOverride(finalSize As SizeF) As SizeF
        Me.Children(0).Arrange(New System.Drawing.RectangleF(0, 0, 65, 20))
        Me.Children(1).Arrange(New System.Drawing.RectangleF(70, 0, 65, 20))
        Me.Children(2).Arrange(New System.Drawing.RectangleF(140, 0, 65, 20))
        Return finalSize
    End Function

    ''' <summary>
    ''' Reuse is allowed only for the tab-order column on a data row, mirroring the apply-to cell.
    ''' </summary>
    Public Overrides Function IsCompatible(data As GridViewColumn, context As Object) As Boolean
        Return TypeOf data Is RadioButtonColumnTabOrder AndAlso TypeOf context Is GridDataRowElement
    End Function

    Private Sub radioButtonElement1_MouseDown(sender As Object, e As MouseEventArgs)
        Me.Value = 0
    End Sub

    Private Sub radioButtonElement2_MouseDown(sender As Object, e As MouseEventArgs)
        Me.Value = 1
    End Sub

    ''' <summary>
    ''' A press on the third button stores 2, the value SetContentCore maps back to Children(2).
    ''' </summary>
    Private Sub radioButtonElement3_MouseDown(sender As Object, e As MouseEventArgs)
        Me.Value = 2
    End Sub
End Class
''' <summary>
''' GetCellType returns the radio cell only for data rows. Any other row info falls through to the
''' base type, so that row keeps the grid's normal cell.
''' </summary>
Public Class RadioButtonColumnApplyTo
    Inherits GridViewDataColumn

    Public Sub New(fieldName As String)
        MyBase.New(fieldName)
    End Sub

    Public Overrides Function GetCellType(row As GridViewRowInfo) As Type
        If TypeOf row Is GridViewDataRowInfo Then
            Return GetType(RadioButtonCellElementApplyTo)
        End If

        Return MyBase.GetCellType(row)
    End Function
End Class
''' <summary>
''' This is the same selection as the apply-to column, but it returns the three-button cell for data
''' rows.
''' </summary>
Public Class RadioButtonColumnTabOrder
    Inherits GridViewDataColumn

    Public Sub New(fieldName As String)
        MyBase.New(fieldName)
    End Sub

    Public Overrides Function GetCellType(row As GridViewRowInfo) As Type
        If TypeOf row Is GridViewDataRowInfo Then
            Return GetType(RadioButtonCellElementTabOrder)
        End If

        Return MyBase.GetCellType(row)
    End Function
End Class
#End Region
