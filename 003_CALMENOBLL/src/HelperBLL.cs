using CALMENO.DAL.DBF;
using System;
using CALMENO.DAL;
using CALMENO.DAL.EDMX;

namespace CALMENO.BLL
{
    public class HelperBLL
    {

        /// <summary>
        /// There is no setter, so SaveToDBF is always true within the code shown.
        /// </summary>
        private static bool _SaveToDBF = true;
        private static bool _ConfigLoaded = false;
        private static bool _ClientLoaded = false;
        /// <summary>
        /// This indicates whether to use DBF or SQl data Provider. DBF is the default
        /// </summary>
        public static bool SaveToDBF { get { return _SaveToDBF; } }
        /// <summary>
        /// Private variable to store the ID of the current client
        /// </summary>
        private static int _clientID = 0;
        /// <summary>
        /// Public variable to store the ID of the current client
        /// </summary>
        public static int ClientID { get { return _clientID; } set { _clientID = value; } }
        /// <summary>
        /// This method makes the file name validate by translating the invalid file 
        /// characters to allowed characters
        /// </summary>
        /// <param name="fileNumber">File Number given by the user</param>
        /// <returns>File number in which "invalid characters" are translated to "valid characters"</returns>
        public static string ValidFileName(string fileNumber)
        {
            // A null fileNumber throws here. A blank fileNumber returns "".
            string vFileName = fileNumber.Trim();
            if (vFileName.Length > 0)
            {
                // The order matters. Slashes must be replaced before backslashes, or the "/"
                // produced for a backslash would then become "!". For example, "a\b" becomes
                // "a/@b".
                vFileName = vFileName.Replace("/", "!");
                vFileName = vFileName.Replace("\\", "/@");
                // The three-character sequence " | " is replaced first, then any remaining
                // bare "|".
                vFileName = vFileName.Replace(" | ", "#");
                vFileName = vFileName.Replace("|", "#");
                vFileName = vFileName.Replace("?", "$");
                vFileName = vFileName.Replace("*", "%");
                vFileName = vFileName.Replace(":", "^");
                vFileName = vFileName.Replace("<", "(");
                vFileName = vFileName.Replace(">", ")");
            }
            return vFileName;
        }

    }
}
