/*
 * Result object pairing a success flag with an EventsToLaunch value, exposed to COM through
 * IResponse.
 */
using System;
using System.EnterpriseServices;
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model
{
    [Guid("88888889-ABCD-458c-AB4C-B14AF7283A6B")]
    [ComVisible(true)]
    [ClassInterface(ClassInterfaceType.None)]

    public class Response : ServicedComponent, IResponse
    {
        public Response()
        {
            // Defaults say nothing happened: no event to launch and not successful, until the
            // caller sets them.
            this.EventIDToLaunch = EventsToLaunch.None;
            this.Success = false;
        }

        public bool Success
        {
            get;
            set;
        }

        public EventsToLaunch EventIDToLaunch
        {
            get;
            set;
        }
    }
}
