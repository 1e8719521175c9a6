/*
 * Tells a COM caller whether an operation succeeded and which EventsToLaunch action, if any,
 * should follow.
 */
using System;
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model
{
    [Guid("78EA8496-8C1E-48E3-95A5-936E0022D946")]
    [ComVisible(true)]
    public interface IResponse
    {
        bool Success { get; set; }
        EventsToLaunch EventIDToLaunch { get; set; }
    }
}
