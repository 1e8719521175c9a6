// Stand-in for DTI ImageMan's WinForms viewer (DTI.ImageMan.Winforms): a panel that shows its
// images (System.Drawing bitmaps, each page of a multi-page TIFF as one image) at a zoom level or
// fitted to the panel, pages through them and saves them as a TIFF.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Windows.Forms;
using DTI.ImageMan.Codecs;

namespace DTI.ImageMan.Winforms
{
    public enum ScaleMode { None, Fit, ScaleToFit, FitWidth, FitHeight }
    public enum MouseFunctions { False, Default }
    public enum MouseWheelBehaviors { Normal, Scroll }
    public enum Scrollbars { None, Both }

    public class Viewer : Panel
    {
        private ScaleMode _scaleMode = ScaleMode.None;
        private float _zoomLevel = 100f;
        private Scrollbars _scrollbars = Scrollbars.None;

        public Viewer()
        {
            DoubleBuffered = true;
            Images = new ImageCollection(() => { if (_scaleMode != ScaleMode.None) Fit(); Relayout(); });
        }

        public ImageCollection Images { get; }

        public bool AdjustVerticalResolution { get; set; }
        public bool AntialiasDisplay { get; set; }
        public bool AsyncLoad { get; set; }
        public bool AutoCenter { get; set; } = true;
        public bool AutoRefresh { get; set; } = true;
        public MouseFunctions LeftButtonBehavior { get; set; }
        public MouseFunctions RightButtonBehavior { get; set; }
        public MouseWheelBehaviors MouseWheelBehavior { get; set; }
        public int MouseWheelScrollDelta { get; set; }
        public int MouseZoomPercentage { get; set; }
        public bool ScaleMouseEventCoordinates { get; set; }
        public Point ScrollableOrigin { get; set; }
        public Size ScrollableRegion { get; set; }
        public bool ScrollOnMouseWheel { get; set; }

        public Scrollbars Scrollbars
        {
            get => _scrollbars;
            set { _scrollbars = value; Relayout(); }
        }

        /// <summary>Percent of the image's pixel size; setting it leaves the fit modes.</summary>
        public float ZoomLevel
        {
            get => _zoomLevel;
            set { _zoomLevel = value; _scaleMode = ScaleMode.None; Relayout(); }
        }

        /// <summary>The fit modes set ZoomLevel from the current image and the panel's size.</summary>
        public ScaleMode AutoScaleMode
        {
            get => _scaleMode;
            set { _scaleMode = value; Fit(); Relayout(); }
        }

        /// <summary>Loads every page of the image file.</summary>
        public void Load(string fileName)
        {
            var pages = new List<ImImage>();
            using (var stream = new MemoryStream(File.ReadAllBytes(fileName)))
            using (var image = Image.FromStream(stream))
            {
                int count = image.FrameDimensionsList.Length > 0 ? image.GetFrameCount(FrameDimension.Page) : 1;
                for (int i = 0; i < count; i++)
                {
                    if (count > 1) image.SelectActiveFrame(FrameDimension.Page, i);
                    var page = new Bitmap(image);
                    page.SetResolution(image.HorizontalResolution, image.VerticalResolution);
                    pages.Add(new ImImage(page));
                }
            }
            Images.Reset(pages);
        }

        public void Save(string fileName, TifEncoder encoder)
        {
            using (var stream = File.Create(fileName)) encoder.Write(Images.All, stream);
        }

        /// <summary>Writes the TIFF and rewinds the stream so that it can be read on.</summary>
        public void Save(Stream stream, TifEncoder encoder)
        {
            encoder.Write(Images.All, stream);
            stream.Position = 0;
        }

        protected override void OnResize(EventArgs e)
        {
            base.OnResize(e);
            if (_scaleMode != ScaleMode.None) { Fit(); Relayout(); }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var image = Images.CurrentImage;
            if (image == null) return;
            Size size = ScaledSize(image);
            int x = AutoScrollPosition.X, y = AutoScrollPosition.Y;
            if (AutoCenter)
            {
                x += Math.Max(0, (ClientSize.Width - size.Width) / 2);
                y += Math.Max(0, (ClientSize.Height - size.Height) / 2);
            }
            e.Graphics.DrawImage(image.Bitmap, new Rectangle(x, y, size.Width, size.Height));
        }

        private Size ScaledSize(ImImage image) =>
            new Size((int)(image.Width * _zoomLevel / 100f), (int)(image.Height * _zoomLevel / 100f));

        private void Fit()
        {
            var image = Images.CurrentImage;
            if (image == null || _scaleMode == ScaleMode.None || ClientSize.Width == 0) return;
            float byWidth = ClientSize.Width * 100f / image.Width;
            float byHeight = ClientSize.Height * 100f / image.Height;
            _zoomLevel = _scaleMode == ScaleMode.FitWidth ? byWidth
                       : _scaleMode == ScaleMode.FitHeight ? byHeight : Math.Min(byWidth, byHeight);
        }

        private void Relayout()
        {
            var image = Images.CurrentImage;
            AutoScroll = _scrollbars == Scrollbars.Both && image != null;
            AutoScrollMinSize = AutoScroll ? ScaledSize(image) : Size.Empty;
            Invalidate();
        }
    }

    public class ImageCollection
    {
        private readonly List<ImImage> _images = new List<ImImage>();
        private readonly Action _changed;
        private int _current = -1;

        internal ImageCollection(Action changed) { _changed = changed; }

        internal IList<ImImage> All => _images;

        public bool LoadAttributes { get; set; }
        public int Count => _images.Count;

        public ImImage this[int index]
        {
            get => _images[index];
            set { _images[index] = value; _changed(); }
        }

        /// <summary>Zero-based; -1 while the viewer holds no image.</summary>
        public int CurrentImageIndex
        {
            get => _current;
            set { _current = _images.Count == 0 ? -1 : Math.Max(0, Math.Min(value, _images.Count - 1)); _changed(); }
        }

        public ImImage CurrentImage => _current >= 0 ? _images[_current] : null;

        public void Add(ImImage image)
        {
            _images.Add(image);
            if (_current < 0) _current = 0;
            _changed();
        }

        public void MoveFirst() => CurrentImageIndex = 0;
        public void MoveLast() => CurrentImageIndex = _images.Count - 1;
        public void MoveNext() => CurrentImageIndex = _current + 1;
        public void MovePrevious() => CurrentImageIndex = _current - 1;

        internal void Reset(IEnumerable<ImImage> images)
        {
            _images.Clear();
            _images.AddRange(images);
            _current = _images.Count > 0 ? 0 : -1;
            _changed();
        }
    }
}
