' Lets the user choose between the first browser option and a specific executable picked from
' disk, and keeps the choice in the shared values bytUsedBrowser and strBrowserPath. Load copies
' those values into the radio buttons and path label. The browse button changes only the label and
' caption. Only OK writes the values back, so Cancel discards any changes.
Option Strict Off
Option Explicit On

Friend Class dlgBrowser
    Inherits System.Windows.Forms.Form

    Private Sub CancelButton_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelButton_Renamed.Click
        Me.Close()
    End Sub

    Private Sub dlgBrowser_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrorHandler
        ' A value of 0, or any value other than 1, selects RadioButton1, so an unexpected setting
        ' falls back to the first option.
        If bytUsedBrowser = 0 Then
            RadioButton1.Checked = True
        ElseIf bytUsedBrowser = 1 Then
            RadioButton2.Checked = True
        Else
            RadioButton1.Checked = True
        End If

        ' Dir returns the bare file name only when the stored path names an existing file. If it
        ' does not, the path is dropped, the first option is forced and the second caption is
        ' reset.
        If (strBrowserPath <> "") And (Dir(strBrowserPath, FileAttribute.Normal) <> "") Then
            lblBRPath.Text = strBrowserPath
            Dim bname As String = Dir(strBrowserPath, FileAttribute.Normal)
            bname = StrConv(bname, VbStrConv.Lowercase)
            ' The caption is the file name lowercased, with ".exe" removed and the first letter
            ' capitalized. For example, C:\Apps\Firefox.EXE becomes firefox.exe, then firefox,
            ' then Firefox.
            bname = Replace(bname, ".exe", "")
            RadioButton2.Text = StrConv(Strings.Left(bname, 1), VbStrConv.Uppercase) & Strings.Right(bname, Len(bname) - 1)
        Else
            lblBRPath.Text = ""
            RadioButton1.Checked = True
            RadioButton2.Text = "その他のブラウザ"
        End If
        Exit Sub
ErrorHandler:
        ' Shows the error number and description, then clears the error. The dialog keeps whatever
        ' was set before the failure.
        MsgBox("ご迷惑をおかけしています.(dlgBrowser.load)" & vbNewLine & "想定外の事象が発生しました。" & vbNewLine & "番号: " & Str(Err.Number) & vbNewLine & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
        Err.Clear()
    End Sub

    Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click
        On Error GoTo ErrorHandler
        If RadioButton1.Checked = True Then
            bytUsedBrowser = 0
        ElseIf RadioButton2.Checked = True Then
            bytUsedBrowser = 1
        Else
            bytUsedBrowser = 0
        End If

        ' If no existing file is behind the label, the result reverts to option 0 and an empty
        ' path. So 1 is never stored without a path that existed at the time of the check.
        If (lblBRPath.Text <> "") And (Dir(lblBRPath.Text, FileAttribute.Normal) <> "") Then
            strBrowserPath = lblBRPath.Text
        Else
            strBrowserPath = ""
            bytUsedBrowser = 0
            Me.RadioButton1.Checked = True
            RadioButton2.Text = "その他のブラウザ"
        End If
        Me.Close()
        Exit Sub
ErrorHandler:
        MsgBox("ご迷惑をおかけしています.(dlgBrowser.OK)" & vbNewLine & "想定外の事象が発生しました。" & vbNewLine & "番号: " & Str(Err.Number) & vbNewLine & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
        Err.Clear()
    End Sub

    Private Sub cmdBR_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBR.Click
        On Error GoTo ErrorHandler
        Dim bname As String
        With OpenFileDialog1
            .FileName = ""
            .InitialDirectory = ProgramFilesPath
            .Filter = "ブラウザ|*.exe"
            .Title = "ブラウザの選択"
            .CheckFileExists = True
            .CheckPathExists = True
            .ShowReadOnly = False
        End With
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The browsed path is held only in the label until OK copies it into strBrowserPath.
            lblBRPath.Text = OpenFileDialog1.FileName
            bname = Dir(OpenFileDialog1.FileName, FileAttribute.Normal)
            bname = StrConv(bname, VbStrConv.Lowercase)
            bname = Replace(bname, ".exe", "")
            RadioButton2.Text = StrConv(Strings.Left(bname, 1), VbStrConv.Uppercase) & Strings.Right(bname, Len(bname) - 1)
        End If
        Exit Sub
ErrorHandler:
        MsgBox("ご迷惑をおかけしています.(dlgBrowser.cmdBR)" & vbNewLine & "想定外の事象が発生しました。" & vbNewLine & "番号: " & Str(Err.Number) & vbNewLine & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
        Err.Clear()
    End Sub
End Class
