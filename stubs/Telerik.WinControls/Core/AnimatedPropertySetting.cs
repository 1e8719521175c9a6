// Stands in for Telerik UI for WinForms: a property animation. The stand-in does not animate: it
// sets the end value on the element at once.
namespace Telerik.WinControls
{
    public class AnimatedPropertySetting
    {
        public AnimatedPropertySetting(RadProperty property, object startValue, object endValue, int numFrames, int interval)
        {
            Property = property;
            StartValue = startValue;
            EndValue = endValue;
            NumFrames = numFrames;
            Interval = interval;
        }

        public RadProperty Property { get; }
        public object StartValue { get; }
        public object EndValue { get; }
        public int NumFrames { get; }
        public int Interval { get; }

        public void ApplyValue(RadObject element) => element.SetValue(Property, EndValue);
    }
}

namespace Telerik.WinControls.Paint
{
    /// <summary>The drawing surface that element painting overrides receive.</summary>
    public interface IGraphics
    {
        object UnderlayGraphics { get; }
    }
}
