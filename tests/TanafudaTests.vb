' frmTanafuda (棚札) as a user drives it from the main window: the label sheet, preview, fonts, design file.
Imports System.Drawing
Imports System.Reflection
Imports HpcMakerEx

Public Class TanafudaTests

    Private Shared Sub Fill(ByVal main As frmMain, ByVal ParamArray checkedRows() As Integer)
        ' Clearing the default instance makes the next access build a new frmTanafuda.
        HpcMakerEx.My.MyProject.Forms.frmTanafuda = Nothing ' each test opens a new form
        main.ListView1.Items.Clear()
        ' Three rows priced 1,000, 2,000 and 3,000, all with the same EAN-13; a row is ticked only
        ' if its index is passed in.
        For i As Integer = 0 To 2
            Dim it As ListViewItem = main.ListView1.Items.Add(New ListViewItem({CStr(i + 1), "HB-" & i, "商品" & i, Format(1000 * (i + 1), "#,##0"), "備考" & i, "4901234567894"}))
            it.Checked = Array.IndexOf(checkedRows, i) >= 0
        Next
        blnExistData = True ' as the menu sets it
    End Sub

    <Fact>
    Public Sub MakeShowAndPreviewFromTheMainWindow()
        Dim main = Ui.Start()
        Dim shown As Boolean
        Dim withYen As String = ""
        Dim unticked As Color
        Dim html As String = Path.Combine(strAppDataPath, "temp.html")
        ' The first answer drives the modally opened form, and the two OKs close the two creation
        ' boxes.
        Ui.Run(Sub()
                   Fill(main, 0, 2)
                   main.mnuTanafuda_Click(Nothing, Nothing)
               End Sub,
               Sub(f) f.BeginInvoke(New MethodInvoker(
                   Sub()
                       Dim t As frmTanafuda = DirectCast(f, frmTanafuda)
                       unticked = t.lblAlign_Hinban.BackColor ' 品番 is off in the design the form opens with
                       t.cmbCountW.Text = "2"
                       t.cmbCountH.Text = "3"
                       t.CheckHeader.Checked = True
                       t.txtSale.Text = "特価"
                       t.ComboBox税込.SelectedIndex = 1
                       t.Option税表示_1.Checked = True
                       ' With 円 chosen, each of the two labels gets a 円 cell; that sheet is kept
                       ' in withYen.
                       t.cmbYMark.Text = "「円」を付ける"
                       t.cmd作成.PerformClick()
                       withYen = Ui.Sheet(html)
                       t.cmbYMark.Text = "何も付けない"
                       ' The second creation overwrites temp.html, so the final sheet reflects
                       ' 何も付けない.
                       t.cmd作成.PerformClick()
                       t.TabControl1.SelectedIndex = 6
                       t.cmdExplorer.PerformClick()
                       ' Read while the form is still open; the browser must be hidden once the
                       ' form has closed.
                       shown = HpcMakerEx.My.MyProject.Forms.frmWebBrowser.Visible
                       t.Close()
                   End Sub)),
               Ui.Reply(DialogResult.OK), Ui.Reply(DialogResult.OK))
        ' Seen(0) is the form itself, so the first creation box is at index 1.
        Assert.Contains("棚札を作成しました.", Ui.Seen(1))
        Assert.Equal(SystemColors.Control.ToArgb(), unticked.ToArgb())
        Assert.Equal(2, CountOf(withYen, "<td class=""area32"">円</td>"))
        Assert.True(shown)
        Assert.False(HpcMakerEx.My.MyProject.Forms.frmWebBrowser.Visible)
        Dim sheet As String = Ui.Sheet(html)
        Assert.Contains("商品0", sheet)
        Assert.Contains("商品2", sheet)
        ' Row 1 is unticked, so its item is left out.
        Assert.DoesNotContain("商品1", sheet)
        Assert.Equal(2, CountOf(sheet, ">特価</td>"))
        Assert.Equal(2, CountOf(sheet, "<td class=""area32"">　</td>")) ' 何も付けない after 円: no mark
        Assert.Contains("(税込 ", sheet)
        Assert.Contains("BarCode/", sheet)
        ' Two labels on a 2 x 3 grid fill one row.
        Assert.Single(sheet.Split(ChrW(10)), Function(l) l.Trim() = "<tr>")
        Assert.Contains("サンプル商品", Ui.Sheet(Path.Combine(strAppDataPath, "tempprev.html")))
    End Sub

    <Fact>
    Public Sub TaxInclusivePricesShownWithoutTaxSplitOffTheTax()
        Dim main = Ui.Start()
        Dim html As String = Path.Combine(strAppDataPath, "temp.html")
        Dim plus, inclusive As String
        Ui.Run(Sub()
                   Fill(main)
                   bytIndicate = 1 : curTax = 0.1D ' list prices include 10% tax
                   Dim t As frmTanafuda = HpcMakerEx.My.MyProject.Forms.frmTanafuda
                   ' Shown modelessly, so the only boxes to answer are the two creation boxes.
                   t.Show()
                   t.ComboBox税込.SelectedIndex = 0
                   t.RadioButton1.Checked = True
                   t.cmd作成.PerformClick()
                   plus = Ui.Sheet(html)
                   t.TabControl1.SelectedIndex = 6
                   ' Tab 6 and RadioButton4 switch the second sheet to the tax-inclusive display.
                   t.RadioButton4.Checked = True
                   t.cmd作成.PerformClick()
                   inclusive = Ui.Sheet(html)
                   t.Close()
               End Sub, Ui.Reply(DialogResult.OK), Ui.Reply(DialogResult.OK))
        ' Reset to 0 for the tests that follow.
        bytIndicate = 0
        ' 1,000 with tax is 910 before it, so the tax is 90; the sample 2,350 is 2,137 and 213.
        Assert.Contains(">910<", plus)
        Assert.Contains("＋消費税 10% 90円", plus)
        Assert.Contains("＋消費税 10% 213円", Ui.Sheet(Path.Combine(strAppDataPath, "tempprev.html")))
        Assert.Contains("税込価格  1,000円", inclusive)
    End Sub

    <Fact>
    Public Sub OneLabelAPageForManyRows()
        Dim main = Ui.Start()
        Ui.Run(Sub()
                   Fill(main)
                   ' 227 more rows make 230 in all, none ticked.
                   For i As Integer = 4 To 230
                       main.ListView1.Items.Add(New ListViewItem({CStr(i), "HB", "商品", "100", "", "4901234567894"}))
                   Next
                   Dim t As frmTanafuda = HpcMakerEx.My.MyProject.Forms.frmTanafuda
                   t.Show()
                   Dim grid() As String = {t.cmbCountW.Text, t.cmbCountH.Text}
                   ' A 1 × 1 grid puts one label on each page.
                   t.cmbCountW.Text = "1" : t.cmbCountH.Text = "1"
                   t.cmd作成.PerformClick()
                   t.cmbCountW.Text = grid(0) : t.cmbCountH.Text = grid(1) ' the grid the next form starts from
                   t.Close()
               End Sub, Ui.Reply(DialogResult.OK))
        Assert.Contains("棚札を作成しました.", Ui.Seen(0))
        ' One top cell per row: 230.
        Assert.Equal(230, CountOf(Ui.Sheet(Path.Combine(strAppDataPath, "temp.html")), "<td class=""top"">"))
    End Sub

    <Fact>
    Public Sub StartPositionNeedsCardSizeAndLeavesBlankCells()
        Dim main = Ui.Start()
        Dim html As String = Path.Combine(strAppDataPath, "temp.html")
        ' Deleted first so the sheet read below can only come from this test.
        File.Delete(html)
        Ui.Run(Sub()
                   Fill(main)
                   Dim t As frmTanafuda = HpcMakerEx.My.MyProject.Forms.frmTanafuda
                   t.Show()
                   Assert.Equal(12, t.cmbStartPos.Items.Count) ' one start position a cell of the 3 x 4 grid
                   ' No sheet exists yet, so this raises the box answered by the first OK.
                   t.cmdExplorer.PerformClick()
                   t.cmbCountW.Text = "3"
                   t.cmbStartPos.Text = "3"
                   ' Start position 3 with card height off is refused (second OK).
                   t.CheckCardHeight.Checked = False
                   t.cmd作成.PerformClick()
                   t.CheckCardHeight.Checked = True
                   t.CheckCardWidth.Checked = True
                   ' With both sizes on, the sheet is made (third OK).
                   t.cmd作成.PerformClick()
                   t.Close()
               End Sub, Ui.Reply(DialogResult.OK), Ui.Reply(DialogResult.OK), Ui.Reply(DialogResult.OK))
        Assert.Contains("表示するデータがまだありません.", Ui.Seen(0))
        Assert.Contains("出力の開始位置を 1 以外に指定するときは", Ui.Seen(1))
        Dim sheet As String = Ui.Sheet(html)
        ' All rows when none is checked, after two blank cells; the rest of the last row is blank.
        Assert.Equal(3, CountOf(sheet, "<div class=""dumm"">"))
        Assert.True(sheet.IndexOf("<div class=""dumm"">") < sheet.IndexOf("商品0"))
        Assert.Contains("商品2", sheet)
    End Sub

    <Fact>
    Public Sub FontColourLogoAndDesignSaveThenOpen()
        Dim main = Ui.Start()
        Dim html As String = Path.Combine(strAppDataPath, "temp.html")
        ' A fresh folder holds the logo and the design file.
        Dim dir As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim logo As String = Path.Combine(dir, "logo.bmp"), design As String = Path.Combine(dir, "a.dsn")
        ' A 40 × 20 logo, which the sheet must show at that size.
        Using b As New Drawing.Bitmap(40, 20) : b.Save(logo, Drawing.Imaging.ImageFormat.Bmp) : End Using
        Dim t As frmTanafuda = Nothing
        Ui.Run(Sub()
                   Fill(main, 1)
                   t = HpcMakerEx.My.MyProject.Forms.frmTanafuda
                   t.Show()
                   t.TabControl1.SelectedIndex = 2
                   ' Answers in order: dlgFont sets 40pt, swatch 3 sets the line colour,
                   ' ChooseFile gives the logo, then OK closes the creation box.
                   t.cmdFont_Kingaku.PerformClick()
                   t.TabControl1.SelectedIndex = 0
                   t.cmdColorLine.PerformClick()
                   t.TabControl1.SelectedIndex = 5
                   t.CheckLogo.Checked = True
                   t.cmdLogoName.PerformClick()
                   t.cmd作成.PerformClick()
                   ' Setting the private strDesignName lets Save write to the design path without
                   ' a file dialog.
                   GetType(frmTanafuda).GetField("strDesignName", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(t, design)
                   ' Changed after the sheet was made, so only the design file holds these values.
                   t.txtSale.Text = "保存"
                   t.cmbCountW.Text = "4"
                   t.mnuDsgnSave.PerformClick()
                   t.Close()
               End Sub,
               Sub(f)
                   DirectCast(f, dlgFont).NUDFontSize.Value = 40
                   DirectCast(f, dlgFont).OKButton.PerformClick()
               End Sub,
               Ui.PickSwatch(3), Ui.ChooseFile(logo), Ui.Reply(DialogResult.OK)) ' swatch 3 is pure blue
        ' A new form starts from the settings the last one left; its changes are undone by opening the design.
        Ui.Run(Sub()
                   t = HpcMakerEx.My.MyProject.Forms.frmTanafuda
                   t.Show()
                   ' Every change here differs from the saved design, and Open must undo all of
                   ' them.
                   t.txtSale.Text = "変更"
                   t.TabControl1.SelectedIndex = 5
                   t.cmdLogoClear.PerformClick()
                   t.cmbCountW.Text = "1"
                   t.NUDPaddingLeft.Value = 9
                   t.PicColorLine.BackColor = Drawing.Color.Red
                   ' Answered by ChooseFile(design).
                   t.mnuDsgnOpen.PerformClick()
               End Sub, Ui.ChooseFile(design))
        ' This is the sheet made in the first run, carrying its 40pt font, blue line and logo.
        Dim sheet As String = Ui.Sheet(html)
        Assert.Matches("td\.area31 \{font:[^;]*40pt", sheet)
        Assert.Contains("#0000FF", sheet)
        Assert.Contains("<IMG SRC=""file://" & logo & """ width=""40"" height=""20"">", sheet)
        Assert.Equal("保存", t.txtSale.Text)
        Assert.EndsWith("logo.bmp", t.lblLogoName.Text)
        Assert.NotNull(t.ImageLogo.Image)
        Assert.Equal("4", t.cmbCountW.Text)
        ' 2 is the padding saved with the design, which overrides the 9 set before Open.
        Assert.Equal(2D, t.NUDPaddingLeft.Value)
        Assert.Equal("40pt", t.lblFontSize_Kingaku.Text)
        Assert.Equal(Drawing.Color.Blue.ToArgb(), t.PicColorLine.BackColor.ToArgb())
        ' After Open there is nothing to save until a setting changes.
        Assert.False(t.mnuDsgnSave.Enabled)
        Assert.Contains("a.dsn", t.Text)
        ' Toggling the checkbox on the UI thread marks the design as changed.
        Ui.Run(Sub() t.CheckCardWidth.Checked = Not t.CheckCardWidth.Checked)
        Assert.True(t.mnuDsgnSave.Enabled)
        ' The changed design prompts on close, and No closes it without saving.
        Ui.Run(AddressOf t.Close, Ui.Reply(DialogResult.No))
    End Sub


    Private Shared Function CountOf(ByVal s As String, ByVal part As String) As Integer
        Return (s.Length - s.Replace(part, "").Length) \ part.Length
    End Function
End Class
