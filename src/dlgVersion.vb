Option Strict Off
Option Explicit On
''' <summary>
''' Fills the labels from My.Application.Info each time the dialog loads; OK only closes it.
''' </summary>
Friend Class dlgVersion
    Inherits System.Windows.Forms.Form

    Private Sub dlgVersion_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        With My.Application.Info
            lblProduct.Text = .ProductName
            lblVersion.Text = "Version " & .Version.ToString
            lblCopyright.Text = .Copyright
        End With
    End Sub

    Private Sub OK_Button_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OK_Button.Click
        Me.Close()
    End Sub
End Class
