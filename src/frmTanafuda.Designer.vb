<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmTanafuda
    Inherits System.Windows.Forms.Form
    Friend WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuDsgn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDsgnOpen As System.Windows.Forms.ToolStripMenuItem

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuDsgn = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDsgnOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDsgnSave = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.cmd作成 = New System.Windows.Forms.Button
        Me.cmdExplorer = New System.Windows.Forms.Button
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.FrameLot = New System.Windows.Forms.GroupBox
        Me.Picture8 = New System.Windows.Forms.Panel
        Me._Label1_0 = New System.Windows.Forms.Label
        Me.cmbCountW = New System.Windows.Forms.ComboBox
        Me._Label1_1 = New System.Windows.Forms.Label
        Me._Label1_2 = New System.Windows.Forms.Label
        Me.cmbCountH = New System.Windows.Forms.ComboBox
        Me._Label1_3 = New System.Windows.Forms.Label
        Me.Frame8 = New System.Windows.Forms.GroupBox
        Me.Picture19 = New System.Windows.Forms.Panel
        Me.cmbStartPos = New System.Windows.Forms.ComboBox
        Me.Frame7 = New System.Windows.Forms.GroupBox
        Me.Picture18 = New System.Windows.Forms.Panel
        Me.OptionStyle_0 = New System.Windows.Forms.RadioButton
        Me.OptionStyle_1 = New System.Windows.Forms.RadioButton
        Me.FrameKeisen = New System.Windows.Forms.GroupBox
        Me.Picture9 = New System.Windows.Forms.Panel
        Me.Check罫線 = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.PicColorLine = New System.Windows.Forms.PictureBox
        Me.cmdColorLine = New System.Windows.Forms.Button
        Me.Frame5 = New System.Windows.Forms.GroupBox
        Me.Picture16 = New System.Windows.Forms.Panel
        Me.CheckCardHeight = New System.Windows.Forms.CheckBox
        Me.NUDCardHeight = New System.Windows.Forms.NumericUpDown
        Me.Label17 = New System.Windows.Forms.Label
        Me.CheckCardWidth = New System.Windows.Forms.CheckBox
        Me.NUDCardWidth = New System.Windows.Forms.NumericUpDown
        Me.Label18 = New System.Windows.Forms.Label
        Me.Frame6 = New System.Windows.Forms.GroupBox
        Me.Picture17 = New System.Windows.Forms.Panel
        Me._Label20_0 = New System.Windows.Forms.Label
        Me.NUDPaddingTop = New System.Windows.Forms.NumericUpDown
        Me._Label20_1 = New System.Windows.Forms.Label
        Me.NUDPaddingBottom = New System.Windows.Forms.NumericUpDown
        Me._Label20_2 = New System.Windows.Forms.Label
        Me.NUDPaddingLeft = New System.Windows.Forms.NumericUpDown
        Me._Label20_3 = New System.Windows.Forms.Label
        Me.NUDPaddingRight = New System.Windows.Forms.NumericUpDown
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.Picture14 = New System.Windows.Forms.Panel
        Me.Label14 = New System.Windows.Forms.Label
        Me.cmbBorderStyle = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.NUDBorderWidth = New System.Windows.Forms.NumericUpDown
        Me._Label19_3 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.picBorderColor = New System.Windows.Forms.PictureBox
        Me.cmdBorderColor = New System.Windows.Forms.Button
        Me._Label6_0 = New System.Windows.Forms.Label
        Me._Label7_0 = New System.Windows.Forms.Label
        Me._Label8_0 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.CheckHeader = New System.Windows.Forms.CheckBox
        Me.lblFontName_Header = New System.Windows.Forms.Label
        Me.lblFontSize_Header = New System.Windows.Forms.Label
        Me.lblFontStyle_Header = New System.Windows.Forms.Label
        Me.lblAlign_Header = New System.Windows.Forms.Label
        Me.picFontColor_Header = New System.Windows.Forms.PictureBox
        Me.cmdFont_Header = New System.Windows.Forms.Button
        Me.CheckGoodNum = New System.Windows.Forms.CheckBox
        Me.lblFontName_Hinban = New System.Windows.Forms.Label
        Me.lblFontSize_Hinban = New System.Windows.Forms.Label
        Me.lblFontStyle_Hinban = New System.Windows.Forms.Label
        Me.lblAlign_Hinban = New System.Windows.Forms.Label
        Me.picFontColor_Hinban = New System.Windows.Forms.PictureBox
        Me.cmdFont_Hinban = New System.Windows.Forms.Button
        Me._Label3_2 = New System.Windows.Forms.Label
        Me.lblFontName_Hinmei = New System.Windows.Forms.Label
        Me.lblFontSize_Hinmei = New System.Windows.Forms.Label
        Me.lblFontStyle_Hinmei = New System.Windows.Forms.Label
        Me.lblAlign_Hinmei = New System.Windows.Forms.Label
        Me.picFontColor_Hinmei = New System.Windows.Forms.PictureBox
        Me.cmdFont_Hinmei = New System.Windows.Forms.Button
        Me._Label3_3 = New System.Windows.Forms.Label
        Me.lblFontName_Kingaku = New System.Windows.Forms.Label
        Me.lblFontSize_Kingaku = New System.Windows.Forms.Label
        Me.lblFontStyle_Kingaku = New System.Windows.Forms.Label
        Me.lblAlign_Kingaku = New System.Windows.Forms.Label
        Me.picFontColor_Kingaku = New System.Windows.Forms.PictureBox
        Me.cmdFont_Kingaku = New System.Windows.Forms.Button
        Me._Label3_4 = New System.Windows.Forms.Label
        Me.lblFontName_Tax = New System.Windows.Forms.Label
        Me.lblFontSize_Tax = New System.Windows.Forms.Label
        Me.lblFontStyle_Tax = New System.Windows.Forms.Label
        Me.lblAlign_Tax = New System.Windows.Forms.Label
        Me.picFontColor_Tax = New System.Windows.Forms.PictureBox
        Me.cmdFont_Tax = New System.Windows.Forms.Button
        Me.CheckAlt = New System.Windows.Forms.CheckBox
        Me.lblFontName_Alt = New System.Windows.Forms.Label
        Me.lblFontSize_Alt = New System.Windows.Forms.Label
        Me.lblFontStyle_Alt = New System.Windows.Forms.Label
        Me.lblAlign_Alt = New System.Windows.Forms.Label
        Me.picFontColor_Alt = New System.Windows.Forms.PictureBox
        Me.cmdFont_Alt = New System.Windows.Forms.Button
        Me.FrameHeader = New System.Windows.Forms.GroupBox
        Me.Picture3 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtSale = New System.Windows.Forms.TextBox
        Me.PicColorH = New System.Windows.Forms.PictureBox
        Me.cmdColorH = New System.Windows.Forms.Button
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.Picture10 = New System.Windows.Forms.Panel
        Me.cmbYMark = New System.Windows.Forms.ComboBox
        Me._Label6_1 = New System.Windows.Forms.Label
        Me._Label7_1 = New System.Windows.Forms.Label
        Me._Label8_1 = New System.Windows.Forms.Label
        Me.lblFontName_YMark = New System.Windows.Forms.Label
        Me.lblFontSize_YMark = New System.Windows.Forms.Label
        Me.lblFontStyle_Ymark = New System.Windows.Forms.Label
        Me.cmdFont_Ymark = New System.Windows.Forms.Button
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.Picture2 = New System.Windows.Forms.Panel
        Me.CheckBarCode = New System.Windows.Forms.CheckBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.cmbJanImageHeight = New System.Windows.Forms.ComboBox
        Me.OptionJanNum_1 = New System.Windows.Forms.RadioButton
        Me.OptionJanNum_0 = New System.Windows.Forms.RadioButton
        Me.ComboBox税込 = New System.Windows.Forms.ComboBox
        Me.Frame消費税表示 = New System.Windows.Forms.GroupBox
        Me.Picture7 = New System.Windows.Forms.Panel
        Me.Option税表示_0 = New System.Windows.Forms.RadioButton
        Me.Option税表示_1 = New System.Windows.Forms.RadioButton
        Me.Option税表示_2 = New System.Windows.Forms.RadioButton
        Me.Option税表示_3 = New System.Windows.Forms.RadioButton
        Me.Option税表示_4 = New System.Windows.Forms.RadioButton
        Me.GroupBox税表示 = New System.Windows.Forms.GroupBox
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.Picture11 = New System.Windows.Forms.Panel
        Me.CheckLogo = New System.Windows.Forms.CheckBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblLogoName = New System.Windows.Forms.Label
        Me.cmdLogoName = New System.Windows.Forms.Button
        Me.cmdLogoClear = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbLogoAlign = New System.Windows.Forms.ComboBox
        Me.Frameリサイズ = New System.Windows.Forms.GroupBox
        Me.Picture13 = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.NUDLogoWidth = New System.Windows.Forms.NumericUpDown
        Me.Label12 = New System.Windows.Forms.Label
        Me.NUDLogoHeight = New System.Windows.Forms.NumericUpDown
        Me.Check比率 = New System.Windows.Forms.CheckBox
        Me.cmdResize = New System.Windows.Forms.Button
        Me.picLogo = New System.Windows.Forms.Panel
        Me.ImageLogo = New System.Windows.Forms.PictureBox
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.MainMenu1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.FrameLot.SuspendLayout()
        Me.Picture8.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me.Picture19.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Picture18.SuspendLayout()
        Me.FrameKeisen.SuspendLayout()
        Me.Picture9.SuspendLayout()
        CType(Me.PicColorLine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame5.SuspendLayout()
        Me.Picture16.SuspendLayout()
        CType(Me.NUDCardHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDCardWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame6.SuspendLayout()
        Me.Picture17.SuspendLayout()
        CType(Me.NUDPaddingTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDPaddingBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDPaddingLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDPaddingRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        Me.Picture14.SuspendLayout()
        CType(Me.NUDBorderWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBorderColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFontColor_Header, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFontColor_Hinban, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFontColor_Hinmei, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFontColor_Kingaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFontColor_Tax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFontColor_Alt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameHeader.SuspendLayout()
        Me.Picture3.SuspendLayout()
        CType(Me.PicColorH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        Me.Picture10.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Picture2.SuspendLayout()
        Me.Frame消費税表示.SuspendLayout()
        Me.Picture7.SuspendLayout()
        Me.GroupBox税表示.SuspendLayout()
        Me.Picture11.SuspendLayout()
        Me.Frameリサイズ.SuspendLayout()
        Me.Picture13.SuspendLayout()
        CType(Me.NUDLogoWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDLogoHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picLogo.SuspendLayout()
        CType(Me.ImageLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDsgn})
        Me.MainMenu1.Name = "MainMenu1"
        '
        'mnuDsgn
        '
        Me.mnuDsgn.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDsgnOpen, Me.mnuDsgnSave})
        Me.mnuDsgn.Name = "mnuDsgn"
        Me.mnuDsgn.Text = "デザイン(&D)"
        '
        'mnuDsgnOpen
        '
        Me.mnuDsgnOpen.Name = "mnuDsgnOpen"
        Me.mnuDsgnOpen.Text = "開く(&O)..."
        '
        'mnuDsgnSave
        '
        Me.mnuDsgnSave.Name = "mnuDsgnSave"
        Me.mnuDsgnSave.Text = "保存(&S)"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Location = New System.Drawing.Point(8, 30)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(564, 362)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.FrameLot)
        Me.TabPage1.Controls.Add(Me.Frame8)
        Me.TabPage1.Controls.Add(Me.Frame7)
        Me.TabPage1.Controls.Add(Me.FrameKeisen)
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(556, 336)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "レイアウト"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Frame5)
        Me.TabPage2.Controls.Add(Me.Frame6)
        Me.TabPage2.Controls.Add(Me.Frame1)
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(556, 336)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "カード"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me._Label6_0)
        Me.TabPage3.Controls.Add(Me._Label7_0)
        Me.TabPage3.Controls.Add(Me._Label8_0)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.CheckHeader)
        Me.TabPage3.Controls.Add(Me.lblFontName_Header)
        Me.TabPage3.Controls.Add(Me.lblFontSize_Header)
        Me.TabPage3.Controls.Add(Me.lblFontStyle_Header)
        Me.TabPage3.Controls.Add(Me.lblAlign_Header)
        Me.TabPage3.Controls.Add(Me.picFontColor_Header)
        Me.TabPage3.Controls.Add(Me.cmdFont_Header)
        Me.TabPage3.Controls.Add(Me.CheckGoodNum)
        Me.TabPage3.Controls.Add(Me.lblFontName_Hinban)
        Me.TabPage3.Controls.Add(Me.lblFontSize_Hinban)
        Me.TabPage3.Controls.Add(Me.lblFontStyle_Hinban)
        Me.TabPage3.Controls.Add(Me.lblAlign_Hinban)
        Me.TabPage3.Controls.Add(Me.picFontColor_Hinban)
        Me.TabPage3.Controls.Add(Me.cmdFont_Hinban)
        Me.TabPage3.Controls.Add(Me._Label3_2)
        Me.TabPage3.Controls.Add(Me.lblFontName_Hinmei)
        Me.TabPage3.Controls.Add(Me.lblFontSize_Hinmei)
        Me.TabPage3.Controls.Add(Me.lblFontStyle_Hinmei)
        Me.TabPage3.Controls.Add(Me.lblAlign_Hinmei)
        Me.TabPage3.Controls.Add(Me.picFontColor_Hinmei)
        Me.TabPage3.Controls.Add(Me.cmdFont_Hinmei)
        Me.TabPage3.Controls.Add(Me._Label3_3)
        Me.TabPage3.Controls.Add(Me.lblFontName_Kingaku)
        Me.TabPage3.Controls.Add(Me.lblFontSize_Kingaku)
        Me.TabPage3.Controls.Add(Me.lblFontStyle_Kingaku)
        Me.TabPage3.Controls.Add(Me.lblAlign_Kingaku)
        Me.TabPage3.Controls.Add(Me.picFontColor_Kingaku)
        Me.TabPage3.Controls.Add(Me.cmdFont_Kingaku)
        Me.TabPage3.Controls.Add(Me._Label3_4)
        Me.TabPage3.Controls.Add(Me.lblFontName_Tax)
        Me.TabPage3.Controls.Add(Me.lblFontSize_Tax)
        Me.TabPage3.Controls.Add(Me.lblFontStyle_Tax)
        Me.TabPage3.Controls.Add(Me.lblAlign_Tax)
        Me.TabPage3.Controls.Add(Me.picFontColor_Tax)
        Me.TabPage3.Controls.Add(Me.cmdFont_Tax)
        Me.TabPage3.Controls.Add(Me.CheckAlt)
        Me.TabPage3.Controls.Add(Me.lblFontName_Alt)
        Me.TabPage3.Controls.Add(Me.lblFontSize_Alt)
        Me.TabPage3.Controls.Add(Me.lblFontStyle_Alt)
        Me.TabPage3.Controls.Add(Me.lblAlign_Alt)
        Me.TabPage3.Controls.Add(Me.picFontColor_Alt)
        Me.TabPage3.Controls.Add(Me.cmdFont_Alt)
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(556, 336)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "項目とフォント"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.FrameHeader)
        Me.TabPage4.Controls.Add(Me.Frame2)
        Me.TabPage4.Controls.Add(Me.Frame4)
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(556, 336)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "見出し・金額・バーコード"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.ComboBox税込)
        Me.TabPage5.Controls.Add(Me.Frame消費税表示)
        Me.TabPage5.Controls.Add(Me.GroupBox税表示)
        Me.TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(556, 336)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "消費税"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Picture11)
        Me.TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(556, 336)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "ロゴ"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.WebBrowser1)
        Me.TabPage7.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(556, 336)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "プレビュー"
        '
        'FrameLot
        '
        Me.FrameLot.Controls.Add(Me.Picture8)
        Me.FrameLot.Location = New System.Drawing.Point(8, 8)
        Me.FrameLot.Name = "FrameLot"
        Me.FrameLot.Size = New System.Drawing.Size(260, 64)
        Me.FrameLot.TabIndex = 0
        Me.FrameLot.Text = "分割数"
        '
        'Picture8
        '
        Me.Picture8.Controls.Add(Me._Label1_0)
        Me.Picture8.Controls.Add(Me.cmbCountW)
        Me.Picture8.Controls.Add(Me._Label1_1)
        Me.Picture8.Controls.Add(Me._Label1_2)
        Me.Picture8.Controls.Add(Me.cmbCountH)
        Me.Picture8.Controls.Add(Me._Label1_3)
        Me.Picture8.Location = New System.Drawing.Point(6, 16)
        Me.Picture8.Name = "Picture8"
        Me.Picture8.Size = New System.Drawing.Size(248, 42)
        Me.Picture8.TabIndex = 0
        '
        '_Label1_0
        '
        Me._Label1_0.AutoSize = True
        Me._Label1_0.Location = New System.Drawing.Point(2, 6)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.Size = New System.Drawing.Size(20, 16)
        Me._Label1_0.TabIndex = 0
        Me._Label1_0.Text = "横"
        '
        'cmbCountW
        '
        Me.cmbCountW.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cmbCountW.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCountW.Location = New System.Drawing.Point(24, 2)
        Me.cmbCountW.Name = "cmbCountW"
        Me.cmbCountW.Size = New System.Drawing.Size(50, 20)
        Me.cmbCountW.TabIndex = 1
        '
        '_Label1_1
        '
        Me._Label1_1.AutoSize = True
        Me._Label1_1.Location = New System.Drawing.Point(78, 6)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.Size = New System.Drawing.Size(36, 16)
        Me._Label1_1.TabIndex = 2
        Me._Label1_1.Text = "枚 ×"
        '
        '_Label1_2
        '
        Me._Label1_2.AutoSize = True
        Me._Label1_2.Location = New System.Drawing.Point(118, 6)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.Size = New System.Drawing.Size(20, 16)
        Me._Label1_2.TabIndex = 3
        Me._Label1_2.Text = "縦"
        '
        'cmbCountH
        '
        Me.cmbCountH.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20"})
        Me.cmbCountH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCountH.Location = New System.Drawing.Point(140, 2)
        Me.cmbCountH.Name = "cmbCountH"
        Me.cmbCountH.Size = New System.Drawing.Size(50, 20)
        Me.cmbCountH.TabIndex = 4
        '
        '_Label1_3
        '
        Me._Label1_3.AutoSize = True
        Me._Label1_3.Location = New System.Drawing.Point(194, 6)
        Me._Label1_3.Name = "_Label1_3"
        Me._Label1_3.Size = New System.Drawing.Size(20, 16)
        Me._Label1_3.TabIndex = 5
        Me._Label1_3.Text = "枚"
        '
        'Frame8
        '
        Me.Frame8.Controls.Add(Me.Picture19)
        Me.Frame8.Location = New System.Drawing.Point(280, 8)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.Size = New System.Drawing.Size(260, 64)
        Me.Frame8.TabIndex = 1
        Me.Frame8.Text = "開始位置"
        '
        'Picture19
        '
        Me.Picture19.Controls.Add(Me.cmbStartPos)
        Me.Picture19.Location = New System.Drawing.Point(6, 16)
        Me.Picture19.Name = "Picture19"
        Me.Picture19.Size = New System.Drawing.Size(248, 42)
        Me.Picture19.TabIndex = 0
        '
        'cmbStartPos
        '
        Me.cmbStartPos.Items.AddRange(New Object() {})
        Me.cmbStartPos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStartPos.Location = New System.Drawing.Point(2, 2)
        Me.cmbStartPos.Name = "cmbStartPos"
        Me.cmbStartPos.Size = New System.Drawing.Size(60, 20)
        Me.cmbStartPos.TabIndex = 0
        '
        'Frame7
        '
        Me.Frame7.Controls.Add(Me.Picture18)
        Me.Frame7.Location = New System.Drawing.Point(8, 80)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(260, 84)
        Me.Frame7.TabIndex = 2
        Me.Frame7.Text = "デザイン"
        '
        'Picture18
        '
        Me.Picture18.Controls.Add(Me.OptionStyle_0)
        Me.Picture18.Controls.Add(Me.OptionStyle_1)
        Me.Picture18.Location = New System.Drawing.Point(6, 16)
        Me.Picture18.Name = "Picture18"
        Me.Picture18.Size = New System.Drawing.Size(248, 62)
        Me.Picture18.TabIndex = 0
        '
        'OptionStyle_0
        '
        Me.OptionStyle_0.Location = New System.Drawing.Point(2, 2)
        Me.OptionStyle_0.Name = "OptionStyle_0"
        Me.OptionStyle_0.Size = New System.Drawing.Size(230, 20)
        Me.OptionStyle_0.TabIndex = 0
        Me.OptionStyle_0.Text = "バーコードを下に配置"
        '
        'OptionStyle_1
        '
        Me.OptionStyle_1.Location = New System.Drawing.Point(2, 28)
        Me.OptionStyle_1.Name = "OptionStyle_1"
        Me.OptionStyle_1.Size = New System.Drawing.Size(230, 20)
        Me.OptionStyle_1.TabIndex = 1
        Me.OptionStyle_1.Text = "バーコードを金額の横に配置"
        '
        'FrameKeisen
        '
        Me.FrameKeisen.Controls.Add(Me.Picture9)
        Me.FrameKeisen.Location = New System.Drawing.Point(280, 80)
        Me.FrameKeisen.Name = "FrameKeisen"
        Me.FrameKeisen.Size = New System.Drawing.Size(260, 84)
        Me.FrameKeisen.TabIndex = 3
        Me.FrameKeisen.Text = "罫線"
        '
        'Picture9
        '
        Me.Picture9.Controls.Add(Me.Check罫線)
        Me.Picture9.Controls.Add(Me.Label4)
        Me.Picture9.Controls.Add(Me.PicColorLine)
        Me.Picture9.Controls.Add(Me.cmdColorLine)
        Me.Picture9.Location = New System.Drawing.Point(6, 16)
        Me.Picture9.Name = "Picture9"
        Me.Picture9.Size = New System.Drawing.Size(248, 62)
        Me.Picture9.TabIndex = 0
        '
        'Check罫線
        '
        Me.Check罫線.Location = New System.Drawing.Point(2, 2)
        Me.Check罫線.Name = "Check罫線"
        Me.Check罫線.Size = New System.Drawing.Size(120, 20)
        Me.Check罫線.TabIndex = 0
        Me.Check罫線.Text = "罫線を引く"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(2, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 16)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "罫線の色"
        '
        'PicColorLine
        '
        Me.PicColorLine.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicColorLine.Location = New System.Drawing.Point(70, 30)
        Me.PicColorLine.Name = "PicColorLine"
        Me.PicColorLine.Size = New System.Drawing.Size(30, 20)
        Me.PicColorLine.TabIndex = 2
        '
        'cmdColorLine
        '
        Me.cmdColorLine.Location = New System.Drawing.Point(110, 28)
        Me.cmdColorLine.Name = "cmdColorLine"
        Me.cmdColorLine.Size = New System.Drawing.Size(70, 24)
        Me.cmdColorLine.TabIndex = 3
        Me.cmdColorLine.Text = "色..."
        '
        'Frame5
        '
        Me.Frame5.Controls.Add(Me.Picture16)
        Me.Frame5.Location = New System.Drawing.Point(8, 8)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(260, 84)
        Me.Frame5.TabIndex = 0
        Me.Frame5.Text = "カードのサイズ"
        '
        'Picture16
        '
        Me.Picture16.Controls.Add(Me.CheckCardHeight)
        Me.Picture16.Controls.Add(Me.NUDCardHeight)
        Me.Picture16.Controls.Add(Me.Label17)
        Me.Picture16.Controls.Add(Me.CheckCardWidth)
        Me.Picture16.Controls.Add(Me.NUDCardWidth)
        Me.Picture16.Controls.Add(Me.Label18)
        Me.Picture16.Location = New System.Drawing.Point(6, 16)
        Me.Picture16.Name = "Picture16"
        Me.Picture16.Size = New System.Drawing.Size(248, 62)
        Me.Picture16.TabIndex = 0
        '
        'CheckCardHeight
        '
        Me.CheckCardHeight.Location = New System.Drawing.Point(2, 2)
        Me.CheckCardHeight.Name = "CheckCardHeight"
        Me.CheckCardHeight.Size = New System.Drawing.Size(100, 20)
        Me.CheckCardHeight.TabIndex = 0
        Me.CheckCardHeight.Text = "高さを指定"
        '
        'NUDCardHeight
        '
        Me.NUDCardHeight.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NUDCardHeight.Location = New System.Drawing.Point(110, 2)
        Me.NUDCardHeight.Name = "NUDCardHeight"
        Me.NUDCardHeight.Size = New System.Drawing.Size(60, 19)
        Me.NUDCardHeight.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(176, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(30, 16)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "mm"
        '
        'CheckCardWidth
        '
        Me.CheckCardWidth.Location = New System.Drawing.Point(2, 30)
        Me.CheckCardWidth.Name = "CheckCardWidth"
        Me.CheckCardWidth.Size = New System.Drawing.Size(100, 20)
        Me.CheckCardWidth.TabIndex = 3
        Me.CheckCardWidth.Text = "幅を指定"
        '
        'NUDCardWidth
        '
        Me.NUDCardWidth.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NUDCardWidth.Location = New System.Drawing.Point(110, 30)
        Me.NUDCardWidth.Name = "NUDCardWidth"
        Me.NUDCardWidth.Size = New System.Drawing.Size(60, 19)
        Me.NUDCardWidth.TabIndex = 4
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(176, 34)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(30, 16)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = "mm"
        '
        'Frame6
        '
        Me.Frame6.Controls.Add(Me.Picture17)
        Me.Frame6.Location = New System.Drawing.Point(280, 8)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Size = New System.Drawing.Size(260, 84)
        Me.Frame6.TabIndex = 1
        Me.Frame6.Text = "余白 (mm)"
        '
        'Picture17
        '
        Me.Picture17.Controls.Add(Me._Label20_0)
        Me.Picture17.Controls.Add(Me.NUDPaddingTop)
        Me.Picture17.Controls.Add(Me._Label20_1)
        Me.Picture17.Controls.Add(Me.NUDPaddingBottom)
        Me.Picture17.Controls.Add(Me._Label20_2)
        Me.Picture17.Controls.Add(Me.NUDPaddingLeft)
        Me.Picture17.Controls.Add(Me._Label20_3)
        Me.Picture17.Controls.Add(Me.NUDPaddingRight)
        Me.Picture17.Location = New System.Drawing.Point(6, 16)
        Me.Picture17.Name = "Picture17"
        Me.Picture17.Size = New System.Drawing.Size(248, 62)
        Me.Picture17.TabIndex = 0
        '
        '_Label20_0
        '
        Me._Label20_0.AutoSize = True
        Me._Label20_0.Location = New System.Drawing.Point(2, 6)
        Me._Label20_0.Name = "_Label20_0"
        Me._Label20_0.Size = New System.Drawing.Size(20, 16)
        Me._Label20_0.TabIndex = 0
        Me._Label20_0.Text = "上"
        '
        'NUDPaddingTop
        '
        Me.NUDPaddingTop.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NUDPaddingTop.DecimalPlaces = 1
        Me.NUDPaddingTop.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.NUDPaddingTop.Location = New System.Drawing.Point(26, 2)
        Me.NUDPaddingTop.Name = "NUDPaddingTop"
        Me.NUDPaddingTop.Size = New System.Drawing.Size(60, 19)
        Me.NUDPaddingTop.TabIndex = 1
        '
        '_Label20_1
        '
        Me._Label20_1.AutoSize = True
        Me._Label20_1.Location = New System.Drawing.Point(120, 6)
        Me._Label20_1.Name = "_Label20_1"
        Me._Label20_1.Size = New System.Drawing.Size(20, 16)
        Me._Label20_1.TabIndex = 2
        Me._Label20_1.Text = "下"
        '
        'NUDPaddingBottom
        '
        Me.NUDPaddingBottom.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NUDPaddingBottom.DecimalPlaces = 1
        Me.NUDPaddingBottom.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.NUDPaddingBottom.Location = New System.Drawing.Point(144, 2)
        Me.NUDPaddingBottom.Name = "NUDPaddingBottom"
        Me.NUDPaddingBottom.Size = New System.Drawing.Size(60, 19)
        Me.NUDPaddingBottom.TabIndex = 3
        '
        '_Label20_2
        '
        Me._Label20_2.AutoSize = True
        Me._Label20_2.Location = New System.Drawing.Point(2, 34)
        Me._Label20_2.Name = "_Label20_2"
        Me._Label20_2.Size = New System.Drawing.Size(20, 16)
        Me._Label20_2.TabIndex = 4
        Me._Label20_2.Text = "左"
        '
        'NUDPaddingLeft
        '
        Me.NUDPaddingLeft.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NUDPaddingLeft.DecimalPlaces = 1
        Me.NUDPaddingLeft.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.NUDPaddingLeft.Location = New System.Drawing.Point(26, 30)
        Me.NUDPaddingLeft.Name = "NUDPaddingLeft"
        Me.NUDPaddingLeft.Size = New System.Drawing.Size(60, 19)
        Me.NUDPaddingLeft.TabIndex = 5
        '
        '_Label20_3
        '
        Me._Label20_3.AutoSize = True
        Me._Label20_3.Location = New System.Drawing.Point(120, 34)
        Me._Label20_3.Name = "_Label20_3"
        Me._Label20_3.Size = New System.Drawing.Size(20, 16)
        Me._Label20_3.TabIndex = 6
        Me._Label20_3.Text = "右"
        '
        'NUDPaddingRight
        '
        Me.NUDPaddingRight.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NUDPaddingRight.DecimalPlaces = 1
        Me.NUDPaddingRight.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.NUDPaddingRight.Location = New System.Drawing.Point(144, 30)
        Me.NUDPaddingRight.Name = "NUDPaddingRight"
        Me.NUDPaddingRight.Size = New System.Drawing.Size(60, 19)
        Me.NUDPaddingRight.TabIndex = 7
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.Picture14)
        Me.Frame1.Location = New System.Drawing.Point(8, 100)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(532, 60)
        Me.Frame1.TabIndex = 2
        Me.Frame1.Text = "枠飾り"
        '
        'Picture14
        '
        Me.Picture14.Controls.Add(Me.Label14)
        Me.Picture14.Controls.Add(Me.cmbBorderStyle)
        Me.Picture14.Controls.Add(Me.Label15)
        Me.Picture14.Controls.Add(Me.NUDBorderWidth)
        Me.Picture14.Controls.Add(Me._Label19_3)
        Me.Picture14.Controls.Add(Me.Label16)
        Me.Picture14.Controls.Add(Me.picBorderColor)
        Me.Picture14.Controls.Add(Me.cmdBorderColor)
        Me.Picture14.Location = New System.Drawing.Point(6, 16)
        Me.Picture14.Name = "Picture14"
        Me.Picture14.Size = New System.Drawing.Size(520, 38)
        Me.Picture14.TabIndex = 0
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(2, 6)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 16)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "種類"
        '
        'cmbBorderStyle
        '
        Me.cmbBorderStyle.Items.AddRange(New Object() {"(枠飾りなし)", "実線", "二重線", "点線", "破線", "稜線", "溝線", "凸線", "凹線"})
        Me.cmbBorderStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBorderStyle.Location = New System.Drawing.Point(44, 2)
        Me.cmbBorderStyle.Name = "cmbBorderStyle"
        Me.cmbBorderStyle.Size = New System.Drawing.Size(120, 20)
        Me.cmbBorderStyle.TabIndex = 1
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(180, 6)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(24, 16)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "幅"
        '
        'NUDBorderWidth
        '
        Me.NUDBorderWidth.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NUDBorderWidth.DecimalPlaces = 1
        Me.NUDBorderWidth.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.NUDBorderWidth.Location = New System.Drawing.Point(206, 2)
        Me.NUDBorderWidth.Name = "NUDBorderWidth"
        Me.NUDBorderWidth.Size = New System.Drawing.Size(50, 19)
        Me.NUDBorderWidth.TabIndex = 3
        '
        '_Label19_3
        '
        Me._Label19_3.AutoSize = True
        Me._Label19_3.Location = New System.Drawing.Point(260, 6)
        Me._Label19_3.Name = "_Label19_3"
        Me._Label19_3.Size = New System.Drawing.Size(24, 16)
        Me._Label19_3.TabIndex = 4
        Me._Label19_3.Text = "pt"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(300, 6)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(24, 16)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "色"
        '
        'picBorderColor
        '
        Me.picBorderColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picBorderColor.Location = New System.Drawing.Point(326, 2)
        Me.picBorderColor.Name = "picBorderColor"
        Me.picBorderColor.Size = New System.Drawing.Size(30, 20)
        Me.picBorderColor.TabIndex = 6
        '
        'cmdBorderColor
        '
        Me.cmdBorderColor.Location = New System.Drawing.Point(364, 0)
        Me.cmdBorderColor.Name = "cmdBorderColor"
        Me.cmdBorderColor.Size = New System.Drawing.Size(70, 24)
        Me.cmdBorderColor.TabIndex = 7
        Me.cmdBorderColor.Text = "色..."
        '
        '_Label6_0
        '
        Me._Label6_0.AutoSize = True
        Me._Label6_0.Location = New System.Drawing.Point(130, 8)
        Me._Label6_0.Name = "_Label6_0"
        Me._Label6_0.Size = New System.Drawing.Size(56, 16)
        Me._Label6_0.TabIndex = 0
        Me._Label6_0.Text = "フォント"
        '
        '_Label7_0
        '
        Me._Label7_0.AutoSize = True
        Me._Label7_0.Location = New System.Drawing.Point(256, 8)
        Me._Label7_0.Name = "_Label7_0"
        Me._Label7_0.Size = New System.Drawing.Size(56, 16)
        Me._Label7_0.TabIndex = 1
        Me._Label7_0.Text = "サイズ"
        '
        '_Label8_0
        '
        Me._Label8_0.AutoSize = True
        Me._Label8_0.Location = New System.Drawing.Point(314, 8)
        Me._Label8_0.Name = "_Label8_0"
        Me._Label8_0.Size = New System.Drawing.Size(56, 16)
        Me._Label8_0.TabIndex = 2
        Me._Label8_0.Text = "スタイル"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(372, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 16)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "配置"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(418, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 16)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "色"
        '
        'CheckHeader
        '
        Me.CheckHeader.Location = New System.Drawing.Point(8, 30)
        Me.CheckHeader.Name = "CheckHeader"
        Me.CheckHeader.Size = New System.Drawing.Size(110, 20)
        Me.CheckHeader.TabIndex = 5
        Me.CheckHeader.Text = "見出し"
        '
        'lblFontName_Header
        '
        Me.lblFontName_Header.BackColor = System.Drawing.SystemColors.Window
        Me.lblFontName_Header.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFontName_Header.Location = New System.Drawing.Point(130, 30)
        Me.lblFontName_Header.Name = "lblFontName_Header"
        Me.lblFontName_Header.Size = New System.Drawing.Size(120, 20)
        Me.lblFontName_Header.TabIndex = 6
        '
        'lblFontSize_Header
        '
        Me.lblFontSize_Header.BackColor = System.Drawing.SystemColors.Window
        Me.lblFontSize_Header.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFontSize_Header.Location = New System.Drawing.Point(256, 30)
        Me.lblFontSize_Header.Name = "lblFontSize_Header"
        Me.lblFontSize_Header.Size = New System.Drawing.Size(54, 20)
        Me.lblFontSize_Header.TabIndex = 7
        '
        'lblFontStyle_Header
        '
        Me.lblFontStyle_Header.BackColor = System.Drawing.SystemColors.Window
        Me.lblFontStyle_Header.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFontStyle_Header.Location = New System.Drawing.Point(314, 30)
        Me.lblFontStyle_Header.Name = "lblFontStyle_Header"
        Me.lblFontStyle_Header.Size = New System.Drawing.Size(54, 20)
        Me.lblFontStyle_Header.TabIndex = 8
        '
        'lblAlign_Header
        '
        Me.lblAlign_Header.BackColor = System.Drawing.SystemColors.Window
        Me.lblAlign_Header.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAlign_Header.Location = New System.Drawing.Point(372, 30)
        Me.lblAlign_Header.Name = "lblAlign_Header"
        Me.lblAlign_Header.Size = New System.Drawing.Size(42, 20)
        Me.lblAlign_Header.TabIndex = 9
        '
        'picFontColor_Header
        '
        Me.picFontColor_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picFontColor_Header.Location = New System.Drawing.Point(418, 30)
        Me.picFontColor_Header.Name = "picFontColor_Header"
        Me.picFontColor_Header.Size = New System.Drawing.Size(30, 20)
        Me.picFontColor_Header.TabIndex = 10
        '
        'cmdFont_Header
        '
        Me.cmdFont_Header.Location = New System.Drawing.Point(456, 28)
        Me.cmdFont_Header.Name = "cmdFont_Header"
        Me.cmdFont_Header.Size = New System.Drawing.Size(80, 24)
        Me.cmdFont_Header.TabIndex = 11
        Me.cmdFont_Header.Text = "フォント..."
        '
        'CheckGoodNum
        '
        Me.CheckGoodNum.Location = New System.Drawing.Point(8, 62)
        Me.CheckGoodNum.Name = "CheckGoodNum"
        Me.CheckGoodNum.Size = New System.Drawing.Size(110, 20)
        Me.CheckGoodNum.TabIndex = 12
        Me.CheckGoodNum.Text = "品番"
        '
        'lblFontName_Hinban
        '
        Me.lblFontName_Hinban.BackColor = System.Drawing.SystemColors.Window
        Me.lblFontName_Hinban.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFontName_Hinban.Location = New System.Drawing.Point(130, 62)
        Me.lblFontName_Hinban.Name = "lblFontName_Hinban"
        Me.lblFontName_Hinban.Size = New System.Drawing.Size(120, 20)
        Me.lblFontName_Hinban.TabIndex = 13
        '
        'lblFontSize_Hinban
        '
        Me.lblFontSize_Hinban.BackColor = System.Drawing.SystemColors.Window
        Me.lblFontSize_Hinban.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFontSize_Hinban.Location = New System.Drawing.Point(256, 62)
        Me.lblFontSize_Hinban.Name = "lblFontSize_Hinban"
        Me.lblFontSize_Hinban.Size = New System.Drawing.Size(54, 20)
        Me.lblFontSize_Hinban.TabIndex = 14
        '
        'lblFontStyle_Hinban
        '
        Me.lblFontStyle_Hinban.BackColor = System.Drawing.SystemColors.Window
        Me.lblFontStyle_Hinban.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFontStyle_Hinban.Location = New System.Drawing.Point(314, 62)
        Me.lblFontStyle_Hinban.Name = "lblFontStyle_Hinban"
        Me.lblFontStyle_Hinban.Size = New System.Drawing.Size(54, 20)
        Me.lblFontStyle_Hinban.TabIndex = 15
        '
        'lblAlign_Hinban
        '
        Me.lblAlign_Hinban.BackColor = System.Drawing.SystemColors.Window
        Me.lblAlign_Hinban.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAlign_Hinban.Location = New System.Drawing.Point(372, 62)
        Me.lblAlign_Hinban.Name = "lblAlign_Hinban"
        Me.lblAlign_Hinban.Size = New System.Drawing.Size(42, 20)
        Me.lblAlign_Hinban.TabIndex = 16
        '
        'picFontColor_Hinban
        '
        Me.picFontColor_Hinban.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picFontColor_Hinban.Location = New System.Drawing.Point(418, 62)
        Me.picFontColor_Hinban.Name = "picFontColor_Hinban"
        Me.picFontColor_Hinban.Size = New System.Drawing.Size(30, 20)
        Me.picFontColor_Hinban.TabIndex = 17
        '
        'cmdFont_Hinban
        '
        Me.cmdFont_Hinban.Location = New System.Drawing.Point(456, 60)
        Me.cmdFont_Hinban.Name = "cmdFont_Hinban"
        Me.cmdFont_Hinban.Size = New System.Drawing.Size(80, 24)
        Me.cmdFont_Hinban.TabIndex = 18
        Me.cmdFont_Hinban.Text = "フォント..."
        '
        '_Label3_2
        '
        Me._Label3_2.Location = New System.Drawing.Point(8, 94)
        Me._Label3_2.Name = "_Label3_2"
        Me._Label3_2.Size = New System.Drawing.Size(110, 20)
        Me._Label3_2.TabIndex = 19
        Me._Label3_2.Text = "品名"
        '
        'lblFontName_Hinmei
        '
        Me.lblFontName_Hinmei.BackColor = System.Drawing.SystemColors.Window
        Me.lblFontName_Hinmei.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFontName_Hinmei.Location = New System.Drawing.Point(130, 94)
        Me.lblFontName_Hinmei.Name = "lblFontName_Hinmei"
        Me.lblFontName_Hinmei.Size = New System.Drawing.Size(120, 20)
        Me.lblFontName_Hinmei.TabIndex = 20
        '
        'lblFontSize_Hinmei
        '
        Me.lblFontSize_Hinmei.BackColor = System.Drawing.SystemColors.Window
        Me.lblFontSize_Hinmei.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFontSize_Hinmei.Location = New System.Drawing.Point(256, 94)
        Me.lblFontSize_Hinmei.Name = "lblFontSize_Hinmei"
        Me.lblFontSize_Hinmei.Size = New System.Drawing.Size(54, 20)
        Me.lblFontSize_Hinmei.TabIndex = 21
        '
        'lblFontStyle_Hinmei
        '
        Me.lblFontStyle_Hinmei.BackColor = System.Drawing.SystemColors.Window
        Me.lblFontStyle_Hinmei.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFontStyle_Hinmei.Location = New System.Drawing.Point(314, 94)
        Me.lblFontStyle_Hinmei.Name = "lblFontStyle_Hinmei"
        Me.lblFontStyle_Hinmei.Size = New System.Drawing.Size(54, 20)
        Me.lblFontStyle_Hinmei.TabIndex = 22
        '
        'lblAlign_Hinmei
        '
        Me.lblAlign_Hinmei.BackColor = System.Drawing.SystemColors.Window
        Me.lblAlign_Hinmei.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAlign_Hinmei.Location = New System.Drawing.Point(372, 94)
        Me.lblAlign_Hinmei.Name = "lblAlign_Hinmei"
        Me.lblAlign_Hinmei.Size = New System.Drawing.Size(42, 20)
        Me.lblAlign_Hinmei.TabIndex = 23
        '
        'picFontColor_Hinmei
        '
        Me.picFontColor_Hinmei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picFontColor_Hinmei.Location = New System.Drawing.Point(418, 94)
        Me.picFontColor_Hinmei.Name = "picFontColor_Hinmei"
        Me.picFontColor_Hinmei.Size = New System.Drawing.Size(30, 20)
        Me.picFontColor_Hinmei.TabIndex = 24
        '
        'cmdFont_Hinmei
        '
        Me.cmdFont_Hinmei.Location = New System.Drawing.Point(456, 92)
        Me.cmdFont_Hinmei.Name = "cmdFont_Hinmei"
        Me.cmdFont_Hinmei.Size = New System.Drawing.Size(80, 24)
        Me.cmdFont_Hinmei.TabIndex = 25
        Me.cmdFont_Hinmei.Text = "フォント..."
        '
        '_Label3_3
        '
        Me._Label3_3.Location = New System.Drawing.Point(8, 126)
        Me._Label3_3.Name = "_Label3_3"
        Me._Label3_3.Size = New System.Drawing.Size(110, 20)
        Me._Label3_3.TabIndex = 26
        Me._Label3_3.Text = "金額"
        '
        'lblFontName_Kingaku
        '
        Me.lblFontName_Kingaku.BackColor = System.Drawing.SystemColors.Window
        Me.lblFontName_Kingaku.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFontName_Kingaku.Location = New System.Drawing.Point(130, 126)
        Me.lblFontName_Kingaku.Name = "lblFontName_Kingaku"
        Me.lblFontName_Kingaku.Size = New System.Drawing.Size(120, 20)
        Me.lblFontName_Kingaku.TabIndex = 27
        '
        'lblFontSize_Kingaku
        '
        Me.lblFontSize_Kingaku.BackColor = System.Drawing.SystemColors.Window
        Me.lblFontSize_Kingaku.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFontSize_Kingaku.Location = New System.Drawing.Point(256, 126)
        Me.lblFontSize_Kingaku.Name = "lblFontSize_Kingaku"
        Me.lblFontSize_Kingaku.Size = New System.Drawing.Size(54, 20)
        Me.lblFontSize_Kingaku.TabIndex = 28
        '
        'lblFontStyle_Kingaku
        '
        Me.lblFontStyle_Kingaku.BackColor = System.Drawing.SystemColors.Window
        Me.lblFontStyle_Kingaku.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFontStyle_Kingaku.Location = New System.Drawing.Point(314, 126)
        Me.lblFontStyle_Kingaku.Name = "lblFontStyle_Kingaku"
        Me.lblFontStyle_Kingaku.Size = New System.Drawing.Size(54, 20)
        Me.lblFontStyle_Kingaku.TabIndex = 29
        '
        'lblAlign_Kingaku
        '
        Me.lblAlign_Kingaku.BackColor = System.Drawing.SystemColors.Window
        Me.lblAlign_Kingaku.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAlign_Kingaku.Location = New System.Drawing.Point(372, 126)
        Me.lblAlign_Kingaku.Name = "lblAlign_Kingaku"
        Me.lblAlign_Kingaku.Size = New System.Drawing.Size(42, 20)
        Me.lblAlign_Kingaku.TabIndex = 30
        '
        'picFontColor_Kingaku
        '
        Me.picFontColor_Kingaku.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picFontColor_Kingaku.Location = New System.Drawing.Point(418, 126)
        Me.picFontColor_Kingaku.Name = "picFontColor_Kingaku"
        Me.picFontColor_Kingaku.Size = New System.Drawing.Size(30, 20)
        Me.picFontColor_Kingaku.TabIndex = 31
        '
        'cmdFont_Kingaku
        '
        Me.cmdFont_Kingaku.Location = New System.Drawing.Point(456, 124)
        Me.cmdFont_Kingaku.Name = "cmdFont_Kingaku"
        Me.cmdFont_Kingaku.Size = New System.Drawing.Size(80, 24)
        Me.cmdFont_Kingaku.TabIndex = 32
        Me.cmdFont_Kingaku.Text = "フォント..."
        '
        '_Label3_4
        '
        Me._Label3_4.Location = New System.Drawing.Point(8, 158)
        Me._Label3_4.Name = "_Label3_4"
        Me._Label3_4.Size = New System.Drawing.Size(110, 20)
        Me._Label3_4.TabIndex = 33
        Me._Label3_4.Text = "消費税"
        '
        'lblFontName_Tax
        '
        Me.lblFontName_Tax.BackColor = System.Drawing.SystemColors.Window
        Me.lblFontName_Tax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFontName_Tax.Location = New System.Drawing.Point(130, 158)
        Me.lblFontName_Tax.Name = "lblFontName_Tax"
        Me.lblFontName_Tax.Size = New System.Drawing.Size(120, 20)
        Me.lblFontName_Tax.TabIndex = 34
        '
        'lblFontSize_Tax
        '
        Me.lblFontSize_Tax.BackColor = System.Drawing.SystemColors.Window
        Me.lblFontSize_Tax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFontSize_Tax.Location = New System.Drawing.Point(256, 158)
        Me.lblFontSize_Tax.Name = "lblFontSize_Tax"
        Me.lblFontSize_Tax.Size = New System.Drawing.Size(54, 20)
        Me.lblFontSize_Tax.TabIndex = 35
        '
        'lblFontStyle_Tax
        '
        Me.lblFontStyle_Tax.BackColor = System.Drawing.SystemColors.Window
        Me.lblFontStyle_Tax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFontStyle_Tax.Location = New System.Drawing.Point(314, 158)
        Me.lblFontStyle_Tax.Name = "lblFontStyle_Tax"
        Me.lblFontStyle_Tax.Size = New System.Drawing.Size(54, 20)
        Me.lblFontStyle_Tax.TabIndex = 36
        '
        'lblAlign_Tax
        '
        Me.lblAlign_Tax.BackColor = System.Drawing.SystemColors.Window
        Me.lblAlign_Tax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAlign_Tax.Location = New System.Drawing.Point(372, 158)
        Me.lblAlign_Tax.Name = "lblAlign_Tax"
        Me.lblAlign_Tax.Size = New System.Drawing.Size(42, 20)
        Me.lblAlign_Tax.TabIndex = 37
        '
        'picFontColor_Tax
        '
        Me.picFontColor_Tax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picFontColor_Tax.Location = New System.Drawing.Point(418, 158)
        Me.picFontColor_Tax.Name = "picFontColor_Tax"
        Me.picFontColor_Tax.Size = New System.Drawing.Size(30, 20)
        Me.picFontColor_Tax.TabIndex = 38
        '
        'cmdFont_Tax
        '
        Me.cmdFont_Tax.Location = New System.Drawing.Point(456, 156)
        Me.cmdFont_Tax.Name = "cmdFont_Tax"
        Me.cmdFont_Tax.Size = New System.Drawing.Size(80, 24)
        Me.cmdFont_Tax.TabIndex = 39
        Me.cmdFont_Tax.Text = "フォント..."
        '
        'CheckAlt
        '
        Me.CheckAlt.Location = New System.Drawing.Point(8, 190)
        Me.CheckAlt.Name = "CheckAlt"
        Me.CheckAlt.Size = New System.Drawing.Size(110, 20)
        Me.CheckAlt.TabIndex = 40
        Me.CheckAlt.Text = "備考"
        '
        'lblFontName_Alt
        '
        Me.lblFontName_Alt.BackColor = System.Drawing.SystemColors.Window
        Me.lblFontName_Alt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFontName_Alt.Location = New System.Drawing.Point(130, 190)
        Me.lblFontName_Alt.Name = "lblFontName_Alt"
        Me.lblFontName_Alt.Size = New System.Drawing.Size(120, 20)
        Me.lblFontName_Alt.TabIndex = 41
        '
        'lblFontSize_Alt
        '
        Me.lblFontSize_Alt.BackColor = System.Drawing.SystemColors.Window
        Me.lblFontSize_Alt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFontSize_Alt.Location = New System.Drawing.Point(256, 190)
        Me.lblFontSize_Alt.Name = "lblFontSize_Alt"
        Me.lblFontSize_Alt.Size = New System.Drawing.Size(54, 20)
        Me.lblFontSize_Alt.TabIndex = 42
        '
        'lblFontStyle_Alt
        '
        Me.lblFontStyle_Alt.BackColor = System.Drawing.SystemColors.Window
        Me.lblFontStyle_Alt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFontStyle_Alt.Location = New System.Drawing.Point(314, 190)
        Me.lblFontStyle_Alt.Name = "lblFontStyle_Alt"
        Me.lblFontStyle_Alt.Size = New System.Drawing.Size(54, 20)
        Me.lblFontStyle_Alt.TabIndex = 43
        '
        'lblAlign_Alt
        '
        Me.lblAlign_Alt.BackColor = System.Drawing.SystemColors.Window
        Me.lblAlign_Alt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAlign_Alt.Location = New System.Drawing.Point(372, 190)
        Me.lblAlign_Alt.Name = "lblAlign_Alt"
        Me.lblAlign_Alt.Size = New System.Drawing.Size(42, 20)
        Me.lblAlign_Alt.TabIndex = 44
        '
        'picFontColor_Alt
        '
        Me.picFontColor_Alt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picFontColor_Alt.Location = New System.Drawing.Point(418, 190)
        Me.picFontColor_Alt.Name = "picFontColor_Alt"
        Me.picFontColor_Alt.Size = New System.Drawing.Size(30, 20)
        Me.picFontColor_Alt.TabIndex = 45
        '
        'cmdFont_Alt
        '
        Me.cmdFont_Alt.Location = New System.Drawing.Point(456, 188)
        Me.cmdFont_Alt.Name = "cmdFont_Alt"
        Me.cmdFont_Alt.Size = New System.Drawing.Size(80, 24)
        Me.cmdFont_Alt.TabIndex = 46
        Me.cmdFont_Alt.Text = "フォント..."
        '
        'FrameHeader
        '
        Me.FrameHeader.Controls.Add(Me.Picture3)
        Me.FrameHeader.Location = New System.Drawing.Point(8, 8)
        Me.FrameHeader.Name = "FrameHeader"
        Me.FrameHeader.Size = New System.Drawing.Size(532, 56)
        Me.FrameHeader.TabIndex = 0
        Me.FrameHeader.Text = "見出し"
        '
        'Picture3
        '
        Me.Picture3.Controls.Add(Me.Label2)
        Me.Picture3.Controls.Add(Me.txtSale)
        Me.Picture3.Controls.Add(Me.PicColorH)
        Me.Picture3.Controls.Add(Me.cmdColorH)
        Me.Picture3.Location = New System.Drawing.Point(6, 16)
        Me.Picture3.Name = "Picture3"
        Me.Picture3.Size = New System.Drawing.Size(520, 34)
        Me.Picture3.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(2, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "文字"
        '
        'txtSale
        '
        Me.txtSale.Location = New System.Drawing.Point(44, 2)
        Me.txtSale.Name = "txtSale"
        Me.txtSale.Size = New System.Drawing.Size(240, 19)
        Me.txtSale.TabIndex = 1
        '
        'PicColorH
        '
        Me.PicColorH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicColorH.Location = New System.Drawing.Point(300, 2)
        Me.PicColorH.Name = "PicColorH"
        Me.PicColorH.Size = New System.Drawing.Size(30, 20)
        Me.PicColorH.TabIndex = 2
        '
        'cmdColorH
        '
        Me.cmdColorH.Location = New System.Drawing.Point(338, 0)
        Me.cmdColorH.Name = "cmdColorH"
        Me.cmdColorH.Size = New System.Drawing.Size(80, 24)
        Me.cmdColorH.TabIndex = 3
        Me.cmdColorH.Text = "背景色..."
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.Picture10)
        Me.Frame2.Location = New System.Drawing.Point(8, 72)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(532, 76)
        Me.Frame2.TabIndex = 1
        Me.Frame2.Text = "金額の記号"
        '
        'Picture10
        '
        Me.Picture10.Controls.Add(Me.cmbYMark)
        Me.Picture10.Controls.Add(Me._Label6_1)
        Me.Picture10.Controls.Add(Me._Label7_1)
        Me.Picture10.Controls.Add(Me._Label8_1)
        Me.Picture10.Controls.Add(Me.lblFontName_YMark)
        Me.Picture10.Controls.Add(Me.lblFontSize_YMark)
        Me.Picture10.Controls.Add(Me.lblFontStyle_Ymark)
        Me.Picture10.Controls.Add(Me.cmdFont_Ymark)
        Me.Picture10.Location = New System.Drawing.Point(6, 16)
        Me.Picture10.Name = "Picture10"
        Me.Picture10.Size = New System.Drawing.Size(520, 54)
        Me.Picture10.TabIndex = 0
        '
        'cmbYMark
        '
        Me.cmbYMark.Items.AddRange(New Object() {"「\」を付ける", "「円」を付ける", "何も付けない"})
        Me.cmbYMark.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYMark.Location = New System.Drawing.Point(2, 22)
        Me.cmbYMark.Name = "cmbYMark"
        Me.cmbYMark.Size = New System.Drawing.Size(130, 20)
        Me.cmbYMark.TabIndex = 0
        '
        '_Label6_1
        '
        Me._Label6_1.AutoSize = True
        Me._Label6_1.Location = New System.Drawing.Point(140, 2)
        Me._Label6_1.Name = "_Label6_1"
        Me._Label6_1.Size = New System.Drawing.Size(56, 16)
        Me._Label6_1.TabIndex = 1
        Me._Label6_1.Text = "フォント"
        '
        '_Label7_1
        '
        Me._Label7_1.AutoSize = True
        Me._Label7_1.Location = New System.Drawing.Point(266, 2)
        Me._Label7_1.Name = "_Label7_1"
        Me._Label7_1.Size = New System.Drawing.Size(56, 16)
        Me._Label7_1.TabIndex = 2
        Me._Label7_1.Text = "サイズ"
        '
        '_Label8_1
        '
        Me._Label8_1.AutoSize = True
        Me._Label8_1.Location = New System.Drawing.Point(324, 2)
        Me._Label8_1.Name = "_Label8_1"
        Me._Label8_1.Size = New System.Drawing.Size(56, 16)
        Me._Label8_1.TabIndex = 3
        Me._Label8_1.Text = "スタイル"
        '
        'lblFontName_YMark
        '
        Me.lblFontName_YMark.BackColor = System.Drawing.SystemColors.Window
        Me.lblFontName_YMark.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFontName_YMark.Location = New System.Drawing.Point(140, 22)
        Me.lblFontName_YMark.Name = "lblFontName_YMark"
        Me.lblFontName_YMark.Size = New System.Drawing.Size(120, 20)
        Me.lblFontName_YMark.TabIndex = 4
        '
        'lblFontSize_YMark
        '
        Me.lblFontSize_YMark.BackColor = System.Drawing.SystemColors.Window
        Me.lblFontSize_YMark.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFontSize_YMark.Location = New System.Drawing.Point(266, 22)
        Me.lblFontSize_YMark.Name = "lblFontSize_YMark"
        Me.lblFontSize_YMark.Size = New System.Drawing.Size(54, 20)
        Me.lblFontSize_YMark.TabIndex = 5
        '
        'lblFontStyle_Ymark
        '
        Me.lblFontStyle_Ymark.BackColor = System.Drawing.SystemColors.Window
        Me.lblFontStyle_Ymark.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFontStyle_Ymark.Location = New System.Drawing.Point(324, 22)
        Me.lblFontStyle_Ymark.Name = "lblFontStyle_Ymark"
        Me.lblFontStyle_Ymark.Size = New System.Drawing.Size(54, 20)
        Me.lblFontStyle_Ymark.TabIndex = 6
        '
        'cmdFont_Ymark
        '
        Me.cmdFont_Ymark.Location = New System.Drawing.Point(384, 20)
        Me.cmdFont_Ymark.Name = "cmdFont_Ymark"
        Me.cmdFont_Ymark.Size = New System.Drawing.Size(80, 24)
        Me.cmdFont_Ymark.TabIndex = 7
        Me.cmdFont_Ymark.Text = "フォント..."
        '
        'Frame4
        '
        Me.Frame4.Controls.Add(Me.Picture2)
        Me.Frame4.Location = New System.Drawing.Point(8, 156)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(532, 76)
        Me.Frame4.TabIndex = 2
        Me.Frame4.Text = "バーコード"
        '
        'Picture2
        '
        Me.Picture2.Controls.Add(Me.CheckBarCode)
        Me.Picture2.Controls.Add(Me.Label21)
        Me.Picture2.Controls.Add(Me.cmbJanImageHeight)
        Me.Picture2.Controls.Add(Me.OptionJanNum_1)
        Me.Picture2.Controls.Add(Me.OptionJanNum_0)
        Me.Picture2.Location = New System.Drawing.Point(6, 16)
        Me.Picture2.Name = "Picture2"
        Me.Picture2.Size = New System.Drawing.Size(520, 54)
        Me.Picture2.TabIndex = 0
        '
        'CheckBarCode
        '
        Me.CheckBarCode.Location = New System.Drawing.Point(2, 2)
        Me.CheckBarCode.Name = "CheckBarCode"
        Me.CheckBarCode.Size = New System.Drawing.Size(160, 20)
        Me.CheckBarCode.TabIndex = 0
        Me.CheckBarCode.Text = "バーコードを付ける"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(180, 6)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(60, 16)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "高さ(px)"
        '
        'cmbJanImageHeight
        '
        Me.cmbJanImageHeight.Items.AddRange(New Object() {"15", "20", "25", "30", "35", "40", "45", "50", "55", "60"})
        Me.cmbJanImageHeight.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbJanImageHeight.Location = New System.Drawing.Point(244, 2)
        Me.cmbJanImageHeight.Name = "cmbJanImageHeight"
        Me.cmbJanImageHeight.Size = New System.Drawing.Size(60, 20)
        Me.cmbJanImageHeight.TabIndex = 2
        '
        'OptionJanNum_1
        '
        Me.OptionJanNum_1.Location = New System.Drawing.Point(2, 28)
        Me.OptionJanNum_1.Name = "OptionJanNum_1"
        Me.OptionJanNum_1.Size = New System.Drawing.Size(160, 20)
        Me.OptionJanNum_1.TabIndex = 3
        Me.OptionJanNum_1.Text = "番号を付ける"
        '
        'OptionJanNum_0
        '
        Me.OptionJanNum_0.Location = New System.Drawing.Point(170, 28)
        Me.OptionJanNum_0.Name = "OptionJanNum_0"
        Me.OptionJanNum_0.Size = New System.Drawing.Size(160, 20)
        Me.OptionJanNum_0.TabIndex = 4
        Me.OptionJanNum_0.Text = "番号を付けない"
        '
        'ComboBox税込
        '
        Me.ComboBox税込.Items.AddRange(New Object() {"税抜価格を表示する", "税込価格を表示する"})
        Me.ComboBox税込.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox税込.Location = New System.Drawing.Point(8, 8)
        Me.ComboBox税込.Name = "ComboBox税込"
        Me.ComboBox税込.Size = New System.Drawing.Size(220, 20)
        Me.ComboBox税込.TabIndex = 0
        '
        'Frame消費税表示
        '
        Me.Frame消費税表示.Controls.Add(Me.Picture7)
        Me.Frame消費税表示.Location = New System.Drawing.Point(8, 40)
        Me.Frame消費税表示.Name = "Frame消費税表示"
        Me.Frame消費税表示.Size = New System.Drawing.Size(532, 170)
        Me.Frame消費税表示.TabIndex = 1
        Me.Frame消費税表示.Text = "税込価格の消費税表示"
        '
        'Picture7
        '
        Me.Picture7.Controls.Add(Me.Option税表示_0)
        Me.Picture7.Controls.Add(Me.Option税表示_1)
        Me.Picture7.Controls.Add(Me.Option税表示_2)
        Me.Picture7.Controls.Add(Me.Option税表示_3)
        Me.Picture7.Controls.Add(Me.Option税表示_4)
        Me.Picture7.Location = New System.Drawing.Point(6, 16)
        Me.Picture7.Name = "Picture7"
        Me.Picture7.Size = New System.Drawing.Size(520, 148)
        Me.Picture7.TabIndex = 0
        '
        'Option税表示_0
        '
        Me.Option税表示_0.Location = New System.Drawing.Point(2, 2)
        Me.Option税表示_0.Name = "Option税表示_0"
        Me.Option税表示_0.Size = New System.Drawing.Size(400, 20)
        Me.Option税表示_0.TabIndex = 0
        Me.Option税表示_0.Text = "表示しない"
        '
        'Option税表示_1
        '
        Me.Option税表示_1.Location = New System.Drawing.Point(2, 28)
        Me.Option税表示_1.Name = "Option税表示_1"
        Me.Option税表示_1.Size = New System.Drawing.Size(400, 20)
        Me.Option税表示_1.TabIndex = 1
        Me.Option税表示_1.Text = "(税込 10%)"
        '
        'Option税表示_2
        '
        Me.Option税表示_2.Location = New System.Drawing.Point(2, 54)
        Me.Option税表示_2.Name = "Option税表示_2"
        Me.Option税表示_2.Size = New System.Drawing.Size(400, 20)
        Me.Option税表示_2.TabIndex = 2
        Me.Option税表示_2.Text = "(本体価格 XXX円)"
        '
        'Option税表示_3
        '
        Me.Option税表示_3.Location = New System.Drawing.Point(2, 80)
        Me.Option税表示_3.Name = "Option税表示_3"
        Me.Option税表示_3.Size = New System.Drawing.Size(400, 20)
        Me.Option税表示_3.TabIndex = 3
        Me.Option税表示_3.Text = "(うち消費税 10% XXX円)"
        '
        'Option税表示_4
        '
        Me.Option税表示_4.Location = New System.Drawing.Point(2, 106)
        Me.Option税表示_4.Name = "Option税表示_4"
        Me.Option税表示_4.Size = New System.Drawing.Size(400, 20)
        Me.Option税表示_4.TabIndex = 4
        Me.Option税表示_4.Text = "(本体価格 XXX円、消費税 10% XXX円)"
        '
        'GroupBox税表示
        '
        Me.GroupBox税表示.Controls.Add(Me.RadioButton5)
        Me.GroupBox税表示.Controls.Add(Me.RadioButton3)
        Me.GroupBox税表示.Controls.Add(Me.RadioButton1)
        Me.GroupBox税表示.Controls.Add(Me.RadioButton2)
        Me.GroupBox税表示.Controls.Add(Me.RadioButton4)
        Me.GroupBox税表示.Controls.Add(Me.RadioButton6)
        Me.GroupBox税表示.Location = New System.Drawing.Point(8, 40)
        Me.GroupBox税表示.Name = "GroupBox税表示"
        Me.GroupBox税表示.Size = New System.Drawing.Size(532, 190)
        Me.GroupBox税表示.TabIndex = 2
        Me.GroupBox税表示.Text = "税抜価格の消費税表示"
        '
        'RadioButton5
        '
        Me.RadioButton5.Location = New System.Drawing.Point(8, 18)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(400, 20)
        Me.RadioButton5.TabIndex = 0
        Me.RadioButton5.Text = "表示しない"
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(8, 44)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(400, 20)
        Me.RadioButton3.TabIndex = 1
        Me.RadioButton3.Text = "(別途消費税 10%)"
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(8, 70)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(400, 20)
        Me.RadioButton1.TabIndex = 2
        Me.RadioButton1.Text = "＋消費税 10% XXX円"
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(8, 96)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(400, 20)
        Me.RadioButton2.TabIndex = 3
        Me.RadioButton2.Text = "＋消費税 10% \XXX"
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(8, 122)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(400, 20)
        Me.RadioButton4.TabIndex = 4
        Me.RadioButton4.Text = "税込価格 XXX円"
        '
        'RadioButton6
        '
        Me.RadioButton6.Location = New System.Drawing.Point(8, 148)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(400, 20)
        Me.RadioButton6.TabIndex = 5
        Me.RadioButton6.Text = "税込価格 \XXX"
        '
        'Picture11
        '
        Me.Picture11.Controls.Add(Me.CheckLogo)
        Me.Picture11.Controls.Add(Me.Label13)
        Me.Picture11.Controls.Add(Me.lblLogoName)
        Me.Picture11.Controls.Add(Me.cmdLogoName)
        Me.Picture11.Controls.Add(Me.cmdLogoClear)
        Me.Picture11.Controls.Add(Me.Label5)
        Me.Picture11.Controls.Add(Me.cmbLogoAlign)
        Me.Picture11.Controls.Add(Me.Frameリサイズ)
        Me.Picture11.Controls.Add(Me.picLogo)
        Me.Picture11.Location = New System.Drawing.Point(4, 4)
        Me.Picture11.Name = "Picture11"
        Me.Picture11.Size = New System.Drawing.Size(548, 328)
        Me.Picture11.TabIndex = 0
        '
        'CheckLogo
        '
        Me.CheckLogo.Location = New System.Drawing.Point(4, 4)
        Me.CheckLogo.Name = "CheckLogo"
        Me.CheckLogo.Size = New System.Drawing.Size(120, 20)
        Me.CheckLogo.TabIndex = 0
        Me.CheckLogo.Text = "ロゴを入れる"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(4, 34)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 16)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "ファイル"
        '
        'lblLogoName
        '
        Me.lblLogoName.BackColor = System.Drawing.SystemColors.Window
        Me.lblLogoName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLogoName.Location = New System.Drawing.Point(66, 30)
        Me.lblLogoName.Name = "lblLogoName"
        Me.lblLogoName.Size = New System.Drawing.Size(300, 20)
        Me.lblLogoName.TabIndex = 2
        '
        'cmdLogoName
        '
        Me.cmdLogoName.Location = New System.Drawing.Point(372, 28)
        Me.cmdLogoName.Name = "cmdLogoName"
        Me.cmdLogoName.Size = New System.Drawing.Size(80, 24)
        Me.cmdLogoName.TabIndex = 3
        Me.cmdLogoName.Text = "参照..."
        '
        'cmdLogoClear
        '
        Me.cmdLogoClear.Location = New System.Drawing.Point(458, 28)
        Me.cmdLogoClear.Name = "cmdLogoClear"
        Me.cmdLogoClear.Size = New System.Drawing.Size(70, 24)
        Me.cmdLogoClear.TabIndex = 4
        Me.cmdLogoClear.Text = "解除"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(4, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 16)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "配置"
        '
        'cmbLogoAlign
        '
        Me.cmbLogoAlign.Items.AddRange(New Object() {"右", "中央", "左"})
        Me.cmbLogoAlign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLogoAlign.Location = New System.Drawing.Point(66, 60)
        Me.cmbLogoAlign.Name = "cmbLogoAlign"
        Me.cmbLogoAlign.Size = New System.Drawing.Size(80, 20)
        Me.cmbLogoAlign.TabIndex = 6
        '
        'Frameリサイズ
        '
        Me.Frameリサイズ.Controls.Add(Me.Picture13)
        Me.Frameリサイズ.Location = New System.Drawing.Point(4, 92)
        Me.Frameリサイズ.Name = "Frameリサイズ"
        Me.Frameリサイズ.Size = New System.Drawing.Size(250, 120)
        Me.Frameリサイズ.TabIndex = 7
        Me.Frameリサイズ.Text = "サイズ (px)"
        '
        'Picture13
        '
        Me.Picture13.Controls.Add(Me.Label11)
        Me.Picture13.Controls.Add(Me.NUDLogoWidth)
        Me.Picture13.Controls.Add(Me.Label12)
        Me.Picture13.Controls.Add(Me.NUDLogoHeight)
        Me.Picture13.Controls.Add(Me.Check比率)
        Me.Picture13.Controls.Add(Me.cmdResize)
        Me.Picture13.Location = New System.Drawing.Point(6, 16)
        Me.Picture13.Name = "Picture13"
        Me.Picture13.Size = New System.Drawing.Size(238, 98)
        Me.Picture13.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(2, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 16)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "幅"
        '
        'NUDLogoWidth
        '
        Me.NUDLogoWidth.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NUDLogoWidth.Location = New System.Drawing.Point(44, 2)
        Me.NUDLogoWidth.Name = "NUDLogoWidth"
        Me.NUDLogoWidth.Size = New System.Drawing.Size(70, 19)
        Me.NUDLogoWidth.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(2, 34)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 16)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "高さ"
        '
        'NUDLogoHeight
        '
        Me.NUDLogoHeight.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NUDLogoHeight.Location = New System.Drawing.Point(44, 30)
        Me.NUDLogoHeight.Name = "NUDLogoHeight"
        Me.NUDLogoHeight.Size = New System.Drawing.Size(70, 19)
        Me.NUDLogoHeight.TabIndex = 3
        '
        'Check比率
        '
        Me.Check比率.Location = New System.Drawing.Point(2, 60)
        Me.Check比率.Name = "Check比率"
        Me.Check比率.Size = New System.Drawing.Size(130, 20)
        Me.Check比率.TabIndex = 4
        Me.Check比率.Text = "縦横比を保つ"
        '
        'cmdResize
        '
        Me.cmdResize.Location = New System.Drawing.Point(140, 58)
        Me.cmdResize.Name = "cmdResize"
        Me.cmdResize.Size = New System.Drawing.Size(80, 24)
        Me.cmdResize.TabIndex = 5
        Me.cmdResize.Text = "変更"
        '
        'picLogo
        '
        Me.picLogo.Controls.Add(Me.ImageLogo)
        Me.picLogo.AutoScroll = True
        Me.picLogo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picLogo.Location = New System.Drawing.Point(264, 92)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(270, 230)
        Me.picLogo.TabIndex = 8
        '
        'ImageLogo
        '
        Me.ImageLogo.Location = New System.Drawing.Point(0, 0)
        Me.ImageLogo.Name = "ImageLogo"
        Me.ImageLogo.Size = New System.Drawing.Size(100, 50)
        Me.ImageLogo.TabIndex = 0
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(556, 336)
        Me.WebBrowser1.TabIndex = 0
        '
        'cmd作成
        '
        Me.cmd作成.Location = New System.Drawing.Point(384, 400)
        Me.cmd作成.Name = "cmd作成"
        Me.cmd作成.Size = New System.Drawing.Size(88, 28)
        Me.cmd作成.TabIndex = 1
        Me.cmd作成.Text = "作成"
        '
        'cmdExplorer
        '
        Me.cmdExplorer.Location = New System.Drawing.Point(480, 400)
        Me.cmdExplorer.Name = "cmdExplorer"
        Me.cmdExplorer.Size = New System.Drawing.Size(88, 28)
        Me.cmdExplorer.TabIndex = 2
        Me.cmdExplorer.Text = "表示"
        '
        'frmTanafuda
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(580, 438)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmd作成)
        Me.Controls.Add(Me.cmdExplorer)
        Me.Controls.Add(Me.MainMenu1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MainMenuStrip = Me.MainMenu1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTanafuda"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "棚札作成ツール"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.FrameLot.ResumeLayout(False)
        Me.Picture8.ResumeLayout(False)
        Me.Frame8.ResumeLayout(False)
        Me.Picture19.ResumeLayout(False)
        Me.Frame7.ResumeLayout(False)
        Me.Picture18.ResumeLayout(False)
        Me.FrameKeisen.ResumeLayout(False)
        Me.Picture9.ResumeLayout(False)
        CType(Me.PicColorLine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame5.ResumeLayout(False)
        Me.Picture16.ResumeLayout(False)
        CType(Me.NUDCardHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDCardWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame6.ResumeLayout(False)
        Me.Picture17.ResumeLayout(False)
        CType(Me.NUDPaddingTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDPaddingBottom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDPaddingLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDPaddingRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Picture14.ResumeLayout(False)
        CType(Me.NUDBorderWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBorderColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFontColor_Header, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFontColor_Hinban, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFontColor_Hinmei, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFontColor_Kingaku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFontColor_Tax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFontColor_Alt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameHeader.ResumeLayout(False)
        Me.Picture3.ResumeLayout(False)
        CType(Me.PicColorH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Picture10.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Picture2.ResumeLayout(False)
        Me.Frame消費税表示.ResumeLayout(False)
        Me.Picture7.ResumeLayout(False)
        Me.GroupBox税表示.ResumeLayout(False)
        Me.Picture11.ResumeLayout(False)
        Me.Frameリサイズ.ResumeLayout(False)
        Me.Picture13.ResumeLayout(False)
        CType(Me.NUDLogoWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDLogoHeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picLogo.ResumeLayout(False)
        CType(Me.ImageLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
