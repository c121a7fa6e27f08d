<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDaicyo
#Region "Windows フォーム デザイナによって生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents NUDLinesInPage As System.Windows.Forms.NumericUpDown
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents NUDPadding As System.Windows.Forms.NumericUpDown
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents NUDJanImageHeight As System.Windows.Forms.NumericUpDown
	Public WithEvents CheckPageNum As System.Windows.Forms.CheckBox
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents picLineColor As System.Windows.Forms.PictureBox
	Public WithEvents cmdLineColor As System.Windows.Forms.Button
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents picBackColor As System.Windows.Forms.PictureBox
	Public WithEvents cmdBackColor As System.Windows.Forms.Button
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents lblFont As System.Windows.Forms.Label
	Public WithEvents lblFontSize As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents cmdFont As System.Windows.Forms.Button
	Public WithEvents cmd作成 As System.Windows.Forms.Button
	Public WithEvents cmdExplorer As System.Windows.Forms.Button
	Public WithEvents cmdQuit As System.Windows.Forms.Button
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.Label1 = New System.Windows.Forms.Label
		Me.NUDLinesInPage = New System.Windows.Forms.NumericUpDown
		Me.Label2 = New System.Windows.Forms.Label
		Me.NUDPadding = New System.Windows.Forms.NumericUpDown
		Me.Label3 = New System.Windows.Forms.Label
		Me.NUDJanImageHeight = New System.Windows.Forms.NumericUpDown
		Me.CheckPageNum = New System.Windows.Forms.CheckBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.picLineColor = New System.Windows.Forms.PictureBox
		Me.cmdLineColor = New System.Windows.Forms.Button
		Me.Label5 = New System.Windows.Forms.Label
		Me.picBackColor = New System.Windows.Forms.PictureBox
		Me.cmdBackColor = New System.Windows.Forms.Button
		Me.Label6 = New System.Windows.Forms.Label
		Me.lblFont = New System.Windows.Forms.Label
		Me.lblFontSize = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.cmdFont = New System.Windows.Forms.Button
		Me.cmd作成 = New System.Windows.Forms.Button
		Me.cmdExplorer = New System.Windows.Forms.Button
		Me.cmdQuit = New System.Windows.Forms.Button
		CType(Me.NUDLinesInPage, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.NUDPadding, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.NUDJanImageHeight, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picLineColor, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picBackColor, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(12, 15)
		Me.Label1.Size = New System.Drawing.Size(130, 20)
		Me.Label1.Text = "1ページの行数"
		Me.Label1.Name = "Label1"
		Me.Label1.TabIndex = 0
		'
		'NUDLinesInPage
		'
		Me.NUDLinesInPage.Location = New System.Drawing.Point(150, 12)
		Me.NUDLinesInPage.Size = New System.Drawing.Size(70, 19)
		Me.NUDLinesInPage.Minimum = New Decimal(1)
		Me.NUDLinesInPage.Maximum = New Decimal(100)
		Me.NUDLinesInPage.Value = New Decimal(12)
		Me.NUDLinesInPage.Name = "NUDLinesInPage"
		Me.NUDLinesInPage.TabIndex = 1
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(12, 43)
		Me.Label2.Size = New System.Drawing.Size(130, 20)
		Me.Label2.Text = "セルの余白 (px)"
		Me.Label2.Name = "Label2"
		Me.Label2.TabIndex = 2
		'
		'NUDPadding
		'
		Me.NUDPadding.Location = New System.Drawing.Point(150, 40)
		Me.NUDPadding.Size = New System.Drawing.Size(70, 19)
		Me.NUDPadding.Maximum = New Decimal(50)
		Me.NUDPadding.Name = "NUDPadding"
		Me.NUDPadding.TabIndex = 3
		'
		'Label3
		'
		Me.Label3.Location = New System.Drawing.Point(12, 71)
		Me.Label3.Size = New System.Drawing.Size(130, 20)
		Me.Label3.Text = "バーコードの高さ (px)"
		Me.Label3.Name = "Label3"
		Me.Label3.TabIndex = 4
		'
		'NUDJanImageHeight
		'
		Me.NUDJanImageHeight.Location = New System.Drawing.Point(150, 68)
		Me.NUDJanImageHeight.Size = New System.Drawing.Size(70, 19)
		Me.NUDJanImageHeight.Minimum = New Decimal(1)
		Me.NUDJanImageHeight.Maximum = New Decimal(200)
		Me.NUDJanImageHeight.Value = New Decimal(40)
		Me.NUDJanImageHeight.Name = "NUDJanImageHeight"
		Me.NUDJanImageHeight.TabIndex = 5
		'
		'CheckPageNum
		'
		Me.CheckPageNum.Location = New System.Drawing.Point(12, 96)
		Me.CheckPageNum.Size = New System.Drawing.Size(208, 20)
		Me.CheckPageNum.Text = "ページ番号を付ける"
		Me.CheckPageNum.Name = "CheckPageNum"
		Me.CheckPageNum.TabIndex = 6
		'
		'Label4
		'
		Me.Label4.Location = New System.Drawing.Point(12, 127)
		Me.Label4.Size = New System.Drawing.Size(130, 20)
		Me.Label4.Text = "罫線の色"
		Me.Label4.Name = "Label4"
		Me.Label4.TabIndex = 7
		'
		'picLineColor
		'
		Me.picLineColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.picLineColor.Location = New System.Drawing.Point(150, 124)
		Me.picLineColor.Size = New System.Drawing.Size(40, 20)
		Me.picLineColor.Name = "picLineColor"
		Me.picLineColor.TabIndex = 8
		'
		'cmdLineColor
		'
		Me.cmdLineColor.Location = New System.Drawing.Point(196, 122)
		Me.cmdLineColor.Size = New System.Drawing.Size(60, 24)
		Me.cmdLineColor.Text = "変更..."
		Me.cmdLineColor.Name = "cmdLineColor"
		Me.cmdLineColor.TabIndex = 9
		'
		'Label5
		'
		Me.Label5.Location = New System.Drawing.Point(12, 157)
		Me.Label5.Size = New System.Drawing.Size(130, 20)
		Me.Label5.Text = "見出しの背景色"
		Me.Label5.Name = "Label5"
		Me.Label5.TabIndex = 10
		'
		'picBackColor
		'
		Me.picBackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.picBackColor.Location = New System.Drawing.Point(150, 154)
		Me.picBackColor.Size = New System.Drawing.Size(40, 20)
		Me.picBackColor.Name = "picBackColor"
		Me.picBackColor.TabIndex = 11
		'
		'cmdBackColor
		'
		Me.cmdBackColor.Location = New System.Drawing.Point(196, 152)
		Me.cmdBackColor.Size = New System.Drawing.Size(60, 24)
		Me.cmdBackColor.Text = "変更..."
		Me.cmdBackColor.Name = "cmdBackColor"
		Me.cmdBackColor.TabIndex = 12
		'
		'Label6
		'
		Me.Label6.Location = New System.Drawing.Point(12, 187)
		Me.Label6.Size = New System.Drawing.Size(60, 20)
		Me.Label6.Text = "フォント"
		Me.Label6.Name = "Label6"
		Me.Label6.TabIndex = 13
		'
		'lblFont
		'
		Me.lblFont.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblFont.Location = New System.Drawing.Point(76, 184)
		Me.lblFont.Size = New System.Drawing.Size(130, 20)
		Me.lblFont.Name = "lblFont"
		Me.lblFont.TabIndex = 14
		'
		'lblFontSize
		'
		Me.lblFontSize.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblFontSize.Location = New System.Drawing.Point(210, 184)
		Me.lblFontSize.Size = New System.Drawing.Size(40, 20)
		Me.lblFontSize.Name = "lblFontSize"
		Me.lblFontSize.TabIndex = 15
		'
		'Label7
		'
		Me.Label7.Location = New System.Drawing.Point(252, 187)
		Me.Label7.Size = New System.Drawing.Size(24, 20)
		Me.Label7.Text = "pt"
		Me.Label7.Name = "Label7"
		Me.Label7.TabIndex = 16
		'
		'cmdFont
		'
		Me.cmdFont.Location = New System.Drawing.Point(278, 182)
		Me.cmdFont.Size = New System.Drawing.Size(60, 24)
		Me.cmdFont.Text = "変更..."
		Me.cmdFont.Name = "cmdFont"
		Me.cmdFont.TabIndex = 17
		'
		'cmd作成
		'
		Me.cmd作成.Location = New System.Drawing.Point(12, 222)
		Me.cmd作成.Size = New System.Drawing.Size(110, 28)
		Me.cmd作成.Text = "商品台帳作成 (&D)"
		Me.cmd作成.Name = "cmd作成"
		Me.cmd作成.TabIndex = 18
		'
		'cmdExplorer
		'
		Me.cmdExplorer.Location = New System.Drawing.Point(125, 222)
		Me.cmdExplorer.Size = New System.Drawing.Size(100, 28)
		Me.cmdExplorer.Text = "表 示 (&P)"
		Me.cmdExplorer.Name = "cmdExplorer"
		Me.cmdExplorer.TabIndex = 19
		'
		'cmdQuit
		'
		Me.cmdQuit.Location = New System.Drawing.Point(238, 222)
		Me.cmdQuit.Size = New System.Drawing.Size(100, 28)
		Me.cmdQuit.Text = "閉じる(&Q)"
		Me.cmdQuit.Name = "cmdQuit"
		Me.cmdQuit.TabIndex = 20
		'
		'frmDaicyo
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.cmdQuit
		Me.ClientSize = New System.Drawing.Size(350, 262)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.NUDLinesInPage)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.NUDPadding)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.NUDJanImageHeight)
		Me.Controls.Add(Me.CheckPageNum)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.picLineColor)
		Me.Controls.Add(Me.cmdLineColor)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.picBackColor)
		Me.Controls.Add(Me.cmdBackColor)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.lblFont)
		Me.Controls.Add(Me.lblFontSize)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.cmdFont)
		Me.Controls.Add(Me.cmd作成)
		Me.Controls.Add(Me.cmdExplorer)
		Me.Controls.Add(Me.cmdQuit)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmDaicyo"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "商品台帳作成"
		CType(Me.NUDLinesInPage, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.NUDPadding, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.NUDJanImageHeight, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picLineColor, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picBackColor, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
