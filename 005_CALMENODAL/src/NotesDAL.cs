using CALMENO.DAL.EDMX;
using System;
using System.Collections.Generic;
using System.Data.Entity;
using System.Linq;
using System.Threading.Tasks;

namespace CALMENO.DAL
{
    /// <summary>
    /// This class is used for CRUD operations on FILENOTES
    /// </summary>
    public class NotesDAL
    {
        #region Private
        private TelteNexEntities ent = null;
        #endregion
        #region Public
        /// <summary>
        /// Default Constructor
        /// </summary>
        public NotesDAL()
        {

        }
        /// <summary>
        /// Parameterized constructor takes an instance of TelteNexEntities
        /// </summary>
        /// <param name="e">Instance of TelteNexEntities</param>
        public NotesDAL(TelteNexEntities e)
        {
            this.ent = e;
        }

        /// <summary>
        /// Gets notes from database
        /// </summary>
        /// <param name="ccMasterID">-1 for new file </param>
        /// <param name="NoteTypes">Note Types</param>
        /// <returns>Notes list</returns>
        public async Task<List<FILENOTE>> GetNotesAsync(long ccMasterID, List<string> NoteTypes, int ClientID)
        {
                using (TelteNexEntities e = new TelteNexEntities())
                {
                    return   e.FILENOTES.AsNoTracking().Where(i => i.CCMasterID == ccMasterID && NoteTypes.Contains(i.NOTETYPE)).ToList();
                }
        }

        /// <summary>
        /// Adds notes to the context. SaveChanges is not inside this method.
        /// </summary>
        public bool AddNotes(List<FILENOTE> notes, long ccMasterID)
        {
            if( ent == null )
            {
                throw new Exception("Entity is not initialized");
            }
            ent.FILENOTES.AddRange(notes);
           
            return true;
        }
        #endregion
    }
}
