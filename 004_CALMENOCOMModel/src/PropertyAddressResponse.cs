/*
 * Bundles a Response, a Property and an array of BsInfo sellers as a serviced component; the empty
 * constructor leaves all three null for the caller to fill.
 */
using System;
using System.EnterpriseServices;
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model
{
    [Guid("5a958f24-f73e-4311-a093-3e42165d1e7f")]
    [ComVisible(true)]
    [ClassInterface(ClassInterfaceType.None)]
    public class PropertyAddressResponse : ServicedComponent, IPropertyAddressResponse
    {
        public Response response { get; set; }
        public Property prop { get; set; }
        public BsInfo[] Sellers { get; set; }

        public PropertyAddressResponse()
        {
            
        }
    }
}
