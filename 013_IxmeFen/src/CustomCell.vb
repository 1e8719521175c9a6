' Gives the grid column named "CustomColumn" a cell that shows two buttons side by side in each
' data row. The provider is asked for cell elements by the grid. CreateElement builds a CustomCell
' only for that column in a data row, and IsCompatible lets an existing CustomCell be reused only
' in that same place. Each CustomCell creates its two buttons once in CreateChildElements.
' SetContentCore relabels or hides them as the cell's value changes, and ArrangeOverride splits
' the cell's width between them.
Imports System.Drawing
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Public Class CustomCellProvider
	Inherits CellElementProvider
	'
	Public Sub New(ByVal tableElement As GridTableElement)
		MyBase.New(tableElement)
	End Sub
	'
	Public Overrides Function CreateElement(ByVal data As GridViewColumn, ByVal context As Object) As IVirtualizedElement(Of GridViewColumn)
		' TryCast yields Nothing for any row element that is not a data row, so header and other
		' rows fall through to the base provider.
		Dim dataRowElement As GridDataRowElement = TryCast(context, GridDataRowElement)

		If String.Equals(data.Name, "CustomColumn") AndAlso (dataRowElement IsNot Nothing) Then
			Return New CustomCell(data, dataRowElement)
		End If

		Return MyBase.CreateElement(data, context)
	End Function

	Public Overrides Function IsCompatible(ByVal element As IVirtualizedElement(Of GridViewColumn), ByVal data As GridViewColumn, ByVal context As Object) As Boolean
		' The explicit False keeps a CustomCell out of every slot except a data-row cell of
		' CustomColumn, whatever the base check would return for it.
		If String.Equals(data.Name, "CustomColumn") AndAlso (TypeOf (context) Is GridDataRowElement) Then
			Return TypeOf (element) Is CustomCell
		ElseIf TypeOf (element) Is CustomCell Then
			Return False
		End If

		Return MyBase.IsCompatible(element, data, context)
	End Function
End Class
'
Public Class CustomCell
	Inherits GridDataCellElement
	'
	Protected Overrides ReadOnly Property ThemeEffectiveType() As Type
		Get
			' Reports the base cell type for theming, so this cell takes the styles of an ordinary
			' data cell.
			Return GetType(GridDataCellElement)
		End Get
	End Property

	Public Property Button1Element As RadButtonElement
		Get
			Return _Button1Element
		End Get
		Set(ByVal value As RadButtonElement)
			_Button1Element = value
		End Set
	End Property
	Dim _Button1Element As RadButtonElement
	'
	Public Property Button2Element As RadButtonElement
		Get
			Return _Button2Element
		End Get
		Set(ByVal value As RadButtonElement)
			_Button2Element = value
		End Set
	End Property
	Dim _Button2Element As RadButtonElement
	'
	Public Sub New(ByVal column As GridViewColumn, ByVal row As GridRowElement)
		MyBase.New(column, row)
	End Sub

	Protected Overrides Sub CreateChildElements()
		' Both buttons share the same layout settings and differ only in label and click handler;
		' the properties keep references so SetContentCore can change them later.
		Dim B1 As New RadButtonElement()
		B1.Text = "Button1"
		B1.Margin = New Padding(0, 2, 0, 0)
		B1.MinSize = New Size(20, 20)
		B1.ImageAlignment = ContentAlignment.MiddleCenter
		AddHandler B1.Click, AddressOf Me.button1_Click
		Button1Element = B1
		'
		Dim B2 As New RadButtonElement()
		B2.Text = "Button2"
		B2.Margin = New Padding(0, 2, 0, 0)
		B2.MinSize = New Size(20, 20)
		B2.ImageAlignment = ContentAlignment.MiddleCenter
		AddHandler B2.Click, AddressOf Me.button2_Click
		Button2Element = B2
		'
		Me.Children.Add(B1)
		Me.Children.Add(B2)
		' The buttons are added before the base call, so they sit at Children(0) and Children(1),
		' where ArrangeOverride looks for them.
		MyBase.CreateChildElements()
	End Sub

	Private Sub button2_Click(ByVal sender As Object, ByVal e As EventArgs)
		MessageBox.Show("Button2 pressed")
	End Sub
	'
	Private Sub button1_Click(ByVal sender As Object, ByVal e As EventArgs)
		MessageBox.Show("Button1 pressed")
	End Sub
	'
	Protected Overrides Sub SetContentCore(ByVal value As Object)
		' Values "77", "1" and "3" hide Button1 and label only Button2, e.g. "Button2:3"; any
		' other value, e.g. 5, gives "Button1:5" and "Button2:5". Visibility is set again in every
		' branch because a cell element is reused for other rows.
		If (Me.Value IsNot Nothing) Then
			If (value.ToString = "77") OrElse (value.ToString = "1") OrElse (value.ToString = "3") Then
				Button1Element.Visibility = ElementVisibility.Hidden
				Button2Element.Text = "Button2:" & value
			Else
				Button1Element.Visibility = ElementVisibility.Visible
				Button1Element.Text = "Button1:" & value
				Button2Element.Text = "Button2:" & value
			End If
		Else
			Button1Element.Visibility = ElementVisibility.Visible
			Button1Element.Text = "Button1"
			Button2Element.Text = "Button2"
		End If
	End Sub

	Protected Overrides Function ArrangeOverride(ByVal finalSize As SizeF) As SizeF
		' Layout happens only when exactly two children are present.
		If Me.Children.Count = 2 Then
			' Each button gets half the width minus 1, leaving a 2-pixel gap, and both are centred
			' on the first button's height, one pixel high. E.g. finalSize 200×30 with desired
			' height 20 puts Button1 at (0,4) and Button2 at (101,4), each 99×20.
			Me.Children(0).Arrange(New RectangleF(0, (finalSize.Height / 2) - (Me.Children(0).DesiredSize.Height / 2 + 1), (finalSize.Width / 2) - 1, Me.Children(0).DesiredSize.Height))
			Me.Children(1).Arrange(New RectangleF((finalSize.Width / 2) + 1, (finalSize.Height / 2) - (Me.Children(0).DesiredSize.Height / 2 + 1), (finalSize.Width / 2) - 1, Me.Children(1).DesiredSize.Height))
		End If
		'
		Me.UpdateInfo()
		'
		Return finalSize
	End Function
End Class
