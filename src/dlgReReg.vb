Option Strict Off
Option Explicit On
''' <summary>
''' Shown when the trial is over or its date lies in the future. Only a registration lets the
''' program go on; closing it otherwise ends the program.
''' </summary>
Friend Class dlgReReg
    Inherits System.Windows.Forms.Form

    Private Sub cmdReg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReg.Click
        dlgReg.ShowDialog()
        If blnRegisted Then Me.Close()
    End Sub

    Private Sub dlgReReg_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If Not blnRegisted Then End
    End Sub
End Class
