' Prints the current trade slip on a Bluebird receipt printer, sets up that printer's serial link,
' and keeps the form's in-memory trade lines. SellBuy_Save checks the entry fields. It then either
' merges the quantity into an existing line through IntProCheck or appends a new row to Traderdt.
' After that it refreshes the total with IntTotal and shows the saved panel through MesaageSave.
' i_cbWhere_SelectedIndexChanged switches between order, purchase and sale modes by setting
' m_eBSG, m_sTblnm and m_iPricenm and showing the matching controls; SellBuy_Save, IntTotal and
' Blue_print all read that mode to decide what the shared column COL_E할일액_수발주구분 holds. Blue_print
' queries the server for supplier, customer and today's receipts, then prints the lines read back
' from DGTrade.
Partial Public Class FrmInput
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the printer and fetches three tab-separated replies from the server. It then prints
    ''' the header blocks, one line per grid row, the totals and trailing blank lines. A failed
    ''' query shows a message and stops before anything is printed.
    ''' </summary>
    Private Sub Blue_print()
        Dim dBeMisuAmt As Double    '전미수금액
        Dim dpAmount As Double      '당일입금액
        Dim tmpStr As String = ""
        Dim i As Integer
        Dim i_sprice, dSum_sprice, dTotgeaek As Double
        Dim sql As String
        Dim Result As String
        Dim pem_email, rem_deal, cem_deal, we_deal, ad_deal, tel_deal As String
        Dim prs_deal, pem_deal, ad1_deal, ad2_deal, ctel_deal As String
        Dim s_price, s_item_name As String
        Dim pf As Long
        Dim buf As Byte()
        Dim s_ui As String

        Dim m_Pt As Bluebird.BIP.Printer.Printer
        m_Pt = New Bluebird.BIP.Printer.Printer

        buf = New Byte(2) {}

        s_ui = ""

        Try
            If Not (m_Pt.Open(0)) Then
                MessageBox.Show("Open Error")
                Exit Sub
            End If

            sql = ""
            ' Each request starts with the login ID, the user code, "002" and a number that
            ' differs per query, separated by tabs and ended by a carriage return, followed by the
            ' SQL text; single quotes in user values are doubled before being inlined.
            sql = sql & g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "6" & vbCr
            sql = sql & " SELECT u.name, o.compname,  o.ceoname,  o.addr1,  o.addr2,  o.telno1 FROM local_user AS u "
            sql = sql & " LEFT JOIN office AS o ON u.ocode = o.code WHERE u.code = '" & Replace(g_sUsercode, "'", "''") & "' "
            Result = GetSQLResult(sql)

            ' A reply starting with "e" is treated as failure; otherwise its first character is
            ' dropped and the rest split on tabs, so fields come back in SELECT order. An empty
            ' reply makes Substring throw, which lands in the Catch below.
            If Result.Substring(0, 1) <> "e" Then
                Result = Result.Substring(1, Result.Length - 1)
                Dim Temp = Result.Split(CType(vbTab, Char))
                pem_email = Temp(0)
                rem_deal = Temp(1)
                cem_deal = Temp(2)
                we_deal = Temp(3)
                ad_deal = Temp(4)
                tel_deal = Temp(5)

            Else
                MessageBox.Show("통신 상태가 좋지 못합니다.")
                Exit Sub
            End If

            '거래처 상세정보
            sql = ""
            sql = sql & g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "7" & vbCr
            sql = sql & " SELECT compname, ceoname, addr1, addr2,  telno1, curn_baln_buy, curn_baln_sale FROM customer "
            sql = sql & " WHERE code= '" & Replace(txtCcode.Text, "'", "''") & "'"
            Result = GetSQLResult(sql)

            If Result.Substring(0, 1) <> "e" Then
                Result = Result.Substring(1, Result.Length - 1)
                Dim Temp = Result.Split(CType(vbTab, Char))
                prs_deal = Temp(0)
                pem_deal = Temp(1)
                ad1_deal = Temp(2)
                ad2_deal = Temp(3)
                ctel_deal = Temp(4)
                ' Previous outstanding balance is curn_baln_sale minus curn_baln_buy, converted
                ' implicitly from the reply strings; e.g. 80,000 − 30,000 = 50,000.
                dBeMisuAmt = Temp(6) - Temp(5)
            Else
                MessageBox.Show("통신 상태가 좋지 못합니다.")
                Exit Sub
            End If

            '입금내역   
            sql = ""
            sql = sql & g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "2" & vbCr
            sql = sql & " SELECT SUM(amount) AS sprice, SUM(dc) as dc FROM receive "
            sql = sql & " WHERE ccode = '" & Replace(txtCcode.Text, "'", "''") & "'"
            sql = sql & " AND ocode = " & g_nOcode
            ' Limited to today's date, so only receipts posted today for this customer and office
            ' are summed.
            sql = sql & " AND dealdate = '" & Format$(Now, "yyyy-MM-dd") & "' "

            Result = GetSQLResult(sql)

            If Result.Substring(0, 1) <> "e" Then
                Result = Result.Substring(1, Result.Length - 1)
                Dim Temp = Result.Split(CType(vbTab, Char))
                ' Today's deposit counts discounts too, and Val turns a non-numeric field into 0;
                ' e.g. 10,000 paid with a 500 discount gives 10,500.
                dpAmount = Val(Temp(0)) + Val(Temp(1))

            Else
                MessageBox.Show("통신 상태가 좋지 못합니다.")
                Exit Sub
            End If


            ' pf is added to every style argument below, so the font option shifts body lines and,
            ' through 8 + pf, the section headings together.
            If PrintFont_Opt = "True" Then
                pf = 1
            Else
                pf = 0
            End If

            m_Pt.SetDensity(4)
            m_Pt.SetLineSpacing(24)
            m_Pt.RegisterFontType(2)

            ' Print options are stored as strings and compared with "True"; in order mode the
            ' title is fixed, otherwise the configured title text is printed.
            If PrtTitleVeiw_Opt = "True" Then
                If m_eBSG = enmBuySellGubun.BSG_주문 Then
                    m_Pt.PrintText("주 문 서" & vbCrLf, 58)
                Else
                    m_Pt.PrintText(PrintTitle_Opt & vbCrLf, 58)
                End If
            End If

            m_Pt.PrintText(" " & vbCrLf, pf)
            If PrtDateVeiw_Opt = "True" Then
                m_Pt.PrintText("발행  일시: " & Format$(Now, "yyyy-MM-dd HH:mm:ss") & vbCrLf, pf)
            End If

            If PrtGongVeiw_Opt = "True" Then
                m_Pt.PrintText("================================" & vbCrLf, pf)
                m_Pt.PrintText("   공  급  자   " & vbCrLf, 8 + pf)
                m_Pt.PrintText("================================" & vbCrLf, pf)
                m_Pt.PrintText("공  급  자: " & rem_deal & vbCrLf, pf)
                m_Pt.PrintText("대  표  자: " & cem_deal & vbCrLf, pf)
                m_Pt.PrintText("담  당  자: " & pem_email & vbCrLf, pf)
                m_Pt.PrintText("담당자  HP: " & g_sUserhp & vbCrLf, pf)
                m_Pt.PrintText("주      소: " & we_deal & ad_deal & vbCrLf, pf)
                m_Pt.PrintText("전화  번호: " & tel_deal & vbCrLf, pf)
            End If

            If PrtBatVeiw_Opt = "True" Then
                m_Pt.PrintText("================================" & vbCrLf, pf)
                m_Pt.PrintText("   공급받는자   " & vbCrLf, 8 + pf)
                m_Pt.PrintText("================================" & vbCrLf, pf)
                m_Pt.PrintText("공급받는자: " & prs_deal & vbCrLf, pf)
                m_Pt.PrintText("대  표  자: " & pem_deal & vbCrLf, pf)
                m_Pt.PrintText("주      소: " & ad1_deal & ad2_deal & vbCrLf, pf)
                m_Pt.PrintText("전화  번호: " & ctel_deal & vbCrLf, pf)
            End If
            m_Pt.PrintText("================================" & vbCrLf, pf)
            m_Pt.PrintText("   판      매   " & vbCrLf, 8 + pf)
            m_Pt.PrintText("================================" & vbCrLf, pf)
            m_Pt.PrintText(" 상품명/규격       수량    소계 " & vbCrLf, pf)
            m_Pt.PrintText("--------------------------------" & vbCrLf, pf)

            i_sprice = 0
            dSum_sprice = 0
            dTotgeaek = 0

            ' Lines are read back from the grid, one per Traderdt row; a blank total quantity is
            ' printed and priced as 1.
            For i = 0 To Traderdt.Rows.Count - 1
                tmpStr = IIf(Trim(DGTrade(i, COL_E총수량).ToString) = "", "1", DGTrade(i, COL_E총수량).ToString)
                s_price = Trim(DGTrade(i, COL_E단가).ToString)

                ' Line amount is quantity times unit price less the line's discount, e.g.
                ' 3 × 500 − 100 = 1,400; in orders column 11 holds the 수주/발주 flag instead. It is
                ' added unrounded, so the total agrees with the screen's (IntTotal).
                i_sprice = CDbl(tmpStr) * CDbl(s_price) - IIf(m_eBSG = enmBuySellGubun.BSG_주문, 0, Val(DGTrade(i, COL_E할일액_수발주구분).ToString))
                dSum_sprice = dSum_sprice + i_sprice
                dTotgeaek = dTotgeaek + Val(tmpStr)
                '소계    
                s_item_name = RPad(DGTrade(i, COL_E상품명).ToString & "/" & DGTrade(i, COL_E규격).ToString, 8)

                m_Pt.PrintText(s_item_name & " " & tmpStr.PadLeft(5) & _
                Format(i_sprice, "#,##0").PadLeft(10) & vbCrLf, pf)

            Next

            m_Pt.PrintText("================================" & vbCrLf, pf)

            If PrtTotalCnt_Opt = "True" Then
                m_Pt.PrintText("총수량합계: " & Format(dTotgeaek, "#,##0").PadLeft(20) & vbCrLf, pf)
            End If

            If PrtTotalVeiw_Opt = "True" Then
                ' The sum line is printed with style 8 alone, without pf.
                m_Pt.PrintText("합계: " & Format(dSum_sprice, "#,##0").PadLeft(10) & vbCrLf, 8)
                m_Pt.PrintText("--------------------------------" & vbCrLf, pf)
            End If

            If PrtPointVeiw_Opt = "True" Then
                Dim iGetPoint As Double
                ' Accumulated points are looked up by g_sCusTomCode, not by the customer code in
                ' txtCcode.
                iGetPoint = Val(GetRecordSVR("customer", "curnpoint", "code = '" & Replace(g_sCusTomCode, "'", "''") & "'"))
                m_Pt.PrintText("누적포인트: " & Format(iGetPoint, "#,##0").PadLeft(20) & vbCrLf, pf)
            End If

            If PrtToipVeiw_Opt = "True" Then
                m_Pt.PrintText("당일입금액: " & Format(dpAmount, "#,##0").PadLeft(20) & vbCrLf, pf)
            End If

            ' Previous outstanding adds today's deposit back to the stored balance, and current
            ' outstanding adds this slip's total to it; with a 50,000 balance, a 10,500 deposit
            ' and a 1,400 slip they print 60,500 and 51,400.
            If PrtOldMisuVeiw_Opt = "True" Then
                m_Pt.PrintText("전  미수액: " & Format(dBeMisuAmt + dpAmount, "#,##0").PadLeft(20) & vbCrLf, pf)
            End If

            If PrtNowMisuVeiw_Opt = "True" Then
                m_Pt.PrintText("현  미수액: " & Format(dBeMisuAmt + dSum_sprice, "#,##0").PadLeft(20) & vbCrLf, pf)
            End If

            If PrintMemo_Opt <> "" Then
                m_Pt.PrintText("================================" & vbCrLf, pf)
                m_Pt.PrintText(PrintMemo_Opt & vbCrLf, pf)
            End If

            If PrtSainVeiw_Opt = "True" Then
                m_Pt.PrintText("================================" & vbCrLf, pf)
                m_Pt.PrintText(vbCrLf, pf)   '공란
                m_Pt.PrintText("서명 : " & vbCrLf, 8)
                m_Pt.PrintText(vbCrLf, pf)   '공란
                m_Pt.PrintText("================================" & vbCrLf, pf)
            End If

            ' Feeds Val(PrintBlank_Opt) + 1 blank lines because the loop includes both ends: "3"
            ' gives four lines and an empty option gives one.
            For i = 0 To Val(PrintBlank_Opt)
                m_Pt.PrintText(vbCrLf, 0)
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' Finally runs on every way out of the Try, including the Exit Sub after a failed
            ' query, so the printer waits for pending output and is closed each time.
            m_Pt.WaitUntilPrintEnd()
            m_Pt.Close()

        End Try

    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Only hides the print panel; the printer connection is left as it is.
        pnlPrint.Visible = False
    End Sub


    ''' <summary>
    ''' Closes any open printer connection, then reopens it with the port, baud rate and DTR setting
    ''' picked in the three combo boxes and reports Init_Printer's result.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim port As String
        Dim Br As Integer
        Dim Dtr As Boolean

        Dim bClose As Boolean
        Dim iInitResult As Integer
        Dim result As String = ""

        bClose = Close_Printer()
        ' COM3 remains the port when nothing is selected, because no Case matches index -1; Br and
        ' Dtr keep 0 and False in the same situation.
        port = "COM3:"

        '포트
        Select Case m_cboCtrlSetPort.SelectedIndex
            Case 0
                port = "COM1:"
            Case 1
                port = "COM2:"
            Case 2
                port = "COM3:"
            Case 3
                port = "COM4:"
            Case 4
                port = "COM5:"
            Case 5
                port = "COM6:"
            Case 6
                port = "COM7:"
            Case 7
                port = "COM8:"
            Case 8
                port = "COM9:"
            Case 9
                port = "COM10:"
        End Select
        'Baud
        Select Case m_cboCtrlBaud.SelectedIndex
            Case 0
                Br = 9600
            Case 1
                Br = 19200
            Case 2
                Br = 38400
            Case 3
                Br = 57600
            Case 4
                Br = 115200
        End Select
        'Protocol
        Select Case m_cboCtrlProtocol.SelectedIndex
            Case 0
                Dtr = True
            Case 1
                Dtr = False
        End Select

        iInitResult = Init_Printer(port, Br, Dtr)

        ' Maps Init_Printer's return code to a message; any code not listed leaves the message
        ' empty.
        Select Case iInitResult
            Case 1 '성공
                result = "Success"
            Case -1
                result = "Already opened"
            Case -2
                result = "Unable to open the port"
            Case -3
                result = "Unable to configure the serial port"
            Case -4
                result = "Unable to set the timeout parameters"
            Case -5
                result = "No response from printer"
        End Select

        MessageBox.Show(result)
    End Sub


    ''' <summary>
    ''' Adds the item in the entry fields as a trade line, or merges it into an existing line for
    ''' the same product, then refreshes the total and shows the saved notice; every validation
    ''' failure exits before Traderdt changes.
    ''' </summary>
    Private Sub SellBuy_Save()
        Dim tmpPCode, tmpBarCode As String
        Dim dPcakQnt, dProcQntOrg, dQnt, dProcamount, dDCKindProc As Double
        Dim iDCKindProc, iStorcode, iStock As Integer
        Dim newRow As System.Data.DataRow
        Dim dStock As Long
        Dim sSPYN As String

        iDCKindProc = 0
        ' The storage number is the numeric prefix of the selected entry up to its first space: "3
        ' Main" gives InStr 2, Left "3 " and Val 3; an entry with no space yields 0.
        iStorcode = InStr(cbStorage.SelectedItem, " ") '선택 창고 
        iStock = Val(Strings.Left(cbStorage.SelectedItem, iStorcode)) '선택한 창고의 인덱스 번호 넘버

        Try
            Cursor.Current = Cursors.WaitCursor
            ' Refuses to add once 50 lines already exist.
            If Traderdt.Rows.Count >= 50 Then
                MsgBox("한번에 처리 할 수 있는 내역은 50건 입니다. 현재 50건을 초과 하였습니다.")
                Exit Sub
            End If

            If txtCcode.Text = "" Then '거래처 체크
                MessageBox.Show("거래처를 입력해 주십시요")
                Exit Sub
            End If

            If txtPCode.Text = "" Then '상품 체크
                MessageBox.Show("상품를 입력해 주십시요")
                Exit Sub
            End If

            If TxtPrice.Text = "" Then '금액 체크
                MessageBox.Show("금액을 입력하세요.")
                Exit Sub
            End If

            ' IntProCheck returns True when it has already added the quantities to a matching row,
            ' and then no new row is built; the refresh steps after this If run either way.
            If Not IntProCheck(txtPCode.Text, Val(TxtBoxQnt.Text), Val(txtQty.Text)) Then
                dProcQntOrg = Val(TxtBoxQnt.Text)
                dQnt = Val(txtQty.Text)
                tmpPCode = txtPCode.Text
                dPcakQnt = Val(GetRecordSVR("product_m", "packqnt", "code = '" & Replace(tmpPCode, "'", "''") & "' "))

                tmpBarCode = Replace(GetRecordSVR("product_m", "bcode", "code = '" & Replace(tmpPCode, "'", "''") & "' "), Chr(13), "")
                ' Total units are boxes times the product's pack quantity plus loose units, e.g. 2
                ' × 12 + 3 = 27.
                dProcamount = dProcQntOrg * dPcakQnt + dQnt

                ' Discount mode 0 takes the entered amount as is; mode 1 treats it as per unit, so
                ' 27 units at 50 give 1,350; any other mode leaves the discount 0.
                If SelectDCKind_Opt = 0 Then
                    dDCKindProc = Val(TxtDC.Text)
                ElseIf SelectDCKind_Opt = 1 Then
                    dDCKindProc = dProcamount * Val(TxtDC.Text)
                End If

                ' Stock is checked only in sale mode with the warning option on; a shortfall only
                ' asks, with No as the default button, and Yes goes on with the save.
                If i_cbWhere.SelectedIndex = 2 Then ' 매출 재고 체크해야 한다.
                    If SelectStockMsg_Opt = "True" Then  '매출
                        iStorcode = InStr(cbStorage.SelectedItem, " ") '선택 창고 
                        iStock = Val(Strings.Left(cbStorage.SelectedItem, iStorcode)) '선택한 창고의 인덱스 번호 넘버
                        '/// 여기에서 서버 DB 접근해서 창고 재고가 충분 한지 물어 본다.
                        dStock = Val(GetRecordSVR("invn_real", "qnt", "pcode = '" & Replace(tmpPCode, "'", "''") & "' AND scode = " & iStock & " AND ocode = " & g_nOcode))
                        If dStock < dProcamount Then
                            If MessageBox.Show("재고가 부족합니다. 그래도 처리하시겠습니까?", "재고부족", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub
                        End If
                    End If
                End If

                ' A zero total quantity is rejected only after the stock check, so the stock
                ' prompt can appear first.
                If dProcamount = 0 Then
                    MessageBox.Show("수량을 정확히 입력하세요.")
                    Exit Sub
                End If

                If SelectSPPrice_Opt = "True" Then
                    '장터 특별 할인 적용함 
                    sSPYN = "1"
                Else
                    sSPYN = "0"
                End If
                '/// 여기서 특별단가(장터) 적용 할 것인지 체크 해서 sSPYN 에 값을 세팅 한다. 
                '/// 1 = 적용, "0" = 미적용

                newRow = Traderdt.NewRow()
                newRow(COL_E거래처명) = txtCName.Text
                newRow(COL_E상품명) = txtPName.Text
                newRow(COL_E규격) = txtPNorm.Text
                newRow(COL_E박스수량) = dProcQntOrg            '2.묶음수량
                newRow(COL_E낱개수량) = dQnt                  '3.단품수량
                newRow(COL_E총수량) = dProcamount           '4.합계수량  = 묶음수량*묶음갯수 + 단품수량
                newRow(COL_E단가) = TxtPrice.Text         '7.단가
                ' In order mode the two shared columns hold the order and delivery dates from the
                ' pickers; otherwise they hold the storage number and today's date.
                If i_cbWhere.SelectedIndex = 0 Then
                    newRow(COL_E창고코드_주문일자) = Format(m_picker1.Value, "yyyy-MM-dd")
                    newRow(COL_E처리일자_납품예정일자) = Format(m_picker2.Value, "yyyy-MM-dd")
                Else
                    newRow(COL_E창고코드_주문일자) = iStock                '8.창고 번화
                    newRow(COL_E처리일자_납품예정일자) = Format(Today, "yyyy-MM-dd") '날짜 
                End If
                newRow(COL_E거래처코드) = txtCcode.Text          '9.
                newRow(COL_E상품코드) = txtPCode.Text        '상품코드

                If i_cbWhere.SelectedIndex = 0 Then '주문서 필요한 데이터가 달른데 서버에서 값을 읽지 않고
                    '그리드의 값을 읽어서 처리 하는 구조 이므로...
                    If cbDate.SelectedIndex = 0 Then
                        newRow(COL_E할일액_수발주구분) = "1"
                    ElseIf cbDate.SelectedIndex = 1 Then
                        newRow(COL_E할일액_수발주구분) = "0"
                    End If
                Else
                    newRow(COL_E할일액_수발주구분) = dDCKindProc        '10. 할일 금액
                End If
                newRow(COL_E바코드) = tmpBarCode
                newRow(COL_E특별단가적용) = sSPYN
                Traderdt.Rows.Add(newRow)
            End If

            cleartext(False) '처리후에 초기화 시킴
            IntTotal(Traderdt.Rows.Count) '큰 데이터 에서의 사용은 문제가 많을 듯하다.
            MesaageSave()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' The wait cursor is reset here on every exit, including the validation Exit Sub
            ' paths.
            Cursor.Current = Cursors.Default
        End Try

    End Sub
    '/// <PARAM-/> :  
    '         상품 코드 
    '/// <COMMENT-/> : 
    '         제품에 대한 코드 값을 확인하고 같으면 수량만 증가
    '         제품 코드 하나에 한가지의 포장 단위 수량은 통일 이므로 
    '/// </summary>

    Private Function IntProCheck(ByVal sPcode As String, ByVal iBoxqnt As Integer, ByVal iQnt As Integer) As Boolean
        ' Returns False without looking when the merge option is "False", so the caller then
        ' always appends a new row. Otherwise it finds the first row whose product code matches,
        ' adds the box and loose quantities to it and recomputes that row's total from a freshly
        ' fetched pack quantity.
        Dim idx As Integer
        Dim sCode As String
        Dim TempCheck As Boolean
        Dim tmpPackqnt As Integer
        TempCheck = False

        If SelectAddQnt_Opt = "False" Then
            Return TempCheck
        End If

        Try
            For idx = 0 To Traderdt.Rows.Count - 1
                sCode = DGTrade(idx, COL_E상품코드).ToString
                If sCode = sPcode Then
                    If iBoxqnt <> 0 Then
                        DGTrade(idx, COL_E박스수량) = Val(DGTrade(idx, COL_E박스수량)) + iBoxqnt ' 박스
                    End If
                    If iQnt <> 0 Then
                        DGTrade(idx, COL_E낱개수량) = Val(DGTrade(idx, COL_E낱개수량)) + iQnt 'ea
                    End If
                    tmpPackqnt = Val(GetRecordSVR("product_m", "packqnt", "code = '" & Replace(sPcode, "'", "''") & "' "))
                    ' Total units are rebuilt from the updated counts: a row holding 2 boxes and 3
                    ' units of a 12-pack, given 1 more box, becomes 3 × 12 + 3 = 39.
                    DGTrade(idx, COL_E총수량) = DGTrade(idx, COL_E박스수량) * tmpPackqnt + Val(DGTrade(idx, COL_E낱개수량))
                    TempCheck = True
                    Exit For
                End If
            Next
        Catch ex As Exception ' 전체 예외처리상태
            MsgBox(ex.Message)
            ' On any error the caller sees False and goes on to build a new row.
            TempCheck = False
        End Try

        Return TempCheck

    End Function

    '/// <PARAM-/> :  그리드 visible 된 숫자  
    '/// <COMMENT-/> : 합계 금액을 구한다. 
    '/// </summary>
    Private Sub IntTotal(ByVal RowCount As Integer)

        ' Sums quantity × unit price minus discount over the first RowCount grid rows into
        ' TxtTotal; an empty grid shows 0 without looping. In order mode the discount stays 0,
        ' because the shared column holds the 수주/발주 flag there.
        Dim i As Integer = 0
        Dim Price, dAmount, dDCKindVal As Double
        Dim iDCKindVal As Long

        iDCKindVal = 0
        Price = 0
        dAmount = 0
        dDCKindVal = 0
        If DGTrade.VisibleRowCount = 0 Then
            TxtTotal.Text = 0
            Exit Sub
        End If

        Try
            For i = 0 To RowCount - 1
                ' The quantity is assigned to a Long, so it is rounded to a whole number before
                ' the multiplication.
                iDCKindVal = Val(DGTrade(i, COL_E총수량).ToString)   '수량
                Price = Val(DGTrade(i, COL_E단가).ToString) '금액
                If i_cbWhere.SelectedIndex <> 0 Then
                    dDCKindVal = Val(DGTrade(i, COL_E할일액_수발주구분).ToString) '할일금
                End If
                dAmount = dAmount + iDCKindVal * Price - dDCKindVal
            Next
            TxtTotal.Text = MFormat(dAmount)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub MesaageSave()
        Try
            ' Shows the saved notice panel at a fixed position and starts Timer1 with g_nTimerTime
            ' milliseconds as its interval.
            PnlSave.Location = New Point(50, 114)
            PnlSave.Visible = True
            Timer1.Interval = g_nTimerTime
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    Private Sub FrmInput_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Up Then
        End If
        If e.KeyCode = Keys.Down Then
        End If
        If e.KeyCode = Keys.Left Then
        End If
        If e.KeyCode = Keys.Right Then
        End If

        If e.KeyCode = Keys.Enter Then
        End If

    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Me.Close()
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        ' Each click flips the input panel between enabled and disabled.
        If InputPanel1.Enabled Then
            InputPanel1.Enabled = False
        Else
            InputPanel1.Enabled = True
        End If
    End Sub

    Private Sub i_cbWhere_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles i_cbWhere.SelectedIndexChanged
        '2006.08.02
        If i_cbWhere.SelectedIndex = 1 Then
            If BUYPRICEHIDE_Opt = True Then
                MsgBox("매입단가숨김(특정화면) 처리가 되어 있어서 매입등록을 할 수 없는 유저입니다.")
                i_cbWhere.SelectedIndex = 2
                Exit Sub
            End If
        End If

        ' Entry fields are cleared before the mode-specific controls are set up.
        cleartext(True)

        ' Each mode sets the price number, m_eBSG and the table name; order and sale both use the
        ' "sale" table. Only order mode shows the date controls and hides storage and discount,
        ' which matches what SellBuy_Save stores in the shared columns.
        Select Case i_cbWhere.SelectedIndex
            Case 0 '주문
                PnlTrade.BackColor = Color.FromArgb(255, 255, 192) '열이 상품 의 배경 색을 변환 색이 변하면서 주문
                '/// 2005-01-04
                m_iPricenm = 2
                m_eBSG = enmBuySellGubun.BSG_주문
                m_sTblnm = "sale"               '/// 테이블 명 지정 sale로 일단 처리
                btnPrice.Visible = False     '/// 금액 버튼은 잠시 막는다.
                cbDate.Visible = True
                dtPDate.Visible = True
                ' Starting at index 0 makes new order lines carry "1" in the shared column until
                ' cbDate is changed.
                cbDate.SelectedIndex = 0
                m_picker1.Visible = True
                m_picker2.Visible = False
                cbStorage.Visible = False
                TxtDC.Visible = False
                LabDC.Visible = False
                txtCName.Focus()
            Case 1 ' 매입
                PnlTrade.BackColor = Color.FromArgb(247, 219, 215) '열이 상품 의 배경 색을 변환 색이 변하면서 매입
                '/// 2005-01-04
                m_iPricenm = 3
                m_eBSG = enmBuySellGubun.BSG_매입
                m_sTblnm = "buy"      '/// 테이블 명 지정
                ' The button is relabelled but stays hidden in purchase mode.
                btnPrice.Text = "출금"  '/// 결제 버튼이 출금 버튼으로 바뀐다.
                btnPrice.Visible = False     '/// 금액 버튼은 잠시 막는다.
                cbDate.Visible = False
                dtPDate.Visible = False
                m_picker1.Visible = False
                m_picker2.Visible = False
                cbStorage.Visible = True
                TxtDC.Visible = True
                LabDC.Visible = True
                txtCName.Focus()
            Case 2 ' 매출
                PnlTrade.BackColor = Color.FromArgb(199, 230, 199) '열이 상품 의 배경 색을 변환 색이 변하면서 매출
                '/// 2005-01-04
                m_iPricenm = 4
                m_eBSG = enmBuySellGubun.BSG_매출
                m_sTblnm = "sale"      '/// 테이블 명 지정
                btnPrice.Text = "결제"
                btnPrice.Visible = True
                cbDate.Visible = False
                dtPDate.Visible = False
                m_picker1.Visible = False
                m_picker2.Visible = False
                cbStorage.Visible = True
                TxtDC.Visible = True
                LabDC.Visible = True
                txtCName.Focus()
        End Select
    End Sub

End Class
