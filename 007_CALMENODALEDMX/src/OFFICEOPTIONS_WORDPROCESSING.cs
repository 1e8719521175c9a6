/*
 * Data holder where font, margins and tabs are all strings, so values such as margins must be
 * parsed by callers before any arithmetic.
 */
namespace CALMENO.DAL.EDMX
{
    public partial class OFFICEOPTIONS_WORDPROCESSING
    {
        public long WPID { get; set; }
        public string FONTNAME { get; set; }
        public string FONTSIZE { get; set; }
        public string TOPMARGIN { get; set; }
        public string BOTTOMMARGIN { get; set; }
        public string LEFTMARGIN { get; set; }
        public string RIGHTMARGIN { get; set; }
        public string TABS { get; set; }
        public string TTA { get; set; }
        public string DDEF { get; set; }
        public string AP { get; set; }
    }
}
