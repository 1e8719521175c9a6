// Stands in for Telerik UI for WinForms: RadScrollablePanel is a real Panel whose child controls go
// in PanelContainer, a scrolling panel that fills it.
using System.ComponentModel;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    public class RadScrollablePanel : Panel, ISupportInitialize
    {
        private readonly RadElementTree tree;

        public RadScrollablePanel()
        {
            tree = new RadElementTree(this, new RadScrollablePanelElement());
            PanelContainer = new ScrollablePanelContainer { Dock = DockStyle.Fill, AutoScroll = true };
            Controls.Add(PanelContainer);
        }

        public RootRadElement RootElement => tree.RootElement;
        public RadElementTree ElementTree => tree;
        public RadElement GetChildAt(int index) => tree.RootElement.GetChildAt(index);
        public string ThemeName { get; set; }
        public RadScrollablePanelElement PanelElement => (RadScrollablePanelElement)tree.MainElement;
        public ScrollablePanelContainer PanelContainer { get; }

        public void BeginInit() { }
        public void EndInit() { }
    }

    public class ScrollablePanelContainer : Panel { }
}
