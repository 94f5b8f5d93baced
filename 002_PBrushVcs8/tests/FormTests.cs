/*
 * Drives the painting form through its own controls: radio buttons are clicked, and strokes are
 * made by raising the canvas's mouse events. The picture is then read back by copying the canvas's
 * pixels from the screen. Settle pumps the message queue after each step so that paints and queued
 * drawing land before any pixels are read. Parallel runs are switched off, so only one form is on
 * screen at a time while pixels are copied.
 */
using System;
using System.Drawing;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using AxWITPBRUSH5Lib;
using AxWITTABLET4Lib;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace PBrushVcs8.Tests
{
    /// <summary>
    /// Runs the program's own form on the X display: the buttons are clicked, the pen is the mouse
    /// on the canvas (the tablet stand-in), and the picture is read back from the screen.
    /// </summary>
    public class FormTests : IDisposable
    {
        /// <summary>
        /// The paper colour expected once the second texture's prompt is answered Yes; Count
        /// compares with distance 0, so this must match exactly.
        /// </summary>
        static readonly Color DrawingPaper = Color.FromArgb(250, 240, 215);
        /// <summary>
        /// xUnit makes a new instance for each test, so every test gets a fresh form, which Dispose
        /// closes.
        /// </summary>
        readonly frmPBrush form = new frmPBrush();
        readonly Control canvas;

        /// <summary>
        /// Show creates the window and its controls' handles; Settle then lets the first paint
        /// reach the screen before a test draws or copies pixels.
        /// </summary>
        public FormTests()
        {
            form.Show();
            canvas = Find<Control>("picDrawing");
            Settle();
        }

        public void Dispose()
        {
            // CloseTurnsTheTabletEventsOff has already closed the form, and closing a shown
            // non-modal form disposes it, so Close is skipped then.
            if (!form.IsDisposed) form.Close();
        }

        [Fact]
        public void StartShowsTheCanvasAndTheGroupsAndAppliesTheDefaults()
        {
            foreach (string group in new[] { "fraTool", "fraPenSize", "fraColor", "fraTexture" })
                Assert.True(Find<GroupBox>(group).Visible);
            Assert.Equal(1, Find<AxWitTabletCtl4>("TabletCtl").Enable);
            Assert.Equal(canvas.Size, new Size(Repaint.BitmapWidth, Repaint.BitmapHeight));
            Assert.Equal(new Size(64, 64), Find<AxWitPBrushCtl5>("PBrushCtl9").BrTransparencyBmp.Size);
            // Column 190 lies inside the span of every stroke (x 40 to 340), so before any drawing
            // the whole column must be white.
            Assert.Equal(canvas.ClientSize.Height, Count(Shot(), 190, Color.White));

            // The default brush must draw black about 6 pixels wide; AssertStroke accepts 5 to 7.
            Stroke(MouseButtons.Left, 100);
            AssertStroke(Color.Black, 6, Shot(), 100);
        }

        [Fact]
        public void StrokeDrawsOnTheCanvasAndIntoTheRepaintBitmap()
        {
            Stroke(MouseButtons.Left, 100);
            Assert.Equal(Color.Black.ToArgb(), Shot().GetPixel(190, 100).ToArgb());

            // Wiping only the window's pixels and then repainting proves that the stroke was also
            // drawn into the repaint bitmap.
            using (Graphics g = canvas.CreateGraphics()) g.Clear(Color.White);
            Repaint.Repaint(0);
            Settle();
            Assert.Equal(Color.Black.ToArgb(), Shot().GetPixel(190, 100).ToArgb());
        }

        [Fact]
        public void HoverMovesDrawNothing()
        {
            // No button is held, so no down event starts a stroke, and the column must stay all
            // white.
            for (int x = 40; x <= 340; x += 20) Mouse("Move", MouseButtons.None, x, 100);
            Mouse("Up", MouseButtons.None, 340, 100);
            Settle();
            Assert.Equal(canvas.ClientSize.Height, Count(Shot(), 190, Color.White));
        }

        [Fact]
        public void SprayDrawsAScatterNotASolidLine()
        {
            Choose("optTool8");
            Stroke(MouseButtons.Left, 100);
            // Columns 100 to 280 under a solid stroke of the spray's width (30) would hold 5430 ink pixels.
            Bitmap shot = Shot();
            int inked = 0;
            for (int x = 100; x <= 280; x++) inked += Count(shot, x, Color.Black);
            // Needs at least 50 ink pixels but no more than about half of the 5430 that a solid
            // stroke would give, so both an empty canvas and a solid line fail.
            Assert.InRange(inked, 50, 2700);
        }

        [Fact]
        public void ANewToolTakesTheCurrentColourAndSize()
        {
            // Colour and size are chosen before the tool, so a red stroke 7 wide shows that the
            // new tool took them up; the same size gave the default tool a width of 3.
            Choose("optColor5");
            Choose("optPenSize1");
            Choose("optTool4");
            Stroke(MouseButtons.Left, 100);
            AssertStroke(Color.Red, 7, Shot(), 100);
        }

        [Fact]
        public void SizeSetsTheWidthRangeOfTheTool()
        {
            Choose("optPenSize1");
            Stroke(MouseButtons.Left, 100);
            Choose("optPenSize3");
            Stroke(MouseButtons.Left, 200);
            Bitmap shot = Shot();
            // Both strokes are checked in one shot: the first keeps width 3 after the size
            // changes, and the second is 9 wide.
            AssertStroke(Color.Black, 3, shot, 100);
            AssertStroke(Color.Black, 9, shot, 200);
        }

        [Fact]
        public void ColourGoesToTheCurrentBrush()
        {
            Choose("optColor3");
            Stroke(MouseButtons.Left, 100);
            AssertStroke(Color.Lime, 6, Shot(), 100);
        }

        [Fact]
        public void TextureYesClearsToThatPaperWithPenEventsOffDuringThePrompt()
        {
            Stroke(MouseButtons.Left, 100);
            // Answer gives -1 if no prompt appeared, so 0 shows that the prompt was open while the
            // pen events were off.
            int enableDuringPrompt = Answer(DialogResult.Yes, "optTexture2");
            Assert.Equal(0, enableDuringPrompt);
            Assert.Equal(1, Find<AxWitTabletCtl4>("TabletCtl").Enable);
            Bitmap shot = Shot();
            Assert.Equal(shot.Height, Count(shot, 190, DrawingPaper));
            // Column 30 lies left of every stroke, so paper there shows the whole canvas was
            // cleared, not only the strokes.
            Assert.Equal(shot.Height, Count(shot, 30, DrawingPaper));

            // The eraser of the new texture is current: the eraser end paints drawing paper.
            Stroke(MouseButtons.Left, 200);
            // The right button is the eraser end, which paints over the row-200 stroke with the
            // new paper.
            Stroke(MouseButtons.Right, 200);
            Assert.Equal(canvas.ClientSize.Height, Count(Shot(), 190, DrawingPaper));
        }

        [Fact]
        public void TextureNoKeepsThePicture()
        {
            Stroke(MouseButtons.Left, 100);
            Choose("optTool10");
            // The eraser tool was chosen before the texture changed; answering No must leave the
            // black stroke in place.
            Answer(DialogResult.No, "optTexture3");
            AssertStroke(Color.Black, 6, Shot(), 100);

            // The new texture's eraser, already the tool, erases at the current size.
            Stroke(MouseButtons.Left, 100);
            // The eraser is as wide as the 6-pixel stroke, so no black may remain in column 190.
            Assert.Equal(0, Count(Shot(), 190, Color.Black));
        }

        [Fact]
        public void EraserToolErasesWithThePenTip()
        {
            Stroke(MouseButtons.Left, 100);
            Choose("optTool10");
            Stroke(MouseButtons.Left, 100);
            Assert.Equal(canvas.ClientSize.Height, Count(Shot(), 190, Color.White));
        }

        [Fact]
        public void EraserEndErasesWhileABrushIsChosen()
        {
            Stroke(MouseButtons.Left, 100);
            Stroke(MouseButtons.Right, 100);
            Assert.Equal(canvas.ClientSize.Height, Count(Shot(), 190, Color.White));
        }

        [Fact]
        public void PaintingTheCanvasAgainBringsThePictureBack()
        {
            Stroke(MouseButtons.Left, 100);
            // Invalidate makes the canvas paint again; the stroke must still be there after that
            // paint.
            canvas.Invalidate();
            Settle();
            AssertStroke(Color.Black, 6, Shot(), 100);
        }

        [Fact]
        public void CloseTurnsTheTabletEventsOff()
        {
            // Fetched before Close, because Close disposes the form.
            var tablet = Find<AxWitTabletCtl4>("TabletCtl");
            form.Close();
            Assert.Equal(0, tablet.Enable);
        }

        AxWitRepaintBitmapCtl5 Repaint { get { return Find<AxWitRepaintBitmapCtl5>("RepaintBitmapCtl"); } }

        T Find<T>(string name) where T : Control
        {
            // Searches nested controls too and takes the first match; an unknown name throws an
            // IndexOutOfRangeException.
            return (T)form.Controls.Find(name, true)[0];
        }

        void Choose(string button)
        {
            Find<RadioButton>(button).PerformClick();
            Settle();
        }

        /// <summary>Clicks the texture button and answers its prompt; gives the tablet's Enable while it was open.</summary>
        int Answer(DialogResult answer, string button)
        {
            int enable = -1;
            // PerformClick on a texture button opens a modal prompt and does not return until it
            // closes; this WinForms timer still ticks inside the modal loop on the same thread, so
            // it can answer.
            var timer = new System.Windows.Forms.Timer { Interval = 200 };
            timer.Tick += (s, e) =>
            {
                // Any open form other than the main one is taken as the prompt.
                foreach (Form prompt in Application.OpenForms)
                {
                    if (prompt == form) continue;
                    // Stopped first so that a later tick cannot touch another form.
                    timer.Stop();
                    enable = Find<AxWitTabletCtl4>("TabletCtl").Enable;
                    // Setting DialogResult on a modal form closes it, and the click's dialog call
                    // returns this answer.
                    prompt.DialogResult = answer;
                    return;
                }
            };
            timer.Start();
            Choose(button);
            timer.Dispose();
            return enable;
        }

        void Mouse(string action, MouseButtons button, int x, int y)
        {
            // Calls Control's protected OnMouseDown, OnMouseMove or OnMouseUp by reflection. This
            // raises the canvas's mouse events with one click and no wheel delta, without moving
            // the real cursor.
            typeof(Control).GetMethod("OnMouse" + action, BindingFlags.NonPublic | BindingFlags.Instance)
                .Invoke(canvas, new object[] { new MouseEventArgs(button, 1, x, y, 0) });
        }

        /// <summary>Drags the pen tip (left) or eraser end (right) along row y, from x 40 to 340.</summary>
        void Stroke(MouseButtons button, int y)
        {
            // One down at x 40, fifteen moves from 60 to 340 in steps of 20, and one up at 340.
            Mouse("Down", button, 40, y);
            for (int x = 60; x <= 340; x += 20) Mouse("Move", button, x, y);
            Mouse("Up", button, 340, y);
            Settle();
        }

        Bitmap Shot()
        {
            // Lets pending paints and queued drawing finish first. CopyFromScreen reads the real
            // screen, so the canvas must be visible and uncovered.
            Settle();
            var shot = new Bitmap(canvas.ClientSize.Width, canvas.ClientSize.Height);
            using (Graphics g = Graphics.FromImage(shot))
                g.CopyFromScreen(canvas.PointToScreen(Point.Empty), Point.Empty, canvas.ClientSize);
            return shot;
        }

        /// <summary>Asserts a horizontal stroke through row y: that colour, that width, in column 190.</summary>
        static void AssertStroke(Color ink, int width, Bitmap shot, int y)
        {
            // The centre pixel must match exactly. The walk up and down then takes in softened
            // edge pixels within distance 192: for black, (64,64,64) counts and (65,65,65) does
            // not.
            Assert.Equal(ink.ToArgb(), shot.GetPixel(190, y).ToArgb());
            int top = y, bottom = y;
            while (Near(shot.GetPixel(190, top - 1), ink, 192)) top--;
            while (Near(shot.GetPixel(190, bottom + 1), ink, 192)) bottom++;
            // The measured width may be one pixel off either way: a width of 6 passes at 5, 6 or
            // 7.
            Assert.InRange(bottom - top + 1, width - 1, width + 1);
        }

        /// <summary>The pixels of that colour in column x.</summary>
        static int Count(Bitmap shot, int x, Color ink)
        {
            int count = 0;
            // Distance 0 counts only exact matches.
            for (int y = 0; y < shot.Height; y++) if (Near(shot.GetPixel(x, y), ink, 0)) count++;
            return count;
        }

        static bool Near(Color c, Color ink, int distance)
        {
            // Sums the red, green and blue differences; alpha is ignored.
            return Math.Abs(c.R - ink.R) + Math.Abs(c.G - ink.G) + Math.Abs(c.B - ink.B) <= distance;
        }

        static void Settle()
        {
            // Thirty rounds of DoEvents with 10 ms sleeps, about 300 ms, so queued messages,
            // paints and BeginInvoke calls run.
            for (int i = 0; i < 30; i++)
            {
                Application.DoEvents();
                Thread.Sleep(10);
            }
        }
    }
}
