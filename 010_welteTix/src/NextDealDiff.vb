' Loads a partner XML response, either from the Response text or from a file the user picks, and
' turns it into a list of field differences against the file record fetched for the client and
' file number in args. A buyer or seller contact is matched to one of the record's buyer/seller
' entries by first name and flag, or the user picks or adds one in a NextDealReplace dialog. Each
' non-empty incoming value that differs, ignoring case, becomes a DataDifferences row in the grid.
' Any attached Base64 document is saved under the file's archive folder and may be handed to
' RadForm1 for upload, after which the local copy can be removed.
Imports Telerik.WinControls.UI
Imports System.IO
Imports File = System.IO.File
Imports System.Xml.Serialization
Imports welteTix.ccLink
Imports welteTix.Model.NextDeal
Imports welteTix.Models.Credentials


Partial Public Class NextDealDiff
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Command-line style inputs read by Load: index 0 is the client ID, index 1 the file number
    ''' (trimmed before use), and index 2 the base folder, which is joined directly to "ARCHIVE
    ''' DOCUMENTS\" and so must end with a separator.
    ''' </summary>
    Public args() As String
    ''' <summary>
    ''' Passed on unchanged to the upload form when a document is sent to the cloud.
    ''' </summary>
    Public Creds As LinkCredentials

    ''' <summary>
    ''' Set during Load from the service call; uxCancel_Click only reports a skip once this is set,
    ''' so a Load that failed before the fetch closes silently.
    ''' </summary>
    Dim ccFile As FullFile

    ''' <summary>
    ''' Bound to the differences list at the end of Load; the select buttons treat its first cell in
    ''' each row as a check value.
    ''' </summary>
    Friend WithEvents uxLienSearchDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents OpenFileDialog1 As OpenFileDialog

    ''' <summary>
    ''' Runs the whole compare pipeline in one Try block, so any exception, including the
    ''' multiple-match error below, is shown as a message box and leaves the form open without the
    ''' grid being bound.
    ''' </summary>
    Private Sub NextDealDifferences_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim diff As DataDifferences = Nothing
        Dim sFullFileLocation As String = String.Empty


        ' The trimmed file number in the caption tells the user which file the response belongs
        ' to; Refresh paints it before the dialogs and service calls below.
        Text = "Services Gateway - NextDeal Accept Changes (Closers' Choice) - " & args(1).Trim()
        Refresh()

        Try
            Dim XMLresponse As New System.Xml.XmlDocument
            ' With no response text in hand, the user must choose an XML file; cancelling the
            ' picker leaves FileName empty and ends Load with an empty form.
            If Response = String.Empty Then
                Using OpenFileDialog1
                    With OpenFileDialog1
                        .Title = "Select XML"
                        .RestoreDirectory = True
                        .InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                        .FileName = String.Empty
                        .Multiselect = False
                        .DefaultExt = "xml"
                        .Filter = "XML files (*.xml)|*.xml"
                        .ShowDialog()

                        If .FileName <> String.Empty Then
                            XMLresponse.Load(.FileName)
                        Else
                            Exit Sub
                        End If
                    End With
                End Using
            Else
                XMLresponse.LoadXml(Response)
            End If

            ' Append the subfolder at the end.
            sFullFileLocation = args(2) & "ARCHIVE DOCUMENTS\" & ValidFileName(args(1).Trim())
            If Not Directory.Exists(sFullFileLocation) Then Directory.CreateDirectory(sFullFileLocation)

            ' The fetched record supplies the BSInfo entries and CCMaster fields that every
            ' comparison below reads as the current value.
            Using _cc As New TelteNexClient
                ccFile = _cc.GetFullFileInfoByClientIDAndFileNo(args(0), args(1).Trim())
            End Using

            Dim xDeserial As New Model.NextDeal.Xmldata
            Dim deserializer As New XmlSerializer(GetType(Model.NextDeal.Xmldata))

            If Not deserializer Is Nothing Then
                ' The loaded XML is re-serialized to text so the XmlSerializer can read it as the
                ' Xmldata model.
                Using reader As StringReader = New StringReader(XMLresponse.OuterXml)
                    If Not reader Is Nothing Then
                        xDeserial = DirectCast(deserializer.Deserialize(reader), Model.NextDeal.Xmldata)
                    Else
                        MessageBox.Show("An error has occurred." & vbNewLine & vbNewLine & "Could not create StringReader")
                    End If
                End Using
            End If
            Dim entityType As String = String.Empty

            ' These lists only gather the incoming contact by role; the comparisons below read
            ' from buyerSeller directly.
            Dim buyers As New List(Of BuyersSellers)
            Dim sellers As New List(Of BuyersSellers)

            If xDeserial Is Nothing = False Then


                ' Only the entity values "buyer" and "seller", in any case, are compared; any
                ' other entity skips straight to the document handling.
                If xDeserial.Contactinfo.Entity.ToLower() = "seller" OrElse xDeserial.Contactinfo.Entity.ToLower() = "buyer" Then
                    buyerSeller = New BuyersSellers
                    buyerSeller.firstName = xDeserial.Contactinfo.Firstname
                    buyerSeller.lastName = xDeserial.Contactinfo.Lastname
                    buyerSeller.middleName = xDeserial.Contactinfo.Middle
                    ' The full name is built from the non-empty parts, separated by spaces, e.g.
                    ' "Ann", "", "Lee" gives "Ann Lee".
                    If buyerSeller.firstName <> String.Empty Then
                        buyerSeller.fullName = buyerSeller.firstName
                    End If
                    If buyerSeller.middleName <> String.Empty Then
                        buyerSeller.fullName += " " & buyerSeller.middleName
                    End If
                    If buyerSeller.lastName <> String.Empty Then
                        buyerSeller.fullName += " " & buyerSeller.lastName
                    End If
                    buyerSeller.email = xDeserial.Contactinfo.Email
                    buyerSeller.work = xDeserial.Contactinfo.Work
                    buyerSeller.home = xDeserial.Contactinfo.Home
                    buyerSeller.cell = xDeserial.Contactinfo.Mobile
                    buyerSeller.TIN = xDeserial.Contactinfo.TIN
                    buyerSeller.street = xDeserial.Contactinfo.Address
                    buyerSeller.state = xDeserial.Contactinfo.State
                    buyerSeller.city = xDeserial.Contactinfo.City
                    buyerSeller.zip = xDeserial.Contactinfo.Zip
                    ' The flag "S" or "B" is what the BSInfo lookups filter on, and the upper-case
                    ' entity word prefixes every difference code.
                    If xDeserial.Contactinfo.Entity.ToLower() = "seller" Then
                        entityType = "SELLER"
                        buyerSeller.flag = "S"
                        sellers.Add(buyerSeller)
                    ElseIf xDeserial.Contactinfo.Entity.ToLower() = "buyer" Then
                        entityType = "BUYER"
                        buyerSeller.flag = "B"
                        buyers.Add(buyerSeller)
                    End If

                    Dim bsInfos As List(Of BSINFO)

                    ' An existing entry matches when its trimmed first name equals the incoming
                    ' one ignoring case and its flag is the same; a missing incoming first name is
                    ' compared as empty.
                    bsInfos = ccFile.BSInfo.Where(Function(i) i.BSFIRST.Trim().ToLower() = If(buyerSeller.firstName, String.Empty).Trim().ToLower() AndAlso i.BSFLAG = buyerSeller.flag).ToList()

                    ' With no match, the user decides: cancel closes this form without changes,
                    ' option 0 adds a new entry, and any other option is the order number of an
                    ' existing entry with the same flag.
                    If bsInfos Is Nothing OrElse bsInfos.Count = 0 Then
                        Dim selectedOption As Integer = 0
                        Dim replaceDialog As New NextDealReplace
                        replaceDialog.entityType = buyerSeller.flag
                        replaceDialog.buyersSellers = ccFile.BSInfo.ToList
                        replaceDialog.ShowDialog()
                        Dim cancel As Boolean = replaceDialog.cancel

                        selectedOption = replaceDialog.selectedOption
                        replaceDialog = Nothing
                        If cancel Then
                            Close()
                            Exit Sub
                        End If

                        If selectedOption = 0 Then
                            bsInfos = New List(Of BSINFO)
                            Dim buyer As New BSINFO
                            bsInfos.Add(buyer)
                            ' A new entry is numbered after the existing entries of its role, e.g.
                            ' two sellers already on file gives order 3; being blank, it makes
                            ' every non-empty incoming field appear as a difference.
                            bsInfos(0).BSORDER = ccFile.BSInfo.Where(Function(i) i.BSFLAG = buyerSeller.flag).Count + 1
                        Else
                            ' Order numbers are compared as text against the chosen option.
                            bsInfos = ccFile.BSInfo.Where(Function(i) i.BSORDER.ToString() = (selectedOption.ToString) AndAlso i.BSFLAG = buyerSeller.flag).ToList
                        End If
                    Else
                        ' More than one match by first name cannot be resolved automatically, so
                        ' the load is abandoned with an error.
                        If bsInfos.Count > 1 Then
                            Throw New Exception("Multiple " & entityType & "(s) found with the same first name")
                        End If
                    End If

                    ' Each field check below follows one rule: an empty incoming value never
                    ' produces a row, and values equal ignoring case (e.g. "Main St" and "MAIN
                    ' ST") produce none either.
                    If buyerSeller.firstName <> String.Empty AndAlso Not (String.Equals(buyerSeller.firstName, bsInfos(0).BSFIRST, StringComparison.CurrentCultureIgnoreCase)) Then
                        diff = New DataDifferences
                        ' Codes combine role and order, e.g. SELLER3 for name parts and
                        ' SELLER3EMAIL, SELLER3BSPHONE1, SELLER3ADDRESS and so on for the other
                        ' fields, so the three name parts share one code.
                        diff.Code = entityType & bsInfos(0).BSORDER
                        diff.Name = entityType & bsInfos(0).BSORDER
                        diff.NewValue = buyerSeller.firstName
                        diff.CurrentValue = bsInfos(0).BSFIRST
                        diff.Description = entityType & bsInfos(0).BSORDER & " First Name"
                        differences.Add(diff)
                    End If

                    If buyerSeller.lastName <> String.Empty AndAlso Not (String.Equals(buyerSeller.lastName, bsInfos(0).BSLASTNAME, StringComparison.CurrentCultureIgnoreCase)) Then
                        diff = New DataDifferences
                        diff.Code = entityType & bsInfos(0).BSORDER
                        diff.Name = entityType & bsInfos(0).BSORDER
                        diff.NewValue = buyerSeller.lastName
                        diff.CurrentValue = bsInfos(0).BSLASTNAME
                        diff.Description = entityType & bsInfos(0).BSORDER & " Last Name"
                        differences.Add(diff)
                    End If

                    If buyerSeller.middleName <> String.Empty AndAlso Not (String.Equals(buyerSeller.middleName, bsInfos(0).BSMIDDLE, StringComparison.CurrentCultureIgnoreCase)) Then
                        diff = New DataDifferences
                        diff.Code = entityType & bsInfos(0).BSORDER
                        diff.Name = entityType & bsInfos(0).BSORDER
                        diff.NewValue = buyerSeller.middleName
                        diff.CurrentValue = bsInfos(0).BSMIDDLE
                        diff.Description = entityType & bsInfos(0).BSORDER & " Middle Name"
                        differences.Add(diff)
                    End If

                    If buyerSeller.email <> String.Empty AndAlso Not (String.Equals(buyerSeller.email, bsInfos(0).BSEMAIL1, StringComparison.CurrentCultureIgnoreCase)) Then
                        diff = New DataDifferences
                        diff.Code = entityType & bsInfos(0).BSORDER & "EMAIL"
                        diff.Name = entityType & bsInfos(0).BSORDER & "EMAIL"
                        diff.NewValue = buyerSeller.email
                        diff.CurrentValue = bsInfos(0).BSEMAIL1
                        diff.Description = entityType & bsInfos(0).BSORDER & " Email"
                        differences.Add(diff)
                    End If

                    ' Only the incoming work number is compared, against the entry's first phone;
                    ' home and cell numbers are read but never compared.
                    If buyerSeller.work <> String.Empty AndAlso Not (String.Equals(buyerSeller.work, bsInfos(0).BSPHONE1, StringComparison.CurrentCultureIgnoreCase)) Then
                        diff = New DataDifferences
                        diff.Code = entityType & bsInfos(0).BSORDER & "BSPHONE1"
                        diff.Name = entityType & bsInfos(0).BSORDER & "BSPHONE1"
                        diff.NewValue = buyerSeller.work
                        diff.CurrentValue = bsInfos(0).BSPHONE1
                        diff.Description = entityType & bsInfos(0).BSORDER & " Phone 1"
                        differences.Add(diff)
                    End If

                    If buyerSeller.street <> String.Empty AndAlso Not (String.Equals(buyerSeller.street, bsInfos(0).BSSTREET, StringComparison.CurrentCultureIgnoreCase)) Then
                        diff = New DataDifferences
                        diff.Code = entityType & bsInfos(0).BSORDER & "ADDRESS"
                        diff.Name = entityType & bsInfos(0).BSORDER & "ADDRESS"
                        diff.NewValue = buyerSeller.street
                        diff.CurrentValue = bsInfos(0).BSSTREET
                        diff.Description = entityType & bsInfos(0).BSORDER & " Address"
                        differences.Add(diff)
                    End If

                    If buyerSeller.city <> String.Empty AndAlso Not (String.Equals(buyerSeller.city, bsInfos(0).BSCITY, StringComparison.CurrentCultureIgnoreCase)) Then
                        diff = New DataDifferences
                        diff.Code = entityType & bsInfos(0).BSORDER & "CITY"
                        diff.Name = entityType & bsInfos(0).BSORDER & "CITY"
                        diff.NewValue = buyerSeller.city
                        diff.CurrentValue = bsInfos(0).BSCITY
                        diff.Description = entityType & bsInfos(0).BSORDER & " City"
                        differences.Add(diff)
                    End If

                    If buyerSeller.state <> String.Empty AndAlso Not (String.Equals(buyerSeller.state, bsInfos(0).BSSTATE, StringComparison.CurrentCultureIgnoreCase)) Then
                        diff = New DataDifferences
                        diff.Code = entityType & bsInfos(0).BSORDER & "STATE"
                        diff.Name = entityType & bsInfos(0).BSORDER & "STATE"
                        diff.NewValue = buyerSeller.state
                        diff.CurrentValue = bsInfos(0).BSSTATE
                        diff.Description = entityType & bsInfos(0).BSORDER & " State"
                        differences.Add(diff)
                    End If

                    If buyerSeller.zip <> String.Empty AndAlso Not (String.Equals(buyerSeller.zip, bsInfos(0).BSZIP, StringComparison.CurrentCultureIgnoreCase)) Then
                        diff = New DataDifferences
                        diff.Code = entityType & bsInfos(0).BSORDER & "ZIP"
                        diff.Name = entityType & bsInfos(0).BSORDER & "ZIP"
                        diff.NewValue = buyerSeller.zip
                        diff.CurrentValue = bsInfos(0).BSZIP
                        diff.Description = entityType & bsInfos(0).BSORDER & " Zip"
                        differences.Add(diff)
                    End If

                    ' The realtor is only checked inside the buyer/seller branch, and only when at
                    ' least one name part is present.
                    If xDeserial.Realtor IsNot Nothing Then
                        If xDeserial.Realtor.Firstname <> String.Empty OrElse xDeserial.Realtor.Lastname <> String.Empty OrElse xDeserial.Realtor.Middle <> String.Empty Then

                            Dim realtorContact As String = String.Empty
                            If xDeserial.Realtor.Firstname <> String.Empty Then
                                realtorContact &= xDeserial.Realtor.Firstname
                            End If
                            If xDeserial.Realtor.Middle <> String.Empty Then
                                realtorContact &= " " & xDeserial.Realtor.Middle
                            End If
                            If xDeserial.Realtor.Lastname <> String.Empty Then
                                realtorContact &= " " & xDeserial.Realtor.Lastname
                            End If

                            ' A buyer's realtor is compared with the RLT2 fields of the master
                            ' record, and any other role, here a seller, with the RLT1 fields.
                            If buyerSeller.flag = "B" Then
                                If realtorContact <> String.Empty AndAlso Not (String.Equals(realtorContact, ccFile.CCMaster.RLT2CONTCT, StringComparison.CurrentCultureIgnoreCase)) Then
                                    diff = New DataDifferences
                                    diff.Code = "RLT2CONTCT"
                                    diff.Name = "RLT2CONTCT"
                                    diff.NewValue = realtorContact
                                    diff.CurrentValue = ccFile.CCMaster.RLT2CONTCT
                                    diff.Description = "Buyer Realtor Contact"
                                    differences.Add(diff)
                                End If

                                If xDeserial.Realtor.Company <> String.Empty AndAlso Not (String.Equals(xDeserial.Realtor.Company, ccFile.CCMaster.RLT2NAME, StringComparison.CurrentCultureIgnoreCase)) Then
                                    diff = New DataDifferences
                                    diff.Code = "RLT2NAME"
                                    diff.Name = "RLT2NAME"
                                    diff.NewValue = xDeserial.Realtor.Company
                                    diff.CurrentValue = ccFile.CCMaster.RLT2NAME
                                    diff.Description = "Buyer Realtor Name"
                                    differences.Add(diff)
                                End If

                                If xDeserial.Realtor.Email <> String.Empty AndAlso Not (String.Equals(xDeserial.Realtor.Email, ccFile.CCMaster.RLT2EMAIL, StringComparison.CurrentCultureIgnoreCase)) Then
                                    diff = New DataDifferences
                                    diff.Code = "RLT2EMAIL"
                                    diff.Name = "RLT2EMAIL"
                                    diff.NewValue = xDeserial.Realtor.Email
                                    diff.CurrentValue = ccFile.CCMaster.RLT2EMAIL
                                    diff.Description = "Buyer Realtor Email"
                                    differences.Add(diff)
                                End If

                                If xDeserial.Realtor.Phone <> String.Empty AndAlso Not (String.Equals(xDeserial.Realtor.Phone, ccFile.CCMaster.RLT2PHONE1, StringComparison.CurrentCultureIgnoreCase)) Then
                                    diff = New DataDifferences
                                    diff.Code = "RLT2PHONE1"
                                    diff.Name = "RLT2PHONE1"
                                    diff.NewValue = xDeserial.Realtor.Phone
                                    diff.CurrentValue = ccFile.CCMaster.RLT2PHONE1
                                    diff.Description = "Buyer Realtor Phone"
                                    differences.Add(diff)
                                End If
                            Else
                                If realtorContact <> String.Empty AndAlso Not (String.Equals(realtorContact, ccFile.CCMaster.RLT1CONTCT, StringComparison.CurrentCultureIgnoreCase)) Then
                                    diff = New DataDifferences
                                    diff.Code = "RLT1CONTCT"
                                    diff.Name = "RLT1CONTCT"
                                    diff.NewValue = realtorContact
                                    diff.CurrentValue = ccFile.CCMaster.RLT1CONTCT
                                    diff.Description = "Seller Realtor Contact"
                                    differences.Add(diff)
                                End If

                                If xDeserial.Realtor.Company <> String.Empty AndAlso Not (String.Equals(xDeserial.Realtor.Company, ccFile.CCMaster.RLT1NAME, StringComparison.CurrentCultureIgnoreCase)) Then
                                    diff = New DataDifferences
                                    diff.Code = "RLT1NAME"
                                    diff.Name = "RLT1NAME"
                                    diff.NewValue = xDeserial.Realtor.Company
                                    diff.CurrentValue = ccFile.CCMaster.RLT1NAME
                                    diff.Description = "Seller Realtor Name"
                                    differences.Add(diff)
                                End If

                                If xDeserial.Realtor.Email <> String.Empty AndAlso Not (String.Equals(xDeserial.Realtor.Email, ccFile.CCMaster.RLT1EMAIL, StringComparison.CurrentCultureIgnoreCase)) Then
                                    diff = New DataDifferences
                                    diff.Code = "RLT1EMAIL"
                                    diff.Name = "RLT1EMAIL"
                                    diff.NewValue = xDeserial.Realtor.Email
                                    diff.CurrentValue = ccFile.CCMaster.RLT1EMAIL
                                    diff.Description = "Seller Realtor Email"
                                    differences.Add(diff)
                                End If

                                If xDeserial.Realtor.Phone <> String.Empty AndAlso Not (String.Equals(xDeserial.Realtor.Phone, ccFile.CCMaster.RLT1PHONE1, StringComparison.CurrentCultureIgnoreCase)) Then
                                    diff = New DataDifferences
                                    diff.Code = "RLT1PHONE1"
                                    diff.Name = "RLT1PHONE1"
                                    diff.NewValue = xDeserial.Realtor.Phone
                                    diff.CurrentValue = ccFile.CCMaster.RLT1PHONE1
                                    diff.Description = "Seller Realtor Phone"
                                    differences.Add(diff)
                                End If
                            End If
                        End If
                    End If
                End If


                ' A document in the response is always written to disk, even when no buyer or
                ' seller contact was compared.
                If xDeserial.Documents IsNot Nothing AndAlso xDeserial.Documents.Document IsNot Nothing Then
                    ' The type is appended as an extension unless the name already ends with it,
                    ' e.g. "contract" with type "pdf" becomes "contract.pdf"; the check is
                    ' case-sensitive, so "X.PDF" becomes "X.PDF.pdf".
                    If Not xDeserial.Documents.Document.Name.EndsWith(xDeserial.Documents.Document.Type) Then
                        xDeserial.Documents.Document.Name &= "." & xDeserial.Documents.Document.Type
                    End If
                    ' The name from the XML is resolved inside the archive folder before any bytes
                    ' are written there.
                    Dim documentPath As String = GetDocumentPath(sFullFileLocation, xDeserial.Documents.Document.Name)
                    ' Both branches decode the Base64 data and overwrite any file of the same
                    ' name.
                    Select Case xDeserial.Documents.Document.Type
                        Case "pdf"
                            File.WriteAllBytes(documentPath, Convert.FromBase64String(xDeserial.Documents.Document.Documentdata))
                        Case Else
                            File.WriteAllBytes(documentPath, Convert.FromBase64String(xDeserial.Documents.Document.Documentdata))
                    End Select

                    ' Cloud upload needs the cloud setting on and non-zero master and client IDs;
                    ' otherwise the document stays in the archive folder.
                    If (_docsInCloud) AndAlso Not CcMasterId = 0 AndAlso Not ClientId = 0 Then
                        If File.Exists(documentPath) Then
                            Using uploadFormToCloud As New RadForm1
                                uploadFormToCloud.creds = Creds
                                uploadFormToCloud.uploadDocumentFullName = documentPath
                                uploadFormToCloud.uploadDocumentName = xDeserial.Documents.Document.Name
                                uploadFormToCloud.ccMasterId = CcMasterId
                                uploadFormToCloud.clientId = ClientId
                                uploadFormToCloud.orderId = OrderId
                                uploadFormToCloud.ShowDialog()
                                ' The local copy is deleted when it still exists after the
                                ' upload dialog closes and the upload recorded the document.
                                If uploadFormToCloud.documentIDCreated > 0 AndAlso File.Exists(documentPath) Then
                                    File.Delete(documentPath)
                                End If
                            End Using

                        End If
                    End If
                End If

            End If

            ' Bound even when no differences were found, so the user still sees the empty grid.
            uxLienSearchDocumentsGridView.DataSource = differences
            ResizeGridColumns(uxLienSearchDocumentsGridView)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the full path of a document inside the folder, throwing when the name resolves
    ''' anywhere else. The base is normalised to end in one separator, so for folder "C:\A\B" a name
    ''' "..\x.pdf" resolves to "C:\A\x.pdf", fails the prefix test and throws. An empty name
    ''' resolves to the folder itself, which matches the base length and also throws. The prefix
    ''' test ignores case.
    ''' </summary>
    Private Shared Function GetDocumentPath(folder As String, documentName As String) As String
        Dim baseFolder As String = Path.GetFullPath(folder).TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
        Dim fullPath As String = Path.GetFullPath(folder & "\" & documentName)
        If Not fullPath.StartsWith(baseFolder, StringComparison.OrdinalIgnoreCase) OrElse fullPath.Length = baseFolder.Length Then
            Throw New Exception("Invalid document name: " & documentName)
        End If
        Return fullPath
    End Function

    Private Sub uxCancel_Click(sender As Object, e As EventArgs) Handles uxCancel.Click
        ' Confirming records the response as not accepted (the False argument) for this order,
        ' master record, client, partner and response ID; answering No only closes the form.
        If ccFile IsNot Nothing AndAlso MessageBox.Show("Do you want to skip this response?", "Skip Response", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            Using cc As New TelteNexClient
                cc.SetTblTitlePartnerResponseStatusForThatResponse(OrderId, ccFile.CCMaster.CCMasterID, ccFile.CCMaster.ClientID, PartnerName, False, responseId)
            End Using
        End If
        Close()
    End Sub

    Private Sub uxSelectAll_Click(sender As Object, e As EventArgs) Handles uxSelectAll.Click
        ' Ticks every row by writing True to the first cell, which must be the selection column.
        For Each row As GridViewRowInfo In uxLienSearchDocumentsGridView.Rows
            row.Cells(0).Value = True
        Next
    End Sub

    Private Sub uxUnselectAll_Click(sender As Object, e As EventArgs) Handles uxUnselectAll.Click
        ' Clears the first cell of every row, undoing uxSelectAll_Click.
        For Each row As GridViewRowInfo In uxLienSearchDocumentsGridView.Rows
            row.Cells(0).Value = False
        Next
    End Sub
End Class
