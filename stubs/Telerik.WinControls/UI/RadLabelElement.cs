// Stands in for Telerik UI for WinForms: the label element (the main element of RadLabel, and an item
// of status strips and command bars).
using Telerik.WinControls.Primitives;

namespace Telerik.WinControls.UI
{
    /// <summary>Children: 0 fill, 1 border, 2 image-and-text panel (whose child 1 is the TextPrimitive).</summary>
    public class RadLabelElement : LightVisualElement
    {
        protected override void CreateChildElements()
        {
            Children.Add(new FillPrimitive());
            Children.Add(new BorderPrimitive());
            Children.Add(new ImageAndTextLayoutPanel());
        }

        public FillPrimitive LabelFill => (FillPrimitive)Children[0];
        public BorderPrimitive LabelBorder => (BorderPrimitive)Children[1];
        public TextPrimitive LabelText => ((ImageAndTextLayoutPanel)Children[2]).TextPrimitive;

        public override string Text
        {
            get => base.Text;
            set { base.Text = value; LabelText.Text = base.Text; }
        }
    }
}
