Option Strict Off
Option Explicit On

Partial Friend Class frmTanafuda
    Inherits System.Windows.Forms.Form

    Private Sub frmTanafuda_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            ' GetDInitial runs first because every later step reads the state it loads, such as
            ' strLogoName, the logo size, CheckLogo and blnExistData.
            Call GetDInitial() 'データの読込
            intDummyPos = 0 '位置を示す変数の初期化

            ' The saved logo is shown at its saved size.
            If strLogoName <> "" Then
                ImageLogo.SizeMode = PictureBoxSizeMode.StretchImage
                ' With StretchImage the picture is scaled into the control, so the saved
                ' lngLogoWidth by lngLogoHeight box decides the on-screen size, not the file's own
                ' pixels.
                ImageLogo.Width = lngLogoWidth
                ImageLogo.Height = lngLogoHeight
                ImageLogo.Image = New Bitmap(Image.FromFile(strLogoName))
            Else
                ImageLogo.SizeMode = PictureBoxSizeMode.Normal
                ImageLogo.Image = Nothing
            End If
            ' SetLogoEnabled reads CheckLogo, so it must come after GetDInitial has set that box.
            SetLogoEnabled()

            ' Loading counts as unchanged, so closing straight away does not offer to save.
            blnDChanged = False

            ' blnExistData alone decides whether a tag build can be started, both here and after
            ' each build.
            If blnExistData = True Then
                cmd作成.Enabled = True
            Else
                cmd作成.Enabled = False
            End If

            TabControl1.SelectedIndex = 0 '最初に表示するページ
        Catch ex As Exception
            ' Inside the Catch the VB Err object is filled from the caught exception, so
            ' Err.Number and Err.Description describe ex.
            MsgBox("エラーが発生しました(frmTanafuda.Load)" & vbNewLine & "エラー番号: " & Str(Err.Number) & vbNewLine & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
            Err.Clear()
        End Try
    End Sub

    Private Sub cmd作成_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd作成.Click
        Try
            ' The start position is compared as text, so only the exact entry "1" skips the size
            ' check.
            If cmbStartPos.Text <> "1" Then
                ' Blank cells before the start position only keep their place at a fixed card size.
                If CheckCardHeight.CheckState = CheckState.Unchecked Or CheckCardWidth.CheckState = CheckState.Unchecked Then
                    MsgBox("出力の開始位置を 1 以外に指定するときは、" & vbNewLine & "カードの縦横のサイズを指定してください.", MsgBoxStyle.Information, "棚札作成")
                    TabControl1.SelectedIndex = 1
                    CheckCardHeight.Focus()
                    Exit Sub
                End If
            End If

            ' The buttons and the whole form are disabled so the user cannot start a second build
            ' or change values while this one runs.
            cmd作成.Enabled = False
            cmdExplorer.Enabled = False
            Me.Enabled = False
            ' The order matters: the form's values and the goods data are set before MakeHtmlFile
            ' builds the page.
            SetValues() '入力された値をセット
            SetSyouhin() '商品情報をセット
            MakeHtmlFile() 'HTMLファイルを作成する

            ' cmdExplorer is always re-enabled, but cmd作成 only while blnExistData is true,
            ' matching the rule in Load.
            If blnExistData = True Then
                cmd作成.Enabled = True
            End If
            cmdExplorer.Enabled = True
            Me.Enabled = True

            MsgBox("棚札を作成しました." & vbNewLine & "「表示」ボタンでブラウザが起動します.", MsgBoxStyle.Information, "はいぱー値札作成 EX")
            cmdExplorer.Focus()
        Catch ex As Exception
            ' The Catch restores the same enabled state as the success path, so a failed build
            ' does not leave the form disabled.
            If blnExistData = True Then
                cmd作成.Enabled = True
            End If
            cmdExplorer.Enabled = True
            Me.Enabled = True
            ' The cursor is reset in case the build left a wait cursor showing.
            Cursor.Current = Cursors.Default
            MsgBox("エラーが発生しました(frmTanafuda.作成)" & vbNewLine & "エラー番号: " & Str(Err.Number) & vbNewLine & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
            Err.Clear()
        End Try
    End Sub

    Private Sub cmdExplorer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExplorer.Click
        ' Dir returns an empty string when the file is missing, so nothing has been built yet.
        If Dir(strAppDataPath & "\temp.html") = "" Then
            MsgBox("表示するデータがまだありません.", MsgBoxStyle.Information, "棚札の表示")
            Exit Sub
        End If

        ' ShowExplorer is only reached once temp.html exists in strAppDataPath.
        ShowExplorer() 'ブラウザ上に表示する
    End Sub

    'デザイン更新確認
    Private Sub frmTanafuda_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' DesignChanged sets blnDChanged only for a named design, so an unnamed new design closes
        ' without this prompt.
        If strDesignName <> "" And blnDChanged = True Then
            ' Dir returns the bare file name of an existing file, so the prompt shows the name
            ' without its folder.
            Select Case MsgBox(Dir(strDesignName) & " は更新されています." & vbNewLine & "更新を保存しますか?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "デザインの変更確認")
                Case MsgBoxResult.Yes
                    WriteDesign() '保存してから閉じる
                Case MsgBoxResult.Cancel
                    ' Cancel keeps the form open and skips CheckBrowserClosed. No closes without
                    ' writing.
                    eventArgs.Cancel = True
                    Exit Sub
            End Select
        End If

        ' Reached after Yes, after No, and when there was nothing to save.
        Call CheckBrowserClosed()
    End Sub

    Private Sub frmTanafuda_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' SetValues runs once more after the form is gone, so the last values on the form stay in
        ' the shared settings.
        Call SetValues()
    End Sub

#Region "デザイン設定変更時"
    ''' <summary>
    ''' A new, unnamed design is never marked changed, and mnuDsgnSave keeps whatever state it had.
    ''' </summary>
    Private Sub DesignChanged()
        If strDesignName <> "" Then  '新規でない部分
            blnDChanged = True
            mnuDsgnSave.Enabled = True
        End If
    End Sub

    ' A font block is active (window colour, button on) or greyed, as GetDInitial shows it with
    ' the system colours Window and Control.
    Private Sub SetFontBlock(ByVal blnOn As Boolean, ByVal cmd As Button, ByVal ParamArray lbls() As Label)
        ' cmd is the block's font button. lbls are the labels that show its name, size, style and,
        ' where present, its alignment.
        cmd.Enabled = blnOn
        For Each lbl As Label In lbls
            ' IIf returns Object, and Option Strict Off lets it convert to Color implicitly.
            lbl.BackColor = IIf(blnOn, SystemColors.Window, SystemColors.Control)
        Next
    End Sub

    Private Sub SetLogoEnabled()
        Dim blnOn As Boolean = (CheckLogo.CheckState = CheckState.Checked)
        cmdLogoName.Enabled = blnOn
        cmdLogoClear.Enabled = blnOn
        cmbLogoAlign.Enabled = blnOn
        ' Disabling the frame also disables the size controls inside it.
        Frameリサイズ.Enabled = blnOn
    End Sub

    Private Sub CheckHeader_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckHeader.CheckedChanged
        ' Each check handler passes its own button and labels. The header, item-number and remarks
        ' blocks each have four labels, including the alignment label.
        SetFontBlock(CheckHeader.Checked, cmdFont_Header, lblFontName_Header, lblFontSize_Header, lblFontStyle_Header, lblAlign_Header)
        DesignChanged()
    End Sub

    Private Sub CheckGoodNum_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckGoodNum.CheckedChanged
        SetFontBlock(CheckGoodNum.Checked, cmdFont_Hinban, lblFontName_Hinban, lblFontSize_Hinban, lblFontStyle_Hinban, lblAlign_Hinban)
        DesignChanged()
    End Sub

    Private Sub CheckAlt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckAlt.CheckedChanged
        SetFontBlock(CheckAlt.Checked, cmdFont_Alt, lblFontName_Alt, lblFontSize_Alt, lblFontStyle_Alt, lblAlign_Alt)
        DesignChanged()
    End Sub

    Private Sub cmbYMark_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbYMark.SelectedIndexChanged
        ' The yen-mark block has no alignment label, matching the fixed right and left alignment
        ' of the mark cells.
        SetFontBlock(cmbYMark.Text <> "何も付けない", cmdFont_Ymark, lblFontName_YMark, lblFontSize_YMark, lblFontStyle_Ymark)
        DesignChanged()
    End Sub

    Private Sub CheckBarCode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBarCode.CheckedChanged
        ' The number options and the height apply only while the barcode is printed.
        OptionJanNum_0.Enabled = CheckBarCode.Checked
        ' Both radio buttons follow the barcode box, so the number choice stays stored even while
        ' it is disabled.
        OptionJanNum_1.Enabled = CheckBarCode.Checked
        cmbJanImageHeight.Enabled = CheckBarCode.Checked
        DesignChanged()
    End Sub

    Private Sub CheckLogo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckLogo.CheckedChanged
        SetLogoEnabled()
        DesignChanged()
    End Sub

    Private Sub Check比率_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check比率.CheckedChanged
        ' Checking it brings the height back to the picture's own ratio for the width shown.
        If Check比率.Checked AndAlso ImageLogo.Image IsNot Nothing Then
            ' For example, a 640x480 picture at width 200 gives 200*480/640 = 150, plus 0.5 =
            ' 150.5, and Int gives 150. At width 100 a 300x200 picture gives 66.67 + 0.5, which is
            ' 67.
            NUDLogoHeight.Value = Int(NUDLogoWidth.Value * ImageLogo.Image.Height / ImageLogo.Image.Width + 0.5)
        End If
        DesignChanged()
    End Sub

    ''' <summary>
    ''' A radio change raises CheckedChanged for both the button turned on and the one turned off,
    ''' so DesignChanged may run twice. It only sets flags, so that is harmless.
    ''' </summary>
    Private Sub Option_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionJanNum_0.CheckedChanged, OptionJanNum_1.CheckedChanged, OptionStyle_0.CheckedChanged, OptionStyle_1.CheckedChanged, Option税表示_0.CheckedChanged, Option税表示_1.CheckedChanged, Option税表示_2.CheckedChanged, Option税表示_3.CheckedChanged, Option税表示_4.CheckedChanged
        DesignChanged()
    End Sub

    ' intWhichFont tells dlgFont which block it reads and sets: 0 header, 1 item number, 2 name,
    ' 3 price, 4 tax, 5 remarks, 6 yen mark.
    Private Sub cmdFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFont_Header.Click, cmdFont_Hinban.Click, cmdFont_Hinmei.Click, cmdFont_Kingaku.Click, cmdFont_Tax.Click, cmdFont_Alt.Click, cmdFont_Ymark.Click
        ' The array order must match the index list above. IndexOf returns the position of the
        ' clicked button, which dlgFont reads through intWhichFont.
        intWhichFont = Array.IndexOf(New Object() {cmdFont_Header, cmdFont_Hinban, cmdFont_Hinmei, cmdFont_Kingaku, cmdFont_Tax, cmdFont_Alt, cmdFont_Ymark}, sender)
        ' DesignChanged follows whether or not the dialog changed anything.
        dlgFont.ShowDialog()
        DesignChanged()
    End Sub

    'ロゴ画像の選択
    Private Sub cmdLogoName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogoName.Click
        Try
            With OpenFileDialog1
                .FileName = ""
                .InitialDirectory = strMyDocPath
                .Filter = "画像ファイル(GIF,JPG,BMP)|*.gif;*.bmp;*.jpg;*.jpeg"
                .Title = "画像を開く"
                .CheckFileExists = True
                .CheckPathExists = True
                .ShowReadOnly = False
            End With
            If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' The chosen file goes to tempLogoName. strLogoName, which Load and WriteDesign
                ' use, is not changed here.
                tempLogoName = OpenFileDialog1.FileName
                lblLogoName.Text = SetLogoString(tempLogoName)
                ' AutoSize gives the picture's own size, which becomes the logo size. The picture is
                ' a 32-bit copy: Mono draws no 24-bit picture, such as a JPEG, on screen.
                ImageLogo.SizeMode = PictureBoxSizeMode.AutoSize
                ImageLogo.Image = New Bitmap(Image.FromFile(tempLogoName))
                ' These reads come after AutoSize has resized the control to the picture. A
                ' picture larger than the NumericUpDown maximum makes the assignment throw and
                ' lands in the Catch.
                NUDLogoWidth.Value = ImageLogo.Width
                NUDLogoHeight.Value = ImageLogo.Height
                DesignChanged()
            End If
        Catch ex As Exception
            MsgBox("エラーが発生しました(frmTanafuda.cmdLogoName)" & vbNewLine & "エラー番号: " & Str(Err.Number) & vbNewLine & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
            Err.Clear()
        End Try
    End Sub

    'ロゴの解除
    Private Sub cmdLogoClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogoClear.Click
        ' Clearing resets the name, the size and the picture together, so the size boxes never
        ' describe a logo that is gone.
        lblLogoName.Text = ""
        tempLogoName = ""
        NUDLogoWidth.Value = 0
        NUDLogoHeight.Value = 0
        ImageLogo.SizeMode = PictureBoxSizeMode.Normal
        ImageLogo.Image = Nothing
        DesignChanged()
    End Sub
#End Region

#Region "デザインファイル"
    'デザインを開く
    Private Sub mnuDsgnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDsgnOpen.Click
        Try
            ' This prompt offers only Yes and No, so opening cannot be cancelled here. Only Yes
            ' writes the current design before the dialog opens.
            If strDesignName <> "" And blnDChanged = True Then
                If MsgBox(Dir(strDesignName) & " は更新されています." & vbNewLine & "更新を保存しますか?", MsgBoxStyle.YesNo, "デザインの変更確認") = MsgBoxResult.Yes Then WriteDesign()
            End If
            With OpenFileDialog1
                .FileName = ""
                .InitialDirectory = strMyDocPath
                .Filter = "デザインファイル(*.dsn)|*.dsn"
                .Title = "ファイルを開く"
                .CheckFileExists = True
                .CheckPathExists = True
                .ShowReadOnly = False
            End With
            If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                strDesignName = OpenFileDialog1.FileName
                ' blnDChanged is reset after ReadDesign, so any change handlers that loading
                ' triggers do not leave the new design marked as changed.
                ReadDesign()
                Me.Text = "棚札作成ツール [" & Dir(strDesignName) & "]"
                blnDChanged = False
                mnuDsgnSave.Enabled = False
            End If
        Catch ex As Exception
            MsgBox("エラーが発生しました(frmTanafuda.mnuDsgnOpen)" & vbNewLine & "エラー番号: " & Str(Err.Number) & vbNewLine & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
            Err.Clear()
        End Try
    End Sub

    'デザインを保存 (新規のときは名前を付けて)
    Private Sub mnuDsgnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDsgnSave.Click
        Try
            ' Only a design with no file yet asks for a name. Cancelling leaves it unnamed and
            ' nothing is written.
            If strDesignName = "" Then
                With SaveFileDialog1
                    .InitialDirectory = strMyDocPath
                    .Filter = "デザインファイル(*.dsn)|*.dsn"
                    ' DefaultExt adds .dsn when the typed name has no extension.
                    .DefaultExt = "dsn"
                    .FileName = ""
                    .Title = "ファイルの保存"
                    .OverwritePrompt = True
                End With
                If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
                ' Once strDesignName is set, WriteDesign has a target and DesignChanged starts
                ' marking changes.
                strDesignName = SaveFileDialog1.FileName
            End If
            WriteDesign()
            Me.Text = "棚札作成ツール [" & Dir(strDesignName) & "]"
            blnDChanged = False
            mnuDsgnSave.Enabled = False
        Catch ex As Exception
            MsgBox("エラーが発生しました(frmTanafuda.mnuDsgnSave)" & vbNewLine & "エラー番号: " & Str(Err.Number) & vbNewLine & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the design on the form to strDesignName under the sections and keys ReadDesign
    ''' reads, taking the values through SetValues.
    ''' </summary>
    Private Sub WriteDesign()
        Dim i As Short
        ' The return value of each SetIniFile call is stored but not checked, and each call
        ' overwrites it.
        Dim OK As Integer
        ' SetValues runs first so the module variables written below reflect the form as it is
        ' now.
        SetValues()
        ' Indexes 0..6 follow the intWhichFont order. Index 6, the yen mark, gets no FontAlign or
        ' FontColor key, because its cells use fixed alignment and the price colour.
        For i = 0 To 6
            OK = SetIniFile(strDesignName, "FontName", CStr(i), strMFontName(i))
            ' Only the number is stored: a size of "12pt" is written as "12".
            OK = SetIniFile(strDesignName, "FontSize", CStr(i), Replace(strMFontSize(i), "pt", ""))
            OK = SetIniFile(strDesignName, "FontStyle", CStr(i), strMFontStyle(i))
            If i < 6 Then
                OK = SetIniFile(strDesignName, "FontAlign", CStr(i), strMFontAlign(i))
                OK = SetIniFile(strDesignName, "FontColor", CStr(i), strMFontColor(i))
            End If
        Next
        OK = SetIniFile(strDesignName, "BackColor", "H", strBackColorH)
        OK = SetIniFile(strDesignName, "Header", "string", strHeadString)
        ' Flags are written as their byte value, for example "1" for on.
        OK = SetIniFile(strDesignName, "Header", "check", CStr(bytHeader))
        OK = SetIniFile(strDesignName, "Line", "line", CStr(bytLine))
        OK = SetIniFile(strDesignName, "Line", "Color", strLineColor)
        OK = SetIniFile(strDesignName, "Bunkatsu", "W", CStr(intBunkatsuW))
        OK = SetIniFile(strDesignName, "Bunkatsu", "H", CStr(intBunkatsuH))
        OK = SetIniFile(strDesignName, "YMark", "Y", CStr(bytYMark))
        OK = SetIniFile(strDesignName, "Tax", "Style", CStr(bytTaxStyle))
        OK = SetIniFile(strDesignName, "Tax", "Style2", CStr(bytTaxStyle2))
        OK = SetIniFile(strDesignName, "Tax", "Zeikomi", CStr(bytZeikomi))
        OK = SetIniFile(strDesignName, "Make", "GN", CStr(bytGoodNum))
        OK = SetIniFile(strDesignName, "Make", "ALT", CStr(bytAlt))
        OK = SetIniFile(strDesignName, "Make", "BC", CStr(bytBarCode))
        OK = SetIniFile(strDesignName, "Make", "JN", CStr(bytJanNumber))
        OK = SetIniFile(strDesignName, "Make", "LG", CStr(bytLogo))
        OK = SetIniFile(strDesignName, "Logo", "Name", strLogoName)
        OK = SetIniFile(strDesignName, "Logo", "Align", strLogoAlign)
        OK = SetIniFile(strDesignName, "Logo", "W", CStr(lngLogoWidth))
        OK = SetIniFile(strDesignName, "Logo", "H", CStr(lngLogoHeight))
        OK = SetIniFile(strDesignName, "Border", "S", strWakuStyle)
        OK = SetIniFile(strDesignName, "Border", "W", strWakuWidth)
        OK = SetIniFile(strDesignName, "Border", "C", strWakuColor)
        OK = SetIniFile(strDesignName, "CHeight", "S", CStr(bytCardHeightStyle))
        OK = SetIniFile(strDesignName, "CHeight", "H", strCardHeight)
        OK = SetIniFile(strDesignName, "CWidth", "S", CStr(bytCardWidthStyle))
        OK = SetIniFile(strDesignName, "CWidth", "W", strCardWidth)
        ' Keys P0 to P3 keep the array order, which the preview maps as top, bottom, left and
        ' right.
        For i = 0 To 3
            OK = SetIniFile(strDesignName, "CPadding", "P" & CStr(i), strCardPadding(i))
        Next
        OK = SetIniFile(strDesignName, "Style", "M", CStr(bytStyle))
        ' The barcode image height is stored as plain text under section JAN, key TH.
        OK = SetIniFile(strDesignName, "JAN", "TH", CStr(intJanImageHeight))
    End Sub
#End Region
End Class
