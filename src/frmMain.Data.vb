Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    '**********************************************************
    '　計算: 最後に入力された価格からもう一方の価格と消費税を求める
    '**********************************************************
    Private Sub CalcData()
        On Error GoTo ErrorHandler

        ' The formulas and rounding are the ones SetTextBox uses for a list row.
        Select Case intWhichText
            ' Case 0 works back from the tax-inclusive price and rounds the base price up: 1000 at
            ' curTax 0.08 gives 925.93, plus 0.99 gives 926.92, Int gives 926, and the tax is 1000
            ' - 926 = 74. Non-numeric text makes CInt fail and go to the handler.
            Case 0
                txt本体価格.Text = Int(CInt(txt価格.Text) / (1 + curTax) + 0.99)
                lbl消費税.Text = CInt(txt価格.Text) - CInt(txt本体価格.Text)
            Case 1
                ' From a base price of 1234 at 0.08, 1332.72 becomes 1332 with bytKirisute 0
                ' (truncate), 1333 with 1 (round half up) and 1333 with 2 (round up). The tax is
                ' rounded on its own: 98, 99 and 99. Any other bytKirisute leaves both fields
                ' unchanged.
                Select Case bytKirisute
                    Case 0
                        txt価格.Text = Int(CInt(txt本体価格.Text) * (1 + curTax))
                        lbl消費税.Text = Int(CInt(txt本体価格.Text) * curTax)
                    Case 1
                        txt価格.Text = Int(CInt(txt本体価格.Text) * (1 + curTax) + 0.5)
                        lbl消費税.Text = Int(CInt(txt本体価格.Text) * curTax + 0.5)
                    Case 2
                        txt価格.Text = Int(CInt(txt本体価格.Text) * (1 + curTax) + 0.99)
                        lbl消費税.Text = Int(CInt(txt本体価格.Text) * curTax + 0.99)
                End Select
        End Select
        Exit Sub

ErrorHandler:
        MsgBox("エラーが発生しました(main.CalcData)" & vbCrLf & _
        "エラー番号: " & Str(Err.Number) & vbCrLf & _
        "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
        Err.Clear()
    End Sub

    '**********************************************************
    '　新規: 選択を解除して入力欄を空にする
    '**********************************************************
    Private Sub NewData()
        ' With nothing selected, the next PutData adds a new row instead of updating one.
        ListView1.SelectedItems.Clear()
        Call ClearTextBox()
    End Sub

    '**********************************************************
    '　削除: 選択された行を確認の上で削除する
    '**********************************************************
    Private Sub DelData()
        On Error GoTo ErrorHandler

        ' With no selection it returns without asking, and only the first selected row is removed.
        If ListView1.SelectedItems.Count = 0 Then Exit Sub
        If MsgBox("選択されたデータを削除しますか?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "データの削除") = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        ListView1.Items.Remove(ListView1.SelectedItems(0))
        Call SetNumbers()
        blnChanged = True
        Call CountCheckedData()
        Exit Sub

ErrorHandler:
        MsgBox("エラーが発生しました(main.DelData)" & vbCrLf & _
        "エラー番号: " & Str(Err.Number) & vbCrLf & _
        "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
        Err.Clear()
    End Sub

    '**********************************************************
    '　登録: 入力欄をリストへ(選択行を更新、なければ追加)
    '**********************************************************
    Private Sub PutData()
        On Error GoTo ErrorHandler

        Dim lItem As ListViewItem
        Dim strPrice As String

        ' Under Option Strict Off a nonzero count counts as True, so an existing selection is
        ' updated in place.
        If ListView1.SelectedItems.Count Then
            lItem = ListView1.SelectedItems(0)
        Else
            ' The new row is numbered Count + 1 and gets five empty subitems, so indexes 1 to 5
            ' exist for the assignments below.
            lItem = ListView1.Items.Add(New ListViewItem({CStr(ListView1.Items.Count + 1), "", "", "", "", ""}))
        End If

        ' The list keeps the price of the basis chosen in dlgTax, as ReadFile shows it.
        If bytIndicate = 0 Then strPrice = txt本体価格.Text Else strPrice = txt価格.Text

        With lItem
            .SubItems(1).Text = txt品番.Text
            .SubItems(2).Text = txt商品名.Text
            ' The price is shown with thousands separators, for example "1234" becomes "1,234".
            .SubItems(3).Text = VB6.Format(strPrice, "#,##0")
            .SubItems(4).Text = txt備考.Text
            ' The check digit from GetCheckDigit is added to the typed code.
            .SubItems(5).Text = txtBarCode.Text & GetCheckDigit(txtBarCode.Text)
        End With

        blnChanged = True
        Call SetNumbers()
        Call CountCheckedData()
        Exit Sub

ErrorHandler:
        MsgBox("エラーが発生しました(main.PutData)" & vbCrLf & _
        "エラー番号: " & Str(Err.Number) & vbCrLf & _
        "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
        Err.Clear()
    End Sub

    '**********************************************************
    '　ファイルごとの消費税率 (hpcmaker-tax.ini)
    '**********************************************************
    Private Sub GetTaxIni()
        ' The rate is looked up with the data file's name as the key in the Tax section; missing
        ' or non-numeric text falls back to curDefaultTax.
        Dim s As String = GetIni("Tax", strFileName, "", strTaxIniPath)
        If IsNumeric(s) Then
            curTax = CDec(s)
        Else
            curTax = curDefaultTax
        End If
    End Sub

    Private Sub SetTaxIni()
        ' The rate is saved under the current file name, which is the key GetTaxIni reads it back
        ' from.
        SetIniFile(strTaxIniPath, "Tax", strFileName, CStr(curTax))
    End Sub

End Class
