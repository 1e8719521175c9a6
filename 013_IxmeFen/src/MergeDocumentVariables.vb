' Finds each bracketed merge variable in a TX Text Control document and resolves it against the
' merge data for the current file. gv scans the text in order and strips the brackets. It splits
' off an optional " IF " condition and an " AS " format picture, which may carry a ';' fallback.
' CheckVariable then tries the data dictionary, the document templates and the user variables in
' turn, and three-part names such as B_2_NAME are retried as B_NAME with collection index 2.
' HandleCards and HandleBuyerSeller produce card and buyer/seller values, either as text in
' sAnswer or by inserting tables into txt1. Values pass between methods through class fields:
' per-variable flags and formats are reset at the top of gv's loop, while picker selections and
' collectionIndex carry over to later variables in the same pass.
Imports System.Text.RegularExpressions
Imports CALMENO.BLL
Imports System.Linq
Imports CALMENO.DAL.EDMX
Imports TXTextControl
Imports CALMENO.DAL.EDMX.Models
Imports CARD = CALMENO.DAL.EDMX.CARD


Partial Public Class MergeDocumentVariables

    ''' <summary>
    ''' Both flags are reset to False for every match in gv. HandleBuyerSeller sets clearAnswer
    ''' after masking a tax ID or after a picker is answered, and sets answerSet after it inserts a
    ''' mailing or signature table into txt1 instead of producing text.
    ''' </summary>
    Private clearAnswer, answerSet As Boolean
    ''' <summary>
    ''' Holds the text after " AS " (and before any ';') in the variable as typed. It is reset to
    ''' empty for each match, so a variable without " AS " has no picture.
    ''' </summary>
    Private formatPicture As String
    ''' <summary>
    ''' Used as the loop counter by the For loops in HandleBuyerSeller that build salutations and
    ''' last-name lists. A For statement without "As" reuses this field rather than declaring a
    ''' local.
    ''' </summary>
    Private index As Integer
    ''' <summary>
    ''' Shared list that the last-names, mailing-block and signature-block cases of
    ''' HandleBuyerSeller recreate before filling it. The salutation case declares its own local
    ''' list of the same name instead.
    ''' </summary>
    Dim itemsList As List(Of ItemArray)
    ''' <summary>
    ''' Upper-case copy of formatPicture. The address helpers receive it, so only the exact picture
    ''' "MULTILINE" switches them to a line break.
    ''' </summary>
    Dim formatPictureUCase As String
    ''' <summary>
    ''' Padding applied to every side of each mailing-block table cell. The signature tables use the
    ''' literal 50 instead of this field.
    ''' </summary>
    Private tableCellDistance As Int32 = 50
    ''' <summary>
    ''' Upper-case variable name without brackets, condition or format. CheckVariable and the
    ''' lookups it calls read this field directly instead of taking a parameter.
    ''' </summary>
    Dim variable As String = String.Empty
    Dim fullVariable As String = String.Empty
    Dim fullVariableUCASE As String = String.Empty
    Dim optionalFormatPicture As String = String.Empty
    Dim conditionalExpression As String = String.Empty
    ''' <summary>
    ''' One-based order of the party or collection item a variable refers to. Only a three-part name
    ''' such as B_2_NAME changes it, so the value stays in effect for later variables in the same gv
    ''' pass.
    ''' </summary>
    Dim collectionIndex As Integer = 1
    Dim StartPosition As Integer = 0
    Dim sCollectionIndex As String = String.Empty
    ''' <summary>
    ''' Output slot for the resolved text. The handlers write it, and it keeps its previous value
    ''' when a handler finds nothing to set.
    ''' </summary>
    Dim sAnswer As String = String.Empty
    Dim bAnswer As Boolean = False
    Dim sBSSettlementStatement As String = String.Empty
    ''' <summary>
    ''' Filled by RealtorsAddress for realtor 1 or 2. Street lines are joined by a line break, and
    ''' sCityStateZip holds the matching city, state and ZIP line.
    ''' </summary>
    Private sAddress As String
    Private sCityStateZip As String

    ''' <summary>
    ''' Set by gv and shown in the caption of the buyer/seller picker prompt, followed by the format
    ''' picture.
    ''' </summary>
    Public documentName As String

#Region " Handle Buyer / Seller "
    ''' <summary>
    ''' Filled when a BuyerNamePicker or SellerNamePicker variable is answered. The matching
    ''' ...PickedFromList variables read them, so because gv works through the text in order, a
    ''' picker has to come earlier in the document for those variables to merge anything.
    ''' </summary>
    Dim buyerPickedSSNTaxID, buyerPickedAddress, buyerPickedCityStateZIP, sellerPickedSSNTaxID, sellerPickedAddress, _
        sellerPickedCityStateZIP, buyerNamePickedFromList, sellerNamePickedFromList As String

#End Region

    ''' <summary>
    ''' The document being merged. Table-producing variables in HandleBuyerSeller insert their
    ''' tables into this control.
    ''' </summary>
    Public txt1 As TXTextControl.TextControl

    Public Sub gv(ByVal _txt1 As TXTextControl.TextControl, _
                  ByVal txt2 As TXTextControl.TextControl, ByVal doNumbering As Boolean, _
                  ByVal DocumentName As String, ByVal whichDocSection As Integer)

        ' Stored in the field before scanning so that any table-building handler reached during
        ' the loop writes into the same control.
        txt1 = _txt1
        Me.documentName = DocumentName
        ' The text is read once into a string, so the match list is fixed before any handler
        ' inserts tables and is not shifted by them.
        Dim strAllText As String = txt1.Text
        ' Get Variables from Text
        For Each aMatch As Match In Regex.Matches(strAllText, "\[(.*?)\]", RegexOptions.IgnoreCase)

            ' The lazy pattern stops at the first "]", so a variable holding a condition such as
            ' "[Amount IF [#]> 10]" is matched as "[Amount IF [#]". A bare "[#]" is only the
            ' condition placeholder and is skipped.
            If aMatch.Value = "[#]" Then Continue For
            ' Per-variable state is cleared here because the handlers communicate through fields
            ' that would otherwise leak from the previous match.
            clearAnswer = False
            answerSet = False
            formatPictureUCase = ""
            formatPicture = ""
            ' RelaxedVariableSyntax returns its input unchanged, so fullVariable is exactly the
            ' matched text, brackets included.
            fullVariable = RelaxedVariableSyntax(aMatch.Value)
            fullVariableUCASE = fullVariable.ToUpper

            ' Strips the first and last characters, so "[B_Address]" gives "B_ADDRESS". When " IF
            ' " or " AS " follows, this value is recomputed below.
            variable = fullVariableUCASE.Substring(1, fullVariableUCASE.Length - 2)

            ' ----------------------------------------------------------------------
            ' New variables with IF statements
            ' [VariableSampleIF If [#]> 10]
            ' ----------------------------------------------------------------------
            ' Get Conditional Expression
            If fullVariableUCASE.Contains(" IF ") Then

                ' For "[Amount IF [#]" upper-cased, StartPosition is 7 (the space after AMOUNT)
                ' and the condition taken four characters later is "[#]".
                StartPosition = fullVariableUCASE.IndexOf(" IF ")
                conditionalExpression = fullVariableUCASE.Substring(StartPosition + 4)
                ' Added 8/22/14 - to handle not using brackets in 2nd expression
                If conditionalExpression.EndsWith("]") Then conditionalExpression = conditionalExpression.Remove(conditionalExpression.Length - 2)

                ' Rework the fullVariable value to only pick up what is before the " IF " so we can
                ' handle any possible formatting options. If there is no custom format that uses as &, everything
                ' will work as normal.
                fullVariable = fullVariable.Substring(1, StartPosition - 1) & "]"
                ' The rebuilt text drops the opening bracket, so with StartPosition 7, "[Amount IF
                ' [#]" becomes "Amount]" and variable becomes "AMOUNT". The " AS " parsing below
                ' strips "[" only if it is present, so it works on either shape.
                fullVariableUCASE = fullVariable.ToUpper
                variable = fullVariableUCASE.Substring(0, fullVariableUCASE.Length - 1).Trim

            End If  ' End IF case statments - following variable are possible formatting

            ' Capture possible Format Picture
            ' Remove the & included in custom format define in DD
            If fullVariableUCASE.Contains(" AS ") Then
                ' Expects "name AS format" with single spaces. "[B_Address as multiline]" gives
                ' variable "B_ADDRESS" and formatPicture "multiline". Everything after the second
                ' space is the format, so "MMMM d, yyyy" keeps its spaces. The " AS " test runs on
                ' upper-case text, so "as" matches in any case.
                Dim words As String() = fullVariable.Split(New Char() {" "c}, 3)
                ' words(0) keeps the bracket when no " IF " came first, which the Replace removes.
                ' Either way, "[B_Address as multiline]" yields "B_ADDRESS".
                variable = words(0).ToUpper.Replace("[", "")
                formatPicture = words(2).Replace("]", "")
                ' Splits "MM/dd/yyyy;N/A" into formatPicture "MM/dd/yyyy" and
                ' optionalFormatPicture "N/A". optionalFormatPicture is only rewritten here, that
                ' is, for variables that contain " AS ".
                ParseForOptionalVariableFormat(formatPicture, optionalFormatPicture)
                formatPictureUCase = formatPicture.ToUpper
            End If

            ' The first lookup uses the name as written. Only if it fails is a three-part name
            ' reinterpreted as a collection reference.
            If CheckVariable() Then Continue For
            ' Is this a variable defined in MVT form Recording Info, Real Estate, etc...?
            Dim fields As String() = variable.Split(New Char() {"_"c})
            ' A name with exactly three underscore parts is read as side, order and field. Names
            ' with two parts or with four or more parts end here without a message.
            If fields.Length = 3 Then
                sCollectionIndex = fields.GetValue(1)
                ' TryParse leaves 0 when the middle part is not a number, and the next line turns
                ' 0 or a negative number into 1. So "B_X_NAME" becomes B_NAME with order 1, and
                ' "B_2_NAME" becomes B_NAME with order 2.
                Integer.TryParse(sCollectionIndex, collectionIndex)
                If collectionIndex <= 0 Then collectionIndex = 1
                sCollectionIndex = collectionIndex.ToString
                ' Rebuilds the name from the outer parts, so "S_3_ADDRESS" is looked up as
                ' "S_ADDRESS" with collectionIndex 3.
                variable = $"{fields.GetValue(0)}_{fields.GetValue(2)}"

                ' Check again with new variable syntax
                If CheckVariable() Then Continue For
                ' Shown only when a three-part name fails both lookups. Other unmatched variables
                ' are skipped silently and stay in the text.
                MsgBox("Not Found")

            End If
        Next
    End Sub

    ''' <summary>
    ''' Looks up the current variable field in order: the data dictionary by long name, the document
    ''' templates by name, and the user variables and their per-file value. It stops at the first
    ''' hit, passes a VARIABLE record with the variable and collectionIndex fields to
    ''' GetValueOfVariable, and returns True. It returns False when nothing matched.
    ''' </summary>
    Private Function CheckVariable() As Boolean
        Dim found As Boolean = False
        Dim ddVar As VARIABLE


        ddVar = New VariablesBLL(dataPath.VariablesPath, dbEngine).GetRecordByLongName(variable)
        ' The upper-cased comparison accepts the record only if its long name really equals the
        ' variable, whatever case the dictionary stores.
        If ddVar IsNot Nothing AndAlso ddVar.LONGNAME.ToUpper = variable Then

            found = True
            GetValueOfVariable(ddVar, variable, collectionIndex)

        Else

            ' Check Document Generator Templates
            Dim template As CALMENO.DAL.EDMX.Models.Templates = New CALMENO.BLL.TemplateBLL(dataPath.TemplatesPath, dbEngine).GetRecordByName(variable)
            If template IsNot Nothing Then

                ' A template has no dictionary entry, so a record is built with SHORTNAME "TEXT",
                ' DATANAME "TEMPLATES" and DATATYPE "M", and the template's TYPE goes into
                ' SUBFLDNAME. This lets it pass through the same GetValueOfVariable path as
                ' dictionary variables.
                ddVar = New CALMENO.DAL.EDMX.VARIABLE
                ddVar.SHORTNAME = "TEXT"
                ddVar.SUBFLDNAME = template.TYPE
                ddVar.LONGNAME = variable
                ddVar.GROUPNAME = "Recording Info Templates"
                ddVar.DATANAME = "TEMPLATES"
                ddVar.DATATYPE = "M"

                found = True
                GetValueOfVariable(ddVar, variable, collectionIndex)

            Else

                Dim uservar As USER_VARIABLES
                ' A user variable definition alone does not count as found. It only supplies the
                ' record with DATANAME "USERVALUES" that is used if the current file also stores a
                ' value.
                uservar = New User_VariablesBLL(dataPath.VariablesPath, dbEngine).GetRecordByUserVarNB(variable)

                If uservar IsNot Nothing Then

                    ddVar = New CALMENO.DAL.EDMX.VARIABLE
                    ddVar.SHORTNAME = "TEXT"
                    ddVar.SUBFLDNAME = String.Empty
                    ddVar.LONGNAME = variable
                    ddVar.GROUPNAME = String.Empty
                    ddVar.DATANAME = "USERVALUES"
                    ddVar.DATATYPE = "C"

                End If

                ' The value is looked up by the current file number and the variable name, and it
                ' is independent of whether the definition above was found.
                Dim userpapervalue As CALMENO.DAL.EDMX.UserValue = New UserValuesBLL(dataPath.DatabasesPath, dbEngine).GetRecordByUserVar(FileInfo.Instance.CurrentFileNo, variable)

                If userpapervalue IsNot Nothing Then

                    ' sAnswer is filled before GetValueOfVariable runs, so the stored user value
                    ' is already in place when the record is processed.
                    sAnswer = userpapervalue.USERVALUE1
                    found = True
                    GetValueOfVariable(ddVar, variable, collectionIndex)

                End If

            End If

        End If

        Return found

    End Function

    ''' <summary>
    ''' Produces values for card-based variables. The three key-account-manager names resolve to an
    ''' operator name. Other names are routed by the first six letters of the dictionary record's
    ''' group to the lender, customer, searcher or investor card named on the file's master record.
    ''' The variable must already be upper case because every case label is upper-cased.
    ''' </summary>
    Private Sub HandleCards(ByVal variable As String, ByVal collectionIndex As Integer, ByVal ddVar As VARIABLE)

        Select Case variable

            ' ToUpper on each literal makes the label match the upper-case variable that gv
            ' produces.
            Case "CustomerKeyAccountManager".ToUpper
                Dim lcard As CARD
                Dim lOperator As [OPERATOR]
                lcard = New CardsBLL(dataPath.DatabasesPath, dbEngine).GetRecordByAccessCode(FileInfo.Instance.ccMaster.CUSTCODE)
                If Not lcard Is Nothing Then
                    ' The card's CARDKEYMGR is converted to an integer operator number. sAnswer
                    ' changes only when both the card and the operator exist, and otherwise keeps
                    ' its earlier value.
                    lOperator = New OperatorBLL(dataPath.DatabasesPath, dbEngine).GetRecord(Convert.ToInt32(lcard.CARDKEYMGR))
                    If Not lOperator Is Nothing Then sAnswer = lOperator.OPERNAME
                End If

            Case "LenderKeyAccountManager".ToUpper
                Dim lcard As CARD
                Dim lOperator As [OPERATOR]
                lcard = New CardsBLL(dataPath.DatabasesPath, dbEngine).GetRecordByAccessCode(FileInfo.Instance.ccMaster.LENDCODE)
                If Not lcard Is Nothing Then
                    lOperator = New OperatorBLL(dataPath.DatabasesPath, dbEngine).GetRecord(Convert.ToInt32(lcard.CARDKEYMGR))
                    If Not lOperator Is Nothing Then sAnswer = lOperator.OPERNAME
                End If

            Case "SearcherKeyAccountManager".ToUpper
                Dim lcard As CARD
                Dim lOperator As [OPERATOR]
                lcard = New CardsBLL(dataPath.DatabasesPath, dbEngine).GetRecordByAccessCode(FileInfo.Instance.ccMaster.SRCHCODE)
                If Not lcard Is Nothing Then
                    lOperator = New OperatorBLL(dataPath.DatabasesPath, dbEngine).GetRecord(Convert.ToInt32(lcard.CARDKEYMGR))
                    If Not lOperator Is Nothing Then sAnswer = lOperator.OPERNAME
                End If


            ' These address-book names match here so they do not fall into the group routing
            ' below, and no value is set for them.
            Case "AddrBookName".ToUpper, "AddrBookAddress".ToUpper, "AddrBookNameAndAddress".ToUpper, _
                "AddrBookPhoneNumbers".ToUpper, "AddrBookFaxNumber".ToUpper, _
                "AddrBookContactName".ToUpper, "AddrBookEMail".ToUpper
            ' Handled Elsewhere

                ' -----------------------------------SHORT NAME-------------------------

            Case Else

                ' Attorney
                ' Attention
                ' Contact
                ' Name
                ' NameAndAddress
                ' PhoneNumber
                ' CustomerEMail
                ' Role
                ' Title
                ' SupportGroup

                Select Case Left(ddVar.GROUPNAME, 6).ToUpper

                    ' The selector is the first six letters of GROUPNAME upper-cased, so any group
                    ' starting with "Lender" lands here. A group shorter than six characters is
                    ' compared whole.
                    Case "LENDER"

                        ' LNDENAME
                        ' LNDEADDR
                        ' LNDECITY
                        ' LNDESTAT
                        ' LNDEZIP
                        ' LNDEPHON
                        ' LNDEFAX
                        ' LNDEBORM
                        ' LNDEATTN
                        ' LNDFILE

                        ' LENDERCPLNAME
                        ' LENDERCPLSTREET1
                        ' LENDERCPLSTREET2
                        ' LENDERCPLCITY
                        ' LENDERCPLSTATE
                        ' LENDERCPLZIP
                        ' LENDERCPLADDRESS
                        ' LENDERCPLATTENTION
                        ' LENDERCPLNAMEANDADDRESS

                        'LenderBorrower_Name
                        'LenderBorrower_Address
                        'LenderBorrower_NameAndAddress
                        'LenderBorrower_PhoneNumbers
                        'LenderBorrower_FaxNumber

                        ' Lenders Card Name 
                        ' Lenders Address
                        ' Lenders City
                        ' Lenders State
                        ' Lenders Postal Code 

                        Dim bSuccess As Boolean = False
                        ' With a file open, a dictionary entry of the same long name in the "File
                        ' Information" group takes precedence over the lender card.
                        If Not String.IsNullOrEmpty(FileInfo.Instance.CurrentFileNo) Then
                            ' File Information Version
                            Dim Variables As List(Of VARIABLE)
                            Dim ddVariable As VARIABLE
                            Variables = New VariablesBLL(dataPath.VariablesPath, dbEngine).GetRecordByLongNameAll(variable)
                            If Variables IsNot Nothing Then
                                ' Several dictionary records can share a long name. Only the first
                                ' one in the "File Information" group is used, and groups are
                                ' compared case-sensitively.
                                ddVariable = Variables.Where(Function(i) i.GROUPNAME = "File Information").FirstOrDefault
                                If ddVariable IsNot Nothing Then
                                    bSuccess = True
                                    GetValueOfVariable(ddVariable, variable, collectionIndex)
                                End If
                            End If
                        End If
                        ' Exit Select skips the card fallback once the file-information version
                        ' was handed to GetValueOfVariable.
                        If bSuccess Then Exit Select

                        ' Cards Version 
                        Dim lcard As CARD
                        ' Falls back to the card whose access code is the file's LENDCODE. With no
                        ' such card, sAnswer is left unchanged.
                        lcard = New CardsBLL(dataPath.DatabasesPath, dbEngine).GetRecordByAccessCode(FileInfo.Instance.ccMaster.LENDCODE)
                        If lcard IsNot Nothing Then setCardsAnswer(lcard, variable, ddVar)

                    Case "CUSTOM"

                        Dim newcard As CARD
                        ' The customer card comes from CUSTCODE. The other groups use SRCHCODE and
                        ' INVTRCODE in the same way.
                        newcard = New CardsBLL(dataPath.DatabasesPath, dbEngine).GetRecordByAccessCode(FileInfo.Instance.ccMaster.CUSTCODE)
                        If newcard IsNot Nothing Then setCardsAnswer(newcard, variable, ddVar)

                    Case "SEARCH"
                        ' SRCHNAME
                        ' Searchers Card Name
                        ' Searchers Address
                        ' Searchers City
                        ' Searchers State
                        ' Searchers Postal Cod

                        Dim Searcher As CARD
                        Searcher = New CardsBLL(dataPath.DatabasesPath, dbEngine).GetRecordByAccessCode(FileInfo.Instance.ccMaster.SRCHCODE)
                        If Searcher IsNot Nothing Then setCardsAnswer(Searcher, variable, ddVar)

                    Case "INVEST"
                        ' INVTRNAME
                        ' INVTRADDR
                        ' INVTRCITY
                        ' INVTRSTAT
                        ' INVTRZIP
                        ' INVTRPHON

                        Dim Investor As CARD
                        Investor = New CardsBLL(dataPath.DatabasesPath, dbEngine).GetRecordByAccessCode(FileInfo.Instance.ccMaster.INVTRCODE)
                        If Investor IsNot Nothing Then setCardsAnswer(Investor, variable, ddVar)

                End Select

        End Select

    End Sub


    ''' <summary>
    ''' Sets sAnswer from the CPL street, city, state and ZIP fields of the given card. Any variable
    ''' ending in ADDRESS gets the combined address, and the joining depends on formatPictureUCase.
    ''' </summary>
    Private Sub setCardsAnswer(ByVal card As CARD, ByVal Variable As String, ByRef ddVar As VARIABLE)
        'LenderBorrower_Name
        'LenderBorrower_Address
        ' LenderBorrower_NameAndAddress
        ' LenderBorrower_PhoneNumbers
        ' LenderBorrower_FaxNumber

        Dim Address As String = ""
        Dim CSZ As String = ""

        Select Case Variable

            ' Visual Basic cases do not fall through, so LENDERCPLNAME matches this empty case and
            ' leaves sAnswer as it was.
            Case "LENDERCPLNAME"
            Case "LENDERCPLSTREET1"
                sAnswer = card.CPLSTRET1
            Case "LENDERCPLSTREET2"
                sAnswer = card.CPLSTRET2
            Case "LENDERCPLCITY"
                sAnswer = card.CPLCITY
            Case "LENDERCPLSTATE"
                sAnswer = card.CPLSTATE
            Case "LENDERCPLZIP"
                sAnswer = card.CPLZIP
            Case "LENDERCPLADDRESS"
                ' The card's address and city line are joined by SetMultiLineAddress. With the
                ' picture "MULTILINE" they are on two lines, and with any other picture they are
                ' joined by ", ".
                Cards.GetCARDSCPLAddrCityState(card, Address, CSZ)
                sAnswer = SetMultiLineAddress(Address, CSZ, formatPictureUCase)

            Case Else
                ' Right is case-sensitive, so this relies on the variable being upper case. For
                ' example, "SEARCHERSADDRESS" on a searcher card takes this path.
                If Microsoft.VisualBasic.Right(Variable, 7) = "ADDRESS" Then
                    Cards.GetCARDSCPLAddrCityState(card, Address, CSZ)
                    sAnswer = SetMultiLineAddress(Address, CSZ, formatPictureUCase)
                    ' ddVar is passed ByRef, so the caller's record sees the emptied SHORTNAME
                    ' after a combined address was produced here.
                    ddVar.SHORTNAME = String.Empty
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Resolves buyer and seller variables from the file's BSINFO parties. Depending on the name,
    ''' it returns a single field, an address, a masked tax ID, a picker choice, a joined name list,
    ''' or a table inserted into txt1. Callers get the result from sAnswer, clearAnswer and
    ''' answerSet. Settlement is never assigned here, so the return value is Nothing.
    ''' </summary>
    Private Function HandleBuyerSeller(ByVal variable As String, ByVal collectionIndex As Integer, ByVal ddVar As VARIABLE) As String

        Dim Settlement As String
        Dim Address As String
        Dim City As String
        Dim State As String
        Dim sZip As String
        Dim CSZ As String

        ' Partially Refactored - Moved from Main Module
        Dim BuyerSeller As String
        ' The buyer role label in the signature blocks is "Borrower" unless the file's loan amount
        ' is zero, in which case it is "Buyer".
        Dim CollectionText As String = "Borrower"
        ' If zero then buyer
        If FileInfo.Instance.ccMaster.LOANAMOUNT = 0 Then CollectionText = "Buyer"

        ' BuyerSeller becomes the party flag, "B" or "S", that BSINFO records carry in BSFLAG.
        Select Case variable.ToUpper

            Case "CORPSELLER_NAME"
                BuyerSeller = "S"

            Case "CORPBUYER_NAME"
                BuyerSeller = "B"

            Case "BuyerNamePicker".ToUpper()
                BuyerSeller = "B"

            Case "SellerNamePicker".ToUpper()
                BuyerSeller = "S"

            Case Else
                ' All other names take the flag from their first letter, so "B_ADDRESS" and
                ' "BUYERLASTNAMES" give "B", and "SELLERSMAILINGBLOCK" gives "S".
                BuyerSeller = variable.Substring(0, 1)

        End Select

        ' to get the order number from the Bsinfo collection from DB (collections starts at "1");
        ' a party that the file lacks (such as B_2 on a file with one buyer) merges empty.
        Dim bsdb = FileInfo.Instance.BSINFO.Where(Function(i) i.BSORDER = collectionIndex AndAlso i.BSFLAG = BuyerSeller).FirstOrDefault

        Select Case variable.ToUpper

            Case "B_ADDRESS", "S_ADDRESS"

                ' Without a party at this order, the case exits and sAnswer keeps its earlier
                ' value.
                If bsdb Is Nothing Then Exit Select
                Address = bsdb.BSSTREET
                City = bsdb.BSCITY
                State = bsdb.BSSTATE
                ' The ZIP is formatted before it is combined, and the address is joined by
                ' SetMultiLineAddress according to the format picture.
                sZip = FormatZipCode(bsdb.BSZIP)
                CSZ = CityStateZIP(City, State, sZip)
                sAnswer = SetMultiLineAddress(Address, CSZ, formatPictureUCase)

            Case "B_CITYSTATEZIP", "S_CITYSTATEZIP", "BUYERCITYSTATEZIP", "SELLERCITYSTATEZIP"

                If bsdb Is Nothing Then Exit Select
                City = bsdb.BSCITY
                State = bsdb.BSSTATE
                sZip = FormatZipCode(bsdb.BSZIP)

                sAnswer = CityStateZIP(City, State, sZip)

            Case "B_SSNTAXIDENCRYPTED", "S_SSNTAXIDENCRYPTED"

                If bsdb Is Nothing Then Exit Select
                ' Masks the first six characters except hyphens (character code 45), so
                ' "123-45-6789" becomes "XXX-XX-6789". Len handles a value shorter than six
                ' characters.
                clearAnswer = True
                sAnswer = FormatTaxId(bsdb.BSSSNTAXID, bsdb.BSTYPE)
                For i = 1 To Math.Min(6, Len(sAnswer))
                    If Asc(Mid(sAnswer, i, 1)) <> 45 Then Mid(sAnswer, i, 1) = "X"
                Next

            ' Lists every party of the side and asks which one to use. The chosen party's name
            ' becomes the answer, and its address, city line and formatted tax ID are stored for
            ' the PickedFromList variables that follow.
            Case "BuyerNamePicker".ToUpper, "SellerNamePicker".ToUpper

                ' List of Buyer(s) or Seller(s)
                Dim ListofBorrowers As List(Of BSINFO) = FileInfo.Instance.BSINFO.Where(Function(i) i.BSFLAG = BuyerSeller).ToList
                Dim Counter As Integer
                sAnswer = ""
                ' This is the ByVal parameter, not the field, so renumbering here does not change
                ' the collectionIndex that gv carries to later variables.
                collectionIndex = 1
                For Each bsRecord In ListofBorrowers
                    If sAnswer.Length <> 0 Then sAnswer += Environment.NewLine
                    ' With two buyers, the prompt text becomes " 1 - Ann Lee" and " 2 - Bo Lee" on
                    ' separate lines.
                    sAnswer = sAnswer & " " & collectionIndex.ToString & " - " & bsRecord.BSNAME
                    collectionIndex += 1
                Next

                ' Counter is the number of listed parties, because collectionIndex ends one past
                ' the last number shown.
                Counter = collectionIndex - 1
                ' The prompt shows one " n - name" line per party, with 1 as the default answer,
                ' and takes a whole number only (2 = Integer). An empty return is a cancel.
                sAnswer = CCInputBox(2, sAnswer, 1, documentName & " " & formatPicture)

                ' A cancel and an empty entry both arrive as an empty string. The case then exits
                ' with sAnswer empty.
                If sAnswer = String.Empty Then
                    clearAnswer = False
                    Exit Select
                Else
                    clearAnswer = True

                    ' NORMALIZE VALUE ENTERED
                    Dim ItemNumber As Integer = CInt(sAnswer)
                    ' Clamps the entry to the listed range: with three parties, 0 becomes 1 and 5
                    ' becomes 3. With no parties, Counter is 0, the index ends at 0, no record
                    ' matches, and sAnswer keeps the typed text.
                    If ItemNumber <= 0 Then ItemNumber = 1
                    If ItemNumber > Counter Then ItemNumber = Counter
                    collectionIndex = ItemNumber

                End If

                ' The lookup is repeated because the chosen index may differ from the one passed
                ' in.
                bsdb = FileInfo.Instance.BSINFO.Where(Function(i) i.BSFLAG = BuyerSeller AndAlso i.BSORDER = collectionIndex).FirstOrDefault
                If bsdb IsNot Nothing Then

                    sAnswer = bsdb.BSNAME

                    ' Save the values
                    If BuyerSeller = "B" Then

                        ' Saved in fields so that later BuyerPickedFromList variables in the same
                        ' pass can reuse this choice without prompting again.
                        buyerNamePickedFromList = sAnswer
                        buyerPickedAddress = bsdb.BSSTREET
                        buyerPickedCityStateZIP = String.Empty

                        City = bsdb.BSCITY
                        State = bsdb.BSSTATE
                        sZip = FormatZipCode(bsdb.BSZIP)

                        buyerPickedCityStateZIP = CityStateZIP(City, State, sZip)
                        buyerPickedSSNTaxID = FormatTaxId(bsdb.BSSSNTAXID, bsdb.BSTYPE)

                    Else

                        sellerNamePickedFromList = sAnswer
                        sellerPickedAddress = bsdb.BSSTREET
                        sellerPickedCityStateZIP = String.Empty

                        City = bsdb.BSCITY
                        State = bsdb.BSSTATE
                        sZip = FormatZipCode(bsdb.BSZIP)

                        sellerPickedCityStateZIP = CityStateZIP(City, State, sZip)
                        sellerPickedSSNTaxID = FormatTaxId(bsdb.BSSSNTAXID, bsdb.BSTYPE)

                    End If

                End If

            ' Reads the values saved by the picker. Before any picker has run in this instance,
            ' the fields are Nothing.
            Case "BuyerPickedFromList".ToUpper
                sAnswer = buyerNamePickedFromList

            Case "BuyerPickedFromList-Address".ToUpper
                Address = buyerPickedAddress
                CSZ = buyerPickedCityStateZIP
                sAnswer = SetMultiLineAddress(Address, CSZ, formatPictureUCase)

            Case "BuyerPickedFromList-SSNTaxID".ToUpper
                sAnswer = buyerPickedSSNTaxID

            ' Masks the saved tax ID the same way as the B_/S_ encrypted form: the first six
            ' non-hyphen characters become X.
            Case "BuyerPickedFromList-SSNTaxIDEncrypted".ToUpper
                clearAnswer = True
                sAnswer = buyerPickedSSNTaxID
                For i = 1 To Math.Min(6, Len(sAnswer))
                    If Asc(Mid(sAnswer, i, 1)) <> 45 Then Mid(sAnswer, i, 1) = "X"
                Next

            ' These names and the phone-number names below are matched here, which keeps them out
            ' of the late-bound Case Else, and no value is set for them.
            Case UCase("Buyer1031IntermediaryName"), UCase("Seller1031IntermediaryName")


            Case UCase("SellerPickedFromList")
                sAnswer = sellerNamePickedFromList

            Case UCase("SellerPickedFromList-Address")
                Address = sellerPickedAddress
                CSZ = sellerPickedCityStateZIP
                sAnswer = SetMultiLineAddress(Address, CSZ, formatPictureUCase)

            Case UCase("SellerPickedFromList-SSNTaxID")
                sAnswer = sellerPickedSSNTaxID

            Case UCase("SellerPickedFromList-SSNTaxIDEncrypted")
                clearAnswer = True
                sAnswer = sellerPickedSSNTaxID
                For i = 1 To Math.Min(6, Len(sAnswer))
                    If Asc(Mid(sAnswer, i, 1)) <> 45 Then Mid(sAnswer, i, 1) = "X"
                Next

            Case UCase("BuyersPhoneNumbers"), UCase("SellerPhoneNumbers")

            Case UCase("BuyersSalutation"), UCase("SellersSalutation")
                ' This local list hides the itemsList field for the rest of this case.
                Dim itemsList As New List(Of ItemArray)

                Dim bsList = FileInfo.Instance.BSINFO.Where(Function(i) i.BSFLAG = BuyerSeller).ToList

                For Each BuyerSeller1 In bsList

                    ' Export if no Prefix is filled in,TYPE Column
                    If BuyerSeller1.BSTYPE <> "C" Then

                        ' Only individuals whose prefix is empty or Nothing are added. An
                        ' individual who already has a prefix is left out of the salutation.
                        If BuyerSeller1.BSPREFIX = String.Empty Then

                            Select Case BuyerSeller1.BSTYPE
                                Case "M"
                                    ' The default prefix, chosen from BSTYPE "M" or "W", is
                                    ' written into the shared BSINFO record, so later variables
                                    ' see it as filled in.
                                    BuyerSeller1.BSPREFIX = "Mr."
                                Case "W"
                                    BuyerSeller1.BSPREFIX = "Ms."
                            End Select
                            ' LastNameOnly's result replaces BSLASTNAME on the shared record as
                            ' well, before the salutation pair (prefix, last name) is added.
                            BuyerSeller1.BSLASTNAME = IxmeFen.BuyerSeller.LastNameOnly(BuyerSeller1.BSLASTNAME)
                            itemsList.Add(New ItemArray(BuyerSeller1.BSPREFIX, BuyerSeller1.BSLASTNAME))

                        End If

                    Else

                        ' The corporation records are loaded once for the current file and cached
                        ' on FileInfo, so the later block cases reuse them.
                        If FileInfo.Instance.BSCORP Is Nothing Then FileInfo.Instance.BSCORP = New BsCorpBLL(dataPath.DatabasesPath, dbEngine).GetRecord(FileInfo.Instance.CurrentFileNo)
                        ' Corporations are matched on both order and side. The signer goes into
                        ' the prefix slot and the title into the name slot.
                        Dim corp = FileInfo.Instance.BSCORP.Where(Function(i) i.CORPORDER = BuyerSeller1.BSORDER AndAlso i.CORPFLAG = BuyerSeller).FirstOrDefault
                        If corp IsNot Nothing Then itemsList.Add(New ItemArray(corp.CORPSIGN1, corp.CORPTITLE1))
                    End If

                Next

                ' Create name list
                If itemsList.Count > 0 Then
                    If itemsList.Count = 1 Then
                        sAnswer = itemsList(0).Item1 & " " & itemsList(0).Item2
                    Else
                        Dim bSame As Boolean = True
                        For index = 0 To itemsList.Count - 2
                            ' Item3 marks whether an entry shares its name with the next one ("T")
                            ' or not ("F"). The loop never sets Item3 on the last entry.
                            If itemsList(index).Item2.ToUpper <> itemsList(index + 1).Item2.ToUpper Then
                                bSame = False
                                itemsList(index).Item3 = "F"
                            Else
                                itemsList(index).Item3 = "T"
                            End If
                        Next
                        ' With the same last name throughout, prefixes are joined and the name is
                        ' written once: two entries give "Mr. and Ms. Smith", three give "Mr., Ms.
                        ' and Mr. Smith".
                        If bSame Then
                            ' All last names are the same
                            sAnswer = ""
                            For index = 0 To itemsList.Count - 1
                                sAnswer &= itemsList(index).Item1
                                If index = itemsList.Count - 1 Then
                                    sAnswer &= " " & itemsList(index).Item2
                                Else
                                    If index = itemsList.Count - 2 Then
                                        sAnswer &= " and "
                                    Else
                                        sAnswer &= ", "
                                    End If
                                End If
                            Next
                        Else
                            ' All the last names are NOT the same
                            For index = 0 To itemsList.Count - 1
                                ' This branch appends to whatever sAnswer already holds. For Mr.
                                ' Smith, Ms. Smith and Mr. Jones, the first "T" entry adds "Mr.
                                ' and ", and the others give "Ms. Smith and Mr. Jones", so the
                                ' result is "Mr. and Ms. Smith and Mr. Jones".
                                If itemsList(index).Item3 = "T" Then
                                    If index + 1 <= itemsList.Count - 1 Then
                                        If itemsList(index + 1).Item3 = "T" Then
                                            sAnswer &= itemsList(index).Item1 & ", "
                                        Else
                                            sAnswer &= itemsList(index).Item1 & " and "
                                        End If
                                    Else
                                        sAnswer &= itemsList(index).Item1 & " and "
                                    End If
                                Else
                                    Dim sPrefix As String = ""
                                    ' The prefix and its following space are added only when the
                                    ' prefix is not empty, which avoids a leading blank before the
                                    ' last name.
                                    If itemsList(index).Item1 <> String.Empty Then sPrefix = itemsList(index).Item1 & " "
                                    sAnswer &= sPrefix & itemsList(index).Item2
                                    If index < itemsList.Count - 2 Then
                                        sAnswer &= ", "
                                    Else
                                        If index < itemsList.Count - 1 Then sAnswer &= " and "
                                    End If
                                End If
                            Next
                        End If
                    End If
                End If


            ' Lists the last names of individuals and the names of corporations for one side, for
            ' example "Lee, Park and Cho".
            Case "BuyerLastNames".ToUpper, "SellerLastNames".ToUpper
                itemsList = New List(Of ItemArray)
                BuyerSeller = variable.Substring(0, 1)

                For Each BuyerSeller1 In FileInfo.Instance.BSINFO.Where(Function(i) i.BSFLAG = BuyerSeller).ToList

                    ' Individual Person
                    If BuyerSeller1.BSTYPE <> "C" Then

                        If BuyerSeller1.BSLASTNAME <> String.Empty Then
                            ' Individuals with an empty last name are skipped rather than leaving
                            ' a gap in the list.
                            itemsList.Add(New ItemArray(BuyerSeller1.BSLASTNAME))
                        End If

                    Else

                        If FileInfo.Instance.BSCORP Is Nothing Then FileInfo.Instance.BSCORP = New BsCorpBLL(dataPath.DatabasesPath, dbEngine).GetRecord(FileInfo.Instance.CurrentFileNo)
                        Dim corp = FileInfo.Instance.BSCORP.Where(Function(i) i.CORPORDER = BuyerSeller1.BSORDER AndAlso i.CORPFLAG = BuyerSeller).FirstOrDefault
                        If corp IsNot Nothing Then
                            If corp.CORPNAME <> String.Empty Then itemsList.Add(New ItemArray(corp.CORPNAME))
                        End If
                    End If

                Next

                ' Create name list
                If itemsList.Count > 0 Then
                    If itemsList.Count = 1 Then
                        ' A single name is assigned, while the multi-name loop below appends to
                        ' sAnswer's current contents.
                        sAnswer = itemsList(0).Item1
                    Else
                        ' The second-to-last name is followed by " and " and earlier ones by ", ",
                        ' so three names give "A, B and C".
                        For index = 0 To itemsList.Count - 1
                            sAnswer &= itemsList(index).Item1
                            If index = itemsList.Count - 2 Then
                                sAnswer &= " and "
                            Else
                                If index <> itemsList.Count - 1 Then sAnswer &= ", "
                            End If
                        Next
                    End If
                End If

    ' -----------------------------------MAILING BLOCK----------------------------------------------------
            Case "BuyersMailingBlock".ToUpper, "SellersMailingBlock".ToUpper

                ' Export Last Names
                'Export Mailing Block

                itemsList = New List(Of ItemArray)
                ' Builds one table row per party and then the address lines, inserts a one-column
                ' table into txt1, and signals the insertion through answerSet.
                BuyerSeller = variable.Substring(0, 1)
                Address = ""
                CSZ = ""

                For Each BuyerSeller1 In FileInfo.Instance.BSINFO.Where(Function(i) i.BSFLAG = BuyerSeller).ToList

                    ' Type
                    If BuyerSeller1.BSTYPE = "C" Then

                        ' Corporation
                        If FileInfo.Instance.BSCORP Is Nothing Then FileInfo.Instance.BSCORP = New BsCorpBLL(dataPath.DatabasesPath, dbEngine).GetRecord(FileInfo.Instance.CurrentFileNo)

                        ' Unlike the salutation case, this lookup matches the corporation by order
                        ' only, without checking the side flag.
                        Dim corp = FileInfo.Instance.BSCORP.Where(Function(i) i.CORPORDER = BuyerSeller1.BSORDER).FirstOrDefault
                        If corp IsNot Nothing Then

                            itemsList.Add(New ItemArray(corp.CORPNAME))
                            If Not String.IsNullOrEmpty(corp.CORPSIGN1) Then
                                If String.IsNullOrEmpty(corp.CORPTITLE1) Then
                                    ' When a signer is present, the corporation name just added is
                                    ' replaced by the signer, or by "signer, title" when a title
                                    ' exists.
                                    itemsList(itemsList.Count - 1).Item1 = corp.CORPSIGN1
                                Else
                                    itemsList(itemsList.Count - 1).Item1 = corp.CORPSIGN1 & ", " & corp.CORPTITLE1
                                End If
                            End If
                        End If

                    Else

                        ' As in the salutation case, a missing prefix is defaulted from BSTYPE and
                        ' written back into the shared record.
                        If String.IsNullOrEmpty(BuyerSeller1.BSPREFIX) Then
                            Select Case BuyerSeller1.BSTYPE
                                Case "M"
                                    BuyerSeller1.BSPREFIX = "Mr."
                                Case "W"
                                    BuyerSeller1.BSPREFIX = "Ms."
                            End Select
                        End If
                        If Not String.IsNullOrEmpty(BuyerSeller1.BSPREFIX) Then
                            itemsList.Add(New ItemArray(BuyerSeller1.BSPREFIX & " " & BuyerSeller1.BSNAME))
                        Else
                            itemsList.Add(New ItemArray(BuyerSeller1.BSNAME))
                        End If

                    End If

                    ' The address comes from the first party that has a street. The city line is
                    ' taken from that same party, so a party without a street does not mix its
                    ' city into another party's address.
                    If String.IsNullOrEmpty(Address) Then
                        Address = BuyerSeller1.BSSTREET
                        ' The ZIP is passed as stored here, without the FormatZipCode step that
                        ' the B_/S_ address cases use.
                        CSZ = CityStateZIP(BuyerSeller1.BSCITY, BuyerSeller1.BSSTATE, BuyerSeller1.BSZIP)
                    End If

                Next

                If itemsList.Count > 0 Then
                    ' The address and city line become the last two rows, after one row per party
                    ' name.
                    If Not String.IsNullOrEmpty(Address) Then itemsList.Add(New ItemArray(Address))
                    If Not String.IsNullOrEmpty(CSZ) Then itemsList.Add(New ItemArray(CSZ))

                    Dim cellFormat As TXTextControl.TableCellFormat = New TXTextControl.TableCellFormat
                    cellFormat.BottomTextDistance = tableCellDistance
                    cellFormat.TopTextDistance = tableCellDistance
                    cellFormat.LeftTextDistance = tableCellDistance
                    cellFormat.RightTextDistance = tableCellDistance

                    ' The table is created with id 10 and fetched back by that id to fill it. Each
                    ' cell gets the padding defined by tableCellDistance.
                    txt1.Tables.Add(itemsList.Count, 1, 10)
                    Dim table1 As TXTextControl.Table = txt1.Tables.GetItem(10)
                    For index = 0 To itemsList.Count - 1
                        table1.Cells.GetItem(index + 1, 1).Text = itemsList(index).Item1
                        table1.Cells.GetItem(index + 1, 1).CellFormat = cellFormat
                    Next
                    ' answerSet tells the caller that the value was delivered as a table in txt1
                    ' rather than as text.
                    answerSet = True
                End If

    ' -----------------------------------SIGNATURE BLOCKS----------------------------------------------------
            Case "BuyerSignaturesBlock".ToUpper, _
                "SellerSignaturesBlock".ToUpper, _
                "BuyerSignaturesSSNBlock".ToUpper, _
                "SellerSignaturesSSNBlock".ToUpper

                ' Builds signature rows for one side. SSN variants add an "SSN:" line under each
                ' individual's name.
                itemsList = New List(Of ItemArray)
                BuyerSeller = variable.Substring(0, 1)

                Dim bsList = FileInfo.Instance.BSINFO.Where(Function(i) i.BSFLAG = BuyerSeller).ToList

                Dim SSNin As Boolean = False
                If variable.Contains("SSNBLOCK") Then SSNin = True

                For Each BuyerSeller1 In bsList

                    ' Item1 holds the name, Item2 the role or signer text, and Item3 is "T" for a
                    ' corporation or "F" for an individual. The layout and fill loops below branch
                    ' on Item3.
                    Dim objItemArray As New ItemArray

                    ' Type
                    If BuyerSeller1.BSTYPE = "C" Then

                        ' Corporation
                        If FileInfo.Instance.BSCORP Is Nothing Then FileInfo.Instance.BSCORP = New BsCorpBLL(dataPath.DatabasesPath, dbEngine).GetRecord(FileInfo.Instance.CurrentFileNo)
                        Dim corp = FileInfo.Instance.BSCORP.Where(Function(i) i.CORPORDER = BuyerSeller1.BSORDER).FirstOrDefault
                        If corp IsNot Nothing Then

                            objItemArray.Item1 = corp.CORPNAME
                            objItemArray.Item2 = corp.CORPSIGN1

                            If Not String.IsNullOrEmpty(corp.CORPTITLE1) Then
                                objItemArray.Item2 = corp.CORPSIGN1 & Environment.NewLine & "Its " & corp.CORPTITLE1
                            End If

                            ' A corporation whose BSCORP record is missing still gets an empty
                            ' entry with Item3 unset, which takes the non-"F" layout.
                            objItemArray.Item3 = "T"
                        End If

                    Else

                        If SSNin Then
                            objItemArray.Item1 = BuyerSeller1.BSNAME & Environment.NewLine & "SSN: " & BuyerSeller1.BSSSNTAXID
                        Else
                            objItemArray.Item1 = BuyerSeller1.BSNAME
                        End If
                        If BuyerSeller = "B" Then
                            objItemArray.Item2 = "- " & CollectionText
                        Else
                            objItemArray.Item2 = "- Seller"
                        End If
                        objItemArray.Item3 = "F"

                    End If

                    ' Add to the list regardless
                    itemsList.Add(objItemArray)

                Next

                If itemsList.Count > 0 Then

                    answerSet = True
                    With txt1

                        ' The selection is collapsed to the start of the text before the table is
                        ' added.
                        .Selection.Start = 0
                        .Selection.Length = 0
                        ' Each party uses two rows: an empty odd row for signing space and an even
                        ' row carrying the name under a top border.
                        .Tables.Add(itemsList.Count * 2, 2, 10)
                        Dim table1 As Table = .Tables.GetItem(10)

                        Dim tableWidth As Integer = 0

                        For index = 1 To table1.Columns.Count
                            tableWidth += table1.Cells.GetItem(1, index).Width
                        Next
                        ' Available width is the first row's total width minus the horizontal
                        ' offset of the input position. Every width below is a share of this
                        ' value.
                        tableWidth = tableWidth - .InputPosition.Location.X

                        Dim cellFormat As TXTextControl.TableCellFormat = New TXTextControl.TableCellFormat
                        Dim i As Integer

                        i = 0
                        For row = 1 To table1.Rows.Count
                            For index = 1 To table1.Columns.Count
                                ' For an individual, the name and role columns split 80/20, so
                                ' 9000 gives 7200 and 1800. A corporation gets the whole width in
                                ' column 1 and zero in column 2.
                                If itemsList(i).Item3 = "F" Then
                                    Select Case index
                                        Case 1
                                            table1.Cells.GetItem(row, index).Width = tableWidth * 0.8
                                        Case 2
                                            table1.Cells.GetItem(row, index).Width = tableWidth * 0.2
                                    End Select
                                Else
                                    Select Case index
                                        Case 1
                                            table1.Cells.GetItem(row, index).Width = tableWidth
                                            table1.Cells.GetItem(row, index).CellFormat.RightBorderWidth = 1
                                        Case 2
                                            table1.Cells.GetItem(row, index).Width = 0
                                    End Select
                                End If
                            Next
                            ' i advances after every even row, so rows 1 and 2 use entry 0, rows 3
                            ' and 4 use entry 1, and so on.
                            If row Mod 2 = 0 Then i += 1
                        Next

                        With cellFormat
                            .BottomTextDistance = 50
                            .TopTextDistance = 50
                            .LeftTextDistance = 50
                            .RightTextDistance = 50
                        End With

                        Dim index1 As Integer = 0
                        ' Only even rows receive text. The odd row above each one stays blank as
                        ' space for the signature.
                        For y = 2 To table1.Rows.Count Step 2

                            For x = 1 To table1.Columns.Count

                                Select Case x

                                    Case 1

                                        With table1.Cells.GetItem(y, x)
                                            .Text = itemsList(index1).Item1
                                            .CellFormat = cellFormat
                                            ' The top border on each filled cell draws the
                                            ' signature line above the name.
                                            .CellFormat.TopBorderWidth = 10
                                            .Select()
                                        End With

                                    Case 2

                                        ' Only individuals get column 2 text, so a corporation's
                                        ' signer text in Item2 is not written in this block.
                                        If itemsList(index1).Item3 = "F" Then

                                            With table1.Cells.GetItem(y, x)

                                                .Text = itemsList(index1).Item2
                                                .CellFormat = cellFormat
                                                .CellFormat.TopBorderWidth = 10
                                                .CellFormat.LeftTextDistance = 5
                                                .Select()
                                                ' The role cell is selected so that the size and
                                                ' right alignment apply to its text only.
                                                txt1.Selection.FontSize = 160
                                                txt1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Right

                                            End With

                                        End If

                                End Select

                            Next
                            index1 += 1
                        Next

                    End With
                End If

            ' Same data as the signature blocks, but the table has five columns and id 30, and the
            ' role text is placed in columns 2 and 5.
            Case "BuyerWitnessSignaturesBlock".ToUpper, _
                "SellerWitnessSignaturesBlock".ToUpper, _
                "BuyerWitnessSignaturesSSNBlock".ToUpper, _
                "SellerWitnessSignaturesSSNBlock".ToUpper

                itemsList = New List(Of ItemArray)
                BuyerSeller = variable.Substring(0, 1)

                Dim bsList = FileInfo.Instance.BSINFO.Where(Function(i) i.BSFLAG = BuyerSeller).ToList

                Dim SSNin As Boolean = False
                If variable.Contains("SSNBLOCK") Then SSNin = True

                For Each BuyerSeller1 In bsList

                    Dim objItemArray As New ItemArray

                    ' Type
                    If BuyerSeller1.BSTYPE = "C" Then

                        ' Corporation
                        If FileInfo.Instance.BSCORP Is Nothing Then FileInfo.Instance.BSCORP = New BsCorpBLL(dataPath.DatabasesPath, dbEngine).GetRecord(FileInfo.Instance.CurrentFileNo)
                        Dim corp = FileInfo.Instance.BSCORP.Where(Function(i) i.CORPORDER = BuyerSeller1.BSORDER).FirstOrDefault
                        If corp IsNot Nothing Then

                            objItemArray.Item1 = corp.CORPNAME
                            objItemArray.Item2 = corp.CORPSIGN1

                            If Not String.IsNullOrEmpty(corp.CORPTITLE1) Then
                                objItemArray.Item2 = corp.CORPSIGN1 & Environment.NewLine & "Its " & corp.CORPTITLE1
                            End If

                            objItemArray.Item3 = "T"
                        End If

                    Else

                        If SSNin Then
                            objItemArray.Item1 = BuyerSeller1.BSNAME & Environment.NewLine & "SSN: " & BuyerSeller1.BSSSNTAXID
                        Else
                            objItemArray.Item1 = BuyerSeller1.BSNAME
                        End If
                        If BuyerSeller = "B" Then
                            objItemArray.Item2 = "- " & CollectionText
                        Else
                            objItemArray.Item2 = "- Seller"
                        End If
                        objItemArray.Item3 = "F"

                    End If

                    ' Add to the list regardless
                    itemsList.Add(objItemArray)

                Next

                If itemsList.Count > 0 Then

                    answerSet = True
                    With txt1

                        .Selection.Start = 0
                        .Selection.Length = 0
                        ' Two rows per party, with five columns and id 30.
                        .Tables.Add(itemsList.Count * 2, 5, 30)
                        Dim table1 As Table = .Tables.GetItem(30)


                        Dim tableWidth As Integer = 0

                        For index = 1 To table1.Columns.Count
                            tableWidth += table1.Cells.GetItem(1, index).Width
                        Next
                        tableWidth = tableWidth - .InputPosition.Location.X

                        Dim cellFormat As TXTextControl.TableCellFormat = New TXTextControl.TableCellFormat
                        Dim i As Integer

                        i = 0
                        For row = 1 To table1.Rows.Count
                            For index = 1 To table1.Columns.Count
                                ' For individuals, the columns take 30, 15, 10, 30 and 15 percent
                                ' of the width, so 10000 gives 3000, 1500, 1000, 3000 and 1500.
                                ' Corporation rows keep the default widths.
                                If itemsList(i).Item3 = "F" Then
                                    Select Case index
                                        Case 1
                                            table1.Cells.GetItem(row, index).Width = tableWidth * 0.3
                                        Case 2
                                            table1.Cells.GetItem(row, index).Width = tableWidth * 0.15
                                        Case 3
                                            table1.Cells.GetItem(row, index).Width = tableWidth * 0.1
                                        Case 4
                                            table1.Cells.GetItem(row, index).Width = tableWidth * 0.3
                                        Case 5
                                            table1.Cells.GetItem(row, index).Width = tableWidth * 0.15
                                    End Select
                                End If
                            Next
                            If row Mod 2 = 0 Then i += 1
                        Next

                        With cellFormat
                            .BottomTextDistance = 50
                            .TopTextDistance = 50
                            .LeftTextDistance = 50
                            .RightTextDistance = 50
                        End With

                        Dim index1 As Integer = 0
                        For y = 2 To table1.Rows.Count Step 2

                            For x = 1 To table1.Columns.Count

                                Select Case x

                                    Case 1

                                        With table1.Cells.GetItem(y, x)
                                            .Text = itemsList(index1).Item1
                                            .CellFormat = cellFormat
                                            .CellFormat.TopBorderWidth = 10
                                            .Select()
                                        End With

                                    ' The role text is written into both columns 2 and 5. Columns
                                    ' 3 and 4 of the filled rows are left untouched.
                                    Case 2, 5

                                        If itemsList(index1).Item3 = "F" Then

                                            With table1.Cells.GetItem(y, x)

                                                .Text = itemsList(index1).Item2
                                                .CellFormat = cellFormat
                                                .CellFormat.TopBorderWidth = 10
                                                .CellFormat.LeftTextDistance = 5
                                                .Select()
                                                txt1.Selection.FontSize = 160
                                                txt1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Right

                                            End With

                                        End If

                                End Select

                            Next
                            index1 += 1
                        Next

                    End With
                End If

            ' Pairs the two sides in one five-column table. The side named first fills columns 1
            ' and 2 and the other side fills columns 4 and 5. Every party is treated as an
            ' individual here, with no corporation lookup.
            Case "BuyerSellerSignaturesBlock".ToUpper, _
                "SellerBuyerSignaturesBlock".ToUpper, _
                "BuyerSellerSignaturesSSNBlock".ToUpper, _
                "SellerBuyerSignaturesSSNBlock".ToUpper

                itemsList = New List(Of ItemArray)
                Dim itemsList2 As New List(Of ItemArray)
                BuyerSeller = variable.Substring(0, 1)

                Dim bsList = FileInfo.Instance.BSINFO.Where(Function(i) i.BSFLAG = BuyerSeller).ToList

                Dim SSNin As Boolean = False
                If variable.Contains("SSNBLOCK") Then SSNin = True

                For Each BuyerSeller1 In bsList

                    Dim objItemArray As New ItemArray

                    If SSNin Then
                        objItemArray.Item1 = BuyerSeller1.BSNAME & Environment.NewLine & "SSN: " & BuyerSeller1.BSSSNTAXID
                    Else
                        objItemArray.Item1 = BuyerSeller1.BSNAME
                    End If

                    If BuyerSeller = "B" Then
                        objItemArray.Item2 = "- " & CollectionText
                    Else
                        objItemArray.Item2 = "- Seller"
                    End If
                    objItemArray.Item3 = "F"

                    ' Add to the list regardless
                    itemsList.Add(objItemArray)

                Next

                ' Switching the flag makes the second list hold the opposite side from the one
                ' named first.
                If BuyerSeller = "B" Then
                    BuyerSeller = "S"
                Else
                    BuyerSeller = "B"
                End If

                bsList = FileInfo.Instance.BSINFO.Where(Function(i) i.BSFLAG = BuyerSeller).ToList

                If variable.Contains("SSNBLOCK") Then SSNin = True

                For Each BuyerSeller1 In bsList

                    Dim objItemArray As New ItemArray

                    If SSNin Then
                        objItemArray.Item1 = BuyerSeller1.BSNAME & Environment.NewLine & "SSN: " & BuyerSeller1.BSSSNTAXID
                    Else
                        objItemArray.Item1 = BuyerSeller1.BSNAME
                    End If

                    If BuyerSeller = "B" Then
                        objItemArray.Item2 = "- " & CollectionText
                    Else
                        objItemArray.Item2 = "- " & "Seller"
                    End If
                    objItemArray.Item3 = "F"

                    ' Add to the list regardless
                    itemsList2.Add(objItemArray)

                Next


                ' The table is still built when only one side has parties, in which case the other
                ' side's columns stay blank.
                If itemsList.Count > 0 OrElse itemsList2.Count > 0 Then

                    Dim listCount As Integer = itemsList.Count

                    ' The row count follows the longer list, so with two buyers and three sellers
                    ' there are six rows.
                    If itemsList2.Count > itemsList.Count Then
                        listCount = itemsList2.Count
                    End If

                    answerSet = True
                    With txt1

                        .Selection.Start = 0
                        .Selection.Length = 0
                        .Tables.Add(listCount * 2, 5, 30)

                        Dim table1 As Table = .Tables.GetItem(30)

                        Dim tableWidth As Integer = 0

                        For index = 1 To table1.Columns.Count
                            tableWidth += table1.Cells.GetItem(1, index).Width
                        Next
                        tableWidth = tableWidth - .InputPosition.Location.X

                        Dim cellFormat As TXTextControl.TableCellFormat = New TXTextControl.TableCellFormat
                        Dim i As Integer

                        i = 0
                        For row = 1 To table1.Rows.Count
                            For index = 1 To table1.Columns.Count
                                ' Rows beyond the first list still get the five-column widths, so
                                ' the second side's cells keep their layout.
                                If i >= itemsList.Count OrElse itemsList(i).Item3 = "F" Then
                                    Select Case index
                                        Case 1
                                            table1.Cells.GetItem(row, index).Width = tableWidth * 0.3
                                        Case 2
                                            table1.Cells.GetItem(row, index).Width = tableWidth * 0.15
                                        Case 3
                                            table1.Cells.GetItem(row, index).Width = tableWidth * 0.1
                                        Case 4
                                            table1.Cells.GetItem(row, index).Width = tableWidth * 0.3
                                        Case 5
                                            table1.Cells.GetItem(row, index).Width = tableWidth * 0.15
                                    End Select
                                End If
                            Next
                            If row Mod 2 = 0 Then i += 1
                        Next

                        With cellFormat
                            .BottomTextDistance = 50
                            .TopTextDistance = 50
                            .LeftTextDistance = 50
                            .RightTextDistance = 50
                        End With

                        Dim index1 As Integer = 0
                        For y = 2 To table1.Rows.Count Step 2

                            For x = 1 To table1.Columns.Count

                                Select Case x

                                    Case 1

                                        With table1.Cells.GetItem(y, x)
                                            ' Cells past the end of the shorter list get the
                                            ' border but no text, which leaves an empty signature
                                            ' line on that side.
                                            If itemsList.Count > index1 Then
                                                .Text = itemsList(index1).Item1
                                            End If
                                            .CellFormat = cellFormat
                                            .CellFormat.TopBorderWidth = 10
                                            .Select()
                                        End With

                                    Case 2

                                        If itemsList.Count > index1 Then
                                            If itemsList(index1).Item3 = "F" Then

                                                With table1.Cells.GetItem(y, x)

                                                    If itemsList.Count > index1 Then
                                                        .Text = itemsList(index1).Item2
                                                    End If
                                                    .CellFormat = cellFormat
                                                    .CellFormat.TopBorderWidth = 10
                                                    .CellFormat.LeftTextDistance = 5
                                                    .Select()
                                                    txt1.Selection.FontSize = 160
                                                    txt1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Right

                                                End With

                                            End If
                                        End If

                                    Case 4

                                        With table1.Cells.GetItem(y, x)

                                            ' The second side's name goes into column 4, with the
                                            ' same bounds check as column 1.
                                            If itemsList2.Count > index1 Then
                                                .Text = itemsList2(index1).Item1
                                            End If
                                            .CellFormat = cellFormat
                                            .CellFormat.TopBorderWidth = 10
                                            .Select()

                                        End With

                                    Case 5

                                        If itemsList2.Count > index1 Then
                                            If itemsList2(index1).Item3 = "F" Then

                                                With table1.Cells.GetItem(y, x)

                                                    .Text = itemsList2(index1).Item2
                                                    .CellFormat = cellFormat
                                                    .CellFormat.TopBorderWidth = 10
                                                    .CellFormat.LeftTextDistance = 5
                                                    .Select()
                                                    txt1.Selection.FontSize = 160
                                                    txt1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Right

                                                End With

                                            End If
                                        End If

                                End Select

                            Next
                            index1 += 1
                        Next

                    End With
                End If

            ' Other names read, through late binding, the property named by SHORTNAME of bsdb (the
            ' party of that side and order). Any failure is swallowed and sAnswer keeps its earlier value.
            Case Else
                Try
                    sAnswer = CallByName(bsdb, ddVar.SHORTNAME, CallType.Get)
                Catch ex As Exception
                End Try

        End Select

        Return Settlement

    End Function

    ''' <summary>
    ''' Only the exact text "MULTILINE" puts the city line on its own line, because the comparison
    ''' is case-sensitive. Any other picture joins with ", ", so "12 Main St" and "Springfield, IL
    ''' 62701" give "12 Main St, Springfield, IL 62701". An empty or missing address returns the
    ''' city line alone.
    ''' </summary>
    Private Function SetMultiLineAddress(ByVal Address As String, ByVal CityStateZip As String, ByVal formatPictureUCase As String) As String
        ' Only the exact text "MULTILINE" matches because Select Case on strings is case-sensitive
        ' here.
        Dim sCRLFBlank As String
        Select Case formatPictureUCase
            Case "MULTILINE"
                sCRLFBlank = Environment.NewLine
            Case Else
                sCRLFBlank = ", "
        End Select

        Dim combAddress As String = ""
        combAddress = If(Address, "")
        If combAddress.Length <> 0 Then combAddress += sCRLFBlank
        combAddress = combAddress & CityStateZip
        Return combAddress

    End Function


    ''' <summary>
    ''' Passes the matched text through unchanged. gv calls it on every match before parsing.
    ''' </summary>
    Private Function RelaxedVariableSyntax(ByVal sInBrackets As String) As String
        Return sInBrackets
    End Function

    ''' <summary>
    ''' Splits a format picture at ';' into a primary part and a fallback part. "0.00;N/A" gives
    ''' "0.00" and "N/A", and with no ';' the primary is kept and the fallback is empty.
    ''' </summary>
    Public Sub ParseForOptionalVariableFormat(ByRef primaryFormatPicture As String, ByRef secondFormatPicture As String)

        secondFormatPicture = ""
        If primaryFormatPicture.Contains(";") Then

            Dim words As String() = primaryFormatPicture.Split(New Char() {";"c})
            ' Split always returns at least one element, so the primary part is always replaced by
            ' the text before the first ';'.
            If words.Count >= 1 Then primaryFormatPicture = words(0)
            ' The fallback is taken only for exactly two parts. "a;b;c" keeps "a" as the primary
            ' and leaves the fallback empty.
            If words.Count = 2 Then
                secondFormatPicture = words(1)
                ' A blank fallback, as in "0.00;", becomes a single space, so an explicitly empty
                ' fallback can be told apart from none at all.
                If words(1).Trim = String.Empty Then secondFormatPicture = " "
            End If

        End If

    End Sub

    ''' <summary>
    ''' Shows the input form modally and returns the typed answer. A cancel returns an empty string,
    ''' so an empty answer and a cancel look the same to callers.
    ''' </summary>
    Public Function CCInputBox(ByVal dataType As Integer, ByVal Prompt As String, ByVal sDefault As String, ByVal caption As String) As String
        Dim bCancel As Boolean
        Dim sMsg As String
        Dim frmINB As New frmInputBox

        ' Check inputvalues
        ' Assign the datatype
        '    1 = Date 
        '    2 = Integer
        '    3 = Character
        '    4 = decimal

        frmINB.iDataType = dataType
        frmINB.sPrompt = Prompt
        frmINB.sFormCaption = caption
        frmINB.sDefault = sDefault
        frmINB.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        ' ShowDialog blocks until the form closes, so bCancel and answer are read only after the
        ' user is done.
        frmINB.ShowDialog()
        bCancel = frmINB.bCancel

        If bCancel = False Then
            ' Answer
            sMsg = frmINB.answer
        Else
            ' User selected cancel
            sMsg = ""
        End If
        Return sMsg
    End Function


#Region "Ordinal Calcaulations"
    ''' <summary>
    ''' Adds an English ordinal suffix to a number given as text: "1" gives "1st", "22" gives
    ''' "22nd", "112" gives "112th". Empty input comes back unchanged.
    ''' </summary>
    Private Function GetOrdinal(ByVal sNumber As String) As String
        On Error Resume Next
        Dim sResult As String = ""
        sResult = sNumber
        Select Case sNumber.Length
            Case 0
            Case 1
                Return GetNumber(sNumber)
            Case Is > 1
                Select Case Microsoft.VisualBasic.Right(sNumber, 2)
                    ' Endings 11, 12 and 13 always take "th", so "111" gives "111th" rather than
                    ' "111st".
                    Case "11", "12", "13"
                        sResult = sNumber & "th"
                    Case Else
                        Return GetNumber(sNumber)
                End Select
        End Select
        Return sResult

    End Function

    Private Function GetNumber(ByVal sNum As String) As String
        Dim sCvt As String = ""
        ' The suffix depends only on the last character: 1 gives "st", 2 "nd", 3 "rd", and 0 or 4
        ' to 9 "th". A last character that is not a digit matches no case, so the result is an
        ' empty string.
        Select Case Microsoft.VisualBasic.Right(sNum, 1)
            Case "0", "4" To "9"
                sCvt = sNum & "th"
            Case "1"
                sCvt = sNum & "st"
            Case "2"
                sCvt = sNum & "nd"
            Case "3"
                sCvt = sNum & "rd"
        End Select
        Return sCvt
    End Function

#End Region

    ''' <summary>
    ''' Fills sAddress and sCityStateZip from the master record for realtor 1 or 2. The second
    ''' street line goes on its own line, and any other number clears both fields.
    ''' </summary>
    Private Sub RealtorsAddress(ByVal nRltNo As Integer)
        On Error Resume Next
        Dim mRs As CCMasterExt = FileInfo.Instance.ccMaster
        Select Case nRltNo
            Case 1
                sAddress = mRs.RLT1STRET1
                If Not String.IsNullOrEmpty(mRs.RLT1STRET2) Then
                    If Not String.IsNullOrEmpty(sAddress) Then sAddress += vbCrLf
                    sAddress += mRs.RLT1STRET2
                End If
                sCityStateZip = mRs.RLT1CITY
                If Not String.IsNullOrEmpty(mRs.RLT1STATE) Then sCityStateZip += ", "
                ' A city line such as "Springfield, IL  62701" gets the comma only when a state is
                ' present, and always has two spaces before the ZIP.
                sCityStateZip += mRs.RLT1STATE & "  " & mRs.RLT1ZIP
            Case 2
                sAddress = mRs.RLT2STRET1
                If Not String.IsNullOrEmpty(mRs.RLT2STRET2) Then
                    If Not String.IsNullOrEmpty(sAddress) Then sAddress += Environment.NewLine
                    sAddress += mRs.RLT2STRET2
                End If
                sCityStateZip = mRs.RLT2CITY
                If Not String.IsNullOrEmpty(mRs.RLT2STATE) Then sCityStateZip += ", "
                sCityStateZip += mRs.RLT2STATE & "  " & mRs.RLT2ZIP
            ' Clearing both fields stops a previous realtor's address from carrying over into a
            ' call made with an unknown number.
            Case Else
                sAddress = ""
                sCityStateZip = ""
        End Select
    End Sub
End Class
