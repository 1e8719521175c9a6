// Stands in for Telerik UI for WinForms: RadDropDownList is a real ComboBox that shows the items and
// selection of its RadDropDownListElement (GetChildAt(0)). Picking an item in the combo box selects it
// in the element; the element's events are raised again with the control as sender.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using Telerik.WinControls.Enumerations;
using Telerik.WinControls.UI.Data;

namespace Telerik.WinControls.UI
{
    /// <summary>
    /// Derives from the WinForms ComboBox in this stub, unlike Telerik, where RadDropDownList is a
    /// RadControl that draws its own edit area and popup. The native edit box and drop-down behind
    /// this class are therefore not Telerik's.
    /// </summary>
    public class RadDropDownList : ComboBox, ISupportInitialize, IDropDownHost
    {
        private readonly RadElementTree tree;
        private bool syncing;
        private bool readOnly;

        public RadDropDownList() : this(new RadDropDownListElement()) { }

        /// <summary>Shows a drop-down list element made elsewhere (one a command bar item hosts).</summary>
        internal RadDropDownList(RadDropDownListElement element)
        {
            element.Host = this;
            tree = new RadElementTree(this, element);
            base.DropDownStyle = ComboBoxStyle.DropDown;
            element.ListElement.ItemsChanged += (s, e) => SyncItems();
            element.ListElement.SelectionChanged += (s, e) => SyncSelection();
            element.SelectedIndexChanging += (s, e) => SelectedIndexChanging?.Invoke(this, e);
            element.SelectedIndexChanged += (s, e) => SelectedIndexChanged?.Invoke(this, e);
            element.SelectedValueChanged += (s, e) => SelectedValueChanged?.Invoke(this, e);
            element.ItemDataBound += (s, e) => ItemDataBound?.Invoke(this, e);
            element.PopupOpening += (s, e) => PopupOpening?.Invoke(this, e);
            element.PopupOpened += (s, e) => PopupOpened?.Invoke(this, e);
            element.PopupClosed += (s, e) => PopupClosed?.Invoke(this, e);
        }

        public RootRadElement RootElement => tree.RootElement;
        public RadElementTree ElementTree => tree;
        public RadElement GetChildAt(int index) => tree.RootElement.GetChildAt(index);
        /// <summary>
        /// Only stored in this stub. In Telerik, setting ThemeName applies that theme's look to the
        /// control.
        /// </summary>
        public string ThemeName { get; set; }
        public RadDropDownListElement DropDownListElement => (RadDropDownListElement)tree.MainElement;
        public RadListElement ListElement => DropDownListElement.ListElement;
        public DropDownPopupForm Popup => DropDownListElement.Popup;

        public new event EventHandler<PositionChangedEventArgs> SelectedIndexChanged;
        public event EventHandler<PositionChangingCancelEventArgs> SelectedIndexChanging;
        public new event EventHandler<ValueChangedEventArgs> SelectedValueChanged;
        public event EventHandler<ListItemDataBoundEventArgs> ItemDataBound;
        public event CancelEventHandler PopupOpening;
        public event EventHandler PopupOpened;
        public event EventHandler PopupClosed;

        public event EventHandler<VisualItemFormattingEventArgs> VisualListItemFormatting
        {
            add => DropDownListElement.VisualListItemFormatting += value;
            remove => DropDownListElement.VisualListItemFormatting -= value;
        }

        public new RadListDataItemCollection Items => DropDownListElement.Items;

        public new object DataSource
        {
            get => DropDownListElement.DataSource;
            set => DropDownListElement.DataSource = value;
        }

        public new string DisplayMember
        {
            get => DropDownListElement.DisplayMember;
            set => DropDownListElement.DisplayMember = value;
        }

        public new string ValueMember
        {
            get => DropDownListElement.ValueMember;
            set => DropDownListElement.ValueMember = value;
        }

        public new int SelectedIndex
        {
            get => DropDownListElement.SelectedIndex;
            set => DropDownListElement.SelectedIndex = value;
        }

        public new RadListDataItem SelectedItem
        {
            get => DropDownListElement.SelectedItem;
            set => DropDownListElement.SelectedItem = value;
        }

        public new object SelectedValue
        {
            get => DropDownListElement.SelectedValue;
            set => DropDownListElement.SelectedValue = value;
        }

        public new RadDropDownStyle DropDownStyle
        {
            get => DropDownListElement.DropDownStyle;
            set
            {
                DropDownListElement.DropDownStyle = value;
                Sync(() =>
                {
                    base.DropDownStyle = value == RadDropDownStyle.DropDownList ? ComboBoxStyle.DropDownList : ComboBoxStyle.DropDown;
                    base.SelectedIndex = DropDownListElement.SelectedIndex;
                });
            }
        }

        public SortStyle SortStyle
        {
            get => DropDownListElement.SortStyle;
            set => DropDownListElement.SortStyle = value;
        }

        public override string Text
        {
            get => DropDownStyle == RadDropDownStyle.DropDownList && base.SelectedIndex < 0 ? DropDownListElement.Text : base.Text;
            set
            {
                DropDownListElement.Text = value;
                if (DropDownStyle == RadDropDownStyle.DropDown && base.Text != (value ?? string.Empty))
                    Sync(() => base.Text = value);
                // A DropDownList combo box draws only its selected item: a text no item has is drawn here.
                DrawMode = DropDownStyle == RadDropDownStyle.DropDownList && base.SelectedIndex < 0 && Text != string.Empty ? DrawMode.OwnerDrawFixed : DrawMode.Normal;
                Invalidate();
            }
        }

        protected override void OnDrawItem(DrawItemEventArgs e)
        {
            e.DrawBackground();
            var text = e.Index < 0 ? Text : GetItemText(base.Items[e.Index]);
            TextRenderer.DrawText(e.Graphics, text, Font, e.Bounds, e.ForeColor, TextFormatFlags.VerticalCenter | TextFormatFlags.Left);
            e.DrawFocusRectangle();
            base.OnDrawItem(e);
        }

        /// <summary>The user can't change the selection: the list doesn't open and keys don't edit.</summary>
        public bool ReadOnly
        {
            get => readOnly;
            set => readOnly = value;
        }

        public new AutoCompleteMode AutoCompleteMode
        {
            get => DropDownListElement.AutoCompleteMode;
            set => DropDownListElement.AutoCompleteMode = value;
        }

        public string AutoCompleteDisplayMember { get; set; }
        public string AutoCompleteValueMember { get; set; }
        public bool AutoScroll { get; set; }
        public bool AllowShowFocusCues { get; set; }
        public bool AutoSizeItems { get; set; }
        public bool Focusable { get; set; } = true;
        public bool IsPopupVisible => DroppedDown;

        public bool DropDownAnimationEnabled
        {
            get => DropDownListElement.DropDownAnimationEnabled;
            set => DropDownListElement.DropDownAnimationEnabled = value;
        }

        public Size DropDownMinSize
        {
            get => DropDownListElement.DropDownMinSize;
            set => DropDownListElement.DropDownMinSize = value;
        }

        public SizingMode DropDownSizingMode
        {
            get => DropDownListElement.DropDownSizingMode;
            set => DropDownListElement.DropDownSizingMode = value;
        }

        public int DefaultItemsCountInDropDown
        {
            get => MaxDropDownItems;
            // This stub reads back the value clamped to 1..100, so setting 150 gives 100 and
            // setting 0 gives 1. Telerik's property returns the number that was set.
            set { DropDownListElement.DefaultItemsCountInDropDown = value; MaxDropDownItems = Math.Max(1, Math.Min(100, value)); }
        }

        public new void BeginUpdate() { DropDownListElement.BeginUpdate(); base.BeginUpdate(); }
        public new void EndUpdate() { DropDownListElement.EndUpdate(); base.EndUpdate(); }
        public void Rebind() => DropDownListElement.Rebind();
        public new int FindString(string text) => DropDownListElement.FindString(text);
        public new int FindString(string text, int startIndex) => DropDownListElement.FindString(text, startIndex);
        public new int FindStringExact(string text) => DropDownListElement.FindStringExact(text);
        public new int FindStringExact(string text, int startIndex) => DropDownListElement.FindStringExact(text, startIndex);
        public RadListDataItem FindItemExact(string text, bool caseSensitive) => DropDownListElement.FindItemExact(text, caseSensitive);
        public void ShowDropDown() => DropDownListElement.ShowPopup();
        public void CloseDropDown() => DropDownListElement.ClosePopup();

        void IDropDownHost.ShowDropDown() { if (!readOnly && Enabled) DroppedDown = true; }
        void IDropDownHost.CloseDropDown() => DroppedDown = false;
        bool IDropDownHost.IsDroppedDown => DroppedDown;

        /// <summary>Fills the combo box with the element's items and selects as the element does.</summary>
        private void SyncItems() => Sync(() =>
        {
            var text = base.Text;
            base.BeginUpdate();
            base.Items.Clear();
            base.Items.AddRange(DropDownListElement.Items.Cast<object>().ToArray());
            base.SelectedIndex = DropDownListElement.SelectedIndex;
            // The typed text stays. Setting Text would select an item of that text, which adding
            // items doesn't do in Telerik's list: the text goes in as the edit box's selected text.
            if (DropDownStyle == RadDropDownStyle.DropDown && base.SelectedIndex < 0 && base.Text != text)
            {
                Select(0, base.Text.Length);
                SelectedText = text;
            }
            base.EndUpdate();
        });

        /// <summary>A selection made while BeginUpdate holds the items back is shown as they come (SyncItems).</summary>
        private void SyncSelection()
        {
            var index = DropDownListElement.SelectedIndex;
            if (base.SelectedIndex != index && index < base.Items.Count)
                Sync(() => base.SelectedIndex = index);
        }

        /// <summary>
        /// Changes the combo box to follow the element. Its passing texts are not handed back to the
        /// element; TextChanged is raised once afterwards where the text is not what it was.
        /// </summary>
        private void Sync(Action action)
        {
            if (syncing) { action(); return; }
            var before = base.Text;
            syncing = true;
            try { action(); }
            finally { syncing = false; }
            if (base.Text != before) OnTextChanged(EventArgs.Empty);
        }

        /// <summary>A pick in the combo box selects the same item in the element.</summary>
        private void SyncFromCombo()
        {
            if (syncing || base.SelectedIndex == DropDownListElement.SelectedIndex) return;
            if (base.SelectedIndex < 0 && DropDownStyle == RadDropDownStyle.DropDownList) return;
            DropDownListElement.SelectedIndex = base.SelectedIndex;
        }

        protected override void OnSelectedIndexChanged(EventArgs e)
        {
            SyncFromCombo();
            base.OnSelectedIndexChanged(e);
            // Mono's combo box raises no TextChanged for a pick in a DropDownList; the list's text changed.
            if (!syncing && base.DropDownStyle == ComboBoxStyle.DropDownList) OnTextChanged(EventArgs.Empty);
        }

        protected override void OnTextChanged(EventArgs e)
        {
            if (syncing) return;
            SyncFromCombo();
            if (DropDownStyle == RadDropDownStyle.DropDown) DropDownListElement.TextBox.Text = base.Text;
            base.OnTextChanged(e);
        }

        protected override void OnDropDown(EventArgs e)
        {
            if (readOnly || !DropDownListElement.OnPopupOpening())
            {
                BeginInvoke((Action)(() => DroppedDown = false));
                return;
            }
            DropDownWidth = DropDownListElement.PopupWidth(Width);
            base.OnDropDown(e);
            DropDownListElement.OnPopupOpened();
        }

        protected override void OnDropDownClosed(EventArgs e)
        {
            base.OnDropDownClosed(e);
            DropDownListElement.OnPopupClosed();
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            if (readOnly && e.KeyCode != Keys.Tab) { e.Handled = true; e.SuppressKeyPress = true; }
            base.OnKeyDown(e);
            DropDownListElement.RaiseKeyDown(e);
        }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            if (readOnly) e.Handled = true;
            // The text box item's casing applies to what is typed in the combo box's edit box.
            var casing = DropDownListElement.TextBox.TextBoxItem.CharacterCasing;
            if (casing == CharacterCasing.Upper) e.KeyChar = char.ToUpper(e.KeyChar);
            else if (casing == CharacterCasing.Lower) e.KeyChar = char.ToLower(e.KeyChar);
            base.OnKeyPress(e);
            DropDownListElement.RaiseKeyPress(e);
        }

        protected override void OnKeyUp(KeyEventArgs e)
        {
            base.OnKeyUp(e);
            DropDownListElement.RaiseKeyUp(e);
        }

        /// <summary>
        /// Empty in this stub, as is EndInit below. In Telerik, BeginInit holds back the control's
        /// layout and property updates until the matching EndInit.
        /// </summary>
        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>A drop-down list; this stand-in shows it as a plain one.</summary>
    public class RadCheckedDropDownList : RadDropDownList { }
}
