' Handles the main window's menu and toolbar commands for a product list kept in ListView1 and
' saved as comma-separated files. Open reads a file into the list through ReadFile, and Save and
' Save As write it back through WriteFile, with ReplaceComma cleaning each text field first; all
' of these work on the shared strFileName, so it must be set before they run. Shared flags tie the
' commands together: blnChanged marks unsaved edits, blnBeExcel marks data that came from a
' spreadsheet, and blnExistData tells the label dialogs whether the list has rows. Most other
' handlers pass straight on to dialogs or to list-editing routines of the form.
Imports Microsoft.VisualBasic.Compatibility

Partial Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナにより生成されたコード "

#End Region

    Public Sub mnuCalcData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCalcData.Click
        CalcData()
    End Sub

    ''' <summary>
    ''' Serves both the menu item and the toolbar button. With rows in the list it sets
    ''' blnExistData, enables the create button and the ten count inputs on frmNefuda, then opens
    ''' the dialog through ShowNefudaDialog. With an empty list it warns, disables the same controls
    ''' and still opens the form, so the dialog's controls always match the current row count.
    ''' </summary>
    Public Sub mnuCyoufu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCyoufu.Click, cmdCyofu.Click
        If ListView1.Items.Count <> 0 Then
            blnExistData = True
            With frmNefuda
                .cmd作成.Enabled = True
                .NUDCCount_0.Enabled = True
                .NUDCCount_1.Enabled = True
                .NUDCCount_2.Enabled = True
                .NUDCCount_3.Enabled = True
                .NUDCCount_4.Enabled = True
                .NUDCCount_5.Enabled = True
                .NUDCCount_6.Enabled = True
                .NUDCCount_7.Enabled = True
                .NUDCCount_8.Enabled = True
                .NUDCCount_9.Enabled = True
            End With
            ShowNefudaDialog()
        Else
            MsgBox("データリストにデータがありません.", MsgBoxStyle.Information, "値札作成")
            blnExistData = False
            With frmNefuda
                .cmd作成.Enabled = False
                .NUDCCount_0.Enabled = False
                .NUDCCount_1.Enabled = False
                .NUDCCount_2.Enabled = False
                .NUDCCount_3.Enabled = False
                .NUDCCount_4.Enabled = False
                .NUDCCount_5.Enabled = False
                .NUDCCount_6.Enabled = False
                .NUDCCount_7.Enabled = False
                .NUDCCount_8.Enabled = False
                .NUDCCount_9.Enabled = False
            End With
            ' The empty case opens frmNefuda directly instead of going through ShowNefudaDialog.
            frmNefuda.ShowDialog()

        End If
    End Sub

    ''' <summary>
    ''' Follows the same pattern for the ledger dialog: the list's row count decides blnExistData
    ''' and whether frmDaicyo's create button is usable, and the dialog opens either way.
    ''' </summary>
    Public Sub mnuDaicyo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDaicyo.Click, cmdDaicyo.Click
        If ListView1.Items.Count <> 0 Then
            blnExistData = True
            frmDaicyo.cmd作成.Enabled = True
            frmDaicyo.ShowDialog()
        Else
            MsgBox("データリストにデータがありません.", MsgBoxStyle.Information, "商品台帳作成")
            blnExistData = False
            frmDaicyo.cmd作成.Enabled = False
            frmDaicyo.ShowDialog()
        End If
    End Sub

    Public Sub mnuDelData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDelData.Click
        DelData()
    End Sub

    Public Sub mnuDown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDown.Click
        ListMoveDown()
    End Sub

    ''' <summary>
    ''' The menu item and the quit button both go through Me.Close, so they share whatever the form
    ''' does on closing.
    ''' </summary>
    Public Sub mnuEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEnd.Click, cmdQuit.Click
        Me.Close()
    End Sub

    Public Sub mnuFind_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFind.Click
        If ListView1.Items.Count = 0 Then
            MsgBox("検索するデータがありません", MsgBoxStyle.Information, "はいぱー宛名ラベル作成")
            Exit Sub
        End If
        Try
            ' The search starts from the focused row only when that row is also selected; with no
            ' focus, or with focus on an unselected row, lngFindCount starts at 0, the first row.
            ' For example, focus on selected row 7 gives a start index of 7.
            If ListView1.FocusedItem Is Nothing OrElse ListView1.FocusedItem.Selected = False Then
                lngFindCount = 0
            Else
                lngFindCount = ListView1.FocusedItem.Index
            End If
            ' Show returns at once and leaves the dialog open, so the menu item is turned off
            ' here; this handler does not turn it back on.
            mnuFind.Enabled = False
            dlgSearch.Show()
        Catch ex As Exception
            MsgBox("ご迷惑をおかけしています.(main.mnuFind_Click)" & vbCrLf & _
                    "想定外の事象が発生しました。" & vbCrLf & _
                    "番号: " & Str(Err.Number) & vbCrLf & _
                    "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
            ' Closing the dialog may itself fail, so that second error is swallowed after the
            ' first message has been shown.
            Try
                dlgSearch.Close()
            Catch ex2 As Exception
            End Try
        End Try

    End Sub

    Public Sub mnuFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFile.Click
        ' Save is enabled only when there are unsaved changes and a file name to save to. Changes
        ' with no file name leave the item as it was, and no changes always disable it.
        If blnChanged = True Then
            If Not String.IsNullOrEmpty(strFileName) Then
                mnuSave.Enabled = True
            End If
        Else
            mnuSave.Enabled = False
        End If
    End Sub

    Public Sub mnuGridFont_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGridFont.Click
        dlgView.ShowDialog()
    End Sub

    Public Sub mnuMakeCD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMakeCD.Click
        Dim i As Integer
        Dim s As Short
        Dim strCD As String

        Dim blnAdded As Boolean
        s = MsgBox("JANコードにチェックディジットが無い場合(桁数が12もしくは７)" & vbCrLf & _
                    "リスト上のデータにチェックディジットを付加します." & vbCrLf & _
                    "よろしいですか?", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, _
                    "チェックディジット一括挿入")
        ' MsgBox returns the button that was pressed; Cancel stops before any row is touched.
        If s = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        Try
            lngCDCount = 0
            blnAdded = False

            With ListView1
                '計算実行
                For i = 0 To .Items.Count - 1
                    ' Only rows whose barcode column is numeric are considered. When GetCheckDigit
                    ' returns a non-empty string, that string is appended to the existing code
                    ' text and the row counts as changed.
                    If IsNumeric(.Items.Item(i).SubItems(5).Text) Then
                        strCD = GetCheckDigit(.Items.Item(i).SubItems(5).Text)
                        If strCD <> "" Then
                            '  計算終了

                            If .Items(i).SubItems.Count > 5 Then
                                .Items.Item(i).SubItems(5).Text = .Items.Item(i).SubItems(5).Text & strCD
                            Else
                                .Items.Item(i).SubItems.Insert(5, _
                                    New ListViewItem.ListViewSubItem(Nothing, .Items.Item(i).SubItems(5).Text & strCD))
                            End If
                            blnAdded = True
                        End If
                    End If
                    ' DoEvents keeps the window responsive during long lists and also lets other
                    ' UI events run while the loop is still going.
                    System.Windows.Forms.Application.DoEvents()
                Next
            End With
            ' blnAdded, not lngCDCount, decides which message appears; the count shown is whatever
            ' lngCDCount holds after the loop, having been reset to 0 above.
            If blnAdded Then
                blnChanged = True
                MsgBox(lngCDCount & " 件のチェックディジットを付加しました.", MsgBoxStyle.Information, "チェックディジット一括挿入")
            Else
                MsgBox("対象が見つかりませんでした.", MsgBoxStyle.Information, "チェックディジット一括挿入")
            End If
            SetTextBox()
        Catch ex As Exception
            MsgBox("ご迷惑をおかけしています.(main.makecd)" & vbCrLf & _
                    "想定外の事象が発生しました。" & vbCrLf & _
                    "番号: " & Str(Err.Number) & vbCrLf & _
                    "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
        End Try

    End Sub

    Public Sub mnuNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNew.Click
        MakeNewFile()
    End Sub

    Public Sub mnuNewData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNewData.Click
        NewData()
    End Sub

    Public Sub mnuOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOpen.Click
        Dim s As Short
        ' Unsaved spreadsheet data is checked first, then ordinary unsaved changes. A return of 0
        ' from either check cancels the open before the file dialog appears.
        If blnBeExcel = True Then
            s = CheckSaveExcelAsCsv()
            If s = 0 Then Exit Sub
        End If

        If blnChanged = True Then
            s = CheckSaveFile()
            If s = 0 Then Exit Sub
        End If

        Try
            With OpenFileDialog1
                .FileName = ""
                .InitialDirectory = strMyDocPath
                .Filter = "CSVファイル(*.csv)|*.csv"
                .Title = "ファイルを開く"
                .CheckFileExists = True
                .CheckPathExists = True
                .ShowReadOnly = False
            End With
            If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then
                Exit Sub
            End If

            ' strFileName is set before ReadFile because ReadFile opens whatever name it holds.
            strFileName = OpenFileDialog1.FileName
            ClearTextBox()
            Me.Text = "はいぱー値札作成 EX [" & Dir(strFileName) & "]"

            _StatusBar1_Panel2.Text = strFileName
            mnuSave.Enabled = True
            ' blnChanged is cleared before reading; ReadFile sets it again if any record's barcode
            ' field is empty, so such a file opens already marked as changed.
            blnChanged = False
            Cursor.Current = Cursors.WaitCursor
            Call ReadFile()
            Call CountCheckedData()
            Call SetTextBox()
            ' The editing commands become usable only after a file has been loaded.
            cmd新規.Enabled = True
            mnuNewData.Enabled = True
            cmdDelete.Enabled = True
            mnuDelData.Enabled = True
            cmdUp.Enabled = True
            cmdDown.Enabled = True
            mnuUp.Enabled = True
            mnuDown.Enabled = True
            blnBeExcel = False
            Cursor.Current = Cursors.Default
            ListView1.Focus()
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MsgBox("エラーが発生しました(main.mnuOpen)" & vbCrLf & _
                    "エラー番号: " & Str(Err.Number) & vbCrLf & _
                    "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
            ' On failure the file names are cleared and the list counts as unchanged.
            strFileName = ""
            excelFileName = ""
            blnChanged = False
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds ListView1 from the CSV named by strFileName, one list row per record, then loads
    ''' the tax rate into the status bar and the combo box. Every failure is reported by its error
    ''' number and then ends in MakeNewFile.
    ''' </summary>
    Private Sub ReadFile()
        Dim intRow As Short
        Dim intPrice As Integer
        Dim strHinban As String = ""
        Dim strHinmei As String = ""
        Dim FileNo As Short
        Dim strBikou As String = ""
        Dim strCD As String = ""

        Try
            ' The form is disabled while reading, because the DoEvents call in the loop would
            ' otherwise let the user act on a half-built list.
            Enabled = False
            intRow = 0
            With ListView1
                .BeginUpdate()
                .Items.Clear()
                ' A sort left by a column click would move each row as it is inserted, before its
                ' columns are set; the list keeps the file's order.
                .ListViewItemSorter = Nothing
                FileNo = FreeFile() '空いているファイルNoを取得
                intRow = 0
                Call FileOpen(FileNo, strFileName, OpenMode.Input) 'ファイルがオープン中の場合はエラー

                ' Each record is five comma-separated fields read in order: code, name, price,
                ' note and barcode. A price that is not a whole number raises error 13, which the
                ' handler below reports as a data-format problem.
                Do While Not EOF(FileNo)

                    Input(FileNo, strHinban)
                    Input(FileNo, strHinmei)
                    Input(FileNo, intPrice)
                    Input(FileNo, strBikou)
                    Input(FileNo, strCD)

                    ' intRow is both the insert position and the row number shown in column 0,
                    ' e.g. intRow 0 becomes row "1".
                    .Items.Insert(intRow, VB6.Format(intRow + 1, "##0"))

                    ' A newly inserted item holds only its row-number text, so columns 1 to 5 are
                    ' normally added with Insert; the Count check overwrites the text instead if a
                    ' subitem already exists at that position.
                    If .Items(intRow).SubItems.Count > 1 Then
                        .Items(intRow).SubItems(1).Text = strHinban
                    Else
                        .Items(intRow).SubItems.Insert(1, _
                            New ListViewItem.ListViewSubItem(Nothing, strHinban))
                    End If

                    If .Items(intRow).SubItems.Count > 2 Then
                        .Items(intRow).SubItems(2).Text = strHinmei
                    Else
                        .Items(intRow).SubItems.Insert(2, _
                            New ListViewItem.ListViewSubItem(Nothing, strHinmei))
                    End If

                    If .Items(intRow).SubItems.Count > 3 Then
                        ' Prices are stored as display text with thousands separators, for example
                        ' 1200 becomes "1,200". WriteFile removes the separators for its numeric
                        ' check when saving.
                        .Items(intRow).SubItems(3).Text = VB6.Format(intPrice, "#,##0")
                    Else
                        .Items(intRow).SubItems.Insert(3, _
                            New ListViewItem.ListViewSubItem(Nothing, VB6.Format(intPrice, "#,##0")))
                    End If

                    If .Items(intRow).SubItems.Count > 4 Then
                        .Items(intRow).SubItems(4).Text = strBikou
                    Else
                        .Items(intRow).SubItems.Insert(4, _
                            New ListViewItem.ListViewSubItem(Nothing, strBikou))
                    End If

                    ' The barcode field ends in a marker character that WriteFile appends, and
                    ' here a non-digit last character is dropped. For example, "4901234567894B"
                    ' loads as "4901234567894", and a saved empty barcode, written as "B", loads
                    ' as an empty string.
                    If strCD <> "" Then
                        If Not IsNumeric(Microsoft.VisualBasic.Right(strCD, 1)) Then
                            If .Items(intRow).SubItems.Count > 5 Then
                                .Items(intRow).SubItems(5).Text = Mid(strCD, 1, Len(strCD) - 1)
                            Else
                                .Items(intRow).SubItems.Insert(5, _
                                    New ListViewItem.ListViewSubItem(Nothing, Mid(strCD, 1, Len(strCD) - 1)))
                            End If
                        Else
                            If .Items(intRow).SubItems.Count > 5 Then
                                .Items(intRow).SubItems(5).Text = strCD
                            Else
                                .Items(intRow).SubItems.Insert(5, _
                                             New ListViewItem.ListViewSubItem(Nothing, strCD))
                            End If
                        End If
                    Else
                        ' An empty field means the record had no marker, so an empty column is
                        ' added and the list is marked as changed.
                        If .Items(intRow).SubItems.Count > 5 Then
                            .Items(intRow).SubItems(5).Text = ""
                        Else
                            .Items(intRow).SubItems.Insert(5, _
                                         New ListViewItem.ListViewSubItem(Nothing, ""))
                        End If
                        blnChanged = True
                    End If

                    intRow = intRow + 1
                    System.Windows.Forms.Application.DoEvents()
                Loop

                Call FileClose(FileNo)
                .EndUpdate()
            End With
            Enabled = True
            Cursor.Current = Cursors.Default
            FocusListview()

            ' The tax rate is read after the rows and shown as a percentage; for example, a curTax
            ' of 0.085 is displayed as "8.5%".
            Call GetTaxIni()
            ToolStripStatusTax.Text = "消費税率 " & _
                    Format((curTax * 100), "###,###,##0.##") & "%"
            ComboBoxTax.Text = Format((curTax * 100), "###,###,##0.##") & "%"

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            Enabled = True

            Call FileClose(FileNo)
            With ListView1
                .EndUpdate()
            End With

            Select Case Err.Number
                Case 13
                    MsgBox("エラーが発生しました(main.ReadFile)" & vbCrLf & _
                            "読み込んだデータが「はいぱー値札作成 EX」のデータ形式を満たしているか確認してください." & vbCrLf & vbCrLf & _
                            "エラー番号: " & Str(Err.Number) & vbCrLf & _
                            "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
                ' Error 75 is a path or file access error, reported to the user as the data being
                ' in use by another program.
                Case 75
                    MsgBox("エラーが発生しました(main.ReadFile)" & vbCrLf & _
                            "他のプログラムでデータは使用中です." & vbCrLf & vbCrLf & _
                            "エラー番号: " & Str(Err.Number) & vbCrLf & _
                            "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
                Case Else
                    MsgBox("エラーが発生しました(main.ReadFile)" & vbCrLf & _
                            "エラー番号: " & Str(Err.Number) & vbCrLf & _
                            "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
            End Select
            Call MakeNewFile()

        End Try

    End Sub

    ''' <summary>
    ''' Writes the list to strFileName. Returns True once the file is written; a failure is shown
    ''' here and returns False.
    ''' </summary>
    Private Function WriteFile() As Boolean

        Dim i As Integer
        Dim FileNo As Short
        Dim intPrice As Integer
        Dim strHinban As String
        Dim strHinmei As String
        Dim strBikou As String
        Dim strCD As String

        FileNo = FreeFile() '空いているファイルNoを取得

        Cursor.Current = Cursors.WaitCursor
        Enabled = False

        Try
            Call FileOpen(FileNo, strFileName, OpenMode.Output)
            With ListView1
                For i = 0 To .Items.Count - 1
                    strHinban = ReplaceComma(.Items.Item(i).SubItems(1).Text)
                    strHinmei = ReplaceComma(.Items.Item(i).SubItems(2).Text)
                    ' Commas are removed only for the numeric test; a price that fails it is saved
                    ' as 0.
                    If IsNumeric(Replace(.Items.Item(i).SubItems(3).Text, ",", "")) Then
                        intPrice = CInt(.Items.Item(i).SubItems(3).Text)
                    Else
                        intPrice = 0
                    End If
                    strBikou = ReplaceComma(.Items.Item(i).SubItems(4).Text)
                    ' A "B" is appended to every barcode before writing, so the field is never
                    ' empty in the file; ReadFile drops that non-digit last character when
                    ' loading.
                    strCD = ReplaceComma(.Items.Item(i).SubItems(5).Text & "B")
                    ' WriteLine writes the five values separated by commas, with strings in
                    ' quotes, in the same order that ReadFile's Input calls read them back.
                    WriteLine(FileNo, strHinban, strHinmei, intPrice, strBikou, strCD)
                    System.Windows.Forms.Application.DoEvents()
                Next
            End With
            Call FileClose(FileNo)

            '消費税データを書き込み
            If blnBeExcel = True Then
                ' Data that came from a spreadsheet is reloaded from the CSV that was just
                ' written, so the list shows what the file now holds.
                ReadFile()
            End If
            ' SetTaxIni runs after the optional reload, and that reload itself calls GetTaxIni.
            Call SetTaxIni()
            Cursor.Current = Cursors.Default
            Enabled = True
            blnBeExcel = False
            blnChanged = False
            FocusListview()
            WriteFile = True
        Catch ex As Exception
            Call FileClose(FileNo)
            Cursor.Current = Cursors.Default
            Enabled = True

            ' Error 70 is "permission denied", which the message presents as the file being open
            ' in another program.
            If Err.Number = 70 Then
                MsgBox("上書きできませんでした.当該ファイル( " & Dir(strFileName) & " )を" & vbCrLf & _
                    "他のソフトで編集中でないか確認してください.", MsgBoxStyle.Critical, "ファイル保存")
            Else
                MsgBox("エラーが発生しました(main.WriteFile)" & vbCrLf & _
                    "エラー番号: " & Str(Err.Number) & vbCrLf & _
                    "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")

            End If
        End Try

    End Function

    ''' <summary>
    ''' Prepares one text field for the CSV: commas become a middle dot, and double and single
    ''' quotes are removed, so a field cannot split or requote when Input reads it back. For
    ''' example, A,"B" becomes A・B. An empty string returns empty, and if the replacing fails the
    ''' input is returned unchanged.
    ''' </summary>
    Private Function ReplaceComma(ByVal s As String) As String

        Dim st As String = ""

        If s = "" Then
            ReplaceComma = ""
            Exit Function
        End If

        Try
            st = Replace(s, ",", "・")
            st = Replace(st, """", "")
            st = Replace(st, "'", "")
            ReplaceComma = st
        Catch ex As Exception
            ReplaceComma = s
        End Try

    End Function

    Public Sub mnuPutData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPutData.Click
        PutData()
    End Sub

    Public Sub mnuReadMe_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuReadMe.Click
        Dim sc As Integer

        Try
            ' Any failure here, whether an exception or a return of 32 or less, ends in the same
            ' message about the readme file.
            sc = ShellExecute(Me.Handle.ToInt32, "open", My.Application.Info.DirectoryPath & "\readme.txt", "", "", SW_SHOWNORMAL)
            ' ShellExecute reports a missing file by a return value of 32 or less, not by an error.
            If sc <= 32 Then Err.Raise(53)

        Catch ex As Exception
            MsgBox("readme.txt が存在しないか" & vbCrLf & _
                "もしくはシステム対応していません", MsgBoxStyle.Critical, "Readme.txtを開く")
        End Try

    End Sub

    Public Sub mnuReg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuReg.Click
        ' dlgReg is shown modally, so blnRegisted is read only after that dialog has closed.
        VB6.ShowForm(dlgReg, VB6.FormShowConstants.Modal, Me)
        If blnRegisted = True Then
            Me.Text = "はいぱー値札作成 EX ご登録ありがとうございました"
            blnInTrial = True
            mnuReg.Enabled = False
        End If
    End Sub

    Public Sub mnuSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSave.Click
        Call ClearTextBox()
        ' A failed write keeps the changes marked, so the save prompts still come.
        If WriteFile() Then blnChanged = False
    End Sub

    Public Sub mnuSaveAs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSaveAs.Click

        ' Errors from the dialog or from the path handling jump to ErrorHandler; a failure inside
        ' WriteFile is shown there and comes back as False instead.
        On Error GoTo ErrorHandler

        With SaveFileDialog1
            .InitialDirectory = strMyDocPath
            .Filter = "CSVファイル(*.csv)|*.csv"
            .DefaultExt = "csv"
            .FileName = ""
            .Title = "ファイルの保存"
            .OverwritePrompt = True
            ' Cancelling the dialog leaves strFileName, the title and the changed flag untouched.
            If .ShowDialog() <> DialogResult.OK Then
                Exit Sub
            End If
        End With

        ' WriteFile saves to strFileName, so the chosen path must be stored before the call. A failed
        ' write puts the previous name back and leaves the title and the changed flag as they were.
        Dim strOldName As String = strFileName
        strFileName = SaveFileDialog1.FileName

        Call ClearTextBox()
        If Not WriteFile() Then strFileName = strOldName : Exit Sub
        Me.Text = "はいぱー値札作成 EX [" & Dir(strFileName) & "]"

        _StatusBar1_Panel2.Text = strFileName
        mnuSave.Enabled = True
        blnChanged = False

        Exit Sub

ErrorHandler:
        Cursor.Current = Cursors.Default
        MsgBox("エラーが発生しました(main.mnuSaveAs)" & vbCrLf & _
                "エラー番号: " & Str(Err.Number) & vbCrLf & _
                "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
        Err.Clear()

    End Sub

    Public Sub mnuShowHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuShowHelp.Click
        Try
            ' The help path is relative, so it is resolved against the current directory rather
            ' than against the program's folder.
            Call Help.ShowHelp(New Control, ".\hpcmakerEx.chm")
        Catch ex As Exception
            MsgBox("ヘルプファイル(hpcmaker.chm)が存在しないか" & vbCrLf & _
                "もしくはシステムが HTMLヘルプに対応していません", MsgBoxStyle.Critical, "ヘルプファイルエラー")
        End Try
    End Sub

    Public Sub mnuTanafuda_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTanafuda.Click, cmdTanafuda.Click
        ' The create button is enabled with data and disabled when the list is empty.
        If ListView1.Items.Count <> 0 Then
            blnExistData = True
            frmTanafuda.cmd作成.Enabled = True
            frmTanafuda.ShowDialog()
        Else
            MsgBox("データリストにデータがありません.", MsgBoxStyle.Information, "棚札作成")
            blnExistData = False
            frmTanafuda.cmd作成.Enabled = False
            frmTanafuda.ShowDialog()
        End If
    End Sub

    Public Sub mnuTax_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTax.Click

        ' The tax dialog sets bytIndicate. A value of 0 labels the price column as the base price
        ' without tax, 1 labels it as tax-included, and any other value keeps the current header.
        dlgTax.ShowDialog()

        With ListView1
            Select Case bytIndicate
                Case 0 ' 外税
                    .Columns.Item(3).Text = "本体価格"
                Case 1 ' 内税
                    .Columns.Item(3).Text = "税込価格"
            End Select
        End With

        ' The text-box colours and contents are refreshed afterwards, in both cases, once the
        ' dialog has closed.
        Call SetTxtBackColor()
        Call SetTextBox()

    End Sub

    Public Sub mnuUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuUp.Click
        ListMoveUp()
    End Sub

    Public Sub mnuVersion_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuVersion.Click
        dlgVersion.ShowDialog()
    End Sub


    Public Sub mnuWebsite_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuWebsite.Click
        ' Any error raised while opening the web page goes to ErrorHandler, which shows its number
        ' and description and then clears it.
        On Error GoTo ErrorHandler

        Call f_OpenUrl("http://www.pricetag-tools.example/", Me)
        Exit Sub

ErrorHandler:
        MsgBox("エラーが発生しました(main.mnuWebSite)" & vbCrLf & _
                "エラー番号: " & Str(Err.Number) & vbCrLf & _
                "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
        Err.Clear()

    End Sub

End Class
