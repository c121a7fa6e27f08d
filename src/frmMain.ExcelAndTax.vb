' Imports the first worksheet of an Excel workbook into ListView1 through late-bound COM
' automation, and keeps the consumption tax rate in step with ComboBoxTax. mnuReadExcel_Click
' settles unsaved work, sets excelFileName, then calls ReadExcel, which counts the sheet's rows,
' fills the list and releases every Excel object it opened. Both import routines share the form
' flags blnBeExcel and blnChanged and the excelFileName field. The tax combo writes
' mdlCapricorn.curTax, and only a choice committed by the user marks the data as changed.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub ReadExcel()
        ' Excelファイルインポート画面から呼ばれる
        Dim xlApp As Object
        ' Every COM object is declared before the Try so the Finally can close and release
        ' whichever ones were created before a failure.
        Dim xlBooks As Object
        Dim xlBook1 As Object
        Dim xlSheet1 As Object
        Dim i As Short, j As Short, k As Short

        ListView1.Sorting = System.Windows.Forms.SortOrder.None

        'フォームをロック
        Me.Enabled = False

        ' A workbook that cannot be opened ends in the Catch too, so the Finally unlocks the form.
        Try
            'Excelオートメーションオブジェクト作成
            xlApp = CreateObject("Excel.Application")

            'ワークブックコレクション操作オブジェクト作成
            xlBooks = xlApp.Workbooks

            'メソッドを実行してワークブックを開く
            xlBook1 = xlBooks.Open(excelFileName)

            'ワークシートコレクション操作オブジェクト作成
            xlSheet1 = xlBook1.Worksheets(1)

            'Excel非表示
            xlApp.Visible = False

            ' i ends as the row count and j walks the rows; row 1 is read as data, so the sheet
            ' has no header row.
            i = 0
            j = 1

            ' Counting stops at the first row whose column 2 reads as empty, so data must be
            ' contiguous; with rows 1 to 3 filled and row 4 blank, i ends at 3.
            Do While xlSheet1.Cells(j, 2).Value <> Nothing 'EXCELデータの数を先に数える
                i = i + 1
                j = j + 1
                ' DoEventsを呼び出し、他を実行する権利を譲る
                Application.DoEvents()
            Loop

            With Me.ListView1
                .BeginUpdate()
                .Items.Clear() 'すべてのアイテムを削除する
                ' A sort left by a column click would move each row as it is added, before its
                ' columns are set; the import keeps the sheet's order.
                .ListViewItemSorter = Nothing
                ' With no rows the loop is skipped, but EndUpdate at label 1 still runs so the
                ' list redraws.
                If i = 0 Then GoTo 1 'EXCELデータが1件もない
                For j = 1 To i
                    ' The row number becomes the item text, which is subitem 0, so sheet column k
                    ' lands at subitem index k.
                    .Items.Add(CStr(j))
                    For k = 1 To 5
                        Select Case k
                            Case 3
                                If xlSheet1.Cells(j, k).Value <> Nothing Then
                                    'すでにアイテムが存在している場合は再生成しない
                                    If .Items.Item(j - 1).SubItems.Count > 3 Then
                                        ' Column 3 is shown with thousands separators, so a cell
                                        ' holding 1234 appears as "1,234".
                                        .Items.Item(j - 1).SubItems.Item(3).Text = VB6.Format(xlSheet1.Cells(j, k).Value, "#,##0")
                                    Else
                                        .Items.Item(j - 1).SubItems.Insert(3, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, VB6.Format(xlSheet1.Cells(j, k).Value, "#,##0")))
                                    End If
                                Else
                                    ' An empty column 3 still gets its subitem, so column 4 goes in at index 4.
                                    .Items.Item(j - 1).SubItems.Insert(3, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, ""))
                                End If
                            Case 5
                                If xlSheet1.Cells(j, k).Value <> Nothing Then
                                    ' A trailing "B" is removed from column 5, so "120B" is shown
                                    ' as "120"; other values are kept as they are.
                                    If Strings.Right(CStr(xlSheet1.Cells(j, k).Value), 1) = "B" Then
                                        ' 式がいし合は消す
                                        'すでにアイテムが存在している場合は再生成しない
                                        If .Items.Item(j - 1).SubItems.Count > 5 Then
                                            .Items.Item(j - 1).SubItems.Item(5).Text = Strings.Left(CStr(xlSheet1.Cells(j, k).Value), Len(xlSheet1.Cells(j, k).Value) - 1)
                                        Else
                                            .Items.Item(j - 1).SubItems.Insert(5, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, Strings.Left(CStr(xlSheet1.Cells(j, k).Value), Len(xlSheet1.Cells(j, k).Value) - 1)))
                                        End If
                                    Else
                                        If .Items.Item(j - 1).SubItems.Count > 5 Then
                                            .Items.Item(j - 1).SubItems.Item(5).Text = CStr(xlSheet1.Cells(j, k).Value)
                                        Else
                                            .Items.Item(j - 1).SubItems.Insert(5, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, CStr(xlSheet1.Cells(j, k).Value)))
                                        End If
                                    End If
                                Else
                                    If .Items.Item(j - 1).SubItems.Count > 5 Then
                                        .Items.Item(j - 1).SubItems.Item(5).Text = ""
                                    Else
                                        .Items.Item(j - 1).SubItems.Insert(5, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, ""))
                                    End If
                                End If
                            ' Columns 1, 2 and 4 are copied as plain text without formatting.
                            Case Else
                                ' 他のListView行は値を直接取り出す
                                If .Items.Item(j - 1).SubItems.Count > k Then
                                    .Items.Item(j - 1).SubItems.Item(k).Text = CStr(xlSheet1.Cells(j, k).Value)
                                Else
                                    .Items.Item(j - 1).SubItems.Insert(k, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, CStr(xlSheet1.Cells(j, k).Value)))
                                End If
                        End Select

                        ' DoEventsを呼び出し、他を実行する権利を譲る
                        Application.DoEvents()
                    Next
                    ' DoEventsを呼び出し、他を実行する権利を譲る
                    Application.DoEvents()
                Next
1:              .EndUpdate()
            End With
            ' Dir returns only the file name part of the path, so the title bar shows the workbook
            ' name without its folder.
            Me.Text = "はいぱー値札作成 [" & Dir(excelFileName) & "]"
            Me.mnuSave.Enabled = False
            _StatusBar1_Panel2.Text = excelFileName
            ' blnBeExcel marks the list as holding imported Excel data; mnuReadExcel_Click checks
            ' it before the next import.
            blnBeExcel = True
            blnChanged = False
        Catch ex As Exception
            ' On any failure the form goes back to an empty new-data state and the editing buttons
            ' and menus are turned off.
            _StatusBar1_Panel2.Text = ""
            MessageBox.Show(ex.Message & vbCrLf & _
            "Excelファイルインポート時にエラーが発生しました." & vbCrLf & _
            "当該Excelファイルが正しく加工済みであるか確認してください.", "エラー情報", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            With Me.ListView1
                .EndUpdate()          'ListViewのアイテムの再表示を許可する
                .Items.Clear() 'すべてのアイテムを削除する
            End With

            Call ClearTextBox()
            strFileName = ""
            Me.Text = "はいぱー値札作成 EX [新規]"
            _StatusBar1_Panel2.Text = ""
            blnChanged = False
            'メニューとボタンを無効にする
            Me.mnuSave.Enabled = False
            Me.cmd新規.Enabled = False
            Me.mnuNewData.Enabled = False
            Me.cmdDelete.Enabled = False
            Me.mnuDelData.Enabled = False
            Me.cmdCalc.Enabled = False
            Me.mnuCalcData.Enabled = False
            Me.cmdUp.Enabled = False
            Me.cmdDown.Enabled = False
            Me.mnuUp.Enabled = False
            Me.mnuDown.Enabled = False
        Finally
            'フォームのロックを解除
            Me.Enabled = True
            'ワークシートを解放する
            NAR(xlSheet1)
            'ワークブックを閉じる
            If xlBook1 IsNot Nothing Then xlBook1.Close(False)
            ' Release runs from sheet to workbook to collection to application, so every reference
            ' into Excel is dropped before Quit and the final release of xlApp.
            NAR(xlBook1)
            NAR(xlBooks)
            If xlApp IsNot Nothing Then xlApp.Quit() 'Excel終了
            NAR(xlApp)
        End Try

    End Sub

    ''' <summary>
    ''' Order matters: pending Excel data is checked first, then unsaved edits, then the period
    ''' dialog, and only then is a file chosen; a zero result from either save check or a Cancel
    ''' stops the import with the current data left untouched.
    ''' </summary>
    Private Sub mnuReadExcel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuReadExcel.Click
        Dim resCheckSave As Short
        Try
            If blnBeExcel Then
                resCheckSave = CheckSaveExcelAsCsv()
                If resCheckSave = 0 Then Exit Sub
            End If
            ' まず表示中の更新分をチェック
            If blnChanged Then
                resCheckSave = CheckSaveFile()
                If resCheckSave = 0 Then Exit Sub
            End If
            ' 期間情報を登録
            If dlgExcelInfo.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
            With OpenFileDialog1
                .FileName = ""
                .InitialDirectory = strMyDocPath
                .Filter = "Excelファイル(*.xls;*.xlsx)|*.xls;*.xlsx"
                .Title = "Excelファイルのインポート"
                .CheckFileExists = True
                .CheckPathExists = True
                .ShowReadOnly = False
            End With
            ' excelFileName must be set before ReadExcel, which opens and displays that path.
            If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                'キャンセルボタンが押されたか調べる
                excelFileName = OpenFileDialog1.FileName
                Call ClearTextBox()
                'Excelファイル読み込み開始
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                _StatusBar1_Panel2.Text = "Excelファイルのインポート中.しばらくお待ちください."
                StatusBar1.Items(0).Text = "出力件数: (なし)"
                Call ReadExcel()
                ' CountCheckedData runs after the list is rebuilt so the output count set just
                ' above is replaced by one that matches the new rows.
                Call CountCheckedData()
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                ListView1.Focus()
            End If
        Catch ex As Exception
            Call MsgBox("エラーが発生しました(mnuExcel)" & vbCrLf & _
            "エラー番号: " & Str(Err.Number()) & vbCrLf & _
            "内容: " & Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "エラー情報")
        End Try
    End Sub

    ''' <summary>
    ''' ReleaseComObject throws when the argument is Nothing or not a COM object, as when opening
    ''' the workbook failed; the empty Catch swallows that so cleanup can go on with the next
    ''' object.
    ''' </summary>
    Private Sub NAR(ByVal o As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(o)
        Catch
        Finally
            o = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' GetTypeFromProgID returns Nothing when the Excel ProgID is not registered, and the import
    ''' menu is then turned off; any exception leaves the menu as it was.
    ''' </summary>
    Private Sub CheckExcelExist()
        '指定したクラスがレジストリに登録されている場合は，オートメーションの本体(xx.exeやxx.dll)が存在するかチェックする
        Try
            '指定したプログラムがインストールされているかチェック
            If IsNothing(Type.GetTypeFromProgID("Excel.Application")) Then
                '存在しないなら，Excel-Import機能を無効にする
                mnuReadExcel.Enabled = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ComboBoxTax_SelectedIndexChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxTax.SelectedIndexChanged
        Dim curOldTax As Decimal

        ' 一時退避
        curOldTax = mdlCapricorn.curTax

        ' The text "8%" becomes "8" and then 8 × 0.01 = 0.08.
        Try
            Dim strTemp As String
            strTemp = ComboBoxTax.Text
            strTemp = strTemp.Replace("%", "")
            mdlCapricorn.curTax = Decimal.Parse(strTemp) * 0.01

        Catch ex As Exception

            MsgBox("エラーが発生しました(ComboBoxTax.IndexChanged)" & vbCrLf & _
          "エラー番号: " & Str(Err.Number()) & vbCrLf & _
          "内容: " & Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "エラー情報")
            ' If the text cannot be parsed, the previous rate saved in curOldTax is restored, so
            ' curTax always holds a valid rate.
            mdlCapricorn.curTax = curOldTax

        End Try

        ' The status bar shows the rate as a percentage, so 0.08 is shown as "8%"; SetTextBox is
        ' called only after the rate is settled.
        ToolStripStatusTax.Text = "消費税率 " + Format(mdlCapricorn.curTax * 100, "###,###,##0.##") + "%"
        SetTextBox()
    End Sub


    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user picks an item, not when code sets the
    ''' index, so only user choices mark the data as changed.
    ''' </summary>
    Private Sub ComboBoxTax_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxTax.SelectionChangeCommitted
        mdlCapricorn.blnChanged = True

    End Sub
End Class
