// Stands in for Telerik UI for WinForms: RadLabel is a real Label. Text that starts with <html> is
// laid out by the label element's TextPrimitive (words, links and their rectangles) and drawn from it.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using Telerik.WinControls.TextPrimitiveUtils;

namespace Telerik.WinControls.UI
{
    public class RadLabel : Label, ISupportInitialize
    {
        private static ToolTip toolTip;
        private readonly RadElementTree tree;

        public RadLabel()
        {
            tree = new RadElementTree(this, new RadLabelElement());
            AutoSize = true;
        }

        public RootRadElement RootElement => tree.RootElement;
        public RadElementTree ElementTree => tree;
        public RadElement GetChildAt(int index) => tree.RootElement.GetChildAt(index);
        public string ThemeName { get; set; }
        public bool AutoScroll { get; set; }
        public RadLabelElement LabelElement => (RadLabelElement)tree.MainElement;

        public event ToolTipTextNeededEventHandler ToolTipTextNeeded;

        public ContentAlignment TextAlignment
        {
            get => TextAlign;
            set => TextAlign = value;
        }

        public bool TextWrap { get; set; } = true;

        /// <summary>
        /// The border here is the Label's own single line, not the LabelBorder element as in
        /// Telerik, so settings made on LabelBorder don't show.
        /// </summary>
        public bool BorderVisible
        {
            get => BorderStyle != BorderStyle.None;
            set => BorderStyle = value ? BorderStyle.FixedSingle : BorderStyle.None;
        }

        private bool IsMarkup => TextPrimitiveHtmlImpl.IsMarkup(Text);

        private FormattedTextBlock LayoutText()
        {
            float width = AutoSize && MaximumSize.Width <= 0 ? 0 : (AutoSize ? MaximumSize.Width : ClientSize.Width) - Padding.Horizontal;
            return LabelElement.LabelText.Impl.Layout(Text, Font, ForeColor, TextWrap ? width : 0);
        }

        public override Size GetPreferredSize(Size proposedSize)
        {
            if (!IsMarkup) return base.GetPreferredSize(proposedSize);
            var size = Size.Ceiling(LayoutText().Size);
            return new Size(size.Width + Padding.Horizontal + 2, size.Height + Padding.Vertical + 2);
        }

        protected override void OnTextChanged(EventArgs e)
        {
            if (IsMarkup) LayoutText();
            base.OnTextChanged(e);
        }

        protected override void OnFontChanged(EventArgs e)
        {
            if (IsMarkup) LayoutText();
            base.OnFontChanged(e);
        }

        protected override void OnSizeChanged(EventArgs e)
        {
            base.OnSizeChanged(e);
            if (IsMarkup) { LayoutText(); Invalidate(); }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            if (!IsMarkup) { base.OnPaint(e); return; }
            var block = LabelElement.LabelText.Impl.TextBlock;
            foreach (var line in block.Lines)
                foreach (var word in line.List)
                {
                    var r = word.DrawingRectangle;
                    TextRenderer.DrawText(e.Graphics, word.Text, word.Font,
                        new Point((int)r.X + Padding.Left, (int)r.Y + Padding.Top),
                        Enabled ? word.ForeColor : SystemColors.GrayText, TextFormatFlags.NoPadding | TextFormatFlags.NoPrefix);
                }
        }

        protected override void OnMouseHover(EventArgs e)
        {
            base.OnMouseHover(e);
            if (ToolTipTextNeeded == null) return;
            var args = new ToolTipTextNeededEventArgs(string.Empty);
            ToolTipTextNeeded(this, args);
            toolTip = toolTip ?? new ToolTip();
            toolTip.SetToolTip(this, args.ToolTipText);
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
