/*
 * A flat set of string properties for one property record: address, county, owner names, parcel,
 * subdivision legal-description fields, tax year and amounts, and assessment values. Every value,
 * including money amounts and years, is a string, so callers must parse them before doing
 * arithmetic or comparisons.
 */
using System;
using System.Collections.Generic;

namespace CALMENO.DAL.EDMX.Models
{
    public class RetslyInfo
    {
        // Property Address:
        public string propstreet { get; set; }
        public string propcity { get; set; }
        public string propstate { get; set; }
        public string propzip { get; set; }

        // Property Vesting:
        public string propcounty { get; set; }
        public string taxbase { get; set; }

        public string taxshownonsearch { get; set; }
        /// <summary>
        /// Each owner is a pair of strings. The property has no initializer, so it is null until
        /// assigned.
        /// </summary>
        public List<Tuple<string,string>> ownerNames { get; set; }

        // Tax Information:
        public string parcelID { get; set; }
        
        
        // Sub Info:
        public string township { get; set; }
        public string subLot { get; set; }
        public string subBlock { get; set; }
        public string subName { get; set; }
        public string subUnit { get; set; }
        public string subWeek { get; set; }
        public string subBook { get; set; }
        public string subPage { get; set; }
        public string subSection { get; set; }
        public string subTownship { get; set; }
        public string subRange { get; set; }
        public string subShortFormLegal { get; set; }

        public string taxYear { get; set; }
        public string taxCityTownship { get; set; }
        public string taxTaxes { get; set; }
        public string asLand { get; set; }
        public string asImprovements { get; set; }
        public string asOther { get; set; }
        public string asInformation { get; set; }
        public string asTotal { get; set; }
    }
}
