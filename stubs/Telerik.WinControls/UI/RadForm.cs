// Stands in for Telerik UI for WinForms: RadForm is a real Form with the element members the code uses.
using System.ComponentModel;
using System.Drawing;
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
