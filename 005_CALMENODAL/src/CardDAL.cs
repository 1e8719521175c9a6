/*
 * Reads the card key manager value for one card code and client from the database, using a new
 * context per call.
 */
using CALMENO.DAL.EDMX;
using System;
using System.Collections.Generic;
using System.Data.Entity;
using System.Linq;

namespace CALMENO.DAL
{
    public class CardDAL
    {
        public int GetRecordKeyMgr (string CardCode, int ClientID)

        {
            using (TelteNexEntities e = new TelteNexEntities())
            {
                List<int?> rec = e.CARDS.Where(i => i.MCARDCODE == CardCode && i.ClientID == ClientID).Select(I => I.CARDKEYMGR).ToList();
                if (rec.Count >0)
                {
                    // A missing row or a null CARDKEYMGR in the first match both fall through to
                    // -1.
                    if (rec[0] != null)
                    {
                        return Convert.ToInt32(rec[0]);
                    }
                }
            }

            return -1;
        }
    }
}
