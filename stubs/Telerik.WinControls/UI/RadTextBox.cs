// Stands in for Telerik UI for WinForms: RadTextBox is a real TextBox. TextChanging is raised before
// typed or assigned text takes effect, and a handler can cancel it.
using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    public class RadTextBox : TextBox, ISupportInitialize
    {
        private readonly RadElementTree tree;

        public RadTextBox()
        {
            tree = new RadElementTree(this, new RadTextBoxElement());
            TextBoxElement.TextBoxItem.HostedTextBox = this;
        }

        public RootRadElement RootElement => tree.RootElement;
        public RadElementTree ElementTree => tree;
        public RadElement GetChildAt(int index) => tree.RootElement.GetChildAt(index);
        /// <summary>
        /// Only the name is kept here, while Telerik applies the named theme.
        /// </summary>
        public string ThemeName { get; set; }
        public bool AutoScroll { get; set; }
        public RadTextBoxElement TextBoxElement => (RadTextBoxElement)tree.MainElement;
        public virtual bool ControlDefinesThemeForElement(RadElement element) => false;
        /// <summary>
        /// NullText is only stored here, so an empty box shows nothing, whereas Telerik draws this
        /// text in the box while it is empty.
        /// </summary>
        public string NullText { get; set; }

        public event TextChangingEventHandler TextChanging;

        public override string Text
        {
            get => base.Text;
            set
            {
                value = value ?? string.Empty;
                if (value == base.Text) return;
                var e = new TextChangingEventArgs(base.Text, value);
                OnTextChanging(e);
                if (!e.Cancel) base.Text = value;
            }
        }

        protected virtual void OnTextChanging(TextChangingEventArgs e) => TextChanging?.Invoke(this, e);

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            base.OnKeyPress(e);
            TextBoxElement.TextBoxItem.RaiseKeyPress(e);
            if (e.Handled || ReadOnly) return;
            var next = TextInput.Typed(this, e.KeyChar);
            if (next == null) return;
            var args = new TextChangingEventArgs(base.Text, next);
            OnTextChanging(args);
            e.Handled = args.Cancel;
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            TextBoxElement.TextBoxItem.RaiseKeyDown(e);
        }

        protected override void OnKeyUp(KeyEventArgs e)
        {
            base.OnKeyUp(e);
            TextBoxElement.TextBoxItem.RaiseKeyUp(e);
        }

        public void BeginInit() { }
        public void EndInit() { }
    }

    internal static class TextInput
    {
        /// <summary>The text a key press would leave in the box, or Nothing for a key that edits no text.</summary>
        internal static string Typed(TextBoxBase box, char key)
        {
            string text = box.Text;
            int start = box.SelectionStart, length = box.SelectionLength;
            if (key == '\b')
            {
                if (length > 0) return text.Remove(start, length);
                return start > 0 ? text.Remove(start - 1, 1) : null;
            }
            if (char.IsControl(key) && !(key == '\r' && box.Multiline)) return null;
            return text.Remove(start, length).Insert(start, key == '\r' ? Environment.NewLine : key.ToString());
        }
    }
}
