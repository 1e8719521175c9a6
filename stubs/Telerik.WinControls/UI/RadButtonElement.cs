// Stands in for Telerik UI for WinForms: button elements. A RadButton shows its ButtonElement through
// a real Button; a strip or menu that hosts a RadButtonElement raises its Click.
using Telerik.WinControls.Primitives;

namespace Telerik.WinControls.UI
{
    public class RadButtonItem : LightVisualElement
    {
        public DisplayStyle DisplayStyle { get; set; } = DisplayStyle.ImageAndText;
        public string ImageKey { get; set; }
        public int ImageIndex { get; set; } = -1;
        public bool IsDefault { get; set; }
    }

    /// <summary>Children: 0 fill, 1 image-and-text panel, 2 border.</summary>
    public class RadButtonElement : RadButtonItem
    {
        protected override void CreateChildElements()
        {
            Children.Add(new FillPrimitive());
            Children.Add(new ImageAndTextLayoutPanel());
            Children.Add(new BorderPrimitive());
        }

        public FillPrimitive ButtonFillElement => (FillPrimitive)Children[0];
        public ImageAndTextLayoutPanel LayoutPanel => (ImageAndTextLayoutPanel)Children[1];
        public BorderPrimitive BorderElement => (BorderPrimitive)Children[2];
        public bool ShowBorder
        {
            get => BorderElement.Visibility == ElementVisibility.Visible;
            set => BorderElement.Visibility = value ? ElementVisibility.Visible : ElementVisibility.Collapsed;
        }
    }
}
