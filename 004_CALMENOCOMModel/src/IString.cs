/*
 * COM interface that returns strings as an array with default array marshaling.
 */
using System;
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model
{
    [Guid("78EA8499-8C1E-48E3-95A5-936E0022D946")]
    [ComVisible(true)]
    public interface IString
    {
        string[] GetArray();
    }
}
