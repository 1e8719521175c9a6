' Submits a title-search order for the current file to a web service and records the result on the
' form. When the partner is TitleWrite, it first loads the full file record and writes it as an
' XML export into the file's archive folder. In cloud mode it also uploads that export so its
' document ID can travel with the order. Checked rows of the attachment grid are then uploaded,
' and all gathered document IDs go out in one JSON POST. A successful reply adds a required-item
' record carrying the returned order ID. Either way the inputs are cleared, GetTitleSearchOrders
' is called, and ErrorDesc is left holding a success or error marker.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Web.Script.Serialization
Imports System.Xml

Partial Public Class TitleSearchForm
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Runs the whole submit in one sequential pass: the XML build, file writes, the modal upload
    ''' dialog, the attachment uploads and the blocking HTTP call all finish before the method
    ''' returns. Args(0), Args(1) and Args(2) must be present. Args(1) is trimmed at every use, so
    ''' surrounding spaces never reach the XML, the paths or the request.
    ''' </summary>
    Private Sub SubmitXChangeOrder()

        Dim Req As WebRequest = Nothing

        ' Collects the document storage IDs sent to the service as documentStorageIDs. The
        ' TitleWrite export's ID, when found, is added first, and the attachment IDs follow in
        ' grid row order, so the service receives them in that order.
        Dim docstorageList As New List(Of Long)

        ' Starts as the success marker. It is overwritten with "**Error**" when the service
        ' rejects the order, or with "**ERROR**" when an exception is caught.
        ErrorDesc = "**SUCCESS**"

        ' The wait cursor scope encloses everything down to the final GetTitleSearchOrders call,
        ' including the modal upload dialog and the blocking network call.
        Using New WaitCursor()

            Try

                ' Only the request object and its headers are prepared here. No connection is used
                ' until GetRequestStream is called after the body is built, so the XML export and
                ' all uploads run first.
                Req = WebRequest.Create(APIFunctions.MakeRequestPath("TitlePlant/Create"))

                Req.Method = "POST"

                ' Timeout is in milliseconds, so 60000 allows 60 seconds each for GetRequestStream
                ' and GetResponse. A timeout raises a WebException that lands in the outer catch
                ' and sets "**ERROR**".
                Req.Timeout = 60000

                ' Matches the body written below, which is the JavaScriptSerializer output encoded
                ' as UTF-8.
                Req.ContentType = "application/json"

                'TitleWrite
                Dim TitleWriteOrderId As String = String.Empty
                ' Only the TitleWrite partner gets the XML export. For any other partner
                ' TitleWriteOrderId stays empty in the request, and docstorageList ends up holding
                ' only attachment IDs.
                If Partner = "TitleWrite" Then
                    Dim TitleWriteFullFile As ccLink.FullFile = Nothing
                    Using selectClient As New ccLink.TelteNexClient
                        ' The client is disposed right after this one call. When the lookup
                        ' returns Nothing the whole export block is skipped, and the order is
                        ' still submitted without an export document.
                        TitleWriteFullFile = selectClient.GetFullFileInfoByClientIDAndFileNo(Args(0), Args(1).Trim)
                    End Using
                    If TitleWriteFullFile IsNot Nothing Then
                        Dim twdoc As XmlDocument = New XmlDocument
                        twdoc.CreateXmlDeclaration("1.0", "UTF-8", "no")
                        ' The export tree is CC_Export holding one CC_File, whose File_Number
                        ' attribute is the trimmed file number. Under CC_File, CCMASTER comes
                        ' first, then the BSINFO elements, the PROPERTY elements and finally the
                        ' optional TICOMMITS, TIOWNERS and TILENDERS blocks, in that order of
                        ' appending.
                        Dim twrootNode As XmlNode = twdoc.AppendChild(twdoc.CreateElement("CC_Export"))
                        Dim fileNode As XmlNode = twrootNode.AppendChild(twdoc.CreateElement("CC_File"))
                        Dim atr As XmlAttribute = twdoc.CreateAttribute("File_Number")
                        atr.InnerText = Args(1).Trim
                        fileNode.Attributes.SetNamedItem(atr)
                        Dim ccmasterNode As XmlNode = fileNode.AppendChild(twdoc.CreateElement("CCMASTER"))
                        ' Every field below follows the same three steps: append the element, set
                        ' its text, then attach a newly created Field_Type attribute. A new
                        ' attribute is created each time because one XmlAttribute can belong to
                        ' only one element. N goes on numeric and 0/1 fields, D on date fields,
                        ' and C or M on text.
                        Dim fld As XmlNode = ccmasterNode.AppendChild(twdoc.CreateElement("FILENO"))
                        fld.InnerText = Args(1).Trim
                        Dim fldattr As XmlAttribute = twdoc.CreateAttribute("Field_Type")
                        fldattr.InnerText = "C"
                        fld.Attributes.SetNamedItem(fldattr)

                        fld = ccmasterNode.AppendChild(twdoc.CreateElement("CCORDERID"))
                        ' The order ID is the local time as a 14-digit yyyyMMddHHmmss string; for
                        ' example, 9:05:07 in the morning gives 090507 as its last six digits. The
                        ' same string is sent as createRequest.TitleWriteOrderId and, converted
                        ' with CLng, handed to the upload dialog; 14 digits fit easily in a Long.
                        TitleWriteOrderId = Now.ToString("yyyyMMddHHmmss")
                        fld.InnerText = TitleWriteOrderId
                        fldattr = twdoc.CreateAttribute("Field_Type")
                        fldattr.InnerText = "C"
                        fld.Attributes.SetNamedItem(fldattr)

                        fld = ccmasterNode.AppendChild(twdoc.CreateElement("DUEDATE"))
                        ' DUEDATE takes the picker's displayed text, while dateNeededBy in the
                        ' JSON request uses the picker's Value formatted with ToShortDateString.
                        ' The two can therefore differ in format when the picker shows a custom
                        ' format.
                        fld.InnerText = Me.uxNeedByDatePicker.Text
                        fldattr = twdoc.CreateAttribute("Field_Type")
                        fldattr.InnerText = "D"
                        fld.Attributes.SetNamedItem(fldattr)

                        fld = ccmasterNode.AppendChild(twdoc.CreateElement("RUSH"))
                        ' RUSH is written as "1" when the high-priority box is checked and "0"
                        ' otherwise, and it is tagged N like the other numeric fields.
                        If Me.uxHighPriority.Checked Then
                            fld.InnerText = "1"
                        Else
                            fld.InnerText = "0"
                        End If
                        fldattr = twdoc.CreateAttribute("Field_Type")
                        fldattr.InnerText = "N"
                        fld.Attributes.SetNamedItem(fldattr)

                        fld = ccmasterNode.AppendChild(twdoc.CreateElement("NOTE"))
                        fld.InnerText = Me.uxInstructionsTextBox.Text.Trim
                        fldattr = twdoc.CreateAttribute("Field_Type")
                        fldattr.InnerText = "C"
                        fld.Attributes.SetNamedItem(fldattr)

                        fld = ccmasterNode.AppendChild(twdoc.CreateElement("ORDERTYPE"))
                        ' ORDERTYPE carries the drop-down's visible text, while the JSON request
                        ' sends its SelectedValue as orderTypeID.
                        fld.InnerText = Me.uxOrderTypesDropDown.Text
                        fldattr = twdoc.CreateAttribute("Field_Type")
                        fldattr.InnerText = "C"
                        fld.Attributes.SetNamedItem(fldattr)

                        fld = ccmasterNode.AppendChild(twdoc.CreateElement("BNAMES"))
                        fld.InnerText = TitleWriteFullFile.CCMaster.BNAMES
                        fldattr = twdoc.CreateAttribute("Field_Type")
                        fldattr.InnerText = "C"
                        fld.Attributes.SetNamedItem(fldattr)

                        fld = ccmasterNode.AppendChild(twdoc.CreateElement("BNAMESAKA"))
                        fld.InnerText = TitleWriteFullFile.CCMaster.BNAMESAKA
                        fldattr = twdoc.CreateAttribute("Field_Type")
                        fldattr.InnerText = "C"
                        fld.Attributes.SetNamedItem(fldattr)

                        fld = ccmasterNode.AppendChild(twdoc.CreateElement("BNAMESJOIN"))
                        fld.InnerText = TitleWriteFullFile.CCMaster.BNAMESJOIN
                        fldattr = twdoc.CreateAttribute("Field_Type")
                        fldattr.InnerText = "C"
                        fld.Attributes.SetNamedItem(fldattr)

                        fld = ccmasterNode.AppendChild(twdoc.CreateElement("BPROACKNOW"))
                        fld.InnerText = TitleWriteFullFile.CCMaster.BPROACKNOW
                        fldattr = twdoc.CreateAttribute("Field_Type")
                        fldattr.InnerText = "C"
                        fld.Attributes.SetNamedItem(fldattr)

                        fld = ccmasterNode.AppendChild(twdoc.CreateElement("SNAMES"))
                        fld.InnerText = TitleWriteFullFile.CCMaster.SNAMES
                        fldattr = twdoc.CreateAttribute("Field_Type")
                        fldattr.InnerText = "C"
                        fld.Attributes.SetNamedItem(fldattr)

                        fld = ccmasterNode.AppendChild(twdoc.CreateElement("SNAMESAKA"))
                        fld.InnerText = TitleWriteFullFile.CCMaster.SNAMESAKA
                        fldattr = twdoc.CreateAttribute("Field_Type")
                        fldattr.InnerText = "C"
                        fld.Attributes.SetNamedItem(fldattr)

                        fld = ccmasterNode.AppendChild(twdoc.CreateElement("SNAMESJOIN"))
                        fld.InnerText = TitleWriteFullFile.CCMaster.SNAMESJOIN
                        fldattr = twdoc.CreateAttribute("Field_Type")
                        fldattr.InnerText = "C"
                        fld.Attributes.SetNamedItem(fldattr)

                        fld = ccmasterNode.AppendChild(twdoc.CreateElement("SPROACKNOW"))
                        fld.InnerText = TitleWriteFullFile.CCMaster.SPROACKNOW
                        fldattr = twdoc.CreateAttribute("Field_Type")
                        fldattr.InnerText = "C"
                        fld.Attributes.SetNamedItem(fldattr)

                        fld = ccmasterNode.AppendChild(twdoc.CreateElement("LOANAMOUNT"))
                        ' LOANAMOUNT, SALESPRICE and TYPEESTATE default to "0" and are replaced
                        ' only when the nullable value is set. A missing amount is therefore
                        ' exported as 0 rather than as an empty element; a set value is turned
                        ' into text by implicit conversion.
                        fld.InnerText = "0"
                        If TitleWriteFullFile.CCMaster.LOANAMOUNT.HasValue Then
                            fld.InnerText = TitleWriteFullFile.CCMaster.LOANAMOUNT.Value
                        End If
                        fldattr = twdoc.CreateAttribute("Field_Type")
                        fldattr.InnerText = "N"
                        fld.Attributes.SetNamedItem(fldattr)

                        fld = ccmasterNode.AppendChild(twdoc.CreateElement("SALESPRICE"))
                        fld.InnerText = "0"
                        If TitleWriteFullFile.CCMaster.SALESPRICE.HasValue Then
                            fld.InnerText = TitleWriteFullFile.CCMaster.SALESPRICE.Value
                        End If
                        fldattr = twdoc.CreateAttribute("Field_Type")
                        fldattr.InnerText = "N"
                        fld.Attributes.SetNamedItem(fldattr)

                        fld = ccmasterNode.AppendChild(twdoc.CreateElement("LENDINSURE"))
                        fld.InnerText = TitleWriteFullFile.CCMaster.LENDINSURE
                        fldattr = twdoc.CreateAttribute("Field_Type")
                        fldattr.InnerText = "M"
                        fld.Attributes.SetNamedItem(fldattr)

                        fld = ccmasterNode.AppendChild(twdoc.CreateElement("LENDATTMNT"))
                        fld.InnerText = TitleWriteFullFile.CCMaster.LENDATTMNT
                        fldattr = twdoc.CreateAttribute("Field_Type")
                        fldattr.InnerText = "M"
                        fld.Attributes.SetNamedItem(fldattr)

                        fld = ccmasterNode.AppendChild(twdoc.CreateElement("TITLEVEST"))
                        fld.InnerText = TitleWriteFullFile.CCMaster.TITLEVEST
                        fldattr = twdoc.CreateAttribute("Field_Type")
                        fldattr.InnerText = "M"
                        fld.Attributes.SetNamedItem(fldattr)

                        fld = ccmasterNode.AppendChild(twdoc.CreateElement("TYPEESTATE"))
                        fld.InnerText = "0"
                        If TitleWriteFullFile.CCMaster.TYPEESTATE.HasValue Then
                            fld.InnerText = TitleWriteFullFile.CCMaster.TYPEESTATE.Value
                        End If
                        fldattr = twdoc.CreateAttribute("Field_Type")
                        fldattr.InnerText = "N"
                        fld.Attributes.SetNamedItem(fldattr)

                        fld = ccmasterNode.AppendChild(twdoc.CreateElement("LNDCEQLOAN"))
                        ' LNDCEQLOAN and OWNCEQSALE map a nullable flag to one letter: Nothing
                        ' gives "F", False gives "F", and only True gives "T".
                        fld.InnerText = "F"
                        If TitleWriteFullFile.CCMaster.LNDCEQLOAN.HasValue Then
                            If TitleWriteFullFile.CCMaster.LNDCEQLOAN.GetValueOrDefault Then
                                fld.InnerText = "T"
                            End If
                        End If
                        fldattr = twdoc.CreateAttribute("Field_Type")
                        fldattr.InnerText = "C"
                        fld.Attributes.SetNamedItem(fldattr)

                        fld = ccmasterNode.AppendChild(twdoc.CreateElement("OWNCEQSALE"))
                        fld.InnerText = "F"
                        If TitleWriteFullFile.CCMaster.OWNCEQSALE.HasValue Then
                            If TitleWriteFullFile.CCMaster.OWNCEQSALE.GetValueOrDefault Then
                                fld.InnerText = "T"
                            End If
                        End If
                        fldattr = twdoc.CreateAttribute("Field_Type")
                        fldattr.InnerText = "C"
                        fld.Attributes.SetNamedItem(fldattr)

                        fld = ccmasterNode.AppendChild(twdoc.CreateElement("LOANNO"))
                        fld.InnerText = TitleWriteFullFile.CCMaster.LOANNO
                        fldattr = twdoc.CreateAttribute("Field_Type")
                        fldattr.InnerText = "C"
                        fld.Attributes.SetNamedItem(fldattr)

                        fld = ccmasterNode.AppendChild(twdoc.CreateElement("LENDNAME"))
                        fld.InnerText = TitleWriteFullFile.CCMaster.LENDNAME
                        fldattr = twdoc.CreateAttribute("Field_Type")
                        fldattr.InnerText = "C"
                        fld.Attributes.SetNamedItem(fldattr)

                        ' BSINFO rows are split by BSFLAG: all "B" rows are written first, then
                        ' all "S" rows, each group in ascending BSORDER. Example: rows S/1, B/2,
                        ' B/1 come out as B/1, B/2, S/1. Rows with any other flag are not
                        ' exported.
                        Dim xmlBSInfo As List(Of ccLink.BSINFO) = (From b In TitleWriteFullFile.BSInfo
                                                                  Where b.BSFLAG = "B"
                                                                  Order By b.BSORDER Ascending
                                                                  Select b).ToList
                        If xmlBSInfo IsNot Nothing Then
                            For Each b In xmlBSInfo
                                ' Each BSINFO element is appended directly under CC_File, beside
                                ' CCMASTER rather than inside it, and repeats the trimmed file
                                ' number in BSFILENO.
                                Dim bsnod As XmlNode = fileNode.AppendChild(twdoc.CreateElement("BSINFO"))
                                fld = bsnod.AppendChild(twdoc.CreateElement("BSFILENO"))
                                fld.InnerText = Args(1).Trim
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "C"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = bsnod.AppendChild(twdoc.CreateElement("BSFLAG"))
                                fld.InnerText = b.BSFLAG
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "C"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = bsnod.AppendChild(twdoc.CreateElement("BSNAME"))
                                fld.InnerText = b.BSNAME
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "C"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = bsnod.AppendChild(twdoc.CreateElement("BSATTACH"))
                                fld.InnerText = b.BSATTACH
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "C"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = bsnod.AppendChild(twdoc.CreateElement("BSSSNTAXID"))
                                fld.InnerText = b.BSSSNTAXID
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "C"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = bsnod.AppendChild(twdoc.CreateElement("BSJOINING"))
                                fld.InnerText = b.BSJOINING
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "C"
                                fld.Attributes.SetNamedItem(fldattr)

                            Next
                        End If

                        ' This second group writes the same six fields for the "S" rows, so the
                        ' two loops must be kept in step whenever a field is added or changed.
                        Dim propertyBSInfo As List(Of ccLink.BSINFO) = (From b In TitleWriteFullFile.BSInfo
                                                                       Where b.BSFLAG = "S"
                                                                       Order By b.BSORDER Ascending
                                                                       Select b).ToList
                        If xmlBSInfo IsNot Nothing Then
                            For Each b In propertyBSInfo
                                Dim bsnod As XmlNode = fileNode.AppendChild(twdoc.CreateElement("BSINFO"))
                                fld = bsnod.AppendChild(twdoc.CreateElement("BSFILENO"))
                                fld.InnerText = Args(1).Trim
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "C"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = bsnod.AppendChild(twdoc.CreateElement("BSFLAG"))
                                fld.InnerText = b.BSFLAG
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "C"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = bsnod.AppendChild(twdoc.CreateElement("BSNAME"))
                                fld.InnerText = b.BSNAME
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "C"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = bsnod.AppendChild(twdoc.CreateElement("BSATTACH"))
                                fld.InnerText = b.BSATTACH
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "C"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = bsnod.AppendChild(twdoc.CreateElement("BSSSNTAXID"))
                                fld.InnerText = b.BSSSNTAXID
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "C"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = bsnod.AppendChild(twdoc.CreateElement("BSJOINING"))
                                fld.InnerText = b.BSJOINING
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "C"
                                fld.Attributes.SetNamedItem(fldattr)

                            Next
                        End If

                        ' ex starts at -1 and is raised at the top of each pass, so Property(ex)
                        ' addresses the same item as prp: index 0 on the first pass, 1 on the
                        ' second. This relies on Property being indexable in the order it
                        ' enumerates. An empty Property collection writes no PROPERTY element.
                        Dim ex As Integer = -1
                        For Each prp In TitleWriteFullFile.Property
                            If TitleWriteFullFile.Property.Count > 0 Then
                                ex += 1
                                ' One PROPERTY element per property is appended under CC_File
                                ' after all BSINFO elements, with PFILENO repeating the trimmed
                                ' file number.
                                Dim prpnod As XmlNode = fileNode.AppendChild(twdoc.CreateElement("PROPERTY"))
                                fld = prpnod.AppendChild(twdoc.CreateElement("PFILENO"))
                                fld.InnerText = Args(1).Trim
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "C"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = prpnod.AppendChild(twdoc.CreateElement("PROPIDENT"))
                                ' PROPIDENT and the four ASES amounts default to "0" when their
                                ' nullable value is missing, the same as the CCMASTER amounts. The
                                ' other property fields are copied as they are.
                                fld.InnerText = "0"
                                If TitleWriteFullFile.Property(ex).PROPIDENT.HasValue Then
                                    fld.InnerText = TitleWriteFullFile.Property(ex).PROPIDENT.Value
                                End If
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "N"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = prpnod.AppendChild(twdoc.CreateElement("PROPSTREET"))
                                fld.InnerText = TitleWriteFullFile.Property(ex).PROPSTREET
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "C"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = prpnod.AppendChild(twdoc.CreateElement("PROPCITY"))
                                fld.InnerText = TitleWriteFullFile.Property(ex).PROPCITY
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "C"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = prpnod.AppendChild(twdoc.CreateElement("PROPSTATE"))
                                fld.InnerText = TitleWriteFullFile.Property(ex).PROPSTATE
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "C"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = prpnod.AppendChild(twdoc.CreateElement("PROPZIP"))
                                fld.InnerText = TitleWriteFullFile.Property(ex).PROPZIP
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "C"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = prpnod.AppendChild(twdoc.CreateElement("PROPCOUNTY"))
                                fld.InnerText = TitleWriteFullFile.Property(ex).PROPCOUNTY
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "C"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = prpnod.AppendChild(twdoc.CreateElement("PROPTWNSHP"))
                                fld.InnerText = TitleWriteFullFile.Property(ex).PROPTWNSHP
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "C"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = prpnod.AppendChild(twdoc.CreateElement("TAXCATNM"))
                                fld.InnerText = TitleWriteFullFile.Property(ex).TAXCATNM
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "C"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = prpnod.AppendChild(twdoc.CreateElement("LANDLOT"))
                                fld.InnerText = TitleWriteFullFile.Property(ex).LANDLOT
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "C"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = prpnod.AppendChild(twdoc.CreateElement("DISTRICT"))
                                fld.InnerText = TitleWriteFullFile.Property(ex).DISTRICT
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "C"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = prpnod.AppendChild(twdoc.CreateElement("SECTION"))
                                fld.InnerText = TitleWriteFullFile.Property(ex).SECTION
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "C"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = prpnod.AppendChild(twdoc.CreateElement("BOOKNO"))
                                fld.InnerText = TitleWriteFullFile.Property(ex).BOOKNO
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "C"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = prpnod.AppendChild(twdoc.CreateElement("PAGENO"))
                                fld.InnerText = TitleWriteFullFile.Property(ex).PAGENO
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "C"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = prpnod.AppendChild(twdoc.CreateElement("LOTNO"))
                                fld.InnerText = TitleWriteFullFile.Property(ex).LOTNO
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "C"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = prpnod.AppendChild(twdoc.CreateElement("BLOCKNO"))
                                fld.InnerText = TitleWriteFullFile.Property(ex).BLOCKNO
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "C"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = prpnod.AppendChild(twdoc.CreateElement("UNITNO"))
                                fld.InnerText = TitleWriteFullFile.Property(ex).UNITNO
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "C"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = prpnod.AppendChild(twdoc.CreateElement("WEEKNO"))
                                fld.InnerText = TitleWriteFullFile.Property(ex).WEEKNO
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "C"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = prpnod.AppendChild(twdoc.CreateElement("SUBDCONDO"))
                                fld.InnerText = TitleWriteFullFile.Property(ex).SUBDCONDO
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "C"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = prpnod.AppendChild(twdoc.CreateElement("SHORTLEGAL"))
                                ' SHORTLEGAL, ASESTAXES and ASESINFO are the only property fields
                                ' tagged M instead of C.
                                fld.InnerText = TitleWriteFullFile.Property(ex).SHORTLEGAL
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "M"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = prpnod.AppendChild(twdoc.CreateElement("PROPTAXYR"))
                                fld.InnerText = TitleWriteFullFile.Property(ex).PROPTAXYR
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "C"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = prpnod.AppendChild(twdoc.CreateElement("CTYTAXBASE"))
                                fld.InnerText = TitleWriteFullFile.Property(ex).CTYTAXBASE
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "C"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = prpnod.AppendChild(twdoc.CreateElement("PARCELID"))
                                fld.InnerText = TitleWriteFullFile.Property(ex).PARCELID
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "C"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = prpnod.AppendChild(twdoc.CreateElement("ASESLAND"))
                                fld.InnerText = "0"
                                If TitleWriteFullFile.Property(ex).ASESLAND.HasValue Then
                                    fld.InnerText = TitleWriteFullFile.Property(ex).ASESLAND.Value
                                End If
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "N"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = prpnod.AppendChild(twdoc.CreateElement("ASESIMPROV"))
                                fld.InnerText = "0"
                                If TitleWriteFullFile.Property(ex).ASESIMPROV.HasValue Then
                                    fld.InnerText = TitleWriteFullFile.Property(ex).ASESIMPROV.Value
                                End If
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "N"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = prpnod.AppendChild(twdoc.CreateElement("ASESOTHER"))
                                fld.InnerText = "0"
                                If TitleWriteFullFile.Property(ex).ASESOTHER.HasValue Then
                                    fld.InnerText = TitleWriteFullFile.Property(ex).ASESOTHER.Value
                                End If
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "N"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = prpnod.AppendChild(twdoc.CreateElement("ASESTOTAL"))
                                fld.InnerText = "0"
                                If TitleWriteFullFile.Property(ex).ASESTOTAL.HasValue Then
                                    fld.InnerText = TitleWriteFullFile.Property(ex).ASESTOTAL.Value
                                End If
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "N"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = prpnod.AppendChild(twdoc.CreateElement("ASESTAXES"))
                                fld.InnerText = TitleWriteFullFile.Property(ex).ASESTAXES
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "M"
                                fld.Attributes.SetNamedItem(fldattr)

                                fld = prpnod.AppendChild(twdoc.CreateElement("ASESINFO"))
                                fld.InnerText = TitleWriteFullFile.Property(ex).ASESINFO
                                fldattr = twdoc.CreateAttribute("Field_Type")
                                fldattr.InnerText = "M"
                                fld.Attributes.SetNamedItem(fldattr)

                            End If
                        Next

                        ' The commitment block is written only when TiCommit exists, and then as a
                        ' single TICOMMITS element with its own FILENO.
                        If TitleWriteFullFile.TiCommit IsNot Nothing Then
                            Dim xlcmnod As XmlNode = fileNode.AppendChild(twdoc.CreateElement("TICOMMITS"))
                            fld = xlcmnod.AppendChild(twdoc.CreateElement("FILENO"))
                            fld.InnerText = Args(1).Trim
                            fldattr = twdoc.CreateAttribute("Field_Type")
                            fldattr.InnerText = "C"
                            fld.Attributes.SetNamedItem(fldattr)

                            fld = xlcmnod.AppendChild(twdoc.CreateElement("UWCODE"))
                            fld.InnerText = TitleWriteFullFile.TiCommit.UWCODE
                            fldattr = twdoc.CreateAttribute("Field_Type")
                            fldattr.InnerText = "C"
                            fld.Attributes.SetNamedItem(fldattr)

                            fld = xlcmnod.AppendChild(twdoc.CreateElement("UWSTATE"))
                            fld.InnerText = TitleWriteFullFile.TiCommit.UWSTATE
                            fldattr = twdoc.CreateAttribute("Field_Type")
                            fldattr.InnerText = "C"
                            fld.Attributes.SetNamedItem(fldattr)

                            fld = xlcmnod.AppendChild(twdoc.CreateElement("UWAREA"))
                            fld.InnerText = TitleWriteFullFile.TiCommit.UWAREA
                            fldattr = twdoc.CreateAttribute("Field_Type")
                            fldattr.InnerText = "C"
                            fld.Attributes.SetNamedItem(fldattr)

                            fld = xlcmnod.AppendChild(twdoc.CreateElement("COMMITNO"))
                            fld.InnerText = TitleWriteFullFile.TiCommit.COMMITNO
                            fldattr = twdoc.CreateAttribute("Field_Type")
                            fldattr.InnerText = "C"
                            fld.Attributes.SetNamedItem(fldattr)

                            fld = xlcmnod.AppendChild(twdoc.CreateElement("ISSUEDATE"))
                            ' A missing ISSUEDATE or EFFDATE still produces the element, with
                            ' empty text. A present date is written as MM/dd/yyyy with month and
                            ' day padded to two digits, so month 3, day 5 gives 03/05 followed by
                            ' the four-digit year.
                            If TitleWriteFullFile.TiCommit.ISSUEDATE.HasValue Then
                                fld.InnerText = TitleWriteFullFile.TiCommit.ISSUEDATE.Value.ToString("MM/dd/yyyy")
                            End If
                            fldattr = twdoc.CreateAttribute("Field_Type")
                            fldattr.InnerText = "D"
                            fld.Attributes.SetNamedItem(fldattr)

                            fld = xlcmnod.AppendChild(twdoc.CreateElement("ISSUETIME"))
                            ' ISSUETIME and EFFTIME are likewise left empty when missing, and
                            ' otherwise copied through implicit conversion and tagged N.
                            If TitleWriteFullFile.TiCommit.ISSUETIME.HasValue Then
                                fld.InnerText = TitleWriteFullFile.TiCommit.ISSUETIME.Value
                            End If
                            fldattr = twdoc.CreateAttribute("Field_Type")
                            fldattr.InnerText = "N"
                            fld.Attributes.SetNamedItem(fldattr)

                            fld = xlcmnod.AppendChild(twdoc.CreateElement("EFFDATE"))
                            If TitleWriteFullFile.TiCommit.EFFDATE.HasValue Then
                                fld.InnerText = TitleWriteFullFile.TiCommit.EFFDATE.Value.ToString("MM/dd/yyyy")
                            End If
                            fldattr = twdoc.CreateAttribute("Field_Type")
                            fldattr.InnerText = "D"
                            fld.Attributes.SetNamedItem(fldattr)

                            fld = xlcmnod.AppendChild(twdoc.CreateElement("EFFTIME"))
                            If TitleWriteFullFile.TiCommit.EFFTIME.HasValue Then
                                fld.InnerText = TitleWriteFullFile.TiCommit.EFFTIME.Value
                            End If
                            fldattr = twdoc.CreateAttribute("Field_Type")
                            fldattr.InnerText = "N"
                            fld.Attributes.SetNamedItem(fldattr)

                            fld = xlcmnod.AppendChild(twdoc.CreateElement("STATUS"))
                            fld.InnerText = TitleWriteFullFile.TiCommit.STATUS
                            fldattr = twdoc.CreateAttribute("Field_Type")
                            fldattr.InnerText = "C"
                            fld.Attributes.SetNamedItem(fldattr)

                        End If

                        ' TIOWNERS and TILENDERS each carry only FILENO and ESTATETYP, and each is
                        ' appended only when its source object exists, owner before lender.
                        If TitleWriteFullFile.TiOwner IsNot Nothing Then
                            Dim xlcmnod As XmlNode = fileNode.AppendChild(twdoc.CreateElement("TIOWNERS"))
                            fld = xlcmnod.AppendChild(twdoc.CreateElement("FILENO"))
                            fld.InnerText = Args(1).Trim
                            fldattr = twdoc.CreateAttribute("Field_Type")
                            fldattr.InnerText = "C"
                            fld.Attributes.SetNamedItem(fldattr)

                            fld = xlcmnod.AppendChild(twdoc.CreateElement("ESTATETYP"))
                            fld.InnerText = TitleWriteFullFile.TiOwner.ESTATETYP
                            fldattr = twdoc.CreateAttribute("Field_Type")
                            fldattr.InnerText = "C"
                            fld.Attributes.SetNamedItem(fldattr)

                        End If
                        If TitleWriteFullFile.TiLender IsNot Nothing Then
                            Dim xlcmnod As XmlNode = fileNode.AppendChild(twdoc.CreateElement("TILENDERS"))
                            fld = xlcmnod.AppendChild(twdoc.CreateElement("FILENO"))
                            fld.InnerText = Args(1).Trim
                            fldattr = twdoc.CreateAttribute("Field_Type")
                            fldattr.InnerText = "C"
                            fld.Attributes.SetNamedItem(fldattr)

                            fld = xlcmnod.AppendChild(twdoc.CreateElement("ESTATETYP"))
                            fld.InnerText = TitleWriteFullFile.TiLender.ESTATETYP
                            fldattr = twdoc.CreateAttribute("Field_Type")
                            fldattr.InnerText = "C"
                            fld.Attributes.SetNamedItem(fldattr)

                        End If
                        ' Args(2) is joined without a separator, so it must end with a backslash.
                        ' Example: "C:\Data\" and file "24-100" give "C:\Data\ARCHIVE
                        ' DOCUMENTS\24-100\24-100.xml". Both the folder name and the file name go
                        ' through ValidFileName.
                        Dim twDir As String = Args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(Args(1).Trim)
                        Dim twDocName As String = twDir & "\" & HelperFunctions.ValidFileName(Args(1).Trim) & ".xml"
                        ' CreateDirectory also builds any missing parent folders. If it throws,
                        ' the exception goes to the outer catch and the order is not sent.
                        If Not System.IO.Directory.Exists(twDir) Then
                            IO.Directory.CreateDirectory(twDir)
                        End If
                        ' The save happens only when the folder exists. A file with the same name
                        ' from an earlier submit is deleted first, so the new export replaces it.
                        If System.IO.Directory.Exists(twDir) Then
                            If IO.File.Exists(twDocName) Then
                                IO.File.Delete(twDocName)
                            End If
                            twdoc.Save(twDocName)
                            ' In cloud mode the export is uploaded through a modal dialog. The
                            ' local copy is then deleted, so the archive folder keeps it only when
                            ' documents are not in the cloud or the upload failed.
                            If DocsInCloud Then
                                Using uploadForm As New RadForm1()
                                    ' The dialog receives the credentials, the export's full path
                                    ' and bare name, CcMasterId, ClientId and the numeric order
                                    ' ID. ShowDialog blocks until the dialog closes.
                                    uploadForm.creds = Creds
                                    uploadForm.uploadDocumentFullName = twDocName
                                    uploadForm.uploadDocumentName = Args(1).Trim & ".xml"
                                    uploadForm.ccMasterId = CcMasterId
                                    uploadForm.clientId = ClientId
                                    ' This branch always sets TitleWriteOrderId before reaching
                                    ' here, so CLng never sees the empty starting value.
                                    uploadForm.orderId = CLng(TitleWriteOrderId)
                                    uploadForm.ShowDialog()
                                    ' This runs after the dialog closes, only when the upload
                                    ' recorded the document.
                                    If uploadForm.documentIDCreated > 0 Then IO.File.Delete(twDocName)
                                End Using
                                Using savedLibraryDoc As New ccLink.TelteNexClient
                                    ' After the dialog closes, the export is looked up by its bare
                                    ' name together with ClientId and CcMasterId, whether or not
                                    ' the dialog reported a new ID. When a record is found, its
                                    ' DocumentID becomes the first entry in docstorageList.
                                    Dim didx As ccLink.tblDocument = savedLibraryDoc.GetDocumentByDocName(Args(1).Trim & ".xml", ClientId, CcMasterId)
                                    If didx IsNot Nothing Then
                                        docstorageList.Add(didx.DocumentID)
                                    End If
                                End Using
                            End If
                        End If
                    End If
                End If

                ' clientNo and fileNo come from Args, emailID from Creds.userName, and partnerName
                ' from Partner. highPriority starts False and is raised only by the check below.
                Dim createRequest As New XchangeCreateRequest With {
                    .clientNo = Args(0),
                    .fileNo = Args(1).Trim,
                    .emailID = Creds.userName,
                    .partnerName = Partner,
                    .orderTypeID = Me.uxOrderTypesDropDown.SelectedValue,
                    .highPriority = False
                }
                ' highPriority becomes True only for the Checked state, so an Indeterminate check
                ' box sends False.
                If Me.uxHighPriority.CheckState = Windows.Forms.CheckState.Checked Then
                    createRequest.highPriority = True
                End If
                createRequest.Notes = Me.uxInstructionsTextBox.Text.Trim
                ' ToShortDateString uses the current culture's short date pattern, so the text the
                ' service receives depends on the machine's regional settings.
                createRequest.dateNeededBy = Me.uxNeedByDatePicker.Value.ToShortDateString
                ' This is empty for partners other than TitleWrite, or when the TitleWrite file
                ' lookup returned Nothing.
                createRequest.TitleWriteOrderId = TitleWriteOrderId
                createRequest.additionalNotificationEmail = Me.uxAdditionalEmail.Text.Trim


                ' Cell 0 marks the row for attaching, cell 2 is passed to UploadDocument, and cell
                ' 3 holds a storage ID from an earlier upload, with 0 meaning none. Each processed
                ' row is unchecked, so a later submit does not attach it again unless it is
                ' rechecked.
                For Each rwInfo As Telerik.WinControls.UI.GridViewRowInfo In Me.uxAttachDocumentsGridView.Rows
                    'get selected documents for attachment 
                    If rwInfo.Cells(0).Value <> 0 Then 'this document is checked to be attached
                        Dim docId As Long = 0
                        ' In cloud mode a row whose cell 3 already holds an ID reuses it without
                        ' uploading. For example, a row with 42 in cell 3 adds 42 to the list,
                        ' while a row with 0 is uploaded and the new ID is written back into cell
                        ' 3.
                        If DocsInCloud Then
                            If rwInfo.Cells(3).Value = 0 Then
                                docId = UploadDocument(rwInfo.Cells(2).Value)
                                docstorageList.Add(docId)
                                rwInfo.Cells(3).Value = docId
                                rwInfo.Cells(0).Value = 0
                            Else
                                docId = rwInfo.Cells(3).Value
                                docstorageList.Add(docId)
                                rwInfo.Cells(0).Value = 0
                            End If
                        Else
                            'need to be in cloud  
                            docId = UploadDocument(rwInfo.Cells(2).Value)
                            ' Outside cloud mode the row is uploaded on every submit, even when
                            ' cell 3 already holds an ID, and that cell is overwritten with the
                            ' new ID.
                            docstorageList.Add(docId)
                            rwInfo.Cells(3).Value = docId
                            rwInfo.Cells(0).Value = 0
                        End If
                    End If
                Next

                ' This is assigned after the loop, so the list holds the export ID, if any,
                ' followed by every attachment ID.
                createRequest.documentStorageIDs = docstorageList

                ' MaxJsonLength is raised to Int32.MaxValue because the serializer's default limit
                ' is far smaller, and a larger payload would make Serialize throw.
                Dim js As New JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}

                Dim jStr As String = js.Serialize(createRequest)
                ' ContentLength must be the UTF-8 byte count, not the string length: a note
                ' containing "é" counts one character but two bytes. It has to be set before
                ' GetRequestStream, after which headers can no longer change.
                Dim jsonBytes() As Byte = Encoding.UTF8.GetBytes(jStr)
                Req.ContentLength = jsonBytes.Length

                ' Writing the body and closing the stream completes the send. GetResponse below
                ' then waits for the reply under the same 60-second timeout.
                Using dStream As Stream = Req.GetRequestStream
                    dStream.Write(jsonBytes, 0, jsonBytes.Length)
                End Using

                Dim xRes As New Response

                ' A non-success HTTP status makes GetResponse throw a WebException, which goes to
                ' the outer catch with "**ERROR**". Only a reply with a success status reaches the
                ' JSON parse, whose success flag decides the branch below.
                Using xResp As StreamReader = New StreamReader(Req.GetResponse.GetResponseStream)
                    Dim responseString As String = xResp.ReadToEnd
                    xRes = js.Deserialize(Of Response)(responseString)
                End Using

                ' A reply with success = False is a rejection by the service: ErrorDesc becomes
                ' "**Error**", the service's ErrorMessage is shown, and no required item is added.
                If xRes.success = False Then
                    ErrorDesc = "**Error**"
                    MessageBox.Show("Could Not submit order." & vbCrLf & xRes.ErrorMessage)
                Else
                    ' The required item is logged only after the service accepted the order. Any
                    ' exception in this block is shown to the user, but the submit still counts as a
                    ' success.
                    Try
                        'create the dal 
                        Dim dal As New CritItemsDAL(Args(2), DbEngine)
                        ' Initialize_Field_Values supplies a record with starting values. Only the
                        ' type, partner, dates, notes and the service's orderId are overwritten
                        ' before the record is saved under the trimmed file number.
                        Dim rec As ccLink.CRITITEM = dal.Initialize_Field_Values
                        rec.TYPE = "Title Search - " & Partner
                        rec.NAMEADDRX = Partner
                        ' ORDERDATE is today's date as MM/dd/yyyy, while CRITDATE copies the
                        ' need-by picker's display text, the same text used for DUEDATE in the
                        ' export.
                        rec.ORDERDATE = Format(Now, "MM/dd/yyyy")
                        rec.CRITDATE = Me.uxNeedByDatePicker.Text
                        rec.NOTES = Me.uxInstructionsTextBox.Text.Trim
                        rec.OrderID = xRes.orderId
                        Dim recResponse As Integer = dal.AddRecord(rec, Args(1).Trim)
                        ' AddRecord's Integer result is tested as a Boolean: 0 means success, and
                        ' any nonzero value is shown to the user as an error code.
                        If recResponse Then
                            MessageBox.Show("Error: " & recResponse.ToString & " adding record to required items.")
                        End If
                    Catch ex As Exception
                        MessageBox.Show("Could not add record to required items." & vbCrLf & ex.Message)
                    End Try
                End If


            Catch ex As Exception
                ' Any exception from the TitleWrite lookup, export, uploads, request or response
                ' parse lands here. Steps already done, such as a saved export or uploaded
                ' attachments with their grid rows unchecked, are not undone.
                MessageBox.Show("Could not submit order." & vbCrLf & ex.Message)
                ErrorDesc = "**ERROR**"
            End Try

            ' Runs after both success and failure, so a failed submit also clears the priority,
            ' instructions and extra e-mail inputs, and the user must re-enter them. The order
            ' type and need-by date are not reset here, and GetTitleSearchOrders is called
            ' whatever the outcome, still under the wait cursor.
            Me.uxHighPriority.CheckState = Windows.Forms.CheckState.Unchecked
            Me.uxInstructionsTextBox.Text = String.Empty
            Me.uxAdditionalEmail.Text = String.Empty

            GetTitleSearchOrders()

        End Using

    End Sub

End Class
