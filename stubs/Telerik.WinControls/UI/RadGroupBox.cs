// Stands in for Telerik UI for WinForms: RadGroupBox is a real GroupBox; HeaderText is its Text.
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    public class RadGroupBox : GroupBox, ISupportInitialize
    {
        private readonly RadElementTree tree;

        public RadGroupBox()
        {
            tree = new RadElementTree(this, new RadGroupBoxElement());
        }

        public RootRadElement RootElement => tree.RootElement;
        public RadElementTree ElementTree => tree;
        public RadElement GetChildAt(int index) => tree.RootElement.GetChildAt(index);
        public string ThemeName { get; set; }
        public RadGroupBoxElement GroupBoxElement => (RadGroupBoxElement)tree.MainElement;

        public string HeaderText
        {
            get => Text;
            set => Text = value;
        }

        /// <summary>
        /// Kept only; the GroupBox draws its caption itself, unlike Telerik, which lays out the
        /// header by these.
        /// </summary>
        public Padding HeaderMargin { get; set; }
        public ContentAlignment HeaderTextAlignment { get; set; } = ContentAlignment.MiddleLeft;
        public RadGroupBoxStyle GroupBoxStyle { get; set; }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
