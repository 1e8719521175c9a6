// Stands in for Telerik UI for WinForms: RadInputBox asks for one line of text in a small dialog and
// returns it, or an empty string when the user cancels.
using System.Drawing;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    public static class RadInputBox
    {
        public static string Show(string prompt) => Show(prompt, string.Empty, string.Empty);
        public static string Show(string prompt, string title) => Show(prompt, title, string.Empty);

        public static string Show(string prompt, string title, string defaultResponse)
        {
            using (var form = new Form { Text = title, FormBorderStyle = FormBorderStyle.FixedDialog, MinimizeBox = false, MaximizeBox = false, ShowInTaskbar = false, StartPosition = FormStartPosition.CenterParent, ClientSize = new Size(360, 120) })
            {
                var label = new Label { Text = prompt, Location = new Point(12, 10), Size = new Size(336, 36) };
                var box = new TextBox { Text = defaultResponse ?? string.Empty, Location = new Point(12, 50), Width = 336 };
                var ok = new Button { Text = "OK", DialogResult = DialogResult.OK, Location = new Point(192, 84) };
                var cancel = new Button { Text = "Cancel", DialogResult = DialogResult.Cancel, Location = new Point(273, 84) };
                form.Controls.AddRange(new Control[] { label, box, ok, cancel });
                form.AcceptButton = ok;
                form.CancelButton = cancel;
                return form.ShowDialog() == DialogResult.OK ? box.Text : string.Empty;
            }
        }
    }
}
