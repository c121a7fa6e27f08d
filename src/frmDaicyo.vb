Option Strict Off
Option Explicit On

''' <summary>
''' Product ledger: writes every row of frmMain.ListView1 as a table, intDCLinesInPage rows a page,
''' to dtemp.html in strAppDataPath and shows it. Its settings are the DC module variables, which
''' frmMain reads from and writes to the ini file.
''' </summary>
Friend Class frmDaicyo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any failure here, such as strDCPadding not being a number or a setting outside a
    ''' NumericUpDown's range, jumps to the handler, and the controls after the failing one keep the
    ''' values they already had.
    ''' </summary>
    Private Sub frmDaicyo_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrorHandler

        NUDLinesInPage.Value = intDCLinesInPage
        NUDPadding.Value = CDec(strDCPadding)
        NUDJanImageHeight.Value = intDJanImageHeight
        If bytDCPageNum = 1 Then
            CheckPageNum.CheckState = CheckState.Checked
        Else
            CheckPageNum.CheckState = CheckState.Unchecked
        End If
        ' DecBGR turns the stored colour text into an OLE colour number for FromOle; SetValues
        ' goes the other way with ToOle and HexColor, so the two must stay in step.
        picLineColor.BackColor = System.Drawing.ColorTranslator.FromOle(DecBGR(strDCLineColor))
        picBackColor.BackColor = System.Drawing.ColorTranslator.FromOle(DecBGR(strDCBackColor))
        lblFont.Text = strDCFontName
        lblFontSize.Text = strDCFontSize

        ' The build button works only while blnExistData is True, so an empty list is never
        ' written; every path that re-enables the button repeats this check.
        If blnExistData = True Then
            cmd作成.Enabled = True
        Else
            cmd作成.Enabled = False
        End If
        Exit Sub

ErrorHandler:
        MsgBox("エラーが発生しました(frmDaicyo.Load)" & vbNewLine & "エラー番号: " & Str(Err.Number) & vbNewLine & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
        Err.Clear()
    End Sub

    '入力された値を設定に戻す
    Private Sub SetValues()
        ' MakeHtml reads only the module variables and never the controls, so this copy must run
        ' before each build, as cmd作成_Click does.
        intDCLinesInPage = NUDLinesInPage.Value
        ' The padding keeps the NumericUpDown's decimals and becomes the px value in the style
        ' sheet.
        strDCPadding = CStr(NUDPadding.Value)
        intDJanImageHeight = NUDJanImageHeight.Value
        If CheckPageNum.CheckState = CheckState.Checked Then
            bytDCPageNum = 1
        Else
            bytDCPageNum = 0
        End If
        ' The colour text made here goes into the style sheet as the border and header colours.
        strDCLineColor = HexColor(System.Drawing.ColorTranslator.ToOle(picLineColor.BackColor))
        strDCBackColor = HexColor(System.Drawing.ColorTranslator.ToOle(picBackColor.BackColor))
        strDCFontName = lblFont.Text
        strDCFontSize = lblFontSize.Text
    End Sub

    Private Sub cmd作成_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd作成.Click
        On Error GoTo ErrorHandler

        ' MakeHtml calls DoEvents for each row, so the form is locked first; otherwise a second
        ' click or a settings change could run while a build is in progress.
        cmd作成.Enabled = False
        cmdExplorer.Enabled = False
        Me.Enabled = False
        SetValues() '入力された値をセット
        MakeHtml() 'HTMLファイルを作成する

        If blnExistData = True Then
            cmd作成.Enabled = True
        End If
        cmdExplorer.Enabled = True
        Me.Enabled = True

        MsgBox("商品台帳を作成しました." & vbNewLine & "「表示」ボタンでブラウザが起動します.", MsgBoxStyle.Information, "商品台帳作成")
        cmdExplorer.Focus()
        Exit Sub

' MakeHtml lets its errors through to here, possibly with the wait cursor still set, so the
' handler restores the same controls as the success path and also resets the cursor.
ErrorHandler:
        If blnExistData = True Then
            cmd作成.Enabled = True
        End If
        cmdExplorer.Enabled = True
        Me.Enabled = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        MsgBox("エラーが発生しました(frmDaicyo.作成)" & vbNewLine & "エラー番号: " & Str(Err.Number) & vbNewLine & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Writes the ledger. Each page is a table with the header row on the background colour, and
    ''' every page but the last breaks after itself. Cell values go into the markup unchanged.
    ''' Errors go to the caller.
    ''' </summary>
    Private Sub MakeHtml()
        Dim strHtml As New List(Of String)
        Dim i As Integer
        Dim intPage As Integer
        Dim intPages As Integer
        Dim fp As Short

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' A setting of zero lines a page makes the page count divide by zero; that error goes to
        ' the handler in cmd作成_Click.
        With My.Forms.frmMain.ListView1
            ' Pages round up: 3 rows at 2 a page make 2 pages.
            intPages = (.Items.Count + intDCLinesInPage - 1) \ intDCLinesInPage

            strHtml.Add("<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.01 Transitional//EN"">")
            strHtml.Add("<html>")
            strHtml.Add("<head>")
            strHtml.Add("<meta http-equiv=""content-type"" content=""text/html; charset=" & strCharset & """>")
            strHtml.Add("<meta http-equiv=""content-style-type"" content=""text/css"">")
            strHtml.Add("<title>商品台帳</title>")
            strHtml.Add("<style type=""text/css""><!--")
            strHtml.Add("div.pagebreak {page-break-after:always;}")
            strHtml.Add("table {width:100%; border-collapse:collapse;}")
            ' The font name sits in double quotes so names with spaces still work; the size is in
            ' points.
            strHtml.Add("th, td {font-size:" & strDCFontSize & "pt; font-family:""" & strDCFontName & """;")
            strHtml.Add("        padding:" & strDCPadding & "px; border:1px solid " & strDCLineColor & ";}")
            strHtml.Add("th {background-color:" & strDCBackColor & ";}")
            strHtml.Add("td.price {text-align:right;}")
            strHtml.Add("td.jan {text-align:center;}")
            strHtml.Add("p.page {font-size:" & strDCFontSize & "pt; text-align:center;}")
            strHtml.Add("--></style></head><body>")

            ' With no rows, intPages is 0, so the loop is skipped and the body holds no table.
            For intPage = 1 To intPages
                ' The last page gets a plain div, so no blank page follows it when printed.
                If intPage < intPages Then
                    strHtml.Add("<div class=""pagebreak"">")
                Else
                    strHtml.Add("<div>")
                End If
                ' The price header follows the list, 本体価格 or 税込価格.
                strHtml.Add("<table><tr><th>No.</th><th>品番</th><th>品名</th><th>" & .Columns(3).Text & "</th><th>備考</th><th>JANコード</th></tr>")
                ' Row range example: with 25 rows at 10 a page, page 3 covers indexes 20 to
                ' Min(30, 25) - 1 = 24.
                For i = (intPage - 1) * intDCLinesInPage To Math.Min(intPage * intDCLinesInPage, .Items.Count) - 1
                    ' Column 5 holds the JAN code; the image from GetBarCodeIMG, drawn at
                    ' intDJanImageHeight, goes above the code text.
                    strHtml.Add("<tr><td>" & .Items(i).Text & "</td><td>" & .Items(i).SubItems(1).Text & "</td><td>" & .Items(i).SubItems(2).Text _
                        & "</td><td class=""price"">" & .Items(i).SubItems(3).Text & "</td><td>" & .Items(i).SubItems(4).Text _
                        & "</td><td class=""jan"">" & GetBarCodeIMG(.Items(i).SubItems(5).Text, intDJanImageHeight) & "<br>" & .Items(i).SubItems(5).Text & "</td></tr>")
                    ' DoEvents keeps the window painting during a long build; the caller has
                    ' already locked the form.
                    Application.DoEvents()
                Next i
                strHtml.Add("</table>")
                ' With 5 pages, the footer of page 2 reads "2 / 5".
                If bytDCPageNum = 1 Then
                    strHtml.Add("<p class=""page"">" & intPage & " / " & intPages & "</p>")
                End If
                strHtml.Add("</div>")
            Next intPage
            strHtml.Add("</body></html>")
        End With

        ' Each run overwrites dtemp.html in the data folder.
        fp = FreeFile()
        ' FreeFile gives an unused file number; OpenMode.Output creates the file or empties an
        ' existing one before the lines are written.
        FileOpen(fp, strAppDataPath & "\dtemp.html", OpenMode.Output)
        For i = 0 To strHtml.Count - 1
            PrintLine(fp, strHtml(i))
        Next i
        FileClose(fp)

        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmdExplorer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExplorer.Click
        ' Dir returns an empty string when the file is absent. The file stays in the data folder,
        ' so an earlier run's ledger can be shown before a new build.
        If Dir(strAppDataPath & "\dtemp.html") = "" Then
            MsgBox("表示するデータがまだありません.", MsgBoxStyle.Information, "商品台帳の表示")
            Exit Sub
        End If

        ' ShowExplorer locks the form and restores the buttons itself.
        ShowExplorer() 'ブラウザ上に表示する
    End Sub

    Private Sub cmdQuit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdQuit.Click
        Me.Close()
    End Sub

    '罫線の色
    Private Sub cmdLineColor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLineColor.Click
        ' Code 4 makes dlgPalete write its choice to picLineColor; it reaches strDCLineColor only
        ' when SetValues runs.
        intWhichColor = 4
        dlgPalete.ShowDialog()
    End Sub

    '見出しの背景色
    Private Sub cmdBackColor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBackColor.Click
        ' Code 5 makes dlgPalete write to picBackColor.
        intWhichColor = 5
        dlgPalete.ShowDialog()
    End Sub

    'フォントの設定
    Private Sub cmdFont_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFont.Click
        ' SetValues copies lblFont and lblFontSize, not the module variables, so a font choice
        ' takes effect only through those labels.
        intWhichFont = 20
        dlgFont.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens dtemp.html in the chosen browser: the built-in one, or the program at strBrowserPath
    ''' when bytUsedBrowser is 1 and that program is found.
    ''' </summary>
    Private Sub ShowExplorer()
        Dim PID As Integer

        Try
            cmdExplorer.Enabled = False
            cmd作成.Enabled = False
            Me.Enabled = False
            Cursor.Current = Cursors.WaitCursor

            ' Any value other than 1 uses the built-in browser, just as 0 does.
            Select Case bytUsedBrowser
                Case 0
                    ShowOrgBrowser()
                Case 1
                    ' The external program runs only when a path is set and Dir finds it;
                    ' otherwise the built-in browser opens the file.
                    If strBrowserPath <> "" And Dir(strBrowserPath) <> "" Then
                        Try
                            ' Both the program and the file are quoted so paths with spaces work.
                            ' If Shell throws, the inner Catch opens the file in the built-in
                            ' browser instead.
                            PID = Shell("""" & strBrowserPath & """ """ & IO.Path.Combine(strAppDataPath, "dtemp.html") & """", AppWinStyle.NormalFocus)
                        Catch ex As System.Exception
                            MessageBox.Show("指定されたブラウザがが見つかりませんでした.", "表示", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ShowOrgBrowser()
                        End Try
                    Else
                        ShowOrgBrowser()
                    End If
                Case Else
                    ShowOrgBrowser()
            End Select

            ' The outer Try and Catch both reset the cursor and the same controls, so the form is
            ' never left locked.
            Cursor.Current = Cursors.Default
            cmdExplorer.Enabled = True
            If blnExistData Then cmd作成.Enabled = True
            Me.Enabled = True
        Catch ex As System.Exception
            Cursor.Current = Cursors.Default
            cmdExplorer.Enabled = True
            If blnExistData Then cmd作成.Enabled = True
            Me.Enabled = True
            MsgBox("ご迷惑をおかけしています.(frmDaicyo.ShowExplorer)" & vbNewLine & "想定外の事象が発生しました。" & vbNewLine & "番号: " & Str(Err.Number) & vbNewLine & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
            Err.Clear()
        End Try
    End Sub

    '印刷用ブラウザで表示
    Private Sub ShowOrgBrowser()
        Try
            ' A hidden browser left by another form's closing is made anew: under Mono's engineless
            ' WebBrowser it can no longer navigate once that form's own WebBrowser is gone.
            If Not frmWebBrowser.Visible Then frmWebBrowser.Dispose()
            ' Navigating comes before the visibility check, so an open browser also reloads the
            ' new file.
            frmWebBrowser.WebBrowser1.Navigate(New Uri("file://" & strAppDataPath & "\dtemp.html"))
            frmWebBrowser.ToolStripStatusLabel1.Text = strAppDataPath & "\dtemp.html"
            frmWebBrowser.Text = "印刷用ブラウザ　[商品台帳]"
            ' An already visible browser is not shown again; it is only restored to normal size.
            If Not frmWebBrowser.Visible Then
                frmWebBrowser.Show(Me)
            Else
                MsgBox("印刷用ブラウザはすでに起動しています。", MsgBoxStyle.Information, "印刷用ブラウザ")
                frmWebBrowser.WindowState = FormWindowState.Normal
            End If
        Catch ex As Exception
            ' Error number 5 is handled the same way as an already open browser; every other error
            ' is reported.
            Select Case Err.Number
                Case 5
                    MsgBox("印刷用ブラウザはすでに起動しています。", MsgBoxStyle.Information, "印刷用ブラウザ")
                    frmWebBrowser.WindowState = FormWindowState.Normal
                Case Else
                    MsgBox("ご迷惑をおかけしています.(frmDaicyo.ShowOrgBrowser)" & vbCrLf & "想定外の事象が発生しました。" & vbCrLf & "番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
            End Select
            Err.Clear()
        End Try
    End Sub

    'ブラウザを閉じる
    Private Sub CheckBrowserClosed()
        Try
            ' Only a visible browser is closed, and errors are swallowed so closing this form
            ' cannot fail here.
            If frmWebBrowser.Visible Then
                frmWebBrowser.Close()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The browser is closed first so it does not stay open after this form.
    ''' </summary>
    Private Sub frmDaicyo_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Call CheckBrowserClosed()
    End Sub

    ' The edited values reach the ini file when the main window closes.
    Private Sub frmDaicyo_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' This runs on every close, so values edited without a build are still kept.
        Call SetValues()
    End Sub
End Class
