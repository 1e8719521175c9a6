' Accepts an incoming order when the accept button is clicked, files it under the number typed on
' the form, and reports the acceptance back to the web API. When that number already has a master
' record and the user agrees to merge, the OrderExpressDifferences dialog handles the merge.
' Otherwise a new master record is built from the order response held in myResponse, together with
' its property, mortgage, buyer/seller, critical item and note rows, and written through DAL
' objects that share the data path args(2). SaveCCMasterNew then pushes the new file to the
' service, and UploadDocument stores each order document under the id it returns. The document ids
' collected this way go into the completeOrder request.
Imports System.IO
Imports System.Text
Imports System.Net
Imports Newtonsoft.Json
Imports System.Web.Script.Serialization

Partial Public Class OrderExpress
    Inherits Telerik.WinControls.UI.RadForm


    ''' <summary>
    ''' Chooses one of three paths: a direct status update for closingSoftware 1, a merge into an
    ''' existing file, or a new file. Every path ends by closing the form, except the blank-number
    ''' and declined-merge exits, which leave it open. The typed number is trimmed and upper-cased,
    ''' so " ab12 " and "AB12" both become "AB12", and that one value is used for every lookup, row
    ''' and request below.
    ''' </summary>
    Private Sub uxAcceptOrder_Click(sender As Object, e As EventArgs) Handles uxAcceptOrder.Click
        Dim fileNo As String = uxFileNumber.Text.Trim.ToUpper

        ' A blank number exits before any lookup or write is made, and because Me.Close at the end
        ' is skipped, the form stays open for a retry.
        If fileNo = String.Empty Then
            Exit Sub
        End If

        ' When closingSoftware is 1, the whole accept is done by AcceptTelteNexOrder. The
        ' form closes afterwards and none of the steps below run for that case.
        If closingSoftware = 1 Then
            AcceptTelteNexOrder()
            Me.Close()
            Exit Sub
        End If

        ' The wait cursor is disposed whenever this block is left, whether by the normal end, an
        ' Exit Sub inside it, or an exception caught below.
        Using New WaitCursor

            Try

                Dim fileAlreadyExists As Boolean = False
                ' A non-Nothing record from GetRecord means the number is already taken, and that
                ' alone decides between the merge path and the new-file path below.
                Dim ccMasterDal As CcMasterDAL = New CcMasterDAL(args(2), dbEngine)
                Dim entCCMaster As ccLink.CCMASTER = ccMasterDal.GetRecord(fileNo)

                If entCCMaster IsNot Nothing Then
                    fileAlreadyExists = True
                    ' Answering No leaves the Sub before Me.Close, so nothing is written and the
                    ' user can type another number.
                    Dim msgRslt As DialogResult = MessageBox.Show("Merge Data Into File?", "Merge", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If msgRslt = DialogResult.No Then Exit Sub
                End If
                'Show compare here
                If entCCMaster IsNot Nothing Then

                    ' The dialog receives the existing record, the order response, the searcher
                    ' card and the current user. AlreadyExists is always True here, because this
                    ' branch runs only when a record was found.
                    Using cmp As OrderExpressDifferences = New OrderExpressDifferences()

                        cmp.fileNo = fileNo
                        cmp.dataPath = args(2)
                        cmp.myResponse = Me.myResponse

                        cmp.entCCMaster = entCCMaster
                        cmp.dbEngine = dbEngine
                        cmp.searcherCard = Me.searcherCard
                        cmp.userName = creds.userName
                        cmp.searcherName = uxSearcherDropDown.Text
                        cmp.AlreadyExists = fileAlreadyExists
                        ' ShowDialog blocks until the dialog closes, and the steps below run
                        ' whatever the dialog returns, since its result is not read.
                        cmp.ShowDialog()
                    End Using

                    Dim ccmasterId As Integer = 0
                    Using TelteNexAPIClient = New ccLink.TelteNexClient

                        ' The id of the existing file on the service is looked up by uwClientId
                        ' and the file number, and each document upload below is attached to that
                        ' id.
                        ccmasterId = TelteNexAPIClient.GetCCMasterIdByClientIdAndFileNo(Me.uwClientId, fileNo)

                    End Using

                    ' Only ids greater than zero are kept. UploadDocument returns 0 when documents
                    ' are stored in the local folder, so for such clients this list stays empty.
                    Dim documentIds = New List(Of Long)

                    ' An order without a documents list skips the uploads, and the request below
                    ' then carries an empty id list.
                    If myResponse.documents IsNot Nothing Then
                        For Each doc In myResponse.documents

                            Dim documentId As Long = UploadDocument(ccmasterId, doc, fileNo)

                            If documentId > 0 Then
                                documentIds.Add(documentId)
                            End If

                        Next
                    End If

                    ' isTitleRequest picks how the acceptance is reported: a GET that sets the
                    ' order to In Progress with the accepted file number, or a POST to
                    ' completeOrder with the document ids.
                    If isTitleRequest Then

                        Try
                            ' Only the file number and the user name are passed through
                            ' Uri.EscapeDataString, so a number "AB 12" is sent as "AB%2012".
                            ' orderNumber and uwClientId are inserted as they are.
                            Dim requst As WebRequest = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("client/orderexpress/updateOrderExpressReadyForUpdates?orderNumber=" & orderNumber & "&clientId=" & uwClientId & "&orderStatus=In Progress&acceptedFileNo=" & Uri.EscapeDataString(fileNo) & "&actedByUser=" & Uri.EscapeDataString(creds.userName)))
                            requst.Method = "GET"
                            requst.Timeout = 60000
                            requst.ContentType = "application/json"

                            ' Reading the response stream is what carries out the request. A
                            ' failed call throws, its message is shown by the Catch below, and the
                            ' form still closes after that.
                            Using sreader As StreamReader = New StreamReader(requst.GetResponse.GetResponseStream)
                                Dim fromAPI As String = sreader.ReadToEnd()
                            End Using

                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try

                    Else

                        ' completeOrder is given the file number, the underwriter client, the
                        ' order number and the ids of the documents uploaded above.
                        Dim req As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("TitlePlant/completeOrder"))

                        req.Method = "POST"
                        req.Timeout = 60000
                        req.ContentType = "application/json"

                        Dim objReq As TitlePlantOrderCompleteRequest = New TitlePlantOrderCompleteRequest
                        objReq.emailID = creds.userName
                        objReq.AgentFileNumber = fileNo
                        objReq.underwriterClientID = uwClientId
                        objReq.orderNumber = orderNumber
                        objReq.documentIds = documentIds

                        Dim js As JavaScriptSerializer = New JavaScriptSerializer
                        ' The limit is raised to Int32.MaxValue so that serializing does not throw
                        ' for passing the serializer's default length limit.
                        js.MaxJsonLength = System.Int32.MaxValue

                        'Create Request MESSAGE
                        Dim sReq As String = js.Serialize(objReq)

                        ' ContentLength must be the UTF-8 byte count, not the character count: a
                        ' name containing "é" counts that letter once as a character but twice as
                        ' bytes.
                        Dim byteArray As Byte() = Encoding.UTF8.GetBytes(sReq)
                        req.ContentLength = byteArray.Length

                        ' The body has to be written and its stream closed before GetResponse is
                        ' called, because the request is sent with a fixed ContentLength.
                        Using dataStream As Stream = req.GetRequestStream
                            dataStream.Write(byteArray, 0, byteArray.Length)
                        End Using

                        'Process return message
                        Dim response As Resp
                        Using apiResponse As StreamReader = New StreamReader(req.GetResponse.GetResponseStream)

                            Dim result As String = apiResponse.ReadToEnd()
                            response = js.Deserialize(Of Resp)(result)      ' ********** Blows up on Already exists

                        End Using

                        ' An answer with success False is only shown, and the form closes anyway.
                        ' Nothing written locally is undone.
                        If response.success = False Then
                            MessageBox.Show(response.errormessage)
                        End If

                    End If

                    ' Closing here and leaving the Sub keeps the new-file code below from running
                    ' on a merged file.
                    Me.Close()
                    Exit Sub

                Else

                    ' Initialize_Field_Values gives a record with its default field values, and
                    ' only the fields that the order supplies are overwritten below. Nothing is
                    ' written to the database until the temporary rows further down.
                    Dim newCcMaster = ccMasterDal.Initialize_Field_Values()
                    newCcMaster.FILENO = fileNo
                    newCcMaster.AGNTCODE = myResponse.orderTypeDescription

                    ' The order date is stored as MM/dd/yyyy and the time as six 24-hour digits,
                    ' so 2:05:09 PM becomes "140509".
                    newCcMaster.ORDMADEDAT = Now.ToString("MM/dd/yyyy")
                    newCcMaster.ORDMADETIM = Now.ToString("HHmmss")

                    ' Without a property address, neither the vesting name nor the customer block
                    ' is filled, because the order creator is read from that address object.
                    If myResponse.propertyAddress IsNot Nothing Then
                        newCcMaster.TITLEVEST = myResponse.propertyAddress.ownerName
                        ' fill ordered by info as customer
                        If myResponse.propertyAddress.orderCreatedBy <> String.Empty Then
                            ' When GetUserInfo returns Nothing, every customer field keeps its
                            ' initial value.
                            Dim userData As AspNetUser = HelperFunctions.GetUserInfo(myResponse.propertyAddress.orderCreatedBy)
                            If userData IsNot Nothing Then
                                newCcMaster.CUSTNAME = userData.AncillaryUserCompanyName
                                newCcMaster.CUSTSTRET1 = userData.StreetAddress
                                newCcMaster.CUSTCITY = userData.City
                                ' The user record holds state initials, and the master record
                                ' receives the full state name produced by the helper.
                                newCcMaster.CUSTSTATE = HelperFunctions.StateInitialsToName(userData.State)
                                newCcMaster.CUSTZIP = userData.PostalCode
                                newCcMaster.CUSTEMAIL = userData.Email
                                newCcMaster.CUSTPHONE1 = userData.PhoneNumber
                                ' Trim removes the joining space when a name part is empty: an
                                ' empty first name and the last name "Doe" give " Doe", stored as
                                ' "Doe".
                                newCcMaster.CUSTCONTCT = (userData.FirsName & " " & userData.LastName).Trim
                                newCcMaster.ORDEREDBY = newCcMaster.CUSTCONTCT
                            End If
                        End If
                    End If

                    ' neededBy takes precedence. searchStartDate is used only when neededBy is
                    ' empty, so a neededBy that is filled but not a valid date leaves ORDBACKDAT
                    ' at its initial value rather than falling back.
                    If myResponse.neededBy <> String.Empty Then
                        If IsDate(myResponse.neededBy) Then
                            ' CDate parses with the current culture, and the result is stored in
                            ' the same MM/dd/yyyy form as the order date.
                            newCcMaster.ORDBACKDAT = CDate(myResponse.neededBy).ToString("MM/dd/yyyy")
                            newCcMaster.ORDBACKTIM = -1
                        End If
                    ElseIf myResponse.searchStartDate <> String.Empty AndAlso IsDate(myResponse.searchStartDate) Then
                        newCcMaster.ORDBACKDAT = CDate(myResponse.searchStartDate).ToString("MM/dd/yyyy")
                        newCcMaster.ORDBACKTIM = -1
                    End If

                    ' Without additionalInfo, the agent file number, closing date, prices, loan
                    ' type and even the loan number typed on the form all stay at their initial
                    ' values.
                    If myResponse.additionalInfo IsNot Nothing Then
                        newCcMaster.AGNTFILENO = myResponse.additionalInfo.UserFileNo
                        If myResponse.additionalInfo.closingDate IsNot Nothing Then
                            newCcMaster.CLOSEDATE = myResponse.additionalInfo.closingDate
                        End If

                        newCcMaster.REFINANCE = myResponse.additionalInfo.isRefinance

                        If myResponse.additionalInfo.salesPrice IsNot Nothing AndAlso myResponse.additionalInfo.salesPrice <> String.Empty Then
                            ' CDec throws on text that is not a number. That exception reaches the
                            ' outer Catch before any row has been written, so the form closes and
                            ' nothing is saved.
                            newCcMaster.SALESPRICE = CDec(myResponse.additionalInfo.salesPrice)
                        End If
                        If myResponse.additionalInfo.loanamount IsNot Nothing AndAlso myResponse.additionalInfo.loanamount <> String.Empty Then
                            ' The amount is stored as formatted text: 250000 becomes
                            ' "$250,000.00", and 0.5 becomes "$.50", because the format has no
                            ' zero digit before the decimal point.
                            newCcMaster.LOANAMOUNT = String.Format("{0:$###,###,###.00}", CDec(myResponse.additionalInfo.loanamount))
                        End If

                        ' Each of the six loan types is given its own CLOSETYPE code, and any
                        ' other value leaves CLOSETYPE at its initial value.
                        Select Case myResponse.additionalInfo.loanType
                            Case loanType.Cash
                                newCcMaster.CLOSETYPE = 3
                            Case loanType.Conventional
                                newCcMaster.CLOSETYPE = 2
                            Case loanType.FHA
                                newCcMaster.CLOSETYPE = 0
                            Case loanType.RHS
                                newCcMaster.CLOSETYPE = 4
                            Case loanType.VA
                                newCcMaster.CLOSETYPE = 1
                            Case loanType.Other
                                newCcMaster.CLOSETYPE = 5
                        End Select

                        newCcMaster.LOANNO = uxLoanNumber.Text.Trim

                    End If

                    ' Buyer/seller rows, corporation rows and existing mortgages are only
                    ' collected during the party loop. They are written after the property row,
                    ' because the mortgages need its id.
                    Dim propBuyerSeller As New List(Of ccLink.BSINFO)
                    Dim corpBuyerSeller As New List(Of ccLink.BSCORP)
                    Dim bsDal As BsInfoDAL = New BsInfoDAL(args(2), dbEngine)
                    Dim bsCorpDal As BsCorpDAL = New BsCorpDAL(args(2), dbEngine)
                    Dim existingMortgages = New List(Of ccLink.EXISTMTG)
                    ' lenderIndex counts Lender parties so that only the first one fills the
                    ' lender block of the master record.
                    Dim lenderIndex As Integer = 0

                    ' Parties are handled by their exact, case-sensitive partytype text, and any
                    ' type not listed below is ignored.
                    If myResponse.parties IsNot Nothing Then
                        For Each party In myResponse.parties
                            Select Case party.partytype
                                ' The four person cases below fill the same fields. They differ
                                ' only in BSORDER (1 for the main party, 2 for the co-party), in
                                ' BSFLAG ("B" or "S"), and in which notes list receives the birth
                                ' date.
                                Case "Borrower"
                                    ' Only named parties become rows. A second Borrower party also
                                    ' gets order 1, because the order number comes from the party
                                    ' type, not from a count.
                                    If party.name <> String.Empty Then
                                        Dim bs As ccLink.BSINFO = bsDal.Initialize_Field_Values()
                                        bs.BSORDER = 1
                                        bs.BSFLAG = "B"
                                        bs.BSNAME = party.name
                                        bs.BSFIRST = party.firstname
                                        bs.BSMIDDLE = party.middlename
                                        bs.BSLASTNAME = party.lastname

                                        If party.Address IsNot Nothing Then
                                            bs.BSSTREET = party.Address.street
                                            bs.BSCITY = party.Address.city
                                            bs.BSSTATE = party.Address.state
                                            bs.BSZIP = party.Address.zipcode
                                        End If

                                        bs.BSSSNTAXID = party.SSN
                                        '
                                        'Preserve valid home phone number
                                        If party.homephone <> String.Empty Then
                                            bs.BSPHONE1 = party.homephone
                                            bs.BSPHONE1TY = "Home"
                                        End If
                                        '
                                        'Put cellphone in first available phone number slot
                                        If party.cellphone <> String.Empty Then
                                            ' With both numbers present, the home phone goes in
                                            ' slot 1 and the cell phone in slot 2. With only a
                                            ' cell phone, it moves up to slot 1 and is marked
                                            ' "Cell".
                                            If bs.BSPHONE1 = String.Empty Then
                                                bs.BSPHONE1 = party.cellphone
                                                bs.BSPHONE1TY = "Cell"
                                            Else
                                                bs.BSPHONE2 = party.cellphone
                                                bs.BSPHONE2TY = "Cell"
                                            End If
                                        End If

                                        bs.BSEMAIL1 = party.email
                                        ' The sub type is compared in lower case, so "Corporation"
                                        ' matches. A Nothing sub type yields Nothing, matches no
                                        ' case, and leaves BSTYPE at its initial value.
                                        Select Case party.PartySubType?.ToLower
                                            Case "man"
                                                bs.BSTYPE = "M"
                                            Case "woman"
                                                bs.BSTYPE = "W"
                                            Case "corporation"
                                                bs.BSTYPE = "C"
                                                ' The corporation row copies the flag, order and
                                                ' name of its buyer/seller row, which is how the two
                                                ' rows are paired under the same file number.
                                                Dim bsCorp As ccLink.BSCORP = bsCorpDal.Initialize_Field_Values()
                                                bsCorp.CORPFILENO = fileNo
                                                bsCorp.CORPFLAG = bs.BSFLAG
                                                bsCorp.CORPORDER = bs.BSORDER
                                                bsCorp.CORPNAME = bs.BSNAME
                                                corpBuyerSeller.Add(bsCorp)
                                        End Select
                                        propBuyerSeller.Add(bs)

                                        ' The Nothing-value check skips a date that is present but
                                        ' holds the default Date value. The line goes into bNotes,
                                        ' a list kept on the form, which is written below as a
                                        ' BPHN note.
                                        If party.dateOfBirth IsNot Nothing AndAlso party.dateOfBirth.Value <> Nothing Then
                                            bNotes.Add($"Borrower DOB: {party.dateOfBirth.Value.ToString("MM/dd/yyyy")}")
                                        End If
                                    End If
                                Case "CoBorrower"
                                    If party.name <> String.Empty Then
                                        Dim bs As ccLink.BSINFO = bsDal.Initialize_Field_Values()
                                        ' The co-borrower row is the same as the borrower row, but
                                        ' with order 2 and its own "Co-Borrower DOB" note line.
                                        bs.BSORDER = 2
                                        bs.BSFLAG = "B"
                                        bs.BSNAME = party.name
                                        bs.BSFIRST = party.firstname
                                        bs.BSMIDDLE = party.middlename
                                        bs.BSLASTNAME = party.lastname

                                        If party.Address IsNot Nothing Then
                                            bs.BSSTREET = party.Address.street
                                            bs.BSCITY = party.Address.city
                                            bs.BSSTATE = party.Address.state
                                            bs.BSZIP = party.Address.zipcode
                                        End If
                                        bs.BSSSNTAXID = party.SSN

                                        'Preserve valid home phone number
                                        If party.homephone <> String.Empty Then
                                            bs.BSPHONE1 = party.homephone
                                            bs.BSPHONE1TY = "Home"
                                        End If
                                        '
                                        'Put cellphone in first available phone number slot
                                        If party.cellphone <> String.Empty Then
                                            If bs.BSPHONE1 = String.Empty Then
                                                bs.BSPHONE1 = party.cellphone
                                                bs.BSPHONE1TY = "Cell"
                                            Else
                                                bs.BSPHONE2 = party.cellphone
                                                bs.BSPHONE2TY = "Cell"
                                            End If
                                        End If

                                        bs.BSEMAIL1 = party.email
                                        Select Case party.PartySubType?.ToLower
                                            Case "man"
                                                bs.BSTYPE = "M"
                                            Case "woman"
                                                bs.BSTYPE = "W"
                                            Case "corporation"
                                                bs.BSTYPE = "C"
                                                Dim bsCorp As ccLink.BSCORP = bsCorpDal.Initialize_Field_Values()
                                                bsCorp.CORPFILENO = fileNo
                                                bsCorp.CORPFLAG = bs.BSFLAG
                                                bsCorp.CORPORDER = bs.BSORDER
                                                bsCorp.CORPNAME = bs.BSNAME
                                                corpBuyerSeller.Add(bsCorp)
                                        End Select
                                        propBuyerSeller.Add(bs)

                                        If party.dateOfBirth IsNot Nothing AndAlso party.dateOfBirth.Value <> Nothing Then
                                            bNotes.Add($"Co-Borrower DOB: {party.dateOfBirth.Value.ToString("MM/dd/yyyy")}")
                                        End If
                                    End If

                                Case "Seller"
                                    If party.name <> String.Empty Then
                                        Dim bs As ccLink.BSINFO = bsDal.Initialize_Field_Values()
                                        ' A seller row uses flag "S", and its birth date line goes
                                        ' into sNotes, which becomes the SPHN note.
                                        bs.BSORDER = 1
                                        bs.BSFLAG = "S"
                                        bs.BSNAME = party.name
                                        bs.BSFIRST = party.firstname
                                        bs.BSMIDDLE = party.middlename
                                        bs.BSLASTNAME = party.lastname

                                        If party.Address IsNot Nothing Then
                                            bs.BSSTREET = party.Address.street
                                            bs.BSCITY = party.Address.city
                                            bs.BSSTATE = party.Address.state
                                            bs.BSZIP = party.Address.zipcode
                                        End If
                                        bs.BSSSNTAXID = party.SSN

                                        'Preserve valid home phone number
                                        If party.homephone <> String.Empty Then
                                            bs.BSPHONE1 = party.homephone
                                            bs.BSPHONE1TY = "Home"
                                        End If
                                        '
                                        'Put cellphone in first available phone number slot
                                        If party.cellphone <> String.Empty Then
                                            If bs.BSPHONE1 = String.Empty Then
                                                bs.BSPHONE1 = party.cellphone
                                                bs.BSPHONE1TY = "Cell"
                                            Else
                                                bs.BSPHONE2 = party.cellphone
                                                bs.BSPHONE2TY = "Cell"
                                            End If
                                        End If

                                        bs.BSEMAIL1 = party.email
                                        Select Case party.PartySubType?.ToLower
                                            Case "man"
                                                bs.BSTYPE = "M"
                                            Case "woman"
                                                bs.BSTYPE = "W"
                                            Case "corporation"
                                                bs.BSTYPE = "C"
                                                Dim bsCorp As ccLink.BSCORP = bsCorpDal.Initialize_Field_Values()
                                                bsCorp.CORPFILENO = fileNo
                                                bsCorp.CORPFLAG = bs.BSFLAG
                                                bsCorp.CORPORDER = bs.BSORDER
                                                bsCorp.CORPNAME = bs.BSNAME
                                                corpBuyerSeller.Add(bsCorp)
                                        End Select
                                        propBuyerSeller.Add(bs)

                                        If party.dateOfBirth IsNot Nothing AndAlso party.dateOfBirth.Value <> Nothing Then
                                            sNotes.Add($"Seller DOB: {party.dateOfBirth.Value.ToString("MM/dd/yyyy")}")
                                        End If
                                    End If

                                Case "CoSeller"
                                    ' Unlike the other person cases, this one also checks for a
                                    ' Nothing name before comparing it with an empty string.
                                    If party.name IsNot Nothing AndAlso party.name <> String.Empty Then
                                        Dim bs As ccLink.BSINFO = bsDal.Initialize_Field_Values()
                                        bs.BSORDER = 2
                                        bs.BSFLAG = "S"
                                        bs.BSNAME = party.name
                                        bs.BSFIRST = party.firstname
                                        bs.BSMIDDLE = party.middlename
                                        bs.BSLASTNAME = party.lastname

                                        If party.Address IsNot Nothing Then
                                            bs.BSSTREET = party.Address.street
                                            bs.BSCITY = party.Address.city
                                            bs.BSSTATE = party.Address.state
                                            bs.BSZIP = party.Address.zipcode
                                        End If
                                        bs.BSSSNTAXID = party.SSN

                                        'Preserve valid home phone number
                                        If party.homephone <> String.Empty Then
                                            bs.BSPHONE1 = party.homephone
                                            bs.BSPHONE1TY = "Home"
                                        End If
                                        '
                                        'Put cellphone in first available phone number slot
                                        If party.cellphone <> String.Empty Then
                                            If bs.BSPHONE1 = String.Empty Then
                                                bs.BSPHONE1 = party.cellphone
                                                bs.BSPHONE1TY = "Cell"
                                            Else
                                                bs.BSPHONE2 = party.cellphone
                                                bs.BSPHONE2TY = "Cell"
                                            End If
                                        End If

                                        bs.BSEMAIL1 = party.email
                                        Select Case party.PartySubType?.ToLower
                                            Case "man"
                                                bs.BSTYPE = "M"
                                            Case "woman"
                                                bs.BSTYPE = "W"
                                            Case "corporation"
                                                bs.BSTYPE = "C"
                                                Dim bsCorp As ccLink.BSCORP = bsCorpDal.Initialize_Field_Values()
                                                bsCorp.CORPFILENO = fileNo
                                                bsCorp.CORPFLAG = bs.BSFLAG
                                                bsCorp.CORPORDER = bs.BSORDER
                                                bsCorp.CORPNAME = bs.BSNAME
                                                corpBuyerSeller.Add(bsCorp)
                                        End Select
                                        propBuyerSeller.Add(bs)

                                        If party.dateOfBirth IsNot Nothing AndAlso party.dateOfBirth.Value <> Nothing Then
                                            sNotes.Add($"Co-Seller DOB: {party.dateOfBirth.Value.ToString("MM/dd/yyyy")}")
                                        End If
                                    End If

                                ' Every Lender party adds an existing-mortgage row with its name,
                                ' even a party with an empty name. The property id is set on these
                                ' rows later.
                                Case "Lender"
                                    Dim existMtg As ccLink.EXISTMTG = New ccLink.EXISTMTG()
                                    existMtg.MTGRNAME = party.name
                                    existingMortgages.Add(existMtg)

                                    lenderIndex += 1
                                    ' Only the first lender fills the lender name, contact,
                                    ' address, email and phones of the master record. Later
                                    ' lenders add only their mortgage rows.
                                    If lenderIndex = 1 Then
                                        newCcMaster.LENDCONTCT = party.contact

                                        newCcMaster.LENDNAME = party.name
                                        If party.Address IsNot Nothing Then
                                            newCcMaster.LENDSTRET1 = party.Address.street
                                            newCcMaster.LENDCITY = party.Address.city
                                            newCcMaster.LENDSTATE = party.Address.state
                                            newCcMaster.LENDZIP = party.Address.zipcode
                                        End If
                                        newCcMaster.LENDEMAIL = party.email
                                        '
                                        If party.homephone <> String.Empty Then
                                            ' Lender and broker phones are reformatted; borrower
                                            ' and seller phones are stored as given. The digits
                                            ' are laid out as the differences form lays them out,
                                            ' so "555.123.4567" becomes "(555) 123-4567".
                                            newCcMaster.LENDPHONE1 = HelperFunctions.PhoneNumberFormat(party.homephone)
                                        End If

                                        If party.cellphone <> String.Empty Then
                                            newCcMaster.LENDPHONE2 = HelperFunctions.PhoneNumberFormat(party.cellphone)
                                        End If
                                    End If
                                ' A second ListingBroker overwrites the first one's name, email
                                ' and contact. Its address and phones replace the earlier ones
                                ' only when they are present, so a later broker without an address
                                ' keeps the earlier one.
                                Case "ListingBroker"
                                    newCcMaster.RLT1NAME = party.name
                                    If party.Address IsNot Nothing Then
                                        newCcMaster.RLT1STRET1 = party.Address.street
                                        newCcMaster.RLT1CITY = party.Address.city
                                        newCcMaster.RLT1STATE = party.Address.state
                                        newCcMaster.RLT1ZIP = party.Address.zipcode
                                    End If
                                    newCcMaster.RLT1EMAIL = party.email

                                    If party.homephone <> String.Empty Then
                                        newCcMaster.RLT1PHONE1 = HelperFunctions.PhoneNumberFormat(party.homephone)
                                    End If

                                    If party.cellphone <> String.Empty Then
                                        newCcMaster.RLT1PHONE2 = HelperFunctions.PhoneNumberFormat(party.cellphone)
                                    End If

                                    newCcMaster.RLT1CONTCT = party.contact
                                    ' The same contact is stored both as the realty contact and as
                                    ' realty agent 1.
                                    newCcMaster.REALTYAGT1 = party.contact

                                ' The selling broker fills the second realty block in the same
                                ' way, with the same last-one-wins rule.
                                Case "SellingBroker"
                                    newCcMaster.RLT2NAME = party.name
                                    If party.Address IsNot Nothing Then
                                        newCcMaster.RLT2STRET1 = party.Address.street
                                        newCcMaster.RLT2CITY = party.Address.city
                                        newCcMaster.RLT2STATE = party.Address.state
                                        newCcMaster.RLT2ZIP = party.Address.zipcode
                                    End If
                                    newCcMaster.RLT2EMAIL = party.email

                                    If party.homephone <> String.Empty Then
                                        newCcMaster.RLT2PHONE1 = HelperFunctions.PhoneNumberFormat(party.homephone)
                                    End If

                                    If party.cellphone <> String.Empty Then
                                        newCcMaster.RLT2PHONE2 = HelperFunctions.PhoneNumberFormat(party.cellphone)
                                    End If

                                    newCcMaster.RLT2CONTCT = party.contact
                                    newCcMaster.REALTYAGT2 = party.contact
                            End Select
                        Next
                    End If

                    ' Save Temp records incase user cancels the accept operation
                    Dim tiCommitsDal As TiCommitsDAL = New TiCommitsDAL(args(2), dbEngine)
                    ' Each of these three tables gets one default row under the new file number.
                    ' They are the first writes of this path, made before the property or master
                    ' record exists.
                    Dim entTiCommit = tiCommitsDal.Initialize_Field_Values()
                    tiCommitsDal.AddRecord(entTiCommit, newCcMaster.FILENO)

                    Dim tiLendersDal As TiLendersDAL = New TiLendersDAL(args(2), dbEngine)
                    Dim entTiLenders = tiLendersDal.Initialize_Field_Values()
                    tiLendersDal.AddRecord(entTiLenders, newCcMaster.FILENO)

                    Dim tiOwnersDal As TiOwnersDAL = New TiOwnersDAL(args(2), dbEngine)
                    Dim entTiOwners = tiOwnersDal.Initialize_Field_Values()
                    tiOwnersDal.AddRecord(entTiOwners, newCcMaster.FILENO)

                    'save property information
                    Dim propertyDal As PropertyDAL = New PropertyDAL(args(2), dbEngine)
                    ' The property row is written even without an address, in which case all of
                    ' its fields keep their defaults.
                    Dim entProperty = propertyDal.Initialize_Field_Values()
                    If myResponse.propertyAddress IsNot Nothing Then
                        entProperty.PROPSTREET = myResponse.propertyAddress.street
                        entProperty.PROPCITY = myResponse.propertyAddress.city
                        entProperty.PROPSTATE = myResponse.propertyAddress.state
                        entProperty.PROPZIP = myResponse.propertyAddress.zipcode
                        entProperty.SHORTLEGAL = myResponse.propertyAddress.shortLegalDescription
                        entProperty.PARCELID = myResponse.propertyAddress.parcelid
                        entProperty.PROPCOUNTY = myResponse.propertyAddress.county

                    End If

                    ' The property has to be saved and then read back, because PROPIDENT is only
                    ' known after the save, and the mortgage rows below need it.
                    propertyDal.AddRecord(entProperty, fileNo)

                    'Retrieve the property with the propIdent
                    entProperty = propertyDal.GetRecord(fileNo, 1)

                    'Update the ExistMtg table with the propId
                    Dim existMtgDal As ExistMtgDAL = New ExistMtgDAL(args(2), dbEngine)
                    ' Every collected mortgage is linked to the same property before the rows are
                    ' saved. An empty list is still passed to AddNewRecords.
                    For Each existMtg In existingMortgages
                        existMtg.EMTGPROPID = entProperty.PROPIDENT
                    Next
                    existMtgDal.AddNewRecords(existingMortgages, fileNo)

                    'save buyer/seller information
                    If propBuyerSeller.Count > 0 Then
                        ' The buyer/seller and corporation tables are written only when the party
                        ' loop produced rows for them.
                        bsDal.AddRecord(propBuyerSeller, fileNo)
                    End If
                    If corpBuyerSeller.Count > 0 Then
                        bsCorpDal.AddRecord(corpBuyerSeller, fileNo)
                    End If

                    ' ADD Critical Items
                    Dim ciList As New List(Of ccLink.CRITITEM)
                    ' Each critical item's nameType picks the TYPE text, and any value outside 0
                    ' to 9 is skipped. An item's address must be present, because its parts are
                    ' read without a check.
                    If myResponse.criticalItemsList IsNot Nothing Then
                        For Each ci In myResponse.criticalItemsList
                            Select Case ci.nameType
                                Case 0
                                    Dim hoaPackage As New ccLink.CRITITEM
                                    hoaPackage.TYPE = "Assumption Package"
                                    ' The name-and-address text has three lines joined by CRLF.
                                    ' For name N, street S, city C, state ST and zip Z it reads
                                    ' "N", "S" and "C, ST  Z", with two spaces before the zip.
                                    hoaPackage.NAMEADDRX = $"{ci.name}{vbCrLf}{ci.address.street}{vbCrLf}{ci.address.city}, {ci.address.state}  {ci.address.zipcode}"
                                    hoaPackage.NOTES = ci.notes
                                    ciList.Add(hoaPackage)

                                Case 1
                                    Dim ciFlood As New ccLink.CRITITEM
                                    ciFlood.TYPE = "Flood Insurance"
                                    ciFlood.NAMEADDRX = $"{ci.name}{vbCrLf}{ci.address.street}{vbCrLf}{ci.address.city}, {ci.address.state}  {ci.address.zipcode}"
                                    ciFlood.NOTES = ci.notes
                                    ciList.Add(ciFlood)

                                Case 2
                                    Dim ciHazard As New ccLink.CRITITEM
                                    ciHazard.TYPE = "Hazard Insurance"
                                    ciHazard.NAMEADDRX = $"{ci.name}{vbCrLf}{ci.address.street}{vbCrLf}{ci.address.city}, {ci.address.state}  {ci.address.zipcode}"
                                    ciHazard.NOTES = ci.notes
                                    ciList.Add(ciHazard)

                                Case 3
                                    Dim ciHoaLetter As New ccLink.CRITITEM
                                    ciHoaLetter.TYPE = "HOA Letter"
                                    ciHoaLetter.NAMEADDRX = $"{ci.name}{vbCrLf}{ci.address.street}{vbCrLf}{ci.address.city}, {ci.address.state}  {ci.address.zipcode}"
                                    ciHoaLetter.NOTES = ci.notes
                                    ciList.Add(ciHoaLetter)

                                Case 4
                                    Dim ciPayoff1 As New ccLink.CRITITEM
                                    ciPayoff1.TYPE = "Payoff 1"
                                    ciPayoff1.NAMEADDRX = $"{ci.name}{vbCrLf}{ci.address.street}{vbCrLf}{ci.address.city}, {ci.address.state}  {ci.address.zipcode}"
                                    ciPayoff1.NOTES = ci.notes
                                    ciList.Add(ciPayoff1)

                                Case 5
                                    Dim ciPayoff2 As New ccLink.CRITITEM
                                    ciPayoff2.TYPE = "Payoff 2"
                                    ciPayoff2.NAMEADDRX = $"{ci.name}{vbCrLf}{ci.address.street}{vbCrLf}{ci.address.city}, {ci.address.state}  {ci.address.zipcode}"
                                    ciPayoff2.NOTES = ci.notes
                                    ciList.Add(ciPayoff2)

                                Case 6
                                    Dim ciPest As New ccLink.CRITITEM
                                    ciPest.TYPE = "Pest Inspection"
                                    ciPest.NAMEADDRX = $"{ci.name}{vbCrLf}{ci.address.street}{vbCrLf}{ci.address.city}, {ci.address.state}  {ci.address.zipcode}"
                                    ciPest.NOTES = ci.notes
                                    ciList.Add(ciPest)

                                Case 7
                                    Dim ciSearchRequest As New ccLink.CRITITEM
                                    ciSearchRequest.TYPE = "Search Request"
                                    ciSearchRequest.NAMEADDRX = $"{ci.name}{vbCrLf}{ci.address.street}{vbCrLf}{ci.address.city}, {ci.address.state}  {ci.address.zipcode}"
                                    ciSearchRequest.NOTES = ci.notes
                                    ciList.Add(ciSearchRequest)

                                Case 8
                                    Dim ciSurvey As New ccLink.CRITITEM
                                    ciSurvey.TYPE = "Survey Request"
                                    ciSurvey.NAMEADDRX = $"{ci.name}{vbCrLf}{ci.address.street}{vbCrLf}{ci.address.city}, {ci.address.state}  {ci.address.zipcode}"
                                    ciSurvey.NOTES = ci.notes
                                    ciList.Add(ciSurvey)

                                Case 9
                                    Dim ciWarranty As New ccLink.CRITITEM
                                    ciWarranty.TYPE = "Home Warranty"
                                    ciWarranty.NAMEADDRX = $"{ci.name}{vbCrLf}{ci.address.street}{vbCrLf}{ci.address.city}, {ci.address.state}  {ci.address.zipcode}"
                                    ciWarranty.NOTES = ci.notes
                                    ciList.Add(ciWarranty)
                            End Select
                        Next
                    End If
                    Dim criticalItemsDal As CritItemsDAL = New CritItemsDAL(args(2), dbEngine)
                    ' AddRecord is called even when the order had no critical items, in which case
                    ' it receives an empty list.
                    criticalItemsDal.AddRecord(ciList, fileNo)

                    'Update Buyer / Seller Memo Names
                    Dim buyerSellerMemoNamesVM As BuyerSellerPhrases = HelperFunctions.BuildBuyerSellerMemoNames(propBuyerSeller)
                    ' The buyer and seller memo names are built from the same rows saved above.
                    ' They must be set before the master record is written below, or they would
                    ' not be stored.
                    newCcMaster.BNAMES = buyerSellerMemoNamesVM.buyerNames
                    newCcMaster.BNAMESAKA = buyerSellerMemoNamesVM.buyerNamesAttach
                    newCcMaster.BNAMESJOIN = buyerSellerMemoNamesVM.buyerNamesJoined

                    newCcMaster.SNAMES = buyerSellerMemoNamesVM.sellerNames
                    newCcMaster.SNAMESAKA = buyerSellerMemoNamesVM.sellerNamesAttach
                    newCcMaster.SNAMESJOIN = buyerSellerMemoNamesVM.sellerNamesJoined

                    'BORROWER NOTES
                    If bNotes.Count > 0 Then

                        ' The lines are joined with a CRLF after each one, so the notes "A" and
                        ' "B" become "A", CRLF, "B", CRLF. All borrower birth dates go into a
                        ' single BPHN note.
                        Dim sNote As String = String.Empty

                        For Each line In bNotes
                            sNote = $"{sNote}{line}{vbCrLf}"
                        Next

                        Dim entNote = New ccLink.FILENOTE() With {
                            .KEY = String.Empty,
                            .NOTETYPE = "BPHN",
                            .NOTEDESC = String.Empty,
                            .TEXT = sNote
                        }

                        Dim FileNotesDAL As New FileNotesDAL(args(2), dbEngine)
                        FileNotesDAL.AddRecord(entNote, fileNo)
                    End If

                    ' SELLER NOTES
                    If sNotes.Count > 0 Then

                        ' The seller birth date lines are joined in the same way into one SPHN
                        ' note.
                        Dim sNote As String = String.Empty

                        For Each line In sNotes
                            sNote = $"{sNote}{line}{vbCrLf}"
                        Next

                        Dim entNote = New ccLink.FILENOTE() With {
                            .KEY = String.Empty,
                            .NOTETYPE = "SPHN",
                            .NOTEDESC = String.Empty,
                            .TEXT = sNote
                        }

                        Dim FileNotesDAL As New FileNotesDAL(args(2), dbEngine)
                        FileNotesDAL.AddRecord(entNote, fileNo)
                    End If

                    ' Add user notes note
                    If uxNotes.Text.Trim <> String.Empty Then
                        ' The note typed on the form becomes a formatted document: a bold header
                        ' with the time and user name, followed by the note text, using font
                        ' settings read from Options.xml.
                        Dim pFont As String = String.Empty
                        Dim pFontSize As String = String.Empty
                        Dim pTabSpace As String = String.Empty
                        Dim TabList As New List(Of Integer)
                        Dim xmlDoc As New Xml.XmlDocument

                        ' Options.xml is read from the upper-cased data path after its last six
                        ' characters are removed.
                        xmlDoc.Load(args(2).ToUpper.Substring(0, args(2).Length - 6) & "\Options.xml")
                        Dim node = xmlDoc.DocumentElement.SelectSingleNode("/CompanyOptions/FontsMargins")
                        ' Only the TextFontName, TextFontSize and TextTabStops elements are read.
                        ' The font name and size stay empty when their elements are missing.
                        For Each n As Xml.XmlNode In node.ChildNodes
                            Select Case n.Name
                                Case "TextFontName"
                                    pFont = n.InnerText
                                Case "TextFontSize"
                                    pFontSize = n.InnerText
                                Case "TextTabStops"
                                    pTabSpace = n.InnerText
                            End Select
                        Next
                        Dim tStopPos As Integer = 0
                        Dim tSpacing As Integer = 0
                        ' A missing tab setting falls back to ".5".
                        If pTabSpace = String.Empty Then
                            pTabSpace = ".5"
                        End If
                        ' The spacing is the setting times 1440, stored as an Integer: ".5" gives
                        ' 720. The loop then adds 14 stops at 720, 1440 and so on up to 10080.
                        tSpacing = CDbl(pTabSpace) * 1440
                        'setup tab positions
                        For xx As Integer = 1 To 14
                            tStopPos = tStopPos + tSpacing
                            TabList.Add(tStopPos)
                        Next
                        '
                        Dim archiveNotes As Boolean = False
                        Dim archiveNode = xmlDoc.DocumentElement.SelectSingleNode("/CompanyOptions/SaveNotesAsFile")

                        If archiveNode IsNot Nothing Then
                            ' Without a SaveNotesAsFile element, archiveNotes stays False and the
                            ' note is stored as a file note row.
                            archiveNotes = CBool(archiveNode.InnerText)
                        End If

                        Dim n_date As Date = Now
                        ' The header holds the date, the time with hh (a 12-hour hour without an
                        ' AM/PM marker), and the user name in parentheses, followed by an empty
                        ' line.
                        Me._textControl.Text = n_date.ToString("MM/dd/yyyy @ hh:mm:ss") & " (" & creds.userName & ")" & vbCrLf & vbCrLf
                        Me._textControl.Refresh()
                        Me._textControl.SelectAll()
                        Me._textControl.Selection.FontName = pFont
                        ' pFontSize is text, and VB adds it to 2 as a number: "10" gives 12, which
                        ' times 20 is 240. The body text further down uses 10 times 20, which is
                        ' 200.
                        Me._textControl.Selection.FontSize = CInt(pFontSize + 2) * 20
                        Me._textControl.Selection.Bold = True
                        Me._textControl.Selection.Italic = False
                        Me._textControl.Selection.Strikeout = False
                        Me._textControl.Selection.Underline = CType(16912, TXTextControl.FontUnderlineStyle)
                        Me._textControl.ParagraphFormat.TabPositions = TabList.ToArray
                        '
                        '
                        Me._textControl.Selection.Length = 0
                        ' The caret is moved to the end of the header, and NoteStart remembers
                        ' where the note starts, so that only the inserted note can be reselected
                        ' and given the body format.
                        Me._textControl.Selection.Start = Me._textControl.Text.Length
                        Dim NoteStart As Integer = Me._textControl.Selection.Start
                        '
                        Dim noteEntry As String = uxNotes.Text.Trim
                        Me._textControl.Selection.Text = noteEntry
                        Me._textControl.Selection.Start = NoteStart
                        Me._textControl.Selection.Length = noteEntry.Length
                        Me._textControl.Selection.FontSize = CInt(pFontSize) * 20
                        Me._textControl.Selection.Bold = False
                        Me._textControl.Selection.Italic = False
                        Me._textControl.Selection.Strikeout = False
                        Me._textControl.Selection.Underline = CType(20992, TXTextControl.FontUnderlineStyle)
                        ' set the note in text control and save
                        '
                        If archiveNotes = False Then
                            ' The note row's key is the date and time as 14 digits followed by
                            ' args(3) in parentheses, and the note text typed on the form is also
                            ' kept as its description.
                            Dim entNote = New ccLink.FILENOTE() With {
                            .KEY = n_date.ToString("yyyyMMdd") & n_date.ToString("HHmmss") & "(" & args(3) & ")",
                            .NOTETYPE = "NOTE",
                            .NOTEDESC = Me.uxNotes.Text}
                            ' Save writes the control's whole content, header and note together,
                            ' as RTF into the note's TEXT, which is then stored with the row.
                            Me._textControl.Save(entNote.TEXT, TXTextControl.StringStreamType.RichTextFormat)
                            Dim entFileNotesDal As New FileNotesDAL(args(2), dbEngine)
                            entFileNotesDal.AddRecord(entNote, fileNo)
                        Else
                            'document is saved in file folder
                            Dim docDestination As String = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(fileNo)

                            'If the project folder doesn't exist, create it:
                            If Not System.IO.Directory.Exists(docDestination) Then
                                System.IO.Directory.CreateDirectory(docDestination)
                            End If
                            'save/archive document to disk
                            Me._textControl.Save(docDestination & "\" & n_date.ToString("yyyyMMdd") & n_date.ToString("HHmmss") & "(" & args(3) & ")[].sfn", TXTextControl.StreamType.RichTextFormat)
                        End If

                    End If

                    ' Save Searcher Information
                    If searcherCard IsNot Nothing Then
                        ' With a searcher card and a name in the drop-down, the card's address and
                        ' contact fields are copied. With a card but a blank drop-down, nothing
                        ' about the searcher is set.
                        If Me.uxSearcherDropDown.Text.Trim <> String.Empty Then
                            newCcMaster.SRCHCODE = searcherCard.MCARDCODE
                            newCcMaster.SRCHNAME = Me.uxSearcherDropDown.Text.Trim

                            newCcMaster.SRCHSTRET1 = searcherCard.CARDSTRET1
                            newCcMaster.SRCHSTRET2 = searcherCard.CARDSTRET2
                            newCcMaster.SRCHCITY = searcherCard.CARDCITY
                            newCcMaster.SRCHSTATE = searcherCard.CARDSTATE

                            newCcMaster.SRCHZIP = searcherCard.CARDZIP
                            newCcMaster.SRCHCONTCT = searcherCard.CARDCONTCT
                            newCcMaster.SRCHCOUNTY = searcherCard.CARDCOUNTY
                            newCcMaster.SRCHEMAIL = searcherCard.CARDEMAIL
                            newCcMaster.SRCHFAX = searcherCard.CARDFAX

                            newCcMaster.SRCHPHEXT1 = searcherCard.CARDPHEXT1
                            newCcMaster.SRCHPHEXT2 = searcherCard.CARDPHEXT2
                            newCcMaster.SRCHPHONE1 = searcherCard.CARDPHONE1
                            newCcMaster.SRCHPHONE2 = searcherCard.CARDPHONE2
                        End If
                    Else
                        ' Without a card, only the drop-down text is stored, and unlike the case
                        ' above it is not trimmed.
                        newCcMaster.SRCHNAME = Me.uxSearcherDropDown.Text
                    End If

                    ' The master record is written last, after all of its child rows and memo
                    ' names are in place. SaveCCMasterNew below reads it back from the database.
                    ccMasterDal.AddRecord(newCcMaster, fileNo)

                    ' The file is pushed to the service under the client number in args(0). A
                    ' failed push returns 0, and the uploads below still run with that id.
                    Dim ccmasterId As Long = SaveCCMasterNew(args(0), args(2), fileNo)

                    Dim documentIds = New List(Of Long)

                    If myResponse.documents IsNot Nothing Then
                        For Each doc In myResponse.documents

                            Dim documentId As Long = UploadDocument(ccmasterId, doc, fileNo)

                            If documentId > 0 Then
                                documentIds.Add(documentId)
                            End If

                        Next
                    End If

                    ' When the order carries fees, both a PDF of the fees grid and the whole
                    ' response as JSON are kept with the file.
                    If Me.myResponse.Fees IsNot Nothing Then
                        Dim reqDataString As String = JsonConvert.SerializeObject(Me.myResponse)
                        Dim docDestination As String = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(fileNo.Trim)
                        ' The PDF name carries a 24-hour timestamp to the minute, MMddyyyyHHmm.
                        Dim reqDatafileName As String = String.Concat("ClosingCostEstimator_Fees_", Date.Now.ToString("MMddyyyyHHmm"), ".pdf")
                        ' Hidden grid columns are left out of the PDF, and the page is scaled so
                        ' that the grid fits its width.
                        Dim pdfExportRenderer As Telerik.WinControls.Export.GridViewPdfExport = New Telerik.WinControls.Export.GridViewPdfExport(Me.uxFeesGrid)

                        pdfExportRenderer.FileExtension = ".pdf"
                        pdfExportRenderer.HiddenColumnOption = Telerik.WinControls.UI.Export.HiddenOption.DoNotExport
                        pdfExportRenderer.FitToPageWidth = True

                        If Not System.IO.Directory.Exists(docDestination) Then
                            System.IO.Directory.CreateDirectory(docDestination)
                        End If

                        'Pdf file is saved in file folder
                        pdfExportRenderer.RunExport(docDestination & "\" & reqDatafileName, New Telerik.WinControls.Export.PdfExportRenderer())

                        If docsInCloud Then

                            ' The file bytes are base64-encoded because UploadDocument decodes
                            ' docBytes from base64 before storing it.
                            Dim pdfDocument = New document With {
                                .ccmasterid = ccmasterId,
                                .clientid = clientId,
                                .DocumentName = reqDatafileName,
                                .docBytes = Convert.ToBase64String(File.ReadAllBytes(docDestination & "\" & reqDatafileName)),
                                .extn = "pdf"
                            }

                            Dim documentId As Long = UploadDocument(ccmasterId, pdfDocument, fileNo)

                            If documentId > 0 Then
                                documentIds.Add(documentId)
                            End If

                            ' The JSON text is turned into UTF-8 bytes and then into base64 for
                            ' the same reason. In the cloud case this text file is uploaded only
                            ' and not written to the local folder.
                            Dim requestData As document

                            requestData = New document With {
                                .ccmasterid = ccmasterId,
                                .clientid = clientId,
                                .docBytes = Convert.ToBase64String(Encoding.UTF8.GetBytes(reqDataString)),
                                .DocumentName = fileNo + "_RequestData.txt",
                                .extn = "txt"
                            }

                            documentId = UploadDocument(ccmasterId, requestData, fileNo)

                            If documentId > 0 Then
                                documentIds.Add(documentId)
                            End If

                        Else

                            'jsonDataFile is saved in file folder
                            If Not System.IO.Directory.Exists(docDestination) Then
                                System.IO.Directory.CreateDirectory(docDestination)
                            End If

                            ' The local text file is named after the cleaned-up file number plus
                            ' "_RequestData.txt", next to the PDF.
                            System.IO.File.WriteAllText(docDestination & "\" & HelperFunctions.ValidFileName(fileNo) + "_RequestData.txt", reqDataString)

                        End If

                    End If

                    ' This report is the same as on the merge path, but here the id list can also
                    ' include the fees PDF and the request data.
                    If isTitleRequest Then

                        Try
                            Dim requst As WebRequest = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("client/orderexpress/updateOrderExpressReadyForUpdates?orderNumber=" & orderNumber & "&clientId=" & uwClientId & "&orderStatus=In Progress&acceptedFileNo=" & Uri.EscapeDataString(fileNo) & "&actedByUser=" & Uri.EscapeDataString(creds.userName)))
                            requst.Method = "GET"
                            requst.Timeout = 60000
                            requst.ContentType = "application/json"

                            Using sreader As StreamReader = New StreamReader(requst.GetResponse.GetResponseStream)
                                Dim fromAPI As String = sreader.ReadToEnd()
                            End Using

                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try

                    Else

                        Dim req As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("TitlePlant/completeOrder"))

                        req.Method = "POST"
                        req.Timeout = 60000
                        req.ContentType = "application/json"

                        Dim objReq As TitlePlantOrderCompleteRequest = New TitlePlantOrderCompleteRequest
                        objReq.emailID = creds.userName
                        objReq.AgentFileNumber = fileNo
                        objReq.underwriterClientID = uwClientId
                        objReq.orderNumber = orderNumber
                        objReq.documentIds = documentIds

                        Dim js As JavaScriptSerializer = New JavaScriptSerializer
                        js.MaxJsonLength = System.Int32.MaxValue

                        'Create Request MESSAGE
                        Dim sReq As String = js.Serialize(objReq)

                        Dim byteArray As Byte() = Encoding.UTF8.GetBytes(sReq)
                        req.ContentLength = byteArray.Length

                        Using dataStream As Stream = req.GetRequestStream
                            dataStream.Write(byteArray, 0, byteArray.Length)
                        End Using

                        'Process return message
                        Dim response As Resp
                        Using apiResponse As StreamReader = New StreamReader(req.GetResponse.GetResponseStream)

                            Dim result As String = apiResponse.ReadToEnd()
                            response = js.Deserialize(Of Resp)(result)      ' ********** Blows up on Already exists

                        End Using

                        ' A failure answer is only shown. The master record and every other row
                        ' written above stay in place.
                        If response.success = False Then
                            MessageBox.Show(response.errormessage)
                        End If

                    End If

                End If
            Catch ex As Exception
                ' Any exception from the steps above is shown. The form then closes, and rows
                ' already written stay in place.
                Dim msg As String = ex.Message
                MessageBox.Show(msg)
            End Try
        End Using

        ' The form closes after a finished accept and after any exception caught above. Only the
        ' blank-number and declined-merge exits skip this line.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Accepts an order whose requester works in TelteNex itself (closingSoftware 1). The order
    ''' and its documents are already on the service, so no local file is built: the file number
    ''' typed on the form is reported back with the order, which moves it to In Progress.
    ''' </summary>
    Private Sub AcceptTelteNexOrder()
        Try
            ' The file number is read from the form again, trimmed and upper-cased just as the
            ' click handler does. It is sent together with the order number, the underwriter
            ' client and the user name.
            Dim request As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("client/orderexpress/updateOrderExpressReadyForUpdates?orderNumber=" & orderNumber & "&clientId=" & uwClientId & "&orderStatus=In Progress&acceptedFileNo=" & Uri.EscapeDataString(uxFileNumber.Text.Trim.ToUpper) & "&actedByUser=" & Uri.EscapeDataString(creds.userName)))
            request.Method = "GET"
            request.Timeout = 60000
            ' Reading the response carries out the call. Any failure is shown, and the caller
            ' closes the form regardless.
            Using reader As New StreamReader(request.GetResponse.GetResponseStream)
                reader.ReadToEnd()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Puts the master record that AddRecord has just written on the service for the office of
    ''' clientNo and returns the id the service gives the file, or 0 when the save fails, after
    ''' showing its error.
    ''' </summary>
    Private Function SaveCCMasterNew(clientNo As String, dataPath As String, fileNo As String) As Long
        ' newId stays 0 whenever any step below throws, because the Catch only shows the message.
        Dim newId As Long = 0
        Try
            Using client As New ccLink.TelteNexClient
                ' The client number is translated into the office id that the service uses, and
                ' that id is both stamped on the record and used for the lookup after the save.
                Dim officeId As Integer = client.GetClientIDByClientNo(clientNo)
                Dim full As New ccLink.FullFile
                ' The master record is read back from the database, so the pushed copy holds
                ' exactly what AddRecord stored. If no record were found, the next line would
                ' throw and 0 would be returned.
                full.CCMaster = New CcMasterDAL(dataPath, dbEngine).GetRecord(fileNo)
                full.CCMaster.ClientID = officeId
                client.SaveFullFile(fileNo, clientNo, full)
                ' SaveFullFile itself returns no id, so the id is looked up afterwards by office
                ' id and file number, the same lookup the merge path uses with uwClientId.
                newId = client.GetCCMasterIdByClientIdAndFileNo(officeId, fileNo)
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return newId
    End Function

    ''' <summary>
    ''' Stores one order document with the file. A client that keeps its documents in the cloud
    ''' gets it uploaded to the file ccmasterId and the new document id back; any other client
    ''' gets it in the file's ARCHIVE DOCUMENTS folder and 0, which is not reported.
    ''' </summary>
    Private Function UploadDocument(ccmasterId As Long, doc As document, fileNo As String) As Long
        ' The document name is cleaned up with ValidFileName, for both the upload name and the
        ' local file name. An invalid base64 string throws here and is handled by the caller's
        ' Catch.
        Dim docName As String = HelperFunctions.ValidFileName(doc.DocumentName)
        Dim bytes As Byte() = Convert.FromBase64String(doc.docBytes)
        If docsInCloud Then
            ' The upload dialog receives the bytes, the name, the client and the target file id,
            ' and documentIDCreated is read after it closes. Returning from inside the Using block
            ' still disposes the dialog.
            Using upload As New RadForm1
                upload.creds = creds
                upload.clientId = uwClientId
                upload.ccMasterId = ccmasterId
                upload.uploadDocumentFullName = docName
                upload.uploadDocumentName = docName
                upload.bytes = bytes
                upload.ShowDialog()
                Return upload.documentIDCreated
            End Using
        End If
        Dim folder As String = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(fileNo)
        ' The folder is created as needed, and WriteAllBytes replaces any earlier document with
        ' the same name. Returning 0 keeps such documents out of the id list, because callers keep
        ' only ids greater than zero.
        If Not Directory.Exists(folder) Then Directory.CreateDirectory(folder)
        File.WriteAllBytes(folder & "\" & docName, bytes)
        Return 0
    End Function

End Class
