' Lets the user edit a shelf-label design: the logo size, the colour pickers, the tax display and
' the other controls. Every control handler that changes the design sets blnDChanged and enables
' mnuDsgnSave, but only while strDesignName is non-empty, so a design without a name is never
' marked as changed. The colour buttons first set intWhichColor and then open the shared dlgPalete
' dialog. The preview tab and the printing browser both work from the same temp.html in
' strAppDataPath.
Partial Friend Class frmTanafuda
    Inherits System.Windows.Forms.Form
    '表示した画像のサイズを変更する
    Private Sub cmdResize_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdResize.Click
        Try
            If Not IsNumeric(NUDLogoWidth.Value) Or Not IsNumeric(NUDLogoHeight.Value) Then
                MsgBox("画像のサイズの値が不正です.", MsgBoxStyle.Critical, "画像の拡大/縮小")
                ImageLogo.SizeMode = PictureBoxSizeMode.Normal
                ' The logo is always reloaded from tempLogoName as a new Bitmap, so the original
                ' file is shown and not the last scaled copy.
                ImageLogo.Image = New Bitmap(Image.FromFile(tempLogoName))
                ' This copies the picture box's current size back into the spinners, not the size
                ' of the image file.
                NUDLogoWidth.Value = System.Convert.ToDecimal(ImageLogo.Width)
                NUDLogoHeight.Value = System.Convert.ToDecimal(ImageLogo.Height)
            Else
                ' A negative size restores the unscaled view, the same way as a non-numeric size.
                If NUDLogoHeight.Value < 0 Or NUDLogoWidth.Value < 0 Then
                    MsgBox("画像のサイズの値が不正です.", MsgBoxStyle.Critical, "画像の拡大/縮小")
                    ImageLogo.SizeMode = PictureBoxSizeMode.Normal
                    ImageLogo.Image = New Bitmap(Image.FromFile(tempLogoName))
                    NUDLogoWidth.Value = System.Convert.ToDecimal(ImageLogo.Width)
                    NUDLogoHeight.Value = System.Convert.ToDecimal(ImageLogo.Height)
                Else
                    ' StretchImage scales the image to the box, so spinner values of 200 and 50
                    ' show the logo at 200 by 50 pixels; ToInt32 rounds a decimal such as 120.5 to
                    ' 120.
                    ImageLogo.SizeMode = PictureBoxSizeMode.StretchImage
                    ImageLogo.Width = System.Convert.ToInt32(NUDLogoWidth.Value)
                    ImageLogo.Height = System.Convert.ToInt32(NUDLogoHeight.Value)
                    ImageLogo.Image = New Bitmap(Image.FromFile(tempLogoName))
                End If
            End If
        Catch ex As Exception
            MsgBox("エラーが発生しました(frmTanafuda.cmdResize)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
            ' After the message the error is cleared, so the logo keeps whatever state it had
            ' reached before the failure.
            Err.Clear()
        End Try
    End Sub
    '値が変わったかをチェックして保存メニューの有効/無効を設定する
    Private Sub txtSale_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSale.TextChanged
        If strDesignName <> "" Then
            blnDChanged = True
            mnuDsgnSave.Enabled = True
        End If
    End Sub
    '枠飾り色を設定
    '値が変わったかをチェックして保存メニューの有効/無効を設定する
    Private Sub cmdBorderColor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBorderColor.Click
        ' The value is assigned before ShowDialog, and the result of the dialog is ignored, so the
        ' design is marked changed even if the dialog is cancelled.
        intWhichColor = 3
        dlgPalete.ShowDialog()
        If strDesignName <> "" Then
            blnDChanged = True
            mnuDsgnSave.Enabled = True
        End If
    End Sub
    'Hタグ見出し色を設定
    '値が変わったかをチェックして保存メニューの有効/無効を設定する
    Private Sub cmdColorH_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdColorH.Click
        intWhichColor = 1
        dlgPalete.ShowDialog()
        If strDesignName <> "" Then
            blnDChanged = True
            mnuDsgnSave.Enabled = True
        End If
    End Sub
    '罫線色を設定
    '値が変わったかをチェックして保存メニューの有効/無効を設定する
    Private Sub cmdColorLine_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdColorLine.Click
        ' The value 2 selects the line colour for dlgPalete.
        intWhichColor = 2
        dlgPalete.ShowDialog()
        If strDesignName <> "" Then
            blnDChanged = True
            mnuDsgnSave.Enabled = True
        End If
    End Sub
    '一応プレビューを表示
    Private Sub TabControl1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Only index 6, the seventh tab, starts the preview, which runs SetValues, MakePreviewHtml
        ' and ShowPreview in that order.
        If TabControl1.SelectedIndex = 6 Then
            SetValues()
            MakePreviewHtml()
            ShowPreview()
        End If
    End Sub

    Private Sub cmbLogoAlign_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbLogoAlign.SelectedIndexChanged
        If strDesignName <> "" Then
            blnDChanged = True
            mnuDsgnSave.Enabled = True
        End If
    End Sub

    Private Sub cmbJanImageHeight_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbJanImageHeight.SelectedIndexChanged
        If strDesignName <> "" Then
            blnDChanged = True
            mnuDsgnSave.Enabled = True
        End If
    End Sub

    Private Sub ComboBox税込_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComboBox税込.SelectedIndexChanged
        Try
            ' Index 1 shows the tax frame and Picture7 and hides GroupBox税表示. Any other index
            ' reverses the frame and group box but leaves Picture7 as it was.
            If ComboBox税込.SelectedIndex = 1 Then
                Frame消費税表示.Visible = True
                Picture7.Visible = True
                GroupBox税表示.Visible = False
            Else
                Frame消費税表示.Visible = False
                GroupBox税表示.Visible = True
            End If
            If strDesignName <> "" Then
                blnDChanged = True
                mnuDsgnSave.Enabled = True
            End If
        Catch ex As Exception
            MsgBox("エラーが発生しました(frmTanafuda.ComboBox税込_SelectedIndexChanged)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
            Err.Clear()
        End Try
    End Sub
    'ブラウザで表示
    Private Sub ShowOrgBrowser()
        Try
            ' The browser loads the same temp.html in strAppDataPath that the status bar shows.
            frmWebBrowser.WebBrowser1.Navigate(New Uri("file://" & strAppDataPath & "\temp.html"))
            frmWebBrowser.ToolStripStatusLabel1.Text = strAppDataPath & "\temp.html"
            frmWebBrowser.Text = "印刷用ブラウザ　[棚札]"
            If Not frmWebBrowser.Visible Then
                ' Passing Me makes this form the owner of the browser window.
                frmWebBrowser.Show(Me)
            Else
                MsgBox("印刷用ブラウザはすでに起動しています。", MsgBoxStyle.Information, "印刷用ブラウザ")
                ' Restoring to Normal brings back a browser window that the user had minimized.
                frmWebBrowser.WindowState = FormWindowState.Normal
            End If
        Catch ex As Exception
            Select Case Err.Number
                ' VB error 5 is handled the same way as a browser that is already open.
                Case 5
                    MsgBox("印刷用ブラウザはすでに起動しています。", MsgBoxStyle.Information, "印刷用ブラウザ")
                    frmWebBrowser.WindowState = FormWindowState.Normal
                Case Else
                    MsgBox("ご迷惑をおかけしています.(frmTanafuda.ShowOrgBrowser)" & vbCrLf & "想定外の事象が発生しました。" & vbCrLf & "番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
            End Select
            Err.Clear()
        End Try
    End Sub
    'ブラウザを閉じる
    Private Sub CheckBrowserClosed()
        Try
            ' The browser is closed only while it is visible, and any exception from Close is
            ' swallowed.
            If frmWebBrowser.Visible Then
                frmWebBrowser.Close()
            End If
        Catch ex As Exception
            'エラーはスルー
        End Try
    End Sub
End Class
