// Stands in for Telerik UI for WinForms: RadProgressBar is a real ProgressBar; Value1 is its Value.
using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    public class RadProgressBar : ProgressBar, ISupportInitialize
    {
        private readonly RadElementTree tree;

        public RadProgressBar()
        {
            tree = new RadElementTree(this, new LightVisualElement());
        }

        public RootRadElement RootElement => tree.RootElement;
        public RadElementTree ElementTree => tree;
        public RadElement GetChildAt(int index) => tree.RootElement.GetChildAt(index);
        public string ThemeName { get; set; }
        /// <summary>
        /// This and Value2 are only stored here, so neither is drawn, unlike Telerik, which shows
        /// them on the bar.
        /// </summary>
        public bool ShowProgressIndicators { get; set; }
        public int Value2 { get; set; }

        public int Value1
        {
            get => Value;
            set => Value = Math.Max(Minimum, Math.Min(Maximum, value));
        }

        [Browsable(true)]
        public override string Text { get => base.Text; set => base.Text = value; }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
