// Stands in for Telerik UI for WinForms: the element tree that each control carries beside its real
// WinForms control. Elements hold values and children; the host control draws, not the elements.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Telerik.WinControls
{
    public class RadElement : RadObject
    {
        public static readonly RadProperty VisibilityProperty =
            RadProperty.Register("Visibility", typeof(ElementVisibility), typeof(RadElement), ElementVisibility.Visible);
        public static readonly RadProperty EnabledProperty =
            RadProperty.Register("Enabled", typeof(bool), typeof(RadElement), true);

        private RadElementTree elementTree;

        public RadElement()
        {
            Children = new RadElementCollection(this);
            CreateChildElements();
        }

        public RadElementCollection Children { get; }
        public RadElement Parent { get; internal set; }
        public string Name { get; set; } = string.Empty;
        public object Tag { get; set; }

        /// <summary>The tree of the control this element is in (Nothing while it is in none).</summary>
        public RadElementTree ElementTree
        {
            get
            {
                for (RadElement e = this; e != null; e = e.Parent)
                    if (e.elementTree != null) return e.elementTree;
                return null;
            }
            internal set { elementTree = value; }
        }

        public ElementVisibility Visibility
        {
            get => Get<ElementVisibility>(VisibilityProperty);
            set => SetValue(VisibilityProperty, value);
        }

        public bool Enabled
        {
            get => Get<bool>(EnabledProperty) && (Parent == null || Parent.Enabled);
            set => SetValue(EnabledProperty, value);
        }

        public bool IsFocused { get; private set; }
        public Padding Margin { get; set; }
        public Padding Padding { get; set; }
        public Size MinSize { get; set; }
        public Size MaxSize { get; set; }
        public bool AutoSize { get; set; } = true;
        public RadAutoSizeMode AutoSizeMode { get; set; }
        public bool StretchHorizontally { get; set; } = true;
        public bool StretchVertically { get; set; } = true;
        public ContentAlignment Alignment { get; set; } = ContentAlignment.TopLeft;
        /// <summary>
        /// ShouldHandleMouseInput, NotifyParentOnMouseInput, Shape and ZIndex are only stored,
        /// because no hit testing, clipping or paint order reads them here. Telerik's element layer
        /// uses them.
        /// </summary>
        public bool ShouldHandleMouseInput { get; set; } = true;
        public bool NotifyParentOnMouseInput { get; set; }
        public ElementShape Shape { get; set; }
        public int ZIndex { get; set; }

        /// <summary>Where Arrange last put the element, relative to its parent.</summary>
        public Rectangle Bounds { get; set; }
        public Size Size
        {
            get => Bounds.Size;
            set => Bounds = new Rectangle(Bounds.Location, value);
        }
        public SizeF DesiredSize { get; private set; }

        /// <summary>The element's bounds in the coordinates of its host control.</summary>
        public Rectangle ControlBounds
        {
            get
            {
                var r = Bounds;
                for (RadElement p = Parent; p != null; p = p.Parent)
                    r.Offset(p.Bounds.Location);
                return r;
            }
            set
            {
                var origin = Parent?.ControlBounds.Location ?? Point.Empty;
                Bounds = new Rectangle(value.X - origin.X, value.Y - origin.Y, value.Width, value.Height);
            }
        }

        public RadElement GetChildAt(int index)
        {
            return index >= 0 && index < Children.Count ? Children[index] : null;
        }

        public Point PointFromControl(Point point)
        {
            var origin = ControlBounds.Location;
            return new Point(point.X - origin.X, point.Y - origin.Y);
        }

        public Point PointToControl(Point point)
        {
            var origin = ControlBounds.Location;
            return new Point(point.X + origin.X, point.Y + origin.Y);
        }

        /// <summary>
        /// IsFocused takes whatever the host control's Focus returns and is never cleared when
        /// focus leaves, unlike Telerik, where it follows the element's focus.
        /// </summary>
        public virtual bool Focus()
        {
            var control = ElementTree?.Control;
            IsFocused = control != null && control.Focus();
            return IsFocused;
        }

        public void Measure(SizeF availableSize)
        {
            DesiredSize = Visibility == ElementVisibility.Collapsed ? SizeF.Empty : MeasureOverride(availableSize);
        }

        /// <summary>
        /// Bounds take the final rectangle's location and the ArrangeOverride size, with Margin,
        /// Alignment and the Stretch flags ignored. Telerik's layout applies those when it places
        /// an element.
        /// </summary>
        public void Arrange(RectangleF finalRect)
        {
            var size = ArrangeOverride(finalRect.Size);
            Bounds = Rectangle.Round(new RectangleF(finalRect.Location, size));
        }

        /// <summary>The largest wanted size of the children, within MinSize.</summary>
        protected virtual SizeF MeasureOverride(SizeF availableSize)
        {
            float w = MinSize.Width, h = MinSize.Height;
            foreach (var child in Children)
            {
                child.Measure(availableSize);
                w = Math.Max(w, child.DesiredSize.Width);
                h = Math.Max(h, child.DesiredSize.Height);
            }
            return new SizeF(w, h);
        }

        protected virtual SizeF ArrangeOverride(SizeF finalSize)
        {
            foreach (var child in Children)
                child.Arrange(new RectangleF(PointF.Empty, finalSize));
            return finalSize;
        }

        /// <summary>Called once from the constructor to add the element's own children.</summary>
        protected virtual void CreateChildElements() { }

        protected virtual Type ThemeEffectiveType => GetType();

        public void Invalidate() => ElementTree?.Control?.Invalidate();

        public event EventHandler Click;
        public event EventHandler DoubleClick;
        public event MouseEventHandler MouseDown;
        public event MouseEventHandler MouseUp;
        public event MouseEventHandler MouseMove;
        public event EventHandler MouseEnter;
        public event EventHandler MouseLeave;

        /// <summary>Raise the element's events; the control or strip that shows the element calls these.</summary>
        protected internal virtual void OnClick(EventArgs e) => Click?.Invoke(this, e);
        protected internal virtual void OnDoubleClick(EventArgs e) => DoubleClick?.Invoke(this, e);
        protected internal virtual void OnMouseDown(MouseEventArgs e) => MouseDown?.Invoke(this, e);
        protected internal virtual void OnMouseUp(MouseEventArgs e) => MouseUp?.Invoke(this, e);
        protected internal virtual void OnMouseMove(MouseEventArgs e) => MouseMove?.Invoke(this, e);
        protected internal virtual void OnMouseEnter(EventArgs e) => MouseEnter?.Invoke(this, e);
        protected internal virtual void OnMouseLeave(EventArgs e) => MouseLeave?.Invoke(this, e);

        protected override void OnPropertyChanged(string propertyName)
        {
            base.OnPropertyChanged(propertyName);
            ElementTree?.OnElementPropertyChanged(this, propertyName);
        }
    }
}
