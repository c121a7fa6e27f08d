' Copies the name-tag settings currently shown on the form into form-level variables with a C in
' their names, which the custom sheet reads. It works through five font rows, then the yen-mark
' choice, the check boxes, the grid split counts, the logo, the card size and padding, the layout
' style, the start position and the barcode height. Split counts and card size fall back to
' defaults when their input is not numeric. Any runtime error jumps to the handler, which reports
' the error and leaves the assignments made so far in place.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frmNefuda
	Inherits System.Windows.Forms.Form
	'名札専用変数定義

    Private Sub SetCValues()
        'カスタムシートデータセット関数
        '名札で設定した値を関数へ渡す
        bytCZeiKakaku = ComboBox消費税.SelectedIndex 'カスタムシートへ渡す
        'フォントデータ
        On Error GoTo ErrorHandler
        ' Index 0 to 4 matches the control suffix. Each colour is turned into an OLE colour
        ' integer by ToOle and then passed through HexColor.
        strCFontName(0) = lblCFontName_0.Text
        strCFontSize(0) = lblCFontSize_0.Text
        strCFontStyle(0) = lblCFontStyle_0.Text
        strCFontColor(0) = HexColor(System.Drawing.ColorTranslator.ToOle(picCFontColor_0.BackColor))
        strCFontAlign(0) = lblCAlign_0.Text
        '
        strCFontName(1) = lblCFontName_1.Text
        strCFontSize(1) = lblCFontSize_1.Text
        strCFontStyle(1) = lblCFontStyle_1.Text
        strCFontColor(1) = HexColor(System.Drawing.ColorTranslator.ToOle(picCFontColor_1.BackColor))
        strCFontAlign(1) = lblCAlign_1.Text
        '
        strCFontName(2) = lblCFontName_2.Text
        strCFontSize(2) = lblCFontSize_2.Text
        strCFontStyle(2) = lblCFontStyle_2.Text
        strCFontColor(2) = HexColor(System.Drawing.ColorTranslator.ToOle(picCFontColor_2.BackColor))
        strCFontAlign(2) = lblCAlign_2.Text
        '
        strCFontName(3) = lblCFontName_3.Text
        strCFontSize(3) = lblCFontSize_3.Text
        strCFontStyle(3) = lblCFontStyle_3.Text
        strCFontColor(3) = HexColor(System.Drawing.ColorTranslator.ToOle(picCFontColor_3.BackColor))
        strCFontAlign(3) = lblCAlign_3.Text
        '
        strCFontName(4) = lblCFontName_4.Text
        strCFontSize(4) = lblCFontSize_4.Text
        strCFontStyle(4) = lblCFontStyle_4.Text
        strCFontColor(4) = HexColor(System.Drawing.ColorTranslator.ToOle(picCFontColor_4.BackColor))
        strCFontAlign(4) = lblCAlign_4.Text
        '\マーク
        Select Case cmbYMark.Text
            Case "\ マーク"
                bytCYMark = 0
            Case "円マーク"
                bytCYMark = 1
            Case Else
                bytCYMark = 2
        End Select
        '
        bytCZeikomi = CheckCZeikomi.CheckState
        bytCZeihyouji = CheckBoxCZeihyuji.CheckState '消費税額表示
        bytCHontai = CheckCHontai.CheckState
        '分割数
        If IsNumeric(cmbCountW.Text) And IsNumeric(cmbCountH.Text) Then
            intCBunkatuW = cmbCountW.Text
            intCBunkatuH = cmbCountH.Text
        Else
            intCBunkatuW = 5
            intCBunkatuH = 9
        End If
        bytCLogo = CheckLogo.CheckState
        bytCGoodNum = CheckHinban.CheckState
        bytCGoodName = CheckName.CheckState
        bytCPrice = CheckBoxCKakaku.CheckState
        bytCBarCode = CheckJanCode.CheckState
        bytCTaxDouble = Check2Dan.CheckState
        ' If neither option is checked, bytCJanNumber keeps its earlier value.
        If OptionNum_0.Checked Then
            bytCJanNumber = 0 '"上"
        ElseIf OptionNum_1.Checked Then
            bytCJanNumber = 1 '"下"
        End If
        bytCLine = CheckCLine.CheckState
        strCLineColor = HexColor(System.Drawing.ColorTranslator.ToOle(lblCBorderColor.BackColor))
        'ロゴ関連
        strCLogoName = tempCLogoName
        strCLogoAlign = cmbCLogoAlign.Text
        '
        If NUDLogoWidth.Value > 0 And NUDLogoHeight.Value > 0 Then
            lngCLogoWidth = NUDLogoWidth.Value
            lngCLogoHeight = NUDLogoHeight.Value
        Else
            lngCLogoWidth = 0
            lngCLogoHeight = 0
        End If
        bytCCardWidthStyle = CheckCardWidth.CheckState
        bytCCardHeightStyle = CheckCardHeight.CheckState
        If IsNumeric(NUDCardWidth.Value) Then
            strCCardWidth = NUDCardWidth.Value
        Else
            strCCardWidth = "30"
        End If
        If IsNumeric(NUDCardHeight.Value) Then
            strCCardHeight = CStr(NUDCardHeight.Value)
        Else
            strCCardHeight = "24"
        End If
        ' The padding indices are 0 top, 1 bottom, 2 left and 3 right.
        strCPadding(0) = NUDCardPaddingTop.Value
        strCPadding(1) = NUDCardPaddingBottom.Value
        strCPadding(2) = NUDCardPaddingLeft.Value
        strCPadding(3) = NUDCardPaddingRight.Value
        '
        If OptionStyle_0.Checked Then
            bytCStyle = 0 '"上"
        Else
            bytCStyle = 1 '"下"
        End If
        ' The start position is 1-based in the combo and stored 0-based, so "3" becomes 2.
        ' Non-numeric text raises an error here, and intCJanImageHeight is then left unassigned.
        intDummyPos = CShort(cmbStartPos.Text) - 1
        intCJanImageHeight = cmbJanImageHeight.Text
        Exit Sub
ErrorHandler: 
        ' The create button is re-enabled only when blnExistData is True. After Err.Clear the sub
        ' ends without retrying.
        If blnExistData = True Then cmd作成.Enabled = True
        MsgBox("エラーが発生しました(SetCValue)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
        Err.Clear()
    End Sub
End Class
