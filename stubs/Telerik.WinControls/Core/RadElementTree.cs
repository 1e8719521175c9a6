// Stands in for Telerik UI for WinForms: ties a root element to the real control that shows it.
using System;
using System.Windows.Forms;

namespace Telerik.WinControls
{
    /// <summary>
    /// The element tree of one control. The first child of the root is the control's main element;
    /// its Text, Font and ForeColor follow the control and the other way round, and any element's
    /// ToolTipText becomes the control's tool tip.
    /// </summary>
    public class RadElementTree
    {
        private static ToolTip toolTip;
        private bool syncing;

        public RadElementTree(Control control, params RadElement[] children)
        {
            Control = control;
            RootElement = new RootRadElement();
            RootElement.ElementTree = this;
            RootElement.Children.AddRange(children);
            control.TextChanged += (s, e) => Sync(() => { if (MainElement is RadItem item) item.Text = control.Text; });
            control.SizeChanged += (s, e) => Arrange();
            Arrange();
        }

        public Control Control { get; }
        public RootRadElement RootElement { get; }
        public RadElement MainElement => RootElement.GetChildAt(0);

        /// <summary>Lays the whole tree over the control's client area.</summary>
        public void Arrange()
        {
            RootElement.Arrange(new System.Drawing.RectangleF(System.Drawing.PointF.Empty, Control.ClientSize));
        }

        /// <summary>The innermost visible element whose bounds hold the point (control coordinates).</summary>
        public RadElement GetElementAtPoint(System.Drawing.Point point)
        {
            RadElement found = null;
            for (var e = (RadElement)RootElement; e != null;)
            {
                found = e;
                RadElement next = null;
                for (int i = e.Children.Count - 1; i >= 0 && next == null; i--)
                {
                    var child = e.Children[i];
                    if (child.Visibility == ElementVisibility.Visible && child.ControlBounds.Contains(point)) next = child;
                }
                e = next;
            }
            return found;
        }

        internal void OnElementPropertyChanged(RadElement element, string propertyName)
        {
            if (Control.IsHandleCreated && !Control.InvokeRequired) Control.Invalidate();
            if (propertyName == nameof(RadItem.ToolTipText) && element is RadItem item)
            {
                toolTip = toolTip ?? new ToolTip();
                toolTip.SetToolTip(Control, item.ToolTipText);
                return;
            }
            if (element != MainElement || !(element is VisualElement visual)) return;
            Sync(() =>
            {
                switch (propertyName)
                {
                    case nameof(RadItem.Text):
                        if (Control.Text != ((RadItem)visual).Text) Control.Text = ((RadItem)visual).Text;
                        break;
                    case nameof(VisualElement.Font):
                        if (visual.HasLocalValue(VisualElement.FontProperty)) Control.Font = visual.Font;
                        break;
                    case nameof(VisualElement.ForeColor):
                        if (visual.HasLocalValue(VisualElement.ForeColorProperty)) Control.ForeColor = visual.ForeColor;
                        break;
                }
            });
        }

        private void Sync(Action action)
        {
            if (syncing) return;
            syncing = true;
            try { action(); } finally { syncing = false; }
        }
    }
}
