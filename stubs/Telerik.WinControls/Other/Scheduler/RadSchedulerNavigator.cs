// Stands in for Telerik UI for WinForms: the scheduler navigator, real buttons on a strip: back,
// today, forward, the shown dates (in DateFormat), and Day / Week / Month for the scheduler's view.
// Back and forward move by NavigationStep days, weeks or months where a step is set, else by the
// view's length. Controls the caller adds sit on the strip beside them.
using System;
using System.Linq;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    public class RadSchedulerNavigator : RadControl
    {
        private RadScheduler scheduler;
        private string dateFormat = "d";
        private readonly Label dates = new Label { AutoSize = true, Location = new System.Drawing.Point(170, 10) };

        public RadSchedulerNavigator()
        {
            AddButton("<", 5, () => Move(-1));
            AddButton("Today", 45, () => { if (scheduler != null) scheduler.CurrentDate = DateTime.Today; });
            AddButton(">", 125, () => Move(1));
            Controls.Add(dates);
            // Only Day, Week and Month are offered here. Telerik's navigator also has a Timeline
            // view button and a Show Weekend check box.
            AddButton("Day", 470, () => SetView(SchedulerViewType.Day));
            AddButton("Week", 550, () => SetView(SchedulerViewType.Week));
            AddButton("Month", 630, () => SetView(SchedulerViewType.Month));
        }

        public RadScheduler AssociatedScheduler
        {
            get => scheduler;
            set
            {
                if (scheduler != null) scheduler.ShownDaysChanged -= OnShownDaysChanged;
                scheduler = value;
                if (scheduler != null) scheduler.ShownDaysChanged += OnShownDaysChanged;
                ShowDates();
            }
        }

        public string DateFormat
        {
            get => dateFormat;
            set { dateFormat = value; ShowDates(); }
        }
        public int NavigationStep { get; set; }
        public NavigationStepTypes NavigationStepType { get; set; }

        private void AddButton(string text, int left, Action click)
        {
            var button = new Button { Text = text, Location = new System.Drawing.Point(left, 5), Width = text.Length > 1 ? 75 : 35 };
            button.Click += (s, e) => click();
            Controls.Add(button);
        }

        private void Move(int direction)
        {
            if (scheduler == null) return;
            var date = scheduler.CurrentDate;
            if (NavigationStep > 0)
                date = NavigationStepType == NavigationStepTypes.Months ? date.AddMonths(direction * NavigationStep)
                    : date.AddDays(direction * NavigationStep * (NavigationStepType == NavigationStepTypes.Weeks ? 7 : 1));
            else if (scheduler.ActiveView is SchedulerMonthView)
                date = date.AddMonths(direction);
            else
                date = date.AddDays(direction * scheduler.ActiveView.ShownDays);
            scheduler.CurrentDate = date;
        }

        private void SetView(SchedulerViewType type)
        {
            if (scheduler != null) scheduler.ActiveViewType = type;
        }

        private void OnShownDaysChanged(object sender, EventArgs e) => ShowDates();

        private void ShowDates()
        {
            if (scheduler == null) return;
            var days = scheduler.ShownDays;
            dates.Text = scheduler.ActiveView is SchedulerMonthView
                ? scheduler.CurrentDate.ToString("MMMM yyyy", scheduler.Culture)
                : days.First().ToString(DateFormat, scheduler.Culture) + (days.Count > 1 ? " - " + days.Last().ToString(DateFormat, scheduler.Culture) : string.Empty);
        }
    }
}
