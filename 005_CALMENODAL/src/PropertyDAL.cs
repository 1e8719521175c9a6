using CALMENO.DAL.EDMX;
using System.Collections.Generic;
using System.Linq;

namespace CALMENO.DAL
{
    /// <summary>
    /// This class is for fetching Property information
    /// </summary>
    public class PropertyDAL
    {
        /// <summary>
        /// This method gets the properties of the file.
        /// </summary>
        public static List<PROPERTY> GetProperties(long ccMasterID)
        {

            List<PROPERTY> properties = new List<PROPERTY>();
            using (TelteNexEntities e = new TelteNexEntities())
            {
                properties = e.PROPERTies.Where(i => i.CCMasterID == ccMasterID).OrderBy(i => i.PROPIDENT).ToList();
            }
            return properties;
        }


        /// <summary>
        /// This method gets the given property of the file.
        /// </summary>
        public static PROPERTY GetProperty(long ccMasterID,long propertyID)
        {

            PROPERTY property = new PROPERTY();
            using (TelteNexEntities e = new TelteNexEntities())
            {
                property = e.PROPERTies.Where(i => i.CCMasterID == ccMasterID && i.PROPIDENT ==propertyID).SingleOrDefault();
            }
            return property;
        }
    }
}
