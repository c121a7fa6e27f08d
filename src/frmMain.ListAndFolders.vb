' Supports the main price-list form in four ways: it writes default sections into a settings INI
' file, resolves and creates the per-user document and application-data folders, searches the
' ListView forward and backward, and moves rows up or down. It also keeps the output-count status
' text, the buttons and the save prompts in step with the list. Search state is shared through
' lngFindCount, strFind and mdlCapricorn.blnEndFind. Save state is shared through blnChanged,
' blnBeExcel and strFileName. GetSpecialFolder stores the paths that MakeSpecialFolder and both
' save dialogs read, so it needs to run first. MakeNewFile asks CheckSaveExcelAsCsv and then
' CheckSaveFile before it clears anything.
Option Strict Off
Option Explicit On

Imports System.IO

Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Writes the default font, layout and logo keys through SetIniFile and ignores each return
	''' value. With On Error GoTo, the first failing write jumps to the handler, so the keys after
	''' it are not written.
	''' </summary>
	Private Sub Plus130MyIni(ByVal sIniPath As String)
        On Error GoTo ErrorHandler

		Dim i As Short
		Dim ret As Integer
		
		
		' Keys "0" and "1" of each font section get the same defaults: size 9, regular style,
		' black, left-aligned. DoEvents lets the form repaint between the two passes.
		For i = 0 To 1
			ret = SetIniFile(sIniPath, "CFontName", CStr(i), "ＭＳ Ｐゴシック")
			ret = SetIniFile(sIniPath, "CFontSize", CStr(i), "9")
			ret = SetIniFile(sIniPath, "CFontStyle", CStr(i), "通常")
			ret = SetIniFile(sIniPath, "CFontColor", CStr(i), "#000000")
			ret = SetIniFile(sIniPath, "CFontAlign", CStr(i), "左")
			System.Windows.Forms.Application.DoEvents()
		Next 
		' Key "2" gets different defaults from keys 0 and 1: bold, size 12, centred.
		ret = SetIniFile(sIniPath, "CFontName", CStr(2), "ＭＳ Ｐゴシック")
		ret = SetIniFile(sIniPath, "CFontStyle", CStr(2), "太字")
		ret = SetIniFile(sIniPath, "CFontColor", CStr(2), "#000000")
		ret = SetIniFile(sIniPath, "CFontAlign", CStr(2), "中央")
		ret = SetIniFile(sIniPath, "CFontSize", CStr(2), "12")
		
		' Each CMake entry is a 0/1 switch; LG, HB and YM start at 0 and the other six at 1.
		ret = SetIniFile(sIniPath, "CMake", "LG", "0")
		ret = SetIniFile(sIniPath, "CMake", "HB", "0")
		ret = SetIniFile(sIniPath, "CMake", "HM", "1")
		ret = SetIniFile(sIniPath, "CMake", "PR", "1")
		ret = SetIniFile(sIniPath, "CMake", "YM", "0")
		ret = SetIniFile(sIniPath, "CMake", "ZK", "1")
		ret = SetIniFile(sIniPath, "CMake", "JC", "1")
		ret = SetIniFile(sIniPath, "CMake", "JN", "1")
		ret = SetIniFile(sIniPath, "CMake", "Line", "1")
		
		ret = SetIniFile(sIniPath, "CBun", "W", "5")
		ret = SetIniFile(sIniPath, "CBun", "H", "9")
		
		' The logo section starts with zero width and height and centred alignment.
		ret = SetIniFile(sIniPath, "CLogo", "Name", "")
		ret = SetIniFile(sIniPath, "CLogo", "W", "0")
		ret = SetIniFile(sIniPath, "CLogo", "H", "0")
		ret = SetIniFile(sIniPath, "CLogo", "Align", "中央")
		
		Exit Sub
		
ErrorHandler: 
		MsgBox("エラーが発生しました(Plus130MyIni)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly + MsgBoxStyle.MsgBoxSetForeground, "エラー情報")
		Err.Clear()
	End Sub
	
	''' <summary>
	''' Writes three Border keys: style "none", width 0 and colour white (#FFFFFF). Any failure
	''' shows the message box and ends the sub.
	''' </summary>
	Private Sub Plus132ini(ByVal sIniPath As String)
        On Error GoTo ErrorHandler

		Dim ret As Integer
		ret = SetIniFile(sIniPath, "Border", "S", "none")
		ret = SetIniFile(sIniPath, "Border", "W", "0")
		ret = SetIniFile(sIniPath, "Border", "C", "#FFFFFF")
		
		Exit Sub
		
ErrorHandler: 
		MsgBox("エラーが発生しました(Plus132ini)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly + MsgBoxStyle.MsgBoxSetForeground, "エラー情報")
		Err.Clear()
	End Sub

    ''' <summary>
    ''' Writes the CHeight, CWidth and CPadding defaults. Each S and P switch is set to 1, with a
    ''' height of 45 and a width of 60.
    ''' </summary>
    Private Sub Plus142ini(ByVal sIniPath As String)
        On Error GoTo ErrorHandler

        Dim ret As Integer
        ret = SetIniFile(sIniPath, "CHeight", "S", "1")
        ret = SetIniFile(sIniPath, "CHeight", "H", "45")
        ret = SetIniFile(sIniPath, "CWidth", "S", "1")
        ret = SetIniFile(sIniPath, "CWidth", "W", "60")
        ret = SetIniFile(sIniPath, "CPadding", "P", "1")

        Exit Sub

ErrorHandler:
        MsgBox("エラーが発生しました(Plus142ini)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly + MsgBoxStyle.MsgBoxSetForeground, "エラー情報")
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Builds every folder path the program uses and stores it in mdlCapricorn. Nothing is created
    ''' here; MakeSpecialFolder does that.
    ''' </summary>
    Private Sub GetSpecialFolder()
        Try
            Dim strMyDocumentPath As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            ' The documents paths are joined with a literal backslash, while the application-data
            ' paths below use Path.Combine; both give the same separator here.
            mdlCapricorn.strMyDocumentPath = strMyDocumentPath & "\MQ SolmeLor"
            mdlCapricorn.strMyDocPath = mdlCapricorn.strMyDocumentPath & "\値札データ"
            Dim strApplicationDataPath As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData)
            mdlCapricorn.strApplicationDataPath = Path.Combine(strApplicationDataPath, "MQ SolmeLor")
            mdlCapricorn.strAppDataPath = Path.Combine(mdlCapricorn.strApplicationDataPath, "HpcMakerEx")
            mdlCapricorn.ProgramFilesPath = My.Computer.FileSystem.SpecialDirectories.ProgramFiles
        Catch ex As Exception
            ' The splash dialog is closed first so that the error message is not left behind it.
            If dlgSplash.Visible = True Then
                dlgSplash.Close()
            End If

            MsgBox("ご迷惑をおかけしています.(Main.GetSPF)" & vbCrLf &
                   "想定外の事象が発生しました。" & vbCrLf &
                   "番号: " & Str(Err.Number) & vbCrLf &
                   "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Scans rows from lngFindCount to the end and checks sub-items 1 through 5, skipping column 0.
    ''' InStr with CompareMethod.Text matches regardless of case and returns 0 when there is no
    ''' match. The first match selects and scrolls to the row and stops both loops.
    ''' </summary>
    Friend Sub FindNext()
        Try
            Dim i As Integer
            Dim intFound As Short
            Dim j As Short
            intFound = 0
            With Me.ListView1
                For i = lngFindCount To .Items.Count - 1 Step 1
                    For j = 1 To 5
                        ' Each row must have at least six sub-items; a shorter row throws, and the
                        ' Catch below reports it.
                        If InStr(1, .Items(i).SubItems(j).Text, strFind, CompareMethod.Text) <> 0 Then
                            .Items(i).Selected = True
                            .Items(i).Focused = True
                            .FocusedItem.EnsureVisible()
                            intFound = 1
                            ' The cursor moves past the hit so the next call continues from the
                            ' following row. For example, a match on row 3 sets lngFindCount to 4.
                            lngFindCount = i + 1
                            Exit For
                        End If
                    Next
                    If intFound = 1 Then
                        Exit For
                    End If
                Next
            End With
            ' When nothing is found, lngFindCount is left unchanged and blnEndFind tells the
            ' caller the search has run out.
            If intFound = 0 Then
                MsgBox("検索が終了しました.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "データ内検索")
                mdlCapricorn.blnEndFind = True
            End If
        Catch ex As Exception
            MsgBox("ご迷惑をおかけしています.(Main.FindNext)" & vbCrLf &
                   "想定外の事象が発生しました。" & vbCrLf &
                   "番号: " & Str(Err.Number) & vbCrLf &
                   "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
        End Try

    End Sub

    ''' <summary>
    ''' Searches backward, starting at the row just before lngFindCount. When lngFindCount is 0 the
    ''' loop body never runs and the search ends at once.
    ''' </summary>
    Friend Sub FindRev()
        Try
            Dim i As Integer
            Dim intFound As Short
            Dim j As Short
            intFound = 0
            With Me.ListView1
                i = lngFindCount
                Do Until i = 0
                    i = i - 1
                    For j = 1 To 5
                        If InStr(1, .Items(i).SubItems(j).Text, strFind, CompareMethod.Text) <> 0 Then
                            .Items(i).Selected = True
                            .Items(i).Focused = True
                            .FocusedItem.EnsureVisible()
                            intFound = 1
                            ' Unlike FindNext, the cursor is set to the hit itself, so the next
                            ' FindRev starts one row above it. For example, a cursor of 4 with a
                            ' hit on row 2 leaves lngFindCount at 2.
                            lngFindCount = i
                            Exit For
                        End If
                    Next
                    If intFound = 1 Then
                        Exit Do
                    End If
                Loop
            End With
            If intFound = 0 Then
                MsgBox("検索が終了しました.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "データ内検索")
                mdlCapricorn.blnEndFind = True
            End If
        Catch ex As Exception
            MsgBox("ご迷惑をおかけしています.(Main.FindRev)" & vbCrLf &
                   "想定外の事象が発生しました。" & vbCrLf &
                   "番号: " & Str(Err.Number) & vbCrLf &
                   "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
        End Try
	End Sub 
    ''' <summary>
    ''' 変更がある場合に保存確認をする
    ''' </summary>
    ''' <returns>続行なら 1/停止なら 0</returns>

    Private Function CheckSaveFile() As Short
        ' Starts by returning 1, so the caller continues. Answering No also returns 1 without
        ' saving and leaves blnChanged set, and MakeNewFile then resets it. Cancel, or any runtime
        ' error, returns 0.
        On Error GoTo ErrorHandler

        CheckSaveFile = 1
        Dim ret As Short = MsgBox("価格表の変更を保存しますか?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "変更保存の確認")

        If ret = MsgBoxResult.Yes Then
            'はいをクリックされたとき

            If strFileName = "" Then
                ' With no current file name the user must choose a CSV path first. If the dialog
                ' is cancelled, WriteFile is not called, blnChanged stays True and the check below
                ' returns 0.
                With SaveFileDialog1
                    .InitialDirectory = mdlCapricorn.strMyDocPath
                    .FileName = ""
                    .Filter = "CSVファイル(*.csv)|*.csv"
                    .DefaultExt = "csv"
                    .Title = "ファイルの保存"
                    .OverwritePrompt = True
                End With
                If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    strFileName = SaveFileDialog1.FileName
                    Me.WriteFile()
                End If
            ElseIf WriteFile() Then
                MsgBox(strFileName & " を上書き保存しました.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "上書き保存確認")
            End If
            ' WriteFile clears blnChanged once the file is written; a cancelled or failed save stops.
            If blnChanged Then CheckSaveFile = 0 : Exit Function
            blnChanged = False
        ElseIf ret = MsgBoxResult.Cancel Then
            'キャンセルがクリックされたとき
            CheckSaveFile = 0
            Exit Function
        End If

        Exit Function

ErrorHandler:
        CheckSaveFile = 0
        Err.Clear()
    End Function

    ''' <summary>
    ''' Returns 0 to stop the caller and 1 to continue: No, or Yes once the CSV is written.
    ''' </summary>
    Private Function CheckSaveExcelAsCsv() As Short
        ' Always asks for a new CSV path, because the loaded spreadsheet has no CSV name to
        ' overwrite. Both Yes with a written file and No clear blnChanged as well, so
        ' MakeNewFile's following CheckSaveFile prompt is skipped.
        On Error GoTo ErrorHandler

        CheckSaveExcelAsCsv = 1
        Dim intReturn As Short = MsgBox("ExcelファイルをCSV形式で保存しますか?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "CSVファイル保存の確認")
        If intReturn = MsgBoxResult.Yes Then
            'はいをクリックされたとき
            With SaveFileDialog1
                .InitialDirectory = mdlCapricorn.strMyDocPath
                .FileName = ""
                .Filter = "CSVファイル(*.csv)|*.csv"
                .DefaultExt = "csv"
                .Title = "ファイルの保存"
                .OverwritePrompt = True
            End With
            If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                strFileName = SaveFileDialog1.FileName
                Me.WriteFile()
            End If
            ' WriteFile clears blnBeExcel once the file is written; a cancelled or failed save stops.
            If blnBeExcel Then CheckSaveExcelAsCsv = 0 : Exit Function
            ' Dir returns only the name of the existing file, so the title shows the file name
            ' without its folder, while the status panel shows the full path.
            Me.Text = "はいぱー値札作成 EX [" & Dir(strFileName) & "]"
            _StatusBar1_Panel2.Text = strFileName
            mnuSave.Enabled = True
            blnChanged = False
            blnBeExcel = False
        ElseIf intReturn = MsgBoxResult.No Then
            'NOが押されたとき
            blnChanged = False
            blnBeExcel = False
        Else
            'キャンセルがクリックされたとき
            CheckSaveExcelAsCsv = 0
            Exit Function
        End If
        Exit Function

ErrorHandler:
        CheckSaveExcelAsCsv = 0
        Err.Clear()
    End Function

    ''' <summary>
    ''' Counts checked rows for the status bar. When no row is checked, the total row count is shown
    ''' instead, so an unchecked list reports every row. For example, 10 rows with 3 checked shows
    ''' 3, and with none checked it shows 10.
    ''' </summary>
    Friend Sub CountCheckedData()
        On Error GoTo ErrorHandler

        Dim i As Integer
        Dim ck As Integer
        With Me.ListView1
            ck = 0
            If .Items.Count = 0 Then
                Me.StatusBar1.Items(0).Text = "出力件数: " & 0
            Else
                For i = 0 To .Items.Count - 1
                    If .Items(i).Checked = True Then
                        ck = ck + 1
                    End If
                Next
                ' vbFalse is 0, so this tests whether the count of checked rows is zero.
                If ck = vbFalse Then
                    Me.StatusBar1.Items(0).Text = "出力件数: " & .Items.Count
                Else
                    Me.StatusBar1.Items(0).Text = "出力件数: " & ck
                End If
            End If
        End With
        Exit Sub

ErrorHandler:
        MsgBox("ご迷惑をおかけしています.(Main.CountCheckedData)" & vbCrLf &
               "想定外の事象が発生しました。" & vbCrLf &
               "番号: " & Str(Err.Number) & vbCrLf &
               "内容: " & Err.Description, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "エラー情報")
        Err.Clear()
    End Sub


    ''' <summary>
    ''' Moves a row by swapping the text of sub-items 1 to 5 and the checked state with the row
    ''' above, not by moving the ListViewItem. Column 0 therefore stays in place.
    ''' </summary>
    Private Sub ListMoveUp()
        ' With no row selected, or on the first row, which cannot move up, only focus is returned.
        If ListView1.SelectedItems.Count = 0 OrElse ListView1.SelectedItems(0).Index = 0 Then
            ListView1.Select()
            Exit Sub
        End If

        '変数宣言
        Dim strTmp(5) As String
        ' strTmp has indices 0 to 5, and only 1 to 5 are used, matching the swapped sub-items.
        Dim i As Integer
        Dim TgtItem As Integer
        Dim ck As Boolean

        Try
            With Me.ListView1
                'ListItemを上に移動
                TgtItem = .SelectedItems(0).Index - 1
                For i = 1 To 5
                    strTmp(i) = .SelectedItems(0).SubItems(i).Text
                Next
                ck = .SelectedItems(0).Checked
                For i = 1 To 5
                    .SelectedItems(0).SubItems(i).Text = .Items(TgtItem).SubItems(i).Text
                    .Items(TgtItem).SubItems(i).Text = strTmp(i)
                Next
                .SelectedItems(0).Checked = .Items(TgtItem).Checked
                .Items(TgtItem).Checked = ck
                ' Selecting the target row makes the selection follow the moved data. It also
                ' raises SelectedIndexChanged, which calls SetTextBox and enables the row
                ' commands.
                .Items(TgtItem).Selected = True
                mdlCapricorn.blnChanged = True
                ' Save is only offered when the list already has a file name; otherwise saving
                ' goes through the save dialog.
                If strFileName <> "" Then
                    mnuSave.Enabled = True
                End If
                .EnsureVisible(TgtItem)
            End With
        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & "発生場所:frmMain_ListItemUp" & vbCrLf & "エラー内容:" & ex.Message,
                           "エラー情報",
                           MessageBoxButtons.OK,
                           MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors ListMoveUp, swapping with the row below. The guard stops on the last row, where
    ''' Index equals Items.Count - 1.
    ''' </summary>
    Private Sub ListMoveDown()
        If ListView1.SelectedItems.Count = 0 OrElse ListView1.SelectedItems(0).Index = ListView1.Items.Count - 1 Then
            ListView1.Select()
            Exit Sub
        End If
        '変数宣言
        Dim strTmp(5) As String
        Dim i As Integer
        Dim TgtItem As Integer
        Dim ck As Boolean

        Try
            With Me.ListView1
                'ListItemを下に移動
                TgtItem = .SelectedItems(0).Index + 1
                For i = 1 To 5
                    strTmp(i) = .SelectedItems(0).SubItems(i).Text
                Next
                ck = .SelectedItems(0).Checked
                For i = 1 To 5
                    .SelectedItems(0).SubItems(i).Text = .Items(TgtItem).SubItems(i).Text
                    .Items(TgtItem).SubItems(i).Text = strTmp(i)
                Next
                .SelectedItems(0).Checked = .Items(TgtItem).Checked
                .Items(TgtItem).Checked = ck
                .Items(TgtItem).Selected = True
                mdlCapricorn.blnChanged = True
                If strFileName <> "" Then
                    mnuSave.Enabled = True
                End If
                .EnsureVisible(TgtItem)
            End With
        Catch ex As Exception
            MessageBox.Show("ご迷惑をおかけします.エラーが発生しました." & vbCrLf & "発生場所:frmMain_ListItemDown" & vbCrLf & "エラー内容:" & ex.Message,
                           "エラー情報",
                           MessageBoxButtons.OK,
                           MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Creates each stored folder when it is missing, parents before children. The folders depend
    ''' on the paths set by GetSpecialFolder.
    ''' </summary>
    Private Sub MakeSpecialFolder()
        Try
            If System.IO.Directory.Exists(mdlCapricorn.strMyDocumentPath) = False Then
                System.IO.Directory.CreateDirectory(mdlCapricorn.strMyDocumentPath)
            End If
            If System.IO.Directory.Exists(mdlCapricorn.strMyDocPath) = False Then
                System.IO.Directory.CreateDirectory(mdlCapricorn.strMyDocPath)
            End If
            If System.IO.Directory.Exists(mdlCapricorn.strApplicationDataPath) = False Then
                System.IO.Directory.CreateDirectory(mdlCapricorn.strApplicationDataPath)
            End If
            If System.IO.Directory.Exists(mdlCapricorn.strAppDataPath) = False Then
                System.IO.Directory.CreateDirectory(mdlCapricorn.strAppDataPath)
            End If
            ' The BarCode folder is filled from the startup folder only when it is first created,
            ' so later changes under the startup folder are not copied again.
            If System.IO.Directory.Exists(mdlCapricorn.strAppDataPath & "\BarCode") = False Then
                System.IO.Directory.CreateDirectory(mdlCapricorn.strAppDataPath & "\BarCode")
                My.Computer.FileSystem.CopyDirectory(System.Windows.Forms.Application.StartupPath & "\BarCode", mdlCapricorn.strAppDataPath & "\BarCode")

            End If
            ' The sample CSV is copied only if it is missing from the data folder and present
            ' beside the program, so an existing copy is never overwritten.
            If System.IO.File.Exists(mdlCapricorn.strMyDocPath & "\sample.csv") = False Then
                If System.IO.File.Exists(Application.StartupPath & "\sample.csv") = True Then
                    System.IO.File.Copy(Application.StartupPath & "\sample.csv", mdlCapricorn.strMyDocPath & "\sample.csv")
                End If
            End If

        Catch ex As Exception
            If dlgSplash.Visible = True Then
                dlgSplash.Close()
            End If

            MsgBox("ご迷惑をおかけしています.(MakeSpecialFolder)" & vbCrLf &
                   "想定外の事象が発生しました。" & vbCrLf &
                   "番号: " & Str(Err.Number) & vbCrLf &
                   "内容: " & Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxSetForeground, "エラー情報")
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Clicks on column 0 are ignored. Assigning a new ListViewItemSorter makes the ListView sort
    ''' at once by the clicked column, and afterwards the focused row is scrolled back into view.
    ''' </summary>
    Private Sub ListView1_ColumnClick1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        If e.Column = 0 Then
            Exit Sub
        End If

        ListView1.ListViewItemSorter = New ListViewItemComparer(e.Column)
        If ListView1.FocusedItem IsNot Nothing Then
            ListView1.FocusedItem.EnsureVisible()
        End If
    End Sub

    ''' <summary>
    ''' Repeats the counting in CountCheckedData on every check change. The check-all and
    ''' uncheck-all commands therefore recount the whole list once per row.
    ''' </summary>
    Private Sub ListView1_ItemChecked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles ListView1.ItemChecked
        Try
            Dim i As Integer
            Dim ck As Integer
            With Me.ListView1
                ck = 0
                If .Items.Count = 0 Then
                    Me.StatusBar1.Items(0).Text = "出力件数: " & 0
                Else
                    For i = 0 To .Items.Count - 1
                        If .Items(i).Checked = True Then
                            ck = ck + 1
                        End If
                    Next
                    If ck = vbFalse Then
                        Me.StatusBar1.Items(0).Text = "出力件数: " & .Items.Count
                    Else
                        Me.StatusBar1.Items(0).Text = "出力件数: " & ck
                    End If
                End If
            End With
        Catch ex As Exception
            MsgBox("ご迷惑をおかけしています.(Main.CountCheckedData)" & vbCrLf &
               "想定外の事象が発生しました。" & vbCrLf &
               "番号: " & Str(Err.Number) & vbCrLf &
               "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' On right-click the context menu is attached to the whole form, and only when the list has
    ''' rows. Nothing here detaches it again.
    ''' </summary>
    Private Sub ListView1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDown
        If e.Button = MouseButtons.Right Then
            If ListView1.Items.Count <> 0 Then
                Me.ContextMenuStrip = Me.ContextMenuStrip1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the edit boxes through SetTextBox and enables the row commands. ListMoveUp and
    ''' ListMoveDown check the selection themselves, so enabling them here does not require a valid
    ''' row.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        SetTextBox()
        cmdDelete.Enabled = True
        mnuDelData.Enabled = True
        cmd新規.Enabled = True
        mnuNewData.Enabled = True
        cmdUp.Enabled = True
        cmdDown.Enabled = True
        mnuUp.Enabled = True
        mnuDown.Enabled = True
        ListView1.Focus()
    End Sub

    Private Sub すべてのチェックを解除ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles すべてのチェックを解除ToolStripMenuItem.Click
        Cursor.Current = Cursors.WaitCursor
        ' ListView オブジェクトの再描画を停止します
        With Me.ListView1
            ' BeginUpdate only stops repainting; each Checked change still raises ItemChecked.
            .BeginUpdate()
            Dim i As Integer
            For i = 0 To .Items.Count - 1
                .Items(i).Checked = False
            Next i
            '再描画を再開します
            .EndUpdate()
        End With
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub すべてにチェックToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles すべてにチェックToolStripMenuItem.Click
        Cursor.Current = Cursors.WaitCursor
        ' ListView オブジェクトの再描画を停止します
        With Me.ListView1
            ' Same batching as the uncheck-all command, setting every row to checked.
            .BeginUpdate()
            Dim i As Integer
            For i = 0 To .Items.Count - 1
                .Items(i).Checked = True
            Next i
            '再描画を再開します
            .EndUpdate()
        End With
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub txtBarCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBarCode.KeyPress
        ' Only the digits 0 to 9 and Backspace get through. Control keys such as Ctrl+V produce
        ' characters below "0", so they are blocked too.
        If ((e.KeyChar < "0" Or e.KeyChar > "9")) And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If

    End Sub

    Private Sub txt価格_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt価格.KeyPress
        ' Rejects everything from space up to just before "-" (including "," and "+"), everything
        ' above "9", and "/". This lets "-", "." and digits through, as well as control characters
        ' below space, such as Backspace.
        If (e.KeyChar >= " " And e.KeyChar < "-") Or (e.KeyChar > "9") Or (e.KeyChar = "/") Then
            e.Handled = True
        End If
        ' The reset runs even for a rejected key. The other price box and the tax label are
        ' cleared, and intWhichText records that this box was edited last (0 here, 1 for txt本体価格).
        txt本体価格.Text = ""
        lbl消費税.Text = ""
        intWhichText = 0
        cmdCalc.Enabled = True
        mnuCalcData.Enabled = True
    End Sub


    Private Sub txt商品名_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt商品名.KeyPress
        ' Chr(44) is a comma and Chr(34) a double quote. Both carry meaning in the CSV files that
        ' the list is saved as, so they are kept out of this field.
        If e.KeyChar = Chr(44) Or e.KeyChar = Chr(34) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txt品番_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt品番.KeyPress
        ' Same comma and quote filter as the product-name box.
        If e.KeyChar = Chr(44) Or e.KeyChar = Chr(34) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txt本体価格_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt本体価格.KeyPress
        ' Same character filter as txt価格. The reset clears the price box instead and sets
        ' intWhichText to 1.
        If (e.KeyChar >= " " And e.KeyChar < "-") Or (e.KeyChar > "9") Or (e.KeyChar = "/") Then
            e.Handled = True
        End If
        txt価格.Text = ""
        lbl消費税.Text = ""
        cmdCalc.Enabled = True
        mnuCalcData.Enabled = True
        intWhichText = 1
    End Sub

    Private Sub cmd新規_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd新規.Click
        NewData()
    End Sub

    Private Sub cmdDelete_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        DelData()
    End Sub

    Private Sub cmdPutGrid_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPutGrid.Click
        PutData()
    End Sub

    Private Sub cmdCalc_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalc.Click
        CalcData()
    End Sub

    Private Sub txt備考_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt備考.KeyPress
        ' Same comma and quote filter as the other free-text boxes.
        If e.KeyChar = Chr(44) Or e.KeyChar = Chr(34) Then
            e.Handled = True
        End If
    End Sub


    Private Sub _OptionType_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _OptionType_0.CheckedChanged
        ' Limits barcode entry to 12 digits for the first type option. MaxLength does not shorten
        ' text already in the box.
        txtBarCode.MaxLength = 12
    End Sub

    Private Sub _OptionType_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _OptionType_1.CheckedChanged
        ' Limits barcode entry to 7 digits for the second type option.
        txtBarCode.MaxLength = 7
    End Sub

    Private Sub cmdUp_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUp.Click
        ListMoveUp()
    End Sub


    Private Sub cmdDown_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDown.Click
        ListMoveDown()
    End Sub

    ''' <summary>
    ''' A data set loaded from a spreadsheet is offered as a CSV first, and any other unsaved change
    ''' is offered next. A 0 from either prompt cancels the new list. The error trap is armed only
    ''' after the prompts, which handle their own errors.
    ''' </summary>
    Private Sub MakeNewFile()
        Dim ret As Short
        If blnBeExcel = True Then
            ret = CheckSaveExcelAsCsv()
            If ret = 0 Then
                Exit Sub
            End If
        End If
        If mdlCapricorn.blnChanged = True Then
            ret = CheckSaveFile()
            If ret = 0 Then
                'キャンセルがクリックされたとき
                Exit Sub
            End If
        End If
        On Error GoTo Err_Sub
        With ListView1
            ' Clearing the items leaves the ListView without rows, so the status count shows
            ' "(なし)" rather than a number.
            .Items.Clear()
        End With
        Call ClearTextBox()
        strFileName = ""
        Me.Text = "はいぱー値札作成 EX [新規]"
        _StatusBar1_Panel2.Text = ""
        Me.StatusBar1.Items(0).Text = "出力件数: (なし)"
        mdlCapricorn.blnChanged = False
        ' Save is disabled and every row command is turned off until the list has data and a
        ' selection again.
        mnuSave.Enabled = False
        cmd新規.Enabled = False
        mnuNewData.Enabled = False
        cmdDelete.Enabled = False
        mnuDelData.Enabled = False
        cmdCalc.Enabled = False
        mnuCalcData.Enabled = False
        cmdUp.Enabled = False
        cmdDown.Enabled = False
        mnuUp.Enabled = False
        mnuDown.Enabled = False
        Exit Sub

Err_Sub:
        MsgBox("エラーが発生しました(main.MakeNew)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "エラー情報")
        ' On failure the file name, the spreadsheet name and both flags are reset, so no later
        ' save prompt refers to a half-cleared list.
        strFileName = ""
        excelFileName = ""
        mdlCapricorn.blnChanged = False
        blnBeExcel = False
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Selects the first row and loads it into the edit boxes; an empty list is left untouched.
    ''' </summary>
    Private Sub FocusListview()
        If Me.ListView1.Items.Count > 0 Then
            Me.ListView1.Items(0).Selected = True
            Me.ListView1.Focus()
            Call SetTextBox()
        End If
    End Sub

End Class
