// Stands in for Telerik UI for WinForms: the base of elements, with a store of local property values.
using System;
using System.Collections.Generic;
using System.ComponentModel;

namespace Telerik.WinControls
{
    /// <summary>
    /// Holds the local values of its RadProperty fields: a value read back is the local one, or else
    /// the property's default (see GetDefaultValue). ResetValue drops the local value.
    /// </summary>
    public class RadObject : INotifyPropertyChanged, IDisposable
    {
        private readonly Dictionary<RadProperty, object> localValues = new Dictionary<RadProperty, object>();

        public event PropertyChangedEventHandler PropertyChanged;

        public Type RadObjectType => GetType();

        public bool IsDisposed { get; private set; }

        public object GetValue(RadProperty property)
        {
            return localValues.TryGetValue(property, out var value) ? value : GetDefaultValue(property);
        }

        public void SetValue(RadProperty property, object value)
        {
            if (localValues.TryGetValue(property, out var old) && Equals(old, value))
                return;
            localValues[property] = value;
            OnPropertyChanged(property.Name);
        }

        public bool HasLocalValue(RadProperty property) => localValues.ContainsKey(property);

        public void ResetValue(RadProperty property) => ResetValue(property, ValueResetFlags.Local);

        public void ResetValue(RadProperty property, ValueResetFlags flags)
        {
            if (localValues.Remove(property))
                OnPropertyChanged(property.Name);
        }

        /// <summary>The value of a property that has no local value; derived types pass on inherited ones.</summary>
        protected virtual object GetDefaultValue(RadProperty property) => property.DefaultValue;

        protected T Get<T>(RadProperty property) => (T)GetValue(property);

        protected virtual void OnPropertyChanged(string propertyName)
        {
            PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(propertyName));
        }

        public void Dispose()
        {
            if (IsDisposed) return;
            DisposeManagedResources();
            IsDisposed = true;
        }

        protected virtual void DisposeManagedResources() { }
    }
}
