// Stands in for Telerik UI for WinForms: RadCollapsiblePanel is a real Panel with a header bar
// above PanelContainer, which holds its controls. A click on the header collapses the panel to the
// header and the next click expands it to its height again.
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    public class RadCollapsiblePanel : Panel, ISupportInitialize
    {
        private readonly RadElementTree tree;
        private readonly Label header;
        private int expandedHeight;

        public RadCollapsiblePanel()
        {
            tree = new RadElementTree(this, new RadPanelElement());
            PanelContainer = new ScrollablePanelContainer { Dock = DockStyle.Fill, AutoScroll = true };
            header = new Label { Dock = DockStyle.Top, Height = 24, BorderStyle = BorderStyle.FixedSingle, TextAlign = ContentAlignment.MiddleLeft, BackColor = SystemColors.ControlLight };
            header.Click += (s, e) => Toggle();
            Controls.Add(PanelContainer);
            Controls.Add(header);
        }

        public RootRadElement RootElement => tree.RootElement;
        public RadElementTree ElementTree => tree;
        public RadElement GetChildAt(int index) => tree.RootElement.GetChildAt(index);
        public string ThemeName { get; set; }
        public ScrollablePanelContainer PanelContainer { get; }
        public Rectangle OwnerBoundsCache { get; set; }

        public string HeaderText
        {
            get => header.Text;
            set => header.Text = value;
        }

        private void Toggle()
        {
            bool expand = !PanelContainer.Visible;
            if (!expand) expandedHeight = Height;
            PanelContainer.Visible = expand;
            Height = expand ? expandedHeight : header.Height;
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
