// Stands in for Telerik UI for WinForms: the layout elements that hold an element's image and text.
using System.Windows.Forms;
using Telerik.WinControls.Primitives;

namespace Telerik.WinControls.UI
{
    /// <summary>Holds an ImagePrimitive (child 0) and a TextPrimitive (child 1).</summary>
    public class ImageAndTextLayoutPanel : LayoutPanel
    {
        protected override void CreateChildElements()
        {
            Children.Add(new ImagePrimitive());
            Children.Add(new TextPrimitive());
        }

        public ImagePrimitive ImagePrimitive => (ImagePrimitive)Children[0];
        public TextPrimitive TextPrimitive => (TextPrimitive)Children[1];
    }

    public class LayoutPanel : RadElement { }

    public class StackLayoutElement : LightVisualElement
    {
        public Orientation Orientation { get; set; }
        public int ElementSpacing { get; set; }
    }
}
