' Builds a sticker price-tag dialog from the main list. ShowNefudaDialog scans ListView1 for
' checked rows and records the row index of the first ten in slot order. It stops with a message
' when no row or more than ten rows are checked. Each filled slot n copies sub-items 1, 2 and 5 of
' its row into frmNefuda's _n labels, and derives two price labels from sub-item 3 using the
' shared bytIndicate, bytKirisute and curTax values. Only after every filled slot is written is
' frmNefuda shown modally. Any exception along the way ends in one error message box.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Nothing is written to frmNefuda until the checked rows have passed both count checks, so a
	''' rejected selection leaves the dialog untouched and unopened.
	''' </summary>
	Private Sub ShowNefudaDialog()
		Dim iCount As Integer
		Dim iSelected As Integer
		' iTop maps a tag slot 0–9 to a ListView1 row index; -1 marks an empty slot, which the
		' fill section below skips.
		Dim iTop(9) As Integer
		' Set only when an eleventh checked row is found.
		Dim bOver As Boolean
		Dim iSlot As Integer

		Try
			iSelected = 0
			bOver = False
			' Every slot starts at -1, so with three checked rows, slots 3–9 stay empty and are
			' skipped later.
			For iSlot = 0 To 9
				iTop(iSlot) = -1
			Next iSlot

			With ListView1
				iSlot = 0
				' Rows are scanned top to bottom, so slot order follows list order: checked rows
				' 2, 5 and 9 land in slots 0, 1 and 2.
				For iCount = 0 To .Items.Count - 1
					If .Items.Item(iCount).Checked = True Then
						' Getting here with iSlot = 10 means ten slots are already full and this
						' is the eleventh checked row; the scan stops at once instead of counting
						' further.
						If iSlot > 9 Then
							bOver = True
							Exit For
						Else
							' Only the row index is kept, so each label below reads its column
							' back from ListView1 through this index.
							iTop(iSlot) = iCount
							' iSelected always equals iSlot here, so it counts the slots filled.
							iSelected = iSelected + 1
							iSlot = iSlot + 1
						End If
					End If
				Next iCount
			End With

			' No checked row: the user is asked to check up to ten, and the method leaves without
			' opening the dialog.
			If iSelected = 0 Then
				MsgBox("メイン画面データリストで作成する値札に　" & vbCrLf & "出力チェック(10件以内)を入れて下さい.", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "貼付用値札作成")
				Exit Sub
			End If

			' More than ten checked: nothing is filled or shown; iSelected is 10 in this case, so
			' the test above cannot catch it.
			If bOver = True Then
				MsgBox("メイン画面データリストで作成する値札の出力チェックは.　" & vbCrLf & "10件以内でにして下さい.", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "貼付用値札作成")
				Exit Sub
			End If

			' Sub-item 3 goes through CInt in each price formula, so text that is not a whole
			' number throws and lands in the Catch, with labels of earlier slots in this run
			' already set.
			With frmNefuda
				' The ten blocks below are identical apart from their index. A slot still at -1 is
				' skipped, and its labels keep whatever text frmNefuda already holds.
				If iTop(0) <> -1 Then
					.lblHinban_0.Text = ListView1.Items(iTop(0)).SubItems(1).Text
					.lblName_0.Text = ListView1.Items(iTop(0)).SubItems(2).Text
					' bytIndicate 0 treats sub-item 3 as the pre-tax amount: lblPrice gets the
					' taxed amount and lblHontai the amount itself. A value other than 0 or 1 sets
					' neither price label.
					Select Case bytIndicate
						Case 0 '内税
							' bytKirisute picks how the taxed amount becomes a whole number; a
							' value outside 0–2 leaves lblPrice unset while lblHontai is still
							' written.
							Select Case bytKirisute
								Case 0 '切り捨て
									' Int drops the fraction: 105 with curTax 0.08 gives 113.4,
									' shown as 113.
									.lblPrice_0.Text = VB6.Format(Int(CInt(ListView1.Items(iTop(0)).SubItems(3).Text) * (1 + curTax)), "#,##0")
								Case 1 '四捨五入
									' Adding 0.5 before Int rounds half up: 105 * 1.08 = 113.4,
									' plus 0.5 is 113.9, shown as 113, while 110 * 1.08 = 118.8
									' becomes 119.
									.lblPrice_0.Text = VB6.Format(Int(Convert.ToDouble(CInt(ListView1.Items(iTop(0)).SubItems(3).Text) * (1 + curTax)) + 0.5), "#,##0")
								Case 2 '切り上げ
									' Adding 0.99 before Int lifts a fraction to the next whole
									' number: 113.4 becomes 114.39, shown as 114.
									.lblPrice_0.Text = VB6.Format(Int(Convert.ToDouble(CInt(ListView1.Items(iTop(0)).SubItems(3).Text) * (1 + curTax)) + 0.99), "#,##0")
							End Select
							' The pre-tax amount is shown as given, with thousands separators,
							' e.g. 1234 as 1,234.
							.lblHontai_0.Text = VB6.Format(Int(CInt(ListView1.Items(iTop(0)).SubItems(3).Text)), "#,##0")
						' bytIndicate 1 treats sub-item 3 as the tax-included amount: it is shown
						' as the price, and the pre-tax amount is backed out by dividing.
						Case 1 '外税
							' Unlike the other price labels, this one formats the sub-item text
							' without passing it through CInt.
							.lblPrice_0.Text = VB6.Format(ListView1.Items(iTop(0)).SubItems(3).Text, "#,##0")
							' Divide, then lift by 0.99: 113 with curTax 0.08 gives 104.63, plus
							' 0.99 is 105.62, shown as 105.
							.lblHontai_0.Text = VB6.Format(Int(Convert.ToDouble(CInt(ListView1.Items(iTop(0)).SubItems(3).Text) / (1 + curTax)) + 0.99), "#,##0")
					End Select
					' The code in sub-item 5 is copied as text with no formatting.
					.lblJanCode_0.Text = ListView1.Items(iTop(0)).SubItems(5).Text
				End If

				If iTop(1) <> -1 Then
					.lblHinban_1.Text = ListView1.Items(iTop(1)).SubItems(1).Text
					.lblName_1.Text = ListView1.Items(iTop(1)).SubItems(2).Text
					Select Case bytIndicate
						Case 0 '内税
							Select Case bytKirisute
								Case 0 '切り捨て
									.lblPrice_1.Text = VB6.Format(Int(CInt(ListView1.Items(iTop(1)).SubItems(3).Text) * (1 + curTax)), "#,##0")
								Case 1 '四捨五入
									.lblPrice_1.Text = VB6.Format(Int(Convert.ToDouble(CInt(ListView1.Items(iTop(1)).SubItems(3).Text) * (1 + curTax)) + 0.5), "#,##0")
								Case 2 '切り上げ
									.lblPrice_1.Text = VB6.Format(Int(Convert.ToDouble(CInt(ListView1.Items(iTop(1)).SubItems(3).Text) * (1 + curTax)) + 0.99), "#,##0")
							End Select
							.lblHontai_1.Text = VB6.Format(Int(CInt(ListView1.Items(iTop(1)).SubItems(3).Text)), "#,##0")
						Case 1 '外税
							.lblPrice_1.Text = VB6.Format(ListView1.Items(iTop(1)).SubItems(3).Text, "#,##0")
							.lblHontai_1.Text = VB6.Format(Int(Convert.ToDouble(CInt(ListView1.Items(iTop(1)).SubItems(3).Text) / (1 + curTax)) + 0.99), "#,##0")
					End Select
					.lblJanCode_1.Text = ListView1.Items(iTop(1)).SubItems(5).Text
				End If

				If iTop(2) <> -1 Then
					.lblHinban_2.Text = ListView1.Items(iTop(2)).SubItems(1).Text
					.lblName_2.Text = ListView1.Items(iTop(2)).SubItems(2).Text
					Select Case bytIndicate
						Case 0 '内税
							Select Case bytKirisute
								Case 0 '切り捨て
									.lblPrice_2.Text = VB6.Format(Int(CInt(ListView1.Items(iTop(2)).SubItems(3).Text) * (1 + curTax)), "#,##0")
								Case 1 '四捨五入
									.lblPrice_2.Text = VB6.Format(Int(Convert.ToDouble(CInt(ListView1.Items(iTop(2)).SubItems(3).Text) * (1 + curTax)) + 0.5), "#,##0")
								Case 2 '切り上げ
									.lblPrice_2.Text = VB6.Format(Int(Convert.ToDouble(CInt(ListView1.Items(iTop(2)).SubItems(3).Text) * (1 + curTax)) + 0.99), "#,##0")
							End Select
							.lblHontai_2.Text = VB6.Format(Int(CInt(ListView1.Items(iTop(2)).SubItems(3).Text)), "#,##0")
						Case 1 '外税
							.lblPrice_2.Text = VB6.Format(ListView1.Items(iTop(2)).SubItems(3).Text, "#,##0")
							.lblHontai_2.Text = VB6.Format(Int(Convert.ToDouble(CInt(ListView1.Items(iTop(2)).SubItems(3).Text) / (1 + curTax)) + 0.99), "#,##0")
					End Select
					.lblJanCode_2.Text = ListView1.Items(iTop(2)).SubItems(5).Text
				End If

				If iTop(3) <> -1 Then
					.lblHinban_3.Text = ListView1.Items(iTop(3)).SubItems(1).Text
					.lblName_3.Text = ListView1.Items(iTop(3)).SubItems(2).Text
					Select Case bytIndicate
						Case 0 '内税
							Select Case bytKirisute
								Case 0 '切り捨て
									.lblPrice_3.Text = VB6.Format(Int(CInt(ListView1.Items(iTop(3)).SubItems(3).Text) * (1 + curTax)), "#,##0")
								Case 1 '四捨五入
									.lblPrice_3.Text = VB6.Format(Int(Convert.ToDouble(CInt(ListView1.Items(iTop(3)).SubItems(3).Text) * (1 + curTax)) + 0.5), "#,##0")
								Case 2 '切り上げ
									.lblPrice_3.Text = VB6.Format(Int(Convert.ToDouble(CInt(ListView1.Items(iTop(3)).SubItems(3).Text) * (1 + curTax)) + 0.99), "#,##0")
							End Select
							.lblHontai_3.Text = VB6.Format(Int(CInt(ListView1.Items(iTop(3)).SubItems(3).Text)), "#,##0")
						Case 1 '外税
							.lblPrice_3.Text = VB6.Format(ListView1.Items(iTop(3)).SubItems(3).Text, "#,##0")
							.lblHontai_3.Text = VB6.Format(Int(Convert.ToDouble(CInt(ListView1.Items(iTop(3)).SubItems(3).Text) / (1 + curTax)) + 0.99), "#,##0")
					End Select
					.lblJanCode_3.Text = ListView1.Items(iTop(3)).SubItems(5).Text
				End If

				If iTop(4) <> -1 Then
					.lblHinban_4.Text = ListView1.Items(iTop(4)).SubItems(1).Text
					.lblName_4.Text = ListView1.Items(iTop(4)).SubItems(2).Text
					Select Case bytIndicate
						Case 0 '内税
							Select Case bytKirisute
								Case 0 '切り捨て
									.lblPrice_4.Text = VB6.Format(Int(CInt(ListView1.Items(iTop(4)).SubItems(3).Text) * (1 + curTax)), "#,##0")
								Case 1 '四捨五入
									.lblPrice_4.Text = VB6.Format(Int(Convert.ToDouble(CInt(ListView1.Items(iTop(4)).SubItems(3).Text) * (1 + curTax)) + 0.5), "#,##0")
								Case 2 '切り上げ
									.lblPrice_4.Text = VB6.Format(Int(Convert.ToDouble(CInt(ListView1.Items(iTop(4)).SubItems(3).Text) * (1 + curTax)) + 0.99), "#,##0")
							End Select
							.lblHontai_4.Text = VB6.Format(Int(CInt(ListView1.Items(iTop(4)).SubItems(3).Text)), "#,##0")
						Case 1 '外税
							.lblPrice_4.Text = VB6.Format(ListView1.Items(iTop(4)).SubItems(3).Text, "#,##0")
							.lblHontai_4.Text = VB6.Format(Int(Convert.ToDouble(CInt(ListView1.Items(iTop(4)).SubItems(3).Text) / (1 + curTax)) + 0.99), "#,##0")
					End Select
					.lblJanCode_4.Text = ListView1.Items(iTop(4)).SubItems(5).Text
					' Only slots 4 to 9 enable their NUDCCount control, and only when the slot is
					' filled; this method never enables those of slots 0 to 3 and never disables
					' any.
					.NUDCCount_4.Enabled = True
				End If

				If iTop(5) <> -1 Then
					.lblHinban_5.Text = ListView1.Items(iTop(5)).SubItems(1).Text
					.lblName_5.Text = ListView1.Items(iTop(5)).SubItems(2).Text
					Select Case bytIndicate
						Case 0 '内税
							Select Case bytKirisute
								Case 0 '切り捨て
									.lblPrice_5.Text = VB6.Format(Int(CInt(ListView1.Items(iTop(5)).SubItems(3).Text) * (1 + curTax)), "#,##0")
								Case 1 '四捨五入
									.lblPrice_5.Text = VB6.Format(Int(Convert.ToDouble(CInt(ListView1.Items(iTop(5)).SubItems(3).Text) * (1 + curTax)) + 0.5), "#,##0")
								Case 2 '切り上げ
									.lblPrice_5.Text = VB6.Format(Int(Convert.ToDouble(CInt(ListView1.Items(iTop(5)).SubItems(3).Text) * (1 + curTax)) + 0.99), "#,##0")
							End Select
							.lblHontai_5.Text = VB6.Format(Int(CInt(ListView1.Items(iTop(5)).SubItems(3).Text)), "#,##0")
						Case 1 '外税
							.lblPrice_5.Text = VB6.Format(ListView1.Items(iTop(5)).SubItems(3).Text, "#,##0")
							.lblHontai_5.Text = VB6.Format(Int(Convert.ToDouble(CInt(ListView1.Items(iTop(5)).SubItems(3).Text) / (1 + curTax)) + 0.99), "#,##0")
					End Select
					.lblJanCode_5.Text = ListView1.Items(iTop(5)).SubItems(5).Text
					.NUDCCount_5.Enabled = True
				End If

				If iTop(6) <> -1 Then
					.lblHinban_6.Text = ListView1.Items(iTop(6)).SubItems(1).Text
					.lblName_6.Text = ListView1.Items(iTop(6)).SubItems(2).Text
					Select Case bytIndicate
						Case 0 '内税
							Select Case bytKirisute
								Case 0 '切り捨て
									.lblPrice_6.Text = VB6.Format(Int(CInt(ListView1.Items(iTop(6)).SubItems(3).Text) * (1 + curTax)), "#,##0")
								Case 1 '四捨五入
									.lblPrice_6.Text = VB6.Format(Int(Convert.ToDouble(CInt(ListView1.Items(iTop(6)).SubItems(3).Text) * (1 + curTax)) + 0.5), "#,##0")
								Case 2 '切り上げ
									.lblPrice_6.Text = VB6.Format(Int(Convert.ToDouble(CInt(ListView1.Items(iTop(6)).SubItems(3).Text) * (1 + curTax)) + 0.99), "#,##0")
							End Select
							.lblHontai_6.Text = VB6.Format(Int(CInt(ListView1.Items(iTop(6)).SubItems(3).Text)), "#,##0")
						Case 1 '外税
							.lblPrice_6.Text = VB6.Format(ListView1.Items(iTop(6)).SubItems(3).Text, "#,##0")
							.lblHontai_6.Text = VB6.Format(Int(Convert.ToDouble(CInt(ListView1.Items(iTop(6)).SubItems(3).Text) / (1 + curTax)) + 0.99), "#,##0")
					End Select
					.lblJanCode_6.Text = ListView1.Items(iTop(6)).SubItems(5).Text
					.NUDCCount_6.Enabled = True
				End If

				If iTop(7) <> -1 Then
					.lblHinban_7.Text = ListView1.Items(iTop(7)).SubItems(1).Text
					.lblName_7.Text = ListView1.Items(iTop(7)).SubItems(2).Text
					Select Case bytIndicate
						Case 0 '内税
							Select Case bytKirisute
								Case 0 '切り捨て
									.lblPrice_7.Text = VB6.Format(Int(CInt(ListView1.Items(iTop(7)).SubItems(3).Text) * (1 + curTax)), "#,##0")
								Case 1 '四捨五入
									.lblPrice_7.Text = VB6.Format(Int(Convert.ToDouble(CInt(ListView1.Items(iTop(7)).SubItems(3).Text) * (1 + curTax)) + 0.5), "#,##0")
								Case 2 '切り上げ
									.lblPrice_7.Text = VB6.Format(Int(Convert.ToDouble(CInt(ListView1.Items(iTop(7)).SubItems(3).Text) * (1 + curTax)) + 0.99), "#,##0")
							End Select
							.lblHontai_7.Text = VB6.Format(Int(CInt(ListView1.Items(iTop(7)).SubItems(3).Text)), "#,##0")
						Case 1 '外税
							.lblPrice_7.Text = VB6.Format(ListView1.Items(iTop(7)).SubItems(3).Text, "#,##0")
							.lblHontai_7.Text = VB6.Format(Int(Convert.ToDouble(CInt(ListView1.Items(iTop(7)).SubItems(3).Text) / (1 + curTax)) + 0.99), "#,##0")
					End Select
					.lblJanCode_7.Text = ListView1.Items(iTop(7)).SubItems(5).Text
					.NUDCCount_7.Enabled = True
				End If

				If iTop(8) <> -1 Then
					.lblHinban_8.Text = ListView1.Items(iTop(8)).SubItems(1).Text
					.lblName_8.Text = ListView1.Items(iTop(8)).SubItems(2).Text
					Select Case bytIndicate
						Case 0 '内税
							Select Case bytKirisute
								Case 0 '切り捨て
									.lblPrice_8.Text = VB6.Format(Int(CInt(ListView1.Items(iTop(8)).SubItems(3).Text) * (1 + curTax)), "#,##0")
								Case 1 '四捨五入
									.lblPrice_8.Text = VB6.Format(Int(Convert.ToDouble(CInt(ListView1.Items(iTop(8)).SubItems(3).Text) * (1 + curTax)) + 0.5), "#,##0")
								Case 2 '切り上げ
									.lblPrice_8.Text = VB6.Format(Int(Convert.ToDouble(CInt(ListView1.Items(iTop(8)).SubItems(3).Text) * (1 + curTax)) + 0.99), "#,##0")
							End Select
							.lblHontai_8.Text = VB6.Format(Int(CInt(ListView1.Items(iTop(8)).SubItems(3).Text)), "#,##0")
						Case 1 '外税
							.lblPrice_8.Text = VB6.Format(ListView1.Items(iTop(8)).SubItems(3).Text, "#,##0")
							.lblHontai_8.Text = VB6.Format(Int(Convert.ToDouble(CInt(ListView1.Items(iTop(8)).SubItems(3).Text) / (1 + curTax)) + 0.99), "#,##0")
					End Select
					.lblJanCode_8.Text = ListView1.Items(iTop(8)).SubItems(5).Text
					.NUDCCount_8.Enabled = True
				End If

				If iTop(9) <> -1 Then
					.lblHinban_9.Text = ListView1.Items(iTop(9)).SubItems(1).Text
					.lblName_9.Text = ListView1.Items(iTop(9)).SubItems(2).Text
					Select Case bytIndicate
						Case 0 '内税
							Select Case bytKirisute
								Case 0 '切り捨て
									.lblPrice_9.Text = VB6.Format(Int(CInt(ListView1.Items(iTop(9)).SubItems(3).Text) * (1 + curTax)), "#,##0")
								Case 1 '四捨五入
									.lblPrice_9.Text = VB6.Format(Int(Convert.ToDouble(CInt(ListView1.Items(iTop(9)).SubItems(3).Text) * (1 + curTax)) + 0.5), "#,##0")
								Case 2 '切り上げ
									.lblPrice_9.Text = VB6.Format(Int(Convert.ToDouble(CInt(ListView1.Items(iTop(9)).SubItems(3).Text) * (1 + curTax)) + 0.99), "#,##0")
							End Select
							.lblHontai_9.Text = VB6.Format(Int(CInt(ListView1.Items(iTop(9)).SubItems(3).Text)), "#,##0")
						Case 1 '外税
							.lblPrice_9.Text = VB6.Format(ListView1.Items(iTop(9)).SubItems(3).Text, "#,##0")
							.lblHontai_9.Text = VB6.Format(Int(Convert.ToDouble(CInt(ListView1.Items(iTop(9)).SubItems(3).Text) / (1 + curTax)) + 0.99), "#,##0")
					End Select
					.lblJanCode_9.Text = ListView1.Items(iTop(9)).SubItems(5).Text
					.NUDCCount_9.Enabled = True
				End If
			End With

			' ShowDialog blocks until frmNefuda closes, so this method returns only after the user
			' has finished with the tags.
			frmNefuda.ShowDialog()

		Catch ex As Exception
			' Inside Catch, Err.Number and Err.Description describe the caught exception, such as
			' a CInt failure on sub-item 3. Labels already written stay as they are, and the
			' dialog is not shown.
			MsgBox("ご迷惑をおかけしています.(ShowNefudaDialog)" & vbCrLf & "想定外の事象が発生しました。" & vbCrLf & "番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "エラー情報")
		End Try
	End Sub

End Class
