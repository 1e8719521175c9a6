' Compares an incoming buyer or seller information sheet with the party record stored for a file,
' shows the fields that disagree, and writes back the rows the user ticks. The Load handler checks
' the name, the forwarding or post-closing address, three typed phone slots, the email and, for
' corporate parties, three signor name, title and company sets. Each mismatch becomes a
' DataDifferences row in the grid, and when there are none Load triggers Accept itself. Accept
' copies the ticked values from the sheet into _bsRec and, for corporate parties, into _bsCorpRec,
' saves both, sends a notification, refreshes the file's master record and archives a PDF built by
' WriteToPDF. A row's Code picks the field it writes, and for phones its Description picks the
' source number, so Load and Accept must use the same strings.
Imports Telerik.WinControls.UI
Imports System.Xml
Imports Newtonsoft.Json
Imports System.Data
Imports System.IO
Imports TXTextControl
Imports TXTextControl.DocumentServer

''' <summary>
''' Dialog form that works on one party of one file. The incoming sheet, the stored record, the data
''' path and the credentials all come in through the constructor, so Load can run only after
''' construction.
''' </summary>
Public Class BuyerSellerDifferences
    ''' <summary>
    ''' Set to True as soon as Accept runs, including the automatic accept when nothing differs. It
    ''' stays False when the form is closed through Cancel, so a caller can read it after the dialog
    ''' to learn whether anything was saved.
    ''' </summary>
    Public updateData As Boolean = False
    ''' <summary>
    ''' The incoming sheet. It is only read, and every value Accept writes is taken from it again
    ''' rather than from the grid.
    ''' </summary>
    Private ReadOnly _buyersellerinfo As tblBuyerSellerInformationSheet = Nothing
    Private ReadOnly _dbEngine As DbRoutines = Nothing
    Private ReadOnly _creds As Models.Credentials.LinkCredentials = Nothing
    Private ReadOnly _fileNo As String = String.Empty
    Private ReadOnly _dataPath As String = String.Empty
    Private ReadOnly _docsInCloud As Boolean = False
    ''' <summary>
    ''' Stored party record. Load compares against it and Accept changes its fields and then saves
    ''' it through BsInfoDAL.
    ''' </summary>
    Private _bsRec As ccLink.BSINFO = Nothing
    ''' <summary>
    ''' Corporate record. It stays Nothing unless Load fetches or initialises it, and the signor
    ''' code reads it only when IsCorporatePlayer is True.
    ''' </summary>
    Private _bsCorpRec As ccLink.BSCORP = Nothing

    ''' <summary>
    ''' Rows built by Load and bound to the grid. Each row carries Code, Description, CurrentValue
    ''' and NewValue.
    ''' </summary>
    Private differences As New List(Of DataDifferences)
    ''' <summary>
    ''' The two fonts are created once for the class and reused on every cell-formatting event, so
    ''' no new Font is made per cell.
    ''' </summary>
    Private Shared ReadOnly _headerFont As New Font("Segoe UI", 10, FontStyle.Bold)
    Private Shared ReadOnly _cellFont As New Font("Segoe UI", 10, FontStyle.Regular)

    ''' <summary>
    ''' Only stores the arguments. The comparisons wait for the Load event, so the record and the
    ''' sheet must be complete when the form is shown.
    ''' </summary>
    Public Sub New(buyersellerinfo As tblBuyerSellerInformationSheet, bsRec As ccLink.BSINFO, dbEngine As DbRoutines, creds As Models.Credentials.LinkCredentials, fileNo As String, dataPath As String, docsInCloud As Boolean)

        ' This call is required by the designer.
        InitializeComponent()

        _buyersellerinfo = buyersellerinfo
        _bsRec = bsRec
        _dbEngine = dbEngine
        _creds = creds
        _fileNo = fileNo
        _dataPath = dataPath
        _docsInCloud = docsInCloud
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' One of the record's three phone slots. The index (1 to 3) maps a slot found by type back to
    ''' BSPHONE1, BSPHONE2 or BSPHONE3 when a row is built.
    ''' </summary>
    Private Class PhoneNumber
        Public number As String
        Public type As String
        Public index As Integer
    End Class

    Private Sub BuyerSellerDifferences_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim newValue As String = String.Empty
        Dim difference As DataDifferences = Nothing
        Dim currentValue As String = String.Empty
        ' The title ends with the file number so several open dialogs can be told apart.
        Me.Text = "Services Gateway - Resolve Differences - " + _fileNo
        Me.Refresh()
        uxLienSearchDocumentsGridView.GridViewElement.Font = New Font(New FontFamily("Segoe UI"), 10)

        ' The corporate record is loaded for BSTYPE "C" and for corporate players; a blank one
        ' stands in when none is stored, and Accept's UpdateRecord adds it. The signor
        ' comparisons and the corporate save further down read _bsCorpRec whenever
        ' IsCorporatePlayer is True.
        If _bsRec.BSTYPE = "C" OrElse _buyersellerinfo.IsCorporatePlayer = True Then
            _bsCorpRec = New BsCorpDAL(_dataPath, _dbEngine).GetRecord(_fileNo, _bsRec.BSFLAG, _bsRec.BSORDER)
            If _bsCorpRec Is Nothing Then _bsCorpRec = New BsCorpDAL(_dataPath, _dbEngine).Initialize_Field_Values()
        End If

        ' The wait cursor covers all the comparisons. Any exception is shown as a message box. If
        ' it is thrown before the grid is bound, both the binding and the automatic accept are
        ' skipped, and the grid stays empty.
        Using New WaitCursor
            Try
                ' Every text comparison follows the same rule. A blank incoming value never offers
                ' to clear a stored one, and values that differ only by case under the current
                ' culture (for example "SMITH" and "Smith") give no row.
                If _buyersellerinfo.PlayerFirstName <> String.Empty AndAlso String.Equals(_buyersellerinfo.PlayerFirstName, _bsRec.BSFIRST, StringComparison.CurrentCultureIgnoreCase) = False Then
                    difference = New DataDifferences()
                    difference.Code = "BSFIRST"
                    difference.NewValue = _buyersellerinfo.PlayerFirstName
                    difference.CurrentValue = _bsRec.BSFIRST
                    difference.Description = "First Name"
                    differences.Add(difference)
                End If

                If _buyersellerinfo.PlayerMiddleInitial <> String.Empty AndAlso String.Equals(_buyersellerinfo.PlayerMiddleInitial, _bsRec.BSMIDDLE, StringComparison.CurrentCultureIgnoreCase) = False Then
                    difference = New DataDifferences()
                    difference.Code = "BSMIDDLE"
                    difference.NewValue = _buyersellerinfo.PlayerMiddleInitial
                    difference.CurrentValue = _bsRec.BSMIDDLE
                    difference.Description = "Middle Name"
                    differences.Add(difference)
                End If

                If _buyersellerinfo.PlayerLastName <> String.Empty AndAlso String.Equals(_buyersellerinfo.PlayerLastName, _bsRec.BSLASTNAME, StringComparison.CurrentCultureIgnoreCase) = False Then
                    difference = New DataDifferences()
                    difference.Code = "BSLASTNAME"
                    difference.NewValue = _buyersellerinfo.PlayerLastName
                    difference.CurrentValue = _bsRec.BSLASTNAME
                    difference.Description = "Last Name"
                    differences.Add(difference)
                End If

                ' A PlayerType of exactly "Buyer" compares the forwarding address. Any other
                ' value, sellers included, compares the address after closing, and Accept picks
                ' its source fields by the same test.
                If _buyersellerinfo.PlayerType = "Buyer" Then
                    If _buyersellerinfo.PlayerBuyerForwardStreetAddress <> String.Empty AndAlso String.Equals(_buyersellerinfo.PlayerBuyerForwardStreetAddress, _bsRec.BSSTREET, StringComparison.CurrentCultureIgnoreCase) = False Then
                        difference = New DataDifferences()
                        difference.Code = "BSSTREET"
                        difference.NewValue = _buyersellerinfo.PlayerBuyerForwardStreetAddress
                        difference.CurrentValue = _bsRec.BSSTREET
                        difference.Description = "Buyer Street"
                        differences.Add(difference)
                    End If

                    If _buyersellerinfo.PlayerBuyerForwardCity <> String.Empty AndAlso String.Equals(_buyersellerinfo.PlayerBuyerForwardCity, _bsRec.BSCITY, StringComparison.CurrentCultureIgnoreCase) = False Then
                        difference = New DataDifferences()
                        difference.Code = "BSCITY"
                        difference.NewValue = _buyersellerinfo.PlayerBuyerForwardCity
                        difference.CurrentValue = _bsRec.BSCITY
                        difference.Description = "Buyer City"
                        differences.Add(difference)
                    End If

                    ' The blank check is made outside the compare here because the value compared
                    ' may be the upper-cased copy, not the raw entry.
                    If _buyersellerinfo.PlayerBuyerForwardState <> String.Empty Then

                        Dim _bsState As String = String.Empty

                        ' A two-letter buyer state is upper-cased before the compare, and that is
                        ' what the grid shows; BSSTATE holds the two-letter code. Any other length
                        ' is compared as entered, as are seller states below.
                        If _buyersellerinfo.PlayerBuyerForwardState.Length = 2 Then
                            _bsState = _buyersellerinfo.PlayerBuyerForwardState.ToUpper
                        Else
                            _bsState = _buyersellerinfo.PlayerBuyerForwardState
                        End If

                        If String.Equals(_bsState, _bsRec.BSSTATE, StringComparison.CurrentCultureIgnoreCase) = False Then
                            difference = New DataDifferences()
                            difference.Code = "BSSTATE"
                            difference.NewValue = _bsState
                            difference.CurrentValue = _bsRec.BSSTATE
                            difference.Description = "Buyer State"
                            differences.Add(difference)
                        End If
                    End If

                    If _buyersellerinfo.PlayerBuyerForwardZip <> String.Empty AndAlso String.Equals(_buyersellerinfo.PlayerBuyerForwardZip, _bsRec.BSZIP, StringComparison.CurrentCultureIgnoreCase) = False Then
                        difference = New DataDifferences()
                        difference.Code = "BSZIP"
                        difference.NewValue = _buyersellerinfo.PlayerBuyerForwardZip
                        difference.CurrentValue = _bsRec.BSZIP
                        difference.Description = "Buyer Zip"
                        differences.Add(difference)
                    End If
                Else
                    If _buyersellerinfo.PlayerNewStreetAddressAfterClosing <> String.Empty AndAlso String.Equals(_buyersellerinfo.PlayerNewStreetAddressAfterClosing, _bsRec.BSSTREET, StringComparison.CurrentCultureIgnoreCase) = False Then
                        difference = New DataDifferences()
                        difference.Code = "BSSTREET"
                        difference.NewValue = _buyersellerinfo.PlayerNewStreetAddressAfterClosing
                        difference.CurrentValue = _bsRec.BSSTREET
                        difference.Description = "Seller Street"
                        differences.Add(difference)
                    End If

                    If _buyersellerinfo.PlayerNewCityAfterClosing <> String.Empty AndAlso String.Equals(_buyersellerinfo.PlayerNewCityAfterClosing, _bsRec.BSCITY, StringComparison.CurrentCultureIgnoreCase) = False Then
                        difference = New DataDifferences()
                        difference.Code = "BSCITY"
                        difference.NewValue = _buyersellerinfo.PlayerNewCityAfterClosing
                        difference.CurrentValue = _bsRec.BSCITY
                        difference.Description = "Seller City"
                        differences.Add(difference)
                    End If

                    If _buyersellerinfo.PlayerNewStateAfterClosing <> String.Empty AndAlso String.Equals(_buyersellerinfo.PlayerNewStateAfterClosing, _bsRec.BSSTATE, StringComparison.CurrentCultureIgnoreCase) = False Then
                        difference = New DataDifferences()
                        difference.Code = "BSSTATE"
                        difference.NewValue = _buyersellerinfo.PlayerNewStateAfterClosing
                        difference.CurrentValue = _bsRec.BSSTATE
                        difference.Description = "Seller State"
                        differences.Add(difference)
                    End If

                    If _buyersellerinfo.PlayerNewZipAfterClosing <> String.Empty AndAlso String.Equals(_buyersellerinfo.PlayerNewZipAfterClosing, _bsRec.BSZIP, StringComparison.CurrentCultureIgnoreCase) = False Then
                        difference = New DataDifferences()
                        difference.Code = "BSZIP"
                        difference.NewValue = _buyersellerinfo.PlayerNewZipAfterClosing
                        difference.CurrentValue = _bsRec.BSZIP
                        difference.Description = "Seller Zip"
                        differences.Add(difference)
                    End If
                End If
                ' The three slots are put in a list in slot order, so the type lookups below can
                ' search them with FirstOrDefault.
                Dim numbers As New List(Of PhoneNumber)
                Dim phone As PhoneNumber = New PhoneNumber()
                phone.number = _bsRec.BSPHONE1
                phone.type = _bsRec.BSPHONE1TY
                phone.index = 1
                numbers.Add(phone)
                phone = New PhoneNumber()
                phone.number = _bsRec.BSPHONE2
                phone.type = _bsRec.BSPHONE2TY
                phone.index = 2
                numbers.Add(phone)
                phone = New PhoneNumber()
                phone.number = _bsRec.BSPHONE3
                phone.type = _bsRec.BSPHONE3TY
                phone.index = 3
                numbers.Add(phone)


                ' Despite their names, these flags mark slots 1, 2 and 3 as taken by one of the
                ' three phone passes, whatever type that slot holds. The Work and Cell passes
                ' check them before taking an untyped slot, so two incoming numbers never go to
                ' the same empty slot.
                Dim home_assigned As Boolean = False
                Dim work_assigned As Boolean = False
                Dim cell_assigned As Boolean = False

                ' When two slots share a type, for example two slots typed "Home", the
                ' lowest-numbered one is used.
                phone = (From bs In numbers
                         Where bs.type.ToUpper = "HOME"
                         Select bs).FirstOrDefault()

                ' With no slot typed Home, the home number goes to the first slot whose type is
                ' blank. Unlike the typed-slot branch, this adds the row whatever PlayerHomePhone
                ' holds. If all three slots carry some other type, no row is offered for the home
                ' number.
                If phone Is Nothing Then
                    If _bsRec.BSPHONE1TY = String.Empty Then
                        home_assigned = True
                        difference = New DataDifferences()
                        difference.Code = "BSPHONE1"
                        difference.NewValue = FormatPhoneNumber(_buyersellerinfo.PlayerHomePhone)
                        difference.CurrentValue = _bsRec.BSPHONE1
                        difference.Description = "Phone (Home)"
                        differences.Add(difference)
                    ElseIf _bsRec.BSPHONE2TY = String.Empty Then
                        work_assigned = True
                        difference = New DataDifferences()
                        difference.Code = "BSPHONE2"
                        difference.NewValue = FormatPhoneNumber(_buyersellerinfo.PlayerHomePhone)
                        difference.CurrentValue = _bsRec.BSPHONE2
                        difference.Description = "Phone (Home)"
                        differences.Add(difference)
                    ElseIf _bsRec.BSPHONE3TY = String.Empty Then
                        cell_assigned = True
                        difference = New DataDifferences()
                        difference.Code = "BSPHONE3"
                        difference.NewValue = FormatPhoneNumber(_buyersellerinfo.PlayerHomePhone)
                        difference.CurrentValue = _bsRec.BSPHONE3
                        difference.Description = "Phone (Home)"
                        differences.Add(difference)
                    End If
                Else
                    ' A slot typed Home is taken even when no row results, so the later passes
                    ' cannot claim it. The incoming number is formatted first and then compared
                    ' with the stored text as it stands, so a stored "555-123-4567" and an
                    ' incoming "5551234567" still differ.
                    Select Case phone.index
                        Case 1
                            home_assigned = True
                            If _buyersellerinfo.PlayerHomePhone <> String.Empty AndAlso String.Equals(FormatPhoneNumber(_buyersellerinfo.PlayerHomePhone), phone.number, StringComparison.CurrentCultureIgnoreCase) = False Then
                                difference = New DataDifferences()
                                difference.Code = "BSPHONE1"
                                difference.NewValue = FormatPhoneNumber(_buyersellerinfo.PlayerHomePhone)
                                difference.CurrentValue = phone.number
                                difference.Description = "Phone (Home)"
                                differences.Add(difference)
                            End If
                        Case 2
                            work_assigned = True
                            If _buyersellerinfo.PlayerHomePhone <> String.Empty AndAlso String.Equals(FormatPhoneNumber(_buyersellerinfo.PlayerHomePhone), phone.number, StringComparison.CurrentCultureIgnoreCase) = False Then
                                difference = New DataDifferences()
                                difference.Code = "BSPHONE2"
                                difference.NewValue = FormatPhoneNumber(_buyersellerinfo.PlayerHomePhone)
                                difference.CurrentValue = phone.number
                                difference.Description = "Phone (Home)"
                                differences.Add(difference)
                            End If
                        Case 3
                            cell_assigned = True
                            If _buyersellerinfo.PlayerHomePhone <> String.Empty AndAlso String.Equals(FormatPhoneNumber(_buyersellerinfo.PlayerHomePhone), phone.number, StringComparison.CurrentCultureIgnoreCase) = False Then
                                difference = New DataDifferences()
                                difference.Code = "BSPHONE3"
                                difference.NewValue = FormatPhoneNumber(_buyersellerinfo.PlayerHomePhone)
                                difference.CurrentValue = phone.number
                                difference.Description = "Phone (Home)"
                                differences.Add(difference)
                            End If
                    End Select
                End If

                ' Second pass, for the work number. Slots are claimed as in the Home pass, but an
                ' untyped slot is skipped when an earlier pass already took it. Example: slot 1
                ' typed "Cell" and slots 2 and 3 blank. Home took slot 2, so Work goes to slot 3,
                ' and Cell then compares with slot 1.
                phone = (From bs In numbers
                         Where bs.type.ToUpper = "WORK"
                         Select bs).FirstOrDefault()

                ' When every untyped slot is already taken, none of these branches runs and the
                ' work number gets no row.
                If phone Is Nothing Then
                    If _bsRec.BSPHONE1TY = String.Empty AndAlso home_assigned = False Then
                        home_assigned = True
                        difference = New DataDifferences()
                        difference.Code = "BSPHONE1"
                        difference.NewValue = FormatPhoneNumber(_buyersellerinfo.PlayerWorkPhone)
                        difference.CurrentValue = _bsRec.BSPHONE1
                        difference.Description = "Phone (Work)"
                        differences.Add(difference)
                    ElseIf _bsRec.BSPHONE2TY = String.Empty AndAlso work_assigned = False Then
                        work_assigned = True
                        difference = New DataDifferences()
                        difference.Code = "BSPHONE2"
                        difference.NewValue = FormatPhoneNumber(_buyersellerinfo.PlayerWorkPhone)
                        difference.CurrentValue = _bsRec.BSPHONE2
                        difference.Description = "Phone (Work)"
                        differences.Add(difference)
                    ElseIf _bsRec.BSPHONE3TY = String.Empty AndAlso cell_assigned = False Then
                        cell_assigned = True
                        difference = New DataDifferences()
                        difference.Code = "BSPHONE3"
                        difference.NewValue = FormatPhoneNumber(_buyersellerinfo.PlayerWorkPhone)
                        difference.CurrentValue = _bsRec.BSPHONE3
                        difference.Description = "Phone (Work)"
                        differences.Add(difference)
                    End If
                Else
                    ' The found slot's index picks which BSPHONEn code and flag this row uses. The
                    ' flag is set even when the numbers match.
                    Select Case phone.index
                        Case 1
                            home_assigned = True
                            If _buyersellerinfo.PlayerWorkPhone <> String.Empty AndAlso String.Equals(FormatPhoneNumber(_buyersellerinfo.PlayerWorkPhone), phone.number, StringComparison.CurrentCultureIgnoreCase) = False Then
                                difference = New DataDifferences()
                                difference.Code = "BSPHONE1"
                                difference.NewValue = FormatPhoneNumber(_buyersellerinfo.PlayerWorkPhone)
                                difference.CurrentValue = phone.number
                                difference.Description = "Phone (Work)"
                                differences.Add(difference)
                            End If
                        Case 2
                            work_assigned = True
                            If _buyersellerinfo.PlayerWorkPhone <> String.Empty AndAlso String.Equals(FormatPhoneNumber(_buyersellerinfo.PlayerWorkPhone), phone.number, StringComparison.CurrentCultureIgnoreCase) = False Then
                                difference = New DataDifferences()
                                difference.Code = "BSPHONE2"
                                difference.NewValue = FormatPhoneNumber(_buyersellerinfo.PlayerWorkPhone)
                                difference.CurrentValue = phone.number
                                difference.Description = "Phone (Work)"
                                differences.Add(difference)
                            End If
                        Case 3
                            cell_assigned = True
                            If _buyersellerinfo.PlayerWorkPhone <> String.Empty AndAlso String.Equals(FormatPhoneNumber(_buyersellerinfo.PlayerWorkPhone), phone.number, StringComparison.CurrentCultureIgnoreCase) = False Then
                                difference = New DataDifferences()
                                difference.Code = "BSPHONE3"
                                difference.NewValue = FormatPhoneNumber(_buyersellerinfo.PlayerWorkPhone)
                                difference.CurrentValue = phone.number
                                difference.Description = "Phone (Work)"
                                differences.Add(difference)
                            End If
                    End Select
                End If

                ' Third pass, for the cell number. It follows the same rules, so a slot's type
                ' decides where the number goes ahead of an empty slot.
                phone = (From bs In numbers
                         Where bs.type.ToUpper = "CELL"
                         Select bs).FirstOrDefault()

                If phone Is Nothing Then
                    If _bsRec.BSPHONE1TY = String.Empty AndAlso home_assigned = False Then
                        home_assigned = True
                        difference = New DataDifferences()
                        difference.Code = "BSPHONE1"
                        difference.NewValue = FormatPhoneNumber(_buyersellerinfo.PlayerCellPhone)
                        difference.CurrentValue = _bsRec.BSPHONE1
                        difference.Description = "Phone (Cell)"
                        differences.Add(difference)
                    ElseIf _bsRec.BSPHONE2TY = String.Empty AndAlso work_assigned = False Then
                        work_assigned = True
                        difference = New DataDifferences()
                        difference.Code = "BSPHONE2"
                        difference.NewValue = FormatPhoneNumber(_buyersellerinfo.PlayerCellPhone)
                        difference.CurrentValue = _bsRec.BSPHONE2
                        difference.Description = "Phone (Cell)"
                        differences.Add(difference)
                    ElseIf _bsRec.BSPHONE3TY = String.Empty AndAlso cell_assigned = False Then
                        cell_assigned = True
                        difference = New DataDifferences()
                        difference.Code = "BSPHONE3"
                        difference.NewValue = FormatPhoneNumber(_buyersellerinfo.PlayerCellPhone)
                        difference.CurrentValue = _bsRec.BSPHONE3
                        difference.Description = "Phone (Cell)"
                        differences.Add(difference)
                    End If
                Else
                    Select Case phone.index
                        Case 1
                            home_assigned = True
                            If _buyersellerinfo.PlayerCellPhone <> String.Empty AndAlso String.Equals(FormatPhoneNumber(_buyersellerinfo.PlayerCellPhone), phone.number, StringComparison.CurrentCultureIgnoreCase) = False Then
                                difference = New DataDifferences()
                                difference.Code = "BSPHONE1"
                                difference.NewValue = FormatPhoneNumber(_buyersellerinfo.PlayerCellPhone)
                                difference.CurrentValue = phone.number
                                difference.Description = "Phone (Cell)"
                                differences.Add(difference)
                            End If
                        Case 2
                            work_assigned = True
                            If _buyersellerinfo.PlayerCellPhone <> String.Empty AndAlso String.Equals(FormatPhoneNumber(_buyersellerinfo.PlayerCellPhone), phone.number, StringComparison.CurrentCultureIgnoreCase) = False Then
                                difference = New DataDifferences()
                                difference.Code = "BSPHONE2"
                                difference.NewValue = FormatPhoneNumber(_buyersellerinfo.PlayerCellPhone)
                                difference.CurrentValue = phone.number
                                difference.Description = "Phone (Cell)"
                                differences.Add(difference)
                            End If
                        Case 3
                            cell_assigned = True
                            If _buyersellerinfo.PlayerCellPhone <> String.Empty AndAlso String.Equals(FormatPhoneNumber(_buyersellerinfo.PlayerCellPhone), phone.number, StringComparison.CurrentCultureIgnoreCase) = False Then
                                difference = New DataDifferences()
                                difference.Code = "BSPHONE3"
                                difference.NewValue = FormatPhoneNumber(_buyersellerinfo.PlayerCellPhone)
                                difference.CurrentValue = phone.number
                                difference.Description = "Phone (Cell)"
                                differences.Add(difference)
                            End If
                    End Select
                End If

                ' The email is checked only against BSEMAIL1, using the same blank and case rules
                ' as the names.
                If _buyersellerinfo.PlayerEmailAddress <> String.Empty AndAlso String.Equals(_buyersellerinfo.PlayerEmailAddress, _bsRec.BSEMAIL1, StringComparison.CurrentCultureIgnoreCase) = False Then
                    difference = New DataDifferences()
                    difference.Code = "BSEMAIL1"
                    difference.CurrentValue = _bsRec.BSEMAIL1
                    difference.Description = "Email Address"
                    difference.NewValue = _buyersellerinfo.PlayerEmailAddress
                    differences.Add(difference)
                End If

                ' These nine checks run only for corporate players. By this point the block at the
                ' top has given _bsCorpRec either the stored record or an initialised one.
                If _buyersellerinfo.IsCorporatePlayer = True Then
                    If _buyersellerinfo.AuthorizedSignorName1 <> String.Empty AndAlso String.Equals(_buyersellerinfo.AuthorizedSignorName1, _bsCorpRec.CORPSIGN1, StringComparison.CurrentCultureIgnoreCase) = False Then
                        difference = New DataDifferences()
                        difference.Code = "CORPSIGN1"
                        difference.CurrentValue = _bsCorpRec.CORPSIGN1
                        difference.Description = "Signor 1 Name"
                        difference.NewValue = _buyersellerinfo.AuthorizedSignorName1
                        differences.Add(difference)
                    End If

                    If _buyersellerinfo.AuthorizedSignorTitle1 <> String.Empty AndAlso String.Equals(_buyersellerinfo.AuthorizedSignorTitle1, _bsCorpRec.CORPTITLE1, StringComparison.CurrentCultureIgnoreCase) = False Then
                        difference = New DataDifferences()
                        difference.Code = "CORPTITLE1"
                        difference.CurrentValue = _bsCorpRec.CORPTITLE1
                        difference.Description = "Signor 1 Title"
                        difference.NewValue = _buyersellerinfo.AuthorizedSignorTitle1
                        differences.Add(difference)
                    End If

                    If _buyersellerinfo.SignorCorporationCompanyName1 <> String.Empty AndAlso String.Equals(_buyersellerinfo.SignorCorporationCompanyName1, _bsCorpRec.CORPSUBNM1, StringComparison.CurrentCultureIgnoreCase) = False Then
                        difference = New DataDifferences()
                        difference.Code = "CORPSUBNM1"
                        difference.CurrentValue = _bsCorpRec.CORPSUBNM1
                        difference.Description = "Signor 1 Company"
                        difference.NewValue = _buyersellerinfo.SignorCorporationCompanyName1
                        differences.Add(difference)
                    End If

                    If _buyersellerinfo.AuthorizedSignorName2 <> String.Empty AndAlso String.Equals(_buyersellerinfo.AuthorizedSignorName2, _bsCorpRec.CORPSIGN2, StringComparison.CurrentCultureIgnoreCase) = False Then
                        difference = New DataDifferences()
                        difference.Code = "CORPSIGN2"
                        difference.CurrentValue = _bsCorpRec.CORPSIGN2
                        difference.Description = "Signor 2 Name"
                        difference.NewValue = _buyersellerinfo.AuthorizedSignorName2
                        differences.Add(difference)
                    End If

                    If _buyersellerinfo.AuthorizedSignorTitle2 <> String.Empty AndAlso String.Equals(_buyersellerinfo.AuthorizedSignorTitle2, _bsCorpRec.CORPTITLE2, StringComparison.CurrentCultureIgnoreCase) = False Then
                        difference = New DataDifferences()
                        difference.Code = "CORPTITLE2"
                        difference.CurrentValue = _bsCorpRec.CORPTITLE2
                        difference.Description = "Signor 2 Title"
                        difference.NewValue = _buyersellerinfo.AuthorizedSignorTitle2
                        differences.Add(difference)
                    End If

                    If _buyersellerinfo.SignorCorporationCompanyName2 <> String.Empty AndAlso String.Equals(_buyersellerinfo.SignorCorporationCompanyName2, _bsCorpRec.CORPSUBNM2, StringComparison.CurrentCultureIgnoreCase) = False Then
                        difference = New DataDifferences()
                        difference.Code = "CORPSUBNM2"
                        difference.CurrentValue = _bsCorpRec.CORPSUBNM2
                        difference.Description = "Signor 2 Company"
                        difference.NewValue = _buyersellerinfo.SignorCorporationCompanyName2
                        differences.Add(difference)
                    End If

                    If _buyersellerinfo.AuthorizedSignorName3 <> String.Empty AndAlso String.Equals(_buyersellerinfo.AuthorizedSignorName3, _bsCorpRec.CORPSIGN3, StringComparison.CurrentCultureIgnoreCase) = False Then
                        difference = New DataDifferences()
                        difference.Code = "CORPSIGN3"
                        difference.CurrentValue = _bsCorpRec.CORPSIGN3
                        difference.Description = "Signor 3 Name"
                        difference.NewValue = _buyersellerinfo.AuthorizedSignorName3
                        differences.Add(difference)
                    End If

                    If _buyersellerinfo.AuthorizedSignorTitle3 <> String.Empty AndAlso String.Equals(_buyersellerinfo.AuthorizedSignorTitle3, _bsCorpRec.CORPTITLE3, StringComparison.CurrentCultureIgnoreCase) = False Then
                        difference = New DataDifferences()
                        difference.Code = "CORPTITLE3"
                        difference.CurrentValue = _bsCorpRec.CORPTITLE3
                        difference.Description = "Signor 3 Title"
                        difference.NewValue = _buyersellerinfo.AuthorizedSignorTitle3
                        differences.Add(difference)
                    End If

                    If _buyersellerinfo.SignorCorporationCompanyName3 <> String.Empty AndAlso String.Equals(_buyersellerinfo.SignorCorporationCompanyName3, _bsCorpRec.CORPSUBNM3, StringComparison.CurrentCultureIgnoreCase) = False Then
                        difference = New DataDifferences()
                        difference.Code = "CORPSUBNM3"
                        difference.CurrentValue = _bsCorpRec.CORPSUBNM3
                        difference.Description = "Signor 3 Company"
                        difference.NewValue = _buyersellerinfo.SignorCorporationCompanyName3
                        differences.Add(difference)
                    End If
                End If

                ' Binding the list fills the grid with one row per difference.
                uxLienSearchDocumentsGridView.DataSource = differences

                ' Columns are resized after binding so their widths fit the loaded values.
                HelperFunctions.ResizeGridColumns(uxLienSearchDocumentsGridView)


                ' When nothing differs, the form accepts at once. The record still gets the SSN
                ' and the rebuilt BSNAME, and the notification, master-record refresh and PDF
                ' archive still happen before the form closes.
                If differences.Count = 0 Then
                    Me.uxAcceptChanges.PerformClick()
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Applies the ticked rows, saves the party record and, for corporate players, the corporate
    ''' record. It then notifies, recomputes the buyer and seller name fields on the master record,
    ''' writes the information-sheet PDF, optionally opens the upload dialog, and closes the form.
    ''' </summary>
    Private Sub uxAcceptChanges_Click(sender As Object, e As EventArgs) Handles uxAcceptChanges.Click
        Dim buyerSellerNames As BuyerSellerPhrases
        Dim ccMasterRec As ccLink.CCMASTER
        updateData = True
        ' Column 0 is read as the row's tick box, and only rows holding True are applied. Values
        ' are read from _buyersellerinfo, not from the row's NewValue. For example, a buyer state
        ' entered as "tx" shows as "TX" in the grid but is saved as "tx".
        For Each row As GridViewRowInfo In uxLienSearchDocumentsGridView.Rows
            If row.Cells(0).Value = True Then
                Select Case row.Cells("Code").Value
                    Case "BSFIRST"
                        _bsRec.BSFIRST = _buyersellerinfo.PlayerFirstName
                    Case "BSMIDDLE"
                        _bsRec.BSMIDDLE = _buyersellerinfo.PlayerMiddleInitial
                    Case "BSLASTNAME"
                        _bsRec.BSLASTNAME = _buyersellerinfo.PlayerLastName
                    ' For phone codes the Description picks the source number and the type label
                    ' written beside it. A slot that was untyped becomes typed once saved, so next
                    ' time the type lookups in Load find it.
                    Case "BSPHONE1"
                        Select Case row.Cells("Description").Value
                            Case "Phone (Home)"
                                _bsRec.BSPHONE1 = FormatPhoneNumber(_buyersellerinfo.PlayerHomePhone)
                                _bsRec.BSPHONE1TY = "Home"
                            Case "Phone (Work)"
                                _bsRec.BSPHONE1 = FormatPhoneNumber(_buyersellerinfo.PlayerWorkPhone)
                                _bsRec.BSPHONE1TY = "Work"
                            Case "Phone (Cell)"
                                _bsRec.BSPHONE1 = FormatPhoneNumber(_buyersellerinfo.PlayerCellPhone)
                                _bsRec.BSPHONE1TY = "Cell"
                        End Select
                    Case "BSPHONE2"
                        Select Case row.Cells("Description").Value
                            Case "Phone (Home)"
                                _bsRec.BSPHONE2 = FormatPhoneNumber(_buyersellerinfo.PlayerHomePhone)
                                _bsRec.BSPHONE2TY = "Home"
                            Case "Phone (Work)"
                                _bsRec.BSPHONE2 = FormatPhoneNumber(_buyersellerinfo.PlayerWorkPhone)
                                _bsRec.BSPHONE2TY = "Work"
                            Case "Phone (Cell)"
                                _bsRec.BSPHONE2 = FormatPhoneNumber(_buyersellerinfo.PlayerCellPhone)
                                _bsRec.BSPHONE2TY = "Cell"
                        End Select
                    Case "BSPHONE3"
                        Select Case row.Cells("Description").Value
                            Case "Phone (Home)"
                                _bsRec.BSPHONE3 = FormatPhoneNumber(_buyersellerinfo.PlayerHomePhone)
                                _bsRec.BSPHONE3TY = "Home"
                            Case "Phone (Work)"
                                _bsRec.BSPHONE3 = FormatPhoneNumber(_buyersellerinfo.PlayerWorkPhone)
                                _bsRec.BSPHONE3TY = "Work"
                            Case "Phone (Cell)"
                                _bsRec.BSPHONE3 = FormatPhoneNumber(_buyersellerinfo.PlayerCellPhone)
                                _bsRec.BSPHONE3TY = "Cell"
                        End Select
                    Case "BSEMAIL1"
                        _bsRec.BSEMAIL1 = _buyersellerinfo.PlayerEmailAddress
                    ' The address codes check PlayerType again, using the same Buyer-or-other
                    ' split that Load used to build the row.
                    Case "BSSTREET"
                        If _buyersellerinfo.PlayerType = "Buyer" Then
                            _bsRec.BSSTREET = _buyersellerinfo.PlayerBuyerForwardStreetAddress
                        Else
                            _bsRec.BSSTREET = _buyersellerinfo.PlayerNewStreetAddressAfterClosing
                        End If
                    Case "BSCITY"
                        If _buyersellerinfo.PlayerType = "Buyer" Then
                            _bsRec.BSCITY = _buyersellerinfo.PlayerBuyerForwardCity
                        Else
                            _bsRec.BSCITY = _buyersellerinfo.PlayerNewCityAfterClosing
                        End If
                    Case "BSSTATE"
                        If _buyersellerinfo.PlayerType = "Buyer" Then
                            _bsRec.BSSTATE = _buyersellerinfo.PlayerBuyerForwardState
                        Else
                            _bsRec.BSSTATE = _buyersellerinfo.PlayerNewStateAfterClosing
                        End If
                    Case "BSZIP"
                        If _buyersellerinfo.PlayerType = "Buyer" Then
                            _bsRec.BSZIP = _buyersellerinfo.PlayerBuyerForwardZip
                        Else
                            _bsRec.BSZIP = _buyersellerinfo.PlayerNewZipAfterClosing
                        End If
                    ' The signor codes come only from the corporate block in Load, which is where
                    ' _bsCorpRec was set.
                    Case "CORPSIGN1"
                        _bsCorpRec.CORPSIGN1 = _buyersellerinfo.AuthorizedSignorName1
                    Case "CORPTITLE1"
                        _bsCorpRec.CORPTITLE1 = _buyersellerinfo.AuthorizedSignorTitle1
                    Case "CORPSUBNM1"
                        _bsCorpRec.CORPSUBNM1 = _buyersellerinfo.SignorCorporationCompanyName1
                    Case "CORPSIGN2"
                        _bsCorpRec.CORPSIGN2 = _buyersellerinfo.AuthorizedSignorName2
                    Case "CORPTITLE2"
                        _bsCorpRec.CORPTITLE2 = _buyersellerinfo.AuthorizedSignorTitle2
                    Case "CORPSUBNM2"
                        _bsCorpRec.CORPSUBNM2 = _buyersellerinfo.SignorCorporationCompanyName2
                    Case "CORPSIGN3"
                        _bsCorpRec.CORPSIGN3 = _buyersellerinfo.AuthorizedSignorName3
                    Case "CORPTITLE3"
                        _bsCorpRec.CORPTITLE3 = _buyersellerinfo.AuthorizedSignorTitle3
                    Case "CORPSUBNM3"
                        _bsCorpRec.CORPSUBNM3 = _buyersellerinfo.SignorCorporationCompanyName3
                End Select
            End If
        Next

        With _bsRec
            ' The SSN or tax id never appears in the grid. It overwrites the stored one whenever
            ' the sheet has one, ticked rows or not.
            If _buyersellerinfo.PlayerSSN <> String.Empty Then
                .BSSSNTAXID = _buyersellerinfo.PlayerSSN
            End If

            ' BSNAME is rebuilt from the fields as they now stand. First "Ann", no middle and last
            ' "Lee" gives "Ann Lee". A middle of "B" gives "Ann B Lee". A blank first name gives "
            ' Lee", which Trim turns into "Lee".
            .BSNAME = .BSFIRST
            If String.IsNullOrEmpty(.BSMIDDLE) = False Then
                .BSNAME = .BSNAME + " " + .BSMIDDLE
            End If
            .BSNAME = (.BSNAME + " " + .BSLASTNAME).Trim()
        End With

        ' The party record is saved before the corporate and master records, because the master
        ' refresh below reads it back from storage.
        Dim infoDAL As BsInfoDAL = New BsInfoDAL(_dataPath, _dbEngine)
        infoDAL.UpdateRecord(_bsRec, _fileNo)

        ' The corporate record is keyed to this file and to the party's BSFLAG and BSORDER, and
        ' its name follows the BSNAME just rebuilt. It is saved only for corporate players, even
        ' when BSTYPE "C" caused it to be loaded.
        If _buyersellerinfo.IsCorporatePlayer = True Then
            _bsCorpRec.CORPFILENO = _fileNo
            _bsCorpRec.CORPFLAG = _bsRec.BSFLAG
            _bsCorpRec.CORPORDER = _bsRec.BSORDER
            _bsCorpRec.CORPNAME = _bsRec.BSNAME
            Dim corpDAL As BsCorpDAL = New BsCorpDAL(_dataPath, _dbEngine)
            corpDAL.UpdateRecord(_bsCorpRec, _fileNo)
        End If

        ' The message names the file, party type, order and the sheet's first and last name. The
        ' subject is the party type followed by " updated".
        HelperFunctions.SendNotification(NotificationText(), _buyersellerinfo.PlayerType & " updated", _buyersellerinfo.CCMasterID, "Update", _buyersellerinfo.ClientID)

        ' The party records are read again after the save, so the buyer and seller name fields
        ' reflect this change. All six fields are replaced on the master record and saved.
        buyerSellerNames = HelperFunctions.BuildBuyerSellerMemoNames(New BsInfoDAL(_dataPath, _dbEngine).GetRecord(_fileNo))
        Dim masterDAL As New CcMasterDAL(_dataPath, _dbEngine)
        ccMasterRec = masterDAL.GetRecord(_fileNo)
        ccMasterRec.BNAMES = buyerSellerNames.buyerNames
        ccMasterRec.BNAMESAKA = buyerSellerNames.buyerNamesAttach
        ccMasterRec.BNAMESJOIN = buyerSellerNames.buyerNamesJoined
        ccMasterRec.SNAMES = buyerSellerNames.sellerNames
        ccMasterRec.SNAMESAKA = buyerSellerNames.sellerNamesAttach
        ccMasterRec.SNAMESJOIN = buyerSellerNames.sellerNamesJoined
        masterDAL.UpdateRecord(ccMasterRec, _fileNo)

        ' _dataPath is joined without a separator, so it must end with a backslash. The file
        ' number passes through ValidFileName before it becomes a folder name.
        Dim dir As String = _dataPath + "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(_fileNo)

        'Check whether the directory exists or not
        If Not Directory.Exists(dir) Then
            Directory.CreateDirectory(dir)
        End If

        ' The stamp uses HH, the 24-hour clock, so 02:05 and 14:05 give different digits. It has
        ' one-second resolution, so two sheets for the same party type written
        ' in the same second get the same name.
        Dim docName As String = dir & "\" & _buyersellerinfo.PlayerType & "Info_" & System.DateTime.Now.ToString("MMddyyyyHHmmss") + ".pdf"

        ' The PDF is written to the archive folder before the optional dialog below, which
        ' receives that file's full name.
        WriteToPDF(docName)

        ' Only when documents are kept in the cloud is this modal dialog opened, with the
        ' credentials, file name, master id and client id. The form closes after it returns.
        If _docsInCloud = True Then
            Using radForm As New RadForm1
                radForm.creds = _creds
                radForm.uploadDocumentFullName = docName
                With radForm
                    radForm.ccMasterId = _buyersellerinfo.CCMasterID
                    .clientId = _buyersellerinfo.ClientID
                    .ShowDialog()
                End With
            End Using
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without saving anything, and updateData stays False.
    ''' </summary>
    Private Sub uxCancel_Click(sender As Object, e As EventArgs) Handles uxCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Ticks every row, so Accept applies them all.
    ''' </summary>
    Private Sub uxSelectAll_Click(sender As Object, e As EventArgs) Handles uxSelectAll.Click
        For Each row As GridViewRowInfo In uxLienSearchDocumentsGridView.Rows
            row.Cells(0).Value = True
        Next
    End Sub

    ''' <summary>
    ''' Clears every tick. Accept then saves only the SSN and the rebuilt name, plus the
    ''' notification, master refresh and PDF.
    ''' </summary>
    Private Sub uxUnselectAll_Click(sender As Object, e As EventArgs) Handles uxUnselectAll.Click
        For Each row As GridViewRowInfo In uxLienSearchDocumentsGridView.Rows
            row.Cells(0).Value = False
        Next
    End Sub

    ''' <summary>
    ''' The file number and party type are joined by a colon with no space. The user name comes from
    ''' the credentials passed to the constructor.
    ''' </summary>
    Private Function NotificationText() As String
        Return "Update on file " & _fileNo & ":" & _buyersellerinfo.PlayerType & " " & _bsRec.BSORDER & " " & _buyersellerinfo.PlayerFirstName & " " & _buyersellerinfo.PlayerLastName & " updated through Buyer/Seller screen by " & _creds.userName

    End Function

    ''' <summary>
    ''' Strips everything but digits and lays them out as (###) ###-####. "555.123.4567" becomes
    ''' "5551234567", which becomes "(555) 123-4567". Extra leading digits go in the parentheses, so
    ''' eleven digits give a four-digit group there. Leading zeros are dropped by the Int64
    ''' conversion.
    ''' </summary>
    Private Function FormatPhoneNumber(phone As String) As String
        ' With On Error Resume Next, a failed conversion skips the assignment and returns the
        ' digits-only text. A value such as "()-" leaves no digits, so it comes back as an empty
        ' string.
        On Error Resume Next

        ' An empty input is returned unchanged, so a blank incoming phone is still blank in any
        ' row or record it reaches.
        If phone = String.Empty Then
            Return phone
        End If

        Dim objRegExp As Text.RegularExpressions.Regex = New Text.RegularExpressions.Regex("[^\d]")
        phone = objRegExp.Replace(phone, "")
        Dim old_format = "(###) ###-####"
        phone = Convert.ToInt64(phone).ToString(old_format)
        Return phone
    End Function

    ''' <summary>
    ''' Fills the buyer or seller Word template with the sheet's data and saves it as a PDF at
    ''' docName. When documents are kept in the cloud, the file is then uploaded for the client that
    ''' owns the file.
    ''' </summary>
    Private Sub WriteToPDF(docName As String)

        ' The sheet is wrapped in Root so the JSON has a single top-level property. Json.NET's
        ' DeserializeXmlNode needs that property to form the XML document element.
        Dim buyersellerinfosheet As New BuyerSellerInformationSheet(_buyersellerinfo)
        buyersellerinfosheet.fileno = _fileNo
        Dim rootData As Root = New Root()
        rootData.buyersellerInfo = buyersellerinfosheet

        ' Word fields in the .docx are read as MS Word merge fields, and text parts outside the
        ' main text are loaded so fields there are merged as well.
        Dim txLoadSettings As TXTextControl.LoadSettings = New TXTextControl.LoadSettings()
        txLoadSettings.ApplicationFieldFormat = ApplicationFieldFormat.MSWord
        txLoadSettings.LoadSubTextParts = True

        ' The server text control is created and cleared before loading, and the Using block frees
        ' it even if the merge or save throws.
        Using textControl As TXTextControl.ServerTextControl = New TXTextControl.ServerTextControl()
            textControl.Create()
            textControl.Clear()
            ' Only fonts that may be embedded are used, which matters for the PDF output.
            textControl.FontSettings.EmbeddableFontsOnly = True

            Dim templatedata As Byte()
            ' A PlayerType of "Buyer" gets the buyer template and any other value gets the seller
            ' template, the same split used in Load and Accept.
            If _buyersellerinfo.PlayerType = "Buyer" Then
                templatedata = APIFunctions.GetDocumentTemplate("BuyerInformationSheet.docx")
            Else
                templatedata = APIFunctions.GetDocumentTemplate("SellerInformationSheet.docx")
            End If
            textControl.Load(templatedata, BinaryStreamType.WordprocessingML, txLoadSettings)

            ' Object to JSON to XML to DataSet. With XmlReadMode.Auto the DataSet infers its
            ' tables from the XML, and nested objects become tables of their own.
            Dim xmlDoc As XmlDocument = JsonConvert.DeserializeXmlNode(JsonConvert.SerializeObject(rootData))
            Dim nodeReader As XmlNodeReader = New XmlNodeReader(xmlDoc)
            Dim ds As DataSet = New DataSet()
            ds.ReadXml(nodeReader, XmlReadMode.Auto)


            Dim merge As TXTextControl.DocumentServer.MailMerge = New TXTextControl.DocumentServer.MailMerge()
            merge.TextComponent = textControl
            ' Merge blocks in the template are filled from the DataSet's tables first. The plain
            ' fields are then merged from the table named after the Root property.
            merge.MergeBlocks(ds)
            merge.Merge(ds.Tables("buyersellerInfo"))

            Dim docData() As Byte = Nothing

            Dim pdfSaveSettings As TXTextControl.SaveSettings = New TXTextControl.SaveSettings()
            textControl.Save(docData, BinaryStreamType.AdobePDF, pdfSaveSettings)

            Dim fileSaveSettings As TXTextControl.SaveSettings = New TXTextControl.SaveSettings()
            ' This file is the one archived, and the one passed to the upload below and to the
            ' dialog in Accept.
            textControl.Save(docName, StreamType.AdobePDF, fileSaveSettings)

            ' The client number is looked up from the sheet's ClientID before the upload, which is
            ' keyed by client number and file number.
            If _docsInCloud = True Then
                Dim data As ccData = New ccData()
                If data IsNot Nothing Then
                    Dim clientNo As String = String.Empty
                    Using cc As New ccLink.TelteNexClient
                        clientNo = cc.GetClientNoByClientID(_buyersellerinfo.ClientID)
                    End Using
                    data.UploadDocumentToCloud(clientNo, _fileNo, docName, _dataPath)
                End If
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Header cells get the shared bold font and all other cells get the regular one, both at 10
    ''' points.
    ''' </summary>
    Private Sub uxLienSearchDocumentsGridView_ViewCellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxLienSearchDocumentsGridView.ViewCellFormatting
        If TypeOf e.CellElement Is GridHeaderCellElement Then
            e.CellElement.Font = _headerFont
        Else
            e.CellElement.Font = _cellFont
        End If
    End Sub
End Class
