' Builds the full file names of the application's data tables and text files from the folders held
' in a DataPaths object, with one public string field per file. The constructor gives every field
' its value by joining one folder property with a fixed file name, so the files are spread over
' databases, calendar, escrow, documents, underwriter, paragraphs, state-county, templates and
' variables folders. Nothing is opened, created or checked for existence; callers read the fields
' to learn where each file lives.
Imports System.Runtime.InteropServices
Imports dalreZa

''' <summary>
''' ComVisible(True) exposes this class and its public fields to COM clients, so renaming or
''' removing a field changes what those clients see.
''' </summary>
<ComVisible(True)>
Public Class DatabaseNames

    ''' <summary>
    ''' Every field declared here is assigned in the constructor, so these empty values are replaced
    ''' before a caller can read an instance; a new field added here stays empty unless the
    ''' constructor also sets it.
    ''' </summary>
    Public Archiving As String = String.Empty
    Public ApptDate As String = String.Empty
    Public ApptItem As String = String.Empty
    Public ApptEvent As String = String.Empty
    Public AssignmentExistingMtg As String = String.Empty
    Public Bank As String = String.Empty
    Public BSCorp As String = String.Empty
    Public BSInfo As String = String.Empty
    Public Card As String = String.Empty
    Public CardGroups As String = String.Empty
    Public CCMaster As String = String.Empty
    Public CustClass As String = String.Empty
    Public CustsSvcs As String = String.Empty
    Public CritItems As String = String.Empty
    Public DataCall As String = String.Empty
    Public Deed As String = String.Empty
    Public DocumentRegistry As String = String.Empty
    Public Endorsemnt As String = String.Empty
    Public EscrowAgent As String = String.Empty
    Public EscrowFileNotes As String = String.Empty
    Public EscrowTxs As String = String.Empty
    Public ExistingMTG As String = String.Empty
    Public ExistMtgAtt As String = String.Empty
    Public FHALoanClause As String = String.Empty
    Public FileNotes As String = String.Empty
    Public FileProp As String = String.Empty
    Public GFE As String = String.Empty
    Public HUDDisclosure As String = String.Empty
    Public Invoices As String = String.Empty
    Public InvItems As String = String.Empty
    Public InvPaymnts As String = String.Empty
    Public Informant As String = String.Empty
    Public Joining As String = String.Empty
    Public JudgmentAttachment As String = String.Empty
    Public Judgment As String = String.Empty
    Public Manner As String = String.Empty
    Public NextFileNumber As String = String.Empty
    Public NextInvoiceNumber As String = String.Empty
    Public NoteList As String = String.Empty
    ''' <summary>
    ''' Square brackets let the keywords Operator and Property serve as field names.
    ''' </summary>
    Public [Operator] As String = String.Empty
    Public OrderClass As String = String.Empty
    Public OrderType As String = String.Empty
    Public Outsale As String = String.Empty
    Public Paragraphs As String = String.Empty
    Public Parcel As String = String.Empty
    Public PayoffReqdItems As String = String.Empty
    Public Phrases As String = String.Empty
    Public Prefix As String = String.Empty
    Public PropertyAssessment As String = String.Empty
    Public [Property] As String = String.Empty
    Public PropertyTaxes As String = String.Empty
    Public RecordedInstruments As String = String.Empty
    Public Salespersn As String = String.Empty
    Public SearchTypes As String = String.Empty
    Public Searcher As String = String.Empty
    Public SearcherST As String = String.Empty
    Public Security As String = String.Empty
    Public Services As String = String.Empty
    Public ServiceGrp As String = String.Empty
    Public SettlementCharges As String = String.Empty
    Public StandardLoanClause As String = String.Empty
    Public StateCounty As String = String.Empty
    Public StdRatesFileName As String = String.Empty
    Public SubCondo As String = String.Empty
    Public TaxLocate As String = String.Empty
    Public TaxName As String = String.Empty
    Public Templates As String = String.Empty
    Public TICommits As String = String.Empty
    Public TIEndorsements As String = String.Empty
    Public TILenders As String = String.Empty
    Public TIOwners As String = String.Empty
    Public TrackAct As String = String.Empty
    Public TrackGroup As String = String.Empty
    Public TrackMaster As String = String.Empty
    Public UserValues As String = String.Empty
    Public UserVariables As String = String.Empty
    Public UW As String = String.Empty
    Public VALoanClause As String = String.Empty
    Public Variable As String = String.Empty
    Public ZipCode As String = String.Empty
    Public Users As String = String.Empty
    Public UsersEsc As String = String.Empty

    ''' <summary>
    ''' Each folder from dataPath gets a file name appended with &amp; and no separator added, so
    ''' every folder property must already end with a path separator: a DatabasesPath of "C:\Data\"
    ''' gives Card = "C:\Data\CARDS.DBF", while "C:\Data" gives "C:\DataCARDS.DBF".
    ''' </summary>
    Public Sub New(ByVal dataPath As DataPaths)
        ' If dataPath is Nothing, the first member access in this block throws a
        ' NullReferenceException; if one folder property is Nothing, & treats it as an empty
        ' string and the field becomes a bare name such as "ARCHIVING.DBF", resolved against the
        ' current directory.
        With dataPath

            Archiving = .DatabasesPath & "ARCHIVING.DBF"
            ' The three appointment files come from CalendarPath rather than DatabasesPath.
            ApptDate = .CalendarPath & "OFFCDATE.DBF"
            ApptItem = .CalendarPath & "OFFCITEM.DBF"
            ApptEvent = .CalendarPath & "OFFCEVNT.DBF"
            ' Not every entry is a DBF table: AssignmentExistingMtg, FHALoanClause, HUDDisclosure,
            ' StandardLoanClause and VALoanClause name .TXT files, and NextFileNumber,
            ' NextInvoiceNumber and StdRatesFileName name .DAT files.
            AssignmentExistingMtg = .DatabasesPath & "AssignmentExistingMtg.TXT"
            ' Bank, EscrowAgent, EscrowFileNotes and EscrowTxs are the entries built from
            ' EscrowPath.
            Bank = .EscrowPath & "ESCROW_BANKS.DBF"
            BSCorp = .DatabasesPath & "BSCORP.DBF"
            BSInfo = .DatabasesPath & "BSINFO.DBF"
            ' Field names do not always match file names, for example Card gives CARDS.DBF,
            ' DocumentRegistry gives DOCTYPES.DBF and EscrowTxs gives ESCROW_XRFS.DBF, so trace a
            ' file by the name written here rather than by its field.
            Card = .DatabasesPath & "CARDS.DBF"
            CardGroups = .DatabasesPath & "CARDGROUPS.DBF"
            CCMaster = .DatabasesPath & "CCMASTER.DBF"
            CustClass = .DatabasesPath & "CUSTSCLASS.DBF"
            CustsSvcs = .DatabasesPath & "CUSTSSVCS.DBF"
            CritItems = .DatabasesPath & "CRITITEMS.DBF"
            DataCall = .DatabasesPath & "DATACALL.DBF"
            Deed = .DatabasesPath & "DEEDS.DBF"
            ' DocumentRegistry is the only entry built from DocumentsPath.
            DocumentRegistry = .DocumentsPath & "DOCTYPES.DBF"
            ' Endorsemnt, StdRatesFileName and UW are the entries that share UnderwriterPath.
            Endorsemnt = .UnderwriterPath & "ENDORSEMNT.DBF"
            EscrowAgent = .EscrowPath & "ESCROW_AGENT.DBF"
            EscrowFileNotes = .EscrowPath & "ESCROW_NOTES.DBF"
            EscrowTxs = .EscrowPath & "ESCROW_XRFS.DBF"
            ExistingMTG = .DatabasesPath & "EXISTMTG.DBF"
            ExistMtgAtt = .DatabasesPath & "EXISTMTGAT.DBF"
            FHALoanClause = .DatabasesPath & "FHALoanClause.TXT"
            FileNotes = .DatabasesPath & "FILENOTES.DBF"
            FileProp = .DatabasesPath & "FILEPROP.DBF"
            GFE = .DatabasesPath & "GFE.DBF"
            HUDDisclosure = .DatabasesPath & "HUDDISCLOSURE.TXT"
            Invoices = .DatabasesPath & "INVOICES.DBF"
            InvItems = .DatabasesPath & "INVITEMS.DBF"
            InvPaymnts = .DatabasesPath & "INVPAYMNTS.DBF"
            Informant = .DatabasesPath & "INFORMANT.DBF"
            Joining = .DatabasesPath & "JOINING.DBF"
            JudgmentAttachment = .DatabasesPath & "JUDGATTACH.DBF"
            Judgment = .DatabasesPath & "JUDGMENTS.DBF"
            Manner = .DatabasesPath & "MANNER.DBF"
            ' These fields hold only the .DAT file names; this class does no reading or writing of
            ' those files.
            NextFileNumber = .DatabasesPath & "NEXTFILE.DAT"
            NextInvoiceNumber = .DatabasesPath & "NEXTINV.DAT"
            NoteList = .DatabasesPath & "NOTELIST.DBF"
            [Operator] = .DatabasesPath & "OPERATORS.DBF"
            OrderClass = .DatabasesPath & "ORDERCLASS.DBF"
            OrderType = .DatabasesPath & "ORDERTYPE.DBF"
            Outsale = .DatabasesPath & "OUTSALES.DBF"
            ' Paragraphs, StateCounty and Templates each use their own folder property:
            ' ParagraphsPath, StateCountyPath and TemplatesPath.
            Paragraphs = .ParagraphsPath & "PARAGRAPHS.DBF"
            Parcel = .DatabasesPath & "PARCEL.DBF"
            PayoffReqdItems = .DatabasesPath & "PAYOFFSREQD.DBF"
            Phrases = .DatabasesPath & "PHRASES.DBF"
            Prefix = .DatabasesPath & "PREFIX.DBF"
            PropertyAssessment = .DatabasesPath & "PROPASSESS.DBF"
            [Property] = .DatabasesPath & "PROPERTY.DBF"
            PropertyTaxes = .DatabasesPath & "PROPTAXES.DBF"
            RecordedInstruments = .DatabasesPath & "RECINSTRUM.DBF"
            Salespersn = .DatabasesPath & "SALESPERSN.DBF"
            SearchTypes = .DatabasesPath & "SEARCHTYPES.DBF"
            Searcher = .DatabasesPath & "SEARCHERS.DBF"
            SearcherST = .DatabasesPath & "SEARCHERST.DBF"
            Security = .DatabasesPath & "SECURITY.DBF"
            Services = .DatabasesPath & "SERVICES.DBF"
            ServiceGrp = .DatabasesPath & "SERVICEGRP.DBF"
            SettlementCharges = .DatabasesPath & "SETLCHRGS.DBF"
            StandardLoanClause = .DatabasesPath & "StdLoanClause.TXT"
            StateCounty = .StateCountyPath & "STATE_COUNTIES.DBF"
            StdRatesFileName = .UnderwriterPath & "STDRATES.DAT"
            SubCondo = .DatabasesPath & "SUBCONDO.DBF"
            TaxLocate = .DatabasesPath & "TAXLOCATE.DBF"
            TaxName = .DatabasesPath & "TAXNAME.DBF"
            Templates = .TemplatesPath & "TEMPLATES.DBF"
            TICommits = .DatabasesPath & "TICOMMITS.DBF"
            TIEndorsements = .DatabasesPath & "TIENDORSEMENTS.DBF"
            TILenders = .DatabasesPath & "TILENDERS.DBF"
            TIOwners = .DatabasesPath & "TIOWNERS.DBF"
            TrackAct = .DatabasesPath & "TRACKACT.DBF"
            TrackGroup = .DatabasesPath & "TRACKGRP.DBF"
            TrackMaster = .DatabasesPath & "TRACKMSTR.DBF"
            UserValues = .DatabasesPath & "UserValues.DBF"
            ' UserVariables and Variable both come from VariablesPath, while UserValues, despite
            ' its similar name, sits under DatabasesPath.
            UserVariables = .VariablesPath & "User_Variables.DBF"
            UW = .UnderwriterPath & "UWCODES.DBF"
            VALoanClause = .DatabasesPath & "VALoanClause.TXT"
            Variable = .VariablesPath & "VARIABLES.DBF"
            ZipCode = .DatabasesPath & "ZIPCODES.DBF"
            ' The fields stay public and writable, so a caller can repoint one file after
            ' construction without affecting other instances.
            Users = .DatabasesPath & "USERS.DBF"
            UsersEsc = .DatabasesPath & "USERSESC.DBF"
        End With
    End Sub

End Class
