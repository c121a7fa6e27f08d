<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgTax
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
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents _Option丸め処理_2 As System.Windows.Forms.RadioButton
    Public WithEvents _Option丸め処理_1 As System.Windows.Forms.RadioButton
    Public WithEvents _Option丸め処理_0 As System.Windows.Forms.RadioButton
    Public WithEvents Picture3 As System.Windows.Forms.Panel
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents _Option基準_1 As System.Windows.Forms.RadioButton
    Public WithEvents _Option基準_0 As System.Windows.Forms.RadioButton
    Public WithEvents Picture1 As System.Windows.Forms.Panel
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents CancelButton_Renamed As System.Windows.Forms.Button
	Public WithEvents OKButton As System.Windows.Forms.Button
	Public WithEvents Option丸め処理 As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents Option基準 As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgTax))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.Picture3 = New System.Windows.Forms.Panel
        Me._Option丸め処理_2 = New System.Windows.Forms.RadioButton
        Me._Option丸め処理_1 = New System.Windows.Forms.RadioButton
        Me._Option丸め処理_0 = New System.Windows.Forms.RadioButton
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.Picture1 = New System.Windows.Forms.Panel
        Me._Option基準_1 = New System.Windows.Forms.RadioButton
        Me._Option基準_0 = New System.Windows.Forms.RadioButton
        Me.CancelButton_Renamed = New System.Windows.Forms.Button
        Me.OKButton = New System.Windows.Forms.Button
        Me.Option丸め処理 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Option基準 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Frame3.SuspendLayout()
        Me.Picture3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Picture1.SuspendLayout()
        CType(Me.Option丸め処理, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Option基準, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.Picture3)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(120, 12)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(193, 81)
        Me.Frame3.TabIndex = 5
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "小数点以下の処理"
        '
        'Picture3
        '
        Me.Picture3.BackColor = System.Drawing.SystemColors.Control
        Me.Picture3.Controls.Add(Me._Option丸め処理_2)
        Me.Picture3.Controls.Add(Me._Option丸め処理_1)
        Me.Picture3.Controls.Add(Me._Option丸め処理_0)
        Me.Picture3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture3.Location = New System.Drawing.Point(8, 16)
        Me.Picture3.Name = "Picture3"
        Me.Picture3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture3.Size = New System.Drawing.Size(177, 57)
        Me.Picture3.TabIndex = 16
        Me.Picture3.TabStop = True
        '
        '_Option丸め処理_2
        '
        Me._Option丸め処理_2.BackColor = System.Drawing.SystemColors.Control
        Me._Option丸め処理_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option丸め処理_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option丸め処理.SetIndex(Me._Option丸め処理_2, CType(2, Short))
        Me._Option丸め処理_2.Location = New System.Drawing.Point(96, 8)
        Me._Option丸め処理_2.Name = "_Option丸め処理_2"
        Me._Option丸め処理_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option丸め処理_2.Size = New System.Drawing.Size(67, 17)
        Me._Option丸め処理_2.TabIndex = 8
        Me._Option丸め処理_2.TabStop = True
        Me._Option丸め処理_2.Text = "切り上げ"
        Me._Option丸め処理_2.UseVisualStyleBackColor = True
        '
        '_Option丸め処理_1
        '
        Me._Option丸め処理_1.BackColor = System.Drawing.SystemColors.Control
        Me._Option丸め処理_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option丸め処理_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option丸め処理.SetIndex(Me._Option丸め処理_1, CType(1, Short))
        Me._Option丸め処理_1.Location = New System.Drawing.Point(16, 32)
        Me._Option丸め処理_1.Name = "_Option丸め処理_1"
        Me._Option丸め処理_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option丸め処理_1.Size = New System.Drawing.Size(89, 17)
        Me._Option丸め処理_1.TabIndex = 7
        Me._Option丸め処理_1.TabStop = True
        Me._Option丸め処理_1.Text = "四捨五入"
        Me._Option丸め処理_1.UseVisualStyleBackColor = True
        '
        '_Option丸め処理_0
        '
        Me._Option丸め処理_0.BackColor = System.Drawing.SystemColors.Control
        Me._Option丸め処理_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option丸め処理_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option丸め処理.SetIndex(Me._Option丸め処理_0, CType(0, Short))
        Me._Option丸め処理_0.Location = New System.Drawing.Point(16, 8)
        Me._Option丸め処理_0.Name = "_Option丸め処理_0"
        Me._Option丸め処理_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option丸め処理_0.Size = New System.Drawing.Size(73, 17)
        Me._Option丸め処理_0.TabIndex = 6
        Me._Option丸め処理_0.TabStop = True
        Me._Option丸め処理_0.Text = "切り捨て"
        Me._Option丸め処理_0.UseVisualStyleBackColor = True
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.Picture1)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(9, 12)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(105, 81)
        Me.Frame2.TabIndex = 2
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "価格基準"
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Control
        Me.Picture1.Controls.Add(Me._Option基準_1)
        Me.Picture1.Controls.Add(Me._Option基準_0)
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(16, 24)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(81, 49)
        Me.Picture1.TabIndex = 11
        '
        '_Option基準_1
        '
        Me._Option基準_1.BackColor = System.Drawing.SystemColors.Control
        Me._Option基準_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option基準_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option基準.SetIndex(Me._Option基準_1, CType(1, Short))
        Me._Option基準_1.Location = New System.Drawing.Point(0, 24)
        Me._Option基準_1.Name = "_Option基準_1"
        Me._Option基準_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option基準_1.Size = New System.Drawing.Size(72, 17)
        Me._Option基準_1.TabIndex = 4
        Me._Option基準_1.TabStop = True
        Me._Option基準_1.Text = "税込価格"
        Me._Option基準_1.UseVisualStyleBackColor = True
        '
        '_Option基準_0
        '
        Me._Option基準_0.BackColor = System.Drawing.SystemColors.Control
        Me._Option基準_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option基準_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option基準.SetIndex(Me._Option基準_0, CType(0, Short))
        Me._Option基準_0.Location = New System.Drawing.Point(0, 0)
        Me._Option基準_0.Name = "_Option基準_0"
        Me._Option基準_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option基準_0.Size = New System.Drawing.Size(72, 17)
        Me._Option基準_0.TabIndex = 3
        Me._Option基準_0.TabStop = True
        Me._Option基準_0.Text = "本体価格"
        Me._Option基準_0.UseVisualStyleBackColor = True
        '
        'CancelButton_Renamed
        '
        Me.CancelButton_Renamed.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton_Renamed.Cursor = System.Windows.Forms.Cursors.Default
        Me.CancelButton_Renamed.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton_Renamed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancelButton_Renamed.Location = New System.Drawing.Point(232, 111)
        Me.CancelButton_Renamed.Name = "CancelButton_Renamed"
        Me.CancelButton_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CancelButton_Renamed.Size = New System.Drawing.Size(81, 25)
        Me.CancelButton_Renamed.TabIndex = 10
        Me.CancelButton_Renamed.Text = "ｷｬﾝｾﾙ"
        Me.CancelButton_Renamed.UseVisualStyleBackColor = True
        '
        'OKButton
        '
        Me.OKButton.BackColor = System.Drawing.SystemColors.Control
        Me.OKButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.OKButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OKButton.Location = New System.Drawing.Point(136, 111)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OKButton.Size = New System.Drawing.Size(81, 25)
        Me.OKButton.TabIndex = 9
        Me.OKButton.Text = "O　K"
        Me.OKButton.UseVisualStyleBackColor = True
        '
        'dlgTax
        '
        Me.AcceptButton = Me.OKButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.CancelButton_Renamed
        Me.ClientSize = New System.Drawing.Size(325, 152)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.CancelButton_Renamed)
        Me.Controls.Add(Me.OKButton)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(184, 250)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgTax"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "消費税の価格基準"
        Me.Frame3.ResumeLayout(False)
        Me.Picture3.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Picture1.ResumeLayout(False)
        CType(Me.Option丸め処理, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Option基準, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
