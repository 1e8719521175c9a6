// Stands in for Telerik UI for WinForms: the design-time theme manager component; it holds nothing here.
using System.ComponentModel;

namespace Telerik.WinControls
{
    public class RadThemeManager : Component
    {
        public RadThemeManager() { }
        public RadThemeManager(IContainer container) { container?.Add(this); }
    }
}
