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

        /// <summary>The field's full name: its parents' names and its own, joined by '.' ("Notes.0").</summary>
        public string Name
        {
            get
            {
                string name = Field.Name;
                for (var parent = Field.Elements.GetDictionary("/Parent"); parent != null; parent = parent.Elements.GetDictionary("/Parent"))
                    name = parent.Elements.GetString("/T") + "." + name;
                return name;
            }
        }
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
            // A PDF without a form has an empty field list (PDFsharp's AcroForm throws where the catalog has none).
            if (doc.Internals.Catalog.Elements.ContainsKey("/AcroForm")) FieldsWidget.AddAll(doc.AcroForm.Fields);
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
