/*
 * Extends TAXLOCATE with two string properties, TAXANAME and TAXAUTHOR, each backed by a private
 * field. It offers an empty constructor and one that copies seventeen values onto the matching
 * members.
 */
using System;

namespace CALMENO.DAL.EDMX.Models
{
public class TaxLocate : TAXLOCATE
    {

        private string _TAXANAME;
        /// <summary>
        /// Tax Authority Name, provides a distinct list of 'Saved' Authorities.
        /// </summary>
        public string TAXANAME
        {
            get { return _TAXANAME; }
            set { _TAXANAME = value; }
        }

        private string _TAXAUTHOR;
        /// <summary>
        /// The source used to populate the Tax Authority, for filtering purposes.
        /// </summary>
        public string TAXAUTHOR
        {
            get { return _TAXAUTHOR; }
            set { _TAXAUTHOR = value; }
        }

        /// <summary>
        /// Leaves every value at its default.
        /// </summary>
        public TaxLocate()
        { }

        /// <summary>
        /// Parameters share the names of the members they set, so each this. prefix is required;
        /// without it the assignment would write the parameter to itself. TAXANAME and TAXAUTHOR
        /// are not set here and stay null.
        /// </summary>
        public TaxLocate(
            int TaxLocateID,
            int TAXANAMEID,
            string TAXASRCHST,
            string TAXAPAYABL,
            string TAXASTRET1, 
            string TAXASTRET2, 
            string TAXACITY, 
            string TAXASTATE, 
            string TAXAZIP,
            string TAXAPHONE, 
            string TAXACONTCT, 
            string TAXAMISC, 
            int? TAXAIDNO, 
            decimal? TAXMILRATE, 
            DateTime? TAXMILDATE,
            decimal? TAXMILEXMP,
            string TAXSRCHCD
        )
        {
            this.TaxLocateID = TaxLocateID;
            this.TAXANAMEID = TAXANAMEID;
            this.TAXASRCHST = TAXASRCHST;
            this.TAXAPAYABL = TAXAPAYABL;
            this.TAXASTRET1 = TAXASTRET1;
            this.TAXASTRET2 = TAXASTRET2;
            this.TAXACITY    = TAXACITY;
            this.TAXASTATE   = TAXASTATE;
            this.TAXAZIP     = TAXAZIP;
            this.TAXAPHONE   = TAXAPHONE;
            this.TAXACONTCT  = TAXACONTCT;
            this.TAXAMISC    = TAXAMISC;
            this.TAXAIDNO    = TAXAIDNO;
            this.TAXMILRATE  = TAXMILRATE;
            this.TAXMILEXMP  = TAXMILEXMP;
            this.TAXMILDATE  = TAXMILDATE;
            this.TAXSRCHCD = TAXSRCHCD;
        }
    }
}
