// Stands in for Telerik UI for WinForms: the elements of a RadPageView in strip view. They hold the
// view's settings; the RadPageView underneath applies the ones a TabControl has (close buttons, fit
// and size modes) and keeps the rest.
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace Telerik.WinControls.UI
{
    public class RadPageViewElement : LightVisualElement
    {
        private bool showItemCloseButton;
        private PageViewItemSizeMode itemSizeMode;

        internal RadPageView Owner => ElementTree?.Control as RadPageView;

        /// <summary>The pages' items, in Pages order.</summary>
        public ReadOnlyCollection<RadPageViewItem> Items =>
            new ReadOnlyCollection<RadPageViewItem>(Owner?.Pages.Select(p => p.Item).ToList() ?? new List<RadPageViewItem>());

        public virtual RadPageViewContentAreaElement ContentArea { get; } = new RadPageViewContentAreaElement();

        public bool ShowItemCloseButton
        {
            get => showItemCloseButton;
            set { showItemCloseButton = value; Owner?.ApplyItemSize(); }
        }

        public PageViewItemSizeMode ItemSizeMode
        {
            get => itemSizeMode;
            set { itemSizeMode = value; Owner?.ApplyItemSize(); }
        }
    }

    /// <summary>Children: 0 the item container (0 item layout, 1 buttons panel), 1 the content area.</summary>
    public class RadPageViewStripElement : RadPageViewElement
    {
        private StripViewItemFitMode itemFitMode;

        protected override void CreateChildElements()
        {
            Children.Add(new StripViewItemContainer());
            Children.Add(new RadPageViewContentAreaElement { Owner = this });
        }

        public override RadPageViewContentAreaElement ContentArea => (RadPageViewContentAreaElement)Children[1];

        public StripViewItemFitMode ItemFitMode
        {
            get => itemFitMode;
            set { itemFitMode = value; Owner?.ApplyItemSize(); }
        }

        public StripViewButtons StripButtons { get; set; } = StripViewButtons.Scroll;
        public StripViewItemAlignment ItemAlignment { get; set; }
        public MultiLineItemFitMode MultiLineItemFitMode { get; set; }
        public bool ShowItemPinButton { get; set; }
    }

    public class StripViewItemContainer : LightVisualElement
    {
        protected override void CreateChildElements()
        {
            Children.Add(new StripViewItemLayout());
            Children.Add(new StripViewButtonsPanel());
        }
    }

    public class StripViewItemLayout : LightVisualElement { }

    public class StripViewButtonsPanel : LightVisualElement { }

    public class RadPageViewContentAreaElement : LightVisualElement
    {
        public RadPageViewElement Owner { get; internal set; }
    }

    /// <summary>A page's tab. Collapsing it takes the tab away; the page stays in Pages.</summary>
    public class RadPageViewItem : LightVisualElement
    {
        internal RadPageViewItem(RadPageViewPage page)
        {
            Page = page;
            ButtonsPanel = new RadPageViewItemButtonsPanel();
            ButtonsPanel.PropertyChanged += (s, e) => page.Owner?.Invalidate();
        }

        public RadPageViewPage Page { get; }

        /// <summary>The tab's buttons (its close button); collapsed, the tab shows none.</summary>
        public RadPageViewItemButtonsPanel ButtonsPanel { get; }
    }

    public class RadPageViewStripItem : RadPageViewItem
    {
        internal RadPageViewStripItem(RadPageViewPage page) : base(page) { }
    }

    public class RadPageViewItemButtonsPanel : LightVisualElement
    {
        private readonly Dictionary<RadProperty, object> defaults = new Dictionary<RadProperty, object>();

        /// <summary>Sets the value the property takes while it has no local value.</summary>
        public void SetDefaultValueOverride(RadProperty property, object value)
        {
            defaults[property] = value;
            OnPropertyChanged(property.Name);
        }

        protected override object GetDefaultValue(RadProperty property) =>
            defaults.TryGetValue(property, out var value) ? value : base.GetDefaultValue(property);
    }

    [System.Flags]
    public enum StripViewButtons { None = 0, LeftScroll = 1, RightScroll = 2, Scroll = 3, Close = 4, ItemList = 8, All = 15 }
    public enum StripViewItemFitMode { None, Fill, Shrink, FillHeight, ShrinkAndFill }
    public enum StripViewItemAlignment { Near, Center, Far }
    public enum PageViewItemSizeMode { Individual, EqualWidth, EqualHeight, EqualSize }
}
