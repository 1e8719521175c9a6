// Stands in for Telerik UI for WinForms: RadMessageBox shows a WinForms MessageBox.
using System.Windows.Forms;

namespace Telerik.WinControls
{
    public enum RadMessageIcon { None, Info, Question, Exclamation, Error }

    public static class RadMessageBox
    {
        /// <summary>
        /// Stored but never read by this stub, which shows a plain WinForms MessageBox, unlike
        /// Telerik, where ThemeName sets the theme of the message box.
        /// </summary>
        public static string ThemeName { get; set; }

        public static DialogResult Show(string text) => Show(null, text, string.Empty, MessageBoxButtons.OK, RadMessageIcon.None);
        public static DialogResult Show(string text, string caption) => Show(null, text, caption, MessageBoxButtons.OK, RadMessageIcon.None);
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons) => Show(null, text, caption, buttons, RadMessageIcon.None);
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, RadMessageIcon icon) => Show(null, text, caption, buttons, icon);
        public static DialogResult Show(IWin32Window parent, string text) => Show(parent, text, string.Empty, MessageBoxButtons.OK, RadMessageIcon.None);
        public static DialogResult Show(IWin32Window parent, string text, string caption) => Show(parent, text, caption, MessageBoxButtons.OK, RadMessageIcon.None);
        public static DialogResult Show(IWin32Window parent, string text, string caption, MessageBoxButtons buttons) => Show(parent, text, caption, buttons, RadMessageIcon.None);

        public static DialogResult Show(IWin32Window parent, string text, string caption, MessageBoxButtons buttons, RadMessageIcon icon)
        {
            var boxIcon = icon == RadMessageIcon.Info ? MessageBoxIcon.Information
                : icon == RadMessageIcon.Question ? MessageBoxIcon.Question
                : icon == RadMessageIcon.Exclamation ? MessageBoxIcon.Exclamation
                : icon == RadMessageIcon.Error ? MessageBoxIcon.Error
                : MessageBoxIcon.None;
            return parent == null
                ? MessageBox.Show(text, caption, buttons, boxIcon)
                : MessageBox.Show(parent, text, caption, buttons, boxIcon);
        }
    }
}
