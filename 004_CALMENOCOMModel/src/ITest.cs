/*
 * Minimal COM interface that exposes a single read-write int property.
 */
using System;
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model
{
    [Guid("11EA8495-8C1E-48E3-95A5-936E0022D946")]
    [ComVisible(true)]
    public interface ITest
    {
        int testInt { get; set; }
    }
}
