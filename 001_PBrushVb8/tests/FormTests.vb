Imports System.Reflection
Imports System.Threading
Imports AxWITPBRUSH5Lib
Imports AxWITTABLET4Lib
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's own form on the X display: the buttons are clicked, the pen is the mouse on
''' the canvas (the tablet stand-in), and the picture is read back from the screen.
''' </summary>
Public Class FormTests
    Implements IDisposable

    Private Shared ReadOnly DrawingPaper As Color = Color.FromArgb(250, 240, 215)
    ''' <summary>
    ''' Each test runs on a fresh instance of this class, so each gets its own newly constructed
    ''' form, which Dispose closes again.
    ''' </summary>
    Private ReadOnly mainForm As New frmPBrush()
    Private ReadOnly canvas As Control

    ''' <summary>
    ''' Shows the form so the canvas has screen pixels to read, then pumps messages so the first
    ''' paint has finished before any test looks at it.
    ''' </summary>
    Public Sub New()
        mainForm.Show()
        canvas = Find(Of Control)("picDrawing")
        Settle()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Skipped when a test has already closed the form, as CloseTurnsTheTabletEventsOff does.
        If Not mainForm.IsDisposed Then mainForm.Close()
    End Sub

    <Fact>
    Public Sub StartShowsTheCanvasAndTheGroupsAndAppliesTheDefaults()
        For Each group As String In {"fraTool", "fraPenSize", "fraColor", "fraTexture"}
            Assert.True(Find(Of GroupBox)(group).Visible)
        Next
        Assert.Equal(1, Find(Of AxWitTabletCtl4)("TabletCtl").Enable)
        ' The canvas on screen must match the size of the repaint bitmap, so every canvas pixel
        ' has a stored counterpart.
        Assert.Equal(canvas.Size, New Size(Repaint.BitmapWidth, Repaint.BitmapHeight))
        Assert.Equal(New Size(64, 64), Find(Of AxWitPBrushCtl5)("PBrushCtl9").BrTransparencyBmp.Size)
        ' Column 190 is the middle of every stroke; a fully white column means the canvas starts
        ' empty.
        Assert.Equal(canvas.ClientSize.Height, Count(Shot(), 190, Color.White))

        Stroke(MouseButtons.Left, 100)
        AssertStroke(Color.Black, 6, Shot(), 100)
    End Sub

    <Fact>
    Public Sub StrokeDrawsOnTheCanvasAndIntoTheRepaintBitmap()
        Stroke(MouseButtons.Left, 100)
        Assert.Equal(Color.Black.ToArgb(), Shot().GetPixel(190, 100).ToArgb())

        ' This clears only the screen pixels, not any stored picture, so black can come back after
        ' Invalidate only if painting redraws from a stored copy.
        Using g As Graphics = canvas.CreateGraphics()
            g.Clear(Color.White)
        End Using
        canvas.Invalidate()
        Assert.Equal(Color.Black.ToArgb(), Shot().GetPixel(190, 100).ToArgb())
    End Sub

    <Fact>
    Public Sub HoverMovesDrawNothing()
        ' No button is held during these moves, and the final Up also has no button, so a handler
        ' that draws on every move would leave ink in column 190.
        For x As Integer = 40 To 340 Step 20
            Mouse("Move", MouseButtons.None, x, 100)
        Next
        Mouse("Up", MouseButtons.None, 340, 100)
        Settle()
        Assert.Equal(canvas.ClientSize.Height, Count(Shot(), 190, Color.White))
    End Sub

    <Fact>
    Public Sub SprayDrawsAScatterNotASolidLine()
        Choose("optTool8")
        Stroke(MouseButtons.Left, 100)
        ' Columns 100 to 280 under a solid stroke of the spray's width (30) would hold 5430 ink pixels.
        Dim picture As Bitmap = Shot(), inked As Integer = 0
        For x As Integer = 100 To 280
            inked += Count(picture, x, Color.Black)
        Next
        ' The upper bound, just under half of the solid count, rules out a solid line; the lower
        ' bound of 50 makes sure the spray inked something.
        Assert.InRange(inked, 50, 2700)
    End Sub

    <Fact>
    Public Sub ANewToolTakesTheCurrentColourAndSize()
        Choose("optColor5")
        Choose("optPenSize1")
        Choose("optTool4")
        Stroke(MouseButtons.Left, 100)
        AssertStroke(Color.Red, 7, Shot(), 100)
    End Sub

    <Fact>
    Public Sub SizeSetsTheWidthRangeOfTheTool()
        Choose("optPenSize1")
        Stroke(MouseButtons.Left, 100)
        Choose("optPenSize3")
        Stroke(MouseButtons.Left, 200)
        Dim picture As Bitmap = Shot()
        AssertStroke(Color.Black, 3, picture, 100)
        AssertStroke(Color.Black, 9, picture, 200)
    End Sub

    <Fact>
    Public Sub ColourGoesToTheCurrentBrush()
        Choose("optColor3")
        Stroke(MouseButtons.Left, 100)
        AssertStroke(Color.Lime, 6, Shot(), 100)
    End Sub

    <Fact>
    Public Sub TextureYesClearsToThatPaperWithPenEventsOffDuringThePrompt()
        Stroke(MouseButtons.Left, 100)
        Dim enableDuringPrompt As Integer = Answer(DialogResult.Yes, "optTexture2")
        Assert.Equal(0, enableDuringPrompt)
        Assert.Equal(1, Find(Of AxWitTabletCtl4)("TabletCtl").Enable)
        Dim picture As Bitmap = Shot()
        ' Column 30 lies left of where the stroke began (x 40), so a full column of paper colour
        ' there shows the whole canvas was cleared, not just the stroke.
        Assert.Equal(picture.Height, Count(picture, 190, DrawingPaper))
        Assert.Equal(picture.Height, Count(picture, 30, DrawingPaper))

        ' The eraser of the new texture is current: the eraser end paints drawing paper.
        Stroke(MouseButtons.Left, 200)
        ' The pen stroke on row 200 puts black back in column 190; the eraser-end pass over the
        ' same row must replace it with paper colour.
        Stroke(MouseButtons.Right, 200)
        Assert.Equal(canvas.ClientSize.Height, Count(Shot(), 190, DrawingPaper))
    End Sub

    <Fact>
    Public Sub TextureNoKeepsThePicture()
        Stroke(MouseButtons.Left, 100)
        Choose("optTool10")
        Answer(DialogResult.No, "optTexture3")
        AssertStroke(Color.Black, 6, Shot(), 100)

        ' The new texture's eraser, already the tool, erases at the current size.
        Stroke(MouseButtons.Left, 100)
        Assert.Equal(0, Count(Shot(), 190, Color.Black))
    End Sub

    <Fact>
    Public Sub EraserToolErasesWithThePenTip()
        Stroke(MouseButtons.Left, 100)
        Choose("optTool10")
        Stroke(MouseButtons.Left, 100)
        Assert.Equal(canvas.ClientSize.Height, Count(Shot(), 190, Color.White))
    End Sub

    <Fact>
    Public Sub EraserEndErasesWhileABrushIsChosen()
        Stroke(MouseButtons.Left, 100)
        Stroke(MouseButtons.Right, 100)
        Assert.Equal(canvas.ClientSize.Height, Count(Shot(), 190, Color.White))
    End Sub

    <Fact>
    Public Sub PaintingTheCanvasAgainBringsThePictureBack()
        Stroke(MouseButtons.Left, 100)
        canvas.Invalidate()
        Settle()
        AssertStroke(Color.Black, 6, Shot(), 100)
    End Sub

    <Fact>
    Public Sub CloseTurnsTheTabletEventsOff()
        Dim tablet As AxWitTabletCtl4 = Find(Of AxWitTabletCtl4)("TabletCtl")
        mainForm.Close()
        ' Enable is read after Close, so it shows the value the closing code left behind.
        Assert.Equal(0, tablet.Enable)
    End Sub

    Private ReadOnly Property Repaint As AxWitRepaintBitmapCtl5
        Get
            Return Find(Of AxWitRepaintBitmapCtl5)("RepaintBitmapCtl")
        End Get
    End Property

    Private Function Find(Of T As Control)(name As String) As T
        ' Searches nested containers too and takes the first match; a missing name throws on the
        ' index and a control of another type fails the cast.
        Return CType(mainForm.Controls.Find(name, True)(0), T)
    End Function

    Private Sub Choose(button As String)
        ' PerformClick returns only after the click handlers have run, including any modal prompt
        ' they open.
        Find(Of RadioButton)(button).PerformClick()
        Settle()
    End Sub

    ''' <summary>Clicks the texture button and answers its prompt; gives the tablet's Enable while it was open.</summary>
    Private Function Answer(result As DialogResult, button As String) As Integer
        ' Stays -1 if no prompt ever appears.
        Dim enable As Integer = -1
        ' A Windows Forms timer ticks on the UI thread, so it still fires inside the modal loop
        ' that Choose is blocked in while the prompt is open.
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler timer.Tick,
            Sub(sender, e)
                For Each prompt As Form In Application.OpenForms
                    ' Any open form other than the main one is taken to be the prompt.
                    If prompt Is mainForm Then Continue For
                    ' Stopping first keeps later ticks from answering again while the dialog
                    ' closes.
                    timer.Stop()
                    enable = Find(Of AxWitTabletCtl4)("TabletCtl").Enable
                    ' Setting DialogResult on a modal form closes it, which lets the click handler
                    ' continue with that answer.
                    prompt.DialogResult = result
                    Return
                Next
            End Sub
        timer.Start()
        Choose(button)
        timer.Dispose()
        Return enable
    End Function

    Private Sub Mouse(action As String, button As MouseButtons, x As Integer, y As Integer)
        ' Calls the canvas's protected OnMouseDown, OnMouseMove or OnMouseUp through reflection,
        ' raising its mouse events without real input; each event has one click and no wheel
        ' delta.
        GetType(Control).GetMethod("OnMouse" & action, BindingFlags.NonPublic Or BindingFlags.Instance) _
            .Invoke(canvas, New Object() {New MouseEventArgs(button, 1, x, y, 0)})
    End Sub

    ''' <summary>Drags the pen tip (left) or eraser end (right) along row y, from x 40 to 340.</summary>
    Private Sub Stroke(button As MouseButtons, y As Integer)
        ' Down at x 40, fifteen moves from 60 to 340, then Up at 340, so column 190 is always well
        ' inside the stroke.
        Mouse("Down", button, 40, y)
        For x As Integer = 60 To 340 Step 20
            Mouse("Move", button, x, y)
        Next
        Mouse("Up", button, 340, y)
        Settle()
    End Sub

    ''' <summary>
    ''' Reads what is actually on the display, so the result shows what painting produced rather
    ''' than any stored bitmap.
    ''' </summary>
    Private Function Shot() As Bitmap
        ' Pending paints are flushed first so the copy is not taken mid-redraw.
        Settle()
        Dim picture As New Bitmap(canvas.ClientSize.Width, canvas.ClientSize.Height)
        Using g As Graphics = Graphics.FromImage(picture)
            g.CopyFromScreen(canvas.PointToScreen(Point.Empty), Point.Empty, canvas.ClientSize)
        End Using
        Return picture
    End Function

    ''' <summary>Asserts a horizontal stroke through row y: that colour, that width, in column 190.</summary>
    Private Shared Sub AssertStroke(ink As Color, width As Integer, picture As Bitmap, y As Integer)
        Assert.Equal(ink.ToArgb(), picture.GetPixel(190, y).ToArgb())
        Dim top As Integer = y, bottom As Integer = y
        ' The walk outward tolerates a summed RGB difference of up to 192, so softened edge rows
        ' count as part of the stroke; for example, grey (64,64,64) against black is 192 and still
        ' counts.
        While Near(picture.GetPixel(190, top - 1), ink, 192)
            top -= 1
        End While
        While Near(picture.GetPixel(190, bottom + 1), ink, 192)
            bottom += 1
        End While
        ' The measured height may be one row off either way; for a width of 6, anything from 5 to
        ' 7 rows passes.
        Assert.InRange(bottom - top + 1, width - 1, width + 1)
    End Sub

    ''' <summary>The pixels of that colour in column x.</summary>
    Private Shared Function Count(picture As Bitmap, x As Integer, ink As Color) As Integer
        Count = 0
        For y As Integer = 0 To picture.Height - 1
            ' Distance 0 means an exact RGB match; alpha is not compared.
            If Near(picture.GetPixel(x, y), ink, 0) Then Count += 1
        Next
    End Function

    Private Shared Function Near(c As Color, ink As Color, distance As Integer) As Boolean
        ' Sum of the absolute per-channel differences of red, green and blue.
        Return Math.Abs(CInt(c.R) - ink.R) + Math.Abs(CInt(c.G) - ink.G) + Math.Abs(CInt(c.B) - ink.B) <= distance
    End Function

    Private Shared Sub Settle()
        ' Thirty rounds of pumping messages with 10 ms sleeps give at least about 300 ms for
        ' pending events and paints to run.
        For i As Integer = 1 To 30
            Application.DoEvents()
            Thread.Sleep(10)
        Next
    End Sub
End Class
