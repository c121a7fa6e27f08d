<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmNefuda
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cmdQuit As System.Windows.Forms.Button
    Friend WithEvents mnuC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDefaultA As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDefaultB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents NUDCCount_0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDCCount_1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDCCount_4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDCCount_3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDCCount_2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDCardHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDCardWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDCardPaddingTop As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDCardPaddingRight As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDCardPaddingLeft As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDCardPaddingBottom As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDLogoHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDLogoWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDCCount_9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDCCount_8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDCCount_7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDCCount_6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDCCount_5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox消費税 As ComboBox
    Friend WithEvents CheckBoxCZeihyuji As CheckBox
    Friend WithEvents CheckBoxCKakaku As CheckBox
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents StatusLabelCounter As ToolStripStatusLabel
    Friend WithEvents StatusLabelDesignName As ToolStripStatusLabel

#Region "変数"

    'データレコード印刷単位拡張
    '２９の倍数でない数値（延べ）にした場合の対応
    Dim strCHinban() As String
    Dim strCHinmei() As String
    Dim strCPrice() As String
    Dim strCHontai() As String
    Dim strCJanCode() As String
    Dim strCJanNum() As String
    'スペース付加
    Dim strCYMark As String
    Dim strCEnMark As String
    Dim strCZeikomi As String
    Dim strCLogoString As String

    Dim strLogoA As String

    'カード＆ロゴファイル名
    Dim tempCLogoName As String

    Dim dblLogoComp As Double
    Dim dblLogoCompRev As Double
    Dim bytWhichtxt As Byte

    Dim boolPicLoaded As Boolean

    Dim strCDesignName As String


    Dim lngCount As Integer

    Dim strSampleFileName As String

    Dim blnDChanged As Boolean
    Dim intDummyPos As Short
#End Region
End Class
