// Stands in for Telerik UI for WinForms: an element with text and a tool tip.
using System;

namespace Telerik.WinControls
{
    public class RadItem : VisualElement
    {
        private string text = string.Empty;

        public event TextChangingEventHandler TextChanging;
        public event EventHandler TextChanged;

        public virtual string Text
        {
            get => text;
            set
            {
                value = value ?? string.Empty;
                if (value == text) return;
                var e = new TextChangingEventArgs(text, value);
                OnTextChanging(e);
                if (e.Cancel) return;
                text = value;
                OnPropertyChanged(nameof(Text));
                TextChanged?.Invoke(this, EventArgs.Empty);
            }
        }

        public string ToolTipText
        {
            get => toolTipText;
            set { toolTipText = value; OnPropertyChanged(nameof(ToolTipText)); }
        }
        private string toolTipText = string.Empty;

        public bool UseCompatibleTextRendering { get; set; }

        protected virtual void OnTextChanging(TextChangingEventArgs e) => TextChanging?.Invoke(this, e);

        public void Select() => Focus();

        public void PerformClick() => OnClick(EventArgs.Empty);
    }
}
