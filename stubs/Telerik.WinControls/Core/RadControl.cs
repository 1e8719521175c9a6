// Stands in for Telerik UI for WinForms: the base of the controls that have no closer WinForms
// control underneath (a plain Control with an element tree). Controls built on a WinForms control
// (RadForm on Form, RadButton on Button ...) carry the same members through a RadElementTree.
using System.ComponentModel;
using System.Windows.Forms;

namespace Telerik.WinControls
{
    public class RadControl : Control, ISupportInitialize
    {
        private RadElementTree tree;

        public RadControl()
        {
            SetStyle(ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.SupportsTransparentBackColor, true);
        }

        public RadElementTree ElementTree => tree ?? (tree = CreateTree());
        public RootRadElement RootElement => ElementTree.RootElement;
        public RadElement GetChildAt(int index) => RootElement.GetChildAt(index);
        public string ThemeName { get; set; }
        public string ThemeClassName { get; set; }
        public bool UseCompatibleTextRendering { get; set; }
        public bool EnableGestures { get; set; }
        public event System.EventHandler RotateGesture;

        private RadElementTree CreateTree()
        {
            var t = new RadElementTree(this);
            CreateChildItems(t.RootElement);
            t.Arrange();
            return t;
        }

        /// <summary>Adds the control's elements under the root; called once, when the tree is first used.</summary>
        protected virtual void CreateChildItems(RadElement parent) { }

        public virtual void BeginInit() { }
        public virtual void EndInit() { }
    }

    public class RotateGestureEventArgs : System.EventArgs
    {
        public double Angle { get; set; }
    }
}
