// Stands in for Telerik UI for WinForms: the enumerations of namespace Telerik.WinControls.
namespace Telerik.WinControls
{
    public enum ElementVisibility { Visible, Hidden, Collapsed }
    public enum RadAutoSizeMode { Default, WrapAroundChildren, FitToAvailableSize, Auto }
    public enum BorderBoxStyle { SingleBorder, FourBorders, OuterInnerBorders }
    public enum DisplayStyle { None, Text, Image, ImageAndText }
    public enum RadFitToSizeMode { FitToParentBounds, FitToParentPadding, FitToParentContent }
    public enum GradientStyles { Solid, Linear, Radial, Glass, OfficeGlass, OfficeGlassRect, Vista, Gel }
    public enum BorderDrawModes { LeftOverTop, TopOverLeft, VerticalOverHorizontal, HorizontalOverVertical }
    public enum UseSystemSkinMode { Inherit, YesInheritable, YesLocal, NoLocal, System }
    /// <summary>
    /// Telerik's RadEasingType defines further curves beyond these five, such as the cubic ones.
    /// Code naming those will not build against this stub.
    /// </summary>
    public enum RadEasingType { Default, Linear, InQuad, OutQuad, InOutQuad }
}

namespace Telerik.WinControls.Enumerations
{
    public enum ToggleState { Off, On, Indeterminate }
    public enum WaitingBarStyles { Indeterminate, Throbber, Dash, LineRing, SegmentedRing, DotsRing, DotsLine, DotsSpinner, LineDots, FadingRing, DotsStripe, RotatingRings, Custom }
    public enum ImageScaling { None, SizeToFit }
}

namespace Telerik.WinControls.UI
{
    public enum RadVerticalAlignment { Top, Center, Bottom, Fill }
    public enum MaskType { None, Standard, Numeric, DateTime, IP, EMail, Regex }
    public enum RadImageLayout { None, Tile, Center, Stretch, Zoom }
    public enum SizingMode { None, RightBottom, UpDown, UpDownAndRightBottom }
    public enum CheckType { None, CheckBox, RadioButton }
    public enum RadGroupBoxStyle { Standard, Office }
    public enum MultiLineItemFitMode { None, Reflow, MultiLine }
    public enum PopupAnimationTypes { None, Fade, Easing, Both }
    public enum RadDirection { Left, Right, Up, Down }
    public enum FadeAnimationType { None, FadeIn, FadeOut }
    public enum AlignmentCorrectionMode { None, Smooth, SnapToEdges, SnapToOuterEdges }
    public enum HorizontalPopupAlignment { LeftToLeft, LeftToRight, RightToLeft, RightToRight }
    public enum VerticalPopupAlignment { TopToTop, TopToBottom, BottomToTop, BottomToBottom }
    [System.Flags]
    public enum FitToScreenModes { None = 0, FitWidth = 1, FitHeight = 2 }
}
