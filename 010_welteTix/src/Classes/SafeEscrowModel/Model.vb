' Defines the XML shape of a transaction, with settlement details, parties and money lines, for
' use with System.Xml.Serialization. Transaction is the root element "SafeEscrow-Transaction" in
' the empty namespace. It nests Address, BorrowerSeller arrays and four lists of Disbursement.
' Each serialized property only wraps a private field, and its attributes decide the element
' names; all child elements are written unqualified. Disbursement also carries XmlIgnore
' properties, which NewDisbursement fills with source bookkeeping and which never reach the XML.
' Receipts and grouped lists reuse the Disbursement type and only rename their item elements.
Namespace Classes.SafeEscrowModel

    ''' <summary>
    ''' XmlRoot fixes the document element name, so renaming the class does not change the XML.
    ''' IsNullable False stops a null root from being written as an xsi:nil element.
    ''' </summary>
    <Serializable(), System.CodeDom.Compiler.GeneratedCode("xsd", "4.6.81.0"), System.Diagnostics.DebuggerStepThrough(), System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlRoot("SafeEscrow-Transaction", [Namespace]:="", IsNullable:=False)>
    Public Class Transaction
        ''' <summary>
        ''' The element name comes from the wrapping property, TransactionId, not from the field
        ''' name.
        ''' </summary>
        Private idfield As String
        Private actionField As String
        ''' <summary>
        ''' This field backs the property SourceSystem, so the element is written as SourceSystem.
        ''' </summary>
        Private SourceDocumentField As String
        Private AgencyEINField As String
        Private fileSeqNbrField As String
        Private fileNumberField As String
        Private loanNumberField As String
        Private mortgageInsuranceCaseNumberField As String
        Private loanTypeField As String
        Private loanPurposeField As String
        Private settlementSheetField As String
        Private underwriterField As String
        Private branchNameField As String
        Private settlementAgentField As String
        ''' <summary>
        ''' Like propertyLocationField, this holds a nested Address object. It starts as Nothing
        ''' until a caller assigns one.
        ''' </summary>
        Private settlementLocationField As Address
        Private settlementDateField As String
        Private disbursementDateField As String
        ''' <summary>
        ''' Borrowers and sellers are fixed arrays, while the money lines below are lists that can
        ''' grow.
        ''' </summary>
        Private borrowersField() As BorrowerSeller
        Private sellersField() As BorrowerSeller
        Private lenderField As String
        Private propertyLocationField As Address
        ''' <summary>
        ''' None of the four lists is created here. Each stays Nothing until a caller assigns it, so
        ''' adding to it before then throws.
        ''' </summary>
        Private disbursementsField As List(Of Disbursement)
        Private receiptsField As List(Of Disbursement)
        Private groupeddisbursementsField As List(Of Disbursement)
        Private groupedreceiptsField As List(Of Disbursement)
        ''' <summary>
        ''' The default is False, and as a Boolean value type it always appears in the XML as "true"
        ''' or "false".
        ''' </summary>
        Private finalLedgerField As Boolean

        ''' <summary>
        ''' Unqualified form writes the element without a namespace prefix. The same setting is
        ''' repeated on every member.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property TransactionId As String
            Get
                Return Me.idfield
            End Get
            Set(value As String)
                Me.idfield = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property Action As String
            Get
                Return Me.actionField
            End Get
            Set(value As String)
                Me.actionField = value
            End Set
        End Property

        ''' <summary>
        ''' The public element name is SourceSystem, although the backing field says SourceDocument.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property SourceSystem As String
            Get
                Return Me.SourceDocumentField
            End Get
            Set(value As String)
                Me.SourceDocumentField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property AgencyEIN As String
            Get
                Return Me.AgencyEINField
            End Get
            Set(value As String)
                Me.AgencyEINField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property FileSeqNbr As String
            Get
                Return Me.fileSeqNbrField
            End Get
            Set(value As String)
                Me.fileSeqNbrField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property FileNumber As String
            Get
                Return Me.fileNumberField
            End Get
            Set(value As String)
                Me.fileNumberField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property LoanNumber As String
            Get
                Return Me.loanNumberField
            End Get
            Set(value As String)
                Me.loanNumberField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property MortgageInsuranceCaseNumber As String
            Get
                Return Me.mortgageInsuranceCaseNumberField
            End Get
            Set(value As String)
                Me.mortgageInsuranceCaseNumberField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property LoanType As String
            Get
                Return Me.loanTypeField
            End Get
            Set(value As String)
                Me.loanTypeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property LoanPurpose As String
            Get
                Return Me.loanPurposeField
            End Get
            Set(value As String)
                Me.loanPurposeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property SettlementSheet As String
            Get
                Return Me.settlementSheetField
            End Get
            Set(value As String)
                Me.settlementSheetField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property Underwriter As String
            Get
                Return Me.underwriterField
            End Get
            Set(value As String)
                Me.underwriterField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property BranchName As String
            Get
                Return Me.branchNameField
            End Get
            Set(value As String)
                Me.branchNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property SettlementAgent As String
            Get
                Return Me.settlementAgentField
            End Get
            Set(value As String)
                Me.settlementAgentField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property SettlementLocation As Address
            Get
                Return Me.settlementLocationField
            End Get
            Set(value As Address)
                Me.settlementLocationField = value
            End Set
        End Property

        ''' <summary>
        ''' Kept as String, so the serializer writes whatever text was assigned; no date format is
        ''' applied here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property SettlementDate As String
            Get
                Return Me.settlementDateField
            End Get
            Set(value As String)
                Me.settlementDateField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property DisbursementDate As String
            Get
                Return Me.disbursementDateField
            End Get
            Set(value As String)
                Me.disbursementDateField = value
            End Set
        End Property

        ''' <summary>
        ''' This has no DefaultValue, so FinalLedger is written on every serialization, including
        ''' when it is False.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property FinalLedger As Boolean
            Get
                Return Me.finalLedgerField
            End Get
            Set(value As Boolean)
                Me.finalLedgerField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlArray writes a Borrowers wrapper element, and XmlArrayItem names each entry Borrower.
        ''' IsNullable False means null entries are not written as xsi:nil.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),
         System.Xml.Serialization.XmlArrayItemAttribute("Borrower", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=False)>
        Public Property Borrowers() As BorrowerSeller()
            Get
                Return Me.borrowersField
            End Get
            Set(value() As BorrowerSeller)
                Me.borrowersField = value
            End Set
        End Property

        ''' <summary>
        ''' This has the same shape as Borrowers, producing a Sellers wrapper with Seller entries,
        ''' and uses the same BorrowerSeller type.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),
         System.Xml.Serialization.XmlArrayItemAttribute("Seller", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=False)>
        Public Property Sellers() As BorrowerSeller()
            Get
                Return Me.sellersField
            End Get
            Set(value() As BorrowerSeller)
                Me.sellersField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property Lender As String
            Get
                Return Me.lenderField
            End Get
            Set(value As String)
                Me.lenderField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property PropertyLocation As Address
            Get
                Return Me.propertyLocationField
            End Get
            Set(value As Address)
                Me.propertyLocationField = value
            End Set
        End Property

        ''' <summary>
        ''' No item name is given, so each entry is written under the type name, Disbursement,
        ''' inside a Disbursements wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),
         System.Xml.Serialization.XmlArrayItemAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=False)>
        Public Property Disbursements() As List(Of Disbursement)
            Get
                Return Me.disbursementsField
            End Get
            Set(value As List(Of Disbursement))
                Me.disbursementsField = value
            End Set
        End Property

        ''' <summary>
        ''' The items are Disbursement objects but are written as Receipt elements. Changing the
        ''' item name changes the XML contract, not the type.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),
         System.Xml.Serialization.XmlArrayItemAttribute("Receipt", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=False)>
        Public Property Receipts() As List(Of Disbursement)
            Get
                Return Me.receiptsField
            End Get
            Set(value As List(Of Disbursement))
                Me.receiptsField = value
            End Set
        End Property

        ''' <summary>
        ''' The wrapper element follows the property name exactly, including its lower-case
        ''' "grouped" prefix. Entries are named Disbursement as in Disbursements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),
         System.Xml.Serialization.XmlArrayItemAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=False)>
        Public Property groupedDisbursements() As List(Of Disbursement)
            Get
                Return Me.groupeddisbursementsField
            End Get
            Set(value As List(Of Disbursement))
                Me.groupeddisbursementsField = value
            End Set
        End Property

        ''' <summary>
        ''' This is the grouped counterpart of Receipts, so entries are again written as Receipt.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),
         System.Xml.Serialization.XmlArrayItemAttribute("Receipt", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=False)>
        Public Property groupedReceipts() As List(Of Disbursement)
            Get
                Return Me.groupedreceiptsField
            End Get
            Set(value As List(Of Disbursement))
                Me.groupedreceiptsField = value
            End Set
        End Property


    End Class

    ''' <summary>
    ''' Address has no XmlRoot, so it appears only nested, under the name of whichever property
    ''' refers to it.
    ''' </summary>
    <Serializable(), System.CodeDom.Compiler.GeneratedCode("xsd", "4.6.81.0"), System.Diagnostics.DebuggerStepThrough(), System.ComponentModel.DesignerCategory("code")>
    Public Class Address
        ''' <summary>
        ''' The five parts are plain strings with no validation. NewDisbursement fills Address1,
        ''' City, State and Zip, and never fills Address2.
        ''' </summary>
        Private address1Field As String
        Private address2Field As String
        Private cityField As String
        Private stateField As String
        Private zipField As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property Address1 As String
            Get
                Return Me.address1Field
            End Get
            Set(value As String)
                Me.address1Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property Address2 As String
            Get
                Return Me.address2Field
            End Get
            Set(value As String)
                Me.address2Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property City As String
            Get
                Return Me.cityField
            End Get
            Set(value As String)
                Me.cityField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property State As String
            Get
                Return Me.stateField
            End Get
            Set(value As String)
                Me.stateField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property Zip As String
            Get
                Return Me.zipField
            End Get
            Set(value As String)
                Me.zipField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Disbursement is one money line, used for both disbursements and receipts. Its serialized
    ''' part is GUID through HoldStatus, while the XmlIgnore properties keep the source values
    ''' alongside it.
    ''' </summary>
    <Serializable(), System.CodeDom.Compiler.GeneratedCode("xsd", "4.6.81.0"), System.Diagnostics.DebuggerStepThrough(), System.ComponentModel.DesignerCategory("code")>
    Public Class Disbursement
        Private gUIDField As String
        Private externalIdField As String
        Private descriptionField As String
        Private payeeField As String
        Private addressField As Address
        ''' <summary>
        ''' This starts equal to the DefaultValue("0") on Amount, and XmlSerializer leaves out a
        ''' member equal to its DefaultValue. An Amount of "0" is therefore omitted, while "125.50"
        ''' is written.
        ''' </summary>
        Private amountField As String = "0"
        ''' <summary>
        ''' This also starts at "0" and matches its DefaultValue, so Medium is omitted until
        ''' something like "Check" or "Wire" is set.
        ''' </summary>
        Private mediumField As String = "0"
        ''' <summary>
        ''' This starts empty while its DefaultValue is "0". An unset HoldStatus is therefore
        ''' written as an empty element, and only an exact "0" is omitted.
        ''' </summary>
        Private holdStatusField As String = String.Empty

        ''' <summary>
        ''' The XmlIgnore properties from here on are never serialized. NewDisbursement sets Group,
        ''' ID and CheckOrWire from a stored row or its defaults.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()>
        Public Property Group As Boolean

        <System.Xml.Serialization.XmlIgnore()>
        Public Property ID As Long

        <System.Xml.Serialization.XmlIgnore()>
        Public Property CheckOrWire As String

        ''' <summary>
        ''' The ChecksWorkUp path in NewDisbursement assigns a charge code that it also trims as
        ''' text, so that value must convert to a Long.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()>
        Public Property pcdsIncomeCodes As Long

        <System.Xml.Serialization.XmlIgnore()>
        Public Property pcdsIncomeSubCodes As String

        <System.Xml.Serialization.XmlIgnore()>
        Public Property pcdsIncomeGroups As Integer

        <System.Xml.Serialization.XmlIgnore()>
        Public Property pcdsIncomeDescriptions As String

        <System.Xml.Serialization.XmlIgnore()>
        Public Property pcdsPayors As String

        <System.Xml.Serialization.XmlIgnore()>
        Public Property pcdsPaymentAdvices As String

        ''' <summary>
        ''' This keeps the numeric amount, while the serialized Amount above is its String form.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()>
        Public Property pcdsAmounts As Decimal

        ''' <summary>
        ''' This keeps the original amount from the source row. It is set on both constructor paths
        ''' and never serialized.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()>
        Public Property pcdsAmountOriginals As Decimal

        <System.Xml.Serialization.XmlIgnore()>
        Public Property pcdsPrintOptions As String

        ''' <summary>
        ''' Only the Proceeds path sets this field, and pcdsLenderCredits, pcdsPaymentAdvices and
        ''' pcdsPrintOptions. On the ChecksWorkUp path they keep their type defaults.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()>
        Public Property pcdsIncomeFlags As Integer

        <System.Xml.Serialization.XmlIgnore()>
        Public Property pcdsLenderCredits As Integer

        ''' <summary>
        ''' NewDisbursement never sets GUID, so it stays Nothing unless other code assigns it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property GUID As String
            Get
                Return Me.gUIDField
            End Get
            Set(value As String)
                Me.gUIDField = value
            End Set
        End Property

        ''' <summary>
        ''' NewDisbursement builds this from the file number and the charge code, plus the sub-code
        ''' when present.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property ExternalId As String
            Get
                Return Me.externalIdField
            End Get
            Set(value As String)
                Me.externalIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property Description As String
            Get
                Return Me.descriptionField
            End Get
            Set(value As String)
                Me.descriptionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property Payee As String
            Get
                Return Me.payeeField
            End Get
            Set(value As String)
                Me.payeeField = value
            End Set
        End Property


        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property Address As Address
            Get
                Return Me.addressField
            End Get
            Set(value As Address)
                Me.addressField = value
            End Set
        End Property

        ''' <summary>
        ''' The XML carries Amount as text, so numeric values assigned through it are stored in
        ''' their string form.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),
         System.ComponentModel.DefaultValue("0")>
        Public Property Amount As String
            Get
                Return Me.amountField
            End Get
            Set(value As String)
                Me.amountField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),
         System.ComponentModel.DefaultValue("0")>
        Public Property Medium As String
            Get
                Return Me.mediumField
            End Get
            Set(value As String)
                Me.mediumField = value
            End Set
        End Property

        ''' <summary>
        ''' NewDisbursement sets this to the strings "true" or "false", and both differ from the "0"
        ''' default, so either is written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),
            System.ComponentModel.DefaultValue("0")>
        Public Property HoldStatus As String
            Get
                Return Me.holdStatusField
            End Get
            Set(value As String)
                Me.holdStatusField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One type serves both parties. Whether an entry is a borrower or a seller depends on which
    ''' Transaction array holds it and on its Type value.
    ''' </summary>
    <Serializable(), System.CodeDom.Compiler.GeneratedCode("xsd", "4.6.81.0"), System.Diagnostics.DebuggerStepThrough(), System.ComponentModel.DesignerCategory("code")>
    Public Class BorrowerSeller
        ''' <summary>
        ''' This is an enum value type, so Type is always written, using the enum member name.
        ''' </summary>
        Private typeField As BorrowerSellerType
        Private nameField As String
        Private addressField As Address
        Private emailField As String
        Private homePhoneField As String
        Private workPhoneField As String
        Private cellPhoneField As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property Type As BorrowerSellerType
            Get
                Return Me.typeField
            End Get
            Set(value As BorrowerSellerType)
                Me.typeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property Name As String
            Get
                Return Me.nameField
            End Get
            Set(value As String)
                Me.nameField = value
            End Set
        End Property

        ''' <summary>
        ''' This uses the same Address type as the Transaction locations and is Nothing until
        ''' assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property Address As Address
            Get
                Return Me.addressField
            End Get
            Set(value As Address)
                Me.addressField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property Email As String
            Get
                Return Me.emailField
            End Get
            Set(value As String)
                Me.emailField = value
            End Set
        End Property

        ''' <summary>
        ''' The three phone numbers are free text with no format enforced here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property HomePhone As String
            Get
                Return Me.homePhoneField
            End Get
            Set(value As String)
                Me.homePhoneField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property WorkPhone As String
            Get
                Return Me.workPhoneField
            End Get
            Set(value As String)
                Me.workPhoneField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property CellPhone As String
            Get
                Return Me.cellPhoneField
            End Get
            Set(value As String)
                Me.cellPhoneField = value
            End Set
        End Property

    End Class

End Namespace
