/*
 * Data holder with a long key and ten string options; choices such as SHOW_UPGRADE are text, so
 * callers compare them as strings rather than as bools.
 */
namespace CALMENO.DAL.EDMX
{
    public partial class OFFICE_BRANCH
    {
        public long BRANCH_ID { get; set; }
        public string OFFICE_NUM { get; set; }
        public string SHW_QUICK_NAME { get; set; }
        public string FLUSH_FILE { get; set; }
        public string SHOW_UPGRADE { get; set; }
        public string MULTIPLE_INVOICES { get; set; }
        public string REFRESH_INVOICES { get; set; }
        public string USE_USER_GROUPS { get; set; }
        public string INVOICE_DETAIL { get; set; }
        public string LARGE_FILE { get; set; }
        public string VERIFY_MEMO { get; set; }
    }
}
