// Stands in for Telerik UI for WinForms: the items of a command bar strip. Each one is shown on the
// strip's real ToolStrip (see ToolStripBridge); drawing settings are kept and not drawn.
using System;
using System.Drawing;
using Telerik.WinControls.Enumerations;

namespace Telerik.WinControls.UI
{
    public class RadCommandBarBaseItem : RadButtonItem
    {
        private bool visibleInStrip = true;

        public string DisplayName { get; set; }
        public bool VisibleInOverflowMenu { get; set; } = true;

        /// <summary>False keeps the item off its strip (it still counts as one of the strip's Items).</summary>
        public bool VisibleInStrip
        {
            get => visibleInStrip;
            set { visibleInStrip = value; OnPropertyChanged(nameof(VisibleInStrip)); }
        }

        /// <summary>False shows the text alone.</summary>
        public bool DrawImage
        {
            get => drawImage;
            set { drawImage = value; OnPropertyChanged(nameof(DrawImage)); }
        }
        private bool drawImage = true;

        public bool DrawBackgroundImage { get; set; }
        public bool EnableElementShadow { get; set; }
        public bool EnableImageTransparency { get; set; }
        public double ImageOpacity { get; set; } = 1.0;
        public Color ImageTransparentColor { get; set; }
        public bool ShouldPaint { get; set; } = true;
        public bool UseDefaultDisabledPaint { get; set; }
        public UseSystemSkinMode UseSystemSkin { get; set; }
        public string AccessibleDescription { get; set; }
        public string AccessibleName { get; set; }
        public bool AutoToolTip { get; set; }
        public float BorderLeftWidth { get; set; }
    }

    public class CommandBarButton : RadCommandBarBaseItem { }

    /// <summary>A button that turns On and Off with each click.</summary>
    public class CommandBarToggleButton : RadCommandBarBaseItem
    {
        private ToggleState toggleState;

        public event StateChangedEventHandler ToggleStateChanged;

        public ToggleState ToggleState
        {
            get => toggleState;
            set
            {
                if (value == toggleState) return;
                toggleState = value;
                OnPropertyChanged(nameof(ToggleState));
                ToggleStateChanged?.Invoke(this, new StateChangedEventArgs(value));
            }
        }

        protected internal override void OnClick(EventArgs e)
        {
            ToggleState = toggleState == ToggleState.On ? ToggleState.Off : ToggleState.On;
            base.OnClick(e);
        }
    }

    public class CommandBarLabel : RadCommandBarBaseItem { }

    /// <summary>Children: 0 the separator's line.</summary>
    public class CommandBarSeparator : RadCommandBarBaseItem
    {
        protected override void CreateChildElements() => Children.Add(new LightVisualElement());
    }

    public class CommandBarTextBox : RadCommandBarBaseItem { }

    /// <summary>Shows another element (a check box, a masked edit box ...) on the strip.</summary>
    public class CommandBarHostItem : RadCommandBarBaseItem
    {
        public RadElement HostedItem { get; set; }
    }

    /// <summary>A button whose click opens its DropDownMenu.</summary>
    public class CommandBarDropDownButton : RadCommandBarBaseItem
    {
        public RadDropDownMenu DropDownMenu { get; } = new RadDropDownMenu();
        public RadItemCollection Items => DropDownMenu.Items;
    }
}
