// Stands in for Telerik UI for WinForms: an element with colours and a font. Font and ForeColor
// that are not set locally come from the parent element, and at the root from the host control.
using System.Drawing;
using System.Drawing.Drawing2D;

namespace Telerik.WinControls
{
    public class VisualElement : RadElement
    {
        public static readonly RadProperty ForeColorProperty =
            RadProperty.Register("ForeColor", typeof(Color), typeof(VisualElement), Color.Empty);
        public static readonly RadProperty BackColorProperty =
            RadProperty.Register("BackColor", typeof(Color), typeof(VisualElement), Color.Empty);
        public static readonly RadProperty FontProperty =
            RadProperty.Register("Font", typeof(Font), typeof(VisualElement), null);
        public static readonly RadProperty OpacityProperty =
            RadProperty.Register("Opacity", typeof(double), typeof(VisualElement), 1.0);

        public Color ForeColor
        {
            get => Get<Color>(ForeColorProperty);
            set => SetValue(ForeColorProperty, value);
        }

        public Color BackColor
        {
            get => Get<Color>(BackColorProperty);
            set => SetValue(BackColorProperty, value);
        }

        public Font Font
        {
            get => Get<Font>(FontProperty);
            set => SetValue(FontProperty, value);
        }

        public double Opacity
        {
            get => Get<double>(OpacityProperty);
            set => SetValue(OpacityProperty, value);
        }

        public SmoothingMode SmoothingMode { get; set; }

        protected override object GetDefaultValue(RadProperty property)
        {
            if (property == FontProperty)
                return (Parent as VisualElement)?.Font ?? ElementTree?.Control?.Font ?? System.Windows.Forms.Control.DefaultFont;
            if (property == ForeColorProperty)
                return (Parent as VisualElement)?.ForeColor ?? ElementTree?.Control?.ForeColor ?? SystemColors.ControlText;
            return base.GetDefaultValue(property);
        }

    }
}
