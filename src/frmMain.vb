' Declares the main window of a Windows Forms application as a partial class. The constructor
' builds the base Form and then calls InitializeComponent, which sets up the controls held in the
' fields below. Dispose releases the component container before handing off to the base class.
' Every control field is Public and WithEvents, so handlers elsewhere in the class can attach with
' Handles clauses and outside code can reach the controls directly. The private fields after the
' region hold form-level state shared by the class's methods. With Option Strict Off, implicit
' narrowing conversions and late binding compile, while Option Explicit On still requires every
' variable to be declared.
Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "
	''' <summary>
	''' MyBase.New must run first so the Form exists before InitializeComponent sets up its child
	''' controls; skipping InitializeComponent would leave every control field Nothing.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'フォームオーバーライドは	コンポーネント一覧をクリーンアップするために dispose を実行します。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Managed resources are released only on an explicit Dispose, when Disposing is True;
		' during finalization the container is left alone because its members may already have
		' been collected.
		If Disposing Then
			' components stays Nothing when the designer created nothing that needs the container,
			' so this check avoids a NullReferenceException.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' Runs whatever the Disposing value is, so the base Form always gets to free its own
		' resources.
		MyBase.Dispose(Disposing)
	End Sub
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
    Public WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents _StatusBar1_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
    Public WithEvents cmdDaicyo As System.Windows.Forms.Button
    Public WithEvents cmdCyofu As System.Windows.Forms.Button
    ''' <summary>
    ''' A ColumnHeader only takes effect inside a ListView's Columns collection, and ListView1 is
    ''' the only ListView declared here.
    ''' </summary>
    Public WithEvents _ListView1_ColumnHeader_1 As System.Windows.Forms.ColumnHeader
    Public WithEvents _ListView1_ColumnHeader_2 As System.Windows.Forms.ColumnHeader
    Public WithEvents _ListView1_ColumnHeader_3 As System.Windows.Forms.ColumnHeader
    Public WithEvents _ListView1_ColumnHeader_4 As System.Windows.Forms.ColumnHeader
    Public WithEvents _ListView1_ColumnHeader_5 As System.Windows.Forms.ColumnHeader
    Public WithEvents _ListView1_ColumnHeader_6 As System.Windows.Forms.ColumnHeader
    Public WithEvents ListView1 As System.Windows.Forms.ListView
    Public WithEvents cmdTanafuda As System.Windows.Forms.Button
    Public WithEvents cmdQuit As System.Windows.Forms.Button
    Public WithEvents frameテキストボックス As System.Windows.Forms.GroupBox
    Public WithEvents mnuNew As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSaveAs As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents line046 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuEnd As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuCalcData As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents line8e As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuNewData As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuDelData As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPutData As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Public WithEvents すべてにチェックToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents すべてのチェックを解除ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Public WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Public WithEvents _Label1_6 As System.Windows.Forms.Label
    Public WithEvents cmdDown As System.Windows.Forms.Button
    Public WithEvents cmdUp As System.Windows.Forms.Button
    Public WithEvents FrameBarCode As System.Windows.Forms.GroupBox
    Public WithEvents picBarCode As System.Windows.Forms.Panel
	''' <summary>
	''' Fifteen PictureBoxes, suffixed 0 to 14, are separate fields rather than an array, so any
	''' code that walks them must name each one.
	''' </summary>
	Public WithEvents _Image1_0 As System.Windows.Forms.PictureBox
	Public WithEvents _Image1_1 As System.Windows.Forms.PictureBox
	Public WithEvents _Image1_2 As System.Windows.Forms.PictureBox
	Public WithEvents _Image1_3 As System.Windows.Forms.PictureBox
	Public WithEvents _Image1_4 As System.Windows.Forms.PictureBox
	Public WithEvents _Image1_5 As System.Windows.Forms.PictureBox
	Public WithEvents _Image1_6 As System.Windows.Forms.PictureBox
	Public WithEvents _Image1_7 As System.Windows.Forms.PictureBox
	Public WithEvents _Image1_8 As System.Windows.Forms.PictureBox
	Public WithEvents _Image1_9 As System.Windows.Forms.PictureBox
	Public WithEvents _Image1_10 As System.Windows.Forms.PictureBox
	Public WithEvents _Image1_11 As System.Windows.Forms.PictureBox
	Public WithEvents _Image1_12 As System.Windows.Forms.PictureBox
	Public WithEvents _Image1_13 As System.Windows.Forms.PictureBox
    Public WithEvents _Image1_14 As System.Windows.Forms.PictureBox
    Public WithEvents _OptionType_1 As System.Windows.Forms.RadioButton
    Public WithEvents _OptionType_0 As System.Windows.Forms.RadioButton
    Public WithEvents txt備考 As System.Windows.Forms.TextBox
    Public WithEvents cmdCalc As System.Windows.Forms.Button
    Public WithEvents cmdPutGrid As System.Windows.Forms.Button
    Public WithEvents cmdDelete As System.Windows.Forms.Button
    Public WithEvents cmd新規 As System.Windows.Forms.Button
    Public WithEvents txt本体価格 As System.Windows.Forms.TextBox
    Public WithEvents txt品番 As System.Windows.Forms.TextBox
    Public WithEvents txt商品名 As System.Windows.Forms.TextBox
    Public WithEvents txt価格 As System.Windows.Forms.TextBox
    Public WithEvents txtBarCode As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents lblCD As System.Windows.Forms.Label
    Public WithEvents _Label1_4 As System.Windows.Forms.Label
    Public WithEvents lbl消費税 As System.Windows.Forms.Label
    Public WithEvents _Label1_5 As System.Windows.Forms.Label
    Public WithEvents _Label1_0 As System.Windows.Forms.Label
    Public WithEvents _Label1_1 As System.Windows.Forms.Label
    Public WithEvents _Label1_2 As System.Windows.Forms.Label
    Public WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuReadExcel As System.Windows.Forms.ToolStripMenuItem

    Public WithEvents ToolStripStatusTax As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents ComboBoxTax As System.Windows.Forms.ComboBox
#End Region

    ''' <summary>
    ''' Class-level Dim fields are Private and start at 0, Nothing or False for each new form
    ''' instance.
    ''' </summary>
    Dim intRowPosition As Integer
    Dim strFileName As String
    ''' <summary>
    ''' Short is 16-bit, ranging from -32768 to 32767, which is narrower than the Integer fields
    ''' beside it; with Option Strict Off, an Integer assigned here converts implicitly and throws
    ''' OverflowException when it is out of range.
    ''' </summary>
    Dim intWhichText As Short
    Dim lngCDCount As Integer

    ''' <summary>
    ''' Starts as Nothing until assigned, so calling an instance method on it before then throws
    ''' NullReferenceException.
    ''' </summary>
    Dim excelFileName As String
    Dim blnBeExcel As Boolean

    Dim lngFindCount As Integer

    ''' <summary>
    ''' The 6 is the upper bound, not the length, so this holds seven Integers at indices 0 to 6,
    ''' one more than the six column header fields, all starting at 0.
    ''' </summary>
    Dim lngColumnWidth(6) As Integer

End Class
