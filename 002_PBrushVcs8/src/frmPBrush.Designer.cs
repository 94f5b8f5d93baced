namespace PBrushVcs8
{
    partial class frmPBrush
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmPBrush));
            this.fraTool = new System.Windows.Forms.GroupBox();
            this.optTool10 = new System.Windows.Forms.RadioButton();
            this.optTool9 = new System.Windows.Forms.RadioButton();
            this.optTool8 = new System.Windows.Forms.RadioButton();
            this.optTool7 = new System.Windows.Forms.RadioButton();
            this.optTool6 = new System.Windows.Forms.RadioButton();
            this.optTool5 = new System.Windows.Forms.RadioButton();
            this.optTool4 = new System.Windows.Forms.RadioButton();
            this.optTool3 = new System.Windows.Forms.RadioButton();
            this.optTool2 = new System.Windows.Forms.RadioButton();
            this.optTool1 = new System.Windows.Forms.RadioButton();
            this.fraPenSize = new System.Windows.Forms.GroupBox();
            this.optPenSize3 = new System.Windows.Forms.RadioButton();
            this.optPenSize2 = new System.Windows.Forms.RadioButton();
            this.optPenSize1 = new System.Windows.Forms.RadioButton();
            this.fraColor = new System.Windows.Forms.GroupBox();
            this.optColor6 = new System.Windows.Forms.RadioButton();
            this.optColor5 = new System.Windows.Forms.RadioButton();
            this.optColor4 = new System.Windows.Forms.RadioButton();
            this.optColor3 = new System.Windows.Forms.RadioButton();
            this.optColor2 = new System.Windows.Forms.RadioButton();
            this.optColor1 = new System.Windows.Forms.RadioButton();
            this.fraTexture = new System.Windows.Forms.GroupBox();
            this.optTexture3 = new System.Windows.Forms.RadioButton();
            this.optTexture2 = new System.Windows.Forms.RadioButton();
            this.optTexture1 = new System.Windows.Forms.RadioButton();
            this.imgPipeTr = new System.Windows.Forms.PictureBox();
            this.imgPipeLS = new System.Windows.Forms.PictureBox();
            this.picDrawing = new System.Windows.Forms.PictureBox();
            this.PBrushCtl9 = new AxWITPBRUSH5Lib.AxWitPBrushCtl5();
            this.PBrushCtl8 = new AxWITPBRUSH5Lib.AxWitPBrushCtl5();
            this.PBrushCtl7 = new AxWITPBRUSH5Lib.AxWitPBrushCtl5();
            this.PBrushCtl6 = new AxWITPBRUSH5Lib.AxWitPBrushCtl5();
            this.PBrushCtl5 = new AxWITPBRUSH5Lib.AxWitPBrushCtl5();
            this.PBrushCtl4 = new AxWITPBRUSH5Lib.AxWitPBrushCtl5();
            this.PBrushCtl3 = new AxWITPBRUSH5Lib.AxWitPBrushCtl5();
            this.PBrushCtl2 = new AxWITPBRUSH5Lib.AxWitPBrushCtl5();
            this.PBrushCtl1 = new AxWITPBRUSH5Lib.AxWitPBrushCtl5();
            this.RepaintBitmapCtl = new AxWITPBRUSH5Lib.AxWitRepaintBitmapCtl5();
            this.PEraserCtl3 = new AxWITPBRUSH5Lib.AxWitPEraserCtl5();
            this.PEraserCtl2 = new AxWITPBRUSH5Lib.AxWitPEraserCtl5();
            this.PEraserCtl1 = new AxWITPBRUSH5Lib.AxWitPEraserCtl5();
            this.TabletCtl = new AxWITTABLET4Lib.AxWitTabletCtl4();
            this.fraTool.SuspendLayout();
            this.fraPenSize.SuspendLayout();
            this.fraColor.SuspendLayout();
            this.fraTexture.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.imgPipeTr)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.imgPipeLS)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.picDrawing)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.PBrushCtl9)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.PBrushCtl8)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.PBrushCtl7)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.PBrushCtl6)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.PBrushCtl5)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.PBrushCtl4)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.PBrushCtl3)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.PBrushCtl2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.PBrushCtl1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.RepaintBitmapCtl)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.PEraserCtl3)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.PEraserCtl2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.PEraserCtl1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.TabletCtl)).BeginInit();
            this.SuspendLayout();
            // 
            // fraTool
            // 
            this.fraTool.Controls.Add(this.optTool10);
            this.fraTool.Controls.Add(this.optTool9);
            this.fraTool.Controls.Add(this.optTool8);
            this.fraTool.Controls.Add(this.optTool7);
            this.fraTool.Controls.Add(this.optTool6);
            this.fraTool.Controls.Add(this.optTool5);
            this.fraTool.Controls.Add(this.optTool4);
            this.fraTool.Controls.Add(this.optTool3);
            this.fraTool.Controls.Add(this.optTool2);
            this.fraTool.Controls.Add(this.optTool1);
            this.fraTool.Location = new System.Drawing.Point(432, 17);
            this.fraTool.Name = "fraTool";
            this.fraTool.Size = new System.Drawing.Size(222, 105);
            this.fraTool.TabIndex = 23;
            this.fraTool.TabStop = false;
            this.fraTool.Text = "描画ﾂｰﾙ";
            // 
            // optTool10
            // 
            this.optTool10.AutoSize = true;
            this.optTool10.Location = new System.Drawing.Point(120, 83);
            this.optTool10.Name = "optTool10";
            this.optTool10.Size = new System.Drawing.Size(61, 16);
            this.optTool10.TabIndex = 9;
            this.optTool10.TabStop = true;
            this.optTool10.Text = "消しｺﾞﾑ";
            this.optTool10.UseVisualStyleBackColor = true;
            this.optTool10.CheckedChanged += new System.EventHandler(this.optTool_CheckedChanged);
            // 
            // optTool9
            // 
            this.optTool9.AutoSize = true;
            this.optTool9.Location = new System.Drawing.Point(16, 83);
            this.optTool9.Name = "optTool9";
            this.optTool9.Size = new System.Drawing.Size(51, 16);
            this.optTool9.TabIndex = 8;
            this.optTool9.TabStop = true;
            this.optTool9.Text = "ﾊﾟｲﾌﾟ";
            this.optTool9.UseVisualStyleBackColor = true;
            this.optTool9.CheckedChanged += new System.EventHandler(this.optTool_CheckedChanged);
            // 
            // optTool8
            // 
            this.optTool8.AutoSize = true;
            this.optTool8.Location = new System.Drawing.Point(120, 68);
            this.optTool8.Name = "optTool8";
            this.optTool8.Size = new System.Drawing.Size(56, 16);
            this.optTool8.TabIndex = 7;
            this.optTool8.TabStop = true;
            this.optTool8.Text = "ｽﾌﾟﾚｰ";
            this.optTool8.UseVisualStyleBackColor = true;
            this.optTool8.CheckedChanged += new System.EventHandler(this.optTool_CheckedChanged);
            // 
            // optTool7
            // 
            this.optTool7.AutoSize = true;
            this.optTool7.Location = new System.Drawing.Point(16, 68);
            this.optTool7.Name = "optTool7";
            this.optTool7.Size = new System.Drawing.Size(61, 16);
            this.optTool7.TabIndex = 6;
            this.optTool7.TabStop = true;
            this.optTool7.Text = "ｴｱﾌﾞﾗｼ";
            this.optTool7.UseVisualStyleBackColor = true;
            this.optTool7.CheckedChanged += new System.EventHandler(this.optTool_CheckedChanged);
            // 
            // optTool6
            // 
            this.optTool6.AutoSize = true;
            this.optTool6.Location = new System.Drawing.Point(120, 52);
            this.optTool6.Name = "optTool6";
            this.optTool6.Size = new System.Drawing.Size(59, 16);
            this.optTool6.TabIndex = 5;
            this.optTool6.TabStop = true;
            this.optTool6.Text = "油彩筆";
            this.optTool6.UseVisualStyleBackColor = true;
            this.optTool6.CheckedChanged += new System.EventHandler(this.optTool_CheckedChanged);
            // 
            // optTool5
            // 
            this.optTool5.AutoSize = true;
            this.optTool5.Location = new System.Drawing.Point(16, 52);
            this.optTool5.Name = "optTool5";
            this.optTool5.Size = new System.Drawing.Size(59, 16);
            this.optTool5.TabIndex = 4;
            this.optTool5.TabStop = true;
            this.optTool5.Text = "水彩筆";
            this.optTool5.UseVisualStyleBackColor = true;
            this.optTool5.CheckedChanged += new System.EventHandler(this.optTool_CheckedChanged);
            // 
            // optTool4
            // 
            this.optTool4.AutoSize = true;
            this.optTool4.Location = new System.Drawing.Point(120, 36);
            this.optTool4.Name = "optTool4";
            this.optTool4.Size = new System.Drawing.Size(49, 16);
            this.optTool4.TabIndex = 3;
            this.optTool4.TabStop = true;
            this.optTool4.Text = "ｸﾚﾖﾝ";
            this.optTool4.UseVisualStyleBackColor = true;
            this.optTool4.CheckedChanged += new System.EventHandler(this.optTool_CheckedChanged);
            // 
            // optTool3
            // 
            this.optTool3.AutoSize = true;
            this.optTool3.Location = new System.Drawing.Point(16, 36);
            this.optTool3.Name = "optTool3";
            this.optTool3.Size = new System.Drawing.Size(59, 16);
            this.optTool3.TabIndex = 2;
            this.optTool3.TabStop = true;
            this.optTool3.Text = "色鉛筆";
            this.optTool3.UseVisualStyleBackColor = true;
            this.optTool3.CheckedChanged += new System.EventHandler(this.optTool_CheckedChanged);
            // 
            // optTool2
            // 
            this.optTool2.AutoSize = true;
            this.optTool2.Location = new System.Drawing.Point(120, 20);
            this.optTool2.Name = "optTool2";
            this.optTool2.Size = new System.Drawing.Size(84, 16);
            this.optTool2.TabIndex = 1;
            this.optTool2.TabStop = true;
            this.optTool2.Text = "水性ｲﾝｸﾍﾟﾝ";
            this.optTool2.UseVisualStyleBackColor = true;
            this.optTool2.CheckedChanged += new System.EventHandler(this.optTool_CheckedChanged);
            // 
            // optTool1
            // 
            this.optTool1.AutoSize = true;
            this.optTool1.Checked = true;
            this.optTool1.Location = new System.Drawing.Point(16, 20);
            this.optTool1.Name = "optTool1";
            this.optTool1.Size = new System.Drawing.Size(84, 16);
            this.optTool1.TabIndex = 0;
            this.optTool1.TabStop = true;
            this.optTool1.Text = "油性ｲﾝｸﾍﾟﾝ";
            this.optTool1.UseVisualStyleBackColor = true;
            this.optTool1.CheckedChanged += new System.EventHandler(this.optTool_CheckedChanged);
            // 
            // fraPenSize
            // 
            this.fraPenSize.Controls.Add(this.optPenSize3);
            this.fraPenSize.Controls.Add(this.optPenSize2);
            this.fraPenSize.Controls.Add(this.optPenSize1);
            this.fraPenSize.Location = new System.Drawing.Point(432, 131);
            this.fraPenSize.Name = "fraPenSize";
            this.fraPenSize.Size = new System.Drawing.Size(222, 44);
            this.fraPenSize.TabIndex = 24;
            this.fraPenSize.TabStop = false;
            this.fraPenSize.Text = "太さ";
            // 
            // optPenSize3
            // 
            this.optPenSize3.AutoSize = true;
            this.optPenSize3.Location = new System.Drawing.Point(144, 20);
            this.optPenSize3.Name = "optPenSize3";
            this.optPenSize3.Size = new System.Drawing.Size(45, 16);
            this.optPenSize3.TabIndex = 2;
            this.optPenSize3.TabStop = true;
            this.optPenSize3.Text = "太い";
            this.optPenSize3.UseVisualStyleBackColor = true;
            this.optPenSize3.CheckedChanged += new System.EventHandler(this.optPenSize_CheckedChanged);
            // 
            // optPenSize2
            // 
            this.optPenSize2.AutoSize = true;
            this.optPenSize2.Checked = true;
            this.optPenSize2.Location = new System.Drawing.Point(80, 20);
            this.optPenSize2.Name = "optPenSize2";
            this.optPenSize2.Size = new System.Drawing.Size(47, 16);
            this.optPenSize2.TabIndex = 1;
            this.optPenSize2.TabStop = true;
            this.optPenSize2.Text = "普通";
            this.optPenSize2.UseVisualStyleBackColor = true;
            this.optPenSize2.CheckedChanged += new System.EventHandler(this.optPenSize_CheckedChanged);
            // 
            // optPenSize1
            // 
            this.optPenSize1.AutoSize = true;
            this.optPenSize1.Location = new System.Drawing.Point(16, 20);
            this.optPenSize1.Name = "optPenSize1";
            this.optPenSize1.Size = new System.Drawing.Size(45, 16);
            this.optPenSize1.TabIndex = 0;
            this.optPenSize1.TabStop = true;
            this.optPenSize1.Text = "細い";
            this.optPenSize1.UseVisualStyleBackColor = true;
            this.optPenSize1.CheckedChanged += new System.EventHandler(this.optPenSize_CheckedChanged);
            // 
            // fraColor
            // 
            this.fraColor.Controls.Add(this.optColor6);
            this.fraColor.Controls.Add(this.optColor5);
            this.fraColor.Controls.Add(this.optColor4);
            this.fraColor.Controls.Add(this.optColor3);
            this.fraColor.Controls.Add(this.optColor2);
            this.fraColor.Controls.Add(this.optColor1);
            this.fraColor.Location = new System.Drawing.Point(432, 183);
            this.fraColor.Name = "fraColor";
            this.fraColor.Size = new System.Drawing.Size(222, 60);
            this.fraColor.TabIndex = 25;
            this.fraColor.TabStop = false;
            this.fraColor.Text = "色";
            // 
            // optColor6
            // 
            this.optColor6.AutoSize = true;
            this.optColor6.Location = new System.Drawing.Point(144, 36);
            this.optColor6.Name = "optColor6";
            this.optColor6.Size = new System.Drawing.Size(35, 16);
            this.optColor6.TabIndex = 5;
            this.optColor6.TabStop = true;
            this.optColor6.Text = "白";
            this.optColor6.UseVisualStyleBackColor = true;
            this.optColor6.CheckedChanged += new System.EventHandler(this.optColor_CheckedChanged);
            // 
            // optColor5
            // 
            this.optColor5.AutoSize = true;
            this.optColor5.Location = new System.Drawing.Point(80, 36);
            this.optColor5.Name = "optColor5";
            this.optColor5.Size = new System.Drawing.Size(35, 16);
            this.optColor5.TabIndex = 4;
            this.optColor5.TabStop = true;
            this.optColor5.Text = "赤";
            this.optColor5.UseVisualStyleBackColor = true;
            this.optColor5.CheckedChanged += new System.EventHandler(this.optColor_CheckedChanged);
            // 
            // optColor4
            // 
            this.optColor4.AutoSize = true;
            this.optColor4.Location = new System.Drawing.Point(16, 36);
            this.optColor4.Name = "optColor4";
            this.optColor4.Size = new System.Drawing.Size(35, 16);
            this.optColor4.TabIndex = 3;
            this.optColor4.TabStop = true;
            this.optColor4.Text = "黄";
            this.optColor4.UseVisualStyleBackColor = true;
            this.optColor4.CheckedChanged += new System.EventHandler(this.optColor_CheckedChanged);
            // 
            // optColor3
            // 
            this.optColor3.AutoSize = true;
            this.optColor3.Location = new System.Drawing.Point(144, 20);
            this.optColor3.Name = "optColor3";
            this.optColor3.Size = new System.Drawing.Size(35, 16);
            this.optColor3.TabIndex = 2;
            this.optColor3.TabStop = true;
            this.optColor3.Text = "緑";
            this.optColor3.UseVisualStyleBackColor = true;
            this.optColor3.CheckedChanged += new System.EventHandler(this.optColor_CheckedChanged);
            // 
            // optColor2
            // 
            this.optColor2.AutoSize = true;
            this.optColor2.Location = new System.Drawing.Point(80, 20);
            this.optColor2.Name = "optColor2";
            this.optColor2.Size = new System.Drawing.Size(35, 16);
            this.optColor2.TabIndex = 1;
            this.optColor2.TabStop = true;
            this.optColor2.Text = "青";
            this.optColor2.UseVisualStyleBackColor = true;
            this.optColor2.CheckedChanged += new System.EventHandler(this.optColor_CheckedChanged);
            // 
            // optColor1
            // 
            this.optColor1.AutoSize = true;
            this.optColor1.Checked = true;
            this.optColor1.Location = new System.Drawing.Point(16, 20);
            this.optColor1.Name = "optColor1";
            this.optColor1.Size = new System.Drawing.Size(35, 16);
            this.optColor1.TabIndex = 0;
            this.optColor1.TabStop = true;
            this.optColor1.Text = "黒";
            this.optColor1.UseVisualStyleBackColor = true;
            this.optColor1.CheckedChanged += new System.EventHandler(this.optColor_CheckedChanged);
            // 
            // fraTexture
            // 
            this.fraTexture.Controls.Add(this.optTexture3);
            this.fraTexture.Controls.Add(this.optTexture2);
            this.fraTexture.Controls.Add(this.optTexture1);
            this.fraTexture.Location = new System.Drawing.Point(432, 251);
            this.fraTexture.Name = "fraTexture";
            this.fraTexture.Size = new System.Drawing.Size(222, 44);
            this.fraTexture.TabIndex = 26;
            this.fraTexture.TabStop = false;
            this.fraTexture.Text = "背景";
            // 
            // optTexture3
            // 
            this.optTexture3.AutoSize = true;
            this.optTexture3.Location = new System.Drawing.Point(144, 20);
            this.optTexture3.Name = "optTexture3";
            this.optTexture3.Size = new System.Drawing.Size(63, 16);
            this.optTexture3.TabIndex = 2;
            this.optTexture3.TabStop = true;
            this.optTexture3.Text = "ｷｬﾝﾊﾞｽ";
            this.optTexture3.UseVisualStyleBackColor = true;
            this.optTexture3.CheckedChanged += new System.EventHandler(this.optTexture_CheckedChanged);
            // 
            // optTexture2
            // 
            this.optTexture2.AutoSize = true;
            this.optTexture2.Location = new System.Drawing.Point(80, 20);
            this.optTexture2.Name = "optTexture2";
            this.optTexture2.Size = new System.Drawing.Size(59, 16);
            this.optTexture2.TabIndex = 1;
            this.optTexture2.TabStop = true;
            this.optTexture2.Text = "画用紙";
            this.optTexture2.UseVisualStyleBackColor = true;
            this.optTexture2.CheckedChanged += new System.EventHandler(this.optTexture_CheckedChanged);
            // 
            // optTexture1
            // 
            this.optTexture1.AutoSize = true;
            this.optTexture1.Checked = true;
            this.optTexture1.Location = new System.Drawing.Point(16, 20);
            this.optTexture1.Name = "optTexture1";
            this.optTexture1.Size = new System.Drawing.Size(47, 16);
            this.optTexture1.TabIndex = 0;
            this.optTexture1.TabStop = true;
            this.optTexture1.Text = "白紙";
            this.optTexture1.UseVisualStyleBackColor = true;
            this.optTexture1.CheckedChanged += new System.EventHandler(this.optTexture_CheckedChanged);
            // 
            // imgPipeTr
            // 
            this.imgPipeTr.Image = global::PBrushVcs8.Properties.Resources.PipeTr;
            this.imgPipeTr.Location = new System.Drawing.Point(520, 346);
            this.imgPipeTr.Name = "imgPipeTr";
            this.imgPipeTr.Size = new System.Drawing.Size(64, 64);
            this.imgPipeTr.TabIndex = 42;
            this.imgPipeTr.TabStop = false;
            this.imgPipeTr.Visible = false;
            // 
            // imgPipeLS
            // 
            this.imgPipeLS.Image = global::PBrushVcs8.Properties.Resources.PipeLS;
            this.imgPipeLS.Location = new System.Drawing.Point(432, 346);
            this.imgPipeLS.Name = "imgPipeLS";
            this.imgPipeLS.Size = new System.Drawing.Size(64, 64);
            this.imgPipeLS.TabIndex = 41;
            this.imgPipeLS.TabStop = false;
            this.imgPipeLS.Visible = false;
            // 
            // picDrawing
            // 
            this.picDrawing.BackColor = System.Drawing.Color.White;
            this.picDrawing.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.picDrawing.Location = new System.Drawing.Point(24, 17);
            this.picDrawing.Name = "picDrawing";
            this.picDrawing.Size = new System.Drawing.Size(387, 380);
            this.picDrawing.TabIndex = 22;
            this.picDrawing.TabStop = false;
            this.picDrawing.Paint += new System.Windows.Forms.PaintEventHandler(this.picDrawing_Paint);
            // 
            // PBrushCtl9
            // 
            this.PBrushCtl9.Enabled = true;
            this.PBrushCtl9.Location = new System.Drawing.Point(623, 322);
            this.PBrushCtl9.Name = "PBrushCtl9";
            this.PBrushCtl9.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("PBrushCtl9.OcxState")));
            this.PBrushCtl9.Size = new System.Drawing.Size(16, 16);
            this.PBrushCtl9.TabIndex = 56;
            // 
            // PBrushCtl8
            // 
            this.PBrushCtl8.Enabled = true;
            this.PBrushCtl8.Location = new System.Drawing.Point(599, 322);
            this.PBrushCtl8.Name = "PBrushCtl8";
            this.PBrushCtl8.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("PBrushCtl8.OcxState")));
            this.PBrushCtl8.Size = new System.Drawing.Size(16, 16);
            this.PBrushCtl8.TabIndex = 55;
            // 
            // PBrushCtl7
            // 
            this.PBrushCtl7.Enabled = true;
            this.PBrushCtl7.Location = new System.Drawing.Point(575, 322);
            this.PBrushCtl7.Name = "PBrushCtl7";
            this.PBrushCtl7.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("PBrushCtl7.OcxState")));
            this.PBrushCtl7.Size = new System.Drawing.Size(16, 16);
            this.PBrushCtl7.TabIndex = 54;
            // 
            // PBrushCtl6
            // 
            this.PBrushCtl6.Enabled = true;
            this.PBrushCtl6.Location = new System.Drawing.Point(551, 322);
            this.PBrushCtl6.Name = "PBrushCtl6";
            this.PBrushCtl6.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("PBrushCtl6.OcxState")));
            this.PBrushCtl6.Size = new System.Drawing.Size(16, 16);
            this.PBrushCtl6.TabIndex = 53;
            // 
            // PBrushCtl5
            // 
            this.PBrushCtl5.Enabled = true;
            this.PBrushCtl5.Location = new System.Drawing.Point(527, 322);
            this.PBrushCtl5.Name = "PBrushCtl5";
            this.PBrushCtl5.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("PBrushCtl5.OcxState")));
            this.PBrushCtl5.Size = new System.Drawing.Size(16, 16);
            this.PBrushCtl5.TabIndex = 52;
            // 
            // PBrushCtl4
            // 
            this.PBrushCtl4.Enabled = true;
            this.PBrushCtl4.Location = new System.Drawing.Point(503, 322);
            this.PBrushCtl4.Name = "PBrushCtl4";
            this.PBrushCtl4.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("PBrushCtl4.OcxState")));
            this.PBrushCtl4.Size = new System.Drawing.Size(16, 16);
            this.PBrushCtl4.TabIndex = 51;
            // 
            // PBrushCtl3
            // 
            this.PBrushCtl3.Enabled = true;
            this.PBrushCtl3.Location = new System.Drawing.Point(479, 320);
            this.PBrushCtl3.Name = "PBrushCtl3";
            this.PBrushCtl3.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("PBrushCtl3.OcxState")));
            this.PBrushCtl3.Size = new System.Drawing.Size(16, 16);
            this.PBrushCtl3.TabIndex = 50;
            // 
            // PBrushCtl2
            // 
            this.PBrushCtl2.Enabled = true;
            this.PBrushCtl2.Location = new System.Drawing.Point(455, 322);
            this.PBrushCtl2.Name = "PBrushCtl2";
            this.PBrushCtl2.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("PBrushCtl2.OcxState")));
            this.PBrushCtl2.Size = new System.Drawing.Size(16, 16);
            this.PBrushCtl2.TabIndex = 49;
            // 
            // PBrushCtl1
            // 
            this.PBrushCtl1.Enabled = true;
            this.PBrushCtl1.Location = new System.Drawing.Point(431, 322);
            this.PBrushCtl1.Name = "PBrushCtl1";
            this.PBrushCtl1.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("PBrushCtl1.OcxState")));
            this.PBrushCtl1.Size = new System.Drawing.Size(16, 16);
            this.PBrushCtl1.TabIndex = 48;
            // 
            // RepaintBitmapCtl
            // 
            this.RepaintBitmapCtl.Enabled = true;
            this.RepaintBitmapCtl.Location = new System.Drawing.Point(575, 298);
            this.RepaintBitmapCtl.Name = "RepaintBitmapCtl";
            this.RepaintBitmapCtl.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("RepaintBitmapCtl.OcxState")));
            this.RepaintBitmapCtl.Size = new System.Drawing.Size(16, 16);
            this.RepaintBitmapCtl.TabIndex = 47;
            // 
            // PEraserCtl3
            // 
            this.PEraserCtl3.Enabled = true;
            this.PEraserCtl3.Location = new System.Drawing.Point(527, 298);
            this.PEraserCtl3.Name = "PEraserCtl3";
            this.PEraserCtl3.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("PEraserCtl3.OcxState")));
            this.PEraserCtl3.Size = new System.Drawing.Size(16, 16);
            this.PEraserCtl3.TabIndex = 46;
            // 
            // PEraserCtl2
            // 
            this.PEraserCtl2.Enabled = true;
            this.PEraserCtl2.Location = new System.Drawing.Point(503, 298);
            this.PEraserCtl2.Name = "PEraserCtl2";
            this.PEraserCtl2.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("PEraserCtl2.OcxState")));
            this.PEraserCtl2.Size = new System.Drawing.Size(16, 16);
            this.PEraserCtl2.TabIndex = 45;
            // 
            // PEraserCtl1
            // 
            this.PEraserCtl1.Enabled = true;
            this.PEraserCtl1.Location = new System.Drawing.Point(479, 298);
            this.PEraserCtl1.Name = "PEraserCtl1";
            this.PEraserCtl1.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("PEraserCtl1.OcxState")));
            this.PEraserCtl1.Size = new System.Drawing.Size(16, 16);
            this.PEraserCtl1.TabIndex = 44;
            // 
            // TabletCtl
            // 
            this.TabletCtl.Enabled = true;
            this.TabletCtl.Location = new System.Drawing.Point(432, 301);
            this.TabletCtl.Name = "TabletCtl";
            this.TabletCtl.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("TabletCtl.OcxState")));
            this.TabletCtl.Size = new System.Drawing.Size(16, 16);
            this.TabletCtl.TabIndex = 43;
            this.TabletCtl.PenMove += new AxWITTABLET4Lib._IWitTabletCtlEvents_PenMoveEventHandler(this.TabletCtl_PenMove);
            this.TabletCtl.PenUp += new AxWITTABLET4Lib._IWitTabletCtlEvents_PenUpEventHandler(this.TabletCtl_PenUp);
            this.TabletCtl.EraserUp += new AxWITTABLET4Lib._IWitTabletCtlEvents_EraserUpEventHandler(this.TabletCtl_EraserUp);
            this.TabletCtl.EraserDown += new AxWITTABLET4Lib._IWitTabletCtlEvents_EraserDownEventHandler(this.TabletCtl_EraserDown);
            this.TabletCtl.PenDown += new AxWITTABLET4Lib._IWitTabletCtlEvents_PenDownEventHandler(this.TabletCtl_PenDown);
            // 
            // frmPBrush
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(677, 424);
            this.Controls.Add(this.PBrushCtl9);
            this.Controls.Add(this.PBrushCtl8);
            this.Controls.Add(this.PBrushCtl7);
            this.Controls.Add(this.PBrushCtl6);
            this.Controls.Add(this.PBrushCtl5);
            this.Controls.Add(this.PBrushCtl4);
            this.Controls.Add(this.PBrushCtl3);
            this.Controls.Add(this.PBrushCtl2);
            this.Controls.Add(this.PBrushCtl1);
            this.Controls.Add(this.RepaintBitmapCtl);
            this.Controls.Add(this.PEraserCtl3);
            this.Controls.Add(this.PEraserCtl2);
            this.Controls.Add(this.PEraserCtl1);
            this.Controls.Add(this.TabletCtl);
            this.Controls.Add(this.imgPipeTr);
            this.Controls.Add(this.imgPipeLS);
            this.Controls.Add(this.fraTexture);
            this.Controls.Add(this.fraColor);
            this.Controls.Add(this.fraPenSize);
            this.Controls.Add(this.fraTool);
            this.Controls.Add(this.picDrawing);
            this.Name = "frmPBrush";
            this.Text = "PBrushVcs8";
            this.Load += new System.EventHandler(this.frmPBrush_Load);
            this.FormClosed += new System.Windows.Forms.FormClosedEventHandler(this.frmPBrush_FormClosed);
            this.fraTool.ResumeLayout(false);
            this.fraTool.PerformLayout();
            this.fraPenSize.ResumeLayout(false);
            this.fraPenSize.PerformLayout();
            this.fraColor.ResumeLayout(false);
            this.fraColor.PerformLayout();
            this.fraTexture.ResumeLayout(false);
            this.fraTexture.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.imgPipeTr)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.imgPipeLS)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.picDrawing)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.PBrushCtl9)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.PBrushCtl8)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.PBrushCtl7)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.PBrushCtl6)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.PBrushCtl5)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.PBrushCtl4)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.PBrushCtl3)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.PBrushCtl2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.PBrushCtl1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.RepaintBitmapCtl)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.PEraserCtl3)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.PEraserCtl2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.PEraserCtl1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.TabletCtl)).EndInit();
            this.ResumeLayout(false);
        }

        private System.Windows.Forms.PictureBox picDrawing;
        private System.Windows.Forms.GroupBox fraTool;
        private System.Windows.Forms.RadioButton optTool10;
        private System.Windows.Forms.RadioButton optTool9;
        private System.Windows.Forms.RadioButton optTool8;
        private System.Windows.Forms.RadioButton optTool7;
        private System.Windows.Forms.RadioButton optTool6;
        private System.Windows.Forms.RadioButton optTool5;
        private System.Windows.Forms.RadioButton optTool4;
        private System.Windows.Forms.RadioButton optTool3;
        private System.Windows.Forms.RadioButton optTool2;
        private System.Windows.Forms.RadioButton optTool1;
        private System.Windows.Forms.GroupBox fraPenSize;
        private System.Windows.Forms.RadioButton optPenSize3;
        private System.Windows.Forms.RadioButton optPenSize2;
        private System.Windows.Forms.RadioButton optPenSize1;
        private System.Windows.Forms.GroupBox fraColor;
        private System.Windows.Forms.RadioButton optColor6;
        private System.Windows.Forms.RadioButton optColor5;
        private System.Windows.Forms.RadioButton optColor4;
        private System.Windows.Forms.RadioButton optColor3;
        private System.Windows.Forms.RadioButton optColor2;
        private System.Windows.Forms.RadioButton optColor1;
        private System.Windows.Forms.GroupBox fraTexture;
        private System.Windows.Forms.RadioButton optTexture3;
        private System.Windows.Forms.RadioButton optTexture2;
        private System.Windows.Forms.RadioButton optTexture1;
        private System.Windows.Forms.PictureBox imgPipeLS;
        private System.Windows.Forms.PictureBox imgPipeTr;
        private AxWITPBRUSH5Lib.AxWitPBrushCtl5 PBrushCtl9;
        private AxWITPBRUSH5Lib.AxWitPBrushCtl5 PBrushCtl8;
        private AxWITPBRUSH5Lib.AxWitPBrushCtl5 PBrushCtl7;
        private AxWITPBRUSH5Lib.AxWitPBrushCtl5 PBrushCtl6;
        private AxWITPBRUSH5Lib.AxWitPBrushCtl5 PBrushCtl5;
        private AxWITPBRUSH5Lib.AxWitPBrushCtl5 PBrushCtl4;
        private AxWITPBRUSH5Lib.AxWitPBrushCtl5 PBrushCtl3;
        private AxWITPBRUSH5Lib.AxWitPBrushCtl5 PBrushCtl2;
        private AxWITPBRUSH5Lib.AxWitPBrushCtl5 PBrushCtl1;
        private AxWITPBRUSH5Lib.AxWitRepaintBitmapCtl5 RepaintBitmapCtl;
        private AxWITPBRUSH5Lib.AxWitPEraserCtl5 PEraserCtl3;
        private AxWITPBRUSH5Lib.AxWitPEraserCtl5 PEraserCtl2;
        private AxWITPBRUSH5Lib.AxWitPEraserCtl5 PEraserCtl1;
        private AxWITTABLET4Lib.AxWitTabletCtl4 TabletCtl;
    }
}
