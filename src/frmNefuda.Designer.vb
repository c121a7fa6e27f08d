Partial Class frmNefuda
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNefuda))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.OptionStyle_1 = New System.Windows.Forms.RadioButton
        Me.OptionStyle_0 = New System.Windows.Forms.RadioButton
        Me.cmdCFont_3 = New System.Windows.Forms.Button
        Me.CheckJanCode = New System.Windows.Forms.CheckBox
        Me.cmdCFont_2 = New System.Windows.Forms.Button
        Me.cmdCFont_1 = New System.Windows.Forms.Button
        Me.cmdCFont_0 = New System.Windows.Forms.Button
        Me.CheckHinban = New System.Windows.Forms.CheckBox
        Me.CheckName = New System.Windows.Forms.CheckBox
        Me.cmdCFont_4 = New System.Windows.Forms.Button
        Me.cmdExplorer = New System.Windows.Forms.Button
        Me.cmdQuit = New System.Windows.Forms.Button
        Me.cmd作成 = New System.Windows.Forms.Button
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuC = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCSave = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCSaveAs = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCDefault = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDefaultA = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDefaultB = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.FrameData = New System.Windows.Forms.GroupBox
        Me.Picture2 = New System.Windows.Forms.Panel
        Me.Label23 = New System.Windows.Forms.Label
        Me.lblHontai_9 = New System.Windows.Forms.Label
        Me.lblHontai_8 = New System.Windows.Forms.Label
        Me.lblHontai_7 = New System.Windows.Forms.Label
        Me.lblHontai_6 = New System.Windows.Forms.Label
        Me.lblHontai_5 = New System.Windows.Forms.Label
        Me.lblHontai_4 = New System.Windows.Forms.Label
        Me.lblHontai_3 = New System.Windows.Forms.Label
        Me.lblHontai_2 = New System.Windows.Forms.Label
        Me.lblHontai_1 = New System.Windows.Forms.Label
        Me.lblHontai_0 = New System.Windows.Forms.Label
        Me.NUDCCount_9 = New System.Windows.Forms.NumericUpDown
        Me.lblJanCode_9 = New System.Windows.Forms.Label
        Me.lblPrice_9 = New System.Windows.Forms.Label
        Me.lblName_9 = New System.Windows.Forms.Label
        Me.lblHinban_9 = New System.Windows.Forms.Label
        Me.NUDCCount_8 = New System.Windows.Forms.NumericUpDown
        Me.lblJanCode_8 = New System.Windows.Forms.Label
        Me.lblPrice_8 = New System.Windows.Forms.Label
        Me.lblName_8 = New System.Windows.Forms.Label
        Me.lblHinban_8 = New System.Windows.Forms.Label
        Me.NUDCCount_7 = New System.Windows.Forms.NumericUpDown
        Me.lblJanCode_7 = New System.Windows.Forms.Label
        Me.lblPrice_7 = New System.Windows.Forms.Label
        Me.lblName_7 = New System.Windows.Forms.Label
        Me.lblHinban_7 = New System.Windows.Forms.Label
        Me.NUDCCount_6 = New System.Windows.Forms.NumericUpDown
        Me.lblJanCode_6 = New System.Windows.Forms.Label
        Me.lblPrice_6 = New System.Windows.Forms.Label
        Me.lblName_6 = New System.Windows.Forms.Label
        Me.lblHinban_6 = New System.Windows.Forms.Label
        Me.NUDCCount_5 = New System.Windows.Forms.NumericUpDown
        Me.lblJanCode_5 = New System.Windows.Forms.Label
        Me.lblPrice_5 = New System.Windows.Forms.Label
        Me.lblName_5 = New System.Windows.Forms.Label
        Me.lblHinban_5 = New System.Windows.Forms.Label
        Me.NUDCCount_4 = New System.Windows.Forms.NumericUpDown
        Me.NUDCCount_3 = New System.Windows.Forms.NumericUpDown
        Me.NUDCCount_2 = New System.Windows.Forms.NumericUpDown
        Me.NUDCCount_1 = New System.Windows.Forms.NumericUpDown
        Me.NUDCCount_0 = New System.Windows.Forms.NumericUpDown
        Me.lblJanCode_4 = New System.Windows.Forms.Label
        Me.lblJanCode_3 = New System.Windows.Forms.Label
        Me.lblJanCode_2 = New System.Windows.Forms.Label
        Me.lblJanCode_1 = New System.Windows.Forms.Label
        Me._Label6_1 = New System.Windows.Forms.Label
        Me.lblJanCode_0 = New System.Windows.Forms.Label
        Me.lblPrice_4 = New System.Windows.Forms.Label
        Me.lblPrice_3 = New System.Windows.Forms.Label
        Me.lblPrice_2 = New System.Windows.Forms.Label
        Me.lblPrice_1 = New System.Windows.Forms.Label
        Me.lblName_4 = New System.Windows.Forms.Label
        Me.lblName_3 = New System.Windows.Forms.Label
        Me.lblName_2 = New System.Windows.Forms.Label
        Me.lblName_1 = New System.Windows.Forms.Label
        Me.lblHinban_4 = New System.Windows.Forms.Label
        Me.lblHinban_3 = New System.Windows.Forms.Label
        Me.lblHinban_2 = New System.Windows.Forms.Label
        Me.lblHinban_1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me._Label1_1 = New System.Windows.Forms.Label
        Me.lblPrice_0 = New System.Windows.Forms.Label
        Me.lblName_0 = New System.Windows.Forms.Label
        Me.lblHinban_0 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.FramePage = New System.Windows.Forms.GroupBox
        Me.Picture8 = New System.Windows.Forms.Panel
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.Picture10 = New System.Windows.Forms.Panel
        Me.cmbStartPos = New System.Windows.Forms.ComboBox
        Me.Frame6 = New System.Windows.Forms.GroupBox
        Me.Picture17 = New System.Windows.Forms.Panel
        Me.NUDCardPaddingRight = New System.Windows.Forms.NumericUpDown
        Me.NUDCardPaddingLeft = New System.Windows.Forms.NumericUpDown
        Me.NUDCardPaddingBottom = New System.Windows.Forms.NumericUpDown
        Me.NUDCardPaddingTop = New System.Windows.Forms.NumericUpDown
        Me._Label15_3 = New System.Windows.Forms.Label
        Me._Label15_2 = New System.Windows.Forms.Label
        Me._Label15_1 = New System.Windows.Forms.Label
        Me._Label15_0 = New System.Windows.Forms.Label
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.Picture9 = New System.Windows.Forms.Panel
        Me.cmdCBorderColor_0 = New System.Windows.Forms.Button
        Me.CheckCLine = New System.Windows.Forms.CheckBox
        Me.lblCBorderColor = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Frame7 = New System.Windows.Forms.GroupBox
        Me.Picture18 = New System.Windows.Forms.Panel
        Me.Frame5 = New System.Windows.Forms.GroupBox
        Me.Picture16 = New System.Windows.Forms.Panel
        Me.NUDCardWidth = New System.Windows.Forms.NumericUpDown
        Me.NUDCardHeight = New System.Windows.Forms.NumericUpDown
        Me.CheckCardHeight = New System.Windows.Forms.CheckBox
        Me.CheckCardWidth = New System.Windows.Forms.CheckBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.Picture1 = New System.Windows.Forms.Panel
        Me.cmbCountH = New System.Windows.Forms.ComboBox
        Me.cmbCountW = New System.Windows.Forms.ComboBox
        Me._Label1_4 = New System.Windows.Forms.Label
        Me._Label1_3 = New System.Windows.Forms.Label
        Me._Label1_2 = New System.Windows.Forms.Label
        Me._Label1_0 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.FrameDesign = New System.Windows.Forms.GroupBox
        Me.ComboBox消費税 = New System.Windows.Forms.ComboBox
        Me.Picture3 = New System.Windows.Forms.Panel
        Me.CheckBoxCKakaku = New System.Windows.Forms.CheckBox
        Me.picCFontColor_4 = New System.Windows.Forms.PictureBox
        Me.CheckCHontai = New System.Windows.Forms.CheckBox
        Me.lblCFontName_4 = New System.Windows.Forms.Label
        Me.lblCFontSize_4 = New System.Windows.Forms.Label
        Me.lblCFontStyle_4 = New System.Windows.Forms.Label
        Me.lblCAlign_4 = New System.Windows.Forms.Label
        Me.picCFontColor_3 = New System.Windows.Forms.PictureBox
        Me.CheckCZeikomi = New System.Windows.Forms.CheckBox
        Me.FrameTax = New System.Windows.Forms.GroupBox
        Me.Picture6 = New System.Windows.Forms.Panel
        Me.CheckBoxCZeihyuji = New System.Windows.Forms.CheckBox
        Me.Check2Dan = New System.Windows.Forms.CheckBox
        Me.FrameMark = New System.Windows.Forms.GroupBox
        Me.Picture7 = New System.Windows.Forms.Panel
        Me.cmbYMark = New System.Windows.Forms.ComboBox
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.Picture4 = New System.Windows.Forms.Panel
        Me.cmbJanImageHeight = New System.Windows.Forms.ComboBox
        Me.OptionNum_1 = New System.Windows.Forms.RadioButton
        Me.OptionNum_0 = New System.Windows.Forms.RadioButton
        Me.Label10 = New System.Windows.Forms.Label
        Me.picCFontColor_2 = New System.Windows.Forms.PictureBox
        Me.picCFontColor_1 = New System.Windows.Forms.PictureBox
        Me.picCFontColor_0 = New System.Windows.Forms.PictureBox
        Me.lblCFontName_3 = New System.Windows.Forms.Label
        Me.lblCFontSize_3 = New System.Windows.Forms.Label
        Me.lblCFontStyle_3 = New System.Windows.Forms.Label
        Me.lblCAlign_3 = New System.Windows.Forms.Label
        Me._Label6_0 = New System.Windows.Forms.Label
        Me.lblCAlign_2 = New System.Windows.Forms.Label
        Me.lblCFontStyle_2 = New System.Windows.Forms.Label
        Me.lblCFontSize_2 = New System.Windows.Forms.Label
        Me.lblCFontName_2 = New System.Windows.Forms.Label
        Me.lblCAlign_1 = New System.Windows.Forms.Label
        Me.lblCFontStyle_1 = New System.Windows.Forms.Label
        Me.lblCFontSize_1 = New System.Windows.Forms.Label
        Me.lblCFontName_1 = New System.Windows.Forms.Label
        Me.lblCAlign_0 = New System.Windows.Forms.Label
        Me.lblCFontStyle_0 = New System.Windows.Forms.Label
        Me.lblCFontSize_0 = New System.Windows.Forms.Label
        Me.lblCFontName_0 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.FrameCLogo = New System.Windows.Forms.GroupBox
        Me.Picture5 = New System.Windows.Forms.Panel
        Me.cmdResize = New System.Windows.Forms.Button
        Me.Frameリサイズ = New System.Windows.Forms.GroupBox
        Me.Picture13 = New System.Windows.Forms.Panel
        Me.NUDLogoHeight = New System.Windows.Forms.NumericUpDown
        Me.NUDLogoWidth = New System.Windows.Forms.NumericUpDown
        Me.Check比率 = New System.Windows.Forms.CheckBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.picClogo = New System.Windows.Forms.Panel
        Me.Image1 = New System.Windows.Forms.PictureBox
        Me.CheckLogo = New System.Windows.Forms.CheckBox
        Me.cmdCLogo = New System.Windows.Forms.Button
        Me.cmbCLogoAlign = New System.Windows.Forms.ComboBox
        Me.cmdCClear = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me._Label8_2 = New System.Windows.Forms.Label
        Me._Label7_1 = New System.Windows.Forms.Label
        Me.lblCLogo = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.FramePreview = New System.Windows.Forms.GroupBox
        Me.wbCPreView = New System.Windows.Forms.WebBrowser
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.StatusLabelCounter = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusLabelDesignName = New System.Windows.Forms.ToolStripStatusLabel
        Me.MainMenu1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.FrameData.SuspendLayout()
        Me.Picture2.SuspendLayout()
        CType(Me.NUDCCount_9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDCCount_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDCCount_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDCCount_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDCCount_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDCCount_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDCCount_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDCCount_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDCCount_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDCCount_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.FramePage.SuspendLayout()
        Me.Picture8.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Picture10.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.Picture17.SuspendLayout()
        CType(Me.NUDCardPaddingRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDCardPaddingLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDCardPaddingBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDCardPaddingTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        Me.Picture9.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Picture18.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Picture16.SuspendLayout()
        CType(Me.NUDCardWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDCardHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        Me.Picture1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.FrameDesign.SuspendLayout()
        Me.Picture3.SuspendLayout()
        CType(Me.picCFontColor_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCFontColor_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameTax.SuspendLayout()
        Me.Picture6.SuspendLayout()
        Me.FrameMark.SuspendLayout()
        Me.Picture7.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Picture4.SuspendLayout()
        CType(Me.picCFontColor_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCFontColor_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCFontColor_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.FrameCLogo.SuspendLayout()
        Me.Picture5.SuspendLayout()
        Me.Frameリサイズ.SuspendLayout()
        Me.Picture13.SuspendLayout()
        CType(Me.NUDLogoHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDLogoWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picClogo.SuspendLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.FramePreview.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OptionStyle_1
        '
        Me.OptionStyle_1.BackColor = System.Drawing.SystemColors.Control
        Me.OptionStyle_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptionStyle_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionStyle_1.Location = New System.Drawing.Point(8, 32)
        Me.OptionStyle_1.Name = "OptionStyle_1"
        Me.OptionStyle_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionStyle_1.Size = New System.Drawing.Size(70, 17)
        Me.OptionStyle_1.TabIndex = 24
        Me.OptionStyle_1.TabStop = True
        Me.OptionStyle_1.Text = "タイプB"
        Me.ToolTip1.SetToolTip(Me.OptionStyle_1, "JANコードを右側に配置")
        Me.OptionStyle_1.UseVisualStyleBackColor = True
        '
        'OptionStyle_0
        '
        Me.OptionStyle_0.BackColor = System.Drawing.SystemColors.Control
        Me.OptionStyle_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptionStyle_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionStyle_0.Location = New System.Drawing.Point(8, 8)
        Me.OptionStyle_0.Name = "OptionStyle_0"
        Me.OptionStyle_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionStyle_0.Size = New System.Drawing.Size(70, 17)
        Me.OptionStyle_0.TabIndex = 23
        Me.OptionStyle_0.TabStop = True
        Me.OptionStyle_0.Text = "タイプA"
        Me.ToolTip1.SetToolTip(Me.OptionStyle_0, "JANコードを下側に配置")
        Me.OptionStyle_0.UseVisualStyleBackColor = True
        '
        'cmdCFont_3
        '
        Me.cmdCFont_3.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCFont_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCFont_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCFont_3.Location = New System.Drawing.Point(411, 88)
        Me.cmdCFont_3.Name = "cmdCFont_3"
        Me.cmdCFont_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCFont_3.Size = New System.Drawing.Size(41, 19)
        Me.cmdCFont_3.TabIndex = 34
        Me.cmdCFont_3.Text = "..."
        Me.ToolTip1.SetToolTip(Me.cmdCFont_3, "フォントの選択")
        Me.cmdCFont_3.UseVisualStyleBackColor = True
        '
        'CheckJanCode
        '
        Me.CheckJanCode.BackColor = System.Drawing.SystemColors.Control
        Me.CheckJanCode.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckJanCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckJanCode.Location = New System.Drawing.Point(8, 11)
        Me.CheckJanCode.Name = "CheckJanCode"
        Me.CheckJanCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckJanCode.Size = New System.Drawing.Size(94, 17)
        Me.CheckJanCode.TabIndex = 37
        Me.CheckJanCode.Text = "出力する"
        Me.ToolTip1.SetToolTip(Me.CheckJanCode, "出力する場合はチェック")
        Me.CheckJanCode.UseVisualStyleBackColor = True
        '
        'cmdCFont_2
        '
        Me.cmdCFont_2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCFont_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCFont_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCFont_2.Location = New System.Drawing.Point(411, 66)
        Me.cmdCFont_2.Name = "cmdCFont_2"
        Me.cmdCFont_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCFont_2.Size = New System.Drawing.Size(41, 19)
        Me.cmdCFont_2.TabIndex = 32
        Me.cmdCFont_2.Text = "..."
        Me.ToolTip1.SetToolTip(Me.cmdCFont_2, "フォントの選択")
        Me.cmdCFont_2.UseVisualStyleBackColor = True
        '
        'cmdCFont_1
        '
        Me.cmdCFont_1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCFont_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCFont_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCFont_1.Location = New System.Drawing.Point(411, 43)
        Me.cmdCFont_1.Name = "cmdCFont_1"
        Me.cmdCFont_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCFont_1.Size = New System.Drawing.Size(41, 19)
        Me.cmdCFont_1.TabIndex = 31
        Me.cmdCFont_1.Text = "..."
        Me.ToolTip1.SetToolTip(Me.cmdCFont_1, "フォントの選択")
        Me.cmdCFont_1.UseVisualStyleBackColor = True
        '
        'cmdCFont_0
        '
        Me.cmdCFont_0.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCFont_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCFont_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCFont_0.Location = New System.Drawing.Point(411, 20)
        Me.cmdCFont_0.Name = "cmdCFont_0"
        Me.cmdCFont_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCFont_0.Size = New System.Drawing.Size(41, 19)
        Me.cmdCFont_0.TabIndex = 29
        Me.cmdCFont_0.Text = "..."
        Me.ToolTip1.SetToolTip(Me.cmdCFont_0, "フォントの選択")
        Me.cmdCFont_0.UseVisualStyleBackColor = True
        '
        'CheckHinban
        '
        Me.CheckHinban.BackColor = System.Drawing.SystemColors.Control
        Me.CheckHinban.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckHinban.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckHinban.Location = New System.Drawing.Point(4, 20)
        Me.CheckHinban.Name = "CheckHinban"
        Me.CheckHinban.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckHinban.Size = New System.Drawing.Size(74, 17)
        Me.CheckHinban.TabIndex = 28
        Me.CheckHinban.Text = "品番等"
        Me.ToolTip1.SetToolTip(Me.CheckHinban, "出力する場合はチェック")
        Me.CheckHinban.UseVisualStyleBackColor = True
        '
        'CheckName
        '
        Me.CheckName.BackColor = System.Drawing.SystemColors.Control
        Me.CheckName.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckName.Location = New System.Drawing.Point(4, 43)
        Me.CheckName.Name = "CheckName"
        Me.CheckName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckName.Size = New System.Drawing.Size(74, 17)
        Me.CheckName.TabIndex = 30
        Me.CheckName.Text = "商品名"
        Me.ToolTip1.SetToolTip(Me.CheckName, "出力する場合はチェック")
        Me.CheckName.UseVisualStyleBackColor = True
        '
        'cmdCFont_4
        '
        Me.cmdCFont_4.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCFont_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCFont_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCFont_4.Location = New System.Drawing.Point(411, 111)
        Me.cmdCFont_4.Name = "cmdCFont_4"
        Me.cmdCFont_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCFont_4.Size = New System.Drawing.Size(41, 19)
        Me.cmdCFont_4.TabIndex = 156
        Me.cmdCFont_4.Text = "..."
        Me.ToolTip1.SetToolTip(Me.cmdCFont_4, "フォントの選択")
        Me.cmdCFont_4.UseVisualStyleBackColor = True
        '
        'cmdExplorer
        '
        Me.cmdExplorer.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExplorer.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExplorer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExplorer.Location = New System.Drawing.Point(225, 399)
        Me.cmdExplorer.Name = "cmdExplorer"
        Me.cmdExplorer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExplorer.Size = New System.Drawing.Size(87, 25)
        Me.cmdExplorer.TabIndex = 52
        Me.cmdExplorer.Text = "表 示 (&P)"
        Me.cmdExplorer.UseVisualStyleBackColor = True
        '
        'cmdQuit
        '
        Me.cmdQuit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdQuit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdQuit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdQuit.Location = New System.Drawing.Point(522, 399)
        Me.cmdQuit.Name = "cmdQuit"
        Me.cmdQuit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdQuit.Size = New System.Drawing.Size(105, 25)
        Me.cmdQuit.TabIndex = 53
        Me.cmdQuit.Text = "閉じる(&Q)"
        Me.cmdQuit.UseVisualStyleBackColor = True
        '
        'cmd作成
        '
        Me.cmd作成.BackColor = System.Drawing.SystemColors.Control
        Me.cmd作成.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd作成.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd作成.Location = New System.Drawing.Point(9, 399)
        Me.cmd作成.Name = "cmd作成"
        Me.cmd作成.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd作成.Size = New System.Drawing.Size(209, 25)
        Me.cmd作成.TabIndex = 51
        Me.cmd作成.Text = "貼付用値札作成 (&D)"
        Me.cmd作成.UseVisualStyleBackColor = True
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuC, Me.mnuEdit})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(661, 24)
        Me.MainMenu1.TabIndex = 157
        '
        'mnuC
        '
        Me.mnuC.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCOpen, Me.mnuCSave, Me.mnuCSaveAs})
        Me.mnuC.Name = "mnuC"
        Me.mnuC.Size = New System.Drawing.Size(67, 20)
        Me.mnuC.Text = "ファイル(&F)"
        '
        'mnuCOpen
        '
        Me.mnuCOpen.Name = "mnuCOpen"
        Me.mnuCOpen.Size = New System.Drawing.Size(232, 22)
        Me.mnuCOpen.Text = "デザインを開く(&O)..."
        '
        'mnuCSave
        '
        Me.mnuCSave.Name = "mnuCSave"
        Me.mnuCSave.Size = New System.Drawing.Size(232, 22)
        Me.mnuCSave.Text = "デザインを上書き保存(&S)"
        '
        'mnuCSaveAs
        '
        Me.mnuCSaveAs.Name = "mnuCSaveAs"
        Me.mnuCSaveAs.Size = New System.Drawing.Size(232, 22)
        Me.mnuCSaveAs.Text = "デザインに名前を付けて保存(&A)..."
        '
        'mnuEdit
        '
        Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCDefault})
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(57, 20)
        Me.mnuEdit.Text = "編集(&E)"
        '
        'mnuCDefault
        '
        Me.mnuCDefault.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDefaultA, Me.mnuDefaultB})
        Me.mnuCDefault.Name = "mnuCDefault"
        Me.mnuCDefault.Size = New System.Drawing.Size(203, 22)
        Me.mnuCDefault.Text = "デザインを初期値に戻す(&D)"
        '
        'mnuDefaultA
        '
        Me.mnuDefaultA.Name = "mnuDefaultA"
        Me.mnuDefaultA.Size = New System.Drawing.Size(125, 22)
        Me.mnuDefaultA.Text = "タイプA(&A)"
        '
        'mnuDefaultB
        '
        Me.mnuDefaultB.Name = "mnuDefaultB"
        Me.mnuDefaultB.Size = New System.Drawing.Size(125, 22)
        Me.mnuDefaultB.Text = "タイプB(&B)"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(12, 27)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(637, 353)
        Me.TabControl1.TabIndex = 158
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.FrameData)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(629, 327)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "データ"
        '
        'FrameData
        '
        Me.FrameData.BackColor = System.Drawing.SystemColors.Control
        Me.FrameData.Controls.Add(Me.Picture2)
        Me.FrameData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameData.Location = New System.Drawing.Point(6, 6)
        Me.FrameData.Name = "FrameData"
        Me.FrameData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameData.Size = New System.Drawing.Size(617, 313)
        Me.FrameData.TabIndex = 57
        Me.FrameData.TabStop = False
        '
        'Picture2
        '
        Me.Picture2.BackColor = System.Drawing.SystemColors.Control
        Me.Picture2.Controls.Add(Me.Label23)
        Me.Picture2.Controls.Add(Me.lblHontai_9)
        Me.Picture2.Controls.Add(Me.lblHontai_8)
        Me.Picture2.Controls.Add(Me.lblHontai_7)
        Me.Picture2.Controls.Add(Me.lblHontai_6)
        Me.Picture2.Controls.Add(Me.lblHontai_5)
        Me.Picture2.Controls.Add(Me.lblHontai_4)
        Me.Picture2.Controls.Add(Me.lblHontai_3)
        Me.Picture2.Controls.Add(Me.lblHontai_2)
        Me.Picture2.Controls.Add(Me.lblHontai_1)
        Me.Picture2.Controls.Add(Me.lblHontai_0)
        Me.Picture2.Controls.Add(Me.NUDCCount_9)
        Me.Picture2.Controls.Add(Me.lblJanCode_9)
        Me.Picture2.Controls.Add(Me.lblPrice_9)
        Me.Picture2.Controls.Add(Me.lblName_9)
        Me.Picture2.Controls.Add(Me.lblHinban_9)
        Me.Picture2.Controls.Add(Me.NUDCCount_8)
        Me.Picture2.Controls.Add(Me.lblJanCode_8)
        Me.Picture2.Controls.Add(Me.lblPrice_8)
        Me.Picture2.Controls.Add(Me.lblName_8)
        Me.Picture2.Controls.Add(Me.lblHinban_8)
        Me.Picture2.Controls.Add(Me.NUDCCount_7)
        Me.Picture2.Controls.Add(Me.lblJanCode_7)
        Me.Picture2.Controls.Add(Me.lblPrice_7)
        Me.Picture2.Controls.Add(Me.lblName_7)
        Me.Picture2.Controls.Add(Me.lblHinban_7)
        Me.Picture2.Controls.Add(Me.NUDCCount_6)
        Me.Picture2.Controls.Add(Me.lblJanCode_6)
        Me.Picture2.Controls.Add(Me.lblPrice_6)
        Me.Picture2.Controls.Add(Me.lblName_6)
        Me.Picture2.Controls.Add(Me.lblHinban_6)
        Me.Picture2.Controls.Add(Me.NUDCCount_5)
        Me.Picture2.Controls.Add(Me.lblJanCode_5)
        Me.Picture2.Controls.Add(Me.lblPrice_5)
        Me.Picture2.Controls.Add(Me.lblName_5)
        Me.Picture2.Controls.Add(Me.lblHinban_5)
        Me.Picture2.Controls.Add(Me.NUDCCount_4)
        Me.Picture2.Controls.Add(Me.NUDCCount_3)
        Me.Picture2.Controls.Add(Me.NUDCCount_2)
        Me.Picture2.Controls.Add(Me.NUDCCount_1)
        Me.Picture2.Controls.Add(Me.NUDCCount_0)
        Me.Picture2.Controls.Add(Me.lblJanCode_4)
        Me.Picture2.Controls.Add(Me.lblJanCode_3)
        Me.Picture2.Controls.Add(Me.lblJanCode_2)
        Me.Picture2.Controls.Add(Me.lblJanCode_1)
        Me.Picture2.Controls.Add(Me._Label6_1)
        Me.Picture2.Controls.Add(Me.lblJanCode_0)
        Me.Picture2.Controls.Add(Me.lblPrice_4)
        Me.Picture2.Controls.Add(Me.lblPrice_3)
        Me.Picture2.Controls.Add(Me.lblPrice_2)
        Me.Picture2.Controls.Add(Me.lblPrice_1)
        Me.Picture2.Controls.Add(Me.lblName_4)
        Me.Picture2.Controls.Add(Me.lblName_3)
        Me.Picture2.Controls.Add(Me.lblName_2)
        Me.Picture2.Controls.Add(Me.lblName_1)
        Me.Picture2.Controls.Add(Me.lblHinban_4)
        Me.Picture2.Controls.Add(Me.lblHinban_3)
        Me.Picture2.Controls.Add(Me.lblHinban_2)
        Me.Picture2.Controls.Add(Me.lblHinban_1)
        Me.Picture2.Controls.Add(Me.Label4)
        Me.Picture2.Controls.Add(Me.Label3)
        Me.Picture2.Controls.Add(Me.Label2)
        Me.Picture2.Controls.Add(Me._Label1_1)
        Me.Picture2.Controls.Add(Me.lblPrice_0)
        Me.Picture2.Controls.Add(Me.lblName_0)
        Me.Picture2.Controls.Add(Me.lblHinban_0)
        Me.Picture2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture2.Location = New System.Drawing.Point(11, 18)
        Me.Picture2.Name = "Picture2"
        Me.Picture2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture2.Size = New System.Drawing.Size(600, 285)
        Me.Picture2.TabIndex = 72
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(348, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(55, 12)
        Me.Label23.TabIndex = 190
        Me.Label23.Text = "本体価格:"
        '
        'lblHontai_9
        '
        Me.lblHontai_9.BackColor = System.Drawing.SystemColors.Window
        Me.lblHontai_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHontai_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHontai_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblHontai_9.Location = New System.Drawing.Point(343, 254)
        Me.lblHontai_9.Name = "lblHontai_9"
        Me.lblHontai_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHontai_9.Size = New System.Drawing.Size(60, 19)
        Me.lblHontai_9.TabIndex = 189
        Me.lblHontai_9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHontai_8
        '
        Me.lblHontai_8.BackColor = System.Drawing.SystemColors.Window
        Me.lblHontai_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHontai_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHontai_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblHontai_8.Location = New System.Drawing.Point(343, 228)
        Me.lblHontai_8.Name = "lblHontai_8"
        Me.lblHontai_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHontai_8.Size = New System.Drawing.Size(60, 19)
        Me.lblHontai_8.TabIndex = 188
        Me.lblHontai_8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHontai_7
        '
        Me.lblHontai_7.BackColor = System.Drawing.SystemColors.Window
        Me.lblHontai_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHontai_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHontai_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblHontai_7.Location = New System.Drawing.Point(343, 202)
        Me.lblHontai_7.Name = "lblHontai_7"
        Me.lblHontai_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHontai_7.Size = New System.Drawing.Size(60, 19)
        Me.lblHontai_7.TabIndex = 187
        Me.lblHontai_7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHontai_6
        '
        Me.lblHontai_6.BackColor = System.Drawing.SystemColors.Window
        Me.lblHontai_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHontai_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHontai_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblHontai_6.Location = New System.Drawing.Point(343, 176)
        Me.lblHontai_6.Name = "lblHontai_6"
        Me.lblHontai_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHontai_6.Size = New System.Drawing.Size(60, 19)
        Me.lblHontai_6.TabIndex = 186
        Me.lblHontai_6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHontai_5
        '
        Me.lblHontai_5.BackColor = System.Drawing.SystemColors.Window
        Me.lblHontai_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHontai_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHontai_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblHontai_5.Location = New System.Drawing.Point(343, 150)
        Me.lblHontai_5.Name = "lblHontai_5"
        Me.lblHontai_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHontai_5.Size = New System.Drawing.Size(60, 19)
        Me.lblHontai_5.TabIndex = 185
        Me.lblHontai_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHontai_4
        '
        Me.lblHontai_4.BackColor = System.Drawing.SystemColors.Window
        Me.lblHontai_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHontai_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHontai_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblHontai_4.Location = New System.Drawing.Point(343, 124)
        Me.lblHontai_4.Name = "lblHontai_4"
        Me.lblHontai_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHontai_4.Size = New System.Drawing.Size(60, 19)
        Me.lblHontai_4.TabIndex = 184
        Me.lblHontai_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHontai_3
        '
        Me.lblHontai_3.BackColor = System.Drawing.SystemColors.Window
        Me.lblHontai_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHontai_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHontai_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblHontai_3.Location = New System.Drawing.Point(343, 98)
        Me.lblHontai_3.Name = "lblHontai_3"
        Me.lblHontai_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHontai_3.Size = New System.Drawing.Size(60, 19)
        Me.lblHontai_3.TabIndex = 183
        Me.lblHontai_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHontai_2
        '
        Me.lblHontai_2.BackColor = System.Drawing.SystemColors.Window
        Me.lblHontai_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHontai_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHontai_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblHontai_2.Location = New System.Drawing.Point(343, 72)
        Me.lblHontai_2.Name = "lblHontai_2"
        Me.lblHontai_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHontai_2.Size = New System.Drawing.Size(60, 19)
        Me.lblHontai_2.TabIndex = 182
        Me.lblHontai_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHontai_1
        '
        Me.lblHontai_1.BackColor = System.Drawing.SystemColors.Window
        Me.lblHontai_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHontai_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHontai_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblHontai_1.Location = New System.Drawing.Point(343, 46)
        Me.lblHontai_1.Name = "lblHontai_1"
        Me.lblHontai_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHontai_1.Size = New System.Drawing.Size(60, 19)
        Me.lblHontai_1.TabIndex = 181
        Me.lblHontai_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHontai_0
        '
        Me.lblHontai_0.BackColor = System.Drawing.SystemColors.Window
        Me.lblHontai_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHontai_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHontai_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblHontai_0.Location = New System.Drawing.Point(343, 20)
        Me.lblHontai_0.Name = "lblHontai_0"
        Me.lblHontai_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHontai_0.Size = New System.Drawing.Size(60, 19)
        Me.lblHontai_0.TabIndex = 180
        Me.lblHontai_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NUDCCount_9
        '
        Me.NUDCCount_9.Location = New System.Drawing.Point(531, 254)
        Me.NUDCCount_9.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NUDCCount_9.Name = "NUDCCount_9"
        Me.NUDCCount_9.Size = New System.Drawing.Size(58, 19)
        Me.NUDCCount_9.TabIndex = 160
        Me.NUDCCount_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblJanCode_9
        '
        Me.lblJanCode_9.BackColor = System.Drawing.SystemColors.Window
        Me.lblJanCode_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJanCode_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblJanCode_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblJanCode_9.Location = New System.Drawing.Point(409, 254)
        Me.lblJanCode_9.Name = "lblJanCode_9"
        Me.lblJanCode_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblJanCode_9.Size = New System.Drawing.Size(116, 19)
        Me.lblJanCode_9.TabIndex = 179
        Me.lblJanCode_9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPrice_9
        '
        Me.lblPrice_9.BackColor = System.Drawing.SystemColors.Window
        Me.lblPrice_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrice_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrice_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPrice_9.Location = New System.Drawing.Point(279, 254)
        Me.lblPrice_9.Name = "lblPrice_9"
        Me.lblPrice_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrice_9.Size = New System.Drawing.Size(60, 19)
        Me.lblPrice_9.TabIndex = 178
        Me.lblPrice_9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblName_9
        '
        Me.lblName_9.BackColor = System.Drawing.SystemColors.Window
        Me.lblName_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblName_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblName_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblName_9.Location = New System.Drawing.Point(96, 254)
        Me.lblName_9.Name = "lblName_9"
        Me.lblName_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblName_9.Size = New System.Drawing.Size(180, 19)
        Me.lblName_9.TabIndex = 177
        Me.lblName_9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHinban_9
        '
        Me.lblHinban_9.BackColor = System.Drawing.SystemColors.Window
        Me.lblHinban_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHinban_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHinban_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblHinban_9.Location = New System.Drawing.Point(0, 254)
        Me.lblHinban_9.Name = "lblHinban_9"
        Me.lblHinban_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHinban_9.Size = New System.Drawing.Size(94, 19)
        Me.lblHinban_9.TabIndex = 176
        Me.lblHinban_9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NUDCCount_8
        '
        Me.NUDCCount_8.Location = New System.Drawing.Point(531, 228)
        Me.NUDCCount_8.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NUDCCount_8.Name = "NUDCCount_8"
        Me.NUDCCount_8.Size = New System.Drawing.Size(58, 19)
        Me.NUDCCount_8.TabIndex = 159
        Me.NUDCCount_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblJanCode_8
        '
        Me.lblJanCode_8.BackColor = System.Drawing.SystemColors.Window
        Me.lblJanCode_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJanCode_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblJanCode_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblJanCode_8.Location = New System.Drawing.Point(409, 228)
        Me.lblJanCode_8.Name = "lblJanCode_8"
        Me.lblJanCode_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblJanCode_8.Size = New System.Drawing.Size(116, 19)
        Me.lblJanCode_8.TabIndex = 174
        Me.lblJanCode_8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPrice_8
        '
        Me.lblPrice_8.BackColor = System.Drawing.SystemColors.Window
        Me.lblPrice_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrice_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrice_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPrice_8.Location = New System.Drawing.Point(279, 228)
        Me.lblPrice_8.Name = "lblPrice_8"
        Me.lblPrice_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrice_8.Size = New System.Drawing.Size(60, 19)
        Me.lblPrice_8.TabIndex = 173
        Me.lblPrice_8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblName_8
        '
        Me.lblName_8.BackColor = System.Drawing.SystemColors.Window
        Me.lblName_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblName_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblName_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblName_8.Location = New System.Drawing.Point(96, 228)
        Me.lblName_8.Name = "lblName_8"
        Me.lblName_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblName_8.Size = New System.Drawing.Size(180, 19)
        Me.lblName_8.TabIndex = 172
        Me.lblName_8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHinban_8
        '
        Me.lblHinban_8.BackColor = System.Drawing.SystemColors.Window
        Me.lblHinban_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHinban_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHinban_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblHinban_8.Location = New System.Drawing.Point(0, 228)
        Me.lblHinban_8.Name = "lblHinban_8"
        Me.lblHinban_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHinban_8.Size = New System.Drawing.Size(94, 19)
        Me.lblHinban_8.TabIndex = 171
        Me.lblHinban_8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NUDCCount_7
        '
        Me.NUDCCount_7.Location = New System.Drawing.Point(531, 202)
        Me.NUDCCount_7.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NUDCCount_7.Name = "NUDCCount_7"
        Me.NUDCCount_7.Size = New System.Drawing.Size(58, 19)
        Me.NUDCCount_7.TabIndex = 158
        Me.NUDCCount_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblJanCode_7
        '
        Me.lblJanCode_7.BackColor = System.Drawing.SystemColors.Window
        Me.lblJanCode_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJanCode_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblJanCode_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblJanCode_7.Location = New System.Drawing.Point(409, 202)
        Me.lblJanCode_7.Name = "lblJanCode_7"
        Me.lblJanCode_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblJanCode_7.Size = New System.Drawing.Size(116, 19)
        Me.lblJanCode_7.TabIndex = 169
        Me.lblJanCode_7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPrice_7
        '
        Me.lblPrice_7.BackColor = System.Drawing.SystemColors.Window
        Me.lblPrice_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrice_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrice_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPrice_7.Location = New System.Drawing.Point(279, 202)
        Me.lblPrice_7.Name = "lblPrice_7"
        Me.lblPrice_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrice_7.Size = New System.Drawing.Size(60, 19)
        Me.lblPrice_7.TabIndex = 168
        Me.lblPrice_7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblName_7
        '
        Me.lblName_7.BackColor = System.Drawing.SystemColors.Window
        Me.lblName_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblName_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblName_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblName_7.Location = New System.Drawing.Point(96, 202)
        Me.lblName_7.Name = "lblName_7"
        Me.lblName_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblName_7.Size = New System.Drawing.Size(180, 19)
        Me.lblName_7.TabIndex = 167
        Me.lblName_7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHinban_7
        '
        Me.lblHinban_7.BackColor = System.Drawing.SystemColors.Window
        Me.lblHinban_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHinban_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHinban_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblHinban_7.Location = New System.Drawing.Point(0, 202)
        Me.lblHinban_7.Name = "lblHinban_7"
        Me.lblHinban_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHinban_7.Size = New System.Drawing.Size(94, 19)
        Me.lblHinban_7.TabIndex = 166
        Me.lblHinban_7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NUDCCount_6
        '
        Me.NUDCCount_6.Location = New System.Drawing.Point(531, 176)
        Me.NUDCCount_6.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NUDCCount_6.Name = "NUDCCount_6"
        Me.NUDCCount_6.Size = New System.Drawing.Size(58, 19)
        Me.NUDCCount_6.TabIndex = 157
        Me.NUDCCount_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblJanCode_6
        '
        Me.lblJanCode_6.BackColor = System.Drawing.SystemColors.Window
        Me.lblJanCode_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJanCode_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblJanCode_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblJanCode_6.Location = New System.Drawing.Point(409, 176)
        Me.lblJanCode_6.Name = "lblJanCode_6"
        Me.lblJanCode_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblJanCode_6.Size = New System.Drawing.Size(116, 19)
        Me.lblJanCode_6.TabIndex = 164
        Me.lblJanCode_6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPrice_6
        '
        Me.lblPrice_6.BackColor = System.Drawing.SystemColors.Window
        Me.lblPrice_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrice_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrice_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPrice_6.Location = New System.Drawing.Point(279, 176)
        Me.lblPrice_6.Name = "lblPrice_6"
        Me.lblPrice_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrice_6.Size = New System.Drawing.Size(60, 19)
        Me.lblPrice_6.TabIndex = 163
        Me.lblPrice_6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblName_6
        '
        Me.lblName_6.BackColor = System.Drawing.SystemColors.Window
        Me.lblName_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblName_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblName_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblName_6.Location = New System.Drawing.Point(96, 176)
        Me.lblName_6.Name = "lblName_6"
        Me.lblName_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblName_6.Size = New System.Drawing.Size(180, 19)
        Me.lblName_6.TabIndex = 162
        Me.lblName_6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHinban_6
        '
        Me.lblHinban_6.BackColor = System.Drawing.SystemColors.Window
        Me.lblHinban_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHinban_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHinban_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblHinban_6.Location = New System.Drawing.Point(0, 176)
        Me.lblHinban_6.Name = "lblHinban_6"
        Me.lblHinban_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHinban_6.Size = New System.Drawing.Size(94, 19)
        Me.lblHinban_6.TabIndex = 161
        Me.lblHinban_6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NUDCCount_5
        '
        Me.NUDCCount_5.Location = New System.Drawing.Point(531, 150)
        Me.NUDCCount_5.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NUDCCount_5.Name = "NUDCCount_5"
        Me.NUDCCount_5.Size = New System.Drawing.Size(58, 19)
        Me.NUDCCount_5.TabIndex = 156
        Me.NUDCCount_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblJanCode_5
        '
        Me.lblJanCode_5.BackColor = System.Drawing.SystemColors.Window
        Me.lblJanCode_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJanCode_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblJanCode_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblJanCode_5.Location = New System.Drawing.Point(409, 150)
        Me.lblJanCode_5.Name = "lblJanCode_5"
        Me.lblJanCode_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblJanCode_5.Size = New System.Drawing.Size(116, 19)
        Me.lblJanCode_5.TabIndex = 159
        Me.lblJanCode_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPrice_5
        '
        Me.lblPrice_5.BackColor = System.Drawing.SystemColors.Window
        Me.lblPrice_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrice_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrice_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPrice_5.Location = New System.Drawing.Point(279, 150)
        Me.lblPrice_5.Name = "lblPrice_5"
        Me.lblPrice_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrice_5.Size = New System.Drawing.Size(60, 19)
        Me.lblPrice_5.TabIndex = 158
        Me.lblPrice_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblName_5
        '
        Me.lblName_5.BackColor = System.Drawing.SystemColors.Window
        Me.lblName_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblName_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblName_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblName_5.Location = New System.Drawing.Point(96, 150)
        Me.lblName_5.Name = "lblName_5"
        Me.lblName_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblName_5.Size = New System.Drawing.Size(180, 19)
        Me.lblName_5.TabIndex = 157
        Me.lblName_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHinban_5
        '
        Me.lblHinban_5.BackColor = System.Drawing.SystemColors.Window
        Me.lblHinban_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHinban_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHinban_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblHinban_5.Location = New System.Drawing.Point(0, 150)
        Me.lblHinban_5.Name = "lblHinban_5"
        Me.lblHinban_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHinban_5.Size = New System.Drawing.Size(94, 19)
        Me.lblHinban_5.TabIndex = 156
        Me.lblHinban_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NUDCCount_4
        '
        Me.NUDCCount_4.Location = New System.Drawing.Point(531, 124)
        Me.NUDCCount_4.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NUDCCount_4.Name = "NUDCCount_4"
        Me.NUDCCount_4.Size = New System.Drawing.Size(58, 19)
        Me.NUDCCount_4.TabIndex = 155
        Me.NUDCCount_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NUDCCount_3
        '
        Me.NUDCCount_3.Location = New System.Drawing.Point(531, 98)
        Me.NUDCCount_3.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NUDCCount_3.Name = "NUDCCount_3"
        Me.NUDCCount_3.Size = New System.Drawing.Size(58, 19)
        Me.NUDCCount_3.TabIndex = 154
        Me.NUDCCount_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NUDCCount_2
        '
        Me.NUDCCount_2.Location = New System.Drawing.Point(531, 72)
        Me.NUDCCount_2.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NUDCCount_2.Name = "NUDCCount_2"
        Me.NUDCCount_2.Size = New System.Drawing.Size(58, 19)
        Me.NUDCCount_2.TabIndex = 153
        Me.NUDCCount_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NUDCCount_1
        '
        Me.NUDCCount_1.Location = New System.Drawing.Point(531, 46)
        Me.NUDCCount_1.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NUDCCount_1.Name = "NUDCCount_1"
        Me.NUDCCount_1.Size = New System.Drawing.Size(58, 19)
        Me.NUDCCount_1.TabIndex = 152
        Me.NUDCCount_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NUDCCount_0
        '
        Me.NUDCCount_0.Location = New System.Drawing.Point(531, 20)
        Me.NUDCCount_0.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NUDCCount_0.Name = "NUDCCount_0"
        Me.NUDCCount_0.Size = New System.Drawing.Size(58, 19)
        Me.NUDCCount_0.TabIndex = 151
        Me.NUDCCount_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblJanCode_4
        '
        Me.lblJanCode_4.BackColor = System.Drawing.SystemColors.Window
        Me.lblJanCode_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJanCode_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblJanCode_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblJanCode_4.Location = New System.Drawing.Point(409, 124)
        Me.lblJanCode_4.Name = "lblJanCode_4"
        Me.lblJanCode_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblJanCode_4.Size = New System.Drawing.Size(116, 19)
        Me.lblJanCode_4.TabIndex = 99
        Me.lblJanCode_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJanCode_3
        '
        Me.lblJanCode_3.BackColor = System.Drawing.SystemColors.Window
        Me.lblJanCode_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJanCode_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblJanCode_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblJanCode_3.Location = New System.Drawing.Point(409, 98)
        Me.lblJanCode_3.Name = "lblJanCode_3"
        Me.lblJanCode_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblJanCode_3.Size = New System.Drawing.Size(116, 19)
        Me.lblJanCode_3.TabIndex = 98
        Me.lblJanCode_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJanCode_2
        '
        Me.lblJanCode_2.BackColor = System.Drawing.SystemColors.Window
        Me.lblJanCode_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJanCode_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblJanCode_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblJanCode_2.Location = New System.Drawing.Point(409, 72)
        Me.lblJanCode_2.Name = "lblJanCode_2"
        Me.lblJanCode_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblJanCode_2.Size = New System.Drawing.Size(116, 19)
        Me.lblJanCode_2.TabIndex = 97
        Me.lblJanCode_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJanCode_1
        '
        Me.lblJanCode_1.BackColor = System.Drawing.SystemColors.Window
        Me.lblJanCode_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJanCode_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblJanCode_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblJanCode_1.Location = New System.Drawing.Point(409, 46)
        Me.lblJanCode_1.Name = "lblJanCode_1"
        Me.lblJanCode_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblJanCode_1.Size = New System.Drawing.Size(116, 19)
        Me.lblJanCode_1.TabIndex = 96
        Me.lblJanCode_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_Label6_1
        '
        Me._Label6_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label6_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label6_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label6_1.Location = New System.Drawing.Point(419, 0)
        Me._Label6_1.Name = "_Label6_1"
        Me._Label6_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label6_1.Size = New System.Drawing.Size(57, 17)
        Me._Label6_1.TabIndex = 95
        Me._Label6_1.Text = "JANコード:"
        '
        'lblJanCode_0
        '
        Me.lblJanCode_0.BackColor = System.Drawing.SystemColors.Window
        Me.lblJanCode_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJanCode_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblJanCode_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblJanCode_0.Location = New System.Drawing.Point(409, 20)
        Me.lblJanCode_0.Name = "lblJanCode_0"
        Me.lblJanCode_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblJanCode_0.Size = New System.Drawing.Size(116, 19)
        Me.lblJanCode_0.TabIndex = 94
        Me.lblJanCode_0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPrice_4
        '
        Me.lblPrice_4.BackColor = System.Drawing.SystemColors.Window
        Me.lblPrice_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrice_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrice_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPrice_4.Location = New System.Drawing.Point(279, 124)
        Me.lblPrice_4.Name = "lblPrice_4"
        Me.lblPrice_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrice_4.Size = New System.Drawing.Size(60, 19)
        Me.lblPrice_4.TabIndex = 91
        Me.lblPrice_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPrice_3
        '
        Me.lblPrice_3.BackColor = System.Drawing.SystemColors.Window
        Me.lblPrice_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrice_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrice_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPrice_3.Location = New System.Drawing.Point(279, 98)
        Me.lblPrice_3.Name = "lblPrice_3"
        Me.lblPrice_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrice_3.Size = New System.Drawing.Size(60, 19)
        Me.lblPrice_3.TabIndex = 90
        Me.lblPrice_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPrice_2
        '
        Me.lblPrice_2.BackColor = System.Drawing.SystemColors.Window
        Me.lblPrice_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrice_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrice_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPrice_2.Location = New System.Drawing.Point(279, 72)
        Me.lblPrice_2.Name = "lblPrice_2"
        Me.lblPrice_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrice_2.Size = New System.Drawing.Size(60, 19)
        Me.lblPrice_2.TabIndex = 89
        Me.lblPrice_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPrice_1
        '
        Me.lblPrice_1.BackColor = System.Drawing.SystemColors.Window
        Me.lblPrice_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrice_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrice_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPrice_1.Location = New System.Drawing.Point(279, 46)
        Me.lblPrice_1.Name = "lblPrice_1"
        Me.lblPrice_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrice_1.Size = New System.Drawing.Size(60, 19)
        Me.lblPrice_1.TabIndex = 88
        Me.lblPrice_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblName_4
        '
        Me.lblName_4.BackColor = System.Drawing.SystemColors.Window
        Me.lblName_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblName_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblName_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblName_4.Location = New System.Drawing.Point(96, 124)
        Me.lblName_4.Name = "lblName_4"
        Me.lblName_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblName_4.Size = New System.Drawing.Size(180, 19)
        Me.lblName_4.TabIndex = 87
        Me.lblName_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblName_3
        '
        Me.lblName_3.BackColor = System.Drawing.SystemColors.Window
        Me.lblName_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblName_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblName_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblName_3.Location = New System.Drawing.Point(96, 98)
        Me.lblName_3.Name = "lblName_3"
        Me.lblName_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblName_3.Size = New System.Drawing.Size(180, 19)
        Me.lblName_3.TabIndex = 86
        Me.lblName_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblName_2
        '
        Me.lblName_2.BackColor = System.Drawing.SystemColors.Window
        Me.lblName_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblName_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblName_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblName_2.Location = New System.Drawing.Point(96, 72)
        Me.lblName_2.Name = "lblName_2"
        Me.lblName_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblName_2.Size = New System.Drawing.Size(180, 19)
        Me.lblName_2.TabIndex = 85
        Me.lblName_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblName_1
        '
        Me.lblName_1.BackColor = System.Drawing.SystemColors.Window
        Me.lblName_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblName_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblName_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblName_1.Location = New System.Drawing.Point(96, 46)
        Me.lblName_1.Name = "lblName_1"
        Me.lblName_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblName_1.Size = New System.Drawing.Size(180, 19)
        Me.lblName_1.TabIndex = 84
        Me.lblName_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHinban_4
        '
        Me.lblHinban_4.BackColor = System.Drawing.SystemColors.Window
        Me.lblHinban_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHinban_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHinban_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblHinban_4.Location = New System.Drawing.Point(0, 124)
        Me.lblHinban_4.Name = "lblHinban_4"
        Me.lblHinban_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHinban_4.Size = New System.Drawing.Size(94, 19)
        Me.lblHinban_4.TabIndex = 83
        Me.lblHinban_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHinban_3
        '
        Me.lblHinban_3.BackColor = System.Drawing.SystemColors.Window
        Me.lblHinban_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHinban_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHinban_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblHinban_3.Location = New System.Drawing.Point(0, 98)
        Me.lblHinban_3.Name = "lblHinban_3"
        Me.lblHinban_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHinban_3.Size = New System.Drawing.Size(94, 19)
        Me.lblHinban_3.TabIndex = 82
        Me.lblHinban_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHinban_2
        '
        Me.lblHinban_2.BackColor = System.Drawing.SystemColors.Window
        Me.lblHinban_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHinban_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHinban_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblHinban_2.Location = New System.Drawing.Point(0, 72)
        Me.lblHinban_2.Name = "lblHinban_2"
        Me.lblHinban_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHinban_2.Size = New System.Drawing.Size(94, 19)
        Me.lblHinban_2.TabIndex = 81
        Me.lblHinban_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHinban_1
        '
        Me.lblHinban_1.BackColor = System.Drawing.SystemColors.Window
        Me.lblHinban_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHinban_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHinban_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblHinban_1.Location = New System.Drawing.Point(0, 46)
        Me.lblHinban_1.Name = "lblHinban_1"
        Me.lblHinban_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHinban_1.Size = New System.Drawing.Size(94, 19)
        Me.lblHinban_1.TabIndex = 80
        Me.lblHinban_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(531, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(60, 17)
        Me.Label4.TabIndex = 79
        Me.Label4.Text = "作成枚数:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(279, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(55, 12)
        Me.Label3.TabIndex = 78
        Me.Label3.Text = "税込価格:"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(96, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(145, 17)
        Me.Label2.TabIndex = 77
        Me.Label2.Text = "商品名:"
        '
        '_Label1_1
        '
        Me._Label1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_1.Location = New System.Drawing.Point(2, 0)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(57, 17)
        Me._Label1_1.TabIndex = 76
        Me._Label1_1.Text = "品番等:"
        '
        'lblPrice_0
        '
        Me.lblPrice_0.BackColor = System.Drawing.SystemColors.Window
        Me.lblPrice_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrice_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrice_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPrice_0.Location = New System.Drawing.Point(279, 20)
        Me.lblPrice_0.Name = "lblPrice_0"
        Me.lblPrice_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrice_0.Size = New System.Drawing.Size(60, 19)
        Me.lblPrice_0.TabIndex = 75
        Me.lblPrice_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblName_0
        '
        Me.lblName_0.BackColor = System.Drawing.SystemColors.Window
        Me.lblName_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblName_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblName_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblName_0.Location = New System.Drawing.Point(96, 20)
        Me.lblName_0.Name = "lblName_0"
        Me.lblName_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblName_0.Size = New System.Drawing.Size(180, 19)
        Me.lblName_0.TabIndex = 74
        Me.lblName_0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHinban_0
        '
        Me.lblHinban_0.BackColor = System.Drawing.SystemColors.Window
        Me.lblHinban_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHinban_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHinban_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblHinban_0.Location = New System.Drawing.Point(0, 20)
        Me.lblHinban_0.Name = "lblHinban_0"
        Me.lblHinban_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHinban_0.Size = New System.Drawing.Size(94, 19)
        Me.lblHinban_0.TabIndex = 73
        Me.lblHinban_0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.FramePage)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(629, 327)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "カード"
        '
        'FramePage
        '
        Me.FramePage.BackColor = System.Drawing.SystemColors.Control
        Me.FramePage.Controls.Add(Me.Picture8)
        Me.FramePage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FramePage.Location = New System.Drawing.Point(6, 3)
        Me.FramePage.Name = "FramePage"
        Me.FramePage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FramePage.Size = New System.Drawing.Size(569, 260)
        Me.FramePage.TabIndex = 116
        Me.FramePage.TabStop = False
        '
        'Picture8
        '
        Me.Picture8.BackColor = System.Drawing.SystemColors.Control
        Me.Picture8.Controls.Add(Me.Frame4)
        Me.Picture8.Controls.Add(Me.Frame6)
        Me.Picture8.Controls.Add(Me.Frame2)
        Me.Picture8.Controls.Add(Me.Frame7)
        Me.Picture8.Controls.Add(Me.Frame5)
        Me.Picture8.Controls.Add(Me.Frame1)
        Me.Picture8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture8.Location = New System.Drawing.Point(2, 8)
        Me.Picture8.Name = "Picture8"
        Me.Picture8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture8.Size = New System.Drawing.Size(558, 209)
        Me.Picture8.TabIndex = 116
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.Picture10)
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(248, 104)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(97, 65)
        Me.Frame4.TabIndex = 151
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "開始位置"
        '
        'Picture10
        '
        Me.Picture10.BackColor = System.Drawing.SystemColors.Control
        Me.Picture10.Controls.Add(Me.cmbStartPos)
        Me.Picture10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture10.Location = New System.Drawing.Point(8, 16)
        Me.Picture10.Name = "Picture10"
        Me.Picture10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture10.Size = New System.Drawing.Size(81, 41)
        Me.Picture10.TabIndex = 153
        '
        'cmbStartPos
        '
        Me.cmbStartPos.BackColor = System.Drawing.SystemColors.Window
        Me.cmbStartPos.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbStartPos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStartPos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbStartPos.Location = New System.Drawing.Point(16, 8)
        Me.cmbStartPos.Name = "cmbStartPos"
        Me.cmbStartPos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbStartPos.Size = New System.Drawing.Size(54, 20)
        Me.cmbStartPos.TabIndex = 25
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.Picture17)
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(248, 4)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(200, 89)
        Me.Frame6.TabIndex = 127
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "余白 (単位:mm)"
        '
        'Picture17
        '
        Me.Picture17.BackColor = System.Drawing.SystemColors.Control
        Me.Picture17.Controls.Add(Me.NUDCardPaddingRight)
        Me.Picture17.Controls.Add(Me.NUDCardPaddingLeft)
        Me.Picture17.Controls.Add(Me.NUDCardPaddingBottom)
        Me.Picture17.Controls.Add(Me.NUDCardPaddingTop)
        Me.Picture17.Controls.Add(Me._Label15_3)
        Me.Picture17.Controls.Add(Me._Label15_2)
        Me.Picture17.Controls.Add(Me._Label15_1)
        Me.Picture17.Controls.Add(Me._Label15_0)
        Me.Picture17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture17.Location = New System.Drawing.Point(8, 16)
        Me.Picture17.Name = "Picture17"
        Me.Picture17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture17.Size = New System.Drawing.Size(180, 65)
        Me.Picture17.TabIndex = 128
        '
        'NUDCardPaddingRight
        '
        Me.NUDCardPaddingRight.DecimalPlaces = 1
        Me.NUDCardPaddingRight.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NUDCardPaddingRight.Location = New System.Drawing.Point(119, 35)
        Me.NUDCardPaddingRight.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NUDCardPaddingRight.Name = "NUDCardPaddingRight"
        Me.NUDCardPaddingRight.Size = New System.Drawing.Size(57, 19)
        Me.NUDCardPaddingRight.TabIndex = 136
        Me.NUDCardPaddingRight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NUDCardPaddingLeft
        '
        Me.NUDCardPaddingLeft.DecimalPlaces = 1
        Me.NUDCardPaddingLeft.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NUDCardPaddingLeft.Location = New System.Drawing.Point(24, 36)
        Me.NUDCardPaddingLeft.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NUDCardPaddingLeft.Name = "NUDCardPaddingLeft"
        Me.NUDCardPaddingLeft.Size = New System.Drawing.Size(57, 19)
        Me.NUDCardPaddingLeft.TabIndex = 135
        Me.NUDCardPaddingLeft.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NUDCardPaddingBottom
        '
        Me.NUDCardPaddingBottom.DecimalPlaces = 1
        Me.NUDCardPaddingBottom.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NUDCardPaddingBottom.Location = New System.Drawing.Point(119, 6)
        Me.NUDCardPaddingBottom.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NUDCardPaddingBottom.Name = "NUDCardPaddingBottom"
        Me.NUDCardPaddingBottom.Size = New System.Drawing.Size(57, 19)
        Me.NUDCardPaddingBottom.TabIndex = 134
        Me.NUDCardPaddingBottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NUDCardPaddingTop
        '
        Me.NUDCardPaddingTop.DecimalPlaces = 1
        Me.NUDCardPaddingTop.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NUDCardPaddingTop.Location = New System.Drawing.Point(24, 6)
        Me.NUDCardPaddingTop.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NUDCardPaddingTop.Name = "NUDCardPaddingTop"
        Me.NUDCardPaddingTop.Size = New System.Drawing.Size(57, 19)
        Me.NUDCardPaddingTop.TabIndex = 133
        Me.NUDCardPaddingTop.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_Label15_3
        '
        Me._Label15_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label15_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label15_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label15_3.Location = New System.Drawing.Point(96, 40)
        Me._Label15_3.Name = "_Label15_3"
        Me._Label15_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label15_3.Size = New System.Drawing.Size(25, 17)
        Me._Label15_3.TabIndex = 132
        Me._Label15_3.Text = "右:"
        '
        '_Label15_2
        '
        Me._Label15_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label15_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label15_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label15_2.Location = New System.Drawing.Point(0, 40)
        Me._Label15_2.Name = "_Label15_2"
        Me._Label15_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label15_2.Size = New System.Drawing.Size(25, 17)
        Me._Label15_2.TabIndex = 131
        Me._Label15_2.Text = "左:"
        '
        '_Label15_1
        '
        Me._Label15_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label15_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label15_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label15_1.Location = New System.Drawing.Point(96, 8)
        Me._Label15_1.Name = "_Label15_1"
        Me._Label15_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label15_1.Size = New System.Drawing.Size(25, 17)
        Me._Label15_1.TabIndex = 130
        Me._Label15_1.Text = "下:"
        '
        '_Label15_0
        '
        Me._Label15_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label15_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label15_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label15_0.Location = New System.Drawing.Point(0, 8)
        Me._Label15_0.Name = "_Label15_0"
        Me._Label15_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label15_0.Size = New System.Drawing.Size(25, 17)
        Me._Label15_0.TabIndex = 129
        Me._Label15_0.Text = "上:"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.Picture9)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(352, 104)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(201, 65)
        Me.Frame2.TabIndex = 144
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "罫線"
        '
        'Picture9
        '
        Me.Picture9.BackColor = System.Drawing.SystemColors.Control
        Me.Picture9.Controls.Add(Me.cmdCBorderColor_0)
        Me.Picture9.Controls.Add(Me.CheckCLine)
        Me.Picture9.Controls.Add(Me.lblCBorderColor)
        Me.Picture9.Controls.Add(Me.Label5)
        Me.Picture9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture9.Location = New System.Drawing.Point(8, 16)
        Me.Picture9.Name = "Picture9"
        Me.Picture9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture9.Size = New System.Drawing.Size(185, 41)
        Me.Picture9.TabIndex = 145
        '
        'cmdCBorderColor_0
        '
        Me.cmdCBorderColor_0.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCBorderColor_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCBorderColor_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCBorderColor_0.Location = New System.Drawing.Point(148, 8)
        Me.cmdCBorderColor_0.Name = "cmdCBorderColor_0"
        Me.cmdCBorderColor_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCBorderColor_0.Size = New System.Drawing.Size(33, 17)
        Me.cmdCBorderColor_0.TabIndex = 27
        Me.cmdCBorderColor_0.Text = "..."
        Me.cmdCBorderColor_0.UseVisualStyleBackColor = True
        '
        'CheckCLine
        '
        Me.CheckCLine.BackColor = System.Drawing.SystemColors.Control
        Me.CheckCLine.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckCLine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckCLine.Location = New System.Drawing.Point(8, 8)
        Me.CheckCLine.Name = "CheckCLine"
        Me.CheckCLine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckCLine.Size = New System.Drawing.Size(64, 17)
        Me.CheckCLine.TabIndex = 26
        Me.CheckCLine.Text = "付ける"
        Me.CheckCLine.UseVisualStyleBackColor = True
        '
        'lblCBorderColor
        '
        Me.lblCBorderColor.BackColor = System.Drawing.SystemColors.Window
        Me.lblCBorderColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCBorderColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCBorderColor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCBorderColor.Location = New System.Drawing.Point(112, 8)
        Me.lblCBorderColor.Name = "lblCBorderColor"
        Me.lblCBorderColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCBorderColor.Size = New System.Drawing.Size(33, 17)
        Me.lblCBorderColor.TabIndex = 146
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(80, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(33, 17)
        Me.Label5.TabIndex = 152
        Me.Label5.Text = "色:"
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.Picture18)
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(456, 4)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame7.Size = New System.Drawing.Size(97, 89)
        Me.Frame7.TabIndex = 135
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "スタイル"
        '
        'Picture18
        '
        Me.Picture18.BackColor = System.Drawing.SystemColors.Control
        Me.Picture18.Controls.Add(Me.OptionStyle_1)
        Me.Picture18.Controls.Add(Me.OptionStyle_0)
        Me.Picture18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture18.Location = New System.Drawing.Point(8, 16)
        Me.Picture18.Name = "Picture18"
        Me.Picture18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture18.Size = New System.Drawing.Size(81, 57)
        Me.Picture18.TabIndex = 136
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.Picture16)
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(8, 104)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(233, 80)
        Me.Frame5.TabIndex = 123
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "カードのサイズ (単位:mm)"
        '
        'Picture16
        '
        Me.Picture16.BackColor = System.Drawing.SystemColors.Control
        Me.Picture16.Controls.Add(Me.NUDCardWidth)
        Me.Picture16.Controls.Add(Me.NUDCardHeight)
        Me.Picture16.Controls.Add(Me.CheckCardHeight)
        Me.Picture16.Controls.Add(Me.CheckCardWidth)
        Me.Picture16.Controls.Add(Me.Label17)
        Me.Picture16.Controls.Add(Me.Label18)
        Me.Picture16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture16.Location = New System.Drawing.Point(8, 16)
        Me.Picture16.Name = "Picture16"
        Me.Picture16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture16.Size = New System.Drawing.Size(209, 54)
        Me.Picture16.TabIndex = 124
        '
        'NUDCardWidth
        '
        Me.NUDCardWidth.DecimalPlaces = 1
        Me.NUDCardWidth.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NUDCardWidth.Location = New System.Drawing.Point(119, 30)
        Me.NUDCardWidth.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NUDCardWidth.Name = "NUDCardWidth"
        Me.NUDCardWidth.Size = New System.Drawing.Size(57, 19)
        Me.NUDCardWidth.TabIndex = 128
        Me.NUDCardWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NUDCardHeight
        '
        Me.NUDCardHeight.DecimalPlaces = 1
        Me.NUDCardHeight.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NUDCardHeight.Location = New System.Drawing.Point(119, 7)
        Me.NUDCardHeight.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NUDCardHeight.Name = "NUDCardHeight"
        Me.NUDCardHeight.Size = New System.Drawing.Size(57, 19)
        Me.NUDCardHeight.TabIndex = 127
        Me.NUDCardHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckCardHeight
        '
        Me.CheckCardHeight.BackColor = System.Drawing.SystemColors.Control
        Me.CheckCardHeight.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckCardHeight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckCardHeight.Location = New System.Drawing.Point(40, 8)
        Me.CheckCardHeight.Name = "CheckCardHeight"
        Me.CheckCardHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckCardHeight.Size = New System.Drawing.Size(78, 17)
        Me.CheckCardHeight.TabIndex = 9
        Me.CheckCardHeight.Text = "指定する"
        Me.CheckCardHeight.UseVisualStyleBackColor = True
        '
        'CheckCardWidth
        '
        Me.CheckCardWidth.BackColor = System.Drawing.SystemColors.Control
        Me.CheckCardWidth.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckCardWidth.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckCardWidth.Location = New System.Drawing.Point(40, 34)
        Me.CheckCardWidth.Name = "CheckCardWidth"
        Me.CheckCardWidth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckCardWidth.Size = New System.Drawing.Size(81, 17)
        Me.CheckCardWidth.TabIndex = 12
        Me.CheckCardWidth.Text = "指定する"
        Me.CheckCardWidth.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(6, 8)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(47, 17)
        Me.Label17.TabIndex = 126
        Me.Label17.Text = "縦:"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(6, 34)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(47, 17)
        Me.Label18.TabIndex = 125
        Me.Label18.Text = "横:"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.Picture1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 4)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(233, 87)
        Me.Frame1.TabIndex = 117
        Me.Frame1.TabStop = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Control
        Me.Picture1.Controls.Add(Me.cmbCountH)
        Me.Picture1.Controls.Add(Me.cmbCountW)
        Me.Picture1.Controls.Add(Me._Label1_4)
        Me.Picture1.Controls.Add(Me._Label1_3)
        Me.Picture1.Controls.Add(Me._Label1_2)
        Me.Picture1.Controls.Add(Me._Label1_0)
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(14, 14)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(217, 66)
        Me.Picture1.TabIndex = 118
        '
        'cmbCountH
        '
        Me.cmbCountH.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCountH.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbCountH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCountH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbCountH.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16"})
        Me.cmbCountH.Location = New System.Drawing.Point(32, 37)
        Me.cmbCountH.Name = "cmbCountH"
        Me.cmbCountH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbCountH.Size = New System.Drawing.Size(54, 20)
        Me.cmbCountH.TabIndex = 8
        '
        'cmbCountW
        '
        Me.cmbCountW.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCountW.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbCountW.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCountW.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbCountW.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cmbCountW.Location = New System.Drawing.Point(32, 12)
        Me.cmbCountW.Name = "cmbCountW"
        Me.cmbCountW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbCountW.Size = New System.Drawing.Size(54, 20)
        Me.cmbCountW.TabIndex = 7
        '
        '_Label1_4
        '
        Me._Label1_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_4.Location = New System.Drawing.Point(96, 37)
        Me._Label1_4.Name = "_Label1_4"
        Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_4.Size = New System.Drawing.Size(104, 17)
        Me._Label1_4.TabIndex = 122
        Me._Label1_4.Text = "行　で改ページする"
        '
        '_Label1_3
        '
        Me._Label1_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_3.Location = New System.Drawing.Point(96, 12)
        Me._Label1_3.Name = "_Label1_3"
        Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_3.Size = New System.Drawing.Size(104, 17)
        Me._Label1_3.TabIndex = 121
        Me._Label1_3.Text = "列　で改行する"
        '
        '_Label1_2
        '
        Me._Label1_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_2.Location = New System.Drawing.Point(0, 37)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(31, 17)
        Me._Label1_2.TabIndex = 120
        Me._Label1_2.Text = "縦に"
        '
        '_Label1_0
        '
        Me._Label1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_0.Location = New System.Drawing.Point(0, 12)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(31, 17)
        Me._Label1_0.TabIndex = 119
        Me._Label1_0.Text = "横に"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.FrameDesign)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(629, 327)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "消費税表示 + フォント"
        '
        'FrameDesign
        '
        Me.FrameDesign.BackColor = System.Drawing.SystemColors.Control
        Me.FrameDesign.Controls.Add(Me.ComboBox消費税)
        Me.FrameDesign.Controls.Add(Me.Picture3)
        Me.FrameDesign.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameDesign.Location = New System.Drawing.Point(3, 3)
        Me.FrameDesign.Name = "FrameDesign"
        Me.FrameDesign.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameDesign.Size = New System.Drawing.Size(569, 321)
        Me.FrameDesign.TabIndex = 55
        Me.FrameDesign.TabStop = False
        '
        'ComboBox消費税
        '
        Me.ComboBox消費税.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox消費税.FormattingEnabled = True
        Me.ComboBox消費税.Items.AddRange(New Object() {"本体価格を表示価格とする", "税込価格を表示価格とする"})
        Me.ComboBox消費税.Location = New System.Drawing.Point(9, 18)
        Me.ComboBox消費税.Name = "ComboBox消費税"
        Me.ComboBox消費税.Size = New System.Drawing.Size(254, 20)
        Me.ComboBox消費税.TabIndex = 28
        '
        'Picture3
        '
        Me.Picture3.BackColor = System.Drawing.SystemColors.Control
        Me.Picture3.Controls.Add(Me.CheckBoxCKakaku)
        Me.Picture3.Controls.Add(Me.picCFontColor_4)
        Me.Picture3.Controls.Add(Me.cmdCFont_4)
        Me.Picture3.Controls.Add(Me.CheckCHontai)
        Me.Picture3.Controls.Add(Me.lblCFontName_4)
        Me.Picture3.Controls.Add(Me.lblCFontSize_4)
        Me.Picture3.Controls.Add(Me.lblCFontStyle_4)
        Me.Picture3.Controls.Add(Me.lblCAlign_4)
        Me.Picture3.Controls.Add(Me.picCFontColor_3)
        Me.Picture3.Controls.Add(Me.cmdCFont_3)
        Me.Picture3.Controls.Add(Me.CheckCZeikomi)
        Me.Picture3.Controls.Add(Me.FrameTax)
        Me.Picture3.Controls.Add(Me.FrameMark)
        Me.Picture3.Controls.Add(Me.Frame3)
        Me.Picture3.Controls.Add(Me.cmdCFont_2)
        Me.Picture3.Controls.Add(Me.picCFontColor_2)
        Me.Picture3.Controls.Add(Me.cmdCFont_1)
        Me.Picture3.Controls.Add(Me.picCFontColor_1)
        Me.Picture3.Controls.Add(Me.cmdCFont_0)
        Me.Picture3.Controls.Add(Me.picCFontColor_0)
        Me.Picture3.Controls.Add(Me.CheckHinban)
        Me.Picture3.Controls.Add(Me.CheckName)
        Me.Picture3.Controls.Add(Me.lblCFontName_3)
        Me.Picture3.Controls.Add(Me.lblCFontSize_3)
        Me.Picture3.Controls.Add(Me.lblCFontStyle_3)
        Me.Picture3.Controls.Add(Me.lblCAlign_3)
        Me.Picture3.Controls.Add(Me._Label6_0)
        Me.Picture3.Controls.Add(Me.lblCAlign_2)
        Me.Picture3.Controls.Add(Me.lblCFontStyle_2)
        Me.Picture3.Controls.Add(Me.lblCFontSize_2)
        Me.Picture3.Controls.Add(Me.lblCFontName_2)
        Me.Picture3.Controls.Add(Me.lblCAlign_1)
        Me.Picture3.Controls.Add(Me.lblCFontStyle_1)
        Me.Picture3.Controls.Add(Me.lblCFontSize_1)
        Me.Picture3.Controls.Add(Me.lblCFontName_1)
        Me.Picture3.Controls.Add(Me.lblCAlign_0)
        Me.Picture3.Controls.Add(Me.lblCFontStyle_0)
        Me.Picture3.Controls.Add(Me.lblCFontSize_0)
        Me.Picture3.Controls.Add(Me.lblCFontName_0)
        Me.Picture3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture3.Location = New System.Drawing.Point(6, 56)
        Me.Picture3.Name = "Picture3"
        Me.Picture3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture3.Size = New System.Drawing.Size(552, 248)
        Me.Picture3.TabIndex = 55
        '
        'CheckBoxCKakaku
        '
        Me.CheckBoxCKakaku.AutoSize = True
        Me.CheckBoxCKakaku.Location = New System.Drawing.Point(4, 66)
        Me.CheckBoxCKakaku.Name = "CheckBoxCKakaku"
        Me.CheckBoxCKakaku.Size = New System.Drawing.Size(72, 16)
        Me.CheckBoxCKakaku.TabIndex = 162
        Me.CheckBoxCKakaku.Text = "税込価格"
        Me.CheckBoxCKakaku.UseVisualStyleBackColor = True
        '
        'picCFontColor_4
        '
        Me.picCFontColor_4.BackColor = System.Drawing.SystemColors.Control
        Me.picCFontColor_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picCFontColor_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.picCFontColor_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picCFontColor_4.Location = New System.Drawing.Point(321, 111)
        Me.picCFontColor_4.Name = "picCFontColor_4"
        Me.picCFontColor_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picCFontColor_4.Size = New System.Drawing.Size(39, 19)
        Me.picCFontColor_4.TabIndex = 157
        Me.picCFontColor_4.TabStop = False
        '
        'CheckCHontai
        '
        Me.CheckCHontai.BackColor = System.Drawing.SystemColors.Control
        Me.CheckCHontai.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckCHontai.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckCHontai.Location = New System.Drawing.Point(4, 111)
        Me.CheckCHontai.Name = "CheckCHontai"
        Me.CheckCHontai.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckCHontai.Size = New System.Drawing.Size(81, 17)
        Me.CheckCHontai.TabIndex = 155
        Me.CheckCHontai.Text = "本体価格"
        Me.CheckCHontai.UseVisualStyleBackColor = True
        '
        'lblCFontName_4
        '
        Me.lblCFontName_4.BackColor = System.Drawing.SystemColors.Window
        Me.lblCFontName_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCFontName_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCFontName_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCFontName_4.Location = New System.Drawing.Point(96, 111)
        Me.lblCFontName_4.Name = "lblCFontName_4"
        Me.lblCFontName_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCFontName_4.Size = New System.Drawing.Size(107, 19)
        Me.lblCFontName_4.TabIndex = 161
        Me.lblCFontName_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCFontSize_4
        '
        Me.lblCFontSize_4.BackColor = System.Drawing.SystemColors.Window
        Me.lblCFontSize_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCFontSize_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCFontSize_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCFontSize_4.Location = New System.Drawing.Point(205, 111)
        Me.lblCFontSize_4.Name = "lblCFontSize_4"
        Me.lblCFontSize_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCFontSize_4.Size = New System.Drawing.Size(69, 19)
        Me.lblCFontSize_4.TabIndex = 160
        Me.lblCFontSize_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCFontStyle_4
        '
        Me.lblCFontStyle_4.BackColor = System.Drawing.SystemColors.Window
        Me.lblCFontStyle_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCFontStyle_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCFontStyle_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCFontStyle_4.Location = New System.Drawing.Point(276, 111)
        Me.lblCFontStyle_4.Name = "lblCFontStyle_4"
        Me.lblCFontStyle_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCFontStyle_4.Size = New System.Drawing.Size(44, 19)
        Me.lblCFontStyle_4.TabIndex = 159
        Me.lblCFontStyle_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCAlign_4
        '
        Me.lblCAlign_4.BackColor = System.Drawing.SystemColors.Window
        Me.lblCAlign_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCAlign_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCAlign_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCAlign_4.Location = New System.Drawing.Point(363, 111)
        Me.lblCAlign_4.Name = "lblCAlign_4"
        Me.lblCAlign_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCAlign_4.Size = New System.Drawing.Size(44, 19)
        Me.lblCAlign_4.TabIndex = 158
        Me.lblCAlign_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picCFontColor_3
        '
        Me.picCFontColor_3.BackColor = System.Drawing.SystemColors.Control
        Me.picCFontColor_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picCFontColor_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.picCFontColor_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picCFontColor_3.Location = New System.Drawing.Point(321, 88)
        Me.picCFontColor_3.Name = "picCFontColor_3"
        Me.picCFontColor_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picCFontColor_3.Size = New System.Drawing.Size(39, 19)
        Me.picCFontColor_3.TabIndex = 139
        Me.picCFontColor_3.TabStop = False
        '
        'CheckCZeikomi
        '
        Me.CheckCZeikomi.BackColor = System.Drawing.SystemColors.Control
        Me.CheckCZeikomi.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckCZeikomi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckCZeikomi.Location = New System.Drawing.Point(4, 88)
        Me.CheckCZeikomi.Name = "CheckCZeikomi"
        Me.CheckCZeikomi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckCZeikomi.Size = New System.Drawing.Size(81, 17)
        Me.CheckCZeikomi.TabIndex = 33
        Me.CheckCZeikomi.Text = "(税込)表示"
        Me.CheckCZeikomi.UseVisualStyleBackColor = True
        '
        'FrameTax
        '
        Me.FrameTax.BackColor = System.Drawing.SystemColors.Control
        Me.FrameTax.Controls.Add(Me.Picture6)
        Me.FrameTax.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameTax.Location = New System.Drawing.Point(148, 150)
        Me.FrameTax.Name = "FrameTax"
        Me.FrameTax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameTax.Size = New System.Drawing.Size(121, 86)
        Me.FrameTax.TabIndex = 137
        Me.FrameTax.TabStop = False
        Me.FrameTax.Text = "(税込)表示"
        '
        'Picture6
        '
        Me.Picture6.BackColor = System.Drawing.SystemColors.Control
        Me.Picture6.Controls.Add(Me.CheckBoxCZeihyuji)
        Me.Picture6.Controls.Add(Me.Check2Dan)
        Me.Picture6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture6.Location = New System.Drawing.Point(8, 16)
        Me.Picture6.Name = "Picture6"
        Me.Picture6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture6.Size = New System.Drawing.Size(105, 57)
        Me.Picture6.TabIndex = 138
        '
        'CheckBoxCZeihyuji
        '
        Me.CheckBoxCZeihyuji.AutoSize = True
        Me.CheckBoxCZeihyuji.Location = New System.Drawing.Point(8, 31)
        Me.CheckBoxCZeihyuji.Name = "CheckBoxCZeihyuji"
        Me.CheckBoxCZeihyuji.Size = New System.Drawing.Size(81, 16)
        Me.CheckBoxCZeihyuji.TabIndex = 37
        Me.CheckBoxCZeihyuji.Text = "税率を表示"
        Me.CheckBoxCZeihyuji.UseVisualStyleBackColor = True
        '
        'Check2Dan
        '
        Me.Check2Dan.BackColor = System.Drawing.SystemColors.Control
        Me.Check2Dan.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check2Dan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check2Dan.Location = New System.Drawing.Point(8, 8)
        Me.Check2Dan.Name = "Check2Dan"
        Me.Check2Dan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check2Dan.Size = New System.Drawing.Size(91, 17)
        Me.Check2Dan.TabIndex = 36
        Me.Check2Dan.Text = "２段に表記"
        Me.Check2Dan.UseVisualStyleBackColor = True
        '
        'FrameMark
        '
        Me.FrameMark.BackColor = System.Drawing.SystemColors.Control
        Me.FrameMark.Controls.Add(Me.Picture7)
        Me.FrameMark.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameMark.Location = New System.Drawing.Point(4, 150)
        Me.FrameMark.Name = "FrameMark"
        Me.FrameMark.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameMark.Size = New System.Drawing.Size(137, 65)
        Me.FrameMark.TabIndex = 113
        Me.FrameMark.TabStop = False
        Me.FrameMark.Text = "金額の添え文字表示"
        '
        'Picture7
        '
        Me.Picture7.BackColor = System.Drawing.SystemColors.Control
        Me.Picture7.Controls.Add(Me.cmbYMark)
        Me.Picture7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture7.Location = New System.Drawing.Point(8, 16)
        Me.Picture7.Name = "Picture7"
        Me.Picture7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture7.Size = New System.Drawing.Size(121, 44)
        Me.Picture7.TabIndex = 114
        '
        'cmbYMark
        '
        Me.cmbYMark.BackColor = System.Drawing.SystemColors.Window
        Me.cmbYMark.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbYMark.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYMark.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbYMark.Items.AddRange(New Object() {"\ マーク", "円マーク", "付けない"})
        Me.cmbYMark.Location = New System.Drawing.Point(8, 8)
        Me.cmbYMark.Name = "cmbYMark"
        Me.cmbYMark.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbYMark.Size = New System.Drawing.Size(105, 20)
        Me.cmbYMark.TabIndex = 35
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.Picture4)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(276, 150)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(273, 86)
        Me.Frame3.TabIndex = 92
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "JANコード"
        '
        'Picture4
        '
        Me.Picture4.BackColor = System.Drawing.SystemColors.Control
        Me.Picture4.Controls.Add(Me.cmbJanImageHeight)
        Me.Picture4.Controls.Add(Me.OptionNum_1)
        Me.Picture4.Controls.Add(Me.OptionNum_0)
        Me.Picture4.Controls.Add(Me.CheckJanCode)
        Me.Picture4.Controls.Add(Me.Label10)
        Me.Picture4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture4.Location = New System.Drawing.Point(8, 12)
        Me.Picture4.Name = "Picture4"
        Me.Picture4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture4.Size = New System.Drawing.Size(257, 61)
        Me.Picture4.TabIndex = 93
        '
        'cmbJanImageHeight
        '
        Me.cmbJanImageHeight.BackColor = System.Drawing.SystemColors.Window
        Me.cmbJanImageHeight.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbJanImageHeight.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbJanImageHeight.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbJanImageHeight.Location = New System.Drawing.Point(192, 8)
        Me.cmbJanImageHeight.Name = "cmbJanImageHeight"
        Me.cmbJanImageHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbJanImageHeight.Size = New System.Drawing.Size(57, 20)
        Me.cmbJanImageHeight.TabIndex = 40
        '
        'OptionNum_1
        '
        Me.OptionNum_1.BackColor = System.Drawing.SystemColors.Control
        Me.OptionNum_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptionNum_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionNum_1.Location = New System.Drawing.Point(96, 40)
        Me.OptionNum_1.Name = "OptionNum_1"
        Me.OptionNum_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionNum_1.Size = New System.Drawing.Size(81, 17)
        Me.OptionNum_1.TabIndex = 39
        Me.OptionNum_1.TabStop = True
        Me.OptionNum_1.Text = "数字出力"
        Me.OptionNum_1.UseVisualStyleBackColor = True
        '
        'OptionNum_0
        '
        Me.OptionNum_0.BackColor = System.Drawing.SystemColors.Control
        Me.OptionNum_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptionNum_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionNum_0.Location = New System.Drawing.Point(8, 40)
        Me.OptionNum_0.Name = "OptionNum_0"
        Me.OptionNum_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionNum_0.Size = New System.Drawing.Size(81, 17)
        Me.OptionNum_0.TabIndex = 38
        Me.OptionNum_0.TabStop = True
        Me.OptionNum_0.Text = "数字なし"
        Me.OptionNum_0.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(128, 11)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(57, 17)
        Me.Label10.TabIndex = 155
        Me.Label10.Text = "高さ(px):"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'picCFontColor_2
        '
        Me.picCFontColor_2.BackColor = System.Drawing.SystemColors.Control
        Me.picCFontColor_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picCFontColor_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.picCFontColor_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picCFontColor_2.Location = New System.Drawing.Point(321, 66)
        Me.picCFontColor_2.Name = "picCFontColor_2"
        Me.picCFontColor_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picCFontColor_2.Size = New System.Drawing.Size(39, 19)
        Me.picCFontColor_2.TabIndex = 67
        Me.picCFontColor_2.TabStop = False
        '
        'picCFontColor_1
        '
        Me.picCFontColor_1.BackColor = System.Drawing.SystemColors.Control
        Me.picCFontColor_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picCFontColor_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.picCFontColor_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picCFontColor_1.Location = New System.Drawing.Point(321, 43)
        Me.picCFontColor_1.Name = "picCFontColor_1"
        Me.picCFontColor_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picCFontColor_1.Size = New System.Drawing.Size(39, 19)
        Me.picCFontColor_1.TabIndex = 62
        Me.picCFontColor_1.TabStop = False
        '
        'picCFontColor_0
        '
        Me.picCFontColor_0.BackColor = System.Drawing.SystemColors.Control
        Me.picCFontColor_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picCFontColor_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.picCFontColor_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picCFontColor_0.Location = New System.Drawing.Point(321, 20)
        Me.picCFontColor_0.Name = "picCFontColor_0"
        Me.picCFontColor_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picCFontColor_0.Size = New System.Drawing.Size(39, 19)
        Me.picCFontColor_0.TabIndex = 57
        Me.picCFontColor_0.TabStop = False
        '
        'lblCFontName_3
        '
        Me.lblCFontName_3.BackColor = System.Drawing.SystemColors.Window
        Me.lblCFontName_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCFontName_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCFontName_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCFontName_3.Location = New System.Drawing.Point(96, 88)
        Me.lblCFontName_3.Name = "lblCFontName_3"
        Me.lblCFontName_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCFontName_3.Size = New System.Drawing.Size(107, 19)
        Me.lblCFontName_3.TabIndex = 143
        Me.lblCFontName_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCFontSize_3
        '
        Me.lblCFontSize_3.BackColor = System.Drawing.SystemColors.Window
        Me.lblCFontSize_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCFontSize_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCFontSize_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCFontSize_3.Location = New System.Drawing.Point(205, 88)
        Me.lblCFontSize_3.Name = "lblCFontSize_3"
        Me.lblCFontSize_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCFontSize_3.Size = New System.Drawing.Size(69, 19)
        Me.lblCFontSize_3.TabIndex = 142
        Me.lblCFontSize_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCFontStyle_3
        '
        Me.lblCFontStyle_3.BackColor = System.Drawing.SystemColors.Window
        Me.lblCFontStyle_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCFontStyle_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCFontStyle_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCFontStyle_3.Location = New System.Drawing.Point(276, 88)
        Me.lblCFontStyle_3.Name = "lblCFontStyle_3"
        Me.lblCFontStyle_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCFontStyle_3.Size = New System.Drawing.Size(44, 19)
        Me.lblCFontStyle_3.TabIndex = 141
        Me.lblCFontStyle_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCAlign_3
        '
        Me.lblCAlign_3.BackColor = System.Drawing.SystemColors.Window
        Me.lblCAlign_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCAlign_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCAlign_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCAlign_3.Location = New System.Drawing.Point(363, 88)
        Me.lblCAlign_3.Name = "lblCAlign_3"
        Me.lblCAlign_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCAlign_3.Size = New System.Drawing.Size(44, 19)
        Me.lblCAlign_3.TabIndex = 140
        Me.lblCAlign_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_Label6_0
        '
        Me._Label6_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label6_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label6_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label6_0.Location = New System.Drawing.Point(96, 0)
        Me._Label6_0.Name = "_Label6_0"
        Me._Label6_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label6_0.Size = New System.Drawing.Size(305, 17)
        Me._Label6_0.TabIndex = 105
        Me._Label6_0.Text = "フォント名 / サイズ / スタイル / 色 / 行揃え"
        Me._Label6_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCAlign_2
        '
        Me.lblCAlign_2.BackColor = System.Drawing.SystemColors.Window
        Me.lblCAlign_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCAlign_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCAlign_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCAlign_2.Location = New System.Drawing.Point(363, 66)
        Me.lblCAlign_2.Name = "lblCAlign_2"
        Me.lblCAlign_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCAlign_2.Size = New System.Drawing.Size(44, 19)
        Me.lblCAlign_2.TabIndex = 71
        Me.lblCAlign_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCFontStyle_2
        '
        Me.lblCFontStyle_2.BackColor = System.Drawing.SystemColors.Window
        Me.lblCFontStyle_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCFontStyle_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCFontStyle_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCFontStyle_2.Location = New System.Drawing.Point(276, 66)
        Me.lblCFontStyle_2.Name = "lblCFontStyle_2"
        Me.lblCFontStyle_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCFontStyle_2.Size = New System.Drawing.Size(44, 19)
        Me.lblCFontStyle_2.TabIndex = 70
        Me.lblCFontStyle_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCFontSize_2
        '
        Me.lblCFontSize_2.BackColor = System.Drawing.SystemColors.Window
        Me.lblCFontSize_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCFontSize_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCFontSize_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCFontSize_2.Location = New System.Drawing.Point(205, 66)
        Me.lblCFontSize_2.Name = "lblCFontSize_2"
        Me.lblCFontSize_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCFontSize_2.Size = New System.Drawing.Size(69, 19)
        Me.lblCFontSize_2.TabIndex = 69
        Me.lblCFontSize_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCFontName_2
        '
        Me.lblCFontName_2.BackColor = System.Drawing.SystemColors.Window
        Me.lblCFontName_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCFontName_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCFontName_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCFontName_2.Location = New System.Drawing.Point(96, 66)
        Me.lblCFontName_2.Name = "lblCFontName_2"
        Me.lblCFontName_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCFontName_2.Size = New System.Drawing.Size(107, 19)
        Me.lblCFontName_2.TabIndex = 68
        Me.lblCFontName_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCAlign_1
        '
        Me.lblCAlign_1.BackColor = System.Drawing.SystemColors.Window
        Me.lblCAlign_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCAlign_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCAlign_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCAlign_1.Location = New System.Drawing.Point(363, 43)
        Me.lblCAlign_1.Name = "lblCAlign_1"
        Me.lblCAlign_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCAlign_1.Size = New System.Drawing.Size(44, 19)
        Me.lblCAlign_1.TabIndex = 66
        Me.lblCAlign_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCFontStyle_1
        '
        Me.lblCFontStyle_1.BackColor = System.Drawing.SystemColors.Window
        Me.lblCFontStyle_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCFontStyle_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCFontStyle_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCFontStyle_1.Location = New System.Drawing.Point(276, 43)
        Me.lblCFontStyle_1.Name = "lblCFontStyle_1"
        Me.lblCFontStyle_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCFontStyle_1.Size = New System.Drawing.Size(44, 19)
        Me.lblCFontStyle_1.TabIndex = 65
        Me.lblCFontStyle_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCFontSize_1
        '
        Me.lblCFontSize_1.BackColor = System.Drawing.SystemColors.Window
        Me.lblCFontSize_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCFontSize_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCFontSize_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCFontSize_1.Location = New System.Drawing.Point(205, 43)
        Me.lblCFontSize_1.Name = "lblCFontSize_1"
        Me.lblCFontSize_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCFontSize_1.Size = New System.Drawing.Size(69, 19)
        Me.lblCFontSize_1.TabIndex = 63
        Me.lblCFontSize_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCFontName_1
        '
        Me.lblCFontName_1.BackColor = System.Drawing.SystemColors.Window
        Me.lblCFontName_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCFontName_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCFontName_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCFontName_1.Location = New System.Drawing.Point(96, 43)
        Me.lblCFontName_1.Name = "lblCFontName_1"
        Me.lblCFontName_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCFontName_1.Size = New System.Drawing.Size(107, 19)
        Me.lblCFontName_1.TabIndex = 63
        Me.lblCFontName_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCAlign_0
        '
        Me.lblCAlign_0.BackColor = System.Drawing.SystemColors.Window
        Me.lblCAlign_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCAlign_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCAlign_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCAlign_0.Location = New System.Drawing.Point(363, 20)
        Me.lblCAlign_0.Name = "lblCAlign_0"
        Me.lblCAlign_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCAlign_0.Size = New System.Drawing.Size(44, 19)
        Me.lblCAlign_0.TabIndex = 61
        Me.lblCAlign_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCFontStyle_0
        '
        Me.lblCFontStyle_0.BackColor = System.Drawing.SystemColors.Window
        Me.lblCFontStyle_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCFontStyle_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCFontStyle_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCFontStyle_0.Location = New System.Drawing.Point(276, 20)
        Me.lblCFontStyle_0.Name = "lblCFontStyle_0"
        Me.lblCFontStyle_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCFontStyle_0.Size = New System.Drawing.Size(44, 19)
        Me.lblCFontStyle_0.TabIndex = 60
        Me.lblCFontStyle_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCFontSize_0
        '
        Me.lblCFontSize_0.BackColor = System.Drawing.SystemColors.Window
        Me.lblCFontSize_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCFontSize_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCFontSize_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCFontSize_0.Location = New System.Drawing.Point(205, 20)
        Me.lblCFontSize_0.Name = "lblCFontSize_0"
        Me.lblCFontSize_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCFontSize_0.Size = New System.Drawing.Size(69, 19)
        Me.lblCFontSize_0.TabIndex = 59
        Me.lblCFontSize_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCFontName_0
        '
        Me.lblCFontName_0.BackColor = System.Drawing.SystemColors.Window
        Me.lblCFontName_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCFontName_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCFontName_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCFontName_0.Location = New System.Drawing.Point(96, 20)
        Me.lblCFontName_0.Name = "lblCFontName_0"
        Me.lblCFontName_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCFontName_0.Size = New System.Drawing.Size(107, 19)
        Me.lblCFontName_0.TabIndex = 58
        Me.lblCFontName_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.FrameCLogo)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(629, 327)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "ロゴ"
        '
        'FrameCLogo
        '
        Me.FrameCLogo.BackColor = System.Drawing.SystemColors.Control
        Me.FrameCLogo.Controls.Add(Me.Picture5)
        Me.FrameCLogo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameCLogo.Location = New System.Drawing.Point(3, 3)
        Me.FrameCLogo.Name = "FrameCLogo"
        Me.FrameCLogo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameCLogo.Size = New System.Drawing.Size(425, 187)
        Me.FrameCLogo.TabIndex = 101
        Me.FrameCLogo.TabStop = False
        '
        'Picture5
        '
        Me.Picture5.BackColor = System.Drawing.SystemColors.Control
        Me.Picture5.Controls.Add(Me.cmdResize)
        Me.Picture5.Controls.Add(Me.Frameリサイズ)
        Me.Picture5.Controls.Add(Me.picClogo)
        Me.Picture5.Controls.Add(Me.CheckLogo)
        Me.Picture5.Controls.Add(Me.cmdCLogo)
        Me.Picture5.Controls.Add(Me.cmbCLogoAlign)
        Me.Picture5.Controls.Add(Me.cmdCClear)
        Me.Picture5.Controls.Add(Me.Label11)
        Me.Picture5.Controls.Add(Me._Label8_2)
        Me.Picture5.Controls.Add(Me._Label7_1)
        Me.Picture5.Controls.Add(Me.lblCLogo)
        Me.Picture5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture5.Location = New System.Drawing.Point(8, 8)
        Me.Picture5.Name = "Picture5"
        Me.Picture5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture5.Size = New System.Drawing.Size(407, 169)
        Me.Picture5.TabIndex = 101
        '
        'cmdResize
        '
        Me.cmdResize.BackColor = System.Drawing.SystemColors.Control
        Me.cmdResize.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdResize.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdResize.Location = New System.Drawing.Point(8, 144)
        Me.cmdResize.Name = "cmdResize"
        Me.cmdResize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdResize.Size = New System.Drawing.Size(65, 20)
        Me.cmdResize.TabIndex = 50
        Me.cmdResize.Text = "表示"
        Me.cmdResize.UseVisualStyleBackColor = True
        '
        'Frameリサイズ
        '
        Me.Frameリサイズ.BackColor = System.Drawing.SystemColors.Control
        Me.Frameリサイズ.Controls.Add(Me.Picture13)
        Me.Frameリサイズ.Controls.Add(Me.Label14)
        Me.Frameリサイズ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frameリサイズ.Location = New System.Drawing.Point(184, 72)
        Me.Frameリサイズ.Name = "Frameリサイズ"
        Me.Frameリサイズ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frameリサイズ.Size = New System.Drawing.Size(214, 88)
        Me.Frameリサイズ.TabIndex = 108
        Me.Frameリサイズ.TabStop = False
        Me.Frameリサイズ.Text = "出力時のサイズ(ピクセル)"
        '
        'Picture13
        '
        Me.Picture13.BackColor = System.Drawing.SystemColors.Control
        Me.Picture13.Controls.Add(Me.NUDLogoHeight)
        Me.Picture13.Controls.Add(Me.NUDLogoWidth)
        Me.Picture13.Controls.Add(Me.Check比率)
        Me.Picture13.Controls.Add(Me.Label13)
        Me.Picture13.Controls.Add(Me.Label12)
        Me.Picture13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture13.Location = New System.Drawing.Point(8, 16)
        Me.Picture13.Name = "Picture13"
        Me.Picture13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture13.Size = New System.Drawing.Size(193, 57)
        Me.Picture13.TabIndex = 109
        '
        'NUDLogoHeight
        '
        Me.NUDLogoHeight.Location = New System.Drawing.Point(135, 6)
        Me.NUDLogoHeight.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NUDLogoHeight.Name = "NUDLogoHeight"
        Me.NUDLogoHeight.Size = New System.Drawing.Size(57, 19)
        Me.NUDLogoHeight.TabIndex = 129
        Me.NUDLogoHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NUDLogoWidth
        '
        Me.NUDLogoWidth.Location = New System.Drawing.Point(24, 6)
        Me.NUDLogoWidth.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NUDLogoWidth.Name = "NUDLogoWidth"
        Me.NUDLogoWidth.Size = New System.Drawing.Size(57, 19)
        Me.NUDLogoWidth.TabIndex = 128
        Me.NUDLogoWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Check比率
        '
        Me.Check比率.BackColor = System.Drawing.SystemColors.Control
        Me.Check比率.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check比率.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check比率.Location = New System.Drawing.Point(24, 40)
        Me.Check比率.Name = "Check比率"
        Me.Check比率.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check比率.Size = New System.Drawing.Size(97, 17)
        Me.Check比率.TabIndex = 45
        Me.Check比率.Text = "縦横比を固定"
        Me.Check比率.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(0, 10)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(25, 17)
        Me.Label13.TabIndex = 111
        Me.Label13.Text = "横:"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(88, 10)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(41, 17)
        Me.Label12.TabIndex = 110
        Me.Label12.Text = "×　縦:"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(8, 24)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(25, 17)
        Me.Label14.TabIndex = 112
        Me.Label14.Text = "横:"
        '
        'picClogo
        '
        Me.picClogo.BackColor = System.Drawing.SystemColors.Control
        Me.picClogo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picClogo.Controls.Add(Me.Image1)
        Me.picClogo.Cursor = System.Windows.Forms.Cursors.Default
        Me.picClogo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picClogo.Location = New System.Drawing.Point(8, 104)
        Me.picClogo.Name = "picClogo"
        Me.picClogo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picClogo.Size = New System.Drawing.Size(153, 33)
        Me.picClogo.TabIndex = 103
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Location = New System.Drawing.Point(0, 0)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(33, 17)
        Me.Image1.TabIndex = 0
        Me.Image1.TabStop = False
        '
        'CheckLogo
        '
        Me.CheckLogo.BackColor = System.Drawing.SystemColors.Control
        Me.CheckLogo.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckLogo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckLogo.Location = New System.Drawing.Point(8, 16)
        Me.CheckLogo.Name = "CheckLogo"
        Me.CheckLogo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckLogo.Size = New System.Drawing.Size(216, 17)
        Me.CheckLogo.TabIndex = 41
        Me.CheckLogo.Text = "ロゴを出力する"
        Me.CheckLogo.UseVisualStyleBackColor = True
        '
        'cmdCLogo
        '
        Me.cmdCLogo.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCLogo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCLogo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCLogo.Location = New System.Drawing.Point(324, 40)
        Me.cmdCLogo.Name = "cmdCLogo"
        Me.cmdCLogo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCLogo.Size = New System.Drawing.Size(41, 19)
        Me.cmdCLogo.TabIndex = 42
        Me.cmdCLogo.Text = "..."
        Me.cmdCLogo.UseVisualStyleBackColor = True
        '
        'cmbCLogoAlign
        '
        Me.cmbCLogoAlign.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCLogoAlign.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbCLogoAlign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCLogoAlign.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbCLogoAlign.Items.AddRange(New Object() {"右", "中央", "左"})
        Me.cmbCLogoAlign.Location = New System.Drawing.Point(64, 72)
        Me.cmbCLogoAlign.Name = "cmbCLogoAlign"
        Me.cmbCLogoAlign.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbCLogoAlign.Size = New System.Drawing.Size(65, 20)
        Me.cmbCLogoAlign.TabIndex = 44
        '
        'cmdCClear
        '
        Me.cmdCClear.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCClear.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCClear.Location = New System.Drawing.Point(368, 40)
        Me.cmdCClear.Name = "cmdCClear"
        Me.cmdCClear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCClear.Size = New System.Drawing.Size(34, 19)
        Me.cmdCClear.TabIndex = 43
        Me.cmdCClear.Text = "C"
        Me.cmdCClear.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(320, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(41, 17)
        Me.Label11.TabIndex = 107
        Me.Label11.Text = "参照:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label8_2
        '
        Me._Label8_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label8_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label8_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label8_2.Location = New System.Drawing.Point(368, 24)
        Me._Label8_2.Name = "_Label8_2"
        Me._Label8_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label8_2.Size = New System.Drawing.Size(33, 17)
        Me._Label8_2.TabIndex = 106
        Me._Label8_2.Text = "クリア:"
        '
        '_Label7_1
        '
        Me._Label7_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label7_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label7_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label7_1.Location = New System.Drawing.Point(8, 72)
        Me._Label7_1.Name = "_Label7_1"
        Me._Label7_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label7_1.Size = New System.Drawing.Size(57, 17)
        Me._Label7_1.TabIndex = 104
        Me._Label7_1.Text = "行揃え:"
        '
        'lblCLogo
        '
        Me.lblCLogo.BackColor = System.Drawing.SystemColors.Window
        Me.lblCLogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCLogo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCLogo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCLogo.Location = New System.Drawing.Point(8, 40)
        Me.lblCLogo.Name = "lblCLogo"
        Me.lblCLogo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCLogo.Size = New System.Drawing.Size(308, 19)
        Me.lblCLogo.TabIndex = 102
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage5.Controls.Add(Me.FramePreview)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(629, 327)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "プレビュー"
        '
        'FramePreview
        '
        Me.FramePreview.BackColor = System.Drawing.SystemColors.Control
        Me.FramePreview.Controls.Add(Me.wbCPreView)
        Me.FramePreview.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FramePreview.Location = New System.Drawing.Point(3, 3)
        Me.FramePreview.Name = "FramePreview"
        Me.FramePreview.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FramePreview.Size = New System.Drawing.Size(393, 307)
        Me.FramePreview.TabIndex = 134
        Me.FramePreview.TabStop = False
        '
        'wbCPreView
        '
        Me.wbCPreView.Location = New System.Drawing.Point(8, 16)
        Me.wbCPreView.Name = "wbCPreView"
        Me.wbCPreView.Size = New System.Drawing.Size(377, 285)
        Me.wbCPreView.TabIndex = 134
        Me.wbCPreView.TabStop = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabelCounter, Me.StatusLabelDesignName})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 434)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(661, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 159
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'StatusLabelCounter
        '
        Me.StatusLabelCounter.AutoSize = False
        Me.StatusLabelCounter.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.StatusLabelCounter.Name = "StatusLabelCounter"
        Me.StatusLabelCounter.Size = New System.Drawing.Size(130, 17)
        Me.StatusLabelCounter.Text = "合計枚数 : 0"
        Me.StatusLabelCounter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusLabelDesignName
        '
        Me.StatusLabelDesignName.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.StatusLabelDesignName.Name = "StatusLabelDesignName"
        Me.StatusLabelDesignName.Size = New System.Drawing.Size(516, 17)
        Me.StatusLabelDesignName.Spring = True
        Me.StatusLabelDesignName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmNefuda
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(661, 456)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmdExplorer)
        Me.Controls.Add(Me.cmdQuit)
        Me.Controls.Add(Me.cmd作成)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(2, 41)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNefuda"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "貼付用値札作成ツール"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.FrameData.ResumeLayout(False)
        Me.Picture2.ResumeLayout(False)
        Me.Picture2.PerformLayout()
        CType(Me.NUDCCount_9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDCCount_8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDCCount_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDCCount_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDCCount_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDCCount_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDCCount_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDCCount_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDCCount_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDCCount_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.FramePage.ResumeLayout(False)
        Me.Picture8.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Picture10.ResumeLayout(False)
        Me.Frame6.ResumeLayout(False)
        Me.Picture17.ResumeLayout(False)
        CType(Me.NUDCardPaddingRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDCardPaddingLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDCardPaddingBottom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDCardPaddingTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Picture9.ResumeLayout(False)
        Me.Frame7.ResumeLayout(False)
        Me.Picture18.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.Picture16.ResumeLayout(False)
        CType(Me.NUDCardWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDCardHeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Picture1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.FrameDesign.ResumeLayout(False)
        Me.Picture3.ResumeLayout(False)
        Me.Picture3.PerformLayout()
        CType(Me.picCFontColor_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCFontColor_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameTax.ResumeLayout(False)
        Me.Picture6.ResumeLayout(False)
        Me.Picture6.PerformLayout()
        Me.FrameMark.ResumeLayout(False)
        Me.Picture7.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Picture4.ResumeLayout(False)
        CType(Me.picCFontColor_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCFontColor_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCFontColor_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.FrameCLogo.ResumeLayout(False)
        Me.Picture5.ResumeLayout(False)
        Me.Frameリサイズ.ResumeLayout(False)
        Me.Picture13.ResumeLayout(False)
        CType(Me.NUDLogoHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDLogoWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picClogo.ResumeLayout(False)
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.FramePreview.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
