// Stands in for Telerik UI for WinForms: an element with text, image, fill and border settings.
// The values are kept (and reset) here; the control underneath draws.
using System.Drawing;
using System.Drawing.Text;
using System.Windows.Forms;
using Telerik.WinControls.Primitives;

namespace Telerik.WinControls.UI
{
    public class LightVisualElement : RadItem
    {
        public static readonly RadProperty ImageProperty =
            RadProperty.Register("Image", typeof(Image), typeof(LightVisualElement), null);
        public static readonly RadProperty ImageAlignmentProperty =
            RadProperty.Register("ImageAlignment", typeof(ContentAlignment), typeof(LightVisualElement), ContentAlignment.MiddleCenter);
        public static readonly RadProperty TextImageRelationProperty =
            RadProperty.Register("TextImageRelation", typeof(TextImageRelation), typeof(LightVisualElement), TextImageRelation.Overlay);
        public static readonly RadProperty GradientStyleProperty =
            RadProperty.Register("GradientStyle", typeof(GradientStyles), typeof(LightVisualElement), GradientStyles.Linear);
        public static readonly RadProperty DrawFillProperty =
            RadProperty.Register("DrawFill", typeof(bool), typeof(LightVisualElement), false);

        public Image Image
        {
            get => Get<Image>(ImageProperty);
            set => SetValue(ImageProperty, value);
        }

        public ContentAlignment ImageAlignment
        {
            get => Get<ContentAlignment>(ImageAlignmentProperty);
            set => SetValue(ImageAlignmentProperty, value);
        }

        public TextImageRelation TextImageRelation
        {
            get => Get<TextImageRelation>(TextImageRelationProperty);
            set => SetValue(TextImageRelationProperty, value);
        }

        public GradientStyles GradientStyle
        {
            get => Get<GradientStyles>(GradientStyleProperty);
            set => SetValue(GradientStyleProperty, value);
        }

        public bool DrawFill
        {
            get => Get<bool>(DrawFillProperty);
            set => SetValue(DrawFillProperty, value);
        }

        /// <summary>
        /// From here on the settings are plain properties, unlike Telerik, where each is a
        /// RadProperty that themes and styles can set; no theme reaches them in this stub.
        /// </summary>
        public ContentAlignment TextAlignment { get; set; } = ContentAlignment.MiddleLeft;
        public bool TextWrap { get; set; }
        public bool DrawText { get; set; } = true;
        public bool DrawBorder { get; set; }
        public Color BorderColor { get; set; }
        public Color BorderBottomColor { get; set; }
        public BorderBoxStyle BorderBoxStyle { get; set; }
        public Color BackColor2 { get; set; }
        public Color BackColor3 { get; set; }
        public Color BackColor4 { get; set; }
        public TextRenderingHint TextRenderingHint { get; set; }
        public TextRenderingHint DisabledTextRenderingHint { get; set; }
        public ImageLayout ImageLayout { get; set; }

        /// <summary>The size the text of the parameters takes in this element's font.</summary>
        public SizeF GetTextSize(TextParams textParams)
        {
            var font = textParams.font ?? Font;
            var flags = TextFormatFlags.NoPrefix | (textParams.textWrap ? TextFormatFlags.WordBreak : TextFormatFlags.SingleLine);
            var proposed = textParams.paintingRectangle.Width > 0 ? Size.Ceiling(textParams.paintingRectangle.Size) : Size.Empty;
            // Measured with TextRenderer in the element's or the given font, whereas Telerik's
            // text primitive measures it, so the sizes need not match Telerik's.
            return TextRenderer.MeasureText(textParams.text ?? string.Empty, font, proposed, flags);
        }
    }
}
