// Stands in for Telerik UI for WinForms: the elements of panels and group boxes.
using Telerik.WinControls.Primitives;

namespace Telerik.WinControls.UI
{
    /// <summary>Children: 0 fill, 1 border.</summary>
    public class RadPanelElement : LightVisualElement
    {
        protected override void CreateChildElements()
        {
            Children.Add(new FillPrimitive());
            Children.Add(new BorderPrimitive());
        }

        public FillPrimitive PanelFill => (FillPrimitive)Children[0];
        public BorderPrimitive PanelBorder => (BorderPrimitive)Children[1];
    }

    public class RadScrollablePanelElement : RadPanelElement
    {
        public BorderPrimitive Border => PanelBorder;
    }

    /// <summary>Children: 0 the content (fill, border), 1 the header.</summary>
    public class RadGroupBoxElement : LightVisualElement
    {
        protected override void CreateChildElements()
        {
            Children.Add(new RadPanelElement());
            Children.Add(new LightVisualElement());
        }

        public RadPanelElement Content => (RadPanelElement)Children[0];
        public LightVisualElement Header => (LightVisualElement)Children[1];
    }
}
