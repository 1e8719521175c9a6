// Stands in for Telerik UI for WinForms: asks a handler for the tool tip to show.
using System;

namespace Telerik.WinControls
{
    public delegate void ToolTipTextNeededEventHandler(object sender, ToolTipTextNeededEventArgs e);

    public class ToolTipTextNeededEventArgs : EventArgs
    {
        public ToolTipTextNeededEventArgs(string toolTipText) { ToolTipText = toolTipText; }
        public string ToolTipText { get; set; }
        public System.Windows.Forms.ToolTip ToolTip { get; set; }
    }
}
