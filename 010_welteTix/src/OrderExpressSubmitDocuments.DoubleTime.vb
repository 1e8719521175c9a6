' Builds one XML closing-file document for the record selected by args(0) and fileNo, saves it as
' a .fpx file in the temp folder, and passes that file to UploadDocument. ExportDoubleTime fetches
' a ccLink.FullFile once, then walks its CCMaster, BSInfo, Bscorp, Property and Parcel collections
' into a fixed element tree. The tree is built top down with a few reused node variables, so each
' block must finish before the next one reassigns the variable it hangs from. Rich-text parcel
' text is turned into plain text through the shared _textControl field. Most elements are written
' empty or marked xsi:nil, and only the fields read from the record carry text.
Imports System.IO
Imports System.Text
Imports System.Xml
Imports Telerik.WinControls.UI

Partial Public Class OrderExpressSubmitDocuments
    Inherits RadForm

    ''' <summary>
    ''' Returns the numbers obtained from the upload. The list is filled only by the last statement
    ''' inside the Try, so it holds exactly one number when every step succeeds and is empty when
    ''' any step throws. The exception itself is only shown in a message box and not rethrown, so
    ''' the count is the caller's only sign of failure.
    ''' </summary>
    Private Function ExportDoubleTime() As List(Of Long)
        ' The whole output lives in this in-memory document until the Save near the end, so a
        ' failure part way through writes no file from this run.
        Dim doc As New XmlDocument
        ' proc holds the root for the whole run, while group1, elem, subgroup1, item, item2 and
        ' item3 act as cursors for successive nesting depths. Each is reassigned as the code moves
        ' to the next block, so a line appends to the intended parent only if the cursor above it
        ' still points where that block expects.
        Dim proc As XmlNode = Nothing
        Dim elem As XmlNode = Nothing
        Dim elem2 As XmlAttribute = Nothing
        Dim group1 As XmlNode = Nothing
        Dim subgroup1 As XmlNode = Nothing
        Dim item As XmlNode = Nothing
        Dim item2 As XmlNode = Nothing
        Dim item3 As XmlNode = Nothing
        ' Declared outside the Try so it can still be returned after the Catch has run.
        Dim exportOrderingFileIDs As New List(Of Long)
        ' itemRef is recreated before each xsi:nil use because SetNamedItem throws if an attribute
        ' node already belongs to another element; one attribute object cannot be shared.
        Dim itemRef As XmlAttribute = Nothing

        ' Stays Nothing if the service call throws, and then the Catch skips every use of it. If
        ' the call returns Nothing without throwing, the first dereference at fileReferenceNumber
        ' throws instead and ends up in the same Catch.
        Dim fullMasterInfo As ccLink.FullFile = Nothing
        ' Reused for the three schedule lookups (CR twice, CE once) and reset before each, so a
        ' stale parcel from an earlier lookup is never read.
        Dim scheduleParcel As ccLink.PARCEL = Nothing

        'Get the file
        Try
            ' Using disposes the client right after the single fetch. Everything below works on
            ' the returned object graph, so no further service calls happen while the tree is
            ' built. fileNo is used again at the end to name the output file.
            Using client As New ccLink.TelteNexClient
                fullMasterInfo = client.GetFullFileInfoByClientIDAndFileNo(args(0), fileNo)
            End Using

            'Header info - processing instruction
            doc.AppendChild(doc.CreateProcessingInstruction("xml", "version=""1.0"" encoding=""UTF-8"""))

            'Header info - Root Node
            proc = doc.AppendChild(doc.CreateElement("doubleTimeElectronicInterface"))

            'Header info - Root Attributes
            elem2 = Nothing
            ' Declaring the xsi prefix on the root puts it in scope for the whole tree. The many
            ' xsi:nil attributes added below use the same prefix and namespace URI, so they
            ' serialize without a new declaration on each element. Changing the prefix or URI here
            ' without changing every later use would leave mismatched declarations.
            elem2 = doc.CreateAttribute("xmlns:xsi") : elem2.Value = "http://www.w3.org/2001/XMLSchema-instance" : proc.Attributes.SetNamedItem(elem2)
            elem2 = Nothing
            ' noNamespaceSchemaLocation names the schema file for a document whose elements carry
            ' no namespace. That matches how every element here is created: CreateElement with a
            ' plain name and no namespace URI.
            elem2 = doc.CreateAttribute("xsi", "noNamespaceSchemaLocation", "http://www.w3.org/2001/XMLSchema-instance") : elem2.Value = "doubleTimeWebInterfaceSchema.xsd" : proc.Attributes.SetNamedItem(elem2)

            'Sender Info
            group1 = Nothing
            ' The root's children are appended in the order these blocks run, and XmlDocument
            ' keeps insertion order. The element order in the output is therefore exactly the
            ' order of the sections in this code, and moving a block moves its element.
            group1 = proc.AppendChild(doc.CreateElement("senderInfo"))
            elem = Nothing
            ' Elements that get no InnerText are still written, as empty tags. The receiver sees
            ' every field of the layout even where this method has no value for it.
            elem = group1.AppendChild(doc.CreateElement("senderProductName"))
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("senderProductID"))
            ' The only sender field with text; the literal is written exactly as it stands.
            elem.InnerText = "20"
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("senderMajorProductVersion"))
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("senderMinorProductVersion"))
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("senderBuildNumber"))
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("senderUserID"))
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("senderPassword"))
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("requestType"))

            'Fund Net Information
            group1 = Nothing
            ' Fund details are written empty except branchNumber below, which is marked nil.
            group1 = proc.AppendChild(doc.CreateElement("fundNetInformation"))
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("fundMemberNumber"))
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("branchNumber"))
            itemRef = Nothing
            ' This is the first nil element. It carries xsi:nil="true" and no text, which is how
            ' this method marks a value as absent rather than merely blank.
            itemRef = doc.CreateAttribute("xsi", "nil", "http://www.w3.org/2001/XMLSchema-instance") : itemRef.Value = "true" : elem.Attributes.SetNamedItem(itemRef)
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("userID"))
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("password"))

            'Electronic Interface Information
            group1 = Nothing
            group1 = proc.AppendChild(doc.CreateElement("electronicInterfaceInformation"))
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("interfaceName"))
            ' A fixed interface name; the version, ID and credential elements after it are written
            ' empty.
            elem.InnerText = "DoubleTime"
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("interfaceID"))
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("interfaceMajorProductionVersion"))
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("interfaceMinorProductionVersion"))
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("interfaceBuildNumber"))
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("interfaceUserID"))
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("interfacePassword"))

            ' Electronic Transaction Information Section
            group1 = Nothing
            group1 = proc.AppendChild(doc.CreateElement("electronicTransactionInformation"))
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("transactions"))
            subgroup1 = Nothing
            ' A single transaction with empty name and value children; nothing later in the method
            ' adds to it.
            subgroup1 = elem.AppendChild(doc.CreateElement("transaction"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("name"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("value"))

            'Messages
            group1 = Nothing
            ' The message element and its two children are written empty.
            group1 = proc.AppendChild(doc.CreateElement("message"))
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("messageCode"))
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("messageText"))

            'Closing File Information
            group1 = Nothing
            ' group1 points at closingFileInformation from here until agentBranchInformation near
            ' the end. Borrowers, sellers, properties, deposits, loans, agents, conveyance and
            ' title insurance are all appended to it, next to generalInformation rather than
            ' inside it. For that reason generalInformation, held in elem, must be complete before
            ' elem is reused for borrowers.
            group1 = proc.AppendChild(doc.CreateElement("closingFileInformation"))
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("generalInformation"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("fileReferenceNumber"))
            ' File number and agent file number are copied from CCMaster as stored.
            subgroup1.InnerText = fullMasterInfo.CCMaster.FILENO
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("branchFileNumber"))
            subgroup1.InnerText = fullMasterInfo.CCMaster.AGNTFILENO
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("openDate"))
            ' A missing order date gets the nil attribute and no text. A present one is formatted
            ' with MM and dd padded to two digits, so the seventh day of the third month gives
            ' "03/07/" followed by the four-digit year.
            If fullMasterInfo.CCMaster.ORDMADEDAT Is Nothing Then
                itemRef = Nothing
                itemRef = doc.CreateAttribute("xsi", "nil", "http://www.w3.org/2001/XMLSchema-instance") : itemRef.Value = "true" : subgroup1.Attributes.SetNamedItem(itemRef)
            Else
                ' In a custom format the "/" is the culture's date separator. The invariant
                ' culture is used, so the output always uses slashes.
                subgroup1.InnerText = fullMasterInfo.CCMaster.ORDMADEDAT.Value.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)
            End If

            subgroup1 = Nothing
            ' fileStatus is written empty.
            subgroup1 = elem.AppendChild(doc.CreateElement("fileStatus"))

            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("closingType"))
            ' REFINANCE decides the closing type here, and it also decides later whether TITLEVEST
            ' goes to the borrower or the seller side. Both places read the same flag, so they
            ' stay in step. False gives "Sale".
            If Not fullMasterInfo.CCMaster.REFINANCE Then
                subgroup1.InnerText = "Sale"
            Else
                subgroup1.InnerText = "Refinance"
            End If
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("salesPrice"))
            ' GetValueOrDefault turns a missing price into 0, so null and zero prices are treated
            ' alike. The value becomes text through an implicit conversion and is read back with
            ' CDbl. Both use the current culture, so the round trip holds even where the decimal
            ' separator is a comma. For example, 250000 stays as text, while 0 gains xsi:nil.
            subgroup1.InnerText = fullMasterInfo.CCMaster.SALESPRICE.GetValueOrDefault()
            If CDbl(subgroup1.InnerText) = 0 Then
                itemRef = Nothing
                itemRef = doc.CreateAttribute("xsi", "nil", "http://www.w3.org/2001/XMLSchema-instance") : itemRef.Value = "true" : subgroup1.Attributes.SetNamedItem(itemRef)
            End If
            subgroup1 = Nothing
            ' willCallNumber is written empty.
            subgroup1 = elem.AppendChild(doc.CreateElement("willCallNumber"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("closingDate"))
            ' Closing and disbursement dates follow the openDate rule: nil when the nullable value
            ' is empty, otherwise invariant MM/dd/yyyy text.
            If fullMasterInfo.CCMaster.CLOSEDATE Is Nothing Then
                itemRef = Nothing
                itemRef = doc.CreateAttribute("xsi", "nil", "http://www.w3.org/2001/XMLSchema-instance") : itemRef.Value = "true" : subgroup1.Attributes.SetNamedItem(itemRef)
            Else
                subgroup1.InnerText = fullMasterInfo.CCMaster.CLOSEDATE.Value.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)
            End If
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("disbursementDate"))
            If fullMasterInfo.CCMaster.DISBURSEDT Is Nothing Then
                itemRef = Nothing
                itemRef = doc.CreateAttribute("xsi", "nil", "http://www.w3.org/2001/XMLSchema-instance") : itemRef.Value = "true" : subgroup1.Attributes.SetNamedItem(itemRef)
            Else
                subgroup1.InnerText = fullMasterInfo.CCMaster.DISBURSEDT.Value.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)
            End If

            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("prorationDate"))
            ' Proration, taxes-paid-through and sales-contract dates are marked nil on every run;
            ' no field of the record is read for them.
            itemRef = Nothing : itemRef = doc.CreateAttribute("xsi", "nil", "http://www.w3.org/2001/XMLSchema-instance") : itemRef.Value = "true" : subgroup1.Attributes.SetNamedItem(itemRef)

            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("taxesPaidThruDate"))
            itemRef = Nothing : itemRef = doc.CreateAttribute("xsi", "nil", "http://www.w3.org/2001/XMLSchema-instance") : itemRef.Value = "true" : subgroup1.Attributes.SetNamedItem(itemRef)

            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("salesContractDate"))
            itemRef = Nothing : itemRef = doc.CreateAttribute("xsi", "nil", "http://www.w3.org/2001/XMLSchema-instance") : itemRef.Value = "true" : subgroup1.Attributes.SetNamedItem(itemRef)

            subgroup1 = Nothing
            ' The trust account name and number are written empty.
            subgroup1 = elem.AppendChild(doc.CreateElement("trustAccountName"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("trustAccountNumber"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("borrowerNamesWithStatus"))
            ' Only one of the two "with status" elements gets TITLEVEST. On a refinance it is the
            ' borrower side and on a sale it is the seller side; the other element stays empty.
            If fullMasterInfo.CCMaster.REFINANCE Then
                subgroup1.InnerText = fullMasterInfo.CCMaster.TITLEVEST
            End If
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("sellerNamesWithStatus"))
            If Not fullMasterInfo.CCMaster.REFINANCE Then
                subgroup1.InnerText = fullMasterInfo.CCMaster.TITLEVEST
            End If
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("borrowerNamesWithoutStatus"))
            ' The plain borrower and seller name strings are copied on every run, whatever the
            ' refinance flag says.
            subgroup1.InnerText = fullMasterInfo.CCMaster.BNAMES
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("sellerNamesWithoutStatus"))
            subgroup1.InnerText = fullMasterInfo.CCMaster.SNAMES
            'closing location
            subgroup1 = Nothing
            ' The closing location group and its seven children are written empty.
            subgroup1 = elem.AppendChild(doc.CreateElement("closingLocation"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("closingLocationType"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("closingLocationAddress1"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("closingLocationAddress2"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("closingLocationCity"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("closingLocationCounty"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("closingLocationState"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("closingLocationPostalCode"))


            ' borrower info section... seller info is exactly the same
            '-get borrowers
            Dim borrowerList As List(Of ccLink.BSINFO) = (From bs In fullMasterInfo.BSInfo
                                                          Where bs.BSFLAG = "B"
                                                          Order By bs.BSORDER
                                                          Select bs).ToList()
            ' Borrowers are the BSInfo rows flagged "B", ordered by BSORDER, so contacts appear in
            ' that order. When there are none, the borrowers element is left out entirely,
            ' signatories included. The properties element, by contrast, is always written.
            If borrowerList.Count <> 0 Then
                elem = Nothing
                elem = group1.AppendChild(doc.CreateElement("borrowers"))
                ' Each borrower gets one contact element with the same child order whether it is a
                ' person or a company; only which fields get text differs.
                For Each bs In borrowerList
                    subgroup1 = Nothing
                    subgroup1 = elem.AppendChild(doc.CreateElement("contact"))

                    'name
                    If bs.BSTYPE <> "C" Then
                        item = Nothing
                        ' Any BSTYPE other than "C", including an empty one, is treated as a
                        ' person. First, middle and last names are filled, and legalEntityName is
                        ' written empty.
                        item = subgroup1.AppendChild(doc.CreateElement("firstName"))
                        item.InnerText = bs.BSFIRST
                        item = Nothing
                        item = subgroup1.AppendChild(doc.CreateElement("middleName"))
                        item.InnerText = bs.BSMIDDLE
                        item = Nothing
                        item = subgroup1.AppendChild(doc.CreateElement("lastName"))
                        item.InnerText = bs.BSLASTNAME
                        item = Nothing
                        item = subgroup1.AppendChild(doc.CreateElement("legalEntityName"))
                    Else
                        ' For a "C" row the three name parts stay empty. item is left pointing at
                        ' legalEntityName so the lookup below writes the company name into it.
                        item = Nothing
                        item = subgroup1.AppendChild(doc.CreateElement("firstName"))
                        item = Nothing
                        item = subgroup1.AppendChild(doc.CreateElement("middleName"))
                        item = Nothing
                        item = subgroup1.AppendChild(doc.CreateElement("lastName"))
                        item = Nothing
                        item = subgroup1.AppendChild(doc.CreateElement("legalEntityName"))

                        'get data from corporations and put it here.
                        Dim corporation As ccLink.BSCORP = (From corp In fullMasterInfo.Bscorp
                                                            Where corp.CORPFLAG = bs.BSFLAG AndAlso corp.CORPORDER = bs.BSORDER
                                                            Select corp).SingleOrDefault()
                        ' The company row is matched on the same flag and order values as this
                        ' contact. SingleOrDefault yields Nothing when nothing matches, and BSNAME
                        ' is used then. It throws when two rows match, which ends the whole export
                        ' in the Catch.
                        If Not corporation Is Nothing Then
                            item.InnerText = corporation.CORPNAME
                        Else
                            item.InnerText = bs.BSNAME
                        End If
                    End If

                    item = Nothing
                    ' entityType is written empty for every contact.
                    item = subgroup1.AppendChild(doc.CreateElement("entityType"))

                    'SSN
                    item = Nothing
                    item = subgroup1.AppendChild(doc.CreateElement("ssn"))
                    ' Underscores and hyphens are removed and the rest is sent as is, so
                    ' "111-22-3333" becomes "111223333" and "___-__-____" gives an empty element.
                    ' BSSSNTAXID must hold a string, since Replace is called on it directly.
                    item.InnerText = bs.BSSSNTAXID.Replace("_", String.Empty).Replace("-", String.Empty)

                    item = Nothing
                    ' EIN, gender and marital status are written empty.
                    item = subgroup1.AppendChild(doc.CreateElement("ein"))

                    ' gender
                    item = Nothing
                    item = subgroup1.AppendChild(doc.CreateElement("gender"))

                    item = Nothing
                    item = subgroup1.AppendChild(doc.CreateElement("maritalStatus"))

                    ' Contact Address
                    item = Nothing
                    ' The address keeps a fixed child order: type, address1, address2, city,
                    ' county, state, country, postal code and extension. Only street, city, state
                    ' and ZIP are filled.
                    item = subgroup1.AppendChild(doc.CreateElement("contactAddress"))

                    item2 = Nothing
                    item2 = item.AppendChild(doc.CreateElement("addressType"))

                    item2 = Nothing
                    item2 = item.AppendChild(doc.CreateElement("address1"))
                    item2.InnerText = bs.BSSTREET

                    item2 = Nothing
                    item2 = item.AppendChild(doc.CreateElement("address2"))

                    item2 = Nothing
                    item2 = item.AppendChild(doc.CreateElement("city"))
                    item2.InnerText = bs.BSCITY

                    item2 = Nothing
                    item2 = item.AppendChild(doc.CreateElement("county"))

                    item2 = Nothing
                    item2 = item.AppendChild(doc.CreateElement("state"))
                    ' A value exactly two characters long counts as an abbreviation and is copied
                    ' unchanged, without any case change. Every other length, including zero, is
                    ' passed to HelperFunctions.StateNameToInitials.
                    Select Case bs.BSSTATE.Length
                        Case 2
                            'the outfile contains the abbreviation
                            item2.InnerText = bs.BSSTATE
                        Case Else
                            'the outfile contains the complete state name
                            item2.InnerText = HelperFunctions.StateNameToInitials(bs.BSSTATE)
                    End Select

                    item2 = Nothing
                    item2 = item.AppendChild(doc.CreateElement("country"))

                    item2 = Nothing
                    item2 = item.AppendChild(doc.CreateElement("postalCode"))
                    ' BSZIP is split by position. The first five characters form postalCode when
                    ' there are at least five, and everything after the fifth forms the extension.
                    ' For "12345-6789" that gives "12345" and "-6789", and the hyphen strip turns
                    ' the second into "6789". With exactly five characters the extension stays
                    ' empty, and with four or fewer both elements stay empty.
                    If bs.BSZIP.Length > 4 Then
                        item2.InnerText = bs.BSZIP.Substring(0, 5).Replace("_", String.Empty).Replace("-", String.Empty)
                    End If

                    item2 = Nothing
                    item2 = item.AppendChild(doc.CreateElement("postalCodeExtension"))
                    If bs.BSZIP.Length > 5 Then
                        ' Any "_" or "-" left after the cut is removed, so a value such as
                        ' "12345____" gives an empty extension element.
                        item2.InnerText = bs.BSZIP.Substring(5).Replace("_", String.Empty).Replace("-", String.Empty)
                    End If

                    'contact phone
                    item = Nothing
                    ' The phone group is written with empty parts; no phone field of the contact
                    ' is read.
                    item = subgroup1.AppendChild(doc.CreateElement("contactPhone"))
                    item2 = Nothing
                    item2 = item.AppendChild(doc.CreateElement("phoneType"))
                    item2 = Nothing
                    item2 = item.AppendChild(doc.CreateElement("phoneArea"))
                    item2 = Nothing
                    item2 = item.AppendChild(doc.CreateElement("phoneExchng"))
                    item2 = Nothing
                    item2 = item.AppendChild(doc.CreateElement("phone"))
                    item2 = Nothing
                    item2 = item.AppendChild(doc.CreateElement("phoneExtension"))

                    'contact email
                    item = Nothing
                    item = subgroup1.AppendChild(doc.CreateElement("contactEmail"))
                    item2 = Nothing
                    item2 = item.AppendChild(doc.CreateElement("emailType"))
                    item2 = Nothing
                    item2 = item.AppendChild(doc.CreateElement("emailAddress"))
                    ' Only BSEMAIL1 is exported, into a single email element whose type is left
                    ' empty.
                    item2.InnerText = bs.BSEMAIL1

                Next
                '-get signatories
                subgroup1 = Nothing
                ' The signatories element is appended after all contacts, so it is the last child
                ' of borrowers. It reads every BSCORP row flagged "B" in CORPORDER order, not only
                ' the rows matched to "C" contacts above.
                subgroup1 = elem.AppendChild(doc.CreateElement("borrowerSignatories"))
                Dim signatories As List(Of ccLink.BSCORP) = (From corp In fullMasterInfo.Bscorp
                                                             Where corp.CORPFLAG = "B"
                                                             Order By corp.CORPORDER
                                                             Select corp).ToList()
                ' With no company rows, one empty name and title pair is written so the element
                ' always has children. The same fallback runs below when rows exist but none has a
                ' signer.
                If signatories.Count = 0 Then
                    item = Nothing
                    item = subgroup1.AppendChild(doc.CreateElement("borrowerSignatoryName"))
                    item = Nothing
                    item = subgroup1.AppendChild(doc.CreateElement("borrowerSignatoryTitle"))
                Else
                    Dim signatoryCounter As Integer = 0
                    For Each corp In signatories

                        ' Each company row has three signer slots. Each non-empty slot adds a name
                        ' element followed by its title, in slot order, and the title is written
                        ' even if it is blank. In Visual Basic a Nothing string compares equal to
                        ' String.Empty, so a missing signer is skipped just like a blank one.
                        If corp.CORPSIGN1 <> String.Empty Then
                            ' Counts only pairs actually written. For example, row A with slots 1
                            ' and 3 and row B with none give two pairs and a count of 2.
                            signatoryCounter += 1
                            item = Nothing
                            item = subgroup1.AppendChild(doc.CreateElement("borrowerSignatoryName"))
                            item.InnerText = corp.CORPSIGN1
                            item = Nothing
                            item = subgroup1.AppendChild(doc.CreateElement("borrowerSignatoryTitle"))
                            item.InnerText = corp.CORPTITLE1
                        End If

                        'second signer
                        If corp.CORPSIGN2 <> String.Empty Then
                            signatoryCounter += 1
                            item = Nothing
                            item = subgroup1.AppendChild(doc.CreateElement("borrowerSignatoryName"))
                            item.InnerText = corp.CORPSIGN2
                            item = Nothing
                            item = subgroup1.AppendChild(doc.CreateElement("borrowerSignatoryTitle"))
                            item.InnerText = corp.CORPTITLE2
                        End If
                        'third signer
                        If corp.CORPSIGN3 <> String.Empty Then
                            signatoryCounter += 1
                            item = Nothing
                            item = subgroup1.AppendChild(doc.CreateElement("borrowerSignatoryName"))
                            item.InnerText = corp.CORPSIGN3
                            item = Nothing
                            item = subgroup1.AppendChild(doc.CreateElement("borrowerSignatoryTitle"))
                            item.InnerText = corp.CORPTITLE3
                        End If
                    Next

                    ' The counter only shows whether any pair was written; zero triggers the
                    ' single empty pair.
                    If signatoryCounter = 0 Then
                        item = Nothing
                        item = subgroup1.AppendChild(doc.CreateElement("borrowerSignatoryName"))
                        item = Nothing
                        item = subgroup1.AppendChild(doc.CreateElement("borrowerSignatoryTitle"))
                    End If
                End If

            End If


            ' seller info section...
            Dim sellerList As List(Of ccLink.BSINFO) = (From bs In fullMasterInfo.BSInfo
                                                        Where bs.BSFLAG = "S"
                                                        Order By bs.BSORDER
                                                        Select bs).ToList()
            ' Sellers are built the same way as borrowers, from rows flagged "S", into a sellers
            ' element that follows borrowers. A change to one contact block has to be repeated in
            ' the other to keep both layouts alike.
            If sellerList.Count <> 0 Then
                elem = Nothing
                elem = group1.AppendChild(doc.CreateElement("sellers"))
                For Each bs In sellerList
                    subgroup1 = Nothing
                    subgroup1 = elem.AppendChild(doc.CreateElement("contact"))

                    'name
                    If bs.BSTYPE <> "C" Then
                        item = Nothing
                        ' As for borrowers, any non-"C" type fills the three name parts and leaves
                        ' legalEntityName empty.
                        item = subgroup1.AppendChild(doc.CreateElement("firstName"))
                        item.InnerText = bs.BSFIRST
                        item = Nothing
                        item = subgroup1.AppendChild(doc.CreateElement("middleName"))
                        item.InnerText = bs.BSMIDDLE
                        item = Nothing
                        item = subgroup1.AppendChild(doc.CreateElement("lastName"))
                        item.InnerText = bs.BSLASTNAME
                        item = Nothing
                        item = subgroup1.AppendChild(doc.CreateElement("legalEntityName"))
                    Else
                        item = Nothing
                        item = subgroup1.AppendChild(doc.CreateElement("firstName"))
                        item = Nothing
                        item = subgroup1.AppendChild(doc.CreateElement("middleName"))
                        item = Nothing
                        item = subgroup1.AppendChild(doc.CreateElement("lastName"))
                        item = Nothing
                        item = subgroup1.AppendChild(doc.CreateElement("legalEntityName"))

                        'get data from corporations and put it here.
                        Dim corporation As ccLink.BSCORP = (From corp In fullMasterInfo.Bscorp
                                                            Where corp.CORPFLAG = bs.BSFLAG AndAlso corp.CORPORDER = bs.BSORDER
                                                            Select corp).SingleOrDefault()
                        ' A seller company takes its name from the BSCORP row with the same flag
                        ' and order, or from BSNAME when there is none. Two matching rows throw
                        ' and end the export.
                        If Not corporation Is Nothing Then
                            item.InnerText = corporation.CORPNAME
                        Else
                            item.InnerText = bs.BSNAME
                        End If
                    End If

                    item = Nothing
                    item = subgroup1.AppendChild(doc.CreateElement("entityType"))

                    'SSN
                    item = Nothing
                    item = subgroup1.AppendChild(doc.CreateElement("ssn"))
                    ' The seller tax ID loses its underscores and hyphens the same way as the
                    ' borrower's, and must likewise hold a string.
                    item.InnerText = bs.BSSSNTAXID.Replace("_", String.Empty).Replace("-", String.Empty)

                    item = Nothing
                    item = subgroup1.AppendChild(doc.CreateElement("ein"))

                    ' gender
                    item = Nothing
                    item = subgroup1.AppendChild(doc.CreateElement("gender"))

                    item = Nothing
                    item = subgroup1.AppendChild(doc.CreateElement("maritalStatus"))

                    ' Contact Address
                    item = Nothing
                    item = subgroup1.AppendChild(doc.CreateElement("contactAddress"))

                    item2 = Nothing
                    item2 = item.AppendChild(doc.CreateElement("addressType"))

                    item2 = Nothing
                    item2 = item.AppendChild(doc.CreateElement("address1"))
                    item2.InnerText = bs.BSSTREET

                    item2 = Nothing
                    item2 = item.AppendChild(doc.CreateElement("address2"))

                    item2 = Nothing
                    item2 = item.AppendChild(doc.CreateElement("city"))
                    item2.InnerText = bs.BSCITY

                    item2 = Nothing
                    item2 = item.AppendChild(doc.CreateElement("county"))

                    item2 = Nothing
                    item2 = item.AppendChild(doc.CreateElement("state"))
                    ' A two-character state is copied and any other length goes through
                    ' StateNameToInitials, matching the borrower rule.
                    Select Case bs.BSSTATE.Length
                        Case 2
                            'the outfile contains the abbreviation
                            item2.InnerText = bs.BSSTATE
                        Case Else
                            'the outfile contains the complete state name
                            item2.InnerText = HelperFunctions.StateNameToInitials(bs.BSSTATE)
                    End Select

                    item2 = Nothing
                    item2 = item.AppendChild(doc.CreateElement("country"))

                    item2 = Nothing
                    item2 = item.AppendChild(doc.CreateElement("postalCode"))
                    ' The seller ZIP uses the same five-character split, for example "12345-6789"
                    ' gives "12345" and "6789".
                    If bs.BSZIP.Length > 4 Then
                        item2.InnerText = bs.BSZIP.Substring(0, 5).Replace("_", String.Empty).Replace("-", String.Empty)
                    End If

                    item2 = Nothing
                    item2 = item.AppendChild(doc.CreateElement("postalCodeExtension"))
                    If bs.BSZIP.Length > 5 Then
                        item2.InnerText = bs.BSZIP.Substring(5).Replace("_", String.Empty).Replace("-", String.Empty)
                    End If

                    'contact phone
                    item = Nothing
                    item = subgroup1.AppendChild(doc.CreateElement("contactPhone"))
                    item2 = Nothing
                    item2 = item.AppendChild(doc.CreateElement("phoneType"))
                    item2 = Nothing
                    item2 = item.AppendChild(doc.CreateElement("phoneArea"))
                    item2 = Nothing
                    item2 = item.AppendChild(doc.CreateElement("phoneExchng"))
                    item2 = Nothing
                    item2 = item.AppendChild(doc.CreateElement("phone"))
                    item2 = Nothing
                    item2 = item.AppendChild(doc.CreateElement("phoneExtension"))

                    'contact email
                    item = Nothing
                    item = subgroup1.AppendChild(doc.CreateElement("contactEmail"))
                    item2 = Nothing
                    item2 = item.AppendChild(doc.CreateElement("emailType"))
                    item2 = Nothing
                    item2 = item.AppendChild(doc.CreateElement("emailAddress"))
                    ' Only the first email field of the seller row is exported.
                    item2.InnerText = bs.BSEMAIL1
                Next

                '-get signatories
                subgroup1 = Nothing
                ' Seller signatories come from every BSCORP row flagged "S". The three slots, the
                ' blank-slot rule and the single empty pair fallback all work as they do for
                ' borrowers.
                subgroup1 = elem.AppendChild(doc.CreateElement("sellerSignatories"))
                Dim signatories As List(Of ccLink.BSCORP) = (From corp In fullMasterInfo.Bscorp
                                                             Where corp.CORPFLAG = "S"
                                                             Order By corp.CORPORDER
                                                             Select corp).ToList()
                If signatories.Count = 0 Then
                    item = Nothing
                    item = subgroup1.AppendChild(doc.CreateElement("sellerSignatoryName"))
                    item = Nothing
                    item = subgroup1.AppendChild(doc.CreateElement("sellerSignatoryTitle"))
                Else
                    Dim signatoryCounter As Integer = 0
                    For Each corp In signatories

                        ' A Nothing or blank slot is skipped; each filled slot writes a name and
                        ' its title.
                        If corp.CORPSIGN1 <> String.Empty Then
                            signatoryCounter += 1
                            item = Nothing
                            item = subgroup1.AppendChild(doc.CreateElement("sellerSignatoryName"))
                            item.InnerText = corp.CORPSIGN1
                            item = Nothing
                            item = subgroup1.AppendChild(doc.CreateElement("sellerSignatoryTitle"))
                            item.InnerText = corp.CORPTITLE1
                        End If

                        'second signer
                        If corp.CORPSIGN2 <> String.Empty Then
                            signatoryCounter += 1
                            item = Nothing
                            item = subgroup1.AppendChild(doc.CreateElement("sellerSignatoryName"))
                            item.InnerText = corp.CORPSIGN2
                            item = Nothing
                            item = subgroup1.AppendChild(doc.CreateElement("sellerSignatoryTitle"))
                            item.InnerText = corp.CORPTITLE2
                        End If
                        'third signer
                        If corp.CORPSIGN3 <> String.Empty Then
                            signatoryCounter += 1
                            item = Nothing
                            item = subgroup1.AppendChild(doc.CreateElement("sellerSignatoryName"))
                            item.InnerText = corp.CORPSIGN3
                            item = Nothing
                            item = subgroup1.AppendChild(doc.CreateElement("sellerSignatoryTitle"))
                            item.InnerText = corp.CORPTITLE3
                        End If
                    Next

                    ' No seller slot filled means one empty name and title pair.
                    If signatoryCounter = 0 Then
                        item = Nothing
                        item = subgroup1.AppendChild(doc.CreateElement("sellerSignatoryName"))
                        item = Nothing
                        item = subgroup1.AppendChild(doc.CreateElement("sellerSignatoryTitle"))
                    End If
                End If

            End If


            ' start properties section
            elem = Nothing
            ' properties is written even when the record has no properties, and is then empty.
            ' Rows are sorted by PROPIDENT, the same key the legal description lookup matches on.
            elem = group1.AppendChild(doc.CreateElement("properties"))
            Dim properties As List(Of ccLink.[PROPERTY]) = (From prop In fullMasterInfo.[Property]
                                                            Order By prop.PROPIDENT
                                                            Select prop).ToList()
            For Each prop In properties

                'begin property
                subgroup1 = Nothing
                ' Each property gets one property element with a fixed child order; type, second
                ' address line, declaration text and usage are written empty.
                subgroup1 = elem.AppendChild(doc.CreateElement("property"))

                item = Nothing
                item = subgroup1.AppendChild(doc.CreateElement("propertyType"))

                item = Nothing
                item = subgroup1.AppendChild(doc.CreateElement("propertyName"))
                ' SUBDCONDO is what goes into propertyName.
                item.InnerText = prop.SUBDCONDO

                item = Nothing
                item = subgroup1.AppendChild(doc.CreateElement("propertyAddress1"))
                item.InnerText = prop.PROPSTREET

                item = Nothing
                item = subgroup1.AppendChild(doc.CreateElement("propertyAddress2"))

                item = Nothing
                item = subgroup1.AppendChild(doc.CreateElement("propertyCity"))
                item.InnerText = prop.PROPCITY

                item = Nothing
                item = subgroup1.AppendChild(doc.CreateElement("propertyCounty"))
                item.InnerText = prop.PROPCOUNTY

                item = Nothing
                item = subgroup1.AppendChild(doc.CreateElement("propertyState"))
                ' Unlike contacts, property state always goes through StateNameToInitials, so a
                ' two-letter value is handed to the helper too instead of being copied.
                item.InnerText = HelperFunctions.StateNameToInitials(prop.PROPSTATE)

                item = Nothing
                item = subgroup1.AppendChild(doc.CreateElement("propertyPostalCode"))
                ' The same five-character split as contact ZIPs is used here: "123456789" gives
                ' "12345" and "6789".
                If prop.PROPZIP.Length > 4 Then
                    item.InnerText = prop.PROPZIP.Substring(0, 5).Replace("_", String.Empty).Replace("-", String.Empty)
                End If

                item = Nothing
                item = subgroup1.AppendChild(doc.CreateElement("propertyPostalCodeExtension"))
                If prop.PROPZIP.Length > 5 Then
                    item.InnerText = prop.PROPZIP.Substring(5).Replace("_", String.Empty).Replace("-", String.Empty)
                End If

                item = Nothing
                item = subgroup1.AppendChild(doc.CreateElement("propertyPIN"))
                ' PARCELID fills propertyPIN unchanged.
                item.InnerText = prop.PARCELID

                item = Nothing
                item = subgroup1.AppendChild(doc.CreateElement("propertyDeclarationText"))

                'Long legal description
                item = Nothing
                item = subgroup1.AppendChild(doc.CreateElement("longLegalDescription"))
                ' One legal description per property: its LGL parcel, matched by PROPID to
                ' PROPIDENT. A second matching parcel throws and aborts the export. With no
                ' parcel the element stays empty.
                Dim parcel As ccLink.PARCEL = (From par In fullMasterInfo.Parcel
                                               Where par.PROPID = prop.PROPIDENT AndAlso par.TYPECODE = "LGL"
                                               Select par).SingleOrDefault()
                If Not parcel Is Nothing Then
                    ' Clearing the control first keeps text from an earlier Load out of this
                    ' property's description. _textControl is a form field shared with the
                    ' schedule sections below, so each Load and the read that follows must stay
                    ' together.
                    _textControl.Text = String.Empty
                    ' Loading as RichTextFormat parses the stored RTF, and Text then returns the
                    ' plain characters without formatting codes.
                    _textControl.Load(parcel.TEXT, TXTextControl.StringStreamType.RichTextFormat)
                    _textControl.SelectAll()
                    ' This plain text is written without the ASCII filtering used for the schedule
                    ' sections. XmlDocument escapes markup characters such as "<" and "&" when it
                    ' saves.
                    item.InnerText = _textControl.Text
                End If
                'Short legal description
                item = Nothing
                item = subgroup1.AppendChild(doc.CreateElement("shortLegalDescription"))
                ' SHORTLEGAL fills shortLegalDescription unchanged.
                item.InnerText = prop.SHORTLEGAL

                'property usage
                item = Nothing
                item = subgroup1.AppendChild(doc.CreateElement("propertyUsage"))

                'recording information
                item = Nothing
                ' Recording information holds document number, book type, book number and page
                ' number; only the book and page numbers are filled.
                item = subgroup1.AppendChild(doc.CreateElement("recordingInformation"))

                item2 = Nothing
                item2 = item.AppendChild(doc.CreateElement("documentNumber"))
                item2 = Nothing
                item2 = item.AppendChild(doc.CreateElement("bookType"))
                item2 = Nothing
                item2 = item.AppendChild(doc.CreateElement("bookNumber"))
                item2.InnerText = prop.BOOKNO 'accoording to outfile doc. this is "book number" of the most recently recorded deed for this property.
                item2 = Nothing
                item2 = item.AppendChild(doc.CreateElement("pageNumber"))
                item2.InnerText = prop.PAGENO 'accoording to outfile doc. this is "page number" of the most recently recorded deed for this property.

                'end property

            Next
            'end properties


            'begin deposits
            elem = Nothing
            ' One deposit block is written with an empty holder, a contact in the same layout as
            ' borrower contacts, and an empty amount and date. No field of the record is read
            ' here.
            elem = group1.AppendChild(doc.CreateElement("deposits"))

            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("depositHeldBy"))

            subgroup1 = Nothing
            ' This contact uses subgroup1, item and item2 at the same depths as the borrower
            ' contacts, so its children line up with theirs.
            subgroup1 = elem.AppendChild(doc.CreateElement("contact"))

            'name
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("firstName"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("middleName"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("lastName"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("legalEntityName"))

            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("entityType"))

            'SSN
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("ssn"))

            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("ein"))

            ' gender
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("gender"))

            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("maritalStatus"))

            ' Contact Address
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("contactAddress"))

            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("addressType"))

            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("address1"))

            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("address2"))

            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("city"))

            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("county"))

            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("state"))

            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("country"))

            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("postalCode"))

            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("postalCodeExtension"))

            'contact phone
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("contactPhone"))
            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("phoneType"))
            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("phoneArea"))
            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("phoneExchng"))
            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("phone"))
            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("phoneExtension"))

            'contact email
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("contactEmail"))
            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("emailType"))
            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("emailAddress"))

            'deposit amount
            subgroup1 = Nothing
            ' depositAmount and depositReceiveDate follow the contact as empty elements.
            subgroup1 = elem.AppendChild(doc.CreateElement("depositAmount"))

            'deposit receive date
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("depositReceiveDate"))

            'end deposits

            'begin loans
            elem = Nothing
            ' A single loan element is written. Only the amount, loan number, interest rate and
            ' per-day rate come from CCMaster; type, status and priority stay empty.
            elem = group1.AppendChild(doc.CreateElement("loans"))

            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("loan"))

            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("loanType"))

            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("loanStatus"))

            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("loanPriority"))

            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("loanAmount"))
            ' A missing amount and a zero amount both end up as nil. Any other value is written
            ' through an implicit conversion to current-culture text, so 150000 becomes "150000".
            If fullMasterInfo.CCMaster.LOANAMOUNT IsNot Nothing Then
                If fullMasterInfo.CCMaster.LOANAMOUNT = 0 Then
                    itemRef = Nothing
                    itemRef = doc.CreateAttribute("xsi", "nil", "http://www.w3.org/2001/XMLSchema-instance") : itemRef.Value = "true" : item.Attributes.SetNamedItem(itemRef)
                Else
                    item.InnerText = fullMasterInfo.CCMaster.LOANAMOUNT.Value
                End If
            Else
                itemRef = Nothing
                itemRef = doc.CreateAttribute("xsi", "nil", "http://www.w3.org/2001/XMLSchema-instance") : itemRef.Value = "true" : item.Attributes.SetNamedItem(itemRef)
            End If

            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("loanNumber"))
            item.InnerText = fullMasterInfo.CCMaster.LOANNO 'accoording to desription of LoanNumber, this would be the Mortgagors loan number and the entry would be the same one the lender would need to provide a PoP.

            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("mortgageInsuranceCaseNumber"))

            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("mortgageIDNumber"))

            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("interestRate"))
            ' A missing rate is sent as xsi:nil, like a missing loan amount. The same holds
            ' for INTERPERDY below.
            If fullMasterInfo.CCMaster.INTRATE IsNot Nothing Then
                ' Unlike the loan amount, a rate of zero is written as the text "0" rather than
                ' nil; only a missing value becomes nil.
                item.InnerText = fullMasterInfo.CCMaster.INTRATE.Value
            Else
                itemRef = doc.CreateAttribute("xsi", "nil", "http://www.w3.org/2001/XMLSchema-instance") : itemRef.Value = "true" : item.Attributes.SetNamedItem(itemRef)
            End If

            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("interestRatePerDay"))
            If fullMasterInfo.CCMaster.INTERPERDY IsNot Nothing Then
                item.InnerText = fullMasterInfo.CCMaster.INTERPERDY.Value
            Else
                itemRef = doc.CreateAttribute("xsi", "nil", "http://www.w3.org/2001/XMLSchema-instance") : itemRef.Value = "true" : item.Attributes.SetNamedItem(itemRef)
            End If

            item = Nothing
            ' The lender contact sits one level deeper than borrower contacts, inside the loan, so
            ' item2 and item3 play the roles that item and item2 play there. All of its fields are
            ' empty.
            item = subgroup1.AppendChild(doc.CreateElement("contact"))

            'name
            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("firstName"))
            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("middleName"))
            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("lastName"))

            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("legalEntityName"))

            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("entityType"))

            'SSN
            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("ssn"))

            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("ein"))

            ' gender
            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("gender"))

            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("maritalStatus"))

            ' Contact Address
            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("contactAddress"))

            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("addressType"))

            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("address1"))

            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("address2"))

            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("city"))

            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("county"))

            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("state"))

            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("country"))

            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("postalCode"))

            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("postalCodeExtension"))

            'contact phone
            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("contactPhone"))
            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("phoneType"))
            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("phoneArea"))
            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("phoneExchng"))
            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("phone"))
            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("phoneExtension"))

            'contact email
            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("contactEmail"))
            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("emailType"))
            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("emailAddress"))

            'Start Loan Assignment
            item = Nothing
            ' The loan assignment holds one more empty contact, nested a further level down.
            item = subgroup1.AppendChild(doc.CreateElement("loanAssignment"))

            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("contact"))

            'name
            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("firstName"))
            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("middleName"))
            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("lastName"))

            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("legalEntityName"))

            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("entityType"))

            'SSN
            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("ssn"))

            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("ein"))

            ' gender
            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("gender"))

            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("maritalStatus"))

            ' Contact Address
            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("contactAddress"))
            ' These address children are appended without keeping the returned nodes, since none
            ' of them gets text or attributes.
            item3.AppendChild(doc.CreateElement("addressType"))
            item3.AppendChild(doc.CreateElement("address1"))
            item3.AppendChild(doc.CreateElement("address2"))
            item3.AppendChild(doc.CreateElement("city"))
            item3.AppendChild(doc.CreateElement("county"))
            item3.AppendChild(doc.CreateElement("state"))
            item3.AppendChild(doc.CreateElement("country"))
            item3.AppendChild(doc.CreateElement("postalCode"))
            item3.AppendChild(doc.CreateElement("postalCodeExtension"))

            'contact phone
            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("contactPhone"))
            item3.AppendChild(doc.CreateElement("phoneType"))
            item3.AppendChild(doc.CreateElement("phoneArea"))
            item3.AppendChild(doc.CreateElement("phoneExchng"))
            item3.AppendChild(doc.CreateElement("phone"))
            item3.AppendChild(doc.CreateElement("phoneExtension"))

            'contact email
            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("contactEmail"))
            item3.AppendChild(doc.CreateElement("emailType"))
            item3.AppendChild(doc.CreateElement("emailAddress"))

            'loan signatories
            item = Nothing
            ' loanSignatories holds one empty name and title pair.
            item = subgroup1.AppendChild(doc.CreateElement("loanSignatories"))
            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("loanSignatoryName"))
            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("loanSignatoryTitle"))

            'end loans

            'begin closing agent
            elem = Nothing
            ' Every closing agent field is written empty except branchNumber, which is marked nil
            ' like the one in fundNetInformation.
            elem = group1.AppendChild(doc.CreateElement("closingAgent"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("closerNamePrefix"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("closerFirstName"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("closerMiddleName"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("closerLastName"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("closerNameSuffix"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("closerTitle"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("closingAgentID"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("branchNumber"))
            itemRef = Nothing : itemRef = doc.CreateAttribute("xsi", "nil", "http://www.w3.org/2001/XMLSchema-instance") : itemRef.Value = "true" : subgroup1.Attributes.SetNamedItem(itemRef)
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("closingAgentCompanyName"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("closingAgentAddress1"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("closingAgentAddress2"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("closingAgentCity"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("closingAgentCounty"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("closingAgentState"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("closingAgentPostalCode"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("closingAgentPostalCodeExtension"))
            'closing agent phone
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("closingAgentPhone"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("phoneType"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("phoneArea"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("phoneExchng"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("phone"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("phoneExtension"))
            ' closing agent email
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("closingAgentEmail"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("emailType"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("emailAddress"))

            'end closing agent

            'begin title agent
            elem = Nothing
            ' The title agent block, with underwriter, policy signer, address, phone and email, is
            ' written entirely empty.
            elem = group1.AppendChild(doc.CreateElement("titleAgent"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("titleAgentName"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("titleAgentNumber"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("underWriterName"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("underWriterAddress1"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("underWriterAddress2"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("underWriterCity"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("underWriterState"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("underWriterPostalCode"))

            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("titleAgentPolicySignerNamePrefix"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("titleAgentPolicySignerFirstName"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("titleAgentPolicySignerMiddleName"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("titleAgentPolicySignerLastName"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("titleAgentPolicySignerNameSuffix"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("titleAgentPolicySignerTitle"))

            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("titleAgentAddress1"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("titleAgentAddress2"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("titleAgentCity"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("titleAgentCounty"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("titleAgentState"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("titleAgentPostalCode"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("titleAgentPostalCodeExtension"))
            'title agent phone
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("titleAgentPhone"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("phoneType"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("phoneArea"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("phoneExchng"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("phone"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("phoneExtension"))
            ' title agent email
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("titleAgentEmail"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("emailType"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("emailAddress"))

            'end title agent

            'begin prepared by
            elem = Nothing
            ' The preparedBy block is written entirely empty, in the same name, address, phone and
            ' email layout as the agent blocks.
            elem = group1.AppendChild(doc.CreateElement("preparedBy"))

            'individual name
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("preparedByCompanyName"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("preparedByIndividualNamePrefix"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("preparedByIndividualFirstName"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("preparedByIndividualMiddleName"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("preparedByIndividualLastName"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("preparedByIndividualNameSuffix"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("preparedByIndividualTitle"))

            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("preparedByAddress1"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("preparedByAddress2"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("preparedByCity"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("preparedByCounty"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("preparedByState"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("preparedByPostalCode"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("preparedByPostalCodeExtension"))
            'prepared By phone
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("preparedByPhone"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("phoneType"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("phoneArea"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("phoneExchng"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("phone"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("phoneExtension"))
            ' prepared by email
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("preparedByEmail"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("emailType"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("emailAddress"))

            'end prepared by

            'begin conveyance
            elem = Nothing
            ' The conveyance block's six children are written empty.
            elem = group1.AppendChild(doc.CreateElement("conveyance"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("grantee"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("grantor"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("deedClause"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("buyerAffidavitClause"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("sellerAffidavitClause"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("personalProperty"))

            'end conveyance

            'begin title insurance
            elem = Nothing
            ' titleInsurance holds three parts in order: the rating worksheet, the prior policy
            ' and the policies.
            elem = group1.AppendChild(doc.CreateElement("titleInsurance"))

            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("policyRatingWorksheet"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("ratingDate"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("underwriterSplitBasedCalculatedIndicator"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("respaIndicator"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("coreTitleIndicator"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("residentialIndicator"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("timeShareIndicator"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("newHomePurchaseDiscountIndicator"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("includePolicyRatingWorksheet"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("totalRemittanceamount"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("policyWorksheetName"))
            item = Nothing
            ' item points at policyRatingWorksheetImage after this line, so the three image
            ' elements below are nested inside it rather than in the worksheet.
            item = subgroup1.AppendChild(doc.CreateElement("policyRatingWorksheetImage"))

            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("policyWorksheetImagePages"))

            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("imageSyntax"))

            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("imageData"))

            '----------
            subgroup1 = Nothing
            ' The prior policy block and its eleven children are written empty.
            subgroup1 = elem.AppendChild(doc.CreateElement("priorPolicy"))

            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("priorPolicyIndicator"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("priorPolicyExposureAmount"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("priorPolicyUsedAmount"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("priorPolicyCalculatedAmount"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("priorPolicyCreditedAmount"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("priorPolicyUnderwriterName"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("priorPolicySerialNumberPrefix"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("priorPolicySerialNumber"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("priorPolicyDate"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("priorPolicyUnderwriterFee"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("priorPolicyPrefix"))

            '----------
            subgroup1 = Nothing
            ' policies holds a totalPolicies element with no text, followed by a single policy.
            subgroup1 = elem.AppendChild(doc.CreateElement("policies"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("totalPolicies"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("policy"))

            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("includePolicy"))

            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("policyType"))
            ' The only fixed value in the policy; the literal is written as it stands.
            item2.InnerText = "CF6"

            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("policyName"))
            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("policyStatus"))
            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("policySerialNumberPrefix"))
            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("policySerialNumber"))
            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("loanPriority"))
            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("policyDocName"))
            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("effectiveDate"))
            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("effectiveTime"))
            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("proposedInsuredName"))
            ' The two lender fields are joined with "&", which treats Nothing as an empty string
            ' and adds no separator, so "A" and "B" give "AB".
            item2.InnerText = fullMasterInfo.CCMaster.LENDNAME & fullMasterInfo.CCMaster.LENDATTMNT
            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("policyExposureAmount"))
            ' Exposure, calculated, charged and underwriter fee amounts are all marked nil on
            ' every run.
            itemRef = Nothing : itemRef = doc.CreateAttribute("xsi", "nil", "http://www.w3.org/2001/XMLSchema-instance") : itemRef.Value = "true" : item2.Attributes.SetNamedItem(itemRef)
            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("policyCalculatedAmount"))
            itemRef = Nothing : itemRef = doc.CreateAttribute("xsi", "nil", "http://www.w3.org/2001/XMLSchema-instance") : itemRef.Value = "true" : item2.Attributes.SetNamedItem(itemRef)
            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("policyChargedAmount"))
            itemRef = Nothing : itemRef = doc.CreateAttribute("xsi", "nil", "http://www.w3.org/2001/XMLSchema-instance") : itemRef.Value = "true" : item2.Attributes.SetNamedItem(itemRef)
            item2 = Nothing
            item2 = item.AppendChild(doc.CreateElement("policyUnderwriterFee"))
            itemRef = Nothing : itemRef = doc.CreateAttribute("xsi", "nil", "http://www.w3.org/2001/XMLSchema-instance") : itemRef.Value = "true" : item2.Attributes.SetNamedItem(itemRef)

            '-----
            item2 = Nothing
            ' policyRecording has a nil recording date and empty state, county, clerk, book and
            ' page elements.
            item2 = item.AppendChild(doc.CreateElement("policyRecording"))

            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("recordingDate"))
            itemRef = Nothing : itemRef = doc.CreateAttribute("xsi", "nil", "http://www.w3.org/2001/XMLSchema-instance") : itemRef.Value = "true" : item3.Attributes.SetNamedItem(itemRef)
            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("state"))
            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("countyName"))
            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("clerkFileName"))
            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("bookType"))
            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("bookNumber"))
            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("pageNumber"))

            '----

            item2 = Nothing
            ' endorsements holds an empty total and a single endorsement whose children are
            ' appended without keeping the nodes.
            item2 = item.AppendChild(doc.CreateElement("endorsements"))

            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("totalEndorsements"))
            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("endorsement"))
            item3.AppendChild(doc.CreateElement("includeEndorsement"))
            item3.AppendChild(doc.CreateElement("process"))
            item3.AppendChild(doc.CreateElement("includeImage"))
            item3.AppendChild(doc.CreateElement("includeMPP"))
            item3.AppendChild(doc.CreateElement("includeEML"))
            item3.AppendChild(doc.CreateElement("endorsementType"))
            item3.AppendChild(doc.CreateElement("endorsementTypeName"))
            item3.AppendChild(doc.CreateElement("endorsementSerialNumberPrefix"))
            item3.AppendChild(doc.CreateElement("endorsementSerialNumber"))
            item3.AppendChild(doc.CreateElement("endorsementDocName"))
            item3.AppendChild(doc.CreateElement("endorsementImagePages"))
            ' Inside each With block, the leading "." refers to the node AppendChild just
            ' returned, so the nil attribute lands on that amount element.
            With item3.AppendChild(doc.CreateElement("endorsementCalculatedAmount"))
                itemRef = Nothing : itemRef = doc.CreateAttribute("xsi", "nil", "http://www.w3.org/2001/XMLSchema-instance") : itemRef.Value = "true" : .Attributes.SetNamedItem(itemRef)
            End With
            With item3.AppendChild(doc.CreateElement("endorsementChargedAmount"))
                itemRef = Nothing : itemRef = doc.CreateAttribute("xsi", "nil", "http://www.w3.org/2001/XMLSchema-instance") : itemRef.Value = "true" : .Attributes.SetNamedItem(itemRef)
            End With
            With item3.AppendChild(doc.CreateElement("endorsementUnderwriterFee"))
                itemRef = Nothing : itemRef = doc.CreateAttribute("xsi", "nil", "http://www.w3.org/2001/XMLSchema-instance") : itemRef.Value = "true" : .Attributes.SetNamedItem(itemRef)
            End With

            '----------
            'Commitment Schedule B1
            item2 = Nothing
            ' Schedule B1 holds two children, recording requirements and other requirements, and
            ' both are read from the same CR parcel text.
            item2 = item.AppendChild(doc.CreateElement("commitmentScheduleB1"))

            'commitment Recording Requirements
            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("commitmentRecordingRequirements"))
            'for importing special characters properly
            scheduleParcel = Nothing
            ' Picks the parcel record that holds the requirements text (TYPECODE "CR").
            ' SingleOrDefault throws if more than one record matches, and that ends the whole
            ' export in the Catch.
            scheduleParcel = (From p In fullMasterInfo.Parcel
                              Where p.TYPECODE = "CR"
                              Select p).SingleOrDefault()
            If Not scheduleParcel Is Nothing Then
                ' The shared control is cleared and reloaded here, so the text read next belongs
                ' to this parcel and not to the last legal description.
                _textControl.Text = String.Empty
                _textControl.Load(scheduleParcel.TEXT, TXTextControl.StringStreamType.RichTextFormat)
                _textControl.SelectAll()
                Dim alternateSlashText As String = _textControl.Text
                ' In this block every "[#]" marker is removed, so the text stays as one piece, and
                ' each CR becomes CR LF. For example, "Pay taxes", a CR, then "[#]Record deed"
                ' gives "Pay taxes", CR LF, "Record deed".
                alternateSlashText = alternateSlashText.Replace("[#]", String.Empty).Replace(ControlChars.Cr, ControlChars.CrLf)
                ' Encoding.Convert decodes the UTF-8 bytes and re-encodes them with an ASCII
                ' encoding whose encoder fallback is an empty string. Each character outside ASCII
                ' is dropped rather than turned into "?", so "café" becomes "caf". The resulting
                ' bytes are then read back as ASCII text.
                Dim ASCIUIText As String = System.Text.Encoding.ASCII.GetString(System.Text.Encoding.Convert(System.Text.Encoding.UTF8, System.Text.Encoding.GetEncoding(System.Text.Encoding.ASCII.EncodingName, New EncoderReplacementFallback(String.Empty), New DecoderExceptionFallback()), System.Text.Encoding.UTF8.GetBytes(alternateSlashText)))
                ' If filtering leaves nothing, for example when the parcel held only markers, the
                ' element is left without text.
                If ASCIUIText.Length > 0 Then
                    item3.InnerText = ASCIUIText
                End If
            End If

            'other requirements
            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("commitmentOtherRequirements"))
            ' Other requirements read the same CR parcel again, but split it into separate lines
            ' instead of one block.
            scheduleParcel = Nothing
            scheduleParcel = (From p In fullMasterInfo.Parcel
                              Where p.TYPECODE = "CR"
                              Select p).SingleOrDefault()
            If Not scheduleParcel Is Nothing Then
                _textControl.Text = String.Empty
                _textControl.Load(scheduleParcel.TEXT, TXTextControl.StringStreamType.RichTextFormat)
                _textControl.SelectAll()
                Dim alternateSlashText As String = _textControl.Text
                alternateSlashText = alternateSlashText.Replace(ControlChars.Cr, ControlChars.CrLf)
                '[#] marks each new line
                Dim delimiters As String() = {"[#]"}
                ' Splitting on "[#]" with RemoveEmptyEntries drops only zero-length pieces. A
                ' piece holding just a line break survives, is counted, and becomes an empty line
                ' after Trim. For example, "[#]Pay taxes", a CR, then "[#]Record deed" gives two
                ' pieces.
                Dim requirements As String() = alternateSlashText.Split(delimiters, StringSplitOptions.RemoveEmptyEntries)
                ' totalLines is written before the lines and comes from the piece count, an
                ' Integer turned into text. A parcel with empty text gives "0" and no lines,
                ' whereas a missing parcel gives "1" and one empty line.
                item3.AppendChild(doc.CreateElement("totalLines")).InnerText = requirements.Count
                For Each emd In requirements
                    Dim ASCIUIText As String = System.Text.Encoding.ASCII.GetString(System.Text.Encoding.Convert(System.Text.Encoding.UTF8, System.Text.Encoding.GetEncoding(System.Text.Encoding.ASCII.EncodingName, New EncoderReplacementFallback(String.Empty), New DecoderExceptionFallback()), System.Text.Encoding.UTF8.GetBytes(emd)))
                    ' Each piece goes through the same ASCII filter, and Trim then removes leading
                    ' and trailing whitespace, including the CR LF added above.
                    item3.AppendChild(doc.CreateElement("commitmentOtherRequirement")).InnerText = ASCIUIText.Trim
                Next
            Else
                'no additional requirements to list, so send one empty line
                item3.AppendChild(doc.CreateElement("totalLines")).InnerText = "1"
                ' This fallback keeps the stated total and the number of
                ' commitmentOtherRequirement elements equal: "1" and one empty element.
                item3.AppendChild(doc.CreateElement("commitmentOtherRequirement"))
            End If

            '----------
            'Commitment Schedule B2
            item2 = Nothing
            ' Schedule B2 draws its exceptions from the CE parcel, using the same marker split as
            ' the other requirements.
            item2 = item.AppendChild(doc.CreateElement("commitmentScheduleB2"))

            'exceptions
            scheduleParcel = Nothing
            ' Exceptions come from the single parcel record with TYPECODE "CE". A second
            ' match throws and ends the export in the Catch.
            scheduleParcel = (From p In fullMasterInfo.Parcel
                              Where p.TYPECODE = "CE"
                              Select p).SingleOrDefault()
            If Not scheduleParcel Is Nothing Then
                _textControl.Text = String.Empty
                _textControl.Load(scheduleParcel.TEXT, TXTextControl.StringStreamType.RichTextFormat)
                _textControl.SelectAll()
                Dim alternateSlashText As String = _textControl.Text
                alternateSlashText = alternateSlashText.Replace(ControlChars.Cr, ControlChars.CrLf)
                Dim delimiters As String() = {"[#]"}
                ' totalCommitmentExceptions is the piece count. A single commitmentException then
                ' holds two empty indicator elements followed by one exception element per piece,
                ' so every exception shares one wrapper.
                Dim requirements As String() = alternateSlashText.Split(delimiters, StringSplitOptions.RemoveEmptyEntries)
                item3 = Nothing
                item3 = item2.AppendChild(doc.CreateElement("totalCommitmentExceptions"))
                item3.InnerText = requirements.Count
                item3 = Nothing
                item3 = item2.AppendChild(doc.CreateElement("commitmentException"))
                item3.AppendChild(doc.CreateElement("ownersCopyIndicator"))
                item3.AppendChild(doc.CreateElement("mortgageeCopyIndicator"))
                For Each emd In requirements
                    Dim ASCIUIText As String = System.Text.Encoding.ASCII.GetString(System.Text.Encoding.Convert(System.Text.Encoding.UTF8, System.Text.Encoding.GetEncoding(System.Text.Encoding.ASCII.EncodingName, New EncoderReplacementFallback(String.Empty), New DecoderExceptionFallback()), System.Text.Encoding.UTF8.GetBytes(emd)))
                    ' Each exception line is filtered to ASCII and trimmed before it is written.
                    item3.AppendChild(doc.CreateElement("exception")).InnerText = ASCIUIText.Trim
                Next
            Else
                ' Without a CE parcel the layout stays the same, with one wrapper and two empty
                ' indicators.
                item3 = Nothing
                item3 = item2.AppendChild(doc.CreateElement("totalCommitmentExceptions"))
                item3.InnerText = "1" 'we have to list something, so with nothing to list we send one empty exception.
                item3 = Nothing
                item3 = item2.AppendChild(doc.CreateElement("commitmentException"))
                item3.AppendChild(doc.CreateElement("ownersCopyIndicator"))
                item3.AppendChild(doc.CreateElement("mortgageeCopyIndicator"))
                item3.AppendChild(doc.CreateElement("exception"))
            End If

            '----------
            'Policy Schedule B
            item2 = Nothing
            ' policyScheduleB holds an empty totalExceptions and a single empty exception.
            item2 = item.AppendChild(doc.CreateElement("policyScheduleB"))

            'totals exceptions
            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("totalExceptions"))

            'exception
            item3 = Nothing
            item3 = item2.AppendChild(doc.CreateElement("exception"))

            'End title insurance

            'Agent branch information
            group1 = Nothing
            ' group1 goes back to the root's level here, so the remaining sections are siblings of
            ' closingFileInformation.
            group1 = proc.AppendChild(doc.CreateElement("agentBranchInformation"))
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("totalBranches"))
            elem = Nothing
            ' A single branch is written with an empty totalBranches; inside it, branchNumber is
            ' nil and the address fields are empty.
            elem = group1.AppendChild(doc.CreateElement("branch"))

            'branch number
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("branchNumber"))
            itemRef = Nothing : itemRef = doc.CreateAttribute("xsi", "nil", "http://www.w3.org/2001/XMLSchema-instance") : itemRef.Value = "true" : subgroup1.Attributes.SetNamedItem(itemRef)
            'Agent address Info
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("address1"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("address2"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("city"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("county"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("state"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("postalCode"))
            'end agency info

            'invoices
            group1 = Nothing
            ' invoices holds one invoice with empty history indicator, number and amount.
            group1 = proc.AppendChild(doc.CreateElement("invoices"))
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("invoice"))
            'history indicator
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("historyIndicator"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("invoiceNumber"))
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("invoiceAmount"))
            'end invoices

            'electronic payments
            group1 = Nothing
            ' The electronicPayments block and all of its fields are written empty.
            group1 = proc.AppendChild(doc.CreateElement("electronicPayments"))

            'totalPaymentAmount
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("totalPaymentAmount"))
            'account holder name
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("accountHolderName"))
            'billing address 1
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("billingAddress1"))
            'billing address 2
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("billingAddress2"))
            'billing city
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("billingCity"))
            'billing county
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("billingCounty"))
            'billing state
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("billingState"))
            'billing postal code
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("billingPostalCode"))
            'billing phone
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("billingPhone"))
            'billing email
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("billingEmail"))
            'payment method
            elem = Nothing
            ' elem is the paymentMethod element here and is the parent of both the creditCard and
            ' the electronicCheck subtrees. It is reassigned afterwards so that
            ' paymentConfirmationNumber goes back under electronicPayments.
            elem = group1.AppendChild(doc.CreateElement("paymentMethod"))
            'credit card
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("creditCard"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("creditCardType"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("creditCardNumber"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("creditCardExpiryMonth"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("creditCardExpiryYear"))
            'electronicCheck
            subgroup1 = Nothing
            subgroup1 = elem.AppendChild(doc.CreateElement("electronicCheck"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("bankName"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("bankRoutingNumber"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("bankAccountNumber"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("bankCheckNumber"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("driverLicenseNumber"))
            item = Nothing
            item = subgroup1.AppendChild(doc.CreateElement("driverLicenseState"))
            'payment confirmation number
            elem = Nothing
            elem = group1.AppendChild(doc.CreateElement("paymentConfirmationNumber"))
            'end electronic payments

            doc.Save(Path.GetTempPath() + HelperFunctions.ValidFileName(fileNo) + ".fpx")

            ' The path is built exactly as for Save, so UploadDocument receives the file just
            ' written. GetTempPath already ends with a separator, so plain concatenation works.
            ' Save overwrites an earlier file of the same name, and the returned Integer widens to
            ' Long when it is added.
            Dim orderNumber As Integer = UploadDocument(Path.GetTempPath() + HelperFunctions.ValidFileName(fileNo) + ".fpx")
            exportOrderingFileIDs.Add(orderNumber)

        Catch ex As Exception
            ' Every failure ends up here: the service call, a duplicate record in any
            ' SingleOrDefault, a missing value that is dereferenced, the save or the upload. Only
            ' the message is shown, and the list returned afterwards is empty.
            MessageBox.Show(ex.Message)
        End Try

        ' Also reached after the Catch, so the caller always gets a list back and never an
        ' exception.
        Return exportOrderingFileIDs
    End Function

End Class
