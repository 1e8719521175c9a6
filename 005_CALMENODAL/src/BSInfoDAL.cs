/*
 * Loads and saves the buyer/seller screen for one CCMasterID. The read path starts four queries
 * (BSINFO rows, BSCORP rows, the "BPHN"/"SPHN" notes and the title vested value) and waits for all
 * of them. It then splits the rows by flag and sorts them by order into a BuyerSellerScreen. The
 * save path opens one context and reconciles the incoming buyer and seller BSINFO rows against the
 * stored ones by BSORDER. It passes that same context to BSCorpDAL, ccMasterDAL and NotesDAL, then
 * calls SaveChanges once at the end.
 */
using CALMENO.DAL.EDMX;
using System;
using System.Collections.Generic;
using System.Data.Entity;
using System.Linq;
using System.Threading.Tasks;


namespace CALMENO.DAL
{
    public class BSInfoDAL
    {

        /// <summary>
        /// Returns a filled BuyerSellerScreen; any exception from the queries propagates to the
        /// caller.
        /// </summary>
        public async Task<BuyerSellerScreen> GetBuyersellerScreenInfoAync(Int64 ccMasterID, int clientid)
        {
            BuyerSellerScreen bi = new BuyerSellerScreen();
            try
            {
                using (TelteNexEntities ent = new TelteNexEntities())
                {
                    long en, st;

                    // The start tick is taken before the queries begin, so the measured span
                    // covers all four queries and the splitting.
                    st = DateTime.Now.Ticks;

                    List<BSINFO> lstbs = null;

                    // Only this query uses the local context; t2 goes through GetBsCorpAsync,
                    // which opens its own. One Entity Framework context cannot run two operations
                    // at once, so queries that run in parallel need separate contexts.
                    Task<List<BSINFO>> t1 =
                     ent.BSINFOes.AsNoTracking().Where(i => i.CCMasterID == ccMasterID).ToListAsync();

                    var t2 = new BSCorpDAL().GetBsCorpAsync(ccMasterID, clientid);

                    var t3 = new NotesDAL().GetNotesAsync(ccMasterID, new List<string> { "BPHN", "SPHN" }, clientid);
                    var t4 = new ccMasterDAL().GetTitleVestedAsync(ccMasterID, clientid);

                    // Awaiting WhenAll surfaces a failure from any of the four tasks. Once it
                    // completes, the .Result reads below return at once without blocking.
                    await Task.WhenAll(t1, t2, t3, t4);
                    lstbs = t1.Result;
                    var corp = t2.Result;
                    var notes = t3.Result;
                    bi.TitleVested = t4.Result;




                    // Rows whose BSFLAG is neither "B" nor "S" land in no list. BSORDER gives the
                    // display order.
                    bi.buyers = lstbs.Where(i => i.BSFLAG == "B").OrderBy(i => i.BSORDER).ToList();
                    bi.seller = lstbs.Where(i => i.BSFLAG == "S").OrderBy(i => i.BSORDER).ToList();


                    // BSCORP rows are split by CORPFLAG and sorted by CORPORDER, in the same way
                    // as the BSINFO rows.
                    bi.buyersCorp = corp.Where(i => i.CORPFLAG == "B").OrderBy(i => i.CORPORDER).ToList();
                    bi.sellersCorp = corp.Where(i => i.CORPFLAG == "S").OrderBy(i => i.CORPORDER).ToList();



                    bi.buyers = lstbs.Where(i => i.BSFLAG == "B").OrderBy(i => i.BSORDER).ToList();
                    bi.seller = lstbs.Where(i => i.BSFLAG == "S").OrderBy(i => i.BSORDER).ToList();

                    // Notes are requested with types "BPHN" and "SPHN" and filtered here on "BPHN"
                    // and "SPHN"; only rows whose NOTETYPE equals the filtered value reach the
                    // screen.
                    bi.BPHN = notes.Where(i => i.NOTETYPE == "BPHN").ToList();
                    bi.SPHN = notes.Where(i => i.NOTETYPE == "SPHN").ToList();







                    en = DateTime.Now.Ticks;
                    bi.execTime = (new TimeSpan(en - st)).Milliseconds.ToString();

                }
            }
            catch (Exception ex)
            {

                throw ex;
            }
            return bi;

        }



        /// <summary>
        /// All changes are staged on one context and written by the single SaveChanges at the end.
        /// If anything throws earlier, the context is disposed and none of the staged changes reach
        /// the database.
        /// </summary>
        public bool Update(List<BSINFO> Buyers, List<BSINFO> Sellers, List<BSCORP> buyersCorp, List<BSCORP> sellersCorp, List<FILENOTE> notes, string TitleVested, Int64 ccMasterID, int ClientID)
        {
            try
            {
                using (TelteNexEntities ent = new TelteNexEntities())
                {

                    // This query is tracked, so each stored row is attached to ent. That is why
                    // the stored row is detached before an incoming object with the same key is
                    // attached; otherwise Entity Framework rejects two instances with one key.
                    var f = ent.BSINFOes.Where(i => i.CCMasterID == ccMasterID).ToList();
                    var fb = f.Where(i => i.BSFLAG == "B").ToList();
                    var fs = f.Where(i => i.BSFLAG == "S").ToList();
                    //buyer
                    if (Buyers.Count() == fb.Count())
                    {
                        foreach (var bsinfo in Buyers)
                        {
                            bsinfo.CCMasterID = ccMasterID;


                            // A stored buyer row is matched by BSORDER; when none matches, the
                            // incoming row is inserted.
                            var dbbs = fb.Where(i => i.BSORDER == bsinfo.BSORDER).FirstOrDefault();


                            if (dbbs == null)
                            {
                                ent.BSINFOes.Add(bsinfo);
                                continue;
                            }

                            ent.Entry(dbbs).State = EntityState.Detached;
                            // Copying BSInfoID gives the incoming object the stored row's key, so
                            // the update targets that row rather than a new one.
                            bsinfo.BSInfoID = dbbs.BSInfoID;
                            ent.BSINFOes.Attach(bsinfo);
                            ent.Entry(bsinfo).State = EntityState.Modified;
                        }
                    }
                    else if (Buyers.Count() > fb.Count())
                    {
                        foreach (var bsinfo in Buyers)
                        {

                            bsinfo.CCMasterID = ccMasterID;
                            var dbbs = fb.Where(i => i.BSORDER == bsinfo.BSORDER).FirstOrDefault();

                            if (dbbs == null)
                            {
                                ent.BSINFOes.Add(bsinfo);


                            }
                            else
                            {

                                ent.Entry(dbbs).State = EntityState.Detached;
                                ent.BSINFOes.Attach(bsinfo);
                                ent.Entry(bsinfo).State = EntityState.Modified;
                            }



                        }

                    }
                    else if (Buyers.Count() < fb.Count())
                    {

                        foreach (var dbbs in fb)
                        {

                            dbbs.CCMasterID = ccMasterID;
                            var bsinfo = Buyers.Where(i => i.BSORDER == dbbs.BSORDER).FirstOrDefault();

                            if (bsinfo == null)
                            {
                                continue;


                            }
                            else
                            {
                                bsinfo.CCMasterID = ccMasterID;
                                // The stored key is copied over before the detach and attach, so
                                // the Modified state updates the existing row.
                                bsinfo.BSInfoID = dbbs.BSInfoID;
                                ent.Entry(dbbs).State = EntityState.Detached;
                                ent.BSINFOes.Attach(bsinfo);
                                ent.Entry(bsinfo).State = EntityState.Modified;
                            }



                        }
                    }









                    //seller


                    if (Sellers.Count() == fs.Count())
                    {
                        // Sellers go through the same three count cases as buyers, matched by
                        // BSORDER against the stored "S" rows in fs.
                        foreach (var bsinfo in Sellers)
                        {
                            bsinfo.CCMasterID = ccMasterID;


                            var dbbs = fs.Where(i => i.BSORDER == bsinfo.BSORDER).FirstOrDefault();


                            if (dbbs == null)
                            {
                                ent.BSINFOes.Add(bsinfo);
                                continue;
                            }

                            ent.Entry(dbbs).State = EntityState.Detached;
                            bsinfo.BSInfoID = dbbs.BSInfoID;
                            ent.BSINFOes.Attach(bsinfo);
                            ent.Entry(bsinfo).State = EntityState.Modified;
                        }
                    }
                    else if (Sellers.Count() > fs.Count())
                    {
                        foreach (var bsinfo in Sellers)
                        {

                            bsinfo.CCMasterID = ccMasterID;
                            var dbbs = fs.Where(i => i.BSORDER == bsinfo.BSORDER).FirstOrDefault();

                            if (dbbs == null)
                            {
                                ent.BSINFOes.Add(bsinfo);


                            }
                            else
                            {

                                ent.Entry(dbbs).State = EntityState.Detached;
                                ent.BSINFOes.Attach(bsinfo);
                                ent.Entry(bsinfo).State = EntityState.Modified;
                            }



                        }

                    }
                    else if (Sellers.Count() < fs.Count())
                    {

                        // As with buyers, stored seller rows with no incoming match are skipped,
                        // not removed.
                        foreach (var dbbs in fs)
                        {

                            dbbs.CCMasterID = ccMasterID;
                            var bsinfo = Sellers.Where(i => i.BSORDER == dbbs.BSORDER).FirstOrDefault();

                            if (bsinfo == null)
                            {
                                continue;


                            }
                            else
                            {
                                bsinfo.CCMasterID = ccMasterID;
                                bsinfo.BSInfoID = dbbs.BSInfoID;
                                ent.Entry(dbbs).State = EntityState.Detached;
                                ent.BSINFOes.Attach(bsinfo);
                                ent.Entry(bsinfo).State = EntityState.Modified;
                            }



                        }
                    }

                    // Handing over ent means AddUpdate stages its BSCORP changes on this same
                    // context, so they are saved together with the BSINFO changes.
                    var bcdal = new BSCorpDAL(ent);

                    // The result is ignored: AddUpdate either returns true or throws, and a throw
                    // reaches the catch below.
                    bcdal.AddUpdate(buyersCorp, sellersCorp, ccMasterID, ClientID);


                    // ccMasterDAL and NotesDAL also receive this context before the single save.
                    var cdal = new ccMasterDAL(ent);
                    cdal.UpdateTitleVested(ccMasterID, TitleVested);



                    var nf = new NotesDAL(ent);
                    nf.AddNotes(notes, ccMasterID);
                    // One SaveChanges writes every staged add and update from this method and the
                    // helpers; Entity Framework runs it in one transaction by default.
                    ent.SaveChanges();



                }
            }

            catch (Exception ex)
            {

                throw ex;
            }
            // Reached only after SaveChanges completes; any failure has already been rethrown.
            return true;

        }
    }
    /// <summary>
    /// Data carrier filled by GetBuyersellerScreenInfoAync: each list holds only rows of its flag,
    /// sorted by order number.
    /// </summary>
    public class BuyerSellerScreen
    {
        public List<BSINFO> buyers;
        public List<BSINFO> seller;
        public List<BSCORP> buyersCorp;
        public List<BSCORP> sellersCorp;
        /// <summary>
        /// Notes whose NOTETYPE is "BPHN"; SPHN below holds those whose NOTETYPE is "SPHN".
        /// </summary>
        public List<FILENOTE> BPHN;
        public List<FILENOTE> SPHN;
        public string TitleVested;
        /// <summary>
        /// Built from the ticks read before the queries and after the lists are filled.
        /// </summary>
        public string execTime;

    }
}
