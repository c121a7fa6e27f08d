' Builds the per-item print data for the form by reading ten per-row copy counts and expanding
' each row's label texts into parallel string arrays, one entry per item. The arrays strCHinban,
' strCHinmei, strCPrice, strCHontai, strCJanCode and strCJanNum share one index, so entry k of
' each describes the same item: leading dummy entries come first, then row 0's copies, then row
' 1's, and so on up to row 9. Byte flags such as bytCGoodNum, bytCGoodName, bytCZeiKakaku and
' bytCBarCode choose, field by field, whether to fill from the labels or to blank. Other flags set
' the logo tag, tax note and currency marks held in shared string fields. lngCount, intDummyPos
' and intCBunkatuW must be set before the call because they size the arrays, and any runtime error
' stops the fill early and goes to one handler.
Imports VB = Microsoft.VisualBasic

Partial Friend Class frmNefuda
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Button that the error handler in SetSyouhin re-enables when blnExistData is True.
    ''' </summary>
    Public WithEvents cmd作成 As System.Windows.Forms.Button

    '*****************************************
    '* 商品情報設定
    '*****************************************
    Private Sub SetSyouhin()
        ' Running write position shared by the consecutive row loops in each section below; each
        ' loop starts where the previous one stopped.
        Dim I As Integer
        ' Copy counts for the ten product rows. Index n matches the controls and labels suffixed
        ' _n.
        Dim intCountData(9) As Integer

        ' From here on, any runtime error jumps to SetSyouhin_Err and skips the rest of the fill.
        ' An index past the end of the arrays is one such error.
        On Error GoTo SetSyouhin_Err
        ' Each counter's Value is converted to Integer here. A count of 0 makes that row's loops
        ' run zero times, so the row adds no items.
        intCountData(0) = NUDCCount_0.Value
        intCountData(1) = NUDCCount_1.Value
        intCountData(2) = NUDCCount_2.Value
        intCountData(3) = NUDCCount_3.Value
        intCountData(4) = NUDCCount_4.Value
        intCountData(5) = NUDCCount_5.Value
        intCountData(6) = NUDCCount_6.Value
        intCountData(7) = NUDCCount_7.Value
        intCountData(8) = NUDCCount_8.Value
        intCountData(9) = NUDCCount_9.Value

        ' lngCount is increased in place, so the dummy offset becomes part of the shared count
        ' that the blanking loops below use. Calling this method again without resetting lngCount
        ' adds intDummyPos a second time.
        lngCount = lngCount + intDummyPos
        ' Every array gets upper bound lngCount + intCBunkatuW, counted after the increment above.
        ' ReDim without Preserve discards earlier contents. The counts summed over all ten rows
        ' may therefore reach at most the original lngCount + intCBunkatuW + 1 before an index
        ' error occurs.
        ReDim strCHinban(0 To lngCount + intCBunkatuW)
        ReDim strCHinmei(0 To lngCount + intCBunkatuW)
        ReDim strCPrice(0 To lngCount + intCBunkatuW)
        ReDim strCHontai(0 To lngCount + intCBunkatuW)
        ReDim strCJanCode(0 To lngCount + intCBunkatuW)
        ReDim strCJanNum(0 To lngCount + intCBunkatuW)
        'ダミーを設定
        If intDummyPos > 0 Then
            ' Indexes 0 to intDummyPos-1 are left as empty items so the real items start at
            ' intDummyPos. strCHontai is not set in this loop.
            For I = 0 To intDummyPos - 1
                strCHinban(I) = ""
                strCHinmei(I) = ""
                strCPrice(I) = ""
                strCJanCode(I) = ""
                strCJanNum(I) = ""
            Next
        End If
        'ロゴ設定
        Select Case bytCLogo
            Case 1
                strCLogoString = "<IMG SRC=" & Chr(34) & "file://" & strCLogoName & Chr(34) & " width=" & Chr(34) & lngCLogoWidth & Chr(34) & " height=" & Chr(34) & lngCLogoHeight & Chr(34) & ">"
                ' Turns every backslash in the tag into a forward slash, so a Windows path such as
                ' C:\a\b.png becomes C:/a/b.png inside the URL.
                strCLogoString = Replace(strCLogoString, "\", "/")
            ' With any bytCLogo value other than 0 or 1, strCLogoString keeps whatever value it
            ' held before.
            Case 0
                strCLogoString = ""
        End Select
        'コード設定
        Select Case bytCGoodNum
            ' Fills item numbers row by row. Each row's text is repeated once per copy, in row
            ' order, starting right after the dummy entries.
            Case 1
                For I = intDummyPos To intDummyPos + intCountData(0) - 1
                    strCHinban(I) = lblHinban_0.Text
                    ' Lets the form process pending window messages during long fills, so other
                    ' event handlers can run before this method finishes.
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(1) - 1
                    strCHinban(I) = lblHinban_1.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(2) - 1
                    strCHinban(I) = lblHinban_2.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(3) - 1
                    strCHinban(I) = lblHinban_3.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(4) - 1
                    strCHinban(I) = lblHinban_4.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(5) - 1
                    strCHinban(I) = lblHinban_5.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(6) - 1
                    strCHinban(I) = lblHinban_6.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(7) - 1
                    strCHinban(I) = lblHinban_7.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(8) - 1
                    strCHinban(I) = lblHinban_8.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(9) - 1
                    strCHinban(I) = lblHinban_9.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
            ' Blanks slots 0 to lngCount, which already include the dummy offset. The extra
            ' intCBunkatuW slots above lngCount are not touched here.
            Case 0
                For I = 0 To lngCount
                    strCHinban(I) = ""
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
        End Select
        'キャプション設定
        Select Case bytCGoodName
            ' Uses the same consecutive-loop layout as the item numbers, so each name lands at the
            ' same index as its item number.
            Case 1
                For I = intDummyPos To intDummyPos + intCountData(0) - 1
                    strCHinmei(I) = lblName_0.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(1) - 1
                    strCHinmei(I) = lblName_1.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(2) - 1
                    strCHinmei(I) = lblName_2.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(3) - 1
                    strCHinmei(I) = lblName_3.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(4) - 1
                    strCHinmei(I) = lblName_4.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(5) - 1
                    strCHinmei(I) = lblName_5.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(6) - 1
                    strCHinmei(I) = lblName_6.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(7) - 1
                    strCHinmei(I) = lblName_7.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(8) - 1
                    strCHinmei(I) = lblName_8.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(9) - 1
                    strCHinmei(I) = lblName_9.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
            Case 0
                For I = 0 To lngCount
                    strCHinmei(I) = ""
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
        End Select
        '価格設定
        Select Case bytCZeiKakaku
            ' Tax-inclusive layout: strCPrice takes the lblPrice_n texts, and the body price may
            ' be added separately in strCHontai.
            Case 1
                For I = intDummyPos To intDummyPos + intCountData(0) - 1
                    strCPrice(I) = lblPrice_0.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(1) - 1
                    strCPrice(I) = lblPrice_1.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(2) - 1
                    strCPrice(I) = lblPrice_2.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(3) - 1
                    strCPrice(I) = lblPrice_3.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(4) - 1
                    strCPrice(I) = lblPrice_4.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(5) - 1
                    strCPrice(I) = lblPrice_5.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(6) - 1
                    strCPrice(I) = lblPrice_6.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(7) - 1
                    strCPrice(I) = lblPrice_7.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(8) - 1
                    strCPrice(I) = lblPrice_8.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(9) - 1
                    strCPrice(I) = lblPrice_9.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                ' Sets the tax note once for the whole run, not per item. A bytCZeikomi value
                ' other than 1 clears it.
                Select Case bytCZeikomi
                    Case 1
                        Select Case bytCZeihyouji
                            Case 0
                                strCZeikomi = "(税込)"
                            Case 1
                                ' The rate is shown as a percentage. For example, a curTax of 0.08
                                ' gives 8 before it is formatted with digit grouping and at most
                                ' two decimals.
                                strCZeikomi = "(税込 " & Format(curTax * 100, "###,###,##0.##") & "%)"
                        End Select
                    Case Else
                        strCZeikomi = ""
                End Select
                ' Fills strCHontai from lblHontai_n only when bytCHontai is 1. Case 0 blanks slots
                ' 0 to lngCount.
                Select Case bytCHontai
                    Case 1
                        For I = intDummyPos To intDummyPos + intCountData(0) - 1
                            strCHontai(I) = lblHontai_0.Text
                            System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                        Next
                        For I = I To I + intCountData(1) - 1
                            strCHontai(I) = lblHontai_1.Text
                            System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                        Next
                        For I = I To I + intCountData(2) - 1
                            strCHontai(I) = lblHontai_2.Text
                            System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                        Next
                        For I = I To I + intCountData(3) - 1
                            strCHontai(I) = lblHontai_3.Text
                            System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                        Next
                        For I = I To I + intCountData(4) - 1
                            strCHontai(I) = lblHontai_4.Text
                            System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                        Next
                        For I = I To I + intCountData(5) - 1
                            strCHontai(I) = lblHontai_5.Text
                            System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                        Next
                        For I = I To I + intCountData(6) - 1
                            strCHontai(I) = lblHontai_6.Text
                            System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                        Next
                        For I = I To I + intCountData(7) - 1
                            strCHontai(I) = lblHontai_7.Text
                            System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                        Next
                        For I = I To I + intCountData(8) - 1
                            strCHontai(I) = lblHontai_8.Text
                            System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                        Next
                        For I = I To I + intCountData(9) - 1
                            strCHontai(I) = lblHontai_9.Text
                            System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                        Next
                    Case 0
                        For I = 0 To lngCount
                            strCHontai(I) = ""
                            System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                        Next
                End Select
            ' Tax-exclusive layout: the price slot takes the lblHontai_n texts instead of
            ' lblPrice_n, so the body price is printed as the main price.
            Case 0
                For I = intDummyPos To intDummyPos + intCountData(0) - 1
                    strCPrice(I) = lblHontai_0.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(1) - 1
                    strCPrice(I) = lblHontai_1.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(2) - 1
                    strCPrice(I) = lblHontai_2.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(3) - 1
                    strCPrice(I) = lblHontai_3.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(4) - 1
                    strCPrice(I) = lblHontai_4.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(5) - 1
                    strCPrice(I) = lblHontai_5.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(6) - 1
                    strCPrice(I) = lblHontai_6.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(7) - 1
                    strCPrice(I) = lblHontai_7.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(8) - 1
                    strCPrice(I) = lblHontai_8.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(9) - 1
                    strCPrice(I) = lblHontai_9.Text
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                ' Clears the separate body-price field in this layout, because the body price is
                ' already held in strCPrice.
                For I = 0 To lngCount
                    strCHontai(I) = ""
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                ' Same tax-note choice as in the inclusive case, but with the 税別 wording and the
                ' same rate formatting.
                Select Case bytCZeikomi
                    Case 1
                        Select Case bytCZeihyouji
                            Case 0
                                strCZeikomi = "(税別)"
                            Case 1
                                strCZeikomi = "(税別 " & Format(curTax * 100, "###,###,##0.##") & "%)"
                        End Select
                    Case Else
                        strCZeikomi = ""
                End Select
        End Select

        '通貨マーク
        Select Case bytCYMark
            ' Mode 0 sets a mark that goes before the amount, mode 1 sets 円 to go after it, and
            ' mode 2 sets neither. Any other value leaves both fields as they were.
            Case 0
                strCYMark = "\"
                strCEnMark = ""
            Case 1
                strCYMark = ""
                strCEnMark = "円"
            Case 2
                strCYMark = ""
                strCEnMark = ""
        End Select
        'バーコード
        Select Case bytCBarCode
            ' Barcodes follow the same slot layout as the other fields, so each code lines up with
            ' its item's number, name and price.
            Case 1
                For I = intDummyPos To intDummyPos + intCountData(0) - 1
                    ' GetBarCodeIMG is called once per copy, with the row's code text and the
                    ' shared image height, rather than once per row.
                    strCJanCode(I) = GetBarCodeIMG(lblJanCode_0.Text, intCJanImageHeight)
                    ' The printed digits under the barcode come from the same label text.
                    ' bytCJanNumber 0 leaves them empty.
                    Select Case bytCJanNumber
                        Case 1
                            strCJanNum(I) = lblJanCode_0.Text
                        Case 0
                            strCJanNum(I) = ""
                    End Select
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(1) - 1
                    strCJanCode(I) = GetBarCodeIMG(lblJanCode_1.Text, intCJanImageHeight)
                    Select Case bytCJanNumber
                        Case 1
                            strCJanNum(I) = lblJanCode_1.Text
                        Case 0
                            strCJanNum(I) = ""
                    End Select
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(2) - 1
                    strCJanCode(I) = GetBarCodeIMG(lblJanCode_2.Text, intCJanImageHeight)
                    Select Case bytCJanNumber
                        Case 1
                            strCJanNum(I) = lblJanCode_2.Text
                        Case 0
                            strCJanNum(I) = ""
                    End Select
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(3) - 1
                    strCJanCode(I) = GetBarCodeIMG(lblJanCode_3.Text, intCJanImageHeight)
                    Select Case bytCJanNumber
                        Case 1
                            strCJanNum(I) = lblJanCode_3.Text
                        Case 0
                            strCJanNum(I) = ""
                    End Select
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(4) - 1
                    strCJanCode(I) = GetBarCodeIMG(lblJanCode_4.Text, intCJanImageHeight)
                    Select Case bytCJanNumber
                        Case 1
                            strCJanNum(I) = lblJanCode_4.Text
                        Case 0
                            strCJanNum(I) = ""
                    End Select
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(5) - 1
                    strCJanCode(I) = GetBarCodeIMG(lblJanCode_5.Text, intCJanImageHeight)
                    Select Case bytCJanNumber
                        Case 1
                            strCJanNum(I) = lblJanCode_5.Text
                        Case 0
                            strCJanNum(I) = ""
                    End Select
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(6) - 1
                    strCJanCode(I) = GetBarCodeIMG(lblJanCode_6.Text, intCJanImageHeight)
                    Select Case bytCJanNumber
                        Case 1
                            strCJanNum(I) = lblJanCode_6.Text
                        Case 0
                            strCJanNum(I) = ""
                    End Select
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(7) - 1
                    strCJanCode(I) = GetBarCodeIMG(lblJanCode_7.Text, intCJanImageHeight)
                    Select Case bytCJanNumber
                        Case 1
                            strCJanNum(I) = lblJanCode_7.Text
                        Case 0
                            strCJanNum(I) = ""
                    End Select
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(8) - 1
                    strCJanCode(I) = GetBarCodeIMG(lblJanCode_8.Text, intCJanImageHeight)
                    Select Case bytCJanNumber
                        Case 1
                            strCJanNum(I) = lblJanCode_8.Text
                        Case 0
                            strCJanNum(I) = ""
                    End Select
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
                For I = I To I + intCountData(9) - 1
                    strCJanCode(I) = GetBarCodeIMG(lblJanCode_9.Text, intCJanImageHeight)
                    Select Case bytCJanNumber
                        Case 1
                            strCJanNum(I) = lblJanCode_9.Text
                        Case 0
                            strCJanNum(I) = ""
                    End Select
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
            ' With barcodes off, both the image and the digit fields are blanked for slots 0 to
            ' lngCount.
            Case 0
                For I = 0 To lngCount
                    strCJanCode(I) = ""
                    strCJanNum(I) = ""
                    System.Windows.Forms.Application.DoEvents() '処理を一旦、他に移す
                Next
        End Select

        ' Exit Sub keeps normal completion from falling into the error handler below.
        Exit Sub
SetSyouhin_Err:
        ' The button is re-enabled only when data exists, so a failed fill does not leave the
        ' create button disabled while there is still data to use.
        If blnExistData = True Then
            cmd作成.Enabled = True
        End If
        ' Shows the error number and description in a critical message box. The arrays keep
        ' whatever was written before the failure.
        MsgBox("エラーが発生しました(" & "CMain.SetSyouhin)" & vbCrLf & "エラー番号: " & Str(Err.Number) & vbCrLf & "内容: " & Err.Description & "", MsgBoxStyle.Critical, "エラー情報")
        ' Clears the error state so the failure is not seen by the caller after this method
        ' returns.
        Err.Clear()
    End Sub

End Class
