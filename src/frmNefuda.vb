' Collects per-item card counts and layout settings, checks them, then runs value setup, item
' setup and HTML generation in sequence. The view button opens the browser only once ctemp.html
' exists under strAppDataPath. Several module-level variables are shared between handlers.
' blnExistData decides whether the create button is re-enabled, strCLogoName and tempCLogoName
' supply the logo file to reload, and blnDChanged drives the save prompt on close. Load must run
' GetCInitial before the checkbox-driven enabling logic, because that logic reads the checkbox
' states and logo names.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frmNefuda
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで必要です。"
	Public WithEvents lblJanCode_9 As System.Windows.Forms.Label
	Public WithEvents lblPrice_9 As System.Windows.Forms.Label
	Public WithEvents lblName_9 As System.Windows.Forms.Label
	Public WithEvents lblHinban_9 As System.Windows.Forms.Label
	Public WithEvents lblJanCode_8 As System.Windows.Forms.Label
	Public WithEvents lblPrice_8 As System.Windows.Forms.Label
	Public WithEvents lblName_8 As System.Windows.Forms.Label
	Public WithEvents lblHinban_8 As System.Windows.Forms.Label
	Public WithEvents lblJanCode_7 As System.Windows.Forms.Label
	Public WithEvents lblPrice_7 As System.Windows.Forms.Label
	Public WithEvents lblName_7 As System.Windows.Forms.Label
	Public WithEvents lblHinban_7 As System.Windows.Forms.Label
	Public WithEvents lblJanCode_6 As System.Windows.Forms.Label
	Public WithEvents lblPrice_6 As System.Windows.Forms.Label
	Public WithEvents lblName_6 As System.Windows.Forms.Label
	Public WithEvents lblHinban_6 As System.Windows.Forms.Label
	Public WithEvents lblJanCode_5 As System.Windows.Forms.Label
	Public WithEvents lblPrice_5 As System.Windows.Forms.Label
	Public WithEvents lblName_5 As System.Windows.Forms.Label
	Public WithEvents lblHinban_5 As System.Windows.Forms.Label
	Public WithEvents picCFontColor_4 As System.Windows.Forms.PictureBox
	Public WithEvents cmdCFont_4 As System.Windows.Forms.Button
	Public WithEvents CheckCHontai As System.Windows.Forms.CheckBox
	Public WithEvents lblCFontName_4 As System.Windows.Forms.Label
	Public WithEvents lblCFontSize_4 As System.Windows.Forms.Label
	Public WithEvents lblCFontStyle_4 As System.Windows.Forms.Label
	Public WithEvents lblCAlign_4 As System.Windows.Forms.Label
	Public WithEvents Label23 As System.Windows.Forms.Label
	''' <summary>
	''' There is one lblHontai label for each suffix 0 through 9, matching the ten NUDCCount
	''' counters that the create handler adds together.
	''' </summary>
	Public WithEvents lblHontai_9 As System.Windows.Forms.Label
	Public WithEvents lblHontai_8 As System.Windows.Forms.Label
	Public WithEvents lblHontai_7 As System.Windows.Forms.Label
	Public WithEvents lblHontai_6 As System.Windows.Forms.Label
	Public WithEvents lblHontai_5 As System.Windows.Forms.Label
	Public WithEvents lblHontai_4 As System.Windows.Forms.Label
	Public WithEvents lblHontai_3 As System.Windows.Forms.Label
	Public WithEvents lblHontai_2 As System.Windows.Forms.Label
	Public WithEvents lblHontai_1 As System.Windows.Forms.Label
	Public WithEvents lblHontai_0 As System.Windows.Forms.Label
#End Region 
	
	Private Sub cmdExplorer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExplorer.Click
		' Dir returns an empty string when no file matches, so the browser is never started before
		' the HTML file has been written at least once.
		If Dir(strAppDataPath & "\ctemp.html") = "" Then
			MsgBox("表示するデータがまだありません.", MsgBoxStyle.Information, "貼付用値札の表示")
			Exit Sub
		End If
		
		ShowExplorer() 'ブラウザ上に表示する
	End Sub
	
	Private Sub cmdQuit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdQuit.Click
		' A negative logo size blocks closing. The image is reloaded in Normal mode so the
		' PictureBox takes the bitmap's own width and height. Those values are then copied back
		' into both spin boxes, and the form stays open.
		If NUDLogoHeight.Value < 0 Or NUDLogoWidth.Value < 0 Then
			MsgBox("画像のサイズの値が不正です.", MsgBoxStyle.Critical, "画像の拡大/縮小")
			Image1.SizeMode = PictureBoxSizeMode.Normal
			Image1.Image = New Bitmap(Image.FromFile(strCLogoName))
			NUDLogoWidth.Value = Image1.Width
			NUDLogoHeight.Value = Image1.Height
			Exit Sub
		End If
		
		Me.Close()
	End Sub
	
	Private Sub cmd作成_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd作成.Click
		On Error GoTo ErrorHandler
		
		' This is the same recovery as on quit, but the image is reloaded from tempCLogoName
		' rather than strCLogoName.
		If NUDLogoHeight.Value < 0 Or NUDLogoWidth.Value < 0 Then
			MsgBox("画像のサイズの値が不正です.", MsgBoxStyle.Critical, "画像の拡大/縮小")
			Image1.SizeMode = PictureBoxSizeMode.Normal
			Image1.Image = New Bitmap(Image.FromFile(tempCLogoName))
			NUDLogoWidth.Value = Image1.Width
			NUDLogoHeight.Value = Image1.Height
			Exit Sub
		End If
		
		' An offset start position needs a known card size. Both the height and width checkboxes
		' must be checked, otherwise the second tab is shown with the height checkbox focused.
		If cmbStartPos.Text <> "1" Then
			If CheckCardHeight.CheckState = System.Windows.Forms.CheckState.Unchecked Or CheckCardWidth.CheckState = System.Windows.Forms.CheckState.Unchecked Then
				MsgBox("出力の開始位置を 1 以外に指定するときは、" & vbNewLine & "カードの縦横のサイズを指定してください.", MsgBoxStyle.Information, "貼付用値札作成")
				TabControl1.SelectedIndex = 1
				CheckCardHeight.Focus()
				Exit Sub
			End If
		End If
		
		
		' The ten counters are summed into the shared lngCount. A total of 0 is rejected, and so
		' is anything over 1000; for example 400 + 400 + 201 = 1001 fails. Both cases return to
		' the first tab.
		lngCount = 0
		lngCount = lngCount + NUDCCount_0.Value
		lngCount = lngCount + NUDCCount_1.Value
		lngCount = lngCount + NUDCCount_2.Value
		lngCount = lngCount + NUDCCount_3.Value
		lngCount = lngCount + NUDCCount_4.Value
		lngCount = lngCount + NUDCCount_5.Value
		lngCount = lngCount + NUDCCount_6.Value
		lngCount = lngCount + NUDCCount_7.Value
		lngCount = lngCount + NUDCCount_8.Value
		lngCount = lngCount + NUDCCount_9.Value
		
		If lngCount = 0 Then
			MsgBox("作成枚数が設定されていません.", MsgBoxStyle.Information, "貼付用値札作成")
			TabControl1.SelectedIndex = 0
			Exit Sub
		ElseIf lngCount > 1000 Then 
			MsgBox("作成枚数の合計は1,000枚以下でお願いします.", MsgBoxStyle.Information, "貼付用値札作成")
			TabControl1.SelectedIndex = 0
			Exit Sub
		End If
		
		' The whole form is disabled during generation so no second click can start a parallel
		' run. The three calls run in this fixed order. Afterwards the view button is always
		' re-enabled, but the create button only when blnExistData is True.
		cmd作成.Enabled = False
		cmdExplorer.Enabled = False
		Me.Enabled = False
		SetCValues() '入力された値をセット
		SetSyouhin() '商品情報をセット
		MakeCHtml() 'HTMLファイルを作成する
		
		If blnExistData = True Then
			cmd作成.Enabled = True
		End If
		cmdExplorer.Enabled = True
		Me.Enabled = True
		
		MsgBox("貼付用値札を作成しました." & vbNewLine & "「表示」ボタンでブラウザが起動します.", MsgBoxStyle.Information, "はいぱー値札作成 EX")
		cmdExplorer.Focus()
		Exit Sub
		
		
		
' Restores the same enabled states as the success path and resets the cursor, so an error never
' leaves the form disabled. The error number and description are then shown and cleared.
ErrorHandler: 
		If blnExistData = True Then
			cmd作成.Enabled = True
		End If
		cmdExplorer.Enabled = True
		Me.Enabled = True
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		MsgBox("エラーが発生しました(CMain.作成)" & vbNewLine & "エラー番号: " & Str(Err.Number) & vbNewLine & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
		Err.Clear()
	End Sub
	
	Private Sub frmNefuda_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		On Error GoTo ErrorHandler
		Dim intCount As Short
		
		
		
		' Card counts start at zero on every load, whatever they were in the previous session.
		ShowUpDownNumbers(Me)
		NUDCCount_0.Value = 0 '作成枚数リセット
		NUDCCount_1.Value = 0
		NUDCCount_2.Value = 0
		NUDCCount_3.Value = 0
		NUDCCount_4.Value = 0
		NUDCCount_5.Value = 0
		NUDCCount_6.Value = 0
		NUDCCount_7.Value = 0
		NUDCCount_8.Value = 0
		NUDCCount_9.Value = 0
		
		' Adds the JAN image heights 15 through 40 as strings, 26 entries in all.
		For intCount = 15 To 40
			cmbJanImageHeight.Items.Add(CStr(intCount))
		Next 
		Call GetCInitial() 'データの読込
		intDummyPos = 0 '位置を示す変数の初期化
		
		
		' Logo sizing controls are enabled only when CheckLogo is checked and tempCLogoName is not
		' empty. tempCLogoName is read here before the assignment below copies strCLogoName into
		' it. If the box is checked but no name is present, the sizes are also zeroed.
		Select Case CheckLogo.CheckState
			Case System.Windows.Forms.CheckState.Checked
				If tempCLogoName <> "" Then
					Frameリサイズ.Enabled = True
					NUDLogoWidth.Enabled = True
					NUDLogoHeight.Enabled = True
					Check比率.Enabled = True
					cmdResize.Enabled = True
					cmbCLogoAlign.Enabled = True
					
				Else
					NUDLogoWidth.Value = 0
					NUDLogoHeight.Value = 0
					Frameリサイズ.Enabled = False
					NUDLogoWidth.Enabled = False
					NUDLogoHeight.Enabled = False
					Check比率.Enabled = False
					cmdResize.Enabled = False
					cmbCLogoAlign.Enabled = False
					
				End If
				
			Case Else
				Frameリサイズ.Enabled = False
				NUDLogoWidth.Enabled = False
				NUDLogoHeight.Enabled = False
				Check比率.Enabled = False
				cmdResize.Enabled = False
				cmbCLogoAlign.Enabled = False
				
		End Select
		
		' A saved logo is shown stretched to lngCLogoWidth by lngCLogoHeight. tempCLogoName is set
		' so later size resets reload the same file, and boolPicLoaded records whether an image is
		' present.
		If strCLogoName <> "" Then
			Image1.SizeMode = PictureBoxSizeMode.StretchImage
			Image1.Width = lngCLogoWidth
			Image1.Height = lngCLogoHeight
			Image1.Image = New Bitmap(Image.FromFile(strCLogoName))
			tempCLogoName = strCLogoName
			SetComp()
			boolPicLoaded = True
		Else
			Image1.SizeMode = PictureBoxSizeMode.Normal
			Image1.Image = Nothing
			NUDLogoHeight.Value = 0
			NUDLogoWidth.Value = 0
			boolPicLoaded = False
		End If
		
		
		
		
		' The tax frame and the two-line option are available only while tax-included is checked.
		' Likewise, CheckBoxCZeihyuji and CheckCHontai are available only while CheckBoxCKakaku is
		' checked.
		If CheckCZeikomi.CheckState = System.Windows.Forms.CheckState.Checked Then
			FrameTax.Enabled = True
			Check2Dan.Enabled = True
		Else
			FrameTax.Enabled = False
			Check2Dan.Enabled = False
			
		End If
		
		If CheckBoxCKakaku.CheckState = System.Windows.Forms.CheckState.Checked Then
			CheckBoxCZeihyuji.Enabled = True
			CheckCHontai.Enabled = True
		Else
			CheckBoxCZeihyuji.Enabled = False
			CheckCHontai.Enabled = False
		End If
		
		' Control changes made while loading are not counted as edits, so closing straight after
		' load does not prompt to save the design.
		blnDChanged = False
		mnuCSave.Enabled = False
		
		If blnExistData = True Then
			cmd作成.Enabled = True
		Else
			cmd作成.Enabled = False
		End If
		
		
		TabControl1.SelectedIndex = 0 '最初に表示するページ
		Exit Sub
		
ErrorHandler: 
		MsgBox("エラーが発生しました(CMain.Load)" & vbNewLine & "エラー番号: " & Str(Err.Number) & vbNewLine & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
		Err.Clear()
		
	End Sub
	
	'デザイン更新確認
	Private Sub frmNefuda_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' The prompt appears only when a design file name is set and blnDChanged is True. Yes
		' writes the design and closes, and No closes without saving. Cancel keeps the form open
		' and returns before CheckBrowserClosed runs.
		Dim Cancel As Boolean = eventArgs.Cancel
		Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
		Dim response As Short
		
		If strCDesignName <> "" And blnDChanged = True Then
			response = MsgBox(Dir(strCDesignName) & " は更新されています." & vbNewLine & "更新を保存しますか?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "デザインの変更確認")
			If response = MsgBoxResult.Yes Then
				WriteCDesign() '保存してから閉じる
			ElseIf response = MsgBoxResult.Cancel Then 
				Cancel = True
				eventArgs.Cancel = Cancel
				Exit Sub
			End If
		End If
		
		eventArgs.Cancel = Cancel
		Call CheckBrowserClosed()
	End Sub
	
	
	Private Sub frmNefuda_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' SetCValues runs again after the form has closed, followed by ClearList.
		Call SetCValues()
		Call ClearList()
	End Sub
End Class
