' Prints a sales and returns receipt for the customer code in txtCcode on a Bluebird printer. It
' first runs three queries through GetSQLResult: supplier and staff details, the customer's name
' and balances, and today's receipts. It returns with a message if any reply starts with "e". It
' then opens the printer and prints header sections, each switched on by an option string equal to
' "True". Next it walks the trade grid twice, printing rows with a non-negative quantity as sales
' and negative ones as returns, while building the totals used by the summary and balance lines.
' Errors are shown in a message box.
Imports Bluebird.BIP.Printer
Imports System.Data.SqlServerCe

Partial Public Class FrmInput
    Inherits System.Windows.Forms.Form

    Private Sub Blue_Print1300_Big()
        Dim objPrinter As New Bluebird.BIP.Printer.Printer
        Dim strData As String = ""
        Dim lFontSize As Long
        Dim i, intRow As Integer
        Dim strTemp As String

        Dim cnt, r, g, b As Integer
        Dim Buf() As Byte

        Dim Xpos, q1, q2, q0, msise, msmi As Double
        Dim strRCV() As String
        Dim strName, ceoName, addr1, addr2, cotelno, compsn, ccode, userName, username1 As String
        Dim cname, ccname, caddr1, caddr2, ctelno As String
        Dim Sqlres, ids, GongSang, BatSang, CusTom As String
        Dim memoid, Skuqty, Skuapamt As Double

        Dim curnbalanc As Double 'curn_baln
        Dim alsaleamt, mprice, mwonp As Double   '월판매금액
        Dim mcode, mname, barcode As String
        Dim Str1, Str2, str3 As String

        Dim Cur_Point As Double '누적포인트
        Dim cOcode As String '에디번호
        Dim BalAmt As Double

        Dim TotCnt, sangcnt As Double

        Dim price, SumAmt_p, discount, pAmount, SumAmt_m, SumAmt_t As Double
        Dim SumCnt_p, SumCnt_m As Integer
        Dim SumAmt, TotalAmt, ToipAmt As Double
        Dim Sangpum As String
        Dim Bigo As String = ""
        ReDim Buf(2)

        Try
            '거래인쇄전 자료 설정
            '---------------------------------------------------
            '영수증 상단부 출력 : 공급자 정보를 취득하여 보관한다.
            '----------------------------------------------------------
            Sqlres = ""
            ' Each request is a tab-separated header line (login ID, user code and two fixed
            ' codes) ended by vbCr, with the SQL text appended after it. The reply is read by
            ' position, so the SELECT's column order must match the indexes read below.
            Sqlres = Sqlres & g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "7" & vbCr
            Sqlres = Sqlres & " SELECT u.name, o.compname, " & " o.ceoname, " & " o.addr1, " & " o.addr2, " & _
                               " o.telno1, o.compsn "
            Sqlres = Sqlres & " FROM local_user AS u "
            Sqlres = Sqlres & " LEFT JOIN office AS o ON u.ocode = o.code "
            ' Single quotes in the user code are doubled so the value stays inside its quoted
            ' literal.
            Sqlres = Sqlres & " WHERE u.code = '" & Replace(g_sUsercode, "'", "''") & "' "
            ids = GetSQLResult(Sqlres)
            ' A reply starting with "e" is an error. Otherwise the first character is a prefix,
            ' and the remaining fields follow the SELECT column order. An empty reply throws here
            ' and ends in the Catch, which shows the error.
            If ids.Substring(0, 1) <> "e" Then
                ids = ids.Substring(1)
                strRCV = ids.Split(vbTab)
                userName = g_sUsernm
                ' Index 0 holds u.name and is skipped; the staff name printed later comes from
                ' g_sUsernm instead.
                GongSang = strRCV(1)
                ceoName = strRCV(2)
                addr1 = strRCV(3)
                addr2 = strRCV(4)
                cotelno = strRCV(5)
                compsn = strRCV(6)
            Else
                MessageBox.Show("통신 상태가 좋지 못합니다.")
                ' Returning here still passes through the Finally block at the end.
                Return
            End If

            '----------------------------------------------------------
            '영수증 상단부 출력 : 거래처 정보를 취득하여 보관한다.
            '----------------------------------------------------------
            Sqlres = ""
            Sqlres = Sqlres & g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "7" & vbCr
            Sqlres = Sqlres & " SELECT compname, ceoname, addr1, addr2, telno1, curn_baln_buy, curn_baln_sale "
            Sqlres = Sqlres & " FROM customer "
            Sqlres = Sqlres & " WHERE code= '" & Replace(txtCcode.Text, "'", "''") & "'"
            Sqlres = Sqlres & " AND part <> 9 "
            ids = GetSQLResult(Sqlres)
            If ids.Substring(0, 1) <> "e" Then
                ids = ids.Substring(1)
                strRCV = ids.Split(vbTab)
                cname = strRCV(0)
                ccname = strRCV(1)
                caddr1 = strRCV(2)
                caddr2 = strRCV(3)
                ctelno = strRCV(4)
                ' The balance is the sale balance minus the buy balance. For example, 50,000 sale
                ' and 20,000 buy give 30,000. Val turns an empty or non-numeric field into 0.
                curnbalanc = (Val(strRCV(6)) - Val(strRCV(5)))
            Else
                MessageBox.Show("통신 상태가 좋지 못합니다.")
                Return
            End If

            '----------------------------------------------------------
            '영수증 상단부 출력 : 입출금정보를 취득하여 보관한다.
            '----------------------------------------------------------
            Sqlres = ""
            Sqlres = Sqlres & g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "2" & vbCr
            Sqlres = Sqlres & " SELECT SUM(amount) AS sprice, SUM(dc) as dc FROM receive "
            Sqlres = Sqlres & " WHERE ccode = '" & Replace(txtCcode.Text, "'", "''") & "'"
            Sqlres = Sqlres & " AND ocode = " & g_nOcode
            ' Only receipts for this customer and office dated today on the device clock are
            ' summed.
            Sqlres = Sqlres & " AND dealdate = '" & Format(Now, "yyyy-MM-dd") & "' "

            ids = GetSQLResult(Sqlres)
            If ids.Substring(0, 1) <> "e" Then
                ids = ids.Substring(1)
                strRCV = ids.Split(vbTab)
                ' Today's paid-in figure adds the dc column to the amount, so 10,000 paid with 500
                ' dc gives 10,500. If no rows match, empty SUM fields become 0 through Val.
                ToipAmt = Val(strRCV(0)) + Val(strRCV(1))
            Else
                MessageBox.Show("통신 상태가 좋지 못합니다.")
                Return
            End If

            ' Options are strings compared with "True" exactly, so any other text, including
            ' "true", leaves the choice off.
            If PrintFont_Opt = "True" Then '영수증 출력형태가 1,3배면
                lFontSize = 1
            Else
                lFontSize = 0
            End If

            'Print 1,300BY-B
            If Not objPrinter.Open(0) Then '0 : 1,300BY-B, 1 : 1,300BY-T
                ' Exit Sub still runs the Finally block, so WaitUntilPrintEnd and Close are called
                ' here too.
                MessageBox.Show("Open Error") : Exit Sub
            End If

            objPrinter.SetDensity(4) 'WRITE_FLASH 열적 음영 조절 = 0~4
            objPrinter.SetLineSpacing(24)
            objPrinter.RegisterFontType(2) ' FONT_COMMON
            If PrtTitleVeiw_Opt = "True" Then
                ' In order mode a fixed title replaces PrintTitle_Opt.
                If m_eBSG = enmBuySellGubun.BSG_주문 Then
                    objPrinter.PrintText("주 문 서" & vbCrLf, 58)
                Else
                    objPrinter.PrintText(PrintTitle_Opt & vbCrLf, 58)
                End If
            End If

            objPrinter.PrintText(" " & vbCrLf, lFontSize)

            If PrtDateVeiw_Opt = "True" Then
                objPrinter.PrintText("발행  일시: " & Format(Now, "yyyy-MM-dd HH:mm:ss") & vbCrLf, lFontSize)
            End If
            If PrtGongVeiw_Opt = "True" Then
                objPrinter.PrintText("================================" & vbCrLf, lFontSize)
                ' Section headings pass 8 plus the body size, so they still follow the size
                ' option.
                objPrinter.PrintText("   공  급  자   " & vbCrLf, 8 + lFontSize)
                objPrinter.PrintText("================================" & vbCrLf, lFontSize)

                objPrinter.PrintText("공  급  자: " & GongSang & vbCrLf, lFontSize)
                objPrinter.PrintText("사업자  NO: " & compsn & vbCrLf, lFontSize)
                objPrinter.PrintText("대  표  자: " & ceoName & vbCrLf, lFontSize)
                objPrinter.PrintText("담  당  자: " & userName & vbCrLf, lFontSize)
                objPrinter.PrintText("담당자  HP: " & g_sUserhp & vbCrLf, lFontSize)
                objPrinter.PrintText("주      소: " & addr1 & addr2 & vbCrLf, lFontSize)
                objPrinter.PrintText("전화  번호: " & cotelno & vbCrLf, lFontSize)
            End If

            If PrtBatVeiw_Opt = "True" Then
                objPrinter.PrintText("================================" & vbCrLf, lFontSize)
                objPrinter.PrintText("   공급받는자   " & vbCrLf, 8 + lFontSize)
                objPrinter.PrintText("================================" & vbCrLf, lFontSize)

                objPrinter.PrintText("공급받는자: " & cname & vbCrLf, lFontSize)
                objPrinter.PrintText("대  표  자: " & ccname & vbCrLf, lFontSize)
                objPrinter.PrintText("주      소: " & caddr1 & caddr2 & vbCrLf, lFontSize)
                objPrinter.PrintText("전화  번호: " & ctelno & vbCrLf, lFontSize)
            End If

            objPrinter.PrintText(" " & vbCrLf, lFontSize)

            objPrinter.PrintText("================================" & vbCrLf, lFontSize)
            objPrinter.PrintText("    판    매    " & vbCrLf, 8 + lFontSize)
            objPrinter.PrintText("================================" & vbCrLf, lFontSize)
            objPrinter.PrintText(" 상품명            수량    단가 " & vbCrLf, lFontSize)
            objPrinter.PrintText(" 바코드                    할인 " & vbCrLf, lFontSize)
            objPrinter.PrintText(" 규격                      금액 " & vbCrLf, lFontSize)
            objPrinter.PrintText("--------------------------------" & vbCrLf, lFontSize)

            pAmount = 0
            SumAmt_t = 0
            SumAmt_p = 0
            SumAmt_m = 0
            SumCnt_p = 0
            sangcnt = 0

            '판매 출력부분
            For i = 0 To Traderdt.Rows.Count - 1
                ''출력할 품목을 계산한다.
                '================================
                If Val(DGTrade.Item(i, COL_E총수량)) >= (0) Then

                    ' A quantity shown as "0" is printed and priced as 1, so a row of 0 at 2,000
                    ' with no discount adds 2,000 rather than 0.
                    Skuapamt = IIf(Trim(DGTrade.Item(i, COL_E총수량).ToString) = "0", "1", DGTrade.Item(i, COL_E총수량).ToString) 'qty
                    price = Trim(DGTrade.Item(i, COL_E단가).ToString)
                    discount = Trim(DGTrade.Item(i, COL_E할일액_수발주구분))
                    ' The amount is added unrounded, so the totals agree with the screen's; it is
                    ' printed rounded. For example, 3 × 1,500 − 200 gives 4,300.
                    pAmount = Skuapamt * price - discount
                    SumAmt_p = SumAmt_p + pAmount
                    ' sangcnt collects quantities from both passes, and returns lower it because
                    ' their quantities are negative; 3 sold and -1 returned give 2.
                    sangcnt = sangcnt + Val(Skuapamt)
                    Sangpum = RPad(DGTrade.Item(i, COL_E상품명).ToString, 9) ''상품코드2칸은 떼고 더이상 밀지 못한다...
                    str3 = RPad(DGTrade.Item(i, COL_E규격).ToString, 11)
                    strTemp = RPad(DGTrade.Item(i, COL_E바코드).ToString, 11)

                    ' Sales rows print the name, a quantity padded to 3 and a price padded to 10;
                    ' the discount and amount follow on the next two lines under the price column.
                    objPrinter.PrintText(Sangpum & " " & (Format(Skuapamt, "")).PadLeft(3) & "" & (Format(price, "#,##0")).PadLeft(10) & vbCrLf, lFontSize)
                    objPrinter.PrintText(strTemp & "" & (Format(discount, "#,##0")).PadLeft(10) & vbCrLf, lFontSize)
                    objPrinter.PrintText(str3 & "" & (Format(pAmount, "#,##0")).PadLeft(10) & vbCrLf, lFontSize)
                    SumCnt_p = SumCnt_p + 1
                End If
            Next i

            If SumCnt_p > 0 Then
                objPrinter.PrintText("--------------------------------" & vbCrLf, lFontSize)
                ' The total line is printed at size 1 whatever the option says, and SumCnt_p
                ' counts rows, not quantity.
                objPrinter.PrintText("판매합계(" & SumCnt_p.ToString.PadLeft(2) & "건):" & (Format(SumAmt_p, "#,##0")).PadLeft(17) & vbCrLf, 1)
                objPrinter.PrintText("================================" & vbCrLf, lFontSize)
            End If

            ' The row counter is reused for the returns pass, so it is reset here; SumAmt_m was
            ' already zeroed before the sales pass.
            SumCnt_p = 0
            '반품 출력부분
            For i = 0 To Traderdt.Rows.Count - 1
                ''출력할 품목을 계산한다.
                '================================
                If Val(DGTrade.Item(i, COL_E총수량)) < 0 Then

                    Skuapamt = IIf(Trim(DGTrade.Item(i, COL_E총수량).ToString) = "0", "1", DGTrade.Item(i, COL_E총수량).ToString) 'qty
                    price = Trim(DGTrade.Item(i, COL_E단가).ToString)
                    discount = Trim(DGTrade.Item(i, COL_E할일액_수발주구분))
                    ' With a negative quantity the amount is negative, so -2 at 1,500 with no
                    ' discount gives -3,000.
                    pAmount = Skuapamt * price - discount
                    SumAmt_m = SumAmt_m + pAmount
                    sangcnt = sangcnt + Val(Skuapamt)

                    Sangpum = RPad(DGTrade.Item(i, COL_E상품명).ToString, 10)
                    str3 = RPad(DGTrade.Item(i, COL_E규격).ToString, 12)
                    strTemp = RPad(DGTrade.Item(i, COL_E바코드).ToString, 12)

                    ' Return rows use 10, 12 and 12 for name, barcode and spec, with a quantity
                    ' padded to 2 and money columns padded to 7.
                    objPrinter.PrintText(Sangpum & " " & (Format(Skuapamt, "")).PadLeft(2) & "  " & "" & (Format(price, "#,##0")).PadLeft(7) & vbCrLf, lFontSize)
                    objPrinter.PrintText(strTemp & " " & (Format(discount, "#,##0")).PadLeft(7) & vbCrLf, lFontSize)
                    objPrinter.PrintText(str3 & " " & (Format(pAmount, "#,##0")).PadLeft(7) & vbCrLf, lFontSize)
                    SumCnt_p = SumCnt_p + 1
                End If
            Next i

            If SumCnt_p > 0 Then
                objPrinter.PrintText("--------------------------------" & vbCrLf, lFontSize)
                objPrinter.PrintText("반품합계(" & SumCnt_p.ToString.PadLeft(2) & "건):" & (Format(SumAmt_m, "#,##0")).PadLeft(17) & vbCrLf, 1)
                objPrinter.PrintText("================================" & vbCrLf, lFontSize)
            End If

            If PrtTotalCnt_Opt = "True" Then
                objPrinter.PrintText("총수량합계: " & (Format(sangcnt, "#,##0")).PadLeft(20) & vbCrLf, lFontSize)
            End If

            If PrtTotalVeiw_Opt = "True" Then
                ' Abs makes the result sales minus returns whatever sign SumAmt_m has; 4,300 and
                ' -3,000 give 1,300.
                SumAmt = SumAmt_p - (Math.Abs(SumAmt_m))
                ' The grand total is printed at size 8 regardless of lFontSize.
                objPrinter.PrintText("합계: " & (Format(SumAmt, "#,##0")).PadLeft(10) & vbCrLf, 8)
                objPrinter.PrintText("--------------------------------" & vbCrLf, lFontSize)
            End If

            If PrtPointVeiw_Opt = "True" Then
                ' Points are looked up by g_sCusTomCode, not by txtCcode, and Val gives 0 if
                ' nothing comes back.
                Cur_Point = Val(GetRecordSVR("customer", "curnpoint", "code = '" & Replace(g_sCusTomCode, "'", "''") & "'"))
                objPrinter.PrintText("누적포인트: " & (Format(Cur_Point, "#,##0")).PadLeft(20) & vbCrLf, lFontSize)
            End If

            If PrtToipVeiw_Opt = "True" Then
                objPrinter.PrintText("당일입금액: " & (Format(ToipAmt, "#,##0")).PadLeft(20) & vbCrLf, lFontSize)
            End If

            If PrtOldMisuVeiw_Opt = "True" Then
                ' The previous receivable adds today's paid-in amount back onto the stored
                ' balance: 30,000 plus 10,500 gives 40,500.
                msmi = curnbalanc + ToipAmt
                objPrinter.PrintText("전  미수액: " & (Format(msmi, "#,##0")).PadLeft(20) & vbCrLf, lFontSize)
            End If
            If PrtNowMisuVeiw_Opt = "True" Then
                ' The current receivable adds both totals with their signs, so 30,000, 4,300 and
                ' -3,000 give 31,300.
                msise = curnbalanc + SumAmt_p + SumAmt_m
                objPrinter.PrintText("현  미수액: " & (Format(msise, "#,##0")).PadLeft(20) & vbCrLf, lFontSize)
            End If

            ' The memo is printed whenever the option is non-empty, with no "True" check.
            If PrintMemo_Opt <> "" Then
                objPrinter.PrintText("================================" & vbCrLf, lFontSize)
                objPrinter.PrintText(PrintMemo_Opt & vbCrLf, lFontSize)
            End If

            If PrtSainVeiw_Opt = "True" Then
                objPrinter.PrintText("================================" & vbCrLf, lFontSize)
                objPrinter.PrintText(vbCrLf, lFontSize)
                objPrinter.PrintText("서명 : " & vbCrLf, 8)
                objPrinter.PrintText(vbCrLf, lFontSize)
                objPrinter.PrintText("================================" & vbCrLf, lFontSize)
            End If

            ' The loop starts at 0 inclusive, so it feeds one more line than the option value: "3"
            ' feeds 4, and an empty or non-numeric value feeds 1.
            For cnt = 0 To Val(PrintBlank_Opt)
                objPrinter.PrintText(vbCrLf, 0)
            Next

        Catch ex As Exception
            ' Any exception is shown here, including one from an empty reply or a short field
            ' list, and the Sub then ends normally.
            MessageBox.Show(ex.Message)
        Finally
            ' This runs on every exit, including shown exceptions, and it waits for printing
            ' to end before the printer is closed.
            objPrinter.WaitUntilPrintEnd()
            objPrinter.Close()
        End Try
    End Sub

End Class
