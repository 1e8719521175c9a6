// Stands in for Telerik UI for WinForms: element shapes. The host controls keep their rectangles.
using System.Drawing;
using System.Drawing.Drawing2D;

namespace Telerik.WinControls
{
    public class ElementShape
    {
        public virtual GraphicsPath CreatePath(Rectangle bounds)
        {
            var path = new GraphicsPath();
            path.AddRectangle(bounds);
            return path;
        }
    }

    public class RoundRectShape : ElementShape
    {
        public RoundRectShape() { }
        public RoundRectShape(int radius) { Radius = radius; }

        public int Radius { get; set; } = 5;
        public bool TopLeftRounded { get; set; } = true;
        public bool TopRightRounded { get; set; } = true;
        public bool BottomLeftRounded { get; set; } = true;
        public bool BottomRightRounded { get; set; } = true;
    }
}

namespace Telerik.WinControls.Tests
{
    /// <summary>A ring shape a Designer file declares; it draws nothing here.</summary>
    public class DonutShape : ElementShape { }
}
