' Builds a one-card preview of the price tag as an HTML page and writes it to tempprev.html under
' mdlCapricorn.strAppDataPath, keeping that path in strSampleFileName. It reads layout, font, tax
' and rounding settings from mdlCapricorn and the tax-display radio buttons on this form. It fills
' fixed sample values (part number, product name, base price 2350, shop name and JAN digits) into
' each slot. It first resolves every text fragment and CSS value into local strings, then appends
' numbered HTML lines to strHtmlLine, and finally writes those lines in order to the file. Any
' exception restores the cursor, reports the error in a message box and closes the file number.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class frmTanafuda
	Inherits System.Windows.Forms.Form

    Private Sub MakePreviewHtml()

        ' File number from FreeFile; it is closed on both the success path and the Catch path.
        Dim fp As Short
        ' Lines are stored from index 1. The page uses slots 1 to 55 (53 head and style lines, one
        ' body-table line, then the closing tag), so only five slots remain below the upper bound
        ' of 60.
        Dim strHtmlLine(60) As String 'HTML 行
        ' Font indexes 0 to 6 follow mdlCapricorn's font settings. Index 3 is the price, and index
        ' 6 is the currency marks on either side of it.
        Dim strMFontFamily(6) As String 'HTML font-family
        Dim strCssFontStyle(6) As String 'HTML font-style font-weight
        ' Alignment only has indexes 0 to 5; the two mark cells use fixed right and left alignment
        ' instead.
        Dim strMFontAlign(5) As String 'HTML text-align
        Dim strLogoAlign As String 'HTML text-align
        ' Serves both as the next free slot in strHtmlLine and as the counter of the font loops.
        Dim i As Integer 'HTML 行数
        Dim imax As Integer 'HTML 行数
        Dim lngJanWidth As Integer 'JAN 画像幅
        Dim strHead As String 'HTML ヘッダー部
        Dim strLogo As String 'HTML ロゴ部
        Dim strGoodNum As String 'HTML 型番部
        Dim strGoodName As String 'HTML 商品名部
        Dim strGoodPrice As String 'HTML 価格部
        Dim strTaxLine As String 'HTML 内税着税表示部
        Dim strAlt As String ' HTML 販売店名部
        Dim strBarCode As String 'HTML JAN バーコード画像出力文字列
        Dim strJanNumber As String 'HTML JAN 番号出力文字列
        Dim strJanWidth As String 'HTML JAN 出力文字列with 記述用
        Dim strTax As String '税表示
        Dim strHead1 As String 'タグ
        Dim strHeadcolor As String '背景色
        Dim strClass As String
        Dim strCardHeight As String
        Dim strCardWidth As String
        Dim strCardPadding As String
        Dim strYMark As String
        Dim ex As Exception

        Dim strMark As String

        '' Init Var.
        strLogoAlign = ""
        ' Every fragment starts empty, so a setting that matches no Case below leaves its cell
        ' blank.
        strHead = ""
        strLogo = ""
        strGoodNum = ""
        strGoodName = ""
        strGoodPrice = ""
        strTaxLine = ""
        strAlt = ""
        strBarCode = ""
        strJanNumber = ""
        strHead1 = ""
        strHeadcolor = ""
        strClass = ""
        strCardHeight = ""
        strCardWidth = ""
        strYMark = ""
        strMark = ""

        ' The wait cursor is set before the Try; both the normal path and the Catch restore the
        ' default cursor.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Try


            'タイトル行
            Select Case mdlCapricorn.bytHeader
                ' 1 shows strHeadString on strBackColorH, and 0 hides the text and paints the
                ' header white. Any other value leaves the header background colour empty in the
                ' CSS.
                Case 1
                    strHead = mdlCapricorn.strHeadString
                    strHeadcolor = mdlCapricorn.strBackColorH
                Case 0
                    strHead = ""
                    strHeadcolor = "#FFFFFF"
            End Select

            '画像部分
            Select Case mdlCapricorn.bytLogo
                Case 1
                    ' The image tag is built from the logo file name and the pixel width and
                    ' height kept in mdlCapricorn.
                    strLogo = "<IMG SRC=""" & mdlCapricorn.strLogoName & """ width=""" _
                        & mdlCapricorn.lngLogoWidth & """ height=""" _
                        & mdlCapricorn.lngLogoHeight & """>"
                Case 0
                    strLogo = ""
            End Select

            '型番部分
            Select Case mdlCapricorn.bytGoodNum
                Case 1
                    strGoodNum = "SMPL12345"
                Case 0
                    strGoodNum = ""
            End Select

            '商品名部分
            strGoodName = "サンプル商品"

            ' bytZeikomi chooses whether the big price is tax-inclusive (1) or tax-exclusive (0).
            ' Inside it, bytIndicate says how the sample 2350 is read. With 0 it is the pre-tax
            ' base and tax is added; with 1 it is the tax-inclusive total and the base is worked
            ' back by division.
            Select Case mdlCapricorn.bytZeikomi
                Case 1
                    Select Case mdlCapricorn.bytIndicate

                        Case 0
                            ' bytKirisute picks the rounding: 0 truncates, 1 adds 0.5 before
                            ' truncating, and 2 adds 0.99. With curTax = 0.05, 2350 × 1.05 =
                            ' 2467.5 gives 2,467, 2,468 and 2,468. Other values leave strGoodPrice
                            ' empty.
                            Select Case mdlCapricorn.bytKirisute
                                Case 0
                                    strGoodPrice = VB6.Format(VB.Int(CInt("2350") * (1 + mdlCapricorn.curTax)), "#,##0")
                                Case 1
                                    strGoodPrice = VB6.Format(VB.Int(CInt("2350") * (1 + mdlCapricorn.curTax) + 0.5), "#,##0")
                                Case 2
                                    strGoodPrice = VB6.Format(VB.Int(CInt("2350") * (1 + mdlCapricorn.curTax) + 0.99), "#,##0")
                            End Select

                        Case 1

                            ' 2350 is already the tax-inclusive total here, so it is shown as
                            ' 2,350 without calculation.
                            strGoodPrice = VB6.Format("2350", "#,##0")
                    End Select

                    ' bytTaxStyle picks the note under the price: 0 none, 1 the rate only, 2 the
                    ' base price, 3 the tax amount, 4 both base price and tax.
                    Select Case mdlCapricorn.bytTaxStyle


                        Case 0
                            strTaxLine = ""

                        Case 1
                            ' The rate is shown as a percentage with up to two decimals, so curTax
                            ' 0.08 appears as 8.
                            strTaxLine = "(税込 " & VB.Format(mdlCapricorn.curTax * 100, "###,###,##0.##") & "%)"

                        Case 2
                            Select Case mdlCapricorn.bytIndicate
                                Case 0
                                    strTaxLine = "(本体価格 " & VB6.Format("2350", "#,##0") & "円)"
                                Case 1
                                    ' The base is worked back from the shown total by dividing by
                                    ' 1 + curTax, adding 0.99 and truncating, whatever bytKirisute
                                    ' is. With curTax = 0.05, 2350 / 1.05 = 2238.10 gives 2,239.
                                    ' CInt reads the formatted strGoodPrice back as a number.
                                    strTaxLine = "(本体価格 " & VB6.Format(VB.Int(CInt(strGoodPrice) / (1 + mdlCapricorn.curTax) + 0.99), "#,##0") & "円)"
                            End Select

                        Case 3
                            Select Case mdlCapricorn.bytIndicate
                                Case 0
                                    ' Tax on the 2350 base uses the same rounding choices as the
                                    ' price. Here, any bytKirisute other than 0 or 1 takes the
                                    ' 0.99 branch. With curTax = 0.05 the raw tax 117.5 becomes
                                    ' 117, 118 or 118.
                                    If mdlCapricorn.bytKirisute = 0 Then
                                        strTaxLine = "(うち消費税 " & VB.Format(mdlCapricorn.curTax * 100, "###,###,##0.##") & "% " & VB6.Format(VB.Int(CInt("2350") * mdlCapricorn.curTax), "#,##0") & "円)"
                                    ElseIf mdlCapricorn.bytKirisute = 1 Then
                                        strTaxLine = "(うち消費税 " & VB.Format(mdlCapricorn.curTax * 100, "###,###,##0.##") & "% " & VB6.Format(VB.Int(CInt("2350") * mdlCapricorn.curTax + 0.5), "#,##0") & "円)"
                                    Else
                                        strTaxLine = "(うち消費税 " & VB.Format(mdlCapricorn.curTax * 100, "###,###,##0.##") & "% " & VB6.Format(VB.Int(CInt("2350") * mdlCapricorn.curTax + 0.99), "#,##0") & "円)"
                                    End If


                                Case 1 ''本体価格を表示し消費税を表示（本体価格-本体価格を包括した全体の価格）（計算結果）
                                    ' The tax is the shown total less the back-computed base, so
                                    ' base and tax always add up to the total. With curTax = 0.05:
                                    ' 2,350 − 2,239 = 111.
                                    strTaxLine = "(うち消費税 " & VB6.Format(CInt(strGoodPrice) - VB.Int(CInt(strGoodPrice) / (1 + mdlCapricorn.curTax) + 0.99), "#,##0") & "円)"
                            End Select

                        Case 4

                            Select Case mdlCapricorn.bytIndicate
                                Case 0
                                    If mdlCapricorn.bytKirisute = 0 Then
                                        strTaxLine = "(本体価格 " & VB6.Format("2350", "#,##0") & "円、消費税 " & VB.Format(mdlCapricorn.curTax * 100, "###,###,##0.##") & "% " & VB6.Format(VB.Int(CInt("2350") * mdlCapricorn.curTax), "#,##0") & "円)"
                                    ElseIf mdlCapricorn.bytKirisute = 1 Then
                                        strTaxLine = "(本体価格 " & VB6.Format("2350", "#,##0") & "円、消費税 " & VB.Format(mdlCapricorn.curTax * 100, "###,###,##0.##") & "% " & VB6.Format(VB.Int(CInt("2350") * mdlCapricorn.curTax + 0.5), "#,##0") & "円)"
                                    Else
                                        strTaxLine = "(本体価格 " & VB6.Format("2350", "#,##0") & "円、消費税 " & VB.Format(mdlCapricorn.curTax * 100, "###,###,##0.##") & "% " & VB6.Format(VB.Int(CInt("2350") * mdlCapricorn.curTax + 0.99), "#,##0") & "円)"
                                    End If
                                Case 1 ''本体価格を表示し消費税を表示（計算結果）
                                    ' This combines the back-computed base from style 2 and the
                                    ' difference from style 3 into one note.
                                    strTaxLine = "(本体価格 " & VB6.Format(VB.Int(CInt(strGoodPrice) / (1 + mdlCapricorn.curTax) + 0.99), "#,##0") & "円、消費税 " & VB.Format(mdlCapricorn.curTax * 100, "###,###,##0.##") & "% " & VB6.Format((CInt(strGoodPrice) - VB.Int(CInt(strGoodPrice) / (1 + mdlCapricorn.curTax) + 0.99)), "#,##0") & "円)"

                            End Select

                    End Select

                ' In tax-exclusive mode the big price is the pre-tax base.
                Case 0

                    Select Case mdlCapricorn.bytIndicate
                        Case 0 ''本体価格を表示
                            strGoodPrice = VB6.Format("2350", "#,##0")
                        Case 1 ''本体価格を表示し消費税を表示（計算結果）
                            ' The 2350 is treated as the tax-inclusive total, so the shown base is
                            ' Int(2350 / (1 + curTax) + 0.99), for example 2,239 at curTax 0.05.
                            strGoodPrice = VB6.Format(VB.Int(CInt("2350") / (1 + mdlCapricorn.curTax) + 0.99), "#,##0")
                    End Select

                    ' Here the note comes from the form's radio buttons rather than bytTaxStyle.
                    ' They are tested in the order 5, 3, 1, 2, 4, 6 and the first checked one
                    ' wins; with none checked, strTaxLine stays empty.
                    If RadioButton5.Checked = True Then
                        strTaxLine = ""
                    ElseIf RadioButton3.Checked = True Then
                        strTaxLine = "(別途消費税 " & VB.Format(mdlCapricorn.curTax * 100, "###,###,##0.##") & "%)"
                    ElseIf RadioButton1.Checked = True Then

                        Select Case mdlCapricorn.bytIndicate

                            Case 0
                                If mdlCapricorn.bytKirisute = 0 Then
                                    ' RadioButton1 shows the rounded tax amount with a 円 suffix,
                                    ' using the same bytKirisute rounding as the tax-inclusive
                                    ' branch.
                                    strTaxLine = "＋消費税 " & VB.Format(mdlCapricorn.curTax * 100, "###,###,##0.##") & "% " & VB6.Format(VB.Int(CInt("2350") * mdlCapricorn.curTax), "#,##0") & "円"
                                ElseIf mdlCapricorn.bytKirisute = 1 Then
                                    strTaxLine = "＋消費税 " & VB.Format(mdlCapricorn.curTax * 100, "###,###,##0.##") & "% " & VB6.Format(VB.Int(CInt("2350") * mdlCapricorn.curTax + 0.5), "#,##0") & "円"
                                Else
                                    strTaxLine = "＋消費税 " & VB.Format(mdlCapricorn.curTax * 100, "###,###,##0.##") & "% " & VB6.Format(VB.Int(CInt("2350") * mdlCapricorn.curTax + 0.99), "#,##0") & "円"
                                End If

                            Case 1 ''本体価格を表示し消費税を表示（本体価格-本体価格を包括した全体の価格）（計算結果）
                                ' strGoodPrice here is the pre-tax price already computed in the
                                ' bytIndicate branch above, so the tax is 2350 less that price.
                                strTaxLine = "＋消費税 " & VB.Format(mdlCapricorn.curTax * 100, "###,###,##0.##") & "% " & VB6.Format(CInt("2350") - CInt(strGoodPrice), "#,##0") & "円"

                        End Select
                    ElseIf RadioButton2.Checked = True Then
                        Select Case mdlCapricorn.bytIndicate

                            Case 0
                                If mdlCapricorn.bytKirisute = 0 Then
                                    ' RadioButton2 shows the same amounts as RadioButton1, but
                                    ' with a backslash before the number instead of 円 after it.
                                    strTaxLine = "＋消費税 " & VB.Format(mdlCapricorn.curTax * 100, "###,###,##0.##") & "% \" & VB6.Format(VB.Int(CInt("2350") * mdlCapricorn.curTax), "#,##0")
                                ElseIf mdlCapricorn.bytKirisute = 1 Then
                                    strTaxLine = "＋消費税 " & VB.Format(mdlCapricorn.curTax * 100, "###,###,##0.##") & "% \" & VB6.Format(VB.Int(CInt("2350") * mdlCapricorn.curTax + 0.5), "#,##0")
                                Else
                                    strTaxLine = "＋消費税 " & VB.Format(mdlCapricorn.curTax * 100, "###,###,##0.##") & "% \" & VB6.Format(VB.Int(CInt("2350") * mdlCapricorn.curTax + 0.99), "#,##0")
                                End If

                            Case 1 ''本体価格を表示し消費税を表示（本体価格-本体価格を包括した全体の価格）（計算結果）
                                strTaxLine = "＋消費税 " & VB.Format(mdlCapricorn.curTax * 100, "###,###,##0.##") & "% \" & VB6.Format(CInt("2350") - CInt(strGoodPrice), "#,##0")

                        End Select

                    ElseIf RadioButton4.Checked = True Then

                        Select Case mdlCapricorn.bytIndicate
                            Case 0
                                If mdlCapricorn.bytKirisute = 0 Then
                                    ' RadioButton4 shows the tax-inclusive total: the base plus
                                    ' the rounded tax, truncated as a whole. With curTax 0.05 the
                                    ' three roundings give Int(2350 + 117.5) = 2,467, Int(2350 +
                                    ' 118.0) = 2,468 and Int(2350 + 118.49) = 2,468.
                                    strTaxLine = "税込価格 " & VB6.Format(VB.Int(CInt("2350") + CInt("2350") * mdlCapricorn.curTax), "#,##0") & "円"
                                ElseIf mdlCapricorn.bytKirisute = 1 Then
                                    strTaxLine = "税込価格 " & VB6.Format(VB.Int(CInt("2350") + (CInt("2350") * mdlCapricorn.curTax + 0.5)), "#,##0") & "円"
                                Else
                                    strTaxLine = "税込価格 " & VB6.Format(VB.Int(CInt("2350") + (CInt("2350") * mdlCapricorn.curTax + 0.99)), "#,##0") & "円"
                                End If

                            Case 1

                                ' When 2350 is already the inclusive total it is shown directly as
                                ' 2,350.
                                strTaxLine = "税込価格 " & VB6.Format(VB.Int(CInt("2350")), "#,##0") & "円"
                        End Select

                    ElseIf RadioButton6.Checked = True Then

                        Select Case mdlCapricorn.bytIndicate

                            Case 0
                                If mdlCapricorn.bytKirisute = 0 Then
                                    ' RadioButton6 mirrors RadioButton4, with a leading backslash
                                    ' in place of the 円 suffix.
                                    strTaxLine = "税込価格 \" & VB6.Format(VB.Int(CInt("2350") + CInt("2350") * mdlCapricorn.curTax), "#,##0")
                                ElseIf mdlCapricorn.bytKirisute = 1 Then
                                    strTaxLine = "税込価格 \" & VB6.Format(VB.Int(CInt("2350") + (CInt("2350") * mdlCapricorn.curTax + 0.5)), "#,##0")
                                Else
                                    strTaxLine = "税込価格 \" & VB6.Format(VB.Int(CInt("2350") + (CInt("2350") * mdlCapricorn.curTax + 0.99)), "#,##0")
                                End If

                            Case 1

                                strTaxLine = "税込価格 \" & VB6.Format(VB.Int(CInt("2350")), "#,##0")
                        End Select

                    End If
            End Select

            ' 1 shows the fixed sample shop name; 2 or any other value leaves the area5 cell
            ' blank.
            Select Case mdlCapricorn.bytAlt
                Case 1
                    strAlt = "(株)さんぷる"
                Case 2
                    strAlt = ""
            End Select
            'バーコード部分
            Select Case mdlCapricorn.bytBarCode
                Case 1
                    ' The barcode markup comes from GetBarCodeIMG for the sample 13-digit JAN at
                    ' intJanImageHeight. The digits row can only be filled when the barcode is on,
                    ' so bytJanNumber has no effect when bytBarCode is 0.
                    strBarCode = GetBarCodeIMG("4567891234540", mdlCapricorn.intJanImageHeight)
                    Select Case mdlCapricorn.bytJanNumber
                        Case 1
                            strJanNumber = "4567891234540"
                        Case 0
                            strJanNumber = ""
                    End Select
                Case 0
                    strBarCode = ""
                    strJanNumber = ""
            End Select
            ' The currency mark sits either before the price (a backslash in the right-aligned
            ' area30 cell) or after it (円 in the left-aligned area32 cell). The unused side gets a
            ' full-width space so the cell keeps content. Case 2 leaves both empty, so only the
            ' number shows.
            Select Case mdlCapricorn.bytYMark
                Case 0
                    strYMark = "\"
                    strMark = "　"
                Case 1

                    strMark = "円"
                    strYMark = "　"
                Case 2


            End Select

            ' This maps the style names to the first three parts of the CSS font shorthand (style,
            ' variant, weight), each ending in a space so the size can follow. An unmatched name
            ' leaves the entry Nothing, which adds nothing to the concatenation.
            For i = 0 To 6
                Select Case mdlCapricorn.strMFontStyle(i)


                    Case "太字"
                        strCssFontStyle(i) = "normal normal bold "

                    Case "斜体"
                        strCssFontStyle(i) = "italic normal normal "

                    Case "両方"
                        strCssFontStyle(i) = "italic normal bold "

                    Case "通常"
                        strCssFontStyle(i) = "normal normal normal "
                End Select

            Next i

            For i = 0 To 6


                ' Quoting the name keeps a family name that contains spaces as a single CSS font
                ' family.
                strMFontFamily(i) = """" & mdlCapricorn.strMFontName(i) & """"

            Next i

            For i = 0 To 5
                ' This maps the right, left and centre words to CSS text-align values. An
                ' unmatched word leaves the property value empty.
                Select Case mdlCapricorn.strMFontAlign(i)
                    Case "右"
                        strMFontAlign(i) = "right"
                    Case "左"
                        strMFontAlign(i) = "left"
                    Case "中央"
                        strMFontAlign(i) = "center"
                End Select
            Next i

            Select Case mdlCapricorn.strLogoAlign
                Case "右"
                    strLogoAlign = "right"
                Case "中央"
                    strLogoAlign = "center"
                Case "左"
                    strLogoAlign = "left"
            End Select
            ' A fixed height clips anything that does not fit (overflow hidden); without it the
            ' card grows with its content.
            If mdlCapricorn.bytCardHeightStyle = 1 Then
                strCardHeight = "height:" & mdlCapricorn.strCardHeight & "mm;"
                strClass = "overflow:hidden;"
            Else
                strCardHeight = ""
                strClass = "overflow:visible;"
            End If
            If mdlCapricorn.bytCardWidthStyle = 1 Then
                ' The card div gets 1 mm less than the set width, while td.top gets the full
                ' width; a setting of "50" gives 49mm and 50mm. CShort throws on non-numeric text,
                ' which lands in the Catch.
                strCardWidth = "width:" & (CShort(mdlCapricorn.strCardWidth) - 1) & "mm;"
                strJanWidth = "width:" & mdlCapricorn.strCardWidth & "mm;"
            Else
                strCardWidth = "width:100%;"
                strJanWidth = ""
            End If

            ' CSS padding order is top, right, bottom, left, so strCardPadding indexes 0, 3, 1 and
            ' 2 supply those four sides in that order.
            strCardPadding = "padding:" & mdlCapricorn.strCardPadding(0) & "mm " & mdlCapricorn.strCardPadding(3) & "mm " & mdlCapricorn.strCardPadding(1) & "mm " & mdlCapricorn.strCardPadding(2) & "mm;"
            ' The file number is reserved now, but the file is only opened once every line has
            ' been built.
            fp = FreeFile()
            ' Slot 0 stays unused; the writing loop also starts at 1.
            i = 1

            strHtmlLine(i) = "<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.01 Transitional//EN"">"
            i = i + 1
            strHtmlLine(i) = "<html>"
            i = i + 1
            strHtmlLine(i) = "<head>"
            i = i + 1
            ' Page text is Japanese, so the declared charset (strCharset) is the encoding the file is
            ' written in.
            strHtmlLine(i) = "<meta http-equiv=""X-UA-Compatible"" content=""IE=EmulateIE7"">"
            i = i + 1
            strHtmlLine(i) = "<meta http-equiv=""content-type"" content=""text/html; charset=" & strCharset & """>"
            i = i + 1
            strHtmlLine(i) = "<meta http-equiv=""content-style-type"" content=""text/css"">"
            i = i + 1
            strHtmlLine(i) = "<title>はいぱー値札作成 EX</title>"
            i = i + 1
            strHtmlLine(i) = "<style type=""text/css""><!--"
            i = i + 1
            strHtmlLine(i) = ("table.card {width:100%;}")
            i = i + 1
            strHtmlLine(i) = ("table.inside {width:100%;")
            i = i + 1
            strHtmlLine(i) = ("        border-style:none;}")
            i = i + 1
            ' area0 is the header cell. It takes font and alignment index 0 and the header
            ' background, while every later area uses strBackColorB.
            strHtmlLine(i) = "td.area0 {font:" & strCssFontStyle(0) & mdlCapricorn.strMFontSize(0) & " " & strMFontFamily(0) & ";"
            i = i + 1
            strHtmlLine(i) = "        color:" & mdlCapricorn.strMFontColor(0) & ";"
            i = i + 1
            strHtmlLine(i) = "        text-align:" & strMFontAlign(0) & ";"
            i = i + 1
            strHtmlLine(i) = "        background-color:" & strHeadcolor & ";}"
            i = i + 1
            strHtmlLine(i) = "td.area1 {font:" & strCssFontStyle(1) & mdlCapricorn.strMFontSize(1) & " " & strMFontFamily(1) & ";"
            i = i + 1
            strHtmlLine(i) = "        color:" & mdlCapricorn.strMFontColor(1) & ";"
            i = i + 1
            strHtmlLine(i) = "        text-align:" & strMFontAlign(1) & ";"
            i = i + 1
            strHtmlLine(i) = "        background-color:" & mdlCapricorn.strBackColorB & ";}"
            i = i + 1
            strHtmlLine(i) = "td.area2 {font:" & strCssFontStyle(2) & mdlCapricorn.strMFontSize(2) & " " & strMFontFamily(2) & ";"
            i = i + 1
            strHtmlLine(i) = "        color:" & mdlCapricorn.strMFontColor(2) & ";"
            i = i + 1
            strHtmlLine(i) = "        text-align:" & strMFontAlign(2) & ";"
            i = i + 1
            strHtmlLine(i) = "        background-color:" & mdlCapricorn.strBackColorB & ";}"


            i = i + 1
            ' area30 (prefix mark) and area32 (suffix mark) take their font from index 6 but their
            ' colour from index 3, the price's colour. Their alignment is fixed to lean toward the
            ' price cell between them.
            strHtmlLine(i) = "td.area30 {font:" & strCssFontStyle(6) & mdlCapricorn.strMFontSize(6) & " " & strMFontFamily(6) & ";"
            i = i + 1
            strHtmlLine(i) = "        color:" & mdlCapricorn.strMFontColor(3) & ";"
            i = i + 1
            strHtmlLine(i) = "        text-align:right;"
            i = i + 1
            strHtmlLine(i) = "        background-color:" & mdlCapricorn.strBackColorB & ";}"


            i = i + 1
            strHtmlLine(i) = "td.area31 {font:" & strCssFontStyle(3) & mdlCapricorn.strMFontSize(3) & " " & strMFontFamily(3) & ";"
            i = i + 1
            strHtmlLine(i) = "        color:" & mdlCapricorn.strMFontColor(3) & ";"
            i = i + 1
            strHtmlLine(i) = "        text-align:" & strMFontAlign(3) & ";"
            i = i + 1
            strHtmlLine(i) = "        background-color:" & mdlCapricorn.strBackColorB & ";}"


            i = i + 1
            strHtmlLine(i) = "td.area32 {font:" & strCssFontStyle(6) & mdlCapricorn.strMFontSize(6) & " " & strMFontFamily(6) & ";"
            i = i + 1
            strHtmlLine(i) = "        color:" & mdlCapricorn.strMFontColor(3) & ";"
            i = i + 1
            strHtmlLine(i) = "        text-align:left;"
            i = i + 1
            strHtmlLine(i) = "        background-color:" & mdlCapricorn.strBackColorB & ";}"

            i = i + 1
            strHtmlLine(i) = "td.area4 {font:" & strCssFontStyle(4) & mdlCapricorn.strMFontSize(4) & " " & strMFontFamily(4) & ";"
            i = i + 1
            strHtmlLine(i) = "        color:" & mdlCapricorn.strMFontColor(4) & ";"
            i = i + 1
            strHtmlLine(i) = "        text-align:" & strMFontAlign(4) & ";"
            i = i + 1
            strHtmlLine(i) = "        background-color:" & mdlCapricorn.strBackColorB & ";}"
            i = i + 1
            strHtmlLine(i) = "td.area5 {font:" & strCssFontStyle(5) & mdlCapricorn.strMFontSize(5) & " " & strMFontFamily(5) & ";"
            i = i + 1
            strHtmlLine(i) = "        color:" & mdlCapricorn.strMFontColor(5) & ";"
            i = i + 1
            strHtmlLine(i) = "        text-align:" & strMFontAlign(5) & ";"
            i = i + 1
            strHtmlLine(i) = "        background-color:" & mdlCapricorn.strBackColorB & ";}"



            i = i + 1
            ' The JAN digits cell has a fixed 10pt size and centring that no setting changes.
            strHtmlLine(i) = "td.area6 {font-size:10pt;"
            i = i + 1
            strHtmlLine(i) = "        text-align:center;}"
            i = i + 1
            strHtmlLine(i) = "td.top {vertical-align:top;}"
            i = i + 1
            ' This second td.top rule comes later, so it adds strJanWidth to the vertical
            ' alignment already set. Without a fixed card width, strJanWidth is empty and the cell
            ' keeps no width.
            strHtmlLine(i) = "td.top {vertical-align:top; " & strJanWidth & "}"

            i = i + 1
            ' The div.card rule spans three slots: height and width, then margin, padding and
            ' overflow, then the border from the strWaku settings.
            strHtmlLine(i) = "div.card {" & strCardHeight & strCardWidth
            i = i + 1
            strHtmlLine(i) = "        margin:0px;" & strCardPadding & strClass
            i = i + 1
            strHtmlLine(i) = "        border-style:" & mdlCapricorn.strWakuStyle & ";"
            i = i + 1
            strHtmlLine(i) = "        border-width:" & mdlCapricorn.strWakuWidth & "pt;"
            i = i + 1
            strHtmlLine(i) = "        border-color:" & mdlCapricorn.strWakuColor & ";}"
            i = i + 1
            strHtmlLine(i) = "--></style></head><body>"
            i = i + 1
            ' bytStyle 0 builds a single-column card, with the price row split into mark, price
            ' and mark cells (colspan 3) and the barcode and digits below. Any other value builds
            ' four columns, with the barcode beside the price and the digits beside the tax note.
            ' The whole body table goes into one slot.
            If mdlCapricorn.bytStyle = 0 Then
                strHtmlLine(i) = "<table border=""" & mdlCapricorn.bytLine _
                    & """ bordercolor=""" & mdlCapricorn.strLineColor _
                    & """ cellspacing=""0"">" _
                    & "<tr><td class=""top"">" _
                    & "<div class=""card"">" _
                    & "<table class=""card"" cellspacing=""0"">" _
                    & "<tr><td><table class=""inside"" cellspacing=""0"">" _
                    & "<tr><td class=""area0"" colspan=""3"">" & strHead & "</td></tr>" _
                    & "<tr><td align=""" & strLogoAlign & """ colspan=""3"">" & strLogo & "</td></tr>" _
                    & "<tr><td class=""area1"" colspan=""3"">" & strGoodNum & "</td></tr>" _
                    & "<tr><td class=""area2"" colspan=""3"">" & strGoodName & "</td></tr>" _
                    & "<tr><td class=""area30"">" & strYMark & "</td>" _
                    & "<td class=""area31"">" & strGoodPrice & "</td>" _
                    & "<td class=""area32"">" & strMark & "</td>" _
                    & "</tr>" _
                    & "<tr><td class=""area4"" colspan=""3"">" & (strTaxLine) & "</td></tr>" _
                    & "<tr><td class=""area5"" colspan=""3"">" & strAlt & "</td></tr>" _
                    & "<tr><td colspan=""3""><div align=""center"">" & strBarCode & "</div></td></tr>" _
                    & "<tr><td class=""area6"" colspan=""3"">" & strJanNumber & "</td>" _
                    & "</tr></table></td></tr></table></div>" _
                    & "</td></tr></table>"
                ' This advances to slot 55 so the closing tag follows the body table.
                i = i + 1
            Else
                strHtmlLine(i) = "<table border=""" & mdlCapricorn.bytLine _
                    & """ bordercolor=""" & mdlCapricorn.strLineColor & """ cellspacing=""0"">" _
                    & "<tr><td class=""top"">" _
                    & "<div class=""card"">" _
                    & "<table class=""card"" cellspacing=""0"">" _
                    & "<tr><td><table class=""inside"" cellspacing=""0"">" _
                    & "<tr><td class=""area0"" colspan=""4"">" & strHead & "</td></tr>" _
                    & "<tr><td align=""" & strLogoAlign & """ colspan=""4"">" & strLogo & "</td></tr>" _
                    & "<tr><td class=""area1"" colspan=""4"">" & strGoodNum & "</td></tr>" _
                    & "<tr><td class=""area2"" colspan=""4"">" & strGoodName & "</td></tr>" _
                    & "<tr><td class=""area30"">" & strYMark & "</td>" _
                    & "<td class=""area31"">" & strGoodPrice & "</td>" _
                    & "<td class=""area32"">" & strMark & "</td>" _
                    & "<td><div align=""center"">" & strBarCode & "</div></td>" _
                    & "</tr>" _
                    & "<tr><td class=""area4"" colspan=""3"">" & (strTaxLine) & "</td>" _
                    & "<td class=""area6"">" & strJanNumber & "</td></tr>" _
                    & "<tr><td class=""area5"" colspan=""4"">" & strAlt & "</td></tr>" _
                    & "</table></td></tr></table></div>" _
                    & "</td></tr></table>"
                ' This advances to slot 55 so the closing tag follows the body table.
                i = i + 1
            End If

            strHtmlLine(i) = "</body></html>"

            ' imax ends at 55, which bounds the writing loop.
            imax = i

            ' OpenMode.Output replaces any earlier preview at this fixed path on each call, and
            ' strSampleFileName keeps the path for use elsewhere in the class.
            strSampleFileName = mdlCapricorn.strAppDataPath & "\tempprev.html"
            FileOpen(fp, strSampleFileName, OpenMode.Output)
            For i = 1 To imax
                PrintLine(fp, strHtmlLine(i))
                ' Pending window messages are processed between lines, so the form keeps
                ' responding while the file is written.
                Application.DoEvents()

            Next i
            FileClose(fp)
            System.Windows.Forms.Cursor.Current = Cursors.Default
        Catch ex
            System.Windows.Forms.Cursor.Current = Cursors.Default
            ' The message names this method and shows the number and description that VB places in
            ' Err for the caught exception.
            MsgBox("エラーが発生しました(frmTanafuda.MakePreviewHtml)" _
               & vbCrLf & "エラー番号: " & VB.Str(VB.Err.Number) _
               & vbCrLf & "内容: " & VB.Err.Description, MsgBoxStyle.Critical, "エラー情報")
            ' The file number is closed on the error path as well, and the Finally clears Err
            ' whatever FileClose does.
            Try
                FileClose(fp)
            Finally
                VB.Err.Clear()
            End Try
        End Try
    End Sub

End Class
