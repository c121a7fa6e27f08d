' Drives part of a price-tag design form. The handlers resize the logo preview and enable or
' disable font controls according to the price and tax options. They also keep a total of the ten
' count spinners and open or close the print browser window. Most handlers end the same way: when
' strCDesignName is non-empty, they set blnDChanged and enable mnuCSave so the design can be
' saved. Selecting the fifth tab (index 4) runs SetCValues, MakeCPrevHtml and ShowPreview in that
' fixed order.
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class frmNefuda
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Stretches the logo loaded from tempCLogoName to the size entered in the two spinners. If the
    ''' size is rejected, it reloads the logo in Normal mode and copies the control's current Width
    ''' and Height back into the spinners.
    ''' </summary>
    Private Sub cmdResize_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdResize.Click
        On Error GoTo LocalError
        If Not IsNumeric(NUDLogoWidth.Value) Or Not IsNumeric(NUDLogoHeight.Value) Then
            MsgBox("画像のサイズの値が不正です.", MsgBoxStyle.Critical, "画像の拡大/縮小")
            Image1.SizeMode = PictureBoxSizeMode.Normal
            Image1.Image = New Bitmap(System.Drawing.Image.FromFile(tempCLogoName))
            NUDLogoWidth.Value = Image1.Width
            NUDLogoHeight.Value = Image1.Height
            Exit Sub
        End If
        ' Only negative sizes are rejected here, so a width or height of 0 passes and gives a
        ' control with no visible area.
        If NUDLogoHeight.Value < 0 Or NUDLogoWidth.Value < 0 Then
            MsgBox("画像のサイズの値が不正です.", MsgBoxStyle.Critical, "画像の拡大/縮小")
            Image1.SizeMode = PictureBoxSizeMode.Normal
            Image1.Image = New Bitmap(System.Drawing.Image.FromFile(tempCLogoName))
            NUDLogoWidth.Value = Image1.Width
            NUDLogoHeight.Value = Image1.Height
            Exit Sub
        End If
        ' The size is applied before the image is assigned, and StretchImage ignores the aspect
        ' ratio. For example, 200 by 100 stretches any logo to exactly 200x100 pixels.
        Image1.SizeMode = PictureBoxSizeMode.StretchImage
        Image1.Width = NUDLogoWidth.Value
        Image1.Height = NUDLogoHeight.Value
        ' Each click reads the file again and wraps it in a new Bitmap.
        Image1.Image = New Bitmap(System.Drawing.Image.FromFile(tempCLogoName))
        Exit Sub

' A missing or unreadable logo file ends up here. The spinners keep what the user typed, and Err
' is cleared so the error does not carry over.
LocalError:
        MsgBox("エラーが発生しました(CMain.cmdResize)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
        Err.Clear()
    End Sub


    ''' <summary>
    ''' This handler only marks the design as changed. It does not store the alignment itself.
    ''' </summary>
    Private Sub cmbCLogoAlign_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCLogoAlign.SelectedIndexChanged
        If strCDesignName <> "" Then
            blnDChanged = True
            mnuCSave.Enabled = True
        End If
    End Sub

    Private Sub Check比率_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check比率.CheckedChanged

        ' Only checking the box calls SetComp. Unchecking it leaves everything as it is.
        If Check比率.CheckState = CheckState.Checked Then
            SetComp()
        End If

    End Sub


    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' The tab is matched by position, so reordering the tabs changes which one rebuilds and
        ' shows the preview.
        If TabControl1.SelectedIndex = 4 Then
            SetCValues()
            MakeCPrevHtml()
            ShowPreview()
        End If

    End Sub


    Private Sub cmdCFont_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCFont_4.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The value 14 is set before the modal dialog opens, so dlgFont can see it while it is
            ' shown.
            intWhichFont = 14
            ' Modal display blocks until the dialog closes. As a result, the design is marked
            ' changed after any close, including a cancel.
            VB6.ShowForm(dlgFont, VB6.FormShowConstants.Modal, Me)
            Cursor.Current = Cursors.Default
            If strCDesignName <> "" Then
                blnDChanged = True
                mnuCSave.Enabled = True
            End If
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            ' Inside Try/Catch, the VB runtime fills Err from the caught exception, so Err.Number
            ' and Err.Description describe ex.
            MsgBox("エラーが発生しました(cmdCFont)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
            Err.Clear()
        End Try

    End Sub

    Private Sub CheckCHontai_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckCHontai.CheckedChanged
        On Error GoTo LocalError
        ' bytCHontai mirrors the box as 1 or 0. Font button 4 and its four labels switch between
        ' enabled with a Window background and disabled with a Control background. The
        ' Indeterminate state matches neither case but still marks the design changed.
        Select Case CheckCHontai.CheckState
            Case CheckState.Checked
                bytCHontai = 1
                cmdCFont_4.Enabled = True
                lblCFontName_4.BackColor = System.Drawing.SystemColors.Window
                lblCFontSize_4.BackColor = System.Drawing.SystemColors.Window
                lblCFontStyle_4.BackColor = System.Drawing.SystemColors.Window
                lblCAlign_4.BackColor = System.Drawing.SystemColors.Window

            Case CheckState.Unchecked
                bytCHontai = 0
                cmdCFont_4.Enabled = False
                lblCFontName_4.BackColor = System.Drawing.SystemColors.Control
                lblCFontSize_4.BackColor = System.Drawing.SystemColors.Control
                lblCFontStyle_4.BackColor = System.Drawing.SystemColors.Control
                lblCAlign_4.BackColor = System.Drawing.SystemColors.Control
        End Select

        If strCDesignName <> "" Then
            blnDChanged = True
            mnuCSave.Enabled = True
        End If
        Exit Sub
LocalError:
        MsgBox("エラーが発生しました(CMain.CheckCHontai)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
        Err.Clear()
    End Sub

    '消費税OR内税
    Private Sub ComboBox消費税_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox消費税.SelectedIndexChanged
        Try
            ' Index 1 selects tax-included mode (bytCZeiKakaku = 1) and relabels the related
            ' controls. Every other index, including -1 when nothing is selected, is treated as
            ' tax-excluded (0).
            If ComboBox消費税.SelectedIndex = 1 Then
                bytCZeiKakaku = 1
                CheckCZeikomi.Text = "(税込)表示"
                FrameTax.Text = "(税込)表示"
                CheckBoxCKakaku.Text = "税込価格"
                CheckCHontai.Enabled = True
            Else
                bytCZeiKakaku = 0
                CheckCZeikomi.Text = "(税別)表示"
                FrameTax.Text = "(税別)表示"
                CheckBoxCKakaku.Text = "本体価格"

                ' Unchecking before disabling raises CheckCHontai_CheckedChanged whenever the
                ' state really changes, which resets bytCHontai to 0. The lines after it grey the
                ' font-4 controls again, which covers the case where the box was already unchecked
                ' and no event fired.
                CheckCHontai.CheckState = CheckState.Unchecked
                CheckCHontai.Enabled = False
                cmdCFont_4.Enabled = False
                lblCFontName_4.BackColor = System.Drawing.SystemColors.Control
                lblCFontSize_4.BackColor = System.Drawing.SystemColors.Control
                lblCFontStyle_4.BackColor = System.Drawing.SystemColors.Control
                lblCAlign_4.BackColor = System.Drawing.SystemColors.Control

            End If
            If strCDesignName <> "" Then
                blnDChanged = True
                mnuCSave.Enabled = True
            End If
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MsgBox("エラーが発生しました(ComboBox消費税_SelectedIndexChanged)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
            Err.Clear()
        End Try
    End Sub

    Private Sub CheckBoxCZeihyuji_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxCZeihyuji.CheckedChanged
        If strCDesignName <> "" Then
            blnDChanged = True
            mnuCSave.Enabled = True
        End If
    End Sub

    Private Sub CheckBoxCKakaku_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxCKakaku.CheckedChanged
        Try

            ' bytCPrice mirrors the box. Checking it re-enables the dependent options but does not
            ' restore their earlier check states, and CheckCHontai comes back only in tax-included
            ' mode (index 1).
            Select Case CheckBoxCKakaku.CheckState
                Case CheckState.Checked
                    bytCPrice = 1
                    cmdCFont_2.Enabled = True
                    lblCFontName_2.BackColor = System.Drawing.SystemColors.Window
                    lblCFontSize_2.BackColor = System.Drawing.SystemColors.Window
                    lblCFontStyle_2.BackColor = System.Drawing.SystemColors.Window
                    lblCAlign_2.BackColor = System.Drawing.SystemColors.Window
                    CheckBoxCZeihyuji.Enabled = True
                    CheckCZeikomi.Enabled = True
                    If ComboBox消費税.SelectedIndex = 1 Then
                        CheckCHontai.Enabled = True
                    End If
                    cmbYMark.Enabled = True

                Case CheckState.Unchecked
                    bytCPrice = 0
                    cmdCFont_2.Enabled = False
                    lblCFontName_2.BackColor = System.Drawing.SystemColors.Control
                    lblCFontSize_2.BackColor = System.Drawing.SystemColors.Control
                    lblCFontStyle_2.BackColor = System.Drawing.SystemColors.Control
                    lblCAlign_2.BackColor = System.Drawing.SystemColors.Control
                    ' Each dependent box is unchecked before it is disabled, so that box's own
                    ' handler runs and resets its flag.
                    CheckBoxCZeihyuji.CheckState = CheckState.Unchecked
                    CheckBoxCZeihyuji.Enabled = False
                    CheckCZeikomi.CheckState = CheckState.Unchecked
                    CheckCZeikomi.Enabled = False
                    CheckCHontai.CheckState = CheckState.Unchecked
                    CheckCHontai.Enabled = False
                    ' With the price turned off, the JAN code option is forced on.
                    CheckJanCode.CheckState = CheckState.Checked
                    cmbYMark.Enabled = False

            End Select
            If strCDesignName <> "" Then
                blnDChanged = True
                mnuCSave.Enabled = True
            End If
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MsgBox("エラーが発生しました(CheckBoxCKakaku_SelectedIndexChanged)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
            Err.Clear()
        End Try
    End Sub

    Private Sub CountCards()
        Dim lngTotal As Integer
        ' The total is recomputed from all ten spinners every time, so it stays correct no matter
        ' which one changed. For example, 3 in row 0 and 5 in row 9 with the rest at 0 shows a
        ' total of 8.
        lngTotal = NUDCCount_0.Value + NUDCCount_1.Value + NUDCCount_2.Value + NUDCCount_3.Value + NUDCCount_4.Value + NUDCCount_5.Value + NUDCCount_6.Value + NUDCCount_7.Value + NUDCCount_8.Value + NUDCCount_9.Value
        ' The label therefore changes only through these ten ValueChanged handlers, which all call
        ' CountCards.
        StatusLabelCounter.Text = "合計枚数 : " & lngTotal
    End Sub

    Private Sub NUDCCount_0_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUDCCount_0.ValueChanged
        CountCards()
    End Sub

    Private Sub NUDCCount_1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUDCCount_1.ValueChanged
        CountCards()
    End Sub

    Private Sub NUDCCount_2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUDCCount_2.ValueChanged
        CountCards()
    End Sub

    Private Sub NUDCCount_3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUDCCount_3.ValueChanged
        CountCards()
    End Sub

    Private Sub NUDCCount_4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUDCCount_4.ValueChanged
        CountCards()
    End Sub

    Private Sub NUDCCount_5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUDCCount_5.ValueChanged
        CountCards()
    End Sub

    Private Sub NUDCCount_6_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUDCCount_6.ValueChanged
        CountCards()
    End Sub

    Private Sub NUDCCount_7_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUDCCount_7.ValueChanged
        CountCards()
    End Sub

    Private Sub NUDCCount_8_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUDCCount_8.ValueChanged
        CountCards()
    End Sub

    Private Sub NUDCCount_9_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUDCCount_9.ValueChanged
        CountCards()
    End Sub

    ''' <summary>
    ''' Blanks the product number, name, price, body price and JAN code labels for rows 0 to 9. The
    ''' count spinners are not touched, so the status total stays the same.
    ''' </summary>
    Private Sub ClearList()
        With Me
            .lblHinban_0.Text = ""
            .lblHinban_1.Text = ""
            .lblHinban_2.Text = ""
            .lblHinban_3.Text = ""
            .lblHinban_4.Text = ""
            .lblHinban_5.Text = ""
            .lblHinban_6.Text = ""
            .lblHinban_7.Text = ""
            .lblHinban_8.Text = ""
            .lblHinban_9.Text = ""
            .lblName_0.Text = ""
            .lblName_1.Text = ""
            .lblName_2.Text = ""
            .lblName_3.Text = ""
            .lblName_4.Text = ""
            .lblName_5.Text = ""
            .lblName_6.Text = ""
            .lblName_7.Text = ""
            .lblName_8.Text = ""
            .lblName_9.Text = ""
            .lblPrice_0.Text = ""
            .lblPrice_1.Text = ""
            .lblPrice_2.Text = ""
            .lblPrice_3.Text = ""
            .lblPrice_4.Text = ""
            .lblPrice_5.Text = ""
            .lblPrice_6.Text = ""
            .lblPrice_7.Text = ""
            .lblPrice_8.Text = ""
            .lblPrice_9.Text = ""
            .lblHontai_0.Text = ""
            .lblHontai_1.Text = ""
            .lblHontai_2.Text = ""
            .lblHontai_3.Text = ""
            .lblHontai_4.Text = ""
            .lblHontai_5.Text = ""
            .lblHontai_6.Text = ""
            .lblHontai_7.Text = ""
            .lblHontai_8.Text = ""
            .lblHontai_9.Text = ""
            .lblJanCode_0.Text = ""
            .lblJanCode_1.Text = ""
            .lblJanCode_2.Text = ""
            .lblJanCode_3.Text = ""
            .lblJanCode_4.Text = ""
            .lblJanCode_5.Text = ""
            .lblJanCode_6.Text = ""
            .lblJanCode_7.Text = ""
            .lblJanCode_8.Text = ""
            .lblJanCode_9.Text = ""
            .lblName_0.Text = ""
            .lblName_1.Text = ""
            .lblName_2.Text = ""
            .lblName_3.Text = ""
            .lblName_4.Text = ""
            .lblName_5.Text = ""
            .lblName_6.Text = ""
            .lblName_7.Text = ""
            .lblName_8.Text = ""
            .lblName_9.Text = ""
        End With
    End Sub

    Private Sub ShowOrgBrowser()
        Try

            ' Navigation runs before the visibility check, so an already-open browser also reloads
            ' ctemp.html from strAppDataPath. This method only displays that file and does not
            ' create it.
            frmWebBrowser.WebBrowser1.Navigate(New System.Uri("file://" & strAppDataPath & "\ctemp.html"))
            frmWebBrowser.ToolStripStatusLabel1.Text = strAppDataPath & "\ctemp.html"
            frmWebBrowser.Text = "印刷用ブラウザ　[貼付用値札]"
            ' A hidden browser is shown owned by this form. A visible one only gets a notice and
            ' is restored from minimized.
            If frmWebBrowser.Visible = False Then
                frmWebBrowser.Show(Me)
            Else
                MsgBox("印刷用ブラウザはすでに起動しています。", MsgBoxStyle.Information, "印刷用ブラウザ")
                frmWebBrowser.WindowState = FormWindowState.Normal
            End If
        Catch ex As Exception
            ' Error number 5 is handled as the browser already being open, and its window is
            ' restored. Any other error is reported with its number and description.
            Select Case Err.Number
                '閉じたウインドウをアクセスしようとした場合
                Case 5
                    MsgBox("印刷用ブラウザはすでに起動しています。", MsgBoxStyle.Information, "印刷用ブラウザ")
                    frmWebBrowser.WindowState = FormWindowState.Normal
                Case Else
                    MsgBox("ご迷惑をおかけしています.(frmCmain.ShowOrgBrowser)" & vbCrLf & "想定外の事象が発生しました。" & vbCrLf & "番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
            End Select
            Err.Clear()
        End Try
    End Sub

    Private Sub CheckBrowserClosed()
        ' Closes the print browser only when it is visible. Any exception during the close is
        ' swallowed without a message.
        Try
            If frmWebBrowser.Visible = True Then
                frmWebBrowser.Close()
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
