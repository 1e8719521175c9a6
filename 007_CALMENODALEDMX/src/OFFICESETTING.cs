/*
 * Data holder with no logic; ClientID is a non-nullable int that reads 0 until set, and every
 * other field, including MYFILESONLY, ALLFILES and OPENFILES, is a string.
 */
namespace CALMENO.DAL.EDMX
{
    public partial class OFFICESETTING
    {
        public long PID { get; set; }
        public string OPERATORNAME { get; set; }
        public string UserID { get; set; }
        public string UserFileGroupName { get; set; }
        public string USERGROUP { get; set; }
        public string FRIENDLYNAME { get; set; }
        public string EMAIL { get; set; }
        public string AUTHTYPE { get; set; }
        public string LOGINNAME { get; set; }
        /// <summary>
        /// PASSWORD and SIGNATURE are plain strings with no handling of their own in this class.
        /// </summary>
        public string PASSWORD { get; set; }
        public string SIGNATURE { get; set; }
        public string MYFILESONLY { get; set; }
        public string ALLFILES { get; set; }
        public string OPENFILES { get; set; }
        public int ClientID { get; set; }
        public string UseClosingOrCurrentDate { get; set; }
    }
}
