// Stands in for Telerik UI for WinForms: the text primitive and its measuring parameters.
using System.Drawing;
using Telerik.WinControls.TextPrimitiveUtils;

namespace Telerik.WinControls.Primitives
{
    /// <summary>
    /// Holds an element's text. Its laid-out form (words, lines and where each word is drawn, with
    /// the links of markup text) is kept in the field textPrimitiveImpl, which the host control fills
    /// when it lays the text out and draws from.
    /// </summary>
    public class TextPrimitive : BasePrimitive
    {
        private TextPrimitiveHtmlImpl textPrimitiveImpl = new TextPrimitiveHtmlImpl();

        public string Text { get; set; } = string.Empty;
        public ContentAlignment Alignment { get; set; }
        public bool LineLimit { get; set; }
        public bool TextWrap { get; set; }

        internal TextPrimitiveHtmlImpl Impl => textPrimitiveImpl;
    }

    /// <summary>What GetTextSize measures.</summary>
    public struct TextParams
    {
        public string text;
        public Font font;
        public RectangleF paintingRectangle;
        public bool textWrap;
    }
}
