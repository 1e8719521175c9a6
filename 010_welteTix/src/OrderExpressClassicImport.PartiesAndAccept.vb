' Handles the party, file-number and acceptance steps of a form that imports a classic order.
' Picking a buyer or seller in a list copies that party's fields into the edit boxes. The file
' number is typed in or comes from GetNextFileNumber, which raises the last number stored in a
' counter file until the database has no record for it. Every change to the number box checks the
' database again, and Accept is enabled only for a free number. Accept saves the file record,
' parties, properties, parcels, deeds and title records under that number, starts the datalink
' program, and posts a create request to the web API.
Imports System.Collections.Generic
Imports welteTix.ccLink
Imports welteTix.HelperFunctions
Imports System.Web.Script.Serialization
Imports System.Net
Imports System.Text
Imports System.Threading

Partial Public Class OrderExpressClassicImport
    Inherits Telerik.WinControls.UI.RadForm



    ''' <summary>
    ''' Fills the buyer boxes from the buyers entry at the new position. It returns when nothing is
    ''' selected (index -1).
    ''' </summary>
    Private Sub uxBuyers_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxBuyers.SelectedIndexChanged
        If uxBuyers.SelectedIndex < 0 Then Return

        uxBuyerFirst.Text = buyers(e.Position).BSFIRST
        uxBuyerMiddle.Text = buyers(e.Position).BSMIDDLE
        uxBuyerLast.Text = buyers(e.Position).BSLASTNAME
        uxBuyerFullName.Text = buyers(e.Position).BSNAME
        uxBuyerStreet.Text = buyers(e.Position).BSSTREET
        uxBuyerCity.Text = buyers(e.Position).BSCITY
        uxBuyerState.Text = buyers(e.Position).BSSTATE
        uxBuyerZip.Text = buyers(e.Position).BSZIP

        'Thought we would show any phone number is they have one by checking each one
        If buyers(e.Position).BSPHONE1 <> String.Empty Then
            uxBuyerPhone.Text = buyers(e.Position).BSPHONE1
        ElseIf buyers(e.Position).BSPHONE2 <> String.Empty Then
            uxBuyerPhone.Text = buyers(e.Position).BSPHONE2
        ElseIf buyers(e.Position).BSPHONE3 <> String.Empty Then
            uxBuyerPhone.Text = buyers(e.Position).BSPHONE3
        Else
            uxBuyerPhone.Text = String.Empty
        End If

        'Thought we would show any Email if they have one by checking each one
        If buyers(e.Position).BSEMAIL1 <> String.Empty Then
            uxBuyerEmail.Text = buyers(e.Position).BSEMAIL1
        ElseIf buyers(e.Position).BSEMAIL2 <> String.Empty Then
            uxBuyerEmail.Text = buyers(e.Position).BSEMAIL2
        ElseIf buyers(e.Position).BSEMAIL3 <> String.Empty Then
            uxBuyerEmail.Text = buyers(e.Position).BSEMAIL3
        Else
            uxBuyerEmail.Text = String.Empty
        End If

        uxBuyerSsn.Text = buyers(e.Position).BSSSNTAXID

    End Sub
    ''' <summary>
    ''' Works the same way as the buyer handler, but for the sellers list. It shows the first
    ''' non-empty of three phones and of three emails.
    ''' </summary>
    Private Sub uxSellers_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxSellers.SelectedIndexChanged
        If uxSellers.SelectedIndex < 0 Then Return

        uxSellerFirst.Text = sellers(e.Position).BSFIRST
        uxSellerMiddle.Text = sellers(e.Position).BSMIDDLE
        uxSellerLast.Text = sellers(e.Position).BSLASTNAME
        uxSellerFullName.Text = sellers(e.Position).BSNAME
        uxSellerStreet.Text = sellers(e.Position).BSSTREET
        uxSellerCity.Text = sellers(e.Position).BSCITY
        uxSellerState.Text = sellers(e.Position).BSSTATE
        uxSellerZip.Text = sellers(e.Position).BSZIP

        'Thought we would show any phone number is they have one by checking each one
        If sellers(e.Position).BSPHONE1 <> String.Empty Then
            uxSellerPhone.Text = sellers(e.Position).BSPHONE1
        ElseIf sellers(e.Position).BSPHONE2 <> String.Empty Then
            uxSellerPhone.Text = sellers(e.Position).BSPHONE2
        ElseIf sellers(e.Position).BSPHONE3 <> String.Empty Then
            uxSellerPhone.Text = sellers(e.Position).BSPHONE3
        Else
            uxSellerPhone.Text = String.Empty
        End If

        'Thought we would show any Email if they have one by checking each one
        If sellers(e.Position).BSEMAIL1 <> String.Empty Then
            uxSellerEmail.Text = sellers(e.Position).BSEMAIL1
        ElseIf sellers(e.Position).BSEMAIL2 <> String.Empty Then
            uxSellerEmail.Text = sellers(e.Position).BSEMAIL2
        ElseIf sellers(e.Position).BSEMAIL3 <> String.Empty Then
            uxSellerEmail.Text = sellers(e.Position).BSEMAIL3
        Else
            uxSellerEmail.Text = String.Empty
        End If

        uxSellerSsn.Text = sellers(e.Position).BSSSNTAXID
    End Sub
    ''' <summary>
    ''' Setting Text fires uxFileNumber_TextChanged, which decides whether Accept is enabled. An
    ''' empty result leaves Accept off.
    ''' </summary>
    Private Sub uxNextFileNumber_Click(sender As Object, e As EventArgs) Handles uxNextFileNumber.Click
        uxFileNumber.Text = GetNextFileNumber()
    End Sub
    ''' <summary>
    ''' Returns the next unused file number. It returns empty when no number is stored, the user
    ''' cancels the group pick, more than 100 candidates in a row are taken, or any step fails.
    ''' </summary>
    Private Function GetNextFileNumber() As String

        Dim lastChar As String
        Dim numberPart As Long
        Dim numberPartLength As Integer
        Dim startPoint As Integer
        Dim endPoint As Integer
        Dim locator As Integer
        Dim number As Integer
        Dim numberStr As String
        Dim retVal As String = ""
        Dim fileCount As Integer = 0
        Dim oldFile As String = ""
        Dim newFile As String
        Dim ofs As IO.StreamWriter
        Dim timesChecked As Integer
        Dim maxToCheck As Integer

        ' Any failing statement stops the lookup and empty is returned.
        On Error GoTo ErrHandler

        ' USERGRP.DAT in the data folder args(2) is only counted. Each non-empty line adds one,
        ' and a nonzero count allows the per-group counter files below.
        Dim fileName As String = args(2) & "USERGRP.DAT"
        If IO.File.Exists(fileName) Then
            Using sr As IO.StreamReader = New IO.StreamReader(fileName)
                While True
                    Dim line As String = sr.ReadLine()
                    If line <> String.Empty Then
                        fileCount = fileCount + 1
                    End If
                    ' EndOfStream is checked after the read, so the last line is counted before
                    ' the loop ends.
                    If sr.EndOfStream Then Exit While
                End While
            End Using
        End If

        ' This default counter file is replaced by NEXTFILE_<group>.DAT only when groups exist and
        ' args(14) is true.
        newFile = args(2) & "NEXTFILE.DAT"

        If fileCount <> 0 Then
            If CBool(args(14)) Then
                ' An empty args(15) means no group was passed in, so the user picks one. Cancel
                ' aborts with an empty number, and picking no group keeps the default file.
                If args(15) = String.Empty Then
                    Using ufrm As UserGroups = New UserGroups
                        ufrm.args = Me.args
                        ufrm.ShowDialog()
                        If ufrm.cancel Then
                            Return String.Empty
                        End If
                        If ufrm.selectedGroup <> String.Empty Then
                            newFile = args(2) & "NEXTFILE_" & HelperFunctions.ValidFileName(ufrm.selectedGroup) & ".DAT"
                        End If
                    End Using
                Else
                    newFile = args(2) & "NEXTFILE_" & HelperFunctions.ValidFileName(args(15)) & ".DAT"
                End If
            End If
        End If

        ' Only the first line of the counter file is read; it holds the last number handed out.
        If IO.File.Exists(newFile) Then
            Using sr As IO.StreamReader = New IO.StreamReader(newFile)
                oldFile = sr.ReadLine()
            End Using
        End If
        If oldFile.Length = 0 Then Return retVal

        timesChecked = 0
        maxToCheck = 100
        Dim data As New CcMasterDAL(args(2), dbEngine)
        ' If the stored number has no record, it is offered again unchanged (see the Else branch).
        Dim ccm As CCMASTER = data.GetRecord(oldFile)
        If ccm IsNot Nothing Then

            While True
                numberPart = 0
                startPoint = 0
                endPoint = 0

                ' Scans right to left for the rightmost run of digits: endPoint is its last
                ' character and startPoint its first. For "A12B34" the run is "34", so endPoint =
                ' 6 and startPoint = 5, and "12" is never reached.
                For locator = oldFile.Length To 1 Step -1
                    lastChar = Mid$(oldFile, locator, 1)

                    ' Codes 48 to 57 are the characters 0 to 9.
                    If Asc(lastChar) >= 48 And Asc(lastChar) <= 57 Then
                        If startPoint = 0 Then
                            endPoint = locator
                        End If
                        startPoint = locator

                    ElseIf endPoint > 0 Then
                        Exit For
                    End If
                Next locator

                ' With no digits, a 1 is appended, so "ABC" becomes "ABC1".
                If endPoint = 0 Then
                    retVal = oldFile & "1"
                ElseIf startPoint = 1 And endPoint = oldFile.Length Then
                    retVal = CStr(Val(oldFile) + 1)
                ElseIf startPoint = 1 Then
                    numberPart = CLng(Val(Strings.Left(oldFile, endPoint)) + 1)
                    retVal = numberPart & Mid$(oldFile, endPoint + 1)
                Else
                    ' The run is incremented and keeps its old width, widening only on overflow.
                    ' "TX-0099" gives 100, padded to "0100", so the result is "TX-0100"; "A99"
                    ' gives 100 at width 3, so "A100".
                    numberPartLength = endPoint - startPoint + 1
                    numberPart = CLng(Val(Mid$(oldFile, startPoint, numberPartLength)) + 1)
                    number = Len(CStr(numberPart))

                    If number > numberPartLength Then
                        numberPartLength = number
                    End If
                    ' RSet right-aligns the number in a space-filled string of that width, and the
                    ' spaces then become the leading zeros.
                    numberStr = RSet(CStr(numberPart), numberPartLength)
                    numberStr = numberStr.Replace(" ", "0")
                    retVal = Mid$(oldFile, 1, startPoint - 1) & numberStr & Mid$(oldFile, endPoint + 1)
                End If

                Dim data2 As New CcMasterDAL(args(2), dbEngine)
                Dim ccm2 As CCMASTER = data2.GetRecord(retVal)
                ' A taken candidate becomes the base for the next pass, so numbers are tried in
                ' order until one has no record. After 101 taken numbers the search gives up.
                If Not (ccm2 Is Nothing) Then
                    'already exists
                    timesChecked = timesChecked + 1
                    If timesChecked > maxToCheck Then
                        retVal = String.Empty
                        Exit While
                    End If

                    oldFile = retVal
                Else
                    Exit While
                End If
            End While

            If retVal = String.Empty Then
                Return String.Empty
            End If
        Else
            ' The stored number is still free, so it is returned and rewritten unchanged. Repeated
            ' clicks without an accept keep offering the same number.
            retVal = oldFile
        End If

        ' The counter file is overwritten with the number returned, so the next lookup starts from
        ' it.
        ofs = New IO.StreamWriter(newFile)
        ofs.WriteLine(retVal)
        ofs.Close()

        GetNextFileNumber = retVal
        Exit Function
ErrHandler:
        Return String.Empty
    End Function
    Private Sub uxAcceptOrder_Click(sender As Object, e As EventArgs) Handles uxAcceptOrder.Click
        ' The number is trimmed and upper-cased as in uxFileNumber_TextChanged, so the number
        ' saved is the one checked as free.
        If Me.uxFileNumber.Text.Trim.ToUpper = String.Empty Then
            Return
        End If
        ' The order becomes the file whose number this screen shows, not the file open behind it.
        Dim fileNo As String = Me.uxFileNumber.Text.Trim.ToUpper
        Using New WaitCursor
            Try
                'Add the record then add record to other stuff
                Dim cmdal As New CcMasterDAL(args(2), dbEngine)
                ' The file record is saved first, and every later record is saved under the same
                ' file number, fileNo.
                cmdal.UpdateRecord(ccMaster, fileNo)
                ' The number is now taken, so Accept turns off as for a taken number typed: a second
                ' click, after a later step failed, would add the properties and map the deeds again.
                uxFileNumber_TextChanged(uxFileNumber, EventArgs.Empty)

                ' Buyers come first and sellers after them in one list, which is saved in one
                ' call.
                Dim lstbsinfos As New List(Of BSINFO)
                lstbsinfos.InsertRange(0, buyers)
                lstbsinfos.InsertRange(lstbsinfos.Count, sellers)
                Dim bsDal As New BsInfoDAL(args(2), dbEngine)
                bsDal.UpdateRecord(lstbsinfos, fileNo)

                Dim pDal As New PropertyDAL(args(2), dbEngine)
                For Each p In props
                    pDal.AddRecord(p, fileNo)
                Next
                ' Reloading gives the properties with the PROPIDENT each got when added. Parcels
                ' and deeds below read their PROPID as a 1-based position in this list, so PROPID
                ' 1 takes props(0).PROPIDENT.
                props = pDal.GetRecord(fileNo)

                Dim parDal As New ParcelDAL(args(2), dbEngine)
                For Each p In parcels
                    parDal.SaveParcel(p, fileNo, props(p.PROPID - 1).PROPIDENT, p.TYPECODE)
                Next

                Dim dDal As New DeedsDAL(args(2), dbEngine)
                For Each d In deeds
                    ' PROPID is overwritten in place with the stored identifier before the deed is
                    ' saved.
                    d.PROPID = props(d.PROPID - 1).PROPIDENT
                    dDal.UpdateRecord(d, fileNo)
                Next

                Dim tCommitsDal As New TiCommitsDAL(args(2), dbEngine)
                tCommitsDal.AddRecord(tiCommits, fileNo)

                Dim tOwnersDal As New TiOwnersDAL(args(2), dbEngine)
                tOwnersDal.AddRecord(tiOwners, fileNo)

                Dim tLendersDAL As New TiLendersDAL(args(2), dbEngine)
                tLendersDAL.AddRecord(tiLenders, fileNo)

                Dim myReadData As New ccData()
                ' Only the copy of the arguments gets fileNo in slot 1, so the form's own args
                ' stay as they were for later calls.
                Dim importArgs As String() = CType(args.Clone(), String())
                importArgs(1) = fileNo
                myReadData.StartProgram(0, importArgs) 'Start the datalink program so it will read the file and add records

                Dim newClientRequest As WebRequest = Nothing
                Dim listOfDocIDs As New List(Of Long)

                ' All local records are written before this web request, so a failed request
                ' leaves them saved.
                newClientRequest = WebRequest.Create(APIFunctions.MakeRequestPath("TitlePlant/Create"))
                newClientRequest.Method = "POST"
                ' Timeout is in milliseconds, so this is 60 seconds.
                newClientRequest.Timeout = 60000
                newClientRequest.ContentType = "application/json"
                Dim clsCr As New XchangeCreateRequest
                With clsCr
                    ' clientNo, fileNo and partnerName are sent as "-1"; this request carries no
                    ' file number from the form.
                    .clientNo = "-1"
                    .fileNo = "-1"
                    .emailID = uxReceivedBy.Text.Trim()
                    .partnerName = "-1"
                    .orderTypeID = CInt(uxOrderTypesDropDown.SelectedValue)

                    .highPriority = False
                    If Me.uxHighPriority.CheckState = CheckState.Checked Then
                        .highPriority = True
                    End If
                    .Notes = uxInstructionsTextBox.Text.Trim()
                    .dateNeededBy = uxNeedByDatePicker.Value.ToShortDateString()
                    .TitleWriteOrderId = String.Empty
                    ' Sent as an empty list; nothing in this method adds IDs to it.
                    .documentStorageIDs = listOfDocIDs
                End With

                Dim js As New JavaScriptSerializer
                ' Lifts the serializer's default length limit for the JSON it writes and reads.
                js.MaxJsonLength = Int32.MaxValue
                Dim requestJson As String = js.Serialize(clsCr)
                Dim byteArray As Byte() = Encoding.UTF8.GetBytes(requestJson)
                ' ContentLength is the UTF-8 byte count, which is larger than the character count
                ' when the notes hold non-ASCII text.
                newClientRequest.ContentLength = byteArray.Length
                Using dataStream = newClientRequest.GetRequestStream()
                    dataStream.Write(byteArray, 0, byteArray.Length)
                End Using
                Dim clsR As New Response
                Using sr As IO.StreamReader = New IO.StreamReader(newClientRequest.GetResponse().GetResponseStream())
                    Dim myRequest As String = sr.ReadToEnd()
                    clsR = js.Deserialize(Of Response)(myRequest)
                End Using
                ' A reply with success False shows the server's message but does not return, and
                ' everything saved above stays saved.
                If clsR.success = False Then
                    MessageBox.Show("Could not create record." & vbNewLine & clsR.ErrorMessage)
                End If
            Catch ex As Exception
                ' Any exception, from a save, the datalink start or the web call, ends the method
                ' with a message. Steps finished before it are not undone here.
                MessageBox.Show("Could not create record." & vbNewLine & ex.Message)
                Return
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Runs on every edit of the box and when called from the accept handler.
    ''' </summary>
    Private Sub uxFileNumber_TextChanged(sender As Object, e As EventArgs) Handles uxFileNumber.TextChanged
        Dim fileNumber As String = uxFileNumber.Text.Trim.ToUpper
        If fileNumber = String.Empty Then
            uxAcceptOrder.Enabled = False
            uxAcceptOrder.BackColor = Color.Gray
            uxAcceptOrder.Text = "Accept"
        Else
            'Check to see if the CCNum Exists  
            Dim data As New CcMasterDAL(args(2), dbEngine)
            Dim ccm As CCMASTER = data.GetRecord(fileNumber)
            ' When the number is already taken, the button is turned off as for an empty number.
            If ccm Is Nothing Then
                'No record means the file number is free to use
                uxAcceptOrder.Enabled = True
                uxAcceptOrder.BackColor = Color.Green
                uxAcceptOrder.Text = "Accept"
            Else
                uxAcceptOrder.Enabled = False
                uxAcceptOrder.BackColor = Color.Gray
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closes the form without saving anything on it.
    ''' </summary>
    Private Sub uxReject_Click(sender As Object, e As EventArgs) Handles uxReject.Click
        Me.Close()
    End Sub
End Class
