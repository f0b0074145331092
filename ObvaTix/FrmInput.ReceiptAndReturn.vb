' Prints a deposit slip on a Bluebird receipt printer and manages the form's trade grid. The grid
' is bound to the shared Traderdt table, and several counts travel through the shared field
' m_RowCount. To reload a cancelled slip, SelectTrade first calls Load_Trader, which builds
' Traderdt's columns once, binds it and clears it. It then calls Refresh_Trader, whose
' Load_Search_Trader adds the slip's rows with quantities negated, and finally IntTotal totals the
' grid. Box and piece edits in the grid go through a number-pad dialog via the shared g_sNum and
' g_bNumView.
Partial Public Class FrmInput
    Inherits System.Windows.Forms.Form

		'매입/매출 TEMP DataTABLE

	Private Sub Blue_Print1300_Big_Rec()

		' The printer object is created before the lookups. Any Exit Sub inside the Try, including
		' one after a failed Open, still runs the Finally, which calls WaitUntilPrintEnd and Close
		' on it.
		Dim printer As Bluebird.BIP.Printer.Printer = New Bluebird.BIP.Printer.Printer
		Dim sNewNum As String = ""
		Dim nPrelen As Long
		Dim aFuncData(2) As Byte
		Dim dSumQty, dHapPrice As Double
		Dim dQty, dTepPrice, dSumP, dSumD As Double
		Dim nCntVVIP As Integer
		Dim k As Integer
		Dim nMaxline As Integer
		Dim dMPoint As Double
		Dim dTPoint As Double

		Dim sName, sceoname, saddr11, saddr12, stelno1, scompsn As String	'공급자
		Dim sName11, sceoname11, saddr111, saddr112, stelno11 As String	'공급받는사람
		Dim sTemp As String
		Dim sSql As String
		Dim stemp2 As String
		Dim columns() As String
		Dim nRow As Integer
		Dim sGetRtn As String

		Dim sName1, scompname, sceoname1, saddr1, saddr2, stelno As String	'매출
		Dim sName0, sceoname0, saddr01, saddr02, stelno0 As String	'매입

		Dim dRealqnt, dSum As Double
		Dim dBalance, dSumBalance As Double

		sSql = ""
		dSumQty = 0
		dHapPrice = 0
		dSum = 0
		dSumBalance = 0

		Try
			'=================================================================
			' 공급자
			'=================================================================
			sSql = ""
			' Each request sends a first line of login id, user code, "002" and a query number,
			' separated by tabs and ended by vbCr, followed by the SQL. A reply starting with "e"
			' means failure. Otherwise its first character is a status prefix, stripped before the
			' tab split.
			sSql = sSql & g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "7" & vbCr
			sSql += " SELECT u.name, o.compname,  o.ceoname,  o.addr1,  o.addr2,  o.telno1, o.compsn "
			sSql += " FROM local_user AS u "
			sSql += " LEFT JOIN office AS o ON u.ocode = o.code "
			sSql += " WHERE u.code = '" & Replace(g_sUsercode, "'", "''") & "' "

            sGetRtn = GetSQLResult(sSql)
            If sGetRtn.Substring(0, 1) <> "e" Then
                sGetRtn = sGetRtn.Substring(1)
                columns = sGetRtn.Split(vbTab)
                ' The person printed as 담당자 comes from g_sUsernm, and the supplier block uses
                ' columns 1 to 6 of the reply.
                sName = g_sUsernm
                sName11 = columns(1)
                sceoname11 = columns(2)
                saddr111 = columns(3)
                saddr112 = columns(4)
                stelno11 = columns(5)
                scompsn = columns(6)
            Else
                MessageBox.Show("통신 상태가 좋지 못합니다.")
                Exit Sub
            End If

            '=================================================================
			' 공급받는자
			'=================================================================
			'레지스터에서 값을 입력시킨다.

			sSql = ""
			sSql = sSql & g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "7" & vbCr
			sSql += " SELECT compname, ceoname, addr1, addr2, telno1, curn_baln_buy, curn_baln_sale "
			sSql += " FROM customer "
			sSql += " WHERE code= '" + Replace(txtCcode.Text, "'", "''") + "'"

			sGetRtn = GetSQLResult(sSql)
			If sGetRtn.Substring(0, 1) <> "e" Then
				sGetRtn = sGetRtn.Substring(1)
				columns = sGetRtn.Split(vbTab)
				sName1 = columns(0)
				sceoname1 = columns(1)
				saddr1 = columns(2)
				saddr2 = columns(3)
				stelno = columns(4)
				' The receivable is the sale balance minus the buy balance. For example, a sale
				' balance of 50,000 and a buy balance of 10,000 give 40,000.
				dBalance = Val(columns(6)) - Val(columns(5))
			Else
                MessageBox.Show("통신 상태가 좋지 못합니다.")
                Exit Sub
            End If

			' nPrelen is the option argument passed to most PrintText calls. Section headings add
			' 8 to it.
			If PrintFont_Opt = "True" Then
				nPrelen = 1
			Else
				nPrelen = 0
			End If

			If Not printer.Open(0) Then
				MessageBox.Show("Open Error")
				Exit Sub
			End If

			printer.SetDensity(4)
			printer.SetLineSpacing(24)

			printer.RegisterFontType(2)
            printer.PrintText(PrintTitle_Opt + vbCrLf, 58)
            printer.PrintText(" " + vbCrLf, nPrelen)
			printer.PrintText("발행  일시: " & Format(Now(), "yyyy-MM-dd HH:mm:ss") & vbCrLf, nPrelen)
            printer.PrintText("================================" + vbCrLf, nPrelen)
            printer.PrintText("   공  급  자   " + vbCrLf, 8 + nPrelen)
			printer.PrintText("================================" + vbCrLf, nPrelen)
            printer.PrintText("공  급  자: " + sName11 + vbCrLf, nPrelen)
			printer.PrintText("사업자  NO: " + scompsn + vbCrLf, nPrelen)
			printer.PrintText("대  표  자: " + sceoname11 + vbCrLf, nPrelen)
			printer.PrintText("담  당  자: " + sName + vbCrLf, nPrelen)
			printer.PrintText("담당자  HP: " + g_sUserhp + vbCrLf, nPrelen)
			printer.PrintText("주      소: " + saddr111 + saddr112 + vbCrLf, nPrelen)
			printer.PrintText("전화  번호: " + stelno11 + vbCrLf, nPrelen)
			printer.PrintText("================================" + vbCrLf, nPrelen)
            printer.PrintText("   공급받는자   " + vbCrLf, 8 + nPrelen)
			printer.PrintText("================================" + vbCrLf, nPrelen)
			printer.PrintText("공급받는자: " + sName1 + vbCrLf, nPrelen)
			printer.PrintText("대  표  자: " + sceoname1 + vbCrLf, nPrelen)
			printer.PrintText("주      소: " + saddr1 + saddr2 + vbCrLf, nPrelen)
			printer.PrintText("전화  번호: " + stelno + vbCrLf, nPrelen)
            printer.PrintText(" " + vbCrLf, nPrelen)

            printer.PrintText("================================" + vbCrLf, nPrelen)
            printer.PrintText("    입금내역    " + vbCrLf, 8 + nPrelen)
            printer.PrintText("================================" + vbCrLf, nPrelen)
            printer.PrintText("  입금일자     입금액   할인액  "& vbCrLf , nPrelen)
            printer.PrintText("--------------------------------" + vbCrLf, nPrelen)

            Dim stmp1 As String
            Dim stmp2 As String
            Dim idxj As Integer

            Dim dbHInPrice As Double
			Dim dbDiPrice As Double

			' The row count comes from the shared m_RowCount, so it must hold DGReceive's row
			' count when this runs.
			For idxj = 0 To m_RowCount - 1
				stmp1 = Trim(DGReceive.Item(idxj, COL_입급일자).ToString)
				dbHInPrice = Val(CurrenceNum(Trim(DGReceive.Item(idxj, COL_입금액).ToString)))
				dbDiPrice = Val(CurrenceNum(Trim(DGReceive.Item(idxj, COL_할인액).ToString)))

				' dSumD collects discounts and dSumP collects payment plus discount. Rows of
				' 10,000 with a 500 discount and 5,000 with no discount give dSumD 500 and dSumP
				' 15,500.
				dSumD = dSumD + dbDiPrice

				dSumP = dSumP + dbHInPrice + dbDiPrice
				printer.PrintText(" " + stmp1 + MFormat(dbHInPrice).PadLeft(11) + MFormat(dbDiPrice).PadLeft(8) + vbCrLf, nPrelen)
			Next
			printer.PrintText("--------------------------------" + vbCrLf, nPrelen)
			' dSumP minus dSumD is the sum of the payments alone: 15,000 in the example above.
			printer.PrintText("합계: " + Format(dSumP - dSumD, "#,##0").PadLeft(10) + vbCrLf, 8)

            printer.PrintText(" " + vbCrLf, nPrelen)

			printer.PrintText("--------------------------------" + vbCrLf, nPrelen)
			If PrtPointVeiw_Opt = "True" Then
				dMPoint = Val(GetRecordSVR("customer", "curnpoint", "code = '" & Replace(g_sCusTomCode, "'", "''") & "'"))
                printer.PrintText("누적포인트: " + Format(dMPoint, "#,##0").PadLeft(20) + vbCrLf, nPrelen)
            End If

			' The stored balance is treated as already reduced by this receipt, discounts
			' included. The earlier balance is therefore dBalance + dSumP, for example 40,000 +
			' 15,500 = 55,500.
			printer.PrintText("전  미수액: " + Format(dBalance + dSumP, "#,##0").PadLeft(20) + vbCrLf, nPrelen)
			printer.PrintText("현  미수액: " + Format(dBalance, "#,##0").PadLeft(20) + vbCrLf, nPrelen)

			If PrintMemo_Opt <> "" Then
				printer.PrintText("================================" + vbCrLf, nPrelen)
				printer.PrintText(PrintMemo_Opt + vbCrLf, nPrelen)
			End If
			printer.PrintText("================================" + vbCrLf, nPrelen)

            printer.PrintText(vbCrLf, nPrelen)
            printer.PrintText("서명 : " + vbCrLf, 8)
            printer.PrintText(vbCrLf, nPrelen)

			printer.PrintText("================================" + vbCrLf, nPrelen)
			' The loop runs from 0 to the option's value, so it feeds the option's value plus one
			' blank lines. An empty or non-numeric option gives Val 0, which is one line.
			For k = 0 To CInt(Val(PrintBlank_Opt))
				printer.PrintText(vbCrLf, 0)
			Next

		Catch ex As Exception
			MessageBox.Show(ex.Message)
		Finally
			' Waits for the job to finish before closing; an error in the Try is shown first, and
			' this is the only cleanup.
			printer.WaitUntilPrintEnd()
			printer.Close()
		End Try
	End Sub

	''' <summary>
	''' Runs when the trade grid's current cell moves. A box or piece cell opens the number pad,
	''' writes the entered value back and recomputes the row's total quantity as boxes times the
	''' product's packqnt plus pieces. It then refreshes the totals.
	''' </summary>
	Private Sub DGTrade_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGTrade.CurrentCellChanged

		Dim nCnt As Integer
		Dim dSum As Double
		Dim nRow, nCol As Integer
		Dim dPackqnt As Double
		Dim sPcode As String

		nCnt = i_cbWhere.SelectedIndex
		' When i_cbWhere's first entry is selected, grid clicks are ignored entirely.
		If nCnt = 0 Then Exit Sub

		nRow = DGTrade.CurrentCell.RowNumber
		nCol = DGTrade.CurrentCell.ColumnNumber

		' A row past Traderdt's last line is the desktop grid's new-row line (hiding it with the view's
		' AllowNew = False makes Mono's DataGrid drop the first line added), so it is left alone.
		If nRow > -1 And nRow < Traderdt.Rows.Count Then
			' The product code is read first because both branches look up packqnt with it.
			sPcode = DGTrade.Item(nRow, COL_E상품코드)
			dSum = Val(DGTrade.Item(nRow, COL_E낱개수량))

			Select Case nCol
				Case COL_E박스수량  '박스
					' When g_bNumView is True, the cell's current value is loaded into g_sNum
					' before the dialog. When it is False, g_sNum is used as it stands. The flag
					' is set back to True at the end of each branch.
					If g_bNumView = True Then
						g_sNum = DGTrade.Item(nRow, COL_E박스수량).ToString
						My.Forms.FrmNum.ShowDialog()
					End If
					' The total is recomputed only when the entry differs from the cell. With
					' g_sNum "3", packqnt 12 and 5 pieces, the total becomes 3 * 12 + 5 = 41.
					If DGTrade.Item(nRow, COL_E박스수량) <> g_sNum Then
						dPackqnt = Val(GetRecordSVR("product_m", "packqnt", "code = '" & Replace(sPcode, "'", "''") & "' "))	'규격
						DGTrade.Item(nRow, COL_E총수량) = Val(g_sNum) * dPackqnt + Val(DGTrade.Item(nRow, COL_E낱개수량))	'총수량
					End If
					' The cell is overwritten with the numeric value even when unchanged, so text
					' such as "03" is stored as 3.
					DGTrade.Item(nRow, COL_E박스수량) = Val(g_sNum)
					DGCustomer.Focus()
					g_bNumView = True
				Case COL_E낱개수량 '낱개
					If g_bNumView = True Then
						g_sNum = DGTrade.Item(nRow, COL_E낱개수량).ToString
						My.Forms.FrmNum.ShowDialog()
					End If
					If DGTrade.Item(nRow, COL_E낱개수량) <> g_sNum Then
						dPackqnt = Val(GetRecordSVR("product_m", "packqnt", "code = '" & Replace(sPcode, "'", "''") & "' "))	'규격
						DGTrade.Item(nRow, COL_E총수량) = Val(DGTrade.Item(nRow, COL_E박스수량)) * dPackqnt + Val(g_sNum)	'총수량
					End If
					DGTrade.Item(nRow, COL_E낱개수량) = Val(g_sNum)
					DGCustomer.Focus()
					g_bNumView = True
				Case Else
			End Select
			' The form's totals are recalculated over every row of Traderdt after each edit.
			IntTotal(Traderdt.Rows.Count)
		End If
    End Sub

    Private Sub BtnPoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPoint.Click
        g_dRecepMoney = Val(txtInprice.Text)
        ' Points to save are taken from the amount as it stands now, typed or from the number pad.
        g_dSavePoint = RoundArith(g_dRecepMoney * (g_dPointPecent / 100), 0)
        ' Current points are read from the server on every click, so the dialog shows the stored
        ' value rather than a cached one.
        g_dCurnpoint = Val(GetRecordSVR("customer", "curnpoint", "code = '" & Replace(g_sCusTomCode, "'", "''") & "'"))
        My.Forms.FrmPoint.TxtPointPecent.Text = g_dPointPecent
        My.Forms.FrmPoint.TxtOldPnt.Text = g_dCurnpoint
        My.Forms.FrmPoint.TxtSavePnt.Text = g_dSavePoint
        My.Forms.FrmPoint.TxtUsePnt.Text = "0"
        ' The projected total is old points plus saved points minus used points, which start at 0.
        ' For example, 1,200 + 450 - 0 = 1,650.
        My.Forms.FrmPoint.TxtTotalPnt.Text = g_dCurnpoint + g_dSavePoint - 0
        My.Forms.FrmPoint.ShowDialog()
    End Sub

    ''' <summary>
    ''' Fills DGProduct with products matching the typed name. The match count is stored in the
    ''' shared m_RowCount, replacing whatever count it held before.
    ''' </summary>
    Private Sub BtnProSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Cursor.Current = Cursors.WaitCursor
        m_RowCount = 0
        m_RowCount = Load_Pro(DGProduct, txtPName.Text)
        Cursor.Current = Cursors.Default
        MessageSelect()
    End Sub
    ''' <summary>
    ''' Shows PnlSelect at a fixed position and starts Timer1 with the configured interval. Any
    ''' exception is swallowed so the caller continues.
    ''' </summary>
    Private Sub MessageSelect()
        Dim ex As Exception
        Try
            PnlSelect.Location = New System.Drawing.Point(50, 114)
            PnlSelect.Visible = True
            Timer1.Interval = g_nTimerTime
            Timer1.Enabled = True
        Catch ex
        End Try

    End Sub
    ''' <summary>
    ''' Reports the result of Internet_TEST in a message box.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        If Internet_TEST() = False Then
            MsgBox("인터넷 상태 불량!!!")
        Else
            MsgBox("인터넷 상태 양호")
        End If
    End Sub

    ''' <summary>
    ''' m_bOk and m_sNewNum are read only after FrmCancle closes. The slip is reloaded only when
    ''' m_bOk is True.
    ''' </summary>
    Private Sub BtnCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancle.Click
        My.Forms.FrmCancle.ShowDialog()
        If m_bOk = True Then
            SelectTrade(m_sNewNum)
        End If

    End Sub

    ''' <summary>
    ''' The order matters. Load_Trader must clear and bind Traderdt before Refresh_Trader adds rows,
    ''' and IntTotal must run last so it sees the added rows.
    ''' </summary>
    Private Sub SelectTrade(ByVal sNewNum As String)

        Cursor.Current = Cursors.WaitCursor
        Load_Trader(DGTrade, dataset, Traderdt)
        Refresh_Trader(sNewNum)
        IntTotal(Traderdt.Rows.Count)

        Cursor.Current = Cursors.Default
        MessageSelect()
    End Sub
    ''' <summary>
    ''' m_RowCount is reset to 0 first, so it stays 0 if the load reports nothing.
    ''' </summary>
    Private Sub Refresh_Trader(ByVal sNewNum As String)

        Cursor.Current = Cursors.WaitCursor
        m_RowCount = 0
        m_RowCount = Load_Search_Trader(DGTrade, sNewNum)
        Cursor.Current = Cursors.Default
    End Sub
	''' <summary>
	''' Appends the rows of the sale slip sNewNum, charged to the current user, to Traderdt with
	''' quantities and discount negated. Returns the new row count, or 0 on error or an empty reply.
	''' </summary>
	Private Function Load_Search_Trader(ByRef DG1 As DataGrid, ByVal sNewNum As String) As Integer

		Dim sSql As String
		Dim sGetRtn As String
		Dim columns() As String
		Dim currData As DataRow

		Dim delimStr As String
        Dim delimiter As String
        Dim words() As String
        Dim nRow As Integer

        Try
			sSql = ""
			' This request uses query number "14". The 14 selected columns are read back by the
			' COL_E indexes, so their order must match those constants.
			sSql = sSql & g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "14" & vbCr
			sSql += " SELECT "
			sSql += " c.compname "	'company name
			sSql += ", p.name "	'trading name
			sSql += ", s.pnorm "	'standard
			sSql += ", s.boxqnt "	'box qnt
			sSql += ", s.piceqnt "	'ea qnt
			sSql += ", s.qnt "	'toal qnt
			sSql += ", s.price "	'price
			sSql += ", s.scode "	'storage code
			' The literal 0 and 1 columns keep later fields in the positions that the COL_E
			' indexes expect.
			sSql += ", 0 "	'recently buy price
            sSql += ", s.ccode "    'Customer code
            sSql += ", s.pcode "    'Product code
			sSql += ", s.dc "
			sSql += ", p.bcode "	'Barcode
			sSql += ", 1 "	' salebuy 수발주구분
            sSql += " FROM sale as s, product_m as p, customer as c "
            sSql += " WHERE s.pcode = p.code "
			sSql += " AND s.ccode = c.code "
			sSql += " AND s.deallistno = '" & Replace(sNewNum, "'", "''") & "' "
            sSql += " AND s.charge = '" + Replace(g_sUsercode, "'", "''") + "' "

            sGetRtn = GetSQLResult(sSql)
            ' On an error reply, 0 rows are reported and Traderdt is left as Load_Trader cleared
            ' it.
            If sGetRtn.Substring(0, 1) = "e" Then
                MessageBox.Show("전송데이타에 문제가 발생했습니다.")
                Return 0
            End If

            ' A bare "s" reply means no rows. The function then falls through and returns the
            ' default 0.
            If sGetRtn <> "s" Then
                sGetRtn = sGetRtn.Substring(1)
                ' The trailing vbCr is removed so the split does not yield an empty last record.
                If Strings.Right(sGetRtn, 1) = vbCr Then
                    sGetRtn = Strings.Left(sGetRtn, Len(sGetRtn) - 1)
                End If

                words = sGetRtn.Split(vbCr)
                For nRow = 0 To words.Length - 1
                    delimiter = vbTab
                    columns = words(nRow).Split(delimiter)
                    currData = Traderdt.NewRow()
                    currData(COL_E거래처명) = IIf(IsDBNull(columns(COL_E거래처명)), "", columns(COL_E거래처명))
                    currData(COL_E상품명) = IIf(IsDBNull(columns(COL_E상품명)), "", columns(COL_E상품명))
                    currData(COL_E규격) = IIf(IsDBNull(columns(COL_E규격)), "", columns(COL_E규격))
                    ' Quantities and the discount are negated so the reloaded cancelled slip enters
                    ' as a reversal, e.g. 3 boxes read back become -3.
                    currData(COL_E박스수량) = -Val(columns(COL_E박스수량))
                    currData(COL_E낱개수량) = -Val(columns(COL_E낱개수량))
                    currData(COL_E총수량) = -Val(columns(COL_E총수량))
                    currData(COL_E단가) = IIf(IsDBNull(columns(COL_E단가)), "", columns(COL_E단가))
                    currData(COL_E창고코드_주문일자) = IIf(IsDBNull(columns(COL_E창고코드_주문일자)), "", columns(COL_E창고코드_주문일자))
                    ' The processing date is set to today rather than the original slip's date.
                    currData(COL_E처리일자_납품예정일자) = Format(Now(), "yyyy-MM-dd")
                    currData(COL_E거래처코드) = IIf(IsDBNull(columns(COL_E거래처코드)), "", columns(COL_E거래처코드))
                    currData(COL_E상품코드) = IIf(IsDBNull(columns(COL_E상품코드)), "", columns(COL_E상품코드))
                    currData(COL_E할일액_수발주구분) = -Val(columns(COL_E할일액_수발주구분))
                    currData(COL_E바코드) = IIf(IsDBNull(columns(COL_E바코드)), "", columns(COL_E바코드))
                    currData(COL_E특별단가적용) = "0"
                    ' The customer boxes are rewritten for every row, so the last row's customer
                    ' is the one shown.
                    Me.txtCName.Text = IIf(IsDBNull(columns(COL_E거래처명)), "", columns(COL_E거래처명))
                    Me.txtCcode.Text = IIf(IsDBNull(columns(COL_E거래처코드)), "", columns(COL_E거래처코드))
                    'Add the row to the rows collection.
					Traderdt.Rows.Add(currData)
				Next

				' The grid is rebound and restyled so the added rows appear with the trade layout.
				DG1.DataSource = Traderdt

				DG_Degign(DG1)
				CreateStyleTrader(DG1)
				Return Traderdt.Rows.Count
			End If
		Catch
			MsgBox("매입/매출 그리드 표시 오류")
		End Try
	End Function
	''' <summary>
	''' Makes sure dt has its 14 string columns, binds it to the grid, applies the trade styles and
	''' empties its rows.
	''' </summary>
	Private Sub Load_Trader(ByRef DG1 As DataGrid, ByRef dataset As DataSet, ByRef dt As DataTable)
		Try
			' The columns are added once; a later call (반품) keeps them and only clears the rows.
			If dt.Columns.Count <= 0 Then
				'Tempt DataTabl에 Colum를 추가시킨다.
				dt.Columns.Add(New DataColumn("거래처명", GetType(System.String)))
				dt.Columns.Add(New DataColumn("상품명", GetType(System.String)))
				dt.Columns.Add(New DataColumn("규격", GetType(System.String)))
				dt.Columns.Add(New DataColumn("박스", GetType(System.String)))
				dt.Columns.Add(New DataColumn("낱개", GetType(System.String)))
				dt.Columns.Add(New DataColumn("총수량", GetType(System.String)))
				dt.Columns.Add(New DataColumn("단가", GetType(System.String)))
				dt.Columns.Add(New DataColumn("창고", GetType(System.String)))
				dt.Columns.Add(New DataColumn("일자", GetType(System.String)))
				dt.Columns.Add(New DataColumn("거래처코드", GetType(System.String)))
				dt.Columns.Add(New DataColumn("상품코드", GetType(System.String)))
				dt.Columns.Add(New DataColumn("수발주구분", GetType(System.String)))
				dt.Columns.Add(New DataColumn("바코드", GetType(System.String)))
				dt.Columns.Add(New DataColumn("특별단가지정", GetType(System.String)))
				' The table joins the dataset only on the first call, when the columns are
				' created. Later calls skip this.
				dataset.Tables.Add(dt)
			End If
			DG1.DataSource = dt

			DG_Degign(DG1)
			CreateStyleTrader(DG1)
			' The rows are cleared after binding and styling, so the grid keeps its layout but
			' shows no lines until rows are added.
			dt.Clear()

		Catch ex As Exception
		End Try
	End Sub
End Class
