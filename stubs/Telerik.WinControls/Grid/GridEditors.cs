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
    /// <summary>
    /// Cell editors that wrap the editing control the DataGridView opens. BaseInputEditor holds the
    /// value until Attach hands it a control, then reads and writes that control through
    /// ReadControl and WriteControl. OnValueChanged marks the editor modified, raises ValueChanged
    /// and tells the grid. RadDropDownListEditorElement mirrors its items and selection into the
    /// combo box, and a syncing flag keeps the two from echoing each other's changes.
    /// </summary>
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
        /// <summary>
        /// Of these four settings only MaxLength reaches the text box. In this stub Multiline,
        /// AcceptsReturn and NullText are kept but have no effect, unlike Telerik, where they shape
        /// the editor's text box.
        /// </summary>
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
        /// <summary>
        /// MinValue and MaxValue do not limit what ReadControl returns, and Format goes unused.
        /// This stub reads the date from typed text, unlike Telerik's editor, which uses a
        /// date-time picker.
        /// </summary>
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

    /// <summary>Edits a drop-down cell; EditorElement is the list the grid's combo box shows.</summary>
    public class RadDropDownListEditor : BaseGridEditor
    {
        private readonly RadDropDownListEditorElement element = new RadDropDownListEditorElement();

        public override RadElement EditorElement => element;

        internal override void Attach(Control control, object initialValue)
        {
            base.Attach(control, initialValue);
            if (control is ComboBox combo) element.Attach(combo, OnValueChanged);
        }

        internal override void Detach()
        {
            element.Detach();
            base.Detach();
        }

        protected override object ReadControl() => element.SelectedItem != null ? element.SelectedItem.Value : EditingControl.Text;

        protected override void WriteControl(object v)
        {
            element.SelectedValue = v;
            if (element.SelectedIndex < 0 && v != null) element.SelectedIndex = element.FindStringExact(Convert.ToString(v));
        }
    }

    /// <summary>
    /// The drop-down list of a RadDropDownListEditor: a RadDropDownListElement (items, DataSource,
    /// DisplayMember, ValueMember, selection, PopupOpening with its visual items, Popup.MinimumSize and
    /// DropDownMinSize) shown by the combo box the grid's DataGridView opens for the cell.
    /// </summary>
    public class RadDropDownListEditorElement : RadDropDownListElement
    {
        private ComboBox combo;
        private Action changed;
        private bool syncing;

        public RadDropDownListEditorElement()
        {
            DropDownStyle = RadDropDownStyle.DropDownList;
            ListElement.ItemsChanged += (s, e) => SyncItems();
            ListElement.SelectionChanged += (s, e) => Sync(() => { if (combo != null && combo.SelectedIndex != SelectedIndex) combo.SelectedIndex = SelectedIndex; });
        }

        internal void Attach(ComboBox box, Action onChanged)
        {
            combo = box;
            changed = onChanged;
            Host = new ComboHost(box);
            combo.DropDownStyle = ComboBoxStyle.DropDownList;
            combo.DropDown += OnDropDown;
            combo.DropDownClosed += OnClosed;
            combo.SelectedIndexChanged += OnComboSelected;
            SyncItems();
        }

        internal void Detach()
        {
            if (combo == null) return;
            combo.DropDown -= OnDropDown;
            combo.DropDownClosed -= OnClosed;
            combo.SelectedIndexChanged -= OnComboSelected;
            Host = null;
            combo = null;
        }

        private void SyncItems() => Sync(() =>
        {
            if (combo == null) return;
            combo.DataSource = null;
            combo.BeginUpdate();
            combo.Items.Clear();
            combo.Items.AddRange(Items.Cast<object>().ToArray());
            combo.SelectedIndex = SelectedIndex < combo.Items.Count ? SelectedIndex : -1;
            combo.EndUpdate();
        });

        private void OnComboSelected(object sender, EventArgs e)
        {
            if (syncing) return;
            if (SelectedIndex != combo.SelectedIndex) Sync(() => SelectedIndex = combo.SelectedIndex);
            changed?.Invoke();
        }

        private void OnDropDown(object sender, EventArgs e)
        {
            if (!OnPopupOpening()) { combo.BeginInvoke((MethodInvoker)(() => combo.DroppedDown = false)); return; }
            int width = PopupWidth(combo.Width);
            if (width > combo.DropDownWidth) combo.DropDownWidth = width;
            int height = Math.Max(Popup.MinimumSize.Height, DropDownMinSize.Height);
            if (height > combo.DropDownHeight) combo.DropDownHeight = height;
            OnPopupOpened();
        }

        private void OnClosed(object sender, EventArgs e) => OnPopupClosed();

        private void Sync(Action action)
        {
            if (syncing) { action(); return; }
            syncing = true;
            try { action(); } finally { syncing = false; }
        }

        private sealed class ComboHost : IDropDownHost
        {
            private readonly ComboBox combo;
            public ComboHost(ComboBox combo) { this.combo = combo; }
            public void ShowDropDown() => combo.DroppedDown = true;
            public void CloseDropDown() => combo.DroppedDown = false;
            public bool IsDroppedDown => combo.DroppedDown;
        }
    }
}
