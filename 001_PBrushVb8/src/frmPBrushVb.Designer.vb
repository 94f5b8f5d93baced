<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPBrush
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPBrush))
        Me.imgPipeTr = New System.Windows.Forms.PictureBox()
        Me.imgPipeLS = New System.Windows.Forms.PictureBox()
        Me.TabletCtl = New AxWITTABLET4Lib.AxWitTabletCtl4()
        Me.fraTexture = New System.Windows.Forms.GroupBox()
        Me.optTexture3 = New System.Windows.Forms.RadioButton()
        Me.optTexture2 = New System.Windows.Forms.RadioButton()
        Me.optTexture1 = New System.Windows.Forms.RadioButton()
        Me.fraColor = New System.Windows.Forms.GroupBox()
        Me.optColor6 = New System.Windows.Forms.RadioButton()
        Me.optColor5 = New System.Windows.Forms.RadioButton()
        Me.optColor4 = New System.Windows.Forms.RadioButton()
        Me.optColor3 = New System.Windows.Forms.RadioButton()
        Me.optColor2 = New System.Windows.Forms.RadioButton()
        Me.optColor1 = New System.Windows.Forms.RadioButton()
        Me.fraPenSize = New System.Windows.Forms.GroupBox()
        Me.optPenSize3 = New System.Windows.Forms.RadioButton()
        Me.optPenSize2 = New System.Windows.Forms.RadioButton()
        Me.optPenSize1 = New System.Windows.Forms.RadioButton()
        Me.fraTool = New System.Windows.Forms.GroupBox()
        Me.optTool10 = New System.Windows.Forms.RadioButton()
        Me.optTool9 = New System.Windows.Forms.RadioButton()
        Me.optTool8 = New System.Windows.Forms.RadioButton()
        Me.optTool7 = New System.Windows.Forms.RadioButton()
        Me.optTool6 = New System.Windows.Forms.RadioButton()
        Me.optTool5 = New System.Windows.Forms.RadioButton()
        Me.optTool4 = New System.Windows.Forms.RadioButton()
        Me.optTool3 = New System.Windows.Forms.RadioButton()
        Me.optTool2 = New System.Windows.Forms.RadioButton()
        Me.optTool1 = New System.Windows.Forms.RadioButton()
        Me.picDrawing = New System.Windows.Forms.PictureBox()
        Me.PBrushCtl1 = New AxWITPBRUSH5Lib.AxWitPBrushCtl5()
        Me.PBrushCtl2 = New AxWITPBRUSH5Lib.AxWitPBrushCtl5()
        Me.PBrushCtl3 = New AxWITPBRUSH5Lib.AxWitPBrushCtl5()
        Me.PBrushCtl4 = New AxWITPBRUSH5Lib.AxWitPBrushCtl5()
        Me.PBrushCtl5 = New AxWITPBRUSH5Lib.AxWitPBrushCtl5()
        Me.PBrushCtl6 = New AxWITPBRUSH5Lib.AxWitPBrushCtl5()
        Me.PBrushCtl7 = New AxWITPBRUSH5Lib.AxWitPBrushCtl5()
        Me.PBrushCtl8 = New AxWITPBRUSH5Lib.AxWitPBrushCtl5()
        Me.PBrushCtl9 = New AxWITPBRUSH5Lib.AxWitPBrushCtl5()
        Me.PEraserCtl1 = New AxWITPBRUSH5Lib.AxWitPEraserCtl5()
        Me.PEraserCtl2 = New AxWITPBRUSH5Lib.AxWitPEraserCtl5()
        Me.PEraserCtl3 = New AxWITPBRUSH5Lib.AxWitPEraserCtl5()
        Me.RepaintBitmapCtl = New AxWITPBRUSH5Lib.AxWitRepaintBitmapCtl5()
        CType(Me.imgPipeTr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPipeLS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabletCtl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraTexture.SuspendLayout()
        Me.fraColor.SuspendLayout()
        Me.fraPenSize.SuspendLayout()
        Me.fraTool.SuspendLayout()
        CType(Me.picDrawing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBrushCtl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBrushCtl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBrushCtl3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBrushCtl4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBrushCtl5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBrushCtl6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBrushCtl7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBrushCtl8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBrushCtl9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PEraserCtl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PEraserCtl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PEraserCtl3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepaintBitmapCtl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgPipeTr
        '
        Me.imgPipeTr.Image = My.Resources.Resources.PipeTr
        Me.imgPipeTr.Location = New System.Drawing.Point(521, 347)
        Me.imgPipeTr.Name = "imgPipeTr"
        Me.imgPipeTr.Size = New System.Drawing.Size(64, 64)
        Me.imgPipeTr.TabIndex = 41
        Me.imgPipeTr.TabStop = False
        Me.imgPipeTr.Visible = False
        '
        'imgPipeLS
        '
        Me.imgPipeLS.Image = My.Resources.Resources.PipeLS
        Me.imgPipeLS.Location = New System.Drawing.Point(433, 347)
        Me.imgPipeLS.Name = "imgPipeLS"
        Me.imgPipeLS.Size = New System.Drawing.Size(64, 64)
        Me.imgPipeLS.TabIndex = 40
        Me.imgPipeLS.TabStop = False
        Me.imgPipeLS.Visible = False
        '
        'TabletCtl
        '
        Me.TabletCtl.Enabled = True
        Me.TabletCtl.Location = New System.Drawing.Point(433, 299)
        Me.TabletCtl.Name = "TabletCtl"
        Me.TabletCtl.OcxState = CType(resources.GetObject("TabletCtl.OcxState"), System.Windows.Forms.AxHost.State)
        Me.TabletCtl.Size = New System.Drawing.Size(16, 16)
        Me.TabletCtl.TabIndex = 26
        '
        'fraTexture
        '
        Me.fraTexture.Controls.Add(Me.optTexture3)
        Me.fraTexture.Controls.Add(Me.optTexture2)
        Me.fraTexture.Controls.Add(Me.optTexture1)
        Me.fraTexture.Location = New System.Drawing.Point(433, 252)
        Me.fraTexture.Name = "fraTexture"
        Me.fraTexture.Size = New System.Drawing.Size(222, 44)
        Me.fraTexture.TabIndex = 25
        Me.fraTexture.TabStop = False
        Me.fraTexture.Text = "背景"
        '
        'optTexture3
        '
        Me.optTexture3.AutoSize = True
        Me.optTexture3.Location = New System.Drawing.Point(144, 15)
        Me.optTexture3.Name = "optTexture3"
        Me.optTexture3.Size = New System.Drawing.Size(63, 16)
        Me.optTexture3.TabIndex = 5
        Me.optTexture3.Text = "ｷｬﾝﾊﾞｽ"
        Me.optTexture3.UseVisualStyleBackColor = True
        '
        'optTexture2
        '
        Me.optTexture2.AutoSize = True
        Me.optTexture2.Location = New System.Drawing.Point(80, 15)
        Me.optTexture2.Name = "optTexture2"
        Me.optTexture2.Size = New System.Drawing.Size(59, 16)
        Me.optTexture2.TabIndex = 4
        Me.optTexture2.Text = "画用紙"
        Me.optTexture2.UseVisualStyleBackColor = True
        '
        'optTexture1
        '
        Me.optTexture1.AutoSize = True
        Me.optTexture1.Checked = True
        Me.optTexture1.Location = New System.Drawing.Point(16, 15)
        Me.optTexture1.Name = "optTexture1"
        Me.optTexture1.Size = New System.Drawing.Size(42, 16)
        Me.optTexture1.TabIndex = 3
        Me.optTexture1.TabStop = True
        Me.optTexture1.Text = "なし"
        Me.optTexture1.UseVisualStyleBackColor = True
        '
        'fraColor
        '
        Me.fraColor.Controls.Add(Me.optColor6)
        Me.fraColor.Controls.Add(Me.optColor5)
        Me.fraColor.Controls.Add(Me.optColor4)
        Me.fraColor.Controls.Add(Me.optColor3)
        Me.fraColor.Controls.Add(Me.optColor2)
        Me.fraColor.Controls.Add(Me.optColor1)
        Me.fraColor.Location = New System.Drawing.Point(433, 184)
        Me.fraColor.Name = "fraColor"
        Me.fraColor.Size = New System.Drawing.Size(222, 60)
        Me.fraColor.TabIndex = 24
        Me.fraColor.TabStop = False
        Me.fraColor.Text = "色"
        '
        'optColor6
        '
        Me.optColor6.AutoSize = True
        Me.optColor6.Location = New System.Drawing.Point(144, 36)
        Me.optColor6.Name = "optColor6"
        Me.optColor6.Size = New System.Drawing.Size(35, 16)
        Me.optColor6.TabIndex = 8
        Me.optColor6.Text = "白"
        Me.optColor6.UseVisualStyleBackColor = True
        '
        'optColor5
        '
        Me.optColor5.AutoSize = True
        Me.optColor5.Location = New System.Drawing.Point(80, 36)
        Me.optColor5.Name = "optColor5"
        Me.optColor5.Size = New System.Drawing.Size(35, 16)
        Me.optColor5.TabIndex = 7
        Me.optColor5.Text = "赤"
        Me.optColor5.UseVisualStyleBackColor = True
        '
        'optColor4
        '
        Me.optColor4.AutoSize = True
        Me.optColor4.Location = New System.Drawing.Point(16, 36)
        Me.optColor4.Name = "optColor4"
        Me.optColor4.Size = New System.Drawing.Size(35, 16)
        Me.optColor4.TabIndex = 6
        Me.optColor4.Text = "黄"
        Me.optColor4.UseVisualStyleBackColor = True
        '
        'optColor3
        '
        Me.optColor3.AutoSize = True
        Me.optColor3.Location = New System.Drawing.Point(144, 20)
        Me.optColor3.Name = "optColor3"
        Me.optColor3.Size = New System.Drawing.Size(35, 16)
        Me.optColor3.TabIndex = 5
        Me.optColor3.Text = "緑"
        Me.optColor3.UseVisualStyleBackColor = True
        '
        'optColor2
        '
        Me.optColor2.AutoSize = True
        Me.optColor2.Location = New System.Drawing.Point(80, 20)
        Me.optColor2.Name = "optColor2"
        Me.optColor2.Size = New System.Drawing.Size(35, 16)
        Me.optColor2.TabIndex = 4
        Me.optColor2.Text = "青"
        Me.optColor2.UseVisualStyleBackColor = True
        '
        'optColor1
        '
        Me.optColor1.AutoSize = True
        Me.optColor1.Checked = True
        Me.optColor1.Location = New System.Drawing.Point(16, 20)
        Me.optColor1.Name = "optColor1"
        Me.optColor1.Size = New System.Drawing.Size(35, 16)
        Me.optColor1.TabIndex = 3
        Me.optColor1.TabStop = True
        Me.optColor1.Text = "黒"
        Me.optColor1.UseVisualStyleBackColor = True
        '
        'fraPenSize
        '
        Me.fraPenSize.Controls.Add(Me.optPenSize3)
        Me.fraPenSize.Controls.Add(Me.optPenSize2)
        Me.fraPenSize.Controls.Add(Me.optPenSize1)
        Me.fraPenSize.Location = New System.Drawing.Point(433, 132)
        Me.fraPenSize.Name = "fraPenSize"
        Me.fraPenSize.Size = New System.Drawing.Size(222, 44)
        Me.fraPenSize.TabIndex = 23
        Me.fraPenSize.TabStop = False
        Me.fraPenSize.Text = "太さ"
        '
        'optPenSize3
        '
        Me.optPenSize3.AutoSize = True
        Me.optPenSize3.Location = New System.Drawing.Point(144, 20)
        Me.optPenSize3.Name = "optPenSize3"
        Me.optPenSize3.Size = New System.Drawing.Size(45, 16)
        Me.optPenSize3.TabIndex = 2
        Me.optPenSize3.Text = "太い"
        Me.optPenSize3.UseVisualStyleBackColor = True
        '
        'optPenSize2
        '
        Me.optPenSize2.AutoSize = True
        Me.optPenSize2.Checked = True
        Me.optPenSize2.Location = New System.Drawing.Point(80, 20)
        Me.optPenSize2.Name = "optPenSize2"
        Me.optPenSize2.Size = New System.Drawing.Size(47, 16)
        Me.optPenSize2.TabIndex = 1
        Me.optPenSize2.TabStop = True
        Me.optPenSize2.Text = "普通"
        Me.optPenSize2.UseVisualStyleBackColor = True
        '
        'optPenSize1
        '
        Me.optPenSize1.AutoSize = True
        Me.optPenSize1.Location = New System.Drawing.Point(16, 20)
        Me.optPenSize1.Name = "optPenSize1"
        Me.optPenSize1.Size = New System.Drawing.Size(45, 16)
        Me.optPenSize1.TabIndex = 0
        Me.optPenSize1.Text = "細い"
        Me.optPenSize1.UseVisualStyleBackColor = True
        '
        'fraTool
        '
        Me.fraTool.Controls.Add(Me.optTool10)
        Me.fraTool.Controls.Add(Me.optTool9)
        Me.fraTool.Controls.Add(Me.optTool8)
        Me.fraTool.Controls.Add(Me.optTool7)
        Me.fraTool.Controls.Add(Me.optTool6)
        Me.fraTool.Controls.Add(Me.optTool5)
        Me.fraTool.Controls.Add(Me.optTool4)
        Me.fraTool.Controls.Add(Me.optTool3)
        Me.fraTool.Controls.Add(Me.optTool2)
        Me.fraTool.Controls.Add(Me.optTool1)
        Me.fraTool.Location = New System.Drawing.Point(433, 18)
        Me.fraTool.Name = "fraTool"
        Me.fraTool.Size = New System.Drawing.Size(222, 105)
        Me.fraTool.TabIndex = 22
        Me.fraTool.TabStop = False
        Me.fraTool.Text = "描画ﾂｰﾙ"
        '
        'optTool10
        '
        Me.optTool10.AutoSize = True
        Me.optTool10.Location = New System.Drawing.Point(120, 84)
        Me.optTool10.Name = "optTool10"
        Me.optTool10.Size = New System.Drawing.Size(61, 16)
        Me.optTool10.TabIndex = 9
        Me.optTool10.Text = "消しｺﾞﾑ"
        Me.optTool10.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.optTool10.UseVisualStyleBackColor = True
        '
        'optTool9
        '
        Me.optTool9.AutoSize = True
        Me.optTool9.Location = New System.Drawing.Point(16, 84)
        Me.optTool9.Name = "optTool9"
        Me.optTool9.Size = New System.Drawing.Size(51, 16)
        Me.optTool9.TabIndex = 8
        Me.optTool9.Text = "ﾊﾟｲﾌﾟ"
        Me.optTool9.UseVisualStyleBackColor = True
        '
        'optTool8
        '
        Me.optTool8.AutoSize = True
        Me.optTool8.Location = New System.Drawing.Point(120, 68)
        Me.optTool8.Name = "optTool8"
        Me.optTool8.Size = New System.Drawing.Size(58, 16)
        Me.optTool8.TabIndex = 7
        Me.optTool8.Text = "ｽﾌﾟﾚー"
        Me.optTool8.UseVisualStyleBackColor = True
        '
        'optTool7
        '
        Me.optTool7.AutoSize = True
        Me.optTool7.Location = New System.Drawing.Point(16, 68)
        Me.optTool7.Name = "optTool7"
        Me.optTool7.Size = New System.Drawing.Size(61, 16)
        Me.optTool7.TabIndex = 6
        Me.optTool7.Text = "ｴｱﾌﾞﾗｼ"
        Me.optTool7.UseVisualStyleBackColor = True
        '
        'optTool6
        '
        Me.optTool6.AutoSize = True
        Me.optTool6.Location = New System.Drawing.Point(120, 52)
        Me.optTool6.Name = "optTool6"
        Me.optTool6.Size = New System.Drawing.Size(59, 16)
        Me.optTool6.TabIndex = 5
        Me.optTool6.Text = "油彩筆"
        Me.optTool6.UseVisualStyleBackColor = True
        '
        'optTool5
        '
        Me.optTool5.AutoSize = True
        Me.optTool5.Location = New System.Drawing.Point(16, 52)
        Me.optTool5.Name = "optTool5"
        Me.optTool5.Size = New System.Drawing.Size(59, 16)
        Me.optTool5.TabIndex = 4
        Me.optTool5.Text = "水彩筆"
        Me.optTool5.UseVisualStyleBackColor = True
        '
        'optTool4
        '
        Me.optTool4.AutoSize = True
        Me.optTool4.Location = New System.Drawing.Point(120, 36)
        Me.optTool4.Name = "optTool4"
        Me.optTool4.Size = New System.Drawing.Size(49, 16)
        Me.optTool4.TabIndex = 3
        Me.optTool4.Text = "ｸﾚﾖﾝ"
        Me.optTool4.UseVisualStyleBackColor = True
        '
        'optTool3
        '
        Me.optTool3.AutoSize = True
        Me.optTool3.Location = New System.Drawing.Point(16, 36)
        Me.optTool3.Name = "optTool3"
        Me.optTool3.Size = New System.Drawing.Size(59, 16)
        Me.optTool3.TabIndex = 2
        Me.optTool3.Text = "色鉛筆"
        Me.optTool3.UseVisualStyleBackColor = True
        '
        'optTool2
        '
        Me.optTool2.AutoSize = True
        Me.optTool2.Location = New System.Drawing.Point(120, 20)
        Me.optTool2.Name = "optTool2"
        Me.optTool2.Size = New System.Drawing.Size(84, 16)
        Me.optTool2.TabIndex = 1
        Me.optTool2.Text = "水性ｲﾝｸﾍﾟﾝ"
        Me.optTool2.UseVisualStyleBackColor = True
        '
        'optTool1
        '
        Me.optTool1.AutoSize = True
        Me.optTool1.Checked = True
        Me.optTool1.Location = New System.Drawing.Point(16, 20)
        Me.optTool1.Name = "optTool1"
        Me.optTool1.Size = New System.Drawing.Size(84, 16)
        Me.optTool1.TabIndex = 0
        Me.optTool1.TabStop = True
        Me.optTool1.Text = "油性ｲﾝｸﾍﾟﾝ"
        Me.optTool1.UseVisualStyleBackColor = True
        '
        'picDrawing
        '
        Me.picDrawing.BackColor = System.Drawing.Color.White
        Me.picDrawing.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picDrawing.Location = New System.Drawing.Point(25, 18)
        Me.picDrawing.Name = "picDrawing"
        Me.picDrawing.Size = New System.Drawing.Size(387, 380)
        Me.picDrawing.TabIndex = 21
        Me.picDrawing.TabStop = False
        '
        'PBrushCtl1
        '
        Me.PBrushCtl1.Enabled = True
        Me.PBrushCtl1.Location = New System.Drawing.Point(433, 321)
        Me.PBrushCtl1.Name = "PBrushCtl1"
        Me.PBrushCtl1.OcxState = CType(resources.GetObject("PBrushCtl1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PBrushCtl1.Size = New System.Drawing.Size(16, 16)
        Me.PBrushCtl1.TabIndex = 42
        '
        'PBrushCtl2
        '
        Me.PBrushCtl2.Enabled = True
        Me.PBrushCtl2.Location = New System.Drawing.Point(456, 321)
        Me.PBrushCtl2.Name = "PBrushCtl2"
        Me.PBrushCtl2.OcxState = CType(resources.GetObject("PBrushCtl2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PBrushCtl2.Size = New System.Drawing.Size(16, 16)
        Me.PBrushCtl2.TabIndex = 43
        '
        'PBrushCtl3
        '
        Me.PBrushCtl3.Enabled = True
        Me.PBrushCtl3.Location = New System.Drawing.Point(479, 321)
        Me.PBrushCtl3.Name = "PBrushCtl3"
        Me.PBrushCtl3.OcxState = CType(resources.GetObject("PBrushCtl3.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PBrushCtl3.Size = New System.Drawing.Size(16, 16)
        Me.PBrushCtl3.TabIndex = 44
        '
        'PBrushCtl4
        '
        Me.PBrushCtl4.Enabled = True
        Me.PBrushCtl4.Location = New System.Drawing.Point(501, 321)
        Me.PBrushCtl4.Name = "PBrushCtl4"
        Me.PBrushCtl4.OcxState = CType(resources.GetObject("PBrushCtl4.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PBrushCtl4.Size = New System.Drawing.Size(16, 16)
        Me.PBrushCtl4.TabIndex = 45
        '
        'PBrushCtl5
        '
        Me.PBrushCtl5.Enabled = True
        Me.PBrushCtl5.Location = New System.Drawing.Point(523, 321)
        Me.PBrushCtl5.Name = "PBrushCtl5"
        Me.PBrushCtl5.OcxState = CType(resources.GetObject("PBrushCtl5.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PBrushCtl5.Size = New System.Drawing.Size(16, 16)
        Me.PBrushCtl5.TabIndex = 46
        '
        'PBrushCtl6
        '
        Me.PBrushCtl6.Enabled = True
        Me.PBrushCtl6.Location = New System.Drawing.Point(545, 321)
        Me.PBrushCtl6.Name = "PBrushCtl6"
        Me.PBrushCtl6.OcxState = CType(resources.GetObject("PBrushCtl6.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PBrushCtl6.Size = New System.Drawing.Size(16, 16)
        Me.PBrushCtl6.TabIndex = 47
        '
        'PBrushCtl7
        '
        Me.PBrushCtl7.Enabled = True
        Me.PBrushCtl7.Location = New System.Drawing.Point(567, 321)
        Me.PBrushCtl7.Name = "PBrushCtl7"
        Me.PBrushCtl7.OcxState = CType(resources.GetObject("PBrushCtl7.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PBrushCtl7.Size = New System.Drawing.Size(16, 16)
        Me.PBrushCtl7.TabIndex = 48
        '
        'PBrushCtl8
        '
        Me.PBrushCtl8.Enabled = True
        Me.PBrushCtl8.Location = New System.Drawing.Point(589, 321)
        Me.PBrushCtl8.Name = "PBrushCtl8"
        Me.PBrushCtl8.OcxState = CType(resources.GetObject("PBrushCtl8.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PBrushCtl8.Size = New System.Drawing.Size(16, 16)
        Me.PBrushCtl8.TabIndex = 49
        '
        'PBrushCtl9
        '
        Me.PBrushCtl9.Enabled = True
        Me.PBrushCtl9.Location = New System.Drawing.Point(611, 321)
        Me.PBrushCtl9.Name = "PBrushCtl9"
        Me.PBrushCtl9.OcxState = CType(resources.GetObject("PBrushCtl9.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PBrushCtl9.Size = New System.Drawing.Size(16, 16)
        Me.PBrushCtl9.TabIndex = 50
        '
        'PEraserCtl1
        '
        Me.PEraserCtl1.Enabled = True
        Me.PEraserCtl1.Location = New System.Drawing.Point(478, 299)
        Me.PEraserCtl1.Name = "PEraserCtl1"
        Me.PEraserCtl1.OcxState = CType(resources.GetObject("PEraserCtl1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PEraserCtl1.Size = New System.Drawing.Size(16, 16)
        Me.PEraserCtl1.TabIndex = 51
        '
        'PEraserCtl2
        '
        Me.PEraserCtl2.Enabled = True
        Me.PEraserCtl2.Location = New System.Drawing.Point(501, 299)
        Me.PEraserCtl2.Name = "PEraserCtl2"
        Me.PEraserCtl2.OcxState = CType(resources.GetObject("PEraserCtl2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PEraserCtl2.Size = New System.Drawing.Size(16, 16)
        Me.PEraserCtl2.TabIndex = 52
        '
        'PEraserCtl3
        '
        Me.PEraserCtl3.Enabled = True
        Me.PEraserCtl3.Location = New System.Drawing.Point(523, 299)
        Me.PEraserCtl3.Name = "PEraserCtl3"
        Me.PEraserCtl3.OcxState = CType(resources.GetObject("PEraserCtl3.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PEraserCtl3.Size = New System.Drawing.Size(16, 16)
        Me.PEraserCtl3.TabIndex = 53
        '
        'RepaintBitmapCtl
        '
        Me.RepaintBitmapCtl.Enabled = True
        Me.RepaintBitmapCtl.Location = New System.Drawing.Point(569, 299)
        Me.RepaintBitmapCtl.Name = "RepaintBitmapCtl"
        Me.RepaintBitmapCtl.OcxState = CType(resources.GetObject("RepaintBitmapCtl.OcxState"), System.Windows.Forms.AxHost.State)
        Me.RepaintBitmapCtl.Size = New System.Drawing.Size(16, 16)
        Me.RepaintBitmapCtl.TabIndex = 54
        '
        'frmPBrush
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(681, 428)
        Me.Controls.Add(Me.RepaintBitmapCtl)
        Me.Controls.Add(Me.PEraserCtl3)
        Me.Controls.Add(Me.PEraserCtl2)
        Me.Controls.Add(Me.PEraserCtl1)
        Me.Controls.Add(Me.PBrushCtl9)
        Me.Controls.Add(Me.PBrushCtl8)
        Me.Controls.Add(Me.PBrushCtl7)
        Me.Controls.Add(Me.PBrushCtl6)
        Me.Controls.Add(Me.PBrushCtl5)
        Me.Controls.Add(Me.PBrushCtl4)
        Me.Controls.Add(Me.PBrushCtl3)
        Me.Controls.Add(Me.PBrushCtl2)
        Me.Controls.Add(Me.PBrushCtl1)
        Me.Controls.Add(Me.imgPipeTr)
        Me.Controls.Add(Me.imgPipeLS)
        Me.Controls.Add(Me.TabletCtl)
        Me.Controls.Add(Me.fraTexture)
        Me.Controls.Add(Me.fraColor)
        Me.Controls.Add(Me.fraPenSize)
        Me.Controls.Add(Me.fraTool)
        Me.Controls.Add(Me.picDrawing)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPBrush"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PBrushVb8"
        CType(Me.imgPipeTr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPipeLS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabletCtl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraTexture.ResumeLayout(False)
        Me.fraTexture.PerformLayout()
        Me.fraColor.ResumeLayout(False)
        Me.fraColor.PerformLayout()
        Me.fraPenSize.ResumeLayout(False)
        Me.fraPenSize.PerformLayout()
        Me.fraTool.ResumeLayout(False)
        Me.fraTool.PerformLayout()
        CType(Me.picDrawing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBrushCtl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBrushCtl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBrushCtl3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBrushCtl4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBrushCtl5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBrushCtl6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBrushCtl7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBrushCtl8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBrushCtl9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PEraserCtl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PEraserCtl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PEraserCtl3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepaintBitmapCtl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents imgPipeTr As System.Windows.Forms.PictureBox
    Friend WithEvents imgPipeLS As System.Windows.Forms.PictureBox
    Friend WithEvents TabletCtl As AxWITTABLET4Lib.AxWitTabletCtl4
    Friend WithEvents fraTexture As System.Windows.Forms.GroupBox
    Friend WithEvents optTexture3 As System.Windows.Forms.RadioButton
    Friend WithEvents optTexture2 As System.Windows.Forms.RadioButton
    Friend WithEvents optTexture1 As System.Windows.Forms.RadioButton
    Friend WithEvents fraColor As System.Windows.Forms.GroupBox
    Friend WithEvents optColor6 As System.Windows.Forms.RadioButton
    Friend WithEvents optColor5 As System.Windows.Forms.RadioButton
    Friend WithEvents optColor4 As System.Windows.Forms.RadioButton
    Friend WithEvents optColor3 As System.Windows.Forms.RadioButton
    Friend WithEvents optColor2 As System.Windows.Forms.RadioButton
    Friend WithEvents optColor1 As System.Windows.Forms.RadioButton
    Friend WithEvents fraPenSize As System.Windows.Forms.GroupBox
    Friend WithEvents optPenSize3 As System.Windows.Forms.RadioButton
    Friend WithEvents optPenSize2 As System.Windows.Forms.RadioButton
    Friend WithEvents optPenSize1 As System.Windows.Forms.RadioButton
    Friend WithEvents fraTool As System.Windows.Forms.GroupBox
    Friend WithEvents optTool10 As System.Windows.Forms.RadioButton
    Friend WithEvents optTool9 As System.Windows.Forms.RadioButton
    Friend WithEvents optTool8 As System.Windows.Forms.RadioButton
    Friend WithEvents optTool7 As System.Windows.Forms.RadioButton
    Friend WithEvents optTool6 As System.Windows.Forms.RadioButton
    Friend WithEvents optTool5 As System.Windows.Forms.RadioButton
    Friend WithEvents optTool4 As System.Windows.Forms.RadioButton
    Friend WithEvents optTool3 As System.Windows.Forms.RadioButton
    Friend WithEvents optTool2 As System.Windows.Forms.RadioButton
    Friend WithEvents optTool1 As System.Windows.Forms.RadioButton
    Friend WithEvents picDrawing As System.Windows.Forms.PictureBox
    Friend WithEvents PBrushCtl1 As AxWITPBRUSH5Lib.AxWitPBrushCtl5
    Friend WithEvents PBrushCtl2 As AxWITPBRUSH5Lib.AxWitPBrushCtl5
    Friend WithEvents PBrushCtl3 As AxWITPBRUSH5Lib.AxWitPBrushCtl5
    Friend WithEvents PBrushCtl4 As AxWITPBRUSH5Lib.AxWitPBrushCtl5
    Friend WithEvents PBrushCtl5 As AxWITPBRUSH5Lib.AxWitPBrushCtl5
    Friend WithEvents PBrushCtl6 As AxWITPBRUSH5Lib.AxWitPBrushCtl5
    Friend WithEvents PBrushCtl7 As AxWITPBRUSH5Lib.AxWitPBrushCtl5
    Friend WithEvents PBrushCtl8 As AxWITPBRUSH5Lib.AxWitPBrushCtl5
    Friend WithEvents PBrushCtl9 As AxWITPBRUSH5Lib.AxWitPBrushCtl5
    Friend WithEvents PEraserCtl1 As AxWITPBRUSH5Lib.AxWitPEraserCtl5
    Friend WithEvents PEraserCtl2 As AxWITPBRUSH5Lib.AxWitPEraserCtl5
    Friend WithEvents PEraserCtl3 As AxWITPBRUSH5Lib.AxWitPEraserCtl5
    Friend WithEvents RepaintBitmapCtl As AxWITPBRUSH5Lib.AxWitRepaintBitmapCtl5

End Class
