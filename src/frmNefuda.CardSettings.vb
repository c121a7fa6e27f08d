' Handles the card design settings in the form. Each change to a size, padding, style, font,
' barcode, price, grid or logo control marks the design as changed and enables the save menu, but
' only while strCDesignName is non-empty. Several check boxes also enable or disable the controls
' that belong to them, and record 1 or 0 in shared byte fields such as bytCGoodNum, bytCGoodName,
' bytCZeikomi and bytCLogo. The row and column combos rebuild the start-position list through
' SetStartPos. The logo part loads a picture and copies its pixel size into the width and height
' fields. With the ratio box checked, whichever field was last focused or clicked drives the
' other, and boolPicLoaded and bytWhichtxt keep these two handlers from feeding each other.
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmNefuda
  Inherits System.Windows.Forms.Form

#Region "共通"
  'スタートポジションリストの設定
  Private Sub SetStartPos()
      ' Any runtime error below jumps to ErrorHandler, which reports it rather than letting it
      ' leave the event handler. An example is a Short overflow in the cell count.
      On Error GoTo ErrorHandler

      ' If either combo is blank or not numeric, the method returns and the start list keeps
      ' whatever entries it already had.
      If Not IsNumeric(cmbCountH.Text) Or Not IsNumeric(cmbCountW.Text) Then
          Exit Sub
      End If

      Dim a As Short
      ' This is the number of cells in the print grid. For example, 3 rows by 4 columns gives 12,
      ' so the list will hold the texts 1 to 12. A product above 32767 overflows Short and goes to
      ' ErrorHandler.
      Dim intMaxNum As Short = CShort(cmbCountH.Text) * CShort(cmbCountW.Text)

      'リストを一旦クリア
      cmbStartPos.Items.Clear()

      'スタート位置のリストを設定
      For a = 1 To intMaxNum
          ' Concatenating with an empty string stores each position as text, matching the combo's
          ' text entries.
          cmbStartPos.Items.Add("" & a)
      Next a

      '一番目を設定
      cmbStartPos.Text = 1

      ' Normal exit, so execution does not fall through into ErrorHandler.
      Exit Sub
ErrorHandler:
      ' Before reporting the error number and description, the handler re-enables the create
      ' button when blnExistData is set and puts the cursor back to the default.
      If blnExistData Then cmd作成.Enabled = True
      Cursor.Current = Cursors.Default
      MsgBox("エラーが発生しました(frmNefuda.SetStartPos)" & vbCrLf &
             "エラー番号: " & Str(Err.Number) & vbCrLf &
             "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
      Err.Clear()
  End Sub
#End Region

#Region "Setting"

  ''' <summary>高さの変更</summary>
  Private Sub NUDCardHeight_ValueChanged(sender As Object, e As EventArgs) Handles NUDCardHeight.ValueChanged
      'フラグの設定
      If strCDesignName <> "" Then
          ' Every handler here follows this rule. A change counts only while strCDesignName is
          ' non-empty; with an empty name nothing is flagged and the save menu is left as it was.
          ' No handler in this file ever sets blnDChanged back to False.
          blnDChanged = True
          '保存は許可
          mnuCSave.Enabled = True
      End If

  End Sub

  ''' <summary>幅の変更</summary>
  Private Sub NUDCardWidth_ValueChanged(sender As Object, e As EventArgs) Handles NUDCardWidth.ValueChanged
      'フラグの設定
      If strCDesignName <> "" Then
          blnDChanged = True
          '保存は許可
          mnuCSave.Enabled = True
      End If

  End Sub

  ''' <summary>
  ''' The four padding fields and the two style options only flag the design; they enable or disable
  ''' no other control.
  ''' </summary>
  Private Sub NUDCardPaddingTop_ValueChanged(sender As Object, e As EventArgs) Handles NUDCardPaddingTop.ValueChanged
      'フラグの設定
      If strCDesignName <> "" Then
          blnDChanged = True
          '保存は許可
          mnuCSave.Enabled = True
      End If

  End Sub

  Private Sub NUDCardPaddingBottom_ValueChanged(sender As Object, e As EventArgs) Handles NUDCardPaddingBottom.ValueChanged
      'フラグの設定
      If strCDesignName <> "" Then
          blnDChanged = True
          '保存は許可
          mnuCSave.Enabled = True
      End If

  End Sub

  Private Sub NUDCardPaddingLeft_ValueChanged(sender As Object, e As EventArgs) Handles NUDCardPaddingLeft.ValueChanged
      'フラグの設定
      If strCDesignName <> "" Then
          blnDChanged = True
          '保存は許可
          mnuCSave.Enabled = True
      End If

  End Sub

  Private Sub NUDCardPaddingRight_ValueChanged(sender As Object, e As EventArgs) Handles NUDCardPaddingRight.ValueChanged
      'フラグの設定
      If strCDesignName <> "" Then
          blnDChanged = True
          '保存は許可
          mnuCSave.Enabled = True
      End If

  End Sub

  Private Sub OptionStyle_0_CheckedChanged(sender As Object, e As EventArgs) Handles OptionStyle_0.CheckedChanged
      'フラグの設定
      If strCDesignName <> "" Then
          blnDChanged = True
          '保存は許可
          mnuCSave.Enabled = True
      End If

  End Sub

  Private Sub OptionStyle_1_CheckedChanged(sender As Object, e As EventArgs) Handles OptionStyle_1.CheckedChanged
      'フラグの設定
      If strCDesignName <> "" Then
          blnDChanged = True
          '保存は許可
          mnuCSave.Enabled = True
      End If

  End Sub

  ''' <summary>高さの設定変更の際に、CheckCardHeight をチェック</summary>
  Private Sub CheckCardHeight_CheckedChanged(sender As Object, e As EventArgs) Handles CheckCardHeight.CheckedChanged
      ' The height field is editable only while its box is checked. Unchecking disables the field
      ' but keeps its value, and an Indeterminate state also disables it because it falls into the
      ' Else.
      If CheckCardHeight.CheckState = CheckState.Checked Then
          NUDCardHeight.Enabled = True
      Else
          NUDCardHeight.Enabled = False
      End If

      'フラグの設定
      If strCDesignName <> "" Then
          blnDChanged = True
          '保存は許可
          mnuCSave.Enabled = True
      End If

  End Sub

  ''' <summary>幅の設定変更の際に、CheckCardWidth をチェック</summary>
  Private Sub CheckCardWidth_CheckedChanged(sender As Object, e As EventArgs) Handles CheckCardWidth.CheckedChanged
      ' Same rule for the width field and its check box.
      If CheckCardWidth.CheckState = CheckState.Checked Then
          NUDCardWidth.Enabled = True
      Else
          NUDCardWidth.Enabled = False
      End If

      'フラグの設定
      If strCDesignName <> "" Then
          blnDChanged = True
          '保存は許可
          mnuCSave.Enabled = True
      End If

  End Sub

  ''' <summary>枠線の色ボタン</summary>
  Private Sub cmdCBorderColor_0_Click(sender As Object, e As EventArgs) Handles cmdCBorderColor_0.Click
      ' The shared intWhichColor is written before the modal palette form opens; this button
      ' writes 6.
      intWhichColor = 6
      ' Because the form is modal, the flag below is set only after the palette form closes,
      ' whether or not a colour was chosen.
      Call ShowForm(dlgPalete, FormShowConstants.Modal, Me)

      'フラグの設定
      If strCDesignName <> "" Then
          blnDChanged = True
          '保存は許可
          mnuCSave.Enabled = True
      End If

  End Sub

  ''' <summary>枠線の有無</summary>
  Private Sub CheckCLine_CheckedChanged(sender As Object, e As EventArgs) Handles CheckCLine.CheckedChanged
      'フラグの設定
      If strCDesignName <> "" Then
          blnDChanged = True
          '保存は許可
          mnuCSave.Enabled = True
      End If

  End Sub

  ''' <summary>フォントの設定</summary>
  Private Sub cmdCFont_0_Click(sender As Object, e As EventArgs) Handles cmdCFont_0.Click
      Try
          Cursor.Current = Cursors.WaitCursor
          'フォントテキストボックスが0番目
          intWhichFont = 10

          ' intWhichFont is written before the modal font dialog opens. The four font buttons
          ' write 10, 11, 12 and 13 respectively.
          Call ShowForm(dlgFont, FormShowConstants.Modal, Me)

          Cursor.Current = Cursors.Default

          'フラグの設定
          If strCDesignName <> "" Then
              ' The design is flagged even when the font dialog is closed without a change.
              blnDChanged = True
              '保存は許可
              mnuCSave.Enabled = True
          End If

      Catch ex As Exception
          ' An exception skips the cursor reset inside the Try, so the Catch restores the default
          ' cursor before showing the message.
          Cursor.Current = Cursors.Default
          MsgBox("エラーが発生しました(cmdCFont)" & vbCrLf &
                     "エラー番号: " & Str(Err.Number) & vbCrLf &
                     "内容: " & Err.Description, vbCritical, "エラー情報")
          Err.Clear()
      End Try

  End Sub

  ''' <summary>
  ''' Same sequence as the first font button, with 11. CheckName enables or disables this button.
  ''' </summary>
  Private Sub cmdCFont_1_Click(sender As Object, e As EventArgs) Handles cmdCFont_1.Click
      Try
          Cursor.Current = Cursors.WaitCursor
          'フォントテキストボックスが１番目
          intWhichFont = 11

          Call ShowForm(dlgFont, FormShowConstants.Modal, Me)

          Cursor.Current = Cursors.Default

          'フラグの設定
          If strCDesignName <> "" Then
              blnDChanged = True
              '保存は許可
              mnuCSave.Enabled = True
          End If

      Catch ex As Exception
          Cursor.Current = Cursors.Default
          MsgBox("エラーが発生しました(cmdCFont)" & vbCrLf &
                     "エラー番号: " & Str(Err.Number) & vbCrLf &
                     "内容: " & Err.Description, vbCritical, "エラー情報")
          Err.Clear()
      End Try

  End Sub

  ''' <summary>
  ''' Same sequence with 12. No check box in this file enables or disables this button.
  ''' </summary>
  Private Sub cmdCFont_2_Click(sender As Object, e As EventArgs) Handles cmdCFont_2.Click
      Try
          Cursor.Current = Cursors.WaitCursor
          'フォントテキストボックスが２番目
          intWhichFont = 12

          Call ShowForm(dlgFont, FormShowConstants.Modal, Me)

          Cursor.Current = Cursors.Default

          'フラグの設定
          If strCDesignName <> "" Then
              blnDChanged = True
              '保存は許可
              mnuCSave.Enabled = True
          End If

      Catch ex As Exception
          Cursor.Current = Cursors.Default
          MsgBox("エラーが発生しました(cmdCFont)" & vbCrLf &
                     "エラー番号: " & Str(Err.Number) & vbCrLf &
                     "内容: " & Err.Description, vbCritical, "エラー情報")
          Err.Clear()
      End Try

  End Sub

  ''' <summary>
  ''' Same sequence with 13. CheckCZeikomi enables or disables this button.
  ''' </summary>
  Private Sub cmdCFont_3_Click(sender As Object, e As EventArgs) Handles cmdCFont_3.Click
      Try
          Cursor.Current = Cursors.WaitCursor
          'フォントテキストボックスが３番目
          intWhichFont = 13

          Call ShowForm(dlgFont, FormShowConstants.Modal, Me)

          Cursor.Current = Cursors.Default

          'フラグの設定
          If strCDesignName <> "" Then
              blnDChanged = True
              '保存は許可
              mnuCSave.Enabled = True
          End If

      Catch ex As Exception
          Cursor.Current = Cursors.Default
          MsgBox("エラーが発生しました(cmdCFont)" & vbCrLf &
                     "エラー番号: " & Str(Err.Number) & vbCrLf &
                     "内容: " & Err.Description, vbCritical, "エラー情報")
          Err.Clear()
      End Try

  End Sub

  Private Sub CheckJanCode_CheckedChanged(sender As Object, e As EventArgs) Handles CheckJanCode.CheckedChanged
      ' Errors go to ErrorHandler, which only reports them; the controls keep whatever state was
      ' reached.
      On Error GoTo ErrorHandler

      'OptionNum_0, OptionNum_1の設定
      If CheckJanCode.CheckState = CheckState.Checked Then
          OptionNum_0.Enabled = True
          OptionNum_1.Enabled = True
      Else
          OptionNum_0.Enabled = False
          OptionNum_1.Enabled = False
      End If

      'フラグの設定
      If strCDesignName <> "" Then
          blnDChanged = True
          '保存は許可
          mnuCSave.Enabled = True
      End If

      Exit Sub

ErrorHandler:
      MsgBox("エラーが発生しました(CMain.CheckJC)" & vbCrLf &
             "エラー番号: " & Str(Err.Number) & vbCrLf &
             "内容: " & Err.Description, vbCritical, "エラー情報")
      Err.Clear()
  End Sub

  ''' <summary>バーコードのオプション変更時</summary>
  Private Sub OptionNum_0_CheckedChanged(sender As Object, e As EventArgs) Handles OptionNum_0.CheckedChanged
      'フラグの設定
      If strCDesignName <> "" Then
          blnDChanged = True
          '保存は許可
          mnuCSave.Enabled = True
      End If

  End Sub

  Private Sub OptionNum_1_CheckedChanged(sender As Object, e As EventArgs) Handles OptionNum_1.CheckedChanged
      'フラグの設定
      If strCDesignName <> "" Then
          blnDChanged = True
          '保存は許可
          mnuCSave.Enabled = True
      End If

  End Sub

  Private Sub cmbYMark_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles cmbYMark.SelectedIndexChanged
      'フラグの設定
      If strCDesignName <> "" Then
          blnDChanged = True
          '保存は許可
          mnuCSave.Enabled = True
      End If

  End Sub

  Private Sub cmbJanImageHeight_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles cmbJanImageHeight.SelectedIndexChanged
      'フラグの設定
      If strCDesignName <> "" Then
          blnDChanged = True
          '保存は許可
          mnuCSave.Enabled = True
      End If

  End Sub

  ''' <summary>印字オプション変更時</summary>
  Private Sub Check2Dan_CheckedChanged(sender As Object, e As EventArgs) Handles Check2Dan.CheckedChanged
      'フラグの設定
      If strCDesignName <> "" Then
          blnDChanged = True
          '保存は許可
          mnuCSave.Enabled = True
      End If

  End Sub

  Private Sub CheckHinban_CheckedChanged(sender As Object, e As EventArgs) Handles CheckHinban.CheckedChanged
      On Error GoTo ErrorHandler

      ' Only Checked and Unchecked are handled. An Indeterminate state changes no field or
      ' control, but the design is still flagged below.
      Select Case CheckHinban.CheckState

          Case Windows.Forms.CheckState.Checked

              ' bytCGoodNum mirrors the box as 1 or 0.
              bytCGoodNum = 1

              'フォントの設定ボタンを押せるようにして
              cmdCFont_0.Enabled = True

              '各labelの色を戻しておく
              lblCFontName_0.BackColor = System.Drawing.SystemColors.Window    'vbWindowBackground
              lblCFontSize_0.BackColor = System.Drawing.SystemColors.Window
              lblCFontStyle_0.BackColor = System.Drawing.SystemColors.Window
              lblCAlign_0.BackColor = System.Drawing.SystemColors.Window

          Case Windows.Forms.CheckState.Unchecked

              ' Unchecking disables the row 0 font button and gives its four labels the Control
              ' background, so row 0 of the font settings follows this box.
              bytCGoodNum = 0

              'フォントの設定ボタンを押せないようにして
              cmdCFont_0.Enabled = False

              '各labelの色を変えておく
              lblCFontName_0.BackColor = System.Drawing.SystemColors.Control
              ' SystemColors.Control is the button face (VB6 &H8000000F), so the row's labels look
              ' disabled beside the window background used when checked.
              lblCFontSize_0.BackColor = System.Drawing.SystemColors.Control
              lblCFontStyle_0.BackColor = System.Drawing.SystemColors.Control
              lblCAlign_0.BackColor = System.Drawing.SystemColors.Control

      End Select

      'フラグの設定
      If strCDesignName <> "" Then
          blnDChanged = True
          '保存は許可
          mnuCSave.Enabled = True
      End If

      Exit Sub

ErrorHandler:
      MsgBox("エラーが発生しました(CMain.CheckHinban)" & vbCrLf &
             "エラー番号: " & Str(Err.Number) & vbCrLf &
             "内容: " & Err.Description, vbCritical, "エラー情報")
      Err.Clear()
  End Sub

  Private Sub CheckName_CheckedChanged(sender As Object, e As EventArgs) Handles CheckName.CheckedChanged
      On Error GoTo ErrorHandler

      ' Same pattern as CheckHinban, applied to row 1 with bytCGoodName.
      Select Case CheckName.CheckState

          Case Windows.Forms.CheckState.Checked

              bytCGoodName = 1

              'フォントの設定ボタンを押せるようにして
              cmdCFont_1.Enabled = True

              '各labelの色を戻しておく
              lblCFontName_1.BackColor = System.Drawing.SystemColors.Window    'vbWindowBackground
              lblCFontSize_1.BackColor = System.Drawing.SystemColors.Window
              lblCFontStyle_1.BackColor = System.Drawing.SystemColors.Window
              lblCAlign_1.BackColor = System.Drawing.SystemColors.Window

          Case Windows.Forms.CheckState.Unchecked

              bytCGoodName = 0

              'フォントの設定ボタンを押せないようにして
              cmdCFont_1.Enabled = False

              '各labelの色を変えておく
              lblCFontName_1.BackColor = System.Drawing.SystemColors.Control
              lblCFontSize_1.BackColor = System.Drawing.SystemColors.Control
              lblCFontStyle_1.BackColor = System.Drawing.SystemColors.Control
              lblCAlign_1.BackColor = System.Drawing.SystemColors.Control

      End Select

      'フラグの設定
      If strCDesignName <> "" Then
          blnDChanged = True
          '保存は許可
          mnuCSave.Enabled = True
      End If

      Exit Sub

ErrorHandler:
      MsgBox("エラーが発生しました(CMain.CheckName)" & vbCrLf &
             "エラー番号: " & Str(Err.Number) & vbCrLf &
             "内容: " & Err.Description, vbCritical, "エラー情報")
      Err.Clear()
  End Sub

  ''' <summary>値段のチェック変更</summary>
  Private Sub CheckCZeikomi_CheckedChanged(sender As Object, e As EventArgs) Handles CheckCZeikomi.CheckedChanged
      On Error GoTo ErrorHandler

      ' Same pattern for row 3 with bytCZeikomi. In addition, the tax frame and Check2Dan follow
      ' this box.
      Select Case CheckCZeikomi.CheckState

          Case Windows.Forms.CheckState.Checked

              bytCZeikomi = 1

              'フォントの設定ボタンを押せるようにして
              cmdCFont_3.Enabled = True

              '各labelの色を戻しておく
              lblCFontName_3.BackColor = System.Drawing.SystemColors.Window    'vbWindowBackground
              lblCFontSize_3.BackColor = System.Drawing.SystemColors.Window
              lblCFontStyle_3.BackColor = System.Drawing.SystemColors.Window
              lblCAlign_3.BackColor = System.Drawing.SystemColors.Window

          Case Windows.Forms.CheckState.Unchecked

              bytCZeikomi = 0

              'フォントの設定ボタンを押せないようにして
              cmdCFont_3.Enabled = False

              '各labelの色を変えておく
              lblCFontName_3.BackColor = System.Drawing.SystemColors.Control
              lblCFontSize_3.BackColor = System.Drawing.SystemColors.Control
              lblCFontStyle_3.BackColor = System.Drawing.SystemColors.Control
              lblCAlign_3.BackColor = System.Drawing.SystemColors.Control

      End Select

      '税込み設定
      If CheckCZeikomi.CheckState = CheckState.Checked Then
          ' This is tested apart from the Select Case. As a result, Indeterminate falls into the
          ' Else and disables FrameTax and Check2Dan, even though the row 3 controls stay as they
          ' were.
          FrameTax.Enabled = True
          Check2Dan.Enabled = True
      Else
          FrameTax.Enabled = False
          Check2Dan.Enabled = False
      End If

      'フラグの設定
      If strCDesignName <> "" Then
          blnDChanged = True
          '保存は許可
          mnuCSave.Enabled = True
      End If

      Exit Sub

ErrorHandler:
      MsgBox("エラーが発生しました(CMain.CheckCZeikomi)" & vbCrLf &
             "エラー番号: " & Str(Err.Number) & vbCrLf &
             "内容: " & Err.Description, vbCritical, "エラー情報")
      Err.Clear()
  End Sub

  ''' <summary>印刷行列の横の数</summary>
  Private Sub cmbCountW_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles cmbCountW.SelectedIndexChanged
      ' Rebuilding the list through SetStartPos selects start position 1 again whenever the column
      ' count changes.
      SetStartPos()

      'フラグの設定
      If strCDesignName <> "" Then
          blnDChanged = True
          '保存は許可
          mnuCSave.Enabled = True
      End If

  End Sub

  ''' <summary>印刷行列の縦の数</summary>
  Private Sub cmbCountH_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles cmbCountH.SelectedIndexChanged
      ' Same for the row count. Any selected start position is reset to 1 before the design is
      ' flagged.
      SetStartPos()

      'フラグの設定
      If strCDesignName <> "" Then
          blnDChanged = True
          '保存は許可
          mnuCSave.Enabled = True
      End If

  End Sub

#End Region

#Region "ロゴ"
  ''' <summary>The size field the user enters is the one that drives the other. GotFocus, not Enter:
  ''' under Mono the field left by Tab or a click commits its typed value after the next field's
  ''' Enter, but before its GotFocus.</summary>
  Private Sub NUDLogoWidth_GotFocus(sender As Object, e As EventArgs) Handles NUDLogoWidth.GotFocus
      ' 0 marks the width field as the one being edited, so only width changes recompute the
      ' height.
      bytWhichtxt = 0
  End Sub

  Private Sub NUDLogoHeight_GotFocus(sender As Object, e As EventArgs) Handles NUDLogoHeight.GotFocus
      ' 1 marks the height field as the one being edited, so only height changes recompute the
      ' width.
      bytWhichtxt = 1
  End Sub

  Private Sub NUDLogoWidth_ValueChanged(sender As Object, e As EventArgs) Handles NUDLogoWidth.ValueChanged
      On Error GoTo ErrorHandler

      ' Only the field being edited drives the other (bytWhichtxt 0 means width). So the height
      ' set here does not recompute the width in turn, and the two handlers cannot loop.
      ' Example: width 101 with dblLogoComp 0.75 gives Int(75.75 + 0.5) = 76. A result outside
      ' NUDLogoHeight's range raises an error that lands in ErrorHandler. Under Mono a spin arrow
      ' does not focus its field, so a field changed under the pressed mouse is the one edited.
      If MouseButtons <> MouseButtons.None AndAlso NUDLogoWidth.ClientRectangle.Contains(NUDLogoWidth.PointToClient(MousePosition)) Then bytWhichtxt = 0
      If Check比率.CheckState = CheckState.Checked And bytWhichtxt = 0 AndAlso boolPicLoaded Then
          '幅決定の際で 比率が守られる設定
          '高さの値を自動計算
          NUDLogoHeight.Value = Int(CInt(NUDLogoWidth.Value) * dblLogoComp + 0.5)
      End If

      'フラグの設定
      If strCDesignName <> "" Then
          blnDChanged = True
          '保存は許可
          mnuCSave.Enabled = True
      End If

      Exit Sub
ErrorHandler:
      MsgBox("エラーが発生しました(CMain.nudLogoWidth)" & vbCrLf &
             "エラー番号: " & Str(Err.Number) & vbCrLf &
             "内容: " & Err.Description, vbCritical, "エラー情報")
      Err.Clear()
  End Sub

  Private Sub NUDLogoHeight_ValueChanged(sender As Object, e As EventArgs) Handles NUDLogoHeight.ValueChanged
      On Error GoTo ErrorHandler

      If MouseButtons <> MouseButtons.None AndAlso NUDLogoHeight.ClientRectangle.Contains(NUDLogoHeight.PointToClient(MousePosition)) Then bytWhichtxt = 1
      ' Same rule for the height field with bytWhichtxt 1. For example, height 60 with
      ' dblLogoCompRev 1.5 gives Int(90 + 0.5) = 90 for the width. Setting the width runs its
      ' handler, which leaves the height alone because bytWhichtxt is still 1.
      If Check比率.CheckState = CheckState.Checked And bytWhichtxt = 1 AndAlso boolPicLoaded Then
          '高さ決定の際で 比率が守られる設定
          '幅の値を自動計算
          NUDLogoWidth.Value = Int(CInt(NUDLogoHeight.Value) * dblLogoCompRev + 0.5)
      End If

      'フラグの設定
      If strCDesignName <> "" Then
          blnDChanged = True
          '保存は許可
          mnuCSave.Enabled = True
      End If

      Exit Sub
ErrorHandler:
      MsgBox("エラーが発生しました(CMain.nudLogoHeight)" & vbCrLf &
             "エラー番号: " & Str(Err.Number) & vbCrLf &
             "内容: " & Err.Description, vbCritical, "エラー情報")
      Err.Clear()
  End Sub

  Private Sub CheckLogo_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLogo.CheckedChanged
      On Error GoTo ErrorHandler

      ' Checked enables the alignment combo, resize frame, both size fields, ratio box and resize
      ' button; Unchecked disables them. The picture, file name and sizes are not touched, and
      ' Indeterminate changes nothing.
      Select Case CheckLogo.CheckState

          Case CheckState.Checked
              bytCLogo = 1

              'ロゴ設定をできるようにして
              cmbCLogoAlign.Enabled = True
              Frameリサイズ.Enabled = True
              NUDLogoWidth.Enabled = True
              NUDLogoHeight.Enabled = True
              Check比率.Enabled = True
              cmdResize.Enabled = True

          Case CheckState.Unchecked
              bytCLogo = 0

              'ロゴ設定をできないようにして
              cmbCLogoAlign.Enabled = False
              Frameリサイズ.Enabled = False
              NUDLogoWidth.Enabled = False
              NUDLogoHeight.Enabled = False
              Check比率.Enabled = False
              cmdResize.Enabled = False

      End Select

      'フラグの設定
      If strCDesignName <> "" Then
          blnDChanged = True
          '保存は許可
          mnuCSave.Enabled = True
      End If

      Exit Sub
ErrorHandler:
      MsgBox("エラーが発生しました(CMain.CheckCLogo)" & vbCrLf &
             "エラー番号: " & Str(Err.Number) & vbCrLf &
             "内容: " & Err.Description, vbCritical, "エラー情報")
      Err.Clear()
  End Sub

  Private Sub cmdCLogo_Click(sender As Object, e As EventArgs) Handles cmdCLogo.Click
      ' A failure anywhere in loading the picture jumps to ErrorHandler, which clears the whole
      ' logo state.
      On Error GoTo ErrorHandler
      '名札用
      'ファイル選択ボタン
      With OpenFileDialog1
          'ファイル名を初期化
          .FileName = ""
          'デフォルトの表示先 
          .InitialDirectory = strMyDocPath
          'イメージファイルを表示させる 
          .Filter = "画像ファイル(GIF,JPG,BMP)|*.gif;*.bmp;*.jpg;*.jpeg"
          'ダイアログボックスのタイトル 
          .Title = "画像を開く"
          '存在しないファイル名が指定された場合メッセージ表示 
          .CheckFileExists = True
          '存在しないパスが指定された場合メッセージ表示 
          .CheckPathExists = True
          '"読み取り専用ファイルとして開く"チェックボックスは表示しない 
          .ShowReadOnly = False
      End With

      'ファイルの選択
      If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
          ' The name is kept before the picture is loaded. If loading then fails, ErrorHandler
          ' empties tempCLogoName again, so no name remains for a picture that never loaded.
          tempCLogoName = OpenFileDialog1.FileName
          'lblCLogoにロゴファイルの名前を設定します。
          lblCLogo.Text = SetLogoString(tempCLogoName)

          '元サイズ表示のため なんとしてでも サイズ設定を初期化
          Image1.SizeMode = PictureBoxSizeMode.AutoSize
          '画像を指定 (a 32-bit copy: Mono draws no 24-bit picture, such as a JPEG, on screen)
          Image1.Image = New Bitmap(Image.FromFile(tempCLogoName))

          '画像のサイズに基づき設定
          boolPicLoaded = False
          ' AutoSize makes Image1 take the picture's own pixel size. A 200 by 80 picture therefore
          ' puts 200 and 80 into the fields.
          NUDLogoWidth.Value = Image1.Width
          ' boolPicLoaded is set only after both sizes are assigned, so these assignments do not
          ' start the ratio recalculation with the previous picture's ratio. SetComp then works
          ' out the ratio for the new picture.
          NUDLogoHeight.Value = Image1.Height
          'boolPicLoaded（画像のロードフラグ）をtrueに
          boolPicLoaded = True

          '比率の設定
          SetComp()

          '設定可能にする
          If Not lblCLogo.Text = "" Then
              'ロゴ設定をできるようにして
              Frameリサイズ.Enabled = True
              ' These controls are enabled only when SetLogoString returned a non-empty label;
              ' otherwise they keep their previous state.
              NUDLogoWidth.Enabled = True
              NUDLogoHeight.Enabled = True
              Check比率.Enabled = True
              cmdResize.Enabled = True
              cmbCLogoAlign.Enabled = True
          End If

          'フラグの設定
          If strCDesignName <> "" Then
              ' Only an accepted file flags the design. Cancelling the dialog changes nothing at
              ' all.
              blnDChanged = True
              '保存は許可
              mnuCSave.Enabled = True
          End If

      End If


      Exit Sub
ErrorHandler:
      MsgBox("エラーが発生しました(cmdCLogo)" & vbCrLf &
             "エラー番号: " & Str(Err.Number) & vbCrLf &
             "内容: " & Err.Description, vbCritical, "エラー情報")
      ' This reset matches the clear button: no picture, both sizes 0, empty label and name, and
      ' every logo setting control disabled. A failed load therefore leaves no partly set logo.
      Image1.SizeMode = PictureBoxSizeMode.Normal
      Image1.Image = Nothing
      NUDLogoWidth.Value = 0
      NUDLogoHeight.Value = 0
      lblCLogo.Text = ""
      Frameリサイズ.Enabled = False
      NUDLogoWidth.Enabled = False
      NUDLogoHeight.Enabled = False
      Check比率.Enabled = False
      cmdResize.Enabled = False
      cmbCLogoAlign.Enabled = False
      tempCLogoName = ""
      Err.Clear()
  End Sub

  'ロゴの解除ボタン
  Private Sub cmdCClear_Click_1(sender As Object, e As EventArgs) Handles cmdCClear.Click
      ' Clears the logo in the same way as a failed load. It also resets the alignment combo to 中央
      ' and unchecks the ratio box.
      On Error GoTo ErrorHandler
      'ロゴの解除
      lblCLogo.Text = ""
      tempCLogoName = ""
      ' Zeroing the sizes runs their ValueChanged handlers. Any ratio recalculation gives Int(0 *
      ' ratio + 0.5) = 0, so both fields end at 0 whatever the ratio. boolPicLoaded is not cleared
      ' here.
      NUDLogoWidth.Value = 0
      NUDLogoHeight.Value = 0
      Image1.SizeMode = PictureBoxSizeMode.Normal
      Image1.Image = Nothing
      Frameリサイズ.Enabled = False
      NUDLogoWidth.Enabled = False
      NUDLogoHeight.Enabled = False
      Check比率.Enabled = False
      cmdResize.Enabled = False
      cmbCLogoAlign.Enabled = False
      cmbCLogoAlign.Text = "中央"
      ' The ratio box is unchecked only after both values are already 0, so the next picture
      ' starts with the ratio off.
      Check比率.CheckState = CheckState.Unchecked

      'フラグの設定
      If strCDesignName <> "" Then
          blnDChanged = True
          '保存は許可
          mnuCSave.Enabled = True
      End If

      Exit Sub
ErrorHandler:
      MsgBox("エラーが発生しました(CMain.cmdCClear)" & vbCrLf &
             "エラー番号: " & Str(Err.Number) & vbCrLf &
             "内容: " & Err.Description, vbCritical, "エラー情報")
      Err.Clear()
  End Sub
#End Region

End Class
