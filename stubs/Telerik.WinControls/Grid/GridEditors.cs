// Stands in for Telerik UI for WinForms: the editors of grid cells. Each one works the editing
// control that the grid's DataGridView opens for the cell (a text box, a combo box, a check box cell)
// and raises ValueChanged as the user changes it.
using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    public interface IValueEditor
    {
        object Value { get; set; }
    }

    public interface IInputEditor : IValueEditor
    {
        event EventHandler ValueChanged;
    }

    public abstract class BaseInputEditor : IInputEditor
    {
        private object value;

        public event EventHandler ValueChanged;
        public event ValueChangingEventHandler ValueChanging;

        /// <summary>The editing control of the DataGridView that this editor works (Nothing for a check box cell).</summary>
        protected internal Control EditingControl { get; private set; }
        internal RadGridView Grid { get; set; }

        public virtual RadElement EditorElement => null;
        public bool IsModified { get; protected set; }
        public object OwnerElement { get; internal set; }

        public virtual object Value
        {
            get => EditingControl != null ? ReadControl() : value;
            set
            {
                this.value = value;
                if (EditingControl != null) WriteControl(value);
            }
        }

        internal virtual void Attach(Control control, object initialValue)
        {
            value = initialValue;
            EditingControl = control;
        }

        internal virtual void Detach() => EditingControl = null;

        protected virtual object ReadControl() => EditingControl.Text;
        protected virtual void WriteControl(object v) => EditingControl.Text = Convert.ToString(v);

        internal void SetValueFromCell(object v) => value = v;

        protected internal void OnValueChanged()
        {
            IsModified = true;
            ValueChanged?.Invoke(this, EventArgs.Empty);
            Grid?.RaiseEditorValueChanged(this);
        }

        protected bool OnValueChanging(object newValue, object oldValue)
        {
            var e = new ValueChangingEventArgs(newValue, oldValue);
            ValueChanging?.Invoke(this, e);
            return !e.Cancel;
        }
    }

    public abstract class BaseGridEditor : BaseInputEditor { }

    public class RadTextBoxEditor : BaseGridEditor
    {
        public bool Multiline { get; set; }
        public int MaxLength { get; set; }
        public bool AcceptsReturn { get; set; }
        public string NullText { get; set; }

        internal override void Attach(Control control, object initialValue)
        {
            base.Attach(control, initialValue);
            if (control is TextBox box)
            {
                if (MaxLength > 0) box.MaxLength = MaxLength;
                box.TextChanged += OnTextChanged;
            }
        }

        internal override void Detach()
        {
            if (EditingControl != null) EditingControl.TextChanged -= OnTextChanged;
            base.Detach();
        }

        private void OnTextChanged(object sender, EventArgs e) => OnValueChanged();
    }

    /// <summary>Edits a date: the text typed is read as a date.</summary>
    public class RadDateTimeEditor : RadTextBoxEditor
    {
        public DateTime MinValue { get; set; } = DateTime.MinValue;
        public DateTime MaxValue { get; set; } = DateTime.MaxValue;
        public string CustomFormat { get; set; }
        public DateTimePickerFormat Format { get; set; } = DateTimePickerFormat.Short;

        protected override object ReadControl()
        {
            var text = EditingControl.Text;
            if (text.Trim().Length == 0) return null;
            return DateTime.TryParse(text, CultureInfo.CurrentCulture, DateTimeStyles.None, out var d) ? (object)d : text;
        }

        protected override void WriteControl(object v) =>
            EditingControl.Text = v is DateTime d ? (string.IsNullOrEmpty(CustomFormat) ? d.ToShortDateString() : d.ToString(CustomFormat)) : Convert.ToString(v);
    }

    /// <summary>Edits a number within MinValue and MaxValue, rounded to DecimalPlaces.</summary>
    public class GridSpinEditor : RadTextBoxEditor
    {
        public int DecimalPlaces { get; set; }
        public bool ThousandsSeparator { get; set; }
        public decimal MaxValue { get; set; } = 100;
        public decimal MinValue { get; set; }
        public decimal Step { get; set; } = 1;

        protected override object ReadControl()
        {
            var text = EditingControl.Text;
            if (text.Trim().Length == 0) return null;
            if (!decimal.TryParse(text, NumberStyles.Number | NumberStyles.AllowCurrencySymbol, CultureInfo.CurrentCulture, out var d)) return text;
            d = Math.Round(Math.Max(MinValue, Math.Min(MaxValue, d)), DecimalPlaces);
            return d;
        }

        protected override void WriteControl(object v)
        {
            if (v == null || v is DBNull) { EditingControl.Text = string.Empty; return; }
            if (decimal.TryParse(Convert.ToString(v), out var d))
                EditingControl.Text = d.ToString((ThousandsSeparator ? "N" : "F") + DecimalPlaces, CultureInfo.CurrentCulture);
            else EditingControl.Text = Convert.ToString(v);
        }
    }

    /// <summary>Edits a check box cell: Value is the box's state as the user sets it.</summary>
    public class RadCheckBoxEditor : BaseGridEditor
    {
        public override object Value
        {
            get => Cell?.EditingCellFormattedValue is bool b ? b : base.Value;
            set
            {
                base.Value = value;
                if (Cell != null && value is bool b) Cell.EditingCellFormattedValue = b;
            }
        }

        internal DataGridViewCheckBoxCell Cell { get; set; }
    }

    /// <summary>Edits a drop-down cell; EditorElement works the combo box the grid opens.</summary>
    public class RadDropDownListEditor : BaseGridEditor
    {
        private readonly RadDropDownListEditorElement element = new RadDropDownListEditorElement();

        public override RadElement EditorElement => element;

        internal override void Attach(Control control, object initialValue)
        {
            base.Attach(control, initialValue);
            if (control is ComboBox combo)
            {
                element.Attach(combo);
                combo.SelectedIndexChanged += OnSelected;
            }
        }

        internal override void Detach()
        {
            if (EditingControl is ComboBox combo) combo.SelectedIndexChanged -= OnSelected;
            element.Detach();
            base.Detach();
        }

        private void OnSelected(object sender, EventArgs e) => OnValueChanged();

        protected override object ReadControl()
        {
            var combo = (ComboBox)EditingControl;
            if (combo.SelectedIndex >= 0 && !string.IsNullOrEmpty(combo.ValueMember)) return combo.SelectedValue;
            if (combo.SelectedIndex >= 0 && combo.DataSource != null) return combo.SelectedItem;
            return combo.Text;
        }

        protected override void WriteControl(object v)
        {
            var combo = (ComboBox)EditingControl;
            if (!string.IsNullOrEmpty(combo.ValueMember)) combo.SelectedValue = v;
            else combo.Text = Convert.ToString(v);
        }
    }

    /// <summary>
    /// The drop-down list of a RadDropDownListEditor, over the grid's combo box: its items (DataSource,
    /// DisplayMember, ValueMember), the selected value, the popup and its least size. ListElement holds
    /// one child per item, each with the item's text.
    /// </summary>
    public class RadDropDownListEditorElement : LightVisualElement
    {
        private ComboBox combo;
        private object dataSource;
        private string displayMember, valueMember;
        private readonly RadElement listElement = new RadElement();

        public RadDropDownListEditorElement()
        {
            listElement.Children.Add(new RadElement());
        }

        public event CancelEventHandler PopupOpening;
        public event EventHandler PopupOpened;
        public event EventHandler PopupClosed;
        public event EventHandler SelectedIndexChanged;

        /// <summary>The popup whose MinimumSize widens the list.</summary>
        public Control Popup { get; } = new Control();
        public RadElement ListElement => listElement;
        public Size DropDownMinSize { get; set; }
        public Size DropDownMaxSize { get; set; }
        public bool IsPopupOpen => combo != null && combo.DroppedDown;

        public object DataSource
        {
            get => dataSource;
            set { dataSource = value; Apply(); }
        }

        public string DisplayMember
        {
            get => displayMember;
            set { displayMember = value; Apply(); }
        }

        public string ValueMember
        {
            get => valueMember;
            set { valueMember = value; Apply(); }
        }

        public object SelectedValue
        {
            get => combo == null ? null : (string.IsNullOrEmpty(combo.ValueMember) ? combo.SelectedItem : combo.SelectedValue);
            set
            {
                if (combo == null) return;
                if (!string.IsNullOrEmpty(combo.ValueMember)) combo.SelectedValue = value;
                else combo.SelectedItem = value;
            }
        }

        public int SelectedIndex
        {
            get => combo?.SelectedIndex ?? -1;
            set { if (combo != null) combo.SelectedIndex = value; }
        }

        public override string Text
        {
            get => combo?.Text ?? base.Text;
            set { base.Text = value; if (combo != null) combo.Text = value; }
        }

        public void ShowPopup()
        {
            if (combo != null && !combo.DroppedDown) combo.DroppedDown = true;
        }

        public void ClosePopup()
        {
            if (combo != null) combo.DroppedDown = false;
        }

        internal void Attach(ComboBox box)
        {
            combo = box;
            combo.DropDown += OnDropDown;
            combo.DropDownClosed += OnClosed;
            combo.SelectedIndexChanged += OnSelectedIndexChanged;
            if (dataSource != null) Apply();
            FillItems();
        }

        internal void Detach()
        {
            if (combo == null) return;
            combo.DropDown -= OnDropDown;
            combo.DropDownClosed -= OnClosed;
            combo.SelectedIndexChanged -= OnSelectedIndexChanged;
            combo = null;
        }

        private void Apply()
        {
            if (combo == null || dataSource == null) return;
            combo.DataSource = null;
            combo.DisplayMember = displayMember ?? string.Empty;
            combo.ValueMember = valueMember ?? string.Empty;
            combo.DataSource = dataSource is IEnumerable && !(dataSource is IList) && !(dataSource is IListSource)
                ? new ArrayList(((IEnumerable)dataSource).Cast<object>().ToList()) : dataSource;
            FillItems();
        }

        private void FillItems()
        {
            var container = listElement.Children[0];
            container.Children.Clear();
            if (combo == null) return;
            foreach (var item in combo.Items)
                container.Children.Add(new LightVisualElement { Text = combo.GetItemText(item) });
        }

        private void OnDropDown(object sender, EventArgs e)
        {
            FillItems();
            var args = new CancelEventArgs();
            PopupOpening?.Invoke(this, args);
            if (args.Cancel) { combo.DroppedDown = false; return; }
            int width = Math.Max(Popup.MinimumSize.Width, DropDownMinSize.Width);
            if (width > combo.DropDownWidth) combo.DropDownWidth = width;
            int height = Math.Max(Popup.MinimumSize.Height, DropDownMinSize.Height);
            if (height > combo.DropDownHeight) combo.DropDownHeight = height;
            PopupOpened?.Invoke(this, EventArgs.Empty);
        }

        private void OnClosed(object sender, EventArgs e) => PopupClosed?.Invoke(this, EventArgs.Empty);
        private void OnSelectedIndexChanged(object sender, EventArgs e) => SelectedIndexChanged?.Invoke(this, EventArgs.Empty);
    }
}
