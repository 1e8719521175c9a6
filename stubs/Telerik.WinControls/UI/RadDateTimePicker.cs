// Stands in for Telerik UI for WinForms: RadDateTimePicker is a real DateTimePicker that can also
// hold no date. SetToNullValue (or a date at or below NullDate) empties it: it then shows NullText
// and Value reads NullDate, NullableValue Nothing. A day picked in the calendar, a key (a typed
// digit goes into the first part) or the up-down buttons fill it again.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Reflection;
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
        // Mono's picker (the WinForms underneath) keeps its calendar and its parts to itself.
        private static readonly FieldInfo monoCalendar = typeof(DateTimePicker).GetField("month_calendar", BindingFlags.Instance | BindingFlags.NonPublic);
        private static readonly MethodInfo monoSelectedPart = typeof(DateTimePicker).GetMethod("GetSelectedPartIndex", BindingFlags.Instance | BindingFlags.NonPublic);
        private static readonly MethodInfo monoSelectNextPart = typeof(DateTimePicker).GetMethod("SelectNextPart", BindingFlags.Instance | BindingFlags.NonPublic);

        public RadDateTimePicker()
        {
            tree = new RadElementTree(this, new RadDateTimePickerElement());
            // Mono's picker raises no CloseUp: a day picked in its calendar fills an empty picker here.
            if (monoCalendar?.GetValue(this) is MonthCalendar calendar)
                calendar.DateSelected += (s, e) => { if (isNull) Fill(); };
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
            if (isNull) Fill();
            base.OnCloseUp(e);
        }

        private void Fill()
        {
            isNull = false;
            Show();
            OnValueChanged(EventArgs.Empty);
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
            if (isNull && ShowUpDown && !ReadOnly && e.X >= ClientSize.Width - SystemInformation.VerticalScrollBarWidth) Fill();
            base.OnMouseDown(e);
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            if (ReadOnly) { e.Handled = true; e.SuppressKeyPress = true; return; }
            if (isNull && e.KeyCode != Keys.Tab) Fill();
            base.OnKeyDown(e);
        }

        /// <summary>
        /// A typed key goes into the selected part. Mono's picker has none selected until one is clicked
        /// (a new format, as an empty picker filling, leaves none): then the first part takes it, as in
        /// the real picker, which always has a part selected.
        /// </summary>
        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            if (monoSelectedPart != null && (int)monoSelectedPart.Invoke(this, null) < 0) monoSelectNextPart?.Invoke(this, null);
            base.OnKeyPress(e);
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
