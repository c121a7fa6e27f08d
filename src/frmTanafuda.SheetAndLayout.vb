' Builds a printable HTML sheet of price tags from the per-item arrays and the design settings,
' opens it in a browser, and tracks edits to the layout controls. MakeHtmlFile turns the font,
' alignment, size, padding and border settings into a CSS head. It then lays the items out in
' pages of intBunkatsuW by intBunkatsuH cells and writes every line to temp.html under
' strAppDataPath. ShowExplorer opens that same file, so it shows whatever MakeHtmlFile last wrote.
' The grid-size handlers rebuild the start-position list through SetStartPos, and every layout
' handler flags the design as changed only when strDesignName is set.
Partial Friend Class frmTanafuda
    Inherits System.Windows.Forms.Form

    Public WithEvents cmd作成 As System.Windows.Forms.Button
    Public WithEvents cmdExplorer As System.Windows.Forms.Button
    Public WithEvents mnuDsgnSave As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Name of the design being edited; the change handlers treat an empty value as a new design
    ''' and then leave blnDChanged and the save menu alone.
    ''' </summary>
    Dim strDesignName As String
    ''' <summary>
    ''' Set True by the layout handlers whenever a named design's settings are edited.
    ''' </summary>
    Dim blnDChanged As Boolean

    ''' <summary>
    ''' Text for the top (area0) cell of every card; the same string is used for all tags on the
    ''' sheet.
    ''' </summary>
    Dim strSaleString As String
    ''' <summary>
    ''' Written as the bgcolor attribute of the area0 cell; the area0 CSS sets no background, so
    ''' this attribute alone colours that cell.
    ''' </summary>
    Dim strSaleBColor As String

    ''' <summary>
    ''' Parallel per-item arrays, all read at the same index j, so entry j of each describes one
    ''' tag; strKakaku(j) also decides whether the cell becomes a card or a blank placeholder.
    ''' </summary>
    Dim strHinban() As String
    Dim strHinmei() As String
    Dim strKakaku() As String
    Dim strZeihyouji() As String
    Dim strSonota() As String
    Dim strJanCode() As String
    Dim strJanNum() As String

    ''' <summary>
    ''' Marks placed before and after the price in cells area30 and area32, which are right- and
    ''' left-aligned so they sit against the price.
    ''' </summary>
    Dim strYMark As String
    Dim strEnMark As String

    ''' <summary>
    ''' Logo cell content, inserted into each card as written and aligned by the module's
    ''' strLogoAlign.
    ''' </summary>
    Dim strLogoString As String

    ''' <summary>
    ''' Number of tags to lay out; it sets how many pages are written and which page drops the page
    ''' break.
    ''' </summary>
    Dim lngCount As Integer

#Region "HTMLファイル作成"
    ''' <summary>
    ''' HTMLファイルを作成
    ''' </summary>
    Private Sub MakeHtmlFile()
        Dim i As Integer, j As Integer
        Dim intHtmlRowCount As Integer, intHtmlCount As Integer, intCount As Integer
        Dim shtPreFN As Short

        ' strBStyle and strBName have seven entries, with index 6 styling the currency marks;
        ' strBAlign has only six because those marks use fixed alignment.
        Dim strBStyle(6) As String, strBName(6) As String
        Dim strBAlign(5) As String
        Dim strLogoAlign As String = ""
        Dim strCHeight As String, strCWidth As String, strCPadding As String, strCOverflow As String
        Dim strCLine As String, strTWidth As String
        Dim strHtmlBorderSetting As String
        Dim strArrHTML() As String

        ' The wait cursor is reset at the end of the build and again in the Catch.
        Cursor.Current = Cursors.WaitCursor

        Try
            '値段のスタイルを先に設定
            For i = 0 To 6
                ' Each entry is the font-style, font-variant and font-weight part of the CSS font
                ' shorthand, ending in a space so the size follows. A value other than the four
                ' listed leaves the entry Nothing, which & joins as empty, so the shorthand then
                ' carries only size and family.
                Select Case strMFontStyle(i)
                    Case "太字"
                        strBStyle(i) = "normal normal bold "
                    Case "斜体"
                        strBStyle(i) = "italic normal normal "
                    Case "両方"
                        strBStyle(i) = "italic normal bold "
                    Case "通常"
                        strBStyle(i) = "normal normal normal "
                End Select
            Next

            '値段のフォント名を設定
            For i = 0 To 6
                ' Quotes round the family name so CSS reads a name with spaces or Japanese
                ' characters as one family.
                strBName(i) = """" & strMFontName(i) & """"
            Next

            'ブロックの位置揃えを設定
            For i = 0 To 5
                ' An unmatched value leaves the entry Nothing, which gives an empty text-align
                ' value in the CSS.
                Select Case strMFontAlign(i)
                    Case "右"
                        strBAlign(i) = "right"
                    Case "左"
                        strBAlign(i) = "left"
                    Case "中央"
                        strBAlign(i) = "center"
                End Select
            Next
            ' The local strLogoAlign has the same name, so the module setting is reached by
            ' qualifying it with mdlCapricorn; an unmatched value leaves the local empty.
            Select Case mdlCapricorn.strLogoAlign
                Case "右"
                    strLogoAlign = "right"
                Case "中央"
                    strLogoAlign = "center"
                Case "左"
                    strLogoAlign = "left"
            End Select
            'カードの高さに関する設定
            If bytCardHeightStyle = 1 Then
                ' Style 1 fixes the card height and hides overflow, so long text is clipped and
                ' every tag keeps one size; otherwise height follows the content and overflow
                ' shows.
                strCHeight = "height:" & strCardHeight & "mm;"
                strCOverflow = "overflow:hidden;"
            Else
                strCHeight = ""
                strCOverflow = "overflow:visible;"
            End If
            'カードの幅に関する設定
            If bytCardWidthStyle = 1 Then

                ' The minus binds before &, so a strCardWidth of "60" gives "width:59mm;" for the
                ' div while td.top gets "width:60mm;". CShort rounds a fractional width to a whole
                ' number first.
                strTWidth = "width:" & CShort(strCardWidth) - 1 & "mm;"
                strCWidth = "width:" & strCardWidth & "mm;"
                strCLine = ""
            Else
                ' Without a fixed width the divs and both grid table classes stretch to full
                ' width, and td.top carries no width.
                strTWidth = "width:100%;"
                strCWidth = ""
                strCLine = "width:100%;"
            End If
            ' CSS padding runs top, right, bottom, left, so indexes 0, 3, 1, 2 are used:
            ' {"2","3","4","5"} gives "padding:2mm 5mm 3mm 4mm;", meaning index 0 is top, 3 right,
            ' 1 bottom and 2 left.
            strCPadding = "padding:" & strCardPadding(0) & "mm " & strCardPadding(3) & "mm " & strCardPadding(1) & "mm " & strCardPadding(2) & "mm;"
            '罫線設定
            If bytLine = 1 Then
                ' The same border string goes into both grid table classes and td.top, so the
                ' ruled lines frame every cell.
                strHtmlBorderSetting = "border-style:solid; border-width:1px; border-color:" & strLineColor & ";"
            Else
                strHtmlBorderSetting = "border-style:none;"
            End If

            ' The file number is reserved here but the file is opened only after the whole array
            ' is built; the Catch closes it.
            shtPreFN = FreeFile()

            ' Sized at six slots per item plus 256 for the head and closing lines, and index 0 is
            ' never used. Each grid row takes intBunkatsuW + 3 slots and each page two more, so a
            ' grid of one tag across and one down uses six slots per item.
            ReDim strArrHTML(lngCount * 6 + 256)

            '------------------------------------------------------------------------------------
            'HTMLの最初の部分を記載
            intHtmlRowCount = 1
            ' Lines are stored from slot 1, and after each write intHtmlRowCount moves to the next
            ' free slot.
            strArrHTML(intHtmlRowCount) = "<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.01 Transitional//EN"">"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "<html>"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "<head>"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "<meta http-equiv=""X-UA-Compatible"" content=""IE=EmulateIE7"">"
            intHtmlRowCount = intHtmlRowCount + 1
            ' The page declares strCharset, the encoding the file is written in, so the Japanese
            ' text reads correctly.
            strArrHTML(intHtmlRowCount) = "<meta http-equiv=""content-type"" content=""text/html; charset=" & strCharset & """>"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "<meta http-equiv=""content-style-type"" content=""text/css"">"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "<title>はいぱー値札作成 EX</title>"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "<style type=""text/css""><!--"
            intHtmlRowCount = intHtmlRowCount + 1
            ' The two table classes differ only in page-break-after:always, which puts each full
            ' grid on its own printed sheet.
            strArrHTML(intHtmlRowCount) = "table.pagebreak {page-break-after:always; border-collapse:collapse; " & strHtmlBorderSetting
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "        table-layout:fixed;" & strCLine & "}"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "table.nobreak {border-collapse:collapse; " & strHtmlBorderSetting & " table-layout:fixed;" & strCLine & "}"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "table.card {width:100%;}"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "table.inside {width:100%; border-style:none;}"
            intHtmlRowCount = intHtmlRowCount + 1

            'ここから各部分スタイルの設定
            strArrHTML(intHtmlRowCount) = "td.area0 {font:" & strBStyle(0) & strMFontSize(0) & " " & strBName(0) & ";"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "        color:" & strMFontColor(0) & "; text-align:" & strBAlign(0) & ";}"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "td.area1 {font:" & strBStyle(1) & strMFontSize(1) & " " & strBName(1) & ";"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "        color:" & strMFontColor(1) & "; text-align:" & strBAlign(1) & ";"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "        background-color:" & strBackColorB & ";}"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "td.area2 {font:" & strBStyle(2) & strMFontSize(2) & " " & strBName(2) & ";"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "        color:" & strMFontColor(2) & "; text-align:" & strBAlign(2) & ";"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "        background-color:" & strBackColorB & ";}"
            intHtmlRowCount = intHtmlRowCount + 1
            ' area30 and area32 take their font from slot 6 but their colour from slot 3, so the
            ' marks match the price colour while keeping their own font.
            strArrHTML(intHtmlRowCount) = "td.area30 {font:" & strBStyle(6) & strMFontSize(6) & " " & strBName(6) & ";"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "        color:" & strMFontColor(3) & ";"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "        text-align:right; background-color:" & strBackColorB & ";}"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "td.area31 {font:" & strBStyle(3) & strMFontSize(3) & " " & strBName(3) & ";"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "        color:" & strMFontColor(3) & "; text-align:" & strBAlign(3) & ";"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "        background-color:" & strBackColorB & ";}"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "td.area32 {font:" & strBStyle(6) & strMFontSize(6) & " " & strBName(6) & ";"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "        color:" & strMFontColor(3) & "; text-align:left;"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "        background-color:" & strBackColorB & ";}"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "td.area4 {font:" & strBStyle(4) & strMFontSize(4) & " " & strBName(4) & ";"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "        color:" & strMFontColor(4) & "; text-align:" & strBAlign(4) & ";"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "        background-color:" & strBackColorB & ";}"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "td.area5 {font:" & strBStyle(5) & strMFontSize(5) & " " & strBName(5) & ";"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "        color:" & strMFontColor(5) & "; text-align:" & strBAlign(5) & ";"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "        background-color:" & strBackColorB & ";}"
            intHtmlRowCount = intHtmlRowCount + 1
            ' area6 uses a fixed 10pt centred font, not the user's settings.
            strArrHTML(intHtmlRowCount) = "td.area6 {font-size:10pt;"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "        text-align:center;}"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "td.top {vertical-align:top; " & strHtmlBorderSetting & " " & strCWidth & "}"
            intHtmlRowCount = intHtmlRowCount + 1
            ' div.card and div.dumm share height, width, padding and overflow, so a blank
            ' placeholder takes the same space as a tag; only div.card draws the strWakuStyle
            ' frame.
            strArrHTML(intHtmlRowCount) = "div.card {" & strCHeight & strTWidth
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "        margin:0px;" & strCPadding & strCOverflow
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "        border-style:" & strWakuStyle & "; border-width:" & strWakuWidth & "pt;"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "        border-color:" & strWakuColor & ";}"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "div.dumm {" & strCHeight & strTWidth
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "        margin:0px;" & strCPadding & strCOverflow
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "        border-style:none;}"
            intHtmlRowCount = intHtmlRowCount + 1
            strArrHTML(intHtmlRowCount) = "--></style></head><body>"

            'ここからHTMLの本体部分に入る
            intHtmlRowCount = intHtmlRowCount + 1
            ' j indexes the item arrays across all pages and advances once per cell, blank or not.
            j = 0
            ' One pass per page. Int floors the quotient, so 14 tags on a 3 x 2 grid give passes 0
            ' to 2, and 12 give passes 0 and 1.
            For i = 0 To Int((lngCount - 1) / (intBunkatsuW * intBunkatsuH))
                ' Every page but the last gets page-break-after, and the last page uses nobreak.
                ' With 14 tags at 6 per page, pages 0 and 1 break (6 and 12 are below 14) and
                ' page 2 holds the last two.
                If (i + 1) * (intBunkatsuH * intBunkatsuW) < lngCount Then
                    strArrHTML(intHtmlRowCount) = "<table class=""pagebreak"" cellspacing=""0"">"
                    intHtmlRowCount = intHtmlRowCount + 1
                Else
                    strArrHTML(intHtmlRowCount) = "<table class=""nobreak"" cellspacing=""0"">"
                    intHtmlRowCount = intHtmlRowCount + 1
                End If
                For intCount = 1 To intBunkatsuH
                    ' j is checked only before each row, so a page stops adding rows once items
                    ' run out, but a row that starts writes all intBunkatsuW cells, reading j up
                    ' to that row's end.
                    If j >= lngCount Then Exit For
                    strArrHTML(intHtmlRowCount) = "<tr>"
                    intHtmlRowCount = intHtmlRowCount + 1
                    ' The loop variable is the array slot itself, so each cell of the row lands in
                    ' the next slot.
                    For intHtmlRowCount = intHtmlRowCount To intHtmlRowCount + intBunkatsuW - 1
                        ' Style 0 stacks the parts in three-column rows with the barcode and
                        ' number below; style 1 uses four columns with the barcode beside the
                        ' price and the number beside the tax text. Any other value fills no slot,
                        ' though j still advances.
                        Select Case bytStyle
                            Case 0
                                ' A non-numeric price yields a blank dumm cell instead of a tag,
                                ' keeping the grid position.
                                If IsNumeric(strKakaku(j)) Then
                                    strArrHTML(intHtmlRowCount) = "<td class=""top""><div class=""card""><table class=""card"" cellspacing=""0""><tr><td><table class=""inside"" cellspacing=""0""><tr><td class=""area0"" colspan=""3"" bgcolor=""" & strSaleBColor & """>" & strSaleString & "</td></tr><tr><td align=""" & strLogoAlign & """ colspan=""3"">" & strLogoString & "</td></tr><tr><td class=""area1"" colspan=""3"">" & strHinban(j) & "</td></tr><tr><td class=""area2"" colspan=""3"">" & strHinmei(j) & "</td></tr><tr><td class=""area30"">" & strYMark & "</td><td class=""area31"">" & strKakaku(j) & "</td><td class=""area32"">" & strEnMark & "</td></tr><tr><td class=""area4"" colspan=""3"">" & strZeihyouji(j) & "</td></tr><tr><td class=""area5"" colspan=""3"">" & strSonota(j) & "</td></tr><tr><td colspan=""3""><div align=""center"">" & strJanCode(j) & "</div></td></tr><tr><td class=""area6"" colspan=""3"">" & strJanNum(j) & "</td></tr></table></td></tr></table></div></td>"
                                Else
                                    strArrHTML(intHtmlRowCount) = "<td class=""top""><div class=""dumm""></div></td>"
                                End If
                            Case 1
                                If IsNumeric(strKakaku(j)) Then
                                    strArrHTML(intHtmlRowCount) = "<td class=""top""><div class=""card""><table class=""card"" cellspacing=""0""><tr><td><table class=""inside"" cellspacing=""0""><tr><td class=""area0"" colspan=""4"" bgcolor=""" & strSaleBColor & """>" & strSaleString & "</td></tr><tr><td align=""" & strLogoAlign & """ colspan=""4"">" & strLogoString & "</td></tr><tr><td class=""area1"" colspan=""4"">" & strHinban(j) & "</td></tr><tr><td class=""area2"" colspan=""4"">" & strHinmei(j) & "</td></tr><tr><td class=""area30"">" & strYMark & "</td><td class=""area31"">" & strKakaku(j) & "</td><td class=""area32"">" & strEnMark & "</td><td><div align=""center"">" & strJanCode(j) & "</div></td></tr><tr><td class=""area4"" colspan=""3"">" & strZeihyouji(j) & "</td><td class=""area6"">" & strJanNum(j) & "</td></tr><tr><td class=""area5"" colspan=""4"">" & strSonota(j) & "</td></tr></table></td></tr></table></div></td>"
                                Else
                                    strArrHTML(intHtmlRowCount) = "<td class=""top""><div class=""dumm""></div></td>"
                                End If
                        End Select
                        j = j + 1
                        ' DoEvents lets the form repaint while a large sheet is built.
                        Application.DoEvents()
                    Next intHtmlRowCount
                    ' After Next, intHtmlRowCount is already one past the last cell, so this step
                    ' leaves one slot unfilled before </tr>; that slot is counted in the
                    ' intBunkatsuW + 3 per row.
                    intHtmlRowCount = intHtmlRowCount + 1
                    strArrHTML(intHtmlRowCount) = "</tr>"
                    intHtmlRowCount = intHtmlRowCount + 1
                Next intCount
                strArrHTML(intHtmlRowCount) = "</table>"
                intHtmlRowCount = intHtmlRowCount + 1
            Next
            ' The closing line is stored without advancing, so intHtmlCount is the index of the
            ' last filled slot.
            strArrHTML(intHtmlRowCount) = "</body></html>"
            intHtmlCount = intHtmlRowCount
            ' OpenMode.Output replaces any earlier temp.html, which is the file ShowExplorer
            ' opens.
            Call FileOpen(shtPreFN, strAppDataPath & "\temp.html", OpenMode.Output)
            For intHtmlRowCount = 1 To intHtmlCount
                PrintLine(shtPreFN, strArrHTML(intHtmlRowCount))
                Application.DoEvents()
            Next

            FileClose(shtPreFN)

            Cursor.Current = Cursors.Default

        Catch ex As System.Exception
            ' The create button is restored only when data exists, as ShowExplorer and SetStartPos
            ' also do.
            If blnExistData Then
                cmd作成.Enabled = True
            End If
            Cursor.Current = Cursors.Default
            MsgBox("エラーが発生しました(frmTanafuda.MakeHtmlFile)" & vbNewLine & "エラー番号: " & Str(Err.Number) & vbNewLine & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
            ' Closing sits in its own Try so a failure while closing cannot escape the handler;
            ' Finally clears Err either way.
            Try
                FileClose(shtPreFN)
            Finally
                Err.Clear()
            End Try
        End Try
    End Sub
#End Region
#Region "ブラウザでプレビュー"
    ''' <summary>
    ''' ブラウザで表示
    ''' </summary>
    Private Sub ShowExplorer()
        Dim PID As Integer

        Try
            ' The buttons and the whole form are disabled while the browser starts, then restored
            ' on both the normal and the error path.
            cmdExplorer.Enabled = False
            cmd作成.Enabled = False
            Me.Enabled = False

            Cursor.Current = Cursors.WaitCursor

            ' 0 goes to ShowOrgBrowser, 1 tries strBrowserPath first, and any other value falls
            ' back to ShowOrgBrowser.
            Select Case bytUsedBrowser
                Case 0
                    ShowOrgBrowser()
                Case 1
                    ' Dir returns a name only when the file exists, so a path that no longer
                    ' exists falls back to ShowOrgBrowser with no message.
                    If strBrowserPath <> "" And Dir(strBrowserPath) <> "" Then
                        Try
                            ' Both the browser path and the file path are quoted so spaces
                            ' survive; Shell returns without waiting, so the form is re-enabled
                            ' while the browser still runs.
                            PID = Shell("""" & strBrowserPath & """ """ & IO.Path.Combine(strAppDataPath, "temp.html") & """")
                        Catch ex As System.Exception
                            ' A failed launch shows a message and then falls back to
                            ' ShowOrgBrowser.
                            MessageBox.Show("指定されたブラウザがが見つかりませんでした.", "表示", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ShowOrgBrowser()
                        End Try
                    Else
                        ShowOrgBrowser()
                    End If
                Case Else
                    ShowOrgBrowser()
            End Select

            Cursor.Current = Cursors.Default

            cmdExplorer.Enabled = True
            If blnExistData Then
                cmd作成.Enabled = True
            End If
            Me.Enabled = True

        Catch ex As System.Exception
            Cursor.Current = Cursors.Default
            cmdExplorer.Enabled = True
            If blnExistData Then
                cmd作成.Enabled = True
            End If
            Me.Enabled = True
            MsgBox("ご迷惑をおかけしています.(frmTanafuda.ShowExplorer)" & vbNewLine & "想定外の事象が発生しました。" & vbNewLine & "番号: " & Str(Err.Number) & vbNewLine & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
            Err.Clear()
        End Try
    End Sub
#End Region
#Region "開始位置選択、設定"
    ''' <summary>
    ''' 開始位置のセットを設定
    ''' </summary>
    Private Sub SetStartPos()
        Dim lngSPCount As Short

        Dim i As Short

        Try

            ' Exits silently, keeping the old list, when either grid-size text is not numeric.
            If Not IsNumeric(cmbCountH.Text) Or Not IsNumeric(cmbCountW.Text) Then Exit Sub

            ' A 3 by 2 grid gives items "1" to "6"; a product beyond the Short range raises an
            ' overflow that the Catch reports.
            lngSPCount = CShort(cmbCountH.Text) * CShort(cmbCountW.Text)
            Me.cmbStartPos.Items.Clear()
            For i = 1 To lngSPCount
                Me.cmbStartPos.Items.Add(CStr(CInt(i)))
            Next
            ' The start position goes back to 1 each time the grid size changes.
            Me.cmbStartPos.Text = 1

        Catch ex As System.Exception
            If blnExistData Then
                cmd作成.Enabled = True
            End If
            Cursor.Current = Cursors.Default
            MsgBox("エラーが発生しました(frmTanafuda.SetStartPos)" & vbNewLine & "エラー番号: " & Str(Err.Number) & vbNewLine & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
            Err.Clear()
        End Try
    End Sub
#End Region

#Region "デザイン設定変更時"
    Private Sub NUDBorderWidth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUDBorderWidth.ValueChanged
        ' A non-empty strDesignName means an existing design is loaded; only then is the edit
        ' flagged and saving enabled, as in each handler below.
        If strDesignName <> "" Then  '新規でない部分
            blnDChanged = True
            mnuDsgnSave.Enabled = True
        End If
    End Sub

    Private Sub NUDPaddingTop_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUDPaddingTop.ValueChanged
        If strDesignName <> "" Then  '新規でない部分
            blnDChanged = True
            mnuDsgnSave.Enabled = True
        End If
    End Sub

    Private Sub NUDPaddingBottom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUDPaddingBottom.ValueChanged
        If strDesignName <> "" Then  '新規でない部分
            blnDChanged = True
            mnuDsgnSave.Enabled = True
        End If
    End Sub

    Private Sub NUDPaddingLeft_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUDPaddingLeft.ValueChanged
        If strDesignName <> "" Then  '新規でない部分
            blnDChanged = True
            mnuDsgnSave.Enabled = True
        End If
    End Sub

    Private Sub NUDPaddingRight_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUDPaddingRight.ValueChanged
        If strDesignName <> "" Then  '新規でない部分
            blnDChanged = True
            mnuDsgnSave.Enabled = True
        End If
    End Sub
    Private Sub cmbBorderStyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBorderStyle.SelectedIndexChanged
        ' While "(枠飾りなし)" is chosen the frame width and colour controls are disabled, since no
        ' frame is drawn.
        If cmbBorderStyle.Text = "(枠飾りなし)" Then
            NUDBorderWidth.Enabled = False
            cmdBorderColor.Enabled = False
        Else
            NUDBorderWidth.Enabled = True
            cmdBorderColor.Enabled = True
        End If
        If strDesignName <> "" Then  '新規でない部分
            blnDChanged = True
            mnuDsgnSave.Enabled = True
        End If
    End Sub

    Private Sub NUDCardHeight_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUDCardHeight.ValueChanged
        If strDesignName <> "" Then  '新規でない部分
            blnDChanged = True
            mnuDsgnSave.Enabled = True
        End If
    End Sub

    Private Sub CheckCardHeight_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckCardHeight.CheckedChanged
        ' The height value can be edited only while the box is checked.
        If CheckCardHeight.CheckState = CheckState.Checked Then
            NUDCardHeight.Enabled = True
        Else
            NUDCardHeight.Enabled = False
        End If

        If strDesignName <> "" Then  '新規でない部分
            blnDChanged = True
            mnuDsgnSave.Enabled = True
        End If
    End Sub

    Private Sub NUDCardWidth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUDCardWidth.ValueChanged
        If strDesignName <> "" Then  '新規でない部分
            blnDChanged = True
            mnuDsgnSave.Enabled = True
        End If
    End Sub

    Private Sub CheckCardWidth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckCardWidth.CheckedChanged
        ' The width value can be edited only while the box is checked.
        If CheckCardWidth.CheckState = CheckState.Checked Then
            NUDCardWidth.Enabled = True
        Else
            NUDCardWidth.Enabled = False
        End If
        If strDesignName <> "" Then  '新規でない部分
            blnDChanged = True
            mnuDsgnSave.Enabled = True
        End If
    End Sub

    Private Sub Check罫線_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check罫線.CheckedChanged
        ' The line colour button is usable only while the ruled-line box is checked.
        If Check罫線.CheckState = CheckState.Checked Then
            cmdColorLine.Enabled = True
        Else
            cmdColorLine.Enabled = False
        End If
        If strDesignName <> "" Then  '新規でない部分
            blnDChanged = True
            mnuDsgnSave.Enabled = True
        End If
    End Sub

    Private Sub cmbCountW_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCountW.SelectedIndexChanged
        ' Changing columns rebuilds the start-position list before the edit is flagged.
        Call SetStartPos()
        If strDesignName <> "" Then  '新規でない部分
            blnDChanged = True
            mnuDsgnSave.Enabled = True
        End If
    End Sub

    Private Sub cmbCountH_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCountH.SelectedIndexChanged
        ' Changing rows rebuilds the start-position list the same way, resetting it to 1.
        Call SetStartPos()
        If strDesignName <> "" Then  '新規でない部分
            blnDChanged = True
            mnuDsgnSave.Enabled = True
        End If
    End Sub
#End Region

End Class
