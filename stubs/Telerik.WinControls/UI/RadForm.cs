// Stands in for Telerik UI for WinForms: RadForm is a real Form with the element members the code uses.
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    public class RadForm : Form, ISupportInitialize
    {
        private readonly RadElementTree tree;

        public RadForm()
        {
            tree = new RadElementTree(this, new RadFormElement());
        }

        public RootRadElement RootElement => tree.RootElement;
        public RadElementTree ElementTree => tree;
        public RadElement GetChildAt(int index) => tree.RootElement.GetChildAt(index);
        public string ThemeName { get; set; }
        public RadFormElement FormElement => (RadFormElement)tree.MainElement;
        public bool AllowResize { get; set; } = true;
        public bool ShowItemToolTips { get; set; } = true;

        public void BeginInit() { }
        public void EndInit() { }

        // A form that its Load closed is never shown on .NET; Mono still raises Shown on it.
        protected override void OnShown(System.EventArgs e)
        {
            if (!IsDisposed) base.OnShown(e);
        }

        // A modal dialog that hides itself ends ShowDialog on .NET, with a FormClosing of reason None and
        // a FormClosed only where a DialogResult was set. Mono ends it too, but reports UserClosing and
        // enables the windows that ShowDialog disabled again only in FormClosed. Here, as on .NET, the
        // result starts as None, a dialog hidden by itself closes with reason None, and the windows
        // disabled for it are enabled when it ends.
        public new DialogResult ShowDialog() => ShowDialog(null);

        public new DialogResult ShowDialog(IWin32Window owner)
        {
            var disabled = Application.OpenForms.Cast<Form>().Where(f => f != this && f.Enabled).ToList();
            DialogResult = DialogResult.None;
            try { return base.ShowDialog(owner); }
            finally { foreach (var f in disabled) if (!f.IsDisposed) f.Enabled = true; }
        }

        private CloseReason ReasonAsOnNet(CloseReason reason) =>
            Modal && !Visible && reason == CloseReason.UserClosing ? CloseReason.None : reason;

        // .NET raises Closing with the FormClosingEventArgs of FormClosing; Mono with a CancelEventArgs.
        protected override void OnClosing(CancelEventArgs e)
        {
            var args = e as FormClosingEventArgs ?? new FormClosingEventArgs(ReasonAsOnNet(CloseReason.UserClosing), e.Cancel);
            base.OnClosing(args);
            e.Cancel = args.Cancel;
        }

        protected override void OnFormClosing(FormClosingEventArgs e)
        {
            var args = ReasonAsOnNet(e.CloseReason) == e.CloseReason ? e : new FormClosingEventArgs(CloseReason.None, e.Cancel);
            base.OnFormClosing(args);
            e.Cancel = args.Cancel;
        }
    }

    public class RadFormElement : LightVisualElement
    {
        protected override void CreateChildElements() => Children.Add(new RadFormTitleBarElement());

        public RadFormTitleBarElement TitleBar => (RadFormTitleBarElement)Children[0];
    }

    /// <summary>The title bar is the window's own caption; its size is the system caption's.</summary>
    public class RadFormTitleBarElement : LightVisualElement
    {
        public new Size Size => new Size(ElementTree?.Control?.Width ?? 0, SystemInformation.CaptionHeight);
    }
}
