// Stands in for Telerik UI for WinForms: RadCommandBar holds Rows of strips; each CommandBarStripElement
// is a real ToolStrip showing its Items. Rows stack from the top, strips sit side by side in a row,
// and a strip that stretches takes the rest of its row. A right click on the bar opens
// CustomizeContextMenu, which shows and hides the strips.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    public class RadCommandBar : RadControl
    {
        private bool arranging;

        public RadCommandBar()
        {
            Rows = new RadItemCollection<CommandBarRowElement>();
            Rows.ItemsChanged += (s, e) => OnRowsChanged();
            CustomizeContextMenu = new RadDropDownMenu();
            CustomizeContextMenu.DropDownOpening += (s, e) => FillCustomizeMenu();
        }

        public RadItemCollection<CommandBarRowElement> Rows { get; }

        /// <summary>
        /// As in Telerik's bar, the controls its hosted items show (text boxes, lists), in item order;
        /// the ToolStrips that show the strips here are not among them.
        /// </summary>
        public new IList<Control> Controls => Rows.SelectMany(r => r.Strips).SelectMany(s => s.Strip.Items.OfType<ToolStripControlHost>())
            .Select(h => h.Control).Where(c => c is TextBoxBase || c is ComboBox).ToList().AsReadOnly();

        public RadDropDownMenu CustomizeContextMenu { get; }
        public bool ShowItemToolTips { get; set; } = true;

        private void OnRowsChanged()
        {
            var shown = new List<ToolStrip>();
            foreach (var row in Rows)
            {
                row.Owner = this;
                foreach (var strip in row.Strips)
                {
                    shown.Add(strip.Strip);
                    if (!base.Controls.Contains(strip.Strip)) base.Controls.Add(strip.Strip);
                }
            }
            foreach (var old in base.Controls.OfType<ToolStrip>().Where(c => !shown.Contains(c)).ToList())
                base.Controls.Remove(old);
            PerformLayout();
        }

        /// <summary>Called by a row whose strips changed.</summary>
        internal void OnStripsChanged() => OnRowsChanged();

        protected override void OnLayout(LayoutEventArgs e)
        {
            base.OnLayout(e);
            if (arranging) return;
            arranging = true;
            try
            {
                int y = 0;
                foreach (var row in Rows)
                {
                    bool rowShown = row.Visibility != ElementVisibility.Collapsed;
                    int x = 0, height = rowShown ? row.MinSize.Height : 0;
                    for (int i = 0; i < row.Strips.Count; i++)
                    {
                        var strip = row.Strips[i];
                        var bar = strip.Strip;
                        bool shown = rowShown && strip.Visibility == ElementVisibility.Visible;
                        bar.Visible = shown;
                        if (!shown) continue;
                        bool last = i == row.Strips.Count - 1;
                        bar.AutoSize = !(last && strip.StretchHorizontally);
                        bar.Location = new Point(x, y);
                        if (!bar.AutoSize) bar.Size = new Size(Math.Max(ClientSize.Width - x, 1), bar.GetPreferredSize(Size.Empty).Height);
                        x += bar.Width;
                        height = Math.Max(height, bar.Height);
                    }
                    y += height;
                }
                if (y > 0 && (Dock == DockStyle.Top || Dock == DockStyle.Bottom || Dock == DockStyle.None)) Height = y;
            }
            finally { arranging = false; }
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            if (e.Button == MouseButtons.Right) CustomizeContextMenu.Show(this, e.Location);
        }

        private void FillCustomizeMenu()
        {
            CustomizeContextMenu.Items.Clear();
            foreach (var row in Rows)
                foreach (var strip in row.Strips)
                {
                    var s = strip;
                    var item = new RadMenuItem(s.DisplayName ?? s.Name) { IsChecked = s.Visibility == ElementVisibility.Visible };
                    item.Click += (o, e) => { s.Visibility = s.Visibility == ElementVisibility.Visible ? ElementVisibility.Collapsed : ElementVisibility.Visible; PerformLayout(); };
                    CustomizeContextMenu.Items.Add(item);
                }
        }
    }

    public class RadCommandBarVisualElement : LightVisualElement
    {
        public string DisplayName { get; set; }
        public bool AutoToolTip { get; set; }
        public bool ClipText { get; set; }
        public float BorderLeftWidth { get; set; }
        public float BorderRightWidth { get; set; }
        public RadFitToSizeMode FitToSizeMode { get; set; }
    }

    /// <summary>A row of the bar; its Strips sit side by side.</summary>
    public class CommandBarRowElement : RadCommandBarVisualElement
    {
        public CommandBarRowElement()
        {
            Strips = new RadItemCollection<CommandBarStripElement>();
            Strips.ItemsChanged += (s, e) => Owner?.OnStripsChanged();
        }

        internal RadCommandBar Owner { get; set; }
        public RadItemCollection<CommandBarStripElement> Strips { get; }
    }

    /// <summary>
    /// A strip of items, shown by a real ToolStrip. Children: 0 the grip, 1 the items' layout,
    /// 2 the overflow button. A collapsed grip hides the ToolStrip's grip; a collapsed overflow
    /// button keeps the items that do not fit off the strip.
    /// </summary>
    public class CommandBarStripElement : RadCommandBarVisualElement
    {
        public CommandBarStripElement()
        {
            Strip = new ToolStrip { Dock = DockStyle.None, AutoSize = true, Tag = this };
            Strip.ItemClicked += (s, e) => { if (e.ClickedItem.Tag is RadItem item) OnItemClicked(item); };
            Strip.MouseUp += (s, e) =>
            {
                if (e.Button == MouseButtons.Right && Strip.Parent is RadCommandBar bar) bar.CustomizeContextMenu.Show(Strip, e.Location);
            };
            Items = new RadItemCollection<RadCommandBarBaseItem>();
            Items.ItemsChanged += (s, e) => { ToolStripBridge.Fill(Strip.Items, Items, false); Strip.Parent?.PerformLayout(); };
            Grip.PropertyChanged += (s, e) => Strip.GripStyle = Grip.Visibility == ElementVisibility.Visible ? ToolStripGripStyle.Visible : ToolStripGripStyle.Hidden;
            OverflowButton.PropertyChanged += (s, e) =>
            {
                Strip.CanOverflow = OverflowButton.Visibility == ElementVisibility.Visible;
                Strip.OverflowButton.Enabled = OverflowButton.Enabled;
            };
        }

        protected override void CreateChildElements()
        {
            Children.Add(new RadCommandBarGrip());
            Children.Add(new StackLayoutElement());
            Children.Add(new RadCommandBarOverflowButton());
        }

        internal ToolStrip Strip { get; }
        public RadItemCollection<RadCommandBarBaseItem> Items { get; }
        public RadCommandBarGrip Grip => (RadCommandBarGrip)Children[0];
        public RadCommandBarOverflowButton OverflowButton => (RadCommandBarOverflowButton)Children[2];
        public bool EnableDragging { get; set; } = true;
        public bool ShowHorizontalLine { get; set; }
        public Size OverflowMenuMaxSize { get; set; }
        public Size OverflowMenuMinSize { get; set; }

        /// <summary>Raised after any item of the strip is clicked; the sender is the item.</summary>
        public event EventHandler ItemClicked;

        protected virtual void OnItemClicked(RadItem item) => ItemClicked?.Invoke(item, EventArgs.Empty);

        protected override void OnPropertyChanged(string propertyName)
        {
            base.OnPropertyChanged(propertyName);
            if (Strip == null) return;
            if (propertyName == nameof(Visibility)) Strip.Parent?.PerformLayout();
            if (propertyName == nameof(Enabled)) Strip.Enabled = Enabled;
            if (propertyName == nameof(Font)) Strip.Font = Font;
        }
    }

    public class RadCommandBarGrip : LightVisualElement { }

    /// <summary>
    /// The strip's overflow button. Its DropDownMenu holds the strip's own menu entries: 0 the
    /// items that do not fit, 1 a separator, 2 AddRemoveButtonsMenuItem, 3 a separator,
    /// 4 CustomizeButtonMenuItem. The real ToolStrip lists the items that do not fit itself.
    /// </summary>
    public class RadCommandBarOverflowButton : LightVisualElement
    {
        public RadCommandBarOverflowButton()
        {
            AddRemoveButtonsMenuItem = new RadMenuItem("Add or Remove Buttons");
            CustomizeButtonMenuItem = new RadMenuItem("Customize...");
            DropDownMenu.Items.AddRange(new RadMenuItem("Overflow items"), new RadMenuSeparatorItem(),
                AddRemoveButtonsMenuItem, new RadMenuSeparatorItem(), CustomizeButtonMenuItem);
        }

        public RadDropDownMenu DropDownMenu { get; } = new RadDropDownMenu();
        public RadMenuItem AddRemoveButtonsMenuItem { get; }
        public RadMenuItem CustomizeButtonMenuItem { get; }
    }
}
