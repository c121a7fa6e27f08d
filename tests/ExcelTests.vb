' File > Excelファイルのインポート from the menu, with workbooks made here.
Imports System.Linq
Imports ClosedXML.Excel

Public Class ExcelTests

    <Fact>
    Public Sub ImportFillsListAndNextOpenSavesItAsCsv()
        Dim main = Ui.Start()
        ' The second barcode loses its trailing B on import, and the 8-digit third one is kept as
        ' it is.
        Dim book As String = MakeBook({"A001", "りんご", 1500, "青森産", "4901234567894"}, {"A002", "みかん", 120, "", "4901234567801B"}, {"A003", "ぶどう", 2980, "山梨産", "49123456"})
        Dim csv As String = Path.ChangeExtension(book, ".csv")
        Dim imported() As String = Nothing
        HpcMakerEx.blnChanged = False
        Ui.Run(Sub()
                   main.mnuReadExcel.PerformClick()
                   imported = Rows(main)
                   ' Columns joined by |: number, code, name, price with thousands separator,
                   ' remarks (empty for みかん) and barcode.
                   Assert.Equal({"1|A001|りんご|1,500|青森産|4901234567894", "2|A002|みかん|120||4901234567801", "3|A003|ぶどう|2,980|山梨産|49123456"}, imported)
                   Assert.Equal("はいぱー値札作成 [" & Path.GetFileName(book) & "]", main.Text)
                   Assert.Equal(book, main._StatusBar1_Panel2.Text)
               End Sub, Ui.Reply(DialogResult.OK), Ui.ChooseFile(book))
        ' The next open first offers to keep the import as CSV; Yes writes it, then the open goes on.
        Ui.Run(Sub()
                   ' Yes answers the CSV offer; the first file choice names the CSV to write and
                   ' the second the file to open, so the list comes back unchanged.
                   main.mnuOpen.PerformClick()
                   Assert.Equal(imported, Rows(main))
               End Sub, Ui.Reply(DialogResult.Yes), Ui.ChooseFile(csv), Ui.ChooseFile(csv))
        Assert.Equal("CSVファイル保存の確認: ExcelファイルをCSV形式で保存しますか?", Ui.Seen(0))
    End Sub

    <Fact>
    Public Sub RowWithoutPriceIsImportedAndAnUnreadableBookShowsError()
        Dim main = Ui.Start()
        ' A Nothing price leaves its cell empty, and the row still imports with an empty price
        ' column.
        Dim book As String = MakeBook({"A001", "りんご", 1500, "", "4901234567894"}, {"A002", "みかん", Nothing, "箱", "4901234567801"})
        HpcMakerEx.blnChanged = False
        Ui.Run(Sub() main.mnuReadExcel.PerformClick(), Ui.Reply(DialogResult.OK), Ui.ChooseFile(book))
        Assert.Equal({"1|A001|りんご|1,500||4901234567894", "2|A002|みかん||箱|4901234567801"}, Rows(main))
        ' A file that is no workbook: the error box, an empty list, and the window is usable again.
        Dim bad As String = Path.ChangeExtension(book, ".xls")
        File.WriteAllText(bad, "not a workbook")
        Ui.Run(Sub()
                   main.mnuReadExcel.PerformClick()
                   Assert.Empty(main.ListView1.Items)
                   Assert.True(main.Enabled)
                   Assert.Equal("はいぱー値札作成 EX [新規]", main.Text)
               End Sub, Ui.Reply(DialogResult.No), Ui.Reply(DialogResult.OK), Ui.ChooseFile(bad), Ui.Reply(DialogResult.OK))
        Assert.Contains("Excelファイルインポート時にエラーが発生しました", Ui.Seen(3))
    End Sub

    Private Shared Function MakeBook(ParamArray ByVal rows()() As Object) As String
        ' A GUID in N format (32 hex digits) keeps each workbook name unique in the temp folder.
        Dim file As String = Path.Combine(Path.GetTempPath(), "hpc-" & Guid.NewGuid().ToString("N") & ".xlsx")
        Using wb As New XLWorkbook()
            ' InsertData writes one sheet row per inner array, starting at A1.
            wb.AddWorksheet("Sheet1").Cell(1, 1).InsertData(rows)
            wb.SaveAs(file)
        End Using
        Return file
    End Function


    Private Shared Function Rows(ByVal main As frmMain) As String()
        ' Each list row as its sub-item texts joined by |.
        Return main.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToArray()
    End Function
End Class
