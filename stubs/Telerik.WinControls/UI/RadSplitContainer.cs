// Stands in for Telerik UI for WinForms: RadSplitContainer lays its SplitPanels side by side
// (Orientation Vertical) or one above the other (Horizontal), with a splitter between each pair that
// the mouse can drag. A panel of SizeMode Absolute keeps its AbsoluteSize; the others share what is
// left: an equal part, moved by AutoSizeScale (a fraction of it). SplitterCorrection is the Designer's
// record in pixels of the same move, already held in the scale, so it is not added again.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using Telerik.WinControls.UI.Docking;

namespace Telerik.WinControls.UI
{
    public class RadSplitContainer : RadControl
    {
        private Orientation orientation = Orientation.Vertical;
        private int splitterWidth = 4;
        private int dragIndex = -1, dragStart;

        public RadSplitContainer()
        {
            SplitPanels = new SplitPanelCollection(this);
        }

        public SplitPanelCollection SplitPanels { get; }
        public SplitPanelSizeInfo SizeInfo { get; } = new SplitPanelSizeInfo();

        public event SplitterEventHandler SplitterMoved;

        public Orientation Orientation
        {
            get => orientation;
            set { orientation = value; PerformLayout(); }
        }

        public int SplitterWidth
        {
            get => splitterWidth;
            set { splitterWidth = value; PerformLayout(); }
        }

        private bool Across => orientation == Orientation.Vertical;
        private int Length(Size s) => Across ? s.Width : s.Height;

        private List<SplitPanel> Shown => SplitPanels.Where(p => !p.Collapsed).ToList();

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (e.Control is SplitPanel p) p.SizeInfo.Changed = PerformLayout;
        }

        protected override void OnLayout(LayoutEventArgs e)
        {
            base.OnLayout(e);
            var shown = Shown;
            foreach (var p in SplitPanels) p.Visible = !p.Collapsed;
            if (shown.Count == 0) return;
            int total = Length(ClientSize) - splitterWidth * (shown.Count - 1);
            // Every SizeMode except Absolute shares the free length the same way here, so Relative
            // and Fill act like Auto, whereas in Telerik a Fill panel takes the space the other
            // panels leave.
            var fill = shown.Where(p => p.SizeInfo.SizeMode != SplitPanelSizeMode.Absolute).ToList();
            int free = total - shown.Except(fill).Sum(p => Length(p.SizeInfo.AbsoluteSize));
            int pos = 0;
            for (int i = 0; i < shown.Count; i++)
            {
                var p = shown[i];
                int len;
                if (!fill.Contains(p)) len = Length(p.SizeInfo.AbsoluteSize);
                else if (p == fill.Last()) len = total - pos + splitterWidth * i;
                else
                {
                    var scale = Across ? p.SizeInfo.AutoSizeScale.Width : p.SizeInfo.AutoSizeScale.Height;
                    len = (int)(free * (1.0 / fill.Count + scale));
                }
                len = Math.Max(0, len);
                p.Bounds = Across ? new Rectangle(pos, 0, len, ClientSize.Height) : new Rectangle(0, pos, ClientSize.Width, len);
                pos += len + splitterWidth;
            }
        }

        private int SplitterAt(Point pt)
        {
            var shown = Shown;
            for (int i = 0; i < shown.Count - 1; i++)
            {
                int end = Across ? shown[i].Right : shown[i].Bottom, at = Across ? pt.X : pt.Y;
                if (at >= end && at < end + splitterWidth) return i;
            }
            return -1;
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            dragIndex = SplitterAt(e.Location);
            dragStart = Across ? e.X : e.Y;
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            Cursor = dragIndex >= 0 || SplitterAt(e.Location) >= 0 ? (Across ? Cursors.VSplit : Cursors.HSplit) : Cursors.Default;
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            if (dragIndex < 0) return;
            int delta = (Across ? e.X : e.Y) - dragStart;
            var shown = Shown;
            int free = Length(ClientSize) - splitterWidth * (shown.Count - 1)
                - shown.Where(p => p.SizeInfo.SizeMode == SplitPanelSizeMode.Absolute).Sum(p => Length(p.SizeInfo.AbsoluteSize));
            Move(shown[dragIndex], delta, free);
            Move(shown[dragIndex + 1], -delta, free);
            dragIndex = -1;
            PerformLayout();
            SplitterMoved?.Invoke(this, new SplitterEventArgs(e.X, e.Y, e.X, e.Y));
        }

        private void Move(SplitPanel p, int delta, int free)
        {
            var d = Across ? new Size(delta, 0) : new Size(0, delta);
            float f = (float)delta / Math.Max(1, free);
            if (p.SizeInfo.SizeMode == SplitPanelSizeMode.Absolute) p.SizeInfo.AbsoluteSize += d;
            else p.SizeInfo.AutoSizeScale += Across ? new SizeF(f, 0) : new SizeF(0, f);
        }
    }

    /// <summary>The SplitPanels among the container's controls, by index or by name.</summary>
    public class SplitPanelCollection : IEnumerable<SplitPanel>
    {
        private readonly Control owner;

        internal SplitPanelCollection(Control owner) { this.owner = owner; }

        private IEnumerable<SplitPanel> Panels => owner.Controls.OfType<SplitPanel>();

        public int Count => Panels.Count();
        public SplitPanel this[int index] => Panels.ElementAt(index);
        public SplitPanel this[string name] => Panels.FirstOrDefault(p => p.Name == name);
        public void Add(SplitPanel panel) => owner.Controls.Add(panel);
        public void AddRange(params SplitPanel[] panels) { foreach (var p in panels) Add(p); }
        public IEnumerator<SplitPanel> GetEnumerator() => Panels.GetEnumerator();
        System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator() => GetEnumerator();
    }

    public class SplitPanel : Panel, ISupportInitialize
    {
        private readonly RadElementTree tree;
        private bool collapsed;

        public SplitPanel()
        {
            tree = new RadElementTree(this, new RadPanelElement());
        }

        public RootRadElement RootElement => tree.RootElement;
        public RadElementTree ElementTree => tree;
        public RadElement GetChildAt(int index) => tree.RootElement.GetChildAt(index);
        /// <summary>
        /// Only the name is kept here, while Telerik applies the named theme.
        /// </summary>
        public string ThemeName { get; set; }
        public SplitPanelSizeInfo SizeInfo { get; } = new SplitPanelSizeInfo();

        [Browsable(true)]
        public override string Text { get => base.Text; set => base.Text = value; }

        public bool Collapsed
        {
            get => collapsed;
            set { collapsed = value; Parent?.PerformLayout(); }
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}

namespace Telerik.WinControls.UI.Docking
{
    public enum SplitPanelSizeMode { Auto, Absolute, Relative, Fill }

    public class SplitPanelSizeInfo
    {
        private SizeF autoSizeScale;
        private Size splitterCorrection, absoluteSize;
        private SplitPanelSizeMode sizeMode;

        internal Action Changed { get; set; }

        public SizeF AutoSizeScale { get => autoSizeScale; set { autoSizeScale = value; Changed?.Invoke(); } }
        public Size SplitterCorrection { get => splitterCorrection; set { splitterCorrection = value; Changed?.Invoke(); } }
        public Size AbsoluteSize { get => absoluteSize; set { absoluteSize = value; Changed?.Invoke(); } }
        public SplitPanelSizeMode SizeMode { get => sizeMode; set { sizeMode = value; Changed?.Invoke(); } }
    }
}
