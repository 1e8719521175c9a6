/*
 * Carries the outcome of a login check as a COM+ serviced component: a success flag plus login,
 * restriction and group strings. With no class interface, COM clients reach these only through
 * ILoginSecurity.
 */
using System;
using System.EnterpriseServices;
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model
{
    [Guid("98888889-ABCD-458c-AB4C-B14AF7283A6B")]
    [ComVisible(true)]
    [ClassInterface(ClassInterfaceType.None)]
    public class LoginSecurity : ServicedComponent, ILoginSecurity
    {
        public LoginSecurity()
        {
            // Strings start empty, not null, and the flag false until a caller sets them.
            this.LoginSuccessful = false;
            this.sSecurityRestrictions = "";
            this.sSecurityLogin = "";
            this.sGroup = "";
        }

        public string sSecurityLogin
        {
            get;
            set;
        }

        public string sSecurityRestrictions
        {
            get;
            set;
        }

        public string sGroup
        {
            get;
            set;
        }

        public bool LoginSuccessful
        {
            get;
            set;
        }
    }
}
