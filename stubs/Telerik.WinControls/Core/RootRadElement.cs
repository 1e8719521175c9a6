// Stands in for Telerik UI for WinForms: the root of a control's element tree.
namespace Telerik.WinControls
{
    public class RootRadElement : VisualElement
    {
        public bool UseDefaultDisabledPaint { get; set; }
        public bool ApplyShapeToControl { get; set; }
        public bool AutoToolTip { get; set; }
        public bool ShouldPaint { get; set; } = true;
        public bool ClipDrawing { get; set; }
        public bool EnableRippleAnimation { get; set; }
    }
}
