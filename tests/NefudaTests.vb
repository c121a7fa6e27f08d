' 貼付用値札 (frmNefuda) as the main window opens it, and the print browser it shows.
Imports System.Drawing

Public Class NefudaTests

    ''' <summary>
    ''' Backslashes in strAppDataPath become forward slashes before the name is joined on, and the
    ''' file is decoded under the charset it declares.
    ''' </summary>
    Private Shared Function Sheet(ByVal name As String) As String
        Return Ui.Sheet(Path.Combine(strAppDataPath.Replace("\", "/"), name))
    End Function

    ' Checked rows in the main list (No., 品番, 品名, price, 備考, barcode), then 貼付用値札 from the
    ' menu; work runs once the form is up (from default design A), then the form is closed; answers
    ' take the boxes it opens.
    Private Shared Sub Open(ByVal rows As Integer, ByVal work As Action(Of frmNefuda), ParamArray ByVal answers() As Action(Of Form))
        ' Start answers the start-up notice and hands back the main window, whose list is filled
        ' below.
        Dim main = Ui.Start()
        ' The driving answer stores the exception here, and it is rethrown after Run, so a failure
        ' inside BeginInvoke fails the test instead of escaping on the UI thread.
        Dim failure As Exception = Nothing
        ' The form's own modal loop runs the work, so the boxes it opens get answered in turn.
        Dim drive As Action(Of Form) = Sub(f) f.BeginInvoke(New MethodInvoker(
            Sub()
                Try
                    ' Design A is loaded first so each test starts from the same settings,
                    ' whatever an earlier form left behind.
                    CType(f, frmNefuda).mnuDefaultA.PerformClick()
                    work(CType(f, frmNefuda))
                Catch ex As Exception
                    failure = ex
                End Try
                ' Closing even after a failure lets the form's modal loop return, so Run can
                ' finish and the failure can be reported.
                f.Close()
            End Sub))
        Try
            ' The drive answer is queued first because frmNefuda is the first modal box to appear.
            ' With no work, as when the main window refuses, only the given answers are queued.
            Ui.Run(Sub()
                       main.ListView1.Items.Clear()
                       For i As Integer = 1 To rows
                           ' Row i gets price 1980 × i with commas (row 2: 3,960) and barcode
                           ' 490123456789 plus i Mod 10, so row 2's code ends in 2.
                           main.ListView1.Items.Add(New ListViewItem({CStr(i), "A-" & i, "品" & i, Format(1980 * i, "#,##0"), "", "490123456789" & (i Mod 10)}) With {.Checked = True})
                       Next
                       ' The handler opens the form modally inside this action, which is why the
                       ' form's work has to come in through an answer.
                       main.mnuCyoufu_Click(Nothing, Nothing)
                   End Sub, If(work Is Nothing, answers, {drive}.Concat(answers).ToArray()))
        Finally
            ' The original exception becomes the inner exception, and its message is copied so the
            ' test output shows it directly.
            If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
        End Try
    End Sub

    ' Clicks a button as a user does, on its tab.
    Private Shared Sub Press(ByVal b As Button)
        Dim p As Control = b
        ' Walks up the parents to the enclosing tab page; for a button on no tab page, p reaches
        ' Nothing and the loop throws.
        Do Until TypeOf p Is TabPage : p = p.Parent : Loop
        ' The page is selected first so the button sits on the visible tab when it is clicked.
        CType(p.Parent, TabControl).SelectedTab = CType(p, TabPage)
        b.PerformClick()
    End Sub


    ''' <summary>
    ''' Closes the box that follows a successful 作成 with OK.
    ''' </summary>
    Private Shared ReadOnly Made As Action(Of Form) = Ui.Reply(DialogResult.OK)

    ' The edit box of a number field.
    Private Shared Function Box(ByVal nud As NumericUpDown) As TextBox
        ' Single throws unless the number field holds exactly one TextBox child.
        Return nud.Controls.OfType(Of TextBox)().Single()
    End Function

    ' Whether a number field's number reaches the screen: a dark pixel across its middle, left of its spin buttons.
    Private Shared Function ShowsNumber(ByVal nud As NumericUpDown) As Boolean
        ' The rightmost child is the spin-button strip, so its Left marks where the edit area
        ' ends.
        Dim buttons As Integer = nud.Controls.Cast(Of Control)().Max(Function(c) c.Left)
        Using shot As Bitmap = Ui.Shot(nud)
            ' Scans x = 2 to buttons − 3 along the middle row for a pixel with brightness under
            ' 0.3; with buttons at 100 that is x 2 to 97. A value under 4 makes Range throw.
            Return Enumerable.Range(2, buttons - 4).Any(Function(x) shot.GetPixel(x, shot.Height \ 2).GetBrightness() < 0.3)
        End Using
    End Function

    <Fact>
    Public Sub CreateWritesACardPerCountAfterBlankStartCells()
        Ui.Start()
        bytIndicate = 0 : bytKirisute = 1 : curTax = 0.08D ' 内税, rounded to nearest
        Open(2, Sub(n)
                    ' Three tags in all: row 1 twice and row 2 once. Start position 3 leaves two
                    ' blank cells ahead of them.
                    n.NUDCCount_0.Value = 2 : n.NUDCCount_1.Value = 1
                    n.cmbStartPos.Text = "3"
                    n.cmd作成.PerformClick()
                End Sub, Made)
        Dim html = Sheet("ctemp.html")
        ' Two blank cells plus three cards make five top cells.
        Assert.Equal(5, CountOf(html, "<td class=""top"">"))
        Assert.Equal(2, CountOf(html, "<div class=""card""></div>"))
        ' 品1 appears twice because row 1 has a count of 2.
        Assert.Equal(2, CountOf(html, ">品1<"))
        ' 1,980 and 3,960 with 8% tax, rounded to nearest: 2,138.4 and 4,276.8.
        Assert.Equal(2, CountOf(html, ">\2,138<"))
        ' Row 2's 3,960 with tax appears only once, matching its count of 1.
        Assert.Equal(1, CountOf(html, ">\4,277<"))
        ' One RB image per card, three in all.
        Assert.Equal(3, CountOf(html, "<img src=""BarCode/RB.bmp"""))
        ' Row 2's barcode ends in 2, and that digit is drawn with an R image.
        Assert.Contains("<img src=""BarCode/2_R.bmp""", html)
        ' One tag a page: 300 tags, each on its own page.
        Open(1, Sub(n)
                    ' 300 copies of one row on a 1 × 1 grid must give 300 separate tag cells.
                    n.NUDCCount_0.Value = 300
                    n.cmbCountW.Text = "1" : n.cmbCountH.Text = "1"
                    n.cmd作成.PerformClick()
                End Sub, Made)
        html = Sheet("ctemp.html")
        Assert.Equal(300, CountOf(html, "<td class=""top"">"))
    End Sub

    <Fact>
    Public Sub ShowOpensThePrintBrowserAndItsButtonsReachTheControl()
        ' Made closes the creation box, and the three OKs close the boxes raised by the three
        ' dialog buttons, in that order.
        Dim ok = Ui.Reply(DialogResult.OK)
        ' Captured inside the work so the browser can still be checked after the form has closed.
        Dim b As frmWebBrowser = Nothing
        Open(1, Sub(n)
                    b = HpcMakerEx.My.MyProject.Forms.frmWebBrowser
                    n.NUDCCount_0.Value = 1
                    n.cmd作成.PerformClick()
                    n.cmdExplorer.PerformClick()
                    Assert.True(b.Visible)
                    Assert.Same(n, b.Owner)
                    Assert.EndsWith("ctemp.html", b.ToolStripStatusLabel1.Text)
                    b.ButtonReLoad.PerformClick()
                    b.ButtonSetting.PerformClick()
                    b.ButtonPreview.PerformClick()
                    b.ButtonPrint.PerformClick()
                    ' The width is changed just before quitting, so the WB_Width checked below
                    ' must have been stored on quit.
                    b.Width = 900
                    b.ButtonQuit.PerformClick()
                End Sub, Made, ok, ok, ok)
        ' No engine here: each dialog call fails and its own box says so.
        Assert.Equal({"ページ設定", "プレビュー", "印刷"}, Ui.Seen.Skip(2).Select(Function(t) t.Split(":"c)(0)))
        ' After ButtonQuit the browser is no longer visible.
        Assert.False(b.Visible)
        Assert.Equal(900UI, HpcMakerEx.My.MySettings.Default.WB_Width)
    End Sub

    <Fact>
    Public Sub TheChosenBrowserIsHandedTheSheetByItsRealPath()
        ' A fresh Guid in the name keeps a run from reading an older record.
        Dim record As String = Path.Combine(Path.GetTempPath(), "browser-" & Guid.NewGuid().ToString("N"))
        ' The script writes its first argument, with no newline, to the record file, so the file
        ' holds exactly the path the program passed.
        File.WriteAllText(record & ".sh", "#!/bin/sh" & vbLf & "printf %s ""$1"" > " & record & vbLf)
        ' chmod makes the script executable, and WaitForExit makes sure that is done before the
        ' program tries to run it.
        Process.Start("chmod", "+x " & record & ".sh").WaitForExit()
        Ui.Start()
        ' With bytUsedBrowser at 1, the program under test is expected to hand the sheet to the
        ' program at strBrowserPath.
        bytUsedBrowser = 1 : strBrowserPath = record & ".sh"
        Try
            Open(1, Sub(n)
                        n.NUDCCount_0.Value = 1
                        n.cmd作成.PerformClick()
                        n.cmdExplorer.PerformClick()
                    End Sub, Made)
        Finally
            ' Reset in Finally so later tests see 0 even if this one fails.
            bytUsedBrowser = 0
        End Try
        ' The script runs as a separate process, so the record may appear late; it is checked up
        ' to 50 times, 100 ms apart, five seconds in all.
        For i As Integer = 1 To 50
            If File.Exists(record) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' The argument must be the path as Path.Combine builds it, not the slash-converted form
        ' that Sheet uses.
        Assert.Equal(Path.Combine(strAppDataPath, "ctemp.html"), File.ReadAllText(record))
    End Sub

    <Fact>
    Public Sub PreviewTabWritesCprevWithTheFontFromDlgFont()
        ' Answers follow click order: dlgFont for the font button, then the palette for the border
        ' colour.
        Open(1, Sub(n)
                    Press(n.cmdCFont_2)
                    Press(n.cmdCBorderColor_0)
                    ' Tab 4 is selected last, and the cprev.html read below must already hold the
                    ' new font and colour.
                    n.TabControl1.SelectedIndex = 4
                End Sub, Sub(f)
                             Dim d = CType(f, dlgFont)
                             d.NUDFontSize.Value = 20
                             d.cmbStyle.Text = "斜体"
                             d.OKButton.PerformClick()
                         End Sub,
                         Ui.PickSwatch(3)) ' pure blue (0, 0, 255)
        ' Size 20 and 斜体 from the dialog show up as italic 20pt in the area31 rule.
        Assert.Contains("area31 {font:italic normal normal 20pt", Sheet("cprev.html"))
        Assert.Contains("#0000FF", Sheet("cprev.html"))
    End Sub

    <Fact>
    Public Sub NumberFieldsShowTheirNumbersOnScreen()
        Dim shown As New List(Of Boolean)
        ' One check on the form's first tab and one inside the font dialog, both taken while the
        ' control is on screen.
        Open(1, Sub(n)
                    n.TabControl1.SelectedIndex = 0
                    shown.Add(ShowsNumber(n.NUDCCount_0))
                    Press(n.cmdCFont_2)
                End Sub, Sub(f)
                             shown.Add(ShowsNumber(CType(f, dlgFont).NUDFontSize))
                             ' Setting DialogResult closes the modal dialog so the work can go on.
                             f.DialogResult = DialogResult.Cancel
                         End Sub)
        Assert.Equal({True, True}, shown)
    End Sub

    <Fact>
    Public Sub TickingAnItemColoursItsFontBoxes()
        Dim ticked, unticked As Color
        Open(1, Sub(n)
                    n.CheckHinban.Checked = True
                    ' Each read follows a checkbox change directly, so it sees the colour the
                    ' change handler set.
                    ticked = n.lblCAlign_0.BackColor
                    n.CheckHinban.Checked = False
                    unticked = n.lblCAlign_0.BackColor
                End Sub)
        ' Compared by ARGB because Color equality also compares names, and SystemColors entries
        ' are named colours.
        Assert.Equal(SystemColors.Window.ToArgb(), ticked.ToArgb())
        Assert.Equal(SystemColors.Control.ToArgb(), unticked.ToArgb())
    End Sub

    <Fact>
    Public Sub LogoIsChosenResizedAlignedAndCleared()
        ' A 60 × 30 picture (2:1) and a tall 30 × 90 one.
        Dim logo As String = Path.Combine(Path.GetTempPath(), "nefuda-logo.bmp"), tall As String = Path.Combine(Path.GetTempPath(), "nefuda-tall.bmp")
        Using bmp As New Drawing.Bitmap(60, 30) : bmp.Save(logo) : End Using
        Using bmp As New Drawing.Bitmap(30, 90) : bmp.Save(tall) : End Using
        Open(1, Sub(n)
                    n.NUDCCount_0.Value = 1
                    n.CheckLogo.Checked = True
                    ' Answered by ChooseFile(logo), so the width field takes the picture's 60.
                    Press(n.cmdCLogo)
                    Assert.Equal(60D, n.NUDLogoWidth.Value)
                    n.Check比率.Checked = True
                    ' With the ratio fixed at 60:30, width 120 gives height 60.
                    n.NUDLogoWidth.Value = 120
                    Assert.Equal(60D, n.NUDLogoHeight.Value)
                    ' Resize scales the preview image to the 120 in the width field.
                    Press(n.cmdResize)
                    Assert.Equal(120, n.Image1.Width)
                    ' Index 0 comes out as align="right" in the sheet checked at the end.
                    n.cmbCLogoAlign.SelectedIndex = 0
                    ' This creation writes ctemp.html while the logo is 120 × 60. Nothing later
                    ' rewrites it, which is why the final assertion expects those sizes.
                    n.cmd作成.PerformClick()
                    ' Typed, then committed by moving on to the other field, as Tab or a click does.
                    n.NUDLogoWidth.Focus() : Box(n.NUDLogoWidth).Text = "90" : n.ActiveControl = n.NUDLogoHeight : Application.DoEvents()
                    ' Typing 90 at the 2:1 ratio gives height 45.
                    Assert.Equal(45D, n.NUDLogoHeight.Value)
                    Box(n.NUDLogoHeight).Text = "40" : n.ActiveControl = n.NUDLogoWidth : Application.DoEvents()
                    ' Height 40 at 2:1 gives width 80.
                    Assert.Equal(80D, n.NUDLogoWidth.Value)
                    ' Another picture, with the ratio still fixed and the height edited last, comes in at its own size.
                    n.ActiveControl = n.NUDLogoHeight
                    Press(n.cmdCLogo)
                    ' The tall picture keeps its own 30 × 90 instead of being forced to 2:1.
                    Assert.Equal("30x90", n.NUDLogoWidth.Value & "x" & n.NUDLogoHeight.Value)
                    Press(n.cmdCClear)
                    Assert.Equal("", n.lblCLogo.Text)
                    Assert.Null(n.Image1.Image)
                End Sub, Ui.ChooseFile(logo), Made, Ui.ChooseFile(tall))
        Dim html = Sheet("ctemp.html")
        Assert.Contains("<td align=""right"" colspan=""2""><IMG SRC=""file://" & logo & """ width=""120"" height=""60"">", html)
    End Sub

    ' Every value on the form, for comparing designs.
    Private Shared Function Design(ByVal n As frmNefuda) As String
        Dim all As New List(Of String)
        ' Walks the control tree depth first, writing one name=value line per control of the
        ' listed kinds. Two snapshots of the same form therefore line up entry by entry.
        Dim walk As Action(Of Control) = Sub(c)
                                             If TypeOf c Is CheckBox Then all.Add(c.Name & "=" & CType(c, CheckBox).CheckState)
                                             If TypeOf c Is RadioButton Then all.Add(c.Name & "=" & CType(c, RadioButton).Checked)
                                             If TypeOf c Is NumericUpDown Then all.Add(c.Name & "=" & CType(c, NumericUpDown).Value)
                                             ' Labels give both text and back colour, so colours
                                             ' set on font labels are compared too.
                                             If TypeOf c Is ComboBox OrElse TypeOf c Is Label Then all.Add(c.Name & "=" & c.Text & "/" & c.BackColor.ToArgb())
                                             If TypeOf c Is PictureBox Then all.Add(c.Name & "=" & c.BackColor.ToArgb())
                                             For Each k As Control In c.Controls : walk(k) : Next
                                         End Sub
        walk(n)
        Return String.Join(vbLf, all)
    End Function

    <Fact>
    Public Sub DesignSaveAsThenOpenRestoresEverySetting()
        ' A fresh .cdn name, given to both the Save As and the Open dialog.
        Dim cdn As String = Path.Combine(Path.GetTempPath(), "nefuda-" & Guid.NewGuid().ToString("N") & ".cdn")
        Dim saved As String = Nothing
        Open(1, Sub(n)
                    ' Design B is loaded to move away from A; its 14 rows tell it apart from A's
                    ' 9.
                    n.mnuDefaultB.PerformClick()
                    Assert.Equal("14", n.cmbCountH.Text)
                    n.lblCFontSize_2.Text = "20pt" : n.lblCFontStyle_2.Text = "斜体" : n.lblCAlign_2.Text = "右"
                    n.picCFontColor_2.BackColor = Drawing.Color.Red
                    n.cmbCLogoAlign.Text = "左"
                    ' Answered by the first ChooseFile(cdn); the snapshot is taken right after
                    ' saving.
                    n.mnuCSaveAs.PerformClick()
                    saved = Design(n)
                    ' Loading A changes the settings, so a match after Open shows the file
                    ' restored them.
                    n.mnuDefaultA.PerformClick()
                    Assert.Equal("9", n.cmbCountH.Text)
                    n.mnuCOpen.PerformClick()
                    Assert.Equal(saved, Design(n))
                    Assert.Equal("貼付用値札作成ツール [" & Path.GetFileName(cdn) & "]", n.Text)
                End Sub, Ui.ChooseFile(cdn), Ui.ChooseFile(cdn))
        ' The size label "20pt" is stored in the file as 20, under section CFontSize, key 2.
        Assert.Equal("20", GetIniFile(cdn, "CFontSize", "2"))
    End Sub

    <Fact>
    Public Sub ClosingAChangedDesignAsksToSave()
        ' Answers in order: ChooseFile for Save As, Cancel for the first close prompt, then Yes
        ' for the prompt raised when the driving answer closes the form.
        Dim cdn As String = Path.Combine(Path.GetTempPath(), "nefuda-" & Guid.NewGuid().ToString("N") & ".cdn")
        Dim stayed As Boolean
        Open(1, Sub(n)
                    n.mnuCSaveAs.PerformClick()
                    n.CheckCLine.Checked = False
                    ' Changing a setting after saving enables Save.
                    Assert.True(n.mnuCSave.Enabled)
                    ' Save writes straight to the named file without a dialog, so Line becomes 0.
                    n.mnuCSave.PerformClick()
                    Assert.Equal("0", GetIniFile(cdn, "CMake", "Line"))
                    n.CheckCLine.Checked = True
                    ' The changed design prompts on close; Cancel keeps the form open, which
                    ' stayed records.
                    n.Close()
                    stayed = n.Visible
                End Sub, Ui.ChooseFile(cdn), Ui.Reply(DialogResult.Cancel), Ui.Reply(DialogResult.Yes))
        Assert.True(stayed)
        ' Skip(2) drops the form's own entry and the Save As dialog, leaving the two prompts.
        Assert.Equal({"デザインの変更確認", "デザインの変更確認"}, Ui.Seen.Skip(2).Select(Function(t) t.Split(":"c)(0)))
        ' Yes at the second prompt saved the re-ticked line, so Line is 1 again.
        Assert.Equal("1", GetIniFile(cdn, "CMake", "Line"))
    End Sub

    <Fact>
    Public Sub CreateRefusesBadCountsAndStartPositionAndTooManyRows()
        Dim ok = Ui.Reply(DialogResult.OK)
        ' Two rows and three refusals in a row, each closed by OK.
        Open(2, Sub(n)
                    ' Both counts start at zero, so the first click is refused for having no
                    ' count.
                    n.cmd作成.PerformClick()
                    ' 600 + 401 = 1,001, one over the limit of 1,000.
                    n.NUDCCount_0.Value = 600 : n.NUDCCount_1.Value = 401
                    n.cmd作成.PerformClick()
                    n.NUDCCount_1.Value = 0
                    ' Start position 2 is refused while the card width check is off; the check is
                    ' put back afterwards.
                    n.cmbStartPos.Text = "2"
                    n.CheckCardWidth.Checked = False
                    n.cmd作成.PerformClick()
                    n.CheckCardWidth.Checked = True
                End Sub, ok, ok, ok)
        ' Skip(1) drops the form itself. Each entry is split on ": " and line breaks, so index 1
        ' is the first line of the message.
        Assert.Equal({"作成枚数が設定されていません.", "作成枚数の合計は1,000枚以下でお願いします.", "出力の開始位置を 1 以外に指定するときは、"},
                     Ui.Seen.Skip(1).Select(Function(t) t.Split({": ", vbCrLf, vbLf}, StringSplitOptions.None)(1)))
        ' An eleventh checked row: the main window refuses before the form opens.
        Open(11, Nothing, ok)
        ' No form opened first, so Seen(0) is the refusal, title then message.
        Assert.StartsWith("貼付用値札作成: メイン画面データリストで作成する値札の出力チェックは", Ui.Seen(0))
    End Sub

    Private Shared Function CountOf(ByVal s As String, ByVal part As String) As Integer
        ' Occurrences are found by how much the string shrinks without them; for example, 12
        ' characters losing three 2-character matches gives 6 \ 2 = 3.
        Return (s.Length - s.Replace(part, "").Length) \ part.Length
    End Function
End Class
