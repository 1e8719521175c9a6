/*
 * COM interface that returns doubles as an array, using default marshaling because no MarshalAs is
 * given.
 */
using System;
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model
{
    [Guid("78EA8497-8C1E-48E3-95A5-936E0022D946")]
    [ComVisible(true)]
    public interface IDouble
    {
        double[] GetArray();
    }
}
