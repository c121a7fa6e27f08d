' mdlCapricorn as the program calls it: ini files, colours, the trial date encoding, barcode images.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class ModuleTests

    <Fact>
    Public Sub IniValueRoundTripsAndMissingKeyIsEmpty()
        Dim ini As String = Path.Combine(Path.GetTempPath(), "hpc-test-" & Guid.NewGuid().ToString("N") & ".ini")
        Try
            SetIniFile(ini, "HP", "HString", "商品値札")
            SetIniFile(ini, "HP", "Line", "1")
            ' Writing HString a second time replaces the first value, so the read returns the
            ' later text.
            SetIniFile(ini, "HP", "HString", "棚札テスト")
            Assert.Equal("棚札テスト", GetIniFile(ini, "HP", "HString"))
            Assert.Equal("1", GetIni("HP", "Line", "0", ini))
            ' A missing key reads as an empty string, while GetIni returns its default when the
            ' section is absent.
            Assert.Equal("", GetIniFile(ini, "HP", "Missing"))
            Assert.Equal("9", GetIni("Other", "Line", "9", ini))
        Finally
            File.Delete(ini)
        End Try
    End Sub

    <Fact>
    Public Sub ColourConvertsBetweenHtmlAndBgr()
        ' BGR puts red in the low byte: blue 00, green 80, red FF gives &H0080FF.
        Assert.Equal(&H80FF, DecBGR("#FF8000"))
        Assert.Equal("#FF8000", HexColor(&H80FF))
        Assert.Equal("#000000", HexColor(0))
    End Sub

    <Fact>
    Public Sub TrialDateRoundTripsAndRejectsGarbage()
        Dim d As New Date(2026, 12, 15)
        Assert.Equal(d, String2Date(Date2String(d)))
        ' A string that does not decode must come back as 0.
        Assert.Equal(0, String2Date("0364582"))
    End Sub

    <Fact>
    Public Sub BarcodeImagesForEan13AndEan8()
        Dim ean13 As String = GetBarCodeIMG("4901234567894", 40)
        ' 15 images are the 6 + 6 digit images plus three more; EAN-8 below gives 4 + 4 + 3 = 11.
        Assert.Equal(15, CountOf(ean13, "<img "))
        Assert.StartsWith("<img src=""BarCode/LB.bmp"" border=""0"" width=""4"" height=""40"">", ean13)
        ' Leading 4 selects the parity pattern A B A A B B for the left six digits.
        Assert.Contains("BarCode/9_L1.bmp", ean13)
        Assert.Contains("BarCode/0_L2.bmp", ean13)
        Assert.Contains("BarCode/4_R.bmp", ean13)
        Dim ean8 As String = GetBarCodeIMG("49123456", 30)
        Assert.Equal(11, CountOf(ean8, "<img "))
        Assert.Contains("BarCode/4_L1.bmp", ean8)
        Assert.Contains("BarCode/6_R.bmp", ean8)
        ' A three-digit code yields no markup at all.
        Assert.Equal("", GetBarCodeIMG("123", 30))
    End Sub

    Private Shared Function CountOf(ByVal s As String, ByVal part As String) As Integer
        ' Counts matches by how much the string shrinks without them: 10 characters losing two
        ' 3-character matches gives 6 \ 3 = 2.
        Return (s.Length - s.Replace(part, "").Length) \ part.Length
    End Function
End Class
