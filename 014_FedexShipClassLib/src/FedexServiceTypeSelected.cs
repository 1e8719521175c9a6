/*
 * Builds a one-column table listing service type codes as strings. Each call creates a new table,
 * so a caller may change or bind the result without affecting any other caller.
 */
using System.Data; 

namespace FedexShipClassLib
{
    public class FedexServiceTypeSelected
    {
        public DataTable GetFedexServiceTypes(){
             

            DataTable dtFedexServices = new DataTable();

            // The column is added without a type, so it defaults to string, and each Rows.Add call
            // below supplies the single value for one row.
            dtFedexServices.Columns.Add("ServiceType");
            
            // Rows keep insertion order, and the twenty-nine codes are added alphabetically, so a
            // bound list shows them in exactly this sequence.
            dtFedexServices.Rows.Add("EUROPE_FIRST_INTERNATIONAL_PRIORITY");
            dtFedexServices.Rows.Add("FEDEX_1_DAY_FREIGHT");
            dtFedexServices.Rows.Add("FEDEX_2_DAY");
            dtFedexServices.Rows.Add("FEDEX_2_DAY_AM");
            dtFedexServices.Rows.Add("FEDEX_2_DAY_FREIGHT");
            dtFedexServices.Rows.Add("FEDEX_3_DAY_FREIGHT");
            dtFedexServices.Rows.Add("FEDEX_DISTANCE_DEFERRED");
            dtFedexServices.Rows.Add("FEDEX_EXPRESS_SAVER");
            dtFedexServices.Rows.Add("FEDEX_FIRST_FREIGHT");
            dtFedexServices.Rows.Add("FEDEX_FREIGHT_ECONOMY");
            dtFedexServices.Rows.Add("FEDEX_FREIGHT_PRIORITY");
            dtFedexServices.Rows.Add("FEDEX_GROUND");
            dtFedexServices.Rows.Add("FEDEX_NEXT_DAY_AFTERNOON");
            dtFedexServices.Rows.Add("FEDEX_NEXT_DAY_EARLY_MORNING");
            dtFedexServices.Rows.Add("FEDEX_NEXT_DAY_END_OF_DAY");
            dtFedexServices.Rows.Add("FEDEX_NEXT_DAY_FREIGHT");
            dtFedexServices.Rows.Add("FEDEX_NEXT_DAY_MID_MORNING");
            dtFedexServices.Rows.Add("FIRST_OVERNIGHT");
            dtFedexServices.Rows.Add("GROUND_HOME_DELIVERY");
            dtFedexServices.Rows.Add("INTERNATIONAL_ECONOMY");
            dtFedexServices.Rows.Add("INTERNATIONAL_ECONOMY_FREIGHT");
            dtFedexServices.Rows.Add("INTERNATIONAL_FIRST");
            dtFedexServices.Rows.Add("INTERNATIONAL_PRIORITY");
            dtFedexServices.Rows.Add("INTERNATIONAL_PRIORITY_FREIGHT");
            dtFedexServices.Rows.Add("PRIORITY_OVERNIGHT");
            dtFedexServices.Rows.Add("SAME_DAY");
            dtFedexServices.Rows.Add("SAME_DAY_CITY");
            dtFedexServices.Rows.Add("SMART_POST");
            dtFedexServices.Rows.Add("STANDARD_OVERNIGHT");

            // The table has no primary key and no sort set, so a caller wanting lookups or another
            // order must add one itself.
            return dtFedexServices;
        }
    }
}
