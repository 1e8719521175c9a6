// Stands in for Telerik UI for WinForms: RadScheduler, drawn plainly. The active view (day, week
// or month) is a grid of days; each day lists its appointments, each shown through the element
// that ElementProvider makes for it (AppointmentFormatting is raised for it). A click selects days
// (SelectionBehavior), a double click raises AppointmentEditDialogShowing for the appointment
// under the mouse, or for a new all-day appointment from AppointmentFactory on an empty part of a
// day; so do New Appointment and Edit Appointment of the right-click menu (a RadContextMenu that
// ContextMenuOpening can change). There is no built-in edit dialog: the caller's handler edits. Appointments hold
// the bound ones (DataSource, a SchedulerBindingDataSource; each assignment reads it again) and
// any added. PrintPreview prints PrintStyle's days through a RadPrintDocument.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Printing;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    public class RadScheduler : RadControl, IPrintable
    {
        private SchedulerView activeView;
        private object dataSource;
        private string titleFormat;
        private CultureInfo culture = CultureInfo.CurrentCulture;
        private bool dirty = true, binding, selecting;
        private DateTime anchor;
        private readonly List<KeyValuePair<Rectangle, DateTime>> cells = new List<KeyValuePair<Rectangle, DateTime>>();
        private readonly List<AppointmentElement> shown = new List<AppointmentElement>();
        private List<DateTime> printDays;

        public RadScheduler()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.UserPaint | ControlStyles.Selectable, true);
            BackColor = SystemColors.Window;
            Appointments = new SchedulerAppointmentCollection(this);
            ElementProvider = new SchedulerElementProvider(this);
            activeView = CreateView(SchedulerViewType.Day, DateTime.Today);
        }

        public SchedulerAppointmentCollection Appointments { get; }
        public IAppointmentFactory AppointmentFactory { get; set; }
        public SchedulerElementProvider ElementProvider { get; set; }
        public SchedulerSelectionBehavior SelectionBehavior { get; } = new SchedulerSelectionBehavior();
        public SchedulerDailyPrintStyle PrintStyle { get; set; } = new SchedulerDailyPrintStyle();
        /// <summary>
        /// Only AutoSizeAppointments in this group is read. AllowCopyPaste,
        /// AllowAppointmentCreateInline, AllowAppointmentMove, AllowAppointmentResize,
        /// AllowToolTips and ShowAllDayAppointmentStatus are only stored, so this stub never lets
        /// the user paste, type in, drag or resize appointments and never shows tooltips. In
        /// Telerik these settings turn those actions on.
        /// </summary>
        public CopyPasteMode AllowCopyPaste { get; set; }
        public bool AllowAppointmentCreateInline { get; set; }
        public bool AllowAppointmentMove { get; set; }
        public bool AllowAppointmentResize { get; set; }
        public bool AllowToolTips { get; set; }
        public bool AutoSizeAppointments { get; set; }
        public bool ShowAllDayAppointmentStatus { get; set; }

        public event EventHandler<SchedulerViewChangedEventArgs> ActiveViewChanged;
        public event EventHandler<AppointmentEditDialogShowingEventArgs> AppointmentEditDialogShowing;
        public event EventHandler<SchedulerAppointmentEventArgs> AppointmentFormatting;
        public event EventHandler<PrintAppointmentEventArgs> AppointmentPrintElementFormatting;
        public event EventHandler<SchedulerContextMenuOpeningEventArgs> ContextMenuOpening;

        /// <summary>Raised when the shown days change (navigator).</summary>
        internal event EventHandler ShownDaysChanged;

        public CultureInfo Culture
        {
            get => culture;
            set { culture = value ?? CultureInfo.CurrentCulture; activeView.FirstDayOfWeek = culture.DateTimeFormat.FirstDayOfWeek; Changed(); }
        }

        public string AppointmentTitleFormat
        {
            get => titleFormat;
            set { titleFormat = value; Changed(); }
        }

        /// <summary>Setting it (again) reads the appointments of the binding source afresh.</summary>
        public object DataSource
        {
            get => dataSource;
            set
            {
                dataSource = value;
                binding = true;
                try
                {
                    Appointments.Clear();
                    if (value is SchedulerBindingDataSource source)
                        foreach (var appointment in source.EventProvider.ReadAppointments(AppointmentFactory))
                            Appointments.Add(appointment);
                }
                finally { binding = false; }
                Changed();
            }
        }

        public SchedulerView ActiveView => activeView;

        public SchedulerViewType ActiveViewType
        {
            get => activeView.ViewType;
            set
            {
                if (value == activeView.ViewType) return;
                var old = activeView;
                activeView = CreateView(value, old.StartDate);
                ActiveViewChanged?.Invoke(this, new SchedulerViewChangedEventArgs(old, activeView));
                Changed();
            }
        }

        /// <summary>The date the active view starts from; the navigator moves it.</summary>
        internal DateTime CurrentDate
        {
            get => activeView.StartDate;
            set { activeView.StartDate = value.Date; Changed(); }
        }

        internal IList<DateTime> ShownDays => Enumerable.Range(0, activeView.ShownDays).Select(i => activeView.FirstDay.AddDays(i)).ToList();

        public override void Refresh()
        {
            dirty = true;
            base.Refresh();
        }

        internal void Changed()
        {
            if (binding) return;
            dirty = true;
            Invalidate();
            ShownDaysChanged?.Invoke(this, EventArgs.Empty);
        }

        public void PrintPreview()
        {
            using (var document = new RadPrintDocument { AssociatedObject = this })
            using (var dialog = new RadPrintPreviewDialog(document))
                dialog.ShowDialog(FindForm());
        }

        private SchedulerView CreateView(SchedulerViewType type, DateTime date)
        {
            SchedulerView view = type == SchedulerViewType.Month ? new SchedulerMonthView()
                : type == SchedulerViewType.Week ? (SchedulerView)new SchedulerWeekView() : new SchedulerDayView();
            view.StartDate = date;
            view.FirstDayOfWeek = culture.DateTimeFormat.FirstDayOfWeek;
            return view;
        }

        /// <summary>The appointments that show on a day: from the start's day to the end's (an end at midnight ends the day before).</summary>
        internal IEnumerable<IEvent> AppointmentsOn(DateTime day)
        {
            return Appointments.Where(a =>
            {
                var last = a.End <= a.Start ? a.Start.Date : a.End.TimeOfDay == TimeSpan.Zero ? a.End.Date.AddDays(-1) : a.End.Date;
                return a.Start.Date <= day && day <= last;
            }).OrderBy(a => a.Start);
        }

        /// <summary>A formatted element for the appointment, as the provider makes it.</summary>
        private AppointmentElement CreateElement(IEvent appointment)
        {
            var element = ElementProvider?.CreateElement<AppointmentElement>(activeView, appointment)
                ?? new AppointmentElement(this, activeView, appointment);
            element.Synchronize();
            AppointmentFormatting?.Invoke(this, new SchedulerAppointmentEventArgs(appointment, element));
            return element;
        }

        private int HeaderHeight => Font.Height + 6;

        private void PlaceAppointments()
        {
            cells.Clear();
            shown.Clear();
            var days = ShownDays;
            int columns = activeView.Columns, rows = (days.Count + columns - 1) / columns;
            var area = new Rectangle(0, HeaderHeight, ClientSize.Width, Math.Max(0, ClientSize.Height - HeaderHeight));
            var elements = Appointments.ToDictionary(a => a, CreateElement);
            for (int i = 0; i < days.Count; i++)
            {
                // Every view, the day view included, is laid out as whole-day cells with
                // appointments stacked in start order. Telerik's day and week views have hour rows
                // instead, so here an appointment's height never reflects its length.
                var cell = Rectangle.FromLTRB(area.Left + area.Width * (i % columns) / columns, area.Top + area.Height * (i / columns) / rows,
                    area.Left + area.Width * (i % columns + 1) / columns, area.Top + area.Height * (i / columns + 1) / rows);
                cells.Add(new KeyValuePair<Rectangle, DateTime>(cell, days[i]));
                int y = cell.Top + Font.Height + 2;
                foreach (var appointment in AppointmentsOn(days[i]))
                {
                    if (y >= cell.Bottom) break;
                    var element = elements[appointment];
                    int width = cell.Width - 4;
                    int height = AutoSizeAppointments
                        ? TextRenderer.MeasureText(AppointmentElement.PlainText(element.Text), Font, new Size(width - 4, 0), TextFormatFlags.WordBreak).Height + 2
                        : Font.Height + 2;
                    var bounds = new Rectangle(cell.Left + 2, y, width, Math.Min(height, cell.Bottom - y));
                    if (shown.Contains(element)) element = CreateElement(appointment);
                    element.Bounds = bounds;
                    shown.Add(element);
                    y += height + 2;
                }
            }
            dirty = false;
        }

        protected override void OnSizeChanged(EventArgs e)
        {
            base.OnSizeChanged(e);
            dirty = true;
            Invalidate();
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (dirty) PlaceAppointments();
            var g = e.Graphics;
            var grid = SystemPens.ControlDark;
            var monthView = activeView.ViewType == SchedulerViewType.Month;
            for (int c = 0; c < activeView.Columns && c < cells.Count; c++)
            {
                var r = new Rectangle(cells[c].Key.Left, 0, cells[c].Key.Width, HeaderHeight);
                var title = monthView ? culture.DateTimeFormat.GetDayName(cells[c].Value.DayOfWeek) : cells[c].Value.ToString("ddd d", culture);
                TextRenderer.DrawText(g, title, Font, r, ForeColor, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
            }
            var from = SelectionBehavior.SelectionStartDate;
            var to = SelectionBehavior.SelectionEndDate;
            foreach (var cell in cells)
            {
                if (from != default(DateTime) && cell.Value >= from.Date && cell.Value <= to.Date)
                    g.FillRectangle(SystemBrushes.Info, cell.Key);
                g.DrawRectangle(grid, cell.Key);
                var dim = monthView && cell.Value.Month != activeView.StartDate.Month;
                TextRenderer.DrawText(g, cell.Value.Day.ToString(culture), Font, new Point(cell.Key.Left + 2, cell.Key.Top + 1), dim ? SystemColors.GrayText : ForeColor);
            }
            foreach (var element in shown)
            {
                g.FillRectangle(Brushes.AliceBlue, element.Bounds);
                g.DrawRectangle(Pens.SteelBlue, element.Bounds);
                if (!element.HasLocalValue(VisualElement.FontProperty)) element.Font = Font;
                element.DrawEventText(new GdiGraphics(g));
            }
        }

        private AppointmentElement ElementAt(Point p) => shown.LastOrDefault(el => el.Bounds.Contains(p));

        private DateTime? DayAt(Point p)
        {
            foreach (var cell in cells)
                if (cell.Key.Contains(p)) return cell.Value;
            return null;
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            Focus();
            var day = DayAt(e.Location);
            if (e.Button != MouseButtons.Left || day == null) return;
            if ((ModifierKeys & Keys.Shift) == 0 || SelectionBehavior.SelectionStartDate == default(DateTime)) anchor = day.Value;
            Select(anchor, day.Value);
            selecting = true;
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            var day = DayAt(e.Location);
            if (selecting && day != null) Select(anchor, day.Value);
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            selecting = false;
            if (e.Button == MouseButtons.Right) ShowContextMenu(e.Location);
        }

        private void ShowContextMenu(Point p)
        {
            var element = ElementAt(p);
            var day = DayAt(p);
            // This menu has only New Appointment and, over an appointment, Edit Appointment.
            // Telerik's default scheduler menu offers further items.
            var menu = new RadContextMenu();
            var create = new RadMenuItem("New Appointment");
            create.Click += (s, e) => { if (day != null) NewAppointment(day.Value); };
            menu.Items.Add(create);
            if (element != null)
            {
                var edit = new RadMenuItem("Edit Appointment");
                edit.Click += (s, e) => ShowAppointmentEditDialog(element.Appointment);
                menu.Items.Add(edit);
            }
            var args = new SchedulerContextMenuOpeningEventArgs(menu);
            ContextMenuOpening?.Invoke(this, args);
            if (!args.Cancel) menu.Show(this, p.X, p.Y);
        }

        /// <summary>
        /// Selection here covers whole days, and the dates passed in are the cells' midnight dates.
        /// In Telerik's day and week views, the selection is made of time slots that carry their
        /// times.
        /// </summary>
        private void Select(DateTime a, DateTime b)
        {
            SelectionBehavior.SelectionStartDate = a < b ? a : b;
            SelectionBehavior.SelectionEndDate = a < b ? b : a;
            Invalidate();
        }

        protected override void OnMouseDoubleClick(MouseEventArgs e)
        {
            base.OnMouseDoubleClick(e);
            var element = ElementAt(e.Location);
            if (element != null)
            {
                ShowAppointmentEditDialog(element.Appointment);
                return;
            }
            var day = DayAt(e.Location);
            if (day != null) NewAppointment(day.Value);
        }

        private void NewAppointment(DateTime day)
        {
            var appointment = AppointmentFactory?.CreateNewAppointment() ?? new Appointment();
            appointment.Start = day;
            appointment.End = day.AddDays(1);
            appointment.AllDay = true;
            ShowAppointmentEditDialog(appointment);
        }

        /// <summary>Raises AppointmentEditDialogShowing; the stand-in has no dialog of its own to show after it.</summary>
        private void ShowAppointmentEditDialog(IEvent appointment)
        {
            AppointmentEditDialogShowing?.Invoke(this, new AppointmentEditDialogShowingEventArgs(appointment));
        }

        int IPrintable.BeginPrint(RadPrintDocument sender, PrintEventArgs args)
        {
            printDays = PrintStyle.Days();
            return printDays.Count;
        }

        bool IPrintable.PrintPage(int pageNumber, RadPrintDocument sender, PrintPageEventArgs args)
        {
            var day = printDays[pageNumber - 1];
            var elements = AppointmentsOn(day).Select(a =>
            {
                var element = new AppointmentElement(this, activeView, a);
                element.Synchronize();
                element.Text = AppointmentElement.PlainText(element.Text);
                AppointmentPrintElementFormatting?.Invoke(this, new PrintAppointmentEventArgs(element));
                return element;
            }).ToList();
            PrintStyle.DrawPage(args.Graphics, args.MarginBounds, day, elements, culture);
            return pageNumber < printDays.Count;
        }

        void IPrintable.EndPrint(RadPrintDocument sender, PrintEventArgs args) { }
    }
}
