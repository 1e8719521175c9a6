/*
 * Pairs a growable string list of saved values with a Response; only the list is created here, so
 * response stays null until assigned.
 */
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model
{
    [ComVisible(true)]
    [ClassInterface(ClassInterfaceType.None)]
    public class PostCloseResponse : IPostCloseResponse
    {
        public StringArray SaveValues { get; set; }

        public Response response { get; set; }

        public PostCloseResponse()
        {
            this.SaveValues = new StringArray();
        }
    }
}
