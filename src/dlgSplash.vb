' Splash window that disables frmMain while it is shown and keeps itself topmost through
' SetWindowPos. It closes when Timer1 ticks or when the form, either label or the picture is
' clicked, since those handlers just call Timer1_Tick. Closing shows frmMain if it is hidden and
' re-enables it. If setup in Load fails, the timer is stopped and the window closes at once.
Option Strict Off
Option Explicit On

Friend Class dlgSplash
    Inherits System.Windows.Forms.Form

    Private Sub dlgSplash_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Click
        Timer1_Tick(Timer1, New System.EventArgs())
    End Sub

    Private Sub dlgSplash_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim lngRet As Integer

        Try
            frmMain.Enabled = False
            '常に一番前へ
            lngRet = SetWindowPos(Me.Handle.ToInt32, HWND_TOPMOST, 0, 0, 0, 0, SWP_NOSIZE Or SWP_NOMOVE)

            ' Starting the timer is what ends the splash on its own; without it the window stays
            ' until clicked.
            If Not Timer1.Enabled Then Timer1.Enabled = True

        Catch ex As Exception
            ' Stopping the timer here means no later Tick calls Close again on this failed form.
            Timer1.Enabled = False
            Me.Close()
        End Try

    End Sub

    Private Sub dlgSplash_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If Not frmMain.Visible Then frmMain.Show()
        ' frmMain was disabled in Load and is re-enabled here whichever path closed the splash.
        frmMain.Enabled = True
    End Sub

    Private Sub Frame1_Click()
        Timer1_Tick(Timer1, New System.EventArgs())
    End Sub

    Private Sub Label1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label1.Click
        Timer1_Tick(Timer1, New System.EventArgs())
    End Sub

    Private Sub Label2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label2.Click
        Timer1_Tick(Timer1, New System.EventArgs())
    End Sub

    Private Sub Picture1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Picture1.Click
        Timer1_Tick(Timer1, New System.EventArgs())
    End Sub

    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        Try
            Me.Close()
        Catch ex As Exception
            Err.Clear()

            ' frmMain is re-enabled here as well, before Close is tried again, since
            ' dlgSplash_FormClosed may not have run if Close threw.
            frmMain.Enabled = True
            Me.Close()
        End Try
    End Sub
End Class
