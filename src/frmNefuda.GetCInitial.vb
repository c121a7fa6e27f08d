' Fills the settings controls of frmNefuda from the values held in the strC/bytC/intC/lngC fields,
' then enables or greys each group of controls to match those values. Five print lines (indices 0
' to 4) each take font name, size, style, alignment and colour from parallel arrays. Each line's
' on/off flag both ticks its check box and decides whether its font button and labels look usable.
' Card size, padding, start position and logo follow, with fixed defaults where a stored number
' cannot be parsed. Any runtime error jumps to one handler that shows a message and abandons every
' remaining step.
Option Strict Off
Option Explicit On
Partial Friend Class frmNefuda
    Inherits System.Windows.Forms.Form

    Private Sub GetCInitial()
        ' Any error from here on jumps to err_. The handler never resumes, so every assignment
        ' after the failing one is skipped and those controls keep their previous values.
        On Error GoTo err_

        ' SelectedIndex must be -1 or within the combo's item count; anything else throws and
        ' control goes to err_.
        ComboBox消費税.SelectedIndex = bytCZeiKakaku 'チェックリストデータの取得

        ' With Option Strict Off the byte flags convert straight to CheckState: 0 is Unchecked, 1
        ' Checked and 2 Indeterminate.
        CheckHinban.CheckState = bytCGoodNum
        CheckName.CheckState = bytCGoodName
        CheckBoxCKakaku.CheckState = bytCPrice

        lblCFontName_0.Text = strCFontName(0)
        lblCFontSize_0.Text = strCFontSize(0)
        lblCFontStyle_0.Text = strCFontStyle(0)
        lblCAlign_0.Text = strCFontAlign(0)
        ' The stored colour passes through DecBGR, and the result is read as an OLE colour, whose
        ' low byte is red, then green, then blue.
        picCFontColor_0.BackColor = System.Drawing.ColorTranslator.FromOle(DecBGR(strCFontColor(0)))

        lblCFontName_1.Text = strCFontName(1)
        lblCFontSize_1.Text = strCFontSize(1)
        lblCFontStyle_1.Text = strCFontStyle(1)
        lblCAlign_1.Text = strCFontAlign(1)
        picCFontColor_1.BackColor = System.Drawing.ColorTranslator.FromOle(DecBGR(strCFontColor(1)))

        lblCFontName_2.Text = strCFontName(2)
        lblCFontSize_2.Text = strCFontSize(2)
        lblCFontStyle_2.Text = strCFontStyle(2)
        lblCAlign_2.Text = strCFontAlign(2)
        picCFontColor_2.BackColor = System.Drawing.ColorTranslator.FromOle(DecBGR(strCFontColor(2)))

        lblCFontName_3.Text = strCFontName(3)
        lblCFontSize_3.Text = strCFontSize(3)
        lblCFontStyle_3.Text = strCFontStyle(3)
        lblCAlign_3.Text = strCFontAlign(3)
        picCFontColor_3.BackColor = System.Drawing.ColorTranslator.FromOle(DecBGR(strCFontColor(3)))

        lblCFontName_4.Text = strCFontName(4)
        lblCFontSize_4.Text = strCFontSize(4)
        lblCFontStyle_4.Text = strCFontStyle(4)
        lblCAlign_4.Text = strCFontAlign(4)
        picCFontColor_4.BackColor = System.Drawing.ColorTranslator.FromOle(DecBGR(strCFontColor(4)))

        CheckCZeikomi.CheckState = bytCZeikomi
        CheckBoxCZeihyuji.CheckState = bytCZeihyouji
        Check2Dan.CheckState = bytCTaxDouble
        CheckCHontai.CheckState = bytCHontai

        ComboBox消費税.SelectedIndex = bytCZeiKakaku


        ' Both 0 and any unexpected value show the backslash mark, so the combo is never left
        ' blank.
        Select Case bytCYMark
            Case 0
                cmbYMark.Text = "\ マーク"
            Case 1 : cmbYMark.Text = "円マーク"
            Case 2
                cmbYMark.Text = "付けない"
            Case Else
                cmbYMark.Text = "\ マーク"
        End Select

        CheckJanCode.CheckState = bytCBarCode

        ' Zero selects OptionNum_0; every other value, not only 1, selects OptionNum_1.
        If bytCJanNumber = 0 Then
            OptionNum_0.Checked = True
        Else
            OptionNum_1.Checked = True
        End If

        cmbCountW.Text = intCBunkatuW
        cmbCountH.Text = intCBunkatuH
        CheckCLine.CheckState = bytCLine
        ' The border colour uses the same DecBGR and OLE conversion as the font colours.
        lblCBorderColor.BackColor = System.Drawing.ColorTranslator.FromOle(DecBGR(strCLineColor))

        ' Only 0 and 1 are handled here and in the blocks below; any other flag value leaves the
        ' button and labels in whatever state they already had.
        Select Case bytCGoodNum
            Case 1
                cmdCFont_0.Enabled = True
                ' System colours (VB6 &H80000005 and &H8000000F): Window is the
                ' window background and Control the button face. Lines that are switched on
                ' look editable and lines that are off look greyed.
                lblCFontName_0.BackColor = System.Drawing.SystemColors.Window
                lblCFontSize_0.BackColor = System.Drawing.SystemColors.Window
                lblCFontStyle_0.BackColor = System.Drawing.SystemColors.Window
                lblCAlign_0.BackColor = System.Drawing.SystemColors.Window
            Case 0
                cmdCFont_0.Enabled = False
                lblCFontName_0.BackColor = System.Drawing.SystemColors.Control
                lblCFontSize_0.BackColor = System.Drawing.SystemColors.Control
                lblCFontStyle_0.BackColor = System.Drawing.SystemColors.Control
                lblCAlign_0.BackColor = System.Drawing.SystemColors.Control
        End Select

        Select Case bytCGoodName
            Case 1
                cmdCFont_1.Enabled = True
                lblCFontName_1.BackColor = System.Drawing.SystemColors.Window
                lblCFontSize_1.BackColor = System.Drawing.SystemColors.Window
                lblCFontStyle_1.BackColor = System.Drawing.SystemColors.Window
                lblCAlign_1.BackColor = System.Drawing.SystemColors.Window
            Case 0
                cmdCFont_1.Enabled = False
                lblCFontName_1.BackColor = System.Drawing.SystemColors.Control
                lblCFontSize_1.BackColor = System.Drawing.SystemColors.Control
                lblCFontStyle_1.BackColor = System.Drawing.SystemColors.Control
                lblCAlign_1.BackColor = System.Drawing.SystemColors.Control
        End Select

        ' The price flag also gates cmbYMark and CheckCZeikomi, and when it is 0 CheckBoxCZeihyuji
        ' is disabled as well.
        Select Case bytCPrice
            Case 1
                cmdCFont_2.Enabled = True
                lblCFontName_2.BackColor = System.Drawing.SystemColors.Window
                lblCFontSize_2.BackColor = System.Drawing.SystemColors.Window
                lblCFontStyle_2.BackColor = System.Drawing.SystemColors.Window
                lblCAlign_2.BackColor = System.Drawing.SystemColors.Window
                cmbYMark.Enabled = True
                CheckCZeikomi.Enabled = True
            Case 0
                cmdCFont_2.Enabled = False
                lblCFontName_2.BackColor = System.Drawing.SystemColors.Control
                lblCFontSize_2.BackColor = System.Drawing.SystemColors.Control
                lblCFontStyle_2.BackColor = System.Drawing.SystemColors.Control
                lblCAlign_2.BackColor = System.Drawing.SystemColors.Control
                cmbYMark.Enabled = False
                CheckCZeikomi.Enabled = False
                CheckBoxCZeihyuji.Enabled = False
        End Select

        ' This is decided by bytCZeikomi alone and does not depend on bytCPrice, so Check2Dan and
        ' FrameTax follow only the tax-included flag.
        Select Case bytCZeikomi
            Case 1
                cmdCFont_3.Enabled = True
                lblCFontName_3.BackColor = System.Drawing.SystemColors.Window
                lblCFontSize_3.BackColor = System.Drawing.SystemColors.Window
                lblCFontStyle_3.BackColor = System.Drawing.SystemColors.Window
                lblCAlign_3.BackColor = System.Drawing.SystemColors.Window
                Check2Dan.Enabled = True
                FrameTax.Enabled = True
            Case 0
                cmdCFont_3.Enabled = False
                lblCFontName_3.BackColor = System.Drawing.SystemColors.Control
                lblCFontSize_3.BackColor = System.Drawing.SystemColors.Control
                lblCFontStyle_3.BackColor = System.Drawing.SystemColors.Control
                lblCAlign_3.BackColor = System.Drawing.SystemColors.Control
                Check2Dan.Enabled = False
                FrameTax.Enabled = False
        End Select

        Select Case bytCHontai
            Case 1
                cmdCFont_4.Enabled = True
                lblCFontName_4.BackColor = System.Drawing.SystemColors.Window
                lblCFontSize_4.BackColor = System.Drawing.SystemColors.Window
                lblCFontStyle_4.BackColor = System.Drawing.SystemColors.Window
                lblCAlign_4.BackColor = System.Drawing.SystemColors.Window
            Case 0
                cmdCFont_4.Enabled = False
                lblCFontName_4.BackColor = System.Drawing.SystemColors.Control
                lblCFontSize_4.BackColor = System.Drawing.SystemColors.Control
                lblCFontStyle_4.BackColor = System.Drawing.SystemColors.Control
                lblCAlign_4.BackColor = System.Drawing.SystemColors.Control
        End Select

        ' Reads the check box just set from bytCBarCode rather than the byte itself, so only a
        ' value of 1 (Checked) enables the number options; Indeterminate disables them.
        If CheckJanCode.CheckState = CheckState.Checked Then
            OptionNum_0.Enabled = True
            OptionNum_1.Enabled = True
        Else
            OptionNum_0.Enabled = False
            OptionNum_1.Enabled = False
        End If

        ' Only a style of exactly 1 ticks the box and unlocks the spinner; the stored size is
        ' loaded below either way.
        If bytCCardWidthStyle = 1 Then
            CheckCardWidth.CheckState = System.Windows.Forms.CheckState.Checked
            NUDCardWidth.Enabled = True
        Else
            CheckCardWidth.CheckState = System.Windows.Forms.CheckState.Unchecked
            NUDCardWidth.Enabled = False
        End If
        If bytCCardHeightStyle = 1 Then
            CheckCardHeight.CheckState = System.Windows.Forms.CheckState.Checked
            NUDCardHeight.Enabled = True
        Else
            CheckCardHeight.CheckState = System.Windows.Forms.CheckState.Unchecked
            NUDCardHeight.Enabled = False
        End If

        ' IsNumeric keeps CDec away from empty or text values, which fall back to 32 wide and 28
        ' high. A parsed value outside the spinner's Minimum to Maximum range throws and goes to
        ' err_.
        If IsNumeric(strCCardWidth) Then
            NUDCardWidth.Value = CDec(strCCardWidth)
        Else
            NUDCardWidth.Value = 32
        End If
        If IsNumeric(strCCardHeight) Then
            NUDCardHeight.Value = CDec(strCCardHeight)
        Else
            NUDCardHeight.Value = 28
        End If
        ' strCPadding is ordered top, bottom, left, right (indices 0 to 3), and each side defaults
        ' to 1 when it is not numeric.
        If IsNumeric(strCPadding(0)) Then
            NUDCardPaddingTop.Value = CDec(strCPadding(0))
        Else
            NUDCardPaddingTop.Value = 1
        End If
        If IsNumeric(strCPadding(1)) Then
            NUDCardPaddingBottom.Value = CDec(strCPadding(1))
        Else
            NUDCardPaddingBottom.Value = 1
        End If
        If IsNumeric(strCPadding(2)) Then
            NUDCardPaddingLeft.Value = CDec(strCPadding(2))
        Else
            NUDCardPaddingLeft.Value = 1
        End If
        If IsNumeric(strCPadding(3)) Then
            NUDCardPaddingRight.Value = CDec(strCPadding(3))
        Else
            NUDCardPaddingRight.Value = 1
        End If

        ' Any value other than 1, including 0, selects OptionStyle_0.
        If bytCStyle = 1 Then
            OptionStyle_1.Checked = True
        Else
            OptionStyle_0.Checked = True
        End If

        Dim intCount As Short
        Dim intIndex As Short
        ' Start positions run from 1 to columns times rows, read back from the combos filled
        ' above; for example, 4 across and 3 down gives items "1" to "12". Empty or non-numeric
        ' combo text makes CInt throw.
        intCount = CInt(cmbCountH.Text) * CInt(cmbCountW.Text)
        For intIndex = 1 To intCount
            ' Items are appended without clearing the list first, so the combo is assumed to be
            ' empty on entry.
            cmbStartPos.Items.Add(CStr(intIndex))
        Next intIndex
        ' The text is set to "1" even when the count is zero and no item exists.
        cmbStartPos.Text = "1"

        CheckLogo.CheckState = bytCLogo
        ' tempCLogoName starts as a copy of the stored logo name, and the error handler clears
        ' both together.
        tempCLogoName = strCLogoName
        lblCLogo.Text = SetLogoString(strCLogoName)
        cmbCLogoAlign.Text = strCLogoAlign
        NUDLogoWidth.Value = lngCLogoWidth
        NUDLogoHeight.Value = lngCLogoHeight
        cmbJanImageHeight.Text = intCJanImageHeight

        Exit Sub

err_:
        ' Error 53 is the Visual Basic file-not-found error; here it is reported as the logo image
        ' being missing.
        Select Case Err.Number
            Case 53
                MsgBox("ロゴ用の画像" & vbCrLf & strCLogoName & vbCrLf & "が見つかりませんでした.", MsgBoxStyle.Critical, "エラー情報")
                ' This resets the logo name and size fields, but the logo controls and every step
                ' after the failing line are not refilled in this call.
                strCLogoName = ""
                tempCLogoName = ""
                lngCLogoWidth = 0
                lngCLogoHeight = 0
            Case Else
                ' Any other error shows its number and description, and controls set before the
                ' failure keep their new values.
                MsgBox("エラーが発生しました(CMain.GetInitial)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
        End Select
        ' Clearing Err means the caller sees no error state after this method returns.
        Err.Clear()
    End Sub
End Class
