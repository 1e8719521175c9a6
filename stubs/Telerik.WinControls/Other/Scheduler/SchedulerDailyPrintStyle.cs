// Stands in for Telerik UI for WinForms: the scheduler's daily print style. One page per day from
// DateStartRange to DateEndRange (both days included): the date as the page heading, the all-day
// appointments in bands of AllDayAppointmentHeight (at most MaxAllDayAreaHeight), then the hours
// from TimeStartRange to TimeEndRange with the other appointments placed at their times, side by
// side where they overlap. Each appointment shows its print element's Text.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;
using System.Linq;

namespace Telerik.WinControls.UI
{
    public class SchedulerDailyPrintStyle
    {
        public DateTime DateStartRange { get; set; } = DateTime.Today;
        public DateTime DateEndRange { get; set; } = DateTime.Today;
        public TimeSpan TimeStartRange { get; set; } = TimeSpan.FromHours(8);
        public TimeSpan TimeEndRange { get; set; } = TimeSpan.FromHours(18);
        public Font AppointmentFont { get; set; } = new Font("Segoe UI", 8f);
        public Font DateHeadingFont { get; set; } = new Font("Segoe UI", 10f, FontStyle.Bold);
        public Font PageHeadingFont { get; set; } = new Font("Segoe UI", 18f, FontStyle.Bold);
        public int AllDayAppointmentHeight { get; set; } = 20;
        public int MaxAllDayAreaHeight { get; set; } = 200;
        /// <summary>
        /// ShowTimezone is only stored and never read by DrawPage, so setting it changes nothing on
        /// the printed page. In Telerik this setting controls whether the time zone is shown beside
        /// the printed hours.
        /// </summary>
        public bool ShowTimezone { get; set; }
        public int HoursColumnWidth { get; set; } = 50;

        internal List<DateTime> Days()
        {
            var days = new List<DateTime>();
            for (var d = DateStartRange.Date; d <= DateEndRange.Date || days.Count == 0; d = d.AddDays(1)) days.Add(d);
            return days;
        }

        internal void DrawPage(Graphics g, Rectangle bounds, DateTime day, IList<AppointmentElement> elements, CultureInfo culture)
        {
            float y = bounds.Top;
            g.DrawString(day.ToString("D", culture), PageHeadingFont, Brushes.Black, bounds.Left, y);
            y += PageHeadingFont.GetHeight(g) + 4;
            g.DrawString(day.ToString("dddd", culture), DateHeadingFont, Brushes.Black, bounds.Left + HoursColumnWidth, y);
            y += DateHeadingFont.GetHeight(g) + 4;

            var allDay = elements.Where(el => el.Appointment.AllDay).ToList();
            float areaBottom = y + Math.Min(allDay.Count * AllDayAppointmentHeight, MaxAllDayAreaHeight);
            foreach (var element in allDay)
            {
                if (y + AllDayAppointmentHeight > areaBottom) break;
                Box(g, new RectangleF(bounds.Left + HoursColumnWidth, y, bounds.Width - HoursColumnWidth, AllDayAppointmentHeight - 2), element.Text);
                y += AllDayAppointmentHeight;
            }
            y = areaBottom + 4;

            var dayStart = day.Date + TimeStartRange;
            var dayEnd = day.Date + (TimeEndRange > TimeStartRange ? TimeEndRange : TimeStartRange + TimeSpan.FromHours(1));
            int hours = (int)Math.Ceiling((dayEnd - dayStart).TotalHours);
            float hourHeight = Math.Max(1f, (bounds.Bottom - y) / hours);
            for (int h = 0; h < hours; h++)
            {
                float top = y + h * hourHeight;
                g.DrawLine(Pens.Gray, bounds.Left, top, bounds.Right, top);
                g.DrawString(dayStart.AddHours(h).ToString("t", culture), AppointmentFont, Brushes.Black, bounds.Left, top + 1);
            }
            g.DrawLine(Pens.Gray, bounds.Left + HoursColumnWidth, y, bounds.Left + HoursColumnWidth, y + hours * hourHeight);

            // Lanes: each timed appointment takes the first lane free at its start.
            var timed = elements.Where(el => !el.Appointment.AllDay && el.Appointment.End > dayStart && el.Appointment.Start < dayEnd)
                .OrderBy(el => el.Appointment.Start).ToList();
            var laneEnds = new List<DateTime>();
            var lanes = new Dictionary<AppointmentElement, int>();
            foreach (var element in timed)
            {
                int lane = laneEnds.FindIndex(end => end <= element.Appointment.Start);
                if (lane < 0) { lane = laneEnds.Count; laneEnds.Add(element.Appointment.End); }
                else laneEnds[lane] = element.Appointment.End;
                lanes[element] = lane;
            }
            float laneWidth = (bounds.Width - HoursColumnWidth) / (float)Math.Max(1, laneEnds.Count);
            foreach (var element in timed)
            {
                var start = element.Appointment.Start < dayStart ? dayStart : element.Appointment.Start;
                var end = element.Appointment.End > dayEnd ? dayEnd : element.Appointment.End;
                float top = y + (float)(start - dayStart).TotalHours * hourHeight;
                float height = Math.Max(AppointmentFont.GetHeight(g), (float)(end - start).TotalHours * hourHeight);
                Box(g, new RectangleF(bounds.Left + HoursColumnWidth + lanes[element] * laneWidth, top, laneWidth - 2, height), element.Text);
            }
        }

        private void Box(Graphics g, RectangleF r, string text)
        {
            g.FillRectangle(Brushes.White, r);
            g.DrawRectangle(Pens.Black, r.X, r.Y, r.Width, r.Height);
            g.DrawString(text ?? string.Empty, AppointmentFont, Brushes.Black, RectangleF.Inflate(r, -2, -1));
        }
    }
}
