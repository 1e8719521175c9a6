// Stands in for Telerik UI for WinForms: RadButtonTextBox is a real TextBox with real buttons at its
// right, one per element of RightButtonItems (showing the element's image, and its text unless
// DisplayStyle is Image), and a clear button while ShowClearButton is set and there is text.
// Pressing a button raises the element's MouseDown / MouseUp / Click; pressing the mouse on a
// button or in the text raises the control's MouseDown / MouseUp.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    public class RadButtonTextBox : RadControl
    {
        private readonly TextBox box = new TextBox { Dock = DockStyle.Fill };
        private readonly FlowLayoutPanel buttons = new FlowLayoutPanel { Dock = DockStyle.Right, AutoSize = true, WrapContents = false, Margin = Padding.Empty };
        private readonly Button clear = new Button { Text = "×", Width = 22, FlatStyle = FlatStyle.Flat, Visible = false, Margin = Padding.Empty };
        private bool showClearButton;

        public RadButtonTextBox()
        {
            clear.FlatAppearance.BorderSize = 0;
            clear.Click += (s, e) => box.Clear();
            buttons.Controls.Add(clear);
            Controls.Add(box);
            Controls.Add(buttons);
            box.TextChanged += (s, e) => { clear.Visible = showClearButton && box.TextLength > 0; OnTextChanged(e); };
            box.MouseDown += (s, e) => OnMouseDown(e);
            box.MouseUp += (s, e) => OnMouseUp(e);
            RightButtonItems.ItemsChanged += (s, e) => ShowButtons();
        }

        public RadItemCollection RightButtonItems { get; } = new RadItemCollection();
        /// <summary>
        /// NullText and ShowNullText are only stored, so the box never shows a prompt. In Telerik,
        /// NullText is drawn as grey hint text while the box is empty.
        /// </summary>
        public string NullText { get; set; }
        public bool ShowNullText { get; set; }

        public bool ShowClearButton
        {
            get => showClearButton;
            set { showClearButton = value; clear.Visible = value && box.TextLength > 0; }
        }

        [Browsable(true)]
        public override string Text
        {
            get => box.Text;
            set => box.Text = value;
        }

        public char PasswordChar { get => box.PasswordChar; set => box.PasswordChar = value; }
        public bool AcceptsReturn { get => box.AcceptsReturn; set => box.AcceptsReturn = value; }
        public int MaxLength { get => box.MaxLength; set => box.MaxLength = value; }

        protected override void OnGotFocus(EventArgs e)
        {
            base.OnGotFocus(e);
            box.Focus();
        }

        private void ShowButtons()
        {
            while (buttons.Controls.Count > 1) buttons.Controls[1].Dispose();
            foreach (var item in RightButtonItems)
            {
                var button = new Button { FlatStyle = FlatStyle.Flat, Margin = Padding.Empty, Height = box.Height, Width = box.Height + 4, TabStop = false };
                var element = item;
                ShowItem(button, element);
                element.PropertyChanged += (s, e) => ShowItem(button, element);
                button.MouseDown += (s, e) => { element.OnMouseDown(e); OnMouseDown(e); };
                button.MouseUp += (s, e) => { element.OnMouseUp(e); OnMouseUp(e); };
                button.Click += (s, e) => element.OnClick(e);
                buttons.Controls.Add(button);
            }
        }

        private static void ShowItem(Button button, RadItem item)
        {
            var visual = item as LightVisualElement;
            var style = (item as RadButtonItem)?.DisplayStyle ?? DisplayStyle.Text;
            button.Image = style == DisplayStyle.Text ? null : visual?.Image;
            button.Text = style == DisplayStyle.Image ? string.Empty : item.Text;
            button.FlatAppearance.BorderSize = (item as RadButtonElement)?.ShowBorder == false ? 0 : 1;
            button.Visible = item.Visibility == ElementVisibility.Visible;
        }
    }
}
