// Stands in for Telerik UI for WinForms: the scheduler's appointments and how bound data becomes
// appointments. A SchedulerBindingDataSource reads each item of its provider's DataSource into an
// appointment made by the provider's AppointmentFactory, copying the properties that its Mapping
// names; the appointment's DataItem is the item. Changes to an appointment are not written back.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;

namespace Telerik.WinControls.UI
{
    public interface IEvent
    {
        DateTime Start { get; set; }
        DateTime End { get; set; }
        string Summary { get; set; }
        string Description { get; set; }
        string Location { get; set; }
        bool AllDay { get; set; }
        object BackgroundId { get; set; }
        EventId UniqueId { get; set; }
        object DataItem { get; set; }
    }

    public interface IAppointmentFactory
    {
        IEvent CreateNewAppointment();
    }

    /// <summary>The key of an appointment: the bound item's key, or a new Guid for one made here.</summary>
    public class EventId
    {
        public EventId(object keyValue) { KeyValue = keyValue; }

        public object KeyValue { get; }
    }

    public class Appointment : IEvent, INotifyPropertyChanged
    {
        private DateTime start, end;
        private string summary, description, location;
        private bool allDay;
        private object backgroundId;

        public event PropertyChangedEventHandler PropertyChanged;

        public DateTime Start { get => start; set => Set(ref start, value, nameof(Start)); }
        public DateTime End { get => end; set => Set(ref end, value, nameof(End)); }
        public string Summary { get => summary; set => Set(ref summary, value, nameof(Summary)); }
        public string Description { get => description; set => Set(ref description, value, nameof(Description)); }
        public string Location { get => location; set => Set(ref location, value, nameof(Location)); }
        public bool AllDay { get => allDay; set => Set(ref allDay, value, nameof(AllDay)); }
        public object BackgroundId { get => backgroundId; set => Set(ref backgroundId, value, nameof(BackgroundId)); }
        public EventId UniqueId { get; set; } = new EventId(Guid.NewGuid());
        public object DataItem { get; set; }

        private void Set<T>(ref T field, T value, string name)
        {
            if (EqualityComparer<T>.Default.Equals(field, value)) return;
            field = value;
            OnPropertyChanged(name);
        }

        protected virtual void OnPropertyChanged(string propertyName)
        {
            PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(propertyName));
        }
    }

    /// <summary>The names of the data item's properties that fill each appointment field.</summary>
    public class AppointmentMappingInfo
    {
        public string Start { get; set; }
        public string End { get; set; }
        public string Summary { get; set; }
        public string Description { get; set; }
        public string Location { get; set; }
        public string UniqueId { get; set; }
        public string AllDay { get; set; }
        public string BackgroundId { get; set; }
    }

    public class SchedulerBindingDataSource : Component
    {
        public AppointmentBindingProvider EventProvider { get; } = new AppointmentBindingProvider();
    }

    public class AppointmentBindingProvider
    {
        public object DataSource { get; set; }
        public AppointmentMappingInfo Mapping { get; set; }
        public IAppointmentFactory AppointmentFactory { get; set; }

        /// <summary>One appointment per item of DataSource; none while no Mapping is set.</summary>
        internal List<IEvent> ReadAppointments(IAppointmentFactory fallback)
        {
            var result = new List<IEvent>();
            if (Mapping == null || DataSource == null) return result;
            IEnumerable items = DataSource is IListSource source ? source.GetList() : DataSource as IEnumerable;
            if (items == null) return result;
            var factory = AppointmentFactory ?? fallback;
            foreach (var item in items)
            {
                if (item == null) continue;
                var appointment = factory?.CreateNewAppointment() ?? new Appointment();
                var properties = TypeDescriptor.GetProperties(item);
                object Read(string name) => string.IsNullOrEmpty(name) ? null : properties.Find(name, true)?.GetValue(item);
                // Only these eight mapped fields are read, so no appointment here gets the
                // recurrence rule or resources that Telerik's mapping can also fill.
                if (Read(Mapping.Start) is DateTime startValue) appointment.Start = startValue;
                if (Read(Mapping.End) is DateTime endValue) appointment.End = endValue;
                appointment.Summary = Read(Mapping.Summary)?.ToString();
                appointment.Description = Read(Mapping.Description)?.ToString();
                appointment.Location = Read(Mapping.Location)?.ToString();
                var key = Read(Mapping.UniqueId);
                if (key != null) appointment.UniqueId = new EventId(key);
                var allDay = Read(Mapping.AllDay);
                if (allDay != null) appointment.AllDay = Convert.ToBoolean(allDay);
                appointment.BackgroundId = Read(Mapping.BackgroundId);
                appointment.DataItem = item;
                result.Add(appointment);
            }
            return result;
        }
    }

    public class SchedulerAppointmentCollection : System.Collections.ObjectModel.Collection<IEvent>
    {
        private readonly RadScheduler owner;

        internal SchedulerAppointmentCollection(RadScheduler owner) { this.owner = owner; }

        protected override void InsertItem(int index, IEvent item) { base.InsertItem(index, item); owner.Changed(); }
        protected override void SetItem(int index, IEvent item) { base.SetItem(index, item); owner.Changed(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); owner.Changed(); }
        protected override void ClearItems() { base.ClearItems(); owner.Changed(); }
    }

    public class SchedulerSelectionBehavior
    {
        public DateTime SelectionStartDate { get; internal set; }
        public DateTime SelectionEndDate { get; internal set; }
    }

    /// <summary>
    /// Only Day, Week and Month exist in this stub, while Telerik's SchedulerViewType also has
    /// other views, such as WorkWeek and Timeline.
    /// </summary>
    public enum SchedulerViewType { Day, Week, Month }
    public enum NavigationStepTypes { Days, Weeks, Months }

    /// <summary>A view: the days the scheduler shows from its current date.</summary>
    public abstract class SchedulerView
    {
        internal DateTime StartDate { get; set; } = DateTime.Today;

        public abstract SchedulerViewType ViewType { get; }

        internal abstract DateTime FirstDay { get; }
        internal abstract int ShownDays { get; }
        internal virtual int Columns => ShownDays;
        internal virtual DayOfWeek FirstDayOfWeek { get; set; } = DayOfWeek.Sunday;

        internal DateTime WeekStart(DateTime date)
        {
            int back = ((int)date.DayOfWeek - (int)FirstDayOfWeek + 7) % 7;
            return date.Date.AddDays(-back);
        }
    }

    public class SchedulerDayView : SchedulerView
    {
        public int DayCount { get; set; } = 1;
        public override SchedulerViewType ViewType => SchedulerViewType.Day;
        internal override DateTime FirstDay => StartDate.Date;
        internal override int ShownDays => Math.Max(1, DayCount);
    }

    public class SchedulerWeekView : SchedulerView
    {
        public override SchedulerViewType ViewType => SchedulerViewType.Week;
        internal override DateTime FirstDay => WeekStart(StartDate);
        /// <summary>
        /// Always seven days in this stub, while Telerik's week view can hide the weekend days.
        /// </summary>
        internal override int ShownDays => 7;
    }

    public class SchedulerMonthView : SchedulerView
    {
        public override SchedulerViewType ViewType => SchedulerViewType.Month;
        internal override DateTime FirstDay => WeekStart(new DateTime(StartDate.Year, StartDate.Month, 1));
        /// <summary>
        /// Always 42 days, six rows of seven starting from the week that holds the 1st, while
        /// Telerik's month view takes its number of weeks from WeekCount.
        /// </summary>
        internal override int ShownDays => 42;
        internal override int Columns => 7;
    }

    public class SchedulerViewChangedEventArgs : EventArgs
    {
        public SchedulerViewChangedEventArgs(SchedulerView oldView, SchedulerView newView) { OldView = oldView; NewView = newView; }

        public SchedulerView OldView { get; }
        public SchedulerView NewView { get; }
    }

    public class AppointmentEditDialogShowingEventArgs : CancelEventArgs
    {
        public AppointmentEditDialogShowingEventArgs(IEvent appointment) { Appointment = appointment; }

        public IEvent Appointment { get; }
    }

    public class SchedulerContextMenuOpeningEventArgs : CancelEventArgs
    {
        public SchedulerContextMenuOpeningEventArgs(RadContextMenu menu) { Menu = menu; }

        public RadContextMenu Menu { get; }
    }

    public class SchedulerAppointmentEventArgs : EventArgs
    {
        public SchedulerAppointmentEventArgs(IEvent appointment, AppointmentElement element) { Appointment = appointment; AppointmentElement = element; }

        public IEvent Appointment { get; }
        public AppointmentElement AppointmentElement { get; }
    }

    public class PrintAppointmentEventArgs : EventArgs
    {
        public PrintAppointmentEventArgs(AppointmentElement element) { AppointmentElement = element; }

        public AppointmentElement AppointmentElement { get; }
    }
}
