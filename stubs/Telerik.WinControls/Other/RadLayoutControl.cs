// Stands in for Telerik UI for WinForms: RadLayoutControl places each item's AssociatedControl at
// the item's Bounds, scaled from the control's size at EndInit to its size now; a separator item
// is drawn as a line. RadCardView is a plain control: its CardTemplate (a layout control) and group
// items hold their settings; it shows no cards.
using System;
using System.Drawing;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    public class RadLayoutControl : RadControl
    {
        private Size designSize;

        public RadLayoutControl()
        {
            Items.ItemsChanged += (s, e) => PerformLayout();
        }

        public RadItemCollection Items { get; } = new RadItemCollection();

        public override void EndInit()
        {
            base.EndInit();
            designSize = ClientSize;
            PerformLayout();
        }

        private Rectangle Scaled(Rectangle r)
        {
            if (designSize.Width <= 0 || designSize.Height <= 0) return r;
            int W(int x) => x * ClientSize.Width / designSize.Width;
            int H(int y) => y * ClientSize.Height / designSize.Height;
            return Rectangle.FromLTRB(W(r.Left), H(r.Top), W(r.Right), H(r.Bottom));
        }

        protected override void OnLayout(LayoutEventArgs e)
        {
            base.OnLayout(e);
            foreach (var item in Items)
                if (item is LayoutControlItem layoutItem && layoutItem.AssociatedControl != null)
                    layoutItem.AssociatedControl.Bounds = Scaled(item.Bounds);
            Invalidate();
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            foreach (var item in Items)
            {
                if (!(item is LayoutControlSeparatorItem)) continue;
                var r = Scaled(item.Bounds);
                if (r.Width < r.Height) e.Graphics.DrawLine(SystemPens.ControlDark, r.Left + r.Width / 2, r.Top, r.Left + r.Width / 2, r.Bottom);
                else e.Graphics.DrawLine(SystemPens.ControlDark, r.Left, r.Top + r.Height / 2, r.Right, r.Top + r.Height / 2);
            }
        }
    }

    public class LayoutControlItemBase : LightVisualElement { }

    public class LayoutControlItem : LayoutControlItemBase
    {
        public Control AssociatedControl { get; set; }
        public RadVerticalAlignment ControlVerticalAlignment { get; set; }
    }

    public class LayoutControlSeparatorItem : LayoutControlItemBase { }

    public class RadCardView : RadControl
    {
        public RadLayoutControl CardTemplate { get; } = new RadLayoutControl();
        public Size GroupItemSize { get; set; }
    }

    public class CardViewGroupItem : LayoutControlItemBase { }
}
