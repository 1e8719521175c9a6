// Stands in for Telerik UI for WinForms: the application's theme name. The stand-in draws every
// theme alike; the name is kept for the code that reads it back.
namespace Telerik.WinControls
{
    public static class ThemeResolutionService
    {
        public static string ApplicationThemeName { get; set; }
    }
}
