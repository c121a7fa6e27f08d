' Fills the form's parallel per-item string arrays (part number, name, price, tax note, other
' text, barcode, barcode digits) from the rows of frmMain's ListView1, and also sets the header,
' logo and currency-mark strings. When any row is checked, only checked rows are used; otherwise
' every row is used. Output starts at index intDummyPos, the slots before it are blanked, and one
' index j addresses the same item across all seven arrays. Prices and tax notes are chosen by
' bytZeikomi, bytIndicate, bytKirisute, bytTaxStyle and bytTaxStyle2, with curTax as the rate. An
' exception is shown in a message box and is not raised to the caller.
Imports System.Windows.Forms
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmTanafuda
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Reads the ListView columns as SubItems 1 part number, 2 name, 3 price, 4 other text and 5
	''' the code passed to GetBarCodeIMG. It reads many option fields, so those must be set before
	''' it runs; each call rebuilds the arrays from scratch, so they must not be read until it
	''' finishes.
	''' </summary>
	Private Sub SetSyouhin()
		
		Dim i As Integer
		Dim j As Integer
		
		Try
			
			' The wait cursor is reset to Default both at the normal end and in the Catch block,
			' so neither path leaves it showing.
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
			
			' lngCount and blnChecked are form-level fields, so they are reset here to keep a
			' previous call's count out of the array sizes below.
			lngCount = 0
			blnChecked = False
			
			' This first pass only counts rows; blnChecked decides whether the fill loops further
			' down take checked rows or all rows.
			With My.Forms.frmMain.ListView1
				'■チェックされたアイテム数をカウント
				For i = 0 To .Items.Count - 1
					If .Items.Item(i).Checked Then
						blnChecked = True
						lngCount = lngCount + 1
					End If
				Next 
				
				'■チェックされたアイテムがない場合
				If blnChecked = False Then
					
					'全部印刷する
					lngCount = .Items.Count + intDummyPos
					
				Else
					' lngCount becomes the number of rows to print plus intDummyPos, e.g. 3
					' checked rows out of 10 with intDummyPos 2 gives 5.
					lngCount = lngCount + intDummyPos
					
				End If
				
			End With
			
			' ReDim without Preserve discards earlier contents, so every element starts as
			' Nothing. The upper bound is lngCount + intBunkatsuW, giving lngCount + intBunkatsuW
			' + 1 slots; the fill loops write only indices intDummyPos through lngCount - 1, and
			' this method leaves the slots from lngCount upward as Nothing.
			ReDim strHinban(lngCount + intBunkatsuW)
			ReDim strHinmei(lngCount + intBunkatsuW)
			ReDim strKakaku(lngCount + intBunkatsuW)
			ReDim strZeihyouji(lngCount + intBunkatsuW)
			ReDim strSonota(lngCount + intBunkatsuW)
			ReDim strJanCode(lngCount + intBunkatsuW)
			ReDim strJanNum(lngCount + intBunkatsuW)
			
			'■置き換え文字列
			If intDummyPos > 0 Then
				' Slots 0 to intDummyPos - 1 get empty strings, so they hold blank entries rather
				' than Nothing; with intDummyPos 0 the loop is skipped.
				For j = 0 To intDummyPos - 1
					
					strHinban(j) = ""
					strHinmei(j) = ""
					strKakaku(j) = ""
					strZeihyouji(j) = ""
					strSonota(j) = ""
					strJanCode(j) = ""
					strJanNum(j) = ""
					
				Next 
			End If
			
			'■ヘッダー
			Select Case bytHeader
				' bytHeader values other than 0 and 1 leave strSaleString and strSaleBColor as
				' they were before the call.
				Case 1
					strSaleString = strHeadString
					strSaleBColor = strBackColorH
				Case 0
					strSaleString = ""
					strSaleBColor = "#FFFFFF"
			End Select
			
			'ロゴ画像各種設定
			Select Case bytLogo
				Case 1
					strLogoString = "<IMG SRC=" & Chr(34) & "file://" & strLogoName & Chr(34) & " " & "width=" & Chr(34) & lngLogoWidth & Chr(34) & " height=" & Chr(34) & lngLogoHeight & Chr(34) & ">"
					strLogoString = Replace(strLogoString, "\", "/")
				Case 0
					strLogoString = ""
			End Select
			
			With My.Forms.frmMain.ListView1
				' Both branches below fill the same arrays with the same formulas. They differ
				' only in which rows they visit and in some zero-value wording (the all-rows
				' branch says 消費税等), so a formula changed in one branch is not changed in the
				' other.
				If blnChecked Then
					'■チェックされたアイテムがある場合
					j = intDummyPos
					' i walks every ListView row, but j advances only for checked rows, so checked
					' items land contiguously from intDummyPos and j finishes at lngCount.
					For i = 0 To .Items.Count - 1
						
						If .Items.Item(i).Checked Then
							'■品番設定
							Select Case bytGoodNum
								' bytGoodNum values other than 0 and 1 leave strHinban(j) as
								' Nothing from the ReDim.
								Case 1
									strHinban(j) = .Items.Item(i).SubItems.Item(1).Text
									
								Case 0
									strHinban(j) = ""
									
							End Select
							
							'■品名設定
							strHinmei(j) = .Items.Item(i).SubItems.Item(2).Text
							
							'■価格設定
							Select Case bytZeikomi
								
								'■ 税込みに計算する
								Case 1
									
									' bytIndicate 0 means column 3 holds a price before tax, and
									' the tax-inclusive price is computed from it. bytIndicate 1
									' means column 3 is already tax-inclusive and is only
									' formatted.
									Select Case bytIndicate
										'■数字のみ場合
										Case 0
											If IsNumeric(.Items.Item(i).SubItems.Item(3).Text) Then
												' bytKirisute picks the rounding of price × (1 +
												' curTax): 0 truncates, 1 adds 0.5 before
												' truncating, and 2 adds 0.99 before truncating. For
												' 1234 at curTax 0.08 the product is 1332.72, giving
												' 1332, 1333 and 1333. Any other bytKirisute value
												' leaves strKakaku(j) as Nothing.
												Select Case bytKirisute
													Case 0
														strKakaku(j) = VB6.Format(Int((CInt(.Items.Item(i).SubItems.Item(3).Text)) * (1 + curTax)), "#,##0")
													Case 1
														strKakaku(j) = VB6.Format(Int((CInt(.Items.Item(i).SubItems.Item(3).Text)) * (1 + curTax) + 0.5), "#,##0")
													Case 2
														strKakaku(j) = VB6.Format(Int((CInt(.Items.Item(i).SubItems.Item(3).Text)) * (1 + curTax) + 0.99), "#,##0")
												End Select
											Else
												' A non-numeric price becomes the string "0". The
												' tax-note branches below test for that string to
												' print their zero wording.
												strKakaku(j) = "0"
											End If
											
										Case 1
											'■数字＋円記号の場合
											If IsNumeric(.Items.Item(i).SubItems.Item(3).Text) Then
												strKakaku(j) = VB6.Format(.Items.Item(i).SubItems.Item(3).Text, "#,##0")
											Else
												strKakaku(j) = "0"
											End If
									End Select
									
									' bytTaxStyle chooses the note shown beside a tax-inclusive
									' price: 1 the rate only, 2 the base price, 3 the tax
									' contained, 4 both. The rate is curTax × 100 with up to two
									' decimals, e.g. 0.08 gives 8%.
									Select Case bytTaxStyle
										Case 0
											strZeihyouji(j) = ""
										Case 1
											strZeihyouji(j) = "(税込 " & Format(curTax * 100, "###,###,##0.##") & "%)"
										Case 2
											' These notes re-parse strKakaku(j), the already
											' formatted price, so they depend on the price step
											' above having run for this row.
											If IsNumeric(strKakaku(j)) Then
												If strKakaku(j) <> "0" Then
													Select Case bytIndicate
														Case 0
															' With bytIndicate 0 the base price is column 3
															' itself, formatted with thousands separators.
															strZeihyouji(j) = "(本体価格 " & VB6.Format(.Items.Item(i).SubItems.Item(3).Text, "#,##0") & "円)"
														Case 1
															' With bytIndicate 1 the base is recovered from the
															' tax-inclusive price as Int(price / (1 + curTax) +
															' 0.99). For 1100 at curTax 0.1 that is Int(1000.99)
															' = 1000.
															strZeihyouji(j) = "(本体価格 " & VB6.Format(Int(CInt(strKakaku(j)) / (1 + curTax) + 0.99), "#,##0") & "円)"
													End Select
												Else
													strZeihyouji(j) = "(本体価格 0円)"
												End If
											Else
												strZeihyouji(j) = "(本体価格 0円)"
											End If
										Case 3
											If IsNumeric(strKakaku(j)) Then
												If strKakaku(j) <> "0" Then
													Select Case bytIndicate
														Case 0
															' The tax on a pre-tax price uses an If chain:
															' bytKirisute 0 truncates, 1 rounds half up, and any
															' other value takes the +0.99 path. The price step,
															' by contrast, handles only 0, 1 and 2. For 1234 at
															' 0.08 the tax is 98.72, giving 98, 99 or 99.
															If bytKirisute = 0 Then
																strZeihyouji(j) = "(うち消費税 " & Format(curTax * 100, "###,###,##0.##") & "% " & VB6.Format(Int(CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax), "#,##0") & "円)"
															ElseIf bytKirisute = 1 Then
																strZeihyouji(j) = "(うち消費税 " & Format(curTax * 100, "###,###,##0.##") & "% " & VB6.Format(Int((CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax) + 0.5), "#,##0") & "円)"
															Else
																strZeihyouji(j) = "(うち消費税 " & Format(curTax * 100, "###,###,##0.##") & "% " & VB6.Format(Int((CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax) + 0.99), "#,##0") & "円)"
															End If
														Case 1
															' The contained tax is the inclusive price minus the
															' recovered base, so base plus tax equals the shown
															' price: 1100 at 0.1 gives 1100 − 1000 = 100.
															strZeihyouji(j) = "(うち消費税 " & Format(curTax * 100, "###,###,##0.##") & "% " & VB6.Format(CInt(strKakaku(j)) - Int(CInt(strKakaku(j)) / (1 + curTax) + 0.99), "#,##0") & "円)"
													End Select
												Else
													strZeihyouji(j) = "(うち消費税 0円) "
												End If
											Else
												strZeihyouji(j) = "(うち消費税 0円) "
											End If
											
										Case 4
											' Unlike styles 2 and 3, this style has no Else for a
											' non-numeric strKakaku(j), so strZeihyouji(j) stays
											' Nothing.
											If IsNumeric(strKakaku(j)) Then
												If strKakaku(j) <> "0" Then
													Select Case bytIndicate
														Case 0
															If bytKirisute = 0 Then
																strZeihyouji(j) = "(本体価格 " & VB6.Format(.Items.Item(i).SubItems.Item(3).Text, "#,##0") & "円、消費税 " & Format(curTax * 100, "###,###,##0.##") & "% " & VB6.Format(Int(CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax), "#,##0") & "円)"
															ElseIf bytKirisute = 1 Then
																strZeihyouji(j) = "(本体価格 " & VB6.Format(.Items.Item(i).SubItems.Item(3).Text, "#,##0") & "円、消費税 " & Format(curTax * 100, "###,###,##0.##") & "% " & VB6.Format(Int((CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax) + 0.5), "#,##0") & "円)"
															Else
																strZeihyouji(j) = "(本体価格 " & VB6.Format(.Items.Item(i).SubItems.Item(3).Text, "#,##0") & "円、消費税 " & Format(curTax * 100, "###,###,##0.##") & "% " & VB6.Format(Int((CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax) + 0.99), "#,##0") & "円)"
															End If
														Case 1
															strZeihyouji(j) = "(本体価格 " & VB6.Format(Int(CInt(strKakaku(j)) / (1 + curTax) + 0.99), "#,##0") & "円、消費税 " & Format(curTax * 100, "###,###,##0.##") & "% " & VB6.Format(CInt(strKakaku(j)) - Int(CInt(strKakaku(j)) / (1 + curTax) + 0.99), "#,##0") & "円)"
													End Select
												Else
													strZeihyouji(j) = "(本体価格 0円、消費税 0円) "
												End If
											End If
									End Select
									
									
								' bytZeikomi 0 shows the price without tax. With bytIndicate 0,
								' column 3 is formatted as is, with no IsNumeric check. With
								' bytIndicate 1, the tax-inclusive column 3 is reduced to a base
								' by Int(value / (1 + curTax) + 0.99), e.g. 1100 at 0.1 gives
								' 1000.
								Case 0
									
									Select Case bytIndicate
										Case 0
											strKakaku(j) = VB6.Format(.Items.Item(i).SubItems.Item(3).Text, "#,##0")
										Case 1
											strKakaku(j) = VB6.Format(Int(CInt(.Items.Item(i).SubItems.Item(3).Text) / (1 + curTax) + 0.99), "#,##0")
									End Select
									
									' bytTaxStyle2 chooses the note for a tax-excluded price: 1
									' the rate, 2 and 3 the tax to add, 4 and 5 the tax-inclusive
									' total. Styles 3 and 5 put a yen sign before the amount
									' instead of 円 after it.
									Select Case bytTaxStyle2
										Case 0
											strZeihyouji(j) = ""
										Case 1
											strZeihyouji(j) = "(別途消費税 " & Format(curTax * 100, "###,###,##0.##") & "%)"
										Case 2
											If IsNumeric(strKakaku(j)) Then
												If strKakaku(j) <> "0" Then
													Select Case bytIndicate
														Case 0
															If bytKirisute = 0 Then
																strZeihyouji(j) = "＋消費税 " & Format(curTax * 100, "###,###,##0.##") & "% " & VB6.Format(Int(CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax), "#,##0") & "円"
															ElseIf bytKirisute = 1 Then
																strZeihyouji(j) = "＋消費税 " & Format(curTax * 100, "###,###,##0.##") & "% " & VB6.Format(Int((CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax) + 0.5), "#,##0") & "円"
															Else
																strZeihyouji(j) = "＋消費税 " & Format(curTax * 100, "###,###,##0.##") & "% " & VB6.Format(Int((CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax) + 0.99), "#,##0") & "円"
															End If
														Case 1
															' With bytIndicate 1 the tax to add is column 3
															' minus the derived base. CInt(strKakaku(j))
															' re-reads the formatted base, so 1100 with base
															' 1000 gives 100.
															strZeihyouji(j) = "＋消費税 " & Format(curTax * 100, "###,###,##0.##") & "% " & VB6.Format(CInt(.Items.Item(i).SubItems.Item(3).Text) - CInt(strKakaku(j)), "#,##0") & "円"
													End Select
												Else
													strZeihyouji(j) = "＋消費税 0円"
												End If
											End If
										Case 3
											If IsNumeric(strKakaku(j)) Then
												If strKakaku(j) <> "0" Then
													Select Case bytIndicate
														Case 0
															If bytKirisute = 0 Then
																strZeihyouji(j) = "＋消費税 " & Format(curTax * 100, "###,###,##0.##") & "% \" & VB6.Format(Int(CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax), "#,##0")
															ElseIf bytKirisute = 1 Then
																strZeihyouji(j) = "＋消費税 " & Format(curTax * 100, "###,###,##0.##") & "% \" & VB6.Format(Int((CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax) + 0.5), "#,##0")
															Else
																strZeihyouji(j) = "＋消費税 " & Format(curTax * 100, "###,###,##0.##") & "% \" & VB6.Format(Int((CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax) + 0.99), "#,##0")
															End If
														Case 1
															strZeihyouji(j) = "＋消費税 " & Format(curTax * 100, "###,###,##0.##") & "% \" & VB6.Format(CInt(.Items.Item(i).SubItems.Item(3).Text) - CInt(strKakaku(j)), "#,##0")
													End Select
												Else
													strZeihyouji(j) = "＋消費税 \0"
												End If
											End If
										Case 4
											If IsNumeric(strKakaku(j)) Then
												If strKakaku(j) <> "0" Then
													Select Case bytIndicate
														Case 0
															If bytKirisute = 0 Then
																' The total is base plus base × curTax, with the
																' rounding offset added before a single truncation.
																' For 1234 at 0.08 this gives 1332 with bytKirisute
																' 0 and 1333 with 1.
																strZeihyouji(j) = "税込価格  " & VB6.Format(Int(CInt(.Items.Item(i).SubItems.Item(3).Text) + (CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax)), "#,##0") & "円"
															ElseIf bytKirisute = 1 Then
																strZeihyouji(j) = "税込価格  " & VB6.Format(Int(CInt(.Items.Item(i).SubItems.Item(3).Text) + ((CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax) + 0.5)), "#,##0") & "円"
															Else
																strZeihyouji(j) = "税込価格  " & VB6.Format(Int(CInt(.Items.Item(i).SubItems.Item(3).Text) + ((CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax) + 0.99)), "#,##0") & "円"
															End If
														Case 1
															' Column 3 already includes tax, so it is shown as
															' it is, as the preview shows 2350.
															strZeihyouji(j) = "税込価格  " & VB6.Format(CInt(.Items.Item(i).SubItems.Item(3).Text), "#,##0") & "円"
													End Select
												Else
													strZeihyouji(j) = "税込価格 0円"
												End If
											End If
										Case 5
											If IsNumeric(strKakaku(j)) Then
												If strKakaku(j) <> "0" Then
													Select Case bytIndicate
														Case 0
															If bytKirisute = 0 Then
																strZeihyouji(j) = "税込価格  \" & VB6.Format(Int(CInt(.Items.Item(i).SubItems.Item(3).Text) + (CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax)), "#,##0")
															ElseIf bytKirisute = 1 Then
																strZeihyouji(j) = "税込価格  \" & VB6.Format(Int(CInt(.Items.Item(i).SubItems.Item(3).Text) + ((CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax) + 0.5)), "#,##0")
															Else
																strZeihyouji(j) = "税込価格  \" & VB6.Format(Int(CInt(.Items.Item(i).SubItems.Item(3).Text) + ((CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax) + 0.99)), "#,##0")
															End If
														Case 1
															strZeihyouji(j) = "税込価格  \" & VB6.Format(CInt(.Items.Item(i).SubItems.Item(3).Text), "#,##0")
													End Select
												Else
													strZeihyouji(j) = "税込価格 \0"
												End If
											End If
									End Select
							End Select
							
							'■その他設定
							Select Case bytAlt
								' bytAlt 2 clears the other-text cell; any value other than 1 or 2
								' leaves it as Nothing.
								Case 1
									strSonota(j) = .Items.Item(i).SubItems.Item(4).Text
								Case 2
									strSonota(j) = ""
							End Select
							
							'■JAN・バーコード設定
							Select Case bytBarCode
								Case 1
									' GetBarCodeIMG receives the column 5 text and
									' intJanImageHeight, and its result is stored as is. The
									' digits themselves are kept in strJanNum only when
									' bytJanNumber is 1.
									strJanCode(j) = GetBarCodeIMG(.Items.Item(i).SubItems.Item(5).Text, intJanImageHeight)
									Select Case bytJanNumber
										Case 1
											strJanNum(j) = .Items.Item(i).SubItems.Item(5).Text
										Case 0
											strJanNum(j) = ""
									End Select
									
								Case 0
									strJanCode(j) = ""
									strJanNum(j) = ""
							End Select
							
							' j advances only inside the Checked test, so unchecked rows leave no
							' gaps in the arrays.
							j = j + 1
						End If
						' DoEvents runs once per ListView row, checked or not, so the window
						' processes pending messages during a long fill. User input can therefore
						' be handled while the arrays are only partly filled.
						Application.DoEvents()
						
					Next 
				Else
					'■チェックされたアイテムがない場合
					j = intDummyPos
					' With nothing checked every row is taken, so j equals intDummyPos + i on each
					' pass and ends at lngCount.
					For i = 0 To .Items.Count - 1
						'■品番設定
						Select Case bytGoodNum
							Case 1
								strHinban(j) = .Items.Item(i).SubItems.Item(1).Text
							Case 0
								strHinban(j) = ""
						End Select
						
						'■品名設定
						strHinmei(j) = .Items.Item(i).SubItems.Item(2).Text
						
						'■価格設定
						Select Case bytZeikomi
							
							'■ 税込みに計算する
							Case 1
								
								Select Case bytIndicate
									'■数字のみ場合
									Case 0
										If IsNumeric(.Items.Item(i).SubItems.Item(3).Text) Then
											Select Case bytKirisute
												Case 0
													strKakaku(j) = VB6.Format(Int(CInt(.Items.Item(i).SubItems.Item(3).Text) * (1 + curTax)), "#,##0")
												Case 1
													strKakaku(j) = VB6.Format(Int((CInt(.Items.Item(i).SubItems.Item(3).Text)) * (1 + curTax) + 0.5), "#,##0")
												Case 2
													strKakaku(j) = VB6.Format(Int((CInt(.Items.Item(i).SubItems.Item(3).Text)) * (1 + curTax) + 0.99), "#,##0")
											End Select
										Else
											strKakaku(j) = "0"
										End If
										
									Case 1
										If IsNumeric(.Items.Item(i).SubItems.Item(3).Text) Then
											strKakaku(j) = VB6.Format(.Items.Item(i).SubItems.Item(3).Text, "#,##0")
										Else
											strKakaku(j) = "0"
										End If
								End Select
								Select Case bytTaxStyle
									Case 0
										strZeihyouji(j) = ""
									Case 1
										strZeihyouji(j) = "(税込 " & Format(curTax * 100, "###,###,##0.##") & "%)"
									Case 2
										If IsNumeric(strKakaku(j)) Then
											If strKakaku(j) <> "0" Then
												Select Case bytIndicate
													Case 0
														strZeihyouji(j) = "(本体価格 " & VB6.Format(.Items.Item(i).SubItems.Item(3).Text, "#,##0") & "円)"
													Case 1
														strZeihyouji(j) = "(本体価格 " & VB6.Format(Int(CInt(strKakaku(j)) / (1 + curTax) + 0.99), "#,##0") & "円)"
												End Select
											Else
												strZeihyouji(j) = "(本体価格 0円)"
											End If
										Else
											strZeihyouji(j) = "(本体価格 0円)"
										End If
									Case 3
										If IsNumeric(strKakaku(j)) Then
											If strKakaku(j) <> "0" Then
												Select Case bytIndicate
													Case 0
														If bytKirisute = 0 Then
															strZeihyouji(j) = "(うち消費税 " & Format(curTax * 100, "###,###,##0.##") & "% " & VB6.Format(Int(CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax), "#,##0") & "円)"
														ElseIf bytKirisute = 1 Then
															strZeihyouji(j) = "(うち消費税 " & Format(curTax * 100, "###,###,##0.##") & "% " & VB6.Format(Int((CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax) + 0.5), "#,##0") & "円)"
														Else
															strZeihyouji(j) = "(うち消費税 " & Format(curTax * 100, "###,###,##0.##") & "% " & VB6.Format(Int((CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax) + 0.99), "#,##0") & "円)"
														End If
													Case 1
														strZeihyouji(j) = "(うち消費税 " & Format(curTax * 100, "###,###,##0.##") & "% " & VB6.Format(CInt(strKakaku(j)) - Int(CInt(strKakaku(j)) / (1 + curTax) + 0.99), "#,##0") & "円)"
												End Select
											Else
												' This branch's zero wording reads 消費税等 where the
												' checked-row branch reads 消費税; the computed notes
												' are otherwise the same.
												strZeihyouji(j) = "(うち消費税等 0円) "
											End If
										Else
											strZeihyouji(j) = "(うち消費税等 0円) "
										End If
									Case 4
										If IsNumeric(strKakaku(j)) Then
											If strKakaku(j) <> "0" Then
												Select Case bytIndicate
													Case 0
														If bytKirisute = 0 Then
															strZeihyouji(j) = "(本体価格 " & VB6.Format(.Items.Item(i).SubItems.Item(3).Text, "#,##0") & "円、消費税 " & Format(curTax * 100, "###,###,##0.##") & "% " & VB6.Format(Int(CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax), "#,##0") & "円)"
														ElseIf bytKirisute = 1 Then
															strZeihyouji(j) = "(本体価格 " & VB6.Format(.Items.Item(i).SubItems.Item(3).Text, "#,##0") & "円、消費税 " & Format(curTax * 100, "###,###,##0.##") & "% " & VB6.Format(Int((CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax) + 0.5), "#,##0") & "円)"
														Else
															strZeihyouji(j) = "(本体価格 " & VB6.Format(.Items.Item(i).SubItems.Item(3).Text, "#,##0") & "円、消費税 " & Format(curTax * 100, "###,###,##0.##") & "% " & VB6.Format(Int((CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax) + 0.99), "#,##0") & "円)"
														End If
													Case 1
														strZeihyouji(j) = "(本体価格 " & VB6.Format(Int(CInt(strKakaku(j)) / (1 + curTax) + 0.99), "#,##0") & "円、消費税 " & Format(curTax * 100, "###,###,##0.##") & "% " & VB6.Format(CInt(strKakaku(j)) - Int(CInt(strKakaku(j)) / (1 + curTax) + 0.99), "#,##0") & "円)"
												End Select
											Else
												strZeihyouji(j) = "(本体価格 0円、消費税等 0円) "
											End If
										End If
										
								End Select
								
							' The tax-excluded formulas here mirror those in the checked-row
							' branch, including the re-parse of strKakaku(j) for bytIndicate 1.
							Case 0
								Select Case bytIndicate
									Case 0
										strKakaku(j) = VB6.Format(.Items.Item(i).SubItems.Item(3).Text, "#,##0")
									Case 1
										strKakaku(j) = VB6.Format(Int(CInt(.Items.Item(i).SubItems.Item(3).Text) / (1 + curTax) + 0.99), "#,##0")
								End Select
								
								Select Case bytTaxStyle2
									Case 0
										strZeihyouji(j) = ""
									Case 1
										strZeihyouji(j) = "(別途消費税 " & Format(curTax * 100, "###,###,##0.##") & "%)"
									Case 2
										If IsNumeric(strKakaku(j)) Then
											If strKakaku(j) <> "0" Then
												Select Case bytIndicate
													Case 0
														If bytKirisute = 0 Then
															strZeihyouji(j) = "＋消費税 " & Format(curTax * 100, "###,###,##0.##") & "% " & VB6.Format(Int(CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax), "#,##0") & "円"
														ElseIf bytKirisute = 1 Then
															strZeihyouji(j) = "＋消費税 " & Format(curTax * 100, "###,###,##0.##") & "% " & VB6.Format(Int((CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax) + 0.5), "#,##0") & "円"
														Else
															strZeihyouji(j) = "＋消費税 " & Format(curTax * 100, "###,###,##0.##") & "% " & VB6.Format(Int((CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax) + 0.99), "#,##0") & "円"
														End If
													Case 1
														strZeihyouji(j) = "＋消費税 " & Format(curTax * 100, "###,###,##0.##") & "% " & VB6.Format(CInt(.Items.Item(i).SubItems.Item(3).Text) - CInt(strKakaku(j)), "#,##0") & "円"
												End Select
											Else
												strZeihyouji(j) = "＋消費税 0円"
											End If
										End If
									Case 3
										If IsNumeric(strKakaku(j)) Then
											If strKakaku(j) <> "0" Then
												Select Case bytIndicate
													Case 0
														If bytKirisute = 0 Then
															strZeihyouji(j) = "＋消費税 " & Format(curTax * 100, "###,###,##0.##") & "% \" & VB6.Format(Int(CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax), "#,##0")
														ElseIf bytKirisute = 1 Then
															strZeihyouji(j) = "＋消費税 " & Format(curTax * 100, "###,###,##0.##") & "% \" & VB6.Format(Int((CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax) + 0.5), "#,##0")
														Else
															strZeihyouji(j) = "＋消費税 " & Format(curTax * 100, "###,###,##0.##") & "% \" & VB6.Format(Int((CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax) + 0.99), "#,##0")
														End If
													Case 1
														strZeihyouji(j) = "＋消費税 " & Format(curTax * 100, "###,###,##0.##") & "% \" & VB6.Format(CInt(.Items.Item(i).SubItems.Item(3).Text) - CInt(strKakaku(j)), "#,##0")
												End Select
											Else
												strZeihyouji(j) = "＋消費税 \0"
											End If
										End If
									Case 4
										If IsNumeric(strKakaku(j)) Then
											If strKakaku(j) <> "0" Then
												Select Case bytIndicate
													Case 0
														If bytKirisute = 0 Then
															strZeihyouji(j) = "税込価格  " & VB6.Format(Int(CInt(.Items.Item(i).SubItems.Item(3).Text) + (CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax)), "#,##0") & "円"
														ElseIf bytKirisute = 1 Then
															strZeihyouji(j) = "税込価格  " & VB6.Format(Int(CInt(.Items.Item(i).SubItems.Item(3).Text) + ((CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax) + 0.5)), "#,##0") & "円"
														Else
															strZeihyouji(j) = "税込価格  " & VB6.Format(Int(CInt(.Items.Item(i).SubItems.Item(3).Text) + ((CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax) + 0.99)), "#,##0") & "円"
														End If
													Case 1
														strZeihyouji(j) = "税込価格  " & VB6.Format(CInt(.Items.Item(i).SubItems.Item(3).Text), "#,##0") & "円"
												End Select
											Else
												strZeihyouji(j) = "税込価格 0円"
											End If
										End If
									Case 5
										If IsNumeric(strKakaku(j)) Then
											If strKakaku(j) <> "0" Then
												Select Case bytIndicate
													Case 0
														If bytKirisute = 0 Then
															strZeihyouji(j) = "税込価格  \" & VB6.Format(Int(CInt(.Items.Item(i).SubItems.Item(3).Text) + (CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax)), "#,##0")
														ElseIf bytKirisute = 1 Then
															strZeihyouji(j) = "税込価格  \" & VB6.Format(Int(CInt(.Items.Item(i).SubItems.Item(3).Text) + ((CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax) + 0.5)), "#,##0")
														Else
															strZeihyouji(j) = "税込価格  \" & VB6.Format(Int(CInt(.Items.Item(i).SubItems.Item(3).Text) + ((CInt(.Items.Item(i).SubItems.Item(3).Text) * curTax) + 0.99)), "#,##0")
														End If
													Case 1
														strZeihyouji(j) = "税込価格  \" & VB6.Format(CInt(.Items.Item(i).SubItems.Item(3).Text), "#,##0")
												End Select
											Else
												strZeihyouji(j) = "税込価格 \0"
											End If
										End If
								End Select
						End Select
						
						'■その他設定
						Select Case bytAlt
							Case 1
								strSonota(j) = .Items.Item(i).SubItems.Item(4).Text
							Case 2
								strSonota(j) = ""
						End Select
						
						'■JAN・バーコード設定
						Select Case bytBarCode
							Case 1
								strJanCode(j) = GetBarCodeIMG(.Items.Item(i).SubItems.Item(5).Text, intJanImageHeight)
								Select Case bytJanNumber
									Case 1
										strJanNum(j) = .Items.Item(i).SubItems.Item(5).Text
									Case 0
										strJanNum(j) = ""
								End Select

							Case 0
								strJanCode(j) = ""
								strJanNum(j) = ""
						End Select
						
						j = j + 1
						Application.DoEvents()
						
					Next 
					
				End If
			End With
			
			' bytYMark 0 puts the yen sign before the price and 1 puts 円 after it. The unused mark
			' becomes a full-width space rather than an empty string. Case 2 gives both cells the space.
			Select Case bytYMark
				Case 0
					strYMark = "\"
					strEnMark = "　"
				Case 1
					strEnMark = "円"
					strYMark = "　"
				Case 2
					strYMark = "　"
					strEnMark = "　"
			End Select
			
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
			
		Catch ex As Exception
			' On failure the arrays keep whatever rows were filled before the exception. cmd作成 is
			' re-enabled only when blnExistData is set; nothing in this method disables it.
			If blnExistData = True Then
				cmd作成.Enabled = True
			End If
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
			' Err.Number and Err.Description describe the caught exception, because VB sets the
			' Err object on entering a Catch. Err.Clear then resets it, so later Err checks do not
			' see this failure.
			MsgBox("エラーが発生しました(frmTanafuda.SetSyouhin)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
			Err.Clear()
		End Try
	End Sub

End Class
