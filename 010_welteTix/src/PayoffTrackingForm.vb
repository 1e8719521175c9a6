' Declares the controls and starting state of a Telerik RadForm: an orders grid, a submit button,
' text boxes for the fourth and fifth additional contacts, a notes box, a need-by date picker, a
' text-editor control, a file dialog and an image list. Public fields hold values the form works
' from, and because they are public, a caller can set them before showing the form. The
' constructor builds the controls, and Dispose releases the component container when the form
' closes.
Imports welteTix.Models.Dto.PaymentTracking
Imports System.Net.Mail
Imports welteTix.Models.Credentials
Imports welteTix.Models.Dto.CC_DB

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PayoffTrackingForm
    Inherits Telerik.WinControls.UI.RadForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if releasing the component container throws.
        Try
            ' disposing is False on the finalizer path, so managed components are released only on
            ' an explicit Dispose, and only when a container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses anywhere in this partial class bind to these controls'
    ''' events.
    ''' </summary>
    Friend WithEvents RadGroupBox6 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadGroupBox7 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxPaymentTrackingOrdersGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxSubmitPaymentTrackingButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAdditionalContactEmail5 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxAdditionalContactType5 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel32 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel33 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAdditionalContactName5 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel34 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel35 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAdditionalContactEmail4 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxAdditionalContactType4 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel28 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel29 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAdditionalContactName4 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel30 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel31 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadGroupBox8 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxNotesTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    ''' <summary>
    ''' Unlike the other controls, this one is Private, so only this class can reach it.
    ''' </summary>
    Private WithEvents _textControl As TXTextControl.TextControl
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents uxNeedByDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents RadLabel36 As Telerik.WinControls.UI.RadLabel

    Public args As String()
    Public partner As String = String.Empty
    Public creds As LinkCredentials = Nothing
    ''' <summary>
    ''' errorDesc starts at "**SUCCESS**" and keeps that value unless something reassigns it.
    ''' </summary>
    Public errorDesc As String = "**SUCCESS**"

    ''' <summary>
    ''' logo, creds and dbEngine start as Nothing, and clientId and ccMasterId start at 0, so
    ''' readers must handle these defaults until a caller assigns them.
    ''' </summary>
    Public logo As Image = Nothing
    Public clientId As Integer = 0
    Public ccMasterId As Long = 0

    Public docsInCloud As Boolean = False
    Public dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' _docs is created with the form, so it begins empty rather than Nothing, while ccFile starts
    ''' as Nothing.
    ''' </summary>
    Private _docs As New List(Of AttachDocuments)
    Private ccFile As ccLink.FullFile = Nothing

    ''' <summary>
    ''' InitializeComponent runs first so every control exists before the form is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
