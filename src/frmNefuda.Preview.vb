' Builds a sample price-tag page for the on-screen preview and then shows it in the form's browser
' control. MakeCPrevHtml reads the form-level card settings (logo, item fields, price and tax
' display, barcode, fonts, size and padding) and combines them with fixed sample data. It writes
' the resulting HTML to cprev.html under strAppDataPath and stores that path in strSampleFileName.
' ShowPreview reads strSampleFileName and loads the file into wbCPreView, so MakeCPrevHtml must
' run first; until a path has been set, ShowPreview does nothing.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Imports System.ComponentModel
Imports System.IO

Partial Friend Class frmNefuda
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the preview page in two stages. First it turns each setting flag into an HTML or CSS
    ''' fragment, using the fixed sample item, price 2350 and sample JAN code. Then it appends the
    ''' page line by line into strCard and writes those lines to disk. A flag value that no Case
    ''' handles leaves its fragment at its initial value, which is either an empty string or
    ''' Nothing; both print as nothing.
    ''' </summary>
    Private Sub MakeCPrevHtml()
        Dim i As Integer                            'counter variant
        Dim ind As Integer                          'row index of strCard()
        Dim intFileNum As Short                     'file handle

        ' Page lines go in indexes 1 to ind, and index 0 is unused. A finished page fills indexes
        ' 1 to 37, so at most eight more lines fit before the index overflows, and that overflow
        ' is caught by ErrorProcess.
        Dim strCard(45) As String                   'html file buffer

        '-----変数の初期化-----
        Dim strFontStyle() As String
        Dim strFontName() As String
        Dim strDefaultAlign() As String
        ' ReDim leaves every element as Nothing. A style or alignment value the loops below do not
        ' recognise therefore stays Nothing and adds nothing to its CSS rule.
        ReDim strFontStyle(4)
        ReDim strFontName(4)
        ReDim strDefaultAlign(4)
        Dim strLogoAlign As String = ""
        Dim strCLogo As String = ""
        Dim strCGoodNum As String = ""
        Dim strCGoodName As String = ""
        Dim strOverflow As String
        Dim strPadding As String
        Dim strCPrice As String = ""
        Dim strHeight As String
        Dim strWidth As String
        Dim strZei As String = ""
        Dim strCHontai As String = ""
        Dim strCBarcode As String = ""
        Dim strCJanNum As String = ""
        Dim strSymbol As String = ""
        Dim strCNum As String = ""
        ' The wait cursor is set back to Default on both the normal exit and the error path.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' Any run-time error from here on, including a failure to open or write the file, jumps to
        ' ErrorProcess. There the error is reported and the method returns without raising it
        ' further.
        On Error GoTo ErrorProcess

        '-----ロゴについて-----
        Select Case bytCLogo
            Case 1
                ' The logo size is written as img attributes, so the browser scales the picture to
                ' lngCLogoWidth by lngCLogoHeight whatever the file's own size.
                strCLogo = "<IMG SRC=" & Chr(34) & strCLogoName & Chr(34) & " width=" & Chr(34) & lngCLogoWidth & Chr(34) & " height=" & Chr(34) & lngCLogoHeight & Chr(34) & ">"
            Case 0
                strCLogo = ""
        End Select
        Select Case bytCGoodNum
            Case 1
                ' Each field in the preview shows fixed sample data, not a real item, so only the
                ' layout and styling reflect the user's settings.
                strCGoodNum = "SMPL12345"
            Case 0
                strCGoodNum = ""
        End Select
        Select Case bytCGoodName
            Case 1
                strCGoodName = "サンプル商品"

            ' The name shows only when bytCGoodName is 1; every other value leaves strCGoodName at
            ' its initial empty string.
            Case 2
                strCGoodName = ""
        End Select
        Select Case bytCPrice
            Case 1
                ' bytCZeiKakaku picks whether the price is shown tax-included (1) or tax-excluded
                ' (0). bytIndicate says how the sample 2350 is treated: 0 means it excludes tax, 1
                ' means it includes tax.
                Select Case bytCZeiKakaku
                    Case 1
                        Select Case bytIndicate
                            Case 0				'プレビューを計算.見積表と関連
                                ' The sample is taken as tax-excluded and tax is added to it.
                                ' bytKirisute then picks the rounding: 0 truncates, 1 rounds half
                                ' up and 2 rounds up. With curTax 0.05, 2350 × 1.05 = 2467.5,
                                ' which gives 2467, 2468 and 2468 for the three modes.
                                Select Case bytKirisute
                                    Case 0
                                        strCPrice = VB6.Format(Int(CInt("2350") * (1 + curTax)), "#,##0")
                                    Case 1
                                        strCPrice = VB6.Format(Int(CInt("2350") * (1 + curTax) + 0.5), "#,##0")
                                    Case 2
                                        ' Adding 0.99 before Int rounds up any fraction of 0.01 or
                                        ' more. A smaller fraction, such as .005, is still
                                        ' truncated.
                                        strCPrice = VB6.Format(Int(CInt("2350") * (1 + curTax) + 0.99), "#,##0")
                                End Select
                            Case 1
                                ' The sample already includes tax, so it is only formatted: 2350
                                ' becomes "2,350".
                                strCPrice = VB6.Format("2350", "#,##0")
                        End Select
                        Select Case bytCZeikomi
                            Case 1
                                Select Case bytCZeihyouji
                                    Case 0
                                        strZei = "(税込)"
                                    Case 1
                                        ' The rate is shown as a percentage with at most two
                                        ' decimals; a curTax of 0.08 gives "8" in the label.
                                        strZei = "(税込 " & Format(curTax * 100, "###,###,##0.##") & "%)"
                                End Select
                            Case 0
                                strZei = ""
                        End Select
                        Select Case bytCHontai
                            Case 1
                                Select Case bytIndicate
                                    Case 0
                                        strCHontai = "(本体価格:" & VB6.Format("2350", "#,##0") & "円)"
                                    Case 1
                                        ' The tax-included sample is turned back into its base
                                        ' price, rounded up: at curTax 0.1, 2350 / 1.1 = 2136.36,
                                        ' plus 0.99 gives 2137.35, so the result is 2137.
                                        strCHontai = "(本体価格:" & VB6.Format(Int(CInt("2350") / (1 + curTax) + 0.99), "#,##0") & "円)"
                                End Select
                            Case 0
                                strCHontai = ""
                        End Select
                    ' In the tax-excluded display the price is never rounded by bytKirisute. It is
                    ' either the sample itself or the sample with tax removed and rounded up.
                    Case 0
                        Select Case bytIndicate
                            Case 0
                                strCPrice = VB6.Format("2350", "#,##0")
                            Case 1
                                ' Same back-calculation as the base price: at curTax 0.1 this
                                ' shows 2,137.
                                strCPrice = VB6.Format(Int(CInt("2350") / (1 + curTax) + 0.99), "#,##0")
                        End Select
                        Select Case bytCZeikomi
                            Case 1
                                Select Case bytCZeihyouji
                                    Case 0
                                        strZei = "(税別)"
                                    Case 1
                                        strZei = "(税別 " & Format(curTax * 100, "###,###,##0.##") & "%)"
                                End Select
                            Case 0
                                strZei = ""
                        End Select
                        ' A tax-excluded price has no separate base price, so the area4 cell,
                        ' which is present only when bytCHontai is 1, stays empty.
                        strCHontai = ""
                End Select
                ' The currency mark goes before the number (0), the unit goes after it (1), or
                ' neither is shown (2). Both parts are concatenated around strCPrice in the area31
                ' cell.
                Select Case bytCYMark
                    Case 0
                        ' In Japanese fonts the backslash is drawn as a yen sign.
                        strSymbol = "\"
                        strCNum = ""
                    Case 1
                        strSymbol = ""
                        strCNum = "円"
                    Case 2
                        strSymbol = ""
                        strCNum = ""
                End Select
            ' With price display off, every price-related fragment is emptied. The price and tax
            ' cells are still emitted, but they are blank.
            Case 0
                strCPrice = ""
                strZei = ""
                strCHontai = ""
                strSymbol = ""
                strCNum = ""
        End Select

        Select Case bytCBarCode
            Case 1
                ' The image markup comes from GetBarCodeIMG with the sample JAN code and the
                ' configured image height. It is inserted as-is into a centered div in every
                ' layout below.
                strCBarcode = GetBarCodeIMG("4567891234540", intCJanImageHeight) ' バーコード画像表示
                Select Case bytCJanNumber
                    Case 1
                        strCJanNum = "4567891234540"
                    Case 0
                        strCJanNum = ""
                End Select
            Case 0
                strCBarcode = ""
                strCJanNum = ""
        End Select

        For i = 0 To 4
            ' Maps each of the five style settings to the first part of a CSS font shorthand
            ' (style, variant, weight). Font size and family are appended after it when the rule
            ' is written.
            Select Case strCFontStyle(i)
                Case "太字"
                    strFontStyle(i) = "normal normal bold "
                Case "斜体"
                    strFontStyle(i) = "italic normal normal "
                Case "両方"
                    strFontStyle(i) = "italic normal bold "
                Case "通常"
                    strFontStyle(i) = "normal normal normal "
            End Select
        Next

        For i = 0 To 4
            ' Quoting the family name keeps a name that contains spaces as a single CSS font
            ' family.
            strFontName(i) = Chr(34) & strCFontName(i) & Chr(34)
        Next

        For i = 0 To 4
            ' Turns each area's alignment setting into a CSS text-align keyword; an unknown value
            ' leaves the rule with an empty keyword.
            Select Case strCFontAlign(i)
                Case "右"
                    strDefaultAlign(i) = "right"
                Case "左"
                    strDefaultAlign(i) = "left"
                Case "中央"
                    strDefaultAlign(i) = "center"
            End Select
        Next

        ' strLogoAlign is used as the align attribute of the logo cell and stays empty when the
        ' setting matches none of the cases.
        Select Case strCLogoAlign
            Case "右"
                strLogoAlign = "right"
            Case "中央"
                strLogoAlign = "center"
            Case "左"
                strLogoAlign = "left"
        End Select

        ' A fixed height (style 1) also hides overflow, so content taller than the card is
        ' clipped. Otherwise the height follows the content and overflow stays visible.
        If bytCCardHeightStyle = 1 Then
            strHeight = "height:" & strCCardHeight & "mm;"
            strOverflow = "overflow:hidden;"
        Else
            strHeight = ""
            strOverflow = "overflow:visible;"
        End If
        If bytCCardWidthStyle = 1 Then
            strWidth = "width:" & strCCardWidth & "mm;"
        Else
            ' Without a fixed width the card fills its cell. Only the width rule is used, so
            ' nothing is clipped horizontally.
            strWidth = "width:100%;"
        End If
        ' The CSS shorthand takes its values in the order top, right, bottom, left. Indexes 0, 3,
        ' 1 and 2 of strCPadding are placed in those positions.
        strPadding = "padding:" & strCPadding(0) & "mm " & strCPadding(3) & "mm " & strCPadding(1) & "mm " & strCPadding(2) & "mm;" 'style

        '-----ここから書き込み-----
        intFileNum = FreeFile() '一番若いファイル番号を作成
        ' ind is advanced before each assignment, so after any line it equals the number of lines
        ' stored so far. The write loop below depends on this.
        ind = 1: strCard(ind) = "<!DOCTYPE HTML PUBLIC " & Chr(34) & "-//W3C//DTD HTML 4.01 Transitional//EN" & Chr(34) & ">"
        ind = ind + 1: strCard(ind) = "<html>"
        ind = ind + 1: strCard(ind) = "<head>"
        ' Tells Internet Explorer–based browser controls to render in IE7 mode.
        ind = ind + 1: strCard(ind) = "<meta http-equiv=" & Chr(34) & "X-UA-Compatible" & Chr(34) & " content=" & Chr(34) & "IE=EmulateIE7" & Chr(34) & ">"
        ' The declared charset (strCharset) is that of the bytes PrintLine writes, otherwise the
        ' Japanese text in the page would be misread.
        ind = ind + 1: strCard(ind) = "<meta http-equiv=" & Chr(34) & "content-type" & Chr(34) & " content=" & Chr(34) & "text/html; charset=" & strCharset & Chr(34) & ">"
        ind = ind + 1: strCard(ind) = "<meta http-equiv=" & Chr(34) & "content-style-type" & Chr(34) & " content=" & Chr(34) & "text/css" & Chr(34) & ">"
        ind = ind + 1: strCard(ind) = "<title>はいぱー値札作成 EX　貼付用値札</title>"
        ind = ind + 1: strCard(ind) = "<style type=" & Chr(34) & "text/css" & Chr(34) & "><!--" 'css
        ind = ind + 1: strCard(ind) = "table.inside {width:100%;}"
        ' One rule per text area. Rules area1, area2 and area31 use settings 0 to 2 in full. The
        ' style, size and family are joined into a single font shorthand, for example "normal
        ' normal bold 12pt "Name"".
        ind = ind + 1: strCard(ind) = "td.area1 {font:" & strFontStyle(0) & strCFontSize(0) & " " & strFontName(0) & ";"
        ind = ind + 1: strCard(ind) = "        color:" & strCFontColor(0) & ";"
        ind = ind + 1: strCard(ind) = "        text-align:" & strDefaultAlign(0) & ";"
        ind = ind + 1: strCard(ind) = "        background-color:#ffffff;}"
        ind = ind + 1: strCard(ind) = "td.area2 {font:" & strFontStyle(1) & strCFontSize(1) & " " & strFontName(1) & ";"
        ind = ind + 1: strCard(ind) = "        color:" & strCFontColor(1) & ";"
        ind = ind + 1: strCard(ind) = "        text-align:" & strDefaultAlign(1) & ";"
        ind = ind + 1: strCard(ind) = "        background-color:#ffffff;}"
        ind = ind + 1: strCard(ind) = "td.area31 {font:" & strFontStyle(2) & strCFontSize(2) & " " & strFontName(2) & ";"
        ind = ind + 1: strCard(ind) = "        color:" & strCFontColor(2) & ";"
        ind = ind + 1: strCard(ind) = "        text-align:" & strDefaultAlign(2) & ";"
        ind = ind + 1: strCard(ind) = "        background-color:#ffffff;}"
        ' The tax-label (area33) and base-price (area4) rules always use normal style and weight.
        ' From their settings they take only size, family, color and alignment.
        ind = ind + 1: strCard(ind) = "td.area33 {font:normal normal normal " & strCFontSize(3) & " " & strFontName(3) & ";"
        ind = ind + 1: strCard(ind) = "        color:" & strCFontColor(3) & ";"
        ind = ind + 1: strCard(ind) = "        text-align:" & strDefaultAlign(3) & ";"
        ind = ind + 1: strCard(ind) = "        background-color:#ffffff;}"
        ind = ind + 1: strCard(ind) = "td.area4 {font:normal normal normal " & strCFontSize(4) & " " & strFontName(4) & ";"
        ind = ind + 1: strCard(ind) = "        color:" & strCFontColor(4) & ";"
        ind = ind + 1: strCard(ind) = "        text-align:" & strDefaultAlign(4) & ";"
        ind = ind + 1: strCard(ind) = "        background-color:#ffffff;}"
        ' The JAN digits always use a fixed 9pt centered style that no setting changes.
        ind = ind + 1: strCard(ind) = "td.area6 {font-size:9pt;"
        ind = ind + 1: strCard(ind) = "        text-align:center;}"
        ind = ind + 1: strCard(ind) = "td.top {vertical-align:top;}"
        ' Clipping and the padded box apply to this div, which wraps the inner table, and not to
        ' the outer bordered table.
        ind = ind + 1: strCard(ind) = "div.card {" & strHeight & strWidth
        ind = ind + 1: strCard(ind) = "        margin:0px;" & strPadding & strOverflow & "}"
        ind = ind + 1: strCard(ind) = "--></style></head><body>"
        ' Picks one of eight card layouts. bytCHontai adds a base-price row. bytCTaxDouble puts
        ' the price and the tax label side by side in two columns (0) or stacks them in one column
        ' (1). bytCStyle 0 places the barcode below the text; any other value places it in a
        ' right-hand column.
        Select Case bytCHontai
            Case 0
                Select Case bytCTaxDouble
                    Case 0
                        If bytCStyle = 0 Then
                            ' Two-column layout: every full-width row uses colspan 2, so only the
                            ' price and tax-label row splits into two cells.
                            ind = ind + 1: strCard(ind) = "<table border=" & Chr(34) & bytCLine & Chr(34) & " bordercolor=" & Chr(34) & strCLineColor & Chr(34) & " cellspacing=" & Chr(34) & "0" & Chr(34) & "><tr><td class=" & Chr(34) & "top" & Chr(34) & "><div class=" & Chr(34) & "card" & Chr(34) & "><table class=" & Chr(34) & "inside" & Chr(34) & " border=" & Chr(34) & "0" & Chr(34) & " cellspacing=" & Chr(34) & "0" & Chr(34) & "><tr><td align=" & Chr(34) & strLogoAlign & Chr(34) & " colspan=" & Chr(34) & "2" & Chr(34) & ">" & strCLogo & "</td></tr><tr><td class=" & Chr(34) & "area1" & Chr(34) & " colspan=" & Chr(34) & "2" & Chr(34) & ">" & strCGoodNum & "</td></tr><tr><td class=" & Chr(34) & "area2" & Chr(34) & " colspan=" & Chr(34) & "2" & Chr(34) & ">" & strCGoodName & "</td></tr><tr><td class=" & Chr(34) & "area31" & Chr(34) & ">" & strSymbol & strCPrice & strCNum & "</td><td class=" & Chr(34) & "area33" & Chr(34) & ">" & strZei & "</td></tr><tr><td colspan=" & Chr(34) & "2" & Chr(34) & "><div align=" & Chr(34) & "center" & Chr(34) & ">" & strCBarcode & "</div></td></tr><tr><td class=" & Chr(34) & "area6" & Chr(34) & " colspan=" & Chr(34) & "2" & Chr(34) & ">" & strCJanNum & "</td></tr></table></div></td></tr></table>"
                        Else
                            ' The barcode column sits beside the item number, name and price rows,
                            ' hence rowspan 3. The logo row then has to span three columns: the
                            ' two text columns plus the barcode column.
                            ind = ind + 1: strCard(ind) = "<table border=" & Chr(34) & bytCLine & Chr(34) & " bordercolor=" & Chr(34) & strCLineColor & Chr(34) & " cellspacing=" & Chr(34) & "0" & Chr(34) & "><tr><td class=" & Chr(34) & "top" & Chr(34) & "><div class=" & Chr(34) & "card" & Chr(34) & "><table class=" & Chr(34) & "inside" & Chr(34) & " border=" & Chr(34) & "0" & Chr(34) & " cellspacing=" & Chr(34) & "0" & Chr(34) & "><tr><td align=" & Chr(34) & strLogoAlign & Chr(34) & " colspan=" & Chr(34) & "3" & Chr(34) & ">" & strCLogo & "</td></tr><tr><td class=" & Chr(34) & "area1" & Chr(34) & " colspan=" & Chr(34) & "2" & Chr(34) & ">" & strCGoodNum & "</td><td rowspan=" & Chr(34) & "3" & Chr(34) & "><table border=" & Chr(34) & "0" & Chr(34) & " cellspacing=" & Chr(34) & "0" & Chr(34) & " width=" & Chr(34) & "100%" & Chr(34) & "><tr><td><div align=" & Chr(34) & "center" & Chr(34) & ">" & strCBarcode & "</div></td></tr><tr><td class=" & Chr(34) & "area6" & Chr(34) & ">" & strCJanNum & "</td></tr></table></td></tr><tr><td class=" & Chr(34) & "area2" & Chr(34) & " colspan=" & Chr(34) & "2" & Chr(34) & ">" & strCGoodName & "</td></tr><tr><td class=" & Chr(34) & "area31" & Chr(34) & ">" & strSymbol & strCPrice & strCNum & "</td><td class=" & Chr(34) & "area33" & Chr(34) & ">" & strZei & "</td></tr></table></div></td></tr></table>"
                        End If
                    Case 1
                        If bytCStyle = 0 Then
                            ' Single-column layout: each field has its own row, so no colspan is
                            ' needed.
                            ind = ind + 1: strCard(ind) = "<table border=" & Chr(34) & bytCLine & Chr(34) & " bordercolor=" & Chr(34) & strCLineColor & Chr(34) & " cellspacing=" & Chr(34) & "0" & Chr(34) & "><tr><td class=" & Chr(34) & "top" & Chr(34) & "><div class=" & Chr(34) & "card" & Chr(34) & "><table class=" & Chr(34) & "inside" & Chr(34) & " border=" & Chr(34) & "0" & Chr(34) & " cellspacing=" & Chr(34) & "0" & Chr(34) & "><tr><td align=" & Chr(34) & strLogoAlign & Chr(34) & ">" & strCLogo & "</td></tr><tr><td class=" & Chr(34) & "area1" & Chr(34) & ">" & strCGoodNum & "</td></tr><tr><td class=" & Chr(34) & "area2" & Chr(34) & ">" & strCGoodName & "</td></tr><tr><td class=" & Chr(34) & "area31" & Chr(34) & ">" & strSymbol & strCPrice & strCNum & "</td></tr><tr><td class=" & Chr(34) & "area33" & Chr(34) & ">" & strZei & "</td></tr><tr><td><div align=" & Chr(34) & "center" & Chr(34) & ">" & strCBarcode & "</div></td></tr><tr><td class=" & Chr(34) & "area6" & Chr(34) & ">" & strCJanNum & "</td></tr></table></div></td></tr></table>"
                        Else
                            ' With the side barcode in the single-column layout, it spans the four
                            ' text rows: item number, name, price and tax label.
                            ind = ind + 1: strCard(ind) = "<table border=" & Chr(34) & bytCLine & Chr(34) & " bordercolor=" & Chr(34) & strCLineColor & Chr(34) & " cellspacing=" & Chr(34) & "0" & Chr(34) & "><tr><td class=" & Chr(34) & "top" & Chr(34) & "><div class=" & Chr(34) & "card" & Chr(34) & "><table class=" & Chr(34) & "inside" & Chr(34) & " border=" & Chr(34) & "0" & Chr(34) & " cellspacing=" & Chr(34) & "0" & Chr(34) & "><tr><td align=" & Chr(34) & strLogoAlign & Chr(34) & " colspan=" & Chr(34) & "2" & Chr(34) & ">" & strCLogo & "</td></tr><tr><td class=" & Chr(34) & "area1" & Chr(34) & ">" & strCGoodNum & "</td><td rowspan=" & Chr(34) & "4" & Chr(34) & "><table border=" & Chr(34) & "0" & Chr(34) & " cellspacing=" & Chr(34) & "0" & Chr(34) & " width=" & Chr(34) & "100%" & Chr(34) & "><tr><td><div align=" & Chr(34) & "center" & Chr(34) & ">" & strCBarcode & "</div></td></tr><tr><td class=" & Chr(34) & "area6" & Chr(34) & ">" & strCJanNum & "</td></tr></table></td></tr><tr><td class=" & Chr(34) & "area2" & Chr(34) & ">" & strCGoodName & "</td></tr><tr><td class=" & Chr(34) & "area31" & Chr(34) & ">" & strSymbol & strCPrice & strCNum & "</td></tr><tr><td class=" & Chr(34) & "area33" & Chr(34) & ">" & strZei & "</td></tr></table></div></td></tr></table>"
                        End If
                End Select
            Case 1
                Select Case bytCTaxDouble
                    Case 0
                        If bytCStyle = 0 Then
                            ' Same as the two-column layout, but with an area4 row for the base
                            ' price inserted between the price row and the barcode.
                            ind = ind + 1: strCard(ind) = "<table border=" & Chr(34) & bytCLine & Chr(34) & " bordercolor=" & Chr(34) & strCLineColor & Chr(34) & " cellspacing=" & Chr(34) & "0" & Chr(34) & "><tr><td class=" & Chr(34) & "top" & Chr(34) & "><div class=" & Chr(34) & "card" & Chr(34) & "><table class=" & Chr(34) & "inside" & Chr(34) & " border=" & Chr(34) & "0" & Chr(34) & " cellspacing=" & Chr(34) & "0" & Chr(34) & "><tr><td align=" & Chr(34) & strLogoAlign & Chr(34) & " colspan=" & Chr(34) & "2" & Chr(34) & ">" & strCLogo & "</td></tr><tr><td class=" & Chr(34) & "area1" & Chr(34) & " colspan=" & Chr(34) & "2" & Chr(34) & ">" & strCGoodNum & "</td></tr><tr><td class=" & Chr(34) & "area2" & Chr(34) & " colspan=" & Chr(34) & "2" & Chr(34) & ">" & strCGoodName & "</td></tr><tr><td class=" & Chr(34) & "area31" & Chr(34) & ">" & strSymbol & strCPrice & strCNum & "</td><td class=" & Chr(34) & "area33" & Chr(34) & ">" & strZei & "</td></tr><tr><td class=" & Chr(34) & "area4" & Chr(34) & " colspan=" & Chr(34) & "2" & Chr(34) & ">" & strCHontai & "</td></tr><tr><td colspan=" & Chr(34) & "2" & Chr(34) & "><div align=" & Chr(34) & "center" & Chr(34) & ">" & strCBarcode & "</div></td></tr><tr><td class=" & Chr(34) & "area6" & Chr(34) & " colspan=" & Chr(34) & "2" & Chr(34) & ">" & strCJanNum & "</td></tr></table></div></td></tr></table>"
                        Else
                            ' The base-price row adds one more row beside the barcode, so its
                            ' rowspan is 4 instead of 3.
                            ind = ind + 1: strCard(ind) = "<table border=" & Chr(34) & bytCLine & Chr(34) & " bordercolor=" & Chr(34) & strCLineColor & Chr(34) & " cellspacing=" & Chr(34) & "0" & Chr(34) & "><tr><td class=" & Chr(34) & "top" & Chr(34) & "><div class=" & Chr(34) & "card" & Chr(34) & "><table class=" & Chr(34) & "inside" & Chr(34) & " border=" & Chr(34) & "0" & Chr(34) & " cellspacing=" & Chr(34) & "0" & Chr(34) & "><tr><td align=" & Chr(34) & strLogoAlign & Chr(34) & " colspan=" & Chr(34) & "3" & Chr(34) & ">" & strCLogo & "</td></tr><tr><td class=" & Chr(34) & "area1" & Chr(34) & " colspan=" & Chr(34) & "2" & Chr(34) & ">" & strCGoodNum & "</td><td rowspan=" & Chr(34) & "4" & Chr(34) & "><table border=" & Chr(34) & "0" & Chr(34) & " cellspacing=" & Chr(34) & "0" & Chr(34) & " width=" & Chr(34) & "100%" & Chr(34) & "><tr><td><div align=" & Chr(34) & "center" & Chr(34) & ">" & strCBarcode & "</div></td></tr><tr><td class=" & Chr(34) & "area6" & Chr(34) & ">" & strCJanNum & "</td></tr></table></td></tr><tr><td class=" & Chr(34) & "area2" & Chr(34) & " colspan=" & Chr(34) & "2" & Chr(34) & ">" & strCGoodName & "</td></tr><tr><td class=" & Chr(34) & "area31" & Chr(34) & ">" & strSymbol & strCPrice & strCNum & "</td><td class=" & Chr(34) & "area33" & Chr(34) & ">" & strZei & "</td></tr><tr><td class=" & Chr(34) & "area4" & Chr(34) & " colspan=" & Chr(34) & "2" & Chr(34) & ">" & strCHontai & "</td></tr></table></div></td></tr></table>"
                        End If
                    Case 1
                        If bytCStyle = 0 Then
                            ind = ind + 1: strCard(ind) = "<table border=" & Chr(34) & bytCLine & Chr(34) & " bordercolor=" & Chr(34) & strCLineColor & Chr(34) & " cellspacing=" & Chr(34) & "0" & Chr(34) & "><tr><td class=" & Chr(34) & "top" & Chr(34) & "><div class=" & Chr(34) & "card" & Chr(34) & "><table class=" & Chr(34) & "inside" & Chr(34) & " border=" & Chr(34) & "0" & Chr(34) & " cellspacing=" & Chr(34) & "0" & Chr(34) & "><tr><td align=" & Chr(34) & strLogoAlign & Chr(34) & ">" & strCLogo & "</td></tr><tr><td class=" & Chr(34) & "area1" & Chr(34) & ">" & strCGoodNum & "</td></tr><tr><td class=" & Chr(34) & "area2" & Chr(34) & ">" & strCGoodName & "</td></tr><tr><td class=" & Chr(34) & "area31" & Chr(34) & ">" & strSymbol & strCPrice & strCNum & "</td></tr><tr><td class=" & Chr(34) & "area33" & Chr(34) & ">" & strZei & "</td></tr><tr><td class=" & Chr(34) & "area4" & Chr(34) & ">" & strCHontai & "</td></tr><tr><td><div align=" & Chr(34) & "center" & Chr(34) & ">" & strCBarcode & "</div></td></tr><tr><td class=" & Chr(34) & "area6" & Chr(34) & ">" & strCJanNum & "</td></tr></table></div></td></tr></table>"
                        Else
                            ' Five stacked text rows sit beside the barcode: item number, name,
                            ' price, tax label and base price.
                            ind = ind + 1: strCard(ind) = "<table border=" & Chr(34) & bytCLine & Chr(34) & " bordercolor=" & Chr(34) & strCLineColor & Chr(34) & " cellspacing=" & Chr(34) & "0" & Chr(34) & "><tr><td class=" & Chr(34) & "top" & Chr(34) & "><div class=" & Chr(34) & "card" & Chr(34) & "><table class=" & Chr(34) & "inside" & Chr(34) & " border=" & Chr(34) & "0" & Chr(34) & " cellspacing=" & Chr(34) & "0" & Chr(34) & "><tr><td align=" & Chr(34) & strLogoAlign & Chr(34) & " colspan=" & Chr(34) & "2" & Chr(34) & ">" & strCLogo & "</td></tr><tr><td class=" & Chr(34) & "area1" & Chr(34) & ">" & strCGoodNum & "</td><td rowspan=" & Chr(34) & "5" & Chr(34) & "><table border=" & Chr(34) & "0" & Chr(34) & " cellspacing=" & Chr(34) & "0" & Chr(34) & " width=" & Chr(34) & "100%" & Chr(34) & "><tr><td><div align=" & Chr(34) & "center" & Chr(34) & ">" & strCBarcode & "</div></td></tr><tr><td class=" & Chr(34) & "area6" & Chr(34) & ">" & strCJanNum & "</td></tr></table></td></tr><tr><td class=" & Chr(34) & "area2" & Chr(34) & ">" & strCGoodName & "</td></tr><tr><td class=" & Chr(34) & "area31" & Chr(34) & ">" & strSymbol & strCPrice & strCNum & "</td></tr><tr><td class=" & Chr(34) & "area33" & Chr(34) & ">" & strZei & "</td></tr><tr><td class=" & Chr(34) & "area4" & Chr(34) & ">" & strCHontai & "</td></tr></table></div></td></tr></table>"
                        End If
                End Select
        End Select
        ind = ind + 1: strCard(ind) = "</body></html>"

        ' The path is stored before the file is opened, so ShowPreview reads it from
        ' strSampleFileName.
        strSampleFileName = strAppDataPath & "\cprev.html"
        ' Output mode creates the file, or replaces any earlier preview, on each run.
        Call FileOpen(intFileNum, strSampleFileName, OpenMode.Output)

        ' Lines are written in buffer order, each followed by a line break.
        For i = 1 To ind
            PrintLine(intFileNum, strCard(i))
            ' Lets the form process pending messages while the file is written.
            Application.DoEvents()
        Next i
        ' The file is closed before returning, so the browser control can read the complete page.
        Call FileClose(intFileNum)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        ' Leaves before the error block, so a successful run shows no message.
        Exit Sub

        ' エラー処理
ErrorProcess:
        ' When data exists, re-enables cmd作成 so the user can continue after a failed preview.
        If blnExistData = True Then cmd作成.Enabled = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        MsgBox("エラーが発生しました(MakeCPrevHtml)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
        ' Clears the error state, so nothing is raised to the caller.
        Call Err.Clear()
    End Sub

    ' プレビューする
    Private Sub ShowPreview()

        ' ローカル変数
        Dim fname As String			'-- HTML ファイル名
        ' エラー・トラップの設定
        On Error GoTo PREVIEW_ERROR

        ' HTML ファイル名 を設定します。
        fname = strSampleFileName '( ←印刷プレビューするシートのファイル名)

        ' HTML ファイル名 が設定されてない？
        If fname = "" Then Exit Sub
        ' The path comes from strSampleFileName, which MakeCPrevHtml fills in. Any failure while
        ' building the URI or starting navigation goes to PREVIEW_ERROR and is only reported in a
        ' message box.
        wbCPreView.Navigate(New System.Uri("file://" & fname))

        ' Navigation continues in the browser control after this method returns; the exit only
        ' skips the error block.
        Exit Sub	' 終了

        ' エラー・トラップ
PREVIEW_ERROR:		' エラーが発生しました。

        ' 警告を表示
        MsgBox("エラーが発生しました(CMain.ShowPreview)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")

        ' エラーのクリア
        Call Err.Clear()

    End Sub


End Class
