' The main window (frmMain) as a user works it: start and trial, the product fields, the list, files, settings, help.
Imports System.Reflection

Public Class MainTests

    Private Shared Sub Invoke(ByVal target As Object, ByVal name As String, ParamArray ByVal args() As Object)
        target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, args)
    End Sub

    Private Shared Function Row(ByVal main As frmMain, ByVal i As Integer) As String
        Return String.Join(",", main.ListView1.Items(i).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))
    End Function

    ''' <summary>Opens a CSV of the program's own format through ファイル > 開く.</summary>
    Private Shared Function OpenCsv(ByVal main As frmMain, ByVal ParamArray lines() As String) As String
        Dim csv As String = Path.Combine(Path.GetTempPath(), "hpc-" & Guid.NewGuid().ToString("N") & ".csv")
        File.WriteAllLines(csv, lines)
        Ui.Run(Sub()
                   blnChanged = False
                   main.mnuOpen.PerformClick()
               End Sub, Ui.ChooseFile(csv))
        Return csv
    End Function

    Private Shared ReadOnly Sample() As String = {"""A-1"",""りんご"",1000,""赤"",""4901234567894B""", """B-2"",""みかん"",200,"""",""490123456789B""", """C-3"",""ペン"",300,""黒"",""49123456B"""}

    <Fact>
    Public Sub StartShowsTheTrialNoticeAndCountsTheTrialDown()
        Dim main = Ui.Start()
        Const key As String = "Software\BelleTo\HpcMaker"
        Assert.Contains("はいぱー値札作成 EX 試用版", Ui.StartSeen)
        Assert.Equal(Date2String(Today), GetReg(HKEY_CURRENT_USER, key, "S"))
        Assert.True(File.Exists(Path.Combine(strAppDataPath, "hpcmaker-ex.ini")))
        Ui.Run(Sub()
                   Invoke(main, "GetTrialDate")
                   Assert.Contains("試用期間はあと7日です", main.Text)
                   SetReg(HKEY_CURRENT_USER, key, "S", Date2String(Today.AddDays(-3)))
                   Invoke(main, "GetTrialDate")
                   Assert.Contains("試用期間はあと4日です", main.Text)
                   SetReg(HKEY_CURRENT_USER, key, "S", Date2String(Today.AddDays(-8)))
                   ' Closing dlgReReg unregistered ends the program; hiding it only ends its modal loop.
                   Invoke(main, "GetTrialDate")
               End Sub, Sub(f) f.Hide())
        Assert.Equal("はいぱー値札作成 EX 試用期間終了", Ui.Seen(0))
        SetReg(HKEY_CURRENT_USER, key, "S", Date2String(Today))
        ' A modal dialog that is only hidden leaves its owner disabled under Mono.
        Ui.Run(Sub() main.Enabled = True)
    End Sub

    <Fact>
    Public Sub RegistrationRefusesTheKeyAndLeavesTheRegistry()
        Dim main = Ui.Start()
        Ui.Run(Sub() main.mnuReg.PerformClick(),
               Ui.Drive(Sub(f)
                            Dim d = DirectCast(f, dlgReg)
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
                   curTax = 0.1D : bytKirisute = 2
                   Invoke(main.txt本体価格, "OnKeyPress", New KeyPressEventArgs("5"c))
                   main.txt本体価格.Text = "1005"
                   main.cmdCalc.PerformClick()
                   Assert.Equal("1106 101", main.txt価格.Text & " " & main.lbl消費税.Text)
                   Invoke(main.txt価格, "OnKeyPress", New KeyPressEventArgs("0"c))
                   Assert.Equal("", main.txt本体価格.Text)
                   main.txt価格.Text = "1100"
                   main.cmdCalc.PerformClick()
                   Assert.Equal("1000 100", main.txt本体価格.Text & " " & main.lbl消費税.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub RegisterUpdateMoveAndDeleteRows()
        Dim main = Ui.Start()
        OpenCsv(main, Sample)
        Ui.Run(Sub()
                   bytIndicate = 0
                   main.cmd新規.PerformClick()
                   main.txt品番.Text = "D-4" : main.txt商品名.Text = "のり" : main.txt本体価格.Text = "1500" : main.txt備考.Text = "" : main.txtBarCode.Text = "490123456789"
                   main.cmdPutGrid.PerformClick()
                   Assert.Equal("4,D-4,のり,1,500,,4901234567894", Row(main, 3))
                   Assert.True(blnChanged)
                   main.ListView1.Items(1).Selected = True
                   Assert.Equal("みかん", main.txt商品名.Text)
                   main.txt商品名.Text = "いよかん"
                   main.cmdPutGrid.PerformClick()
                   Assert.Equal("2,B-2,いよかん,200,,4901234567894", Row(main, 1))
                   main.cmdUp.PerformClick()
                   Assert.Equal("1,B-2,いよかん,200,,4901234567894", Row(main, 0))
                   main.cmdDown.PerformClick()
                   Assert.Equal("2,B-2,いよかん,200,,4901234567894", Row(main, 1))
               End Sub)
        Ui.Run(Sub() main.cmdDelete.PerformClick(), Ui.Reply(DialogResult.Cancel))
        Assert.Equal(4, main.ListView1.Items.Count)
        Ui.Run(Sub() main.cmdDelete.PerformClick(), Ui.Reply(DialogResult.OK))
        Assert.Equal("2,C-3,ペン,300,黒,49123456", Row(main, 1))
        Assert.Equal("出力件数: 3", main.StatusBar1.Items(0).Text)
    End Sub

    <Fact>
    Public Sub OpenSaveKeepsEveryColumnAndTheTaxRateOfTheFile()
        Dim main = Ui.Start()
        Dim csv = OpenCsv(main, Sample)
        Ui.Run(Sub()
                   Assert.Equal("1,A-1,りんご,1,000,赤,4901234567894", Row(main, 0))
                   Assert.Equal("3,C-3,ペン,300,黒,49123456", Row(main, 2))
                   main.ComboBoxTax.SelectedIndex = 0
                   Invoke(main.ComboBoxTax, "OnSelectionChangeCommitted", EventArgs.Empty)
                   Assert.Equal("消費税率 8%", main.ToolStripStatusTax.Text)
                   main.mnuSave.PerformClick()
               End Sub)
        Assert.Equal(Sample, File.ReadAllLines(csv).Select(Function(l) l.Replace("1,000", "1000")).ToArray())
        Ui.Run(Sub() curTax = 0.1D)
        OpenCsv(main, """X"",""Y"",5,"""",""""")
        Assert.Equal(0.1D, curTax)
        Ui.Run(Sub() main.mnuOpen.PerformClick(), Ui.Reply(DialogResult.No), Ui.ChooseFile(csv))
        Assert.Equal(0.08D, curTax)
        Assert.Equal("8%", main.ComboBoxTax.Text)
    End Sub
End Class
