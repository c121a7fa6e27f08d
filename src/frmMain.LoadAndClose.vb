' Runs the main form's startup and shutdown. Load reads settings, shows the splash, restores the
' saved size, disables the editing commands and prepares the list and the tax display. Closing may
' ask to save Excel or changed data and cancels the close when either prompt returns 0. Only after
' both prompts pass does it store settings and the window size and close the helper dialogs.
' Closed then ends the whole application.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
	'
	'
	'ListView 列幅
	'
    '===Event==============================================================
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim intTmp As Short

        If blnBeExcel = True Then
            intTmp = CheckSaveExcelAsCsv()
            If intTmp = 0 Then
                ' Cancelling here also skips the settings and size saving below, so nothing is
                ' written for a close that did not happen.
                e.Cancel = True
                Exit Sub
            End If
        End If
        If blnChanged = True Then
            intTmp = CheckSaveFile()
            If intTmp = 0 Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        ' Runs only after both save prompts have allowed the close.
        Call SetInitial()

        ' A minimized or maximized form reports a size other than its restore size, so only the
        ' Normal size is stored.
        If Me.WindowState = System.Windows.Forms.FormWindowState.Normal Then
            My.Settings.App_Width = Me.Width
            My.Settings.App_Height = Me.Height
            My.Settings.Save()
        End If

        ' Each dialog is closed in its own Try, so one failure neither blocks the next one nor the
        ' close.
        Try
            dlgSearch.Close()
        Catch ex As Exception

        End Try
        Try
            dlgSplash.Close()
        Catch ex As Exception

        End Try

    End Sub
    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call GetWinIni()

        Try
            dlgReg.Close()
        Catch ex As Exception

        End Try
        Try
            dlgInfo.Close()
        Catch ex As Exception

        End Try
        Try
            dlgReReg.Close()
        Catch ex As Exception

        End Try

        dlgSplash.Show()

        '各種フォルダ取得
        Call GetSpecialFolder()
        '一般ユーザーアプリケーションフォルダ
        Call MakeSpecialFolder()
        '設定情報取得
        Call GetInitial()
        strTaxIniPath = strAppDataPath & "\hpcmaker-tax.ini"

        Call SetTxtBackColor()

        strBarCodePath = IO.Path.Combine(strAppDataPath, "BarCode") & IO.Path.DirectorySeparatorChar

        ' Mono scales the form to its larger default font before Load; a smaller saved size would lay the right-hand controls over the edit panel.
        Me.Width = Math.Max(Me.Width, My.Settings.App_Width)
        Me.Height = Math.Max(Me.Height, My.Settings.App_Height)

        If blnInTrial = False Then
            Me.Text = "はいぱー値札作成 EX [新規]"
        End If
        _StatusBar1_Panel2.Text = ""

        'コマンドの停止
        mnuSave.Enabled = False
        cmdDelete.Enabled = False
        mnuDelData.Enabled = False
        cmd新規.Enabled = False
        mnuNewData.Enabled = False
        cmdCalc.Enabled = False
        mnuCalcData.Enabled = False
        cmdUp.Enabled = False
        cmdDown.Enabled = False
        mnuUp.Enabled = False
        mnuDown.Enabled = False
        Try

            With ListView1
                ' Any value other than 0 or 1 leaves the column 3 header as designed.
                Select Case bytIndicate
                    Case 0
                        .Columns(3).Text = "本体価格"
                    Case 1
                        .Columns(3).Text = "税込価格"
                End Select
                .Font = VB6.FontChangeSize(.Font, intGridFontSize)

                For intCounter As Short = 0 To 5
                    ' A stored width of 0 keeps the designer width. Stored widths are twips, so
                    ' 1440 becomes 96 pixels at 96 DPI.
                    If lngColumnWidth(intCounter) <> 0 Then
                        .Columns(intCounter).Width = VB6.TwipsToPixelsX(lngColumnWidth(intCounter))
                    End If
                Next intCounter
            End With

            ' curTax is a fraction. For example, 0.085 becomes 8.5 and shows as "消費税率 8.5%",
            ' keeping at most two decimals.
            ToolStripStatusTax.Text = "消費税率 " & Format(curTax * 100, "###,###,##0.##") & "%"

            'comboboxにも表示
            ComboBoxTax.Text = Format(curTax * 100, "###,###,##0.##") & "%"

            ' Cleared after setup, so FormClosing prompts to save only for later edits.
            blnChanged = False

            Call CheckExcelExist()

        Catch

            ' On any failure the splash is closed, the form is re-enabled and the error is shown,
            ' and the form still opens.
            Try
                dlgSplash.Close()
            Catch ex As Exception

            End Try
            Me.Enabled = True
            MsgBox("エラーが発生しました(main.form_load)" _
                        & vbCrLf & "エラー番号: " & Str(Err.Number) _
                        & vbCrLf & "内容: " & Err.Description, _
                MsgBoxStyle.Critical, "エラー情報")
        End Try
    End Sub
    Private Sub frmMain_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Ends the message loop, so dialogs left open do not keep the process alive.
        Application.Exit()
    End Sub

    Public Sub mnuBrowser_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuBrowser.Click
        dlgBrowser.ShowDialog()
    End Sub
End Class
