// Stands in for Telerik UI for WinForms: RadListControl is a real ListBox that shows the items and
// selection of its RadListElement (the main element). A click in the list selects the item in the
// element, whose events are raised again with the control as sender.
using System;
using System.ComponentModel;
using System.Linq;
using System.Windows.Forms;
using Telerik.WinControls.Enumerations;
using Telerik.WinControls.UI.Data;

namespace Telerik.WinControls.UI
{
    public class RadListControl : ListBox, ISupportInitialize
    {
        private readonly RadElementTree tree;
        private bool syncing;

        public RadListControl()
        {
            tree = new RadElementTree(this, new RadListElement());
            IntegralHeight = false;
            ListElement.ItemsChanged += (s, e) => SyncItems();
            ListElement.SelectionChanged += (s, e) => SyncSelection();
            ListElement.ScrollRequested += (s, e) => { if (e.NewItem != null) TopIndex = e.NewItem.Index; };
            ListElement.SelectedIndexChanging += (s, e) => SelectedIndexChanging?.Invoke(this, e);
            ListElement.SelectedIndexChanged += (s, e) => SelectedIndexChanged?.Invoke(this, e);
            ListElement.SelectedValueChanged += (s, e) => SelectedValueChanged?.Invoke(this, e);
            ListElement.ItemDataBound += (s, e) => ItemDataBound?.Invoke(this, e);
            ListElement.PropertyChanged += (s, e) => { if (e.PropertyName == "BackColor") BackColor = ListElement.BackColor; };
        }

        public RootRadElement RootElement => tree.RootElement;
        public RadElementTree ElementTree => tree;
        public RadElement GetChildAt(int index) => tree.RootElement.GetChildAt(index);
        /// <summary>
        /// ThemeName is only stored here and no theme is applied, unlike Telerik, where setting it
        /// applies the named theme to the control.
        /// </summary>
        public string ThemeName { get; set; }
        public RadListElement ListElement => (RadListElement)tree.MainElement;

        public new event EventHandler<PositionChangedEventArgs> SelectedIndexChanged;
        public event EventHandler<PositionChangingCancelEventArgs> SelectedIndexChanging;
        public new event EventHandler<ValueChangedEventArgs> SelectedValueChanged;
        public event EventHandler<ListItemDataBoundEventArgs> ItemDataBound;

        public new RadListDataItemCollection Items => ListElement.Items;

        public new object DataSource
        {
            get => ListElement.DataSource;
            set => ListElement.DataSource = value;
        }

        public new string DisplayMember
        {
            get => ListElement.DisplayMember;
            set => ListElement.DisplayMember = value;
        }

        public new string ValueMember
        {
            get => ListElement.ValueMember;
            set => ListElement.ValueMember = value;
        }

        public new int SelectedIndex
        {
            get => ListElement.SelectedIndex;
            set => ListElement.SelectedIndex = value;
        }

        public new RadListDataItem SelectedItem
        {
            get => ListElement.SelectedItem;
            set => ListElement.SelectedItem = value;
        }

        public new object SelectedValue
        {
            get => ListElement.SelectedValue;
            set => ListElement.SelectedValue = value;
        }

        public SortStyle SortStyle
        {
            get => ListElement.SortStyle;
            set => ListElement.SortStyle = value;
        }

        public new int ItemHeight
        {
            get => ListElement.ItemHeight;
            // The ListBox height is clamped to 1..255 because WinForms ListBox rejects larger
            // values, while ListElement keeps the full value. So a taller item is drawn no taller
            // than 255 pixels here, unlike Telerik.
            set { ListElement.ItemHeight = value; base.ItemHeight = Math.Max(1, Math.Min(255, value)); }
        }

        public new int FindStringExact(string text) => ListElement.FindStringExact(text);
        public new int FindString(string text) => ListElement.FindString(text);
        public void ScrollToItem(RadListDataItem item) => ListElement.ScrollToItem(item);

        private void SyncItems()
        {
            syncing = true;
            try
            {
                BeginUpdate();
                base.Items.Clear();
                base.Items.AddRange(ListElement.Items.Cast<object>().ToArray());
                base.SelectedIndex = ListElement.SelectedIndex;
                EndUpdate();
            }
            finally { syncing = false; }
        }

        private void SyncSelection()
        {
            if (base.SelectedIndex == ListElement.SelectedIndex) return;
            syncing = true;
            try { base.SelectedIndex = ListElement.SelectedIndex; }
            finally { syncing = false; }
        }

        protected override void OnSelectedIndexChanged(EventArgs e)
        {
            if (!syncing && base.SelectedIndex != ListElement.SelectedIndex) ListElement.SelectedIndex = base.SelectedIndex;
            base.OnSelectedIndexChanged(e);
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
