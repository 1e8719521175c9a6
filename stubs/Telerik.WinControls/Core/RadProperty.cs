// Stands in for Telerik UI for WinForms: the keys of the element property store.
using System;

namespace Telerik.WinControls
{
    /// <summary>A named property of RadObject whose local value can be set and reset.</summary>
    public sealed class RadProperty
    {
        private RadProperty(string name, Type propertyType, Type ownerType, object defaultValue)
        {
            Name = name;
            PropertyType = propertyType;
            OwnerType = ownerType;
            DefaultValue = defaultValue;
        }

        public string Name { get; }
        public Type PropertyType { get; }
        public Type OwnerType { get; }
        public object DefaultValue { get; }

        public static RadProperty Register(string name, Type propertyType, Type ownerType, object defaultValue)
        {
            return new RadProperty(name, propertyType, ownerType, defaultValue);
        }

        public override string ToString() => OwnerType.Name + "." + Name;
    }

    /// <summary>Which values ResetValue clears; this stand-in keeps local values only.</summary>
    [Flags]
    public enum ValueResetFlags
    {
        None = 0,
        Animation = 1,
        Local = 2,
        DefaultValueOverride = 4,
        Binding = 8,
        TwoWayBindingLocal = 16,
        Style = 32,
        Inherited = 64,
        All = 127
    }
}
