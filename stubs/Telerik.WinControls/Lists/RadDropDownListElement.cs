// Stands in for Telerik UI for WinForms: the drop-down list element. It keeps its items and selection
// in its ListElement and raises the drop-down's events with itself as sender. A control or strip
// item that shows it (RadDropDownList, a command bar's drop-down ...) sets Host to open and close its
// real drop-down; with no host, ShowPopup and ClosePopup raise the popup events alone.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using Telerik.WinControls.Enumerations;
using Telerik.WinControls.UI.Data;

namespace Telerik.WinControls.UI
{
    /// <summary>What shows a drop-down list element: opens and closes its real drop-down.</summary>
    internal interface IDropDownHost
    {
        void ShowDropDown();
        void CloseDropDown();
        bool IsDroppedDown { get; }
    }

    public class RadDropDownListElement : LightVisualElement
    {
        private RadDropDownStyle dropDownStyle = RadDropDownStyle.DropDown;
        private bool popupOpen;
        private string listText = string.Empty;

        public RadDropDownListElement()
        {
            ListElement = new RadListElement();
            Popup = new DropDownPopupForm(this);
            ListElement.SelectionChanged += (s, e) =>
            {
                if (SelectedItem != null) TextBox.Text = SelectedItem.Text;
                else if (dropDownStyle == RadDropDownStyle.DropDownList) TextBox.Text = string.Empty;
            };
            ListElement.SelectedIndexChanging += (s, e) => SelectedIndexChanging?.Invoke(this, e);
            ListElement.SelectedIndexChanged += (s, e) => SelectedIndexChanged?.Invoke(this, e);
            ListElement.SelectedValueChanged += (s, e) => SelectedValueChanged?.Invoke(this, e);
            ListElement.ItemDataBound += (s, e) => ItemDataBound?.Invoke(this, e);
        }

        protected override void CreateChildElements()
        {
            Children.Add(new RadDropDownListEditableAreaElement());
            Children.Add(new RadDropDownListArrowButtonElement());
        }

        internal IDropDownHost Host { get; set; }

        public RadListElement ListElement { get; }
        public DropDownPopupForm Popup { get; }
        public RadDropDownListEditableAreaElement EditableElement => (RadDropDownListEditableAreaElement)Children[0];
        public RadDropDownListArrowButtonElement ArrowButton => (RadDropDownListArrowButtonElement)Children[1];
        public RadDropDownTextBoxElement TextBox => EditableElement.TextBox;

        public event EventHandler<PositionChangingCancelEventArgs> SelectedIndexChanging;
        public event EventHandler<PositionChangedEventArgs> SelectedIndexChanged;
        public event EventHandler<ValueChangedEventArgs> SelectedValueChanged;
        public event EventHandler<ListItemDataBoundEventArgs> ItemDataBound;
        public event EventHandler<VisualItemFormattingEventArgs> VisualListItemFormatting;
        public event CancelEventHandler PopupOpening;
        public event EventHandler PopupOpened;
        public event EventHandler PopupClosed;
        public event KeyPressEventHandler KeyPress;
        public event KeyEventHandler KeyDown;
        public event KeyEventHandler KeyUp;

        public RadListDataItemCollection Items => ListElement.Items;

        public object DataSource
        {
            get => ListElement.DataSource;
            set => ListElement.DataSource = value;
        }

        public string DisplayMember
        {
            get => ListElement.DisplayMember;
            set => ListElement.DisplayMember = value;
        }

        public string ValueMember
        {
            get => ListElement.ValueMember;
            set => ListElement.ValueMember = value;
        }

        public int SelectedIndex
        {
            get => ListElement.SelectedIndex;
            set => ListElement.SelectedIndex = value;
        }

        public RadListDataItem SelectedItem
        {
            get => ListElement.SelectedItem;
            set => ListElement.SelectedItem = value;
        }

        public object SelectedValue
        {
            get => ListElement.SelectedValue;
            set => ListElement.SelectedValue = value;
        }

        public SortStyle SortStyle
        {
            get => ListElement.SortStyle;
            set => ListElement.SortStyle = value;
        }

        public RadDropDownStyle DropDownStyle
        {
            get => dropDownStyle;
            set { dropDownStyle = value; OnPropertyChanged(nameof(DropDownStyle)); }
        }

        /// <summary>
        /// DropDownList: the selected item's text; setting it selects the item with that text, and
        /// where no item has it the text set is kept and shown with no item selected (programs use such
        /// a list as a read-only text, e.g. a folder picked through PopupOpening). DropDown: the typed
        /// text; an item with exactly that text is selected.
        /// </summary>
        public override string Text
        {
            get => dropDownStyle == RadDropDownStyle.DropDownList ? SelectedItem?.Text ?? listText : TextBox.Text;
            set
            {
                value = value ?? string.Empty;
                if (value == Text) return;
                if (SelectedItem == null || SelectedItem.Text != value)
                {
                    var index = ListElement.FindStringExact(value);
                    if (index >= 0 && ListElement.Items[index].Text != value)
                        for (int i = 0; i < Items.Count; i++)
                            if (Items[i].Text == value) { index = i; break; }
                    ListElement.SelectedIndex = index;
                }
                listText = SelectedItem == null ? value : string.Empty;
                if (dropDownStyle == RadDropDownStyle.DropDown) TextBox.Text = value;
            }
        }

        public AutoCompleteMode AutoCompleteMode { get; set; }
        public int MaxLength { get; set; } = 32767;
        public int DropDownWidth { get; set; } = -1;
        public int DropDownHeight { get; set; } = 106;
        public Size DropDownMinSize { get; set; }
        public Size DropDownMaxSize { get; set; }
        public int DefaultItemsCountInDropDown { get; set; } = 6;
        public SizingMode DropDownSizingMode { get; set; }
        public bool DropDownAnimationEnabled { get; set; } = true;
        public string NullText { get; set; } = string.Empty;
        public bool IsPopupOpen => Host?.IsDroppedDown ?? popupOpen;

        public void BeginUpdate() => ListElement.BeginUpdate();
        public void EndUpdate() => ListElement.EndUpdate();
        public void Rebind() => ListElement.Rebind();
        public int FindString(string text) => ListElement.FindString(text);
        public int FindString(string text, int startIndex) => ListElement.FindString(text, startIndex);
        public int FindStringExact(string text) => ListElement.FindStringExact(text);
        public int FindStringExact(string text, int startIndex) => ListElement.FindStringExact(text, startIndex);
        public RadListDataItem FindItemExact(string text, bool caseSensitive) => ListElement.FindItemExact(text, caseSensitive);

        public virtual void ShowPopup()
        {
            if (Host != null) { Host.ShowDropDown(); return; }
            if (popupOpen || !OnPopupOpening()) return;
            popupOpen = true;
            OnPopupOpened();
        }

        public virtual void ClosePopup()
        {
            if (Host != null) { Host.CloseDropDown(); return; }
            if (!popupOpen) return;
            popupOpen = false;
            OnPopupClosed();
        }

        /// <summary>
        /// As the drop-down opens: makes the visual items and raises PopupOpening; False when a
        /// handler cancelled.
        /// </summary>
        internal bool OnPopupOpening()
        {
            ListElement.CreateVisualItems(this, VisualListItemFormatting);
            var e = new CancelEventArgs();
            PopupOpening?.Invoke(this, e);
            return !e.Cancel;
        }

        internal void OnPopupOpened() => PopupOpened?.Invoke(this, EventArgs.Empty);
        internal void OnPopupClosed() => PopupClosed?.Invoke(this, EventArgs.Empty);

        /// <summary>The width the drop-down opens with: the widest of the sizes set on it.</summary>
        internal int PopupWidth(int controlWidth)
        {
            return Math.Max(Math.Max(controlWidth, DropDownWidth), Math.Max(DropDownMinSize.Width, Popup.MinimumSize.Width));
        }

        internal void RaiseKeyPress(KeyPressEventArgs e) => KeyPress?.Invoke(this, e);
        internal void RaiseKeyDown(KeyEventArgs e) => KeyDown?.Invoke(this, e);
        internal void RaiseKeyUp(KeyEventArgs e) => KeyUp?.Invoke(this, e);
    }

    /// <summary>Children: 0 the text box.</summary>
    public class RadDropDownListEditableAreaElement : LightVisualElement
    {
        protected override void CreateChildElements() => Children.Add(new RadDropDownTextBoxElement());
        public RadDropDownTextBoxElement TextBox => (RadDropDownTextBoxElement)Children[0];
    }

    public class RadDropDownTextBoxElement : RadTextBoxElement { }

    public class RadDropDownListArrowButtonElement : RadButtonElement { }

    /// <summary>
    /// The drop-down part of a drop-down list. Its MinimumSize widens the list as it opens; hiding
    /// it closes the list.
    /// </summary>
    public class DropDownPopupForm : RadControl
    {
        private readonly RadDropDownListElement owner;

        internal DropDownPopupForm(RadDropDownListElement owner) { this.owner = owner; }

        public RadDropDownListElement OwnerDropDownListElement => owner;

        protected override void SetVisibleCore(bool value)
        {
            if (!value && owner.IsPopupOpen) owner.ClosePopup();
            base.SetVisibleCore(value);
        }
    }
}
