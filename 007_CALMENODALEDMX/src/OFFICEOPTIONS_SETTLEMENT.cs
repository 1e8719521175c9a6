/*
 * Data holder for settings with no logic; every option is a string except the non-nullable long
 * key and the nullable long TIMEOUT, so ports, flags and choices are all text.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class OFFICEOPTIONS_SETTLEMENT
    {
        public long SETLMNT_ID { get; set; }
        public string DISCLOSURE { get; set; }
        public string PRINT_BUYER_SELLER { get; set; }
        public string PRINT_UNDERWRITER { get; set; }
        public string SIGN_LINE { get; set; }
        public string DEFAULT_PAGE1 { get; set; }
        public string DEFAULT_LASTPAGE { get; set; }
        public string SUPPRESS_INIT { get; set; }
        public string PRINT_ADDRESS { get; set; }
        public string DEFAULT_HUD1A { get; set; }
        public string DAY_OF_CLOSE { get; set; }
        public string INIT_ESCROW_ACCOUNT { get; set; }
        /// <summary>
        /// FONT_SIZE_9_10_ is a string like the rest; nothing here limits its value to particular
        /// sizes.
        /// </summary>
        public string FONT_SIZE_9_10_ { get; set; }
        public string PRINT_TITLE_INS { get; set; }
        public string PRINT_TITLE_PLCY_NUM { get; set; }
        public string UNLOCK_CLOSE_DT { get; set; }
        public string INCLUDE_REISSUE_CREDIT { get; set; }
        public string DEFAULT_2010HUD { get; set; }
        public string DEFAULT_1100 { get; set; }
        public string SMTPSERVERNAME { get; set; }
        /// <summary>
        /// SMTPPORT and POP3PORT are strings, so a caller must parse them to a number before use
        /// and handle text that is not one.
        /// </summary>
        public string SMTPPORT { get; set; }
        public string COMPANYEMAIL { get; set; }
        public string AUTHTYPE { get; set; }
        public string SMTPLOGINNAME { get; set; }
        /// <summary>
        /// SMTPPASSWORD and POP3PASSWORD are plain string properties with no handling of their own.
        /// </summary>
        public string SMTPPASSWORD { get; set; }
        public string SSLSMTP { get; set; }
        public string CONFIDENTIALSTMT { get; set; }
        public Nullable<long> TIMEOUT { get; set; }
        public string SAVEEMAIL { get; set; }
        public string POP3SERVERNAME { get; set; }
        public string POP3PORT { get; set; }
        public string POP3ACCOUNTNAME { get; set; }
        public string POP3PASSWORD { get; set; }
        public string SSLPOP3 { get; set; }
    }
}
