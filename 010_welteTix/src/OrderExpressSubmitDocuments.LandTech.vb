' Builds an XML order export for one file and uploads it, returning the ID of the uploaded
' document. ExportLandTech fetches the full file record through the ccLink client. It then writes
' one APPLICATION element holding tax parcel, reference, amounts, underwriter, commitment and
' policy data, followed by buyer, seller, location, requirement, exception and legal sections.
' Rich text stored in parcel rows becomes plain text through the shared _textControl, which each
' block clears and reloads before reading. The finished document is saved to the temp folder under
' a name derived from fileNo and passed to UploadDocument.
Imports System.IO
Imports System.Xml
Imports System.Data.SqlClient
Imports welteTix.ccLink
Imports System.Text
Imports TXTextControl
Imports TXTextControl.DocumentServer.OCR
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI
Imports Telerik.WinControls
Imports System.Math
Imports Newtonsoft.Json

Partial Public Class OrderExpressSubmitDocuments
    Inherits RadForm

    ''' <summary>
    ''' Reads args(0), args(2), fileNo, dbEngine and _textControl from the enclosing form. The
    ''' returned list holds the uploaded document's ID when every step succeeds, and is empty when
    ''' any step throws before the upload returns.
    ''' </summary>
    Private Function ExportLandTech() As List(Of Long)
        Dim ccDoc As New XmlDocument
        Dim fullFile As ccLink.FullFile = Nothing
        Dim docIDList As New List(Of Long)
        Try
            ' Get file based on clientID and fileNo
            Using cc As New ccLink.TelteNexClient
                ' The Using block disposes the client as soon as the file record is fetched. All
                ' later steps work only on the returned fullFile object.
                fullFile = cc.GetFullFileInfoByClientIDAndFileNo(args(0), fileNo)
            End Using
            Dim child As XmlNode
            Dim rootNode As XmlNode
            ' Add XML declaration
            ccDoc.AppendChild(ccDoc.CreateProcessingInstruction("xml", "version=""1.0"" encoding=""iso-8859-1"""))
            ' Add Base Document node
            rootNode = ccDoc.AppendChild(ccDoc.CreateElement("APPLICATION"))
            ' Start To Create XML Elements
            ' Get Taxkey
            child = rootNode.AppendChild(ccDoc.CreateElement("TAXPARCELNUMBER"))
            ' TAXPARCELNUMBER comes from Property(0), the first property only, even though later
            ' sections loop over every property.
            If fullFile.Property(0).PARCELID <> String.Empty Then
                child.InnerText = fullFile.Property(0).PARCELID
            End If
            child = rootNode.AppendChild(ccDoc.CreateElement("REFERENCENUMBER"))
            ' REFERENCENUMBER is always written. LOANAMOUNT and SALESPRICE are left out of the XML
            ' entirely when zero, rather than written as empty elements.
            child.InnerText = fullFile.CCMaster.AGNTFILENO
            If fullFile.CCMaster.LOANAMOUNT <> 0 Then
                child = rootNode.AppendChild(ccDoc.CreateElement("LOANAMOUNT"))
                ' The numeric amount becomes text through Visual Basic's implicit conversion when
                ' assigned to InnerText.
                child.InnerText = fullFile.CCMaster.LOANAMOUNT
            End If
            If fullFile.CCMaster.SALESPRICE <> 0 Then
                child = rootNode.AppendChild(ccDoc.CreateElement("SALESPRICE"))
                child.InnerText = fullFile.CCMaster.SALESPRICE
            End If
            Dim uwDbFolder As String = String.Empty
            ' The underwriter folder is args(2) upper-cased, with its last six characters removed
            ' and "\UNDERWRITERS\" appended. For example, "c:\tixdb" (8 characters) keeps "C:" and
            ' yields "C:\UNDERWRITERS\". A value shorter than six characters makes Substring
            ' throw, which ends the export through the catch.
            uwDbFolder = args(2).ToUpper.Substring(0, args(2).Length - 6) + "\UNDERWRITERS\"
            Dim uwCodesDAL As New UwCodesDAL(uwDbFolder, dbEngine)
            Dim UWName As String = uwCodesDAL.GetUwName(fullFile.CCMaster.UWCODE)
            ' UNDERWRITER is always emitted and stays empty when the lookup returns an empty name.
            child = rootNode.AppendChild(ccDoc.CreateElement("UNDERWRITER"))
            If UWName <> String.Empty Then
                child.InnerText = UWName
            End If
            child = rootNode.AppendChild(ccDoc.CreateElement("COMMITNO"))
            If fullFile.TiCommit.COMMITNO <> String.Empty Then
                child.InnerText = fullFile.TiCommit.COMMITNO
            End If
            ' Dates use a fixed MM/dd/yyyy pattern with the invariant culture, so month and day
            ' order and the separator do not depend on the machine's locale. A missing EFFDATE
            ' leaves the element empty.
            child = rootNode.AppendChild(ccDoc.CreateElement("C_EFFECTIVEDATE"))
            If fullFile.TiCommit.EFFDATE IsNot Nothing Then
                child.InnerText = fullFile.TiCommit.EFFDATE.Value.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)
            End If
            child = rootNode.AppendChild(ccDoc.CreateElement("LENDERPOLICYNO"))
            If fullFile.TiLender.POLICYNO <> String.Empty Then
                child.InnerText = fullFile.TiLender.POLICYNO
            End If
            child = rootNode.AppendChild(ccDoc.CreateElement("L_EFFECTIVEDATE"))
            If fullFile.TiLender.EFFDATE IsNot Nothing Then
                child.InnerText = fullFile.TiLender.EFFDATE.Value.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)
            End If
            child = rootNode.AppendChild(ccDoc.CreateElement("OWNERPOLICYNO"))
            If fullFile.TiOwner.POLICYNO <> String.Empty Then
                child.InnerText = fullFile.TiOwner.POLICYNO
            End If
            child = rootNode.AppendChild(ccDoc.CreateElement("O_EFFECTIVEDATE"))
            If fullFile.TiOwner.EFFDATE IsNot Nothing Then
                child.InnerText = fullFile.TiOwner.EFFDATE.Value.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)
            End If
            ' Buyer Info
            Dim seqNode As XmlNode = Nothing
            child = rootNode.AppendChild(ccDoc.CreateElement("BUYERS"))
            ' Buyers are the BSInfo rows flagged "B", sorted by BSORDER so the output follows
            ' stored order.
            Dim buyers = (From bs In fullFile.BSInfo
                          Where bs.BSFLAG = "B" Order By bs.BSORDER
                          Select bs).ToList
            For Each buyer In buyers
                ' The element name comes from BSORDER minus one, so BSORDER 1 gives BUYER0 and 3
                ' gives BUYER2. The suffix reflects the stored order value, not the loop position,
                ' so gaps or repeats in BSORDER carry into the element names.
                Dim buyerNode As XmlNode = child.AppendChild(ccDoc.CreateElement("BUYER" + (buyer.BSORDER - 1).ToString))
                ' Any BSTYPE other than "C" is treated as an individual, giving FIRSTNAME,
                ' MIDDLENAME, LASTNAME and then BUYERSSN. Type "C" gives BUYERSSN followed by
                ' CORPORATENAME instead.
                If buyer.BSTYPE <> "C" Then
                    ' Individual
                    seqNode = buyerNode.AppendChild(ccDoc.CreateElement("FIRSTNAME"))
                    If buyer.BSFIRST <> String.Empty Then
                        seqNode.InnerText = buyer.BSFIRST
                    End If
                    seqNode = buyerNode.AppendChild(ccDoc.CreateElement("MIDDLENAME"))
                    If buyer.BSMIDDLE <> String.Empty Then
                        seqNode.InnerText = buyer.BSMIDDLE
                    End If
                    seqNode = buyerNode.AppendChild(ccDoc.CreateElement("LASTNAME"))
                    If buyer.BSLASTNAME <> String.Empty Then
                        seqNode.InnerText = buyer.BSLASTNAME
                    End If
                End If
                ' The tax ID element is written for both individual and corporate buyers.
                seqNode = buyerNode.AppendChild(ccDoc.CreateElement("BUYERSSN"))
                If buyer.BSSSNTAXID <> String.Empty Then
                    seqNode.InnerText = buyer.BSSSNTAXID
                End If
                If buyer.BSTYPE = "C" Then
                    seqNode = buyerNode.AppendChild(ccDoc.CreateElement("CORPORATENAME"))
                    ' Get Corp Name
                    Dim corpRecord = (From bscorp As ccLink.BSCORP In fullFile.Bscorp
                                      Where bscorp.CORPFLAG = buyer.BSFLAG AndAlso bscorp.CORPORDER = buyer.BSORDER).Select(Function(corpRec) corpRec).FirstOrDefault
                    ' The first BSCORP row with the buyer's flag and order is used. With no match,
                    ' CORPORATENAME stays empty.
                    If corpRecord IsNot Nothing Then
                        If corpRecord.CORPNAME <> String.Empty Then
                            seqNode.InnerText = corpRecord.CORPNAME
                        End If
                    End If
                End If
            Next
            'Seller Info
            child = rootNode.AppendChild(ccDoc.CreateElement("SELLERS"))
            ' Sellers mirror the buyer block, using the "S" flag, the SELLER name prefix and a
            ' SELLERSSN element.
            Dim sellers = (From bs In fullFile.BSInfo
                           Where bs.BSFLAG = "S" Order By bs.BSORDER
                           Select bs).ToList
            For Each seller In sellers
                Dim sellerNode As XmlNode = child.AppendChild(ccDoc.CreateElement("SELLER" + (seller.BSORDER - 1).ToString))
                If seller.BSTYPE <> "C" Then
                    ' Individual
                    seqNode = sellerNode.AppendChild(ccDoc.CreateElement("FIRSTNAME"))
                    If seller.BSFIRST <> String.Empty Then
                        seqNode.InnerText = seller.BSFIRST
                    End If
                    seqNode = sellerNode.AppendChild(ccDoc.CreateElement("MIDDLENAME"))
                    If seller.BSMIDDLE <> String.Empty Then
                        seqNode.InnerText = seller.BSMIDDLE
                    End If
                    seqNode = sellerNode.AppendChild(ccDoc.CreateElement("LASTNAME"))
                    If seller.BSLASTNAME <> String.Empty Then
                        seqNode.InnerText = seller.BSLASTNAME
                    End If
                End If
                seqNode = sellerNode.AppendChild(ccDoc.CreateElement("SELLERSSN"))
                If seller.BSSSNTAXID <> String.Empty Then
                    seqNode.InnerText = seller.BSSSNTAXID
                End If
                If seller.BSTYPE = "C" Then
                    seqNode = sellerNode.AppendChild(ccDoc.CreateElement("CORPORATENAME"))
                    ' Get Corp Name
                    Dim corpRecord = (From bscorp As ccLink.BSCORP In fullFile.Bscorp
                                      Where bscorp.CORPFLAG = seller.BSFLAG AndAlso bscorp.CORPORDER = seller.BSORDER).Select(Function(corpRec) corpRec).FirstOrDefault
                    ' As with buyers, only the first BSCORP row matching the seller's flag and
                    ' order supplies the name. With no match, CORPORATENAME is left empty.
                    If corpRecord IsNot Nothing Then
                        If corpRecord.CORPNAME <> String.Empty Then
                            seqNode.InnerText = corpRecord.CORPNAME
                        End If
                    End If
                End If
            Next
            ' Locations
            child = rootNode.AppendChild(ccDoc.CreateElement("LOCATIONS"))
            ' Starting at -1 and incrementing before use gives LOCATION0 for the first property.
            ' Unlike buyers and sellers, the suffix here is the position in fullFile.Property.
            Dim propCounter As Integer = -1
            For Each Property1 In fullFile.Property
                ' increment main counter
                propCounter += 1
                ' Add new seq node
                Dim locationNode As XmlNode = child.AppendChild(ccDoc.CreateElement("LOCATION" + propCounter.ToString))
                ' Property Address
                ' Address1
                seqNode = locationNode.AppendChild(ccDoc.CreateElement("ADDRESS1"))
                If Property1.PROPSTREET <> String.Empty Then
                    seqNode.InnerText = Property1.PROPSTREET
                End If
                ' Address2
                seqNode = locationNode.AppendChild(ccDoc.CreateElement("ADDRESS2"))
                ' City
                seqNode = locationNode.AppendChild(ccDoc.CreateElement("CITY"))
                If Property1.PROPCITY <> String.Empty Then
                    seqNode.InnerText = Property1.PROPCITY
                End If
                ' ZipCode
                seqNode = locationNode.AppendChild(ccDoc.CreateElement("ZIPCODE"))
                If Property1.PROPZIP <> String.Empty Then
                    seqNode.InnerText = Property1.PROPZIP
                End If
                ' State
                seqNode = locationNode.AppendChild(ccDoc.CreateElement("STATECODE"))
                If Property1.PROPSTATE <> String.Empty Then
                    ' The stored state value passes through HelperFunctions.StateNameToInitials
                    ' before being written to STATECODE.
                    seqNode.InnerText = HelperFunctions.StateNameToInitials(Property1.PROPSTATE)
                End If
            Next
            ' Requirements
            child = rootNode.AppendChild(ccDoc.CreateElement("REQUIREMENTS"))
            ' Every requirement lands directly inside the single REQUIREMENTS element. Items from
            ' "CR" rows for all properties are written first.
            For Each Property1 In fullFile.Property
                ' SingleOrDefault throws when two PARCEL rows share a PROPID and a type code, and
                ' that aborts the whole export. A property with no parcel row adds nothing.
                Dim requirementRecord = (From par As ccLink.PARCEL In fullFile.Parcel
                                         Where par.PROPID = Property1.PROPIDENT AndAlso par.TYPECODE = "CR").Select(Function(par) par).SingleOrDefault
                If requirementRecord IsNot Nothing Then
                    ' The control is cleared, loaded with the row's rich text, and its Text
                    ' property is read. This turns formatted text into plain text before
                    ' splitting, and clearing first keeps the previous row's content from carrying
                    ' over.
                    _textControl.Text = String.Empty
                    _textControl.Load(requirementRecord.TEXT, StringStreamType.RichTextFormat)
                    _textControl.SelectAll()
                    ' Splits on the literal marker "[#]" and drops empty pieces. For example,
                    ' "A[#]B[#][#]C" gives three requirements: A, B and C. Pieces are not trimmed,
                    ' so spaces and line breaks around a marker stay in the text.
                    Dim splitString() As String = _textControl.Text.Split(New String() {"[#]"}, StringSplitOptions.RemoveEmptyEntries)
                    For Each requirement As String In splitString
                        seqNode = child.AppendChild(ccDoc.CreateElement("REQUIREMENT"))
                        seqNode.InnerText = requirement
                    Next
                End If
            Next
            ' This second pass adds the "CAR" rows to the same REQUIREMENTS element. As a result,
            ' all items from "CR" rows, across every property, come before any item from a "CAR"
            ' row.
            For Each Property1 In fullFile.Property
                ' As with the "CR" lookup, two "CAR" rows for one PROPID make SingleOrDefault
                ' throw and end the export.
                Dim amendRecord = (From par As ccLink.PARCEL In fullFile.Parcel
                                         Where par.PROPID = Property1.PROPIDENT AndAlso par.TYPECODE = "CAR").Select(Function(par) par).SingleOrDefault
                If amendRecord IsNot Nothing Then
                    _textControl.Text = String.Empty
                    _textControl.Load(amendRecord.TEXT, StringStreamType.RichTextFormat)
                    _textControl.SelectAll()
                    Dim splitString() As String = _textControl.Text.Split(New String() {"[#]"}, StringSplitOptions.RemoveEmptyEntries)
                    For Each requirement As String In splitString
                        seqNode = child.AppendChild(ccDoc.CreateElement("REQUIREMENT"))
                        seqNode.InnerText = requirement
                    Next
                End If
            Next
            ' Exceptions
            child = rootNode.AppendChild(ccDoc.CreateElement("EXCEPTIONS"))
            ' Exceptions use the same load-and-split steps on "CE" rows and write each piece as an
            ' EXCEPTION element. SingleOrDefault throws here too on duplicate rows.
            For Each Property1 In fullFile.Property
                Dim exceptionRecord = (From par As ccLink.PARCEL In fullFile.Parcel
                                       Where par.PROPID = Property1.PROPIDENT AndAlso par.TYPECODE = "CE").Select(Function(par) par).SingleOrDefault
                If exceptionRecord IsNot Nothing Then
                    _textControl.Text = String.Empty
                    _textControl.Load(exceptionRecord.TEXT, StringStreamType.RichTextFormat)
                    _textControl.SelectAll()
                    Dim splitString() As String = _textControl.Text.Split(New String() {"[#]"}, StringSplitOptions.RemoveEmptyEntries)
                    For Each importantNote As String In splitString
                        seqNode = child.AppendChild(ccDoc.CreateElement("EXCEPTION"))
                        seqNode.InnerText = importantNote
                    Next
                End If
            Next
            ' Legals
            child = rootNode.AppendChild(ccDoc.CreateElement("DESCRIPTIONS"))
            ' One DESCRIPTION holds a LEGAL for every property that has a legal ("LGL") parcel
            ' row. The legal text is kept whole, not split.
            Dim descriptionNode As XmlNode = child.AppendChild(ccDoc.CreateElement("DESCRIPTION"))
            ' DESCRIPTION is created before this loop, so it is present even when no property has
            ' a legal row.
            For Each Property1 In fullFile.Property
                Dim legalRecord = (From par As ccLink.PARCEL In fullFile.Parcel
                                   Where par.PROPID = Property1.PROPIDENT AndAlso par.TYPECODE = "LGL").Select(Function(par) par).SingleOrDefault
                If legalRecord IsNot Nothing Then
                    ' Unlike requirements and exceptions, the plain legal text is written whole,
                    ' so any "[#]" markers remain in it.
                    _textControl.Text = String.Empty
                    _textControl.Load(legalRecord.TEXT, StringStreamType.RichTextFormat)
                    _textControl.SelectAll()
                    Dim legalText As String = _textControl.Text
                    ' Add Legal Property Values
                    seqNode = descriptionNode.AppendChild(ccDoc.CreateElement("LEGAL"))
                    seqNode.InnerText = legalText
                End If
            Next
            ' Save XML Document
            ccDoc.Save(Path.GetTempPath() + HelperFunctions.ValidFileName(fileNo) + ".xml")
            ' Upload XML Document
            Dim documentID As Long = UploadDocument(Path.GetTempPath() + HelperFunctions.ValidFileName(fileNo) + ".xml")
            ' The ID is added only after UploadDocument returns, so a failed upload leaves the
            ' list empty.
            docIDList.Add(documentID)
        Catch ex As Exception
            ' Every exception, whether from the service call, a lookup, the text control, saving
            ' or uploading, is reported only through this message box. The method then returns
            ' normally.
            MessageBox.Show(ex.Message)
        End Try
        ' Callers can tell success from failure only by whether the list holds an entry.
        Return docIDList
    End Function ' ExportLandTech
End Class
