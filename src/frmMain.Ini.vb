' Creates, saves and checks the application's settings at startup. MakeMyIni writes a complete
' default settings file to MyIniPath and replaces whatever was there. SetInitial writes the form's
' current setting fields back into that file one key at a time through SetIniFile, using the same
' section and key names. GetWinIni reads per-user registry values, seeds them with "0" when they
' are missing, and then shows a dialog, disables a menu item or calls GetTrialDate; any unexpected
' value ends the program.
Imports System.Drawing.Printing
Imports System.IO

Imports Microsoft.Win32
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    '初期化ファイルを作る
    Private Sub MakeMyIni()
        ' OutMessage holds exactly 128 lines (indexes 0 to 127), and the write loop below uses the
        ' same bound, so adding a default line means growing both the array and the loop.
        Dim i As Short
        Dim OutMessage(127) As String
        Dim IniFile As String
        Dim FF As Short


        ' Any failure while opening or writing jumps to Err2, which reports the problem and closes
        ' the file number.
        On Error GoTo Err2

        IniFile = MyIniPath


        ' Each section is a "[Name]" line followed by "key=value" lines, so SetIniFile and later
        ' reads can find these keys. Keys 0 to 6 index individual text elements.
        OutMessage(0) = "[FontName]"
        OutMessage(1) = "0=ＭＳ Ｐゴシック"
        OutMessage(2) = "1=ＭＳ Ｐゴシック"
        OutMessage(3) = "2=ＭＳ Ｐゴシック"
        OutMessage(4) = "3=ＭＳ Ｐゴシック"
        OutMessage(5) = "4=ＭＳ Ｐゴシック"
        OutMessage(6) = "5=ＭＳ Ｐゴシック"
        OutMessage(7) = "6=ＭＳ Ｐゴシック"
        OutMessage(8) = "[FontSize]"
        ' Sizes are plain point numbers without a "pt" suffix, the same form SetInitial produces
        ' by stripping "pt".
        OutMessage(9) = "0=20"
        OutMessage(10) = "1=12"
        OutMessage(11) = "2=12"
        OutMessage(12) = "3=34"
        OutMessage(13) = "4=12"
        OutMessage(14) = "5=12"
        OutMessage(15) = "6=34"
        OutMessage(16) = "[FontStyle]"
        OutMessage(17) = "0=太字"
        OutMessage(18) = "1=通常"
        OutMessage(19) = "2=太字"
        OutMessage(20) = "3=太字"
        OutMessage(21) = "4=通常"
        OutMessage(22) = "5=通常"
        OutMessage(23) = "6=太字"
        OutMessage(24) = "[FontColor]"
        ' FontColor and FontAlign define keys 0 to 5 only, with no key 6; SetInitial likewise
        ' writes color and alignment for indexes 0 to 5 only.
        OutMessage(25) = "0=#FFFFFF"
        OutMessage(26) = "1=#000000"
        OutMessage(27) = "2=#000000"
        OutMessage(28) = "3=#FF0000"
        OutMessage(29) = "4=#000000"
        OutMessage(30) = "5=#000000"
        OutMessage(31) = "[FontAlign]"
        OutMessage(32) = "0=中央"
        OutMessage(33) = "1=左"
        OutMessage(34) = "2=左"
        OutMessage(35) = "3=中央"
        OutMessage(36) = "4=右"
        OutMessage(37) = "5=左"

        OutMessage(38) = "[BackColor]"
        OutMessage(39) = "H=#FF0000"
        OutMessage(40) = "B=#FFFFFF"
        OutMessage(41) = "[Header]"
        OutMessage(42) = "string=SALE"
        OutMessage(43) = "check=0"
        OutMessage(44) = "[Line]"
        OutMessage(45) = "line=1"
        OutMessage(46) = "Color=#808080"
        OutMessage(47) = "[Bunkatsu]"
        OutMessage(48) = "W=3"
        OutMessage(49) = "H=4"
        OutMessage(50) = "[YMark]"
        OutMessage(51) = "Y=0"
        OutMessage(52) = "[Tax]"
        OutMessage(53) = "Style=2"
        OutMessage(54) = "Tax=0.1"
        OutMessage(55) = "Indicate=0"
        OutMessage(56) = "Zeikomi=1"
        OutMessage(57) = "KS=0"
        OutMessage(58) = "[Make]"
        OutMessage(59) = "GN=0"
        OutMessage(60) = "Alt=0"
        OutMessage(61) = "BC=1"
        OutMessage(62) = "JN=1"
        OutMessage(63) = "LG=0"


        OutMessage(64) = "[FDR]"
        ' The [FDR] section gets today's date as a bare six-digit yyMMdd line with no key name,
        ' unlike every other entry.
        OutMessage(65) = VB6.Format(Today, "yyMMdd")

        OutMessage(66) = "[Excel]"
        OutMessage(67) = "EX=0"
        OutMessage(68) = "[Logo]"
        OutMessage(69) = "Name="
        OutMessage(70) = "W=0"
        OutMessage(71) = "H=0"
        OutMessage(72) = "Align=中央"
        OutMessage(73) = "[Size]"
        OutMessage(74) = "GridFont=9"
        OutMessage(75) = "[CFontName]"
        ' The card font sections ([CFontName] and the ones after it) define keys 0 to 2 only.
        OutMessage(76) = "0=ＭＳ Ｐゴシック"
        OutMessage(77) = "1=ＭＳ Ｐゴシック"
        OutMessage(78) = "2=ＭＳ Ｐゴシック"
        OutMessage(79) = "[CFontSize]"
        OutMessage(80) = "0=9"
        OutMessage(81) = "1=9"
        OutMessage(82) = "2=12"
        OutMessage(83) = "[CFontStyle]"
        OutMessage(84) = "0=通常"
        OutMessage(85) = "1=通常"
        OutMessage(86) = "2=太字"
        OutMessage(87) = "[CFontColor]"
        OutMessage(88) = "0=#000000"
        OutMessage(89) = "1=#000000"
        OutMessage(90) = "2=#000000"

        OutMessage(91) = "[CFontAlign]"
        OutMessage(92) = "0=左"
        OutMessage(93) = "1=左"
        OutMessage(94) = "2=中央"

        OutMessage(95) = "[CMake]"
        OutMessage(96) = "LG=0"
        OutMessage(97) = "HB=0"
        OutMessage(98) = "HM=1"
        OutMessage(99) = "PR=1"
        OutMessage(100) = "YM=1"
        OutMessage(101) = "ZK=1"
        OutMessage(102) = "JC=1"
        OutMessage(103) = "JN=1"
        OutMessage(104) = "Line=1"
        OutMessage(105) = "[CBun]"
        OutMessage(106) = "W=5"
        OutMessage(107) = "H=9"
        OutMessage(108) = "[CLogo]"
        OutMessage(109) = "Name="
        OutMessage(110) = "W=0"
        OutMessage(111) = "H=0"
        OutMessage(112) = "Align=中央"
        OutMessage(113) = "[Border]"
        OutMessage(114) = "S=none"
        OutMessage(115) = "W=0"
        OutMessage(116) = "C=#FFFFFF"
        OutMessage(117) = "[CHeight]"
        OutMessage(118) = "S=1"
        OutMessage(119) = "H=45"
        OutMessage(120) = "[CWidth]"
        OutMessage(121) = "S=1"
        OutMessage(122) = "W=60"
        OutMessage(123) = "[CPadding]"
        OutMessage(124) = "P=0"

        OutMessage(125) = "[Status]"

        OutMessage(126) = "W=9492"
        OutMessage(127) = "H=6444"

        ' FreeFile returns an unused file number. OpenMode.Output truncates an existing file, so
        ' every setting already saved is replaced by these defaults.
        FF = FreeFile()
        FileOpen(FF, IniFile, OpenMode.Output)

        With Me

            ' The lines are written in array order, so each key line follows its section header.
            For i = 0 To 127
                PrintLine(FF, OutMessage(i))
            Next
        End With

        FileClose(FF)
        Exit Sub
' On failure the file number is closed with errors ignored, so a file that failed to open does not
' raise a second error.
Err2:
        MsgBox("初期化ファイルの作成に失敗しました", , "エラー情報(MakeMyIni)")
        On Error Resume Next
        FileClose(FF)
        Err.Clear()
    End Sub


    ''' <summary>
    ''' Each SetIniFile result goes into RetValue and is overwritten by the next call without being
    ''' inspected, so a failed write only surfaces if SetIniFile raises an error. If it does, Err2
    ''' stops the save at that point and every later key keeps its old value in the file.
    ''' </summary>
    Private Sub SetInitial()
        Dim i As Short
        Dim RetValue As Integer

        On Error GoTo Err2

        ' Indexes 0 to 5 get all five font attributes; index 6 then gets only name, size and
        ' style.
        For i = 0 To 5

            RetValue = SetIniFile(MyIniPath, "FontName", CStr(i), strMFontName(i))
            ' Replace removes the "pt" unit, so "12pt" is stored as "12", the same form as the
            ' defaults.
            RetValue = SetIniFile(MyIniPath, "FontSize", CStr(i), Replace(strMFontSize(i), "pt", ""))
            RetValue = SetIniFile(MyIniPath, "FontStyle", CStr(i), strMFontStyle(i))
            RetValue = SetIniFile(MyIniPath, "FontColor", CStr(i), strMFontColor(i))
            RetValue = SetIniFile(MyIniPath, "FontAlign", CStr(i), strMFontAlign(i))

        Next

        RetValue = SetIniFile(MyIniPath, "FontName", CStr(6), strMFontName(6))
        RetValue = SetIniFile(MyIniPath, "FontSize", CStr(6), Replace(strMFontSize(6), "pt", ""))
        RetValue = SetIniFile(MyIniPath, "FontStyle", CStr(6), strMFontStyle(6))


        RetValue = SetIniFile(MyIniPath, "BackColor", "H", strBackColorH)
        RetValue = SetIniFile(MyIniPath, "BackColor", "B", strBackColorB)
        RetValue = SetIniFile(MyIniPath, "Header", "string", strHeadString)
        ' Numeric fields are stored as their CStr text; for example, bytLine = 1 is written as
        ' "1".
        RetValue = SetIniFile(MyIniPath, "Line", "line", CStr(bytLine))
        RetValue = SetIniFile(MyIniPath, "Line", "Color", strLineColor)

        RetValue = SetIniFile(MyIniPath, "Bunkatsu", "H", CStr(intBunkatsuH))
        RetValue = SetIniFile(MyIniPath, "Bunkatsu", "W", CStr(intBunkatsuW))
        RetValue = SetIniFile(MyIniPath, "YMark", "Y", CStr(bytYMark))
        RetValue = SetIniFile(MyIniPath, "Tax", "Style", CStr(bytTaxStyle))
        RetValue = SetIniFile(MyIniPath, "Tax", "Style2", CStr(bytTaxStyle2))
        RetValue = SetIniFile(MyIniPath, "Tax", "Tax", CStr(curTax))
        RetValue = SetIniFile(MyIniPath, "Header", "check", CStr(bytHeader))
        RetValue = SetIniFile(MyIniPath, "Tax", "Indicate", CStr(bytIndicate))
        RetValue = SetIniFile(MyIniPath, "Tax", "Zeikomi", CStr(bytZeikomi))
        RetValue = SetIniFile(MyIniPath, "Tax", "KS", CStr(bytKirisute))
        RetValue = SetIniFile(MyIniPath, "Make", "GN", CStr(bytGoodNum))
        RetValue = SetIniFile(MyIniPath, "Make", "ALT", CStr(bytAlt))
        RetValue = SetIniFile(MyIniPath, "Make", "BC", CStr(bytBarCode))
        RetValue = SetIniFile(MyIniPath, "Make", "JN", CStr(bytJanNumber))

        '//2008-06-22
        RetValue = SetIniFile(MyIniPath, "Excel", "EX", CStr(bytExcelInfoDialog))
        RetValue = SetIniFile(MyIniPath, "Size", "GridFont", CStr(intGridFontSize))
        RetValue = SetIniFile(MyIniPath, "Make", "LG", CStr(bytLogo))
        RetValue = SetIniFile(MyIniPath, "Logo", "Name", strLogoName)
        RetValue = SetIniFile(MyIniPath, "Logo", "W", CStr(lngLogoWidth))
        RetValue = SetIniFile(MyIniPath, "Logo", "H", CStr(lngLogoHeight))
        RetValue = SetIniFile(MyIniPath, "Logo", "Align", strLogoAlign)

        ' The card font loop writes indexes 0 to 4. DoEvents processes pending window messages
        ' between indexes, so other form events can run while the save is only partly done.
        For i = 0 To 4

            RetValue = SetIniFile(MyIniPath, "CFontName", CStr(i), strCFontName(i))
            RetValue = SetIniFile(MyIniPath, "CFontSize", CStr(i), Replace(strCFontSize(i), "pt", ""))
            RetValue = SetIniFile(MyIniPath, "CFontStyle", CStr(i), strCFontStyle(i))
            RetValue = SetIniFile(MyIniPath, "CFontColor", CStr(i), strCFontColor(i))
            RetValue = SetIniFile(MyIniPath, "CFontAlign", CStr(i), strCFontAlign(i))

            System.Windows.Forms.Application.DoEvents()

        Next

        '//通番カード用条件
        '//12-22 追加
        RetValue = SetIniFile(MyIniPath, "CMake", "LG", CStr(bytCLogo))
        RetValue = SetIniFile(MyIniPath, "CMake", "HB", CStr(bytCGoodNum))
        RetValue = SetIniFile(MyIniPath, "CMake", "HM", CStr(bytCGoodName))
        RetValue = SetIniFile(MyIniPath, "CMake", "PR", CStr(bytCPrice))
        RetValue = SetIniFile(MyIniPath, "CMake", "YM", CStr(bytCYMark))
        RetValue = SetIniFile(MyIniPath, "CMake", "ZK", CStr(bytCZeikomi))
        RetValue = SetIniFile(MyIniPath, "CMake", "ZH", CStr(bytCZeihyouji))
        RetValue = SetIniFile(MyIniPath, "CMake", "HT", CStr(bytCHontai))
        RetValue = SetIniFile(MyIniPath, "CMake", "JC", CStr(bytCBarCode))
        RetValue = SetIniFile(MyIniPath, "CMake", "JN", CStr(bytCJanNumber))
        RetValue = SetIniFile(MyIniPath, "CMake", "Line", CStr(bytCLine))
        RetValue = SetIniFile(MyIniPath, "CMake", "LC", strCLineColor)
        RetValue = SetIniFile(MyIniPath, "CMake", "ZW", CStr(bytCTaxDouble))
        RetValue = SetIniFile(MyIniPath, "CBun", "W", CStr(intCBunkatuW))
        RetValue = SetIniFile(MyIniPath, "CBun", "H", CStr(intCBunkatuH))
        RetValue = SetIniFile(MyIniPath, "CLogo", "Name", strCLogoName)
        RetValue = SetIniFile(MyIniPath, "CLogo", "W", CStr(lngCLogoWidth))
        RetValue = SetIniFile(MyIniPath, "CLogo", "H", CStr(lngCLogoHeight))
        RetValue = SetIniFile(MyIniPath, "CLogo", "Align", strCLogoAlign)

        RetValue = SetIniFile(MyIniPath, "Border", "S", strWakuStyle)
        RetValue = SetIniFile(MyIniPath, "Border", "W", strWakuWidth)
        RetValue = SetIniFile(MyIniPath, "Border", "C", strWakuColor)

        RetValue = SetIniFile(MyIniPath, "CHeight", "S", CStr(bytCardHeightStyle))
        RetValue = SetIniFile(MyIniPath, "CHeight", "H", strCardHeight)
        RetValue = SetIniFile(MyIniPath, "CWidth", "S", CStr(bytCardWidthStyle))
        RetValue = SetIniFile(MyIniPath, "CWidth", "W", strCardWidth)

        For i = 0 To 3
            ' Padding keys are built as "P" plus the index, so i = 2 writes key "P2"; the same
            ' scheme is used for CCPadding below.
            RetValue = SetIniFile(MyIniPath, "CPadding", "P" & CStr(i), strCardPadding(i))
        Next

        RetValue = SetIniFile(MyIniPath, "CCHeight", "S", CStr(bytCCardHeightStyle))
        RetValue = SetIniFile(MyIniPath, "CCHeight", "H", strCCardHeight)
        RetValue = SetIniFile(MyIniPath, "CCWidth", "S", CStr(bytCCardWidthStyle))
        RetValue = SetIniFile(MyIniPath, "CCWidth", "W", strCCardWidth)

        For i = 0 To 3
            RetValue = SetIniFile(MyIniPath, "CCPadding", "P" & CStr(i), strCPadding(i))
        Next

        '// スタイルの初期化
        RetValue = SetIniFile(MyIniPath, "Style", "M", CStr(bytStyle))
        RetValue = SetIniFile(MyIniPath, "Style", "C", CStr(bytCStyle))

        RetValue = SetIniFile(MyIniPath, "BR", "Used", CStr(bytUsedBrowser))
        RetValue = SetIniFile(MyIniPath, "BR", "Path", strBrowserPath)

        RetValue = SetIniFile(MyIniPath, "DC", "LIP", CStr(intDCLinesInPage))
        RetValue = SetIniFile(MyIniPath, "DC", "LC", strDCLineColor)
        RetValue = SetIniFile(MyIniPath, "DC", "BC", strDCBackColor)
        RetValue = SetIniFile(MyIniPath, "DC", "PN", CStr(bytDCPageNum))
        RetValue = SetIniFile(MyIniPath, "DC", "FN", strDCFontName)
        RetValue = SetIniFile(MyIniPath, "DC", "FS", strDCFontSize)
        RetValue = SetIniFile(MyIniPath, "DC", "PD", strDCPadding)

        ' Column widths are saved only when the window is in the normal state. Each width is
        ' converted from pixels to twips; at 96 DPI one pixel is 15 twips, so a 100-pixel column
        ' is stored as "1500".
        If Me.WindowState = System.Windows.Forms.FormWindowState.Normal Then
            With ListView1
                For i = 0 To 5
                    RetValue = SetIniFile(MyIniPath, "ColumnWidth", CStr(i), CStr(CInt(VB6.PixelsToTwipsX(.Columns(i).Width))))
                Next
            End With
        End If

        '//2009-01-29
        RetValue = SetIniFile(MyIniPath, "JAN", "TH", CStr(intJanImageHeight))
        RetValue = SetIniFile(MyIniPath, "JAN", "CH", CStr(intCJanImageHeight))
        '//2009-03-16
        RetValue = SetIniFile(MyIniPath, "JAN", "DH", CStr(intDJanImageHeight))

        '//2011-02-15 2010以降に追加
        RetValue = SetIniFile(MyIniPath, "Tax", "CZeikomi", CStr(bytCZeiKakaku))

        Exit Sub
' The message shows the error number and description, then the error is cleared, so the caller
' carries on as if the save had finished.
Err2:
        MsgBox("エラーが発生しました(main.SetInitial)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description, MsgBoxStyle.Critical, "エラー情報")
        Err.Clear()
    End Sub

    ''' <summary>
    ''' The &amp;H80000001 handle passed to SetReg and GetReg is HKEY_CURRENT_USER, the same hive
    ''' that the GetValue path below names.
    ''' </summary>
    Private Sub GetWinIni()
        Dim strR As String
        Dim strF As String

        Dim RetValue As Boolean

        Try
            '//初期化が完了しているかの設定取得
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\BelleTo\HpcMaker", "F", Nothing) Is Nothing Then
                RetValue = SetReg(&H80000001, "Software\BelleTo\HpcMaker", "F", "0")
                RetValue = SetReg(&H80000001, "Software\BelleTo\HpcMaker", "S", "0")
                RetValue = SetReg(&H80000001, "Software\BelleTo\HpcMaker", "D", "0")
                RetValue = SetReg(&H80000001, "Software\BelleTo\HpcMaker", "R", "0")
            End If

            '// 登録ダイアログを表示
            strR = GetReg(&H80000001, "Software\BelleTo\HpcMaker", "R")
            ' R = "0" shows dlgInfo modally and R = "1" does nothing. Any other value shows an
            ' error, closes the form and runs End, which ends the process at once without running
            ' the code that follows.
            Select Case strR
                Case "1", "0"
                    Select Case strR
                        Case "1"
                        Case "0"
                            dlgInfo.ShowDialog()
                    End Select

                Case Else
                    MsgBox("初期化ファイルの読み込みに失敗しました", , "登 録")
                    Err.Clear()


                    Me.Close()
                    End

            End Select

            ' F is checked only after R has been handled. The one specific literal disables
            ' mnuReg, "0" calls GetTrialDate, and any other value ends the program the same way as
            ' above.
            strF = GetReg(&H80000001, "Software\BelleTo\HpcMaker", "F")
            Select Case strF
                Case "FRTS4D4L8", "0"
                    Select Case strF
                        Case "FRTS4D4L8"
                            mnuReg.Enabled = False
                        Case "0"


                            GetTrialDate()

                    End Select

                Case Else
                    MsgBox("初期化に失敗しました", , "エラー情報(GetReg2)")
                    Err.Clear()

                    Me.Close()
                    End

            End Select

        Catch ex As Exception
            ' Any exception in the registry reads or in the calls above is handled here by closing
            ' the form and ending the process, so startup never continues after a failed check.
            Err.Clear()

            MsgBox("初期化に失敗しました", MsgBoxStyle.Critical, "エラー情報(GetReg3)")

            Me.Close()
            End

        End Try

    End Sub

End Class
