Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility

Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices.Marshal
Imports System.Security.Cryptography

Partial Friend Class frmTanafuda
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Restores every editor control from the settings file named by strDesignName. A missing file
    ''' leaves the form as it is. Any exception jumps to the Catch, so controls set before the
    ''' failing key keep their new values and the rest keep their old ones.
    ''' </summary>
    Private Sub ReadDesign()
        Dim retstr As String

        Try

            ' Dir returns an empty string when no file matches the path, so a missing design file
            ' ends the method here before any control is changed and before any error message can
            ' appear.
            If Dir(strDesignName) = "" Then
                Exit Sub
            End If

            ' Inside the With block, the dotted names and the undotted ones both refer to this
            ' form's controls, so the two spellings used below behave the same.
            With Me

                ' フォント名の読み込み
                lblFontName_Header.Text = GetIniFile(strDesignName, "FontName", "0")
                ' The index keys "0" to "6" stand for the same seven parts in every font section:
                ' header, item number, item name, price, tax, ALT and yen mark. FontName, FontSize
                ' and FontStyle read all seven, FontAlign and FontColor stop at "5". Font names
                ' are copied to the labels unchecked, so an empty value gives an empty label.
                lblFontName_Hinban.Text = GetIniFile(strDesignName, "FontName", "1")
                lblFontName_Hinmei.Text = GetIniFile(strDesignName, "FontName", "2")
                lblFontName_Kingaku.Text = GetIniFile(strDesignName, "FontName", "3")
                lblFontName_Tax.Text = GetIniFile(strDesignName, "FontName", "4")
                lblFontName_Alt.Text = GetIniFile(strDesignName, "FontName", "5")
                lblFontName_YMark.Text = GetIniFile(strDesignName, "FontName", "6")

                ' フォントサイズ
                retstr = GetIniFile(strDesignName, "FontSize", "0")
                ' A size is stored either as a bare number in points or with an "mm" suffix. The
                ' match ignores case, so "5MM" also counts. For example, "12" is shown as "12pt"
                ' and "5mm" is kept as "5mm".
                If VB.InStr(1, retstr, "mm", CompareMethod.Text) = 0 Then
                    .lblFontSize_Header.Text = retstr & "pt"
                Else
                    .lblFontSize_Header.Text = retstr
                End If
                ' Each of the seven size blocks repeats the same suffix test, so a change to the
                ' unit rule has to be made in all of them. An empty value has no "mm" and shows as
                ' "pt" alone.
                retstr = GetIniFile(strDesignName, "FontSize", "1")
                If VB.InStr(1, retstr, "mm", CompareMethod.Text) = 0 Then
                    .lblFontSize_Hinban.Text = retstr & "pt"
                Else
                    .lblFontSize_Hinban.Text = retstr
                End If
                retstr = GetIniFile(strDesignName, "FontSize", "2")
                If VB.InStr(1, retstr, "mm", CompareMethod.Text) = 0 Then
                    .lblFontSize_Hinmei.Text = retstr & "pt"
                Else
                    .lblFontSize_Hinmei.Text = retstr
                End If
                retstr = GetIniFile(strDesignName, "FontSize", "3")
                If VB.InStr(1, retstr, "mm", CompareMethod.Text) = 0 Then
                    .lblFontSize_Kingaku.Text = retstr & "pt"
                Else
                    .lblFontSize_Kingaku.Text = retstr
                End If
                retstr = GetIniFile(strDesignName, "FontSize", "4")
                If VB.InStr(1, retstr, "mm", CompareMethod.Text) = 0 Then
                    .lblFontSize_Tax.Text = retstr & "pt"
                Else
                    .lblFontSize_Tax.Text = retstr
                End If
                retstr = GetIniFile(strDesignName, "FontSize", "5")
                If VB.InStr(1, retstr, "mm", CompareMethod.Text) = 0 Then
                    .lblFontSize_Alt.Text = retstr & "pt"
                Else
                    .lblFontSize_Alt.Text = retstr
                End If
                retstr = GetIniFile(strDesignName, "FontSize", "6")
                If VB.InStr(1, retstr, "mm", CompareMethod.Text) = 0 Then
                    .lblFontSize_YMark.Text = retstr & "pt"
                Else
                    .lblFontSize_YMark.Text = retstr
                End If

                ' フォントの配置
                lblAlign_Header.Text = GetIniFile(strDesignName, "FontAlign", "0")
                ' There is no alignment key for index 6, so the yen mark's alignment is not
                ' stored.
                lblAlign_Hinban.Text = GetIniFile(strDesignName, "FontAlign", "1")
                lblAlign_Hinmei.Text = GetIniFile(strDesignName, "FontAlign", "2")
                lblAlign_Kingaku.Text = GetIniFile(strDesignName, "FontAlign", "3")
                lblAlign_Tax.Text = GetIniFile(strDesignName, "FontAlign", "4")
                lblAlign_Alt.Text = GetIniFile(strDesignName, "FontAlign", "5")

                ' フォントスタイル
                lblFontStyle_Header.Text = GetIniFile(strDesignName, "FontStyle", "0")
                lblFontStyle_Hinban.Text = GetIniFile(strDesignName, "FontStyle", "1")
                lblFontStyle_Hinmei.Text = GetIniFile(strDesignName, "FontStyle", "2")
                lblFontStyle_Kingaku.Text = GetIniFile(strDesignName, "FontStyle", "3")
                lblFontStyle_Tax.Text = GetIniFile(strDesignName, "FontStyle", "4")
                lblFontStyle_Alt.Text = GetIniFile(strDesignName, "FontStyle", "5")
                lblFontStyle_Ymark.Text = GetIniFile(strDesignName, "FontStyle", "6")

                ' フォント色
                picFontColor_Header.BackColor = ColorTranslator.FromOle(DecBGR(GetIniFile(strDesignName, "FontColor", "0")))
                ' ColorTranslator.FromOle reads an OLE color, which has red in the low byte, then
                ' green, then blue. The Integer from DecBGR is read in that layout. No FontColor
                ' key is read for index 6, so the yen-mark color is not restored here.
                picFontColor_Hinban.BackColor = ColorTranslator.FromOle(DecBGR(GetIniFile(strDesignName, "FontColor", "1")))
                picFontColor_Hinmei.BackColor = ColorTranslator.FromOle(DecBGR(GetIniFile(strDesignName, "FontColor", "2")))
                picFontColor_Kingaku.BackColor = ColorTranslator.FromOle(DecBGR(GetIniFile(strDesignName, "FontColor", "3")))
                picFontColor_Tax.BackColor = ColorTranslator.FromOle(DecBGR(GetIniFile(strDesignName, "FontColor", "4")))
                picFontColor_Alt.BackColor = ColorTranslator.FromOle(DecBGR(GetIniFile(strDesignName, "FontColor", "5")))

                ' 背景
                .PicColorH.BackColor = ColorTranslator.FromOle(DecBGR(GetIniFile(strDesignName, "BackColor", "H")))

                ' ヘッダー
                .txtSale.Text = GetIniFile(strDesignName, "Header", "string")

                ' 罫線
                .Check罫線.CheckState = CByte(GetIniFile(strDesignName, "Line", "line"))

                ' テーブル作成
                .cmbCountW.Text = GetIniFile(strDesignName, "Bunkatsu", "W")
                ' The grid counts are copied into the combo text with no numeric check.
                .cmbCountH.Text = GetIniFile(strDesignName, "Bunkatsu", "H")

                ' 金額に「円」を追加
                Select Case CByte(GetIniFile(strDesignName, "YMark", "Y"))
                    ' The key is converted by CByte inside the Select. Empty or non-numeric text,
                    ' or a number outside 0 to 255, throws into the Catch. A number from 3 to 255
                    ' matches no case and leaves the combo and the yen-mark controls as they were.
                    Case 0 '\マーク
                        .cmbYMark.Text = "「\」を付ける"
                        .cmdFont_Ymark.Enabled = True
                        .lblFontName_YMark.BackColor = SystemColors.Window
                        .lblFontSize_YMark.BackColor = SystemColors.Window
                        .lblFontStyle_Ymark.BackColor = SystemColors.Window

                    Case 1 '円マーク
                        .cmbYMark.Text = "「円」を付ける"
                        .cmdFont_Ymark.Enabled = True
                        .lblFontName_YMark.BackColor = SystemColors.Window
                        .lblFontSize_YMark.BackColor = SystemColors.Window
                        .lblFontStyle_Ymark.BackColor = SystemColors.Window

                    ' With no mark, the yen-mark labels get the gray Control color and its font
                    ' button is disabled, the same look used below for parts whose checkbox is
                    ' cleared.
                    Case 2 'マークなし
                        .cmbYMark.Text = "何も付けない"
                        .lblFontName_YMark.BackColor = SystemColors.Control
                        .lblFontSize_YMark.BackColor = SystemColors.Control
                        .lblFontStyle_Ymark.BackColor = SystemColors.Control
                        .cmdFont_Ymark.Enabled = False
                End Select

                ' 消費税
                retstr = GetIniFile(strDesignName, "Tax", "Style")
                ' An unknown or missing value falls back to "2".
                Select Case retstr
                    ' The match is on exact text, so "02" or " 2" is not "2" and takes the Case
                    ' Else branch.
                    Case "0"
                        Option税表示_0.Checked = True
                    Case "1"
                        Option税表示_1.Checked = True
                    Case "2"
                        Option税表示_2.Checked = True
                    Case "3"
                        Option税表示_3.Checked = True
                    Case "4"
                        Option税表示_4.Checked = True
                    Case Else
                        Option税表示_2.Checked = True
                End Select
                retstr = GetIniFile(strDesignName, "Tax", "Style2")
                ' The stored number does not follow the RadioButton numbering. "1" maps to
                ' RadioButton3, and that is also the fallback for unknown or missing values.
                ' Saving must use the same mapping.
                Select Case retstr
                    ' As a worked case, a stored "2" checks RadioButton1 and "5" checks
                    ' RadioButton6. "4" is the only value whose number matches its RadioButton.
                    Case "0"
                        RadioButton5.Checked = True
                    Case "1"
                        RadioButton3.Checked = True
                    Case "2"
                        RadioButton1.Checked = True
                    Case "3"
                        RadioButton2.Checked = True
                    Case "4"
                        RadioButton4.Checked = True
                    Case "5"
                        RadioButton6.Checked = True
                    Case Else
                        RadioButton3.Checked = True
                End Select

                ' The stored byte becomes a CheckState: 0 is Unchecked, 1 is Checked, 2 is
                ' Indeterminate. The CheckBox setter rejects a number that the enum does not
                ' define, and that error ends the load in the Catch.
                .CheckHeader.CheckState = CByte(GetIniFile(strDesignName, "Header", "check"))
                ' An Indeterminate state matches neither case, so the header font button and label
                ' colors stay as they were.
                Select Case .CheckHeader.CheckState
                    Case System.Windows.Forms.CheckState.Checked
                        .cmdFont_Header.Enabled = True
                        ' The system colors of VB6's &H80000005 and &H8000000F: Window
                        ' is the window background for an enabled field, and Control is the
                        ' button-face gray for a disabled one.
                        .lblFontName_Header.BackColor = SystemColors.Window
                        .lblFontSize_Header.BackColor = SystemColors.Window
                        .lblFontStyle_Header.BackColor = SystemColors.Window
                        .lblAlign_Header.BackColor = SystemColors.Window
                    Case System.Windows.Forms.CheckState.Unchecked
                        .lblFontName_Header.BackColor = SystemColors.Control
                        .lblFontSize_Header.BackColor = SystemColors.Control
                        .lblFontStyle_Header.BackColor = SystemColors.Control
                        .lblAlign_Header.BackColor = SystemColors.Control
                        .cmdFont_Header.Enabled = False
                End Select


                ' 消費税込・別表示
                .ComboBox税込.SelectedIndex = CByte(GetIniFile(strDesignName, "Tax", "Zeikomi"))
                ' SelectedIndex accepts only -1 up to the item count minus one, so a stored index
                ' past the last item throws into the Catch. Index 1 shows Frame消費税表示 and hides
                ' GroupBox税表示. Every other index, including 0, does the reverse, so exactly one of
                ' the two tax panels is visible afterwards.
                If .ComboBox税込.SelectedIndex = 1 Then
                    .Frame消費税表示.Visible = True
                    .GroupBox税表示.Visible = False
                Else
                    .Frame消費税表示.Visible = False
                    .GroupBox税表示.Visible = True
                End If

                ' 品番を入れる
                .CheckGoodNum.CheckState = CByte(GetIniFile(strDesignName, "Make", "GN"))
                ' This uses the same Checked/Unchecked pattern as the header, applied to the
                ' item-number font controls. Indeterminate again leaves them untouched.
                Select Case .CheckGoodNum.CheckState
                    Case System.Windows.Forms.CheckState.Checked
                        .cmdFont_Hinban.Enabled = True
                        .lblFontName_Hinban.BackColor = SystemColors.Window
                        .lblFontSize_Hinban.BackColor = SystemColors.Window
                        .lblFontStyle_Hinban.BackColor = SystemColors.Window
                        .lblAlign_Hinban.BackColor = SystemColors.Window
                    Case System.Windows.Forms.CheckState.Unchecked
                        .lblFontName_Hinban.BackColor = SystemColors.Control
                        .lblFontSize_Hinban.BackColor = SystemColors.Control
                        .lblFontStyle_Hinban.BackColor = SystemColors.Control
                        .lblAlign_Hinban.BackColor = SystemColors.Control
                        .cmdFont_Hinban.Enabled = False
                End Select

                ' ALT
                .CheckAlt.CheckState = CByte(GetIniFile(strDesignName, "Make", "ALT"))
                ' This is the same pattern for the ALT font controls.
                Select Case .CheckAlt.CheckState
                    Case System.Windows.Forms.CheckState.Checked
                        .cmdFont_Alt.Enabled = True
                        .lblFontName_Alt.BackColor = SystemColors.Window
                        .lblFontSize_Alt.BackColor = SystemColors.Window
                        .lblFontStyle_Alt.BackColor = SystemColors.Window
                        .lblAlign_Alt.BackColor = SystemColors.Window
                    Case System.Windows.Forms.CheckState.Unchecked
                        .lblFontName_Alt.BackColor = SystemColors.Control
                        .lblFontSize_Alt.BackColor = SystemColors.Control
                        .lblFontStyle_Alt.BackColor = SystemColors.Control
                        .lblAlign_Alt.BackColor = SystemColors.Control
                        .cmdFont_Alt.Enabled = False
                End Select

                ' BarCode
                .CheckBarCode.CheckState = CByte(GetIniFile(strDesignName, "Make", "BC"))
                'JAN/UPC
                If GetIniFile(strDesignName, "Make", "JN") = "0" Then
                    ' Only the exact text "0" selects OptionJanNum_0. Empty, missing or any other
                    ' value selects OptionJanNum_1.
                    .OptionJanNum_0.Checked = True
                Else
                    .OptionJanNum_1.Checked = True
                End If


                ' Logo
                If GetIniFile(strDesignName, "Make", "LG") <> "" Then
                    ' The logo settings are restored whenever LG is non-empty, whether it says
                    ' checked or not, so a switched-off logo still gets back its file, alignment
                    ' and size. The LG text must also pass CByte and the CheckState setter.
                    .CheckLogo.CheckState = CByte(GetIniFile(strDesignName, "Make", "LG"))
                    ' tempLogoName is a field rather than a local, so the full path read here is
                    ' still there after this method returns. It is the path passed to
                    ' Image.FromFile below.
                    tempLogoName = GetIniFile(strDesignName, "Logo", "Name")
                    lblLogoName.Text = SetLogoString(tempLogoName)
                    cmbLogoAlign.Text = GetIniFile(strDesignName, "Logo", "Align")
                    ' An empty value, or one outside the NumericUpDown's Minimum to Maximum range,
                    ' throws and ends the load.
                    NUDLogoWidth.Value = CType(GetIniFile(strDesignName, "Logo", "W"), Decimal)
                    NUDLogoHeight.Value = CType(GetIniFile(strDesignName, "Logo", "H"), Decimal)
                    ' The test uses the text returned by SetLogoString, not tempLogoName itself.
                    If lblLogoName.Text <> "" Then
                        ImageLogo.SizeMode = PictureBoxSizeMode.StretchImage
                        ' The box is sized before the image is loaded so that StretchImage scales
                        ' the logo to the saved width and height. Convert.ToInt32 rounds a Decimal
                        ' half to even, so 10.5 becomes 10.
                        ImageLogo.Width = Convert.ToInt32(NUDLogoWidth.Value)
                        ImageLogo.Height = Convert.ToInt32(NUDLogoHeight.Value)
                        ' Image.FromFile throws if the file is gone. It also keeps the file open
                        ' for as long as the image is in use.
                        ImageLogo.Image = New Bitmap(System.Drawing.Image.FromFile(tempLogoName))
                    Else
                        ' When SetLogoString returns empty text, the picture is cleared, but the
                        ' box keeps whatever width and height it had before.
                        ImageLogo.Image = Nothing
                    End If
                Else
                    ' An empty LG resets every logo control to its default: unchecked, no file,
                    ' centered and a size of 0. Assigning 0 needs each NumericUpDown's Minimum to
                    ' allow 0.
                    CheckLogo.CheckState = CheckState.Unchecked
                    lblLogoName.Text = ""
                    tempLogoName = ""
                    cmbLogoAlign.Text = "中央"
                    NUDLogoWidth.Value = CType("0", Decimal)
                    NUDLogoHeight.Value = CType("0", Decimal)
                    ImageLogo.Image = Nothing
                End If

                ' 罫線表示用色
                retstr = GetIniFile(strDesignName, "Line", "Color")
                If retstr <> "" Then
                    ' Only empty text takes the fallback. Any other value, even a malformed one,
                    ' goes to DecBGR as is. The fallback "#808080" has equal red, green and blue,
                    ' so the byte order cannot change the gray.
                    PicColorLine.BackColor = ColorTranslator.FromOle(DecBGR(retstr))
                Else
                    ' The color is kept as "#"-prefixed hex text. A missing value falls back to
                    ' gray.
                    PicColorLine.BackColor = ColorTranslator.FromOle(DecBGR("#808080"))
                End If

                ' 枠飾り 種類
                Select Case GetIniFile(strDesignName, "Border", "S")
                    ' The stored values are CSS border-style keywords, mapped to the Japanese
                    ' combo labels. Empty text or a keyword with no case here, such as "none",
                    ' shows the no-border label.
                    Case "solid"
                        cmbBorderStyle.Text = "実線"
                    Case "double"
                        cmbBorderStyle.Text = "二重線"
                    Case "dotted"
                        cmbBorderStyle.Text = "点線"
                    Case "dashed"
                        cmbBorderStyle.Text = "破線"
                    Case "ridge"
                        cmbBorderStyle.Text = "稜線"
                    Case "groove"
                        cmbBorderStyle.Text = "溝線"
                    Case "outset"
                        cmbBorderStyle.Text = "凸線"
                    Case "inset"
                        cmbBorderStyle.Text = "凹線"
                    Case Else
                        cmbBorderStyle.Text = "(枠飾りなし)"
                End Select
                ' 枠飾り 幅
                If GetIniFile(strDesignName, "Border", "W") <> "" And IsNumeric(GetIniFile(strDesignName, "Border", "W")) = True Then
                    ' The condition uses And, which evaluates both sides, so the key can be read
                    ' from the file three times. IsNumeric already rejects empty text. A number
                    ' outside the NumericUpDown's range still throws into the Catch.
                    NUDBorderWidth.Value = CType(GetIniFile(strDesignName, "Border", "W"), Decimal)
                Else
                    NUDBorderWidth.Value = CType("0", Decimal)
                End If
                ' 枠飾り 色
                If GetIniFile(strDesignName, "Border", "C") <> "" Then
                    ' Non-empty text goes to DecBGR unchecked. Empty text falls back to "#FFFFFF",
                    ' which is white in either byte order.
                    picBorderColor.BackColor = ColorTranslator.FromOle(DecBGR(GetIniFile(strDesignName, "Border", "C")))
                Else
                    picBorderColor.BackColor = ColorTranslator.FromOle(DecBGR("#FFFFFF"))
                End If

                ' カードの高さを指定
                If GetIniFile(strDesignName, "CHeight", "S") = "1" Then
                    ' Only the exact text "1" turns the fixed card height on. This branch does not
                    ' itself set NUDCardHeight.Enabled; only the other branch writes it.
                    CheckCardHeight.CheckState = CheckState.Checked
                Else
                    CheckCardHeight.CheckState = CheckState.Unchecked
                    NUDCardHeight.Enabled = False
                End If
                ' The stored height is restored even when the fixed height is switched off. It
                ' defaults to 45 when missing or non-numeric.
                If IsNumeric(GetIniFile(strDesignName, "CHeight", "H")) = True Then
                    ' A numeric value still throws if it lies outside NUDCardHeight's Minimum to
                    ' Maximum range. Text that fails IsNumeric is replaced by 45.
                    NUDCardHeight.Value = CType(GetIniFile(strDesignName, "CHeight", "H"), Decimal)
                Else
                    NUDCardHeight.Value = CType("45", Decimal)
                End If

                ' カードの幅を指定
                If GetIniFile(strDesignName, "CWidth", "S") = "1" Then
                    ' The width follows the same rules as the height: only "1" turns it on, and
                    ' only the off branch disables the spin box.
                    CheckCardWidth.CheckState = CheckState.Checked
                Else
                    CheckCardWidth.CheckState = CheckState.Unchecked
                    NUDCardWidth.Enabled = False
                End If
                ' The stored width is restored whether or not the fixed width is on. It defaults
                ' to 60.
                If IsNumeric(GetIniFile(strDesignName, "CWidth", "W")) = True Then
                    NUDCardWidth.Value = CType(GetIniFile(strDesignName, "CWidth", "W"), Decimal)
                Else
                    NUDCardWidth.Value = CType("60", Decimal)
                End If

                ' パディング
                If IsNumeric(GetIniFile(strDesignName, "CPadding", "P0")) = True Then
                    ' P0 to P3 are top, bottom, left and right in that order, not the CSS
                    ' top-right-bottom-left order, so saving must write them the same way. Each
                    ' side falls back to 2 on its own.
                    .NUDPaddingTop.Value = CType(GetIniFile(strDesignName, "CPadding", "P0"), Decimal)
                Else
                    .NUDPaddingTop.Value = 2
                End If
                If IsNumeric(GetIniFile(strDesignName, "CPadding", "P1")) = True Then
                    .NUDPaddingBottom.Value = CType(GetIniFile(strDesignName, "CPadding", "P1"), Decimal)
                Else
                    .NUDPaddingBottom.Value = 2
                End If
                If IsNumeric(GetIniFile(strDesignName, "CPadding", "P2")) = True Then
                    .NUDPaddingLeft.Value = CType(GetIniFile(strDesignName, "CPadding", "P2"), Decimal)
                Else
                    .NUDPaddingLeft.Value = 2
                End If
                If IsNumeric(GetIniFile(strDesignName, "CPadding", "P3")) = True Then
                    .NUDPaddingRight.Value = CType(GetIniFile(strDesignName, "CPadding", "P3"), Decimal)
                Else
                    .NUDPaddingRight.Value = 2
                End If

                ' デザインモード
                If GetIniFile(strDesignName, "Style", "M") <> "" Then
                    ' The text is compared with the Integer 1, so under Option Strict Off it is
                    ' converted to a number: "1" or "1.0" selects style 1, and non-numeric text
                    ' such as "A" throws into the Catch. The enclosing test keeps empty text from
                    ' reaching that conversion.
                    Select Case GetIniFile(strDesignName, "Style", "M")
                        Case 1
                            OptionStyle_1.Checked = True
                        Case Else
                            OptionStyle_0.Checked = True
                    End Select
                Else
                    OptionStyle_0.Checked = True '(デフォルト値設定)
                End If

                ' JANコードの縦
                retstr = GetIniFile(strDesignName, "JAN", "TH")
                ' A non-numeric height falls back to "40".
                If IsNumeric(retstr) = True Then
                    ' IsNumeric also passes values such as "40.5" or " 40", and those go into the
                    ' combo text unchanged.
                    .cmbJanImageHeight.Text = retstr
                Else
                    .cmbJanImageHeight.Text = "40"
                End If


                ' タブを商品情報タブへ
                .TabControl1.SelectedIndex = 0

            End With
            ' This line is reached only when every key has loaded, so only a full load also
            ' switches to the first tab. An earlier failure leaves the selected tab as it was.
            Exit Sub

        Catch ex As Exception
            ' In a Catch block VB fills Err from the caught exception, so Err.Number and
            ' Err.Description describe ex.
            MsgBox("エラーが発生しました(frmTanafuda.ReadDesign)" & vbCrLf & _
                    "エラー番号: " & Str(Err.Number) & vbCrLf & _
                    "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
            ' After the message, Err is cleared and the method returns normally, so the caller
            ' gets no sign of the failure besides the message box. Controls set before the error
            ' keep their new values.
            Err.Clear()
            Exit Sub
        End Try

    End Sub

End Class
