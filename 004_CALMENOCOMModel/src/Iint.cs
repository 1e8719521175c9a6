using System;
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model
{
    [Guid("78EA8492-8C1E-48E3-95A5-936E0022D946")]
    [ComVisible(true)]
    public interface Iint
    {
        /// <summary>
        /// VT_I2 is 16 bit, so each int must lie between -32768 and 32767 or marshalling fails.
        /// </summary>
        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType = VarEnum.VT_I2)]
        int[] GetArray();
    }
}
