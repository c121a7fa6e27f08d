Option Strict Off
Option Explicit On

Partial Friend Class frmTanafuda
    Inherits System.Windows.Forms.Form

    ''' <summary>True when SetSyouhin found checked rows in the list.</summary>
    Dim blnChecked As Boolean
    ''' <summary>Number of blank cells before the first label (start position - 1).</summary>
    Dim intDummyPos As Short

    ''' <summary>
    ''' Copies the settings on this form into the shared values that SetSyouhin, MakeHtmlFile and
    ''' MakePreviewHtml read; the reverse of GetDInitial.
    ''' </summary>
    Private Sub SetValues()
        Try
            ' Index order is shared by all four font arrays: 0 header, 1 item number, 2 item name,
            ' 3 price, 4 tax, 5 alternate text, 6 yen mark. MakeHtmlFile loops 0 to 6 over style
            ' and name, so every slot here must be filled.
            strMFontName(0) = lblFontName_Header.Text
            strMFontName(1) = lblFontName_Hinban.Text
            strMFontName(2) = lblFontName_Hinmei.Text
            strMFontName(3) = lblFontName_Kingaku.Text
            strMFontName(4) = lblFontName_Tax.Text
            strMFontName(5) = lblFontName_Alt.Text
            strMFontName(6) = lblFontName_YMark.Text

            strMFontSize(0) = lblFontSize_Header.Text
            strMFontSize(1) = lblFontSize_Hinban.Text
            strMFontSize(2) = lblFontSize_Hinmei.Text
            strMFontSize(3) = lblFontSize_Kingaku.Text
            strMFontSize(4) = lblFontSize_Tax.Text
            strMFontSize(5) = lblFontSize_Alt.Text
            strMFontSize(6) = lblFontSize_YMark.Text

            strMFontStyle(0) = lblFontStyle_Header.Text
            strMFontStyle(1) = lblFontStyle_Hinban.Text
            strMFontStyle(2) = lblFontStyle_Hinmei.Text
            strMFontStyle(3) = lblFontStyle_Kingaku.Text
            strMFontStyle(4) = lblFontStyle_Tax.Text
            strMFontStyle(5) = lblFontStyle_Alt.Text
            strMFontStyle(6) = lblFontStyle_Ymark.Text

            ' There is no index 6, and MakeHtmlFile's alignment loop stops at 5. The yen and en
            ' marks get fixed alignment there instead.
            strMFontAlign(0) = lblAlign_Header.Text
            strMFontAlign(1) = lblAlign_Hinban.Text
            strMFontAlign(2) = lblAlign_Hinmei.Text
            strMFontAlign(3) = lblAlign_Kingaku.Text
            strMFontAlign(4) = lblAlign_Tax.Text
            strMFontAlign(5) = lblAlign_Alt.Text

            ' The colour arrays also stop at index 5. MakeHtmlFile colours the yen and en marks
            ' with index 3, the price colour.
            strMFontColor(0) = HexColor(System.Drawing.ColorTranslator.ToOle(picFontColor_Header.BackColor))
            strMFontColor(1) = HexColor(System.Drawing.ColorTranslator.ToOle(picFontColor_Hinban.BackColor))
            strMFontColor(2) = HexColor(System.Drawing.ColorTranslator.ToOle(picFontColor_Hinmei.BackColor))
            strMFontColor(3) = HexColor(System.Drawing.ColorTranslator.ToOle(picFontColor_Kingaku.BackColor))
            strMFontColor(4) = HexColor(System.Drawing.ColorTranslator.ToOle(picFontColor_Tax.BackColor))
            strMFontColor(5) = HexColor(System.Drawing.ColorTranslator.ToOle(picFontColor_Alt.BackColor))
            strBackColorH = HexColor(System.Drawing.ColorTranslator.ToOle(PicColorH.BackColor))

            strHeadString = txtSale.Text

            ' CheckState stores Checked as 1 and Indeterminate as 2. MakeHtmlFile draws grid lines
            ' only when bytLine is 1.
            bytLine = Check罫線.CheckState
            strLineColor = HexColor(System.Drawing.ColorTranslator.ToOle(PicColorLine.BackColor))

            ' With Option Strict Off the combo text converts implicitly, and non-numeric text
            ' throws into the Catch. MakeHtmlFile divides by the product of both counts, so each
            ' must be positive.
            intBunkatsuW = cmbCountW.Text
            intBunkatsuH = cmbCountH.Text

            ' The text must equal the combo item exactly. Any other text, including an empty one,
            ' selects 2.
            Select Case cmbYMark.Text
                Case "「\」を付ける"
                    bytYMark = 0
                Case "「円」を付ける"
                    bytYMark = 1
                Case Else
                    bytYMark = 2
            End Select

            ' If no button in the group is checked, bytTaxStyle keeps its earlier value; the same
            ' holds for bytTaxStyle2 and bytJanNumber below.
            If Option税表示_0.Checked Then
                bytTaxStyle = 0
            ElseIf Option税表示_1.Checked Then
                bytTaxStyle = 1
            ElseIf Option税表示_2.Checked Then
                bytTaxStyle = 2
            ElseIf Option税表示_3.Checked Then
                bytTaxStyle = 3
            ElseIf Option税表示_4.Checked Then
                bytTaxStyle = 4
            End If

            ' The same mapping as GetDInitial: 0 RadioButton5, 1 RadioButton3, 2 RadioButton1,
            ' 3 RadioButton2, 4 RadioButton4, 5 RadioButton6.
            If RadioButton5.Checked Then
                bytTaxStyle2 = 0
            ElseIf RadioButton3.Checked Then
                bytTaxStyle2 = 1
            ElseIf RadioButton1.Checked Then
                bytTaxStyle2 = 2
            ElseIf RadioButton2.Checked Then
                bytTaxStyle2 = 3
            ElseIf RadioButton4.Checked Then
                bytTaxStyle2 = 4
            ElseIf RadioButton6.Checked Then
                bytTaxStyle2 = 5
            End If

            bytHeader = CheckHeader.CheckState
            ' SelectedIndex is -1 when nothing is selected.
            bytZeikomi = ComboBox税込.SelectedIndex
            bytGoodNum = CheckGoodNum.CheckState
            bytAlt = CheckAlt.CheckState
            bytBarCode = CheckBarCode.CheckState
            If OptionJanNum_0.Checked Then
                bytJanNumber = 0
            ElseIf OptionJanNum_1.Checked Then
                bytJanNumber = 1
            End If

            ' Each label maps to a CSS border-style keyword. Any other text, such as "(枠飾りなし)",
            ' gives "none", which is why that choice disables the width and colour controls.
            Select Case cmbBorderStyle.Text
                Case "実線"
                    strWakuStyle = "solid"
                Case "二重線"
                    strWakuStyle = "double"
                Case "点線"
                    strWakuStyle = "dotted"
                Case "破線"
                    strWakuStyle = "dashed"
                Case "稜線"
                    strWakuStyle = "ridge"
                Case "溝線"
                    strWakuStyle = "groove"
                Case "凸線"
                    strWakuStyle = "outset"
                Case "凹線"
                    strWakuStyle = "inset"
                Case Else
                    strWakuStyle = "none"
            End Select
            ' MakeHtmlFile appends "pt" to this width in the div.card rule.
            strWakuWidth = CStr(NUDBorderWidth.Value)
            strWakuColor = HexColor(System.Drawing.ColorTranslator.ToOle(picBorderColor.BackColor))

            ' MakeHtmlFile fixes the card height, and hides overflow, only when this is 1.
            bytCardHeightStyle = CheckCardHeight.CheckState
            strCardHeight = CStr(NUDCardHeight.Value)
            bytCardWidthStyle = CheckCardWidth.CheckState
            ' MakeHtmlFile later passes this text through CShort and subtracts 1 for the inner div
            ' width, so a 60 mm card gives a 59 mm div.
            strCardWidth = CStr(NUDCardWidth.Value)

            ' Index order is top, bottom, left, right, as GetDInitial reads it.
            strCardPadding(0) = CStr(NUDPaddingTop.Value)
            strCardPadding(1) = CStr(NUDPaddingBottom.Value)
            strCardPadding(2) = CStr(NUDPaddingLeft.Value)
            strCardPadding(3) = CStr(NUDPaddingRight.Value)

            ' Anything but OptionStyle_0 gives style 1, so bytStyle leaves here as 0 or 1 only.
            ' These are the two layouts MakeHtmlFile writes.
            If OptionStyle_0.Checked Then
                bytStyle = 0
            Else
                bytStyle = 1
            End If

            bytLogo = CheckLogo.CheckState
            ' The logo name comes from tempLogoName, not from a control on the form.
            strLogoName = tempLogoName
            strLogoAlign = cmbLogoAlign.Text
            lngLogoWidth = NUDLogoWidth.Value
            lngLogoHeight = NUDLogoHeight.Value

            intJanImageHeight = cmbJanImageHeight.Text

            ' The start position is shown 1-based; the blank cells before it are one fewer.
            intDummyPos = CShort(cmbStartPos.Text) - 1
        Catch ex As Exception
            ' Assignments after the failing line are skipped, so the shared values mix new and
            ' earlier settings. The create button is re-enabled only when data exists.
            If blnExistData Then
                cmd作成.Enabled = True
            End If
            MsgBox("エラーが発生しました(frmTanafuda.SetValues)" & vbNewLine & "エラー番号: " & Str(Err.Number) & _
                   vbNewLine & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
            ' Err.Clear resets the error state that the message read through Err.Number and
            ' Err.Description.
            Err.Clear()
        End Try
    End Sub
End Class
