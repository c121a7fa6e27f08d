' Shows a preview by pointing the form's WebBrowser at the file named in strSampleFileName, and
' reports any failure in a message box.
Partial Class frmTanafuda
    Inherits System.Windows.Forms.Form

    Dim strSampleFileName As String

    '************************************************************
    '* プレビュー処理 (ShowPreview)
    '* プレビュー画像の設定
    '************************************************************
    Private Sub ShowPreview()
        Try
            '*****  正案の場合、プレビュー画面を表示  *****
            If strSampleFileName <> "" Then
                ' A path that Uri cannot parse throws here and is reported by the Catch below.
                WebBrowser1.Navigate(New System.Uri("file://" & strSampleFileName))
            End If
        Catch ex As Exception
            ' Err is filled from the caught exception, so its Number and Description match ex.
            MsgBox("エラーが発生しました(frmTanafuda.ShowPreview)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "エラー情報")
            Err.Clear()
        End Try

    End Sub


End Class
