' Lets the user lay out and preview an envelope in a TX Text Control and choose the printer, paper
' size, bin, orientation, zoom and page range. Load reads the saved envelope settings, fills the
' address box from the selected card and lists the installed printers. Selecting the default
' printer fills the paper-size and bin lists, and selecting a paper size rebuilds the preview
' through LoadEnvelope. The settings object ccEnvelopes is shared by the handlers: its saved bin
' and size pick the first combo values, and the position and return-address controls write back
' into it. Callers set iEnvelopeBehavior and sEnvelopeText before showing the form, because
' Activated reads them.
Option Strict Off
Option Explicit On

Imports CALMENO.DAL.EDMX.Models
Imports TXTextControl
Imports IxmeFen.Methods.fileHandling
Imports System.Drawing.Printing

Partial Public Class frmEnvelopePrinter
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Card whose name and mailing address fill txtEnvelopeText during Load; it must be set before
    ''' the form loads to have any effect.
    ''' </summary>
    Public selectedCard As Card
    ''' <summary>
    ''' Builder reused by Load and LoadPrinterSettings; LoadEnvelope declares a local of the same
    ''' name, which hides this field there.
    ''' </summary>
    Dim str As System.Text.StringBuilder

    ''' <summary>
    ''' Chooses what InitializeScreen loads on activation; only iEnvelopeText has a loading step,
    ''' and the other cases do nothing.
    ''' </summary>
    Enum EnvelopeBehaviorEnum
        iEnvelopeText
        iFileNumber
        iOrderDate
        iCardGroups
    End Enum

    ''' <summary>
    ''' Starts as iEnvelopeText, the enum's zero value, so LoadEnvelopeText runs on activation even
    ''' if the caller never sets iEnvelopeBehavior.
    ''' </summary>
    Private l_iEnvelopeBehavior As EnvelopeBehaviorEnum
    Private l_sEnvelopeText As String

    Dim sEnvelopePrinter As String
    ''' <summary>
    ''' Envelope settings shared by the handlers. Load replaces this default instance with the saved
    ''' one when GetSettings returns one, and FormClosed releases it.
    ''' </summary>
    Dim ccEnvelopes As New dalreZa.Envelopes


    ''' <summary>
    ''' Envelope text entries: nDataCount is the index of the last entry, with -1 meaning none, and
    ''' nDataBookmark is reset to 0 on each reload.
    ''' </summary>
    Dim sData() As String
    Dim nDataCount As Integer
    Dim nDataBookmark As Integer
    ''' <summary>
    ''' True from the start of Load until the first Activated has run InitializeScreen.
    ''' </summary>
    Dim bLoading As Boolean


    Dim nDataCounter As Integer
    ''' <summary>
    ''' The form's KeyPress discards Enter unless this is True.
    ''' </summary>
    Dim bMultilineText As Boolean

    Dim bAddMode As Boolean
    ''' <summary>
    ''' Form position; a value of 0 counts as unset and is replaced from windowPosition at the end
    ''' of Load.
    ''' </summary>
    Public nLeft As Single
    Public nTop As Single

    ''' <summary>
    ''' Write-only inputs read by InitializeScreen and LoadEnvelopeText on activation, so set them
    ''' before the form is shown.
    ''' </summary>
    Public WriteOnly Property iEnvelopeBehavior() As EnvelopeBehaviorEnum
        Set(ByVal Value As EnvelopeBehaviorEnum)
            l_iEnvelopeBehavior = Value
        End Set
    End Property

    Public WriteOnly Property sEnvelopeText() As String
        Set(ByVal Value As String)
            l_sEnvelopeText = Value
        End Set
    End Property

    Private Sub frmEnvelopePrinter_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error Resume Next

        bLoading = True

        ' Settings must be loaded before LoadPrinterSettings, because selecting the default
        ' printer fires the handler that reads the saved bin and paper size. Without a saved
        ' Envelopes.xml the defaults are kept.
        ccEnvelopes = If(dalreZa.Envelopes.GetSettings, ccEnvelopes)
        sEnvelopePrinter = currentPrinter


        uxDocZoomManual.Text = CStr(50)
        ' Landscape is the default. Any orientation handler raised here does nothing yet, because
        ' no paper size is bound until a printer is selected.
        Orientation_landscape.IsChecked = True

        ' Address layout: the name, the first street, the second street only when it is not empty,
        ' then "City, ST Zip" with no trailing newline. For example, a card with no second street
        ' gives three lines.
        If selectedCard IsNot Nothing Then
            str = New System.Text.StringBuilder
            str.Append(selectedCard.CARDNAME).Append(Environment.NewLine)
            str.Append(selectedCard.CARDSTRET1).Append(Environment.NewLine)
            If Not String.IsNullOrEmpty(selectedCard.CARDSTRET2) Then
                str.Append(selectedCard.CARDSTRET2).Append(Environment.NewLine)
            End If
            str.Append(selectedCard.CARDCITY).Append(", ").Append(selectedCard.CARDSTATE).Append(" ").Append(selectedCard.CARDZIP)
            txtEnvelopeText.Text = str.ToString
        End If

        ' Selecting the default printer here fills the paper and bin lists, and through the
        ' paper-size handler it draws the first preview.
        LoadPrinterSettings()

        If nLeft = 0 Then
            nLeft = windowPosition.Left
        End If
        If nTop = 0 Then
            nTop = windowPosition.Top
        End If

    End Sub


    ''' <summary>
    ''' Runs on every activation, not only the first, so InitializeScreen copies the envelope text
    ''' into the box again whenever the form regains focus.
    ''' </summary>
    Private Sub frmEnvelopePrinter_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

        On Error Resume Next

        InitializeScreen()
        bLoading = False

    End Sub

    Private Sub frmEnvelopePrinter_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        On Error Resume Next

    End Sub

    ''' <summary>
    ''' Enter (13) and Escape (27) compare equal to Keys.Enter and Keys.Escape because those key
    ''' codes match the characters' ASCII values. Setting KeyAscii to 0 turns the key into Chr(0)
    ''' and marks the event handled, which discards Enter.
    ''' </summary>
    Private Sub frmEnvelopePrinter_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If KeyAscii = Keys.Enter Then 'enter key
            If bMultilineText = False Then
                KeyAscii = 0
            End If
        ElseIf KeyAscii = Keys.Escape Then 'esc key
            Me.Close()
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub frmEnvelopePrinter_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        ccEnvelopes = Nothing
        Me.Dispose()

    End Sub


    ''' <summary>
    ''' Adds printers in enumeration order, so iCtr always equals each printer's index in
    ''' uxPrinters. Marking the default printer's item as selected raises
    ''' uxPrinters_SelectedIndexChanged. The card address is then rebuilt in the same layout used in
    ''' Load.
    ''' </summary>
    Private Sub LoadPrinterSettings()
        Dim iCtr As Integer = 0

        For Each sPrinter As Object In PrinterSettings.InstalledPrinters
            uxPrinters.Items.Add(sPrinter)
            Dim printer = New System.Drawing.Printing.PrinterSettings With {.PrinterName = sPrinter.ToString}
            If printer.IsDefaultPrinter Then
                uxPrinters.Items(iCtr).Selected = True
            End If
            iCtr += 1
        Next

        If selectedCard IsNot Nothing Then
            str = New System.Text.StringBuilder
            str.Append(selectedCard.CARDNAME).Append(Environment.NewLine)
            str.Append(selectedCard.CARDSTRET1).Append(Environment.NewLine)
            If Not String.IsNullOrEmpty(selectedCard.CARDSTRET2) Then
                str.Append(selectedCard.CARDSTRET2).Append(Environment.NewLine)
            End If
            str.Append(selectedCard.CARDCITY).Append(", ").Append(selectedCard.CARDSTATE).Append(" ").Append(selectedCard.CARDZIP)
            txtEnvelopeText.Text = str.ToString
        End If

    End Sub

    ''' <summary>
    ''' Rebinds the paper-size and bin lists for the printer whose name equals the list text. It
    ''' then selects the saved bin and size by RawKind, which both combos use as ValueMember.
    ''' </summary>
    Private Sub uxPrinters_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxPrinters.SelectedIndexChanged
        If Not String.IsNullOrEmpty(uxPrinters.Text) Then
            cboEnvelopes.Items.Clear()
            cboBins.Items.Clear()
            Dim papers = New List(Of PaperSize)
            For Each sPrinter As Object In PrinterSettings.InstalledPrinters
                If sPrinter.ToString.Equals(uxPrinters.Text) Then
                    Dim printer = New System.Drawing.Printing.PrinterSettings With {.PrinterName = sPrinter.ToString}
                    cboEnvelopes.DisplayMember = "PaperName"
                    cboEnvelopes.ValueMember = "RawKind"
                    ' PaperSizes is copied into a List(Of PaperSize) before binding, while
                    ' PaperSources is bound as it is.
                    Dim objPaper As List(Of PaperSize) = New List(Of PaperSize)
                    For Each sSize As PaperSize In printer.PaperSizes
                        objPaper.Add(sSize)
                    Next
                    cboEnvelopes.DataSource = objPaper
                    cboBins.DisplayMember = "SourceName"
                    cboBins.ValueMember = "RawKind"
                    cboBins.DataSource = printer.PaperSources
                End If
            Next
            ' Runs after the loop so the saved values select items in the freshly bound lists.
            ' Setting the size raises cboEnvelopes_SelectedIndexChanged.
            cboBins.SelectedValue = ccEnvelopes.iPaperBin
            cboEnvelopes.SelectedValue = ccEnvelopes.iPaperSize
        End If
    End Sub

    Private Sub cboEnvelopes_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles cboEnvelopes.SelectedIndexChanged
        If cboEnvelopes.SelectedItem Is Nothing Then Exit Sub
        Dim newEnv As PaperSize = cboEnvelopes.SelectedItem.DataBoundItem
        ' PaperSize dimensions are in hundredths of an inch, so dividing by 100 gives the limit in
        ' inches for the position boxes; for example, a width of 950 allows at most 9.5.
        txtAddressPositionLeft.Maximum = newEnv.Width / 100
        txtAddressPositionTop.Maximum = newEnv.Height / 100

        LoadEnvelope()

    End Sub

    ''' <summary>
    ''' Handles both orientation buttons. A switch unchecks one button and checks the other, so the
    ''' preview is rebuilt once for each.
    ''' </summary>
    Private Sub Orientation_Portrait_CheckStateChanged(sender As Object, e As EventArgs) Handles Orientation_Portrait.CheckStateChanged, Orientation_landscape.CheckStateChanged
        LoadEnvelope()
    End Sub


    ''' <summary>
    ''' Rebuilds the whole preview from the selected paper size: it clears the document, sets the
    ''' page size and zero margins, recreates one text frame and writes the return address when
    ''' asked. Does nothing while no paper size is selected.
    ''' </summary>
    Private Sub LoadEnvelope()
        If cboEnvelopes.SelectedItem IsNot Nothing Then
            Dim item As PaperSize = cboEnvelopes.SelectedItem.DataBoundItem
            With TextControl1
                .Clear()
                .SelectAll()
                .Selection.Text = ""
                ' Landscape passes the PaperSize Height as the page width and Width as the page
                ' height; portrait keeps them in the given order.
                If Orientation_landscape.IsChecked Then
                    .PageSize = New PageSize(item.Height, item.Width)
                Else
                    .PageSize = New PageSize(item.Width, item.Height)
                End If

                .PageMargins.Right = 0
                .PageMargins.Bottom = 0
                .PageMargins.Top = 0
                .PageMargins.Left = 0

                Dim product_tf As New TextField("product")
                product_tf.Name = "product"
                Dim product1_tf As New TextField("product1")
                product1_tf.Name = "product1"

                'Reset Text Frames
                TextControl1.TextFrames.Clear()

                ' The frames were cleared just above, so after this Add exactly one frame, named
                ' test, exists.
                Dim frame = New TXTextControl.TextFrame(New Size(6000, 4000))
                frame.Name = "test"
                .TextFrames.Add(frame, 0)

                For Each Field As TextField In TextControl1.TextFields
                    If Field.Name = "product" Then
                        Dim currentposition = New InputPosition(New Point(0, 0))
                        .InputPosition = currentposition
                        Field.Text = "TX Text Control"

                    ElseIf Field.Name = "product1" Then
                        Field.Text = "my test "
                    End If
                Next
                For Each _frame As TextFrame In TextControl1.TextFrames
                    If _frame.Name = "test" Then
                        _frame.TextFields.Add(New TextField("TX Text Control frame"))
                    ElseIf _frame.Name = "product1" Then

                    End If
                Next

                'Load address
                If chkPrintReturnAddress.Checked = True Then
                    ' Positions are stored in inches and multiplied by 1440 to get twips; for
                    ' example, 0.5 inch left and 0.25 inch top give the point (720, 360).
                    Dim loc = New Point(ccEnvelopes.nReturnAddressPositionLeft * 1440, ccEnvelopes.nReturnAddressPositionTop * 1440)
                    Dim currentposition = New InputPosition(loc)
                    .InputPosition = currentposition
                    ' The company address skips an empty second street and ends with a single
                    ' city-state-zip line.
                    Dim str = New System.Text.StringBuilder
                    str.Append(ccApp.CompanyInfo.CompanyName).Append(Environment.NewLine)
                    str.Append(ccApp.CompanyInfo.CompanyStreet1).Append(Environment.NewLine)
                    If Not String.IsNullOrEmpty(ccApp.CompanyInfo.CompanyStreet2) Then
                        str.Append(ccApp.CompanyInfo.CompanyStreet2).Append(Environment.NewLine)
                    End If
                    str.Append(ccApp.CompanyInfo.CompanyCityStateZip)
                    .Text = str.ToString
                End If
            End With
        End If
    End Sub

    Private Sub chkPrintReturnAddress_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkPrintReturnAddress.CheckStateChanged
        ' The raw CheckState is stored in the settings; Option Strict Off allows this without an
        ' explicit conversion.
        ccEnvelopes.iPrintReturnAddress = chkPrintReturnAddress.CheckState
        ' The position boxes are enabled only in the Checked state; the Indeterminate state
        ' disables them, as Unchecked does.
        If chkPrintReturnAddress.CheckState = System.Windows.Forms.CheckState.Checked Then
            txtReturnAddressPositionLeft.Enabled = True
            txtReturnAddressPositionLeft.BackColor = System.Drawing.Color.White
            txtReturnAddressPositionTop.Enabled = True
            txtReturnAddressPositionTop.BackColor = System.Drawing.Color.White
        Else
            txtReturnAddressPositionLeft.Enabled = False
            txtReturnAddressPositionTop.Enabled = False
        End If

        LoadEnvelope()

    End Sub

    Private Sub cmdCancelPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancelPrint.Click
        On Error Resume Next

    End Sub

    Private Sub SelectFont()
        On Error GoTo L0

L0:
        Exit Sub
    End Sub


    ''' <summary>
    ''' Errors in the loading step are ignored. Behaviors other than iEnvelopeText leave the screen
    ''' as Load set it.
    ''' </summary>
    Private Sub InitializeScreen()

        On Error Resume Next

        Select Case l_iEnvelopeBehavior

            Case EnvelopeBehaviorEnum.iEnvelopeText
                LoadEnvelopeText()

            Case EnvelopeBehaviorEnum.iFileNumber

            Case EnvelopeBehaviorEnum.iOrderDate

            Case EnvelopeBehaviorEnum.iCardGroups

        End Select

    End Sub


    Private Sub LoadEnvelopeText()

        On Error Resume Next

        ' Split on an empty string returns a one-element array holding an empty string, so
        ' emptiness is marked by nDataCount being -1, not by the array length.
        sData = Split("", " ")
        nDataCount = -1
        nDataBookmark = 0

        ' Comparing with vbNullString treats Nothing and an empty string alike, because VB string
        ' equality counts them as equal.
        If l_sEnvelopeText <> vbNullString Then
            nDataCount = nDataCount + 1
            ReDim sData(nDataCount)
            sData(nDataCount) = l_sEnvelopeText
        End If

        ' Without envelope text the box keeps what it holds: the selected card's address from
        ' Load, or what the user typed.
        If l_sEnvelopeText <> vbNullString Then txtEnvelopeText.Text = l_sEnvelopeText

    End Sub

    ''' <summary>
    ''' Filters a typed character down to digits. Backspace passes unchanged, and anything below "0"
    ''' (48) or above "9" (57) becomes 0, which a KeyPress caller can treat as discarded. For
    ''' example, 53 ("5") is returned as it is and 46 (".") becomes 0.
    ''' </summary>
    Private Function NumberKeyAscii(ByVal iKeyPressAscii As Short) As Short
        Dim NumberKeyAsciiRet As Short

        NumberKeyAsciiRet = iKeyPressAscii

        If iKeyPressAscii = KeyAscii.BackspaceKey Then
            'do nothing
        Else
            'allow only numbers
            If iKeyPressAscii < Asc("0") Then
                NumberKeyAsciiRet = 0
            End If
            If iKeyPressAscii > Asc("9") Then
                NumberKeyAsciiRet = 0
            End If
        End If

        Return NumberKeyAsciiRet

    End Function


    ''' <summary>
    ''' The three page-range buttons share this handler and are told apart by their Tag of 0, 1 or
    ''' 2. Unchecking also raises the event, so only the button that became checked acts.
    ''' </summary>
    Private Sub optPagesSelection_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _optPagesSelection_0.CheckStateChanged, _optPagesSelection_1.CheckStateChanged, _optPagesSelection_2.CheckStateChanged

        If eventSender.Checked Then
            Dim cbo As Telerik.WinControls.UI.RadRadioButton = eventSender
            Dim Index As Short = cbo.Tag
            ' Error trapping starts only here, so a failure while reading Checked or converting
            ' Tag is not suppressed.
            On Error Resume Next
            Select Case Index
                Case 0 'ALL PAGES
                    txtFromPage.Value = 1
                    ' "All pages" sets the range from 1 to the control's current page count and
                    ' locks both boxes.
                    txtToPage.Value = TextControl1.Pages()
                    txtFromPage.Enabled = False
                    txtToPage.Enabled = False
                Case 1 'Current PAGE
                    ' "Current page" only locks the boxes and leaves their last values in place.
                    txtFromPage.Enabled = False
                    txtToPage.Enabled = False
                Case 2 'Pages 
                    txtFromPage.Enabled = True
                    txtToPage.Enabled = True
                Case Else
            End Select
        End If

    End Sub


    Private Sub uxDocZoomInPage_Click(sender As Object, e As EventArgs) Handles uxDocZoomInPage.Click
        Dim nZoom As Integer = 100
        ' Multiplies ZoomFactor by 1.5 and by 100, converts the result to an Integer and caps it
        ' at 400 before applying it and showing it in the zoom box.
        Dim iZoom As Integer = TextControl1.ZoomFactor * 1.5 * 100
        If iZoom > 400 Then iZoom = 400
        TextControl1.Zoom(iZoom)

        nZoom = iZoom
        uxDocZoomManual.Text = nZoom.ToString
    End Sub

    Private Sub uxDocZoomOutPage_Click(sender As Object, e As EventArgs) Handles uxDocZoomOutPage.Click
        Dim nZoom As Integer = 100
        ' Divides ZoomFactor by 1.5, multiplies by 100 and raises the result to at least 25. The
        ' Integer conversion rounds halves to the even number.
        Dim iZoom As Integer = TextControl1.ZoomFactor / 1.5 * 100
        If iZoom < 25 Then iZoom = 25
        TextControl1.Zoom(iZoom)
        nZoom = iZoom
        uxDocZoomManual.Text = nZoom.ToString
    End Sub

    ''' <summary>
    ''' Applies a typed zoom only on Enter and only when the sender is a RadDropDownListElement. The
    ''' value is clamped to the range 25 to 400, so 10 becomes 25 and 500 becomes 400, but the box
    ''' text keeps what the user typed.
    ''' </summary>
    Private Sub uxDocZoomManual_KeyPress(sender As Object, e As KeyPressEventArgs) Handles uxDocZoomManual.KeyPress

        If e.KeyChar = Chr(Keys.Return) Then
            Dim cbo As Telerik.WinControls.UI.RadDropDownListElement = TryCast(sender, Telerik.WinControls.UI.RadDropDownListElement)
            If cbo IsNot Nothing Then
                ' Text that is not a number is left unapplied. With Option Strict Off, a number is
                ' converted implicitly.
                If Not IsNumeric(cbo.TextBox.Text) Then Return
                ' A decimal entry such as 75.6 is rounded to 76 by this conversion.
                Dim zoomValueInPercent As Integer = cbo.TextBox.Text

                If zoomValueInPercent < 25 Then
                    zoomValueInPercent = 25
                Else
                    If zoomValueInPercent > 400 Then
                        zoomValueInPercent = 400
                    End If

                End If

                TextControl1.Zoom(zoomValueInPercent)
            End If
        End If

    End Sub

    Private Sub uxDocZoomManual_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxDocZoomManual.SelectedIndexChanged
        Dim cbo As Telerik.WinControls.UI.RadDropDownListElement = TryCast(sender, Telerik.WinControls.UI.RadDropDownListElement)
        If cbo IsNot Nothing Then
            If cbo.SelectedItem IsNot Nothing Then
                ' A picked list item is applied through CInt without the 25 to 400 clamp used for
                ' typed values.
                TextControl1.Zoom(CInt(cbo.SelectedItem.Text))
            End If
        End If

    End Sub

    Private Sub txtAddressPositionLeft_ValueChanged(sender As Object, e As EventArgs) Handles txtAddressPositionLeft.ValueChanged
        ' The value is stored and the preview rebuilt only while it is within the Maximum that
        ' cboEnvelopes_SelectedIndexChanged sets from the paper width.
        If txtAddressPositionLeft.Value <= txtAddressPositionLeft.Maximum Then
            ccEnvelopes.nAddressPositionLeft = txtAddressPositionLeft.Value
            LoadEnvelope()
        End If

    End Sub

    Private Sub txtAddressPositionTop_ValueChanged(sender As Object, e As EventArgs) Handles txtAddressPositionTop.ValueChanged
        ' Same rule as the left position, with the Maximum taken from the paper height.
        If txtAddressPositionTop.Value <= txtAddressPositionTop.Maximum Then
            ccEnvelopes.nAddressPositionTop = txtAddressPositionTop.Value
            LoadEnvelope()
        End If

    End Sub
End Class
