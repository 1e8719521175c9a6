/*
 * BuyerSeller pairs a BSCORP with a BSINFO, and CCMasterExt adds three flags and a string to
 * CCMASTER.
 */
namespace CALMENO.DAL.EDMX.Models
{
    public class BuyerSeller
    {
        public BSCORP cCorpClass;
        public BSINFO bsInfo;
    }

    public class CCMasterExt : CCMASTER
    {
        public bool b1031Exchange;
        public bool bBuyerExchanger;
        public bool bSellerExchanger;
        public string sTitleOper;
    }
}
