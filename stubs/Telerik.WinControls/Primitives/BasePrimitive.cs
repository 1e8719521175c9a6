// Stands in for Telerik UI for WinForms: the drawing primitives (fill, border, image). They hold
// their values only; the real WinForms control underneath does the drawing.
using System.Drawing;

namespace Telerik.WinControls.Primitives
{
    /// <summary>
    /// Every member is a plain auto-property with no drawing code, whereas Telerik's fill, border
    /// and image primitives paint their gradients, borders and images themselves.
    /// </summary>
    public class BasePrimitive : VisualElement
    {
        public RadFitToSizeMode FitToSizeMode { get; set; }
    }

    public class FillPrimitive : BasePrimitive
    {
        public Color BackColor2 { get; set; }
        public Color BackColor3 { get; set; }
        public Color BackColor4 { get; set; }
        public GradientStyles GradientStyle { get; set; }
        public float GradientAngle { get; set; }
        public float GradientPercentage { get; set; }
        public float GradientPercentage2 { get; set; }
        public int NumberOfColors { get; set; } = 2;
    }

    public class BorderPrimitive : BasePrimitive
    {
        public BorderBoxStyle BoxStyle { get; set; }
        public BorderDrawModes BorderDrawMode { get; set; }
        public GradientStyles GradientStyle { get; set; }
        public float Width { get; set; } = 1f;
        public Color ForeColor2 { get; set; }
        public Color ForeColor3 { get; set; }
        public Color ForeColor4 { get; set; }
        public Color InnerColor { get; set; }
        public Color LeftColor { get; set; }
        public Color TopColor { get; set; }
        public Color RightColor { get; set; }
        public Color BottomColor { get; set; }
        public float LeftWidth { get; set; }
        public float TopWidth { get; set; }
        public float RightWidth { get; set; }
        public float BottomWidth { get; set; }
    }

    public class ImagePrimitive : BasePrimitive
    {
        public Image Image { get; set; }
        public System.Windows.Forms.ImageLayout ImageLayout { get; set; }
        public Enumerations.ImageScaling ImageScaling { get; set; }
    }
}
