Partial Class frmNefuda
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナにより生成されたコード "

	Public WithEvents Picture4 As System.Windows.Forms.Panel
    Public WithEvents cmbJanImageHeight As System.Windows.Forms.ComboBox
	Public WithEvents OptionNum_1 As System.Windows.Forms.RadioButton
	Public WithEvents OptionNum_0 As System.Windows.Forms.RadioButton
	Public WithEvents CheckJanCode As System.Windows.Forms.CheckBox
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents cmdCFont_2 As System.Windows.Forms.Button
    Public WithEvents picCFontColor_2 As System.Windows.Forms.PictureBox
    Public WithEvents cmdCFont_1 As System.Windows.Forms.Button
    Public WithEvents picCFontColor_1 As System.Windows.Forms.PictureBox
    Public WithEvents cmdCFont_0 As System.Windows.Forms.Button
    Public WithEvents picCFontColor_0 As System.Windows.Forms.PictureBox
    Public WithEvents CheckHinban As System.Windows.Forms.CheckBox
    Public WithEvents CheckName As System.Windows.Forms.CheckBox
    Public WithEvents lblCFontName_3 As System.Windows.Forms.Label
    Public WithEvents lblCFontSize_3 As System.Windows.Forms.Label
    Public WithEvents lblCFontStyle_3 As System.Windows.Forms.Label
    Public WithEvents lblCAlign_3 As System.Windows.Forms.Label
    Public WithEvents _Label6_0 As System.Windows.Forms.Label
    Public WithEvents lblCAlign_2 As System.Windows.Forms.Label
    Public WithEvents lblCFontStyle_2 As System.Windows.Forms.Label
    Public WithEvents lblCFontSize_2 As System.Windows.Forms.Label
    Public WithEvents lblCFontName_2 As System.Windows.Forms.Label
    Public WithEvents lblCAlign_1 As System.Windows.Forms.Label
    Public WithEvents lblCFontStyle_1 As System.Windows.Forms.Label
    Public WithEvents lblCFontSize_1 As System.Windows.Forms.Label
    Public WithEvents lblCFontName_1 As System.Windows.Forms.Label
    Public WithEvents lblCAlign_0 As System.Windows.Forms.Label
    Public WithEvents lblCFontStyle_0 As System.Windows.Forms.Label
    Public WithEvents lblCFontSize_0 As System.Windows.Forms.Label
    Public WithEvents lblCFontName_0 As System.Windows.Forms.Label
    Public WithEvents FrameCLogo As System.Windows.Forms.GroupBox
    Public WithEvents Picture5 As System.Windows.Forms.Panel
    Public WithEvents cmdResize As System.Windows.Forms.Button
    Public WithEvents Frameリサイズ As System.Windows.Forms.GroupBox
    Public WithEvents Picture13 As System.Windows.Forms.Panel
    Public WithEvents Check比率 As System.Windows.Forms.CheckBox
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents picClogo As System.Windows.Forms.Panel
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    Public WithEvents CheckLogo As System.Windows.Forms.CheckBox
    Public WithEvents cmdCLogo As System.Windows.Forms.Button
    Public WithEvents cmbCLogoAlign As System.Windows.Forms.ComboBox
    Public WithEvents cmdCClear As System.Windows.Forms.Button
    Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents _Label8_2 As System.Windows.Forms.Label
	Public WithEvents _Label7_1 As System.Windows.Forms.Label
	Public WithEvents lblCLogo As System.Windows.Forms.Label
	Public WithEvents FramePreview As System.Windows.Forms.GroupBox
    Public WithEvents wbCPreView As System.Windows.Forms.WebBrowser
#End Region 
End Class
