// Stands in for Telerik UI for WinForms: RadStatusStrip is a real StatusStrip whose Items are Telerik
// elements (labels, buttons, separators), shown as real status strip items.
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    public class RadStatusStrip : StatusStrip, ISupportInitialize
    {
        private readonly RadElementTree tree;
        private readonly HashSet<RadItem> springs = new HashSet<RadItem>();

        public RadStatusStrip()
        {
            tree = new RadElementTree(this, new StatusBarElement());
            Items = new RadItemCollection();
            Items.ItemsChanged += (s, e) => Fill();
        }

        public RootRadElement RootElement => tree.RootElement;
        public RadElementTree ElementTree => tree;
        public RadElement GetChildAt(int index) => tree.RootElement.GetChildAt(index);
        public string ThemeName { get; set; }

        public new RadItemCollection Items { get; }

        /// <summary>A spring item takes the strip's spare width.</summary>
        public void SetSpring(RadItem item, bool value)
        {
            if (value) springs.Add(item); else springs.Remove(item);
            if (ToolStripBridge.Find(item) is ToolStripStatusLabel label) label.Spring = value;
        }

        private void Fill()
        {
            ToolStripBridge.Fill(base.Items, Items, false);
            foreach (var item in Items)
                if (ToolStripBridge.Find(item) is ToolStripStatusLabel label) label.Spring = springs.Contains(item);
        }

        public void BeginInit() { }
        public void EndInit() { }
    }

    public class StatusBarElement : LightVisualElement { }
}
