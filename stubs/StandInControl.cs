// Stand-in: what the pen tablet and brush engine ActiveX controls share. They can't be had here
// (there is no COM), so these plain controls let the forms' own code run and show its result.
// The hDC that the forms pass can't be turned back into a Graphics under 64-bit Mono, so the
// stand-ins draw "on the canvas" through the window that the tablet's StartEvents was given, and
// a bitmap DC is a key of the stand-ins' own that names a repaint bitmap.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace ActiveXStandIns
{
    public class StandInControl : Control, ISupportInitialize
    {
        /// <summary>The top of the pressure scale: the tablet's full pressure, a brush's full width.</summary>
        internal const int MaxPressure = 1023;
        /// <summary>The window that the tablet's events come from, where the stand-ins draw.</summary>
        internal static Control Canvas;
        /// <summary>The repaint bitmaps; a bitmap DC is its place here plus one.</summary>
        internal static readonly List<Bitmap> Bitmaps = new List<Bitmap>();

        public AxHost.State OcxState { get; set; }
        public void BeginInit() { }
        public void EndInit() { }

        /// <summary>Runs the same drawing on the canvas and into the bitmap that hBmpDC names.</summary>
        internal static void Draw(int hBmpDC, bool antiAlias, Action<Graphics> paint)
        {
            using (Graphics canvas = Canvas.CreateGraphics(), bitmap = Graphics.FromImage(Bitmaps[hBmpDC - 1]))
            {
                foreach (Graphics g in new[] { canvas, bitmap })
                {
                    g.SmoothingMode = antiAlias ? System.Drawing.Drawing2D.SmoothingMode.AntiAlias : System.Drawing.Drawing2D.SmoothingMode.None;
                    paint(g);
                }
            }
        }
    }
}
