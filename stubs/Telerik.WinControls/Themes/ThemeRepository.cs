// Stands in for Telerik UI for WinForms: the themes registered and loaded in this process.
using System;
using System.Collections.Generic;

namespace Telerik.WinControls
{
    public static class ThemeRepository
    {
        private static readonly Dictionary<string, RadThemeComponentBase> registered = new Dictionary<string, RadThemeComponentBase>(StringComparer.OrdinalIgnoreCase);
        private static readonly Dictionary<string, Theme> loaded = new Dictionary<string, Theme>(StringComparer.OrdinalIgnoreCase);

        public static void RegisterTheme(RadThemeComponentBase theme)
        {
            lock (registered) registered[theme.ThemeName] = theme;
        }

        internal static void Add(string name, byte[] package)
        {
            lock (loaded) loaded[name] = new Theme(name, package);
        }

        public static Theme FindTheme(string name)
        {
            lock (loaded) return loaded.TryGetValue(name ?? string.Empty, out var t) ? t : null;
        }
    }
}
