using System;
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model
{
    [Guid("78EA8492-8C1E-48E3-95A5-936E0022D946")]
    [ComVisible(true)]
    public interface Iint
    {
        /// <summary>
        /// The ints cross as 32-bit elements (VT_I4), the element type of the array.
        /// </summary>
        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType = VarEnum.VT_I4)]
        int[] GetArray();
    }
}
