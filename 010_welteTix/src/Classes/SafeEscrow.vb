Imports System.IO
Imports System.Xml.Serialization
Imports Newtonsoft.Json

Namespace Classes
    ''' <summary>
    ''' The file's side of the SafeEscrow screen: builds the ledger transaction from the file's checks
    ''' workup (CHECK WORKUP\&lt;file&gt;.DAT, a ChecksWorkUpFile kept as JSON) and the CCMASTER record,
    ''' writes it as the service's XML, and marks released holds in the workup. args and dbEngine are
    ''' the form's; args(2) is the data path.
    ''' </summary>
    Public Class SafeEscrow
        Public args() As String
        Public dbEngine As DbRoutines = Nothing

        ''' <summary>
        ''' Every check line becomes a disbursement and every proceeds line a receipt, each taking
        ''' Group, CheckOrWire and ID from the row saved with an earlier submit for the same charge
        ''' code, sub-code and payee. TransactionId is empty, so a new transaction serializes it as
        ''' "&lt;TransactionId /&gt;". A missing workup file throws.
        ''' </summary>
        Public Function GenerateXML(datPath As String, ccMaster As ccLink.CCMASTER, ccMasterId As Long, userName As String) As SafeEscrowModel.Transaction
            Dim workUp As ChecksWorkUpFile = ReadWorkUp(datPath)
            Dim fileNo As String = ccMaster.FILENO.Trim

            Dim req As New TransactionRequest With {.ccMasterid = ccMasterId, .emailID = userName}
            Dim saved = JsonConvert.DeserializeObject(Of ProceedsDisbursementsresponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "SafeEscrow/GetProceedsDisbursements", JsonConvert.SerializeObject(req)))
            Dim savedDisbursements = If(saved IsNot Nothing AndAlso saved.disbursements IsNot Nothing, saved.disbursements, New List(Of tblSafeEscrowDisbursements))
            Dim savedProceeds = If(saved IsNot Nothing AndAlso saved.proceeds IsNot Nothing, saved.proceeds, New List(Of tblSafeEscrowProceed))

            Dim t As New SafeEscrowModel.Transaction With {
                .TransactionId = String.Empty,
                .FileNumber = fileNo,
                .LoanNumber = ccMaster.LOANNO,
                .MortgageInsuranceCaseNumber = ccMaster.FHAVACASNO,
                .SettlementAgent = ccMaster.SETLAGENT,
                .SettlementLocation = New SafeEscrowModel.Address With {.Address1 = ccMaster.SETLSTREET, .Address2 = ccMaster.SETLCITYST},
                .Lender = ccMaster.LENDNAME,
                .Disbursements = New List(Of SafeEscrowModel.Disbursement),
                .Receipts = New List(Of SafeEscrowModel.Disbursement)
            }
            If ccMaster.CLOSEDATE.HasValue Then t.SettlementDate = ccMaster.CLOSEDATE.Value.ToString("yyyy-MM-dd")
            If ccMaster.DISBURSEDT.HasValue Then t.DisbursementDate = ccMaster.DISBURSEDT.Value.ToString("yyyy-MM-dd")

            Dim prop = New PropertyDAL(args(2), dbEngine).GetRecord(fileNo, 1)
            If prop IsNot Nothing Then
                t.PropertyLocation = New SafeEscrowModel.Address With {.Address1 = prop.PROPSTREET, .City = prop.PROPCITY, .State = prop.PROPSTATE, .Zip = prop.PROPZIP}
            End If

            If workUp.Checks IsNot Nothing Then
                For Each c In workUp.Checks
                    Dim s = savedDisbursements.FirstOrDefault(Function(x) Val(x.chargeCode) = Val(c.ChargeCode) AndAlso x.ChargeSubCodes = c.ChargeSubCodes AndAlso x.ChxsPayee = c.ChxsPayee)
                    t.Disbursements.Add(New NewDisbursement(c, fileNo, s).Get())
                Next
            End If
            If workUp.proceeds IsNot Nothing Then
                For Each p In workUp.proceeds
                    Dim s = savedProceeds.FirstOrDefault(Function(x) Val(x.pcdsIncomeCodes) = p.pcdsIncomeCodes AndAlso x.pcdsIncomeSubCodes = p.pcdsIncomeSubCodes AndAlso x.pcdsPayors = p.pcdsPayors)
                    t.Receipts.Add(New NewDisbursement(p, fileNo, s).Get())
                Next
            End If

            Return t
        End Function

        ''' <summary>
        ''' XML with no declaration namespaces (no xsi/xsd attributes); empty strings are written as
        ''' self-closing elements such as "&lt;TransactionId /&gt;".
        ''' </summary>
        Public Shared Function SerializeObj(obj As Object) As String
            Dim ns As New XmlSerializerNamespaces
            ns.Add(String.Empty, String.Empty)
            Using sw As New StringWriter
                Call New XmlSerializer(obj.GetType).Serialize(sw, obj, ns)
                Return sw.ToString
            End Using
        End Function

        ''' <summary>
        ''' Each released hold takes the first held check line ("H") with its payee and amount off
        ''' hold: the print option is cleared, so the check is printed with the others, and the held
        ''' count drops by one. Holds with no such line change nothing. The workup is written back.
        ''' </summary>
        Public Sub ReleaseHOld(holds As List(Of Hold), datPath As String)
            Dim workUp As ChecksWorkUpFile = ReadWorkUp(datPath)
            If workUp.Checks Is Nothing Then Return

            For Each h In holds
                Dim c = workUp.Checks.FirstOrDefault(Function(x) x.chxsPrintOptions = "H" AndAlso x.ChxsPayee = h.Payee AndAlso CDec(Val(x.chxsAmounts)) = h.Amount)
                If c IsNot Nothing Then
                    c.chxsPrintOptions = String.Empty
                    workUp.chxsHeldInEscrow -= 1
                End If
            Next

            File.WriteAllText(datPath, JsonConvert.SerializeObject(workUp))
        End Sub

        Private Shared Function ReadWorkUp(datPath As String) As ChecksWorkUpFile
            Return JsonConvert.DeserializeObject(Of ChecksWorkUpFile)(File.ReadAllText(datPath))
        End Function

    End Class
End Namespace
