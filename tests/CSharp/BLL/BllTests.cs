/*
 * Exercises the business-layer classes over a private copy of the sample company. The constructor
 * copies the sample folder into a fresh temp directory and starts the DBF engine on it, and
 * Dispose shuts the engine down and deletes the copy, so each test starts from the same files.
 * Tables the BLL only reads are filled through Add, which writes raw rows with the engine. Each
 * test then saves records through one or more BLL classes and reads them back, checking the ids
 * they assign, lookups that ignore case, the order of returned lists and what a missing record
 * gives.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using CALMENO.BLL;
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX;
using CALMENO.DAL.EDMX.Models;
using Xunit;

namespace EnterpriseTests.BLL
{
    // 003's business classes as 013's dialogs call them, over a temporary copy of the sample
    // company (data/Company) through 006's DALs and the CodeBase stand-in.
    public class BllTests : IDisposable
    {
        /// <summary>
        /// A new GUID per instance, and xUnit builds one instance per test, so tests never share a
        /// folder or see each other's rows.
        /// </summary>
        readonly string company = Path.Combine(Path.GetTempPath(), "bll-" + Guid.NewGuid().ToString("N"));
        readonly string data;
        readonly DbRoutines engine = new DbRoutines();

        public BllTests()
        {
            // Kept with a trailing separator because every table path below is this string plus a
            // file name, as in data + "FILEPROP.DBF".
            data = company + "\\DATA\\";
            // The sample sits in a data folder one level above the test assembly's own directory.
            var sample = Path.Combine(Path.GetDirectoryName(typeof(BllTests).Assembly.Location), "..", "data", "Company");
            foreach (var f in Directory.GetFiles(sample, "*", SearchOption.AllDirectories))
            {
                // Cuts the sample root off the source path and puts the rest under the temp
                // folder, so subfolders such as DATA are rebuilt with the same layout.
                var target = company + f.Substring(sample.Length);
                Directory.CreateDirectory(Path.GetDirectoryName(target));
                File.Copy(f, target);
            }
            // Must succeed before any BLL is built over data; a false here fails every test at
            // construction.
            Assert.True(engine.InitializeCodebase(data));
        }

        public void Dispose()
        {
            // The engine is shut first, as the counterpart of InitializeCodebase, and only then is
            // the whole copy removed recursively.
            engine.FinishCodebase();
            Directory.Delete(company, true);
        }

        // Rows for the tables that the BLL only reads, written as the programs write them.
        void Add(string table, params (string field, string value)[] values)
        {
            // Each call opens, appends one row and closes the table, so rows from repeated calls
            // land in call order.
            int db = engine.OpenDatabase(data + table);
            // Both the start and the finish of an append must return 0; any other value fails the
            // test at once.
            Assert.Equal(0, engine.AddRecordStart(db));
            foreach (var (field, value) in values)
                engine.SetFieldValue(engine.GetFieldPointer(db, field), value, field == "TEXT" ? (short)2 : (short)0);
            Assert.Equal(0, engine.AddRecordFinish(db));
            engine.CloseDatabase(db);
        }

        static Card NewCard(string code, string name, int group)
        {
            // Starts from the defaults Initalize gives, so only the code, name and group need
            // setting for a card to save.
            var card = CardsBLL.Initalize();
            card.MCARDCODE = code; card.CARDNAME = name; card.CARDGROUP = group;
            return card;
        }

        [Fact]
        public void AddressBookCardsAreSavedAndFoundByCodeGroupAndAccessCode()
        {
            var groups = new CardGroupsBLL(data, engine);
            var lenders = new CARDGROUP { CRDGRPNAME = "Lenders" };
            // AddRecord writes the assigned id back into the object, which the next lines rely on.
            Assert.True(groups.AddRecord(lenders));
            Assert.True(groups.AddRecord(new CARDGROUP { CRDGRPNAME = "Customers" }));
            // The second group gets the next id after the first.
            Assert.Equal(lenders.CRDGRPID + 1, groups.GetRecord("Customers").CRDGRPID);

            var cards = new CardsBLL(data, engine);
            var bank = NewCard("BANK1", "First Bank", lenders.CRDGRPID);
            bank.ACCODE = "FB77"; bank.CARDNOTES = "Call before wiring"; bank.AGNTREMIT = true; bank.AGNTUWRATE = 0.125m;
            // UpdateRecord also adds a card whose code is not yet stored.
            Assert.True(cards.UpdateRecord(bank));
            Assert.True(cards.UpdateRecord(NewCard("ACME", "Acme Lending", lenders.CRDGRPID)));
            Assert.True(cards.UpdateRecord(NewCard("JOE", "Joe Customer", lenders.CRDGRPID + 1)));

            // Asked in lower case, the stored BANK1 is still found.
            var back = cards.GetRecord("bank1");
            Assert.Equal(("First Bank", true, 0.125m), (back.CARDNAME, back.AGNTREMIT.Value, back.AGNTUWRATE.Value));
            // Listed by group: Acme comes before First Bank although it was saved after it.
            Assert.Equal(new[] { "Acme Lending", "First Bank" }, cards.GetRecord(lenders.CRDGRPID).Select(c => c.CARDNAME));
            Assert.Equal("BANK1", cards.GetRecordByAccessCode("fb77").MCARDCODE);
            // A code that is only a prefix of BANK1 finds nothing.
            Assert.Null(cards.GetRecord("BANK"));
            Assert.True(cards.CardCodeHasNotes("BANK1"));
            Assert.False(cards.CardCodeHasNotes("ACME"));

            back.CARDNAME = "First Bank NA";
            Assert.True(cards.UpdateRecord(back));
            // Still three cards after the rename: the second UpdateRecord replaced BANK1 rather
            // than adding a copy.
            Assert.Equal(3, cards.GetRecord().Count);
            Assert.True(cards.DeleteRecord("BANK1", 0));
            Assert.Null(cards.GetRecord("BANK1"));
            // Deleting a code that was never stored reports false instead of throwing.
            Assert.False(cards.DeleteRecord("NOBODY", 0));
        }

        [Fact]
        public void PropertiesTakeTheNextIdAndAreFoundByFileAndNumber()
        {
            var bll = new PropertyBLL(data, engine);
            // PROPIDENT -1 marks a new property; UpdateRecord replaces it with the assigned id.
            var first = new PROPERTY { PROPIDENT = -1, PROPSTREET = "1 Main St" };
            var second = new PROPERTY { PROPIDENT = -1, PROPSTREET = "2 Oak Ave" };
            Assert.True(bll.UpdateRecord(first, "cc-7"));
            // The file number in upper and lower case refers to the same file, and the second
            // property takes the id after the first.
            Assert.True(bll.UpdateRecord(second, "CC-7"));
            Assert.Equal(first.PROPIDENT + 1, second.PROPIDENT);

            Assert.Equal(new[] { "1 Main St", "2 Oak Ave" }, bll.GetRecord("CC-7").Select(p => p.PROPSTREET));
            // Number 2 on the file is the second property saved there.
            Assert.Equal("2 Oak Ave", bll.GetRecord("CC-7", 2).PROPSTREET);
            Assert.True(bll.DeleteRecord(first.PROPIDENT.Value));
            Assert.Null(bll.GetRecord(first.PROPIDENT.Value));
            // Asked again for number 2 of the file, with true as the third argument, after the
            // first property is deleted, the result is null.
            Assert.Null(bll.GetRecord("CC-7", 2, true));
        }

        [Fact]
        public void BuyersAreSavedBySideAndPairedWithTheirCorporateDetails()
        {
            var info = new BsInfoBLL(data, engine);
            var buyers = new List<BSINFO>
            {
                new BSINFO { BSFLAG = "B", BSORDER = 1, BSTYPE = "I", BSNAME = "Ann Buyer" },
                new BSINFO { BSFLAG = "B", BSORDER = 2, BSTYPE = "C", BSNAME = "Acme LLC" },
            };
            // Saves one side of a file: the list holds the buyers and the last argument names
            // their side.
            Assert.True(info.UpdateRecord(buyers, "CC-9", "B"));
            Assert.True(info.UpdateRecord(new List<BSINFO> { new BSINFO { BSFLAG = "S", BSORDER = 1, BSTYPE = "I", BSNAME = "Sam Seller" } }, "CC-9", "S"));
            // Corporate details are only stored for the buyer in order 2, the corporation.
            Assert.True(new BsCorpBLL(data, engine).UpdateRecord(new List<BSCORP> { new BSCORP { CORPFLAG = "B", CORPORDER = 2, CORPNAME = "Acme LLC", CORPSIGN1 = "Al Acme" } }, "CC-9", "B"));

            // With true, each party comes paired with its corporate details, buyers first and then
            // sellers.
            var parties = info.GetRecord("CC-9", true);
            Assert.Equal(new[] { "Ann Buyer", "Acme LLC", "Sam Seller" }, parties.Select(p => p.bsInfo.BSNAME));
            // The individual buyer has no corporate row, so its pair holds null.
            Assert.Null(parties[0].cCorpClass);
            Assert.Equal("Al Acme", parties[1].cCorpClass.CORPSIGN1);

            // Saving the buyer side again with only Ann drops Acme, while the seller side is left
            // as it was.
            Assert.True(info.UpdateRecord(buyers.Take(1).ToList(), "CC-9", "B"));
            Assert.Equal(new[] { "Ann Buyer", "Sam Seller" }, info.GetRecord("CC-9").Select(p => p.BSNAME));
        }

        [Fact]
        public void ACorporateSellerGetsItsOwnDetailsNotTheBuyersOfTheSameOrder()
        {
            var info = new BsInfoBLL(data, engine);
            var corp = new BsCorpBLL(data, engine);
            Assert.True(info.UpdateRecord(new List<BSINFO> { new BSINFO { BSFLAG = "B", BSORDER = 1, BSTYPE = "C", BSNAME = "Buyer Co" } }, "CC-8", "B"));
            Assert.True(info.UpdateRecord(new List<BSINFO> { new BSINFO { BSFLAG = "S", BSORDER = 1, BSTYPE = "C", BSNAME = "Seller Co" } }, "CC-8", "S"));
            Assert.True(corp.UpdateRecord(new List<BSCORP> { new BSCORP { CORPFLAG = "B", CORPORDER = 1, CORPNAME = "Buyer Co" } }, "CC-8", "B"));
            Assert.True(corp.UpdateRecord(new List<BSCORP> { new BSCORP { CORPFLAG = "S", CORPORDER = 1, CORPNAME = "Seller Co" } }, "CC-8", "S"));

            // Buyer and seller both have order 1; each pair must still carry the details of its
            // own side, so pairing goes by side as well as order.
            Assert.All(info.GetRecord("CC-8", true), p => Assert.Equal(p.bsInfo.BSNAME, p.cCorpClass.CORPNAME));
        }

        [Fact]
        public void LenderOwnerAndCommitmentFollowTheFilesUnderwriter()
        {
            // As the lender/agent/customer dialog saves a file's underwriter.
            Assert.True(new TICommitsBLL(data, engine).AddUpdateRecord("CC-5", "FNT", "FL", "DADE"));
            // The lender and owner rows take two more values than the commitment.
            Assert.True(new TILendersBLL(data, engine).AddUpdateRecord("CC-5", "FNT", "FL", "DADE", "AG1", "B7"));
            Assert.True(new TIOwnersBLL(data, engine).AddUpdateRecord("CC-5", "FNT", "FL", "DADE", "AG1", "B7"));
            // Changes only the lender to another underwriter with an empty area; the owner below
            // keeps FNT.
            Assert.True(new TILendersBLL(data, engine).AddUpdateRecord("CC-5", "STW", "FL", "", "AG1", "B7"));

            var lender = new TILendersBLL(data, engine).GetRecord("cc-5");
            Assert.Equal(("STW", "FL"), (lender.UWCODE, lender.UWSTATE));
            Assert.Equal("FNT", new TIOwnersBLL(data, engine).GetRecord("CC-5").UWCODE);
            Assert.Null(new TIOwnersBLL(data, engine).GetRecord("CC-6"));

            var commits = new TICommitsBLL(data, engine);
            var commit = commits.GetRecord("CC-5");
            commit.COMMITNO = "C-100";
            Assert.True(commits.AddUpdateRecord(commit, "CC-5"));
            string usedBy = null;
            // Another file asking about the same underwriter, state and number gets true, and
            // usedBy names the file that holds it.
            Assert.True(commits.UWCommitmentNumberUsed("CC-6", "FNT", "FL", "C-100", ref usedBy));
            // Trimmed because the stored file number may come back padded.
            Assert.Equal("CC-5", usedBy.Trim());
            // The file that holds the number is not reported as a clash with itself.
            Assert.False(commits.UWCommitmentNumberUsed("CC-5", "FNT", "FL", "C-100", ref usedBy));
        }

        [Fact]
        public void EndorsementsOfAnUnderwriterTakeTheNextIdAndAreDeletedByIdOrUnderwriter()
        {
            var bll = new EndorsementBLL(data, engine);
            var alta = new Endorsement { UWCODE = "FNT", STATE = "FL", AREA = "", NAME = "ALTA 9", TYPE = 2, AMOUNT = 25 };
            var env = new Endorsement { UWCODE = "FNT", STATE = "FL", AREA = "", NAME = "ALTA 8.1", PERCENT = 10 };
            // Saved in list order, the endorsements take consecutive ids, written back into each
            // object.
            Assert.True(bll.UpdateRecord(new List<Endorsement> { alta, env, new Endorsement { UWCODE = "FNT", STATE = "GA", AREA = "", NAME = "T-19" } }));
            Assert.Equal(alta.ID + 1, env.ID);

            var fl = bll.GetRecord("fnt", "FL", "");
            // Underwriter matched without case, GA left out, and the list sorted by name, so ALTA
            // 8.1 comes before ALTA 9 and fl[1] is alta.
            Assert.Equal(new[] { "ALTA 8.1", "ALTA 9" }, fl.Select(e => e.NAME));
            Assert.Equal((2, 25.0), (fl[1].TYPE, fl[1].AMOUNT.Value));

            alta.AMOUNT = 30;
            // An endorsement that already has an id is updated in place.
            Assert.True(bll.UpdateRecord(new List<Endorsement> { alta }));
            Assert.Equal(30.0, bll.GetRecord("FNT", "FL", "").Single(e => e.ID == alta.ID).AMOUNT);
            Assert.True(bll.DeleteRecord(env.ID));
            // A second delete of the same id finds nothing and reports false.
            Assert.False(bll.DeleteRecord(env.ID));
            // Removes every FL endorsement of FNT in that area; the GA one remains.
            Assert.True(bll.DeleteRecord("FNT", "FL", ""));
            Assert.Empty(bll.GetRecord("FNT", "FL", ""));
            Assert.Single(bll.GetRecord("FNT", "GA", ""));
        }

        [Fact]
        public void SettlementChargesAreAddedThenUpdatedByLineAndSubline()
        {
            Add("FILEPROP.DBF", ("PLINENO", "1202"), ("PLINEDESC", "Recording fees"), ("PCHRGDEF", "1"));
            Add("FILEPROP.DBF", ("PLINENO", "1101"), ("PLINEDESC", "Title services"));
            // Lines come back sorted by number, 1101 before 1202, though added the other way
            // round.
            Assert.Equal(new[] { 1101, 1202 }, new FilePropBLL(data, engine).GetRecord().Select(p => p.PLINENO.Value));

            var bll = new SetlChrgsBLL(data, engine);
            SetlChrgs Charge(string sub, decimal total)
            {
                var c = SetlChrgsBLL.GetNewItem();
                c.SITMNO = 1202; c.SITMSUB = sub; c.SITMDESC = "Recording fees"; c.SITMTOTAL = total; c.SITMBUYER = total;
                return c;
            }
            // The file number in lower case still stores the charges under CC-3.
            Assert.True(bll.AddUpdateRecord("cc-3", new List<SetlChrgs> { Charge("D", 10), Charge("M", 120) }));
            // As the rate lookup does: a line already on the file is read, changed and saved back.
            var mortgage = bll.GetRecord("CC-3").Single(c => c.SITMSUB == "M");
            mortgage.SITMTOTAL = 150;
            Assert.True(bll.AddUpdateRecord("CC-3", new List<SetlChrgs> { mortgage }));

            // Two rows, not three: saving the read-back M line replaced it instead of adding
            // another.
            Assert.Equal(new[] { ("D", 10m), ("M", 150m) }, bll.GetRecord("CC-3").Select(c => (c.SITMSUB, c.SITMTOTAL.Value)));
            // A file with no charges gives an empty list, not null.
            Assert.Empty(bll.GetRecord("CC-2"));
        }

        [Fact]
        public void FileNotesAreAddedAndFoundByTypeAndKey()
        {
            var bll = new FileNoteBLL(data, engine);
            FileNotes Note(string type, string key, string text) => new FileNotes { NOTETYPE = type, KEY = key, NOTEDESC = text, TEXT = text };
            // Each note is saved to the file given as the second argument, here in lower case.
            Assert.True(bll.AddRecord(Note("NOTE", "20240501101500(ann)", "Title ordered"), "cc-4"));
            Assert.True(bll.AddRecord(Note("BPHN", "", "555-0100"), "CC-4"));
            Assert.True(bll.AddRecord(Note("NOTE", "20240502090000(bob)", "Title received"), "CC-4"));

            // The type is matched without case and both NOTE rows come back in the order saved.
            Assert.Equal(new[] { "Title ordered", "Title received" }, bll.GetRecord("CC-4", "note").Select(n => n.TEXT));
            // The key narrows the type to the one note saved with it.
            Assert.Equal("Title received", bll.GetRecord("CC-4", "NOTE", "20240502090000(bob)").Single().TEXT);
            Assert.Equal("555-0100", bll.GetRecord("CC-4", "BPHN").Single().TEXT);
            // A type with no notes gives an empty list.
            Assert.Empty(bll.GetRecord("CC-4", "SPHN"));
        }

        [Fact]
        public void MergeVariablesAndTemplatesAreFoundByName()
        {
            Add("VARIABLES.DBF", ("LONGNAME", "Buyer Names"), ("GROUPNAME", "Buyers"), ("DATANAME", "BNAMES"), ("DATATYPE", "M"));
            Add("VARIABLES.DBF", ("LONGNAME", "Seller Names"), ("GROUPNAME", "Sellers"), ("DATANAME", "SNAMES"), ("DATATYPE", "M"));
            Add("TEMPLATES.DBF", ("ID", "1"), ("NAME", "Payoff Letter"), ("TYPE", "LETTER"), ("TEXT", "Dear {Lender Name}"));

            var variables = new VariablesBLL(data, engine);
            // Found by long name without case, giving the stored short data name.
            Assert.Equal("BNAMES", variables.GetRecordByLongName("buyer names").DATANAME);
            Assert.Equal(new[] { "Seller Names" }, variables.GetRecord("Sellers").Select(v => v.LONGNAME));
            Assert.Null(variables.GetRecordByLongName("Lender Names"));

            var templates = new TemplateBLL(data, engine);
            // The template's TEXT was written by Add with the flag 2 and reads back in full.
            Assert.Equal("Dear {Lender Name}", templates.GetRecordByName("Payoff Letter").TEXT);
            Assert.Equal("LETTER", templates.GetTypeByName("payoff letter"));
            Assert.Null(templates.GetRecordByName("Closing Letter"));
            // Nothing is stored under this number, so the lookup gives null.
            Assert.Null(new User_VariablesBLL(data, engine).GetRecordByUserVarNB("U1"));
        }
    }
}
