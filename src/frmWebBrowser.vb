''' <summary>
''' Hosts a WebBrowser control with buttons for closing, reloading, page setup, print preview and
''' printing. Each browser action runs inside a Try block, and any exception is shown in an error
''' message box titled after that action instead of ending the form. The window size is read from
''' My.Settings when the form loads and written back when it closes. The size is saved only in the
''' normal window state, so a maximized or minimized size never overwrites the stored one.
''' </summary>
Public Class frmWebBrowser

    '閉じるボタン
    Private Sub ButtonQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonQuit.Click
        Me.Close()
    End Sub

    '再読み込み
    Private Sub ButtonReLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonReLoad.Click
        Try
            Me.WebBrowser1.Refresh()
        Catch ex As System.Exception
            MessageBox.Show(ex.Message, "再読み込み", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'ページ設定
    Private Sub ButtonSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSetting.Click
        Try
            Me.WebBrowser1.ShowPageSetupDialog()
        Catch ex As System.Exception
            MessageBox.Show(ex.Message, "ページ設定", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    '印刷プレビュー
    Private Sub ButtonPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreview.Click
        Try
            Me.WebBrowser1.ShowPrintPreviewDialog()
        Catch ex As System.Exception
            MessageBox.Show(ex.Message, "プレビュー", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    '印刷
    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        Try
            Me.WebBrowser1.ShowPrintDialog()
        Catch ex As System.Exception
            MessageBox.Show(ex.Message, "印刷", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every close path, including ButtonQuit through Me.Close.
    ''' </summary>
    Private Sub frmWebBrowser_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '設定の保存

        '最大化されているか調べる
        If Me.WindowState = FormWindowState.Normal Then
            'ウィンドウの大きさ =======================================================================
            My.Settings.WB_Width = CType(Me.Width, UInteger)
            My.Settings.WB_Height = CType(Me.Height, UInteger)

            ' Saving on close lets the next Load restore this size.
            My.Settings.Save()
        End If
    End Sub

    Private Sub frmWebBrowser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '設定の取込 /////////////////////////////////////////////////////////////////////////////////

        'ウィンドウの大きさ =======================================================================
        Width = CType(My.Settings.WB_Width, Integer)
        Height = CType(My.Settings.WB_Height, Integer)
    End Sub
End Class
