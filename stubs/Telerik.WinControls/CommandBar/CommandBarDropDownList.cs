// Stands in for Telerik UI for WinForms: the drop-down list item of a command bar strip. The strip
// shows it through a real RadDropDownList (a ComboBox); its items, selection and events are that
// list's, raised again with this item as sender (SelectedIndexChanged and KeyPress with the list's
// element, which their handlers read). Typed text goes through TextChanging, which can refuse it.
using System;
using System.ComponentModel;
using System.Windows.Forms;
using Telerik.WinControls.UI.Data;

namespace Telerik.WinControls.UI
{
    public class CommandBarDropDownList : RadCommandBarBaseItem, IControlItem
    {
        private readonly RadDropDownList box = new RadDropDownList { Width = 120 };

        public CommandBarDropDownList()
        {
            box.SelectedIndexChanged += (s, e) => SelectedIndexChanged?.Invoke(box.DropDownListElement, e);
            box.SelectedValueChanged += (s, e) => SelectedValueChanged?.Invoke(this, e);
            box.PopupOpening += (s, e) => PopupOpening?.Invoke(this, e);
            box.VisualListItemFormatting += (s, e) => VisualItemFormatting?.Invoke(this, e);
            box.KeyPress += (s, e) => KeyPress?.Invoke(box.DropDownListElement, e);
            box.Click += (s, e) => PerformClick();
            box.TextChanged += (s, e) =>
            {
                base.Text = box.Text;
                if (box.Text != base.Text) box.Text = base.Text;
            };
        }

        Control IControlItem.Control
        {
            get
            {
                var width = Math.Max(MinSize.Width, Bounds.Width);
                if (width > 0) box.Width = width;
                return box;
            }
        }

        /// <summary>The list's text; setting it goes through TextChanging.</summary>
        public override string Text
        {
            get => box?.Text ?? base.Text;
            set => base.Text = value;
        }

        public RadDropDownListElement DropDownListElement => box.DropDownListElement;
        public RadListDataItemCollection Items => box.Items;

        public RadListDataItem SelectedItem
        {
            get => box.SelectedItem;
            set => box.SelectedItem = value;
        }

        public object SelectedValue
        {
            get => box.SelectedValue;
            set => box.SelectedValue = value;
        }

        public object DataSource
        {
            get => box.DataSource;
            set => box.DataSource = value;
        }

        public RadDropDownStyle DropDownStyle
        {
            get => box.DropDownStyle;
            set => box.DropDownStyle = value;
        }

        public AutoCompleteMode AutoCompleteMode
        {
            get => box.AutoCompleteMode;
            set => box.AutoCompleteMode = value;
        }

        public bool DropDownAnimationEnabled
        {
            get => box.DropDownAnimationEnabled;
            set => box.DropDownAnimationEnabled = value;
        }

        public int MaxDropDownItems { get; set; }
        public bool AutoEllipsis { get; set; }

        public event EventHandler<PositionChangedEventArgs> SelectedIndexChanged;
        public event EventHandler<ValueChangedEventArgs> SelectedValueChanged;
        public event EventHandler<VisualItemFormattingEventArgs> VisualItemFormatting;
        public event CancelEventHandler PopupOpening;
        public event KeyPressEventHandler KeyPress;
        public event EventHandler<RotateGestureEventArgs> RotateGesture;

        protected override void OnPropertyChanged(string propertyName)
        {
            base.OnPropertyChanged(propertyName);
            if (propertyName == nameof(Text) && box != null && box.Text != base.Text) box.Text = base.Text;
        }
    }
}
