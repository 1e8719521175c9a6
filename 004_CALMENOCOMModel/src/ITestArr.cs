/*
 * Minimal COM interface that exposes a read-write array of Test objects.
 */
using System;
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model
{
    [Guid("11EA8495-8C1E-48E3-95A5-936E0022D948")]
    [ComVisible(true)]
    public interface ITestArr
    {
        Test[] arr { get; set; }
    }
}
