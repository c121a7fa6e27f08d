''' <summary>
''' Shows a fixed note on the column layout an imported Excel file must follow: part number, product
''' name, price before or including tax, remarks and JAN code. It then returns OK or Cancel as the
''' dialog result for the caller to act on.
''' </summary>
Public Class dlgExcelInfo

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgExcelInfo_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Label1.Text = "インポートされるExcelファイルは正しく加工・形式化されている必要があります." & vbCrLf & vbCrLf & _
                      "形式 :" & vbCrLf & _
                      "[品番等]　[商品名]　[本体価格(もしくは税込価格)]" & vbCrLf & _
                      "[備考]　[JANコード]" & vbCrLf & vbCrLf & _
                      "詳しくはヘルプをご覧ください."
    End Sub
End Class
