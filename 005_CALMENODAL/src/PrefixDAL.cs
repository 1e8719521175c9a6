using CALMENO.DAL.EDMX;
using System.Collections.Generic;
using System.Linq;

namespace CALMENO.DAL
{
    /// <summary>
    /// Data Access fetch all the Prefixes
    /// </summary>
    public class PrefixDAL
    {
        /// <summary>
        /// This method gets all the Prefixes
        /// </summary>
        public  List<PREFIX> GetPrefixes()
        {
            List<PREFIX> prefixes = null;
            using (TelteNexEntities e = new TelteNexEntities())
            {
                prefixes = e.PREFIXes.ToList();
            }
            return prefixes;
        }
    }
}
