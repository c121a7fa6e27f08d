Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
''' <summary>
''' The font size of the product list. OK applies it to frmMain.ListView1 at once; SetInitial saves
''' it as [Size] GridFont when the main window closes.
''' </summary>
Friend Class dlgView
    Inherits System.Windows.Forms.Form

    Private Sub dlgView_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        NUDFontSize.Value = intGridFontSize
    End Sub

    Private Sub OK_Button_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OK_Button.Click
        intGridFontSize = NUDFontSize.Value
        frmMain.ListView1.Font = VB6.FontChangeSize(frmMain.ListView1.Font, intGridFontSize)
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub
End Class
