/*
 * COM interface that returns dates as a SAFEARRAY of VT_DATE, the OLE Automation date type.
 */
using System;
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model
{
    [Guid("78EA8493-8C1E-48E3-95A5-936E0022D946")]
    [ComVisible(true)]
    public interface IDate
    {
        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType = VarEnum.VT_DATE)]
        DateTime[] GetArray();
    }
}
