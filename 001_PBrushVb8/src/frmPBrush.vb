' A tablet paint form. Stylus events from TabletCtl are drawn onto picDrawing by one of nine brush
' controls or one of three eraser controls, chosen by the tool, size, color and texture radio
' buttons. Load puts the designer's buttons and controls into index arrays, configures every
' control and the width tables, then starts tablet events on the picture box, so the handlers only
' work after it has run. A stroke goes through PenDown or EraserDown, then PenMove, then PenUp or
' EraserUp, which replay one last PenMove before clearing bDrawing. Each draw call gets both the
' window's DC and RepaintBitmapCtl's bitmap DC, and picDrawing_Paint copies that bitmap back.
Imports WITPBRUSH5Lib
Imports WITTABLET4Lib

Public Class frmPBrush
#Region "定数定義"
    ''' <summary>
    ''' The same ratio and interval are given to the tablet and to every brush and eraser control,
    ''' so change them together.
    ''' </summary>
    Const OS_RATIO As Short = 400
    Const I_INTERVAL As Short = 10
    ''' <summary>
    ''' Values double as indexes: optTool position, PBrushCtl slot and row of PenSizeMin and
    ''' PenSizeMax. Reordering them breaks all three.
    ''' </summary>
    Public Enum PenType
        OilyInkPen = 0
        WaterInkPen = 1
        Pencil = 2
        Crayon = 3
        WaterColor = 4
        PaintBrush = 5
        AirBrush = 6
        Spray = 7
        Pipe = 8
        Eraser = 9
    End Enum
    Public Enum EraserType
        WhitePaper = 0
        DrawingPaper = 1
        Canvas = 2
    End Enum
    ''' <summary>
    ''' Values index the three-entry inner arrays of PenSizeMin and PenSizeMax.
    ''' </summary>
    Public Enum PenSize
        Thin = 0
        Normal = 1
        Thick = 2
    End Enum
#End Region

#Region "メンバ定義LIB"
    ''' <summary>
    ''' A PenType value, used to index PBrushCtl unless it equals Eraser.
    ''' </summary>
    Private CurPen As Short
    ''' <summary>
    ''' Index into PEraserCtl, taken from the selected texture button.
    ''' </summary>
    Private CurEraser As Short
    Private CurPenCr As Color
    Private CurPenSize As Short
    Private bTabletStarted As Boolean
    ''' <summary>
    ''' True only between a down event and its up event; PenMove does nothing while it is False.
    ''' </summary>
    Private bDrawing As Boolean
    ''' <summary>
    ''' Set by choosing the eraser tool or by the stylus eraser going down, and sends strokes to
    ''' PEraserCtl whatever CurPen is.
    ''' </summary>
    Private bEraser As Boolean

    ''' <summary>
    ''' Each array is one slot longer than the buttons put in it, and every scan loop stops at
    ''' GetUpperBound(0) - 1, so the last slot is never read.
    ''' </summary>
    Private optTool(0 To 10) As RadioButton
    Private optPenSize(0 To 3) As RadioButton
    Private optColor(0 To 6) As RadioButton
    Private optTexture(0 To 3) As RadioButton
    ''' <summary>
    ''' Index by PenType. Slot 9 (Eraser) stays empty, so PenType.Eraser must never index this
    ''' array; SetPenSize and SetColorType branch on it.
    ''' </summary>
    Private PBrushCtl(0 To 9) As AxWITPBRUSH5Lib.AxWitPBrushCtl5
    Private PEraserCtl(0 To 3) As AxWITPBRUSH5Lib.AxWitPEraserCtl5
    ''' <summary>
    ''' Jagged tables indexed as (PenType)(PenSize). Row Eraser feeds the eraser controls; rows 0 to
    ''' 8 feed the brushes.
    ''' </summary>
    Private PenSizeMax(0 To 10)() As Short
    Private PenSizeMin(0 To 10)() As Short
    ''' <summary>
    ''' Made once in Load and disposed on close. Every GetHdc in the form comes from it and must be
    ''' paired with ReleaseHdc.
    ''' </summary>
    Private grDrawing As Graphics
#End Region

#Region "ローデイング"

    Private Sub frmPBrushVb_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Short
        ' Any failing line in Load is skipped, so a missing control leaves its slot unset and
        ' later uses of it fail quietly too.
        On Error Resume Next
        ' Nothing on a Short gives 0, so the first tool (OilyInkPen) and the first texture. These
        ' defaults match the buttons the designer checks.
        CurPen = Nothing
        CurEraser = Nothing
        CurPenCr = Color.Black
        CurPenSize = PenSize.Normal
        bTabletStarted = False
        bDrawing = False
        bEraser = False

        optTool(0) = optTool1
        optTool(1) = optTool2
        optTool(2) = optTool3
        optTool(3) = optTool4
        optTool(4) = optTool5
        optTool(5) = optTool6
        optTool(6) = optTool7
        optTool(7) = optTool8
        optTool(8) = optTool9
        optTool(9) = optTool10

        optPenSize(0) = optPenSize1
        optPenSize(1) = optPenSize2
        optPenSize(2) = optPenSize3

        optColor(0) = optColor1
        optColor(1) = optColor2
        optColor(2) = optColor3
        optColor(3) = optColor4
        optColor(4) = optColor5
        optColor(5) = optColor6

        optTexture(0) = optTexture1
        optTexture(1) = optTexture2
        optTexture(2) = optTexture3

        PBrushCtl(0) = PBrushCtl1
        PBrushCtl(1) = PBrushCtl2
        PBrushCtl(2) = PBrushCtl3
        PBrushCtl(3) = PBrushCtl4
        PBrushCtl(4) = PBrushCtl5
        PBrushCtl(5) = PBrushCtl6
        PBrushCtl(6) = PBrushCtl7
        PBrushCtl(7) = PBrushCtl8
        PBrushCtl(8) = PBrushCtl9

        PEraserCtl(0) = PEraserCtl1
        PEraserCtl(1) = PEraserCtl2
        PEraserCtl(2) = PEraserCtl3

        ' Types 0 to AirBrush pass their own index as the first Initialize argument. The second
        ' argument is the texture, 0 here and the chosen texture in optTexture_CheckedChanged.
        For i = 0 To PenType.AirBrush
            PBrushCtl(i).Initialize(i, 0, False)
            PBrushCtl(i).SetAntiAlias(True)
            PBrushCtl(i).SetInputOverSamplingRatio(OS_RATIO)
            PBrushCtl(i).SetInterpolationMethod(tINTERPOLATIONMETHOD.WIT_METHOD_CURVE)
            PBrushCtl(i).SetInterpolationInterval(I_INTERVAL)
        Next i
        ' Spray and Pipe are initialized with 0 as the first argument and then given their own
        ' extra settings. optTexture_CheckedChanged repeats this sequence.
        PBrushCtl(PenType.Spray).Initialize(0, 0, False)
        PBrushCtl(PenType.Spray).SetAntiAlias(True)
        PBrushCtl(PenType.Spray).SetInputOverSamplingRatio(OS_RATIO)
        PBrushCtl(PenType.Spray).SetInterpolationMethod(tINTERPOLATIONMETHOD.WIT_METHOD_CURVE)
        PBrushCtl(PenType.Spray).SetInterpolationInterval(I_INTERVAL)
        PBrushCtl(PenType.Spray).SprayType = 1

        PBrushCtl(PenType.Pipe).Initialize(0, 0, False)
        PBrushCtl(PenType.Pipe).SetAntiAlias(True)
        PBrushCtl(PenType.Pipe).SetInputOverSamplingRatio(OS_RATIO)
        PBrushCtl(PenType.Pipe).SetInterpolationMethod(tINTERPOLATIONMETHOD.WIT_METHOD_CURVE)
        PBrushCtl(PenType.Pipe).SetInterpolationInterval(I_INTERVAL)
        PBrushCtl(PenType.Pipe).BrTransparencyBmp = imgPipeTr.Image
        PBrushCtl(PenType.Pipe).BrLightShadeBmp = imgPipeLS.Image

        ' Example: Crayon at PenSize.Thick sets MinLineWidth 20 and MaxLineWidth 28. Pencil and
        ' Pipe have equal min and max in every size.
        PenSizeMin(PenType.OilyInkPen) = New Short() {2, 4, 8}
        PenSizeMax(PenType.OilyInkPen) = New Short() {3, 6, 9}
        PenSizeMin(PenType.WaterInkPen) = New Short() {2, 4, 8}
        PenSizeMax(PenType.WaterInkPen) = New Short() {3, 6, 9}
        PenSizeMin(PenType.Pencil) = New Short() {2, 4, 8}
        PenSizeMax(PenType.Pencil) = New Short() {2, 4, 8}
        PenSizeMin(PenType.Crayon) = New Short() {5, 10, 20}
        PenSizeMax(PenType.Crayon) = New Short() {7, 14, 28}
        PenSizeMin(PenType.WaterColor) = New Short() {1, 2, 4}
        PenSizeMax(PenType.WaterColor) = New Short() {10, 20, 30}
        PenSizeMin(PenType.PaintBrush) = New Short() {1, 2, 4}
        PenSizeMax(PenType.PaintBrush) = New Short() {10, 20, 30}
        PenSizeMin(PenType.AirBrush) = New Short() {5, 10, 20}
        PenSizeMax(PenType.AirBrush) = New Short() {10, 20, 30}
        PenSizeMin(PenType.Spray) = New Short() {8, 16, 24}
        PenSizeMax(PenType.Spray) = New Short() {15, 30, 45}
        PenSizeMin(PenType.Pipe) = New Short() {10, 20, 30}
        PenSizeMax(PenType.Pipe) = New Short() {10, 20, 30}
        PenSizeMin(PenType.Eraser) = New Short() {7, 15, 24}
        PenSizeMax(PenType.Eraser) = New Short() {10, 20, 30}

        ' Covers PEraserCtl(0) to (2), each initialized with its own index.
        For i = 0 To PEraserCtl.GetUpperBound(0) - 1
            PEraserCtl(i).Initialize(i)
            PEraserCtl(i).SetInputOverSamplingRatio(OS_RATIO)
            PEraserCtl(i).SetInterpolationMethod(tINTERPOLATIONMETHOD.WIT_METHOD_CURVE)
            PEraserCtl(i).SetInterpolationInterval(I_INTERVAL)
        Next i

        ' These must follow the table setup above, since SetPenSize reads PenSizeMin and
        ' PenSizeMax.
        SetColorType(CurPen, CurPenCr)
        SetPenSize(CurPen, CurPenSize)

        grDrawing = picDrawing.CreateGraphics
        ' The repaint bitmap is sized to picDrawing once. Every stroke is also drawn into it,
        ' which is what Paint restores.
        RepaintBitmapCtl.CreateBmp(picDrawing.Width, picDrawing.Height)

        TabletCtl.SelectTabletInterface(WITTABLET4Lib.TabletInterfaces.WACOM_TABLET_INTERFACE_NORMAL)
        TabletCtl.SetOverSamplingRatio(OS_RATIO)
        ' Events are routed to the picture box window. bTabletStarted records whether the tablet
        ' reports itself enabled, which FormClosed checks.
        TabletCtl.StartEvents(Me.picDrawing.Handle.ToInt32)
        bTabletStarted = (TabletCtl.Enable)
    End Sub
    ''' <summary>
    ''' Releases the drawing surface and, only if Load enabled the tablet, turns its events off.
    ''' </summary>
    Private Sub frmPBrush_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        On Error Resume Next
        grDrawing.Dispose()
        If bTabletStarted Then
            TabletCtl.EnableEvents(0)
            bTabletStarted = (TabletCtl.Enable)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Copies the min and max widths for a type and size onto the matching control. Eraser goes to
    ''' the control picked by CurEraser; other types go to their PBrushCtl slot. An out-of-range
    ''' index just skips the assignment.
    ''' </summary>
    Private Sub SetPenSize(ByRef PType As Short, ByRef PenSize As Short)
        On Error Resume Next
        If PType = PenType.Eraser Then
            PEraserCtl(CurEraser).MaxLineWidth = PenSizeMax(PType)(PenSize)
            PEraserCtl(CurEraser).MinLineWidth = PenSizeMin(PType)(PenSize)
        Else
            PBrushCtl(PType).MaxLineWidth = PenSizeMax(PType)(PenSize)
            PBrushCtl(PType).MinLineWidth = PenSizeMin(PType)(PenSize)
        End If
    End Sub
    ''' <summary>
    ''' Erasers take no color. A color picked while the eraser is current is still kept in CurPenCr
    ''' and applied when another tool is chosen.
    ''' </summary>
    Private Sub SetColorType(ByRef PType As Short, ByRef color As Color)
        On Error Resume Next
        If PType <> PenType.Eraser Then
            PBrushCtl(PType).Color = color
        End If
    End Sub

#Region "イベント"
    Private Sub picDrawing_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picDrawing.Paint
        Dim hDC As IntPtr
        On Error Resume Next
        ' Puts the picture back from the repaint bitmap. GetHdc and ReleaseHdc pair, as in every
        ' draw path.
        hDC = grDrawing.GetHdc
        RepaintBitmapCtl.Repaint(hDC.ToInt32)
        grDrawing.ReleaseHdc(hDC)
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for both the button losing and the button gaining the check; only the
    ''' newly checked one is handled.
    ''' </summary>
    Private Sub optTool_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles optTool9.CheckedChanged, optTool8.CheckedChanged, optTool7.CheckedChanged, optTool6.CheckedChanged, optTool5.CheckedChanged, optTool4.CheckedChanged, optTool3.CheckedChanged, optTool2.CheckedChanged, optTool10.CheckedChanged, optTool1.CheckedChanged
        Dim OptNo As Short, i As Short
        On Error Resume Next
        ' The designer can raise CheckedChanged before Load fills optTool, so the handler leaves
        ' while the array is empty.
        If IsNothing(optTool(0)) Then Exit Sub
        If CBool(sender.Checked) Then
            ' If the sender is not found, OptNo stays 0 and the first tool is chosen.
            For i = 0 To optTool.GetUpperBound(0) - 1
                If optTool(i).Equals(sender) Then OptNo = i : Exit For
            Next i
            CurPen = OptNo
            If OptNo = PenType.Eraser Then
                bEraser = True
            Else
                bEraser = False
            End If

            ' The current color and size are pushed onto the newly chosen control, so they carry
            ' over across tool changes.
            SetColorType(OptNo, CurPenCr)
            SetPenSize(OptNo, CurPenSize)
        End If
    End Sub
    ''' <summary>
    ''' Maps the checked button to a PenSize and applies it to the current tool, which is the
    ''' current eraser control when CurPen is Eraser.
    ''' </summary>
    Private Sub optPenSize_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles optPenSize1.CheckedChanged, optPenSize2.CheckedChanged, optPenSize3.CheckedChanged
        Dim OptNo As Short, i As Short
        On Error Resume Next
        If IsNothing(optPenSize(0)) Then Exit Sub
        If CBool(sender.Checked) Then
            For i = 0 To optPenSize.GetUpperBound(0) - 1
                If optPenSize(i).Equals(sender) Then OptNo = i : Exit For
            Next i
            Select Case OptNo
                Case 0
                    CurPenSize = PenSize.Thin
                Case 1
                    CurPenSize = PenSize.Normal
                Case 2
                    CurPenSize = PenSize.Thick
            End Select
            SetPenSize(CurPen, CurPenSize)
        End If
    End Sub
    ''' <summary>
    ''' Button position maps to a fixed color list (0 black to 5 white), applied to the current
    ''' brush only.
    ''' </summary>
    Private Sub optColor_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles optColor6.CheckedChanged, optColor5.CheckedChanged, optColor4.CheckedChanged, optColor3.CheckedChanged, optColor2.CheckedChanged, optColor1.CheckedChanged
        Dim OptNo As Short, i As Short
        On Error Resume Next
        If IsNothing(optColor(0)) Then Exit Sub
        If CBool(sender.Checked) Then
            For i = 0 To optColor.GetUpperBound(0) - 1
                If optColor(i).Equals(sender) Then OptNo = i : Exit For
            Next i
            Select Case OptNo
                Case 0   '黒（色の番号は0から)
                    CurPenCr = Color.Black
                Case 1
                    CurPenCr = Color.Blue
                Case 2
                    CurPenCr = Color.Lime
                Case 3
                    CurPenCr = Color.Yellow
                Case 4
                    CurPenCr = Color.Red
                Case 5
                    CurPenCr = Color.White
            End Select
            SetColorType(CurPen, CurPenCr)
        End If
    End Sub
    ''' <summary>
    ''' A texture change re-creates every brush with the new texture, then offers to fill the whole
    ''' picture with the matching eraser texture.
    ''' </summary>
    Private Sub optTexture_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles optTexture3.CheckedChanged, optTexture2.CheckedChanged, optTexture1.CheckedChanged
        Dim OptNo As Short, i As Short, hDC As IntPtr
        On Error Resume Next
        If IsNothing(optTexture(0)) Then Exit Sub
        If CBool(sender.Checked) Then
            For i = 0 To optTexture.GetUpperBound(0) - 1
                If optTexture(i).Equals(sender) Then OptNo = i : Exit For
            Next i
            ' Each texture has its own eraser control, so the texture index also selects the
            ' eraser, which is given the current size.
            CurEraser = OptNo
            SetPenSize(PenType.Eraser, CurPenSize)

            ' Same first arguments as in Load, but with the new texture and True as the third
            ' argument. Spray and Pipe get their extra settings again after initializing.
            For i = 0 To PenType.AirBrush
                PBrushCtl(i).Initialize(i, OptNo, True)
            Next i
            PBrushCtl(PenType.Spray).Initialize(0, OptNo, True)
            PBrushCtl(PenType.Spray).SprayType = 1
            PBrushCtl(PenType.Pipe).Initialize(0, OptNo, True)
            PBrushCtl(PenType.Pipe).BrTransparencyBmp = imgPipeTr.Image
            PBrushCtl(PenType.Pipe).BrLightShadeBmp = imgPipeLS.Image
            ' Tablet events are switched off while the message box is up, and -1 turns them back
            ' on afterwards.
            TabletCtl.EnableEvents(0)
            On Error Resume Next
            ' The prompt asks whether to erase.
            If MsgBox("消去しますか？", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                hDC = grDrawing.GetHdc
                ' Fills the full bitmap rectangle on screen and in the repaint bitmap, so the
                ' cleared canvas survives later repaints.
                PEraserCtl(CurEraser).FillRect(hDC.ToInt32, RepaintBitmapCtl.BitmapDC, 0, 0, RepaintBitmapCtl.BitmapWidth, RepaintBitmapCtl.BitmapHeight)
                grDrawing.ReleaseHdc(hDC)
            End If
            TabletCtl.EnableEvents(-1)
        End If
    End Sub

    ''' <summary>
    ''' The stylus eraser end always uses the eraser control, whatever tool is selected. The size is
    ''' reapplied first, since the chosen tool may be a brush.
    ''' </summary>
    Private Sub TabletCtl_EraserDown(ByVal sender As Object, ByVal e As AxWITTABLET4Lib._IWitTabletCtlEvents_EraserDownEvent) Handles TabletCtl.EraserDown
        Dim hDC As IntPtr
        On Error Resume Next
        SetPenSize(PenType.Eraser, CurPenSize)
        hDC = grDrawing.GetHdc
        PEraserCtl(CurEraser).PointTo(hDC.ToInt32, RepaintBitmapCtl.BitmapDC, e.x, e.y, e.p, 0)
        grDrawing.ReleaseHdc(hDC)
        bDrawing = True
        bEraser = True
    End Sub
    Private Sub TabletCtl_EraserUp(ByVal sender As Object, ByVal e As AxWITTABLET4Lib._IWitTabletCtlEvents_EraserUpEvent) _
        Handles TabletCtl.EraserUp
        On Error Resume Next
        ' Replays the lift point as a move with flag &H80000000, which PenMove routes to the
        ' eraser, before bDrawing is cleared; cleared first, PenMove would exit early.
        TabletCtl_PenMove(TabletCtl, New AxWITTABLET4Lib._IWitTabletCtlEvents_PenMoveEvent(e.x, e.y, &H80000000, e.p, e.nWheel, e.nAzimth, e.nAltitude, e.nTwist))
        bDrawing = False
        bEraser = False
    End Sub
    ''' <summary>
    ''' Draws the first point of a stroke. Spray uses SprayTo; every other brush, and the eraser
    ''' path, uses PointTo.
    ''' </summary>
    Private Sub TabletCtl_PenDown(ByVal sender As Object, ByVal e As AxWITTABLET4Lib._IWitTabletCtlEvents_PenDownEvent) Handles TabletCtl.PenDown
        Dim hDC As IntPtr
        On Error Resume Next
        hDC = grDrawing.GetHdc
        If bEraser = True Or CurPen = PenType.Eraser Then
            PEraserCtl(CurEraser).PointTo(hDC.ToInt32, RepaintBitmapCtl.BitmapDC, e.x, e.y, e.p, 0)
        Else
            If CurPen = PenType.Spray Then
                PBrushCtl(CurPen).SprayTo(hDC.ToInt32, RepaintBitmapCtl.BitmapDC, e.x, e.y, e.p, 0)
            Else
                PBrushCtl(CurPen).PointTo(hDC.ToInt32, RepaintBitmapCtl.BitmapDC, e.x, e.y, e.p, 0)
            End If
        End If
        grDrawing.ReleaseHdc(hDC)
        bDrawing = True
    End Sub
    ''' <summary>
    ''' Extends the stroke to the new point. Bit &amp;H80000000 of bfSw selects the eraser control;
    ''' otherwise bit &amp;H1 selects the current tool. With neither bit set, nothing is drawn.
    ''' </summary>
    Private Sub TabletCtl_PenMove(ByVal sender As Object, ByVal e As AxWITTABLET4Lib._IWitTabletCtlEvents_PenMoveEvent) Handles TabletCtl.PenMove
        Dim hDC As IntPtr
        On Error Resume Next
        If Not bDrawing Then Exit Sub
        hDC = grDrawing.GetHdc
        If (e.bfSw And &H80000000) <> 0 Then
            PEraserCtl(CurEraser).LineTo(hDC.ToInt32, RepaintBitmapCtl.BitmapDC, e.x, e.y, e.p, TabletCtl.QueuePackets, 0)
        ElseIf (e.bfSw And &H1) <> 0 Then
            If bEraser = True Or CurPen = PenType.Eraser Then
                PEraserCtl(CurEraser).LineTo(hDC.ToInt32, RepaintBitmapCtl.BitmapDC, e.x, e.y, e.p, TabletCtl.QueuePackets, 0)
            Else
                If CurPen = PenType.Spray Then
                    PBrushCtl(CurPen).SprayLineTo(hDC.ToInt32, RepaintBitmapCtl.BitmapDC, e.x, e.y, e.p, TabletCtl.QueuePackets, 0)
                Else
                    PBrushCtl(CurPen).LineTo(hDC.ToInt32, RepaintBitmapCtl.BitmapDC, e.x, e.y, e.p, TabletCtl.QueuePackets, 0)
                End If
            End If
        End If
        grDrawing.ReleaseHdc(hDC)
    End Sub
    ''' <summary>
    ''' Replays the lift point as a move with bfSw 1, so the final segment goes through the tool
    ''' branch, then ends the stroke.
    ''' </summary>
    Private Sub TabletCtl_PenUp(ByVal sender As Object, ByVal e As AxWITTABLET4Lib._IWitTabletCtlEvents_PenUpEvent) Handles TabletCtl.PenUp
        On Error Resume Next
        TabletCtl_PenMove(TabletCtl, New AxWITTABLET4Lib._IWitTabletCtlEvents_PenMoveEvent(e.x, e.y, 1, e.p, e.nWheel, e.nAzimth, e.nAltitude, e.nTwist))
        bDrawing = False
        bEraser = False
    End Sub
#End Region

End Class
