/*
 * A serviced component carrying three integers back to COM callers through IPropertyResponse; they
 * start at zero and the class attaches no meaning or range to them.
 */
using CALMENO.COM.Model.Interface;
using System;
using System.EnterpriseServices;
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model
{
    [Guid("e2bd22f1-8778-4e79-b1ea-9cb8183a9dd1")]
    [ComVisible(true)]
    [ClassInterface(ClassInterfaceType.None)]
    public class PropertyResponse : ServicedComponent, IPropertyResponse
    {
        public int     iWhichWay { get; set; }
        public int     ipropIndex { get; set; }
        public int     iwindowState { get; set; }
        public PropertyResponse()
        {
        }
    }
}
