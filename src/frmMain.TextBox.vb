' Shows the selected product row of ListView1 in the edit fields and keeps the row numbers in the
' first column up to date. SetTextBox reads the first selected row's subitems into the text boxes.
' It derives the missing pre-tax or tax-inclusive price from curTax, using the modes held in
' bytIndicate and bytKirisute. It then sets the barcode type from the code's length, checks the
' stored check digit, and refreshes the preview. Each routine reports any runtime error in a
' message box and returns.
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    '**********************************************************
    '　配列/項目番号を設定
    '**********************************************************
    Private Sub SetNumbers()

        On Error GoTo ErrorHandler

        Dim i As Integer

        With ListView1
            ' Numbers run from 1, so after rows are added or removed every row shows its current
            ' position.
            For i = 0 To .Items.Count - 1
                .Items(i).Text = CStr(i + 1)
            Next
        End With
        Exit Sub

ErrorHandler:
        MsgBox("エラーが発生しました(main.SetNumbers)" & vbCrLf & _
        "エラー番号: " & Str(Err.Number) & vbCrLf & _
        "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
        Err.Clear()
    End Sub

    '**********************************************************
    '　選択されたリストをテキストボックスに表示
    '**********************************************************
    Public Sub SetTextBox()

        On Error GoTo ErrorHandler


        Dim lSelectedItem As ListViewItem

        '*********************
        ' 選択された項目の設定
        '*********************
        If ListView1.SelectedItems.Count Then
            ' Only the first selected row is shown, even when several are selected.
            lSelectedItem = ListView1.SelectedItems(0)
        Else
            ' With nothing selected, the fields are cleared so they don't keep the last row's
            ' values.
            Call ClearTextBox()
            Exit Sub
        End If

        '*********************
        ' 各テキストへ表示
        '*********************
        With lSelectedItem
            txt品番.Text = .SubItems(1).Text
            txt商品名.Text = .SubItems(2).Text
            ' When bytIndicate is 0, SubItems(3) holds the pre-tax price and the tax-inclusive
            ' price is computed. When it is 1, SubItems(3) holds the tax-inclusive price and the
            ' pre-tax price is derived.
            Select Case bytIndicate
                Case 0
                    txt価格.MaxLength = 8
                    txt本体価格.Text = VB6.Format(.SubItems(3).Text, "##0")
                    ' The test uses the raw subitem text: an empty price leaves all three fields
                    ' blank, and "0" sets them to "0" without any arithmetic.
                    If .SubItems(3).Text <> "" Then
                        If .SubItems(3).Text <> "0" Then
                            ' bytKirisute 0 truncates, 1 rounds half up and 2 rounds up by adding
                            ' 0.99. With a pre-tax price of 105 and curTax 0.08, the gross 113.4
                            ' becomes 113, 113 and 114, and the tax 8.4 becomes 8, 8 and 9.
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
                        Else
                            txt価格.Text = "0"
                            lbl消費税.Text = "0"
                        End If
                    Else
                        txt価格.Text = ""
                        lbl消費税.Text = ""
                    End If
                Case 1
                    txt価格.MaxLength = 7
                    txt価格.Text = VB6.Format(.SubItems(3).Text, "##0")
                    If .SubItems(3).Text <> "" Then
                        If .SubItems(3).Text <> "0" Then
                            ' The net price is rounded up and the tax is taken as the difference,
                            ' so net plus tax always equals the stored gross. For example, 1080 at
                            ' curTax 0.08 gives net 1000 and tax 80.
                            txt本体価格.Text = Int(CInt(txt価格.Text) / (1 + curTax) + 0.99)
                            lbl消費税.Text = CInt(txt価格.Text) - CInt(txt本体価格.Text)
                        Else
                            txt本体価格.Text = "0"
                            lbl消費税.Text = "0"
                        End If
                    Else
                        txt本体価格.Text = ""
                        lbl消費税.Text = ""
                    End If
            End Select

            txt備考.Text = .SubItems(4).Text

            ' Lengths 13 and 8 are EAN and UPC-E codes with a check digit, which is removed for
            ' editing. Lengths 12 and 7 are the same codes without it.
            Select Case Len(.SubItems(5).Text)
                Case 13         ' EANの場合
                    _OptionType_0.Checked = True
                    _OptionType_1.Checked = False
                    txtBarCode.MaxLength = 12
                    txtBarCode.Text = Strings.Left(.SubItems(5).Text, 12)
                    ' A mismatch only shows a warning. The field keeps the first 12 digits, so the
                    ' digit is recalculated when the row is registered.
                    If Strings.Right(.SubItems(5).Text, 1) <> GetCheckDigit(txtBarCode.Text) Then
                        MsgBox("バーコード・チェックデジット(最右桁)が違います." & """登録ボタンで修正します.", MsgBoxStyle.Critical, "チェックデジット")
                    End If
                Case 8          ' UPCEの場合
                    _OptionType_0.Checked = False
                    _OptionType_1.Checked = True
                    txtBarCode.MaxLength = 7
                    txtBarCode.Text = Strings.Left(.SubItems(5).Text, 7)
                    If Strings.Right(.SubItems(5).Text, 1) <> GetCheckDigit(txtBarCode.Text) Then
                        MsgBox("バーコード・チェックデジット(最右桁)が違います." & """登録ボタンで修正します.", MsgBoxStyle.Critical, "チェックデジット")
                    End If
                Case 12         ' EAN(CD抜き)の場合
                    _OptionType_0.Checked = True
                    _OptionType_1.Checked = False
                    txtBarCode.MaxLength = 12
                    If IsNumeric(.SubItems(5).Text) Then
                        txtBarCode.Text = .SubItems(5).Text
                    Else
                        txtBarCode.Text = ""
                    End If
                Case 7
                    _OptionType_0.Checked = False
                    _OptionType_1.Checked = True
                    txtBarCode.MaxLength = 7
                    If IsNumeric(.SubItems(5).Text) Then
                        txtBarCode.Text = .SubItems(5).Text
                    Else
                        txtBarCode.Text = ""
                    End If
                ' Any other length is treated as EAN, but MaxLength is left as the previous row
                ' set it.
                Case Else
                    _OptionType_0.Checked = True
                    _OptionType_1.Checked = False
                    If IsNumeric(.SubItems(5).Text) Then
                        txtBarCode.Text = .SubItems(5).Text
                    Else
                        txtBarCode.Text = ""
                    End If
            End Select

            ' The check digit is recomputed from the edited body, not copied from the stored code.
            lblCD.Text = GetCheckDigit(txtBarCode.Text)

            ' Called last so the preview uses the barcode and type that were just set.
            PreViewBarCode()

        End With
        Exit Sub

' Any error, such as CInt on a non-numeric price, lands here and leaves the fields partly updated.
ErrorHandler:
        MsgBox("エラーが発生しました(main.SetTextBox)" & vbCrLf & _
        "エラー番号: " & Str(Err.Number) & vbCrLf & _
        "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
        Err.Clear()
    End Sub


End Class
