' Builds the remittance upload for one file and manages the policy documents that go with it.
' GenerateXML reads the file's local records, its CPL jackets from a TelteNexClient and two web
' API lists, fills a TheFundRemit.UploadPolicy section by section, and returns it serialized as
' XML. The grid's Docs command opens a TheFundRemitDocs dialog and writes the chosen owner and
' loan documents, their count and a Selected flag back into the bound row. MergeDoc loads one or
' more documents, combines them in a ServerTextControl, and saves the result as PDF/A under the
' file's archive folder. All three rely on form state such as args, dbEngine, creds, credsCollab,
' partner, docsInCloud, ClientID and dataSource.
Imports welteTix.ccLink
Imports welteTix.Models.Credentials
Imports Newtonsoft.Json
Imports System.IO
Imports File = System.IO.File
Imports Telerik.WinControls.UI

Partial Public Class TheFundRemittance
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Every record is read before xorder is built. A policy is added only for an owner or lender
    ''' record whose STATUS is "T", so the Policies list can end up empty. Several steps index the
    ''' first element of prop and Jackets, so the file needs at least one property record and one
    ''' jacket.
    ''' </summary>
    Public Function GenerateXML(fileNo As String, ClientNo As String) As String

        'Create database object
        Dim cc As CCMASTER = New CcMasterDAL(args(2), dbEngine).GetRecord(fileNo)

        ' The cc, tl and ti records are keyed by fileNo, as are property, parcels and endorsements,
        ' so all of them name the same file.
        Dim tl As TILENDER = New TiLendersDAL(args(2), dbEngine).GetRecord(fileNo.Trim())
        Dim ti As TIOWNER = New TiOwnersDAL(args(2), dbEngine).GetRecord(fileNo.Trim())

        Dim prop = New PropertyDAL(args(2), dbEngine).GetRecord(fileNo)
        Dim bparcels = New ParcelDAL(args(2), dbEngine).GetParcels(fileNo)
        Dim endorsements = New TiEndorsementsDAL(args(2), dbEngine).GetTiEndorsements(fileNo)
        Dim clientNoId As Integer
        Dim Jackets As List(Of tblCPLJacket) = Nothing
        ' clientNoId is declared just above and passed to the first lookup. The jacket query then
        ' uses both the ccMaster id and clientNoId, so the two calls must stay in this order.
        Dim conn = New ccLink.TelteNexClient
        Try
            Dim ccMasterID As Long = conn.GetCCMasterIdByClientNoAndFileNo(ClientNo, fileNo, clientNoId)
            Jackets = conn.GetJacketsByUnderwriterAndCCMasterID(ccMasterID, clientNoId, "TheFundCPLJacket").ToList()
        Finally
            ' The client is disposed through IDisposable in Finally, so it is released even when
            ' either lookup throws.
            If conn IsNot Nothing Then
                DirectCast(conn, IDisposable).Dispose()
            End If
        End Try

        'message generation
        Dim req = New ERecordingGetDocumentsRequest
        ' The request takes the client and file numbers from args(0) and args(1), not from the
        ' method's parameters.
        req.ClientNo = args(0)
        req.FileNo = args(1).Trim()
        req.ERecordingPartner = partner
        req.EmailID = creds.userName
        Dim docs = JsonConvert.DeserializeObject(Of List(Of tblErecordingOrder))(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "User/ERecording/GetERecordingDocumentsByPartner", JsonConvert.SerializeObject(req)))

        'endorsement
        Dim endodesc = JsonConvert.DeserializeObject(Of List(Of TheFundRemit.ValidEndorsement))(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Remittance/TheFund/GetValidEndorsements", ""))

        Dim arrApiKey As String() = credsCollab.Credential.APIKey.Split(";"c)

        ' create the object oand load the data that comes from a table in app db to be sent to collab folder with XML
        Dim xorder As New TheFundRemit.UploadPolicy

        ' load the Cred object
        xorder.Cred = New TheFundRemit.Cred
        ' The same collab username and password are also written into TransactionCommonFields
        ' below.
        With xorder.Cred
            .Username = credsCollab.Credential.CollabUserName
            .Password = credsCollab.Credential.CollabPassword
        End With

        xorder.TransactionCommonFields = New TheFundRemit.TransactionCommonFields

        xorder.TransactionCommonFields.Client = New TheFundRemit.Client
        xorder.TransactionCommonFields.Client.ClientName = "SelnoTor"
        xorder.TransactionCommonFields.Client.ClientVersion = "1.0"

        With xorder.TransactionCommonFields
            .FileReferenceNumber = fileNo
            .ClosingType = "Sale"

            ' ClosingDate is left unset when the file has no close date.
            If cc.CLOSEDATE IsNot Nothing Then
                ' The invariant culture keeps "/" as the date separator.
                .ClosingDate = cc.CLOSEDATE.Value.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)
            End If

            Dim uwpath As String = String.Empty
            ' The upper-cased args(2) loses its last six characters before "\UNDERWRITERS\" is
            ' appended. For example, "C:\TITLE\DATA\" becomes "C:\TITLE\UNDERWRITERS\". Substring
            ' throws if args(2) is shorter than six characters.
            uwpath = args(2).ToUpper().Substring(0, args(2).Length - 6) & "\UNDERWRITERS\"


            ' The underwriter name is looked up by cc.UWCODE in the underwriters folder built
            ' above.
            .UnderWriterName = New UwCodesDAL(uwpath, dbEngine).GetUwName(cc.UWCODE)
            ' The first jacket's ProductName is used as BranchNumber here and as BranchFileNumber
            ' on both policies.
            .BranchNumber = Jackets(0).ProductName
            .UserId = credsCollab.Credential.CollabUserName
            .Password = credsCollab.Credential.CollabPassword

            .RequestType = "UploadPolicies"
        End With

        xorder.Properties = New TheFundRemit.Properties()
        xorder.Properties.Property = New List(Of TheFundRemit.Property)()

        ' Each property record adds one Property entry, in the order the DAL returned them.
        For Each xp As ccLink.PROPERTY In prop

            Dim xpr = New TheFundRemit.Property()

            With xpr
                .Addr1 = xp.PROPSTREET
                .CountyName = xp.PROPCOUNTY
                .ShortLegalDescription = xp.SHORTLEGAL
                ' The full state name is converted to initials by StateRoutinesClass.
                .StateCode = StateRoutinesClass.StateNameToInitials(xp.PROPSTATE)
                .Zipcode = xp.PROPZIP
                .MunicipalityName = xp.PROPCITY

                ' Only the first legal ("LGL") parcel whose PROPID equals the property's PROPIDENT
                ' supplies the long legal. With no match, the long legal is left unset.
                Dim parcel = (From pr In bparcels Where pr.PROPID = xp.PROPIDENT AndAlso pr.TYPECODE = "LGL").FirstOrDefault

                If parcel IsNot Nothing Then
                    .LongLegalDescription = parcel.TEXT
                End If

            End With

            xorder.Properties.Property.Add(xpr)

        Next

        xorder.TransactionCommonFields.PolicyRatingData = New TheFundRemit.PolicyRatingData()

        With xorder.TransactionCommonFields.PolicyRatingData

            .RespaIndicator = "Y"
            .CoreTitleIndicator = "Y"

            ' Only the first property's type is checked, as a case-insensitive prefix match.
            ' "Residential Condo" sets the indicator; any other type leaves it unset.
            If prop(0).PROPTYPE.ToLower.StartsWith("residential") Then
                .ResidentialIndicator = "Y"
            End If


            ' A positive HOMEDISCNT on either the owner or the lender record is enough to set the
            ' discount flag.
            If ti.HOMEDISCNT > 0 OrElse tl.HOMEDISCNT > 0 Then
                .NewHomePurchaseDiscountIndicator = "Y"
            End If

            ' The comparison ignores case, so "timeshare" on either record also sets the flag.
            If String.Equals(tl.UWAREA, "TimeShare", StringComparison.OrdinalIgnoreCase) OrElse
               String.Equals(ti.UWAREA, "TimeShare", StringComparison.OrdinalIgnoreCase) Then
                .TimeShareIndicator = "Y"
            End If

        End With

        xorder.PriorPolicy = New TheFundRemit.PriorPolicy()

        With xorder.PriorPolicy
            ' A prior policy is reported only when the reissue is not applied and a reissue
            ' remittance exists. The exposure comes from REISSUEAMT. The same condition reduces
            ' the owner fee below.
            If ti.REISSUEAPP = False AndAlso ti.REISSUERMT IsNot Nothing Then
                .PriorPolicyIndicator = "Y"
                .PriorPolicyExposureAmount = ti.REISSUEAMT
            End If
        End With


        ' new policies section
        xorder.Policies = New TheFundRemit.Policies
        xorder.Policies.Policy = New List(Of TheFundRemit.Policy)

        ' owner policy , only add if exists 
        If ti.STATUS = "T" Then

            ' The owner policy is built only for an owner record with STATUS "T".
            Dim newPolicy1 As New TheFundRemit.Policy

            With newPolicy1
                .IncludePolicy = "Y"
                .PolicyType = "OF6"
                .PolicySerialNumber = ti.POLICYNO
                .LoanPriority = "1"
                If ti.EFFDATE IsNot Nothing Then
                    ' No culture is passed here, so the "/" in the format becomes the current
                    ' culture's date separator.
                    .EffectiveDate = ti.EFFDATE.Value.ToString("MM/dd/yyyy")
                End If

                .NameOfInsured = cc.BNAMESJOIN


                .PolicyExposureAmount = ti.COVERAGE
                .PolicyCalculatedAmount = ti.PREMIUM
                ' Example: with REMITTANCE 500 and REISSUERMT 120 under the reissue condition,
                ' PolicyUnderwriterFee becomes 380. When the condition does not hold, the full
                ' REMITTANCE is sent.
                Dim ov_Remit As Decimal = ti.REMITTANCE
                Dim ov_Prem As Decimal = ti.PREMIUM

                If ti.REISSUEAPP = False AndAlso ti.REISSUERMT IsNot Nothing Then
                    ov_Remit -= Convert.ToDecimal(ti.REISSUERMT)
                    ov_Prem -= Convert.ToDecimal(ti.REISSUEPRM)
                End If

                .PolicyUnderwriterFee = ov_Remit


                ' The recording block exists only when a recording date is present. Its county is
                ' always blank.
                If ti.RECDATE IsNot Nothing Then
                    .PolicyRecording = New TheFundRemit.PolicyRecording()
                    .PolicyRecording.RecordingDate = ti.RECDATE.Value.ToString("MM/dd/yyyy")
                    .PolicyRecording.BookNumber = ti.BOOKNO
                    .PolicyRecording.PageNumber = ti.PAGENO
                    .PolicyRecording.CountyName = String.Empty
                End If

                ' These fields are filled with empty strings or zero rather than left unset.
                .ReserveExposure = String.Empty
                .BranchFileNumber = Jackets(0).ProductName
                .PolicyDocType = String.Empty
                .PolicyDocName = String.Empty
                .PolicyImagePages = 0

                ' owner endorsements
                Dim ownerEndor = (From et In endorsements Where et.POLICYCD = "O").ToList()
                ' TotalEndorsements counts every owner endorsement with POLICYCD "O", including
                ' any skipped below for lacking a valid code. The total can therefore be larger
                ' than the number of entries added.
                .Endorsements = New TheFundRemit.Endorsements()
                .Endorsements.Endorsement = New List(Of TheFundRemit.Endorsement)()
                .Endorsements.TotalEndorsements = ownerEndor.Count

                For Each ot As ccLink.TIENDORSEMENT In ownerEndor

                    ' endodesc holds the valid endorsements returned by the GetValidEndorsements
                    ' GET call. An endorsement is sent only when its ENDNUMBER matches an
                    ' Endorse_Code there.
                    Dim sp As List(Of TheFundRemit.ValidEndorsement) = endodesc.Where(Function(m) m.Endorse_Code = ot.ENDNUMBER).ToList

                    If sp.Count > 0 Then
                        Dim endor As New TheFundRemit.Endorsement
                        'Endorsement should not be present in grid
                        endor.IncludeEndorsement = "Y"
                        endor.Process = "N"
                        endor.IncludeImage = "N"

                        ' sp is non-empty at this point, so FirstOrDefault finds an entry. Its
                        ' Form_type becomes the endorsement type.
                        endor.EndorsementType = (From ed In endodesc Where ed.Endorse_Code = ot.ENDNUMBER).FirstOrDefault.Form_type

                        ' Both the calculated and the charged amount are the endorsement's
                        ' PREMIUMDLR; the underwriter fee is REMITDLR.
                        endor.EndorsementCalculatedAmount = ot.PREMIUMDLR
                        endor.EndorsementChargedAmount = ot.PREMIUMDLR
                        endor.EndorsementUnderwriterFee = ot.REMITDLR

                        .Endorsements.Endorsement.Add(endor)
                    End If

                Next

                ' owner policy type
                .PolicyPrefix = "OF6"
                .AgentChargedAmount = String.Empty

            End With

            xorder.Policies.Policy.Add(newPolicy1)
        End If

        ' lender policy
        If tl.STATUS = "T" Then

            ' The lender policy is built only for a lender record with STATUS "T". It mirrors the
            ' owner policy with the "MF6" type.
            Dim newPolicy2 As New TheFundRemit.Policy

            With newPolicy2
                .IncludePolicy = "Y"
                .PolicyType = "MF6"
                .PolicySerialNumber = tl.POLICYNO
                .LoanPriority = "1"

                If tl.EFFDATE IsNot Nothing Then
                    .EffectiveDate = tl.EFFDATE.Value.ToString("MM/dd/yyyy")
                End If

                ' The insured name is the lender name from the cc record, not the buyer names used
                ' on the owner policy.
                .NameOfInsured = cc.LENDNAME

                .PolicyExposureAmount = tl.COVERAGE
                .PolicyCalculatedAmount = tl.PREMIUM
                ' Unlike the owner policy, the lender fee is the full REMITTANCE with no reissue
                ' deduction.
                .PolicyUnderwriterFee = tl.REMITTANCE

                If tl.RECDATE IsNot Nothing Then
                    .PolicyRecording = New TheFundRemit.PolicyRecording()
                    .PolicyRecording.RecordingDate = tl.RECDATE.Value.ToString("MM/dd/yyyy")
                    .PolicyRecording.BookNumber = tl.BOOKNO
                    .PolicyRecording.PageNumber = tl.PAGENO
                    .PolicyRecording.CountyName = String.Empty
                End If

                .ReserveExposure = String.Empty
                .BranchFileNumber = Jackets(0).ProductName
                .PolicyDocType = String.Empty
                .PolicyDocName = String.Empty
                .PolicyImagePages = 0

                ' lenders
                Dim lenderEndores = (From lt In endorsements Where lt.POLICYCD = "L").ToList()
                .Endorsements = New TheFundRemit.Endorsements()
                .Endorsements.Endorsement = New List(Of TheFundRemit.Endorsement)()
                .Endorsements.TotalEndorsements = lenderEndores.Count

                For Each lt As ccLink.TIENDORSEMENT In lenderEndores

                    Dim sp As List(Of TheFundRemit.ValidEndorsement) = endodesc.Where(Function(m) m.Endorse_Code = lt.ENDNUMBER).ToList

                    If sp.Count > 0 Then
                        Dim endor As New TheFundRemit.Endorsement

                        'Endorsement should not be present in grid
                        endor.IncludeEndorsement = "Y"
                        endor.Process = "N"
                        endor.IncludeImage = "N"

                        endor.EndorsementType = (From ed In endodesc Where ed.Endorse_Code = lt.ENDNUMBER).FirstOrDefault.Form_type

                        endor.EndorsementCalculatedAmount = lt.PREMIUMDLR
                        endor.EndorsementChargedAmount = lt.PREMIUMDLR
                        endor.EndorsementUnderwriterFee = lt.REMITDLR

                        .Endorsements.Endorsement.Add(endor)
                    End If

                Next

                ' lender policy type
                .PolicyPrefix = "MF6"
                .AgentChargedAmount = String.Empty

            End With

            xorder.Policies.Policy.Add(newPolicy2)

        End If

        ' The filled UploadPolicy is serialized to an XML string by HelperFunctions and returned
        ' to the caller.
        Return HelperFunctions.SerializeObject(xorder, GetType(TheFundRemit.UploadPolicy), "", New List(Of String))

    End Function

    ''' <summary>
    ''' Only the "Docs" command column does anything; clicks in other command cells are ignored.
    ''' </summary>
    Private Sub uxFilesList_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxFilesList.CommandCellClick
        Dim row As ExportExcel = CType(e.Row.DataBoundItem, ExportExcel)
        Dim ColumnName As String = e.Column.Name
        'modify button click on row 
        If ColumnName = "Docs" Then
            ' The dialog receives the form's shared state and a new TheFundRemittanceFile holding
            ' only the FileNo. It fills OwnerpolicyDocs and LoanpolicyDocs, which are read back
            ' after OK.
            Dim docsFrm As New TheFundRemitDocs With {
                  .clientId = ClientID,
                  .ccMasterId = row.ccMasterID,
                  .partner = partner,
                  .docsInCloud = docsInCloud,
                  .args = args,
                  .orderNumber = row.orderNumber,
                  .fileno = row.FileNo,
                  .creds = creds,
                  .dbEngine = dbEngine,
                  .fundRemitobject = New TheFundRemittanceFile With {.FileNo = row.FileNo}
                  }

            If docsFrm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                ' The row to update is the first item in dataSource with the same orderNumber.
                Dim data As ExportExcel = dataSource.Where(Function(f) f.orderNumber = row.orderNumber).FirstOrDefault()
                data.ownerDocs = docsFrm.fundRemitobject.OwnerpolicyDocs
                data.LoanDocs = docsFrm.fundRemitobject.LoanpolicyDocs
                ' DocsCount is the owner count plus the loan count, so 2 owner and 1 loan document
                ' give 3.
                data.DocsCount = 0
                data.DocsCount = data.ownerDocs.Count
                data.DocsCount = data.DocsCount + data.LoanDocs.Count
                ' Selected stays True only if every policy the dialog reports has at least one
                ' document. An owner policy with zero owner documents gives False; a file with
                ' neither policy gives True.
                Dim docsResult As Boolean = True
                If docsFrm.hasOwnerPolicy = True Then
                    If data.ownerDocs.Count = 0 Then
                        docsResult = False
                    End If
                End If
                If docsFrm.hasLenderPolicy = True Then
                    If data.LoanDocs.Count = 0 Then
                        docsResult = False
                    End If
                End If
                data.Selected = docsResult
            End If
            ' Setting DataSource to Nothing and back makes the grid re-read the updated row
            ' values.
            uxFilesList.DataSource = Nothing
            uxFilesList.DataSource = dataSource
        End If
    End Sub

    ''' <summary>
    ''' Documents come from the cloud API when docsInCloud is set, otherwise from the path on disk.
    ''' Either way the result is saved as PDF/A at args(2)\ARCHIVE DOCUMENTS\&lt;valid file
    ''' name&gt;\mergeDocName.
    ''' </summary>
    Private Function MergeDoc(policydocs As List(Of AttachDocuments), mergeDocName As String, ccmasterid As Long, fileNo As String) As Byte()
        Dim docBytes() As Byte = Nothing

        '** Create a new TX Text Control load settings object to set loading settings
        Dim loadSettings As New TXTextControl.LoadSettings() With {.LoadSubTextParts = True}
        ' With a single document, it is loaded and saved on its own.
        If policydocs.Count = 1 Then
            If docsInCloud Then
                docBytes = APIFunctions.GetDocumentBytes(policydocs(0).DocName, ClientID, ccmasterid)
            Else
                docBytes = File.ReadAllBytes(policydocs(0).Path)
            End If

            ' The ServerTextControl must be created before loading. Embeddable fonts are required,
            ' which PDF/A output depends on.
            Using tx As TXTextControl.ServerTextControl = New TXTextControl.ServerTextControl()
                tx.Create()
                tx.Clear()
                tx.FontSettings.EmbeddableFontsOnly = True

                ' getFormat picks the stream type from the document's name.
                Dim formattoload As TXTextControl.StreamType = getFormat(policydocs(0).DocName)
                tx.Load(docBytes, formattoload, loadSettings)
                Dim sv As New TXTextControl.SaveSettings()

                If Not (Directory.Exists(args(2) + "ARCHIVE DOCUMENTS\" + HelperFunctions.ValidFileName(fileNo))) Then
                    Directory.CreateDirectory(args(2) + "ARCHIVE DOCUMENTS\" + HelperFunctions.ValidFileName(fileNo))
                End If
                Dim Path As String = String.Concat(args(2), "ARCHIVE DOCUMENTS\", HelperFunctions.ValidFileName(fileNo), "\", mergeDocName)
                tx.Save(Path, TXTextControl.StreamType.AdobePDFA, sv)
            End Using
            ' This branch returns the document's bytes as they were read, not the saved PDF.
            Return docBytes
        Else
            ' firstTime turns True after the first document that yields bytes. That document is
            ' loaded, and each later one is appended starting on a new page. Documents that yield
            ' Nothing are skipped: for A (Nothing), B and C, B is loaded and C appended.
            Dim firstTime As Boolean = False
            Dim header() As Byte = Nothing

            Using serverTextControl As TXTextControl.ServerTextControl = New TXTextControl.ServerTextControl()

                '** Create the ServerTextControl

                serverTextControl.Create()
                serverTextControl.Clear()
                serverTextControl.FontSettings.EmbeddableFontsOnly = True

                For Each ps As AttachDocuments In policydocs
                    Dim policydocBytes() As Byte
                    If docsInCloud Then
                        policydocBytes = APIFunctions.GetDocumentBytes(ps.DocName, ClientID, ccmasterid)
                    Else
                        policydocBytes = File.ReadAllBytes(ps.Path)
                    End If

                    Dim formattoload As TXTextControl.StreamType = getFormat(ps.DocName)
                    If policydocBytes IsNot Nothing Then
                        If Not firstTime Then
                            serverTextControl.Load(policydocBytes, formattoload, loadSettings)
                            firstTime = True
                        Else
                            serverTextControl.Append(policydocBytes, formattoload, loadSettings, TXTextControl.AppendSettings.AppendPagesOnNewPage)
                        End If
                    End If

                Next

                Dim sv As New TXTextControl.SaveSettings()
                ' The archive folder is created when it does not exist yet.
                Directory.CreateDirectory(args(2) + "ARCHIVE DOCUMENTS\" + HelperFunctions.ValidFileName(fileNo))
                ' The merged output goes to the same archive path as in the single-document
                ' branch.
                Dim Path As String = String.Concat(args(2), "ARCHIVE DOCUMENTS\", HelperFunctions.ValidFileName(fileNo), "\", mergeDocName)
                serverTextControl.Save(Path, TXTextControl.StreamType.AdobePDFA, sv)
            End Using
            Return header
        End If

    End Function

End Class
