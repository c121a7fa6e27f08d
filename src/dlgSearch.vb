' Search dialog that copies the typed text into the shared strFind and asks frmMain to search
' forward or backward. After each search it sets the two direction buttons according to
' blnEndFind. Each search clears blnEndFind before calling frmMain and reads it afterwards, so the
' flag must become True during that call for a button to be disabled. Closing the dialog
' re-enables frmMain's find menu and restores its list-dependent buttons.
Option Strict Off
Option Explicit On
Friend Class dlgSearch
	Inherits System.Windows.Forms.Form
	'文字を検索
	Private Sub btnFind_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnFind.Click
		On Error GoTo ErrorHandler
		
		If txtFind.Text <> "" Then
			
			strFind = txtFind.Text
			' Cleared first so a True left by an earlier search cannot disable this button.
			blnEndFind = False
			frmMain.FindNext()
			Me.BringToFront()
			
			' Reaching the end disables only this direction, while the opposite direction is
			' re-enabled so the user can search back.
			If blnEndFind Then
				btnFind.Enabled = False
			End If
			btnFindRev.Enabled = True
			
		End If
		
		Exit Sub
		
ErrorHandler: 
		MsgBox("エラーが発生しました(dlgSearch.btnFind_Click)" & vbNewLine & "エラー番号: " & Str(Err.Number) & vbNewLine & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
		Err.Clear()
		
	End Sub
	
	'前を検索
	Private Sub btnFindRev_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnFindRev.Click
		On Error GoTo ErrorHandler
		
		If txtFind.Text <> "" Then
			
			strFind = txtFind.Text
			blnEndFind = False
			frmMain.FindRev()
			Me.BringToFront()
			
			If blnEndFind Then
				btnFindRev.Enabled = False
			End If
			btnFind.Enabled = True
			
		End If
		
		Exit Sub
		
ErrorHandler: 
		MsgBox("エラーが発生しました(dlgSearch.btnFindRev_Click)" & vbNewLine & "エラー番号: " & Str(Err.Number) & vbNewLine & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
		Err.Clear()
		
	End Sub
	
	'閉じる
	Private Sub CancelButton_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelButton_Renamed.Click
		Me.Close()
	End Sub
	
	Private Sub dlgSearch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		btnFind.Enabled = False
		btnFindRev.Enabled = False
	End Sub
	
	Private Sub dlgSearch_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		frmMain.mnuFind.Enabled = True
		With frmMain.ListView1
			.Focus()
			' Under Option Strict Off the count is read as a Boolean, so an empty list leaves the
			' buttons untouched.
			If .Items.Count Then
				If .FocusedItem IsNot Nothing AndAlso .FocusedItem.Selected Then
					frmMain.cmd新規.Enabled = True
					frmMain.cmdDelete.Enabled = True
				End If
			End If
		End With
	End Sub
	
	Private Sub txtFind_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFind.TextChanged
		If txtFind.Text <> "" Then
			btnFind.Enabled = True
			btnFindRev.Enabled = True
		Else
			btnFind.Enabled = False
			btnFindRev.Enabled = False
		End If
	End Sub
End Class
