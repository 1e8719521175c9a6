// Stands in for Telerik UI for WinForms: RadAutoCompleteBox is a RadTextBoxControl (a real TextBox)
// holding tokens separated by ';'. While a token is typed, the entries of AutoCompleteDataSource whose
// display text starts with it are offered in a drop-down; picking one puts its value in the token's
// place. Each finished token is passed to TokenValidating. RadMultiColumnComboBox is shown as a
// drop-down list.
using System;
using System.ComponentModel;
using System.Linq;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    public class RadAutoCompleteBox : RadTextBoxControl
    {
        private readonly ToolStripDropDown suggestions = new ToolStripDropDown { AutoClose = true };
        private object autoCompleteDataSource;

        public RadAutoCompleteBox()
        {
            ListElement = new RadListElement();
        }

        /// <summary>The entries offered while typing (made from AutoCompleteDataSource).</summary>
        public RadListElement ListElement { get; }
        public RadListDataItemCollection AutoCompleteItems => ListElement.Items;
        public char Delimiter { get; set; } = ';';
        public int MaxDropDownItemCount { get; set; } = 10;
        public new AutoCompleteMode AutoCompleteMode { get; set; } = AutoCompleteMode.Suggest;

        public event EventHandler<TokenValidatingEventArgs> TokenValidating;

        public object AutoCompleteDataSource
        {
            get => autoCompleteDataSource;
            set { autoCompleteDataSource = value; ListElement.DataSource = value; }
        }

        public string AutoCompleteDisplayMember
        {
            get => ListElement.DisplayMember;
            set => ListElement.DisplayMember = value;
        }

        public string AutoCompleteValueMember
        {
            get => ListElement.ValueMember;
            set => ListElement.ValueMember = value;
        }

        /// <summary>The tokens before the one being typed (all of them once the text ends with the delimiter).</summary>
        private string[] FinishedTokens()
        {
            var parts = Text.Split(Delimiter);
            return parts.Take(parts.Length - 1).Select(t => t.Trim()).Where(t => t.Length > 0).ToArray();
        }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            base.OnKeyPress(e);
            if (e.KeyChar == Delimiter && !ReadOnly)
                BeginInvoke((Action)(() => ValidateToken(FinishedTokens().LastOrDefault())));
        }

        protected override void OnLeave(EventArgs e)
        {
            base.OnLeave(e);
            var last = Text.Split(Delimiter).Last().Trim();
            if (last.Length > 0) ValidateToken(last);
        }

        private void ValidateToken(string token)
        {
            if (!string.IsNullOrEmpty(token)) TokenValidating?.Invoke(this, new TokenValidatingEventArgs(token));
        }

        protected override void OnTextChanged(EventArgs e)
        {
            base.OnTextChanged(e);
            if (Focused && !ReadOnly) ShowSuggestions();
        }

        private void ShowSuggestions()
        {
            var start = Text.LastIndexOf(Delimiter, Math.Max(0, SelectionStart - 1)) + 1;
            if (SelectionStart == 0) start = 0;
            var typed = Text.Substring(start, Math.Max(0, SelectionStart - start)).TrimStart();
            suggestions.Items.Clear();
            if (typed.Length == 0) { suggestions.Close(); return; }
            foreach (var item in AutoCompleteItems.Where(i => i.Text.StartsWith(typed, StringComparison.CurrentCultureIgnoreCase)).Take(MaxDropDownItemCount))
            {
                var pick = item;
                suggestions.Items.Add(item.Text, null, (s, e) => Accept(start, Convert.ToString(pick.Value)));
            }
            if (suggestions.Items.Count == 0) { suggestions.Close(); return; }
            var caret = GetPositionFromCharIndex(Math.Max(0, SelectionStart - 1));
            suggestions.Show(this, new System.Drawing.Point(caret.X, caret.Y + Font.Height + 2));
            Focus();
        }

        /// <summary>Puts the picked value in place of the token being typed and ends it with the delimiter.</summary>
        private void Accept(int start, string value)
        {
            var end = Text.IndexOf(Delimiter, start);
            var rest = end < 0 ? string.Empty : Text.Substring(end + 1);
            Text = Text.Substring(0, start) + value + Delimiter + rest;
            SelectionStart = start + value.Length + 1;
            ValidateToken(value);
        }
    }

    /// <summary>A drop-down list; SelectedItem is the picked row, whose DataBoundItem is its data.</summary>
    public class RadMultiColumnComboBox : RadDropDownList
    {
        public RadMultiColumnComboBox()
        {
            PopupOpening += (s, e) => DropDownOpening?.Invoke(this, e);
        }

        public event CancelEventHandler DropDownOpening;

        public new object SelectedItem
        {
            get => base.SelectedItem;
            set => base.SelectedItem = value as RadListDataItem;
        }
    }
}
