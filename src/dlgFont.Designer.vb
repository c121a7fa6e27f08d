<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgFont
#Region "Windows フォーム デザイナで生成されたコード "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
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
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmbTani As System.Windows.Forms.ComboBox
	Public WithEvents cmbAlign As System.Windows.Forms.ComboBox
	Public WithEvents cmdColor As System.Windows.Forms.Button
	Public WithEvents picColor As System.Windows.Forms.PictureBox
	Public WithEvents cmbStyle As System.Windows.Forms.ComboBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents lblFontName As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Picture1 As System.Windows.Forms.Panel
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents List1 As System.Windows.Forms.ListBox
	Public WithEvents CancelButton_Renamed As System.Windows.Forms.Button
	Public WithEvents OKButton As System.Windows.Forms.Button
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgFont))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.Picture1 = New System.Windows.Forms.Panel
        Me.NUDFontSize = New System.Windows.Forms.NumericUpDown
        Me.cmbTani = New System.Windows.Forms.ComboBox
        Me.cmbAlign = New System.Windows.Forms.ComboBox
        Me.cmdColor = New System.Windows.Forms.Button
        Me.picColor = New System.Windows.Forms.PictureBox
        Me.cmbStyle = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblFontName = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.List1 = New System.Windows.Forms.ListBox
        Me.CancelButton_Renamed = New System.Windows.Forms.Button
        Me.OKButton = New System.Windows.Forms.Button
        Me.rtxSample = New System.Windows.Forms.RichTextBox
        Me.Frame1.SuspendLayout()
        Me.Picture1.SuspendLayout()
        CType(Me.NUDFontSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.Picture1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(216, 4)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(267, 188)
        Me.Frame1.TabIndex = 4
        Me.Frame1.TabStop = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Control
        Me.Picture1.Controls.Add(Me.NUDFontSize)
        Me.Picture1.Controls.Add(Me.cmbTani)
        Me.Picture1.Controls.Add(Me.cmbAlign)
        Me.Picture1.Controls.Add(Me.cmdColor)
        Me.Picture1.Controls.Add(Me.picColor)
        Me.Picture1.Controls.Add(Me.cmbStyle)
        Me.Picture1.Controls.Add(Me.Label5)
        Me.Picture1.Controls.Add(Me.lblFontName)
        Me.Picture1.Controls.Add(Me.Label4)
        Me.Picture1.Controls.Add(Me.Label3)
        Me.Picture1.Controls.Add(Me.Label2)
        Me.Picture1.Controls.Add(Me.Label1)
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(8, 16)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(253, 166)
        Me.Picture1.TabIndex = 5
        Me.Picture1.TabStop = True
        '
        'NUDFontSize
        '
        Me.NUDFontSize.Location = New System.Drawing.Point(64, 54)
        Me.NUDFontSize.Name = "NUDFontSize"
        Me.NUDFontSize.Size = New System.Drawing.Size(71, 19)
        Me.NUDFontSize.TabIndex = 19
        Me.NUDFontSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbTani
        '
        Me.cmbTani.BackColor = System.Drawing.SystemColors.Window
        Me.cmbTani.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbTani.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTani.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTani.Items.AddRange(New Object() {"pt", "mm"})
        Me.cmbTani.Location = New System.Drawing.Point(152, 54)
        Me.cmbTani.Name = "cmbTani"
        Me.cmbTani.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbTani.Size = New System.Drawing.Size(65, 20)
        Me.cmbTani.TabIndex = 18
        '
        'cmbAlign
        '
        Me.cmbAlign.BackColor = System.Drawing.SystemColors.Window
        Me.cmbAlign.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbAlign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAlign.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbAlign.Items.AddRange(New Object() {"右", "中央", "左"})
        Me.cmbAlign.Location = New System.Drawing.Point(64, 129)
        Me.cmbAlign.Name = "cmbAlign"
        Me.cmbAlign.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbAlign.Size = New System.Drawing.Size(153, 20)
        Me.cmbAlign.TabIndex = 10
        '
        'cmdColor
        '
        Me.cmdColor.BackColor = System.Drawing.SystemColors.Control
        Me.cmdColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdColor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdColor.Location = New System.Drawing.Point(122, 106)
        Me.cmdColor.Name = "cmdColor"
        Me.cmdColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdColor.Size = New System.Drawing.Size(43, 17)
        Me.cmdColor.TabIndex = 9
        Me.cmdColor.Text = "..."
        Me.cmdColor.UseVisualStyleBackColor = True
        '
        'picColor
        '
        Me.picColor.BackColor = System.Drawing.SystemColors.Control
        Me.picColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.picColor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picColor.Location = New System.Drawing.Point(64, 106)
        Me.picColor.Name = "picColor"
        Me.picColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picColor.Size = New System.Drawing.Size(54, 17)
        Me.picColor.TabIndex = 8
        Me.picColor.TabStop = False
        '
        'cmbStyle
        '
        Me.cmbStyle.BackColor = System.Drawing.SystemColors.Window
        Me.cmbStyle.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStyle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbStyle.Items.AddRange(New Object() {"通常", "太字", "斜体", "両方"})
        Me.cmbStyle.Location = New System.Drawing.Point(64, 80)
        Me.cmbStyle.Name = "cmbStyle"
        Me.cmbStyle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbStyle.Size = New System.Drawing.Size(153, 20)
        Me.cmbStyle.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(6, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(65, 17)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "フォント名:"
        '
        'lblFontName
        '
        Me.lblFontName.BackColor = System.Drawing.SystemColors.Window
        Me.lblFontName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFontName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFontName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblFontName.Location = New System.Drawing.Point(19, 19)
        Me.lblFontName.Name = "lblFontName"
        Me.lblFontName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFontName.Size = New System.Drawing.Size(217, 21)
        Me.lblFontName.TabIndex = 16
        Me.lblFontName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(6, 130)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(57, 17)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "行揃え:"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(6, 106)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(55, 17)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "文字色:"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(6, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(57, 17)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "スタイル:"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(57, 17)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "サイズ:"
        '
        'List1
        '
        Me.List1.BackColor = System.Drawing.SystemColors.Window
        Me.List1.Cursor = System.Windows.Forms.Cursors.Default
        Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List1.ItemHeight = 12
        Me.List1.Location = New System.Drawing.Point(8, 8)
        Me.List1.Name = "List1"
        Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List1.Size = New System.Drawing.Size(193, 184)
        Me.List1.Sorted = True
        Me.List1.TabIndex = 2
        '
        'CancelButton_Renamed
        '
        Me.CancelButton_Renamed.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton_Renamed.Cursor = System.Windows.Forms.Cursors.Default
        Me.CancelButton_Renamed.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton_Renamed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancelButton_Renamed.Location = New System.Drawing.Point(396, 205)
        Me.CancelButton_Renamed.Name = "CancelButton_Renamed"
        Me.CancelButton_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CancelButton_Renamed.Size = New System.Drawing.Size(81, 25)
        Me.CancelButton_Renamed.TabIndex = 1
        Me.CancelButton_Renamed.Text = "ｷｬﾝｾﾙ"
        Me.CancelButton_Renamed.UseVisualStyleBackColor = True
        '
        'OKButton
        '
        Me.OKButton.BackColor = System.Drawing.SystemColors.Control
        Me.OKButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.OKButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OKButton.Location = New System.Drawing.Point(308, 205)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OKButton.Size = New System.Drawing.Size(81, 25)
        Me.OKButton.TabIndex = 0
        Me.OKButton.Text = "O　K"
        Me.OKButton.UseVisualStyleBackColor = True
        '
        'rtxSample
        '
        Me.rtxSample.Location = New System.Drawing.Point(8, 198)
        Me.rtxSample.Name = "rtxSample"
        Me.rtxSample.ReadOnly = True
        Me.rtxSample.Size = New System.Drawing.Size(193, 32)
        Me.rtxSample.TabIndex = 5
        Me.rtxSample.TabStop = False
        Me.rtxSample.Text = ""
        '
        'dlgFont
        '
        Me.AcceptButton = Me.OKButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.CancelButton_Renamed
        Me.ClientSize = New System.Drawing.Size(495, 242)
        Me.Controls.Add(Me.rtxSample)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.CancelButton_Renamed)
        Me.Controls.Add(Me.OKButton)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(184, 250)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgFont"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "フォントの選択"
        Me.Frame1.ResumeLayout(False)
        Me.Picture1.ResumeLayout(False)
        CType(Me.NUDFontSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents NUDFontSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents rtxSample As System.Windows.Forms.RichTextBox
#End Region 
End Class
