/*
 * Extends UWCODE with loan and owner policy number ranges. Each is a short count plus from and
 * thru string lists that are null until assigned.
 */
using System.Collections.Generic;

namespace CALMENO.DAL.EDMX.Models
{
    public class UWCodes : UWCODE
    {

        public short LoanPolicyNumberRanges;
        public List<string> LoanPolicyFromNumbers;
        public List<string> LoanPolicyThruNumbers;

        public short OwnerPolicyNumberRanges;
        public List<string> OwnerPolicyFromNumbers;
        public List<string> OwnerPolicyThruNumbers;
    }
}
