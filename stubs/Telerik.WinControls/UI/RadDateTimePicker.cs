// Stands in for Telerik UI for WinForms: RadDateTimePicker is a real DateTimePicker that can also
// hold no date. SetToNullValue (or a date at or below NullDate) empties it: it then shows NullText
// and Value reads NullDate, NullableValue Nothing. Picking a date, a key or the up-down buttons fill
// it again.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    public class RadDateTimePicker : DateTimePicker, ISupportInitialize
    {
        private readonly RadElementTree tree;
        private DateTimePickerFormat format = DateTimePickerFormat.Long;
        private string customFormat;
        private string nullText = string.Empty;
        private bool isNull;
        private bool showing;

        public RadDateTimePicker()
        {
            tree = new RadElementTree(this, new RadDateTimePickerElement());
        }

        public RootRadElement RootElement => tree.RootElement;
        public RadElementTree ElementTree => tree;
        public RadElement GetChildAt(int index) => tree.RootElement.GetChildAt(index);
        public string ThemeName { get; set; }
        public RadDateTimePickerElement DateTimePickerElement => (RadDateTimePickerElement)tree.MainElement;
        public Size CalendarSize { get; set; }
        public bool ReadOnly { get; set; }
        public DateTime NullDate { get; set; } = DateTime.MinValue;

        /// <summary>Raised as the calendar drops down.</summary>
        public event CancelEventHandler Opening;

        public string NullText
        {
            get => nullText;
            set { nullText = value ?? string.Empty; Show(); }
        }

        public new DateTimePickerFormat Format
        {
            get => format;
            set { format = value; Show(); }
        }

        public new string CustomFormat
        {
            get => customFormat;
            set { customFormat = value; Show(); }
        }

        public new DateTime Value
        {
            get => isNull ? NullDate : base.Value;
            set
            {
                if (value <= NullDate || value < MinDate) { SetToNullValue(); return; }
                bool changed = isNull;
                isNull = false;
                base.Value = value > MaxDate ? MaxDate : value;
                Show();
                if (changed) OnValueChanged(EventArgs.Empty);
            }
        }

        public DateTime? NullableValue
        {
            get => isNull ? (DateTime?)null : base.Value;
            set { if (value.HasValue) Value = value.Value; else SetToNullValue(); }
        }

        public override string Text
        {
            // Telerik's text is the formatted date also while the picker has no window (Mono's is empty then).
            get => isNull ? nullText : IsHandleCreated ? base.Text : base.Value.ToString(base.CustomFormat);
            // Mono's picker takes only text in its own format: a date in any other form sets Value.
            set { if (DateTime.TryParse(value, out var date)) Value = date; else base.Text = value; }
        }

        public void SetToNullValue()
        {
            if (isNull) return;
            isNull = true;
            Show();
            OnValueChanged(EventArgs.Empty);
        }

        private void Show()
        {
            showing = true;
            try
            {
                // Always a custom format: Mono's picker makes its window anew on a new Format, which
                // loses the focus, and doesn't redraw on a new CustomFormat.
                var dates = System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat;
                base.CustomFormat = isNull ? "'" + (nullText.Length == 0 ? " " : nullText.Replace("'", "")) + "'"
                    : format == DateTimePickerFormat.Long ? dates.LongDatePattern
                    : format == DateTimePickerFormat.Short ? dates.ShortDatePattern
                    : format == DateTimePickerFormat.Time ? dates.LongTimePattern : customFormat;
                base.Format = DateTimePickerFormat.Custom;
                Invalidate();
            }
            finally { showing = false; }
        }

        protected override void OnValueChanged(EventArgs e)
        {
            if (showing) return;
            base.OnValueChanged(e);
        }

        protected override void OnCloseUp(EventArgs e)
        {
            if (isNull) { isNull = false; Show(); OnValueChanged(e); }
            base.OnCloseUp(e);
        }

        protected override void OnDropDown(EventArgs e)
        {
            Opening?.Invoke(this, new CancelEventArgs());
            DateTimePickerElement.Calendar.FocusedDate = base.Value;
            base.OnDropDown(e);
        }

        /// <summary>A click on the up-down buttons of an empty picker fills it, as a key does.</summary>
        protected override void OnMouseDown(MouseEventArgs e)
        {
            if (isNull && ShowUpDown && !ReadOnly && e.X >= ClientSize.Width - SystemInformation.VerticalScrollBarWidth)
            {
                isNull = false;
                Show();
                OnValueChanged(e);
            }
            base.OnMouseDown(e);
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            if (ReadOnly) { e.Handled = true; e.SuppressKeyPress = true; return; }
            if (isNull && e.KeyCode != Keys.Tab) { isNull = false; Show(); }
            base.OnKeyDown(e);
        }

        public void BeginInit() { }
        public void EndInit() { }
    }

    public class RadDateTimePickerElement : LightVisualElement
    {
        protected override void CreateChildElements() => Children.Add(new RadDateTimePickerCalendar());

        public RadDateTimePickerCalendar Calendar => (RadDateTimePickerCalendar)Children[0];
    }

    public class RadDateTimePickerCalendar : LightVisualElement
    {
        public DateTime FocusedDate { get; set; } = DateTime.Today;
    }
}
