' Saves the card design shown on the form and opens a preview of it. WriteCDesign reads each font,
' checkbox, combo and numeric control and passes it to SetIniFile for the strCDesignName design
' under a section name and key: five font rows indexed 0 to 4 first, then the CMake, CBun, CLogo,
' CHeight, CWidth, CPadding, Style, JAN and Tax sections. ShowExplorer locks the form while it
' shows ctemp.html from strAppDataPath, either in the browser at strBrowserPath or through
' ShowOrgBrowser as bytUsedBrowser selects. It then unlocks the form.
Partial Friend Class frmNefuda
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ShowExplorer disables this button during a preview and re-enables it on both the normal and
    ''' the error path.
    ''' </summary>
    Public WithEvents cmdExplorer As System.Windows.Forms.Button

    Private Sub WriteCDesign()
        ' A failing write jumps to Err0 and skips every later key, so the design can be left
        ' partly written; writes made before the failure are not undone here.
        On Error GoTo Err0

        Dim OK As Integer
        With Me
            ' Each font row stores name, size, style, color and alignment under its row index; the
            ' five blocks differ only in the suffixed controls they read.
            OK = SetIniFile(strCDesignName, "CFontName", 0, .lblCFontName_0.Text)
            ' The size label carries a unit, so a label of "12pt" is stored as "12".
            OK = SetIniFile(strCDesignName, "CFontSize", 0, Replace(.lblCFontSize_0.Text, "pt", ""))
            OK = SetIniFile(strCDesignName, "CFontStyle", 0, .lblCFontStyle_0.Text)
            ' ToOle gives the BGR-ordered OLE integer, so pure red (R=255) becomes 255 (0x0000FF)
            ' before HexColor formats it.
            OK = SetIniFile(strCDesignName, "CFontColor", 0, HexColor(ColorTranslator.ToOle(.picCFontColor_0.BackColor)))
            OK = SetIniFile(strCDesignName, "CFontAlign", 0, .lblCAlign_0.Text)

            OK = SetIniFile(strCDesignName, "CFontName", 1, .lblCFontName_1.Text)
            OK = SetIniFile(strCDesignName, "CFontSize", 1, Replace(.lblCFontSize_1.Text, "pt", ""))
            OK = SetIniFile(strCDesignName, "CFontStyle", 1, .lblCFontStyle_1.Text)
            OK = SetIniFile(strCDesignName, "CFontColor", 1, HexColor(ColorTranslator.ToOle(.picCFontColor_1.BackColor)))
            OK = SetIniFile(strCDesignName, "CFontAlign", 1, .lblCAlign_1.Text)

            OK = SetIniFile(strCDesignName, "CFontName", 2, .lblCFontName_2.Text)
            OK = SetIniFile(strCDesignName, "CFontSize", 2, Replace(.lblCFontSize_2.Text, "pt", ""))
            OK = SetIniFile(strCDesignName, "CFontStyle", 2, .lblCFontStyle_2.Text)
            OK = SetIniFile(strCDesignName, "CFontColor", 2, HexColor(ColorTranslator.ToOle(.picCFontColor_2.BackColor)))
            OK = SetIniFile(strCDesignName, "CFontAlign", 2, .lblCAlign_2.Text)

            OK = SetIniFile(strCDesignName, "CFontName", 3, .lblCFontName_3.Text)
            OK = SetIniFile(strCDesignName, "CFontSize", 3, Replace(.lblCFontSize_3.Text, "pt", ""))
            OK = SetIniFile(strCDesignName, "CFontStyle", 3, .lblCFontStyle_3.Text)
            OK = SetIniFile(strCDesignName, "CFontColor", 3, HexColor(ColorTranslator.ToOle(.picCFontColor_3.BackColor)))
            OK = SetIniFile(strCDesignName, "CFontAlign", 3, .lblCAlign_3.Text)


            OK = SetIniFile(strCDesignName, "CFontName", 4, .lblCFontName_4.Text)
            OK = SetIniFile(strCDesignName, "CFontSize", 4, Replace(.lblCFontSize_4.Text, "pt", ""))
            OK = SetIniFile(strCDesignName, "CFontStyle", 4, .lblCFontStyle_4.Text)
            OK = SetIniFile(strCDesignName, "CFontColor", 4, HexColor(ColorTranslator.ToOle(.picCFontColor_4.BackColor)))
            OK = SetIniFile(strCDesignName, "CFontAlign", 4, .lblCAlign_4.Text)

            ' CheckState is passed as its enum value: Unchecked 0, Checked 1, Indeterminate 2.
            OK = SetIniFile(strCDesignName, "CMake", "LG", .CheckLogo.CheckState)
            OK = SetIniFile(strCDesignName, "CMake", "HB", .CheckHinban.CheckState)
            OK = SetIniFile(strCDesignName, "CMake", "HM", .CheckName.CheckState)
            OK = SetIniFile(strCDesignName, "CMake", "PR", .CheckBoxCKakaku.CheckState)

            ' Only the three listed combo texts map to YM codes 0, 1 and 2; any other text writes
            ' no YM key at all.
            Select Case .cmbYMark.Text
                Case "\ マーク"
                    OK = SetIniFile(strCDesignName, "CMake", "YM", "0")
                Case "円マーク"
                    OK = SetIniFile(strCDesignName, "CMake", "YM", "1")
                Case "付けない"
                    OK = SetIniFile(strCDesignName, "CMake", "YM", "2")
            End Select

            OK = SetIniFile(strCDesignName, "CMake", "ZK", .CheckCZeikomi.CheckState)
            OK = SetIniFile(strCDesignName, "CMake", "ZH", .CheckBoxCZeihyuji.CheckState)
            OK = SetIniFile(strCDesignName, "CMake", "ZW", .Check2Dan.CheckState)

            OK = SetIniFile(strCDesignName, "CMake", "HT", .CheckCHontai.CheckState)
            OK = SetIniFile(strCDesignName, "CMake", "JC", .CheckJanCode.CheckState)


            ' JN is 0 only when OptionNum_0 is selected; any other selection is stored as 1.
            If Me.OptionNum_0.Checked = True Then
                OK = SetIniFile(strCDesignName, "CMake", "JN", "0")
            Else
                OK = SetIniFile(strCDesignName, "CMake", "JN", "1")
            End If
            OK = SetIniFile(strCDesignName, "CMake", "Line", .CheckCLine.CheckState)
            ' The border color goes through the same OLE and HexColor conversion as the font
            ' colors.
            OK = SetIniFile(strCDesignName, "CMake", "LC", HexColor(ColorTranslator.ToOle(.lblCBorderColor.BackColor)))

            OK = SetIniFile(strCDesignName, "CBun", "W", .cmbCountW.Text)
            OK = SetIniFile(strCDesignName, "CBun", "H", .cmbCountH.Text)

            ' The logo name comes from the tempCLogoName field, not from a control on the form.
            OK = SetIniFile(strCDesignName, "CLogo", "Name", Me.tempCLogoName)
            OK = SetIniFile(strCDesignName, "CLogo", "W", Me.NUDLogoWidth.Value)
            OK = SetIniFile(strCDesignName, "CLogo", "H", Me.NUDLogoHeight.Value)
            OK = SetIniFile(strCDesignName, "CLogo", "Align", .cmbCLogoAlign.Text)

            OK = SetIniFile(strCDesignName, "CHeight", "S", Me.CheckCardHeight.CheckState)
            If IsNumeric(Me.NUDCardHeight.Value) Then
                OK = SetIniFile(strCDesignName, "CHeight", "H", Me.NUDCardHeight.Value)
            Else
                OK = SetIniFile(strCDesignName, "CHeight", "H", "45")
            End If
            OK = SetIniFile(strCDesignName, "CWidth", "S", Me.CheckCardWidth.CheckState)
            If IsNumeric(Me.NUDCardWidth.Value) Then
                OK = SetIniFile(strCDesignName, "CWidth", "W", Me.NUDCardWidth.Value)
            Else
                OK = SetIniFile(strCDesignName, "CWidth", "W", "60")
            End If

            OK = SetIniFile(strCDesignName, "CPadding", "P0", Me.NUDCardPaddingTop.Value)
            OK = SetIniFile(strCDesignName, "CPadding", "P1", Me.NUDCardPaddingBottom.Value)
            OK = SetIniFile(strCDesignName, "CPadding", "P2", Me.NUDCardPaddingLeft.Value)
            OK = SetIniFile(strCDesignName, "CPadding", "P3", Me.NUDCardPaddingRight.Value)


            ' Style M follows the same rule as JN: 0 for OptionStyle_0, otherwise 1.
            If OptionStyle_0.Checked = True Then
                OK = SetIniFile(strCDesignName, "Style", "M", "0")
            Else
                OK = SetIniFile(strCDesignName, "Style", "M", "1")
            End If

            OK = SetIniFile(strCDesignName, "JAN", "CH", .cmbJanImageHeight.Text)

            ' The tax setting is stored as the combo's selected index, so it is -1 when nothing is
            ' selected.
            OK = SetIniFile(strCDesignName, "Tax", "CZeikomi", Me.ComboBox消費税.SelectedIndex)


        End With

        Exit Sub

' After the message the error is cleared and the Sub ends, with no retry of the remaining keys.
Err0:
        MsgBox("エラーが発生しました(WriteCDesign)" & vbNewLine & _
               "エラー番号: " & Str(Err.Number) & vbNewLine & _
               "内容: " & Err.Description, vbCritical, "エラー情報")
        Err.Clear()
    End Sub

    Private Sub ShowExplorer()
        Dim lngProcessId As Integer

        Try

            ' Disabling both buttons and the whole form blocks input until the viewer call
            ' returns, and the wait cursor shows the busy state meanwhile.
            cmdExplorer.Enabled = False
            cmd作成.Enabled = False
            Me.Enabled = False
            Cursor.Current = Cursors.WaitCursor

            ' Value 1 selects the external browser; 0 and any other value use ShowOrgBrowser.
            Select Case bytUsedBrowser
                Case 0
                    ShowOrgBrowser()
                Case 1
                    ' Dir returns an empty string when the file does not exist, so a blank or
                    ' missing browser path falls back to ShowOrgBrowser.
                    If strBrowserPath <> "" And Dir(strBrowserPath) <> "" Then
                        Try
                            ' Both the browser path and the page path are wrapped in double quotes
                            ' so paths with spaces stay single arguments. Shell returns without
                            ' waiting for the browser, and a launch failure falls back to
                            ' ShowOrgBrowser after the message.
                            lngProcessId = Shell("""" & strBrowserPath & """ """ & IO.Path.Combine(strAppDataPath, "ctemp.html") & """", AppWinStyle.NormalFocus)
                        Catch ex As Exception
                            MessageBox.Show("指定されたブラウザがが見つかりませんでした.", "表示", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ShowOrgBrowser()
                        End Try
                    Else
                        ShowOrgBrowser()
                    End If
                Case Else
                    ShowOrgBrowser()
            End Select

            cmdExplorer.Enabled = True
            Me.Enabled = True
            ' The create button is re-enabled only when blnExistData is set, so it stays off while
            ' there is no data.
            If blnExistData Then cmd作成.Enabled = True

            Cursor.Current = Cursors.Default
        Catch e2 As Exception
            Cursor.Current = Cursors.Default
            cmdExplorer.Enabled = True
            If blnExistData Then cmd作成.Enabled = True
            Me.Enabled = True
            MsgBox("ご迷惑をおかけしています.(Sub.ShowExplorer)" & vbNewLine & _
                "想定外の事象が発生しました。" & vbNewLine & _
                "番号: " & Str(Err.Number) & vbNewLine & _
                "内容: " & Err.Description, vbCritical, "エラー情報")
            Err.Clear()
        End Try
    End Sub

End Class
