// Stands in for Telerik UI for WinForms: drop-down menus. RadDropDownMenu shows its Items through a
// real ContextMenuStrip; RadContextMenu is a component around one; RadDropDownButton is a real Button
// that opens its menu below it.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    public class RadItemsPopupControl : RadControl
    {
        public RadItemsPopupControl()
        {
            Menu = new ContextMenuStrip();
            Menu.Opening += (s, e) => OnDropDownOpening(e);
            Items = new RadItemCollection();
            Items.ItemsChanged += (s, e) => ToolStripBridge.Fill(Menu.Items, Items, true);
            Visible = false;
        }

        /// <summary>The real menu that shows the items.</summary>
        internal ContextMenuStrip Menu { get; }

        public RadItemCollection Items { get; }

        /// <summary>Raised before the menu opens; setting Cancel keeps it closed.</summary>
        public event CancelEventHandler DropDownOpening;

        protected virtual void OnDropDownOpening(CancelEventArgs e) => DropDownOpening?.Invoke(this, e);

        public void Show(Control control, Point location) => Menu.Show(control, location);
    }

    public class RadDropDownMenu : RadItemsPopupControl
    {
        /// <summary>
        /// These settings, and Maximum, Minimum, the alignment and fit-to-screen modes below, are
        /// only stored. The ContextMenuStrip opens without animation, size limits or alignment
        /// correction, whereas Telerik applies them when the popup shows. Only DropShadow and
        /// Opacity pass through to the real menu.
        /// </summary>
        public bool AnimationEnabled { get; set; }
        public int AnimationFrames { get; set; }
        public PopupAnimationTypes AnimationType { get; set; }
        public RadDirection DropDownAnimationDirection { get; set; }
        public bool DropShadow { get => Menu.DropShadowEnabled; set => Menu.DropShadowEnabled = value; }
        public RadEasingType EasingType { get; set; }
        public bool EnableAeroEffects { get; set; }
        public int FadeAnimationFrames { get; set; }
        public int FadeAnimationSpeed { get; set; }
        public FadeAnimationType FadeAnimationType { get; set; }
        public FitToScreenModes FitToScreenMode { get; set; }
        public AlignmentCorrectionMode HorizontalAlignmentCorrectionMode { get; set; }
        public HorizontalPopupAlignment HorizontalPopupAlignment { get; set; }
        public AlignmentCorrectionMode VerticalAlignmentCorrectionMode { get; set; }
        public VerticalPopupAlignment VerticalPopupAlignment { get; set; }
        public SizeF LastShowDpiScaleFactor { get; set; }
        public Size Maximum { get; set; }
        public Size Minimum { get; set; }
        public double Opacity { get => Menu.Opacity; set => Menu.Opacity = value; }
        public bool ProcessKeyboard { get; set; }
        public bool RollOverItemSelection { get; set; }
    }

    public class RadContextMenu : Component
    {
        public RadContextMenu()
        {
            DropDown = new RadDropDownMenu();
            DropDown.DropDownOpening += (s, e) => DropDownOpening?.Invoke(this, e);
        }

        public RadDropDownMenu DropDown { get; }
        public RadItemCollection Items => DropDown.Items;

        /// <summary>Raised before the menu opens; setting Cancel keeps it closed.</summary>
        public event CancelEventHandler DropDownOpening;

        public void Show(Control control, int x, int y) => DropDown.Show(control, new Point(x, y));
    }

    public class RadDropDownButton : Button, ISupportInitialize
    {
        private readonly RadElementTree tree;

        public RadDropDownButton()
        {
            tree = new RadElementTree(this, new RadButtonElement());
        }

        public RootRadElement RootElement => tree.RootElement;
        public RadElementTree ElementTree => tree;
        public RadElement GetChildAt(int index) => tree.RootElement.GetChildAt(index);
        public string ThemeName { get; set; }
        public RadDropDownMenu DropDownMenu { get; } = new RadDropDownMenu();
        public RadItemCollection Items => DropDownMenu.Items;

        protected override void OnClick(EventArgs e)
        {
            base.OnClick(e);
            DropDownMenu.Show(this, new Point(0, Height));
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
