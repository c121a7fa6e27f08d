' Holds the program-wide settings in public fields (paths, colours, fonts, tax, card and barcode
' options) that other modules read and write, plus stand-alone helpers over them. The helpers wrap
' the registry and INI-file APIs, convert colours between "#RRGGBB" text and BGR integers, encode
' dates as digit strings, convert twips to pixels and back, and build HTML image runs for EAN-13
' and EAN-8 barcodes. Most helpers turn any runtime error into an empty string or zero instead of
' raising it. GetBarCodeIMG also fills the shared strBarName array as it runs, so that array
' always reflects the last barcode built.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Module mdlCapricorn
	
	'2004/08/20
	'各種のAPIなど
	'変数
	'関数

    '抗菌カード
    Public bytUsedBrowser As Byte 'hpcmaker-ex.ini -> [BR] -> Used
    Public strBrowserPath As String 'hpcmaker-ex.ini -> [BR] -> Path
    Public bytCTaxDouble As Byte

    Public WinPath As String ' Windows Path As String

    Public MyIniPath As String 'hpcmaker-ex.iniのパス
    Public ProgramFilesPath As String '\ProgramFilesのパス
    Public strTaxIniPath As String 'hpcmaker-tax.iniのパス
    Public curTax As Decimal
    Public strApplicationDataPath As String  'Windows7以降\Users\[User]\AppData\Roaming\Pelrivik
    Public strAppDataPath As String            'AppData\Roaming\Pelrivik
    Public strMyDocumentPath As String         'Windows7以降\Users\[User]\Documents\HpMaker
    Public strMyDocPath As String           '        MyDocument\HpMaker
    ' The charset the sheets declare: that of the bytes FileOpen and PrintLine write, the ANSI
    ' code page on Windows (shift_jis on a Japanese one) and UTF-8 under Mono.
    Public ReadOnly strCharset As String = If(Type.GetType("Mono.Runtime") Is Nothing, System.Text.Encoding.Default.WebName, "utf-8")

    Public blnRegisted As Boolean  '製品登録されてたら

    Public strFind As String  '検索文字格納

    Public blnEndFind As Boolean
    ''二重起動だめだめ
    Public blnOneTime As Boolean
    '==========================================================================
    '外観色
    Public intWhichColor As Short 'メイン背景、分割1,2、どの色を変更？
    Public intWhichFont As Short  'フォント

    Public strBackColorH, strBackColorB As String

    ''' <summary>
    ''' VB array declarations give the upper bound, so strMFontName, strMFontSize and strMFontStyle
    ''' have seven slots (0 to 6) while strMFontColor and strMFontAlign have six (0 to 5).
    ''' </summary>
    Public strMFontName(6) As String
    Public strMFontSize(6) As String
    Public strMFontStyle(6) As String
    Public strMFontColor(5) As String
    Public strMFontAlign(5) As String

    Public strHeadString As String '見出し
    ''' <summary>
    ''' Both names take Short from the shared As clause, as with the other comma-separated
    ''' declarations in this module.
    ''' </summary>
    Public intBunkatsuW, intBunkatsuH As Short '前回縦横比率
    Public bytLine As Byte

    Public strLineColor, strWakuStyle, strWakuWidth, strWakuColor As String

    ''' <summary>
    ''' Fifteen slots (0 to 14) holding image paths. A 13-digit code fills all of them; an 8-digit
    ''' code writes only 0 to 10 and leaves 11 to 14 as the previous call set them.
    ''' </summary>
    Public strBarName(14) As String
    Public strLogoName As String
    Public lngLogoWidth As Integer
    Public lngLogoHeight As Integer
    Public bytLogo As Byte ' end 2002/01/29
    Public strLogoAlign As String
    Public bytYMark As Byte
    Public bytTaxStyle As Byte
    Public bytTaxStyle2 As Byte
    Public bytIndicate As Byte
    Public bytZeikomi As Byte
    Public bytKirisute As Byte
    Public bytExcelInfoDialog As Byte

    Public bytHeader As Byte
    Public bytGoodNum, bytAlt As Byte

    Public bytBarCode, bytJanNumber As Byte
    Public intJanImageHeight As Short
    Public intCJanImageHeight As Short
    Public intDJanImageHeight As Short
    Public blnExistData As Boolean

    Public blnChanged As Boolean
    Public strBarCodePath As String
    Public intGridFontSize As Short        'グリッドのフォントサイズ

    '具体的
    '  出力欄
    Public strCardHeight As String
    Public bytCardHeightStyle As Byte
    Public strCardWidth As String
    Public bytCardWidthStyle As Byte
    Public bytStyle As Byte
    Public bytCYMark As Byte
    Public bytCZeikomi As Byte
    Public bytCZeihyouji As Byte
    Public bytCHontai As Byte
    Public bytCZeiKakaku As Byte


    ''' <summary>
    ''' Four slots each (0 to 3), here and in strCPadding.
    ''' </summary>
    Public strCardPadding(3) As String
    Public intCBunkatuW, intCBunkatuH As Short
    Public bytCLogo As Byte
    '  項目欄
    Public bytCGoodNum As Byte
    Public bytCGoodName As Byte
    Public bytCPrice As Byte
    Public bytCBarCode As Byte
    Public bytCJanNumber As Byte
    Public bytCLine As Byte
    Public strCLineColor As String
    Public strCLogoName As String
    ''' <summary>
    ''' The item-column font arrays have five slots each (0 to 4).
    ''' </summary>
    Public strCFontName(4) As String
    Public strCFontSize(4) As String
    Public strCFontStyle(4) As String
    Public strCFontColor(4) As String
    Public strCFontAlign(4) As String
    Public strCLogoAlign As String
    Public lngCLogoWidth As Integer
    Public lngCLogoHeight As Integer

    Public bytCStyle As Byte

    '     カードの高さ・幅
    Public strCCardHeight As String
    Public bytCCardHeightStyle As Byte
    Public strCCardWidth As String
    Public bytCCardWidthStyle As Byte
    Public strCPadding(3) As String



    '=========================================================================
    ' dcMaker

    'dcMaker
    Public intDCLinesInPage As Short 'ページの行数
    Public strDCLineColor As String
    Public strDCBackColor As String
    Public bytDCPageNum As Byte
    Public strDCFontName As String
    Public strDCFontSize As String
    Public strDCPadding As String


    '消費税率
    Public blnInTrial As Boolean = False
    ''' <summary>
    ''' The rate is a fraction: 0.1 is ten percent.
    ''' </summary>
    Public curDefaultTax As Decimal = 0.1

    '文字列
    Public Const vbWQ As String = """"

    'LongInteger型
    Public Const SW_SHOWNORMAL As Short = 1
    ''' <summary>
    ''' Show-window codes for ShellExecute; only SW_SHOWNORMAL is public and used below.
    ''' </summary>
    Private Const SW_SHOWMINIMIZED As Short = 2
    Private Const SW_SHOWMAXIMIZED As Short = 3

    ''' <summary>
    ''' Values of the predefined Win32 registry root handles.
    ''' </summary>
    Public Const HKEY_CLASSES_ROOT As Integer = &H80000000
    Public Const HKEY_CURRENT_CONFIG As Integer = &H80000005
    Public Const HKEY_CURRENT_USER As Integer = &H80000001
    Public Const HKEY_DYN_DATA As Integer = &H80000006
    Public Const HKEY_LOCAL_MACHINE As Integer = &H80000002
    Public Const HKEY_PERFORMANCE_DATA As Integer = &H80000004
    Public Const HKEY_USERS As Integer = &H80000003
    ''' <summary>
    ''' Win32 registry value type codes: a DWORD number and a string.
    ''' </summary>
    Public Const REG_DWORD As Short = 4
    Public Const REG_SZ As Short = 1

    ''' <summary>
    ''' One product row: code, name, whole-number price and JAN code. The widths in the comments are
    ''' not enforced by the String fields.
    ''' </summary>
    Public Structure dataType
        Dim strDTHinban As String           '商品コード(15)
        Dim strDTHinmei As String           '品名（30）
        Dim lngDTPrice As Integer               '価格(10)
        Dim strDTJanCode As String          'JANコード（20）
    End Structure

    'INIファイル操作・ShellExecute・SetWindowPos は stubs/Win32Api.vb

    Public Const HWND_TOPMOST As Integer = -1
    ''' <summary>
    ''' SetWindowPos flags: with both set, the window keeps its size and place and only its Z order
    ''' changes, e.g. to HWND_TOPMOST.
    ''' </summary>
    Public Const SWP_NOSIZE As Integer = &H1
    Public Const SWP_NOMOVE As Integer = &H2

    ''' <summary>
    ''' Reads the value nm under HKEY_CURRENT_USER\key. If the key or value is missing, GetValue
    ''' returns the Nothing default given here; only a thrown exception produces the empty string.
    ''' </summary>
    Public Function GetReg(ByRef root As Integer, ByRef key As String, ByRef nm As String) As String
        Dim l_obj_Ans As Object

        Try
            l_obj_Ans = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & key, nm, Nothing)
            GetReg = CStr(l_obj_Ans)
        Catch ex As Exception
            GetReg = ""
        End Try

    End Function

    ''' <summary>
    ''' Writes data as value nm under HKEY_CURRENT_USER\key and returns True; any exception returns
    ''' False instead.
    ''' </summary>
    Public Function SetReg(ByRef root As Integer, ByRef key As String, ByRef nm As String, ByRef data As String) As Boolean
        Dim l_obj_Ans As Object

        Try
            l_obj_Ans = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & key, nm, Nothing)
            ' GetValue returns Nothing whether the value or its whole key is missing. CreateSubKey
            ' opens an existing key, so this call is harmless when only the value is absent.
            If l_obj_Ans Is Nothing Then
                My.Computer.Registry.CurrentUser.CreateSubKey(key)
            End If
            ' A String argument is stored as a REG_SZ value.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & key, nm, data)
            SetReg = True
        Catch ex As Exception
            SetReg = False
        End Try

    End Function

    ''' <summary>
    ''' A blank or all-space URL returns at once with the default False. Otherwise the trimmed text
    ''' goes to the shell's "Open" verb, which starts whatever handles it, in a normal window owned
    ''' by p_Form.
    ''' </summary>
    Public Function f_OpenUrl(ByRef p_URL As String, ByRef p_Form As System.Windows.Forms.Form) As Boolean
        If IsDBNull(p_URL) Or Trim(p_URL) = "" Then Exit Function
        ShellExecute(p_Form.Handle.ToInt32, "Open", Trim(p_URL), vbNullString, "", SW_SHOWNORMAL)
    End Function


    ''' <summary>
    ''' Returns the value of sKeyName in sSection of the INI file, or an empty string when the key
    ''' is absent. The result has no declared type, so callers receive an Object.
    ''' </summary>
    Public Function GetIniFile(ByVal sFileName As String, ByVal sSection As String, ByVal sKeyName As String)
        Dim sData As String
        Dim lLength As Integer

        sData = Space(255)
        lLength = GetPrivateProfileString(sSection, sKeyName, "", sData, Len(sData), sFileName)
        ' The API writes at most 254 characters plus a terminating NUL into the 255-space buffer.
        ' Cutting at the first NUL drops the leftover spaces, so longer values come back
        ' truncated.
        GetIniFile = Left(sData, InStr(sData, Chr(0)) - 1)
    End Function

    ''' <summary>
    ''' Same buffer handling as GetIniFile, but with a default supplied by the caller, which the API
    ''' returns when the key is missing.
    ''' </summary>
    Public Function GetIni(ByVal ApName As String, ByVal KeyName As String, ByVal Defaults As String, ByVal Filename As String) As String
        Dim Siz As Integer
        Dim RStr As String
        RStr = Space(255)
        Siz = GetPrivateProfileString(ApName, KeyName, Defaults, RStr, Len(RStr), Filename)
        GetIni = Left(RStr, InStr(RStr, Chr(0)) - 1)
    End Function


    ''' <summary>
    ''' Returns the API result: nonzero on success, zero on failure.
    ''' </summary>
    Public Function SetIniFile(ByVal sFileName As String, ByVal sSection As String, ByVal sKeyName As String, ByVal sValue As String) As Integer
        SetIniFile = WritePrivateProfileString(sSection, sKeyName, sValue, sFileName)
    End Function

    ''' <summary>
    ''' Turns "#RRGGBB" into a BGR integer (blue in the high byte, red in the low byte), the layout
    ''' .NET colour translation and Win32 use. Character 1, normally "#", is skipped without being
    ''' checked.
    ''' </summary>
    Public Function DecBGR(ByVal HexColor As String) As Integer
        Dim I As Short
        Dim strReg(6) As String
        On Error GoTo ERROR_PROC
        strReg(0) = Mid(HexColor, 2, 1)
        strReg(1) = Mid(HexColor, 3, 1)
        strReg(2) = Mid(HexColor, 4, 1)
        strReg(3) = Mid(HexColor, 5, 1)
        strReg(4) = Mid(HexColor, 6, 1)
        strReg(5) = Mid(HexColor, 7, 1)
        For I = 0 To 5

            ' Letters become "10" to "15" so that Val reads each digit's value. Any other
            ' non-digit, or a missing character in a short string, reads as 0 through Val.
            If strReg(I) = "A" Or strReg(I) = "a" Then
                strReg(I) = "10"
            End If

            If strReg(I) = "B" Or strReg(I) = "b" Then
                strReg(I) = "11"
            End If

            If strReg(I) = "C" Or strReg(I) = "c" Then
                strReg(I) = "12"
            End If

            If strReg(I) = "D" Or strReg(I) = "d" Then
                strReg(I) = "13"
            End If

            If strReg(I) = "E" Or strReg(I) = "e" Then
                strReg(I) = "14"
            End If

            If strReg(I) = "F" Or strReg(I) = "f" Then
                strReg(I) = "15"
            End If

        Next

        ' The red pair (0,1) goes to the low byte, green (2,3) to the middle and blue (4,5) to the
        ' high byte. Example "#FF8000": 15*16+15 = 255, plus 8*4096 = 32768, plus 0, gives 33023
        ' (&H80FF).
        DecBGR = Val(strReg(4)) * 1048576 + Val(strReg(5)) * 65536 + Val(strReg(2)) * 4096 + Val(strReg(3)) * 256 + Val(strReg(0)) * 16 + Val(strReg(1))
        Exit Function
' Any runtime error gives 0, which is black in BGR.
ERROR_PROC:
        Err.Clear()
        DecBGR = 0
        Exit Function
    End Function

    ''' <summary>
    ''' Inverse of DecBGR: a BGR integer back to "#RRGGBB". For example, 33023 gives "#FF8000".
    ''' </summary>
    Public Function HexColor(ByVal DecBGR As Integer) As String

        Dim strReg(5) As String
        On Error GoTo ERROR_PROC
        Dim strTemp As String
        strTemp = Hex(DecBGR)

        ' Hex drops leading zeros, so these steps pad to six digits. For example, 255 gives "FF",
        ' which becomes "0000FF"; only one of the branches can match.
        If Len(strTemp) = 5 Then
            strTemp = "0" & strTemp
        End If

        If Len(strTemp) = 4 Then
            strTemp = "00" & strTemp
        End If

        If Len(strTemp) = 3 Then
            strTemp = "000" & strTemp
        End If

        If Len(strTemp) = 2 Then
            strTemp = "0000" & strTemp
        End If

        If Len(strTemp) = 1 Then
            strTemp = "00000" & strTemp
        End If

        strReg(0) = Left(strTemp, 1)
        strReg(1) = Mid(strTemp, 2, 1)
        strReg(2) = Mid(strTemp, 3, 1)
        strReg(3) = Mid(strTemp, 4, 1)
        strReg(4) = Mid(strTemp, 5, 1)
        strReg(5) = Mid(strTemp, 6, 1)
        ' The bytes are written back in reverse order: "0080FF" (blue 00, green 80, red FF)
        ' becomes "#FF8000".
        HexColor = "#" & strReg(4) & strReg(5) & strReg(2) & strReg(3) & strReg(0) & strReg(1)
        Exit Function
ERROR_PROC:
        Err.Clear()
        HexColor = ""
        Exit Function
    End Function

    ''' <summary>
    ''' Decodes a string made by Date2String. It restores the "18" that Date2String stripped, checks
    ''' that the number divides by nine, and reads yyyymmdd from the quotient. Any failure returns 0
    ''' rather than a Date.
    ''' </summary>
    Public Function String2Date(ByVal n As String)
        Dim y, m, d As Short

        '2004/05/09 なた過去の変換方式をやめて、単純に九を掛ける事にした。
        'end 2004/05/09
        On Error GoTo ERROR_PROC
        ' The prefix is always "18", so only dates whose yyyymmdd*9 starts with 18 come back:
        ' 2000/01/01 (180000909) through 2111/11/11 (189999999).
        n = "18" & n
        ' A whole quotient of a nine-digit number is exactly eight digits, yyyymmdd. A fractional
        ' quotient prints with a decimal point and fails this length test.
        If Len(CStr(CInt(n) / 9)) <> 8 Then
            String2Date = 0
            Exit Function
        End If

        ' Mod 9 repeats the divisibility check. For example, "18"&"2160909" gives 182160909,
        ' divided by 9 is 20240101, so y=2024, m=1, d=1.
        Select Case CInt(n) Mod 9
            Case 0
                y = CShort(Left(CStr(n / 9), 4))
                m = CShort(Mid(CStr(n / 9), 5, 2))
                d = CShort(Right(CStr(n / 9), 2))
                ' DateSerial rolls out-of-range parts over, so a month of 13 lands in the next
                ' year rather than failing.
                String2Date = DateSerial(y, m, d)
            Case Else
                String2Date = 0
        End Select
        Exit Function
' Input with non-digits makes CInt throw, which lands here and returns 0.
ERROR_PROC:
        Err.Clear()
        String2Date = 0
        Exit Function
    End Function

    ''' <summary>
    ''' Encodes a date by multiplying yyyymmdd by nine and dropping the first two digits of the
    ''' product; String2Date reverses this.
    ''' </summary>
    Public Function Date2String(ByVal d As Date) As String
        Dim strDate, strY, strM, strD, strTemp As String

        On Error GoTo ERROR_PROC
        strDate = VB6.Format(d, "yyyy/MM/dd")
        strY = Left(strDate, 4)
        strM = Mid(strDate, 6, 2)
        strD = Right(strDate, 2)
        ' For example, 2024/01/01 gives 20240101 * 9 = 182160909.
        strTemp = CStr((CInt(strY & strM & strD) * 9))
        ' Drops the leading "18", leaving "2160909" in the example.
        Date2String = Mid(strTemp, 3, Len(strTemp) - 2)
        Exit Function
ERROR_PROC:
        Err.Clear()
        Date2String = ""
        Exit Function
    End Function

    ''' <summary>
    ''' Shortens a path for display. An empty path gives "". Up to 40 characters are kept whole;
    ''' longer paths keep their first 23 characters, then ".....\", then the file name.
    ''' </summary>
    Public Function SetLogoString(ByRef s As String) As String

        On Error GoTo ERROR_PROC

        If Len(s) = 0 Then
            SetLogoString = ""
            Exit Function
        End If
        If s.Length > 40 Then
            ' Dir returns only the file name when the file exists and "" when it does not. In the
            ' second case the result ends at ".....\".
            SetLogoString = Left(s, 23) & ".....\" & Dir(s)
        Else
            SetLogoString = s
        End If
        Exit Function
ERROR_PROC:
        SetLogoString = ""
    End Function

    ''' <summary>
    ''' Twips to pixels using the screen's twips per pixel; Int rounds down. At 15 twips per pixel,
    ''' 1510 twips gives 100.
    ''' </summary>
    Public Function PicW2Pixel(ByRef w As Integer) As Integer
        On Error GoTo ERROR_PROC
        PicW2Pixel = Int(w / VB6.TwipsPerPixelX)
        Exit Function
ERROR_PROC:
        PicW2Pixel = 0
    End Function

    Public Function PicH2Pixel(ByRef h As Integer) As Integer
        On Error GoTo ERROR_PROC
        PicH2Pixel = Int(h / VB6.TwipsPerPixelY)
        Exit Function
ERROR_PROC:
        PicH2Pixel = 0
    End Function

    ''' <summary>
    ''' Pixels to twips. Because the opposite direction rounds down, 1510 twips becomes 100 pixels
    ''' and then 1500 twips.
    ''' </summary>
    Public Function Pixel2PicW(ByRef p As Integer) As Integer
        On Error GoTo ERROR_PROC
        Pixel2PicW = p * VB6.TwipsPerPixelX
        Exit Function
ERROR_PROC:
        Pixel2PicW = 0
    End Function

    Public Function Pixel2PicH(ByRef p As Integer) As Integer
        On Error GoTo ERROR_PROC
        Pixel2PicH = p * VB6.TwipsPerPixelY
        Exit Function
ERROR_PROC:
        Pixel2PicH = 0
    End Function

    ''' <summary>
    ''' Builds HTML img tags drawing an EAN barcode from per-digit bitmaps under BarCode/, each tag
    ''' h pixels high. A 13-digit code yields 15 tags and an 8-digit code 11; any other length, or
    ''' an error, yields "".
    ''' </summary>
    Public Function GetBarCodeIMG(ByVal t As String, ByVal h As Short) As String
        Dim i As Short
        Dim strS(12) As String

        On Error GoTo ERROR_PROC


        ' EAN-13: the first digit has no bars of its own and is carried only by the encoding
        ' chosen for digits 2 to 7.
        If Len(t) = 13 Then

            strS(0) = Left(t, 1)

            For i = 1 To 12
                strS(i) = Mid(t, i + 1, 1)
            Next

            strBarName(0) = "BarCode/LB.bmp"


            ' This is the EAN-13 parity table: the first digit chooses between the _L1 and _L2
            ' left-hand image sets for each of the six left digits. For example, 1 gives L1 L1 L2
            ' L1 L2 L2, and 0 uses _L1 throughout.
            Select Case strS(0)
                Case "0"
                    For i = 1 To 6
                        strBarName(i) = "BarCode/" & strS(i) & "_L1.bmp"
                    Next
                Case "1"
                    strBarName(1) = "BarCode/" & strS(1) & "_L1.bmp"
                    strBarName(2) = "BarCode/" & strS(2) & "_L1.bmp"
                    strBarName(3) = "BarCode/" & strS(3) & "_L2.bmp"
                    strBarName(4) = "BarCode/" & strS(4) & "_L1.bmp"
                    strBarName(5) = "BarCode/" & strS(5) & "_L2.bmp"
                    strBarName(6) = "BarCode/" & strS(6) & "_L2.bmp"
                Case "2"
                    strBarName(1) = "BarCode/" & strS(1) & "_L1.bmp"
                    strBarName(2) = "BarCode/" & strS(2) & "_L1.bmp"
                    strBarName(3) = "BarCode/" & strS(3) & "_L2.bmp"
                    strBarName(4) = "BarCode/" & strS(4) & "_L2.bmp"
                    strBarName(5) = "BarCode/" & strS(5) & "_L1.bmp"
                    strBarName(6) = "BarCode/" & strS(6) & "_L2.bmp"
                Case "3"
                    strBarName(1) = "BarCode/" & strS(1) & "_L1.bmp"
                    strBarName(2) = "BarCode/" & strS(2) & "_L1.bmp"
                    strBarName(3) = "BarCode/" & strS(3) & "_L2.bmp"
                    strBarName(4) = "BarCode/" & strS(4) & "_L2.bmp"
                    strBarName(5) = "BarCode/" & strS(5) & "_L2.bmp"
                    strBarName(6) = "BarCode/" & strS(6) & "_L1.bmp"
                Case "4"
                    strBarName(1) = "BarCode/" & strS(1) & "_L1.bmp"
                    strBarName(2) = "BarCode/" & strS(2) & "_L2.bmp"
                    strBarName(3) = "BarCode/" & strS(3) & "_L1.bmp"
                    strBarName(4) = "BarCode/" & strS(4) & "_L1.bmp"
                    strBarName(5) = "BarCode/" & strS(5) & "_L2.bmp"
                    strBarName(6) = "BarCode/" & strS(6) & "_L2.bmp"
                Case "5"
                    strBarName(1) = "BarCode/" & strS(1) & "_L1.bmp"
                    strBarName(2) = "BarCode/" & strS(2) & "_L2.bmp"
                    strBarName(3) = "BarCode/" & strS(3) & "_L2.bmp"
                    strBarName(4) = "BarCode/" & strS(4) & "_L1.bmp"
                    strBarName(5) = "BarCode/" & strS(5) & "_L1.bmp"
                    strBarName(6) = "BarCode/" & strS(6) & "_L2.bmp"
                Case "6"
                    strBarName(1) = "BarCode/" & strS(1) & "_L1.bmp"
                    strBarName(2) = "BarCode/" & strS(2) & "_L2.bmp"
                    strBarName(3) = "BarCode/" & strS(3) & "_L2.bmp"
                    strBarName(4) = "BarCode/" & strS(4) & "_L2.bmp"
                    strBarName(5) = "BarCode/" & strS(5) & "_L1.bmp"
                    strBarName(6) = "BarCode/" & strS(6) & "_L1.bmp"
                Case "7"
                    strBarName(1) = "BarCode/" & strS(1) & "_L1.bmp"
                    strBarName(2) = "BarCode/" & strS(2) & "_L2.bmp"
                    strBarName(3) = "BarCode/" & strS(3) & "_L1.bmp"
                    strBarName(4) = "BarCode/" & strS(4) & "_L2.bmp"
                    strBarName(5) = "BarCode/" & strS(5) & "_L1.bmp"
                    strBarName(6) = "BarCode/" & strS(6) & "_L2.bmp"
                Case "8"
                    strBarName(1) = "BarCode/" & strS(1) & "_L1.bmp"
                    strBarName(2) = "BarCode/" & strS(2) & "_L2.bmp"
                    strBarName(3) = "BarCode/" & strS(3) & "_L1.bmp"
                    strBarName(4) = "BarCode/" & strS(4) & "_L2.bmp"
                    strBarName(5) = "BarCode/" & strS(5) & "_L2.bmp"
                    strBarName(6) = "BarCode/" & strS(6) & "_L1.bmp"
                Case "9"
                    strBarName(1) = "BarCode/" & strS(1) & "_L1.bmp"
                    strBarName(2) = "BarCode/" & strS(2) & "_L2.bmp"
                    strBarName(3) = "BarCode/" & strS(3) & "_L2.bmp"
                    strBarName(4) = "BarCode/" & strS(4) & "_L1.bmp"
                    strBarName(5) = "BarCode/" & strS(5) & "_L2.bmp"
                    strBarName(6) = "BarCode/" & strS(6) & "_L1.bmp"
            End Select

            ' The centre guard separates the left digits from the right digits, which all use the
            ' _R set.
            strBarName(7) = "BarCode/CB.bmp"

            ' Slots 8 to 13 take digits 7 to 12 of the code (strS(7) to strS(12)).
            For i = 8 To 13
                strBarName(i) = "BarCode/" & strS(i - 1) & "_R.bmp"
            Next

            strBarName(14) = "BarCode/RB.bmp"


            GetBarCodeIMG = ""
            ' The guards are drawn 4 pixels wide (5 for the centre) and each digit 7 pixels wide,
            ' so a 13-digit code spans 4+42+5+42+4 = 97 pixels.
            GetBarCodeIMG = "<img src=""" & strBarName(0) & """ border=""0"" width=""4"" height=""" & h & """>"

            For i = 1 To 6
                GetBarCodeIMG = GetBarCodeIMG & "<img src=""" & strBarName(i) & """ border=""0"" width=""7"" height=""" & h & """>"
                ' Lets the window process pending messages while the string grows.
                System.Windows.Forms.Application.DoEvents()
            Next

            GetBarCodeIMG = GetBarCodeIMG & "<img src=""" & strBarName(7) & """ border=""0"" width=""5"" height=""" & h & """>"

            For i = 8 To 13
                GetBarCodeIMG = GetBarCodeIMG & "<img src=""" & strBarName(i) & """ border=""0"" width=""7"" height=""" & h & """>"
                System.Windows.Forms.Application.DoEvents()
            Next

            GetBarCodeIMG = GetBarCodeIMG & "<img src=""" & strBarName(14) & """ border=""0"" width=""4"" height=""" & h & """>"

        ElseIf Len(t) = 8 Then

            ' EAN-8: all eight digits are drawn. The first four use _L1 and the last four use _R,
            ' with no parity selection.
            For i = 0 To 7
                strS(i) = Mid(t, i + 1, 1)
            Next

            strBarName(0) = "BarCode/LB.bmp"

            For i = 1 To 4
                strBarName(i) = "BarCode/" & strS(i - 1) & "_L1.bmp"
            Next

            strBarName(5) = "BarCode/CB.bmp"

            ' Slots 6 to 9 take strS(4) to strS(7).
            For i = 6 To 9
                strBarName(i) = "BarCode/" & strS(i - 2) & "_R.bmp"
            Next

            strBarName(10) = "BarCode/RB.bmp"

            GetBarCodeIMG = ""
            GetBarCodeIMG = "<img src=""" & strBarName(0) & """ border=""0"" width=""4"" height=""" & h & """>"

            For i = 1 To 4
                GetBarCodeIMG = GetBarCodeIMG & "<img src=""" & strBarName(i) & """ border=""0"" width=""7"" height=""" & h & """>"
                System.Windows.Forms.Application.DoEvents()
            Next

            GetBarCodeIMG = GetBarCodeIMG & "<img src=""" & strBarName(5) & """ border=""0"" width=""5"" height=""" & h & """>"

            For i = 6 To 9
                GetBarCodeIMG = GetBarCodeIMG & "<img src=""" & strBarName(i) & """ border=""0"" width=""7"" height=""" & h & """>"
                System.Windows.Forms.Application.DoEvents()
            Next

            GetBarCodeIMG = GetBarCodeIMG & "<img src=""" & strBarName(10) & """ border=""0"" width=""4"" height=""" & h & """>"

        Else
            ' Lengths other than 13 or 8 produce no barcode and leave strBarName untouched.
            GetBarCodeIMG = ""
        End If

        Exit Function
ERROR_PROC:
        ' Any runtime error, such as a failed string operation, returns "" and clears the error.
        GetBarCodeIMG = ""
        Err.Clear()
        Exit Function
    End Function

    ''' <summary>
    ''' Returns the default value of the IEXPLORE.EXE App Paths key under HKEY_LOCAL_MACHINE, opened
    ''' read-only. A missing key or any exception ends with "".
    ''' </summary>
    Public Function GetIEPath() As String
        Dim regkey As Microsoft.Win32.RegistryKey
        Try
            regkey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\IEXPLORE.EXE", False)
            If regkey Is Nothing Then
                GetIEPath = ""
                regkey.Close()
                Exit Function
            End If
            GetIEPath = CType(regkey.GetValue("", ""), String)
            regkey.Close()
        Catch ex As Exception
            GetIEPath = ""
        End Try
    End Function

    ''' <summary>
    ''' Mono lays the edit box of a NumericUpDown over its spin buttons, so a right-aligned number
    ''' stays hidden under them; brought in front, the box is laid out beside them. Windows places
    ''' the two itself.
    ''' </summary>
    Public Sub ShowUpDownNumbers(ByVal parent As System.Windows.Forms.Control)
        ' Walks the control tree depth first, so passing a form covers up-down boxes inside nested
        ' panels and group boxes.
        For Each c As System.Windows.Forms.Control In parent.Controls
            ' Only the first TextBox of each NumericUpDown is raised; the up-down's own child
            ' controls are not searched further.
            If TypeOf c Is System.Windows.Forms.NumericUpDown Then c.Controls.OfType(Of System.Windows.Forms.TextBox)().First().BringToFront() Else ShowUpDownNumbers(c)
        Next
    End Sub
End Module
