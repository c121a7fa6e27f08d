' Loads a saved card design from the file named by strCDesignName into this form's controls,
' reading each value with GetIniFile by section and key. ReadCDesign first sets the on/off check
' boxes, then the font name, size, style, alignment and colour for five text slots (indices 0 to
' 4). It goes on to the yen mark, JAN, border line, logo, card size, padding, style and tax
' choices. Only after that does it enable or grey out each slot's font button and labels from the
' check boxes it has just set, so the check boxes must be filled first. A runtime error anywhere
' stops the load part-way and shows a message box; controls set before the error keep their new
' values.
Partial Friend Class frmNefuda
    Inherits System.Windows.Forms.Form


    ' --- フォントの設定を読み込むルーチン ---
    Private Sub ReadCDesign()
        ' --- 初期設定ファイルがない時は戻る ---
        On Error GoTo ErrorHandler
        ' If the design file is not found, nothing is read and every control keeps the value it
        ' already had.
        If Dir(strCDesignName) = "" Then Exit Sub
        Dim tmp As String
        '基本
        With Me
            ' HB and HM go straight into CheckState with no IsNumeric guard, so a non-numeric or
            ' empty value fails the conversion and jumps to ErrorHandler.
            .CheckHinban.CheckState = GetIniFile(strCDesignName, "CMake", "HB")
            .CheckName.CheckState = GetIniFile(strCDesignName, "CMake", "HM")
            tmp = GetIniFile(strCDesignName, "CMake", "PR")
            ' A missing or non-numeric PR turns the price slot on by default, while ZK, ZH and HT
            ' below fall back to Unchecked.
            If IsNumeric(tmp) Then
                .CheckBoxCKakaku.CheckState = GetIniFile(strCDesignName, "CMake", "PR")
            Else
                .CheckBoxCKakaku.CheckState = System.Windows.Forms.CheckState.Checked
            End If
            tmp = GetIniFile(strCDesignName, "CMake", "ZK")
            If IsNumeric(tmp) Then
                .CheckCZeikomi.CheckState = GetIniFile(strCDesignName, "CMake", "ZK")
            Else
                .CheckCZeikomi.CheckState = System.Windows.Forms.CheckState.Unchecked
            End If
            tmp = GetIniFile(strCDesignName, "CMake", "ZH")
            If IsNumeric(tmp) Then
                .CheckBoxCZeihyuji.CheckState = GetIniFile(strCDesignName, "CMake", "ZH")
            Else
                .CheckBoxCZeihyuji.CheckState = System.Windows.Forms.CheckState.Unchecked
            End If
            tmp = GetIniFile(strCDesignName, "CMake", "HT")
            If IsNumeric(tmp) Then
                .CheckCHontai.CheckState = GetIniFile(strCDesignName, "CMake", "HT")
            Else
                .CheckCHontai.CheckState = System.Windows.Forms.CheckState.Unchecked
            End If
        End With

        With Me
            '品番
            .lblCFontName_0.Text = GetIniFile(strCDesignName, "CFontName", 0)
            tmp = GetIniFile(strCDesignName, "CFontSize", 0)
            ' CompareMethod.Text makes the "mm" test case-insensitive. Sizes without a unit get "pt",
            ' so "9" shows as "9pt" while "3.5mm" and "3.5MM" stay as they are.
            If InStr(1, tmp, "mm", CompareMethod.Text) = 0 Then
                .lblCFontSize_0.Text = tmp & "pt"
            Else
                .lblCFontSize_0.Text = tmp
            End If
            .lblCFontStyle_0.Text = GetIniFile(strCDesignName, "CFontStyle", 0)
            .lblCAlign_0.Text = GetIniFile(strCDesignName, "CFontAlign", 0)
            ' The stored colour string goes through DecBGR, and the result is read by
            ' ColorTranslator.FromOle as an OLE colour value.
            .picCFontColor_0.BackColor = ColorTranslator.FromOle(DecBGR(GetIniFile(strCDesignName, "CFontColor", 0)))

            '名称
            .lblCFontName_1.Text = GetIniFile(strCDesignName, "CFontName", 1)
            tmp = GetIniFile(strCDesignName, "CFontSize", 1)
            If InStr(1, tmp, "mm", CompareMethod.Text) = 0 Then
                .lblCFontSize_1.Text = tmp & "pt"
            Else
                .lblCFontSize_1.Text = tmp
            End If
            .lblCFontStyle_1.Text = GetIniFile(strCDesignName, "CFontStyle", 1)
            .lblCAlign_1.Text = GetIniFile(strCDesignName, "CFontAlign", 1)
            .picCFontColor_1.BackColor = ColorTranslator.FromOle(DecBGR(GetIniFile(strCDesignName, "CFontColor", 1)))

            .lblCFontName_2.Text = GetIniFile(strCDesignName, "CFontName", 2)
            tmp = GetIniFile(strCDesignName, "CFontSize", 2)
            If InStr(1, tmp, "mm", CompareMethod.Text) = 0 Then
                .lblCFontSize_2.Text = tmp & "pt"
            Else
                .lblCFontSize_2.Text = tmp
            End If
            .lblCFontStyle_2.Text = GetIniFile(strCDesignName, "CFontStyle", 2)
            .lblCAlign_2.Text = GetIniFile(strCDesignName, "CFontAlign", 2)
            .picCFontColor_2.BackColor = ColorTranslator.FromOle(DecBGR(GetIniFile(strCDesignName, "CFontColor", 2)))

            '価格
            tmp = GetIniFile(strCDesignName, "CFontName", 3)
            If tmp <> "" Then
                .lblCFontName_3.Text = tmp
            Else
                .lblCFontName_3.Text = "ＭＳ Ｐゴシック"
            End If
            tmp = GetIniFile(strCDesignName, "CFontSize", "3")
            If tmp <> "" Then
                If InStr(1, tmp, "mm", CompareMethod.Text) = 0 Then
                    .lblCFontSize_3.Text = tmp & "pt"
                Else
                    .lblCFontSize_3.Text = tmp
                End If
            Else
                ' The default "9pt" is used only when the size key is empty; a stored "9" also
                ' becomes "9pt" through the branch above.
                .lblCFontSize_3.Text = "9pt"
            End If
            tmp = GetIniFile(strCDesignName, "CFontStyle", 3)
            If tmp <> "" Then
                .lblCFontStyle_3.Text = tmp
            Else
                .lblCFontStyle_3.Text = "通常"
            End If
            tmp = GetIniFile(strCDesignName, "CFontColor", 3)
            If tmp <> "" Then
                .picCFontColor_3.BackColor = ColorTranslator.FromOle(DecBGR(tmp))
            Else
                .picCFontColor_3.BackColor = ColorTranslator.FromOle(DecBGR("#000000"))
            End If
            tmp = GetIniFile(strCDesignName, "CFontAlign", 3)
            If tmp <> "" Then
                .lblCAlign_3.Text = tmp
            Else
                .lblCAlign_3.Text = "左"
            End If
            ' ZW is read in the price block; when it is not empty CByte converts it, so a
            ' non-numeric value ends in the error handler.
            tmp = GetIniFile(strCDesignName, "CMake", "ZW")
            If tmp <> "" Then
                .Check2Dan.CheckState = CByte(tmp)
            Else
                .Check2Dan.CheckState = System.Windows.Forms.CheckState.Unchecked
            End If

            '本体価格
            tmp = GetIniFile(strCDesignName, "CFontName", 4)
            If tmp <> "" Then
                .lblCFontName_4.Text = tmp
            Else
                .lblCFontName_4.Text = "ＭＳ Ｐゴシック"
            End If
            tmp = GetIniFile(strCDesignName, "CFontSize", "4")
            If tmp <> "" Then
                If InStr(1, tmp, "mm", CompareMethod.Text) = 0 Then
                    .lblCFontSize_4.Text = tmp & "pt"
                Else
                    .lblCFontSize_4.Text = tmp
                End If
            Else
                .lblCFontSize_4.Text = "9pt"
            End If
            tmp = GetIniFile(strCDesignName, "CFontStyle", 4)
            If tmp <> "" Then
                .lblCFontStyle_4.Text = tmp
            Else
                .lblCFontStyle_4.Text = "通常"
            End If
            tmp = GetIniFile(strCDesignName, "CFontColor", 4)
            If tmp <> "" Then
                .picCFontColor_4.BackColor = ColorTranslator.FromOle(DecBGR(tmp))
            Else
                .picCFontColor_4.BackColor = ColorTranslator.FromOle(DecBGR("#000000"))
            End If
            tmp = GetIniFile(strCDesignName, "CFontAlign", 4)
            If tmp <> "" Then
                .lblCAlign_4.Text = tmp
            Else
                ' The default alignment for slot 4 is "中央", where slot 3 uses "左".
                .lblCAlign_4.Text = "中央"
            End If

            ' CByte fails on an empty or non-numeric YM and on values outside 0–255, which sends
            ' control to ErrorHandler. A value of 3 to 255 falls to Case Else, which shows the
            ' same text as 0.
            Select Case CByte(GetIniFile(strCDesignName, "CMake", "YM"))
                Case 0
                    .cmbYMark.Text = "\ マーク"
                Case 1
                    .cmbYMark.Text = "円マーク"
                Case 2
                    .cmbYMark.Text = "付けない"
                Case Else
                    .cmbYMark.Text = "\ マーク"
            End Select
            .CheckJanCode.CheckState = GetIniFile(strCDesignName, "CMake", "JC")

            Dim objJanNum As Object
            objJanNum = GetIniFile(strCDesignName, "CMake", "JN")
            ' objJanNum is compared as an Object, so a stored "0" matches Case 0 and selects
            ' OptionNum_0; any other non-zero number selects OptionNum_1.
            Select Case objJanNum
                Case 0
                    OptionNum_0.Checked = True
                Case Else
                    OptionNum_1.Checked = True
            End Select

            '文字列オプションの読み込み
            .cmbCountW.Text = GetIniFile(strCDesignName, "CBun", "W")
            .cmbCountH.Text = GetIniFile(strCDesignName, "CBun", "H")

            ' 飾り枠線
            .CheckCLine.CheckState = GetIniFile(strCDesignName, "CMake", "Line")
            ' An empty LC gives the border swatch a gray default of "#808080".
            tmp = GetIniFile(strCDesignName, "CMake", "LC")
            If tmp <> "" Then
                lblCBorderColor.BackColor = ColorTranslator.FromOle(DecBGR(tmp))
            Else
                lblCBorderColor.BackColor = ColorTranslator.FromOle(DecBGR("#808080"))
            End If

            ' A non-empty LG is the only switch for reading the CLogo section. Without it, every
            ' logo control and the form-level tempCLogoName are reset to empty or zero values.
            If GetIniFile(strCDesignName, "CMake", "LG") <> "" Then
                .CheckLogo.CheckState = GetIniFile(strCDesignName, "CMake", "LG")
                tempCLogoName = GetIniFile(strCDesignName, "CLogo", "Name")
                .lblCLogo.Text = SetLogoString(tempCLogoName)
                .cmbCLogoAlign.Text = GetIniFile(strCDesignName, "CLogo", "Align")
                ' NumericUpDown.Value throws when a value lies outside its Minimum–Maximum range,
                ' and CDec fails on empty text; either case ends the load in the error handler.
                .NUDLogoWidth.Value = CDec(GetIniFile(strCDesignName, "CLogo", "W"))
                .NUDLogoHeight.Value = CDec(GetIniFile(strCDesignName, "CLogo", "H"))
                ' The picture is loaded only when SetLogoString returns non-empty text, even if
                ' CheckLogo is checked. Image.FromFile fails on a missing file, which jumps to
                ' ErrorHandler.
                If .lblCLogo.Text <> "" Then
                    .Image1.SizeMode = PictureBoxSizeMode.StretchImage
                    ' Convert.ToInt32 rounds halves to even, so a logo width of 12.5 gives a box
                    ' 12 pixels wide and 13.5 gives 14.
                    .Image1.Width = Convert.ToInt32(NUDLogoWidth.Value)
                    .Image1.Height = Convert.ToInt32(NUDLogoHeight.Value)
                    .Image1.Image = New Bitmap(Image.FromFile(tempCLogoName))
                Else
                    .Image1.SizeMode = PictureBoxSizeMode.Normal
                    .Image1.Image = Nothing
                End If
            Else
                .CheckLogo.CheckState = CheckState.Unchecked
                .lblCLogo.Text = ""
                tempCLogoName = ""
                .cmbCLogoAlign.Text = "中央"
                .NUDLogoWidth.Value = CDec(0)
                .NUDLogoHeight.Value = CDec(0)
                .Image1.Image = Nothing
            End If

            ' Each slot's font button and labels follow its check box: Window colour and enabled
            ' when checked, Control colour and disabled when unchecked. An Indeterminate state
            ' matches neither case and leaves them as they were.
            Select Case .CheckHinban.CheckState
                Case System.Windows.Forms.CheckState.Checked
                    .cmdCFont_0.Enabled = True
                    .lblCFontName_0.BackColor = SystemColors.Window
                    .lblCFontSize_0.BackColor = SystemColors.Window
                    .lblCFontStyle_0.BackColor = SystemColors.Window
                    .lblCAlign_0.BackColor = SystemColors.Window
                Case System.Windows.Forms.CheckState.Unchecked
                    .cmdCFont_0.Enabled = False
                    .lblCFontName_0.BackColor = SystemColors.Control
                    .lblCFontSize_0.BackColor = SystemColors.Control
                    .lblCFontStyle_0.BackColor = SystemColors.Control
                    .lblCAlign_0.BackColor = SystemColors.Control
            End Select
            Select Case .CheckName.CheckState
                Case System.Windows.Forms.CheckState.Checked
                    .cmdCFont_1.Enabled = True
                    .lblCFontName_1.BackColor = SystemColors.Window
                    .lblCFontSize_1.BackColor = SystemColors.Window
                    .lblCFontStyle_1.BackColor = SystemColors.Window
                    .lblCAlign_1.BackColor = SystemColors.Window
                Case System.Windows.Forms.CheckState.Unchecked
                    .cmdCFont_1.Enabled = False
                    .lblCFontName_1.BackColor = SystemColors.Control
                    .lblCFontSize_1.BackColor = SystemColors.Control
                    .lblCFontStyle_1.BackColor = SystemColors.Control
                    .lblCAlign_1.BackColor = SystemColors.Control
            End Select
            ' The price check box also enables or disables the yen-mark combo and the tax-included
            ' and tax-display check boxes that depend on it.
            Select Case .CheckBoxCKakaku.CheckState
                Case System.Windows.Forms.CheckState.Checked
                    .cmdCFont_2.Enabled = True
                    .lblCFontName_2.BackColor = SystemColors.Window
                    .lblCFontSize_2.BackColor = SystemColors.Window
                    .lblCFontStyle_2.BackColor = SystemColors.Window
                    .lblCAlign_2.BackColor = SystemColors.Window
                    .cmbYMark.Enabled = True
                    .CheckCZeikomi.Enabled = True
                    .CheckBoxCZeihyuji.Enabled = True
                Case System.Windows.Forms.CheckState.Unchecked
                    .cmdCFont_2.Enabled = False
                    .lblCFontName_2.BackColor = SystemColors.Control
                    .lblCFontSize_2.BackColor = SystemColors.Control
                    .lblCFontStyle_2.BackColor = SystemColors.Control
                    .lblCAlign_2.BackColor = SystemColors.Control
                    .cmbYMark.Enabled = False
                    .CheckCZeikomi.Enabled = False
                    .CheckBoxCZeihyuji.Enabled = False
            End Select

            ' Slot 3 is governed by the tax-included check box, not by a check box of its own.
            Select Case .CheckCZeikomi.CheckState
                Case System.Windows.Forms.CheckState.Checked
                    .cmdCFont_3.Enabled = True
                    .lblCFontName_3.BackColor = SystemColors.Window
                    .lblCFontSize_3.BackColor = SystemColors.Window
                    .lblCFontStyle_3.BackColor = SystemColors.Window
                    .lblCAlign_3.BackColor = SystemColors.Window
                Case System.Windows.Forms.CheckState.Unchecked
                    .cmdCFont_3.Enabled = False
                    .lblCFontName_3.BackColor = SystemColors.Control
                    .lblCFontSize_3.BackColor = SystemColors.Control
                    .lblCFontStyle_3.BackColor = SystemColors.Control
                    .lblCAlign_3.BackColor = SystemColors.Control
            End Select

            Select Case .CheckCHontai.CheckState
                Case System.Windows.Forms.CheckState.Checked
                    .cmdCFont_4.Enabled = True
                    .lblCFontName_4.BackColor = SystemColors.Window
                    .lblCFontSize_4.BackColor = SystemColors.Window
                    .lblCFontStyle_4.BackColor = SystemColors.Window
                    .lblCAlign_4.BackColor = SystemColors.Window
                Case System.Windows.Forms.CheckState.Unchecked
                    .cmdCFont_4.Enabled = False
                    .lblCFontName_4.BackColor = SystemColors.Control
                    .lblCFontSize_4.BackColor = SystemColors.Control
                    .lblCFontStyle_4.BackColor = SystemColors.Control
                    .lblCAlign_4.BackColor = SystemColors.Control
            End Select

            ' The JAN number options are usable only while the JAN check box is Checked; both
            ' Unchecked and Indeterminate disable them.
            If .CheckJanCode.CheckState = System.Windows.Forms.CheckState.Checked Then
                .OptionNum_0.Enabled = True
                .OptionNum_1.Enabled = True
            Else
                .OptionNum_0.Enabled = False
                .OptionNum_1.Enabled = False
            End If

            'カードの大きさ読み込み
            If GetIniFile(strCDesignName, "CHeight", "S") = "1" Then
                .CheckCardHeight.CheckState = System.Windows.Forms.CheckState.Checked
            Else
                .CheckCardHeight.CheckState = System.Windows.Forms.CheckState.Unchecked
                .NUDCardHeight.Enabled = False
            End If

            ' A non-numeric or missing height falls back to 28, and a non-numeric or missing width
            ' falls back to 32.
            If IsNumeric(GetIniFile(strCDesignName, "CHeight", "H")) Then
                .NUDCardHeight.Value = CDec(GetIniFile(strCDesignName, "CHeight", "H"))
            Else
                .NUDCardHeight.Value = 28
            End If

            If GetIniFile(strCDesignName, "CWidth", "S") = "1" Then
                .CheckCardWidth.CheckState = System.Windows.Forms.CheckState.Checked
            Else
                .CheckCardWidth.CheckState = System.Windows.Forms.CheckState.Unchecked
                .NUDCardWidth.Enabled = False
            End If

            If IsNumeric(GetIniFile(strCDesignName, "CWidth", "W")) Then
                .NUDCardWidth.Value = CDec(GetIniFile(strCDesignName, "CWidth", "W"))
            Else
                .NUDCardWidth.Value = 32
            End If

            ' The padding keys P0 to P3 map to top, bottom, left and right in that order, and each
            ' defaults to 1.
            tmp = GetIniFile(strCDesignName, "CPadding", "P0")
            If IsNumeric(tmp) Then
                NUDCardPaddingTop.Value = CDec(tmp)
            Else
                NUDCardPaddingTop.Value = 1
            End If
            tmp = GetIniFile(strCDesignName, "CPadding", "P1")
            If IsNumeric(tmp) Then
                NUDCardPaddingBottom.Value = CDec(tmp)
            Else
                NUDCardPaddingBottom.Value = 1
            End If
            tmp = GetIniFile(strCDesignName, "CPadding", "P2")
            If IsNumeric(tmp) Then
                NUDCardPaddingLeft.Value = CDec(tmp)
            Else
                NUDCardPaddingLeft.Value = 1
            End If
            tmp = GetIniFile(strCDesignName, "CPadding", "P3")
            If IsNumeric(tmp) Then
                NUDCardPaddingRight.Value = CDec(tmp)
            Else
                NUDCardPaddingRight.Value = 1
            End If

            tmp = GetIniFile(strCDesignName, "Style", "M")
            ' Only "1" selects OptionStyle_1; any other value, including an empty one, selects
            ' OptionStyle_0.
            If tmp = "1" Then
                OptionStyle_1.Checked = True
            Else
                OptionStyle_0.Checked = True
            End If

            tmp = GetIniFile(strCDesignName, "JAN", "CH")
            If IsNumeric(tmp) Then
                .cmbJanImageHeight.Text = tmp
            Else
                .cmbJanImageHeight.Text = "40"
            End If

            tmp = GetIniFile(strCDesignName, "Tax", "CZeikomi")
            If IsNumeric(tmp) Then
                ' IsNumeric accepts fractions, which CByte rounds half to even, so "1.5" selects
                ' index 2. An index past the combo's item count throws and ends in the error
                ' handler.
                .ComboBox消費税.SelectedIndex = CByte(tmp)
            Else
                .ComboBox消費税.SelectedIndex = 1
            End If

        End With
        Exit Sub
ErrorHandler:
        ' The handler reports the error number and description once, then clears Err. The rest of
        ' the settings stay unread, and the form keeps whatever mix of old and new values it had
        ' reached.
        MsgBox("エラーが発生しました(ReadCDesign)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報"): Err.Clear()
    End Sub

End Class
