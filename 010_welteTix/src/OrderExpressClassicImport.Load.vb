' Reads one XML order export into in-memory records and shows part of them on this form, all
' inside the Load handler. The chosen file is parsed twice: first inside the dialog block only to
' prove it is well-formed and has the expected path, then again from the saved path for the real
' walk. Each child of CC_File is routed by its upper-cased name either into one of four single
' shared records or into a new record appended to the buyers, sellers, props, parcels or deeds
' list, and nothing in this handler clears those lists first. Parcels and deeds link to their
' property only by a number taken from props.Count, so the order of the steps inside a PROPERTY
' branch matters. When the walk ends, a selection of ccMaster fields, the first property and the
' buyer and seller names are written to the screen controls.
Imports System.Net.WebRequestMethods
Imports welteTix.ccLink
Imports EASendMail
Imports MailBee.ImapMail
Imports MailBee.Mime
Imports Newtonsoft.Json
Imports SKCLNET
Imports Telerik.WinControls.UI
Imports TXTextControl

Partial Public Class OrderExpressClassicImport
    Inherits RadForm

    ''' <summary>
    ''' Asks for an export file, checks that it has the expected root path, then fills the
    ''' form-level records (ccMaster, tiCommits, tiOwners, tiLenders) and lists (buyers, sellers,
    ''' props, parcels, deeds) from CC_Export/CC_File. Last, it copies a summary onto the screen
    ''' controls. If the user cancels or the file is rejected, the form closes before any of that
    ''' runs.
    ''' </summary>
    Private Sub OrderExpressClassicImport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The path is copied out here because fileDlg is disposed at End Using, and the second
        ' parse runs after that. It is left empty only on the paths that close the form and exit
        ' the handler.
        Dim selectedFile As String = String.Empty
        ' The dialog and the validation document live only inside this block, so both are gone
        ' before the wait cursor and the full parse start.
        Using fileDlg = New OpenFileDialog()
            ' Ensure existing file
            fileDlg.AddExtension = True
            ' With both checks on, the dialog itself refuses a name that does not exist, so
            ' ShowDialog returns OK only for a file that exists when the user confirms.
            fileDlg.CheckFileExists = True
            fileDlg.CheckPathExists = True
            fileDlg.Title = "Select Import File"
            ' The filter only narrows what the dialog lists. Whether a file is accepted is decided
            ' by the two XML checks below.
            fileDlg.Filter = "xml files (*.xml)|*.xml"
            fileDlg.FilterIndex = 0
            ' With a single selection, FileName holds the one chosen path, and that path is used
            ' by both loads.
            fileDlg.Multiselect = False


            ' Cancel closes the form and returns before any parsing or control setup.
            If fileDlg.ShowDialog() <> DialogResult.OK Then
                Me.Close()
                Exit Sub
            End If

            ' crd is used only to check that the file parses and has the expected nodes. The data
            ' walk later uses a separate XmlDocument loaded again from the same path.
            Dim crd As New Xml.XmlDocument()
            ' A file that is not well-formed XML throws here. It is reported as invalid and the
            ' form closes.
            Try
                ' Only XmlException is caught around this load. Any other exception raised by this
                ' call is not handled by this block.
                crd.Load(fileDlg.FileName)
            Catch ex As Xml.XmlException
                ' The missing-node check below shows the same text, so a malformed file and a file
                ' with the wrong structure look the same to the user.
                MessageBox.Show("Invalid xml file.")
                Me.Close()
                Exit Sub
            End Try

            ' XPath names are case-sensitive. So this check needs exactly
            ' CC_Export/CC_File/CCMASTER even though the child switches below ignore case. Only
            ' the presence of the node is checked, not its content.
            If crd.SelectSingleNode("CC_Export/CC_File/CCMASTER") Is Nothing Then
                MessageBox.Show("Invalid xml file.")
                Me.Close()
                Exit Sub
            End If
            ' This line is reached only after both checks have passed, so later code sees a path
            ' that held well-formed XML with a CCMASTER node at the time of the check.
            selectedFile = fileDlg.FileName
        End Using

        ' The title is set only once a file has been accepted. The interpolated string has no
        ' placeholders, so it is a fixed text.
        Me.Text = $"Services Gateway - Order Express Accept Order"

        ' Load file
        Using wc As New WaitCursor()
            ' Any conversion error below ends the parse at that element and skips the control
            ' mapping. Values already assigned stay set, and the screen controls keep their
            ' designer values.
            Try

                ' This second document is the one walked below. Because it is inside the Try, a
                ' failure to reload the file now shows the exception message, not the invalid-file
                ' text, and the form stays open.
                Dim xndoc As Xml.XmlDocument = New Xml.XmlDocument()
                ' If the file changed or vanished since the check, the error goes to the general
                ' Catch at the end and only its message is shown.
                xndoc.Load(selectedFile)

                ' Locate order node
                Dim fileNode As Xml.XmlNode = xndoc.SelectSingleNode("CC_Export/CC_File")

                ' Without CC_File every list stays empty and every record keeps its defaults. The
                ' mapping below still runs on those values.
                If (Not fileNode Is Nothing) Then

                    ' Parse all child nodes
                    For Each ccm As Xml.XmlNode In fileNode.ChildNodes

                        ' Names are compared upper-cased, so the case of element names does not
                        ' matter below this level, and unknown elements are skipped. CCMASTER,
                        ' TICOMMITS, TIOWNERS and TILENDERS each write into one shared object. If
                        ' a node repeats, it overwrites field by field and the later value wins.
                        Select Case ccm.Name.ToUpper()
                            ' CCMASTER nodes
                            Case "CCMASTER"
                                ' ChildNodes also yields comment and text nodes. Their names, such
                                ' as #comment and #text, match no Case and are skipped, so each
                                ' real child element sets at most one field.
                                For Each fld As Xml.XmlNode In ccm.ChildNodes
                                    Select Case fld.Name.ToUpper()
                                        ' The element is FILENO but the field filled is
                                        ' AGNTFILENO, which the mapping below puts into
                                        ' uxAgentFileNo. For example, ab-12 in the file is stored
                                        ' and shown as AB-12.
                                        Case "FILENO"
                                            ' Only the file number is upper-cased; every other
                                            ' text field is stored exactly as it appears.
                                            ccMaster.AGNTFILENO = fld.InnerText.ToUpper()
                                        ' BNAMES and the other combined name fields are kept only
                                        ' on ccMaster. The buyer and seller lists on screen are
                                        ' built from BSINFO records, not from these strings.
                                        Case "BNAMES"
                                            ccMaster.BNAMES = fld.InnerText
                                        Case "BNAMESAKA"
                                            ccMaster.BNAMESAKA = fld.InnerText
                                        Case "BNAMESJOIN"
                                            ccMaster.BNAMESJOIN = fld.InnerText
                                        Case "BPROACKNOW"
                                            ccMaster.BPROACKNOW = fld.InnerText
                                        Case "SNAMES"
                                            ccMaster.SNAMES = fld.InnerText
                                        Case "SNAMESAKA"
                                            ccMaster.SNAMESAKA = fld.InnerText
                                        Case "SNAMESJOIN"
                                            ccMaster.SNAMESJOIN = fld.InnerText
                                        Case "SPROACKNOW"
                                            ccMaster.SPROACKNOW = fld.InnerText
                                        Case "LOANAMOUNT"
                                            ' This is reset to 0 first, so an empty element gives
                                            ' 0. When the element is absent the value is left
                                            ' alone.
                                            ccMaster.LOANAMOUNT = 0
                                            ' The test is against the exact empty string, so text
                                            ' that holds only spaces is still passed to the
                                            ' conversion.
                                            If (fld.InnerText <> String.Empty) Then
                                                ' The text converts to Integer through a numeric
                                                ' parse with rounding, so "250000.75" becomes
                                                ' 250001. Text that is not numeric, or above
                                                ' 2,147,483,647, throws and stops the parse.
                                                ccMaster.LOANAMOUNT = CType(fld.InnerText, Integer)
                                            End If

                                        ' SALESPRICE is a Decimal, so unlike LOANAMOUNT it keeps
                                        ' its cents: 185000.50 stays 185000.50 and is not rounded
                                        ' to a whole number.
                                        Case "SALESPRICE"
                                            ' This is reset to 0 first, so an empty element reads
                                            ' as zero. Non-empty text converts to Decimal by the
                                            ' current culture's number format.
                                            ccMaster.SALESPRICE = 0D
                                            If (fld.InnerText <> String.Empty) Then
                                                ccMaster.SALESPRICE = CType(fld.InnerText, Decimal)
                                            End If

                                        ' LENDINSURE, LENDATTMNT and TITLEVEST are plain text
                                        ' copies with no conversion, and none of them is written
                                        ' to a control on this form.
                                        Case "LENDINSURE"
                                            ccMaster.LENDINSURE = fld.InnerText
                                        Case "LENDATTMNT"
                                            ccMaster.LENDATTMNT = fld.InnerText
                                        Case "TITLEVEST"
                                            ccMaster.TITLEVEST = fld.InnerText
                                        Case "TYPEESTATE"
                                            ' There is no reset here, so an empty element leaves
                                            ' the field as it was. Text that is not numeric
                                            ' throws.
                                            If (fld.InnerText <> String.Empty) Then
                                                ' TYPEESTATE goes through the same rounding Integer
                                                ' conversion as LOANAMOUNT, so 2.5 becomes 2 and 3.5
                                                ' becomes 4. It is stored only and is not shown
                                                ' here.
                                                ccMaster.TYPEESTATE = CType(fld.InnerText, Integer)
                                            End If

                                        Case "LNDCEQLOAN"
                                            ' Because False is assigned before the test, a second
                                            ' LNDCEQLOAN element in a later CCMASTER can turn an
                                            ' earlier True back to False.
                                            ccMaster.LNDCEQLOAN = False
                                            ' Only the exact text "T" counts as true; "t", "Y",
                                            ' "true" and empty all give False. Because False is
                                            ' always assigned, an element that is present always
                                            ' gives the field a value.
                                            If (fld.InnerText = "T") Then
                                                ccMaster.LNDCEQLOAN = True
                                            End If

                                        ' OWNCEQSALE uses the same reset-then-exact-T rule as
                                        ' LNDCEQLOAN. Neither flag is shown on this form.
                                        Case "OWNCEQSALE"
                                            ccMaster.OWNCEQSALE = False
                                            If (fld.InnerText = "T") Then
                                                ccMaster.OWNCEQSALE = True
                                            End If

                                        ' LOANNO is copied as text and later goes straight into
                                        ' uxLoanNumber, so an empty element gives an empty box.
                                        Case "LOANNO"
                                            ccMaster.LOANNO = fld.InnerText
                                        Case "LENDNAME"
                                            ccMaster.LENDNAME = fld.InnerText
                                        Case "CLOSETYPE"
                                            ' An empty element leaves CLOSETYPE as it was. If it
                                            ' was never set, HasValue stays False and the loan
                                            ' type below is not filled.
                                            If (fld.InnerText <> String.Empty) Then
                                                ' The Integer conversion rounds, so a file value of
                                                ' 2.4 becomes 2 and shows as Conventional in the
                                                ' loan type mapping below.
                                                ccMaster.CLOSETYPE = CType(fld.InnerText, Integer)
                                            End If

                                        Case "REFINANCE"
                                            ' If the element is present but empty, this still
                                            ' gives a False value. The refinance box below is then
                                            ' set to unchecked instead of being left alone.
                                            ccMaster.REFINANCE = False
                                            If (fld.InnerText = "T") Then
                                                ccMaster.REFINANCE = True
                                            End If

                                        ' LENDCONTCT is shown in uxLenderContact and, like
                                        ' LENDNAME, is copied to its box without any check.
                                        Case "LENDCONTCT"
                                            ccMaster.LENDCONTCT = fld.InnerText
                                        ' The first realty pair (REALTYCO1, REALTYAGT1) fills the
                                        ' listing broker and agent boxes, and the second pair
                                        ' (REALTYCO2, REALTYAGT2) fills the selling broker and
                                        ' agent boxes.
                                        Case "REALTYCO1"
                                            ccMaster.REALTYCO1 = fld.InnerText
                                        Case "REALTYAGT1"
                                            ccMaster.REALTYAGT1 = fld.InnerText
                                        Case "REALTYCO2"
                                            ccMaster.REALTYCO2 = fld.InnerText
                                        Case "REALTYAGT2"
                                            ccMaster.REALTYAGT2 = fld.InnerText
                                        Case "TOTCOMAMT"
                                            ' The commission total is zeroed first, so an empty
                                            ' element gives 0.
                                            ccMaster.TOTCOMAMT = 0D
                                            If (fld.InnerText <> String.Empty) Then
                                                ' TOTCOMAMT is kept as a Decimal and is not shown on
                                                ' this form.
                                                ccMaster.TOTCOMAMT = CType(fld.InnerText, Decimal)
                                            End If

                                        ' ORDEREDBY is stored only. The order type box reads
                                        ' ccMaster.ORDERTYPE, which no Case in this walk sets.
                                        Case "ORDEREDBY"
                                            ccMaster.ORDEREDBY = fld.InnerText
                                        ' There is no reset here, so an empty DUEBACKDAT in a
                                        ' later CCMASTER node keeps the date set by an earlier
                                        ' one.
                                        Case "DUEBACKDAT"
                                            If (fld.InnerText <> String.Empty) Then
                                                ' Date text is read by the current culture's date
                                                ' order. The same month/day string can give
                                                ' different dates on machines with different
                                                ' regional settings. An empty element leaves the
                                                ' date unset.
                                                ccMaster.DUEBACKDAT = CType(fld.InnerText, Date)
                                            End If

                                    End Select
                                Next

                            ' Each BSINFO node makes a new record. Fields the node does not
                            ' contain stay at the record's defaults.
                            Case "BSINFO"
                                ' Build out the buyers and sellers list
                                Dim bs As New BSINFO()

                                ' Each child sets one field of bs. A child element repeated inside
                                ' one BSINFO overwrites the value from its earlier copy.
                                For Each bsfld As Xml.XmlNode In ccm.ChildNodes
                                    Select Case bsfld.Name.ToUpper()
                                        ' The flag text is stored untrimmed, so a value such as "
                                        ' B" with a leading space also fails the exact match below
                                        ' and the record is dropped.
                                        Case "BSFLAG"
                                            bs.BSFLAG = bsfld.InnerText
                                        Case "BSORDER"
                                            If (bsfld.InnerText <> String.Empty) Then
                                                ' The number is still converted even though B and S
                                                ' records have it replaced below. Text that is not
                                                ' numeric throws here and stops the whole parse.
                                                bs.BSORDER = CType(bsfld.InnerText, Integer)
                                            End If

                                        ' BSFIRST, BSMIDDLE and BSLASTNAME are kept apart from
                                        ' BSNAME. Only BSNAME is shown in the lists below, and it
                                        ' is not built from these parts.
                                        Case "BSFIRST"
                                            bs.BSFIRST = bsfld.InnerText
                                        Case "BSMIDDLE"
                                            bs.BSMIDDLE = bsfld.InnerText
                                        Case "BSLASTNAME"
                                            bs.BSLASTNAME = bsfld.InnerText
                                        Case "BSTYPE"
                                            bs.BSTYPE = bsfld.InnerText
                                        Case "BSPREFIX"
                                            bs.BSPREFIX = bsfld.InnerText
                                        Case "BSNAME"
                                            bs.BSNAME = bsfld.InnerText
                                        Case "BSATTACH"
                                            bs.BSATTACH = bsfld.InnerText
                                        ' The tax identifier is kept as text, so leading zeros and
                                        ' separators in it are kept as written.
                                        Case "BSSSNTAXID"
                                            bs.BSSSNTAXID = bsfld.InnerText
                                        Case "BSVETERAN"
                                            bs.BSVETERAN = False
                                            ' Like the other flags, only an exact "T" marks a
                                            ' veteran.
                                            If (bsfld.InnerText = "T") Then
                                                bs.BSVETERAN = True
                                            End If

                                        Case "BSJOINING"
                                            bs.BSJOINING = bsfld.InnerText
                                        ' The address parts are copied one field each, as text,
                                        ' with no joining, trimming or checks.
                                        Case "BSSTREET"
                                            bs.BSSTREET = bsfld.InnerText
                                        Case "BSCITY"
                                            bs.BSCITY = bsfld.InnerText
                                        Case "BSSTATE"
                                            bs.BSSTATE = bsfld.InnerText
                                        Case "BSZIP"
                                            bs.BSZIP = bsfld.InnerText
                                        Case "BSSUFFIX"
                                            bs.BSSUFFIX = bsfld.InnerText
                                        ' Up to three e-mail addresses and three phones are kept,
                                        ' each phone with its own extension and type text. All are
                                        ' copied exactly as found.
                                        Case "BSEMAIL1"
                                            bs.BSEMAIL1 = bsfld.InnerText
                                        Case "BSEMAIL2"
                                            bs.BSEMAIL2 = bsfld.InnerText
                                        Case "BSEMAIL3"
                                            bs.BSEMAIL3 = bsfld.InnerText
                                        Case "BSPHONE1"
                                            bs.BSPHONE1 = bsfld.InnerText
                                        Case "BSPHONE2"
                                            bs.BSPHONE2 = bsfld.InnerText
                                        Case "BSPHONE3"
                                            bs.BSPHONE3 = bsfld.InnerText
                                        Case "BSPHONE1EX"
                                            bs.BSPHONE1EX = bsfld.InnerText
                                        Case "BSPHONE2EX"
                                            bs.BSPHONE2EX = bsfld.InnerText
                                        Case "BSPHONE3EX"
                                            bs.BSPHONE3EX = bsfld.InnerText
                                        Case "BSPHONE1TY"
                                            bs.BSPHONE1TY = bsfld.InnerText
                                        Case "BSPHONE2TY"
                                            bs.BSPHONE2TY = bsfld.InnerText
                                        Case "BSPHONE3TY"
                                            bs.BSPHONE3TY = bsfld.InnerText
                                        Case "BSFOREIGN"
                                            ' There is no reset to 0 here, so an empty BSFOREIGN
                                            ' leaves the value a new BSINFO starts with.
                                            If (bsfld.InnerText <> String.Empty) Then
                                                ' This converts to Decimal, unlike the Integer and
                                                ' text fields around it.
                                                bs.BSFOREIGN = CType(bsfld.InnerText, Decimal)
                                            End If

                                        Case "BSSIGNHUD"
                                            bs.BSSIGNHUD = bsfld.InnerText
                                        ' BSGUID is copied as text and is not parsed, so any
                                        ' format in the file is accepted unchanged.
                                        Case "BSGUID"
                                            bs.BSGUID = bsfld.InnerText
                                    End Select

                                Next ' bsnode children

                                ' The list position replaces any BSORDER read from the file, so
                                ' order follows the document within each flag. For the flags B, S,
                                ' B, the buyers get 1 and 2 and the seller gets 1. A flag other
                                ' than exactly "B" or "S" drops the record, and that includes
                                ' lower case and empty.
                                Select Case bs.BSFLAG
                                    Case "B"
                                        ' Count is read before Add, so the first buyer gets 1 and
                                        ' the numbers within buyers run 1, 2, 3 with no gaps.
                                        bs.BSORDER = buyers.Count + 1
                                        buyers.Add(bs)
                                    Case "S"
                                        ' Sellers are numbered on their own, so one buyer and one
                                        ' seller can both have BSORDER 1.
                                        bs.BSORDER = sellers.Count + 1
                                        sellers.Add(bs)
                                End Select

                            ' Each PROPERTY node makes a new record. Its PARCEL and DEEDS children
                            ' go into the shared parcels and deeds lists, which cover every
                            ' property, not into the record itself.
                            Case "PROPERTY"
                                ' New property node - add to list.
                                ' Build out the property list

                                Dim rec As New [PROPERTY]()
                                ' Every PARCEL and DEEDS child of one PROPERTY sees the same
                                ' props.Count, so all of that property's parcels and deeds get the
                                ' same number, whatever order the children come in.
                                For Each pr As Xml.XmlNode In ccm.ChildNodes
                                    Select Case pr.Name.ToUpper()
                                        Case "PROPIDENT"
                                            ' The identifier is the property's position, not the
                                            ' element's text. The record is added to props only
                                            ' after its children are read, so the third PROPERTY
                                            ' node gets 3. The element has to be present for this
                                            ' to run; if it is missing, PROPIDENT keeps whatever a
                                            ' new record starts with.
                                            rec.PROPIDENT = props.Count + 1
                                        ' The street, city, state and zip of the first property
                                        ' are shown on the form. For later properties they are
                                        ' only stored.
                                        Case "PROPSTREET"
                                            rec.PROPSTREET = pr.InnerText
                                        Case "PROPCITY"
                                            rec.PROPCITY = pr.InnerText
                                        Case "PROPSTATE"
                                            rec.PROPSTATE = pr.InnerText
                                        Case "PROPZIP"
                                            rec.PROPZIP = pr.InnerText
                                        Case "PROPCOUNTY"
                                            rec.PROPCOUNTY = pr.InnerText
                                        Case "PROPTWNSHP"
                                            rec.PROPTWNSHP = pr.InnerText
                                        Case "TAXCATNM"
                                            rec.TAXCATNM = pr.InnerText
                                        Case "LANDLOT"
                                            rec.LANDLOT = pr.InnerText
                                        Case "DISTRICT"
                                            rec.DISTRICT = pr.InnerText
                                        Case "SECTION"
                                            rec.SECTION = pr.InnerText
                                        ' BOOKNO and PAGENO are stored as text, so a value such as
                                        ' 12A keeps its letter.
                                        Case "BOOKNO"
                                            rec.BOOKNO = pr.InnerText
                                        Case "PAGENO"
                                            rec.PAGENO = pr.InnerText
                                        Case "LOTNO"
                                            rec.LOTNO = pr.InnerText
                                        Case "BLOCKNO"
                                            rec.BLOCKNO = pr.InnerText
                                        Case "UNITNO"
                                            rec.UNITNO = pr.InnerText
                                        Case "WEEKNO"
                                            rec.WEEKNO = pr.InnerText
                                        Case "SUBDCONDO"
                                            rec.SUBDCONDO = pr.InnerText
                                        ' SHORTLEGAL and PARCELID of the first property are also
                                        ' shown below, next to its address.
                                        Case "SHORTLEGAL"
                                            rec.SHORTLEGAL = pr.InnerText
                                        ' PROPTAXYR and CTYTAXBASE are copied as text, with no
                                        ' number or year conversion.
                                        Case "PROPTAXYR"
                                            rec.PROPTAXYR = pr.InnerText
                                        Case "CTYTAXBASE"
                                            rec.CTYTAXBASE = pr.InnerText
                                        Case "PARCELID"
                                            rec.PARCELID = pr.InnerText
                                        Case "ASESLAND"
                                            ' The assessment amounts are not reset. An empty
                                            ' element leaves the record's starting value rather
                                            ' than zero.
                                            If (pr.InnerText <> String.Empty) Then
                                                ' Decimal text such as 45000.25 keeps its cents.
                                                ' Text that is not numeric throws and stops the
                                                ' whole parse, as every conversion in this walk
                                                ' does.
                                                rec.ASESLAND = CType(pr.InnerText, Decimal)
                                            End If

                                        Case "ASESIMPROV"
                                            If (pr.InnerText <> String.Empty) Then
                                                rec.ASESIMPROV = CType(pr.InnerText, Decimal)
                                            End If

                                        Case "ASESOTHER"
                                            If (pr.InnerText <> String.Empty) Then
                                                rec.ASESOTHER = CType(pr.InnerText, Decimal)
                                            End If

                                        ' ASESTOTAL is taken from the file as given. It is not
                                        ' computed from the land, improvement and other amounts.
                                        Case "ASESTOTAL"
                                            If (pr.InnerText <> String.Empty) Then
                                                rec.ASESTOTAL = CType(pr.InnerText, Decimal)
                                            End If

                                        ' Unlike the four assessment amounts before it, ASESTAXES
                                        ' is kept as text.
                                        Case "ASESTAXES"
                                            rec.ASESTAXES = pr.InnerText
                                        Case "ASESINFO"
                                            rec.ASESINFO = pr.InnerText
                                        Case "PROPTYPE"
                                            rec.PROPTYPE = pr.InnerText
                                        ' PARCEL and DEEDS are recognised only as children of
                                        ' PROPERTY. The same names directly under CC_File fall
                                        ' through the outer Select and are skipped.
                                        Case "PARCEL"
                                            ' A new PARCEL is made for each PARCEL element, so two
                                            ' PARCEL children under one property give two entries
                                            ' in parcels, both with the same property number.
                                            Dim pcl As New PARCEL()
                                            ' Each PARCEL child makes one PARCEL, which is added
                                            ' even if none of its fields matched.
                                            For Each prcl As Xml.XmlNode In pr.ChildNodes
                                                ' Besides PROPID, only TYPECODE and TEXT are read.
                                                ' Other child names inside a PARCEL are ignored.
                                                Select Case prcl.Name.ToUpper()
                                                    Case "PROPID"
                                                        ' This uses the same props.Count + 1 as PROPIDENT,
                                                        ' so a parcel points at the property being built.
                                                        ' That holds only while props.Add(rec) stays after
                                                        ' the child loop. Adding the property first would
                                                        ' shift every link by one. PROPID is set only when
                                                        ' that child element exists.
                                                        pcl.PROPID = props.Count + 1
                                                    Case "TYPECODE"
                                                        pcl.TYPECODE = prcl.InnerText
                                                    Case "TEXT"
                                                        pcl.TEXT = prcl.InnerText
                                                End Select
                                            Next
                                            ' The parcel is listed at once, before its property
                                            ' reaches props. If a later child of the same PROPERTY
                                            ' throws, this parcel stays in parcels while its
                                            ' property is never added.
                                            parcels.Add(pcl)
                                        ' The element name here is DEEDS, plural. Each one makes a
                                        ' single DEED.
                                        Case "DEEDS"
                                            Dim dds As New DEED()
                                            ' A child that has nested elements gives InnerText
                                            ' with all of its descendant text joined, so only flat
                                            ' child elements give clean values here.
                                            For Each dd As Xml.XmlNode In pr.ChildNodes
                                                Select Case dd.Name.ToUpper()
                                                    Case "PROPID"
                                                        ' A deed links to its property the same way a parcel
                                                        ' does, by props.Count + 1 before the property is
                                                        ' added. A deed without a PROPID element is stored
                                                        ' with no link set here.
                                                        dds.PROPID = props.Count + 1
                                                    ' GRANTEE and GRANTOR are stored as one text each.
                                                    ' Nothing links them to the buyer or seller records.
                                                    Case "GRANTEE"
                                                        dds.GRANTEE = dd.InnerText
                                                    Case "GRANTOR"
                                                        dds.GRANTOR = dd.InnerText
                                                    Case "TYPEOFDEED"
                                                        dds.TYPEOFDEED = dd.InnerText
                                                    Case "INSTRDATE"
                                                        If (dd.InnerText <> String.Empty) Then
                                                            ' Deed dates follow the current culture's date
                                                            ' order. An empty element leaves the date
                                                            ' unassigned.
                                                            dds.INSTRDATE = CType(dd.InnerText, Date)
                                                        End If

                                                    Case "MANOFTITLE"
                                                        dds.MANOFTITLE = dd.InnerText
                                                    Case "RECDATE"
                                                        If (dd.InnerText <> String.Empty) Then
                                                            dds.RECDATE = CType(dd.InnerText, Date)
                                                        End If

                                                    Case "BOOKPAGE"
                                                        dds.BOOKPAGE = dd.InnerText
                                                    Case "DOCNUMBER"
                                                        dds.DOCNUMBER = dd.InnerText
                                                    ' CONSIDER is converted to Decimal and, like every
                                                    ' deed value, is only stored and never shown on this
                                                    ' form.
                                                    Case "CONSIDER"
                                                        If (dd.InnerText <> String.Empty) Then
                                                            dds.CONSIDER = CType(dd.InnerText, Decimal)
                                                        End If

                                                    Case "ADDRESS"
                                                        dds.ADDRESS = dd.InnerText
                                                    Case "OTHERINFO"
                                                        dds.OTHERINFO = dd.InnerText
                                                    ' This PAGENO belongs to the deed. It is separate
                                                    ' from the property's own PAGENO field read above.
                                                    Case "PAGENO"
                                                        dds.PAGENO = dd.InnerText
                                                End Select
                                            Next
                                            ' As with a parcel, the deed is listed before its
                                            ' property. An exception later in this PROPERTY leaves
                                            ' it in deeds with no matching entry in props.
                                            deeds.Add(dds)
                                    End Select
                                Next ' pr children list

                                ' Keep this after the child loop. Parcels and deeds read inside
                                ' the loop take their property number from props.Count before this
                                ' add.
                                props.Add(rec)

                            ' The commitment is a single shared object. Its time fields below have
                            ' no -1 reset, unlike the owner and lender times.
                            Case "TICOMMITS"
                                ' Fields missing from a later TICOMMITS node keep the values an
                                ' earlier node set, so two nodes are merged into one commitment
                                ' rather than replacing it.
                                For Each tic As Xml.XmlNode In ccm.ChildNodes
                                    Select Case tic.Name.ToUpper()
                                        ' Underwriter code, state and area are copied as text. The
                                        ' owner and lender policy sections read the same three
                                        ' names into their own objects.
                                        Case "UWCODE"
                                            tiCommits.UWCODE = tic.InnerText
                                        Case "UWSTATE"
                                            tiCommits.UWSTATE = tic.InnerText
                                        Case "UWAREA"
                                            tiCommits.UWAREA = tic.InnerText
                                        Case "COMMITNO"
                                            tiCommits.COMMITNO = tic.InnerText
                                        ' Issue and effective dates use the culture-based Date
                                        ' conversion. An empty element leaves the date as it was.
                                        Case "ISSUEDATE"
                                            If (tic.InnerText <> String.Empty) Then
                                                tiCommits.ISSUEDATE = CType(tic.InnerText, Date)
                                            End If

                                        Case "ISSUETIME"
                                            If (tic.InnerText <> String.Empty) Then
                                                ' An empty ISSUETIME leaves the earlier value. In
                                                ' TIOWNERS and TILENDERS an empty time becomes -1.
                                                tiCommits.ISSUETIME = CType(tic.InnerText, Integer)
                                            End If

                                        Case "EFFDATE"
                                            If (tic.InnerText <> String.Empty) Then
                                                tiCommits.EFFDATE = CType(tic.InnerText, Date)
                                            End If

                                        ' EFFTIME converts with the same rounding as ISSUETIME, so
                                        ' 930.6 becomes 931, and an empty element keeps the
                                        ' earlier value.
                                        Case "EFFTIME"
                                            If (tic.InnerText <> String.Empty) Then
                                                tiCommits.EFFTIME = CType(tic.InnerText, Integer)
                                            End If

                                        Case "STATUS"
                                            tiCommits.STATUS = tic.InnerText
                                    End Select
                                Next

                            ' This fills the single shared owner's policy record. Amounts are
                            ' zeroed before conversion, so an empty element gives 0.
                            Case "TIOWNERS"
                                ' The owner and lender sections share many element names but write
                                ' to separate objects, so a name read here never changes
                                ' tiLenders.
                                For Each tio As Xml.XmlNode In ccm.ChildNodes
                                    Select Case tio.Name.ToUpper()
                                        Case "UWCODE"
                                            tiOwners.UWCODE = tio.InnerText
                                        Case "UWSTATE"
                                            tiOwners.UWSTATE = tio.InnerText
                                        Case "UWAREA"
                                            tiOwners.UWAREA = tio.InnerText
                                        Case "POLICYNO"
                                            tiOwners.POLICYNO = tio.InnerText
                                        Case "ESTATETYP"
                                            tiOwners.ESTATETYP = tio.InnerText
                                        ' A present but empty COVERAGE gives 0, while a missing
                                        ' COVERAGE element leaves the field as it was before this
                                        ' node.
                                        Case "COVERAGE"
                                            tiOwners.COVERAGE = 0D
                                            If (tio.InnerText <> String.Empty) Then
                                                tiOwners.COVERAGE = CType(tio.InnerText, Decimal)
                                            End If

                                        Case "PREMIUM"
                                            tiOwners.PREMIUM = 0D
                                            If (tio.InnerText <> String.Empty) Then
                                                tiOwners.PREMIUM = CType(tio.InnerText, Decimal)
                                            End If

                                        Case "REMITTANCE"
                                            tiOwners.REMITTANCE = 0D
                                            If (tio.InnerText <> String.Empty) Then
                                                tiOwners.REMITTANCE = CType(tio.InnerText, Decimal)
                                            End If

                                        ' Dates here have no reset. An empty ISSUEDATE keeps the
                                        ' earlier value, unlike the amounts and times next to it.
                                        Case "ISSUEDATE"
                                            If (tio.InnerText <> String.Empty) Then
                                                tiOwners.ISSUEDATE = CType(tio.InnerText, Date)
                                            End If

                                        Case "ISSUETIME"
                                            ' -1 marks a time element that is present but empty,
                                            ' so it can be told apart from a real 0. RECTIME,
                                            ' EFFTIME, RECTIME2 and RECTIME3 follow the same rule.
                                            tiOwners.ISSUETIME = -1
                                            If (tio.InnerText <> String.Empty) Then
                                                tiOwners.ISSUETIME = CType(tio.InnerText, Integer)
                                            End If

                                        Case "EFFDATE"
                                            If (tio.InnerText <> String.Empty) Then
                                                tiOwners.EFFDATE = CType(tio.InnerText, Date)
                                            End If

                                        Case "EFFTIME"
                                            tiOwners.EFFTIME = -1
                                            If (tio.InnerText <> String.Empty) Then
                                                tiOwners.EFFTIME = CType(tio.InnerText, Integer)
                                            End If

                                        ' INSTRNAME, INSTRDATE, RECDATE, RECTIME, BOOKNO and
                                        ' PAGENO form a group that the fields ending in 2 and 3
                                        ' repeat, each with the same reset rules.
                                        Case "INSTRNAME"
                                            tiOwners.INSTRNAME = tio.InnerText
                                        Case "INSTRDATE"
                                            If (tio.InnerText <> String.Empty) Then
                                                tiOwners.INSTRDATE = CType(tio.InnerText, Date)
                                            End If

                                        Case "RECDATE"
                                            If (tio.InnerText <> String.Empty) Then
                                                tiOwners.RECDATE = CType(tio.InnerText, Date)
                                            End If

                                        Case "RECTIME"
                                            tiOwners.RECTIME = -1
                                            If (tio.InnerText <> String.Empty) Then
                                                tiOwners.RECTIME = CType(tio.InnerText, Integer)
                                            End If

                                        Case "BOOKNO"
                                            tiOwners.BOOKNO = tio.InnerText
                                        Case "PAGENO"
                                            tiOwners.PAGENO = tio.InnerText
                                        ' SIGNED is kept as text. It is not turned into a flag the
                                        ' way the T checks in CCMASTER are.
                                        Case "SIGNED"
                                            tiOwners.SIGNED = tio.InnerText
                                        Case "INFO"
                                            tiOwners.INFO = tio.InnerText
                                        Case "OWN2COVER"
                                            tiOwners.OWN2COVER = 0D
                                            If (tio.InnerText <> String.Empty) Then
                                                tiOwners.OWN2COVER = CType(tio.InnerText, Decimal)
                                            End If

                                        Case "HOMECOVER"
                                            tiOwners.HOMECOVER = 0D
                                            If (tio.InnerText <> String.Empty) Then
                                                tiOwners.HOMECOVER = CType(tio.InnerText, Decimal)
                                            End If
                                        Case "HOMEDISCNT"
                                            tiOwners.HOMEDISCNT = 0D
                                            If (tio.InnerText <> String.Empty) Then
                                                tiOwners.HOMEDISCNT = CType(tio.InnerText, Decimal)
                                            End If
                                        Case "STATUS"
                                            tiOwners.STATUS = tio.InnerText
                                        Case "RSKPREMIUM"
                                            tiOwners.RSKPREMIUM = 0D
                                            If (tio.InnerText <> String.Empty) Then
                                                tiOwners.RSKPREMIUM = CType(tio.InnerText, Decimal)
                                            End If
                                        Case "CALCTECODE"
                                            ' Integer conversion rounds any fractional text and
                                            ' throws on text that is not numeric.
                                            tiOwners.CALCTECODE = 0
                                            If (tio.InnerText <> String.Empty) Then
                                                tiOwners.CALCTECODE = CType(tio.InnerText, Integer)
                                            End If
                                        Case "BATCHID"
                                            tiOwners.BATCHID = tio.InnerText
                                        Case "AGENTCODE"
                                            tiOwners.AGENTCODE = tio.InnerText
                                        ' REISSUEYRS is a whole number. It is 0 when empty, and
                                        ' 4.5 rounds to 4 on conversion.
                                        Case "REISSUEYRS"
                                            tiOwners.REISSUEYRS = 0
                                            If (tio.InnerText <> String.Empty) Then
                                                tiOwners.REISSUEYRS = CType(tio.InnerText, Integer)
                                            End If
                                        Case "REISSUEAMT"
                                            tiOwners.REISSUEAMT = 0D
                                            If (tio.InnerText <> String.Empty) Then
                                                tiOwners.REISSUEAMT = CType(tio.InnerText, Decimal)
                                            End If
                                        Case "PREVUWAREA"
                                            tiOwners.PREVUWAREA = tio.InnerText
                                        ' The second and third groups carry an ENCUMAMT amount
                                        ' that the first group lacks. It is reset to 0 like the
                                        ' other amounts.
                                        Case "INSTRNAME2"
                                            tiOwners.INSTRNAME2 = tio.InnerText
                                        Case "ENCUMAMT2"
                                            tiOwners.ENCUMAMT2 = 0D
                                            If (tio.InnerText <> String.Empty) Then
                                                tiOwners.ENCUMAMT2 = CType(tio.InnerText, Decimal)
                                            End If
                                        Case "RECDATE2"
                                            If (tio.InnerText <> String.Empty) Then
                                                tiOwners.RECDATE2 = CType(tio.InnerText, Date)
                                            End If
                                        Case "RECTIME2"
                                            tiOwners.RECTIME2 = -1
                                            If (tio.InnerText <> String.Empty) Then
                                                tiOwners.RECTIME2 = CType(tio.InnerText, Integer)
                                            End If
                                        Case "BOOKNO2"
                                            tiOwners.BOOKNO2 = tio.InnerText
                                        Case "PAGENO2"
                                            tiOwners.PAGENO2 = tio.InnerText
                                        Case "INSTRNAME3"
                                            tiOwners.INSTRNAME3 = tio.InnerText
                                        Case "ENCUMAMT3"
                                            tiOwners.ENCUMAMT3 = 0D
                                            If (tio.InnerText <> String.Empty) Then
                                                tiOwners.ENCUMAMT3 = CType(tio.InnerText, Decimal)
                                            End If
                                        Case "RECDATE3"
                                            If (tio.InnerText <> String.Empty) Then
                                                tiOwners.RECDATE3 = CType(tio.InnerText, Date)
                                            End If
                                        Case "RECTIME3"
                                            tiOwners.RECTIME3 = -1
                                            If (tio.InnerText <> String.Empty) Then
                                                tiOwners.RECTIME3 = CType(tio.InnerText, Integer)
                                            End If
                                        Case "BOOKNO3"
                                            tiOwners.BOOKNO3 = tio.InnerText
                                        Case "PAGENO3"
                                            tiOwners.PAGENO3 = tio.InnerText
                                        Case "SPLITPREM"
                                            tiOwners.SPLITPREM = 0D
                                            If (tio.InnerText <> String.Empty) Then
                                                tiOwners.SPLITPREM = CType(tio.InnerText, Decimal)
                                            End If
                                        Case "REISSUEPRM"
                                            tiOwners.REISSUEPRM = 0D
                                            If (tio.InnerText <> String.Empty) Then
                                                tiOwners.REISSUEPRM = CType(tio.InnerText, Decimal)
                                            End If
                                        Case "REISSUERMT"
                                            tiOwners.REISSUERMT = 0D
                                            If (tio.InnerText <> String.Empty) Then
                                                tiOwners.REISSUERMT = CType(tio.InnerText, Decimal)
                                            End If
                                    End Select
                                Next ' TiOwners

                            ' This fills the single shared lender's policy record. It uses the
                            ' same reset rules as the owner's policy: 0 for amounts, -1 for empty
                            ' times.
                            Case "TILENDERS"
                                ' The element names match the owner section, and SUBSTYRS,
                                ' SUBSTAMT, EXTENINC, EXTENDIS, MTGSECOND and LEASEAMT are read
                                ' only here.
                                For Each til As Xml.XmlNode In ccm.ChildNodes
                                    Select Case til.Name.ToUpper()
                                        Case "UWCODE"
                                            tiLenders.UWCODE = til.InnerText
                                        Case "UWSTATE"
                                            tiLenders.UWSTATE = til.InnerText
                                        Case "UWAREA"
                                            tiLenders.UWAREA = til.InnerText
                                        Case "POLICYNO"
                                            tiLenders.POLICYNO = til.InnerText
                                        Case "ESTATETYP"
                                            tiLenders.ESTATETYP = til.InnerText
                                        Case "COVERAGE"
                                            tiLenders.COVERAGE = 0D
                                            If (til.InnerText <> String.Empty) Then
                                                tiLenders.COVERAGE = CType(til.InnerText, Decimal)
                                            End If

                                        Case "PREMIUM"
                                            tiLenders.PREMIUM = 0D
                                            If (til.InnerText <> String.Empty) Then
                                                tiLenders.PREMIUM = CType(til.InnerText, Decimal)
                                            End If

                                        Case "REMITTANCE"
                                            tiLenders.REMITTANCE = 0D
                                            If (til.InnerText <> String.Empty) Then
                                                tiLenders.REMITTANCE = CType(til.InnerText, Decimal)
                                            End If

                                        Case "ISSUEDATE"
                                            If (til.InnerText <> String.Empty) Then
                                                tiLenders.ISSUEDATE = CType(til.InnerText, Date)
                                            End If

                                        Case "ISSUETIME"
                                            tiLenders.ISSUETIME = -1
                                            If (til.InnerText <> String.Empty) Then
                                                tiLenders.ISSUETIME = CType(til.InnerText, Integer)
                                            End If

                                        Case "EFFDATE"
                                            If (til.InnerText <> String.Empty) Then
                                                tiLenders.EFFDATE = CType(til.InnerText, Date)
                                            End If

                                        Case "EFFTIME"
                                            tiLenders.EFFTIME = -1
                                            If (til.InnerText <> String.Empty) Then
                                                tiLenders.EFFTIME = CType(til.InnerText, Integer)
                                            End If

                                        Case "INSTRNAME"
                                            tiLenders.INSTRNAME = til.InnerText
                                        Case "INSTRDATE"
                                            If (til.InnerText <> String.Empty) Then
                                                tiLenders.INSTRDATE = CType(til.InnerText, Date)
                                            End If

                                        Case "RECDATE"
                                            If (til.InnerText <> String.Empty) Then
                                                tiLenders.RECDATE = CType(til.InnerText, Date)
                                            End If

                                        Case "RECTIME"
                                            tiLenders.RECTIME = -1
                                            If (til.InnerText <> String.Empty) Then
                                                tiLenders.RECTIME = CType(til.InnerText, Integer)
                                            End If

                                        Case "BOOKNO"
                                            tiLenders.BOOKNO = til.InnerText
                                        Case "PAGENO"
                                            tiLenders.PAGENO = til.InnerText
                                        Case "SIGNED"
                                            tiLenders.SIGNED = til.InnerText
                                        Case "INFO"
                                            tiLenders.INFO = til.InnerText
                                        ' REISSUEYRS and SUBSTYRS are Integer counts, reset to 0
                                        ' when the element is present but empty.
                                        Case "REISSUEYRS"
                                            tiLenders.REISSUEYRS = 0
                                            If (til.InnerText <> String.Empty) Then
                                                tiLenders.REISSUEYRS = CType(til.InnerText, Integer)
                                            End If

                                        Case "REISSUEAMT"
                                            tiLenders.REISSUEAMT = 0D
                                            If (til.InnerText <> String.Empty) Then
                                                tiLenders.REISSUEAMT = CType(til.InnerText, Decimal)
                                            End If

                                        Case "SUBSTYRS"
                                            tiLenders.SUBSTYRS = 0
                                            If (til.InnerText <> String.Empty) Then
                                                tiLenders.SUBSTYRS = CType(til.InnerText, Integer)
                                            End If

                                        Case "SUBSTAMT"
                                            tiLenders.SUBSTAMT = 0D
                                            If (til.InnerText <> String.Empty) Then
                                                tiLenders.SUBSTAMT = CType(til.InnerText, Decimal)
                                            End If

                                        Case "EXTENINC"
                                            tiLenders.EXTENINC = 0D
                                            If (til.InnerText <> String.Empty) Then
                                                tiLenders.EXTENINC = CType(til.InnerText, Decimal)
                                            End If

                                        Case "EXTENDIS"
                                            ' EXTENDIS converts to Integer, while EXTENINC next to
                                            ' it converts to Decimal.
                                            tiLenders.EXTENDIS = 0
                                            If (til.InnerText <> String.Empty) Then
                                                tiLenders.EXTENDIS = CType(til.InnerText, Integer)
                                            End If

                                        ' MTGSECOND is copied as text. No T check is applied to
                                        ' it.
                                        Case "MTGSECOND"
                                            tiLenders.MTGSECOND = til.InnerText
                                        Case "LEASEAMT"
                                            tiLenders.LEASEAMT = 0D
                                            If (til.InnerText <> String.Empty) Then
                                                tiLenders.LEASEAMT = CType(til.InnerText, Decimal)
                                            End If

                                        Case "OWN2COVER"
                                            tiLenders.OWN2COVER = 0D
                                            If (til.InnerText <> String.Empty) Then
                                                tiLenders.OWN2COVER = CType(til.InnerText, Decimal)
                                            End If
                                        Case "HOMECOVER"
                                            tiLenders.HOMECOVER = 0D
                                            If (til.InnerText <> String.Empty) Then
                                                tiLenders.HOMECOVER = CType(til.InnerText, Decimal)
                                            End If
                                        Case "HOMEDISCNT"
                                            tiLenders.HOMEDISCNT = 0D
                                            If (til.InnerText <> String.Empty) Then
                                                tiLenders.HOMEDISCNT = CType(til.InnerText, Decimal)
                                            End If
                                        Case "STATUS"
                                            tiLenders.STATUS = til.InnerText
                                        Case "RSKPREMIUM"
                                            tiLenders.RSKPREMIUM = 0D
                                            If (til.InnerText <> String.Empty) Then
                                                tiLenders.RSKPREMIUM = CType(til.InnerText, Decimal)
                                            End If
                                        Case "CALCTECODE"
                                            tiLenders.CALCTECODE = 0
                                            If (til.InnerText <> String.Empty) Then
                                                tiLenders.CALCTECODE = CType(til.InnerText, Integer)
                                            End If
                                        Case "BATCHID"
                                            tiLenders.BATCHID = til.InnerText
                                        Case "AGENTCODE"
                                            tiLenders.AGENTCODE = til.InnerText
                                        Case "PREVUWAREA"
                                            tiLenders.PREVUWAREA = til.InnerText
                                        Case "INSTRNAME2"
                                            tiLenders.INSTRNAME2 = til.InnerText
                                        Case "ENCUMAMT2"
                                            tiLenders.ENCUMAMT2 = 0D
                                            If (til.InnerText <> String.Empty) Then
                                                tiLenders.ENCUMAMT2 = CType(til.InnerText, Decimal)
                                            End If
                                        Case "RECDATE2"
                                            If (til.InnerText <> String.Empty) Then
                                                tiLenders.RECDATE2 = CType(til.InnerText, Date)
                                            End If
                                        Case "RECTIME2"
                                            tiLenders.RECTIME2 = -1
                                            If (til.InnerText <> String.Empty) Then
                                                tiLenders.RECTIME2 = CType(til.InnerText, Integer)
                                            End If
                                        Case "BOOKNO2"
                                            tiLenders.BOOKNO2 = til.InnerText
                                        Case "PAGENO2"
                                            tiLenders.PAGENO2 = til.InnerText
                                        Case "INSTRNAME3"
                                            tiLenders.INSTRNAME3 = til.InnerText
                                        Case "ENCUMAMT3"
                                            tiLenders.ENCUMAMT3 = 0D
                                            If (til.InnerText <> String.Empty) Then
                                                tiLenders.ENCUMAMT3 = CType(til.InnerText, Decimal)
                                            End If
                                        Case "RECDATE3"
                                            If (til.InnerText <> String.Empty) Then
                                                tiLenders.RECDATE3 = CType(til.InnerText, Date)
                                            End If
                                        Case "RECTIME3"
                                            tiLenders.RECTIME3 = -1
                                            If (til.InnerText <> String.Empty) Then
                                                tiLenders.RECTIME3 = CType(til.InnerText, Integer)
                                            End If
                                        Case "BOOKNO3"
                                            tiLenders.BOOKNO3 = til.InnerText
                                        Case "PAGENO3"
                                            tiLenders.PAGENO3 = til.InnerText
                                        Case "SPLITPREM"
                                            tiLenders.SPLITPREM = 0D
                                            If (til.InnerText <> String.Empty) Then
                                                tiLenders.SPLITPREM = CType(til.InnerText, Decimal)
                                            End If
                                        Case "REISSUEPRM"
                                            tiLenders.REISSUEPRM = 0D
                                            If (til.InnerText <> String.Empty) Then
                                                tiLenders.REISSUEPRM = CType(til.InnerText, Decimal)
                                            End If
                                        Case "REISSUERMT"
                                            tiLenders.REISSUERMT = 0D
                                            If (til.InnerText <> String.Empty) Then
                                                tiLenders.REISSUERMT = CType(til.InnerText, Decimal)
                                            End If
                                    End Select
                                Next
                        End Select
                    Next

                End If

                ' Map data to datafields.
                uxOrderType.Text = ccMaster.ORDERTYPE
                ' The loan amount is an Integer and is widened to Decimal for this format. 250000
                ' shows as "$250,000.00". Because of the leading # digits, 0 shows as "$.00" and
                ' 0.5 as "$.50".
                If ccMaster.LOANAMOUNT.HasValue Then uxLoanAmount.Text = CType(ccMaster.LOANAMOUNT.Value, Decimal).ToString("$###,###,###.00")
                ' In a custom format "/" is the current culture's date separator, so some regional
                ' settings show a dash or dot here.
                If ccMaster.CLOSEDATE.HasValue Then uxClosingDate.Text = ccMaster.CLOSEDATE.Value.ToString("MM/dd/yyyy")
                If ccMaster.CLOSETYPE.HasValue Then
                    ' The codes are not in label order: 0 is FHA, 1 is VA, 2 is Conventional, 3 is
                    ' Cash. A value outside 0 to 9 leaves the loan type text unchanged.
                    Select Case ccMaster.CLOSETYPE.Value
                        Case 3 : uxLoanType.Text = "Cash"
                        Case 2 : uxLoanType.Text = "Conventional"
                        Case 0 : uxLoanType.Text = "FHA"
                        Case 4 : uxLoanType.Text = "RHS"
                        Case 1 : uxLoanType.Text = "VA"
                        Case 5 : uxLoanType.Text = "Other"
                        Case 6 : uxLoanType.Text = "Local Agency"
                        Case 7 : uxLoanType.Text = "Public And Indian Housing"
                        Case 8 : uxLoanType.Text = "State Agency"
                        Case 9 : uxLoanType.Text = "USDA Rural Development"
                    End Select
                End If
                ' The text fields are assigned without any check, unlike the nullable amounts
                ' above. If no element set LOANNO, the box shows whatever ccMaster.LOANNO held
                ' before the parse.
                uxLoanNumber.Text = ccMaster.LOANNO
                ' Sales price uses the same format as the loan amount, so 185000.5 shows as
                ' "$185,000.50".
                If ccMaster.SALESPRICE.HasValue Then uxSalesPrice.Text = ccMaster.SALESPRICE.Value.ToString("$###,###,###.00")
                uxAgentFileNo.Text = ccMaster.AGNTFILENO
                If ccMaster.REFINANCE.HasValue Then uxRefinance.Checked = ccMaster.REFINANCE.Value

                ' Only the first property is shown; any further properties stay in props without
                ' display.
                If props.Count > 0 Then
                    ' props(0) is the first PROPERTY in file order, the one that got PROPIDENT 1
                    ' if it had that element.
                    uxPropertyStreet.Text = props(0).PROPSTREET
                    uxPropertyCity.Text = props(0).PROPCITY
                    uxPropertyState.Text = props(0).PROPSTATE
                    uxPropertyZip.Text = props(0).PROPZIP
                    ' SHORTLEGAL and PARCELID come from the same first property. The parcels list
                    ' is not used to fill the parcel box.
                    uxShortLegal.Text = props(0).SHORTLEGAL
                    uxParcelID.Text = props(0).PARCELID

                End If

                ' The lists show BSNAME in file order within each flag. Records with an empty
                ' BSNAME still take up a row.
                For Each b As BSINFO In buyers
                    ' Rows are appended to whatever the list already holds, one per buyer. Their
                    ' order matches BSORDER, since that number follows list position.
                    uxBuyers.Items.Add(b.BSNAME)
                Next
                For Each s As BSINFO In sellers
                    uxSellers.Items.Add(s.BSNAME)
                Next

                ' Lender name and contact come only from CCMASTER. Nothing from the tiLenders
                ' policy is shown on this form.
                uxLenderName.Text = ccMaster.LENDNAME
                uxLenderContact.Text = ccMaster.LENDCONTCT
                uxListingBroker.Text = ccMaster.REALTYCO1
                uxListingAgent.Text = ccMaster.REALTYAGT1
                uxSellingBroker.Text = ccMaster.REALTYCO2
                uxSellingAgent.Text = ccMaster.REALTYAGT2

                ' Setting SelectedIndex on an empty list would throw, so the first entry is
                ' selected only when one exists.
                If uxBuyers.Items.Count > 0 Then uxBuyers.SelectedIndex = 0
                ' Each list is checked on its own, so one list can have its first row selected
                ' while the other stays empty.
                If uxSellers.Items.Count > 0 Then uxSellers.SelectedIndex = 0

            Catch ex As Exception
                ' Only the message is shown, and the form stays open, unlike the file checks
                ' above, which close it.
                MessageBox.Show(ex.Message)
            End Try
        End Using

    End Sub
End Class
