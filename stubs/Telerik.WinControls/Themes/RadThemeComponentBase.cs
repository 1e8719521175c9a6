// Stands in for Telerik UI for WinForms: a theme component. Load reads the theme's package from a
// manifest resource (LoadResource) and keeps it in ThemeRepository under the theme's name.
using System;
using System.ComponentModel;
using System.IO;
using System.Reflection;

namespace Telerik.WinControls
{
    public abstract class RadThemeComponentBase : Component
    {
        public abstract string ThemeName { get; }

        public bool IsDesignMode => DesignMode;

        public abstract void Load();

        /// <summary>Loads the theme package held as the named manifest resource of the assembly.</summary>
        protected void LoadResource(Assembly resourceAssembly, string resourcePath)
        {
            using (var stream = resourceAssembly.GetManifestResourceStream(resourcePath))
            {
                if (stream == null)
                    throw new ArgumentException("No theme resource " + resourcePath + " in " + resourceAssembly.GetName().Name, nameof(resourcePath));
                var package = new MemoryStream();
                stream.CopyTo(package);
                ThemeRepository.Add(ThemeName, package.ToArray());
            }
        }
    }

    /// <summary>A loaded theme: its name and the bytes of its package.</summary>
    public class Theme
    {
        public Theme(string name, byte[] package) { Name = name; Package = package; }
        public string Name { get; }
        public byte[] Package { get; }
    }
}
