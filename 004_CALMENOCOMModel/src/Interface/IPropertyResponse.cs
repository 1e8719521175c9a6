/*
 * Exposes three 32-bit integer read/write properties to COM clients, with no logic or state here.
 */
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model.Interface
{
    [Guid("69bec967-c3ef-4adb-a1df-2b8b74fe0b9d")]
    [ComVisible(true)]
    public interface IPropertyResponse
    {
        int iWhichWay { get; set; }
        int ipropIndex { get; set; }
        int iwindowState { get; set; }
    }
}
