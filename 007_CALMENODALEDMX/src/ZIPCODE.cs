/*
 * Maps a zip code to city, county and state, with FIP codes held as strings so leading zeros
 * survive.
 */
namespace CALMENO.DAL.EDMX
{
    public partial class ZIPCODE
    {
        public int ZipCodesID { get; set; }
        public string CITY { get; set; }
        public string STATE { get; set; }
        public string ZIP { get; set; }
        public string COUNTY { get; set; }
        public string STATEFIP { get; set; }
        public string COUNTYFIP { get; set; }
        public string STCNTYFIP { get; set; }
        public string STATEABBR { get; set; }
    }
}
