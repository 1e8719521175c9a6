/*
 * Static data-access helpers for tax authority names (TAXNAMEs) and the locate records tied to
 * them through TAXANAMEID. Each method opens its own TelteNexEntities context in a using block,
 * queries or changes rows, calls SaveChanges where it writes, and disposes the context, so the
 * methods share no context between calls. Lookups that take a ClientID include it in the filter,
 * but the delete and update of a name by ID do not. Not-found and duplicate cases come back as
 * null, a message string or a ref error message rather than as exceptions raised by this code.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Data.Entity.Core.Objects;
using System.Data.Entity;
using CALMENO.DAL.EDMX;
using CALMENO.DAL.EDMX.Models;
using System.Data.Entity.Core.EntityClient;
using System.Data.Entity.Core.Objects.DataClasses;


namespace CALMENO.DAL
{
    public class Tax
    {
        public string errorMessage;
        /// <summary>
        /// Builds a map from TaxNameID to TAXAUTHOR for one client. When the client has no names,
        /// it returns null rather than an empty dictionary, so callers must check for null before
        /// reading it.
        /// </summary>
        public static Dictionary<int, string> GetTaxAuthors(int ClientID)
        {
            Dictionary<int, string> retVal = null;
            using (TelteNexEntities closerEntity = new TelteNexEntities())
            {
                var auths = closerEntity.TAXNAMEs.Where(i => i.ClientID == ClientID).ToDictionary(i => i.TaxNameID, i => i.TAXAUTHOR);
                if (auths.Count == 0)
                {
                    return retVal;
                }
                return auths;
            }
        }

        /// <summary>
        /// Both the ID and the client are in the filter, so an ID that belongs to another client
        /// gives null, just as a missing ID does.
        /// </summary>
        public static TAXNAME GetTaxAuthorByID(int TaxAuthorID, int ClientID)
        {
            using (TelteNexEntities closerEntity = new TelteNexEntities())
            {
                return closerEntity.TAXNAMEs.Where(i => i.ClientID == ClientID && i.TaxNameID == TaxAuthorID).FirstOrDefault();
            }
        }

        public static bool TaxAuthorExistsByName(string TaxName, int ClientID)
        {
            using (TelteNexEntities closerEntity = new TelteNexEntities())
            {
                var auth = closerEntity.TAXNAMEs.Where(i => i.ClientID == ClientID && i.TAXAUTHOR == TaxName).FirstOrDefault();

                // A found row whose TaxNameID is 0 counts as absent, the same test AddTaxAuthors
                // uses for its duplicate check.
                if (auth == null || auth.TaxNameID == 0)
                {
                    return false;
                }

                return true;
            }
        }

        /// <summary>
        /// Returns an empty string when it inserts the row, and a message when a row with the same
        /// client and exact author name already exists, in which case nothing is written.
        /// </summary>
        public static string AddTaxAuthors(string TaxName, string TaxSrchCd, int ClientID)
        {
            string retVal = string.Empty;
            using (TelteNexEntities closerEntity = new TelteNexEntities())
            {
                var auth = closerEntity.TAXNAMEs.Where(i => i.ClientID == ClientID && i.TAXAUTHOR == TaxName).FirstOrDefault();
                if (auth != null && auth.TaxNameID != 0)
                {
                    retVal = "TaxAuthor " + TaxName + "exists";
                }
                else
                {
                    // TaxNameID is not set here, so the new row's ID is whatever the store
                    // supplies on SaveChanges.
                    auth = new TAXNAME();
                    auth.ClientID = ClientID;
                    auth.TAXAUTHOR = TaxName;
                    auth.TAXSRCHCD = TaxSrchCd;
                    closerEntity.TAXNAMEs.Add(auth);
                    closerEntity.SaveChanges();
                }

            }
            return retVal;
        }
        /// <summary>
        /// Removes a name and every locate row pointing at its ID, returning an empty string on
        /// success or a message when no name has that ID. Neither query filters by ClientID, so the
        /// ID alone picks the rows.
        /// </summary>
        public static string DeleteTaxAuthor(int TaxAuthorID)
        {
            string retVal = string.Empty;
            using (TelteNexEntities closerEntity = new TelteNexEntities())
            {
                // The locate rows are loaded before the existence check so they can be removed in
                // the same SaveChanges as the name. When the name is missing, they are loaded but
                // left untouched.
                List<TAXLOCATE> tLocates = closerEntity.TAXLOCATEs.Where(i => i.TAXANAMEID == TaxAuthorID).ToList();
                var auth = closerEntity.TAXNAMEs.Where(i => i.TaxNameID == TaxAuthorID).FirstOrDefault();
                if (auth != null && auth.TaxNameID != 0)
                {
                    //first remove all tax locates                                       
                    closerEntity.TAXLOCATEs.RemoveRange(tLocates);
                    closerEntity.TAXNAMEs.Remove(auth);
                    closerEntity.SaveChanges();
                }
                else
                {
                    retVal = "Unable to Find TaxName with ID " + TaxAuthorID.ToString();
                }

            }
            return retVal;
        }

        /// <summary>
        /// Renames a name row and replaces its search code. With DeleteTaxLocates true, it also
        /// removes all locate rows for that ID in the same SaveChanges, so the rename and the
        /// removal are saved together.
        /// </summary>
        public static string UpdateTaxAuthor(int TaxAuthorID, string Name, string TaxSrchCd, bool DeleteTaxLocates)
        {
            string retVal = string.Empty;
            using (TelteNexEntities closerEntity = new TelteNexEntities())
            {
                var auth = closerEntity.TAXNAMEs.Where(i => i.TaxNameID == TaxAuthorID).FirstOrDefault();
                if (auth != null && auth.TaxNameID != 0)
                {
                    if (DeleteTaxLocates) //first remove all tax locates         
                    {
                        List<TAXLOCATE> tLocates = closerEntity.TAXLOCATEs.Where(i => i.TAXANAMEID == TaxAuthorID).ToList();
                        closerEntity.TAXLOCATEs.RemoveRange(tLocates);
                    }
                    auth.TAXAUTHOR = Name;
                    auth.TAXSRCHCD = TaxSrchCd;
                    closerEntity.SaveChanges();
                }
                else
                {
                    retVal = "Unable to Find TaxName with ID " + TaxAuthorID.ToString();
                }

            }
            return retVal;
        }

        /// <summary>
        /// Inserts a locate unless one already matches on client, name ID, search string, state and
        /// county; those five fields act as the duplicate key here. The only return is true, so
        /// callers must read errMessage to learn of a duplicate. errMessage is assigned only in
        /// that case, so a caller should clear it beforehand.
        /// </summary>
        public static bool AddTaxLocate(TaxLocate tLocate, int ClientID, ref string errMessage)
        {
            using (TelteNexEntities closerEntity = new TelteNexEntities())
            {
                var tLocFind = closerEntity.TAXLOCATEs.Where(i => i.ClientID == ClientID &&
                    i.TAXANAMEID == tLocate.TAXANAMEID &&
                    i.TAXASRCHST == tLocate.TAXASRCHST &&
                    i.TAXASTATE == tLocate.TAXASTATE &&
                    i.TAXACOUNTY == tLocate.TAXACOUNTY).FirstOrDefault();

                // For example, with ClientID 3, name ID 7, state and county already on file for
                // the same search string, the row is found and nothing is inserted.
                if (tLocFind != null && tLocFind.TaxLocateID != 0)
                {
                    errMessage = string.Format("Type {0} Name: {1}  State {2} County {3} Duplicate Record found", tLocate.TAXANAME,
                        tLocate.TAXASRCHST,
                        tLocate.TAXASTATE,
                        tLocate.TAXACOUNTY);
                }
                else
                {
                    // Each field is copied from the input object onto a new entity so the caller's
                    // object is never attached to this context.
                    tLocFind = new TAXLOCATE();
                    tLocFind.ClientID = ClientID;
                    tLocFind.TAXACITY = tLocate.TAXACITY;
                    tLocFind.TAXACONTCT = tLocate.TAXACONTCT;
                    tLocFind.TAXACOUNTY = tLocate.TAXACOUNTY;
                    tLocFind.TAXAMISC = tLocate.TAXAMISC;
                    tLocFind.TAXANAMEID = tLocate.TAXANAMEID;
                    tLocFind.TAXAPAYABL = tLocate.TAXAPAYABL;
                    tLocFind.TAXAPHONE = tLocate.TAXAPHONE;
                    tLocFind.TAXASRCHST = tLocate.TAXASRCHST;
                    tLocFind.TAXASTATE = tLocate.TAXASTATE;
                    tLocFind.TAXASTRET1 = tLocate.TAXASTRET1;
                    tLocFind.TAXASTRET2 = tLocate.TAXASTRET2;
                    tLocFind.TAXAZIP = tLocate.TAXAZIP;
                    tLocFind.TAXMILDATE = tLocate.TAXMILDATE;
                    tLocFind.TAXMILEXMP = tLocate.TAXMILEXMP;
                    tLocFind.TAXMILRATE = tLocate.TAXMILRATE;
                    tLocFind.TAXSRCHCD = tLocate.TAXSRCHCD;
                    closerEntity.TAXLOCATEs.Add(tLocFind);
                    closerEntity.SaveChanges();
                }

            }
            return true;
        }

        /// <summary>
        /// Finds the row by the same five fields AddTaxLocate uses as its duplicate key, not by
        /// TaxLocateID. It returns true in both branches, so callers must read errMessage to learn
        /// that no row was found.
        /// </summary>
        public static bool UpdateTaxLocate(TaxLocate tLocate, int ClientID, ref string errMessage)
        {
            using (TelteNexEntities closerEntity = new TelteNexEntities())
            {
                var tLocFind = closerEntity.TAXLOCATEs.Where(i => i.ClientID == ClientID &&
                    i.TAXANAMEID == tLocate.TAXANAMEID &&
                    i.TAXASRCHST == tLocate.TAXASRCHST &&
                    i.TAXASTATE == tLocate.TAXASTATE &&
                    i.TAXACOUNTY == tLocate.TAXACOUNTY).FirstOrDefault();
                if (tLocFind == null || tLocFind.TaxLocateID == 0)
                {
                    errMessage = string.Format("Type {0} Name: {1}  State {2} County {3} not found", tLocate.TAXANAME,
                        tLocate.TAXASRCHST,
                        tLocate.TAXASTATE,
                        tLocate.TAXACOUNTY);

                }
                else
                {

                    // The key fields assigned below already equal the values they were matched on,
                    // so this method cannot move a locate to another name, search string, state or
                    // county. Doing that takes a delete followed by an add.
                    tLocFind.TAXACITY = tLocate.TAXACITY;
                    tLocFind.TAXACONTCT = tLocate.TAXACONTCT;
                    tLocFind.TAXACOUNTY = tLocate.TAXACOUNTY;
                    tLocFind.TAXAMISC = tLocate.TAXAMISC;
                    tLocFind.TAXANAMEID = tLocate.TAXANAMEID;
                    tLocFind.TAXAPAYABL = tLocate.TAXAPAYABL;
                    tLocFind.TAXAPHONE = tLocate.TAXAPHONE;
                    tLocFind.TAXASRCHST = tLocate.TAXASRCHST;
                    tLocFind.TAXASTATE = tLocate.TAXASTATE;
                    tLocFind.TAXASTRET1 = tLocate.TAXASTRET1;
                    tLocFind.TAXASTRET2 = tLocate.TAXASTRET2;
                    tLocFind.TAXAZIP = tLocate.TAXAZIP;
                    tLocFind.TAXMILDATE = tLocate.TAXMILDATE;
                    tLocFind.TAXMILEXMP = tLocate.TAXMILEXMP;
                    tLocFind.TAXMILRATE = tLocate.TAXMILRATE;
                    tLocFind.TAXSRCHCD = tLocate.TAXSRCHCD;

                    closerEntity.SaveChanges();


                }
            }
            return true;
        }

        /// <summary>
        /// Returns null when no row has that ID for the given client.
        /// </summary>
        public static TaxLocate GetTaxLocateByID(int TaxLocateID, int ClientID)
        {
            TaxLocate retVal = null;
            using (TelteNexEntities closerEntity = new TelteNexEntities())
            {

                // The TaxLocate constructor takes its values by position, so this argument order
                // must follow the constructor's parameter order exactly.
                retVal = closerEntity.TAXLOCATEs.Where(i => i.TaxLocateID == TaxLocateID &&
                    i.ClientID == ClientID).Select(i => new TaxLocate(i.TaxLocateID, i.TAXANAMEID, i.TAXASRCHST,
                    i.TAXAPAYABL,
                    i.TAXASTRET1,
                    i.TAXASTRET2,
                    i.TAXACITY,
                    i.TAXASTATE,
                    i.TAXAZIP,
                    i.TAXAPHONE,
                    i.TAXACONTCT,
                    i.TAXAMISC,
                    i.TAXAIDNO,
                    i.TAXMILRATE,
                    i.TAXMILDATE,
                    i.TAXMILEXMP,
                    i.TAXSRCHCD)).FirstOrDefault();


            }
            return retVal;
        }

        /// <summary>
        /// Removes only the first row that matches the name ID, city and client. Other rows with
        /// the same city stay in place, and the method returns true whether or not a row was found.
        /// </summary>
        public static bool DeleteTaxLocateByIDAndCity(int TaxNameID, string City, int ClientID)
        {
            using (TelteNexEntities closerEntity = new TelteNexEntities())
            {
                var temp = closerEntity.TAXLOCATEs.Where(i => i.TAXANAMEID == TaxNameID && i.TAXACITY == City &&
                i.ClientID == ClientID).FirstOrDefault();


                if (temp != null)
                {
                    closerEntity.TAXLOCATEs.Remove(temp);
                    closerEntity.SaveChanges();
                }


            }
            return true;
        }

        /// <summary>
        /// Returns true whether or not a row matched, so callers cannot tell a deletion from a
        /// miss.
        /// </summary>
        public static bool DeleteTaxLocateByID(int TaxLocateID, int ClientID)
        {
            using (TelteNexEntities closerEntity = new TelteNexEntities())
            {
                var temp = closerEntity.TAXLOCATEs.Where(i => i.TaxLocateID == TaxLocateID && i.ClientID == ClientID).FirstOrDefault();


                if (temp != null)
                {
                    closerEntity.TAXLOCATEs.Remove(temp);
                    closerEntity.SaveChanges();
                }


            }
            return true;
        }

        /// <summary>
        /// Takes an author name rather than an ID. It returns a map from each matching locate's
        /// TaxLocateID, as a string, to its search string, or null when nothing matches.
        /// </summary>
        public static Dictionary<string, string> GetSearchStringByTaxNameID(string TaxName, int ClientID)
        {
            Dictionary<string, string> retVal = null;
            using (TelteNexEntities closerEntity = new TelteNexEntities())
            {
                // The join pairs each name with its locates through TAXANAMEID. ClientID is
                // checked on the locate side only, and the author name must match exactly. For
                // example, locates 12 and 15 under a matching name give the keys "12" and "15".
                var recs = (from e in closerEntity.TAXNAMEs join l in closerEntity.TAXLOCATEs on e.TaxNameID equals l.TAXANAMEID
                            where l.ClientID == ClientID && e.TAXAUTHOR == TaxName
                            select new
                            {
                                TaxLocateID = l.TaxLocateID,
                                TAXASRCHST = l.TAXASRCHST
                            }).ToDictionary(i => i.TaxLocateID.ToString(), i => i.TAXASRCHST);

                if (recs.Count == 0)
                {
                    return retVal;
                }
                return recs;
            }
        }
    }

}
