// Stand-in for DTI ImageMan's image, rotate command and TIFF encoder (DTI.ImageMan,
// DTI.ImageMan.Commands, DTI.ImageMan.Codecs): images are System.Drawing bitmaps, and the TIFF
// encoder writes a real multi-page TIFF through LibTiff.NET. Only the members the suite calls.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Imaging;
using System.IO;
using BitMiracle.LibTiff.Classic;

namespace DTI.ImageMan
{
    public class ImImage
    {
        public ImImage(Bitmap bitmap) { Bitmap = bitmap; }

        internal Bitmap Bitmap { get; }
        public int Width => Bitmap.Width;
        public int Height => Bitmap.Height;

        /// <summary>Dots per inch, X and Y.</summary>
        public PointF Resolution => new PointF(Bitmap.HorizontalResolution, Bitmap.VerticalResolution);

        public void Print(Graphics graphics, Rectangle destination) => graphics.DrawImage(Bitmap, destination);
    }
}

namespace DTI.ImageMan.Commands
{
    public class RotateCommand
    {
        private readonly float _angle;
        private readonly Color _fill;

        /// <summary>Angle in degrees counter-clockwise: 90 turns the image left, 270 right.</summary>
        public RotateCommand(float angle) : this(angle, Color.White) { }

        /// <summary>The fill colour covers the corners that an angle off the quarter turns uncovers.</summary>
        public RotateCommand(float angle, Color fill) { _angle = angle; _fill = fill; }

        public ImImage Process(ImImage image)
        {
            var source = image.Bitmap;
            float angle = ((_angle % 360) + 360) % 360;
            Bitmap result;
            if (angle % 90 == 0)
            {
                result = new Bitmap(source);
                result.RotateFlip(angle == 90 ? RotateFlipType.Rotate270FlipNone
                                : angle == 180 ? RotateFlipType.Rotate180FlipNone
                                : angle == 270 ? RotateFlipType.Rotate90FlipNone : RotateFlipType.RotateNoneFlipNone);
            }
            else
            {
                double rad = angle * Math.PI / 180;
                double cos = Math.Abs(Math.Cos(rad)), sin = Math.Abs(Math.Sin(rad));
                result = new Bitmap((int)Math.Ceiling(source.Width * cos + source.Height * sin),
                                    (int)Math.Ceiling(source.Width * sin + source.Height * cos));
                using (var g = Graphics.FromImage(result))
                {
                    g.Clear(_fill);
                    g.InterpolationMode = InterpolationMode.HighQualityBicubic;
                    g.TranslateTransform(result.Width / 2f, result.Height / 2f);
                    g.RotateTransform(-angle);
                    g.DrawImage(source, -source.Width / 2f, -source.Height / 2f, source.Width, source.Height);
                }
            }
            result.SetResolution(source.HorizontalResolution, source.VerticalResolution);
            return new ImImage(result);
        }
    }
}

namespace DTI.ImageMan.Codecs
{
    public enum TifCompression { None, Deflate }

    public class TifEncoder
    {
        public TifCompression Compression { get; set; } = TifCompression.None;

        /// <summary>Writes the images as the pages of one TIFF, 24-bit RGB, to the stream; the stream stays open.</summary>
        internal void Write(IList<ImImage> images, Stream stream)
        {
            using (Tiff tif = Tiff.ClientOpen("image.tif", "w", stream, new OpenStream()))
            {
                for (int p = 0; p < images.Count; p++)
                {
                    using (var rgb = new Bitmap(images[p].Width, images[p].Height, PixelFormat.Format24bppRgb))
                    {
                        using (var g = Graphics.FromImage(rgb)) g.DrawImage(images[p].Bitmap, 0, 0, rgb.Width, rgb.Height);
                        tif.SetField(TiffTag.SUBFILETYPE, FileType.PAGE);
                        tif.SetField(TiffTag.PAGENUMBER, p, images.Count);
                        tif.SetField(TiffTag.IMAGEWIDTH, rgb.Width);
                        tif.SetField(TiffTag.IMAGELENGTH, rgb.Height);
                        tif.SetField(TiffTag.BITSPERSAMPLE, 8);
                        tif.SetField(TiffTag.SAMPLESPERPIXEL, 3);
                        tif.SetField(TiffTag.PHOTOMETRIC, Photometric.RGB);
                        tif.SetField(TiffTag.PLANARCONFIG, PlanarConfig.CONTIG);
                        tif.SetField(TiffTag.ROWSPERSTRIP, 16);
                        tif.SetField(TiffTag.COMPRESSION, Compression == TifCompression.Deflate ? BitMiracle.LibTiff.Classic.Compression.ADOBE_DEFLATE : BitMiracle.LibTiff.Classic.Compression.NONE);
                        tif.SetField(TiffTag.XRESOLUTION, (double)images[p].Resolution.X);
                        tif.SetField(TiffTag.YRESOLUTION, (double)images[p].Resolution.Y);
                        tif.SetField(TiffTag.RESOLUTIONUNIT, ResUnit.INCH);

                        var data = rgb.LockBits(new Rectangle(0, 0, rgb.Width, rgb.Height), ImageLockMode.ReadOnly, PixelFormat.Format24bppRgb);
                        var row = new byte[rgb.Width * 3];
                        for (int y = 0; y < rgb.Height; y++)
                        {
                            System.Runtime.InteropServices.Marshal.Copy(data.Scan0 + y * data.Stride, row, 0, row.Length);
                            for (int x = 0; x < row.Length; x += 3) { byte b = row[x]; row[x] = row[x + 2]; row[x + 2] = b; }
                            tif.WriteScanline(row, y);
                        }
                        rgb.UnlockBits(data);
                        tif.WriteDirectory();
                    }
                }
            }
        }

        /// <summary>Leaves the caller's stream open when the TIFF is closed.</summary>
        private class OpenStream : TiffStream
        {
            public override void Close(object clientData) { }
        }
    }
}
