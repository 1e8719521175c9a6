// Stands in for Telerik UI for WinForms: RadPanel is a real Panel that shows its Text and, while the
// panel element's border is visible, a thin border.
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    public class RadPanel : Panel, ISupportInitialize
    {
        private readonly RadElementTree tree;
        private ContentAlignment textAlignment = ContentAlignment.MiddleLeft;

        public RadPanel()
        {
            tree = new RadElementTree(this, new RadPanelElement());
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer, true);
        }

        public RootRadElement RootElement => tree.RootElement;
        public RadElementTree ElementTree => tree;
        public RadElement GetChildAt(int index) => tree.RootElement.GetChildAt(index);
        /// <summary>
        /// ThemeName only holds the name in this stub, while Telerik applies the named theme's look
        /// to the control and its elements.
        /// </summary>
        public string ThemeName { get; set; }
        public RadPanelElement PanelElement => (RadPanelElement)tree.MainElement;

        [Browsable(true)]
        public override string Text
        {
            get => base.Text;
            set { base.Text = value; Invalidate(); }
        }

        public ContentAlignment TextAlignment
        {
            get => textAlignment;
            set { textAlignment = value; Invalidate(); }
        }

        // Mono leaves a Fill-docked child out of an AutoSize panel's size (.NET counts it), so the
        // panel shrank to nothing around it.
        public override Size GetPreferredSize(Size proposedSize)
        {
            var size = base.GetPreferredSize(proposedSize);
            foreach (Control c in Controls)
                if (c.Visible && c.Dock == DockStyle.Fill)
                    size = new Size(System.Math.Max(size.Width, c.Width + Padding.Horizontal), System.Math.Max(size.Height, c.Height + Padding.Vertical));
            return size;
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var r = ClientRectangle;
            if (!string.IsNullOrEmpty(Text))
                TextRenderer.DrawText(e.Graphics, Text, Font, Rectangle.Inflate(r, -2, -2), ForeColor, Flags(textAlignment));
            if (PanelElement.PanelBorder.Visibility == ElementVisibility.Visible && BorderStyle == BorderStyle.None)
                ControlPaint.DrawBorder(e.Graphics, r, SystemColors.ControlDark, ButtonBorderStyle.Solid);
        }

        internal static TextFormatFlags Flags(ContentAlignment a)
        {
            var f = TextFormatFlags.WordBreak | TextFormatFlags.NoPrefix;
            if ((a & (ContentAlignment.TopCenter | ContentAlignment.MiddleCenter | ContentAlignment.BottomCenter)) != 0) f |= TextFormatFlags.HorizontalCenter;
            if ((a & (ContentAlignment.TopRight | ContentAlignment.MiddleRight | ContentAlignment.BottomRight)) != 0) f |= TextFormatFlags.Right;
            if ((a & (ContentAlignment.MiddleLeft | ContentAlignment.MiddleCenter | ContentAlignment.MiddleRight)) != 0) f |= TextFormatFlags.VerticalCenter;
            if ((a & (ContentAlignment.BottomLeft | ContentAlignment.BottomCenter | ContentAlignment.BottomRight)) != 0) f |= TextFormatFlags.Bottom;
            return f;
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
