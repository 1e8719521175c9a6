using CALMENO.DAL.EDMX;
using System.Collections.Generic;
using System.Linq;

namespace CALMENO.DAL
{
    public class Joining
    {
        /// <summary>
        /// This = method gets all Joining Phrases from the database
        /// </summary>
        /// <returns>Returns JOINING collection</returns>
        public List<JOINING> GetJoiningPhrases()
        {
            List<JOINING> joinings = null;
            using (TelteNexEntities e = new TelteNexEntities())
            {
                joinings = e.JOININGs.ToList();
            }

            return joinings;
        }
    }
}
