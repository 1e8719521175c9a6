''' <summary>
''' Replaces the scheduler's standard appointment drawing with a vertical stack that shows the time
''' range, the summary and a Cancel button, and the button deletes the appointment.
''' MyElementProvider gives the scheduler an instance of this class whenever it asks for an
''' AppointmentElement, passing the event as context. CreateChildElements builds the stack,
''' Synchronize refills its text from the bound event, and DrawEventText stays empty so the base
''' text is not painted under the stack.
''' </summary>
Public Class Appointments : Inherits Telerik.WinControls.UI.AppointmentElement
	Private panel As Telerik.WinControls.UI.StackLayoutElement
	Private button As Telerik.WinControls.UI.RadButtonElement
	Private timeInterval As Telerik.WinControls.UI.LightVisualElement
	Private description As Telerik.WinControls.UI.LightVisualElement

	Public Sub New(ByVal scheduler As Telerik.WinControls.UI.RadScheduler, ByVal view As Telerik.WinControls.UI.SchedulerView, ByVal appointment As Telerik.WinControls.UI.IEvent)
		MyBase.New(scheduler, view, appointment)
	End Sub
	Protected Overrides Sub CreateChildElements()
		MyBase.CreateChildElements()

		Me.panel = New Telerik.WinControls.UI.StackLayoutElement()
		Me.button = New Telerik.WinControls.UI.RadButtonElement()
		Me.timeInterval = New Telerik.WinControls.UI.LightVisualElement()
		Me.description = New Telerik.WinControls.UI.LightVisualElement()

		Me.panel.StretchHorizontally = True
		Me.panel.StretchVertically = True
		Me.panel.Orientation = System.Windows.Forms.Orientation.Vertical

		Me.panel.Children.Add(Me.timeInterval)
		Me.panel.Children.Add(Me.description)
		Me.panel.Children.Add(Me.button)

		AddHandler button.Click, AddressOf button_Click

		Me.button.Text = "Cancel"
		' The panel and both text elements pass mouse input on to the appointment element, so
		' clicks on them act on the appointment as usual; only the button keeps its own input so
		' its Click fires.
		Me.panel.ShouldHandleMouseInput = False
		Me.panel.NotifyParentOnMouseInput = True
		Me.timeInterval.ShouldHandleMouseInput = False
		Me.timeInterval.NotifyParentOnMouseInput = True
		Me.description.ShouldHandleMouseInput = False
		Me.description.NotifyParentOnMouseInput = True
		Me.button.ShouldHandleMouseInput = True
		Me.Children.Add(Me.panel)
	End Sub

	Private Sub button_Click(ByVal sender As Object, ByVal e As EventArgs)
		' Removes the bound event from the scheduler's collection, not just this element from the
		' display.
		Me.Scheduler.Appointments.Remove(Me.Appointment)
	End Sub

	Public Overrides Sub Synchronize()
		MyBase.Synchronize()

		' Times use the current culture's long time format, so under en-US a 9:00 to 10:30 event
		' shows "9:00:00 AM - 10:30:00 AM".
		Me.timeInterval.Text = Appointment.Start.ToLongTimeString() + " - " + Appointment.[End].ToLongTimeString()
        Me.description.Text = Appointment.Summary
	End Sub
	Public Overrides Sub DrawEventText(ByVal graphics As Telerik.WinControls.Paint.IGraphics)
		'Do nothing.
	End Sub


End Class

Public Class MyElementProvider : Inherits Telerik.WinControls.UI.SchedulerElementProvider
	Public Sub New(ByVal scheduler As Telerik.WinControls.UI.RadScheduler)
		MyBase.New(scheduler)
	End Sub

	Protected Overrides Function CreateElement(Of T As Class)(ByVal view As Telerik.WinControls.UI.SchedulerView, ByVal context As Object) As T
		Dim element As T

		' Only requests for exactly AppointmentElement are replaced, and every other type goes to
		' the base provider. TryCast succeeds because Appointments derives from
		' AppointmentElement.
		If GetType(T) Is GetType(Telerik.WinControls.UI.AppointmentElement) Then
			element = TryCast(New Appointments(Scheduler, view, DirectCast(context, Telerik.WinControls.UI.IEvent)), T)
		Else
			element = MyBase.CreateElement(Of T)(view, context)
		End If

		Return element
    End Function

End Class
