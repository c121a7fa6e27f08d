' Edits the font settings of one text field whose values live as label texts and a colour box on
' another form. The shared intWhichFont picks the field and the form: 0 to 6 read and write
' frmTanafuda, 10 to 14 frmNefuda, and 20 frmDaicyo. On load the dialog fills the font list, then
' copies that field's name, size, unit, style, colour and alignment into its own controls. Picking
' a list entry previews the face and sets lblFontName, which is the name OK saves. OK checks the
' size, writes every value back to the same labels and closes, while Cancel closes without writing
' anything.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
''' <summary>
''' intWhichFont must be set before the dialog is shown. For a value outside the listed cases, Load
''' leaves the controls at their designer values and OK writes nothing back but still closes.
''' </summary>
Friend Class dlgFont
    Inherits System.Windows.Forms.Form

	'フォントの変更
    Private Sub CancelButton_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelButton_Renamed.Click

        Me.Close()
		
	End Sub
	
	Private Sub cmbAlign_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmbAlign.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Keys modifier flags sit above the low 16 bits of KeyData, so integer division by &H10000
        ' leaves only them; for example, Shift+A is &H10000 Or 65, which gives 1, and Ctrl gives
        ' 2.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
		If KeyCode = System.Windows.Forms.Keys.Delete Then
			KeyCode = System.Windows.Forms.Keys.Back
		End If
	End Sub
	
	''' <summary>
	''' Every typed character is replaced by Chr(0) and marked handled, so nothing can be typed into
	''' the box and its text changes only by choosing a list item; cmbStyle_KeyPress below does the
	''' same.
	''' </summary>
	Private Sub cmbAlign_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cmbAlign.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = 0
        eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
            eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub cmbStyle_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmbStyle.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
		If KeyCode = System.Windows.Forms.Keys.Delete Then
			KeyCode = System.Windows.Forms.Keys.Back
		End If
	End Sub
	
	Private Sub cmbStyle_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cmbStyle.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = 0
        eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
            eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Sets the shared intWhichColor to 0 before showing dlgPalete modally, so that any code
	''' reading intWhichColor sees the value this dialog set.
	''' </summary>
	Private Sub cmdColor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdColor.Click
        '色の選択を行う
		intWhichColor = 0
        dlgPalete.ShowDialog()
        '実際の変更はパレット選択後
	End Sub
	
	Private Sub dlgFont_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim strFontSize As String
		
		' The list is filled before the switch below, so that assigning the saved name to
		' List1.Text has entries to match against.
		ShowUpDownNumbers(Me)
		'フォントのリストを取得
        Call SetList()

		'初期設定
		Try
			Select Case intWhichFont
				'ヘッダー部
				Case 0
					picColor.BackColor = frmTanafuda.picFontColor_Header.BackColor
					cmdColor.Enabled = True
					cmbAlign.Enabled = True
					lblFontName.Text = frmTanafuda.lblFontName_Header.Text
					strFontSize = frmTanafuda.lblFontSize_Header.Text
					' The stored size is a number followed by a two-character unit; for example,
					' "10.5pt" loses its last two characters, giving 10.5. A text shorter than two
					' characters makes Strings.Left throw, and a number outside the up-down
					' control's range makes the Value assignment throw; either way the Catch is
					' taken and the remaining fields of this case stay unloaded.
					NUDFontSize.Value = CDec(Strings.Left(strFontSize, Len(strFontSize) - 2))
					' Only an exact "mm" suffix selects mm, and any other two-character ending is
					' shown as pt.
					If Strings.Right(strFontSize, 2) = "mm" Then
						cmbTani.Text = "mm"
					Else
						cmbTani.Text = "pt"
					End If
					cmbStyle.Text = frmTanafuda.lblFontStyle_Header.Text
					cmbAlign.Text = frmTanafuda.lblAlign_Header.Text
					' Setting List1.Text selects the entry with that name if one exists, which
					' runs List1_SelectedIndexChanged and refreshes the sample.
					List1.Text = lblFontName.Text

					'品番
				Case 1
					picColor.BackColor = frmTanafuda.picFontColor_Hinban.BackColor
					cmdColor.Enabled = True
					cmbAlign.Enabled = True
					lblFontName.Text = frmTanafuda.lblFontName_Hinban.Text
					strFontSize = frmTanafuda.lblFontSize_Hinban.Text
					NUDFontSize.Value = CDec(Strings.Left(strFontSize, Len(strFontSize) - 2))
					If Strings.Right(strFontSize, 2) = "mm" Then
						cmbTani.Text = "mm"
					Else
						cmbTani.Text = "pt"
					End If
					cmbStyle.Text = frmTanafuda.lblFontStyle_Hinban.Text
					cmbAlign.Text = frmTanafuda.lblAlign_Hinban.Text
					List1.Text = lblFontName.Text

					'品名
				Case 2
					picColor.BackColor = frmTanafuda.picFontColor_Hinmei.BackColor
					cmdColor.Enabled = True
					cmbAlign.Enabled = True
					lblFontName.Text = frmTanafuda.lblFontName_Hinmei.Text
					strFontSize = frmTanafuda.lblFontSize_Hinmei.Text
					NUDFontSize.Value = CDec(Strings.Left(strFontSize, Len(strFontSize) - 2))
					If Strings.Right(strFontSize, 2) = "mm" Then
						cmbTani.Text = "mm"
					Else
						cmbTani.Text = "pt"
					End If
					cmbStyle.Text = frmTanafuda.lblFontStyle_Hinmei.Text
					cmbAlign.Text = frmTanafuda.lblAlign_Hinmei.Text
					List1.Text = lblFontName.Text

					'金額
				Case 3
					picColor.BackColor = frmTanafuda.picFontColor_Kingaku.BackColor
					cmdColor.Enabled = True
					cmbAlign.Enabled = True
					lblFontName.Text = frmTanafuda.lblFontName_Kingaku.Text
					strFontSize = frmTanafuda.lblFontSize_Kingaku.Text
					NUDFontSize.Value = CDec(Strings.Left(strFontSize, Len(strFontSize) - 2))
					If Strings.Right(strFontSize, 2) = "mm" Then
						cmbTani.Text = "mm"
					Else
						cmbTani.Text = "pt"
					End If
					cmbStyle.Text = frmTanafuda.lblFontStyle_Kingaku.Text
					cmbAlign.Text = frmTanafuda.lblAlign_Kingaku.Text
					List1.Text = lblFontName.Text

					'消費税
				Case 4
					picColor.BackColor = frmTanafuda.picFontColor_Tax.BackColor
					cmdColor.Enabled = True
					cmbAlign.Enabled = True
					lblFontName.Text = frmTanafuda.lblFontName_Tax.Text
					strFontSize = frmTanafuda.lblFontSize_Tax.Text
					NUDFontSize.Value = CDec(Strings.Left(strFontSize, Len(strFontSize) - 2))
					If Strings.Right(strFontSize, 2) = "mm" Then
						cmbTani.Text = "mm"
					Else
						cmbTani.Text = "pt"
					End If
					cmbStyle.Text = frmTanafuda.lblFontStyle_Tax.Text
					cmbAlign.Text = frmTanafuda.lblAlign_Tax.Text
					List1.Text = lblFontName.Text

					'備考
				Case 5
					picColor.BackColor = frmTanafuda.picFontColor_Alt.BackColor
					cmdColor.Enabled = True
					cmbAlign.Enabled = True
					lblFontName.Text = frmTanafuda.lblFontName_Alt.Text
					strFontSize = frmTanafuda.lblFontSize_Alt.Text
					NUDFontSize.Value = CDec(Strings.Left(strFontSize, Len(strFontSize) - 2))
					If Strings.Right(strFontSize, 2) = "mm" Then
						cmbTani.Text = "mm"
					Else
						cmbTani.Text = "pt"
					End If
					cmbStyle.Text = frmTanafuda.lblFontStyle_Alt.Text
					cmbAlign.Text = frmTanafuda.lblAlign_Alt.Text
					List1.Text = lblFontName.Text

					'Y欄
				Case 6
					'色は変えられない
					picColor.BackColor = System.Drawing.SystemColors.Control
					' For this field, colour and alignment are neither loaded nor saved by OK, so
					' both controls are disabled and the colour box shows the plain control
					' colour.
					cmdColor.Enabled = False
					cmbAlign.Enabled = False

					lblFontName.Text = frmTanafuda.lblFontName_YMark.Text
					List1.Text = lblFontName.Text
					strFontSize = frmTanafuda.lblFontSize_YMark.Text
					NUDFontSize.Value = CDec(Strings.Left(strFontSize, Len(strFontSize) - 2))
					If Strings.Right(strFontSize, 2) = "mm" Then
						cmbTani.Text = "mm"
					Else
						cmbTani.Text = "pt"
					End If
					' The style is loaded here but alignment is not, which matches the disabled
					' alignment box.
					cmbStyle.Text = frmTanafuda.lblFontStyle_Ymark.Text

					'納品書品番
				Case 10
					' Cases 10 to 14 differ only in the suffix _0 to _4 of the frmNefuda controls
					' they read, and the order of statements is otherwise the same as in cases 0
					' to 5.
					picColor.BackColor = frmNefuda.picCFontColor_0.BackColor
					cmdColor.Enabled = True
					cmbAlign.Enabled = True
					lblFontName.Text = frmNefuda.lblCFontName_0.Text
					strFontSize = frmNefuda.lblCFontSize_0.Text
					NUDFontSize.Value = CDec(Strings.Left(strFontSize, Len(strFontSize) - 2))
					If Strings.Right(strFontSize, 2) = "mm" Then
						cmbTani.Text = "mm"
					Else
						cmbTani.Text = "pt"
					End If
					cmbStyle.Text = frmNefuda.lblCFontStyle_0.Text
					cmbAlign.Text = frmNefuda.lblCAlign_0.Text
					List1.Text = lblFontName.Text

					'納品書品名
				Case 11
					picColor.BackColor = frmNefuda.picCFontColor_1.BackColor
					cmdColor.Enabled = True
					cmbAlign.Enabled = True
					lblFontName.Text = frmNefuda.lblCFontName_1.Text
					strFontSize = frmNefuda.lblCFontSize_1.Text
					NUDFontSize.Value = CDec(Strings.Left(strFontSize, Len(strFontSize) - 2))
					If Strings.Right(strFontSize, 2) = "mm" Then
						cmbTani.Text = "mm"
					Else
						cmbTani.Text = "pt"
					End If
					cmbStyle.Text = frmNefuda.lblCFontStyle_1.Text
					cmbAlign.Text = frmNefuda.lblCAlign_1.Text
					List1.Text = lblFontName.Text

					'納品書数量
				Case 12
					picColor.BackColor = frmNefuda.picCFontColor_2.BackColor
					cmdColor.Enabled = True
					cmbAlign.Enabled = True
					lblFontName.Text = frmNefuda.lblCFontName_2.Text
					strFontSize = frmNefuda.lblCFontSize_2.Text
					NUDFontSize.Value = CDec(Strings.Left(strFontSize, Len(strFontSize) - 2))
					If Strings.Right(strFontSize, 2) = "mm" Then
						cmbTani.Text = "mm"
					Else
						cmbTani.Text = "pt"
					End If
					cmbStyle.Text = frmNefuda.lblCFontStyle_2.Text
					cmbAlign.Text = frmNefuda.lblCAlign_2.Text
					List1.Text = lblFontName.Text

					'納品書単価
				Case 13
					picColor.BackColor = frmNefuda.picCFontColor_3.BackColor
					cmdColor.Enabled = True
					cmbAlign.Enabled = True
					lblFontName.Text = frmNefuda.lblCFontName_3.Text
					strFontSize = frmNefuda.lblCFontSize_3.Text
					NUDFontSize.Value = CDec(Strings.Left(strFontSize, Len(strFontSize) - 2))
					If Strings.Right(strFontSize, 2) = "mm" Then
						cmbTani.Text = "mm"
					Else
						cmbTani.Text = "pt"
					End If
					cmbStyle.Text = frmNefuda.lblCFontStyle_3.Text
					cmbAlign.Text = frmNefuda.lblCAlign_3.Text
					List1.Text = lblFontName.Text

					'納品書金額
				Case 14
					picColor.BackColor = frmNefuda.picCFontColor_4.BackColor
					cmdColor.Enabled = True
					cmbAlign.Enabled = True
					lblFontName.Text = frmNefuda.lblCFontName_4.Text
					strFontSize = frmNefuda.lblCFontSize_4.Text
					NUDFontSize.Value = CDec(Strings.Left(strFontSize, Len(strFontSize) - 2))
					If Strings.Right(strFontSize, 2) = "mm" Then
						cmbTani.Text = "mm"
					Else
						cmbTani.Text = "pt"
					End If
					cmbStyle.Text = frmNefuda.lblCFontStyle_4.Text
					cmbAlign.Text = frmNefuda.lblCAlign_4.Text
					List1.Text = lblFontName.Text
					'台帳
				Case 20
					'色は変えられない
					picColor.BackColor = System.Drawing.SystemColors.Control
					cmdColor.Enabled = False
					cmbAlign.Enabled = False
					' This field keeps only a name and a bare number, so the style is fixed to the
					' regular entry, the unit is cleared and both boxes are disabled.
					cmbStyle.Text = "通常"
					cmbStyle.Enabled = False

					lblFontName.Text = frmDaicyo.lblFont.Text
					List1.Text = lblFontName.Text
					' Unlike the other cases, lblFontSize holds just the number with no unit
					' suffix, so it is converted whole.
					NUDFontSize.Value = CDec(frmDaicyo.lblFontSize.Text)
					cmbTani.Text = ""
					cmbTani.Enabled = False
			End Select
			
			' The cursor is reset on both the normal path and the error path, so the form never
			' stays with a busy cursor after loading.
			System.Windows.Forms.Cursor.Current = Cursors.Default
			Exit Sub
			
		Catch ex As Exception
            ' Err.Number and Err.Description are filled from the caught exception by the VB
            ' runtime, and the message names the routine with the same "font." prefix used by the
            ' other handlers.
            MsgBox("エラーが発生しました(font.Load)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
            Err.Clear()
			System.Windows.Forms.Cursor.Current = Cursors.Default
			Exit Sub
		End Try
		
		
	End Sub
	
	Private Sub SetList()
		
		Try
			
			Dim fFont As System.Drawing.FontFamily
            ' Each call enumerates the families installed at that moment, so fonts added while the
            ' program is running appear the next time the dialog loads.
            Dim ffi As System.Drawing.FontFamily() = New System.Drawing.Text.InstalledFontCollection().Families
            Dim i As Integer

            ' The list is cleared first, so that running SetList again does not add every family a
            ' second time.
            List1.Items.Clear()
            i = 0

            For Each fFont In ffi
                ' Families that lack a regular face are left out of the list, since the preview
                ' below always asks for a non-bold, non-italic face.
                If fFont.IsStyleAvailable(System.Drawing.FontStyle.Regular) Then
                    List1.Items.Add(fFont.Name)
                End If
            Next fFont


			Exit Sub

		Catch ex As Exception
            MsgBox("エラーが発生しました(font.SetList)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
            Err.Clear()
			Exit Sub
		End Try
		
	End Sub
	
	Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
		
		Try
			With rtxSample
				' The font is first changed to "System" and then to the chosen name, and each
				' FontChangeName call returns a new Font built from the one before it.
				.Font = VB6.FontChangeName(.Font, "System")
				.Font = VB6.FontChangeName(.Font, List1.Text)
                ' The sample mixes backslash, yen sign, Latin letters, digits, hiragana, katakana
                ' and a kanji, so missing glyphs in the chosen face are visible at once.
                .Text = "\￥Aa123あア円"
                ' The preview always uses 12 points and a regular style, so it shows the face only
                ' and ignores the size and style chosen in the dialog.
                .Font = VB6.FontChangeSize(.Font, 12)
                .Font = VB6.FontChangeItalic(.Font, False)
                .Font = VB6.FontChangeBold(.Font, False)
            End With
            ' lblFontName is updated only after every preview step succeeds, so if any of them
            ' throws, the name OK saves stays the one shown before.
            lblFontName.Text = List1.Text

        Catch ex As Exception
            ' Error number 380 gets an informational message saying the font seems to be missing
            ' from the system, and any other number gets the generic critical message.
            If Err.Number = 380 Then
                MsgBox("指定されたフォントがシステム内にないようです.", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "フォントの指定")
            Else
                MsgBox("エラーが発生しました(font.List_Click)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
            End If
            Err.Clear()
            Exit Sub
        End Try
	End Sub
	
	Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click
		
		'値チェック
		If IsNumeric(NUDFontSize.Value) = False Then
            MsgBox("フォントサイズが不正です.", MsgBoxStyle.Critical, "入力値チェック")
            NUDFontSize.Value = CDec("12")
            Exit Sub
        End If

        ' CShort rounds half to even, so 0.5 becomes 0 and is rejected while 0.6 becomes 1 and
        ' passes. On rejection the size is reset to 12 and the dialog stays open.
        If CShort(NUDFontSize.Value) < 1 Then
            MsgBox("フォントサイズが不正です.", MsgBoxStyle.Critical, "入力値チェック")
            NUDFontSize.Value = CDec("12")
            Exit Sub
        End If
		
		'設定値の保持
		Try
			' The With block applies only to the frmTanafuda cases 0 to 6, and the later cases
			' name frmNefuda or frmDaicyo directly.
			With frmTanafuda
				Select Case intWhichFont
					'ヘッダー部
					Case 0
						.lblFontName_Header.Text = lblFontName.Text
                        ' The number and the unit are joined into the same form that Load parses;
                        ' for example, 10.5 and "pt" give "10.5pt", and Load recovers 10.5 by
                        ' dropping the last two characters.
                        .lblFontSize_Header.Text = CStr(NUDFontSize.Value) & cmbTani.Text
                        .lblFontStyle_Header.Text = cmbStyle.Text
						.picFontColor_Header.BackColor = picColor.BackColor
						.lblAlign_Header.Text = cmbAlign.Text

						'品番
					Case 1
						.lblFontName_Hinban.Text = lblFontName.Text
                        .lblFontSize_Hinban.Text = CStr(NUDFontSize.Value) & cmbTani.Text
                        .lblFontStyle_Hinban.Text = cmbStyle.Text
						.picFontColor_Hinban.BackColor = picColor.BackColor
						.lblAlign_Hinban.Text = cmbAlign.Text
						'品名
					Case 2
						.lblFontName_Hinmei.Text = lblFontName.Text
                        .lblFontSize_Hinmei.Text = CStr(NUDFontSize.Value) & cmbTani.Text
                        .lblFontStyle_Hinmei.Text = cmbStyle.Text
						.picFontColor_Hinmei.BackColor = picColor.BackColor
						.lblAlign_Hinmei.Text = cmbAlign.Text
						'金額
					Case 3
						.lblFontName_Kingaku.Text = lblFontName.Text
                        .lblFontSize_Kingaku.Text = CStr(NUDFontSize.Value) & cmbTani.Text
                        .lblFontStyle_Kingaku.Text = cmbStyle.Text
						.picFontColor_Kingaku.BackColor = picColor.BackColor
						.lblAlign_Kingaku.Text = cmbAlign.Text
						'消費税
					Case 4
						.lblFontName_Tax.Text = lblFontName.Text
                        .lblFontSize_Tax.Text = CStr(NUDFontSize.Value) & cmbTani.Text
                        .lblFontStyle_Tax.Text = cmbStyle.Text
						.picFontColor_Tax.BackColor = picColor.BackColor
						.lblAlign_Tax.Text = cmbAlign.Text
						'備考
					Case 5
						.lblFontName_Alt.Text = lblFontName.Text
                        .lblFontSize_Alt.Text = CStr(NUDFontSize.Value) & cmbTani.Text
                        .lblFontStyle_Alt.Text = cmbStyle.Text
						.picFontColor_Alt.BackColor = picColor.BackColor
						.lblAlign_Alt.Text = cmbAlign.Text
						'Y欄
					Case 6
						' Colour and alignment are not written for this field, which matches the
						' controls Load disabled.
						.lblFontName_YMark.Text = lblFontName.Text
                        .lblFontSize_YMark.Text = CStr(NUDFontSize.Value) & cmbTani.Text
                        .lblFontStyle_Ymark.Text = cmbStyle.Text
						'納品書品番
					Case 10
						frmNefuda.lblCFontName_0.Text = lblFontName.Text
                        frmNefuda.lblCFontSize_0.Text = CStr(NUDFontSize.Value) & cmbTani.Text
                        frmNefuda.lblCFontStyle_0.Text = cmbStyle.Text
						frmNefuda.picCFontColor_0.BackColor = picColor.BackColor
						frmNefuda.lblCAlign_0.Text = cmbAlign.Text
						'納品書品名
					Case 11
						frmNefuda.lblCFontName_1.Text = lblFontName.Text
                        frmNefuda.lblCFontSize_1.Text = CStr(NUDFontSize.Value) & cmbTani.Text
                        frmNefuda.lblCFontStyle_1.Text = cmbStyle.Text
						frmNefuda.picCFontColor_1.BackColor = picColor.BackColor
						frmNefuda.lblCAlign_1.Text = cmbAlign.Text
						'納品書数量
					Case 12
						frmNefuda.lblCFontName_2.Text = lblFontName.Text
                        frmNefuda.lblCFontSize_2.Text = CStr(NUDFontSize.Value) & cmbTani.Text
                        frmNefuda.lblCFontStyle_2.Text = cmbStyle.Text
						frmNefuda.picCFontColor_2.BackColor = picColor.BackColor
						frmNefuda.lblCAlign_2.Text = cmbAlign.Text
						'納品書単価
					Case 13
						frmNefuda.lblCFontName_3.Text = lblFontName.Text
                        frmNefuda.lblCFontSize_3.Text = CStr(NUDFontSize.Value) & cmbTani.Text
                        frmNefuda.lblCFontStyle_3.Text = cmbStyle.Text
						frmNefuda.picCFontColor_3.BackColor = picColor.BackColor
						frmNefuda.lblCAlign_3.Text = cmbAlign.Text
						'納品書金額
					Case 14
						frmNefuda.lblCFontName_4.Text = lblFontName.Text
                        frmNefuda.lblCFontSize_4.Text = CStr(NUDFontSize.Value) & cmbTani.Text
                        frmNefuda.lblCFontStyle_4.Text = cmbStyle.Text
						frmNefuda.picCFontColor_4.BackColor = picColor.BackColor
						frmNefuda.lblCAlign_4.Text = cmbAlign.Text

					Case 20
						frmDaicyo.lblFont.Text = lblFontName.Text
                        ' Only the bare number is written, matching how Load reads this label back
                        ' without stripping a unit.
                        frmDaicyo.lblFontSize.Text = CStr(NUDFontSize.Value)
				
				End Select
			End With
			
            ' The dialog closes only after all label writes for the selected case have finished.
            Me.Close()
		Catch ex As Exception
            MsgBox("エラーが発生しました(font.OKButton)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
			Err.Clear()
			' The dialog also closes after an error, so labels assigned before the failing
			' statement keep their new values while the later ones keep their old values.
			Me.Close()
			Exit Sub
		End Try
		
	End Sub
End Class
