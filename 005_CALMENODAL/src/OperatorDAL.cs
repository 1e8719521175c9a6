/*
 * Looks up an operator's name by client and operator ID, giving an empty string when none matches.
 */
using CALMENO.DAL.EDMX;
using System.Collections.Generic;
using System.Linq;

namespace CALMENO.DAL
{
    public class OperatorDAL
    {
        public string GetRecordOperName ( int ClientID, int OperatorID)

        {
            using (TelteNexEntities e = new TelteNexEntities())
            {
                List<string> rec = e.OPERATORS.Where(i => i.ClientID == ClientID && i.OperatorsID == OperatorID).Select(i => i.OPERNAME).ToList();
                // Only the first match is used; a null OPERNAME on that row is returned as null.
                if (rec != null)
                    if (rec.Count > 0)
                        return rec[0];
            }

            return "";
        }
    }
}
