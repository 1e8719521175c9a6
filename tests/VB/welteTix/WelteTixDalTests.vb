' Runs the ccLink-typed DALs against a throwaway copy of the sample company. The constructor
' copies every sample file into a unique temp folder and opens the shared DbRoutines engine on its
' DATA\ folder. Dispose closes the engine and deletes the copy, so each test starts from unchanged
' sample data. Each DAL is built from dataPath and that one engine. The tests check
' case-insensitive keys, add, update and delete rules, value round trips, record locks and missing
' folders.
Imports welteTix
Imports DbRoutines = CALMENO.DAL.DBF.DbRoutines

''' <summary>
''' 010's ccLink-typed DALs over a temporary copy of the sample company (data/Company).
''' </summary>
Public Class WelteTixDalTests
    Implements IDisposable

    ''' <summary>
    ''' A unique folder name per instance keeps repeated or parallel runs from sharing or colliding
    ''' with each other's data.
    ''' </summary>
    Private ReadOnly company As String = Path.Combine(Path.GetTempPath(), "welteTix-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' The backslashes and the trailing separator are kept because table paths are built by
    ''' appending file names, as in dataPath &amp; "PARCEL.DBF".
    ''' </summary>
    Private ReadOnly dataPath As String = company & "\DATA\"
    Private ReadOnly engine As New DbRoutines

    Public Sub New()
        ' The sample company lives in data\Company, one level above the test assembly's folder.
        Dim sample = Path.Combine(Path.GetDirectoryName(GetType(WelteTixDalTests).Assembly.Location), "..", "data", "Company")
        For Each f In Directory.GetFiles(sample, "*", SearchOption.AllDirectories)
            ' Stripping the sample prefix keeps each file's relative path, so
            ' sample\DATA\CCMASTER.DBF lands at company\DATA\CCMASTER.DBF.
            Dim target = company & f.Substring(sample.Length)
            ' File.Copy does not create missing folders, so each target folder is made first.
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            IO.File.Copy(f, target)
        Next
        ' If the engine can't open the copied data, the constructor fails and no test body runs.
        Assert.True(engine.InitializeCodebase(dataPath))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The engine is closed before the recursive delete so the table files it opened can be
        ' removed.
        engine.FinishCodebase()
        Directory.Delete(company, True)
    End Sub

    <Fact>
    Public Sub ClosingFileItsBuyersSellersAndPropertyAreKeptByFileNumber()
        Dim master As New CcMasterDAL(dataPath, engine)
        Dim file = master.Initialize_Field_Values()
        file.BNAMES = "Ann Buyer" : file.SNAMES = "Sam Seller" : file.CLOSEDATE = #3/14/2026#
        Assert.True(master.AddRecord(file, "t-100"))
        ' The key is written as t-100 and read as T-100, so file numbers match regardless of case.
        Dim read = master.GetRecord("T-100")
        Assert.Equal({"Ann Buyer", "Sam Seller"}, {read.BNAMES.Trim, read.SNAMES.Trim})
        Assert.Equal(#3/14/2026#, read.CLOSEDATE.Value)
        ' T-10 is a prefix of a stored number, yet it reads as Nothing, so only whole numbers
        ' match.
        Assert.Null(master.GetRecord("T-10"))

        Dim parties As New BsInfoDAL(dataPath, engine)
        Dim buyer = parties.Initialize_Field_Values(), seller = parties.Initialize_Field_Values()
        buyer.BSFLAG = "B" : buyer.BSORDER = 1 : buyer.BSNAME = "Ann Buyer"
        seller.BSFLAG = "S" : seller.BSORDER = 1 : seller.BSNAME = "Sam Seller"
        ' Both parties go in as one list under one file number. BSFLAG tells buyers (B) from
        ' sellers (S), and BSORDER numbers each one within its side.
        Assert.True(parties.AddRecord(New List(Of welteTix.ccLink.BSINFO) From {buyer, seller}, "t-100"))
        Assert.Equal(2, parties.GetRecord("T-100").Count)
        ' The two-argument form filters by flag, here a lower-case s, and returns a list. The
        ' three-argument form returns one party by flag and order.
        Assert.Equal("Sam Seller", parties.GetRecord("t-100", "s").Single().BSNAME.Trim)
        Assert.Equal("Ann Buyer", parties.GetRecord("T-100", "B", 1).BSNAME.Trim)

        Dim props As New PropertyDAL(dataPath, engine)
        Dim first = props.Initialize_Field_Values(), second = props.Initialize_Field_Values()
        first.PROPSTREET = "1 Main St" : second.PROPSTREET = "2 Oak Ave"
        Assert.True(props.AddRecord(first, "t-100"))
        Assert.True(props.AddRecord(second, "T-100"))
        ' PROPIDENT is never set by the caller. AddRecord numbers the file's properties 1 and 2 in
        ' the order added, and that number is the second key for GetRecord.
        Assert.Equal({1, 2}, props.GetRecord("T-100").Select(Function(p) p.PROPIDENT.Value))
        Assert.Equal("2 Oak Ave", props.GetRecord("T-100", 2).PROPSTREET.Trim)
    End Sub

    <Fact>
    Public Sub AnOpenActivityIsCriticalOnceItsNeedByDayHasCome()
        Dim activities As New TrackActDAL(dataPath, engine)
        ' Each code gets a need-by date relative to today: yesterday, today and tomorrow.
        For Each a In {("LATE", -1), ("TODAY", 0), ("SOON", 1)}
            Assert.True(activities.UpdateRecord(New TRACKACT With {.TACTCODE = a.Item1, .TACTNDDATE = Today.AddDays(a.Item2)}, "TA-1"))
        Next
        ' Due tomorrow is not critical yet, at any time of day.
        Assert.Equal({True, False, True}, activities.Get_Field_Values(dataPath, "TA-1").OrderBy(Function(t) t.TACTCODE).Select(Function(t) t.ISCRITICAL))
    End Sub

    <Fact>
    Public Sub ChangesToAClosingFileAndItsPartiesFollowTheirRules()
        ' A new file starts from the office's base record (file 00000000000000), keeping the
        ' columns AddRecord does not copy from the caller.
        Dim master As New CcMasterDAL(dataPath, engine)
        Dim base = master.Initialize_Field_Values()
        base.LENDSTRET2 = "Suite 9" : base.LENDNAME = "Base Lender"
        ' The base record must exist before T-200 is added for its LENDSTRET2 to be carried over.
        Assert.True(master.AddRecord(base, "00000000000000"))
        Dim file = master.Initialize_Field_Values()
        file.LENDNAME = "First Bank"
        Assert.True(master.AddRecord(file, "T-200"))
        Dim read = master.GetRecord("T-200")
        ' LENDNAME comes from the caller, while LENDSTRET2, blank on the caller's record, is taken
        ' from the base record.
        Assert.Equal({"First Bank", "Suite 9"}, {read.LENDNAME.Trim, read.LENDSTRET2.Trim})
        read.SNAMES = "New Seller"
        Assert.True(master.UpdateRecord(read, "T-200"))
        Assert.Equal("New Seller", master.GetRecord("T-200").SNAMES.Trim)
        ' A deleted file number reads back as Nothing, the same as one never added.
        Assert.True(master.DeleteRecord("T-200"))
        Assert.Null(master.GetRecord("T-200"))

        ' UpdateRecord adds a party it doesn't find, and deletes one whose name is cleared.
        Dim parties As New BsInfoDAL(dataPath, engine)
        Dim buyer = parties.Initialize_Field_Values()
        buyer.BSFLAG = "B" : buyer.BSORDER = 2 : buyer.BSNAME = "Ann Buyer"
        Assert.True(parties.UpdateRecord(buyer, "T-200"))
        Assert.Equal("Ann Buyer", parties.GetRecord("T-200", "B", 2).BSNAME.Trim)
        ' With flag and order unchanged, the blank name makes the next UpdateRecord remove that
        ' party, leaving T-200 with none.
        buyer.BSNAME = String.Empty
        Assert.True(parties.UpdateRecord(buyer, "T-200"))
        Assert.Empty(parties.GetRecord("T-200"))
    End Sub

    <Fact>
    Public Sub AFilesCloseTimeAndCommissionsSurviveAReadAndSave()
        Dim master As New CcMasterDAL(dataPath, engine)
        Dim file = master.Initialize_Field_Values()
        file.CLOSETIME = 1430 : file.TOTCOMBASE = 300000D : file.TOTCOMPCT = 6D : file.TOTCOMAMT = 18000D
        Assert.True(master.AddRecord(file, "T-300"))
        Dim read = master.GetRecord("T-300")
        read.SNAMES = "New Seller"
        ' The whole record read back is saved, so these four columns pass through both a read and
        ' a write before the final check.
        Assert.True(master.UpdateRecord(read, "T-300"))
        read = master.GetRecord("T-300")
        ' CDec makes CLOSETIME a Decimal, so all four values compare as one array.
        Assert.Equal({1430D, 300000D, 6D, 18000D}, {CDec(read.CLOSETIME.Value), read.TOTCOMBASE.Value, read.TOTCOMPCT.Value, read.TOTCOMAMT.Value})
    End Sub

    <Fact>
    Public Sub AnEndorsementUpdateByAnIdNotInTheTableWritesNoOtherRecord()
        ' The DAL upper-cases the company path, so its UNDERWRITERS\ is copied under a path in capitals.
        Dim upper = "/ENTERPRISETESTS/" & Guid.NewGuid().ToString("N").ToUpperInvariant()
        ' Only UNDERWRITERS is copied; the DAL is given upper\DATA\ and reads the endorsement
        ' table from this sibling folder.
        Directory.CreateDirectory(upper & "/UNDERWRITERS")
        For Each f In Directory.GetFiles(company & "/UNDERWRITERS")
            IO.File.Copy(f, upper & "/UNDERWRITERS/" & Path.GetFileName(f))
        Next
        Try
            ' Only ID and NAME vary; underwriter 100, state FL and blank document fields are
            ' shared.
            Dim endorsement = Function(id As Integer, name As String) New Model.Endorsement With {.ID = id, .UWCODE = "100", .STATE = "FL", .AREA = "", .NAME = name, .DOCCLASS = "", .DOCNAME = "", .DOCSUFFIX = ""}
            Dim dal As New EndorsementDAL(upper & "\DATA\", engine)
            ' Both entries have ID 0. The read-back below shows them numbered 1 and 2 in list
            ' order.
            Assert.True(dal.UpdateRecord(New List(Of Model.Endorsement) From {endorsement(0, "ALTA 8.1"), endorsement(0, "ALTA 9")}))
            ' ID 7 is in no record (one deleted meanwhile): nothing is written.
            Assert.False(dal.UpdateRecord(New List(Of Model.Endorsement) From {endorsement(7, "ALTA 4")}))
            ' GetRecord selects by underwriter code and state. Only IDs 1 and 2 come back, so the
            ' failed update added no record.
            Assert.Equal({"1 ALTA 8.1", "2 ALTA 9"}, dal.GetRecord("100", "FL").Select(Function(e) $"{e.ID} {e.NAME.Trim}"))
        Finally
            ' This folder lies outside the temp company, which Dispose deletes, so Finally removes
            ' it even when an assertion fails.
            Directory.Delete(upper, True)
        End Try
    End Sub

    <Fact>
    Public Sub AParcelTextLockedByAnotherUserIsNotReportedSaved()
        Dim parcels As New ParcelDAL(dataPath, engine)
        Assert.True(parcels.SaveParcel(New ccLink.PARCEL With {.TEXT = "Pay the taxes."}, "T-400", 1, "CR"))
        ' A second engine opened on the same DATA folder acts as another user holding a lock.
        Dim other As New DbRoutines
        other.InitializeCodebase(dataPath)
        Dim table = other.OpenDatabase(dataPath & "PARCEL.DBF")
        Assert.Equal(0S, other.TopDatabase(table))
        Assert.True(other.LockTheRecord(table))
        ' With the other engine's lock on the table's top record, a save for the same file and
        ' parcel returns False.
        Assert.False(parcels.SaveParcel(New ccLink.PARCEL With {.TEXT = "Record the deed."}, "T-400", 1, "CR"))
        Assert.Equal(0S, other.UnlockTheRecord(table))
        other.FinishCodebase()
        ' After the unlock, the stored text is still the first save's, so the failed save changed
        ' nothing.
        Assert.Equal("Pay the taxes.", parcels.GetParcels("T-400").Single().TEXT.Trim)
    End Sub

    <Fact>
    Public Sub AnOfficeWithoutEscrowAccountingKeepsTheCallersOpenTables()
        ' The sample company has no ESCROW ACCOUNTING folder, so the bank and wire tables don't open.
        Dim master = engine.OpenDatabase(dataPath & "CCMASTER.DBF")
        ' A nonzero handle means CCMASTER.DBF is open on the shared engine.
        Assert.NotEqual(0, master)
        ' With no bank table, GetRecords returns a record whose BankName is Nothing rather than
        ' throwing, and the wire lookup returns an empty list.
        Assert.Null(New EscrowBanksDAL(dataPath, engine).GetRecords("01").BankName)
        Assert.Empty(New EscrowWiresDAL(dataPath, engine).GetRecords("T-100", "01"))
        ' A close result of 0 shows the escrow DALs left the caller's handle open on the shared
        ' engine.
        Assert.Equal(0S, engine.CloseDatabase(master))
    End Sub

End Class
