/*
 * Builds a fresh one-column table of packaging type codes, one string per row, for a caller to
 * list or bind as choices.
 */
using System.Data;

namespace FedexShipClassLib
{
    public class FedexPackageTypeSelected
    {
        public DataTable GetFedexServiceTypes()
        {
            DataTable dtFedexPackages = new DataTable();

            // The column is added without a type, so it holds strings; each Rows.Add below fills
            // it once, giving eleven rows in this order.
            dtFedexPackages.Columns.Add("PackageType");

            dtFedexPackages.Rows.Add("FEDEX_ENVELOPE");
            dtFedexPackages.Rows.Add("YOUR_PACKAGING");
            dtFedexPackages.Rows.Add("FEDEX_10KG_BOX");
            dtFedexPackages.Rows.Add("FEDEX_25KG_BOX");
            dtFedexPackages.Rows.Add("FEDEX_BOX");
            dtFedexPackages.Rows.Add("FEDEX_EXTRA_LARGE_BOX");
            dtFedexPackages.Rows.Add("FEDEX_LARGE_BOX");
            dtFedexPackages.Rows.Add("FEDEX_MEDIUM_BOX");
            dtFedexPackages.Rows.Add("FEDEX_PAK");
            dtFedexPackages.Rows.Add("FEDEX_SMALL_BOX");
            dtFedexPackages.Rows.Add("FEDEX_TUBE");
            
            return dtFedexPackages;
        }
    }
}
