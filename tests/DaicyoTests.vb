' The product ledger (frmDaicyo) as the main window opens it: 作成, 表示 and its settings.
Imports System.Drawing
Public Class DaicyoTests

    ''' <summary>
    ''' Counts non-overlapping occurrences from the length lost when all of them are removed:
    ''' CountOf("abcab", "ab") is (5 - 1) \ 2 = 2.
    ''' </summary>
    Private Shared Function CountOf(ByVal s As String, ByVal part As String) As Integer
        Return (s.Length - s.Replace(part, "").Length) \ part.Length
    End Function

    ''' <summary>
    ''' Three rows at two lines a page give two pages, so one page break, the marks 1 / 2 and 2 / 2,
    ''' and three barcode images.
    ''' </summary>
    <Fact>
    Public Sub LedgerOfThreeRowsMakesTwoNumberedPagesAndShowsThem()
        Dim main = Ui.Start()
        Dim shown As String = Nothing
        ' Closing the shelf labels first leaves a hidden print browser behind, as a user's session may.
        Ui.Run(Sub()
                   main.ListView1.Items.Clear()
                   For n = 1 To 3
                       ' Each row holds number, code, name, price with thousands separator (n = 2
                       ' gives 2,000), remarks and a 13-digit barcode.
                       main.ListView1.Items.Add(New ListViewItem({CStr(n), "H-" & n, "品名" & n, Format(n * 1000, "#,##0"), "備考" & n, "4901234567894"}))
                   Next
                   main.cmdTanafuda.PerformClick()
               End Sub, Ui.Drive(Sub(f) f.Close()))
        Ui.Run(Sub()
                   ' Ledger settings the form reads: two lines a page, page numbers on, and the
                   ' header colour that the th style must carry.
                   intDCLinesInPage = 2 : bytDCPageNum = 1 : strDCBackColor = "#FFFF00"
                   main.mnuDaicyo_Click(Nothing, Nothing)
               End Sub,
               Sub(f) f.BeginInvoke(Sub()
                                        Dim d = DirectCast(f, frmDaicyo)
                                        d.cmd作成.PerformClick()
                                        d.cmdExplorer.PerformClick()
                                        With HpcMakerEx.My.MyProject.Forms.frmWebBrowser
                                            ' shown is read only while the browser is visible, so
                                            ' a page that never opened leaves Nothing and fails
                                            ' the EndsWith check.
                                            If .Visible Then shown = .ToolStripStatusLabel1.Text
                                        End With
                                        d.cmdQuit.PerformClick()
                                    End Sub),
               Ui.Reply(DialogResult.OK))
        Assert.EndsWith("dtemp.html", shown)
        Dim html As String = Ui.Sheet(strAppDataPath & "\dtemp.html")
        For n = 1 To 3
            ' Each row's cells in column order, with the price cell carrying class price.
            Assert.Contains("<td>H-" & n & "</td><td>品名" & n & "</td><td class=""price"">" & Format(n * 1000, "#,##0") & "</td><td>備考" & n & "</td>", html)
        Next
        Assert.Contains("<th>本体価格</th>", html)
        Assert.Contains("th {background-color:#FFFF00;}", html)
        Assert.Equal(1, CountOf(html, "<div class=""pagebreak"">"))
        Assert.Contains("1 / 2", html)
        Assert.Contains("2 / 2", html)
        Assert.Equal(3, CountOf(html, "BarCode/LB.bmp"))
        Assert.Equal(3, CountOf(html, "<br>4901234567894</td>"))
    End Sub

    <Fact>
    Public Sub EmptyListShowsSettingsCannotCreateAndWritesEditsBack()
        Dim main = Ui.Start()
        Dim made, seen As String
        ' made starts empty so the final comparison still gets a string even if the form never
        ' ran.
        made = "" : seen = ""
        Ui.Run(Sub()
                   main.ListView1.Items.Clear()
                   ' No earlier output file remains, so 表示 has nothing to open and shows its
                   ' no-data box.
                   File.Delete(strAppDataPath & "\dtemp.html")
                   ' bytDCPageNum = 0 leaves CheckPageNum unchecked; checking it later is written
                   ' back as 1.
                   intDCLinesInPage = 7 : strDCPadding = "3" : intDJanImageHeight = 30 : bytDCPageNum = 0
                   strDCLineColor = "#FF0000" : strDCBackColor = "#00FF00" : strDCFontName = "IPAGothic" : strDCFontSize = "14"
                   main.mnuDaicyo_Click(Nothing, Nothing)
               End Sub,
               Ui.Reply(DialogResult.OK),
               Sub(f) f.BeginInvoke(Sub()
                                        Dim d = DirectCast(f, frmDaicyo)
                                        ' Snapshot of what the form loaded: 作成 is disabled for the
                                        ' empty list, and each control mirrors the globals set
                                        ' above.
                                        made = d.cmd作成.Enabled & " " & d.NUDLinesInPage.Value & " " & d.NUDPadding.Value & " " & d.NUDJanImageHeight.Value & " " & d.CheckPageNum.Checked _
                                            & " " & HexColor(ColorTranslator.ToOle(d.picLineColor.BackColor)) & " " & HexColor(ColorTranslator.ToOle(d.picBackColor.BackColor)) & " " & d.lblFont.Text & " " & d.lblFontSize.Text
                                        d.cmdExplorer.PerformClick()
                                        d.NUDLinesInPage.Value = 20 : d.NUDPadding.Value = 5 : d.NUDJanImageHeight.Value = 50 : d.CheckPageNum.Checked = True
                                        ' Blue comes back as #0000FF; the back colour is left
                                        ' alone and must keep #00FF00.
                                        d.picLineColor.BackColor = Color.FromArgb(0, 0, 255) : d.lblFontSize.Text = "9"
                                        d.cmdQuit.PerformClick()
                                    End Sub),
               Ui.Reply(DialogResult.OK))
        Assert.Equal("False 7 3 30 False #FF0000 #00FF00 IPAGothic 14", made)
        Assert.Equal("商品台帳の表示: 表示するデータがまだありません.", Ui.Seen(2))
        Assert.Equal("20 5 50 1 #0000FF #00FF00 IPAGothic 9", intDCLinesInPage & " " & strDCPadding & " " & intDJanImageHeight & " " & bytDCPageNum & " " & strDCLineColor & " " & strDCBackColor & " " & strDCFontName & " " & strDCFontSize)
    End Sub
End Class
