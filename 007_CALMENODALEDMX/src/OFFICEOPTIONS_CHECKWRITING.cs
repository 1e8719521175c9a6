/*
 * Data holder for settings where every option, including ones that read like switches, is stored
 * as a string; only the long key and the nullable ClientID are numeric.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class OFFICEOPTIONS_CHECKWRITING
    {
        public long CHECKWRITING_ID { get; set; }
        /// <summary>
        /// Because options are strings, a switch can hold any text, and a comparison against an
        /// expected value must match case and spelling exactly.
        /// </summary>
        public string GRP_PAVEES { get; set; }
        public string WITHHOLD_LEND { get; set; }
        public string ACC_ADJUSTMENT { get; set; }
        public string UNDERWRITER_REMITTANCE { get; set; }
        /// <summary>
        /// PIC_CHECK and PIC_CHECK_VALUE are separate strings, so any link between them is kept by
        /// callers.
        /// </summary>
        public string PIC_CHECK { get; set; }
        public string PIC_CHECK_VALUE { get; set; }
        public string DISBURSE_CLOSING_INFO { get; set; }
        public string CRT_VOUCHERS { get; set; }
        public string BROKER_HOLD_DEPOSIT { get; set; }
        public string AUTO_BAL_SHEET { get; set; }
        public string PRNT_SETTLEMENT_AGENT { get; set; }
        public string DEL_WORKUP { get; set; }
        public string PRNT_BTM_CHECK { get; set; }
        public string PROPERTY_ADDR { get; set; }
        public string TRACKING_NAME { get; set; }
        public string PT_NC { get; set; }
        public string PARCEL_ID { get; set; }
        public string PROPERTY_TRACKING { get; set; }
        public Nullable<int> ClientID { get; set; }
    }
}
