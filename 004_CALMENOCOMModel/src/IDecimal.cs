/*
 * COM interface that returns decimals as a SAFEARRAY of VT_CY, the currency type with four fixed
 * decimal places.
 */
using System;
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model
{
    [Guid("78EA8491-8C1E-48E3-95A5-936E0022D946")]
    [ComVisible(true)]
    public interface IDecimal
    {
        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType = VarEnum.VT_CY)]
        decimal[] GetArray();
    }
}
