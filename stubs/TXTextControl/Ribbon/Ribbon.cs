// Stands in for TX Text Control's WinForms ribbon (TXTextControl.Windows.Forms.Ribbon): a tab
// control with tab pages and groups that the Designer files can place, with the properties they
// set. It draws nothing of its own. It is an assembly of its own so that the namespace
// TXTextControl.Windows is seen only where the ribbon is used: in a file that imports
// TXTextControl, a name such as Windows.Forms.DialogResult would otherwise be looked for there.
using System.Windows.Forms;

namespace TXTextControl.Windows.Forms.Ribbon
{
    public class Ribbon : TabControl
    {
        private int _selected;

        public bool ReadOnly { get; set; }

        /// <summary>Kept as set; shown when there is such a tab.</summary>
        public new int SelectedIndex
        {
            get => _selected;
            set { _selected = value; if (value >= -1 && value < TabCount) base.SelectedIndex = value; }
        }
    }

    public class RibbonTab : TabPage
    {
        public string KeyTip { get; set; } = "";
    }

    public class RibbonFormattingTab : RibbonTab { public RibbonFormattingTab() { Text = "Home"; } }
    public class RibbonInsertTab : RibbonTab { public RibbonInsertTab() { Text = "Insert"; } }
    public class RibbonProofingTab : RibbonTab { public RibbonProofingTab() { Text = "Proofing"; } }

    public class RibbonGroup : Panel
    {
        public Button DialogBoxLauncher { get; } = new Button();
        public int RowCount { get; set; }
        public bool ShowSeperator { get; set; }
    }
}
