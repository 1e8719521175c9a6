/*
 * Carries billing weight, base charge, surcharge, net charge and response text, all kept as
 * strings.
 */
namespace FedexShipClassLib
{
    public class FedexRatesReturnClass
    {
        public string BillingWeight { get; set; }
        public string BaseCharge { get; set; }
        public string TotalSurcharge { get; set; }
        public string NetCharge { get; set; }
        public string FedexResponse { get; set; }
    }
}
