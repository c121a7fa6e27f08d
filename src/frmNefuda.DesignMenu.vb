' Handles the design menu of the price-tag form. It resets the form to one of two preset layouts,
' opens and saves design files (*.cdn), enables or disables the logo controls to match whether a
' logo is set, and derives the logo's aspect ratios. The open design's path lives in
' strCDesignName and its unsaved-edit flag in blnDChanged. Open and Save As store the chosen path
' first, then call ReadCDesign or WriteCDesign, then rebuild the window title from that path,
' clear the flag and disable Save. Before a reset or an open, a named design with unsaved edits
' brings up a Yes/No prompt that saves on Yes and discards on No.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Friend Class frmNefuda
    Inherits System.Windows.Forms.Form

    'ロゴ画像を一時的に保存するファイル名

    '作成時のリサイズ比率（編集時は無効）

    '現在「開いているデザイン」のファイル名

    '現在開いているデザインの「更新有無」

    Public WithEvents mnuCOpen As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses on the handlers below can bind to these menu
    ''' items; every reset, open and save here ends by setting mnuCSave.Enabled to False.
    ''' </summary>
    Public WithEvents mnuCSave As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuCSaveAs As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuCDefault As System.Windows.Forms.ToolStripMenuItem

    'ロゴのリサイズ
    Private Sub lblCLogo_Change()

        ' An empty lblCLogo.Text means no logo is chosen, and then the size boxes, ratio check,
        ' resize button, resize frame and alignment combo are all disabled together; any other
        ' text enables that same set, so both branches must list identical controls.
        On Error GoTo ErrorHandler

        'ロゴに関連するコントロールの有効化
        If lblCLogo.Text = "" Then
            NUDLogoHeight.Enabled = False
            NUDLogoWidth.Enabled = False

            Check比率.Enabled = False
            cmdResize.Enabled = False
            Frameリサイズ.Enabled = False

            cmbCLogoAlign.Enabled = False
        Else
            NUDLogoHeight.Enabled = True
            NUDLogoWidth.Enabled = True

            Check比率.Enabled = True
            cmdResize.Enabled = True
            Frameリサイズ.Enabled = True

            cmbCLogoAlign.Enabled = True
        End If

        Exit Sub
' Any runtime error jumps here, is shown with its number and description, and is cleared so the
' handler returns normally instead of passing the error on.
ErrorHandler:
        MsgBox("エラーが発生しました(lblCLogo.Change)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
        Err.Clear()
    End Sub

    'デザインメニューをクリックした時
    Public Sub mnuC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuC.DropDownOpening
        '名前が無い場合－保存はできない
        If strCDesignName = "" Then
            ' Only ever disables Save; when a name exists the item keeps whatever Enabled state it
            ' already had, so an unnamed design can be written only through Save As.
            mnuCSave.Enabled = False
        End If
    End Sub

    'デフォルトに戻す
    Public Sub mnuDefaultA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDefaultA.Click

        ' With Option Strict Off, the MsgBoxResult from MsgBox is converted to Short implicitly
        ' and compared back against MsgBoxResult.Yes.
        Dim ret As Short

        On Error GoTo ErrorHandler

        '途中でしたら、一度保存依頼
        If (strCDesignName <> "") And (blnDChanged = True) Then
            ' And evaluates both sides here; the prompt appears only for a named design with
            ' unsaved edits, so an unnamed design is reset without asking. Dir returns just the
            ' file-name part of the path when the file exists.
            ret = MsgBox(Dir(strCDesignName) & " は更新されています." & vbCrLf & "更新を保存しますか?", MsgBoxStyle.YesNo, "デザインの変更確認")
            ' Answering No falls through, and the reset goes ahead without writing the edits.
            If ret = MsgBoxResult.Yes Then WriteCDesign()
        End If

        'コントロールをデフォルトにする
        'ロゴ
        CheckLogo.CheckState = System.Windows.Forms.CheckState.Unchecked
        cmbCLogoAlign.Enabled = False

        '品番
        CheckHinban.CheckState = System.Windows.Forms.CheckState.Unchecked
        cmdCFont_0.Enabled = False

        '品名
        CheckName.CheckState = System.Windows.Forms.CheckState.Checked

        '価格
        CheckBoxCKakaku.CheckState = System.Windows.Forms.CheckState.Checked

        'ＪＡＮコード
        CheckJanCode.CheckState = System.Windows.Forms.CheckState.Checked
        OptionNum_1.Checked = True

        '枠線
        CheckCLine.CheckState = System.Windows.Forms.CheckState.Checked

        '枠数・枚数
        cmbCountH.Text = "9"
        ' These counts, with OptionStyle_0 and the 28 by 32 card size further down, are what set
        ' preset A apart from preset B; every other field is reset to the same value in both
        ' handlers.
        cmbCountW.Text = "5"

        '品名の初期値
        lblCFontName_0.Text = "ＭＳ Ｐゴシック"                                                          'フォント名
        lblCFontStyle_0.Text = "通常"                                                                     'フォントスタイル
        lblCAlign_0.Text = "左"                                                                           '位置
        ' Each hex string goes through DecBGR, and the result through ColorTranslator.FromOle,
        ' which reads an integer as an OLE (BGR-ordered) color; every color reset in both presets
        ' uses this same conversion.
        picCFontColor_0.BackColor = System.Drawing.ColorTranslator.FromOle(DecBGR("#000000")) 'フォント色

        '品番の初期値
        lblCFontName_1.Text = "ＭＳ Ｐゴシック"                                                          'フォント名
        lblCFontStyle_1.Text = "通常"                                                                     'フォントスタイル
        lblCAlign_1.Text = "左"                                                                           '位置
        picCFontColor_1.BackColor = System.Drawing.ColorTranslator.FromOle(DecBGR("#000000")) 'フォント色

        '価格の初期値
        lblCFontName_2.Text = "ＭＳ Ｐゴシック"                                                          'フォント名
        lblCFontStyle_2.Text = "太字"                                                                     'フォントスタイル
        lblCAlign_2.Text = "中央"                                                                         '位置
        picCFontColor_2.BackColor = System.Drawing.ColorTranslator.FromOle(DecBGR("#000000")) 'フォント色

        'ＪＡＮコード文字の初期値
        lblCFontName_3.Text = "ＭＳ Ｐゴシック"                                                          'フォント名
        lblCFontStyle_3.Text = "通常"                                                                     'フォントスタイル
        lblCAlign_3.Text = "左"                                                                           '位置
        picCFontColor_3.BackColor = System.Drawing.ColorTranslator.FromOle(DecBGR("#000000")) 'フォント色

        ' Sizes are kept as label text with a pt suffix; the price line (index 2) gets 12pt and
        ' the name, item-number and JAN text lines get 9pt.
        lblCFontSize_0.Text = "9pt"                                                                       'フォントサイズ
        lblCFontSize_1.Text = "9pt"                                                                       'フォントサイズ
        lblCFontSize_2.Text = "12pt"                                                                      'フォントサイズ
        lblCFontSize_3.Text = "9pt"                                                                       'フォントサイズ

        '枠線設定(デフォルト状態）
        CheckCLine.CheckState = System.Windows.Forms.CheckState.Checked                                   '枠線を表示
        ' Gray border color for preset A; preset B sets the same color earlier in its handler.
        lblCBorderColor.BackColor = System.Drawing.ColorTranslator.FromOle(DecBGR("#808080"))            '色
        'ロゴ名称と保存用文字列
        lblCLogo.Text = ""
        ' The logo label and tempCLogoName are cleared together so that no logo is carried into
        ' the reset design.
        tempCLogoName = ""

        'ロゴのずれを無しに
        cmbCLogoAlign.Text = "中央"
        cmbCLogoAlign.Enabled = False
        Frameリサイズ.Enabled = False
        '「幅」「高さ」を消去－ロゴ選択時に初期値をセットする
        NUDLogoWidth.Value = 0
        ' Zero width and height also make SetComp return at its first check, so no ratio is
        ' computed until a logo supplies real sizes.
        NUDLogoHeight.Value = 0
        NUDLogoWidth.Enabled = False
        NUDLogoHeight.Enabled = False
        Check比率.CheckState = System.Windows.Forms.CheckState.Unchecked '比率は維持しない
        Check比率.Enabled = False
        cmdResize.Enabled = False
        Image1.SizeMode = PictureBoxSizeMode.Normal
        ' Releasing the preview image and returning SizeMode to Normal leaves Image1 empty for the
        ' next logo.
        Image1.Image = Nothing

        '品名マーク
        cmbYMark.Text = "\ マーク"

        '消費税を表示
        CheckCZeikomi.CheckState = System.Windows.Forms.CheckState.Checked

        '2段書き
        Check2Dan.CheckState = System.Windows.Forms.CheckState.Unchecked

        '税込価格に（税抜き価格）
        CheckBoxCZeihyuji.CheckState = System.Windows.Forms.CheckState.Unchecked
        CheckCHontai.CheckState = System.Windows.Forms.CheckState.Unchecked

        '保存されていないにする
        Me.Text = "貼付用値札作成ツール"
        ' With the name empty, the save prompts above are skipped on the next reset or open, and
        ' mnuC_Click disables Save the next time the menu opens.
        strCDesignName = ""

        '値札のオプションをデフォルトに戻す
        OptionStyle_0.Checked = True
        ' All four card paddings go back to 1 in both presets.
        NUDCardPaddingTop.Value = 1
        NUDCardPaddingBottom.Value = 1
        NUDCardPaddingLeft.Value = 1
        NUDCardPaddingRight.Value = 1
        CheckCardHeight.CheckState = System.Windows.Forms.CheckState.Checked
        CheckCardWidth.CheckState = System.Windows.Forms.CheckState.Checked
        NUDCardHeight.Value = 28
        NUDCardWidth.Value = 32

        ' Switches to the second tab (index 1); open, Save and Save As do the same.
        TabControl1.SelectedIndex = 1

        '保存済みにする
        blnDChanged = False
        mnuCSave.Enabled = False

        'ＪＡＮコードの高さ初期化
        cmbJanImageHeight.Text = "40"

        '消費税の初期化
        ComboBox消費税.SelectedIndex = 1

        Exit Sub
ErrorHandler:
        ' The message names mnuCDefault for both presets.
        MsgBox("エラーが発生しました(mnuCDefault)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Resets to preset B by the same steps as preset A, except for 14 by 3 counts, OptionStyle_1,
    ''' an 18 by 56 card and the border color being set right after the line check; a change to the
    ''' shared defaults has to be made in both handlers.
    ''' </summary>
    Public Sub mnuDefaultB_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDefaultB.Click

        Dim ret As Short

        On Error GoTo ErrorHandler

        '途中でしたら、一度保存依頼
        If (strCDesignName <> "") And (blnDChanged = True) Then
            ret = MsgBox(Dir(strCDesignName) & " は更新されています." & vbCrLf & "更新を保存しますか?", MsgBoxStyle.YesNo, "デザインの変更確認")
            If ret = MsgBoxResult.Yes Then WriteCDesign()
        End If

        'コントロールをデフォルトにする
        'ロゴ
        CheckLogo.CheckState = System.Windows.Forms.CheckState.Unchecked
        cmbCLogoAlign.Enabled = False

        '品番
        CheckHinban.CheckState = System.Windows.Forms.CheckState.Unchecked
        cmdCFont_0.Enabled = False

        '品名
        CheckName.CheckState = System.Windows.Forms.CheckState.Checked

        '価格
        CheckBoxCKakaku.CheckState = System.Windows.Forms.CheckState.Checked

        'ＪＡＮコード
        CheckJanCode.CheckState = System.Windows.Forms.CheckState.Checked
        OptionNum_1.Checked = True

        '枠線
        CheckCLine.CheckState = System.Windows.Forms.CheckState.Checked

        'デフォルトの外枠色
        lblCBorderColor.BackColor = System.Drawing.ColorTranslator.FromOle(DecBGR("#808080"))

        '枠数・枚数
        cmbCountH.Text = "14"
        ' Preset B's counts; preset A uses 9 and 5.
        cmbCountW.Text = "3"

        '品名の初期値
        lblCFontName_0.Text = "ＭＳ Ｐゴシック"                                                          'フォント名
        lblCFontStyle_0.Text = "通常"                                                                     'フォントスタイル
        lblCAlign_0.Text = "左"                                                                           '位置
        picCFontColor_0.BackColor = System.Drawing.ColorTranslator.FromOle(DecBGR("#000000")) 'フォント色

        '品番の初期値
        lblCFontName_1.Text = "ＭＳ Ｐゴシック"                                                          'フォント名
        lblCFontStyle_1.Text = "通常"                                                                     'フォントスタイル
        lblCAlign_1.Text = "左"                                                                           '位置
        picCFontColor_1.BackColor = System.Drawing.ColorTranslator.FromOle(DecBGR("#000000")) 'フォント色

        '価格の初期値
        lblCFontName_2.Text = "ＭＳ Ｐゴシック"                                                          'フォント名
        lblCFontStyle_2.Text = "太字"                                                                     'フォントスタイル
        lblCAlign_2.Text = "中央"                                                                         '位置
        picCFontColor_2.BackColor = System.Drawing.ColorTranslator.FromOle(DecBGR("#000000")) 'フォント色

        'ＪＡＮコード文字の初期値
        lblCFontName_3.Text = "ＭＳ Ｐゴシック"                                                          'フォント名
        lblCFontStyle_3.Text = "通常"                                                                     'フォントスタイル
        lblCAlign_3.Text = "左"                                                                           '位置
        picCFontColor_3.BackColor = System.Drawing.ColorTranslator.FromOle(DecBGR("#000000")) 'フォント色

        lblCFontSize_0.Text = "9pt"                                                                       'フォントサイズ
        lblCFontSize_1.Text = "9pt"                                                                       'フォントサイズ
        lblCFontSize_2.Text = "12pt"                                                                      'フォントサイズ
        lblCFontSize_3.Text = "9pt"                                                                       'フォントサイズ

        '枠線設定(デフォルト状態）
        CheckCLine.CheckState = System.Windows.Forms.CheckState.Checked                                   '枠線を表示
        'ロゴ名称と保存用文字列
        lblCLogo.Text = ""
        tempCLogoName = ""

        'ロゴのずれを無しに
        cmbCLogoAlign.Text = "中央"
        cmbCLogoAlign.Enabled = False
        Frameリサイズ.Enabled = False
        '「幅」「高さ」を消去－ロゴ選択時に初期値をセットする
        NUDLogoWidth.Value = 0
        NUDLogoHeight.Value = 0
        NUDLogoWidth.Enabled = False
        NUDLogoHeight.Enabled = False
        Check比率.CheckState = System.Windows.Forms.CheckState.Unchecked '比率は維持しない
        Check比率.Enabled = False
        cmdResize.Enabled = False
        Image1.SizeMode = PictureBoxSizeMode.Normal
        Image1.Image = Nothing

        '品名マーク
        cmbYMark.Text = "\ マーク"

        '消費税を表示
        CheckCZeikomi.CheckState = System.Windows.Forms.CheckState.Checked

        '2段書き
        Check2Dan.CheckState = System.Windows.Forms.CheckState.Unchecked

        '税込価格に（税抜き価格）
        CheckBoxCZeihyuji.CheckState = System.Windows.Forms.CheckState.Unchecked
        CheckCHontai.CheckState = System.Windows.Forms.CheckState.Unchecked

        '保存されていないにする
        Me.Text = "貼付用値札作成ツール"
        strCDesignName = ""

        '値札のオプションをデフォルトに戻す
        OptionStyle_1.Checked = True
        NUDCardPaddingTop.Value = 1
        NUDCardPaddingBottom.Value = 1
        NUDCardPaddingLeft.Value = 1
        NUDCardPaddingRight.Value = 1
        CheckCardHeight.CheckState = System.Windows.Forms.CheckState.Checked
        CheckCardWidth.CheckState = System.Windows.Forms.CheckState.Checked
        NUDCardHeight.Value = 18
        ' Preset B's card is 18 high and 56 wide, against 28 by 32 in preset A.
        NUDCardWidth.Value = 56

        TabControl1.SelectedIndex = 1

        '保存済みにする
        blnDChanged = False
        mnuCSave.Enabled = False

        'ＪＡＮコードの高さ初期化
        cmbJanImageHeight.Text = "40"

        '消費税の初期化
        ComboBox消費税.SelectedIndex = 1

        Exit Sub
ErrorHandler:
        ' The same mnuCDefault label as preset A, so the message alone does not tell which preset
        ' failed.
        MsgBox("エラーが発生しました(mnuCDefault)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
        Err.Clear()
    End Sub

    'デザインを開く
    Public Sub mnuCOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCOpen.Click

        Dim ret As Short

        On Error GoTo ErrorHandler

        '途中でしたら、一度保存依頼
        If (strCDesignName <> "") And (blnDChanged = True) Then
            ret = MsgBox(Dir(strCDesignName) & " は更新されています." & vbCrLf & "更新を保存しますか?", MsgBoxStyle.YesNo, "デザインの変更確認")
            If ret = MsgBoxResult.Yes Then WriteCDesign()
        End If

        '設定ファイル参照
        With OpenFileDialog1
            ' FileName is blanked so the dialog preselects nothing, and CheckFileExists and
            ' CheckPathExists make it refuse names that do not exist, so ReadCDesign is reached
            ' only with an existing path.
            .FileName = ""
            .InitialDirectory = strMyDocPath
            .Filter = "デザインファイル(*.cdn)|*.cdn"
            .Title = "ファイルを開く"
            .CheckFileExists = True
            .CheckPathExists = True
            .ShowReadOnly = False
        End With
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' The path is stored before ReadCDesign is called and before the title is built from
            ' it.
            strCDesignName = OpenFileDialog1.FileName
            ReadCDesign()
            '"現在開いているデザイン"をセット
            Me.Text = "貼付用値札作成ツール [" & Dir(strCDesignName) & "]"
            TabControl1.SelectedIndex = 1

            'デフォルトのデザイン中
            blnDChanged = False
            mnuCSave.Enabled = False
        Else
            ' Cancelling leaves the current design, its name and its changed flag as they were; a
            ' save made at the prompt above still stands.
            Exit Sub
        End If

        Exit Sub
ErrorHandler:
        MsgBox("エラーが発生しました(mnuCOpen)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
        Err.Clear()
    End Sub

    'デザインを保存
    Public Sub mnuCSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCSave.Click

        '上書き保存する
        WriteCDesign()

        ' Save writes to strCDesignName as it stands, without asking for a path, and then does the
        ' same post-save steps as Save As.
        TabControl1.SelectedIndex = 1

        'デフォルトのデザイン中
        blnDChanged = False
        mnuCSave.Enabled = False
    End Sub

    'デザイン名を付けて保存
    Public Sub mnuCSaveAs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCSaveAs.Click

        On Error GoTo ErrorHandler

        '設定ファイルの保存
        With SaveFileDialog1
            .InitialDirectory = strMyDocPath
            .Filter = "デザインファイル(*.cdn)|*.cdn"
            ' DefaultExt adds .cdn when the typed name has no extension, and OverwritePrompt asks
            ' before replacing an existing file.
            .DefaultExt = "cdn"
            .FileName = ""
            .Title = "ファイルの保存"
            .OverwritePrompt = True
        End With
        ' On OK the chosen path becomes strCDesignName before WriteCDesign runs, so the title
        ' built afterwards shows the file just written.
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            'ファイル名取得
            strCDesignName = SaveFileDialog1.FileName

            '保存
            WriteCDesign()
            '"現在開いているデザイン"をセット
            Me.Text = "貼付用値札作成ツール [" & Dir(strCDesignName) & "]"
            TabControl1.SelectedIndex = 1

            'デフォルトのデザイン中
            blnDChanged = False
            mnuCSave.Enabled = False
        Else
            ' Cancelling keeps the previous name and changed flag.
            Exit Sub
        End If

        Exit Sub
ErrorHandler:
        MsgBox("エラーが発生しました(mnuCSaveAs)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
        Err.Clear()
    End Sub

    '画像の比率を設定
    Private Sub SetComp()

        ' Derives both logo aspect ratios from Image1's current size, not from the numeric width
        ' and height, which only act as a gate: a zero in either box, or an Image1 with no area,
        ' leaves dblLogoComp and dblLogoCompRev at their previous values.
        On Error GoTo ErrorHandler

        '入力が無効ならば値を返さない
        If NUDLogoWidth.Value = 0 Or NUDLogoHeight.Value = 0 Then
            Exit Sub
        Else
            '画像が読み込まれていない場合も返さない
            If Image1.Width <= 0 Or Image1.Height <= 0 Then
                Exit Sub
            End If
        End If

        '比率を計算
        If NUDLogoWidth.Value > 0 And NUDLogoHeight.Value > 0 Then
            ' Example: an Image1 200 wide and 100 high gives dblLogoComp = 100 / 200 = 0.5 and
            ' dblLogoCompRev = 200 / 100 = 2. Of these conditions, the If above only adds a
            ' rejection of negative values, since zero was already excluded.
            dblLogoComp = CDbl(Image1.Height) / CDbl(Image1.Width)          '高÷幅
            dblLogoCompRev = CDbl(Image1.Width) / CDbl(Image1.Height)       '幅÷高
        End If

        Exit Sub
ErrorHandler:
        ' The message labels this routine CMain.SetComp, and like the others it clears the error
        ' and returns.
        MsgBox("エラーが発生しました(CMain.SetComp)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
        Err.Clear()
    End Sub

End Class
