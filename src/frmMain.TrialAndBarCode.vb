' Handles the trial-period check and the barcode preview for the form. GetTrialDate reads a stored
' date from the current user's registry and counts the days left in a seven-day window. Depending
' on that count, it shows the days in the caption, opens the re-registration dialog, or ends the
' process. PreViewBarCode turns a 12- or 7-digit entry in txtBarCode into an EAN-13 or EAN-8
' picture by computing the check digit and placing bitmap pieces edge to edge, while GetCheckDigit
' repeats the same arithmetic without touching any control. ClearPreview empties those pieces and
' is called both by the preview and by ClearTextBox.
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Sets the trial state and window caption from value S under the application's key in
    ''' HKEY_CURRENT_USER. An empty or "0" value ends the program. Otherwise the days left are 7
    ''' minus the days since the stored date, and only 0 to 8 counts as a running trial. Other cases
    ''' go to dlgReReg, after which the one-time or registered flag picks the caption. If neither
    ''' flag is set, the method returns with blnInTrial as it was.
    ''' </summary>
    Private Sub GetTrialDate()
        On Error GoTo ErrHandl

        ' Cleared first so that a True value checked after ShowDialog comes from this call rather
        ' than being left over from before.
        blnOneTime = False

        '製品版ではない時
        Dim dtmLimit As Object
        Dim intRem As Integer
        Dim strVal As String

        strVal = GetReg(HKEY_CURRENT_USER, "Software\BelleTo\HpcMaker", "S")
        ' Any value other than "" or "0" is treated as a stored date; those two fall to the Else
        ' branch, which ends the application.
        If Not (strVal = "0") And Not (strVal = "") Then
            dtmLimit = String2Date(strVal)
            ' A date later than today opens the dialog first. If that sets neither flag, the day
            ' count below still runs, and a future date gives more than 7 days, e.g. two days
            ' ahead gives 7 - (-2) = 9.
            If dtmLimit > Today Then
                dlgReReg.ShowDialog()
                If blnOneTime Then
                    Me.Text = "はいぱー値札作成 EX　ワンタイム試用中です"
                    blnInTrial = True
                    Exit Sub
                ElseIf blnRegisted Then
                    Me.Text = "はいぱー値札作成 EX ご登録ありがとうございました"
                    mnuReg.Enabled = False

                    blnInTrial = True
                    Exit Sub
                End If
            End If
            ' DateDiff counts whole days from the stored date to today, so a date three days ago
            ' gives 7 - 3 = 4 days left and one ten days ago gives -3.
            intRem = (7 - DateDiff(DateInterval.Day, CDate(dtmLimit), Today))
            ' Below 0 the window has passed; above 8 the stored date lies two or more days ahead.
            ' Either way the dialog decides, and with both flags false the code drops through to
            ' Exit Sub without changing the caption.
            If intRem < 0 Or intRem > 8 Then
                dlgReReg.ShowDialog()
                If blnOneTime Then
                    Me.Text = "はいぱー値札作成 EX　ワンタイム試用中です"
                    blnInTrial = True
                    Exit Sub
                ElseIf blnRegisted Then
                    Me.Text = "はいぱー値札作成 EX ご登録ありがとうございました"
                    mnuReg.Enabled = False

                    blnInTrial = True
                    Exit Sub
                End If
            Else
                ' The caption shows intRem; a stored date of tomorrow reaches here with 8, but
                ' only after the dialog above returned without setting either flag.
                Me.Text = "はいぱー値札作成 EX　試用期間はあと" & intRem & "日です"
                blnInTrial = True
                Exit Sub
            End If
        Else
            ' Reached only for an empty or "0" value: the form is closed and End stops the whole
            ' process, so nothing after this runs.
            MsgBox("初期化に失敗しました", MsgBoxStyle.Critical, "初期化(GTD)")
            Me.Close()
            End
        End If
        Exit Sub
ErrHandl:
        ' Any runtime error in this method is fatal: its number and description are shown, then
        ' the form closes and the process ends.
        MsgBox("エラーが発生しました(GTD)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, _
                MsgBoxStyle.Critical, "エラー情報")
        Err.Clear()
        Me.Close()
        End
    End Sub


    ''' <summary>
    ''' Highlights one price box with light yellow (OLE &amp;HC0FFFF, whose low byte is red) and
    ''' sets the other to white. bytIndicate 0 picks txt価格, 1 picks txt本体価格, and any other value
    ''' leaves both colours unchanged.
    ''' </summary>
    Public Sub SetTxtBackColor()
        On Error GoTo ErrHandl

        Select Case bytIndicate
            Case 0
                txt価格.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
                txt本体価格.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
            Case 1
                txt価格.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
                txt本体価格.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
        End Select

        Exit Sub
ErrHandl:
        MsgBox("エラーが発生しました(main.SetTxtBackColor)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, _
                MsgBoxStyle.Critical, "エラー情報")
        Err.Clear()
    End Sub


    ''' <summary>
    ''' Builds the on-screen barcode from txtBarCode: 12 characters are the body of an EAN-13 code
    ''' and 7 the body of an EAN-8 code, and the matching option button is checked. It computes the
    ''' check digit, shows it in lblCD, maps each segment to a bitmap file under strBarCodePath,
    ''' loads those into the _Image1_ controls and lines them up. Other lengths clear the preview. A
    ''' non-digit character or a missing bitmap throws, which the Catch reports in a message box.
    ''' </summary>
    Private Sub PreViewBarCode()

        Dim i As Short
        Dim shtAdd As Short
        ' Assigning pads the entry with spaces to 15 characters; only the first 12 or 7 are read.
        Dim t As New Microsoft.VisualBasic.Compatibility.VB6.FixedLengthString(15)
        Dim strDigit(12) As String

        Try
            If Len(txtBarCode.Text) = 12 Then
                _OptionType_0.Checked = True
                _OptionType_1.Checked = False
                t.Value = txtBarCode.Text

                strDigit(0) = Strings.Left(t.Value, 1)
                For i = 1 To 11 Step 1
                    strDigit(i) = Mid(t.Value, i + 1, 1)
                Next
                shtAdd = 0
                ' EAN-13 weighting: even indices count once, odd indices three times. Example:
                ' 490123456789 gives 24 + 3 × 34 = 126, remainder 6, check digit 4. The largest
                ' possible sum, 216, fits in a Short.
                For i = 0 To 11 Step 1
                    If i Mod 2 = 0 Then
                        shtAdd = shtAdd + CShort(strDigit(i))
                    Else
                        shtAdd = shtAdd + CShort(strDigit(i)) * 3
                    End If
                Next
                ' A remainder of 0 needs its own case, since 10 - 0 would give the two-character
                ' "10".
                If shtAdd Mod 10 = 0 Then
                    strDigit(12) = "0"
                Else
                    ' Mod binds tighter than minus, so this is 10 - (shtAdd Mod 10), stored as a
                    ' one-character string.
                    strDigit(12) = (10 - shtAdd Mod 10)
                End If
                ' Slot 0 is the left guard. This branch skips ClearPreview because all fifteen
                ' slots are reassigned below.
                strBarName(0) = strBarCodePath & "LB.bmp"
                ' The first digit gets no segment of its own; it selects the _L1 or _L2 set for
                ' each of the six left digits, following the EAN-13 parity table, e.g. 5 gives L1
                ' L2 L2 L1 L1 L2.
                Select Case strDigit(0)
                    Case "0"
                        For i = 1 To 6 Step 1
                            strBarName(i) = strBarCodePath & strDigit(i) & "_L1.bmp"
                        Next
                    Case "1"
                        strBarName(1) = strBarCodePath & strDigit(1) & "_L1.bmp"
                        strBarName(2) = strBarCodePath & strDigit(2) & "_L1.bmp"
                        strBarName(3) = strBarCodePath & strDigit(3) & "_L2.bmp"
                        strBarName(4) = strBarCodePath & strDigit(4) & "_L1.bmp"
                        strBarName(5) = strBarCodePath & strDigit(5) & "_L2.bmp"
                        strBarName(6) = strBarCodePath & strDigit(6) & "_L2.bmp"
                    Case "2"
                        strBarName(1) = strBarCodePath & strDigit(1) & "_L1.bmp"
                        strBarName(2) = strBarCodePath & strDigit(2) & "_L1.bmp"
                        strBarName(3) = strBarCodePath & strDigit(3) & "_L2.bmp"
                        strBarName(4) = strBarCodePath & strDigit(4) & "_L2.bmp"
                        strBarName(5) = strBarCodePath & strDigit(5) & "_L1.bmp"
                        strBarName(6) = strBarCodePath & strDigit(6) & "_L2.bmp"
                    Case "3"
                        strBarName(1) = strBarCodePath & strDigit(1) & "_L1.bmp"
                        strBarName(2) = strBarCodePath & strDigit(2) & "_L1.bmp"
                        strBarName(3) = strBarCodePath & strDigit(3) & "_L2.bmp"
                        strBarName(4) = strBarCodePath & strDigit(4) & "_L2.bmp"
                        strBarName(5) = strBarCodePath & strDigit(5) & "_L2.bmp"
                        strBarName(6) = strBarCodePath & strDigit(6) & "_L1.bmp"
                    Case "4"
                        strBarName(1) = strBarCodePath & strDigit(1) & "_L1.bmp"
                        strBarName(2) = strBarCodePath & strDigit(2) & "_L2.bmp"
                        strBarName(3) = strBarCodePath & strDigit(3) & "_L1.bmp"
                        strBarName(4) = strBarCodePath & strDigit(4) & "_L1.bmp"
                        strBarName(5) = strBarCodePath & strDigit(5) & "_L2.bmp"
                        strBarName(6) = strBarCodePath & strDigit(6) & "_L2.bmp"
                    Case "5"
                        strBarName(1) = strBarCodePath & strDigit(1) & "_L1.bmp"
                        strBarName(2) = strBarCodePath & strDigit(2) & "_L2.bmp"
                        strBarName(3) = strBarCodePath & strDigit(3) & "_L2.bmp"
                        strBarName(4) = strBarCodePath & strDigit(4) & "_L1.bmp"
                        strBarName(5) = strBarCodePath & strDigit(5) & "_L1.bmp"
                        strBarName(6) = strBarCodePath & strDigit(6) & "_L2.bmp"
                    Case "6"
                        strBarName(1) = strBarCodePath & strDigit(1) & "_L1.bmp"
                        strBarName(2) = strBarCodePath & strDigit(2) & "_L2.bmp"
                        strBarName(3) = strBarCodePath & strDigit(3) & "_L2.bmp"
                        strBarName(4) = strBarCodePath & strDigit(4) & "_L2.bmp"
                        strBarName(5) = strBarCodePath & strDigit(5) & "_L1.bmp"
                        strBarName(6) = strBarCodePath & strDigit(6) & "_L1.bmp"
                    Case "7"
                        strBarName(1) = strBarCodePath & strDigit(1) & "_L1.bmp"
                        strBarName(2) = strBarCodePath & strDigit(2) & "_L2.bmp"
                        strBarName(3) = strBarCodePath & strDigit(3) & "_L1.bmp"
                        strBarName(4) = strBarCodePath & strDigit(4) & "_L2.bmp"
                        strBarName(5) = strBarCodePath & strDigit(5) & "_L1.bmp"
                        strBarName(6) = strBarCodePath & strDigit(6) & "_L2.bmp"
                    Case "8"
                        strBarName(1) = strBarCodePath & strDigit(1) & "_L1.bmp"
                        strBarName(2) = strBarCodePath & strDigit(2) & "_L2.bmp"
                        strBarName(3) = strBarCodePath & strDigit(3) & "_L1.bmp"
                        strBarName(4) = strBarCodePath & strDigit(4) & "_L2.bmp"
                        strBarName(5) = strBarCodePath & strDigit(5) & "_L2.bmp"
                        strBarName(6) = strBarCodePath & strDigit(6) & "_L1.bmp"
                    Case "9"
                        strBarName(1) = strBarCodePath & strDigit(1) & "_L1.bmp"
                        strBarName(2) = strBarCodePath & strDigit(2) & "_L2.bmp"
                        strBarName(3) = strBarCodePath & strDigit(3) & "_L2.bmp"
                        strBarName(4) = strBarCodePath & strDigit(4) & "_L1.bmp"
                        strBarName(5) = strBarCodePath & strDigit(5) & "_L2.bmp"
                        strBarName(6) = strBarCodePath & strDigit(6) & "_L1.bmp"
                End Select
                ' Slot 7 is the centre guard, slots 8 to 13 take strDigit(7) to (12) so the check
                ' digit is the last right-hand segment, and slot 14 is the right guard.
                strBarName(7) = strBarCodePath & "CB.bmp"
                For i = 8 To 13 Step 1
                    strBarName(i) = strBarCodePath & strDigit(i - 1) & "_R.bmp"
                Next
                strBarName(14) = strBarCodePath & "RB.bmp"
                lblCD.Text = strDigit(12)
                ' The first piece starts 30 twips in, converted to pixels. Every later piece
                ' starts at the previous one's left plus width, after all images are assigned, so
                ' the pieces form one unbroken strip.
                _Image1_0.Left = CInt(Microsoft.VisualBasic.Compatibility.VB6.Support.TwipsToPixelsX(30))
                _Image1_0.Image = image.FromFile(strBarName(0))
                _Image1_1.Image = image.FromFile(strBarName(1))
                _Image1_2.Image = image.FromFile(strBarName(2))
                _Image1_3.Image = image.FromFile(strBarName(3))
                _Image1_4.Image = image.FromFile(strBarName(4))
                _Image1_5.Image = image.FromFile(strBarName(5))
                _Image1_6.Image = image.FromFile(strBarName(6))
                _Image1_7.Image = image.FromFile(strBarName(7))
                _Image1_8.Image = image.FromFile(strBarName(8))
                _Image1_9.Image = image.FromFile(strBarName(9))
                _Image1_10.Image = image.FromFile(strBarName(10))
                _Image1_11.Image = image.FromFile(strBarName(11))
                _Image1_12.Image = image.FromFile(strBarName(12))
                _Image1_13.Image = image.FromFile(strBarName(13))
                _Image1_14.Image = image.FromFile(strBarName(14))
                _Image1_1.Left = _Image1_0.Left + _Image1_0.Width
                _Image1_2.Left = _Image1_1.Left + _Image1_1.Width
                _Image1_3.Left = _Image1_2.Left + _Image1_2.Width
                _Image1_4.Left = _Image1_3.Left + _Image1_3.Width
                _Image1_5.Left = _Image1_4.Left + _Image1_4.Width
                _Image1_6.Left = _Image1_5.Left + _Image1_5.Width
                _Image1_7.Left = _Image1_6.Left + _Image1_6.Width
                _Image1_8.Left = _Image1_7.Left + _Image1_7.Width
                _Image1_9.Left = _Image1_8.Left + _Image1_8.Width
                _Image1_10.Left = _Image1_9.Left + _Image1_9.Width
                _Image1_11.Left = _Image1_10.Left + _Image1_10.Width
                _Image1_12.Left = _Image1_11.Left + _Image1_11.Width
                _Image1_13.Left = _Image1_12.Left + _Image1_12.Width
                _Image1_14.Left = _Image1_13.Left + _Image1_13.Width
            ElseIf Len(txtBarCode.Text) = 7 Then
                _OptionType_0.Checked = False
                _OptionType_1.Checked = True
                t.Value = txtBarCode.Text
                For i = 0 To 6 Step 1
                    strDigit(i) = Mid(t.Value, i + 1, 1)
                Next
                shtAdd = 0
                ' EAN-8 weighting is the reverse of the 12-digit case: even indices count three
                ' times. Example: 4901234 gives 3 × 10 + 13 = 43, so the check digit is 7.
                For i = 0 To 6 Step 1
                    If i Mod 2 = 0 Then
                        shtAdd = shtAdd + CShort(strDigit(i)) * 3
                    Else
                        shtAdd = shtAdd + CShort(strDigit(i))
                    End If
                Next
                If shtAdd Mod 10 = 0 Then
                    strDigit(7) = "0"
                Else
                    strDigit(7) = 10 - shtAdd Mod 10
                End If
                strBarName(0) = strBarCodePath & "LB.bmp"
                ' All four left digits use the _L1 set with no parity pattern. Slots 6 to 9 take
                ' strDigit(4) to (7), so the check digit again ends the right half.
                For i = 1 To 4 Step 1
                    strBarName(i) = strBarCodePath & strDigit(i - 1) & "_L1.bmp"
                Next
                strBarName(5) = strBarCodePath & "CB.bmp"
                For i = 6 To 9 Step 1
                    strBarName(i) = strBarCodePath & strDigit(i - 2) & "_R.bmp"
                Next
                strBarName(10) = strBarCodePath & "RB.bmp"
                lblCD.Text = strDigit(7)
                ' Only slots 0 to 10 are reloaded, so this clears slots 11 to 14, which could
                ' still hold the tail of an earlier 13-digit code.
                Call ClearPreview()
                _Image1_0.Left = CInt(Microsoft.VisualBasic.Compatibility.VB6.Support.TwipsToPixelsX(30))
                _Image1_0.Image = image.FromFile(strBarName(0))
                _Image1_1.Image = image.FromFile(strBarName(1))
                _Image1_2.Image = image.FromFile(strBarName(2))
                _Image1_3.Image = image.FromFile(strBarName(3))
                _Image1_4.Image = image.FromFile(strBarName(4))
                _Image1_5.Image = image.FromFile(strBarName(5))
                _Image1_6.Image = image.FromFile(strBarName(6))
                _Image1_7.Image = image.FromFile(strBarName(7))
                _Image1_8.Image = image.FromFile(strBarName(8))
                _Image1_9.Image = image.FromFile(strBarName(9))
                _Image1_10.Image = image.FromFile(strBarName(10))
                _Image1_1.Left = _Image1_0.Left + _Image1_0.Width
                _Image1_2.Left = _Image1_1.Left + _Image1_1.Width
                _Image1_3.Left = _Image1_2.Left + _Image1_2.Width
                _Image1_4.Left = _Image1_3.Left + _Image1_3.Width
                _Image1_5.Left = _Image1_4.Left + _Image1_4.Width
                _Image1_6.Left = _Image1_5.Left + _Image1_5.Width
                _Image1_7.Left = _Image1_6.Left + _Image1_6.Width
                _Image1_8.Left = _Image1_7.Left + _Image1_7.Width
                _Image1_9.Left = _Image1_8.Left + _Image1_8.Width
                _Image1_10.Left = _Image1_9.Left + _Image1_9.Width
            Else
                ' Any other length, including an empty box, resets to the first option and clears
                ' the images, but lblCD keeps its last text.
                _OptionType_0.Checked = True
                _OptionType_1.Checked = False
                Call ClearPreview()
                Exit Sub
            End If

        Catch e As Exception
            MsgBox("エラーが発生しました(PreViewBarCode)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, _
                   MsgBoxStyle.Critical, "エラー情報")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the EAN-13 or EAN-8 check digit for a 12- or 7-character string with the same
    ''' weights as PreViewBarCode, as a one-character string. Other lengths return "", and so does a
    ''' conversion error such as a non-digit, because the handler swallows it. lngCDCount rises only
    ''' when a digit is produced, since the increment follows the arithmetic. The ByRef argument is
    ''' only read.
    ''' </summary>
    Private Function GetCheckDigit(ByRef t As String) As String
        Dim i As Short
        Dim strDigit(12) As String

        On Error GoTo ErrHandl
        Select Case Len(t)
            Case 12
                strDigit(0) = Strings.Left(t, 1)
                For i = 1 To 11 Step 1
                    strDigit(i) = Mid(t, i + 1, 1)
                Next
                Dim shtAdd As Short = 0
                For i = 0 To 11 Step 1
                    If i Mod 2 = 0 Then
                        shtAdd = shtAdd + CShort(strDigit(i))
                    Else
                        shtAdd = shtAdd + CShort(strDigit(i)) * 3
                    End If
                Next
                If shtAdd Mod 10 = 0 Then
                    GetCheckDigit = "0"
                Else
                    GetCheckDigit = 10 - shtAdd Mod 10
                End If
                lngCDCount = lngCDCount + 1
            Case 7
                For i = 0 To 6 Step 1
                    strDigit(i) = Mid(t, i + 1, 1)
                Next
                Dim shtAdd As Short = 0
                For i = 0 To 6 Step 1
                    If i Mod 2 = 0 Then
                        shtAdd = shtAdd + CShort(strDigit(i)) * 3
                    Else
                        shtAdd = shtAdd + CShort(strDigit(i))
                    End If
                Next
                If shtAdd Mod 10 = 0 Then
                    GetCheckDigit = "0"
                Else
                    GetCheckDigit = 10 - shtAdd Mod 10
                End If
                lngCDCount = lngCDCount + 1
            Case Else
                GetCheckDigit = ""
        End Select
        Exit Function
ErrHandl:
        GetCheckDigit = ""
        Err.Clear()
    End Function

    ''' <summary>
    ''' Empties all fifteen segment images and paints picBarCode with its own background colour. The
    ''' Graphics from CreateGraphics is disposed at once, so the fill affects only what is currently
    ''' on screen.
    ''' </summary>
    Private Sub ClearPreview()
        On Error GoTo ErrHandl

        _Image1_0.Image = Nothing
        _Image1_1.Image = Nothing
        _Image1_2.Image = Nothing
        _Image1_3.Image = Nothing
        _Image1_4.Image = Nothing
        _Image1_5.Image = Nothing
        _Image1_6.Image = Nothing
        _Image1_7.Image = Nothing
        _Image1_8.Image = Nothing
        _Image1_9.Image = Nothing
        _Image1_10.Image = Nothing
        _Image1_11.Image = Nothing
        _Image1_12.Image = Nothing
        _Image1_13.Image = Nothing
        _Image1_14.Image = Nothing
        Dim g As Graphics = picBarCode.CreateGraphics
        g.Clear(picBarCode.BackColor)
        g.Dispose()

        Exit Sub
ErrHandl:
        MsgBox("エラーが発生しました(ClearPreview)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, _
                MsgBoxStyle.Critical, "エラー情報")
        Err.Clear()
    End Sub


    ''' <summary>
    ''' Returns the entry area to a blank state. The item fields and check-digit label are emptied
    ''' and the preview is cleared. Delete, new, up and down are disabled in both buttons and menus,
    ''' and focus then moves to txt品番.
    ''' </summary>
    Private Sub ClearTextBox()
        On Error GoTo ErrHandl
        txt品番.Text = ""
        txt商品名.Text = ""
        txt価格.Text = ""
        lbl消費税.Text = ""
        txt本体価格.Text = ""
        txt備考.Text = ""
        txtBarCode.Text = ""
        lblCD.Text = ""
        Call ClearPreview()
        cmdDelete.Enabled = False
        mnuDelData.Enabled = False
        cmd新規.Enabled = False
        mnuNewData.Enabled = False
        cmdUp.Enabled = False
        cmdDown.Enabled = False
        mnuUp.Enabled = False
        mnuDown.Enabled = False
        txt品番.Focus()
        Exit Sub
ErrHandl:
        MsgBox("エラーが発生しました(ClearTextBox)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, _
                MsgBoxStyle.Critical, "エラー情報")
        strFileName = ""
        excelFileName = ""
        blnChanged = False
        blnBeExcel = False
        Err.Clear()
    End Sub

End Class
