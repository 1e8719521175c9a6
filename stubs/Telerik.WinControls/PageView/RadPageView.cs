// Stands in for Telerik UI for WinForms: RadPageView is a real TabControl in strip view, and each
// RadPageViewPage a real TabPage. Pages holds every page; a page whose Item is collapsed keeps its
// place in Pages and has no tab. Selecting a page raises SelectedPageChanging (which can refuse it)
// and SelectedPageChanged; Pages.Add/Remove raise PageAdded, PageRemoving (which can refuse it) and
// PageRemoved. With ShowItemCloseButton set, each tab shows an x that removes its page.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    /// <summary>
    /// Keeps Pages and the TabControl's tabs in step. Pages.Add and Remove lead to ShowTab and
    /// OnPageRemoved, and ShowTab inserts a tab after as many tabs as the earlier pages hold;
    /// controls added to or removed from the TabControl directly reach Pages through OnControlAdded
    /// and OnControlRemoved. Sync wraps each tab change made here and sets syncing, so those
    /// overrides and OnSelecting raise nothing. It then restores the old selection if its tab
    /// remains and raises SelectedPageChanged once if the selection moved anyway. ApplyItemSize
    /// maps the close button and size modes to Padding and SizeMode, and OnDrawItem and OnMouseDown
    /// draw and hit-test the x.
    /// </summary>
    public class RadPageView : TabControl, ISupportInitialize
    {
        private const int CloseSize = 12;
        private readonly RadElementTree tree;
        private bool syncing;
        private PageViewItemSizeMode itemSizeMode;

        public RadPageView()
        {
            Pages = new RadPageViewPageCollection(this);
            tree = new RadElementTree(this, new RadPageViewStripElement());
            DrawMode = TabDrawMode.OwnerDrawFixed;
        }

        public RootRadElement RootElement => tree.RootElement;
        public RadElementTree ElementTree => tree;
        public RadElement GetChildAt(int index) => tree.RootElement.GetChildAt(index);
        /// <summary>
        /// ThemeName is only stored: nothing in this class reads it, so no theme is applied,
        /// whereas in Telerik's library setting ThemeName gives the control that theme's look.
        /// </summary>
        public string ThemeName { get; set; }
        public RadPageViewElement ViewElement => (RadPageViewElement)tree.MainElement;
        public RadPageViewPageCollection Pages { get; }
        public RadPageViewPage DefaultPage { get; set; }

        public event EventHandler<RadPageViewCancelEventArgs> SelectedPageChanging;
        public event EventHandler SelectedPageChanged;
        public event EventHandler<RadPageViewEventArgs> PageAdded;
        public event EventHandler<RadPageViewCancelEventArgs> PageRemoving;
        public event EventHandler<RadPageViewEventArgs> PageRemoved;

        public RadPageViewPage SelectedPage
        {
            get => SelectedTab as RadPageViewPage;
            set { if (value != null && TabPages.Contains(value)) SelectedTab = value; }
        }

        public PageViewItemSizeMode ItemSizeMode
        {
            get => itemSizeMode;
            set { itemSizeMode = value; ApplyItemSize(); }
        }

        public void SuspendUpdate() => SuspendLayout();
        public void ResumeUpdate() => ResumeLayout(true);

        protected override void OnSelecting(TabControlCancelEventArgs e)
        {
            base.OnSelecting(e);
            if (syncing || e.Cancel || !(e.TabPage is RadPageViewPage page)) return;
            var args = new RadPageViewCancelEventArgs(page);
            SelectedPageChanging?.Invoke(this, args);
            e.Cancel = args.Cancel;
        }

        protected override void OnSelectedIndexChanged(EventArgs e)
        {
            base.OnSelectedIndexChanged(e);
            if (!syncing) SelectedPageChanged?.Invoke(this, EventArgs.Empty);
            Invalidate();
        }

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (!syncing && e.Control is RadPageViewPage page && !Pages.Contains(page)) Pages.Take(page);
        }

        protected override void OnControlRemoved(ControlEventArgs e)
        {
            base.OnControlRemoved(e);
            if (!syncing && e.Control is RadPageViewPage page) Pages.Drop(page);
        }

        internal void OnPageAdded(RadPageViewPage page)
        {
            ShowTab(page);
            PageAdded?.Invoke(this, new RadPageViewEventArgs(page));
        }

        internal bool OnPageRemoving(RadPageViewPage page)
        {
            var args = new RadPageViewCancelEventArgs(page);
            PageRemoving?.Invoke(this, args);
            return !args.Cancel;
        }

        internal void OnPageRemoved(RadPageViewPage page)
        {
            if (TabPages.Contains(page)) Sync(() => TabPages.Remove(page));
            PageRemoved?.Invoke(this, new RadPageViewEventArgs(page));
        }

        /// <summary>Gives the page a tab, in Pages order, while its Item is visible; takes it away otherwise.</summary>
        internal void ShowTab(RadPageViewPage page)
        {
            bool visible = page.Item.Visibility == ElementVisibility.Visible;
            if (!visible && TabPages.Contains(page)) Sync(() => TabPages.Remove(page));
            if (visible && !TabPages.Contains(page))
            {
                int index = 0;
                foreach (var p in Pages)
                {
                    if (p == page) break;
                    if (TabPages.Contains(p)) index++;
                }
                Sync(() => TabPages.Insert(index, page));
            }
            ApplyItemSize();
        }

        private void Sync(Action action)
        {
            var selected = SelectedTab;
            syncing = true;
            try
            {
                action();
                if (selected != null && TabPages.Contains(selected)) SelectedTab = selected;
            }
            finally { syncing = false; }
            if (SelectedTab != selected) SelectedPageChanged?.Invoke(this, EventArgs.Empty);
        }

        /// <summary>Applies the strip's fit and size modes to the real tabs.</summary>
        internal void ApplyItemSize()
        {
            var strip = ViewElement as RadPageViewStripElement;
            Padding = new Point(ViewElement.ShowItemCloseButton ? 6 + CloseSize : 6, 3);
            if (itemSizeMode == PageViewItemSizeMode.EqualSize || (strip != null && strip.ItemSizeMode == PageViewItemSizeMode.EqualSize))
            {
                int width = 0;
                foreach (TabPage p in TabPages) width = Math.Max(width, TextRenderer.MeasureText(p.Text, Font).Width);
                SizeMode = TabSizeMode.Fixed;
                // A fixed size of height 0 (a strip not yet shown) would hide the tabs under Mono.
                ItemSize = new Size(width + 2 * Padding.X, ItemSize.Height > 0 ? ItemSize.Height : Font.Height + 2 * Padding.Y);
            }
            else
                SizeMode = strip != null && (strip.ItemFitMode == StripViewItemFitMode.Fill || strip.ItemFitMode == StripViewItemFitMode.FillHeight) ? TabSizeMode.FillToRight : TabSizeMode.Normal;
            Invalidate();
        }

        private bool HasClose(RadPageViewPage page) =>
            ViewElement.ShowItemCloseButton && page.Item.ButtonsPanel.Visibility == ElementVisibility.Visible;

        private static Rectangle CloseBounds(Rectangle tab) =>
            new Rectangle(tab.Right - CloseSize - 4, tab.Top + (tab.Height - CloseSize) / 2, CloseSize, CloseSize);

        protected override void OnDrawItem(DrawItemEventArgs e)
        {
            base.OnDrawItem(e);
            if (e.Index < 0 || e.Index >= TabPages.Count) return;
            var tab = TabPages[e.Index];
            var page = tab as RadPageViewPage;
            var font = page != null && page.Item.HasLocalValue(VisualElement.FontProperty) ? page.Item.Font : Font;
            var text = e.Bounds;
            if (page != null && HasClose(page)) text.Width -= CloseSize + 4;
            var color = page == null || !page.Item.HasLocalValue(VisualElement.ForeColorProperty) ? ForeColor : page.Item.ForeColor;
            TextRenderer.DrawText(e.Graphics, tab.Text, font, text, tab.Enabled ? color : SystemColors.GrayText,
                TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.SingleLine | TextFormatFlags.EndEllipsis);
            if (page != null && HasClose(page))
                TextRenderer.DrawText(e.Graphics, "x", Font, CloseBounds(e.Bounds), SystemColors.ControlDarkDark, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            for (int i = 0; i < TabPages.Count; i++)
                if (TabPages[i] is RadPageViewPage page && HasClose(page) && CloseBounds(GetTabRect(i)).Contains(e.Location))
                {
                    Pages.Remove(page);
                    return;
                }
            base.OnMouseDown(e);
        }

        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>Every page of a RadPageView, with or without a tab.</summary>
    public class RadPageViewPageCollection : IEnumerable<RadPageViewPage>
    {
        private readonly RadPageView owner;
        private readonly List<RadPageViewPage> pages = new List<RadPageViewPage>();

        internal RadPageViewPageCollection(RadPageView owner) { this.owner = owner; }

        public int Count => pages.Count;
        public RadPageViewPage this[int index] => pages[index];
        public bool Contains(RadPageViewPage page) => pages.Contains(page);

        public void Add(RadPageViewPage page)
        {
            if (!pages.Contains(page)) Take(page);
        }

        /// <summary>Removes the page unless a PageRemoving handler refuses.</summary>
        public void Remove(RadPageViewPage page)
        {
            if (!pages.Contains(page) || !owner.OnPageRemoving(page)) return;
            pages.Remove(page);
            page.Owner = null;
            owner.OnPageRemoved(page);
        }

        public void Clear()
        {
            foreach (var page in pages.ToArray()) Remove(page);
        }

        internal void Take(RadPageViewPage page)
        {
            pages.Add(page);
            page.Owner = owner;
            owner.OnPageAdded(page);
        }

        internal void Drop(RadPageViewPage page)
        {
            if (pages.Remove(page)) page.Owner = null;
        }

        public IEnumerator<RadPageViewPage> GetEnumerator() => pages.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }

    /// <summary>A page: a real TabPage whose tab is its Item.</summary>
    public class RadPageViewPage : TabPage
    {
        public RadPageViewPage()
        {
            Item = new RadPageViewStripItem(this);
            Item.PropertyChanged += (s, e) =>
            {
                if (e.PropertyName == nameof(RadElement.Visibility)) Owner?.ShowTab(this);
                else Owner?.Invalidate();
            };
        }

        internal RadPageView Owner { get; set; }
        public RadPageViewItem Item { get; }
        public SizeF ItemSize { get; set; }
        public ContentAlignment TextAlignment { get; set; } = ContentAlignment.MiddleLeft;
        public bool IsContentVisible { get; set; } = true;

        public override string Text
        {
            get => base.Text;
            set { base.Text = value; Item.Text = value; Owner?.ApplyItemSize(); }
        }
    }

    public class RadPageViewEventArgs : EventArgs
    {
        public RadPageViewEventArgs(RadPageViewPage page) { Page = page; }
        public RadPageViewPage Page { get; }
    }

    public class RadPageViewCancelEventArgs : CancelEventArgs
    {
        public RadPageViewCancelEventArgs(RadPageViewPage page) { Page = page; }
        public RadPageViewPage Page { get; }
    }
}
