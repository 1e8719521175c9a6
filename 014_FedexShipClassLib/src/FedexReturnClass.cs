/*
 * Carries a tracking number, raw label bytes, and response and exception text as one result.
 */
namespace FedexShipClassLib
{
    public class FedexReturnClass
    {

        public string FedexTrackingNumber { get; set; }
        public byte[] FedexShippingLabelBytes { get; set; }
        public string FedexResponse { get; set; }
        public string FedexException { get; set; }
    }
}
