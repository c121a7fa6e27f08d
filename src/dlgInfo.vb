Option Strict Off
Option Explicit On
''' <summary>
''' Shown at start while the product is not registered. Closing it starts the 7-day trial the first
''' time: GetTrialDate counts the days from the date stored in S.
''' </summary>
Friend Class dlgInfo
    Inherits System.Windows.Forms.Form

    Private Sub cmdReg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReg.Click
        dlgReg.ShowDialog()
        If blnRegisted Then Me.Close()
    End Sub

    Private Sub dlgInfo_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If GetReg(HKEY_CURRENT_USER, "Software\BelleTo\HpcMaker", "S") = "0" Then
            SetReg(HKEY_CURRENT_USER, "Software\BelleTo\HpcMaker", "S", Date2String(Today))
        End If
    End Sub
End Class
