' The main window (frmMain) as a user works it: start and trial, the product fields, the list, files, settings, help.
Imports System.Drawing
Imports System.Reflection

Public Class MainTests

    ''' <summary>
    ''' Sub-items joined by commas; a grouped price such as 1,000 adds its own comma, so expected
    ''' rows read 1,A-1,りんご,1,000,….
    ''' </summary>
    Private Shared Function Row(ByVal main As frmMain, ByVal i As Integer) As String
        Return String.Join(",", main.ListView1.Items(i).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))
    End Function

    ''' <summary>Opens a CSV of the program's own format through ファイル > 開く.</summary>
    Private Shared Function OpenCsv(ByVal main As frmMain, ByVal ParamArray lines() As String) As String
        ' A fresh temp name for each call, returned so a test can save back to or reopen the same
        ' file.
        Dim csv As String = Path.Combine(Path.GetTempPath(), "hpc-" & Guid.NewGuid().ToString("N") & ".csv")
        File.WriteAllLines(csv, lines)
        Ui.Run(Sub()
                   ' blnChanged is cleared first so opening brings no save question and the only
                   ' reply needed is the file choice.
                   blnChanged = False
                   main.mnuOpen.PerformClick()
               End Sub, Ui.ChooseFile(csv))
        Return csv
    End Function

    ''' <summary>
    ''' Code, name, price, remarks and barcode; each barcode ends in B, which the list drops on
    ''' display and a save writes back.
    ''' </summary>
    Private Shared ReadOnly Sample() As String = {"""A-1"",""りんご"",1000,""赤"",""4901234567894B""", """B-2"",""みかん"",200,"""",""490123456789B""", """C-3"",""ペン"",300,""黒"",""49123456B"""}

    <Fact>
    Public Sub StartShowsTheTrialNoticeAndCountsTheTrialDown()
        Dim main = Ui.Start()
        ' Registry value S holds the trial start date written at the first start.
        Const key As String = "Software\BelleTo\HpcMaker"
        Assert.Contains("はいぱー値札作成 EX 試用版", Ui.StartSeen)
        Assert.Equal(Date2String(Today), GetReg(HKEY_CURRENT_USER, key, "S"))
        Assert.True(File.Exists(Path.Combine(strAppDataPath, "hpcmaker-ex.ini")))
        Ui.Run(Sub()
                   ' GetTrialDate is raised directly so the trial check reruns without a restart.
                   Ui.Raise(main, "GetTrialDate")
                   Assert.Contains("試用期間はあと7日です", main.Text)
                   ' Three days back leaves 4 of 7, so the days left are 7 minus the days since S.
                   SetReg(HKEY_CURRENT_USER, key, "S", Date2String(Today.AddDays(-3)))
                   Ui.Raise(main, "GetTrialDate")
                   Assert.Contains("試用期間はあと4日です", main.Text)
                   ' Eight days back is past the seven, so the expired dialog appears.
                   SetReg(HKEY_CURRENT_USER, key, "S", Date2String(Today.AddDays(-8)))
                   ' Closing dlgReReg unregistered ends the program; hiding it only ends its modal loop.
                   Ui.Raise(main, "GetTrialDate")
               End Sub, Sub(f) f.Hide())
        Assert.Equal("はいぱー値札作成 EX 試用期間終了", Ui.Seen(0))
        ' S is set back to today so later tests start inside the trial.
        SetReg(HKEY_CURRENT_USER, key, "S", Date2String(Today))
        ' A modal dialog that is only hidden leaves its owner disabled under Mono.
        Ui.Run(Sub() main.Enabled = True)
    End Sub

    <Fact>
    Public Sub FirstStartLeavesTheEditPanelUncovered()
        Dim main = Ui.Start()
        Ui.Run(Sub()
                   For Each c As Control In {main.GroupBox1, main.cmdTanafuda, main.cmdCyofu, main.cmdDaicyo, main.cmdQuit}
                       ' Each listed control must lie outside the text-box frame; the message
                       ' names the one that overlaps.
                       Assert.False(c.Bounds.IntersectsWith(main.frameテキストボックス.Bounds), c.Name & " " & c.Bounds.ToString())
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub RegistrationRefusesTheKeyAndLeavesTheRegistry()
        Dim main = Ui.Start()
        Ui.Run(Sub() main.mnuReg.PerformClick(),
               Ui.Drive(Sub(f)
                            Dim d = DirectCast(f, dlgReg)
                            ' CheckRegKey in Registration.vb refuses every key, so any name and
                            ' key lead to the error box.
                            d.txtName.Text = "山田" : d.txtKey.Text = "1234-5678"
                            d.OK_Button.PerformClick()
                            d.Close()
                        End Sub),
               Ui.Reply(DialogResult.OK))
        Assert.Equal("登 録: 登録キーが正しくありません.", Ui.Seen(1))
        Assert.False(blnRegisted)
        Assert.Equal("0", GetReg(HKEY_CURRENT_USER, "Software\BelleTo\HpcMaker", "R"))
        Assert.Equal("0", GetReg(HKEY_CURRENT_USER, "Software\BelleTo\HpcMaker", "F"))
    End Sub

    <Fact>
    Public Sub CalcWorksFromEitherPrice()
        Dim main = Ui.Start()
        Ui.Run(Sub()
                   ' 10% tax; bytKirisute 2 sets how the tax fraction is rounded, and 1005 × 0.1 =
                   ' 100.5 must become 101.
                   curTax = 0.1D : bytKirisute = 2
                   ' Setting Text raises no KeyPress, so the key press a user would type is raised
                   ' on the field; the one on txt価格 below must empty txt本体価格.
                   Ui.Raise(main.txt本体価格, "OnKeyPress", New KeyPressEventArgs("5"c))
                   main.txt本体価格.Text = "1005"
                   main.cmdCalc.PerformClick()
                   ' From the base price: 1005 + 101 = 1106.
                   Assert.Equal("1106 101", main.txt価格.Text & " " & main.lbl消費税.Text)
                   Ui.Raise(main.txt価格, "OnKeyPress", New KeyPressEventArgs("0"c))
                   Assert.Equal("", main.txt本体価格.Text)
                   main.txt価格.Text = "1100"
                   main.cmdCalc.PerformClick()
                   ' From the price with tax: 1100 / 1.1 = 1000, with tax 100.
                   Assert.Equal("1000 100", main.txt本体価格.Text & " " & main.lbl消費税.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub RegisterUpdateMoveAndDeleteRows()
        Dim main = Ui.Start()
        OpenCsv(main, Sample)
        Ui.Run(Sub()
                   ' bytIndicate 0 makes the list's price column the base price, so 1500 is
                   ' entered without tax.
                   bytIndicate = 0
                   main.cmd新規.PerformClick()
                   ' A 12-digit barcode; the stored row gains check digit 4: odd places
                   ' 4+0+2+4+6+8 = 24, even places 9+1+3+5+7+9 = 34, 24 + 3 × 34 = 126, and 10 − 6
                   ' = 4.
                   main.txt品番.Text = "D-4" : main.txt商品名.Text = "のり" : main.txt本体価格.Text = "1500" : main.txt備考.Text = "" : main.txtBarCode.Text = "490123456789"
                   main.cmdPutGrid.PerformClick()
                   ' The new row is appended as number 4, with the price grouped.
                   Assert.Equal("4,D-4,のり,1,500,,4901234567894", Row(main, 3))
                   Assert.True(blnChanged)
                   ' Selecting a row loads it into the edit fields; the update then rewrites that
                   ' row in place and keeps its number 2.
                   main.ListView1.Items(1).Selected = True
                   Assert.Equal("みかん", main.txt商品名.Text)
                   main.txt商品名.Text = "いよかん"
                   main.cmdPutGrid.PerformClick()
                   Assert.Equal("2,B-2,いよかん,200,,4901234567894", Row(main, 1))
                   ' Up swaps the row with the one above and renumbers it 1; down puts it back as
                   ' 2.
                   main.cmdUp.PerformClick()
                   Assert.Equal("1,B-2,いよかん,200,,4901234567894", Row(main, 0))
                   main.cmdDown.PerformClick()
                   Assert.Equal("2,B-2,いよかん,200,,4901234567894", Row(main, 1))
                   ' With the selection cleared (the buttons stay enabled), up and down move nothing.
                   main.ListView1.SelectedItems.Clear()
                   main.cmdUp.PerformClick()
                   main.cmdDown.PerformClick()
                   Assert.Equal("2,B-2,いよかん,200,,4901234567894", Row(main, 1))
                   main.ListView1.Items(1).Selected = True
               End Sub)
        ' Cancel on the delete question keeps all four rows; OK removes the selected B-2, and C-3
        ' moves up, renumbered 2.
        Ui.Run(Sub() main.cmdDelete.PerformClick(), Ui.Reply(DialogResult.Cancel))
        Assert.Equal(4, main.ListView1.Items.Count)
        Ui.Run(Sub() main.cmdDelete.PerformClick(), Ui.Reply(DialogResult.OK))
        Assert.Equal("2,C-3,ペン,300,黒,49123456", Row(main, 1))
        ' With no row checked, the output count is all three rows (compare
        ' TaxBasisSortAndCheckedCount).
        Assert.Equal("出力件数: 3", main.StatusBar1.Items(0).Text)
    End Sub

    <Fact>
    Public Sub OpenSaveKeepsEveryColumnAndTheTaxRateOfTheFile()
        Dim main = Ui.Start()
        Dim csv = OpenCsv(main, Sample)
        Ui.Run(Sub()
                   ' The trailing B is gone from the barcode, and 1000 shows as 1,000.
                   Assert.Equal("1,A-1,りんご,1,000,赤,4901234567894", Row(main, 0))
                   Assert.Equal("3,C-3,ペン,300,黒,49123456", Row(main, 2))
                   main.ComboBoxTax.SelectedIndex = 0
                   ' SelectionChangeCommitted is raised only by a user's choice, not by setting
                   ' SelectedIndex, so it is raised here by hand.
                   Ui.Raise(main.ComboBoxTax, "OnSelectionChangeCommitted", EventArgs.Empty)
                   Assert.Equal("消費税率 8%", main.ToolStripStatusTax.Text)
                   main.mnuSave.PerformClick()
               End Sub)
        ' The saved lines match the opened file, except that the price may be written with its
        ' separator, which the Replace undoes.
        Assert.Equal(Sample, File.ReadAllLines(csv).Select(Function(l) l.Replace("1,000", "1000")).ToArray())
        Ui.Run(Sub() curTax = 0.1D)
        ' A file opened after the reset leaves curTax at 0.1; reopening the saved file brings its
        ' 8% back, both in curTax and in the combo box.
        OpenCsv(main, """X"",""Y"",5,"""",""""")
        Assert.Equal(0.1D, curTax)
        Ui.Run(Sub() main.mnuOpen.PerformClick(), Ui.Reply(DialogResult.No), Ui.ChooseFile(csv))
        Assert.Equal(0.08D, curTax)
        Assert.Equal("8%", main.ComboBoxTax.Text)
    End Sub

    <Fact>
    Public Sub AFailedSaveKeepsTheChangesAndTheFileName()
        Dim main = Ui.Start()
        Dim csv = OpenCsv(main, Sample)
        ' A folder stands where the file was, and Save As goes to a folder that is missing: each save
        ' shows its error box, and the list stays unsaved under its name.
        File.Delete(csv) : Directory.CreateDirectory(csv)
        Ui.Run(Sub()
                   blnChanged = True
                   main.mnuSave.PerformClick()
               End Sub, Ui.Reply(DialogResult.OK))
        Assert.True(blnChanged)
        Ui.Run(Sub() main.mnuSaveAs.PerformClick(), Ui.ChooseFile(Path.Combine(csv & "-gone", "y.csv")), Ui.Reply(DialogResult.OK))
        ' Past the first entry, only the error box is seen; its title is the text before the
        ' colon.
        Assert.Equal({"エラー情報"}, Ui.Seen.Skip(1).Select(Function(t) t.Split(":"c)(0)))
        Assert.True(blnChanged)
        ' The title keeps the original file, not the y.csv that failed.
        Assert.Equal("はいぱー値札作成 EX [" & Path.GetFileName(csv) & "]", main.Text)
        Directory.Delete(csv)
        ' With the folder gone, a plain Save writes to the original path and clears blnChanged.
        Ui.Run(Sub() main.mnuSave.PerformClick())
        Assert.Equal(Sample, File.ReadAllLines(csv).Select(Function(l) l.Replace("1,000", "1000")).ToArray())
        Assert.False(blnChanged)
    End Sub

    <Fact>
    Public Sub ListFontAndPaletteColourReachTheirTargets()
        Dim main = Ui.Start()
        OpenCsv(main, Sample)
        Ui.Run(Sub() main.mnuGridFont.PerformClick(), Ui.Drive(Sub(f)
                                                                    ' The font size set in dlgView reaches both
                                                                    ' intGridFontSize and the list's font.
                                                                    DirectCast(f, dlgView).NUDFontSize.Value = 14
                                                                    DirectCast(f, dlgView).OK_Button.PerformClick()
                                                                End Sub))
        Assert.Equal(14, intGridFontSize)
        Assert.Equal(14.0F, main.ListView1.Font.Size)
        Dim chosen, kept As Color
        Ui.Run(Sub() main.cmdDaicyo.PerformClick(),
               Ui.Drive(Sub(f)
                            Dim d = DirectCast(f, frmDaicyo)
                            ' The first pick takes swatch 6 from the colour dialog; the second is
                            ' cancelled, and the cancel must keep that colour rather than reset
                            ' it.
                            d.cmdLineColor.PerformClick()
                            chosen = d.picLineColor.BackColor
                            d.cmdLineColor.PerformClick()
                            kept = d.picLineColor.BackColor
                            d.cmdQuit.PerformClick()
                        End Sub),
               Ui.PickSwatch(6),
               Ui.Reply(DialogResult.Cancel))
        Assert.Equal(Color.FromArgb(0, 85, 170).ToArgb(), chosen.ToArgb())
        Assert.Equal(chosen, kept)
        ' The setting is stored as #RRGGBB: 0, 85 and 170 are hex 00, 55 and AA.
        Assert.Equal("#0055AA", strDCLineColor)
    End Sub

    <Fact>
    Public Sub BarcodePreviewCheckDigitsAndTheirErrorPath()
        Dim main = Ui.Start()
        ' Barcodes of 12 digits (check digit 4), 7 digits (check digit 6), and 13 digits whose
        ' last digit 0 differs from the 4 its first twelve give.
        OpenCsv(main, """A"",""a"",1,"""",""490123456789B""", """B"",""b"",2,"""",""4912345B""", """C"",""c"",3,"""",""4901234567890B""")
        Ui.Run(Sub()
                   main.ListView1.Items(0).Selected = True
                   Assert.Equal("4", main.lblCD.Text)
                   Assert.NotNull(main._Image1_14.Image)
                   ' The bars reach the screen (Mono draws no 24-bit picture there).
                   Using shot As Bitmap = Ui.Shot(main.picBarCode)
                       ' Some pixel on row 30 must be dark (brightness under 0.3), so the bars
                       ' were drawn.
                       Assert.Contains(Enumerable.Range(0, shot.Width), Function(x) shot.GetPixel(x, 30).GetBrightness() < 0.3)
                   End Using
                   main.ListView1.Items(1).Selected = True
                   ' For 4912345 the weights 3,1,3,1,3,1,3 give 12+9+3+2+9+4+15 = 54, so the check
                   ' digit is 6, and _OptionType_1 is checked for this short code.
                   Assert.Equal("6", main.lblCD.Text)
                   Assert.True(main._OptionType_1.Checked)
                   Assert.NotNull(main._Image1_10.Image)
               End Sub)
        ' Mono may raise SelectedIndexChanged twice for one click, and each shows the box.
        Ui.RunTolerant(Sub() main.ListView1.Items(2).Selected = True, Ui.Reply(DialogResult.OK), Ui.Reply(DialogResult.OK))
        Assert.StartsWith("チェックデジット: バーコード・チェックデジット(最右桁)が違います.", Ui.Seen(0))
        ' The selected row keeps its wrong digit, so the refresh at the end warns again.
        Ui.RunTolerant(Sub() main.mnuMakeCD.PerformClick(), Ui.Reply(DialogResult.OK), Ui.Reply(DialogResult.OK), Ui.Reply(DialogResult.OK), Ui.Reply(DialogResult.OK))
        Assert.Equal("チェックディジット一括挿入: 2 件のチェックディジットを付加しました.", Ui.Seen(1))
        Assert.Equal("1,A,a,1,,4901234567894", Row(main, 0))
        Assert.Equal("2,B,b,2,,49123456", Row(main, 1))
        Assert.Equal("3,C,c,3,,4901234567890", Row(main, 2))
    End Sub

    <Fact>
    Public Sub FindNextAndPreviousThroughTheSearchDialog()
        Dim main = Ui.Start()
        OpenCsv(main, Sample)
        Ui.Run(Sub()
                   main.mnuFind.PerformClick()
                   Dim d = HpcMakerEx.My.MyProject.Forms.dlgSearch
                   ' A forward search from the start finds ペン at index 2; the backward search for
                   ' A-1 lands on index 0.
                   d.txtFind.Text = "ペン"
                   d.btnFind.PerformClick()
                   Assert.Equal(2, main.ListView1.SelectedItems(0).Index)
                   d.txtFind.Text = "A-1"
                   d.btnFindRev.PerformClick()
                   Assert.Equal(0, main.ListView1.SelectedItems(0).Index)
                   d.Close()
                   ' Closing the search dialog must leave mnuFind enabled again.
                   Assert.True(main.mnuFind.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub TaxBasisSortAndCheckedCount()
        Dim main = Ui.Start()
        OpenCsv(main, Sample)
        Ui.Run(Sub() main.mnuTax.PerformClick(), Ui.Drive(Sub(f)
                                                              ' _Option基準_1 switches the basis to the price with
                                                              ' tax: column 3 becomes 税込価格 and bytIndicate becomes
                                                              ' 1.
                                                              DirectCast(f, dlgTax)._Option基準_1.Checked = True
                                                              DirectCast(f, dlgTax).OKButton.PerformClick()
                                                          End Sub))
        Assert.Equal("税込価格", main.ListView1.Columns(3).Text)
        Assert.Equal(1, bytIndicate)
        Ui.Run(Sub() main.mnuTax.PerformClick(), Ui.Drive(Sub(f)
                                                              DirectCast(f, dlgTax)._Option基準_0.Checked = True
                                                              DirectCast(f, dlgTax).OKButton.PerformClick()
                                                          End Sub))
        Assert.Equal("本体価格", main.ListView1.Columns(3).Text)
        Ui.Run(Sub()
                   ' A click on column 2 sorts by name; the expected order is kana order, ペ before
                   ' み before り, not code-point order, which would put the katakana last.
                   Ui.Raise(main.ListView1, "OnColumnClick", New ColumnClickEventArgs(2))
                   Assert.Equal("ペン,みかん,りんご", String.Join(",", main.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(2).Text)))
                   ' Checking all and then unchecking one gives 2; unchecking all counts every row
                   ' again, giving 3.
                   main.すべてにチェックToolStripMenuItem.PerformClick()
                   main.ListView1.Items(0).Checked = False
                   Assert.Equal("出力件数: 2", main.StatusBar1.Items(0).Text)
                   main.すべてのチェックを解除ToolStripMenuItem.PerformClick()
                   Assert.Equal("出力件数: 3", main.StatusBar1.Items(0).Text)
               End Sub)
        ' A file opened after a sort keeps its own order.
        OpenCsv(main, Sample)
        Assert.Equal("1,A-1,りんご,1,000,赤,4901234567894", Row(main, 0))
    End Sub

    <Fact>
    Public Sub QuitAsksToSaveAndKeepsTheBrowserChoice()
        Dim main = Ui.Start()
        Dim csv = OpenCsv(main, Sample)
        ' An empty file named like a browser is enough for the file dialog to pick.
        Dim browser As String = Path.Combine(Path.GetDirectoryName(csv), "firefox.exe")
        File.WriteAllText(browser, "")
        Ui.Run(Sub() main.mnuBrowser.PerformClick(),
               Ui.Drive(Sub(f)
                            Dim d = DirectCast(f, dlgBrowser)
                            ' cmdBR's file dialog takes the path; RadioButton2 chooses that
                            ' browser, stored as BR Used = 1 together with BR Path.
                            d.cmdBR.PerformClick()
                            d.RadioButton2.Checked = True
                            d.OKButton.PerformClick()
                        End Sub),
               Ui.ChooseFile(browser))
        ' The same args object is passed in so that Cancel can be read back after the handler.
        Dim closing As New FormClosingEventArgs(CloseReason.UserClosing, False)
        Ui.Run(Sub()
                   main.ListView1.Items(0).SubItems(2).Text = "なし"
                   blnChanged = True
                   Ui.Raise(main, "OnFormClosing", closing)
               End Sub, Ui.Reply(DialogResult.Cancel))
        Assert.True(closing.Cancel)
        closing = New FormClosingEventArgs(CloseReason.UserClosing, False)
        ' Yes saves before closing, so the edited name なし is in the file and the close goes on.
        Ui.Run(Sub() Ui.Raise(main, "OnFormClosing", closing), Ui.Reply(DialogResult.Yes), Ui.Reply(DialogResult.OK))
        Assert.False(closing.Cancel)
        Assert.Contains("""なし""", File.ReadAllText(csv))
        Assert.Equal("1", GetIniFile(MyIniPath, "BR", "Used"))
        Assert.Equal(browser, GetIniFile(MyIniPath, "BR", "Path"))
        ' A browser choice saved without a path goes back to the default at the next start.
        SetIniFile(MyIniPath, "BR", "Path", "")
        ' GetInitial is raised to reread the ini without a restart.
        Ui.Run(Sub() Ui.Raise(main, "GetInitial"))
        Assert.Equal(0, CInt(bytUsedBrowser))
        ' Globals reset so later tests in the same process use the default browser.
        bytUsedBrowser = 0 : strBrowserPath = ""
    End Sub

    <Fact>
    Public Sub NewAsksToSaveThenEmptiesTheList()
        Dim main = Ui.Start()
        OpenCsv(main, Sample)
        Ui.Run(Sub()
                   blnChanged = True
                   main.mnuNew.PerformClick()
               End Sub, Ui.Reply(DialogResult.Cancel))
        ' Cancel aborts New, so the three rows remain; No below discards them.
        Assert.Equal(3, main.ListView1.Items.Count)
        Ui.Run(Sub() main.mnuNew.PerformClick(), Ui.Reply(DialogResult.No))
        Assert.Equal(0, main.ListView1.Items.Count)
        Assert.Equal("はいぱー値札作成 EX [新規]", main.Text)
    End Sub

    <Fact>
    Public Sub HelpMenuReachesTheDesktopOpenerAndTheVersion()
        Dim main = Ui.Start()
        Dim out As New StringWriter
        ' Console output is captured because the ShellExecute in Win32Api.vb logs each call there.
        Dim saved = Console.Out
        Console.SetOut(out)
        Try
            ' The application folder here is the test runner's, which holds no readme.txt: the box says so.
            Ui.Run(Sub()
                       main.mnuReadMe.PerformClick()
                       main.mnuWebsite.PerformClick()
                   End Sub, Ui.Reply(DialogResult.OK))
        Finally
            ' Restored in Finally so that a failing run still leaves later tests writing to the
            ' real console.
            Console.SetOut(saved)
        End Try
        ' The logged path keeps its backslash: ShellExecute converts separators only for the
        ' existence check, and the missing readme returns 2.
        Assert.Contains("ShellExecute: open " & HpcMakerEx.My.MyProject.Application.Info.DirectoryPath & "\readme.txt", out.ToString())
        ' An address containing :// skips the file check and goes to xdg-open.
        Assert.Contains("ShellExecute: Open http://www.pricetag-tools.example/", out.ToString())
        Ui.Run(Sub() main.mnuVersion.PerformClick(), Ui.Reply(DialogResult.OK))
        Assert.Equal("バージョン情報", Ui.Seen(0))
    End Sub

    <Fact>
    Public Sub TheThreeOutputButtonsOpenTheirForms()
        Dim main = Ui.Start()
        OpenCsv(main, Sample)
        Dim opened As New List(Of String)
        ' Records each form's type and then closes it, so opened shows the order in which the
        ' buttons opened them.
        Dim close As Action(Of Form) = Sub(f)
                                           opened.Add(f.GetType().Name)
                                           f.Close()
                                       End Sub
        Ui.Run(Sub()
                   main.ListView1.Items(0).Checked = True ' price tags are made for checked rows
                   main.cmdTanafuda.PerformClick()
                   main.cmdCyofu.PerformClick()
                   main.cmdDaicyo.PerformClick()
               End Sub, Ui.Drive(close), Ui.Drive(close), Ui.Drive(close))
        Assert.Equal({"frmTanafuda", "frmNefuda", "frmDaicyo"}, opened)
    End Sub
End Class
