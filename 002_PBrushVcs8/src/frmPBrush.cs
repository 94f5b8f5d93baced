/*
 * Runs a tablet drawing pad: the Load handler collects the designer's radio buttons and brush and
 * eraser controls into arrays, configures each control, then opens a Graphics on picDrawing,
 * creates a backing bitmap and starts tablet events on picDrawing's window handle. The tablet
 * handlers pick the eraser control, the spray brush or the current brush from the shared fields
 * CurPen, CurEraser and bEraser. Each draws a stroke to both the window HDC and the bitmap DC, and
 * picDrawing_Paint copies the bitmap back to the window. The radio handlers update the current
 * tool, size, colour and texture and push them to the matching control; a texture change also
 * reinitialises every brush and can clear the canvas.
 */
using System;
using System.Windows.Forms;

namespace PBrushVcs8
{
    public partial class frmPBrush : Form
	{
		/// <summary>
		/// One constant is given to the tablet and to every brush and eraser control, so all of
		/// them use the same ratio.
		/// </summary>
		private const int wsMsOsRatio = 400; /*サンプリング倍率                 */
		private const int wsMsInterval = 10; /*補完通知時間間隔[MS]            */

		/// <summary>
		/// The values double as array indexes: into optTool, into PBrushCtl for OilyInkPen through
		/// Pipe (0 to 8), and into the rows of the width tables (0 to 9); Eraser (9) has no
		/// PBrushCtl slot.
		/// </summary>
		public enum PenType : int //ペイントブラシ
        {
			OilyInkPen = 0, //油性インクペン
			WaterInkPen, //水性インクペン
			Pencil, //色鉛筆
			Crayon, //クレヨン
			WaterColor, //水彩筆
			PaintBrush, //油彩筆
			AirBrush, //エアブラシ
			Spray, //スプレー
			Pipe, //パイプ
			Eraser,  //消しゴム
        }
		/// <summary>
		/// The values index optPenSize and the columns of PenSizeMin and PenSizeMax.
		/// </summary>
		public enum PenSize : int
        {
			Thin = 0, //細い
			Normal, //普通
			Thick, //太い
        }
		/// <summary>
		/// The values index optTexture and PEraserCtl, and the texture index is also passed to
		/// every brush's Initialize.
		/// </summary>
		public enum EraserType : int
        {
			WhitePaper = 0, //白紙
			DrawingPaper, //画用紙
			Canvas, //キャンバス
        }

        /// <summary>
        /// Holds a PenType value from 0 to 9; it is used to index PBrushCtl only on paths that have
        /// already ruled out Eraser.
        /// </summary>
        short CurPen; //ｶﾚﾝﾄのﾍﾟﾝの番号
		short CurEraser; //ｶﾚﾝﾄの消しゴムの番号
		System.Drawing.Color CurPenCr; //カレントのペン色
		short CurPenSize; //カレントのペンサイズ
		/// <summary>
		/// Copied from TabletCtl.Enable after StartEvents; FormClosed stops events only when it
		/// equals 1.
		/// </summary>
		int bTabletStarted; //ﾀﾌﾞﾚｯﾄｲﾍﾞﾝﾄを開始したかどうか
		/// <summary>
		/// Set to 1 by PenDown and EraserDown and back to 0 by PenUp and EraserUp; PenMove draws
		/// nothing while it is 0.
		/// </summary>
		int bDrawing; //ﾄﾞﾛｲﾝｸﾞ状態かどうか
		/// <summary>
		/// When 1, pen down, move and up go to the eraser control even if a brush tool is selected.
		/// </summary>
		int bEraser; //消ゴム状態かどうか

        /// <summary>
        /// Built in Load so that each position matches the enum value it stands for; the
        /// CheckedChanged handlers find the sender's position in these arrays.
        /// </summary>
        System.Windows.Forms.RadioButton[] optTool;
        System.Windows.Forms.RadioButton[] optPenSize;
        System.Windows.Forms.RadioButton[] optColor;
        System.Windows.Forms.RadioButton[] optTexture;

        /// <summary>
        /// PBrushCtl has nine entries and no Eraser slot; PEraserCtl has three, indexed by
        /// CurEraser.
        /// </summary>
        AxWITPBRUSH5Lib.AxWitPBrushCtl5[] PBrushCtl;
        AxWITPBRUSH5Lib.AxWitPEraserCtl5[] PEraserCtl;

        short[][] PenSizeMax;
        short[][] PenSizeMin;

        /// <summary>
        /// Created in Load and disposed in FormClosed; handlers borrow its HDC with GetHdc and must
        /// call ReleaseHdc before the Graphics is used again.
        /// </summary>
        System.Drawing.Graphics grDrawing;



        public frmPBrush()
        {
            InitializeComponent();
        }

        /// <summary>
        /// The order matters: the arrays and width tables must exist before SetColorType and
        /// SetPenSize run, and tablet events start last, after grDrawing and the bitmap that every
        /// tablet handler uses have been created.
        /// </summary>
        private void frmPBrush_Load(object sender, EventArgs e)
        {
            /*------------------------------------*/
            /* ｺﾝﾄﾛｰﾙ初期化                       */
            /*------------------------------------*/
            CurPen = (short)PenType.OilyInkPen;
            CurEraser = (short)EraserType.WhitePaper;
            CurPenCr = System.Drawing.Color.Black;
            CurPenSize = (short)PenSize.Normal;
            bTabletStarted = 0;
            bDrawing = 0;
            bEraser = 0;

            /*ｺﾝﾄﾛｰﾙ配列*/
            optTool = new RadioButton[10];
            optTool[0] = optTool1;
            optTool[1] = optTool2;
            optTool[2] = optTool3;
            optTool[3] = optTool4;
            optTool[4] = optTool5;
            optTool[5] = optTool6;
            optTool[6] = optTool7;
            optTool[7] = optTool8;
            optTool[8] = optTool9;
            optTool[9] = optTool10;

            optPenSize = new RadioButton[3];
            optPenSize[0] = optPenSize1;
            optPenSize[1] = optPenSize2;
            optPenSize[2] = optPenSize3;

            optColor = new RadioButton[6];
            optColor[0] = optColor1;
            optColor[1] = optColor2;
            optColor[2] = optColor3;
            optColor[3] = optColor4;
            optColor[4] = optColor5;
            optColor[5] = optColor6;

            optTexture = new RadioButton[3];
            optTexture[0] = optTexture1;
            optTexture[1] = optTexture2;
            optTexture[2] = optTexture3;

            /*PBrushｺﾝﾄﾛｰﾙ配列*/
            PBrushCtl = new AxWITPBRUSH5Lib.AxWitPBrushCtl5[9];
            PBrushCtl[0] = PBrushCtl1;
            PBrushCtl[1] = PBrushCtl2;
            PBrushCtl[2] = PBrushCtl3;
            PBrushCtl[3] = PBrushCtl4;
            PBrushCtl[4] = PBrushCtl5;
            PBrushCtl[5] = PBrushCtl6;
            PBrushCtl[6] = PBrushCtl7;
            PBrushCtl[7] = PBrushCtl8;
            PBrushCtl[8] = PBrushCtl9;

            /*PEraserｺﾝﾄﾛｰﾙ配列*/
            PEraserCtl = new AxWITPBRUSH5Lib.AxWitPEraserCtl5[3];
            PEraserCtl[0] = PEraserCtl1;
            PEraserCtl[1] = PEraserCtl2;
            PEraserCtl[2] = PEraserCtl3;

            /*------------------------------------*/
            /* ﾍﾟﾝ初期化                          */
            /*------------------------------------*/
            for (short i = 0; i <= (short)PenType.AirBrush; i++)
            {
                // Indexes 0 to 6 (OilyInkPen through AirBrush) each pass their own index as the
                // first argument; Spray and Pipe are set up separately below.
                PBrushCtl[i].Initialize(i, 0, false);
                PBrushCtl[i].SetAntiAlias(true);
                PBrushCtl[i].SetInputOverSamplingRatio(wsMsOsRatio);
                PBrushCtl[i].SetInterpolationMethod(WITPBRUSH5Lib.tINTERPOLATIONMETHOD.ITM_SPLINE);
                PBrushCtl[i].SetInterpolationInterval(wsMsInterval);
            }

            // Spray passes 0 as the first argument and additionally sets SprayType.
            PBrushCtl[(int)PenType.Spray].Initialize(0, 0, false);
            PBrushCtl[(int)PenType.Spray].SetAntiAlias(true);
            PBrushCtl[(int)PenType.Spray].SetInputOverSamplingRatio(wsMsOsRatio);
            PBrushCtl[(int)PenType.Spray].SetInterpolationMethod(WITPBRUSH5Lib.tINTERPOLATIONMETHOD.ITM_SPLINE);
            PBrushCtl[(int)PenType.Spray].SetInterpolationInterval(wsMsInterval);
            PBrushCtl[(int)PenType.Spray].SprayType = 1;

            PBrushCtl[(int)PenType.Pipe].Initialize(0, 0, false);
            PBrushCtl[(int)PenType.Pipe].SetAntiAlias(true);
            PBrushCtl[(int)PenType.Pipe].SetInputOverSamplingRatio(wsMsOsRatio);
            PBrushCtl[(int)PenType.Pipe].SetInterpolationMethod(WITPBRUSH5Lib.tINTERPOLATIONMETHOD.ITM_SPLINE);
            PBrushCtl[(int)PenType.Pipe].SetInterpolationInterval(wsMsInterval);
            // Only the images of the hidden picture boxes are used; they are handed to the Pipe
            // brush here and again after each texture change.
            PBrushCtl[(int)PenType.Pipe].BrTransparencyBmp = imgPipeTr.Image;
            PBrushCtl[(int)PenType.Pipe].BrLightShadeBmp = imgPipeLS.Image;

            // The row is a PenType value and the column a PenSize value; each pair gives the width
            // range a stroke moves within as pressure changes. Crayon at Normal gives 10 to 14.
            // The Pencil and Pipe rows have equal minimum and maximum, so their width does not
            // change with pressure. The Eraser row is used for the eraser controls.
            PenSizeMax = new short[10][];
            PenSizeMin = new short[10][];
            PenSizeMin[(int)PenType.OilyInkPen] = new short[] { 2, 4, 8 }; PenSizeMax[(int)PenType.OilyInkPen] = new short[] { 3, 6, 9 };
            PenSizeMin[(int)PenType.WaterInkPen] = new short[] { 2, 4, 8 }; PenSizeMax[(int)PenType.WaterInkPen] = new short[] { 3, 6, 9 };
            PenSizeMin[(int)PenType.Pencil] = new short[] { 2, 4, 8 }; PenSizeMax[(int)PenType.Pencil] = new short[] { 2, 4, 8 };
            PenSizeMin[(int)PenType.Crayon] = new short[] { 5, 10, 20 }; PenSizeMax[(int)PenType.Crayon] = new short[] { 7, 14, 28 };
            PenSizeMin[(int)PenType.WaterColor] = new short[] { 1, 2, 4 }; PenSizeMax[(int)PenType.WaterColor] = new short[] { 10, 20, 30 };
            PenSizeMin[(int)PenType.PaintBrush] = new short[] { 1, 2, 4 }; PenSizeMax[(int)PenType.PaintBrush] = new short[] { 10, 20, 30 };
            PenSizeMin[(int)PenType.AirBrush] = new short[] { 5, 10, 20 }; PenSizeMax[(int)PenType.AirBrush] = new short[] { 10, 20, 30 };
            PenSizeMin[(int)PenType.Spray] = new short[] { 8, 16, 24 }; PenSizeMax[(int)PenType.Spray] = new short[] { 15, 30, 45 };
            PenSizeMin[(int)PenType.Pipe] = new short[] { 10, 20, 30 }; PenSizeMax[(int)PenType.Pipe] = new short[] { 10, 20, 30 };
            PenSizeMin[(int)PenType.Eraser] = new short[] { 7, 15, 24 }; PenSizeMax[(int)PenType.Eraser] = new short[] { 10, 20, 30 };

            /*------------------------------------*/
            /* 消しゴム初期化                     */
            /*------------------------------------*/
            for (short i = 0; i <= (short)EraserType.Canvas; i++)
            {
                // Each eraser is initialised with its own index 0 to 2, matching EraserType.
                PEraserCtl[i].Initialize(i);
                PEraserCtl[i].SetInputOverSamplingRatio(wsMsOsRatio);
                PEraserCtl[i].SetInterpolationMethod(WITPBRUSH5Lib.tINTERPOLATIONMETHOD.ITM_SPLINE);
                PEraserCtl[i].SetInterpolationInterval(wsMsInterval);
            }

            /*------------------------------------*/
            /* ﾃﾞﾌｫﾙﾄ値設定                       */
            /*------------------------------------*/
            this.SetColorType(CurPen, CurPenCr);
            this.SetPenSize(CurPen, CurPenSize);

            /*------------------------------------*/
            /* ﾄﾞﾛｰｲﾝｸﾞｴﾘｱDC取得/設定            */
            /*------------------------------------*/
            //ﾄﾞﾛｰｲﾝｸﾞｴﾘｱDC作成
            grDrawing = picDrawing.CreateGraphics();

            //ﾘﾍﾟｰﾄｸﾞﾗﾌｨｯｸCTRL                 */
            RepaintBitmapCtl.CreateBmp(picDrawing.Width, picDrawing.Height);

            /*------------------------------------*/
            /* ﾀﾌﾞﾚｯﾄｲﾍﾞﾝﾄ処理開始               */
            /*------------------------------------*/
            //ﾀﾌﾞﾚｯﾄを選択して使うように設定
            TabletCtl.SelectTabletInterface(WITTABLET4Lib.TabletInterfaces.TAB_WINTAB);

            //TabletCtl（ﾀﾌﾞﾚｯﾄ）に座標情報を渡す倍率を指定
            TabletCtl.SetOverSamplingRatio(wsMsOsRatio);

            //ﾀﾌﾞﾚｯﾄｲﾍﾞﾝﾄを開始（ｺﾝﾄﾛｰﾙ用ｳｨﾝﾄﾞｳを渡す）
            TabletCtl.StartEvents(picDrawing.Handle.ToInt32());

            //状態確認
            bTabletStarted = TabletCtl.Enable;
        }

        private void frmPBrush_FormClosed(object sender, FormClosedEventArgs e)
        {
            //ﾄﾞﾛｰｲﾝｸﾞｴﾘｱDC
            grDrawing.Dispose();

            //ﾀﾌﾞﾚｯﾄｲﾍﾞﾝﾄを終了
            if (bTabletStarted == 1)
            {
                // After disabling, Enable is read back so the flag reflects the control's actual
                // state.
                TabletCtl.EnableEvents(0);
                bTabletStarted = TabletCtl.Enable;
            }
        }

        /// <summary>
        /// Writes one width range from the tables into one control; only that control changes.
        /// Example: Crayon (3) at Thick (2) sets MaxLineWidth 28 and MinLineWidth 20 on
        /// PBrushCtl[3]; Eraser at Normal (1) sets 20 and 15 on PEraserCtl[CurEraser].
        /// </summary>
        private void SetPenSize(short PType, short PenSize)
        {
            if (PType == (short)PenType.Eraser) //ｹｼｺﾞﾑ
            {
                PEraserCtl[CurEraser].MaxLineWidth = this.PenSizeMax[(int)PenType.Eraser][PenSize];
                PEraserCtl[CurEraser].MinLineWidth = this.PenSizeMin[(int)PenType.Eraser][PenSize];
            }
            else
            {
                PBrushCtl[PType].MaxLineWidth = this.PenSizeMax[PType][PenSize];
                PBrushCtl[PType].MinLineWidth = this.PenSizeMin[PType][PenSize];
            }
        }

        /// <summary>
        /// Only the given tool's control gets the colour and the eraser takes none, so selecting
        /// another tool has to reapply CurPenCr, as optTool_CheckedChanged does.
        /// </summary>
        private void SetColorType(short PType, System.Drawing.Color color)
        {
            if (PType != (short)PenType.Eraser) //ｹｼｺﾞﾑ以外
            {
                PBrushCtl[PType].Color = color;
            }
        }

        /// <summary>
        /// Strokes are drawn into the bitmap as well as the window, so a repaint restores the
        /// drawing by copying the bitmap onto picDrawing's HDC.
        /// </summary>
        private void picDrawing_Paint(object sender, PaintEventArgs e)
        {
            System.IntPtr hdc = grDrawing.GetHdc();

            this.RepaintBitmapCtl.Repaint((int)hdc);

            grDrawing.ReleaseHdc(hdc);
        }

        /// <summary>
        /// Finds the sender's position in optTool (GetUpperBound gives 9); if the sender is not in
        /// the array the index stays 0, OilyInkPen.
        /// </summary>
        private void optTool_CheckedChanged(object sender, EventArgs e)
        {
            //ﾍﾟﾝの番号を取得
            short Idx = 0;
            for (short I = 0; I <= optTool.GetUpperBound(0); I++)
            {
                if (optTool[I].Equals(sender))
                {
                    Idx = I;
                    break;
                }
            }
            CurPen = Idx;

            //消しゴムか
            if (Idx == (short)PenType.Eraser)
            {
                bEraser = 1;
            }
            else
            {
                bEraser = 0;
            }

            //色と太さを設定する
            this.SetColorType(Idx, CurPenCr);
            this.SetPenSize(Idx, CurPenSize);
        }

        private void optPenSize_CheckedChanged(object sender, EventArgs e)
        {
            short Idx = 0;
            for (short I = 0; I <= optPenSize.GetUpperBound(0); I++){
                if (optPenSize[I].Equals(sender))
                {
                    Idx = I;
                    break;
                }
            }

            // Positions 0, 1 and 2 map to the PenSize values of the same number.
            switch (Idx)
            {
                case 0: CurPenSize = (short)PenSize.Thin; break; //細い
                case 1: CurPenSize = (short)PenSize.Normal; break; //普通
                case 2: CurPenSize = (short)PenSize.Thick; break; //太い
            }

            //太さを設定する
            this.SetPenSize(CurPen, CurPenSize);
        }

        private void optColor_CheckedChanged(object sender, EventArgs e)
        {
            short Idx = 0;
            for (short I = 0; I <= optColor.GetUpperBound(0); I++)
            {
                if (optColor[I].Equals(sender))
                {
                    Idx = I;
                    break;
                }
            }

            // Example: the third button, position 2, gives Color.Lime.
            switch (Idx)
            {
                case 0: CurPenCr = System.Drawing.Color.Black; break; //黒
                case 1: CurPenCr = System.Drawing.Color.Blue; break; //青
                case 2: CurPenCr = System.Drawing.Color.Lime; break; //ライム
                case 3: CurPenCr = System.Drawing.Color.Yellow; break; //黄
                case 4: CurPenCr = System.Drawing.Color.Red; break; //赤
                case 5: CurPenCr = System.Drawing.Color.White; break; //白
            }
            //色を設定する
            this.SetColorType(CurPen, CurPenCr);
        }

        private void optTexture_CheckedChanged(object sender, EventArgs e)
        {
            // CheckedChanged fires for the button losing its check as well as the one gaining it;
            // this guard makes the reinitialisation and the clear prompt run once, for the newly
            // checked button.
            RadioButton rb = sender as RadioButton;
            if (rb != null && !rb.Checked)
            {
                return;
            }

            short Idx = 0;
            for (short I = 0; I <= optTexture.GetUpperBound(0); I++)
            {
                if (optTexture[I].Equals(sender))
                {
                    Idx = I;
                    break;
                }
            }

            // The texture index also selects which eraser control is used from now on; it is
            // given the current size.
            CurEraser = Idx;
            // The eraser size is set whether or not the eraser tool is current.
            this.SetPenSize((short)PenType.Eraser, CurPenSize);

            // Every brush is reinitialised with the texture index and true as the third argument;
            // afterwards Spray's SprayType and Pipe's bitmaps are set again, as in Load.
            for (short i = 0; i <= (short)PenType.AirBrush; i++)
            {
                PBrushCtl[i].Initialize(i, Idx, true);
            }

            PBrushCtl[(int)PenType.Spray].Initialize(0, Idx, true);
            PBrushCtl[(int)PenType.Spray].SprayType = 1;

            PBrushCtl[(int)PenType.Pipe].Initialize(0, Idx, true);
            PBrushCtl[(int)PenType.Pipe].BrTransparencyBmp = imgPipeTr.Image;
            PBrushCtl[(int)PenType.Pipe].BrLightShadeBmp = imgPipeLS.Image;

            // Tablet events are switched off while the modal confirmation box is open and switched
            // back on after it closes, whichever answer is given.
            TabletCtl.EnableEvents(0);

            // On Yes, the current eraser fills the whole bitmap on both the window and bitmap DCs;
            // on No, the drawing stays but the brushes have already switched to the new texture.
            if (MessageBox.Show("消去しますか？",  "確認", 
                MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
            {
                System.IntPtr hdc = grDrawing.GetHdc();

                this.PEraserCtl[CurEraser].FillRect(
                    (int)hdc, 
                    this.RepaintBitmapCtl.BitmapDC, 
                    0, 0,
                    this.RepaintBitmapCtl.BitmapWidth,
                    this.RepaintBitmapCtl.BitmapHeight);

                grDrawing.ReleaseHdc(hdc);
            }

            TabletCtl.EnableEvents(1);
        }

        private void TabletCtl_EraserDown(object sender, AxWITTABLET4Lib._IWitTabletCtlEvents_EraserDownEvent e)
        {
            // The pen size buttons resize only the current tool's control, so the eraser's width
            // is refreshed from CurPenSize at each eraser touch.
            this.SetPenSize((short)PenType.Eraser, CurPenSize);

            System.IntPtr hdc = grDrawing.GetHdc();

            this.PEraserCtl[CurEraser].PointTo(
                (int)hdc,
                this.RepaintBitmapCtl.BitmapDC,
                e.x, e.y, e.p, 0);

            grDrawing.ReleaseHdc(hdc);

            // Both flags are set so that moves are drawn and routed to the eraser until EraserUp.
            bDrawing = 1;
            bEraser = 1;
        }

        /// <summary>
        /// Ends the eraser stroke with a last LineTo to the lift-off point, then clears both flags.
        /// </summary>
        private void TabletCtl_EraserUp(object sender, AxWITTABLET4Lib._IWitTabletCtlEvents_EraserUpEvent e)
        {
            System.IntPtr hdc = grDrawing.GetHdc();

            this.PEraserCtl[this.CurEraser].LineTo(
                (int)hdc,
                this.RepaintBitmapCtl.BitmapDC,
                e.x, e.y, e.p, 
                this.TabletCtl.QueuePackets, 0);

            grDrawing.ReleaseHdc(hdc);

            bDrawing = 0;
            bEraser = 0;
        }

        private void TabletCtl_PenDown(object sender, AxWITTABLET4Lib._IWitTabletCtlEvents_PenDownEvent e)
        {
            System.IntPtr hdc = grDrawing.GetHdc();

            // The eraser check comes first, so an eraser stroke wins over any brush; Spray starts
            // with SprayTo and the other brushes with PointTo.
            if (bEraser == 1 || CurPen == (short)PenType.Eraser)
            {
                this.PEraserCtl[this.CurEraser].PointTo(
                    (int)hdc,
                    this.RepaintBitmapCtl.BitmapDC,
                    e.x, e.y, e.p, 0);
            }
            else if (CurPen == (short)PenType.Spray)
            {
                this.PBrushCtl[this.CurPen].SprayTo(
                    (int)hdc,
                    this.RepaintBitmapCtl.BitmapDC,
                    e.x, e.y, e.p, 0);
            }
            else
            { 
                this.PBrushCtl[this.CurPen].PointTo(
                    (int)hdc,
                    this.RepaintBitmapCtl.BitmapDC,
                    e.x, e.y, e.p, 0);
            }

            grDrawing.ReleaseHdc(hdc);

            // bEraser is left as it is, so an eraser tool or an earlier EraserDown still decides
            // the routing of the moves that follow.
            bDrawing = 1;
        }

        private void TabletCtl_PenMove(object sender, AxWITTABLET4Lib._IWitTabletCtlEvents_PenMoveEvent e)
        {
            // Moves outside a down and up pair are ignored.
            if (bDrawing == 0)
            {
                return;
            }

            System.IntPtr hdc = grDrawing.GetHdc();

            //消しゴムか
            if ((e.bfSw & 0x80000000) != 0)
            {
                // With bit 0x80000000 set, the move is drawn by the eraser control whatever tool
                // is selected.
                this.PEraserCtl[this.CurEraser].LineTo(
                    (int)hdc,
                    this.RepaintBitmapCtl.BitmapDC,
                    e.x, e.y, e.p, 
                    this.TabletCtl.QueuePackets, 0);
            }
            else if ((e.bfSw & 0x1) !=0)
            {
                // With only bit 0x1 set, routing follows the same order as PenDown; with neither
                // bit set nothing is drawn, but the HDC is still taken and released.
                if (bEraser == 1 || CurPen == (short)PenType.Eraser)
                {
                    this.PEraserCtl[this.CurEraser].LineTo(
                        (int)hdc,
                        this.RepaintBitmapCtl.BitmapDC,
                        e.x, e.y, e.p, 
                        this.TabletCtl.QueuePackets, 0);
                }
                else if (CurPen == (short)PenType.Spray)
                {
                    this.PBrushCtl[this.CurPen].SprayLineTo(
                        (int)hdc,
                        this.RepaintBitmapCtl.BitmapDC,
                        e.x, e.y, e.p, 
                        this.TabletCtl.QueuePackets, 0);
                }
                else
                {
                    this.PBrushCtl[this.CurPen].LineTo(
                        (int)hdc,
                        this.RepaintBitmapCtl.BitmapDC,
                        e.x, e.y, e.p, 
                        this.TabletCtl.QueuePackets, 0);
                }
            }

            grDrawing.ReleaseHdc(hdc);
        }

        private void TabletCtl_PenUp(object sender, AxWITTABLET4Lib._IWitTabletCtlEvents_PenUpEvent e)
        {
            System.IntPtr hdc = grDrawing.GetHdc();

            // Ends the stroke with the same routing as PenDown: eraser, then SprayLineTo for
            // Spray, otherwise LineTo.
            if (bEraser == 1 || CurPen == (short)PenType.Eraser)
            {
                this.PEraserCtl[this.CurEraser].LineTo(
                    (int)hdc,
                    this.RepaintBitmapCtl.BitmapDC,
                    e.x, e.y, e.p, 
                    this.TabletCtl.QueuePackets, 0);
            }
            else if (CurPen == (short)PenType.Spray)
            {
                this.PBrushCtl[this.CurPen].SprayLineTo(
                    (int)hdc,
                    this.RepaintBitmapCtl.BitmapDC,
                    e.x, e.y, e.p, 
                    this.TabletCtl.QueuePackets, 0);
            }
            else
            {
                this.PBrushCtl[this.CurPen].LineTo(
                    (int)hdc,
                    this.RepaintBitmapCtl.BitmapDC,
                    e.x, e.y, e.p, 
                    this.TabletCtl.QueuePackets, 0);
            }

            grDrawing.ReleaseHdc(hdc);

            // Clearing bEraser here does not switch off an eraser tool, because the CurPen check
            // still routes to the eraser.
            bDrawing = 0;
            bEraser = 0;
        }
	}
}
