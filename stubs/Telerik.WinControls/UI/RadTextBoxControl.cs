// Stands in for Telerik UI for WinForms: RadTextBoxControl is a real TextBox.
using System.ComponentModel;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    public class RadTextBoxControl : TextBox, ISupportInitialize
    {
        private readonly RadElementTree tree;

        public RadTextBoxControl()
        {
            tree = new RadElementTree(this, new RadTextBoxElement());
            ((RadTextBoxElement)tree.MainElement).TextBoxItem.HostedTextBox = this;
        }

        public RootRadElement RootElement => tree.RootElement;
        public RadElementTree ElementTree => tree;
        public RadElement GetChildAt(int index) => tree.RootElement.GetChildAt(index);
        public string ThemeName { get; set; }
        /// <summary>
        /// NullText is only stored here, whereas Telerik shows it while the box is empty.
        /// </summary>
        public string NullText { get; set; }

        public bool IsReadOnly
        {
            get => ReadOnly;
            set => ReadOnly = value;
        }

        public bool IsReadOnlyCaretVisible { get; set; }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
