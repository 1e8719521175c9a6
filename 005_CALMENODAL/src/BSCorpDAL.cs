/*
 * Reads and stages changes to BSCORP rows that belong to one CCMasterID. GetBsCorpAsync opens its
 * own context and returns every row for that ID, whatever its CORPFLAG. AddUpdate works only on
 * the context passed to the second constructor and never saves. It matches incoming buyer rows
 * (CORPFLAG "B") to stored ones by CORPORDER and marks each as added or modified, so the caller
 * must call SaveChanges on that same context to write anything.
 */
using CALMENO.DAL.EDMX;
using System;
using System.Collections.Generic;
using System.Data.Entity;
using System.Linq;
using System.Threading.Tasks;

namespace CALMENO.DAL
{
    public class BSCorpDAL
    {
        /// <summary>
        /// Context shared with the caller; it stays null when the parameterless constructor is
        /// used, and AddUpdate then throws.
        /// </summary>
        TelteNexEntities ent;
        public BSCorpDAL()
        {

        }
        public BSCorpDAL(TelteNexEntities e) { ent = e; }
        /// <summary>
        /// Uses a fresh context instead of ent, so this query can run at the same time as queries
        /// on other contexts.
        /// </summary>
        public async Task<List<BSCORP>> GetBsCorpAsync(Int64 ccmasterID, int Clientid)
        {
            using (var dbContext = new TelteNexEntities())
            {
                 return  dbContext.BSCORPs
                    .AsNoTracking().Where(i => i.CCMasterID == ccmasterID).AsNoTracking().ToList();


            }
        }

     
        /// <summary>
        /// Only stages entity states on ent; the database is untouched until the caller saves.
        /// </summary>
        public bool AddUpdate(List<BSCORP> Buyers, List<BSCORP> Sellers, long ccMasterID, int ClientID)
        {
            if (ent != null)
            {
                var f = ent.BSCORPs.AsNoTracking().Where(i => i.CCMasterID == ccMasterID).ToList();
                var fb = f.Where(i => i.CORPFLAG == "B").ToList();
                var fs = f.Where(i => i.CORPFLAG == "S").ToList();

                // When the counts match, every incoming CORPORDER is expected to exist already; a
                // missing one is inserted as a new row.
                if (Buyers.Count() == fb.Count())
                {
                    foreach (var bsinfo in Buyers)
                    {
                        bsinfo.CCMasterID = ccMasterID;


                        // Matching is by CORPORDER within the stored buyer rows; if orders repeat,
                        // the first stored row wins.
                        var dbbs = fb.Where(i => i.CORPORDER == bsinfo.CORPORDER).FirstOrDefault();

                        if (dbbs == null)
                        {
                            ent.BSCORPs.Add(bsinfo);
                            continue;
                        }

                        bsinfo.CORPORDER = dbbs.CORPORDER;
                        ent.Entry(dbbs).State = EntityState.Detached;
                        // Attaching the incoming object and marking it Modified makes SaveChanges
                        // update every column of the row keyed by that object.
                        ent.BSCORPs.Attach(bsinfo);
                        ent.Entry(bsinfo).State = EntityState.Modified;
                    }
                }
                else if (Buyers.Count() > fb.Count())
                {
                    foreach (var bsinfo in Buyers)
                    {

                        bsinfo.CCMasterID = ccMasterID;
                        var dbbs = fb.Where(i => i.CORPORDER == bsinfo.CORPORDER).FirstOrDefault();

                        if (dbbs == null)
                        {
                            ent.BSCORPs.Add(bsinfo);


                        }
                        else
                        {

                            ent.Entry(dbbs).State = EntityState.Detached;
                            ent.BSCORPs.Attach(bsinfo);
                            ent.Entry(bsinfo).State = EntityState.Modified;
                        }



                    }

                }
                else if (Buyers.Count() < fb.Count())
                {

                    foreach (var bsinfo in fb)
                    {

                        bsinfo.CCMasterID = ccMasterID;
                        var dbbs = Buyers.Where(i => i.CORPORDER == bsinfo.CORPORDER).FirstOrDefault();

                        if (dbbs == null)
                        {
                            // No incoming row for this order: the stored row is left as it is.


                        }
                        else
                        {
                            dbbs.CCMasterID = ccMasterID;
                            ent.Entry(dbbs).State = EntityState.Detached;
                            ent.BSCORPs.Attach(dbbs);
                            ent.Entry(dbbs).State = EntityState.Modified;
                        }



                    }
                }

            }
            else
            {
                throw new Exception("Entity is not initialized.");

            }

            return true;
        }


    }
}
