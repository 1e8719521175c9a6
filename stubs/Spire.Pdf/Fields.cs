// Stand-in for Spire.PDF's form field classes (Spire.Pdf.Fields, Spire.Pdf.Widget) over the
// AcroForm fields that PDFsharp reads: text boxes and check boxes keep the values set on them.
using System.Collections;
using PdfSharp.Pdf.AcroForms;
using Sharp = PdfSharp.Pdf;

namespace Spire.Pdf.Fields
{
    public class PdfForm
    {
        /// <summary>When set, the saved file carries the fields as non-editable.</summary>
        public bool IsFlatten { get; set; }
    }

    public class PdfField
    {
        internal readonly PdfAcroField Field;
        internal PdfField(PdfAcroField field) { Field = field; }

        public string Name => Field.Name;
    }
}

namespace Spire.Pdf.Widget
{
    using Spire.Pdf.Fields;

    public class PdfFormWidget : PdfForm
    {
        internal PdfFormWidget(Sharp.PdfDocument doc)
        {
            FieldsWidget = new PdfFormFieldWidgetCollection();
            if (doc.AcroForm != null) FieldsWidget.AddAll(doc.AcroForm.Fields);
        }

        public PdfFormFieldWidgetCollection FieldsWidget { get; }
    }

    public class PdfFormFieldWidgetCollection
    {
        private readonly ArrayList _list = new ArrayList();

        /// <summary>Every field that holds a value, in the order the form lists them.</summary>
        public IList List => _list;

        internal void AddAll(PdfAcroField.PdfAcroFieldCollection fields)
        {
            for (int i = 0; i < fields.Count; i++)
            {
                PdfAcroField field = fields[i];
                if (field is PdfTextField text) _list.Add(new PdfTextBoxFieldWidget(text));
                else if (field is PdfCheckBoxField check) _list.Add(new PdfCheckBoxWidgetFieldWidget(check));
                else if (field.HasKids) AddAll(field.Fields);
                else _list.Add(new PdfField(field));
            }
        }
    }

    public class PdfTextBoxFieldWidget : PdfField
    {
        internal PdfTextBoxFieldWidget(PdfTextField field) : base(field) { }

        public string Text
        {
            get => ((PdfTextField)Field).Text;
            set => ((PdfTextField)Field).Text = value;
        }
    }

    public class PdfCheckBoxWidgetFieldWidget : PdfField
    {
        internal PdfCheckBoxWidgetFieldWidget(PdfCheckBoxField field) : base(field) { }

        public bool Checked
        {
            get => ((PdfCheckBoxField)Field).Checked;
            set => ((PdfCheckBoxField)Field).Checked = value;
        }
    }
}
