' Loads the application's saved settings from hpcmaker-ex.ini in the app-data folder into the
' form's shared fields, which cover price-list fonts, tax options, JAN heights, price-card layout,
' logos, borders, paddings, browser choice, DC page options and grid column widths. MakeMyIni runs
' first when the file is missing, and Plus130MyIni, Plus132ini and Plus142ini run when CMake LG,
' Border S or CHeight S reads back empty, before the later reads of those sections. Most keys fall
' back to a fixed default when empty or non-numeric, but some are assigned straight to typed
' fields. Any runtime error jumps to one handler that shows a message box and ends the load, so
' every field after the failing line keeps its previous value.
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub GetInitial()
        ' Every failed conversion or call below lands in ErrorHandle, which abandons all remaining
        ' reads rather than resuming at the next line.
        On Error GoTo ErrorHandle
        MyIniPath = strAppDataPath & "\hpcmaker-ex.ini"
        ' Dir returns an empty string when nothing exists at the path, so MakeMyIni runs before
        ' any key is read.
        If Dir(MyIniPath) = "" Then
            MakeMyIni()
        End If
        Dim icnt As Int16
        For icnt = 0 To 5
            strMFontName(icnt) = GetIniFile(MyIniPath, "FontName", CStr(icnt))
            Dim wSize As String = GetIniFile(MyIniPath, "FontSize", CStr(icnt))
            ' The match ignores case, so "3mm" and "3MM" are kept as they are, while a bare number
            ' such as "10" becomes "10pt"; an empty value becomes just "pt", since slots 0 to 5
            ' have no default.
            If InStr(1, wSize, "mm", vbTextCompare) = 0 Then
                strMFontSize(icnt) = wSize & "pt"
            Else
                strMFontSize(icnt) = wSize
            End If
            strMFontStyle(icnt) = GetIniFile(MyIniPath, "FontStyle", CStr(icnt))
            strMFontColor(icnt) = GetIniFile(MyIniPath, "FontColor", CStr(icnt))
            strMFontAlign(icnt) = GetIniFile(MyIniPath, "FontAlign", CStr(icnt))
        Next icnt
        '日付フォント
        strMFontName(6) = GetIniFile(MyIniPath, "FontName", "6")
        ' Slot 6 gets name, size and style only; its color and align entries are not read here.
        Dim wSize6 As String = GetIniFile(MyIniPath, "FontSize", "6")
        If InStr(1, wSize6, "mm", vbTextCompare) = 0 Then
            strMFontSize(6) = wSize6 & "pt"
        Else
            strMFontSize(6) = wSize6
        End If
        strMFontStyle(6) = GetIniFile(MyIniPath, "FontStyle", "6")

        '背景色
        strBackColorH = GetIniFile(MyIniPath, "BackColor", "H")
        strBackColorB = GetIniFile(MyIniPath, "BackColor", "B")
        '枠に表示される文字
        strHeadString = GetIniFile(MyIniPath, "Header", "string")
        '線の太さ
        bytLine = GetIniFile(MyIniPath, "Line", "line")
        '分割数設定（H）
        intBunkatsuH = GetIniFile(MyIniPath, "Bunkatsu", "H")
        '分割数設定（W）
        intBunkatsuW = GetIniFile(MyIniPath, "Bunkatsu", "W")
        ' This and the other direct assignments from GetIniFile into typed fields convert
        ' implicitly, so an empty or non-numeric value raises an error and stops the whole load.
        bytYMark = GetIniFile(MyIniPath, "YMark", "Y")
        '内税か外税の設定
        bytTaxStyle = GetIniFile(MyIniPath, "Tax", "Style")
        ' An empty Style2 gives 1; otherwise the key is read a second time and converted
        ' implicitly.
        Dim S2 As String = GetIniFile(MyIniPath, "Tax", "Style2")
        If S2 <> "" Then
            bytTaxStyle2 = GetIniFile(MyIniPath, "Tax", "Style2")
        Else
            bytTaxStyle2 = 1
        End If
        '消費税の初期値を設定
        curTax = curDefaultTax
        bytHeader = GetIniFile(MyIniPath, "Header", "check")
        bytIndicate = GetIniFile(MyIniPath, "Tax", "Indicate")
        bytZeikomi = GetIniFile(MyIniPath, "Tax", "Zeikomi")
        Dim s1 As String = GetIniFile(MyIniPath, "Tax", "CZeikomi")
        ' IsNumeric accepts values outside 0 to 255, such as "300", and CByte then raises an error
        ' that goes to the handler.
        If IsNumeric(s1) Then
            bytCZeiKakaku = CByte(s1)
        Else
            bytCZeiKakaku = 1
        End If
        s1 = GetIniFile(MyIniPath, "JAN", "TH")
        If s1 = "" Then
            s1 = "40"
        End If
        ' Heights of 14 or less fall back to 40, for example "12" gives 40 and "20" gives 20; CH
        ' and DH below have no such lower bound. A numeric value too large for Int16 still raises
        ' an error.
        If IsNumeric(s1) AndAlso CType(s1, Int16) > 14 Then
            intJanImageHeight = CType(s1, Int16)
        Else
            intJanImageHeight = 40
        End If
        s1 = GetIniFile(MyIniPath, "JAN", "CH")
        If s1 = "" Then
            s1 = "40"
        End If
        If IsNumeric(s1) Then
            intCJanImageHeight = CType(s1, Int16)
        Else
            intCJanImageHeight = 40
        End If
        s1 = GetIniFile(MyIniPath, "JAN", "DH")
        If s1 = "" Then
            s1 = "40"
        End If
        If IsNumeric(s1) Then
            intDJanImageHeight = CType(s1, Int16)
        Else
            intDJanImageHeight = 40
        End If
        ' An empty Style M gives 0; a non-empty value is converted implicitly and must be numeric.
        If GetIniFile(MyIniPath, "Style", "M") <> "" Then
            bytStyle = GetIniFile(MyIniPath, "Style", "M")
        Else
            bytStyle = 0
        End If
        If GetIniFile(MyIniPath, "Style", "C") <> "" Then
            bytCStyle = GetIniFile(MyIniPath, "Style", "C")
        Else
            bytCStyle = 0
        End If
        'if CMake_LG does not exist, Plus130MyIni
        If GetIniFile(MyIniPath, "CMake", "LG") = "" Then
            ' These three checks run before CMake, Border and CHeight are read further down, so
            ' those later reads can depend on what the calls write.
            Plus130MyIni(MyIniPath)
        End If
        If GetIniFile(MyIniPath, "Border", "S") = "" Then
            Plus132ini(MyIniPath)
        End If
        If GetIniFile(MyIniPath, "CHeight", "S") = "" Then
            Plus142ini(MyIniPath)
        End If
        s1 = GetIniFile(MyIniPath, "Make", "GN")
        If IsNumeric(s1) Then
            ' The numeric string is converted to the byte field implicitly, so a numeric value
            ' outside the byte range still raises an error.
            bytGoodNum = s1
        Else
            bytGoodNum = 0
        End If
        s1 = GetIniFile(MyIniPath, "Make", "ALT")
        If IsNumeric(s1) Then
            bytAlt = s1
        Else
            bytAlt = 0
        End If
        s1 = GetIniFile(MyIniPath, "Make", "BC")
        If IsNumeric(s1) Then
            bytBarCode = s1
        Else
            bytBarCode = 1
        End If
        s1 = GetIniFile(MyIniPath, "Make", "JN")
        If IsNumeric(s1) Then
            bytJanNumber = s1
        Else
            bytJanNumber = 1
        End If
        s1 = GetIniFile(MyIniPath, "Tax", "KS")
        If IsNumeric(s1) Then
            bytKirisute = s1
        Else
            bytKirisute = 0
        End If
        'Excel
        s1 = GetIniFile(MyIniPath, "Excel", "EX")
        If IsNumeric(s1) Then
            bytExcelInfoDialog = s1
        Else
            bytExcelInfoDialog = 0
        End If
        Dim wGridFont As String = GetIniFile(MyIniPath, "Size", "GridFont")
        If IsNumeric(wGridFont) Then
            ' Only a positive size is kept; "0" or "-3" gives 9, the same as a non-numeric value.
            If CShort(wGridFont) > 0 Then
                intGridFontSize = wGridFont
            Else
                intGridFontSize = 9
            End If
        Else
            intGridFontSize = 9
        End If
        Dim wLineColor As String = GetIniFile(MyIniPath, "Line", "Color")
        If wLineColor <> "" Then
            strLineColor = wLineColor
        Else
            strLineColor = "#808080"
        End If

        'Logo
        Dim wLogo As String = GetIniFile(MyIniPath, "Make", "LG")
        ' bytLogo is read before the file check so that the check below can force it back to 0.
        If IsNumeric(wLogo) Then
            bytLogo = CByte(wLogo)
        Else
            bytLogo = 0
        End If
        Dim wFile As String = GetIniFile(MyIniPath, "Logo", "Name")
        If wFile <> "" Then
            ' A configured logo path that Dir cannot find clears the name and turns the logo off,
            ' even when Make LG was 1.
            If Dir(wFile) <> "" Then
                strLogoName = wFile
            Else
                strLogoName = ""
                bytLogo = 0
            End If
        Else
            strLogoName = ""
            bytLogo = 0
        End If
        wLogo = GetIniFile(MyIniPath, "Logo", "W")
        If IsNumeric(wLogo) Then
            lngLogoWidth = CType(wLogo, Integer)
        Else
            lngLogoWidth = 0
        End If
        wLogo = GetIniFile(MyIniPath, "Logo", "H")
        If IsNumeric(wLogo) Then
            lngLogoHeight = CType(wLogo, Integer)
        Else
            lngLogoHeight = 0
        End If
        wLogo = GetIniFile(MyIniPath, "Logo", "Align")
        If wLogo <> "" Then
            strLogoAlign = wLogo
        Else
            strLogoAlign = "中央"
        End If
        ' カード用フォント
        Dim ist As Int16
        ' Card font slots 0 to 2 have no defaults, unlike slots 3 and 4 below, which fall back key
        ' by key; for example, an empty CFontSize 3 gives "9pt".
        For ist = 0 To 2
            strCFontName(ist) = GetIniFile(MyIniPath, "CFontName", CStr(ist))
            Dim wSize As String = GetIniFile(MyIniPath, "CFontSize", CStr(ist))
            If InStr(1, wSize, "mm", vbTextCompare) = 0 Then
                strCFontSize(ist) = wSize & "pt"
            Else
                strCFontSize(ist) = wSize
            End If
            strCFontStyle(ist) = GetIniFile(MyIniPath, "CFontStyle", CStr(ist))
            strCFontColor(ist) = GetIniFile(MyIniPath, "CFontColor", CStr(ist))
            strCFontAlign(ist) = GetIniFile(MyIniPath, "CFontAlign", CStr(ist))
        Next
        '値札（小） 商品名
        Dim wCFont As String = GetIniFile(MyIniPath, "CFontName", CStr(3))
        If wCFont <> "" Then
            strCFontName(3) = wCFont
        Else
            strCFontName(3) = "ＭＳ Ｐゴシック"
        End If
        wCFont = GetIniFile(MyIniPath, "CFontSize", CStr(3))
        If wCFont <> "" Then
            ' This uses the same "mm" test as the font loops, but an empty value is caught first
            ' and becomes "9pt" instead of "pt".
            If InStr(1, wCFont, "mm", vbTextCompare) = 0 Then
                strCFontSize(3) = wCFont & "pt"
            Else
                strCFontSize(3) = wCFont
            End If
        Else
            strCFontSize(3) = "9pt"
        End If
        wCFont = GetIniFile(MyIniPath, "CFontStyle", CStr(3))
        If wCFont <> "" Then
            strCFontStyle(3) = wCFont
        Else
            strCFontStyle(3) = "通常"
        End If
        wCFont = GetIniFile(MyIniPath, "CFontColor", CStr(3))
        If wCFont <> "" Then
            strCFontColor(3) = wCFont
        Else
            strCFontColor(3) = "#000000"
        End If
        wCFont = GetIniFile(MyIniPath, "CFontAlign", CStr(3))
        If wCFont <> "" Then
            strCFontAlign(3) = wCFont
        Else
            strCFontAlign(3) = "左"
        End If
        '以下は値札（大）
        'ZW 税込表示
        wCFont = GetIniFile(MyIniPath, "CMake", "ZW")
        ' Only emptiness is checked here, so a non-numeric ZW value fails in the implicit
        ' conversion.
        If wCFont <> "" Then
            bytCTaxDouble = wCFont
        Else
            bytCTaxDouble = 0
        End If
        wCFont = GetIniFile(MyIniPath, "CFontName", CStr(4))
        If wCFont <> "" Then
            strCFontName(4) = wCFont
        Else
            strCFontName(4) = "ＭＳ Ｐゴシック"
        End If
        wCFont = GetIniFile(MyIniPath, "CFontSize", CStr(4))
        If wCFont <> "" Then
            ' Slot 4 repeats slot 3's defaults except alignment, which falls back to centered
            ' instead of left.
            If InStr(1, wCFont, "mm", vbTextCompare) = 0 Then
                strCFontSize(4) = wCFont & "pt"
            Else
                strCFontSize(4) = wCFont
            End If
        Else
            strCFontSize(4) = "9pt"
        End If
        wCFont = GetIniFile(MyIniPath, "CFontStyle", CStr(4))
        If wCFont <> "" Then
            strCFontStyle(4) = wCFont
        Else
            strCFontStyle(4) = "通常"
        End If
        wCFont = GetIniFile(MyIniPath, "CFontColor", CStr(4))
        If wCFont <> "" Then
            strCFontColor(4) = wCFont
        Else
            strCFontColor(4) = "#000000"
        End If
        wCFont = GetIniFile(MyIniPath, "CFontAlign", CStr(4))
        If wCFont <> "" Then
            strCFontAlign(4) = wCFont
        Else
            strCFontAlign(4) = "中央"
        End If
        'Logo
        bytCLogo = GetIniFile(MyIniPath, "CMake", "LG")
        ' HB, HM, JC, JN, YM, ZK and Line have no fallback, so an empty value stops the load here.
        bytCGoodNum = GetIniFile(MyIniPath, "CMake", "HB")
        'HM
        bytCGoodName = GetIniFile(MyIniPath, "CMake", "HM")
        '価格情報
        wCFont = GetIniFile(MyIniPath, "CMake", "PR")
        ' A non-numeric PR value turns price display on with 1, whereas ZH and HT fall back to 0.
        If IsNumeric(wCFont) Then
            bytCPrice = wCFont
        Else
            bytCPrice = 1
        End If
        'BarCode
        bytCBarCode = GetIniFile(MyIniPath, "CMake", "JC")
        'Jan
        bytCJanNumber = GetIniFile(MyIniPath, "CMake", "JN")
        'YMark
        bytCYMark = GetIniFile(MyIniPath, "CMake", "YM")
        'ZeiKomi
        bytCZeikomi = GetIniFile(MyIniPath, "CMake", "ZK")
        'Zeihyouji  消費税表記
        wCFont = GetIniFile(MyIniPath, "CMake", "ZH")
        If IsNumeric(wCFont) Then
            bytCZeihyouji = wCFont
        Else
            bytCZeihyouji = 0
        End If
        'HonTai
        wCFont = GetIniFile(MyIniPath, "CMake", "HT")
        If IsNumeric(wCFont) Then
            bytCHontai = wCFont
        Else
            bytCHontai = 0
        End If
        bytCLine = GetIniFile(MyIniPath, "CMake", "Line")
        '分割数設定（横）
        wCFont = GetIniFile(MyIniPath, "CBun", "W")
        If IsNumeric(wCFont) Then
            ' The key is read again and assigned implicitly once IsNumeric passes; 5 columns by 9
            ' rows are used otherwise.
            intCBunkatuW = GetIniFile(MyIniPath, "CBun", "W")
        Else
            intCBunkatuW = 5
        End If
        '分割数設定（縦）
        wCFont = GetIniFile(MyIniPath, "CBun", "H")
        If IsNumeric(wCFont) Then
            intCBunkatuH = GetIniFile(MyIniPath, "CBun", "H")
        Else
            intCBunkatuH = 9
        End If

        wCFont = GetIniFile(MyIniPath, "CMake", "LC")
        If wCFont <> "" Then
            strCLineColor = wCFont
        Else
            strCLineColor = "#808080"
        End If
        wFile = GetIniFile(MyIniPath, "CLogo", "Name")
        ' This clears the card logo flag read from CMake LG when the name is empty or the file is not
        ' found.
        If wFile <> "" AndAlso Dir(wFile) <> "" Then
            strCLogoName = wFile
        Else
            strCLogoName = ""
            bytCLogo = 0
        End If
        ' Width and height have no default, so an empty CLogo W or H raises a conversion error,
        ' while an empty Align is simply stored as empty.
        lngCLogoWidth = GetIniFile(MyIniPath, "CLogo", "W")
        lngCLogoHeight = GetIniFile(MyIniPath, "CLogo", "H")
        strCLogoAlign = GetIniFile(MyIniPath, "CLogo", "Align")
        'Border
        strWakuStyle = GetIniFile(MyIniPath, "Border", "S")
        strWakuWidth = GetIniFile(MyIniPath, "Border", "W")
        strWakuColor = GetIniFile(MyIniPath, "Border", "C")
        'CHeight
        bytCardHeightStyle = GetIniFile(MyIniPath, "CHeight", "S")
        strCardHeight = GetIniFile(MyIniPath, "CHeight", "H")
        '縦書きカード高さ
        If GetIniFile(MyIniPath, "CCHeight", "S") <> "" Then
            ' The vertical card settings default to style 1 with height "28" and width "32", all
            ' kept as strings apart from the style bytes.
            bytCCardHeightStyle = GetIniFile(MyIniPath, "CCHeight", "S")
        Else
            bytCCardHeightStyle = 1
        End If
        wCFont = GetIniFile(MyIniPath, "CCHeight", "H")
        If wCFont <> "" Then
            strCCardHeight = wCFont
        Else
            strCCardHeight = "28"
        End If
        'CWidth
        bytCardWidthStyle = GetIniFile(MyIniPath, "CWidth", "S")
        strCardWidth = GetIniFile(MyIniPath, "CWidth", "W")
        '縦書カード幅
        wCFont = GetIniFile(MyIniPath, "CCWidth", "S")
        If wCFont <> "" Then
            bytCCardWidthStyle = wCFont
        Else
            bytCCardWidthStyle = 1
        End If
        wCFont = GetIniFile(MyIniPath, "CCWidth", "W")
        If wCFont <> "" Then
            strCCardWidth = wCFont
        Else
            strCCardWidth = "32"
        End If
        'CardPadding
        Dim ipad As Int16 = 0
        ' Only P0 decides the fallback: when it is empty, all four become "2" and any values saved
        ' in P1 to P3 are overwritten.
        For ipad = 0 To 3
            strCardPadding(ipad) = GetIniFile(MyIniPath, "CPadding", "P" & CStr(ipad))
        Next ipad
        If strCardPadding(0) = "" Then
            For ipad = 0 To 3
                strCardPadding(ipad) = "2"
            Next ipad
        End If
        ' Each CCPadding slot is checked on its own, so a missing P2 becomes "1" while the other
        ' slots keep their saved values.
        For ipad = 0 To 3
            If GetIniFile(MyIniPath, "CCPadding", "P" & CStr(ipad)) <> "" Then
                strCPadding(ipad) = GetIniFile(MyIniPath, "CCPadding", "P" & CStr(ipad))
            Else
                strCPadding(ipad) = "1"
            End If
        Next ipad
        'Browser
        Dim wIni As String = GetIniFile(MyIniPath, "BR", "Used")
        ' Only emptiness is tested before the implicit conversion, and the path check below can
        ' still reset this to 0.
        If wIni <> "" Then
            bytUsedBrowser = wIni
        Else
            bytUsedBrowser = 0
        End If
        wIni = GetIniFile(MyIniPath, "BR", "Path")
        ' An empty browser path, or one that is not found, resets the browser choice to 0, whatever
        ' BR Used said.
        If wIni <> "" AndAlso Dir(wIni) <> "" Then
            strBrowserPath = wIni
        Else
            strBrowserPath = ""
            bytUsedBrowser = 0
        End If
        'DC LIP
        Dim wIni2 As String = GetIniFile(MyIniPath, "DC", "LIP")
        ' Twelve lines per page is used unless LIP is numeric; a value beyond the Int16 range
        ' raises an error.
        If IsNumeric(wIni2) Then
            intDCLinesInPage = CType(wIni2, Int16)
        Else
            intDCLinesInPage = 12
        End If
        wIni2 = GetIniFile(MyIniPath, "DC", "LC")
        If wIni2 <> "" Then
            strDCLineColor = wIni2
        Else
            strDCLineColor = "#000000"
        End If
        wIni2 = GetIniFile(MyIniPath, "DC", "BC")
        If wIni2 <> "" Then
            strDCBackColor = wIni2
        Else
            strDCBackColor = "#FFFF00"
        End If
        wIni2 = GetIniFile(MyIniPath, "DC", "PN")
        If IsNumeric(wIni2) Then
            ' CType to Byte raises an error for numeric values outside 0 to 255, such as "256".
            bytDCPageNum = CType(wIni2, Byte)
        Else
            bytDCPageNum = 0
        End If
        wIni2 = GetIniFile(MyIniPath, "DC", "FN")
        If wIni2 <> "" Then
            strDCFontName = wIni2
        Else
            strDCFontName = "ＭＳ Ｐゴシック"
        End If
        wIni2 = GetIniFile(MyIniPath, "DC", "FS")
        ' The size is validated as numeric but stored as a string, and "11" is used otherwise; PD
        ' below works the same way with "2".
        If IsNumeric(wIni2) Then
            strDCFontSize = wIni2
        Else
            strDCFontSize = "11"
        End If
        wIni2 = GetIniFile(MyIniPath, "DC", "PD")
        If IsNumeric(wIni2) Then
            strDCPadding = wIni2
        Else
            strDCPadding = "2"
        End If
        ' The ist counter is reused after the card font loop, and only indexes 1 to 6 are filled,
        ' so index 0 of lngColumnWidth is never touched here.
        For ist = 1 To 6
            Dim wStr As String = GetIniFile(MyIniPath, "ColumnWidth", CStr(ist))
            If IsNumeric(wStr) Then
                lngColumnWidth(ist) = CType(wStr, Integer)
            Else
                ' Missing widths default to 900 for columns 1 and 4 and to 1700 for columns 2, 3,
                ' 5 and 6.
                Select Case ist
                    Case 1, 4
                        lngColumnWidth(ist) = 900
                    Case Else
                        lngColumnWidth(ist) = 1700
                End Select
            End If
        Next ist
        ' Without this exit, a successful load would fall through into the error message below.
        Exit Sub
ErrorHandle:
        ' The error number and description are shown in a critical dialog, then Err is cleared and
        ' the sub returns without retrying any read.
        MsgBox("エラーが発生しました(main.GetInitial)" & vbCrLf & _
               "エラー番号: " & Str(Err.Number) & vbCrLf & _
               "内容: " & Err.Description, vbCritical, "エラー情報")
        Err.Clear()
    End Sub

End Class
