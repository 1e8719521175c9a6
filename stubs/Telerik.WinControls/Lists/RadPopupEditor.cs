// Stands in for Telerik UI for WinForms: RadPopupContainer is a scrollable panel whose controls go in
// PanelContainer; shown on a form it is a panel like any other. RadPopupEditor is a real Button that
// drops its AssociatedControl (a popup container) down below itself in a real drop-down.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using Telerik.WinControls.Primitives;

namespace Telerik.WinControls.UI
{
    public class RadPopupContainer : RadScrollablePanel { }

    public class RadPopupEditor : Button, ISupportInitialize
    {
        private readonly RadElementTree tree;
        private Control associatedControl;

        public RadPopupEditor()
        {
            var element = new RadPopupEditorElement();
            tree = new RadElementTree(this, element);
            element.Opener = Open;
            element.Closer = () => element.Popup?.Close();
        }

        public RootRadElement RootElement => tree.RootElement;
        public RadElementTree ElementTree => tree;
        public RadElement GetChildAt(int index) => tree.RootElement.GetChildAt(index);
        /// <summary>
        /// ThemeName is only stored and no theme is applied, whereas setting ThemeName on a Telerik
        /// control restyles it.
        /// </summary>
        public string ThemeName { get; set; }
        public RadPopupEditorElement PopupEditorElement => (RadPopupEditorElement)tree.MainElement;
        public bool ShowTextBox { get; set; } = true;

        /// <summary>The control dropped down; it leaves the form until the drop-down shows it.</summary>
        public Control AssociatedControl
        {
            get => associatedControl;
            set
            {
                associatedControl = value;
                if (value != null) value.Visible = false;
            }
        }

        protected override void OnClick(EventArgs e)
        {
            base.OnClick(e);
            if (PopupEditorElement.IsPopupOpen) PopupEditorElement.ClosePopup();
            else PopupEditorElement.ShowPopup();
        }

        private void Open()
        {
            if (associatedControl == null || !IsHandleCreated) return;
            var element = PopupEditorElement;
            if (element.Popup == null)
            {
                associatedControl.Parent?.Controls.Remove(associatedControl);
                associatedControl.Visible = true;
                var host = new ToolStripControlHost(associatedControl) { AutoSize = false, Size = associatedControl.Size, Margin = Padding.Empty, Padding = Padding.Empty };
                element.Popup = new ToolStripDropDown { Padding = Padding.Empty };
                element.Popup.Items.Add(host);
                element.Popup.Closed += (s, e) => element.OnPopupClosed();
            }
            element.Popup.Show(this, new Point(0, Height));
            element.OnPopupOpened();
        }

        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>Children: 0 the text, 1 fill, 2 border.</summary>
    public class RadPopupEditorElement : LightVisualElement
    {
        internal Action Opener;
        internal Action Closer;

        protected override void CreateChildElements()
        {
            Children.Add(new RadDropDownListEditableAreaElement());
            Children.Add(new FillPrimitive());
            Children.Add(new BorderPrimitive());
        }

        internal ToolStripDropDown Popup { get; set; }
        public bool IsPopupOpen => Popup != null && Popup.Visible;

        public event EventHandler PopupOpened;
        public event EventHandler PopupClosed;

        public void ShowPopup() => Opener?.Invoke();
        public void ClosePopup() => Closer?.Invoke();

        internal void OnPopupOpened() => PopupOpened?.Invoke(this, EventArgs.Empty);
        internal void OnPopupClosed() => PopupClosed?.Invoke(this, EventArgs.Empty);
    }
}
