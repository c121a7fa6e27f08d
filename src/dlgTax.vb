' Loads the shared values bytKirisute and bytIndicate into two radio-button groups, and writes
' them back only when OK is clicked; Cancel closes without writing. When the second Option基準
' button is selected, the Option丸め処理 group is forced to its first button and disabled along with
' Frame3.
Option Strict Off
Option Explicit On
Friend Class dlgTax
	Inherits System.Windows.Forms.Form
	
	Private Sub CancelButton_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelButton_Renamed.Click
		
		Me.Close()
		
	End Sub
	
	
    Private Sub dlgTax_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo LoadErr

        ' A bytKirisute outside 0–2 leaves no Option丸め処理 button checked, so a later OK stores 2
        ' through its Else branch.
        Select Case bytKirisute
            Case 0
                Option丸め処理(0).Checked = True
            Case 1
                Option丸め処理(1).Checked = True
            Case 2
                Option丸め処理(2).Checked = True
        End Select

        ' Any nonzero bytIndicate picks the second button and overrides the choice just made, so
        ' bytKirisute 2 with bytIndicate 1 is saved as 0 on OK.
        If bytIndicate = 0 Then
            Option基準(0).Checked = True
            Option丸め処理(0).Enabled = True
            Option丸め処理(1).Enabled = True
            Option丸め処理(2).Enabled = True
            Frame3.Enabled = True
        Else
            Option基準(1).Checked = True
            Option丸め処理(0).Checked = True
            Option丸め処理(0).Enabled = False
            Option丸め処理(1).Enabled = False
            Option丸め処理(2).Enabled = False
            Frame3.Enabled = False
        End If

        Exit Sub

LoadErr:
        MsgBox("エラーが発生しました(tax.Load)" & vbCrLf & _
            "エラー番号: " & Str(Err.Number) & vbCrLf & _
            "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
        Err.Clear()

    End Sub
	
    Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click

        On Error GoTo OKErr

        If Option基準(0).Checked = True Then bytIndicate = 0 Else bytIndicate = 1

        ' The Else covers both the third button and the case where no button is checked.
        If Option丸め処理(0).Checked = True Then
            bytKirisute = 0
        ElseIf Option丸め処理(1).Checked = True Then
            bytKirisute = 1
        Else
            bytKirisute = 2
        End If

        Me.Close()
        Exit Sub

OKErr:
        MsgBox("エラーが発生しました(tax.OKButton)" & vbCrLf & _
        "エラー番号: " & Str(Err.Number) & vbCrLf & _
        "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
        Err.Clear()

        ' Values assigned before the error keep their new values when the form closes here.
        Me.Close()

    End Sub
	
    Private Sub Option基準_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option基準.CheckedChanged
        ' CheckedChanged also fires for the button losing its check, so only the newly checked one
        ' is acted on.
        If eventSender.Checked Then
            Select Case Option基準.GetIndex(eventSender)
                Case 0
                    Option丸め処理(0).Enabled = True
                    Option丸め処理(1).Enabled = True
                    Option丸め処理(2).Enabled = True
                    Frame3.Enabled = True
                Case 1
                    Option丸め処理(0).Checked = True
                    Option丸め処理(0).Enabled = False
                    Option丸め処理(1).Enabled = False
                    Option丸め処理(2).Enabled = False
                    Frame3.Enabled = False
            End Select
        End If
    End Sub
End Class
