// Stands in for Telerik UI for WinForms: a scroll bar element inside list-like controls.
namespace Telerik.WinControls.UI
{
    public class RadScrollBarElement : LightVisualElement
    {
        public int Value { get; set; }
        public int Minimum { get; set; }
        public int Maximum { get; set; } = 100;
    }
}
