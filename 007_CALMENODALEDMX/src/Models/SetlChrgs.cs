/*
 * Extends SETLCHRG with a file number and two computed read-only properties.
 */
using System.Collections.Generic;

namespace CALMENO.DAL.EDMX.Models
{   
    public class SetlChrgs : SETLCHRG
    {
        public string SITMFILENO;

        public string SITMNODESC
        {
            get
            {
                return SITMNO.ToString() + ". " + SITMDESC;
            }
        }
        
        public decimal? NETCharge
        {
            get
            {
                // Returns null if either amount is null, so the result is never a partial sum; 100
                // and 25 give 125.
                if (SITMTOTAL==null || SITMMOAMT==null)
                    return null;
                return SITMTOTAL.GetValueOrDefault() + SITMMOAMT.GetValueOrDefault();
            }
        }
    }
}
