Option Strict Off
Option Explicit On
''' <summary>
''' Registration with a name and a key. A key that the check refuses leaves blnRegisted False and
''' the registry untouched.
''' </summary>
Friend Class dlgReg
    Inherits System.Windows.Forms.Form

    Private Sub OK_Button_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OK_Button.Click
        If Not CheckRegKey(Trim(txtName.Text), Trim(txtKey.Text)) Then
            MsgBox("登録キーが正しくありません.", MsgBoxStyle.Critical, "登 録")
            Exit Sub
        End If
        SetReg(HKEY_CURRENT_USER, "Software\BelleTo\HpcMaker", "R", "1")
        SetReg(HKEY_CURRENT_USER, "Software\BelleTo\HpcMaker", "F", "FRTS4D4L8")
        blnRegisted = True
        MsgBox("ご登録ありがとうございました.", MsgBoxStyle.Information, "登 録")
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub
End Class
