// Stands in for Telerik UI for WinForms: the element that shows one appointment in the scheduler,
// and the provider that makes it. Its Text is the title format filled with the appointment:
// {0} start, {1} end, {2} summary, {3} description, {4} location, {5} start time, {6} end time,
// {7} nothing, {8} a line break. Markup in the title (<b>, <br />) is shown as plain lines.
using System;
using System.Drawing;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using Telerik.WinControls.Paint;

namespace Telerik.WinControls.UI
{
    public class AppointmentElement : LightVisualElement
    {
        private string titleFormat;

        public AppointmentElement(RadScheduler scheduler, SchedulerView view, IEvent appointment)
        {
            Scheduler = scheduler;
            View = view;
            Appointment = appointment;
            titleFormat = scheduler?.AppointmentTitleFormat;
        }

        public RadScheduler Scheduler { get; }
        public SchedulerView View { get; }
        public IEvent Appointment { get; }

        public string TitleFormat
        {
            get => titleFormat;
            set { titleFormat = value; Synchronize(); }
        }

        /// <summary>Fills Text from the title format and the appointment's current values.</summary>
        public virtual void Synchronize()
        {
            if (Appointment == null) return;
            var a = Appointment;
            var format = string.IsNullOrEmpty(titleFormat) ? "{2}" : titleFormat;
            try
            {
                Text = string.Format(format, a.Start, a.End, a.Summary, a.Description, a.Location,
                    a.Start.ToShortTimeString(), a.End.ToShortTimeString(), string.Empty, Environment.NewLine);
            }
            catch (FormatException)
            {
                Text = format;
            }
        }

        public virtual void DrawEventText(IGraphics graphics)
        {
            if (graphics.UnderlayGraphics is Graphics g)
                TextRenderer.DrawText(g, PlainText(Text), Font, Rectangle.Inflate(Bounds, -2, -1), ForeColor,
                    TextFormatFlags.WordBreak | TextFormatFlags.NoPrefix | TextFormatFlags.EndEllipsis);
        }

        /// <summary>The text of a title with its markup dropped and each &lt;br&gt; a new line.</summary>
        internal static string PlainText(string markup)
        {
            var text = Regex.Replace(markup ?? string.Empty, @"<br\s*/?>", "\n", RegexOptions.IgnoreCase);
            text = Regex.Replace(text, "<[^>]*>", string.Empty);
            return text.Replace("&nbsp;", " ").Replace("&lt;", "<").Replace("&gt;", ">").Replace("&amp;", "&");
        }
    }

    public class SchedulerElementProvider
    {
        public SchedulerElementProvider(RadScheduler scheduler) { Scheduler = scheduler; }

        public RadScheduler Scheduler { get; }

        /// <summary>Makes the element of type T for the context (for an AppointmentElement, the appointment).</summary>
        protected internal virtual T CreateElement<T>(SchedulerView view, object context) where T : class
        {
            if (typeof(T) == typeof(AppointmentElement))
                return new AppointmentElement(Scheduler, view, (IEvent)context) as T;
            return null;
        }
    }

    /// <summary>Hands a Graphics to element drawing overrides.</summary>
    internal sealed class GdiGraphics : IGraphics
    {
        public GdiGraphics(Graphics graphics) { UnderlayGraphics = graphics; }

        public object UnderlayGraphics { get; }
    }
}
