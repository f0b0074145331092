' Prints a receipt for the current trade on a Bluebird printer. The method first makes three
' GetSQLResult round trips: one for the issuing office, one for the customer and one for today's
' receipts. It then opens the printer and writes header blocks, item lines taken from the DGTrade
' grid over Traderdt's rows, and balance totals. Most sections print only when the matching *_Opt
' setting holds the text "True". Option Strict Off lets the grid's text values be assigned
' straight to Double variables, and the item loop depends on that.
Option Strict Off

Partial Public Class FrmInput
    Inherits System.Windows.Forms.Form

#Region "견본시트 변수"

#End Region


#Region "상수선언"

#End Region

#Region "보루투스프린터 사산 1300"

    ''' <summary>
    ''' Every query and print step sits in one Try. Any exception, such as a reply with fewer tab
    ''' fields than the indexes read below, is shown in a message box and ends the print.
    ''' </summary>
    Private Sub Blue_Print1300_Box()

        Dim i As Integer, j As Integer
        Dim sparray() As String
        Dim stamp() As Byte
        Dim iPrice As Double
        Dim iSU As Double
        Dim iHapToip As Double
        Dim sbuf As String
        Dim bgcompany() As String
        Dim bscompany() As String
        Dim fDiscount As Double
        Dim fToipAmt As Double
        Dim fPreMisu As Double
        Dim fHapPrice As Double
        Dim fPlus_Price As Double
        Dim fMinus_Price As Double
        Dim fTotall_Price As Double
        Dim pt As New Bluebird.BIP.Printer.Printer
        Dim iFontStyle, sNowdate As String
        Dim scomma As Long
        Dim Val_gongCeo, Val_gongAddr, Val_gongAddr1, Val_gongAddr2 As String
        Dim Val_gongPhone, Val_gongCeasin, Val_gongNameCom, Val_g1stock As String
        Dim Val_baCeo, Val_baAddr, Val_baAddr1, Val_baAddr2 As String
        Dim Val_baPhone, Val_baCeasin, Val_baNameCom As String
        Dim val_Price As Double
        Dim Val_hap As Double
        Dim Val_Toip As Double
        Dim Val_allMisu As Double
        Dim valU_Print As Double
        Dim val_Price_print, val_Box, val_u, val_Ocode, val_Ccode, val_Alias, val_Code, val_Purchase_Price As String
        Dim val_name_spec, val_Total_Count As String
        Dim vHanName, vHancode As String

        Dim scommand As String
        Dim sResult As String
        Dim bufstring As String = ""
        Dim sp As String = ""

        ReDim stamp(2)

        Try
            scommand = ""
            ' Each request starts with a tab-separated header: login ID, user code, "002", then
            ' "7" for the two single-row lookups or "2" for the sum. A carriage return follows,
            ' then the SQL text.
            scommand = scommand & g_sLogginID & vbTab
            scommand = scommand & g_sUsercode & vbTab
            scommand = scommand & "002" & vbTab & "7" & vbCr
            scommand = scommand & " SELECT u.name, o.compname, " & _
                                  " o.ceoname,  o.addr1,  o.addr2, " & _
                                  " o.telno1, o.compsn "
            scommand = scommand & " FROM local_user AS u "
            scommand = scommand & " LEFT JOIN office AS o ON u.ocode = o.code "
            ' Single quotes are doubled before the code is spliced into the SQL literal, and each
            ' text value spliced in below is treated the same way.
            scommand = scommand & " WHERE u.code = '" & g_sUsercode.Replace("'", "''") & "' "


            sResult = GetSQLResult(scommand)

            ' The first character of the reply is a status flag. "e" means failure; otherwise the
            ' flag is stripped and the rest is split on tabs. An empty reply throws, and the Catch
            ' shows the error and leaves without printing.
            If sResult.Substring(0, 1) = "e" Then 'error
                MessageBox.Show("통신 상태가 좋지 못합니다.")
                Exit Sub
            Else
                sResult = sResult.Substring(1)
                bgcompany = sResult.Split(vbTab)
                ' The contact name comes from g_sUsernm, not from the query's first column. Field
                ' 1 (compname) goes into val_gongCeasin, and field 6 (compsn) goes into
                ' val_gongAddr2, which prints on the 사업자 NO line.
                val_gongNameCom = g_sUsernm
                val_gongCeasin = bgcompany(1)
                val_gongCeo = bgcompany(2)
                val_gongAddr = bgcompany(3)
                val_gongAddr1 = bgcompany(4)
                val_gongPhone = bgcompany(5)
                val_gongAddr2 = bgcompany(6)
            End If

            scommand = ""
            scommand = scommand & g_sLogginID & vbTab
            scommand = scommand & g_sUsercode & vbTab
            scommand = scommand & "002" & vbTab & "7" & vbCr
            scommand = scommand & " SELECT compname, ceoname, addr1, addr2, telno1, " & _
                                  "curn_baln_buy, curn_baln_sale "
            scommand = scommand & " FROM customer "
            scommand = scommand & " WHERE code= '" & txtCcode.Text.Replace("'", "''") & "'"

            sResult = GetSQLResult(scommand)

            If sResult.Substring(0, 1) = "e" Then 'error
                MessageBox.Show("통신 상태가 좋지 못합니다.")
                Exit Sub
            Else
                sResult = sResult.Substring(1)
                bscompany = sResult.Split(vbTab)
                val_baNameCom = bscompany(0)
                ' Field 1 is the customer's ceoname, which is printed on the 대표자 line.
                val_baCeasin = bscompany(1)
                val_baAddr = bscompany(2)
                val_baAddr1 = bscompany(3)
                val_baPhone = bscompany(4)
                ' The opening balance is the sale balance minus the buy balance, e.g.
                ' curn_baln_sale 50,000 and curn_baln_buy 20,000 give 30,000.
                fPreMisu = Val(bscompany(6)) - Val(bscompany(5))
            End If

            scommand = ""
            scommand = scommand & g_sLogginID & vbTab
            scommand = scommand & g_sUsercode & vbTab
            scommand = scommand & "002" & vbTab & "2" & vbCr
            scommand = scommand & " SELECT SUM(amount) AS sprice, SUM(dc) as dc FROM receive "
            scommand = scommand & " WHERE ccode = '" & txtCcode.Text.Replace("'", "''") & "'"
            scommand = scommand & " AND ocode = " & g_nOcode
            ' Only receipts for this customer, this office and today's date are summed.
            scommand = scommand & " AND dealdate = '" & Format(Now, "yyyy-MM-dd") & "' "

            sResult = GetSQLResult(scommand)

            If sResult.Substring(0, 1) = "e" Then 'error
                MessageBox.Show("통신 상태가 좋지 못합니다.")
                Exit Sub
            Else
                sResult = sResult.Substring(1)
                bgcompany = sResult.Split(vbTab)
                ' Today's received total counts both the amount sum and the dc sum, e.g. 9,000 +
                ' 1,000 = 10,000.
                fToipAmt = Val(bgcompany(0)) + Val(bgcompany(1))
            End If

            ' scomma is the style argument for ordinary lines: 1 when PrintFont_Opt is "True",
            ' else 0. Heading lines pass 8 added to it.
            If PrintFont_Opt = "True" Then scomma = 1 Else scomma = 0

            If Not pt.Open(0) Then
                MessageBox.Show("Open Error")
                Return
            End If

            pt.SetDensity(4)
            pt.SetLineSpacing(24)

            pt.RegisterFontType(2)

            If PrtTitleVeiw_Opt = "True" Then
                ' Order documents print the fixed 주문서 title; every other mode prints the
                ' configured PrintTitle_Opt.
                If (m_eBSG = enmBuySellGubun.BSG_주문) Then
                    pt.PrintText("주 문 서" & vbCrLf, 58)
                Else
                    pt.PrintText(PrintTitle_Opt & vbCrLf, 58)
                End If
            End If
            pt.PrintText(" " & vbCrLf, scomma)
            If PrtDateVeiw_Opt = "True" Then
                pt.PrintText("발행  일시: " & Format(Now, "yyyy-MM-dd HH:mm:ss") & vbCrLf, scomma)
            End If

            If PrtGongVeiw_Opt = "True" Then
                pt.PrintText("================================" & vbCrLf, scomma)
                pt.PrintText("   공  급  자   " & vbCrLf, 8 + scomma)
                pt.PrintText("================================" & vbCrLf, scomma)
                pt.PrintText("공  급  자: " & val_gongCeasin & vbCrLf, scomma)
                pt.PrintText("사업자  NO: " & val_gongAddr2 & vbCrLf, scomma)
                pt.PrintText("대  표  자: " & val_gongCeo & vbCrLf, scomma)
                pt.PrintText("담  당  자: " & val_gongNameCom & vbCrLf, scomma)
                pt.PrintText("담당자  HP: " & g_sUserhp & vbCrLf, scomma)
                pt.PrintText("주      소: " & val_gongAddr & val_gongAddr1 & vbCrLf, scomma)
                pt.PrintText("전화  번호: " & val_gongPhone & vbCrLf, scomma)
            End If
            If PrtBatVeiw_Opt = "True" Then
                pt.PrintText("================================" & vbCrLf, scomma)
                pt.PrintText("   공급받는자   " & vbCrLf, 8 + scomma)
                pt.PrintText("================================" & vbCrLf, scomma)
                pt.PrintText("공급받는자: " & val_baNameCom & vbCrLf, scomma)
                pt.PrintText("대  표  자: " & val_baCeasin & vbCrLf, scomma)
                pt.PrintText("주      소: " & val_baAddr & val_baAddr1 & vbCrLf, scomma)
                pt.PrintText("전화  번호: " & val_baPhone & vbCrLf, scomma)
            End If

            pt.PrintText(" " & vbCrLf, scomma)
            pt.PrintText("================================" & vbCrLf, scomma)
            pt.PrintText("    판    매    " & vbCrLf, 8 + scomma)
            pt.PrintText("================================" & vbCrLf, scomma)
            pt.PrintText(" 상품명/규격               단가 " & vbCrLf, scomma)
            pt.PrintText(" 박스/낱개/총수량          금액 " & vbCrLf, scomma)
            pt.PrintText("--------------------------------" & vbCrLf, scomma)


            ' The running totals are reset before the loop so that each row adds into them from
            ' zero.
            val_Price = 0
            fHapPrice = 0
            fMinus_Price = 0
            fPlus_Price = 0
            iHapToip = 0

            For i = 0 To Traderdt.Rows.Count - 1
                ' A total quantity of "0" is treated as 1, so a zero-quantity row still prices one
                ' unit and adds 1 to the quantity total. The text is converted to Double
                ' implicitly.
                iSU = IIf(Trim(DGTrade(i, COL_E총수량).ToString) = "0", "1", DGTrade(i, COL_E총수량).ToString)
                iPrice = Trim(DGTrade(i, COL_E단가).ToString)
                fDiscount = Trim(CStr(DGTrade(i, COL_E할일액_수발주구분)))

                ' Line amount is quantity times unit price minus the column 11 value, added
                ' unrounded so the totals agree with the screen's, e.g. 3 × 1,500 − 500 = 4,000.
                val_Price = iSU * iPrice - fDiscount

                ' Positive line amounts accumulate in fMinus_Price, printed as 정상매출액. Zero or
                ' negative ones go to fPlus_Price, printed as 반품매출액. The two therefore always sum
                ' to fHapPrice.
                If val_Price > 0 Then
                    fMinus_Price = fMinus_Price + val_Price
                Else
                    fPlus_Price = fPlus_Price + val_Price
                End If

                fHapPrice = fHapPrice + val_Price
                ' Example: rows with total quantities "0" and "5" give an iHapToip of 1 + 5 = 6.
                iHapToip = iHapToip + Val(iSU)

                val_name_spec = DGTrade(i, COL_E상품명).ToString & "/" & DGTrade(i, COL_E규격).ToString
                val_name_spec = RPad(val_name_spec, 10) ' 상품명 + 규격
                val_Box = DGTrade(i, COL_E박스수량).ToString & "/" & DGTrade(i, COL_E낱개수량).ToString & "/" & DGTrade(i, COL_E총수량).ToString
                ' The second item line is 32 characters wide: 19 characters of box/piece/total
                ' text, one space and 12 of amount, matching the rule lines.
                val_Box = val_Box.PadRight(19)
                pt.PrintText(val_name_spec & "  " & Format(iPrice, "#,##0").PadLeft(10) & vbCrLf, scomma)
                ' Substring(0, 12) keeps only the first 12 characters, so a formatted amount
                ' longer than 12 loses its right end.
                pt.PrintText(val_Box & " " & Format(val_Price, "#,##0").PadLeft(12).Substring(0, 12) & vbCrLf, scomma)
            Next
            pt.PrintText("--------------------------------" & vbCrLf, scomma)
            ' The item count is Traderdt's row count, left-padded to two characters.
            pt.PrintText("소계(품목수량:" & Traderdt.Rows.Count.ToString.PadLeft(2) & "건):" & Format(fHapPrice, "#,##0").PadLeft(12) & vbCrLf, scomma)
            pt.PrintText("================================" & vbCrLf, scomma)
            pt.PrintText("정상매출액: " & Format(fMinus_Price, "#,##0").PadLeft(20) & vbCrLf, scomma)
            pt.PrintText("반품매출액: " & Format(fPlus_Price, "#,##0").PadLeft(20) & vbCrLf, scomma)
            pt.PrintText("--------------------------------" & vbCrLf, scomma)
            If PrtTotalCnt_Opt = "True" Then
                pt.PrintText("총수량합계: " & Format(iHapToip, "#,##0").PadLeft(20) & vbCrLf, scomma)
            End If
            If PrtTotalVeiw_Opt = "True" Then
                ' The grand total line uses style 8 alone, without adding scomma.
                pt.PrintText("합계: " & Format(fHapPrice, "#,##0").PadLeft(10) & vbCrLf, 8)
                pt.PrintText(" " & vbCrLf, scomma)
                pt.PrintText("--------------------------------" & vbCrLf, scomma)
            End If
            If PrtPointVeiw_Opt = "True" Then
                Dim u As Double

                ' Points are looked up by g_sCusTomCode, not by txtCcode as in the queries above.
                u = Val(GetRecordSVR("customer", "curnpoint", "code = '" & g_sCusTomCode.Replace("'", "''") & "'"))
                pt.PrintText("누적포인트: " & Format(u, "#,##0").PadLeft(20) & vbCrLf, scomma)
            End If
            If PrtToipVeiw_Opt = "True" Then
                pt.PrintText("당일입금액: " & Format(fToipAmt, "#,##0").PadLeft(20) & vbCrLf, scomma)
            End If
            If PrtOldMisuVeiw_Opt = "True" Then
                ' Today's receipts are added back to give the balance before them, e.g. 30,000 +
                ' 10,000 = 40,000.
                pt.PrintText("전  미수액: " & Format(fPreMisu + fToipAmt, "#,##0").PadLeft(20) & vbCrLf, scomma)
            End If
            If PrtNowMisuVeiw_Opt = "True" Then
                ' The current balance adds the net of all item lines to the opening balance, e.g.
                ' 30,000 + 12,000 − 2,000 = 40,000.
                pt.PrintText("현  미수액: " & Format(fPreMisu + fMinus_Price + fPlus_Price, "#,##0").PadLeft(20) & vbCrLf, scomma)
            End If
            ' The memo block prints whenever PrintMemo_Opt is non-empty, not on a "True" flag.
            If Not (PrintMemo_Opt = "") Then
                pt.PrintText("================================" & vbCrLf, scomma)
                pt.PrintText(PrintMemo_Opt & vbCrLf, scomma)
            End If
            If PrtSainVeiw_Opt = "True" Then
                pt.PrintText("================================" & vbCrLf, scomma)
                pt.PrintText(vbCrLf, scomma)
                pt.PrintText("서명 : " & vbCrLf, 8)
                pt.PrintText(vbCrLf, scomma)
                pt.PrintText("================================" & vbCrLf, scomma)
            End If
            ' The loop runs from 0 up to the setting's value inclusive, so "3" feeds four blank
            ' lines.
            For j = 0 To Val(PrintBlank_Opt)
                pt.PrintText(vbCrLf, 0)
            Next j

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub

        Finally
            ' Finally runs after success, after each early Exit Sub or Return, and after
            ' exceptions. The printer is therefore waited on and closed on every path, including
            ' those where Open failed or was never reached.
            pt.WaitUntilPrintEnd()
            pt.Close()

        End Try

    End Sub

#End Region

End Class
