' The form's click handlers pass the current file's context to a ccData or ccDataSync helper. A
' mouse-down on the property label uses reflection to reach the label's rendered HTML text layout.
' It finds the linked word under the cursor, removes the parentheses from its text and opens the
' email form with it. Three buttons each build the same 18-slot string array of client, file,
' path, branch email and two file fields, and differ only in the program number passed to
' StartProgram. Nested classes hold notification responses and charge totals.
Imports System.Drawing
Imports System.Linq
Imports System.Web
Imports System.Windows.Forms
Imports welteTix.ccLink
Imports welteTix.CefSharp
Imports welteTix.CefSharp.WinForms
Imports welteTix.Gmail.Data
Imports welteTix.Model
Imports welteTix.TXTextControl.DocumentServer
Imports welteTix.TXTextControl.DocumentServer.SignatureProcess
Imports DTI.ImageMan
Imports DTI.ImageMan.Codecs
Imports EASendMail
Imports EPPlus.Utils
Imports FedexShipClassLib.ClientJson
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports Telerik.WinControls
Imports Telerik.WinControls.Effects
Imports Telerik.WinControls.Primitives
Imports Telerik.WinControls.TextPrimitiveUtils
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Docking
Imports Telerik.WinControls.UI.Localization
Imports TXTextControl
Imports TXTextControl.Web

Partial Public Class FileNumberInfo
    Inherits RadForm

    Private Sub uxPropertyLabel_MouseDown(sender As Object, e As MouseEventArgs) Handles uxPropertyLabel.MouseDown

        ' Reflection reads the non-public textPrimitiveImpl field of the element at
        ' Children(2).Children(1) and casts it to TextPrimitiveHtmlImpl to get its laid-out
        ' TextBlock. This depends on the label's element tree and on that private field. If either
        ' differs, GetField returns Nothing or the DirectCast fails, and the exception is not
        ' caught here.
        Dim tb = DirectCast(uxPropertyLabel.LabelElement.Children(2).Children(1).[GetType]().
            GetField("textPrimitiveImpl", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.SetProperty).
            GetValue(uxPropertyLabel.LabelElement.Children(2).Children(1)), TextPrimitiveHtmlImpl).TextBlock

        ' find the link block under the mouse
        Dim fText As Telerik.WinControls.TextPrimitiveUtils.FormattedText
        fText = IsMouseOverBlock(tb, e, uxPropertyLabel)
        ' A click on plain text or empty space opens nothing, and the handler only refreshes the
        ' label.
        If fText IsNot Nothing Then
                Dim s = fText.Text
                ' Every parenthesis is removed, not just the outer pair, so a link text of
                ' "(Seller)" becomes "Seller".
                s = s.Replace("(", String.Empty)
                s = s.Replace(")", String.Empty)
                Dim ccData As New ccData
                ' The cleaned link text is the eleventh argument; the other arguments come from
                ' the form's current client, file, data path, branch and cloud setting.
                ccData.ShowEmailForms(Nothing, _clientNo, _fileNo, _dataPath, _currentBranch.name, _docsInCloud, String.Empty, 0, False, "", s, "")
                ' ApplicationThemeName is application-wide, so once ShowEmailForms returns, every
                ' themed form is set to Fluent.
                ThemeResolutionService.ApplicationThemeName = "Fluent"
            End If


        ' The label is redrawn whether or not a link was hit.
        uxPropertyLabel.Refresh()
    End Sub


    Private Function IsMouseOverBlock(textBlock As Telerik.WinControls.TextPrimitiveUtils.FormattedTextBlock, e As MouseEventArgs, label As RadLabel) As Telerik.WinControls.TextPrimitiveUtils.FormattedText

        ' The mouse position is converted from control coordinates into the label element's space
        ' so it can be compared with each word's DrawingRectangle.
        Dim ptClick As Point = label.LabelElement.PointFromControl(e.Location)
        ' iterate each line, FormattedText object
        For l As Integer = 0 To textBlock.Lines.Count - 1
            Dim line As Telerik.WinControls.TextPrimitiveUtils.TextLine = textBlock.Lines(l)
            For w As Integer = 0 To line.List.Count - 1
                Dim word As Telerik.WinControls.TextPrimitiveUtils.FormattedText = line.List(w)
                ' Words are scanned line by line, then word by word, and words without a Link are
                ' skipped. The first linked word whose rectangle contains the point is returned.
                ' Overlapping rectangles therefore resolve to the earlier word.
                If (Not String.IsNullOrEmpty(word.Link)) Then
                    If word.DrawingRectangle.Contains(ptClick) Then
                        ' exit on hit
                        Return word
                    End If
                End If
            Next w
        Next l
        ' Nothing means the point missed every linked word, and the caller treats that as no
        ' action.
        Return Nothing
    End Function

    Private Sub uxPlayersLabel_Click(sender As Object, e As System.EventArgs) Handles uxPlayersLabel.Click
    End Sub

    Private Sub uxDocsGrid_Click(sender As Object, e As EventArgs) Handles uxDocsGrid.Click
    End Sub

    Private Sub uxPropertyLabel_Click(sender As Object, e As EventArgs) Handles uxPropertyLabel.Click

    End Sub

    Private Sub uxDocuSign_Click(sender As Object, e As System.EventArgs)
    End Sub
    Private Sub uxPatriotSearchButton_Click(sender As Object, e As EventArgs) Handles uxPatriotSearchButton.Click

        Try
            ' A bound of 17 gives 18 slots, indices 0 to 17. Slots 6 to 15 are never assigned and
            ' stay Nothing, slot 5 carries the string "True", and slots 16 and 17 come from the
            ' current file.
            Dim myParamsPatriotList(17) As String
            myParamsPatriotList(0) = _clientNo
            myParamsPatriotList(1) = _fileNo
            myParamsPatriotList(2) = _dataPath
            myParamsPatriotList(3) = _currentBranch.EmailFriendlyName
            myParamsPatriotList(4) = _currentBranch.EmailAddress
            myParamsPatriotList(5) = "True"
            myParamsPatriotList(16) = myFile.SETLAGENT
            myParamsPatriotList(17) = myFile.CBANKCODE


            ' Any exception, including a null myFile or _currentBranch, is caught and its message
            ' is shown to the user.
            Dim ccData As New ccData
            ' Program number 40 selects what StartProgram launches with this array.
            ccData.StartProgram(40, myParamsPatriotList)

        Catch ex As Exception
            RadMessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub uxFedExButton_Click(sender As Object, e As EventArgs) Handles uxFedExButton.Click
        Try
            ' The array is built exactly as in the patriot search handler; only the program
            ' number, 42, differs.
            Dim myParamsFedExList(17) As String
            myParamsFedExList(0) = _clientNo
            myParamsFedExList(1) = _fileNo
            myParamsFedExList(2) = _dataPath
            myParamsFedExList(3) = _currentBranch.EmailFriendlyName
            myParamsFedExList(4) = _currentBranch.EmailAddress
            myParamsFedExList(5) = "True"
            myParamsFedExList(16) = myFile.SETLAGENT
            myParamsFedExList(17) = myFile.CBANKCODE

            Dim ccData As New ccData
            ccData.StartProgram(42, myParamsFedExList)

        Catch ex As Exception
            RadMessageBox.Show(ex.Message)
        End Try
    End Sub


    Private Sub uxDigitalDocsButton_Click(sender As Object, e As EventArgs) Handles uxDigitalDocsButton.Click
        Try
            ' The layout matches the two handlers above, and program number 35 is passed.
            Dim myParamsDigitalDocsList(17) As String
            myParamsDigitalDocsList(0) = _clientNo
            myParamsDigitalDocsList(1) = _fileNo
            myParamsDigitalDocsList(2) = _dataPath
            myParamsDigitalDocsList(3) = _currentBranch.EmailFriendlyName
            myParamsDigitalDocsList(4) = _currentBranch.EmailAddress
            myParamsDigitalDocsList(5) = "True"
            myParamsDigitalDocsList(16) = myFile.SETLAGENT
            myParamsDigitalDocsList(17) = myFile.CBANKCODE

            Dim ccData As New ccData
            ccData.StartProgram(35, myParamsDigitalDocsList)

        Catch ex As Exception
            RadMessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub uxBuyerSellerButton_Click(sender As Object, e As EventArgs) Handles uxBuyerSellerButton.Click
        'produce cutdown
        Dim settings = dalreZa.CompanyOptions.GetSettings(_currentBranch.Path)
        ' CBool throws if AllowUserGroups cannot be converted, for example the text "abc". This
        ' handler has no Try block, so that exception and any from GetBuyerSeller reach the caller
        ' instead of a message box.
        ccDataSync.GetBuyerSeller(_clientNo, _dataPath, _fileNo, CBool(settings.AllowUserGroups), _currentBranch.MyUserGroup)
        ' The theme is set back to Fluent after GetBuyerSeller returns, as in the property label
        ' handler.
        ThemeResolutionService.ApplicationThemeName = "Fluent"
    End Sub

    Private Sub uxDocumentSearch_Click(sender As Object, e As EventArgs) Handles uxDocumentSearch.Click
    End Sub
    ''' <summary>
    ''' One notification entry: identifiers, a title and message, the client it belongs to and when
    ''' it was created.
    ''' </summary>
    Public Class Notification
        Public Property NotificationID As Long
        Public Property Title As String
        Public Property Message As String
        Public Property ClientID As Integer
        Public Property CreatedDatetime As Date
        Public Property CCMasterID As Long
    End Class

    ''' <summary>
    ''' The notifications list starts as Nothing, so code reading it must check for Nothing before
    ''' iterating. The success and error message properties report the outcome, and showNotification
    ''' is a separate flag.
    ''' </summary>
    Public Class NotificationResponse
        Public Property notifications As List(Of Notification)
        Public Property success As Boolean
        Public Property errormessage As String
        Public Property showNotification As Boolean
    End Class

    ''' <summary>
    ''' Every total is a Decimal initialized to 0, so a new instance reads zero for any amount not
    ''' yet set.
    ''' </summary>
    Public Class ccTotals
        Public Property buyercharges As Decimal = 0
        Public Property sellercharges As Decimal = 0
        Public Property totalcharges As Decimal = 0
        Public Property grossBuyer As Decimal = 0
        Public Property grossSeller As Decimal = 0
        Public Property paidItemsBySeller As Decimal = 0
        Public Property paidItemsLessChecks As Decimal = 0
        Public Property unPaidItemsBySeller As Decimal = 0
        Public Property unPaidItemsLessChecks As Decimal = 0
        Public Property totalBuyer As Decimal = 0
        Public Property totalSeller As Decimal = 0
        Public Property cashFromToBorrower303 As Decimal = 0
        Public Property cashToFromSeller603 As Decimal = 0
        Public Property borrowerSettlementCharges As Decimal = 0
        Public Property borrowerPaymentsToOthers As Decimal = 0
    End Class
End Class
