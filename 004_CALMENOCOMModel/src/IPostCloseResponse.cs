/*
 * COM interface that pairs a StringArray of SaveValues with a Response result object, both
 * read-write.
 */
using System;
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model
{
    [Guid("79EA8496-8D1E-48E3-95A5-936E0022D946")]
    [ComVisible(true)]
    public interface IPostCloseResponse
    {
        StringArray SaveValues { get; set; }
        Response response { get; set; }
    }
}
