// Stand-in for the brush engine ActiveX controls (a renderer): every brush draws plain round
// strokes in its colour, the spray scatters dots, an eraser paints its paper, and the repaint
// bitmap keeps a copy of the canvas. The interpolation method and interval are kept, not used:
// segments are straight.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using ActiveXStandIns;

namespace WITPBRUSH5Lib
{
    public enum tINTERPOLATIONMETHOD
    {
        ITM_SPLINE = 1,
        WIT_METHOD_CURVE = 1,
    }
}

namespace AxWITPBRUSH5Lib
{
    /// <summary>What a brush and an eraser share: the widths, the input ratio and the stroke.</summary>
    public abstract class PenControl : StandInControl
    {
        int inputRatio = 1;
        WITPBRUSH5Lib.tINTERPOLATIONMETHOD interpolationMethod;
        int interpolationInterval;
        protected bool antiAlias;
        protected Point last;

        public int MinLineWidth { get; set; }
        public int MaxLineWidth { get; set; }
        protected abstract Color Ink { get; }

        public void SetInputOverSamplingRatio(int ratio) { inputRatio = ratio; }
        public void SetInterpolationMethod(WITPBRUSH5Lib.tINTERPOLATIONMETHOD method) { interpolationMethod = method; }
        public void SetInterpolationInterval(int interval) { interpolationInterval = interval; }

        /// <summary>Starts a stroke with a dot at the point.</summary>
        public void PointTo(int hDC, int hBmpDC, int x, int y, int p, int flag)
        {
            last = ToPixels(x, y);
            float w = LineWidth(p);
            Draw(hBmpDC, antiAlias, g =>
            {
                using (Brush ink = new SolidBrush(Ink)) g.FillEllipse(ink, last.X - w / 2, last.Y - w / 2, w, w);
            });
        }

        /// <summary>Draws the segment from the last point.</summary>
        public void LineTo(int hDC, int hBmpDC, int x, int y, int p, int queued, int flag)
        {
            Point from = last;
            last = ToPixels(x, y);
            Draw(hBmpDC, antiAlias, g =>
            {
                using (Pen ink = new Pen(Ink, LineWidth(p)) { StartCap = LineCap.Round, EndCap = LineCap.Round })
                    g.DrawLine(ink, from, last);
            });
        }

        protected Point ToPixels(int x, int y) { return new Point(x / inputRatio, y / inputRatio); }

        /// <summary>MinLineWidth at no pressure to MaxLineWidth at full pressure.</summary>
        protected float LineWidth(int p) { return MinLineWidth + (MaxLineWidth - MinLineWidth) * (float)p / MaxPressure; }
    }

    public class AxWitPBrushCtl5 : PenControl
    {
        static readonly Random scatter = new Random();

        public Color Color { get; set; }
        public int SprayType { get; set; }
        public Image BrTransparencyBmp { get; set; }
        public Image BrLightShadeBmp { get; set; }
        protected override Color Ink { get { return Color; } }

        /// <summary>The stand-in draws every kind of brush alike, on every paper.</summary>
        public void Initialize(int kind, int texture, bool reset) { }
        public void SetAntiAlias(bool antiAlias) { this.antiAlias = antiAlias; }

        public void SprayTo(int hDC, int hBmpDC, int x, int y, int p, int flag)
        {
            last = ToPixels(x, y);
            Spray(hBmpDC, last, last, LineWidth(p));
        }

        public void SprayLineTo(int hDC, int hBmpDC, int x, int y, int p, int queued, int flag)
        {
            Point from = last;
            last = ToPixels(x, y);
            Spray(hBmpDC, from, last, LineWidth(p));
        }

        /// <summary>Scatters dots within the width around points half a width apart along the segment.</summary>
        void Spray(int hBmpDC, Point from, Point to, float w)
        {
            var dots = new List<PointF>();
            double length = Math.Sqrt((to.X - from.X) * (to.X - from.X) + (to.Y - from.Y) * (to.Y - from.Y));
            int steps = (int)(2 * length / Math.Max(w, 1)) + 1;
            for (int i = 0; i < steps; i++)
            {
                float cx = from.X + (to.X - from.X) * i / (float)steps, cy = from.Y + (to.Y - from.Y) * i / (float)steps;
                for (int d = 0; d < w; d++)
                {
                    double angle = scatter.NextDouble() * 2 * Math.PI, r = scatter.NextDouble() * w / 2;
                    dots.Add(new PointF(cx + (float)(r * Math.Cos(angle)), cy + (float)(r * Math.Sin(angle))));
                }
            }
            Draw(hBmpDC, false, g =>
            {
                using (Brush ink = new SolidBrush(Color))
                    foreach (PointF dot in dots) g.FillRectangle(ink, dot.X, dot.Y, 1, 1);
            });
        }
    }

    public class AxWitPEraserCtl5 : PenControl
    {
        /// <summary>The papers by texture: white paper, drawing paper, canvas.</summary>
        static readonly Color[] Papers = { Color.White, Color.FromArgb(250, 240, 215), Color.FromArgb(225, 215, 190) };
        Color paper = Color.White;
        protected override Color Ink { get { return paper; } }

        public void Initialize(int texture) { paper = Papers[texture]; }

        /// <summary>Fills the rectangle, in pixels, with the paper.</summary>
        public void FillRect(int hDC, int hBmpDC, int x, int y, int w, int h)
        {
            Draw(hBmpDC, false, g =>
            {
                using (Brush ink = new SolidBrush(paper)) g.FillRectangle(ink, x, y, w, h);
            });
        }
    }

    public class AxWitRepaintBitmapCtl5 : StandInControl
    {
        Bitmap bitmap;

        /// <summary>The key that names this bitmap to the brushes and erasers.</summary>
        public int BitmapDC { get; private set; }
        public int BitmapWidth { get { return bitmap.Width; } }
        public int BitmapHeight { get { return bitmap.Height; } }

        /// <summary>Makes a white bitmap of that size.</summary>
        public void CreateBmp(int w, int h)
        {
            bitmap = new Bitmap(w, h);
            using (Graphics g = Graphics.FromImage(bitmap)) g.Clear(Color.White);
            Bitmaps.Add(bitmap);
            BitmapDC = Bitmaps.Count;
        }

        /// <summary>
        /// Puts the bitmap back on the canvas once the paint under way is over, since Mono's
        /// double buffer covers what is drawn on the window during a paint.
        /// </summary>
        public void Repaint(int hDC)
        {
            Canvas.BeginInvoke((Action)(() =>
            {
                using (Graphics g = Canvas.CreateGraphics()) g.DrawImageUnscaled(bitmap, 0, 0);
            }));
        }
    }
}
