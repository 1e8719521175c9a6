' A modal dialog that turns a choice between two radio buttons into an index, 0 or 1, which the
' caller reads from SelectedIndex once the form closes with OK or Cancel.
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Enumerations

Public Class SelectNewType
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Private Sub uxCancelButton_Click(sender As Object, e As EventArgs) Handles uxCancelButton.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub OkButton_Click(sender As Object, e As EventArgs) Handles OkButton.Click
        ' SelectedIndex keeps its last value after Cancel too, so callers should check for OK
        ' before using it.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Starts at 0, the tracking choice, so the property reads 0 if neither radio button ever turns
    ''' on.
    ''' </summary>
    Private _SelectedIndex As Integer = 0

    Public Property SelectedIndex() As Integer
        Get
            Return _SelectedIndex
        End Get
        Set(ByVal value As Integer)
            _SelectedIndex = value
        End Set

    End Property

    ''' <summary>
    ''' Acts only when the button turns on, so the paired off event from the other button leaves the
    ''' index unchanged.
    ''' </summary>
    Private Sub TrackingRadioButton_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles TrackingRadioButton.ToggleStateChanged
        If TrackingRadioButton.ToggleState = ToggleState.On Then
            _SelectedIndex = 0
        End If

    End Sub

    Private Sub RequiredItemRadioButton_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles RequiredItemRadioButton.ToggleStateChanged
        If RequiredItemRadioButton.ToggleState = ToggleState.On Then
            _SelectedIndex = 1
        End If
    End Sub
End Class
