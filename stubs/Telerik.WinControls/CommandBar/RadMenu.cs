// Stands in for Telerik UI for WinForms: RadMenu is a real MenuStrip whose Items are Telerik menu items
// (RadMenuItem, RadMenuSeparatorItem, RadMenuButtonItem), shown as real menu items with their sub-items.
using System;
using System.ComponentModel;
using System.Windows.Forms;
using Telerik.WinControls.Enumerations;
using Telerik.WinControls.Primitives;

namespace Telerik.WinControls.UI
{
    public class RadMenu : MenuStrip, ISupportInitialize
    {
        private readonly RadElementTree tree;

        public RadMenu()
        {
            tree = new RadElementTree(this, new RadMenuElement());
            Items = new RadItemCollection();
            Items.ItemsChanged += (s, e) => ToolStripBridge.Fill(base.Items, Items, true);
        }

        public RootRadElement RootElement => tree.RootElement;
        public RadElementTree ElementTree => tree;
        public RadElement GetChildAt(int index) => tree.RootElement.GetChildAt(index);
        public string ThemeName { get; set; }

        public new RadItemCollection Items { get; }

        public void BeginInit() { }
        public void EndInit() { }
    }

    public class RadMenuElement : LightVisualElement { }

    public class RadMenuItemBase : RadButtonItem
    {
        public bool EnableElementShadow { get; set; }
        public bool RightToLeft { get; set; }
    }

    /// <summary>A menu item with sub-items. CheckOnClick turns it On and Off with each click.</summary>
    public class RadMenuItem : RadMenuItemBase
    {
        private ToggleState toggleState;

        public RadMenuItem() : this(string.Empty) { }

        public RadMenuItem(string text)
        {
            Text = text;
            Items = new RadItemCollection();
            Items.ItemsChanged += (s, e) =>
            {
                if (ToolStripBridge.Find(this) is ToolStripMenuItem shown) ToolStripBridge.Fill(shown.DropDownItems, Items, true);
            };
        }

        public RadItemCollection Items { get; }
        public bool CheckOnClick { get; set; }

        public ToggleState ToggleState
        {
            get => toggleState;
            set
            {
                if (value == toggleState) return;
                toggleState = value;
                OnPropertyChanged(nameof(ToggleState));
            }
        }

        public bool IsChecked
        {
            get => toggleState == ToggleState.On;
            set => ToggleState = value ? ToggleState.On : ToggleState.Off;
        }

        protected internal override void OnClick(EventArgs e)
        {
            if (CheckOnClick) IsChecked = !IsChecked;
            base.OnClick(e);
        }
    }

    public class RadMenuSeparatorItem : RadMenuItemBase { }

    /// <summary>A menu item shown as a button. Children: 0 fill, 1 border, 2 the ButtonElement, which holds the button's own settings.</summary>
    public class RadMenuButtonItem : RadMenuItemBase
    {
        protected override void CreateChildElements()
        {
            Children.Add(new FillPrimitive());
            Children.Add(new BorderPrimitive());
            Children.Add(new RadButtonElement());
        }

        public RadButtonElement ButtonElement => (RadButtonElement)Children[2];
    }
}
