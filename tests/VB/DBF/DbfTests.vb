' Exercises the table access classes against a per-test copy of the sample company, each test with
' its own folder and one DbRoutines engine on its DATA folder. Dispose finishes that engine before
' deleting the folder. Most tests add records through a DAL on the shared engine and read them
' back by file number, flag, order or id. Several open a second DbRoutines on the same folder and
' lock a record through it. They then check that the DAL's write or delete reports failure within
' a timeout instead of blocking, unlock, and retry. Two tests run under the de-DE culture to check
' that dates keep their month-first order.
Imports CALMENO.DAL.DBF
Imports CALMENO.DAL.EDMX

''' <summary>
''' 006's DALs over a temporary copy of the sample company (data/Company), through DbRoutines and
''' the CodeBase stand-in.
''' </summary>
Public Class DbfTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts from an untouched copy of
    ''' the sample and a fresh engine.
    ''' </summary>
    Private ReadOnly company As String = Path.Combine(Path.GetTempPath(), "dbf-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly dataPath As String = company & "\DATA\"
    Private ReadOnly engine As New DbRoutines

    Public Sub New()
        Dim sample = Path.Combine(Path.GetDirectoryName(GetType(DbfTests).Assembly.Location), "..", "data", "Company")
        For Each f In Directory.GetFiles(sample, "*", SearchOption.AllDirectories)
            Dim target = company & f.Substring(sample.Length)
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            File.Copy(f, target)
        Next
        ' Every DAL in the tests is handed this engine, so it is initialised here and finished
        ' only in Dispose.
        Assert.True(engine.InitializeCodebase(dataPath))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        engine.FinishCodebase()
        Directory.Delete(company, True)
    End Sub

    <Fact>
    Public Sub ClosingFileIsAddedFoundChangedAndDeleted()
        Dim dal As New CcMasterDAL(dataPath, engine)
        Dim closing = dal.Initialize_Field_Values()
        closing.BNAMES = "Ann Buyer" : closing.LOANAMOUNT = 250000 : closing.CLOSEDATE = #5/1/2024#
        closing.REVERSEMTG = True : closing.CPLNAME = "First Bank"
        ' Added as "cc-1001" but read back below as "CC-1001", so file numbers are upper-cased on
        ' add and matched without regard to case on lookup.
        Assert.True(dal.AddRecord(closing, "cc-1001"))
        Assert.True(dal.AddRecord(dal.Initialize_Field_Values(), "CC-1002"))
        ' A new record's unset dates (the default Date) are stored blank: 010's DAL, which the title
        ' searches read the need-by date through, finds no date.
        Assert.Null(New welteTix.CcMasterDAL(dataPath, engine).GetRecord("CC-1002").ORDBACKDAT)

        Dim back = dal.GetRecord("cc-1001")
        Assert.Equal("CC-1001", back.FILENO)
        Assert.Equal("Ann Buyer", back.BNAMES)
        Assert.Equal(250000, back.LOANAMOUNT)
        Assert.Equal(#5/1/2024#, back.CLOSEDATE.Value)
        Assert.Equal({"True", "First Bank"}, {CStr(back.REVERSEMTG), back.CPLNAME})
        ' "CC-10" is treated as a prefix: both files are returned, in file-number order.
        Assert.Equal({"CC-1001", "CC-1002"}, dal.GetRecordPartial("CC-10").Select(Function(c) c.FILENO))

        back.BNAMES = "Ann B. Buyer"
        Assert.True(dal.UpdateRecord(back, "CC-1001"))
        Assert.Equal("Ann B. Buyer", dal.GetRecord("CC-1001").BNAMES)
        ' After the delete, GetRecord gives Nothing and the prefix search finds CC-1002 alone.
        Assert.True(dal.DeleteRecord("CC-1001"))
        Assert.Null(dal.GetRecord("CC-1001"))
        Assert.Single(dal.GetRecordPartial("CC-10"))
    End Sub

    <Fact>
    Public Sub BuyersAndSellersAreFoundByFileFlagAndOrder()
        Dim dal As New BsInfoDAL(dataPath, engine)
        ' Builds a BSINFO from the DAL's initial values with the flag, order and name given.
        Dim party = Function(flag As String, order As Integer, name As String)
                        Dim p = dal.Initialize_Field_Values()
                        p.BSFLAG = flag : p.BSORDER = order : p.BSNAME = name
                        Return p
                    End Function
        Dim secondBuyer = party("B", 2, "Bob Buyer")
        ' Added under "cc-9" and read below with "CC-9" and flag "b": file and flag match without
        ' regard to case, and the two buyers come back in BSORDER order.
        Assert.True(dal.AddRecord(New List(Of BSINFO) From {party("B", 1, "Ann Buyer"), party("S", 1, "Sam Seller"), secondBuyer}, "cc-9"))

        Assert.Equal({"Ann Buyer", "Bob Buyer"}, dal.GetRecord("CC-9", "b").Select(Function(p) p.BSNAME))
        Assert.Equal("Sam Seller", dal.GetRecord("cc-9", "S", 1).BSNAME)
        secondBuyer.BSNAME = "Bob B. Buyer"
        ' The update finds the record by file, flag and order, so the second buyer's name is
        ' replaced rather than a third buyer being added.
        Assert.True(dal.UpdateRecord(New List(Of BSINFO) From {secondBuyer}, "CC-9"))
        Assert.Equal("Bob B. Buyer", dal.GetRecord("CC-9", "B", 2).BSNAME)

        ' A buyer locked by another user can't be deleted: the delete stops instead of finding it again.
        Dim other As New DbRoutines
        ' A second engine on the same folder goes to the top of the BSFILFLGOR tag and locks that
        ' record, as another user's program would.
        other.InitializeCodebase(dataPath)
        Dim table = other.OpenDatabase(dataPath & "BSINFO.DBF")
        other.SelectTag(table, "BSFILFLGOR")
        Assert.Equal(0S, other.TopDatabase(table))
        Assert.True(other.LockTheRecord(table))
        ' Run on a task so a delete that kept retrying the locked record fails the 30-second Wait
        ' instead of hanging the test run.
        Dim deleting = Task.Run(Function() dal.DeleteRecord("CC-9", "B"))
        Assert.True(deleting.Wait(30000))
        Assert.False(deleting.Result)
        ' Unlock returns 0 on success; once the second engine is finished, the same delete removes
        ' both buyers and leaves only the seller.
        Assert.Equal(0S, other.UnlockTheRecord(table))
        other.FinishCodebase()
        Assert.True(dal.DeleteRecord("CC-9", "B"))
        Assert.Equal({"Sam Seller"}, dal.GetRecord("CC-9").Select(Function(p) p.BSNAME))

        ' A buyer company saved again under its flag, in any case, is rewritten in place.
        Dim corps As New BsCorpDAL(dataPath, engine)
        ' Every company is a buyer at order 1, so each save targets the same slot.
        Dim corp = Function(name As String) New BSCORP With {.CORPFLAG = "B", .CORPORDER = 1, .CORPNAME = name}
        Assert.True(corps.UpdateRecord(New List(Of BSCORP) From {corp("Acme LLC")}, "CC-9", "B"))
        Assert.True(corps.UpdateRecord(New List(Of BSCORP) From {corp("Acme Holdings LLC")}, "CC-9", "b "))
        ' CORPNAME is trimmed before comparing, as the stored text may come back padded to the
        ' field's width.
        Assert.Equal({"Acme Holdings LLC"}, corps.GetRecord("CC-9").Select(Function(c) c.CORPNAME.Trim()))
    End Sub

    <Fact>
    Public Sub PropertiesTakeTheNextIdAndAreFoundByFileAndId()
        Dim dal As New PropertyDAL(dataPath, engine)
        Dim first = dal.Initialize_Field_Values()
        first.PROPSTREET = "1 Main St" : first.ASESLAND = 40000.5D
        Dim second = dal.Initialize_Field_Values()
        second.PROPSTREET = "2 Oak Ave"
        ' UpdateRecord adds a property that has no id yet and writes the id it took back into the
        ' object: 1 for the first, then 2.
        Assert.True(dal.UpdateRecord(first, "cc-7"))
        Assert.True(dal.UpdateRecord(second, "CC-7"))
        Assert.Equal({1, 2}, {first.PROPIDENT.Value, second.PROPIDENT.Value})

        Assert.Equal({"1 Main St", "2 Oak Ave"}, dal.GetRecord("cc-7").Select(Function(p) p.PROPSTREET))
        Assert.Equal("2 Oak Ave", dal.GetRecord("CC-7", 2).PROPSTREET)
        second.PROPCITY = "Springfield"
        ' The second record now carries id 2, so this call rewrites it in place instead of adding
        ' a third.
        Assert.True(dal.UpdateRecord(second, "CC-7"))
        Assert.Equal("Springfield", dal.GetRecord(2).PROPCITY)
        ' The value 40000.5 survives the round trip, so ASESLAND keeps at least one decimal place.
        Assert.Equal(40000.5D, dal.GetRecord(1).ASESLAND)

        ' Once id 2 is deleted, the next property is given 2 again rather than 3.
        Assert.True(dal.DeleteRecord(2))
        Assert.Null(dal.GetRecord(2))
        Dim third = dal.Initialize_Field_Values()
        Assert.True(dal.UpdateRecord(third, "CC-7"))
        Assert.Equal(2, third.PROPIDENT)
    End Sub

    <Fact>
    Public Sub CardsAreListedByGroupAndAllOfThemForGroupMinusOne()
        Dim dal As New CardsDAL(dataPath, engine)
        ' Added out of name order and in mixed groups. GetRecord(2) gives group 2 alone, and -1
        ' gives every group, each sorted alphabetically (code and name order agree here).
        For Each c In {("ZED", "Zed Realty", 2), ("ACME", "Acme Title", 1), ("BEST", "Best Bank", 2)}
            Dim card = CALMENO.BLL.CardsBLL.Initalize()
            card.MCARDCODE = c.Item1 : card.CARDNAME = c.Item2 : card.CARDGROUP = c.Item3
            Assert.True(dal.UpdateRecord(card))
        Next
        Assert.Equal({"Best Bank", "Zed Realty"}, dal.GetRecord(2).Select(Function(c) c.CARDNAME.Trim()))
        Assert.Equal({"Acme Title", "Best Bank", "Zed Realty"}, dal.GetRecord(-1).Select(Function(c) c.CARDNAME.Trim()))
    End Sub

    <Fact>
    Public Sub AnUnderwriterAddedWithoutRemittanceAmountsKeepsItsValues()
        ' Underwriter codes live in the company's UNDERWRITERS folder rather than DATA, yet go
        ' through the same engine.
        Dim dal As New UwCodesDAL(company & "\UNDERWRITERS\", engine)
        Assert.True(dal.AddRecord(New Models.UWCodes With {.MUWCODE = "ABC", .UWNAME = "Abc Title", .UWSTUSE = "FL", .UWAREA = ""}))
        ' Looked up by code, state and an empty area.
        Dim back = dal.GetRecord("ABC", "FL", "")
        Assert.Equal({"ABC", "Abc Title", "FL"}, {back.MUWCODE.Trim(), back.UWNAME.Trim(), back.UWSTUSE.Trim()})
        ' POLREMIT was never set, yet it reads back as 0 rather than Nothing.
        Assert.Equal(0D, back.POLREMIT.Value)
    End Sub

    <Fact>
    Public Sub UniqueTagRefusesADuplicateKey()
        ' Works on the engine directly. The first add of PROPIDENT 5 returns 0, the second returns
        ' 20 from AddRecordFinish, and the table still holds one record, so the unique tag refuses
        ' the duplicate.
        Dim table = engine.OpenDatabase(dataPath & "PROPERTY.DBF")
        Dim ident = engine.GetFieldPointer(table, "PROPIDENT")
        For Each expected As Short In {0, 20}
            Assert.Equal(0S, engine.AddRecordStart(table))
            engine.SetFieldValue(ident, 5)
            Assert.Equal(expected, engine.AddRecordFinish(table))
        Next
        Assert.Equal(1, engine.RecordCount(table))
        engine.CloseDatabase(table)
    End Sub

    <Fact>
    Public Sub RecordLockedByAnotherHandleIsNotWritten()
        Dim dal As New PropertyDAL(dataPath, engine)
        Dim prop = dal.Initialize_Field_Values()
        Assert.True(dal.UpdateRecord(prop, "CC-5"))
        Dim other As New DbRoutines
        other.InitializeCodebase(dataPath)
        Dim table = other.OpenDatabase(dataPath & "PROPERTY.DBF")
        other.SelectTag(table, "PROPIDENT")
        ' In a fresh copy this property took id 1, which is why the second engine finds it by 1 on
        ' the PROPIDENT tag before locking it.
        Assert.Equal(0S, other.FindDatabase(table, 1))
        Assert.True(other.LockTheRecord(table))

        prop.PROPCITY = "Elsewhere"
        ' While the record is locked, UpdateRecord returns False instead of waiting. After the
        ' unlock, the same call succeeds and the new city is read back.
        Assert.False(dal.UpdateRecord(prop, "CC-5"))
        Assert.Equal(0S, other.UnlockTheRecord(table))
        Assert.True(dal.UpdateRecord(prop, "CC-5"))
        Assert.Equal("Elsewhere", dal.GetRecord(1).PROPCITY)
        other.FinishCodebase()
    End Sub
    <Fact>
    Public Sub ACountysRecordingPayeeAndClerkFlagAreReadBack()
        Dim dal As New StateCountyDAL(dataPath, engine)
        Dim county = dal.Initialize_Field_Values()
        county.STATEABBR = "FL" : county.COUNTYNAME = "Pinellas" : county.CITYNAME = "Clearwater"
        county.DUDS1205 = "Clerk of Court" : county.CLERKPAYEE = True
        Assert.True(dal.AddUpdateRecord(county, False))
        ' The county is found by state, county and city together. DUDS1205 is trimmed because the
        ' stored text may come back padded.
        Dim back = dal.GetRecord("FL", "Pinellas", "Clearwater")
        Assert.Equal("Clerk of Court", back.DUDS1205.Trim())
        Assert.True(back.CLERKPAYEE.Value)
    End Sub

    <Fact>
    Public Sub ASettlementLineIsFoundByTheDescriptionAskedForAndNoneWhenNoLineHasIt()
        ' FloridaHomestead adds its line when this lookup gives Nothing, else adds to the line given.
        Dim dal As New welteTix.SetlChrgsDAL(dataPath, engine)
        For Each line In {(1301, "Recording Fees"), (1302, "Tax Stamps")}
            Dim charge = dal.Initialize_Field_Values()
            charge.SITMNO = line.Item1 : charge.SITMDESC = line.Item2 : charge.SITMBUYER = 10
            Assert.True(dal.AddRecord(charge, "CC-7"))
        Next
        Assert.Equal(1301, dal.GetRecord("CC-7", "recording fees").SITMNO)
        Assert.Null(dal.GetRecord("CC-7", "Florida Homestead Check"))
    End Sub

    <Fact>
    Public Sub DeletingAServiceAnotherUserHasLockedFailsInsteadOfHanging()
        Dim services As New ServicesDAL(dataPath, engine)
        Assert.True(services.AddRecord(New SERVICE With {.STATE = "FL", .NAME = "Courier", .TYPE = "F", .AMOUNT = 25, .GROUP = 1, .ID = 7, .UPGRADE = False}, False))
        Dim other As New DbRoutines
        other.InitializeCodebase(dataPath)
        Dim table = other.OpenDatabase(dataPath & "SERVICES.DBF")
        other.SelectTag(table, "ID")
        Assert.Equal(0S, other.FindDatabase(table, 7))
        Assert.True(other.LockTheRecord(table))
        ' The delete runs on a task with a ten-second limit, so a delete that kept retrying the
        ' locked record would fail the test rather than hang it.
        Dim deleting = Task.Run(Function() services.DeleteRecord(7))
        Try
            Assert.True(deleting.Wait(10000))
            Assert.False(deleting.Result)
        Finally
            ' Unlocking and waiting in Finally frees the record and lets the delete end even when
            ' an assertion fails, before the second engine is finished.
            other.UnlockTheRecord(table)
            deleting.Wait()
            other.FinishCodebase()
        End Try
        Assert.True(services.DeleteRecord(7))
        Assert.Empty(services.GetRecord())
    End Sub

    <Fact>
    Public Sub RelationWalksTheRecordsItsForExpressionSelects()
        Dim dal As New CcMasterDAL(dataPath, engine)
        ' Three Q- files close on days 1, 15 and 28 of one month, and R-20 has no close date. Q-28
        ' is then deleted, so the expression's .NOT. DELETED() is what keeps it out.
        For Each d In {1, 15, 28}
            Dim closing = dal.Initialize_Field_Values()
            closing.CLOSEDATE = New Date(2024, 5, d)
            Assert.True(dal.AddRecord(closing, "Q-" & d))
        Next
        Assert.True(dal.AddRecord(dal.Initialize_Field_Values(), "R-20"))
        Assert.True(dal.DeleteRecord("Q-28"))

        Dim table = engine.OpenDatabase(dataPath & "CCMASTER.DBF")
        Dim fileNo = engine.GetFieldPointer(table, "FILENO")
        Dim relation = engine.RelationInitialize(table)
        ' Days 15 and 28 pass the day-10 threshold. R-20 fails the "Q-" comparison, which the
        ' expected result shows matching on the prefix, and Q-28 is deleted, leaving only Q-15.
        Assert.Equal(0, engine.RelationQuerySet(relation, "DTOS(CLOSEDATE) >= '20240510' .AND. UPPER(FILENO) = 'Q-' .AND. .NOT. DELETED()"))
        Dim found As New List(Of String)
        ' RelationTop and RelationSkip return 0 while they are on a matching record; any other
        ' code ends the walk. RelationFree then releases the relation before the table is closed.
        Dim code = engine.RelationTop(relation)
        While code = 0
            found.Add(engine.GetFieldValue_String(fileNo))
            code = engine.RelationSkip(relation, 1)
        End While
        engine.RelationFree(relation, False)
        engine.CloseDatabase(table)
        Assert.Equal({"Q-15"}, found)
    End Sub

    <Fact>
    Public Sub ADisclosureSavedForANewFileKeepsItsCreditAndMinimumRate()
        Dim dal As New DisclosureDAL(dataPath, engine)
        ' No disclosure exists for this file yet, so UpdateRecord adds it with both decimals kept.
        Assert.True(dal.UpdateRecord(New DISCLOSURE With {.LNDCRDBPOC = 125.5D, .AIRMINIIR = 3.25D}, "cc-3"))
        Dim back = dal.GetRecord("CC-3")
        Assert.Equal({125.5D, 3.25D}, {back.LNDCRDBPOC.Value, back.AIRMINIIR.Value})
        ' The agent screen saves back the record it read, with only its own fields changed.
        back.SETLEMAIL = "agent@example.com"
        Assert.True(dal.UpdateRecord(back, "CC-3"))
        back = dal.GetRecord("CC-3")
        ' Saving back the record that was read keeps the two decimals set when it was added.
        Assert.Equal({125.5D, 3.25D}, {back.LNDCRDBPOC.Value, back.AIRMINIIR.Value})
        Assert.Equal("agent@example.com", back.SETLEMAIL.Trim())
    End Sub

    <Fact>
    Public Sub DeedsKeepTheirDatesOnADayFirstMachineAndALockedDeedEndsTheDelete()
        Dim dal As New DeedsDAL(dataPath, engine)
        Dim closings As New CcMasterDAL(dataPath, engine)
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' The culture is switched only around the writes and restored in Finally, so the reads
        ' below run in the original culture. A day-first reading would swap the first date's month
        ' and day and reject the second date, whose day is above 12.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Assert.True(dal.AddRecord(New DEED With {.PROPID = 1, .INSTRDATE = #3/4/2024#, .RECDATE = #3/15/2024#}, "cc-4"))
            Dim closing = closings.Initialize_Field_Values()
            closing.CLOSEDATE = #3/4/2024#
            Assert.True(closings.AddRecord(closing, "CC-4"))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        Dim deed = dal.GetRecord("CC-4").Single()
        Assert.Equal(#3/4/2024#, closings.GetRecord("CC-4").CLOSEDATE.Value)
        Assert.Equal({#3/4/2024#, #3/15/2024#}, {deed.INSTRDATE.Value, deed.RECDATE.Value})

        ' Another user holds the deed: the delete gives up instead of looping on it.
        Dim other As New DbRoutines
        other.InitializeCodebase(dataPath)
        Dim table = other.OpenDatabase(dataPath & "DEEDS.DBF")
        ' With no tag selected, TopDatabase lands on the only deed, which the second engine then
        ' locks.
        Assert.Equal(0S, other.TopDatabase(table))
        Assert.True(other.LockTheRecord(table))
        ' The delete goes through welteTix's DeedsDAL, while the reads use the imported one; both
        ' share the same engine.
        Dim deeds As New welteTix.DeedsDAL(dataPath, engine)
        Dim delete = Task.Run(Function() deeds.DeleteRecord("CC-4"))
        Assert.True(delete.Wait(TimeSpan.FromSeconds(30)))
        Assert.False(delete.Result)
        Assert.Equal(0S, other.UnlockTheRecord(table))
        other.FinishCodebase()
        Assert.True(deeds.DeleteRecord("CC-4"))
        Assert.Empty(dal.GetRecord("CC-4"))
    End Sub

    <Fact>
    Public Sub PolicyDatesAreReadMonthFirstOnADayFirstMachine()
        Dim lenders As New welteTix.TiLendersDAL(dataPath, engine)
        Dim owners As New welteTix.TiOwnersDAL(dataPath, engine)
        Dim lender = lenders.Initialize_Field_Values()
        lender.ISSUEDATE = #3/4/2024#
        Assert.True(lenders.AddRecord(lender, "CC-5"))
        Dim owner = owners.Initialize_Field_Values()
        owner.ISSUEDATE = #3/4/2024#
        Assert.True(owners.AddRecord(owner, "CC-5"))
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' This time the writes happen in the original culture and only the reads run under de-DE,
        ' where both issue dates must still come back month-first.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Assert.Equal({#3/4/2024#, #3/4/2024#}, {lenders.GetRecord("CC-5").ISSUEDATE.Value, owners.GetRecord("CC-5").ISSUEDATE.Value})
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub DisclosureItemsAreAddedNumberedByTheirOwnSectionAndUpdatedInPlace()
        Dim dal As New welteTix.DiscItemsDAL(dataPath, engine)
        ' Section B gets one item and BX three. Lines are numbered within each section, so B's
        ' next line is 2 while BX holds 1 to 3.
        For Each section In {"B", "BX", "BX", "BX"}
            Assert.True(dal.AddRecord("cc-6", section, "Lien Search", "PropLogix", 75D, "Buyer"))
        Next
        Assert.Equal(2, dal.GetNextLineNo("CC-6", "B"))
        Dim items = dal.GetRecord("CC-6")
        ' The keys are sorted before comparing, so the assertion does not depend on the order
        ' GetRecord returns.
        Assert.Equal({"B1", "BX1", "BX2", "BX3"}, items.Select(Function(i) i.SECTION.Trim() & i.LINENO.ToString()).OrderBy(Function(k) k))
        items(0).PAIDATBUY = 80D
        ' Updating the list rewrites the four items in place, so the count stays 4 rather than
        ' growing.
        Assert.True(dal.UpdateRecord(items, "CC-6"))
        Assert.Equal(4, dal.GetRecord("CC-6").Count)
    End Sub

    <Fact>
    Public Sub DeletesStopAtARecordAnotherHandleHoldsAndKeepOtherFiles()
        Dim mortgages As New ExistMtgDAL(dataPath, engine)
        ' EMTGIDENT 0 marks a new mortgage on property 1 of the file.
        Assert.True(mortgages.UpdateRecord(New EXISTMTG With {.EMTGIDENT = 0, .EMTGPROPID = 1, .MTGENAME = "First Bank"}, "cc-1"))
        Dim other As New DbRoutines
        other.InitializeCodebase(dataPath)
        Dim table = other.OpenDatabase(dataPath & "EXISTMTG.DBF")
        Assert.Equal(0S, other.TopDatabase(table))
        Assert.True(other.LockTheRecord(table))
        ' A record that cannot be deleted ends the delete instead of being found again forever.
        Dim deleting = Threading.Tasks.Task.Run(Function() mortgages.DeleteRecord("CC-1", 1))
        Assert.True(deleting.Wait(30000))
        ' An empty result means nothing was deleted while the lock was held. After the unlock, the
        ' same call returns a single 1.
        Assert.Empty(deleting.Result)
        Assert.Equal(0S, other.UnlockTheRecord(table))
        other.FinishCodebase()
        Assert.Equal(1, Assert.Single(mortgages.DeleteRecord("CC-1", 1)))

        ' Deleting by a lower-case file number removes all of that file's parcels and none of a file
        ' whose number merely starts with it.
        Dim parcels As New ParcelDAL(dataPath, engine)
        For Each p In {("CC-2", "A"), ("CC-20", "A"), ("CC-3", "A"), ("CC-3", "B")}
            ' Every parcel is saved with 1 and differs only by file and letter, so each delete's
            ' reach shows in which files still have parcels.
            parcels.SaveParcel(New PARCEL With {.TEXT = "Parcel " & p.Item2}, p.Item1, 1, p.Item2)
        Next
        Assert.True(parcels.DeleteRecord("cc-3"))
        Assert.Empty(parcels.GetParcels("CC-3"))
        Assert.True(parcels.DeleteRecord("CC-2"))
        Assert.Single(parcels.GetParcels("CC-20"))
    End Sub

    <Fact>
    Public Sub JoiningPhrasesAreReadBackAsText()
        Dim dal As New JoiningDAL(dataPath, engine)
        Assert.True(dal.AddRecord(New List(Of JOINING) From {New JOINING With {.JOINING1 = "and"}, New JOINING With {.JOINING1 = "or"}}))
        ' Read back in the order added; trimmed because the stored text may be padded.
        Assert.Equal({"and", "or"}, dal.GetRecord().Select(Function(j) j.JOINING1.Trim()))
    End Sub

    <Fact>
    Public Sub SearchTypesAreReadBackByTheirNames()
        Dim dal As New SearchTypesDAL(dataPath, engine)
        Assert.True(dal.AddRecord(New List(Of SEARCHTYPE) From {New SEARCHTYPE With {.SEARCHTYPE1 = "Title"}, New SEARCHTYPE With {.SEARCHTYPE1 = "Update"}}))
        Assert.Equal({"Title", "Update"}, dal.GetRecord().Select(Function(t) t.SEARCHTYPE1))
        ' The names compare equal without trimming, and "update" finds "Update", so the lookup by
        ' name ignores case.
        Assert.Equal("Update", dal.GetRecord("update").SEARCHTYPE1)
    End Sub
End Class
