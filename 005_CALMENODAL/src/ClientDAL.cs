/*
 * Resolves a client number to its numeric client ID, throwing rather than returning a default.
 */
using CALMENO.DAL.EDMX;
using System;
using System.Linq;

namespace CALMENO.DAL
{
    public class ClientDAL
    {
        public static int GetClientIDbyClientNo (string ClientNo)

        {
            using (TelteNexEntities e = new TelteNexEntities())
            {
                tblClient obj = e.tblClients.Where(i => i.ClientNo == ClientNo).FirstOrDefault();
                // A ClientId of 0 is treated the same as no row, so callers never receive 0.
                if (obj == null || obj.ClientId ==0 )
                {
                    throw new Exception("Client ID not found for CLientNo " + ClientNo);
                }
                return obj.ClientId;
            }
        }
    }
}
