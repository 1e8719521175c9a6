// Stands in for Telerik UI for WinForms: RadDesktopAlert shows a small window with a caption and a
// text at the bottom right of the screen, closing itself after AutoCloseDelay seconds when AutoClose.
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    public class RadDesktopAlert : Component
    {
        private Form window;

        public RadDesktopAlert() { }
        public RadDesktopAlert(IContainer container) { container?.Add(this); }

        public string CaptionText { get; set; } = string.Empty;
        public string ContentText { get; set; } = string.Empty;
        public Image ContentImage { get; set; }
        public bool AutoClose { get; set; } = true;
        public int AutoCloseDelay { get; set; } = 10;
        public Size FixedSize { get; set; } = new Size(329, 120);
        /// <summary>
        /// ThemeName and ShowCloseButton are only stored in this stub, whose window is a plain
        /// WinForms tool window with its own close box, unlike Telerik, which themes the alert and
        /// shows or hides its close button by these.
        /// </summary>
        public string ThemeName { get; set; }
        public bool ShowCloseButton { get; set; } = true;

        public void Show()
        {
            Hide();
            window = new Form
            {
                Text = CaptionText, FormBorderStyle = FormBorderStyle.FixedToolWindow, ShowInTaskbar = false,
                TopMost = true, StartPosition = FormStartPosition.Manual, ClientSize = FixedSize
            };
            window.Controls.Add(new Label { Text = ContentText, Image = ContentImage, ImageAlign = ContentAlignment.TopLeft, Dock = DockStyle.Fill, Padding = new Padding(8) });
            var area = Screen.PrimaryScreen.WorkingArea;
            window.Location = new Point(area.Right - window.Width - 8, area.Bottom - window.Height - 8);
            if (AutoClose)
            {
                var timer = new Timer { Interval = System.Math.Max(1, AutoCloseDelay) * 1000 };
                var shown = window;
                timer.Tick += (s, e) => { timer.Dispose(); shown.Close(); };
                timer.Start();
            }
            window.Show();
        }

        public void Hide()
        {
            if (window != null && !window.IsDisposed) window.Close();
            window = null;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) Hide();
            base.Dispose(disposing);
        }
    }
}
