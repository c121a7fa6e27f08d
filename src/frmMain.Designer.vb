Partial Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナーで生成されたコード"
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip
        Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusTax = New System.Windows.Forms.ToolStripStatusLabel
        Me._StatusBar1_Panel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.cmdDaicyo = New System.Windows.Forms.Button
        Me.cmdCyofu = New System.Windows.Forms.Button
        Me.ListView1 = New System.Windows.Forms.ListView
        Me._ListView1_ColumnHeader_1 = New System.Windows.Forms.ColumnHeader
        Me._ListView1_ColumnHeader_2 = New System.Windows.Forms.ColumnHeader
        Me._ListView1_ColumnHeader_3 = New System.Windows.Forms.ColumnHeader
        Me._ListView1_ColumnHeader_4 = New System.Windows.Forms.ColumnHeader
        Me._ListView1_ColumnHeader_5 = New System.Windows.Forms.ColumnHeader
        Me._ListView1_ColumnHeader_6 = New System.Windows.Forms.ColumnHeader
        Me.cmdTanafuda = New System.Windows.Forms.Button
        Me.cmdQuit = New System.Windows.Forms.Button
        Me.frameテキストボックス = New System.Windows.Forms.GroupBox
        Me._Label1_6 = New System.Windows.Forms.Label
        Me.cmdDown = New System.Windows.Forms.Button
        Me.cmdUp = New System.Windows.Forms.Button
        Me.FrameBarCode = New System.Windows.Forms.GroupBox
        Me.picBarCode = New System.Windows.Forms.Panel
        Me._Image1_0 = New System.Windows.Forms.PictureBox
        Me._Image1_1 = New System.Windows.Forms.PictureBox
        Me._Image1_2 = New System.Windows.Forms.PictureBox
        Me._Image1_3 = New System.Windows.Forms.PictureBox
        Me._Image1_4 = New System.Windows.Forms.PictureBox
        Me._Image1_5 = New System.Windows.Forms.PictureBox
        Me._Image1_6 = New System.Windows.Forms.PictureBox
        Me._Image1_7 = New System.Windows.Forms.PictureBox
        Me._Image1_8 = New System.Windows.Forms.PictureBox
        Me._Image1_9 = New System.Windows.Forms.PictureBox
        Me._Image1_10 = New System.Windows.Forms.PictureBox
        Me._Image1_11 = New System.Windows.Forms.PictureBox
        Me._Image1_12 = New System.Windows.Forms.PictureBox
        Me._Image1_13 = New System.Windows.Forms.PictureBox
        Me._Image1_14 = New System.Windows.Forms.PictureBox
        Me._OptionType_1 = New System.Windows.Forms.RadioButton
        Me._OptionType_0 = New System.Windows.Forms.RadioButton
        Me.txt備考 = New System.Windows.Forms.TextBox
        Me.cmdCalc = New System.Windows.Forms.Button
        Me.cmdPutGrid = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.cmd新規 = New System.Windows.Forms.Button
        Me.txt本体価格 = New System.Windows.Forms.TextBox
        Me.txt品番 = New System.Windows.Forms.TextBox
        Me.txt商品名 = New System.Windows.Forms.TextBox
        Me.txt価格 = New System.Windows.Forms.TextBox
        Me.txtBarCode = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblCD = New System.Windows.Forms.Label
        Me._Label1_4 = New System.Windows.Forms.Label
        Me.lbl消費税 = New System.Windows.Forms.Label
        Me._Label1_5 = New System.Windows.Forms.Label
        Me._Label1_0 = New System.Windows.Forms.Label
        Me._Label1_1 = New System.Windows.Forms.Label
        Me._Label1_2 = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNew = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSaveAs = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuReadExcel = New System.Windows.Forms.ToolStripMenuItem
        Me.line046 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEnd = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCalcData = New System.Windows.Forms.ToolStripMenuItem
        Me.line8e = New System.Windows.Forms.ToolStripSeparator
        Me.mnuNewData = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDelData = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPutData = New System.Windows.Forms.ToolStripMenuItem
        Me.line1e = New System.Windows.Forms.ToolStripSeparator
        Me.mnuUp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDown = New System.Windows.Forms.ToolStripMenuItem
        Me.line0e = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFind = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSettei = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGridFont = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBrowser = New System.Windows.Forms.ToolStripMenuItem
        Me.line34 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuTax = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAction = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTanafuda = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCyoufu = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDaicyo = New System.Windows.Forms.ToolStripMenuItem
        Me.line98 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuMakeCD = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShowHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuVersion = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuWebsite = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReadMe = New System.Windows.Forms.ToolStripMenuItem
        Me.line02 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuReg = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.すべてにチェックToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.すべてのチェックを解除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboBoxTax = New System.Windows.Forms.ComboBox
        Me.StatusBar1.SuspendLayout()
        Me.frameテキストボックス.SuspendLayout()
        Me.FrameBarCode.SuspendLayout()
        Me.picBarCode.SuspendLayout()
        CType(Me._Image1_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Image1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Image1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Image1_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Image1_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Image1_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Image1_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Image1_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Image1_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Image1_9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Image1_10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Image1_11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Image1_12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Image1_13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Image1_14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusBar1
        '
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar1_Panel1, Me.ToolStripStatusTax, Me._StatusBar1_Panel2})
        Me.StatusBar1.Location = New System.Drawing.Point(0, 411)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(639, 22)
        Me.StatusBar1.TabIndex = 34
        '
        '_StatusBar1_Panel1
        '
        Me._StatusBar1_Panel1.AutoSize = False
        Me._StatusBar1_Panel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._StatusBar1_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._StatusBar1_Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me._StatusBar1_Panel1.Name = "_StatusBar1_Panel1"
        Me._StatusBar1_Panel1.Size = New System.Drawing.Size(134, 22)
        Me._StatusBar1_Panel1.Text = "出力件数: (なし)"
        Me._StatusBar1_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusTax
        '
        Me.ToolStripStatusTax.AutoSize = False
        Me.ToolStripStatusTax.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.ToolStripStatusTax.Name = "ToolStripStatusTax"
        Me.ToolStripStatusTax.Size = New System.Drawing.Size(100, 17)
        Me.ToolStripStatusTax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_StatusBar1_Panel2
        '
        Me._StatusBar1_Panel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._StatusBar1_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._StatusBar1_Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me._StatusBar1_Panel2.Name = "_StatusBar1_Panel2"
        Me._StatusBar1_Panel2.Size = New System.Drawing.Size(359, 22)
        Me._StatusBar1_Panel2.Spring = True
        Me._StatusBar1_Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdDaicyo
        '
        Me.cmdDaicyo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDaicyo.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDaicyo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDaicyo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDaicyo.Location = New System.Drawing.Point(467, 312)
        Me.cmdDaicyo.Name = "cmdDaicyo"
        Me.cmdDaicyo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDaicyo.Size = New System.Drawing.Size(160, 28)
        Me.cmdDaicyo.TabIndex = 17
        Me.cmdDaicyo.Text = "商品台帳作成(&D)..."
        Me.cmdDaicyo.UseVisualStyleBackColor = True
        '
        'cmdCyofu
        '
        Me.cmdCyofu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCyofu.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCyofu.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCyofu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCyofu.Location = New System.Drawing.Point(467, 280)
        Me.cmdCyofu.Name = "cmdCyofu"
        Me.cmdCyofu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCyofu.Size = New System.Drawing.Size(160, 28)
        Me.cmdCyofu.TabIndex = 16
        Me.cmdCyofu.Text = "貼付用値札作成(&L)..."
        Me.cmdCyofu.UseVisualStyleBackColor = True
        '
        'ListView1
        '
        Me.ListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView1.BackColor = System.Drawing.SystemColors.Window
        Me.ListView1.CheckBoxes = True
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me._ListView1_ColumnHeader_1, Me._ListView1_ColumnHeader_2, Me._ListView1_ColumnHeader_3, Me._ListView1_ColumnHeader_4, Me._ListView1_ColumnHeader_5, Me._ListView1_ColumnHeader_6})
        Me.ListView1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(8, 29)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(619, 167)
        Me.ListView1.TabIndex = 13
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        '_ListView1_ColumnHeader_1
        '
        Me._ListView1_ColumnHeader_1.Text = "No."
        Me._ListView1_ColumnHeader_1.Width = 59
        '
        '_ListView1_ColumnHeader_2
        '
        Me._ListView1_ColumnHeader_2.Text = "品番等"
        Me._ListView1_ColumnHeader_2.Width = 170
        '
        '_ListView1_ColumnHeader_3
        '
        Me._ListView1_ColumnHeader_3.Text = "商品名"
        Me._ListView1_ColumnHeader_3.Width = 170
        '
        '_ListView1_ColumnHeader_4
        '
        Me._ListView1_ColumnHeader_4.Text = "本体価格"
        Me._ListView1_ColumnHeader_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._ListView1_ColumnHeader_4.Width = 59
        '
        '_ListView1_ColumnHeader_5
        '
        Me._ListView1_ColumnHeader_5.Text = "備考"
        Me._ListView1_ColumnHeader_5.Width = 170
        '
        '_ListView1_ColumnHeader_6
        '
        Me._ListView1_ColumnHeader_6.Text = "JANコード"
        Me._ListView1_ColumnHeader_6.Width = 170
        '
        'cmdTanafuda
        '
        Me.cmdTanafuda.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdTanafuda.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTanafuda.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdTanafuda.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTanafuda.Location = New System.Drawing.Point(467, 249)
        Me.cmdTanafuda.Name = "cmdTanafuda"
        Me.cmdTanafuda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdTanafuda.Size = New System.Drawing.Size(160, 28)
        Me.cmdTanafuda.TabIndex = 15
        Me.cmdTanafuda.Text = "棚札作成(&T)..."
        Me.cmdTanafuda.UseVisualStyleBackColor = True
        '
        'cmdQuit
        '
        Me.cmdQuit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdQuit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdQuit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdQuit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdQuit.Location = New System.Drawing.Point(467, 369)
        Me.cmdQuit.Name = "cmdQuit"
        Me.cmdQuit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdQuit.Size = New System.Drawing.Size(160, 28)
        Me.cmdQuit.TabIndex = 18
        Me.cmdQuit.Text = "終 了 (&Q)"
        Me.cmdQuit.UseVisualStyleBackColor = True
        '
        'frameテキストボックス
        '
        Me.frameテキストボックス.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.frameテキストボックス.BackColor = System.Drawing.SystemColors.Control
        Me.frameテキストボックス.Controls.Add(Me._Label1_6)
        Me.frameテキストボックス.Controls.Add(Me.cmdDown)
        Me.frameテキストボックス.Controls.Add(Me.cmdUp)
        Me.frameテキストボックス.Controls.Add(Me.FrameBarCode)
        Me.frameテキストボックス.Controls.Add(Me._OptionType_1)
        Me.frameテキストボックス.Controls.Add(Me._OptionType_0)
        Me.frameテキストボックス.Controls.Add(Me.txt備考)
        Me.frameテキストボックス.Controls.Add(Me.cmdCalc)
        Me.frameテキストボックス.Controls.Add(Me.cmdPutGrid)
        Me.frameテキストボックス.Controls.Add(Me.cmdDelete)
        Me.frameテキストボックス.Controls.Add(Me.cmd新規)
        Me.frameテキストボックス.Controls.Add(Me.txt本体価格)
        Me.frameテキストボックス.Controls.Add(Me.txt品番)
        Me.frameテキストボックス.Controls.Add(Me.txt商品名)
        Me.frameテキストボックス.Controls.Add(Me.txt価格)
        Me.frameテキストボックス.Controls.Add(Me.txtBarCode)
        Me.frameテキストボックス.Controls.Add(Me.Label4)
        Me.frameテキストボックス.Controls.Add(Me.Label2)
        Me.frameテキストボックス.Controls.Add(Me.lblCD)
        Me.frameテキストボックス.Controls.Add(Me._Label1_4)
        Me.frameテキストボックス.Controls.Add(Me.lbl消費税)
        Me.frameテキストボックス.Controls.Add(Me._Label1_5)
        Me.frameテキストボックス.Controls.Add(Me._Label1_0)
        Me.frameテキストボックス.Controls.Add(Me._Label1_1)
        Me.frameテキストボックス.Controls.Add(Me._Label1_2)
        Me.frameテキストボックス.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frameテキストボックス.Location = New System.Drawing.Point(8, 202)
        Me.frameテキストボックス.Name = "frameテキストボックス"
        Me.frameテキストボックス.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frameテキストボックス.Size = New System.Drawing.Size(448, 197)
        Me.frameテキストボックス.TabIndex = 19
        Me.frameテキストボックス.TabStop = False
        '
        '_Label1_6
        '
        Me._Label1_6.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_6.Location = New System.Drawing.Point(274, 98)
        Me._Label1_6.Name = "_Label1_6"
        Me._Label1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_6.Size = New System.Drawing.Size(14, 17)
        Me._Label1_6.TabIndex = 57
        Me._Label1_6.Text = ")"
        '
        'cmdDown
        '
        Me.cmdDown.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDown.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDown.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDown.Location = New System.Drawing.Point(410, 48)
        Me.cmdDown.Name = "cmdDown"
        Me.cmdDown.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDown.Size = New System.Drawing.Size(25, 26)
        Me.cmdDown.TabIndex = 46
        Me.cmdDown.Text = "↓"
        Me.cmdDown.UseVisualStyleBackColor = True
        '
        'cmdUp
        '
        Me.cmdUp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUp.Location = New System.Drawing.Point(410, 20)
        Me.cmdUp.Name = "cmdUp"
        Me.cmdUp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUp.Size = New System.Drawing.Size(25, 26)
        Me.cmdUp.TabIndex = 45
        Me.cmdUp.Text = "↑"
        Me.cmdUp.UseVisualStyleBackColor = True
        '
        'FrameBarCode
        '
        Me.FrameBarCode.BackColor = System.Drawing.SystemColors.Control
        Me.FrameBarCode.Controls.Add(Me.picBarCode)
        Me.FrameBarCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameBarCode.Location = New System.Drawing.Point(298, 110)
        Me.FrameBarCode.Name = "FrameBarCode"
        Me.FrameBarCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameBarCode.Size = New System.Drawing.Size(140, 80)
        Me.FrameBarCode.TabIndex = 56
        Me.FrameBarCode.TabStop = False
        Me.FrameBarCode.Text = "JANコード プレビュー"
        '
        'picBarCode
        '
        Me.picBarCode.BackColor = System.Drawing.SystemColors.Window
        Me.picBarCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picBarCode.Controls.Add(Me._Image1_0)
        Me.picBarCode.Controls.Add(Me._Image1_1)
        Me.picBarCode.Controls.Add(Me._Image1_2)
        Me.picBarCode.Controls.Add(Me._Image1_3)
        Me.picBarCode.Controls.Add(Me._Image1_4)
        Me.picBarCode.Controls.Add(Me._Image1_5)
        Me.picBarCode.Controls.Add(Me._Image1_6)
        Me.picBarCode.Controls.Add(Me._Image1_7)
        Me.picBarCode.Controls.Add(Me._Image1_8)
        Me.picBarCode.Controls.Add(Me._Image1_9)
        Me.picBarCode.Controls.Add(Me._Image1_10)
        Me.picBarCode.Controls.Add(Me._Image1_11)
        Me.picBarCode.Controls.Add(Me._Image1_12)
        Me.picBarCode.Controls.Add(Me._Image1_13)
        Me.picBarCode.Controls.Add(Me._Image1_14)
        Me.picBarCode.Cursor = System.Windows.Forms.Cursors.Default
        Me.picBarCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picBarCode.Location = New System.Drawing.Point(8, 16)
        Me.picBarCode.Name = "picBarCode"
        Me.picBarCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picBarCode.Size = New System.Drawing.Size(121, 57)
        Me.picBarCode.TabIndex = 33
        '
        '_Image1_0
        '
        Me._Image1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Image1_0.Location = New System.Drawing.Point(0, 2)
        Me._Image1_0.Name = "_Image1_0"
        Me._Image1_0.Size = New System.Drawing.Size(17, 17)
        Me._Image1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me._Image1_0.TabIndex = 0
        Me._Image1_0.TabStop = False
        '
        '_Image1_1
        '
        Me._Image1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Image1_1.Location = New System.Drawing.Point(16, 2)
        Me._Image1_1.Name = "_Image1_1"
        Me._Image1_1.Size = New System.Drawing.Size(17, 17)
        Me._Image1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me._Image1_1.TabIndex = 1
        Me._Image1_1.TabStop = False
        '
        '_Image1_2
        '
        Me._Image1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Image1_2.Location = New System.Drawing.Point(32, 2)
        Me._Image1_2.Name = "_Image1_2"
        Me._Image1_2.Size = New System.Drawing.Size(17, 17)
        Me._Image1_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me._Image1_2.TabIndex = 2
        Me._Image1_2.TabStop = False
        '
        '_Image1_3
        '
        Me._Image1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Image1_3.Location = New System.Drawing.Point(48, 2)
        Me._Image1_3.Name = "_Image1_3"
        Me._Image1_3.Size = New System.Drawing.Size(17, 17)
        Me._Image1_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me._Image1_3.TabIndex = 3
        Me._Image1_3.TabStop = False
        '
        '_Image1_4
        '
        Me._Image1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Image1_4.Location = New System.Drawing.Point(64, 2)
        Me._Image1_4.Name = "_Image1_4"
        Me._Image1_4.Size = New System.Drawing.Size(17, 17)
        Me._Image1_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me._Image1_4.TabIndex = 4
        Me._Image1_4.TabStop = False
        '
        '_Image1_5
        '
        Me._Image1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Image1_5.Location = New System.Drawing.Point(80, 2)
        Me._Image1_5.Name = "_Image1_5"
        Me._Image1_5.Size = New System.Drawing.Size(17, 17)
        Me._Image1_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me._Image1_5.TabIndex = 5
        Me._Image1_5.TabStop = False
        '
        '_Image1_6
        '
        Me._Image1_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Image1_6.Location = New System.Drawing.Point(96, 2)
        Me._Image1_6.Name = "_Image1_6"
        Me._Image1_6.Size = New System.Drawing.Size(17, 17)
        Me._Image1_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me._Image1_6.TabIndex = 6
        Me._Image1_6.TabStop = False
        '
        '_Image1_7
        '
        Me._Image1_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Image1_7.Location = New System.Drawing.Point(112, 2)
        Me._Image1_7.Name = "_Image1_7"
        Me._Image1_7.Size = New System.Drawing.Size(17, 17)
        Me._Image1_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me._Image1_7.TabIndex = 7
        Me._Image1_7.TabStop = False
        '
        '_Image1_8
        '
        Me._Image1_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Image1_8.Location = New System.Drawing.Point(128, 2)
        Me._Image1_8.Name = "_Image1_8"
        Me._Image1_8.Size = New System.Drawing.Size(17, 17)
        Me._Image1_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me._Image1_8.TabIndex = 8
        Me._Image1_8.TabStop = False
        '
        '_Image1_9
        '
        Me._Image1_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._Image1_9.Location = New System.Drawing.Point(144, 2)
        Me._Image1_9.Name = "_Image1_9"
        Me._Image1_9.Size = New System.Drawing.Size(17, 17)
        Me._Image1_9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me._Image1_9.TabIndex = 9
        Me._Image1_9.TabStop = False
        '
        '_Image1_10
        '
        Me._Image1_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Image1_10.Location = New System.Drawing.Point(160, 2)
        Me._Image1_10.Name = "_Image1_10"
        Me._Image1_10.Size = New System.Drawing.Size(17, 17)
        Me._Image1_10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me._Image1_10.TabIndex = 10
        Me._Image1_10.TabStop = False
        '
        '_Image1_11
        '
        Me._Image1_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._Image1_11.Location = New System.Drawing.Point(176, 2)
        Me._Image1_11.Name = "_Image1_11"
        Me._Image1_11.Size = New System.Drawing.Size(17, 17)
        Me._Image1_11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me._Image1_11.TabIndex = 11
        Me._Image1_11.TabStop = False
        '
        '_Image1_12
        '
        Me._Image1_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._Image1_12.Location = New System.Drawing.Point(192, 2)
        Me._Image1_12.Name = "_Image1_12"
        Me._Image1_12.Size = New System.Drawing.Size(17, 17)
        Me._Image1_12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me._Image1_12.TabIndex = 12
        Me._Image1_12.TabStop = False
        '
        '_Image1_13
        '
        Me._Image1_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._Image1_13.Location = New System.Drawing.Point(208, 2)
        Me._Image1_13.Name = "_Image1_13"
        Me._Image1_13.Size = New System.Drawing.Size(17, 17)
        Me._Image1_13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me._Image1_13.TabIndex = 13
        Me._Image1_13.TabStop = False
        '
        '_Image1_14
        '
        Me._Image1_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._Image1_14.Location = New System.Drawing.Point(224, 2)
        Me._Image1_14.Name = "_Image1_14"
        Me._Image1_14.Size = New System.Drawing.Size(17, 17)
        Me._Image1_14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me._Image1_14.TabIndex = 14
        Me._Image1_14.TabStop = False
        '
        '_OptionType_1
        '
        Me._OptionType_1.BackColor = System.Drawing.SystemColors.Control
        Me._OptionType_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptionType_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptionType_1.Location = New System.Drawing.Point(166, 172)
        Me._OptionType_1.Name = "_OptionType_1"
        Me._OptionType_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptionType_1.Size = New System.Drawing.Size(81, 17)
        Me._OptionType_1.TabIndex = 41
        Me._OptionType_1.Text = "短縮(8桁)"
        Me._OptionType_1.UseVisualStyleBackColor = False
        '
        '_OptionType_0
        '
        Me._OptionType_0.BackColor = System.Drawing.SystemColors.Control
        Me._OptionType_0.Checked = True
        Me._OptionType_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptionType_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptionType_0.Location = New System.Drawing.Point(70, 172)
        Me._OptionType_0.Name = "_OptionType_0"
        Me._OptionType_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptionType_0.Size = New System.Drawing.Size(87, 17)
        Me._OptionType_0.TabIndex = 40
        Me._OptionType_0.TabStop = True
        Me._OptionType_0.Text = "標準(13桁)"
        Me._OptionType_0.UseVisualStyleBackColor = False
        '
        'txt備考
        '
        Me.txt備考.AcceptsReturn = True
        Me.txt備考.BackColor = System.Drawing.Color.White
        Me.txt備考.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt備考.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt備考.Location = New System.Drawing.Point(70, 121)
        Me.txt備考.MaxLength = 200
        Me.txt備考.Name = "txt備考"
        Me.txt備考.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt備考.Size = New System.Drawing.Size(218, 19)
        Me.txt備考.TabIndex = 38
        '
        'cmdCalc
        '
        Me.cmdCalc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCalc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCalc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCalc.Location = New System.Drawing.Point(162, 70)
        Me.cmdCalc.Name = "cmdCalc"
        Me.cmdCalc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCalc.Size = New System.Drawing.Size(127, 22)
        Me.cmdCalc.TabIndex = 37
        Me.cmdCalc.Text = "税　計 算 (&C)"
        Me.cmdCalc.UseVisualStyleBackColor = True
        '
        'cmdPutGrid
        '
        Me.cmdPutGrid.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPutGrid.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPutGrid.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPutGrid.Location = New System.Drawing.Point(306, 76)
        Me.cmdPutGrid.Name = "cmdPutGrid"
        Me.cmdPutGrid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPutGrid.Size = New System.Drawing.Size(99, 26)
        Me.cmdPutGrid.TabIndex = 44
        Me.cmdPutGrid.Text = "登 録 (&W)"
        Me.cmdPutGrid.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDelete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDelete.Location = New System.Drawing.Point(306, 48)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDelete.Size = New System.Drawing.Size(99, 26)
        Me.cmdDelete.TabIndex = 43
        Me.cmdDelete.Text = "削 除 (&R)"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cmd新規
        '
        Me.cmd新規.BackColor = System.Drawing.SystemColors.Control
        Me.cmd新規.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd新規.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd新規.Location = New System.Drawing.Point(306, 20)
        Me.cmd新規.Name = "cmd新規"
        Me.cmd新規.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd新規.Size = New System.Drawing.Size(99, 26)
        Me.cmd新規.TabIndex = 42
        Me.cmd新規.Text = "新 規 (&N)"
        Me.cmd新規.UseVisualStyleBackColor = True
        '
        'txt本体価格
        '
        Me.txt本体価格.AcceptsReturn = True
        Me.txt本体価格.BackColor = System.Drawing.Color.White
        Me.txt本体価格.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt本体価格.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt本体価格.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt本体価格.Location = New System.Drawing.Point(70, 96)
        Me.txt本体価格.MaxLength = 7
        Me.txt本体価格.Name = "txt本体価格"
        Me.txt本体価格.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt本体価格.Size = New System.Drawing.Size(80, 19)
        Me.txt本体価格.TabIndex = 36
        Me.txt本体価格.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt品番
        '
        Me.txt品番.AcceptsReturn = True
        Me.txt品番.BackColor = System.Drawing.Color.White
        Me.txt品番.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt品番.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt品番.Location = New System.Drawing.Point(70, 22)
        Me.txt品番.MaxLength = 100
        Me.txt品番.Name = "txt品番"
        Me.txt品番.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt品番.Size = New System.Drawing.Size(169, 19)
        Me.txt品番.TabIndex = 33
        '
        'txt商品名
        '
        Me.txt商品名.AcceptsReturn = True
        Me.txt商品名.BackColor = System.Drawing.Color.White
        Me.txt商品名.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt商品名.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt商品名.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt商品名.Location = New System.Drawing.Point(70, 47)
        Me.txt商品名.MaxLength = 200
        Me.txt商品名.Name = "txt商品名"
        Me.txt商品名.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt商品名.Size = New System.Drawing.Size(218, 19)
        Me.txt商品名.TabIndex = 34
        '
        'txt価格
        '
        Me.txt価格.AcceptsReturn = True
        Me.txt価格.BackColor = System.Drawing.Color.White
        Me.txt価格.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt価格.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt価格.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt価格.Location = New System.Drawing.Point(70, 72)
        Me.txt価格.MaxLength = 7
        Me.txt価格.Name = "txt価格"
        Me.txt価格.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt価格.Size = New System.Drawing.Size(80, 19)
        Me.txt価格.TabIndex = 35
        Me.txt価格.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBarCode
        '
        Me.txtBarCode.AcceptsReturn = True
        Me.txtBarCode.BackColor = System.Drawing.Color.White
        Me.txtBarCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBarCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBarCode.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBarCode.Location = New System.Drawing.Point(70, 146)
        Me.txtBarCode.MaxLength = 12
        Me.txtBarCode.Name = "txtBarCode"
        Me.txtBarCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBarCode.Size = New System.Drawing.Size(113, 19)
        Me.txtBarCode.TabIndex = 39
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(10, 148)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(60, 17)
        Me.Label4.TabIndex = 55
        Me.Label4.Text = "JANコード:"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(10, 124)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(60, 17)
        Me.Label2.TabIndex = 54
        Me.Label2.Text = "備考:"
        '
        'lblCD
        '
        Me.lblCD.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCD.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCD.Location = New System.Drawing.Point(186, 146)
        Me.lblCD.Name = "lblCD"
        Me.lblCD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCD.Size = New System.Drawing.Size(17, 19)
        Me.lblCD.TabIndex = 53
        Me.lblCD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_Label1_4
        '
        Me._Label1_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_4.Location = New System.Drawing.Point(158, 99)
        Me._Label1_4.Name = "_Label1_4"
        Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_4.Size = New System.Drawing.Size(46, 17)
        Me._Label1_4.TabIndex = 52
        Me._Label1_4.Text = "消費税:"
        '
        'lbl消費税
        '
        Me.lbl消費税.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl消費税.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl消費税.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl消費税.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl消費税.Location = New System.Drawing.Point(206, 96)
        Me.lbl消費税.Name = "lbl消費税"
        Me.lbl消費税.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl消費税.Size = New System.Drawing.Size(65, 19)
        Me.lbl消費税.TabIndex = 51
        Me.lbl消費税.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_Label1_5
        '
        Me._Label1_5.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_5.Location = New System.Drawing.Point(10, 99)
        Me._Label1_5.Name = "_Label1_5"
        Me._Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_5.Size = New System.Drawing.Size(60, 17)
        Me._Label1_5.TabIndex = 50
        Me._Label1_5.Text = "(本体価格:"
        '
        '_Label1_0
        '
        Me._Label1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_0.Location = New System.Drawing.Point(10, 25)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(60, 17)
        Me._Label1_0.TabIndex = 49
        Me._Label1_0.Text = "品番等:"
        '
        '_Label1_1
        '
        Me._Label1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_1.Location = New System.Drawing.Point(10, 50)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(60, 17)
        Me._Label1_1.TabIndex = 48
        Me._Label1_1.Text = "商品名:"
        '
        '_Label1_2
        '
        Me._Label1_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_2.Location = New System.Drawing.Point(10, 74)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(60, 17)
        Me._Label1_2.TabIndex = 47
        Me._Label1_2.Text = "税込価格:"
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuEdit, Me.mnuSettei, Me.mnuAction, Me.mnuHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(639, 24)
        Me.MainMenu1.TabIndex = 35
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNew, Me.mnuOpen, Me.mnuSave, Me.mnuSaveAs, Me.ToolStripSeparator1, Me.mnuReadExcel, Me.line046, Me.mnuEnd})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(67, 20)
        Me.mnuFile.Text = "ファイル(&F)"
        '
        'mnuNew
        '
        Me.mnuNew.Image = CType(resources.GetObject("mnuNew.Image"), System.Drawing.Image)
        Me.mnuNew.Name = "mnuNew"
        Me.mnuNew.Size = New System.Drawing.Size(212, 22)
        Me.mnuNew.Text = "新規作成(&N)"
        '
        'mnuOpen
        '
        Me.mnuOpen.Image = CType(resources.GetObject("mnuOpen.Image"), System.Drawing.Image)
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.Size = New System.Drawing.Size(212, 22)
        Me.mnuOpen.Text = "開く(&O)..."
        '
        'mnuSave
        '
        Me.mnuSave.Image = CType(resources.GetObject("mnuSave.Image"), System.Drawing.Image)
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.Size = New System.Drawing.Size(212, 22)
        Me.mnuSave.Text = "上書き保存(&S)"
        '
        'mnuSaveAs
        '
        Me.mnuSaveAs.Image = CType(resources.GetObject("mnuSaveAs.Image"), System.Drawing.Image)
        Me.mnuSaveAs.Name = "mnuSaveAs"
        Me.mnuSaveAs.Size = New System.Drawing.Size(212, 22)
        Me.mnuSaveAs.Text = "名前を付けて保存(&A)..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(209, 6)
        '
        'mnuReadExcel
        '
        Me.mnuReadExcel.Name = "mnuReadExcel"
        Me.mnuReadExcel.Size = New System.Drawing.Size(212, 22)
        Me.mnuReadExcel.Text = "Excelファイルのインポート(&E)..."
        '
        'line046
        '
        Me.line046.Name = "line046"
        Me.line046.Size = New System.Drawing.Size(209, 6)
        '
        'mnuEnd
        '
        Me.mnuEnd.Image = CType(resources.GetObject("mnuEnd.Image"), System.Drawing.Image)
        Me.mnuEnd.Name = "mnuEnd"
        Me.mnuEnd.Size = New System.Drawing.Size(212, 22)
        Me.mnuEnd.Text = "終了(&X)"
        '
        'mnuEdit
        '
        Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCalcData, Me.line8e, Me.mnuNewData, Me.mnuDelData, Me.mnuPutData, Me.line1e, Me.mnuUp, Me.mnuDown, Me.line0e, Me.mnuFind})
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(57, 20)
        Me.mnuEdit.Text = "編集(&E)"
        '
        'mnuCalcData
        '
        Me.mnuCalcData.Name = "mnuCalcData"
        Me.mnuCalcData.Size = New System.Drawing.Size(159, 22)
        Me.mnuCalcData.Text = "消費税計算(&C)"
        '
        'line8e
        '
        Me.line8e.Name = "line8e"
        Me.line8e.Size = New System.Drawing.Size(156, 6)
        '
        'mnuNewData
        '
        Me.mnuNewData.Name = "mnuNewData"
        Me.mnuNewData.Size = New System.Drawing.Size(159, 22)
        Me.mnuNewData.Text = "新規商品(&N)"
        '
        'mnuDelData
        '
        Me.mnuDelData.Name = "mnuDelData"
        Me.mnuDelData.Size = New System.Drawing.Size(159, 22)
        Me.mnuDelData.Text = "商品削除(&D)"
        '
        'mnuPutData
        '
        Me.mnuPutData.Name = "mnuPutData"
        Me.mnuPutData.Size = New System.Drawing.Size(159, 22)
        Me.mnuPutData.Text = "商品登録(&W)"
        '
        'line1e
        '
        Me.line1e.Name = "line1e"
        Me.line1e.Size = New System.Drawing.Size(156, 6)
        '
        'mnuUp
        '
        Me.mnuUp.Image = CType(resources.GetObject("mnuUp.Image"), System.Drawing.Image)
        Me.mnuUp.Name = "mnuUp"
        Me.mnuUp.Size = New System.Drawing.Size(159, 22)
        Me.mnuUp.Text = "１つ上へ移動"
        '
        'mnuDown
        '
        Me.mnuDown.Image = CType(resources.GetObject("mnuDown.Image"), System.Drawing.Image)
        Me.mnuDown.Name = "mnuDown"
        Me.mnuDown.Size = New System.Drawing.Size(159, 22)
        Me.mnuDown.Text = "１つ下へ移動"
        '
        'line0e
        '
        Me.line0e.Name = "line0e"
        Me.line0e.Size = New System.Drawing.Size(156, 6)
        '
        'mnuFind
        '
        Me.mnuFind.Image = CType(resources.GetObject("mnuFind.Image"), System.Drawing.Image)
        Me.mnuFind.Name = "mnuFind"
        Me.mnuFind.Size = New System.Drawing.Size(159, 22)
        Me.mnuFind.Text = "データ内検索(&F)..."
        '
        'mnuSettei
        '
        Me.mnuSettei.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGridFont, Me.mnuBrowser, Me.line34, Me.mnuTax})
        Me.mnuSettei.Name = "mnuSettei"
        Me.mnuSettei.Size = New System.Drawing.Size(57, 20)
        Me.mnuSettei.Text = "設定(&S)"
        '
        'mnuGridFont
        '
        Me.mnuGridFont.Name = "mnuGridFont"
        Me.mnuGridFont.Size = New System.Drawing.Size(206, 22)
        Me.mnuGridFont.Text = "データリストの表示設定(&L)..."
        '
        'mnuBrowser
        '
        Me.mnuBrowser.Name = "mnuBrowser"
        Me.mnuBrowser.Size = New System.Drawing.Size(206, 22)
        Me.mnuBrowser.Text = "ブラウザの選択(&B)..."
        '
        'line34
        '
        Me.line34.Name = "line34"
        Me.line34.Size = New System.Drawing.Size(203, 6)
        '
        'mnuTax
        '
        Me.mnuTax.Name = "mnuTax"
        Me.mnuTax.Size = New System.Drawing.Size(206, 22)
        Me.mnuTax.Text = "消費税の価格基準(&T)..."
        '
        'mnuAction
        '
        Me.mnuAction.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTanafuda, Me.mnuCyoufu, Me.mnuDaicyo, Me.line98, Me.mnuMakeCD})
        Me.mnuAction.Name = "mnuAction"
        Me.mnuAction.Size = New System.Drawing.Size(59, 20)
        Me.mnuAction.Text = "実行(&A)"
        '
        'mnuTanafuda
        '
        Me.mnuTanafuda.Image = CType(resources.GetObject("mnuTanafuda.Image"), System.Drawing.Image)
        Me.mnuTanafuda.Name = "mnuTanafuda"
        Me.mnuTanafuda.Size = New System.Drawing.Size(212, 22)
        Me.mnuTanafuda.Text = "棚札作成(&T)..."
        '
        'mnuCyoufu
        '
        Me.mnuCyoufu.Image = CType(resources.GetObject("mnuCyoufu.Image"), System.Drawing.Image)
        Me.mnuCyoufu.Name = "mnuCyoufu"
        Me.mnuCyoufu.Size = New System.Drawing.Size(212, 22)
        Me.mnuCyoufu.Text = "貼付用値札作成(&L)..."
        '
        'mnuDaicyo
        '
        Me.mnuDaicyo.Image = CType(resources.GetObject("mnuDaicyo.Image"), System.Drawing.Image)
        Me.mnuDaicyo.Name = "mnuDaicyo"
        Me.mnuDaicyo.Size = New System.Drawing.Size(212, 22)
        Me.mnuDaicyo.Text = "商品台帳作成ツール(&D)..."
        '
        'line98
        '
        Me.line98.Name = "line98"
        Me.line98.Size = New System.Drawing.Size(209, 6)
        '
        'mnuMakeCD
        '
        Me.mnuMakeCD.Name = "mnuMakeCD"
        Me.mnuMakeCD.Size = New System.Drawing.Size(212, 22)
        Me.mnuMakeCD.Text = "チェックディジット一括挿入(&C)"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShowHelp, Me.mnuVersion, Me.mnuWebsite, Me.mnuReadMe, Me.line02, Me.mnuReg})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(65, 20)
        Me.mnuHelp.Text = "ヘルプ(&H)"
        '
        'mnuShowHelp
        '
        Me.mnuShowHelp.Image = CType(resources.GetObject("mnuShowHelp.Image"), System.Drawing.Image)
        Me.mnuShowHelp.Name = "mnuShowHelp"
        Me.mnuShowHelp.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuShowHelp.Size = New System.Drawing.Size(167, 22)
        Me.mnuShowHelp.Text = "ヘルプ(&H)..."
        '
        'mnuVersion
        '
        Me.mnuVersion.Name = "mnuVersion"
        Me.mnuVersion.Size = New System.Drawing.Size(167, 22)
        Me.mnuVersion.Text = "バージョン情報(&A)..."
        '
        'mnuWebsite
        '
        Me.mnuWebsite.Image = CType(resources.GetObject("mnuWebsite.Image"), System.Drawing.Image)
        Me.mnuWebsite.Name = "mnuWebsite"
        Me.mnuWebsite.Size = New System.Drawing.Size(167, 22)
        Me.mnuWebsite.Text = "WebSite(&W)"
        '
        'mnuReadMe
        '
        Me.mnuReadMe.Name = "mnuReadMe"
        Me.mnuReadMe.Size = New System.Drawing.Size(167, 22)
        Me.mnuReadMe.Text = "ReadMeを開く(&M)"
        '
        'line02
        '
        Me.line02.Name = "line02"
        Me.line02.Size = New System.Drawing.Size(164, 6)
        '
        'mnuReg
        '
        Me.mnuReg.Name = "mnuReg"
        Me.mnuReg.Size = New System.Drawing.Size(167, 22)
        Me.mnuReg.Text = "登録(&R)..."
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.すべてにチェックToolStripMenuItem, Me.すべてのチェックを解除ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(180, 48)
        '
        'すべてにチェックToolStripMenuItem
        '
        Me.すべてにチェックToolStripMenuItem.Image = CType(resources.GetObject("すべてにチェックToolStripMenuItem.Image"), System.Drawing.Image)
        Me.すべてにチェックToolStripMenuItem.Name = "すべてにチェックToolStripMenuItem"
        Me.すべてにチェックToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.すべてにチェックToolStripMenuItem.Text = "すべてにチェック"
        '
        'すべてのチェックを解除ToolStripMenuItem
        '
        Me.すべてのチェックを解除ToolStripMenuItem.Image = CType(resources.GetObject("すべてのチェックを解除ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.すべてのチェックを解除ToolStripMenuItem.Name = "すべてのチェックを解除ToolStripMenuItem"
        Me.すべてのチェックを解除ToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.すべてのチェックを解除ToolStripMenuItem.Text = "すべてのチェックを解除"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.ComboBoxTax)
        Me.GroupBox1.Location = New System.Drawing.Point(467, 204)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(160, 40)
        Me.GroupBox1.TabIndex = 38
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 12)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "消費税率:"
        '
        'ComboBoxTax
        '
        Me.ComboBoxTax.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxTax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTax.FormattingEnabled = True
        Me.ComboBoxTax.Items.AddRange(New Object() {"8%", "10%"})
        Me.ComboBoxTax.Location = New System.Drawing.Point(81, 14)
        Me.ComboBoxTax.Name = "ComboBoxTax"
        Me.ComboBoxTax.Size = New System.Drawing.Size(73, 20)
        Me.ComboBoxTax.TabIndex = 14
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(639, 433)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.cmdDaicyo)
        Me.Controls.Add(Me.cmdCyofu)
        Me.Controls.Add(Me.frameテキストボックス)
        Me.Controls.Add(Me.cmdTanafuda)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.cmdQuit)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(9, 26)
        Me.MinimumSize = New System.Drawing.Size(655, 465)
        Me.Name = "frmMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "はいぱー値札作成 EX"
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        Me.frameテキストボックス.ResumeLayout(False)
        Me.frameテキストボックス.PerformLayout()
        Me.FrameBarCode.ResumeLayout(False)
        Me.picBarCode.ResumeLayout(False)
        Me.picBarCode.PerformLayout()
        CType(Me._Image1_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._Image1_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._Image1_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._Image1_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._Image1_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._Image1_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._Image1_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._Image1_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._Image1_8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._Image1_9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._Image1_10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._Image1_11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._Image1_12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._Image1_13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._Image1_14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
