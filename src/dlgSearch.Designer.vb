<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgSearch
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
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
	Public WithEvents btnFindRev As System.Windows.Forms.Button
	Public WithEvents txtFind As System.Windows.Forms.TextBox
	Public WithEvents CancelButton_Renamed As System.Windows.Forms.Button
	Public WithEvents btnFind As System.Windows.Forms.Button
	Public WithEvents Label1 As System.Windows.Forms.Label
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgSearch))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.btnFindRev = New System.Windows.Forms.Button
		Me.txtFind = New System.Windows.Forms.TextBox
		Me.CancelButton_Renamed = New System.Windows.Forms.Button
		Me.btnFind = New System.Windows.Forms.Button
		Me.Label1 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		Me.btnFindRev.BackColor = System.Drawing.SystemColors.Control
		Me.btnFindRev.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnFindRev.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnFindRev.Location = New System.Drawing.Point(120, 64)
		Me.btnFindRev.Name = "btnFindRev"
		Me.btnFindRev.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnFindRev.Size = New System.Drawing.Size(97, 25)
		Me.btnFindRev.TabIndex = 2
		Me.btnFindRev.Text = "前を検索(&R)"
		Me.btnFindRev.UseVisualStyleBackColor = True
		Me.txtFind.AcceptsReturn = True
		Me.txtFind.BackColor = System.Drawing.SystemColors.Window
		Me.txtFind.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFind.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFind.Location = New System.Drawing.Point(16, 32)
		Me.txtFind.MaxLength = 0
		Me.txtFind.Name = "txtFind"
		Me.txtFind.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFind.Size = New System.Drawing.Size(225, 19)
		Me.txtFind.TabIndex = 0
		Me.CancelButton_Renamed.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton_Renamed.Cursor = System.Windows.Forms.Cursors.Default
		Me.CancelButton_Renamed.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.CancelButton_Renamed.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CancelButton_Renamed.Location = New System.Drawing.Point(232, 64)
		Me.CancelButton_Renamed.Name = "CancelButton_Renamed"
		Me.CancelButton_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CancelButton_Renamed.Size = New System.Drawing.Size(97, 25)
		Me.CancelButton_Renamed.TabIndex = 3
		Me.CancelButton_Renamed.Text = "閉じる(&Q)"
		Me.CancelButton_Renamed.UseVisualStyleBackColor = True
		Me.btnFind.BackColor = System.Drawing.SystemColors.Control
		Me.btnFind.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnFind.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnFind.Location = New System.Drawing.Point(16, 64)
		Me.btnFind.Name = "btnFind"
		Me.btnFind.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnFind.Size = New System.Drawing.Size(97, 25)
		Me.btnFind.TabIndex = 1
		Me.btnFind.Text = "次を検索(&N)"
		Me.btnFind.UseVisualStyleBackColor = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(16, 16)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(193, 17)
		Me.Label1.TabIndex = 4
		Me.Label1.Text = "検索する文字列:"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.CancelButton_Renamed
		Me.ClientSize = New System.Drawing.Size(342, 102)
		Me.Controls.Add(btnFindRev)
		Me.Controls.Add(txtFind)
		Me.Controls.Add(CancelButton_Renamed)
		Me.Controls.Add(btnFind)
		Me.Controls.Add(Label1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(184, 251)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "dlgSearch"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "データ内検索"
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
