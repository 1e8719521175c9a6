/*
 * Bundles one Property, an array of BsInfo sellers and a Response into a single COM-visible
 * result.
 */
using System;
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model
{
    [Guid("79EA8496-8C1E-48E3-95A5-936E0022D946")]
    [ComVisible(true)]
    public interface IPropertyAddressResponse
    {
        Property prop { get; set; }
        BsInfo[] Sellers { get; set; }
        Response response { get; set; }
    }
}
