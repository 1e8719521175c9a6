/*
 * Reads and changes fields of CCMASTER file records, either through a context passed in by the
 * caller or through a short-lived one created per call.
 */
using System;
using System.Data.SqlClient;
using CALMENO.DAL.EDMX;
using System.Linq;
using System.Threading.Tasks;

namespace CALMENO.DAL
{
    public class ccMasterDAL
    {
        #region Private
        /// <summary>
        /// Shared context set by the second constructor; only UpdateTitleVested uses it, and it
        /// stays null after the parameterless constructor.
        /// </summary>
        private TelteNexEntities ent = null;
        #endregion
        #region Public
        /// <summary>
        /// Contstructor
        /// </summary>
        public ccMasterDAL()
        {
        }
        /// <summary>
        /// Contstructor
        /// </summary>
        /// <param name="e">Instance of TelteNexEntities</param>
        public ccMasterDAL(TelteNexEntities e)
        {
            this.ent = e;
        }
        /// <summary>
        /// This method updates the given title vest
        /// </summary>
        /// <param name="ccMasterID">CCMasterID</param>
        /// <param name="TitleVested">Title vest</param>
        /// <returns>True if updated</returns>
        public bool UpdateTitleVested(long ccMasterID, string TitleVested)
        {
            if (ent == null)
            {
                throw new Exception("Entity is not initlized");
            }
            // Loads a tracked entity from the shared context so the assignment below is recorded
            // as a change; the caller must call SaveChanges on that context to write it.
            CCMASTER file = (from i in ent.CCMASTERs where i.CCMasterID == ccMasterID select i).FirstOrDefault();
            if (file == null)
            {
                // False means no file with that ID exists, and nothing is changed.
                return false;
            }
            file.TITLEVEST = TitleVested;
            return true;
        }

        /// <summary>
        /// This method gets existing vested title from database
        /// </summary>
        /// <param name="ccMasterID">CCMasterID</param>
        /// <returns>Existing Vested Title</returns>
        public async Task<string> GetTitleVestedAsync(long ccMasterID,int CLientID)
        {
            using (TelteNexEntities ent = new TelteNexEntities())
            {
                // Returns null when the file is not found or its TITLEVEST is null; the query runs
                // synchronously.
                return ent.CCMASTERs.AsNoTracking().Where(i => i.CCMasterID == ccMasterID).Select(i => i.TITLEVEST).FirstOrDefault();
            }
        }

        public static long GetCCMasterIDbyFileNoClientID (string fileno, int ClientID)

        {
            try
            {
                using (TelteNexEntities ent = new TelteNexEntities())
                {
                    // When no file number matches for the client, FirstOrDefault on a long gives 0
                    // rather than throwing.
                    return ent.CCMASTERs.AsNoTracking().Where(i => i.FILENO == fileno && i.ClientID == ClientID).Select(i => i.CCMasterID).FirstOrDefault();
                }
            }
            catch (Exception ex)
            {
                throw ex;
            }
        }
        #endregion
    }
}
