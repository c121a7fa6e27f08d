' Loads saved card-layout settings from shared fields into this form's controls. GetDInitial
' copies the font, colour, tax, border, card-size, logo and barcode values into labels,
' checkboxes, radio buttons and numeric boxes. Alongside that, it greys out and disables the font
' block of each option that is switched off. It builds the start-position list from the row and
' column counts it has just set, so those combos must be filled before the list. Any exception
' stops loading at the failing line, and a file-not-found error is handled as a missing logo
' image.
Partial Friend Class frmTanafuda
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the logo file name taken from strLogoName during loading; the error handler clears it
    ''' together with strLogoName.
    ''' </summary>
    Private tempLogoName As String

    Friend WithEvents NUDPaddingBottom As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDPaddingLeft As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDBorderWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDCardHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDCardWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDLogoWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDLogoHeight As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' Its SelectedIndex decides which of the two tax-display groups is visible: index 1 shows
    ''' Frame消費税表示, any other index shows GroupBox税表示.
    ''' </summary>
    Friend WithEvents ComboBox税込 As System.Windows.Forms.ComboBox
    Public WithEvents GroupBox税表示 As System.Windows.Forms.GroupBox
    Public WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Public WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Public WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Public WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Every value is assigned through implicit conversion from the shared fields, so a value that
    ''' cannot convert, or is outside a control's range, raises an exception that ends loading at
    ''' that point.
    ''' </summary>
    Private Sub GetDInitial()
        Try
            Dim shtCellCount, i As Short

            ' The font arrays share one index order: 0 header, 1 Hinban, 2 Hinmei, 3 Kingaku, 4
            ' tax, 5 Alt, 6 YMark. Alignment and colour stop at index 5 because the YMark block
            ' has no alignment label or colour box.
            lblFontName_Header.Text = strMFontName(0)
            lblFontName_Hinban.Text = strMFontName(1)
            lblFontName_Hinmei.Text = strMFontName(2)
            lblFontName_Kingaku.Text = strMFontName(3)
            lblFontName_Tax.Text = strMFontName(4)
            lblFontName_Alt.Text = strMFontName(5)
            lblFontName_YMark.Text = strMFontName(6)

            lblFontSize_Header.Text = strMFontSize(0)
            lblFontSize_Hinban.Text = strMFontSize(1)
            lblFontSize_Hinmei.Text = strMFontSize(2)
            lblFontSize_Kingaku.Text = strMFontSize(3)
            lblFontSize_Tax.Text = strMFontSize(4)
            lblFontSize_Alt.Text = strMFontSize(5)
            lblFontSize_YMark.Text = strMFontSize(6)

            lblFontStyle_Header.Text = strMFontStyle(0)
            lblFontStyle_Hinban.Text = strMFontStyle(1)
            lblFontStyle_Hinmei.Text = strMFontStyle(2)
            lblFontStyle_Kingaku.Text = strMFontStyle(3)
            lblFontStyle_Tax.Text = strMFontStyle(4)
            lblFontStyle_Alt.Text = strMFontStyle(5)
            lblFontStyle_Ymark.Text = strMFontStyle(6)

            lblAlign_Header.Text = strMFontAlign(0)
            lblAlign_Hinban.Text = strMFontAlign(1)
            lblAlign_Hinmei.Text = strMFontAlign(2)
            lblAlign_Kingaku.Text = strMFontAlign(3)
            lblAlign_Tax.Text = strMFontAlign(4)
            lblAlign_Alt.Text = strMFontAlign(5)

            ' Each stored colour string goes through DecBGR, and the result is read by
            ' ColorTranslator.FromOle as an OLE colour value.
            picFontColor_Header.BackColor = System.Drawing.ColorTranslator.FromOle(DecBGR(strMFontColor(0)))
            picFontColor_Hinban.BackColor = System.Drawing.ColorTranslator.FromOle(DecBGR(strMFontColor(1)))
            picFontColor_Hinmei.BackColor = System.Drawing.ColorTranslator.FromOle(DecBGR(strMFontColor(2)))
            picFontColor_Kingaku.BackColor = System.Drawing.ColorTranslator.FromOle(DecBGR(strMFontColor(3)))
            picFontColor_Tax.BackColor = System.Drawing.ColorTranslator.FromOle(DecBGR(strMFontColor(4)))
            picFontColor_Alt.BackColor = System.Drawing.ColorTranslator.FromOle(DecBGR(strMFontColor(5)))
            PicColorH.BackColor = System.Drawing.ColorTranslator.FromOle(DecBGR(strBackColorH))

            txtSale.Text = strHeadString

            ' CheckState takes the byte directly, so 0 is Unchecked, 1 Checked and 2
            ' Indeterminate.
            Check罫線.CheckState = bytLine
            PicColorLine.BackColor = System.Drawing.ColorTranslator.FromOle(DecBGR(strLineColor))

            ' These counts are also read back later as text to size the start-position list.
            cmbCountW.Text = intBunkatsuW
            cmbCountH.Text = intBunkatsuH

            'ymarkに関連するコントロールの状態はここで一度にすべて設定する
            Select Case bytYMark
                ' Cases 0 and 1 differ only in the combo text; only case 2 greys out the YMark
                ' block. Any other value leaves the combo and the block as they were.
                Case 0
                    cmbYMark.Text = "「\」を付ける"
                    cmdFont_Ymark.Enabled = True
                    ' SystemColors.Window (VB6 &H80000005) and SystemColors.Control (&H8000000F). This
                    ' is how the code shows a font block as active or
                    ' greyed.
                    lblFontName_YMark.BackColor = System.Drawing.SystemColors.Window
                    lblFontSize_YMark.BackColor = System.Drawing.SystemColors.Window
                    lblFontStyle_Ymark.BackColor = System.Drawing.SystemColors.Window

                Case 1
                    cmbYMark.Text = "「円」を付ける"
                    cmdFont_Ymark.Enabled = True
                    lblFontName_YMark.BackColor = System.Drawing.SystemColors.Window
                    lblFontSize_YMark.BackColor = System.Drawing.SystemColors.Window
                    lblFontStyle_Ymark.BackColor = System.Drawing.SystemColors.Window

                Case 2
                    cmbYMark.Text = "何も付けない"
                    lblFontName_YMark.BackColor = System.Drawing.SystemColors.Control
                    lblFontSize_YMark.BackColor = System.Drawing.SystemColors.Control
                    lblFontStyle_Ymark.BackColor = System.Drawing.SystemColors.Control
                    cmdFont_Ymark.Enabled = False
            End Select

            ' There is no Case Else here, so a value outside 0 to 4 leaves the radio buttons in
            ' whatever state they already had.
            Select Case bytTaxStyle
                Case 0
                    Option税表示_0.Checked = True
                Case 1
                    Option税表示_1.Checked = True
                Case 2
                    Option税表示_2.Checked = True
                Case 3
                    Option税表示_3.Checked = True
                Case 4
                    Option税表示_4.Checked = True
            End Select

            ' The stored value does not follow the control numbering: 0→RadioButton5,
            ' 1→RadioButton3, 2→RadioButton1, 3→RadioButton2, 4→RadioButton4, 5→RadioButton6. Any
            ' other value falls back to RadioButton3, the same as 1.
            Select Case bytTaxStyle2
                Case 0
                    RadioButton5.Checked = True
                Case 1
                    RadioButton3.Checked = True
                Case 2
                    RadioButton1.Checked = True
                Case 3
                    RadioButton2.Checked = True
                Case 4
                    RadioButton4.Checked = True
                Case 5
                    RadioButton6.Checked = True
                Case Else
                    RadioButton3.Checked = True
            End Select


            ' The checkbox takes the raw byte, but only 0 and 1 change the enabled and greyed
            ' state below.
            CheckHeader.CheckState = bytHeader
            Select Case bytHeader
                Case 1
                    cmdFont_Header.Enabled = True
                    lblFontName_Header.BackColor = System.Drawing.SystemColors.Window
                    lblFontSize_Header.BackColor = System.Drawing.SystemColors.Window
                    lblFontStyle_Header.BackColor = System.Drawing.SystemColors.Window
                    lblAlign_Header.BackColor = System.Drawing.SystemColors.Window
                Case 0
                    lblFontName_Header.BackColor = System.Drawing.SystemColors.Control
                    lblFontSize_Header.BackColor = System.Drawing.SystemColors.Control
                    lblFontStyle_Header.BackColor = System.Drawing.SystemColors.Control
                    lblAlign_Header.BackColor = System.Drawing.SystemColors.Control
                    cmdFont_Header.Enabled = False
            End Select

            ' Assigning a SelectedIndex beyond the item count throws ArgumentOutOfRangeException.
            ' The visibility check then reads the index back from the combo rather than from
            ' bytZeikomi.
            ComboBox税込.SelectedIndex = bytZeikomi
            If ComboBox税込.SelectedIndex = 1 Then
                Frame消費税表示.Visible = True
                GroupBox税表示.Visible = False
            Else
                Frame消費税表示.Visible = False
                GroupBox税表示.Visible = True
            End If

            CheckGoodNum.CheckState = bytGoodNum
            Select Case bytGoodNum
                Case 1
                    cmdFont_Hinban.Enabled = True
                    lblFontName_Hinban.BackColor = System.Drawing.SystemColors.Window
                    lblFontSize_Hinban.BackColor = System.Drawing.SystemColors.Window
                    lblFontStyle_Hinban.BackColor = System.Drawing.SystemColors.Window
                    lblAlign_Hinban.BackColor = System.Drawing.SystemColors.Window
                Case 0
                    lblFontName_Hinban.BackColor = System.Drawing.SystemColors.Control
                    lblFontSize_Hinban.BackColor = System.Drawing.SystemColors.Control
                    lblFontStyle_Hinban.BackColor = System.Drawing.SystemColors.Control
                    lblAlign_Hinban.BackColor = System.Drawing.SystemColors.Control
                    cmdFont_Hinban.Enabled = False
            End Select


            CheckAlt.CheckState = bytAlt
            Select Case bytAlt
                Case 1
                    cmdFont_Alt.Enabled = True
                    lblFontName_Alt.BackColor = System.Drawing.SystemColors.Window
                    lblFontSize_Alt.BackColor = System.Drawing.SystemColors.Window
                    lblFontStyle_Alt.BackColor = System.Drawing.SystemColors.Window
                    lblAlign_Alt.BackColor = System.Drawing.SystemColors.Window
                Case 0
                    lblFontName_Alt.BackColor = System.Drawing.SystemColors.Control
                    lblFontSize_Alt.BackColor = System.Drawing.SystemColors.Control
                    lblFontStyle_Alt.BackColor = System.Drawing.SystemColors.Control
                    lblAlign_Alt.BackColor = System.Drawing.SystemColors.Control
                    cmdFont_Alt.Enabled = False
            End Select

            ' The barcode checkbox is set here, but no control is enabled or disabled from it. The
            ' JAN number option is chosen on its own from bytJanNumber.
            CheckBarCode.CheckState = bytBarCode
            Select Case bytJanNumber
                Case 0
                    OptionJanNum_0.Checked = True
                Case 1
                    OptionJanNum_1.Checked = True
            End Select

            With cmbBorderStyle
                ' Stored border styles are CSS keyword strings, and each is shown by its Japanese
                ' label. An unknown string is shown as no border.
                Select Case strWakuStyle
                    Case "none"
                        .Text = "(枠飾りなし)"
                    Case "solid"
                        .Text = "実線"
                    Case "double"
                        .Text = "二重線"
                    Case "dotted"
                        .Text = "点線"
                    Case "dashed"
                        .Text = "破線"
                    Case "ridge"
                        .Text = "稜線"
                    Case "groove"
                        .Text = "溝線"
                    Case "outset"
                        .Text = "凸線"
                    Case "inset"
                        .Text = "凹線"
                    Case Else
                        .Text = "(枠飾りなし)"
                End Select
                ' This only disables the width and colour controls; it never re-enables them. With
                ' a border style set, they keep whatever Enabled state they already had.
                If .Text = "(枠飾りなし)" Then
                    NUDBorderWidth.Enabled = False
                    cmdBorderColor.Enabled = False
                End If
            End With

            ' The width is still loaded when the border controls are disabled, so the stored value
            ' is kept.
            NUDBorderWidth.Value = strWakuWidth
            picBorderColor.BackColor = System.Drawing.ColorTranslator.FromOle(DecBGR(strWakuColor))

            ' Only 1 counts as a fixed height. The stored height is loaded even when its box is
            ' disabled.
            If bytCardHeightStyle = 1 Then
                CheckCardHeight.CheckState = CheckState.Checked
            Else
                CheckCardHeight.CheckState = CheckState.Unchecked
                NUDCardHeight.Enabled = False
            End If
            NUDCardHeight.Value = strCardHeight

            If bytCardWidthStyle = 1 Then
                CheckCardWidth.CheckState = CheckState.Checked
            Else
                CheckCardWidth.CheckState = CheckState.Unchecked
                NUDCardWidth.Enabled = False
            End If
            NUDCardWidth.Value = strCardWidth

            ' Padding indexes run top, bottom, left, right.
            NUDPaddingTop.Value = strCardPadding(0)
            NUDPaddingBottom.Value = strCardPadding(1)
            NUDPaddingLeft.Value = strCardPadding(2)
            NUDPaddingRight.Value = strCardPadding(3)

            Select Case bytStyle
                Case 0
                    OptionStyle_0.Checked = True
                Case 1
                    OptionStyle_1.Checked = True
            End Select

            ' The count is taken from the combo text set above. For example, 3 rows by 4 columns
            ' gives 12 entries, "1" to "12". A count of 0 leaves the list empty, and non-numeric
            ' text makes CShort throw.
            shtCellCount = CShort(cmbCountH.Text) * CShort(cmbCountW.Text)
            ' Setting the counts above has already filled the list through SetStartPos, so it is
            ' cleared before it is filled again.
            cmbStartPos.Items.Clear()
            For i = 1 To shtCellCount
                cmbStartPos.Items.Add(CStr(i))
            Next

            ' Loading always resets the start position to the first cell, whatever was chosen
            ' earlier.
            cmbStartPos.Text = CStr(1)

            CheckLogo.CheckState = bytLogo
            cmbLogoAlign.Text = strLogoAlign

            ' The name is copied before SetLogoString runs. If that call fails, the handler can
            ' clear both copies.
            tempLogoName = strLogoName
            lblLogoName.Text = SetLogoString(strLogoName)

            ' These sizes are applied again in the error handler, because an error raised earlier
            ' would skip them.
            NUDLogoWidth.Value = lngLogoWidth
            NUDLogoHeight.Value = lngLogoHeight

            cmbJanImageHeight.Text = intJanImageHeight
        Catch ex As Exception
            ' Err.Number reflects the caught exception. 53 is the Visual Basic runtime's
            ' file-not-found number, and this code treats it as the logo image being absent.
            Select Case Err.Number
                Case 53
                    MsgBox("ロゴ用の画像" & vbNewLine & strLogoName & vbNewLine & "が見つかりませんでした.", MsgBoxStyle.Critical, "エラー情報")
                    ' Clearing the shared name as well as the local copy means the missing file is
                    ' not kept in the settings. Controls after the failing line, such as the JAN
                    ' image height, are not loaded in this case.
                    strLogoName = ""
                    tempLogoName = ""
                    NUDLogoWidth.Value = lngLogoWidth
                    NUDLogoHeight.Value = lngLogoHeight
                Case Else
                    ' Any other error shows its number and description. The remaining controls
                    ' keep whatever values they had when the exception was raised.
                    MsgBox("エラーが発生しました(frmTanafuda.GetDInitial)" & vbNewLine & "エラー番号: " & Str(Err.Number) & _
                               vbNewLine & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
            End Select
        End Try
    End Sub
End Class
