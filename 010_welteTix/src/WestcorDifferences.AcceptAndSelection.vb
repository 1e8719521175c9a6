' Accept copies the ticked grid rows into the cached file ccFile, then saves it. Cancel closes,
' and Select All and Unselect All only set the tick cell of every grid row. Each row is matched on
' its Code column. Master, commitment, lender and owner values come from the row's New cell, but
' party and property values come from the buyers, sellers and props lists at the position given by
' the slot number. Saving goes through DAL classes built from args(2) and dbEngine, each call
' given the trimmed args(1). The rich text blocks pass through _textControl to become RTF, and the
' last step reports the first entry of responses through a TelteNexClient.
#Region " Imports "
Imports EASendMail
Imports welteTix.ccLink
#End Region

Partial Public Class WestcorDifferences
    Inherits Telerik.WinControls.UI.RadForm

#Region " Event Delegates "

    ''' <summary>
    ''' Applies every ticked difference row to the in-memory file, then writes the touched records,
    ''' then the RTF text blocks, and marks the partner response last. A failure at any step stops
    ''' the rest, keeps earlier writes, and leaves the response unmarked.
    ''' </summary>
    Private Sub uxAcceptChanges_Click(sender As System.Object, e As System.EventArgs) Handles uxAcceptChanges.Click

        ' These flags decide which single-record tables are written after the loop.
        Dim masterUpdate As Boolean = False
        ' Set only by the ESTATE case, and only when the file is a refinance.
        Dim ownerUpdate As Boolean = False
        ' Set only by the ESTATE case, and only when the file is not a refinance.
        Dim lenderUpdate As Boolean = False
        ' Set by either commitment-number code. The effective date sets it only when its new value
        ' is non-empty.
        Dim commitUpdate As Boolean = False
        ' These hold one cached BSINFO per buyer or seller slot. Only slots that end up
        ' non-Nothing are saved.
        Dim buyer1BSInfo As BSINFO = Nothing
        ' Buyer slots 2 to 5 are looked up the same way, by BSORDER with BSFLAG "B".
        Dim buyer2BSInfo As BSINFO = Nothing
        Dim buyer3BSInfo As BSINFO = Nothing
        Dim buyer4BSInfo As BSINFO = Nothing
        Dim buyer5BSInfo As BSINFO = Nothing
        ' Seller slots mirror the buyer slots but match BSFLAG "S". A buyer and a seller with the
        ' same order are therefore separate entries: order 1 can exist once as "B" and once as
        ' "S".
        Dim seller1BSInfo As BSINFO = Nothing
        Dim seller2BSInfo As BSINFO = Nothing
        Dim seller3BSInfo As BSINFO = Nothing
        Dim seller4BSInfo As BSINFO = Nothing
        Dim seller5BSInfo As BSINFO = Nothing

        ' The message box is shown inside this Using, so the wait cursor stays on until the error
        ' is dismissed.
        Using New WaitCursor

            ' One Try covers the loop and every save after it. The first exception skips all later
            ' steps, including the response marking, and control goes straight to the message in
            ' the Catch.
            Try

                ' Rows are applied in grid order, which decides the winner when two rows write one
                ' field. For example, if a ticked COMMITNO row with "A1" comes before a ticked
                ' PLANTFILENUMBER row with "P9", COMMITNO ends up as "P9".
                For Each row In uxLienSearchDocumentsGridView.Rows
                    ' Cell 0 holds the row's tick. Unticked rows and rows with no new value change
                    ' nothing.
                    If row.Cells(0).Value = True Then
                        ' For party and property codes the New cell only gates the row. The stored
                        ' value is taken from the buyers, sellers or props lists, not from the
                        ' cell. A ticked row whose New cell is Nothing is skipped for every code,
                        ' including those.
                        If row.Cells("New").Value IsNot Nothing Then
                            ' The code is uppercased before matching, so the case of the stored
                            ' code does not matter. Codes not listed are ignored.
                            Select Case row.Cells("Code").Value.ToString.ToUpper
                                Case "BUYERBORROWER"
                                    ' The joined buyer names are stored exactly as the cell shows
                                    ' them, with no trimming or splitting into parties.
                                    ccFile.CCMaster.BNAMESJOIN = CStr(row.Cells("New").Value)
                                    masterUpdate = True

                                Case "OWNERSELLER"
                                    ' The joined seller names are stored the same way. They are
                                    ' independent of any SELLERn rows ticked in the same pass.
                                    ccFile.CCMaster.SNAMESJOIN = CStr(row.Cells("New").Value)
                                    masterUpdate = True

                                Case "MORTGAGEAMOUNT"
                                    ' An empty amount is stored as 0 instead of being passed to
                                    ' CInt, which cannot convert an empty string. CInt rounds half
                                    ' to even, so "250000.5" becomes 250000.
                                    If row.Cells("New").Value = String.Empty Then
                                        ' A ticked row with an empty value therefore clears the
                                        ' loan amount to 0 rather than leaving the old amount in
                                        ' place.
                                        ccFile.CCMaster.LOANAMOUNT = 0
                                    Else
                                        ccFile.CCMaster.LOANAMOUNT = CInt(row.Cells("New").Value)
                                    End If
                                    ' Every ticked amount row, including an empty one stored as 0,
                                    ' marks the master record for saving.
                                    masterUpdate = True
                                Case "PURCHASEPRICE"
                                    ' The sales price is converted with CDec, so cents are kept,
                                    ' unlike the loan amount.
                                    If row.Cells("New").Value = String.Empty Then
                                        ' As with the loan amount, a ticked empty price row clears
                                        ' the price to 0 and still marks the master record.
                                        ccFile.CCMaster.SALESPRICE = 0D
                                    Else
                                        ccFile.CCMaster.SALESPRICE = CDec(row.Cells("New").Value)
                                    End If
                                    masterUpdate = True

                                ' Both codes write the same field. If both rows are ticked, the
                                ' one later in the grid wins.
                                Case "COMMITNO", "PLANTFILENUMBER"
                                    ' An empty New value is stored as an empty commitment number
                                    ' and still marks the commitment record for saving, unlike the
                                    ' effective date below.
                                    ccFile.TiCommit.COMMITNO = CStr(row.Cells("New").Value)
                                    commitUpdate = True
                                Case "COMMITMENTEFFECTIVEDATE"
                                    ' An empty value leaves EFFDATE and EFFTIME as they were and
                                    ' does not set commitUpdate.
                                    If row.Cells("New").Value <> String.Empty Then
                                        ' CDate reads the text with the current culture's date
                                        ' rules. Text it cannot read throws here, and the Catch
                                        ' ends the accept.
                                        Dim tmp As Date = CDate(row.Cells("New").Value)
                                        ' Only the date part is kept in EFFDATE. The time of day
                                        ' goes to EFFTIME below.
                                        ccFile.TiCommit.EFFDATE = tmp.Date
                                        ' "HH" is the 24-hour hour, so 2:30:15 PM formats as
                                        ' "143015" and is stored as 143015. CInt drops any leading
                                        ' zero.
                                        ccFile.TiCommit.EFFTIME = CInt(tmp.ToString("HHmmss"))
                                        commitUpdate = True
                                    End If
                                ' The target record follows the file's REFINANCE flag as it stands
                                ' when the row is applied. The loop never changes that flag, so
                                ' every ESTATE row in one pass goes to the same record.
                                Case "ESTATE"

                                    ' A non-refinance writes the estate type to the lender record.
                                    ' A refinance writes it to the owner record.
                                    If ccFile.CCMaster.REFINANCE = False Then
                                        ccFile.TiLender.ESTATETYP = CStr(row.Cells("New").Value)
                                        lenderUpdate = True
                                    Else
                                        ccFile.TiOwner.ESTATETYP = CStr(row.Cells("New").Value)
                                        ownerUpdate = True
                                    End If
                                Case "TITLEVESTED"
                                    ' The vesting text goes through the master record, so it is
                                    ' saved by the same single master write as the names and
                                    ' amounts.
                                    ccFile.CCMaster.TITLEVEST = CStr(row.Cells("New").Value)
                                    masterUpdate = True
                                Case "BUYER1"
                                    ' Each party slot is looked up or created once, then reused.
                                    ' This way a name row and a joining-phrase row for the same
                                    ' party edit one BSINFO object, which is saved once after the
                                    ' loop. A new entry gets its flag ("B") and order set here
                                    ' because the name fields alone do not identify the slot.
                                    If buyer1BSInfo Is Nothing Then
                                        ' The Select returns the matching entries unchanged.
                                        ' FirstOrDefault gives Nothing when the file has no buyer
                                        ' with order 1, and when several match, the first one in
                                        ' ccFile.BSInfo is used.
                                        buyer1BSInfo = (From b In ccFile.BSInfo Where b.BSORDER = 1 AndAlso b.BSFLAG = "B").Select(Function(b) b).FirstOrDefault
                                        If buyer1BSInfo Is Nothing Then
                                            ' A new entry lives only in this variable and is not
                                            ' added to ccFile.BSInfo. It reaches the database
                                            ' through the BsInfoDAL write after the loop.
                                            buyer1BSInfo = New BSINFO
                                            buyer1BSInfo.BSFLAG = "B"
                                            buyer1BSInfo.BSORDER = 1
                                        End If
                                    End If
                                    ' The slot number minus one indexes buyers, so buyers must
                                    ' hold an entry at index 0 when this row is ticked.
                                    buyer1BSInfo.BSFIRST = buyers(0).BSFIRST
                                    buyer1BSInfo.BSMIDDLE = buyers(0).BSMIDDLE
                                    buyer1BSInfo.BSLASTNAME = buyers(0).BSLASTNAME
                                    ' Only the first and middle part is trimmed. First "Ann",
                                    ' middle "" and last "Lee" gives "Ann Lee". With middle "M" it
                                    ' gives "Ann M Lee". With first and middle both empty, the
                                    ' result starts with a space.
                                    buyer1BSInfo.BSNAME = (buyer1BSInfo.BSFIRST & " " & buyer1BSInfo.BSMIDDLE).Trim
                                    ' The last name is appended untrimmed, so an empty last name
                                    ' leaves a trailing space: first "Ann", middle "", last ""
                                    ' gives "Ann ".
                                    buyer1BSInfo.BSNAME = buyer1BSInfo.BSNAME & " " & buyer1BSInfo.BSLASTNAME
                                ' A joining-phrase row copies only BSJOINING. Names stay as they
                                ' were unless the BUYER1 row is ticked too.
                                Case "BUYER1JOININGPHRASE"
                                    ' This runs the same lookup as BUYER1. Whichever of the two
                                    ' rows comes first in the grid finds or creates the slot, and
                                    ' the other one reuses that object.
                                    If buyer1BSInfo Is Nothing Then
                                        buyer1BSInfo = (From b In ccFile.BSInfo Where b.BSORDER = 1 AndAlso b.BSFLAG = "B").Select(Function(b) b).FirstOrDefault
                                        If buyer1BSInfo Is Nothing Then
                                            buyer1BSInfo = New BSINFO
                                            buyer1BSInfo.BSFLAG = "B"
                                            buyer1BSInfo.BSORDER = 1
                                        End If
                                    End If
                                    ' The phrase is read from buyers(0), not from the row's New
                                    ' cell, which here only decides whether the row is applied.
                                    buyer1BSInfo.BSJOINING = buyers(0).BSJOINING

                                ' Buyers 2 to 5 repeat the buyer 1 pattern with BSORDER 2 to 5 and
                                ' buyers(1) to buyers(4).
                                Case "BUYER2"
                                    If buyer2BSInfo Is Nothing Then
                                        ' Each order has its own lookup and variable. Ticking only
                                        ' BUYER3, for example, finds or creates just the order 3
                                        ' entry, and the other orders are neither loaded nor
                                        ' saved.
                                        buyer2BSInfo = (From b In ccFile.BSInfo Where b.BSORDER = 2 AndAlso b.BSFLAG = "B").Select(Function(b) b).FirstOrDefault
                                        If buyer2BSInfo Is Nothing Then
                                            buyer2BSInfo = New BSINFO
                                            buyer2BSInfo.BSFLAG = "B"
                                            buyer2BSInfo.BSORDER = 2
                                        End If
                                    End If
                                    buyer2BSInfo.BSFIRST = buyers(1).BSFIRST
                                    buyer2BSInfo.BSMIDDLE = buyers(1).BSMIDDLE
                                    buyer2BSInfo.BSLASTNAME = buyers(1).BSLASTNAME
                                    buyer2BSInfo.BSNAME = (buyer2BSInfo.BSFIRST & " " & buyer2BSInfo.BSMIDDLE).Trim
                                    buyer2BSInfo.BSNAME = buyer2BSInfo.BSNAME & " " & buyer2BSInfo.BSLASTNAME
                                Case "BUYER2JOININGPHRASE"
                                    If buyer2BSInfo Is Nothing Then
                                        buyer2BSInfo = (From b In ccFile.BSInfo Where b.BSORDER = 2 AndAlso b.BSFLAG = "B").Select(Function(b) b).FirstOrDefault
                                        If buyer2BSInfo Is Nothing Then
                                            buyer2BSInfo = New BSINFO
                                            buyer2BSInfo.BSFLAG = "B"
                                            buyer2BSInfo.BSORDER = 2
                                        End If
                                    End If
                                    buyer2BSInfo.BSJOINING = buyers(1).BSJOINING

                                Case "BUYER3"
                                    If buyer3BSInfo Is Nothing Then
                                        buyer3BSInfo = (From b In ccFile.BSInfo Where b.BSORDER = 3 AndAlso b.BSFLAG = "B").Select(Function(b) b).FirstOrDefault
                                        If buyer3BSInfo Is Nothing Then
                                            buyer3BSInfo = New BSINFO
                                            buyer3BSInfo.BSFLAG = "B"
                                            buyer3BSInfo.BSORDER = 3
                                        End If
                                    End If
                                    buyer3BSInfo.BSFIRST = buyers(2).BSFIRST
                                    buyer3BSInfo.BSMIDDLE = buyers(2).BSMIDDLE
                                    buyer3BSInfo.BSLASTNAME = buyers(2).BSLASTNAME
                                    buyer3BSInfo.BSNAME = (buyer3BSInfo.BSFIRST & " " & buyer3BSInfo.BSMIDDLE).Trim
                                    buyer3BSInfo.BSNAME = buyer3BSInfo.BSNAME & " " & buyer3BSInfo.BSLASTNAME
                                Case "BUYER3JOININGPHRASE"
                                    If buyer3BSInfo Is Nothing Then
                                        buyer3BSInfo = (From b In ccFile.BSInfo Where b.BSORDER = 3 AndAlso b.BSFLAG = "B").Select(Function(b) b).FirstOrDefault
                                        If buyer3BSInfo Is Nothing Then
                                            buyer3BSInfo = New BSINFO
                                            buyer3BSInfo.BSFLAG = "B"
                                            buyer3BSInfo.BSORDER = 3
                                        End If
                                    End If
                                    buyer3BSInfo.BSJOINING = buyers(2).BSJOINING
                                Case "BUYER4"
                                    If buyer4BSInfo Is Nothing Then
                                        buyer4BSInfo = (From b In ccFile.BSInfo Where b.BSORDER = 4 AndAlso b.BSFLAG = "B").Select(Function(b) b).FirstOrDefault
                                        If buyer4BSInfo Is Nothing Then
                                            buyer4BSInfo = New BSINFO
                                            buyer4BSInfo.BSFLAG = "B"
                                            buyer4BSInfo.BSORDER = 4
                                        End If
                                    End If
                                    buyer4BSInfo.BSFIRST = buyers(3).BSFIRST
                                    buyer4BSInfo.BSMIDDLE = buyers(3).BSMIDDLE
                                    buyer4BSInfo.BSLASTNAME = buyers(3).BSLASTNAME
                                    buyer4BSInfo.BSNAME = (buyer4BSInfo.BSFIRST & " " & buyer4BSInfo.BSMIDDLE).Trim
                                    buyer4BSInfo.BSNAME = buyer4BSInfo.BSNAME & " " & buyer4BSInfo.BSLASTNAME
                                Case "BUYER4JOININGPHRASE"
                                    If buyer4BSInfo Is Nothing Then
                                        buyer4BSInfo = (From b In ccFile.BSInfo Where b.BSORDER = 4 AndAlso b.BSFLAG = "B").Select(Function(b) b).FirstOrDefault
                                        If buyer4BSInfo Is Nothing Then
                                            buyer4BSInfo = New BSINFO
                                            buyer4BSInfo.BSFLAG = "B"
                                            buyer4BSInfo.BSORDER = 4
                                        End If
                                    End If
                                    buyer4BSInfo.BSJOINING = buyers(3).BSJOINING
                                Case "BUYER5"
                                    If buyer5BSInfo Is Nothing Then
                                        buyer5BSInfo = (From b In ccFile.BSInfo Where b.BSORDER = 5 AndAlso b.BSFLAG = "B").Select(Function(b) b).FirstOrDefault
                                        If buyer5BSInfo Is Nothing Then
                                            buyer5BSInfo = New BSINFO
                                            buyer5BSInfo.BSFLAG = "B"
                                            buyer5BSInfo.BSORDER = 5
                                        End If
                                    End If
                                    buyer5BSInfo.BSFIRST = buyers(4).BSFIRST
                                    buyer5BSInfo.BSMIDDLE = buyers(4).BSMIDDLE
                                    buyer5BSInfo.BSLASTNAME = buyers(4).BSLASTNAME
                                    buyer5BSInfo.BSNAME = (buyer5BSInfo.BSFIRST & " " & buyer5BSInfo.BSMIDDLE).Trim
                                    buyer5BSInfo.BSNAME = buyer5BSInfo.BSNAME & " " & buyer5BSInfo.BSLASTNAME
                                Case "BUYER5JOININGPHRASE"
                                    If buyer5BSInfo Is Nothing Then
                                        buyer5BSInfo = (From b In ccFile.BSInfo Where b.BSORDER = 5 AndAlso b.BSFLAG = "B").Select(Function(b) b).FirstOrDefault
                                        If buyer5BSInfo Is Nothing Then
                                            buyer5BSInfo = New BSINFO
                                            buyer5BSInfo.BSFLAG = "B"
                                            buyer5BSInfo.BSORDER = 5
                                        End If
                                    End If
                                    buyer5BSInfo.BSJOINING = buyers(4).BSJOINING
                                ' Sellers repeat the buyer pattern with BSFLAG "S" and the sellers
                                ' list, for orders 1 to 5.
                                Case "SELLER1"
                                    If seller1BSInfo Is Nothing Then
                                        seller1BSInfo = (From b In ccFile.BSInfo Where b.BSORDER = 1 AndAlso b.BSFLAG = "S").Select(Function(b) b).FirstOrDefault
                                        If seller1BSInfo Is Nothing Then
                                            seller1BSInfo = New BSINFO
                                            seller1BSInfo.BSFLAG = "S"
                                            seller1BSInfo.BSORDER = 1
                                        End If
                                    End If
                                    seller1BSInfo.BSFIRST = sellers(0).BSFIRST
                                    seller1BSInfo.BSMIDDLE = sellers(0).BSMIDDLE
                                    seller1BSInfo.BSLASTNAME = sellers(0).BSLASTNAME
                                    ' Seller names follow the buyer rule: first "Joe", middle ""
                                    ' and last "Ray" gives "Joe Ray".
                                    seller1BSInfo.BSNAME = (seller1BSInfo.BSFIRST & " " & seller1BSInfo.BSMIDDLE).Trim
                                    seller1BSInfo.BSNAME = seller1BSInfo.BSNAME & " " & seller1BSInfo.BSLASTNAME
                                Case "SELLER1JOININGPHRASE"
                                    If seller1BSInfo Is Nothing Then
                                        seller1BSInfo = (From b In ccFile.BSInfo Where b.BSORDER = 1 AndAlso b.BSFLAG = "S").Select(Function(b) b).FirstOrDefault
                                        If seller1BSInfo Is Nothing Then
                                            seller1BSInfo = New BSINFO
                                            seller1BSInfo.BSFLAG = "S"
                                            seller1BSInfo.BSORDER = 1
                                        End If
                                    End If
                                    seller1BSInfo.BSJOINING = sellers(0).BSJOINING
                                Case "SELLER2"
                                    If seller2BSInfo Is Nothing Then
                                        seller2BSInfo = (From b In ccFile.BSInfo Where b.BSORDER = 2 AndAlso b.BSFLAG = "S").Select(Function(b) b).FirstOrDefault
                                        If seller2BSInfo Is Nothing Then
                                            seller2BSInfo = New BSINFO
                                            seller2BSInfo.BSFLAG = "S"
                                            seller2BSInfo.BSORDER = 2
                                        End If
                                    End If
                                    seller2BSInfo.BSFIRST = sellers(1).BSFIRST
                                    seller2BSInfo.BSMIDDLE = sellers(1).BSMIDDLE
                                    seller2BSInfo.BSLASTNAME = sellers(1).BSLASTNAME
                                    seller2BSInfo.BSNAME = (seller2BSInfo.BSFIRST & " " & seller2BSInfo.BSMIDDLE).Trim
                                    seller2BSInfo.BSNAME = seller2BSInfo.BSNAME & " " & seller2BSInfo.BSLASTNAME
                                Case "SELLER2JOININGPHRASE"
                                    If seller2BSInfo Is Nothing Then
                                        seller2BSInfo = (From b In ccFile.BSInfo Where b.BSORDER = 2 AndAlso b.BSFLAG = "S").Select(Function(b) b).FirstOrDefault
                                        If seller2BSInfo Is Nothing Then
                                            seller2BSInfo = New BSINFO
                                            seller2BSInfo.BSFLAG = "S"
                                            seller2BSInfo.BSORDER = 2
                                        End If
                                    End If
                                    seller2BSInfo.BSJOINING = sellers(1).BSJOINING
                                Case "SELLER3"
                                    If seller3BSInfo Is Nothing Then
                                        seller3BSInfo = (From b In ccFile.BSInfo Where b.BSORDER = 3 AndAlso b.BSFLAG = "S").Select(Function(b) b).FirstOrDefault
                                        If seller3BSInfo Is Nothing Then
                                            seller3BSInfo = New BSINFO
                                            seller3BSInfo.BSFLAG = "S"
                                            seller3BSInfo.BSORDER = 3
                                        End If
                                    End If
                                    seller3BSInfo.BSFIRST = sellers(2).BSFIRST
                                    seller3BSInfo.BSMIDDLE = sellers(2).BSMIDDLE
                                    seller3BSInfo.BSLASTNAME = sellers(2).BSLASTNAME
                                    seller3BSInfo.BSNAME = (seller3BSInfo.BSFIRST & " " & seller3BSInfo.BSMIDDLE).Trim
                                    seller3BSInfo.BSNAME = seller3BSInfo.BSNAME & " " & seller3BSInfo.BSLASTNAME
                                Case "SELLER3JOININGPHRASE"
                                    If seller3BSInfo Is Nothing Then
                                        seller3BSInfo = (From b In ccFile.BSInfo Where b.BSORDER = 3 AndAlso b.BSFLAG = "S").Select(Function(b) b).FirstOrDefault
                                        If seller3BSInfo Is Nothing Then
                                            seller3BSInfo = New BSINFO
                                            seller3BSInfo.BSFLAG = "S"
                                            seller3BSInfo.BSORDER = 3
                                        End If
                                    End If
                                    seller3BSInfo.BSJOINING = sellers(2).BSJOINING
                                Case "SELLER4"
                                    If seller4BSInfo Is Nothing Then
                                        seller4BSInfo = (From b In ccFile.BSInfo Where b.BSORDER = 4 AndAlso b.BSFLAG = "S").Select(Function(b) b).FirstOrDefault
                                        If seller4BSInfo Is Nothing Then
                                            seller4BSInfo = New BSINFO
                                            seller4BSInfo.BSFLAG = "S"
                                            seller4BSInfo.BSORDER = 4
                                        End If
                                    End If
                                    seller4BSInfo.BSFIRST = sellers(3).BSFIRST
                                    seller4BSInfo.BSMIDDLE = sellers(3).BSMIDDLE
                                    seller4BSInfo.BSLASTNAME = sellers(3).BSLASTNAME
                                    seller4BSInfo.BSNAME = (seller4BSInfo.BSFIRST & " " & seller4BSInfo.BSMIDDLE).Trim
                                    seller4BSInfo.BSNAME = seller4BSInfo.BSNAME & " " & seller4BSInfo.BSLASTNAME
                                Case "SELLER4JOININGPHRASE"
                                    If seller4BSInfo Is Nothing Then
                                        seller4BSInfo = (From b In ccFile.BSInfo Where b.BSORDER = 4 AndAlso b.BSFLAG = "S").Select(Function(b) b).FirstOrDefault
                                        If seller4BSInfo Is Nothing Then
                                            seller4BSInfo = New BSINFO
                                            seller4BSInfo.BSFLAG = "S"
                                            seller4BSInfo.BSORDER = 4
                                        End If
                                    End If
                                    seller4BSInfo.BSJOINING = sellers(3).BSJOINING
                                Case "SELLER5"
                                    If seller5BSInfo Is Nothing Then
                                        seller5BSInfo = (From b In ccFile.BSInfo Where b.BSORDER = 5 AndAlso b.BSFLAG = "S").Select(Function(b) b).FirstOrDefault
                                        If seller5BSInfo Is Nothing Then
                                            seller5BSInfo = New BSINFO
                                            seller5BSInfo.BSFLAG = "S"
                                            seller5BSInfo.BSORDER = 5
                                        End If
                                    End If
                                    seller5BSInfo.BSFIRST = sellers(4).BSFIRST
                                    seller5BSInfo.BSMIDDLE = sellers(4).BSMIDDLE
                                    seller5BSInfo.BSLASTNAME = sellers(4).BSLASTNAME
                                    seller5BSInfo.BSNAME = (seller5BSInfo.BSFIRST & " " & seller5BSInfo.BSMIDDLE).Trim
                                    seller5BSInfo.BSNAME = seller5BSInfo.BSNAME & " " & seller5BSInfo.BSLASTNAME
                                Case "SELLER5JOININGPHRASE"
                                    If seller5BSInfo Is Nothing Then
                                        seller5BSInfo = (From b In ccFile.BSInfo Where b.BSORDER = 5 AndAlso b.BSFLAG = "S").Select(Function(b) b).FirstOrDefault
                                        If seller5BSInfo Is Nothing Then
                                            seller5BSInfo = New BSINFO
                                            seller5BSInfo.BSFLAG = "S"
                                            seller5BSInfo.BSORDER = 5
                                        End If
                                    End If
                                    seller5BSInfo.BSJOINING = sellers(4).BSJOINING
                                Case "PROPERTY1COUNTY"
                                    ' A property slot holding Nothing is skipped. Unlike party
                                    ' entries, a missing property record is never created here.
                                    If ccFile.Property(0) IsNot Nothing Then ccFile.Property(0).PROPCOUNTY = props(0).PROPCOUNTY
                                Case "PROPERTY2COUNTY"
                                    If ccFile.Property(1) IsNot Nothing Then ccFile.Property(1).PROPCOUNTY = props(1).PROPCOUNTY
                                Case "PROPERTY3COUNTY"
                                    If ccFile.Property(2) IsNot Nothing Then ccFile.Property(2).PROPCOUNTY = props(2).PROPCOUNTY
                                ' Each property code maps its number N to ccFile.Property(N-1) and
                                ' props(N-1). Only numbers 1 to 3 are listed, so a fourth or later
                                ' property is never changed from the grid.
                                Case "PROPERTY1PARCELID"
                                    If ccFile.Property(0) IsNot Nothing Then ccFile.Property(0).PARCELID = props(0).PARCELID
                                Case "PROPERTY2PARCELID"
                                    If ccFile.Property(1) IsNot Nothing Then ccFile.Property(1).PARCELID = props(1).PARCELID
                                Case "PROPERTY3PARCELID"
                                    If ccFile.Property(2) IsNot Nothing Then ccFile.Property(2).PARCELID = props(2).PARCELID
                                ' Only the property's short legal field changes here. The full
                                ' legal text is saved separately as the "LGL" block, and only when
                                ' the legal check box is on.
                                Case "PROPERTY1SHORTLEGAL"
                                    If ccFile.Property(0) IsNot Nothing Then ccFile.Property(0).SHORTLEGAL = props(0).SHORTLEGAL
                                Case "PROPERTY2SHORTLEGAL"
                                    If ccFile.Property(1) IsNot Nothing Then ccFile.Property(1).SHORTLEGAL = props(1).SHORTLEGAL
                                Case "PROPERTY3SHORTLEGAL"
                                    If ccFile.Property(2) IsNot Nothing Then ccFile.Property(2).SHORTLEGAL = props(2).SHORTLEGAL
                                ' Street, city and zip are copied as they are. Only the state goes
                                ' through a conversion.
                                Case "PROPERTY1STREET"
                                    If ccFile.Property(0) IsNot Nothing Then ccFile.Property(0).PROPSTREET = props(0).PROPSTREET
                                Case "PROPERTY2STREET"
                                    If ccFile.Property(1) IsNot Nothing Then ccFile.Property(1).PROPSTREET = props(1).PROPSTREET
                                Case "PROPERTY3STREET"
                                    If ccFile.Property(2) IsNot Nothing Then ccFile.Property(2).PROPSTREET = props(2).PROPSTREET
                                Case "PROPERTY1CITY"
                                    If ccFile.Property(0) IsNot Nothing Then ccFile.Property(0).PROPCITY = props(0).PROPCITY
                                Case "PROPERTY2CITY"
                                    If ccFile.Property(1) IsNot Nothing Then ccFile.Property(1).PROPCITY = props(1).PROPCITY
                                Case "PROPERTY3CITY"
                                    If ccFile.Property(2) IsNot Nothing Then ccFile.Property(2).PROPCITY = props(2).PROPCITY
                                Case "PROPERTY1STATE"
                                    ' The state field is converted from initials to a full name
                                    ' before it is stored.
                                    If ccFile.Property(0) IsNot Nothing Then ccFile.Property(0).PROPSTATE = HelperFunctions.StateInitialsToName(props(0).PROPSTATE)
                                Case "PROPERTY2STATE"
                                    If ccFile.Property(1) IsNot Nothing Then ccFile.Property(1).PROPSTATE = HelperFunctions.StateInitialsToName(props(1).PROPSTATE)
                                Case "PROPERTY3STATE"
                                    If ccFile.Property(2) IsNot Nothing Then ccFile.Property(2).PROPSTATE = HelperFunctions.StateInitialsToName(props(2).PROPSTATE)
                                Case "PROPERTY1ZIP"
                                    If ccFile.Property(0) IsNot Nothing Then ccFile.Property(0).PROPZIP = props(0).PROPZIP
                                Case "PROPERTY2ZIP"
                                    If ccFile.Property(1) IsNot Nothing Then ccFile.Property(1).PROPZIP = props(1).PROPZIP
                                Case "PROPERTY3ZIP"
                                    If ccFile.Property(2) IsNot Nothing Then ccFile.Property(2).PROPZIP = props(2).PROPZIP
                                ' Several codes map to differently named fields: BOOK to BOOKNO,
                                ' PAGE to PAGENO, LOT to LOTNO, BLOCK to BLOCKNO, UNIT to UNITNO,
                                ' TOWNSHIP to PROPTWNSHP and SUBDIVISION to SUBDCONDO.
                                Case "PROPERTY1BOOK"
                                    If ccFile.Property(0) IsNot Nothing Then ccFile.Property(0).BOOKNO = props(0).BOOKNO
                                Case "PROPERTY2BOOK"
                                    If ccFile.Property(1) IsNot Nothing Then ccFile.Property(1).BOOKNO = props(1).BOOKNO
                                Case "PROPERTY3BOOK"
                                    If ccFile.Property(2) IsNot Nothing Then ccFile.Property(2).BOOKNO = props(2).BOOKNO
                                Case "PROPERTY1PAGE"
                                    If ccFile.Property(0) IsNot Nothing Then ccFile.Property(0).PAGENO = props(0).PAGENO
                                Case "PROPERTY2PAGE"
                                    If ccFile.Property(1) IsNot Nothing Then ccFile.Property(1).PAGENO = props(1).PAGENO
                                Case "PROPERTY3PAGE"
                                    If ccFile.Property(2) IsNot Nothing Then ccFile.Property(2).PAGENO = props(2).PAGENO
                                Case "PROPERTY1LOT"
                                    If ccFile.Property(0) IsNot Nothing Then ccFile.Property(0).LOTNO = props(0).LOTNO
                                Case "PROPERTY2LOT"
                                    If ccFile.Property(1) IsNot Nothing Then ccFile.Property(1).LOTNO = props(1).LOTNO
                                Case "PROPERTY3LOT"
                                    If ccFile.Property(2) IsNot Nothing Then ccFile.Property(2).LOTNO = props(2).LOTNO
                                Case "PROPERTY1BLOCK"
                                    If ccFile.Property(0) IsNot Nothing Then ccFile.Property(0).BLOCKNO = props(0).BLOCKNO
                                Case "PROPERTY2BLOCK"
                                    If ccFile.Property(1) IsNot Nothing Then ccFile.Property(1).BLOCKNO = props(1).BLOCKNO
                                Case "PROPERTY3BLOCK"
                                    If ccFile.Property(2) IsNot Nothing Then ccFile.Property(2).BLOCKNO = props(2).BLOCKNO
                                Case "PROPERTY1UNIT"
                                    If ccFile.Property(0) IsNot Nothing Then ccFile.Property(0).UNITNO = props(0).UNITNO
                                Case "PROPERTY2UNIT"
                                    If ccFile.Property(1) IsNot Nothing Then ccFile.Property(1).UNITNO = props(1).UNITNO
                                Case "PROPERTY3UNIT"
                                    If ccFile.Property(2) IsNot Nothing Then ccFile.Property(2).UNITNO = props(2).UNITNO
                                Case "PROPERTY1LANDLOT"
                                    If ccFile.Property(0) IsNot Nothing Then ccFile.Property(0).LANDLOT = props(0).LANDLOT
                                Case "PROPERTY2LANDLOT"
                                    If ccFile.Property(1) IsNot Nothing Then ccFile.Property(1).LANDLOT = props(1).LANDLOT
                                Case "PROPERTY3LANDLOT"
                                    If ccFile.Property(2) IsNot Nothing Then ccFile.Property(2).LANDLOT = props(2).LANDLOT
                                Case "PROPERTY1DISTRICT"
                                    If ccFile.Property(0) IsNot Nothing Then ccFile.Property(0).DISTRICT = props(0).DISTRICT
                                Case "PROPERTY2DISTRICT"
                                    If ccFile.Property(1) IsNot Nothing Then ccFile.Property(1).DISTRICT = props(1).DISTRICT
                                Case "PROPERTY3DISTRICT"
                                    If ccFile.Property(2) IsNot Nothing Then ccFile.Property(2).DISTRICT = props(2).DISTRICT
                                Case "PROPERTY1SECTION"
                                    If ccFile.Property(0) IsNot Nothing Then ccFile.Property(0).SECTION = props(0).SECTION
                                Case "PROPERTY2SECTION"
                                    If ccFile.Property(1) IsNot Nothing Then ccFile.Property(1).SECTION = props(1).SECTION
                                Case "PROPERTY3SECTION"
                                    If ccFile.Property(2) IsNot Nothing Then ccFile.Property(2).SECTION = props(2).SECTION
                                Case "PROPERTY1TOWNSHIP"
                                    If ccFile.Property(0) IsNot Nothing Then ccFile.Property(0).PROPTWNSHP = props(0).PROPTWNSHP
                                Case "PROPERTY2TOWNSHIP"
                                    If ccFile.Property(1) IsNot Nothing Then ccFile.Property(1).PROPTWNSHP = props(1).PROPTWNSHP
                                Case "PROPERTY3TOWNSHIP"
                                    If ccFile.Property(2) IsNot Nothing Then ccFile.Property(2).PROPTWNSHP = props(2).PROPTWNSHP
                                Case "PROPERTY1SUBDIVISION"
                                    If ccFile.Property(0) IsNot Nothing Then ccFile.Property(0).SUBDCONDO = props(0).SUBDCONDO
                                Case "PROPERTY2SUBDIVISION"
                                    If ccFile.Property(1) IsNot Nothing Then ccFile.Property(1).SUBDCONDO = props(1).SUBDCONDO
                                Case "PROPERTY3SUBDIVISION"
                                    If ccFile.Property(2) IsNot Nothing Then ccFile.Property(2).SUBDCONDO = props(2).SUBDCONDO

                            End Select
                        End If
                    End If
                Next

                'update the records
                If masterUpdate = True Then
                    ' No database write happens until every ticked row has been applied. A
                    ' conversion error in the loop, such as an amount CInt cannot parse, therefore
                    ' reaches the Catch with nothing saved.
                    Dim ccmDb As New CcMasterDAL(args(2), dbEngine)
                    ' Each DAL is built from args(2) and each write gets args(1) trimmed, so args
                    ' must hold at least three entries before Accept is clicked.
                    ccmDb.UpdateRecord(ccFile.CCMaster, args(1).Trim)
                End If
                ' Every property record is written whether or not a property row was ticked,
                ' because property edits set no flag.
                For x As Integer = 0 To ccFile.Property.Count - 1
                    Dim propDl As New PropertyDAL(args(2), dbEngine)
                    ' A new PropertyDAL is made for each record. A file with two properties gets
                    ' two property writes even when no property row was ticked.
                    propDl.UpdateRecord(ccFile.Property(x), args(1).Trim)
                Next


                If commitUpdate = True Then
                    Dim tiDb As New TiCommitsDAL(args(2), dbEngine)
                    ' TiCommitsDAL receives the whole TiCommit, so its number, date and time are
                    ' written together even if only one of them was ticked.
                    Dim res As String = tiDb.UpdateRecord(ccFile.TiCommit, args(1).Trim)
                End If

                If lenderUpdate = True Then
                    Dim tiDb As New TiLendersDAL(args(2), dbEngine)
                    ' At most one of the lender and owner writes happens. The loop does not change
                    ' REFINANCE, and that flag decides which of the two flags ESTATE sets.
                    Dim res As String = tiDb.UpdateRecord(ccFile.TiLender, args(1).Trim)
                End If

                If ownerUpdate = True Then
                    Dim tiDb As New TiOwnersDAL(args(2), dbEngine)
                    Dim res As String = tiDb.UpdateRecord(ccFile.TiOwner, args(1).Trim)
                End If

                ' Only parties touched by a ticked row are written. Each write sends either the
                ' existing entry or the one created in the loop.
                If buyer1BSInfo IsNot Nothing Then Dim bsDb As New BsInfoDAL(args(2), dbEngine) : bsDb.UpdateRecord(buyer1BSInfo, args(1).Trim)
                If buyer2BSInfo IsNot Nothing Then Dim bsDb As New BsInfoDAL(args(2), dbEngine) : bsDb.UpdateRecord(buyer2BSInfo, args(1).Trim)
                If buyer3BSInfo IsNot Nothing Then Dim bsDb As New BsInfoDAL(args(2), dbEngine) : bsDb.UpdateRecord(buyer3BSInfo, args(1).Trim)
                If buyer4BSInfo IsNot Nothing Then Dim bsDb As New BsInfoDAL(args(2), dbEngine) : bsDb.UpdateRecord(buyer4BSInfo, args(1).Trim)
                If buyer5BSInfo IsNot Nothing Then Dim bsDb As New BsInfoDAL(args(2), dbEngine) : bsDb.UpdateRecord(buyer5BSInfo, args(1).Trim)

                ' Buyers are written in order 1 to 5, then sellers 1 to 5. A failing write stops
                ' every slot after it, and the text blocks as well.
                If seller1BSInfo IsNot Nothing Then Dim bsDb As New BsInfoDAL(args(2), dbEngine) : bsDb.UpdateRecord(seller1BSInfo, args(1).Trim)
                If seller2BSInfo IsNot Nothing Then Dim bsDb As New BsInfoDAL(args(2), dbEngine) : bsDb.UpdateRecord(seller2BSInfo, args(1).Trim)
                If seller3BSInfo IsNot Nothing Then Dim bsDb As New BsInfoDAL(args(2), dbEngine) : bsDb.UpdateRecord(seller3BSInfo, args(1).Trim)
                If seller4BSInfo IsNot Nothing Then Dim bsDb As New BsInfoDAL(args(2), dbEngine) : bsDb.UpdateRecord(seller4BSInfo, args(1).Trim)
                If seller5BSInfo IsNot Nothing Then Dim bsDb As New BsInfoDAL(args(2), dbEngine) : bsDb.UpdateRecord(seller5BSInfo, args(1).Trim)

                ' The text blocks follow their own check boxes, not the ticked grid rows.
                If uxLegalCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then

                    ' Setting Text replaces the control's whole content, so each block starts
                    ' clean. The formatting has to be applied again for each one.
                    _textControl.Text = legal
                    _textControl.Refresh()

                    ' The whole text is selected so the default font, size and tab stops apply to
                    ' all of it before it is saved as RTF.
                    _textControl.SelectAll()
                    'set the default font(s)
                    _textControl.Selection.FontName = fontName
                    ' TX Text Control font sizes are in twips, 1/20 of a point, so a size of 12
                    ' becomes 240. CInt rounds half to even, so 10.5 becomes 10 and 11.5 becomes
                    ' 12.
                    _textControl.Selection.FontSize = CInt(fontSize) * 20
                    ' The font name, size and tab stops come from fontName, fontSize and tabStops,
                    ' so every saved block gets the same layout whatever formatting its source
                    ' text carried.
                    _textControl.ParagraphFormat.TabPositions = tabStops.ToArray

                    ' A fresh PARCEL is filled with a type code, the property id and the RTF text
                    ' for this block.
                    Dim dr As New ccLink.PARCEL

                    dr.TYPECODE = "LGL"
                    ' Every text block attaches to the first property's PROPIDENT, so Property(0)
                    ' must exist whenever one of the text check boxes is on.
                    dr.PROPID = ccFile.Property(0).PROPIDENT

                    ' Save writes the control's whole content as RTF into dr.TEXT through its
                    ' output parameter, so the formatting above must be set before this call.
                    _textControl.Save(dr.TEXT, TXTextControl.StringStreamType.RichTextFormat)

                    ' A new ParcelDAL is made for each save, built from args(2) and dbEngine like
                    ' the record DALs above.
                    Dim pDL As New ParcelDAL(args(2), dbEngine)


                    ' The saved block is keyed by property id and type code.
                    Dim res As String = pDL.SaveParcel(dr, args(1).Trim, dr.PROPID, dr.TYPECODE)

                End If


                'insert the Exceptions (cExceptions, oExceptions, and lExceptions)
                If uxExceptionsCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then

                    ' The three exception texts are saved one after another through the same
                    ' control: commitment as "CE", owner as "OE", and lender as "LE". If one save
                    ' throws, the blocks after it are not written.
                    _textControl.Text = cExceptions
                    ' The legal block has already been saved, so replacing the text here loses
                    ' nothing. The control now holds the commitment exceptions.
                    _textControl.Refresh()

                    _textControl.SelectAll()
                    'set the default font(s)
                    _textControl.Selection.FontName = fontName
                    _textControl.Selection.FontSize = CInt(fontSize) * 20
                    _textControl.ParagraphFormat.TabPositions = tabStops.ToArray

                    Dim dr As New ccLink.PARCEL

                    ' "CE" is the commitment exceptions block. It is saved before the owner and
                    ' lender blocks.
                    dr.TYPECODE = "CE"
                    dr.PROPID = ccFile.Property(0).PROPIDENT

                    _textControl.Save(dr.TEXT, TXTextControl.StringStreamType.RichTextFormat)

                    Dim pDL As New ParcelDAL(args(2), dbEngine)


                    Dim res As String = pDL.SaveParcel(dr, args(1).Trim, dr.PROPID, dr.TYPECODE)

                    ' Setting Text drops the "CE" text already saved. The font, size and tab stops
                    ' below are set again because they were applied only to the text just
                    ' replaced.
                    _textControl.Text = oExceptions
                    _textControl.Refresh()

                    _textControl.SelectAll()
                    'set the default font(s)
                    _textControl.Selection.FontName = fontName
                    _textControl.Selection.FontSize = CInt(fontSize) * 20
                    _textControl.ParagraphFormat.TabPositions = tabStops.ToArray

                    ' A fresh PARCEL is made for each block so no field from the previous block
                    ' carries over into the next save.
                    dr = New ccLink.PARCEL

                    ' "OE" marks the owner exceptions, keyed to the same property id as "CE".
                    dr.TYPECODE = "OE"
                    dr.PROPID = ccFile.Property(0).PROPIDENT

                    _textControl.Save(dr.TEXT, TXTextControl.StringStreamType.RichTextFormat)

                    ' The pDL and res variables are reused, with a new ParcelDAL for this save.
                    pDL = New ParcelDAL(args(2), dbEngine)
                    res = pDL.SaveParcel(dr, args(1).Trim, dr.PROPID, dr.TYPECODE)

                    ' The lender exceptions are the third and last block under the exceptions
                    ' check box.
                    _textControl.Text = lExceptions
                    _textControl.Refresh()

                    _textControl.SelectAll()
                    'set the default font(s)
                    _textControl.Selection.FontName = fontName
                    _textControl.Selection.FontSize = CInt(fontSize) * 20
                    _textControl.ParagraphFormat.TabPositions = tabStops.ToArray

                    dr = New ccLink.PARCEL

                    ' "LE" marks the lender exceptions. If the "CE" or "OE" save threw, this block
                    ' is never reached.
                    dr.TYPECODE = "LE"
                    dr.PROPID = ccFile.Property(0).PROPIDENT

                    _textControl.Save(dr.TEXT, TXTextControl.StringStreamType.RichTextFormat)

                    pDL = New ParcelDAL(args(2), dbEngine)
                    res = pDL.SaveParcel(dr, args(1).Trim, dr.PROPID, dr.TYPECODE)

                End If

                ' Insured instruments have their own check box and are saved whether or not the
                ' exceptions blocks were.
                If uxInsuredInstrumentsCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then

                    _textControl.Text = insured
                    _textControl.Refresh()

                    _textControl.SelectAll()
                    'set the default font(s)
                    _textControl.Selection.FontName = fontName
                    _textControl.Selection.FontSize = CInt(fontSize) * 20
                    _textControl.ParagraphFormat.TabPositions = tabStops.ToArray

                    Dim dr As New ccLink.PARCEL

                    ' Insured instruments are stored under type code "CR".
                    dr.TYPECODE = "CR"
                    ' All blocks of a file share Property(0)'s id and differ only by type code.
                    ' Legal, exceptions, insured instruments and requirements therefore never
                    ' attach to a second property.
                    dr.PROPID = ccFile.Property(0).PROPIDENT

                    _textControl.Save(dr.TEXT, TXTextControl.StringStreamType.RichTextFormat)
                    Dim pDL As New ParcelDAL(args(2), dbEngine)

                    Dim res As String = pDL.SaveParcel(dr, args(1).Trim, dr.PROPID, dr.TYPECODE)
                End If

                ' Requirements are the last text block. With this check box off, the steps go
                ' straight to the response marking.
                If uxRequirementsCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then

                    _textControl.Text = requirements
                    _textControl.Refresh()

                    _textControl.SelectAll()
                    'set the default font(s)
                    _textControl.Selection.FontName = fontName
                    _textControl.Selection.FontSize = CInt(fontSize) * 20
                    _textControl.ParagraphFormat.TabPositions = tabStops.ToArray

                    Dim dr As New ccLink.PARCEL

                    ' Requirements are stored under type code "CAR".
                    dr.TYPECODE = "CAR"
                    dr.PROPID = ccFile.Property(0).PROPIDENT

                    _textControl.Save(dr.TEXT, TXTextControl.StringStreamType.RichTextFormat)

                    Dim pDL As New ParcelDAL(args(2), dbEngine)

                    ' If this save throws, the Catch shows the message and the partner response
                    ' stays unmarked.
                    Dim res As String = pDL.SaveParcel(dr, args(1).Trim, dr.PROPID, dr.TYPECODE)

                End If

                ' This runs last on purpose. If any save above throws, the response is not marked
                ' and the same differences can be reviewed again. Only the first entry in
                ' responses is marked.
                If responses.Count > 0 Then
                    ' The Using disposes the service client after its single status call, also
                    ' when that call throws.
                    Using proxy As New ccLink.TelteNexClient
                        ' The master and client ids come from ccFile.CCMaster, while the order id
                        ' and response id come from responses(0). "WestcorTitleSearch" is the
                        ' partner name sent with the call.
                        proxy.SetTblTitlePartnerResponseStatusForThatResponse(responses(0).OrderId, ccFile.CCMaster.CCMasterID, ccFile.CCMaster.ClientID, "WestcorTitleSearch", False, responses(0).id)
                    End Using
                End If

            Catch ex As Exception
                ' The error text is shown, and the form still closes afterwards. Anything saved
                ' before the failing step stays saved.
                MessageBox.Show(ex.Message)
            End Try

        End Using

        ' The form closes after both success and failure.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Nothing here touches ccFile or the database. The form closes with the grid's ticks
    ''' unapplied.
    ''' </summary>
    Private Sub uxCancel_Click(sender As Object, e As EventArgs) Handles uxCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every row is ticked, including rows whose New cell is Nothing. Accept still skips those
    ''' rows.
    ''' </summary>
    Private Sub uxSelectAll_Click(sender As Object, e As EventArgs) Handles uxSelectAll.Click
        For Each row In uxLienSearchDocumentsGridView.Rows
            row.Cells(0).Value = True
        Next
    End Sub

    ''' <summary>
    ''' With every row unticked, Accept still writes every property record, saves each text block
    ''' whose check box is on, and marks the response.
    ''' </summary>
    Private Sub uxUnselectAll_Click(sender As Object, e As EventArgs) Handles uxUnselectAll.Click
        For Each row In uxLienSearchDocumentsGridView.Rows
            row.Cells(0).Value = False
        Next
    End Sub

#End Region
End Class
