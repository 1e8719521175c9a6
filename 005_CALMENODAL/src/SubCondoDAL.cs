using CALMENO.DAL.EDMX;
using System.Collections.Generic;
using System.Data.Entity;
using System.Linq;

namespace CALMENO.DAL
{
    /// <summary>
    /// This handles the information regarding Subcondominiums.
    /// </summary>
    public class SubCondoDAL
    {
        /// <summary>
        /// This method gets all the sub condo names from the database
        /// </summary>
        public static Dictionary<int, string> GeSubCondoNames(int ClientID)
        {
            Dictionary<int, string> clat = new Dictionary<int, string>();
            using (TelteNexEntities e = new TelteNexEntities())
            {
                clat = e.SUBCONDOes.Where(i => i.ClientID == ClientID).ToDictionary(i => i.SubCondoID, i => i.CODE);
            }
            return clat;
        }

        /// <summary>
        /// This method adds a subcondinum to the given client ID
        /// </summary>
        /// <param name="condo">Subcondo instance</param>
        /// <param name="ClientID">ClientID</param>
        public static int AddSubCondo(SUBCONDO condo , int ClientID)
        {
            using (TelteNexEntities e = new TelteNexEntities())
            {
                condo.ClientID = ClientID;
                e.SUBCONDOes.Add(condo);
                e.SaveChanges();
                return condo.SubCondoID;
            }
        }

        /// <summary>
        /// This method updates the subcondominium from the given ID and Client ID
        /// </summary>
        public static bool UpdateSubCondo(int SubCondoID , SUBCONDO condo,int ClientID)
        {
            using (TelteNexEntities e = new TelteNexEntities())
            {
                SUBCONDO c = e.SUBCONDOes.Where(i => i.SubCondoID == SubCondoID && i.ClientID == ClientID).FirstOrDefault();
                c.BOOKNO = condo.BOOKNO;
                c.CITY = condo.CITY;
                c.ClientID = ClientID;
                c.CODE = condo.CODE;
                c.COUNTY = condo.COUNTY;
                c.NAME = condo.NAME;
                c.PAGENO = condo.PAGENO;
                c.PARCELID = condo.PARCELID;
                c.STATE = condo.STATE;
                c.ZIP = condo.ZIP;
                e.SaveChanges();
            }
            return true;
        }

        /// <summary>
        /// This mehtod deletes a subcondo from the given Client ID
        /// </summary>
        public static bool DeleteSubCondo(int SubCondoID, int ClientID)
        {
            using (TelteNexEntities e = new TelteNexEntities())
            {
                SUBCONDO c = e.SUBCONDOes.Where(i => i.SubCondoID == SubCondoID && i.ClientID == ClientID).FirstOrDefault();
                e.SUBCONDOes.Remove(c);
                e.SaveChanges();
            }
            return true;
        }

        public static SUBCONDO GetSubCondoById (int CondoID, int ClientID)

        {
            using (TelteNexEntities e = new TelteNexEntities())
            {
                return e.SUBCONDOes.Where(i => i.SubCondoID == CondoID && i.ClientID == ClientID).FirstOrDefault();
            }
        }

        public static SUBCONDO GetSubCondoByCode(string Code, int ClientID)

        {
            using (TelteNexEntities e = new TelteNexEntities())
            {
                return e.SUBCONDOes.Where(i => i.CODE == Code && i.ClientID == ClientID).FirstOrDefault();
            }
        }
    }
}
