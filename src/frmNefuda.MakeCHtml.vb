' Builds an HTML sheet of price tags from the form's settings and product arrays, and writes it to
' ctemp.html under strAppDataPath. Style settings become CSS rules first. Products are then laid
' out page by page as tables of intCBunkatuW by intCBunkatuH cells, and one product index runs
' across all pages. Each cell is a card whose layout depends on bytCHontai, bytCTaxDouble,
' bytCStyle and bytCPrice. All lines go into a string array through one write cursor and are
' written to the file only after the page is complete. Any runtime error jumps to a single handler
' that restores the cursor, may re-enable cmd作成 and shows the error.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices

Partial Friend Class frmNefuda
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads only form-level state and returns nothing, so its result is the file on disk. The
    ''' per-product arrays are read from index 0 upward, one entry per grid cell.
    ''' </summary>
    Private Sub MakeCHtml()
        ' Each of these holds one slot per text area: indexes 0 to 4 feed the CSS classes area1,
        ' area2, area31, area33 and area4, in that order.
        Dim strStyle(4) As String
        Dim strFontAlign(4) As String
        Dim strFont(4) As String
        Dim strCardHeight As String
        Dim strCardWidth As String
        Dim strTableW As String
        Dim strTableA As String
        Dim strTableB As String
        Dim strPaddingTab As String
        Dim strLineTab As String
        Dim intLoop1 As Short
        Dim lngLoop1 As Integer
        Dim lngLoop2 As Integer
        Dim lngLoop3 As Integer
        Dim lngLoop4 As Integer

        ' Holds one output line per slot. It is filled through the write cursor lngLoop1 and
        ' written out only after the whole page is built.
        Dim buffer() As String
        Dim strFilePath As String
        Dim intFileNum As Short
        Dim intCount As Integer
        Dim strLogoAlign As String

        ' Stays empty when strCLogoAlign matches none of the cases below, which puts align="" on
        ' the logo cell.
        strLogoAlign = ""

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        On Error GoTo ErrorHandler

        'CSS テーブル
        For intLoop1 = 0 To 4
            ' Maps each area's style setting to the first three parts of the CSS font shorthand
            ' (style, variant, weight). Each ends with a space so the size can follow. An
            ' unmatched value leaves the entry Nothing, which concatenates as empty, so that rule
            ' then starts with the size.
            Select Case strCFontStyle(intLoop1)
                Case "太字"
                    strStyle(intLoop1) = "normal normal bold "
                Case "斜体"
                    strStyle(intLoop1) = "italic normal normal "
                Case "両方"
                    strStyle(intLoop1) = "italic normal bold "
                Case "通常"
                    strStyle(intLoop1) = "normal normal normal "
            End Select
        Next intLoop1

        For intLoop1 = 0 To 4
            ' Font names are wrapped in double quotes so a name with spaces stays one family in
            ' the font shorthand.
            strFont(intLoop1) = """" & strCFontName(intLoop1) & """"
        Next

        For intLoop1 = 0 To 4
            ' An unmatched value leaves the entry empty, and the rule then gets text-align:; with
            ' no value.
            Select Case strCFontAlign(intLoop1)
                Case "右"
                    strFontAlign(intLoop1) = "right"
                Case "左"
                    strFontAlign(intLoop1) = "left"
                Case "中央"
                    strFontAlign(intLoop1) = "center"
            End Select
        Next

        Select Case strCLogoAlign
            Case "右"
                strLogoAlign = "right"
            Case "中央"
                strLogoAlign = "center"
            Case "左"
                strLogoAlign = "left"
        End Select

        ' With a fixed height, strCCardHeight "30" gives height:30mm; and the card clips
        ' overflowing content. Otherwise no height is set and the card grows with its content.
        If bytCCardHeightStyle = 1 Then
            strCardHeight = "height:" & strCCardHeight & "mm;"
            strTableA = "overflow:hidden;"
        Else
            strCardHeight = ""
            strTableA = "overflow:visible;"
        End If

        If bytCCardWidthStyle = 1 Then
            ' The card is 1 mm narrower than the cell holding it: strCCardWidth "50" gives
            ' width:49mm; on div.card and width:50mm; on td.top. CShort rounds a fractional value,
            ' and a non-numeric one raises an error into the handler. Otherwise the card fills the
            ' cell and the page tables take full width.
            strCardWidth = "width:" & CStr(CShort(strCCardWidth) - 1) & "mm;"
            strTableW = "width:" & strCCardWidth & "mm;"
            strTableB = ""
        Else
            strCardWidth = "width:100%;"
            strTableW = ""
            strTableB = "width:100%;"
        End If

        ' CSS padding order is top, right, bottom, left, so strCPadding indexes 0, 3, 1 and 2 act
        ' as top, right, bottom and left. Values 1, 2, 3, 4 at indexes 0 to 3 give padding:1mm 4mm
        ' 2mm 3mm;.
        strPaddingTab = "padding:" & strCPadding(0) & "mm " & strCPadding(3) & "mm " & strCPadding(1) & "mm " & strCPadding(2) & "mm;"

        If bytCLine = 1 Then
            ' The same border text goes on each grid cell and on the page tables.
            strLineTab = "border-style:solid; border-width:1px; border-color:" & strCLineColor & ";"
        Else
            strLineTab = "border-style:none;"
        End If

        ' FreeFile returns the next unused file number; the number is only claimed when FileOpen
        ' runs further down.
        intFileNum = FreeFile()

        ' Index 0 is never used, and writing starts at 1. The size must cover about 33 header
        ' lines, every cell slot, three extra slots per row and two per table: six a tag on a
        ' grid of one tag across and one down.
        ReDim buffer(lngCount * 6 + 256)

        ' lngLoop1 is the single write cursor. Each step stores at it and then advances it, so it
        ' points to the next free slot.
        lngLoop1 = 1
        buffer(lngLoop1) = "<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.01 Transitional//EN"">"
        lngLoop1 = lngLoop1 + 1

        buffer(lngLoop1) = "<html>"
        lngLoop1 = lngLoop1 + 1

        buffer(lngLoop1) = "<head>"
        lngLoop1 = lngLoop1 + 1

        ' Asks Internet Explorer to render the page in its IE7 mode.
        buffer(lngLoop1) = "<meta http-equiv=""X-UA-Compatible"" content=""IE=EmulateIE7"">"
        lngLoop1 = lngLoop1 + 1

        ' The declared charset (strCharset) is the encoding the file is written in, or the Japanese
        ' text would be misread.
        buffer(lngLoop1) = "<meta http-equiv=""content-type"" content=""text/html; charset=" & strCharset & """>"
        lngLoop1 = lngLoop1 + 1

        buffer(lngLoop1) = "<meta http-equiv=""content-style-type"" content=""text/css"">"
        lngLoop1 = lngLoop1 + 1

        buffer(lngLoop1) = "<title>はいぱー値札作成 EX　貼付用値札</title>"
        lngLoop1 = lngLoop1 + 1

        buffer(lngLoop1) = "<style type=""text/css""><!--"
        lngLoop1 = lngLoop1 + 1

        ' The font shorthand joins style, size and family with only spaces between them, so
        ' strCFontSize must carry its own CSS unit. Bold with size 12pt and family X gives
        ' font:normal normal bold 12pt "X";.
        buffer(lngLoop1) = "td.area1 {font:" & strStyle(0) & ((strCFontSize(0))) & " " & strFont(0) & ";"
        lngLoop1 = lngLoop1 + 1

        buffer(lngLoop1) = "        color:" & strCFontColor(0) & "; text-align:" & strFontAlign(0) & ";"
        lngLoop1 = lngLoop1 + 1

        buffer(lngLoop1) = "        background-color:#ffffff;}"
        lngLoop1 = lngLoop1 + 1

        buffer(lngLoop1) = "td.area2 {font:" & strStyle(1) & ((strCFontSize(1))) & " " & strFont(1) & ";"
        lngLoop1 = lngLoop1 + 1

        buffer(lngLoop1) = "        color:" & strCFontColor(1) & "; text-align:" & strFontAlign(1) & ";"
        lngLoop1 = lngLoop1 + 1

        buffer(lngLoop1) = "        background-color:#ffffff;}"
        lngLoop1 = lngLoop1 + 1

        buffer(lngLoop1) = "td.area31 {font:" & strStyle(2) & ((strCFontSize(2))) & " " & strFont(2) & ";"
        lngLoop1 = lngLoop1 + 1

        buffer(lngLoop1) = "        color:" & strCFontColor(2) & "; text-align:" & strFontAlign(2) & ";"
        lngLoop1 = lngLoop1 + 1

        buffer(lngLoop1) = "        background-color:#ffffff;}"
        lngLoop1 = lngLoop1 + 1

        buffer(lngLoop1) = "td.area33 {font:" & strStyle(3) & ((strCFontSize(3))) & " " & strFont(3) & ";"
        lngLoop1 = lngLoop1 + 1

        buffer(lngLoop1) = "        color:" & strCFontColor(3) & "; text-align:" & strFontAlign(3) & ";"
        lngLoop1 = lngLoop1 + 1

        buffer(lngLoop1) = "        background-color:#ffffff;}"
        lngLoop1 = lngLoop1 + 1

        buffer(lngLoop1) = "td.area4 {font:" & strStyle(4) & ((strCFontSize(4))) & " " & strFont(4) & ";"
        lngLoop1 = lngLoop1 + 1

        buffer(lngLoop1) = "        color:" & strCFontColor(4) & "; text-align:" & strFontAlign(4) & ";"
        lngLoop1 = lngLoop1 + 1

        buffer(lngLoop1) = "        background-color:#ffffff;}"
        lngLoop1 = lngLoop1 + 1

        ' area6 has a fixed size and centring, and holds the strCJanNum text under strCJanCode.
        buffer(lngLoop1) = "td.area6 {font-size:9pt;"
        lngLoop1 = lngLoop1 + 1

        buffer(lngLoop1) = "        text-align:center;}"
        lngLoop1 = lngLoop1 + 1

        ' td.top is the grid cell. It carries the border and, in the fixed-width case, the full
        ' card width.
        buffer(lngLoop1) = "td.top {vertical-align:top; " & strLineTab & " " & strTableW & "}"
        lngLoop1 = lngLoop1 + 1

        ' The div.card rule is split over two buffer lines, and its closing brace comes on the
        ' next one, so the two lines must stay in this order.
        buffer(lngLoop1) = "div.card {" & strCardHeight & strCardWidth
        lngLoop1 = lngLoop1 + 1

        buffer(lngLoop1) = "        margin:0px;" & strPaddingTab & strTableA & "}"
        lngLoop1 = lngLoop1 + 1

        ' The two page-table classes differ only in page-break-after. Both use fixed layout,
        ' collapsed borders, strLineTab and strTableB.
        buffer(lngLoop1) = "table.pagebreak {page-break-after:always; border-collapse:collapse; " & strLineTab
        lngLoop1 = lngLoop1 + 1

        buffer(lngLoop1) = "        table-layout:fixed;" & strTableB & "}"
        lngLoop1 = lngLoop1 + 1

        buffer(lngLoop1) = "table.nobreak {table-layout:fixed; border-collapse:collapse; " & strLineTab & strTableB & "}"
        lngLoop1 = lngLoop1 + 1

        ' Closes the style block and head and opens body in a single line; the page tables follow.
        buffer(lngLoop1) = "--></style></head><body>"
        lngLoop1 = lngLoop1 + 1

        ' lngLoop3 is the product index. It starts at 0 once and keeps running across pages, so
        ' each page starts where the previous one stopped.
        lngLoop3 = 0

        ' A 3×4 grid holds 12 tags, so 25 products give passes 0 to 2, and 24 give passes 0 and 1.
        ' A grid size of zero makes the bound non-finite, and the conversion fails into the error
        ' handler.
        For lngLoop2 = 0 To CInt(Int((lngCount - 1) / (intCBunkatuW * intCBunkatuH)))

            ' Every page but the last gets page-break-after. The last page, full or not, gets no
            ' break, so no blank sheet follows it.
            If (lngLoop2 + 1) * (intCBunkatuH * intCBunkatuW) < lngCount Then
                buffer(lngLoop1) = "<table class=""pagebreak"" cellspacing=""0"">"
                lngLoop1 = lngLoop1 + 1
            Else
                ' With 12 cells per page and 25 products, pass 0 (12 < 25) and pass 1 (24 < 25)
                ' get pagebreak, while pass 2 (36 < 25 is false) gets nobreak.
                buffer(lngLoop1) = "<table class=""nobreak"" cellspacing=""0"">"
                lngLoop1 = lngLoop1 + 1
            End If

            For lngLoop4 = 1 To intCBunkatuH
                ' Stops adding rows once every product is placed, so the last page has no trailing
                ' empty rows. On a grid three across and four down with 25 products, the third
                ' page writes one row starting at product 24. The next row would start at index
                ' 27, which ends the loop.
                If lngLoop3 >= lngCount Then
                    Exit For
                End If
                buffer(lngLoop1) = "<tr>"
                lngLoop1 = lngLoop1 + 1

                ' The write cursor itself is the loop variable, so each cell lands in its own
                ' slot. The end bound is fixed when the loop starts. From slot 40 with three cells
                ' across, cells go to slots 40, 41 and 42, and lngLoop1 is 43 after Next.
                For lngLoop1 = lngLoop1 To lngLoop1 + intCBunkatuW - 1
                    ' The cell template depends on four settings. bytCHontai 1 adds an area4 row
                    ' with strCHontai. bytCTaxDouble 0 puts area31 and area33 side by side, and 1
                    ' stacks them. bytCStyle 0 puts strCJanCode below the text, and any other
                    ' value puts it in a right-hand column. bytCPrice 0, checked only under
                    ' bytCHontai 0, leaves area31 and area33 empty. Values of bytCHontai,
                    ' bytCTaxDouble or bytCPrice outside their cases leave the slot unset.
                    Select Case bytCHontai
                        Case 0

                            Select Case bytCTaxDouble
                                Case 0
                                    If bytCStyle = 0 Then
                                        If IsNumeric(strCPrice(lngLoop3)) = True Then
                                            Select Case bytCPrice
                                                Case 1
                                                    ' All values are concatenated as they are, so any
                                                    ' text in them must already be valid HTML. The logo
                                                    ' row spans both columns.
                                                    buffer(lngLoop1) = "<td class=""top""><div class=""card""><table width=""100%"" border=""0"" cellpadding=""0""><tr><td align=""" & strLogoAlign & """ colspan=""2"">" & strCLogoString & "</td></tr><tr><td class=""area1"" colspan=""2"">" & strCHinban(lngLoop3) & "</td></tr><tr><td class=""area2"" colspan=""2"">" & strCHinmei(lngLoop3) & "</td></tr><tr><td class=""area31"">" & strCYMark & strCPrice(lngLoop3) & strCEnMark & "</td><td class=""area33"">" & strCZeikomi & "</td></tr><tr><td colspan=""2""><div align=""center"">" & strCJanCode(lngLoop3) & "</div></td></tr><tr><td class=""area6"" colspan=""2"">" & strCJanNum(lngLoop3) & "</td></tr></table></div></td>"
                                                Case 0
                                                    buffer(lngLoop1) = "<td class=""top""><div class=""card""><table width=""100%"" border=""0"" cellpadding=""0""><tr><td align=""" & strLogoAlign & """ colspan=""2"">" & strCLogoString & "</td></tr><tr><td class=""area1"" colspan=""2"">" & strCHinban(lngLoop3) & "</td></tr><tr><td class=""area2"" colspan=""2"">" & strCHinmei(lngLoop3) & "</td></tr><tr><td class=""area31""></td><td class=""area33""></td></tr><tr><td colspan=""2""><div align=""center"">" & strCJanCode(lngLoop3) & "</div></td></tr><tr><td class=""area6"" colspan=""2"">" & strCJanNum(lngLoop3) & "</td></tr></table></div></td>"
                                            End Select
                                        Else
                                            ' A non-numeric strCPrice gives an empty card that
                                            ' still takes its grid position. lngLoop3 still
                                            ' advances, so that product gets no tag.
                                            buffer(lngLoop1) = "<td class=""top""><div class=""card""></div></td>"
                                        End If
                                    Else
                                        If IsNumeric(strCPrice(lngLoop3)) = True Then
                                            Select Case bytCPrice
                                                Case 1
                                                    ' The logo spans three columns: two for the text and
                                                    ' one for the strCJanCode column, whose rowspan of 3
                                                    ' covers the area1, area2 and price rows.
                                                    buffer(lngLoop1) = "<td class=""top""><div class=""card""><table width=""100%"" border=""0"" cellpadding=""0""><tr><td align=""" & strLogoAlign & """ colspan=""3"">" & strCLogoString & "</td></tr><tr><td class=""area1"" colspan=""2"">" & strCHinban(lngLoop3) & "</td><td rowspan=""3""><table border=""0"" cellspacing=""0"" width=""100%""><tr><td><div align=""center"">" & strCJanCode(lngLoop3) & "</div></td></tr><tr><td class=""area6"">" & strCJanNum(lngLoop3) & "</td></tr></table></td></tr><tr><td class=""area2"" colspan=""2"">" & strCHinmei(lngLoop3) & "</td></tr><tr><td class=""area31"">" & strCYMark & strCPrice(lngLoop3) & strCEnMark & "</td><td class=""area33"">" & strCZeikomi & "</td></tr></table></div></td>"
                                                Case 0
                                                    buffer(lngLoop1) = "<td class=""top""><div class=""card""><table width=""100%"" border=""0"" cellpadding=""0""><tr><td align=""" & strLogoAlign & """ colspan=""3"">" & strCLogoString & "</td></tr><tr><td class=""area1"" colspan=""2"">" & strCHinban(lngLoop3) & "</td><td rowspan=""3""><table border=""0"" cellspacing=""0"" width=""100%""><tr><td><div align=""center"">" & strCJanCode(lngLoop3) & "</div></td></tr><tr><td class=""area6"">" & strCJanNum(lngLoop3) & "</td></tr></table></td></tr><tr><td class=""area2"" colspan=""2"">" & strCHinmei(lngLoop3) & "</td></tr><tr><td class=""area31""></td><td class=""area33""></td></tr></table></div></td>"
                                            End Select
                                        Else
                                            buffer(lngLoop1) = "<td class=""top""><div class=""card""></div></td>"
                                        End If
                                    End If

                                Case 1
                                    If bytCStyle = 0 Then
                                        If IsNumeric(strCPrice(lngLoop3)) = True Then
                                            Select Case bytCPrice
                                                Case 1
                                                    buffer(lngLoop1) = "<td class=""top""><div class=""card""><table width=""100%"" border=""0"" cellpadding=""0""><tr><td align=""" & strLogoAlign & """>" & strCLogoString & "</td></tr><tr><td class=""area1"">" & strCHinban(lngLoop3) & "</td></tr><tr><td class=""area2"">" & strCHinmei(lngLoop3) & "</td></tr><tr><td class=""area31"">" & strCYMark & strCPrice(lngLoop3) & strCEnMark & "</td></tr><tr><td class=""area33"">" & strCZeikomi & "</td></tr><tr><td><div align=""center"">" & strCJanCode(lngLoop3) & "</div></td></tr><tr><td class=""area6"">" & strCJanNum(lngLoop3) & "</td></tr></table></div></td>"
                                                Case 0
                                                    buffer(lngLoop1) = "<td class=""top""><div class=""card""><table width=""100%"" border=""0"" cellpadding=""0""><tr><td align=""" & strLogoAlign & """>" & strCLogoString & "</td></tr><tr><td class=""area1"">" & strCHinban(lngLoop3) & "</td></tr><tr><td class=""area2"">" & strCHinmei(lngLoop3) & "</td></tr><tr><td class=""area31""></td></tr><tr><td class=""area33""></td></tr><tr><td><div align=""center"">" & strCJanCode(lngLoop3) & "</div></td></tr><tr><td class=""area6"">" & strCJanNum(lngLoop3) & "</td></tr></table></div></td>"
                                            End Select
                                        Else
                                            buffer(lngLoop1) = "<td class=""top""><div class=""card""></div></td>"
                                        End If
                                    Else
                                        If IsNumeric(strCPrice(lngLoop3)) = True Then
                                            Select Case bytCPrice
                                                Case 1
                                                    ' With stacked price rows the text is one column
                                                    ' wide, so the logo spans two. The rowspan of 4
                                                    ' covers area1, area2, area31 and area33.
                                                    buffer(lngLoop1) = "<td class=""top""><div class=""card""><table width=""100%"" border=""0"" cellpadding=""0""><tr><td align=""" & strLogoAlign & """ colspan=""2"">" & strCLogoString & "</td></tr><tr><td class=""area1"">" & strCHinban(lngLoop3) & "</td><td rowspan=""4""><table border=""0"" cellspacing=""0"" width=""100%""><tr><td><div align=""center"">" & strCJanCode(lngLoop3) & "</div></td></tr><tr><td class=""area6"">" & strCJanNum(lngLoop3) & "</td></tr></table></td></tr><tr><td class=""area2"">" & strCHinmei(lngLoop3) & "</td></tr><tr><td class=""area31"">" & strCYMark & strCPrice(lngLoop3) & strCEnMark & "</td></tr><tr><td class=""area33"">" & strCZeikomi & "</td></tr></table></div></td>"
                                                Case 0
                                                    buffer(lngLoop1) = "<td class=""top""><div class=""card""><table width=""100%"" border=""0"" cellpadding=""0""><tr><td align=""" & strLogoAlign & """ colspan=""2"">" & strCLogoString & "</td></tr><tr><td class=""area1"">" & strCHinban(lngLoop3) & "</td><td rowspan=""4""><table border=""0"" cellspacing=""0"" width=""100%""><tr><td><div align=""center"">" & strCJanCode(lngLoop3) & "</div></td></tr><tr><td class=""area6"">" & strCJanNum(lngLoop3) & "</td></tr></table></td></tr><tr><td class=""area2"">" & strCHinmei(lngLoop3) & "</td></tr><tr><td class=""area31""></td></tr><tr><td class=""area33""></td></tr></table></div></td>"
                                            End Select
                                        Else
                                            buffer(lngLoop1) = "<td class=""top""><div class=""card""></div></td>"
                                        End If
                                    End If
                            End Select

                        Case 1
                            Select Case bytCTaxDouble
                                Case 0
                                    If bytCStyle = 0 Then
                                        If IsNumeric(strCPrice(lngLoop3)) = True Then
                                            ' This is the same card as under bytCHontai 0 with a
                                            ' price, plus an area4 row showing strCHontai inside a
                                            ' fixed label. Price and strCZeikomi always show here,
                                            ' since there is no bytCPrice check.
                                            buffer(lngLoop1) = "<td class=""top""><div class=""card""><table width=""100%"" border=""0"" cellpadding=""0""><tr><td align=""" & strLogoAlign & """ colspan=""2"">" & strCLogoString & "</td></tr><tr><td class=""area1"" colspan=""2"">" & strCHinban(lngLoop3) & "</td></tr><tr><td class=""area2"" colspan=""2"">" & strCHinmei(lngLoop3) & "</td></tr><tr><td class=""area31"">" & strCYMark & strCPrice(lngLoop3) & strCEnMark & "</td><td class=""area33"">" & strCZeikomi & "</td></tr><tr><td class=""area4"" colspan=""2"">(本体価格:" & strCHontai(lngLoop3) & "円)</td></tr><tr><td colspan=""2""><div align=""center"">" & strCJanCode(lngLoop3) & "</div></td></tr><tr><td class=""area6"" colspan=""2"">" & strCJanNum(lngLoop3) & "</td></tr></table></div></td>"
                                        Else
                                            buffer(lngLoop1) = "<td class=""top""><div class=""card""></div></td>"
                                        End If
                                    Else
                                        If IsNumeric(strCPrice(lngLoop3)) = True Then
                                            ' The added area4 row makes the right-hand column span
                                            ' four rows: area1, area2, the price row and area4.
                                            buffer(lngLoop1) = "<td class=""top""><div class=""card""><table width=""100%"" border=""0"" cellpadding=""0""><tr><td align=""" & strLogoAlign & """ colspan=""3"">" & strCLogoString & "</td></tr><tr><td class=""area1"" colspan=""2"">" & strCHinban(lngLoop3) & "</td><td rowspan=""4""><table border=""0"" cellspacing=""0"" width=""100%""><tr><td><div align=""center"">" & strCJanCode(lngLoop3) & "</div></td></tr><tr><td class=""area6"">" & strCJanNum(lngLoop3) & "</td></tr></table></td></tr><tr><td class=""area2"" colspan=""2"">" & strCHinmei(lngLoop3) & "</td></tr><tr><td class=""area31"">" & strCYMark & strCPrice(lngLoop3) & strCEnMark & "</td><td class=""area33"">" & strCZeikomi & "</td></tr><tr><td class=""area4"" colspan=""2"">(本体価格:" & strCHontai(lngLoop3) & "円)</td></tr></table></div></td>"
                                        Else
                                            buffer(lngLoop1) = "<td class=""top""><div class=""card""></div></td>"
                                        End If
                                    End If
                                Case 1
                                    If bytCStyle = 0 Then
                                        If IsNumeric(strCPrice(lngLoop3)) = True Then
                                            buffer(lngLoop1) = "<td class=""top""><div class=""card""><table width=""100%"" border=""0"" cellpadding=""0""><tr><td align=""" & strLogoAlign & """>" & strCLogoString & "</td></tr><tr><td class=""area1"">" & strCHinban(lngLoop3) & "</td></tr><tr><td class=""area2"">" & strCHinmei(lngLoop3) & "</td></tr><tr><td class=""area31"">" & strCYMark & strCPrice(lngLoop3) & strCEnMark & "</td></tr><tr><td class=""area33"">" & strCZeikomi & "</td></tr><tr><td class=""area4"">(本体価格:" & strCHontai(lngLoop3) & "円)</td></tr><tr><td><div align=""center"">" & strCJanCode(lngLoop3) & "</div></td></tr><tr><td class=""area6"">" & strCJanNum(lngLoop3) & "</td></tr></table></div></td>"
                                        Else
                                            buffer(lngLoop1) = "<td class=""top""><div class=""card""></div></td>"
                                        End If
                                    Else
                                        If IsNumeric(strCPrice(lngLoop3)) = True Then
                                            ' Stacked price rows plus area4 give five rows beside
                                            ' the strCJanCode column, so the rowspan is 5.
                                            buffer(lngLoop1) = "<td class=""top""><div class=""card""><table width=""100%"" border=""0"" cellpadding=""0""><tr><td align=""" & strLogoAlign & """ colspan=""2"">" & strCLogoString & "</td></tr><tr><td class=""area1"">" & strCHinban(lngLoop3) & "</td><td rowspan=""5""><table border=""0"" cellspacing=""0"" width=""100%""><tr><td><div align=""center"">" & strCJanCode(lngLoop3) & "</div></td></tr><tr><td class=""area6"">" & strCJanNum(lngLoop3) & "</td></tr></table></td></tr><tr><td class=""area2"">" & strCHinmei(lngLoop3) & "</td></tr><tr><td class=""area31"">" & strCYMark & strCPrice(lngLoop3) & strCEnMark & "</td></tr><tr><td class=""area33"">" & strCZeikomi & "</td></tr><tr><td class=""area4"">(本体価格:" & strCHontai(lngLoop3) & "円)</td></tr></table></div></td>"
                                        Else
                                            buffer(lngLoop1) = "<td class=""top""><div class=""card""></div></td>"
                                        End If
                                    End If
                            End Select
                    End Select

                    ' Advances once per cell, whatever was written, so each cell consumes one
                    ' product.
                    lngLoop3 = lngLoop3 + 1

                    ' DoEvents keeps the window responsive while the cells are built.
                    System.Windows.Forms.Application.DoEvents()
                Next

                ' After Next the cursor is already one past the last cell, so this step leaves one
                ' slot unset between the cells and </tr>. The output loop still visits that slot.
                ' It is one of the three extra slots per row that the buffer size allows for.
                lngLoop1 = lngLoop1 + 1
                buffer(lngLoop1) = "</tr>"

                ' Moves to the next free slot, for the next <tr> or the page's </table>.
                lngLoop1 = lngLoop1 + 1

            Next

            ' Closes the page table even when its rows stopped early.
            buffer(lngLoop1) = "</table>"
            lngLoop1 = lngLoop1 + 1

        Next

        buffer(lngLoop1) = "</body></html>"                'ファイル終端の設定
        ' intCount keeps the index of this last line, so the output loop stops there.
        intCount = lngLoop1

        ' The file name is fixed, so each run replaces the previous file.
        strFilePath = strAppDataPath & "\ctemp.html"

        ' Output mode creates the file, or truncates it if it exists.
        FileOpen(intFileNum, strFilePath, OpenMode.Output)

        ' Slots are written in index order starting at 1, one line each, so slot 0 never reaches
        ' the file.
        For lngLoop1 = 1 To intCount

            PrintLine(intFileNum, buffer(lngLoop1))

            System.Windows.Forms.Application.DoEvents()
        Next

        FileClose(intFileNum)

        ' Restores the cursor on success. Exit Sub keeps the normal flow from running into the
        ' handler.
        System.Windows.Forms.Cursor.Current = Cursors.Default

        Exit Sub
ErrorHandler:
        ' cmd作成 is re-enabled only while blnExistData is True.
        If blnExistData = True Then
            Me.cmd作成.Enabled = True
        End If

        System.Windows.Forms.Cursor.Current = Cursors.Default
        ' Str puts a leading space before a positive number.
        MsgBox("エラーが発生しました(MakeCHtml)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
        ' The error is shown and cleared here, so no error reaches the caller.
        Err.Clear()
    End Sub

End Class
