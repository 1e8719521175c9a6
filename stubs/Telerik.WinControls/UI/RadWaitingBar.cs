// Stands in for Telerik UI for WinForms: RadWaitingBar draws a turning ring of dots (DotsRing and
// Custom styles) or a sliding block (the others) while it waits, driven by a timer.
using System;
using System.Collections.ObjectModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;
using Telerik.WinControls.Enumerations;

namespace Telerik.WinControls.UI
{
    public class RadWaitingBar : RadControl
    {
        private readonly Timer timer = new Timer { Interval = 80 };
        private int step;

        public RadWaitingBar()
        {
            timer.Tick += (s, e) => { step++; Invalidate(); };
            WaitingIndicators = new WaitingBarIndicatorCollection(WaitingBarElement.ContentElement);
        }

        protected override void CreateChildItems(RadElement parent) => parent.Children.Add(new RadWaitingBarElement());

        public RadWaitingBarElement WaitingBarElement => (RadWaitingBarElement)GetChildAt(0);
        /// <summary>
        /// Indicators added here join the content element's children, but OnPaint below never draws
        /// them, while in Telerik they are the moving parts of the bar.
        /// </summary>
        public WaitingBarIndicatorCollection WaitingIndicators { get; }
        public bool IsWaiting => timer.Enabled;
        public bool ShowText { get; set; }

        public int WaitingSpeed
        {
            get => WaitingBarElement.WaitingSpeed;
            set { WaitingBarElement.WaitingSpeed = value; timer.Interval = Math.Max(15, 150 - value); }
        }

        /// <summary>
        /// Only stored on the element in this stub: the sliding block is always a quarter of the
        /// width (at least 10) wide and the full height, while in Telerik the indicator takes this
        /// size.
        /// </summary>
        public Size WaitingIndicatorSize
        {
            get => WaitingBarElement.WaitingIndicatorSize;
            set => WaitingBarElement.WaitingIndicatorSize = value;
        }

        public WaitingBarStyles WaitingStyle
        {
            get => WaitingBarElement.ContentElement.WaitingStyle;
            set => WaitingBarElement.ContentElement.WaitingStyle = value;
        }

        public void StartWaiting() => OnUiThread(() => { timer.Start(); Invalidate(); });
        public void StopWaiting() => OnUiThread(() => { timer.Stop(); Invalidate(); });
        public void ResetWaiting() => OnUiThread(() => { step = 0; Invalidate(); });

        private void OnUiThread(Action action)
        {
            if (InvokeRequired) BeginInvoke(action); else action();
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (ShowText && !string.IsNullOrEmpty(Text))
                TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, ForeColor, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
            if (!IsWaiting) return;
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias;
            var color = ForeColor == DefaultForeColor ? Color.SteelBlue : ForeColor;
            if (WaitingStyle == WaitingBarStyles.DotsRing || WaitingStyle == WaitingBarStyles.Custom)
            {
                const int dots = 8;
                float r = Math.Min(Width, Height) / 2f - 6, cx = Width / 2f, cy = Height / 2f;
                for (int i = 0; i < dots; i++)
                {
                    double a = 2 * Math.PI * i / dots;
                    int alpha = 60 + 195 * ((i + step) % dots) / (dots - 1);
                    using (var b = new SolidBrush(Color.FromArgb(alpha, color)))
                        e.Graphics.FillEllipse(b, cx + r * (float)Math.Cos(a) - 4, cy + r * (float)Math.Sin(a) - 4, 8, 8);
                }
            }
            else
            {
                int w = Math.Max(10, Width / 4), x = step * 6 % (Width + w) - w;
                using (var b = new SolidBrush(color)) e.Graphics.FillRectangle(b, x, 0, w, Height);
            }
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) timer.Dispose();
            base.Dispose(disposing);
        }
    }

    /// <summary>Children: 0 the content element (child 0 the separator, then the indicators).</summary>
    public class RadWaitingBarElement : LightVisualElement
    {
        protected override void CreateChildElements() => Children.Add(new WaitingBarContentElement());

        public WaitingBarContentElement ContentElement => (WaitingBarContentElement)Children[0];
        public int WaitingSpeed { get; set; } = 1;
        public Size WaitingIndicatorSize { get; set; } = new Size(50, 14);
    }

    public class WaitingBarContentElement : LightVisualElement
    {
        protected override void CreateChildElements() => Children.Add(new WaitingBarSeparatorElement());

        public WaitingBarStyles WaitingStyle { get; set; }
    }

    public class WaitingBarSeparatorElement : LightVisualElement
    {
        public bool Dash { get; set; }
    }

    public class WaitingBarIndicatorElement : LightVisualElement { }

    /// <summary>Child 0 is the ring's element.</summary>
    public class DotsRingWaitingBarIndicatorElement : WaitingBarIndicatorElement
    {
        protected override void CreateChildElements() => Children.Add(new LightVisualElement());
    }

    public class WaitingBarIndicatorCollection : Collection<WaitingBarIndicatorElement>
    {
        private readonly RadElement content;

        internal WaitingBarIndicatorCollection(RadElement content) { this.content = content; }

        protected override void InsertItem(int index, WaitingBarIndicatorElement item)
        {
            base.InsertItem(index, item);
            content.Children.Add(item);
        }

        protected override void RemoveItem(int index)
        {
            content.Children.Remove(this[index]);
            base.RemoveItem(index);
        }

        protected override void ClearItems()
        {
            foreach (var item in this) content.Children.Remove(item);
            base.ClearItems();
        }
    }
}
