Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Public WithEvents line1e As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuUp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuDown As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents line0e As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFind As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuGridFont As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBrowser As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents line34 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuTax As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSettei As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTanafuda As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuCyoufu As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuDaicyo As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents line98 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuMakeCD As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAction As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuShowHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuVersion As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuWebsite As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuReadMe As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents line02 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuReg As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
End Class
