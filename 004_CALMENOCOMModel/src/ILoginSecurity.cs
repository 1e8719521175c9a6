/*
 * Carries a login outcome for COM callers: a success flag plus login, restrictions and group
 * strings, all of them read-write.
 */
using System;
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model
{
    [Guid("28EA8496-8C1E-48E3-95A5-936E0022D946")]
    [ComVisible(true)]
    public interface ILoginSecurity
    {
        bool LoginSuccessful { get; set; }
        string sSecurityLogin { get; set; }
        string sSecurityRestrictions { get; set; }
        string sGroup { get; set; }
    }
}
