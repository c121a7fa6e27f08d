<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgReReg
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdReg = New System.Windows.Forms.Button()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(328, 72)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "試用期間が終了したか、日付が正しくありません." & vbCrLf & "引き続きご利用いただくには登録をお願いします."
        '
        'cmdReg
        '
        Me.cmdReg.Location = New System.Drawing.Point(154, 108)
        Me.cmdReg.Name = "cmdReg"
        Me.cmdReg.Size = New System.Drawing.Size(90, 25)
        Me.cmdReg.TabIndex = 1
        Me.cmdReg.Text = "登録..."
        '
        'cmdEnd
        '
        Me.cmdEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdEnd.Location = New System.Drawing.Point(254, 108)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(90, 25)
        Me.cmdEnd.TabIndex = 2
        Me.cmdEnd.Text = "終了"
        '
        'dlgReReg
        '
        Me.CancelButton = Me.cmdEnd
        Me.ClientSize = New System.Drawing.Size(360, 150)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdReg)
        Me.Controls.Add(Me.cmdEnd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgReReg"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "はいぱー値札作成 EX 試用期間終了"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdReg As System.Windows.Forms.Button
    Friend WithEvents cmdEnd As System.Windows.Forms.Button

End Class
