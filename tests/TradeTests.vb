' 거래내역 (FrmTrade) as FrmMain opens it: the user's sale slips per slip or per day over a date
' range, with the totals row. The sample data holds slips of 2024-05-01 (행복마트, two lines) and
' 2024-05-02 (우리슈퍼, one line).
Public Class TradeTests

    ''' <summary>A sale slip as FrmInput sends it (003, n = 2); each line is product code, name, quantity, price, discount.</summary>
    Private Function SendSale(ByVal ccode As String, ByVal cname As String, ByVal ParamArray lines()() As String) As String
        ' Each slip line is 14 TAB-separated fields in this order; the quantity fills two of them,
        ' and the reply after its leading s is the new slip number.
        Dim sLines As New List(Of String)
        For Each l As String() In lines
            sLines.Add(String.Join(vbTab, {cname, l(1), "", "0", l(2), l(2), l(3), "1", "", ccode, l(0), l(4), "", "0"}))
        Next
        Dim sReply As String = GetSQLResult(g_sLogginID & vbTab & g_sUsercode & vbTab & "003" & vbTab & "2" & vbCr & String.Join(vbCr, sLines))
        Check(sReply.StartsWith("s"), "slip saved: " & sReply)
        Return sReply.Substring(1)
    End Function

    Private Function Rows(ByVal f As FrmTrade) As DataRowCollection
        Return CType(f.DGTradeSearch.DataSource, DataTable).Rows
    End Function

    Public Sub Trade_ListsTheCustomersSlipsOfTodayWithTotals()
        FreshServer()
        Dim menu As FrmMain = LoginToMain()
        ' Totals for 2001: quantity 3 + 2 = 5, amount 3 × 900 + (2 × 1200 − 200) = 2,700 + 2,200 =
        ' 4,900.
        Dim sNo As String = SendSale("2001", "행복마트", {"P001", "컵라면", "3", "900", "0"}, {"P002", "새우과자", "2", "1200", "200"})
        Dim sOther As String = SendSale("2002", "우리슈퍼", {"P003", "사이다", "1", "1800", "0"})
        menu.BtnTrade.PerformClick()
        Dim f As FrmTrade = OpenForm(Of FrmTrade)()

        f.btnCSearch.PerformClick()
        Check(f.pnlCustomer.Visible, "customer pick list")
        Dim customers As DataTable = CType(f.DGCustomer.DataSource, DataTable)
        ' Finds the row of customer 2001 in the pick list, makes it current, then runs the click
        ' handler that copies code and name into the form.
        f.DGCustomer.CurrentCell = New DataGridCell(customers.Rows.IndexOf(customers.Select("코드 = '2001'")(0)), 1)
        CallHidden(f, "DGCustomer_Click", f.DGCustomer, EventArgs.Empty)
        Check(Not f.pnlCustomer.Visible, "pick list closed")
        Same("2001", f.txtCCode.Text)
        Same("행복마트", f.txtCName.Text)

        f.btnSearch.PerformClick()
        Same(3, Rows(f).Count, "two lines and the totals row")
        Same(sNo, Rows(f)(0)("거래번호"))
        Same("P002", Rows(f)(1)("상품코드"))
        Same("합계", Rows(f)(2)("거래번호"))
        Same("5", Rows(f)(2)("총수량"))
        Same("4,900", Rows(f)(2)("합계"), "2,700 + 2,200")
        Check(f.PnlSelect.Visible, "notice shown")
        Pump(g_nTimerTime + 300)
        Check(Not f.PnlSelect.Visible, "notice hidden")

        ' A slip number with customer 2001 still chosen finds nothing, because both conditions
        ' have to match; once 2001 is cleared, the same number finds 우리슈퍼's line.
        f.TxtNewNum.Text = sOther
        f.btnSearch.PerformClick()
        Same(0, Rows(f).Count, "the other customer's slip number finds nothing")
        f.BtnTxtClear2.PerformClick()
        Same("", f.txtCCode.Text, "C clears the customer")
        Same("", f.txtCName.Text)
        f.btnSearch.PerformClick()
        Same(2, Rows(f).Count, "that slip's line and the totals row")
        Same("P003", Rows(f)(0)("상품코드"))

        Dim was As Boolean = f.InputPanel1.Enabled
        f.MenuItem2.PerformClick()
        Same(Not was, f.InputPanel1.Enabled, "키보드")
        f.BtnCls2.PerformClick()
        Check(f.IsDisposed, "닫기 closes")
        Same(0, Messages.Count, String.Join("|", Messages))
    End Sub

    Public Sub PerSlipAndPerDay_OverADateRange_NothingFoundLeavesNoRows()
        ' Runs on the sample data without FreshServer: three lines over 2024-05-01 and 2024-05-02,
        ' totalling quantity 17 and 18,600.
        LoginToMain().BtnTrade.PerformClick()
        Dim f As FrmTrade = OpenForm(Of FrmTrade)()
        f.DTdate1.Value = #5/1/2024#
        f.DTdate2.Value = #5/2/2024#
        f.btnSearch.PerformClick()
        Same(4, Rows(f).Count, "three lines and the totals row")
        Same("17", Rows(f)(3)("총수량"))
        Same("18,600", Rows(f)(3)("합계"))

        ' Per day the rows become 15 and 15,000 for the first day, 3,600 for the second, and the
        ' same 18,600 total.
        f.RBGubun2.Checked = True
        f.btnSearch.PerformClick()
        Same(3, Rows(f).Count, "one row a day and the totals row")
        Same("2024-05-01", Rows(f)(0)("거래일자"))
        Same("15", Rows(f)(0)("총수량"))
        Same("15,000", Rows(f)(0)("합계"))
        Same("2024-05-02", Rows(f)(1)("거래일자"))
        Same("3,600", Rows(f)(1)("합계"))
        Same("18,600", Rows(f)(2)("합계"))

        f.DTdate1.Value = #6/1/2024#
        f.DTdate2.Value = #6/30/2024#
        f.btnSearch.PerformClick()
        ' An empty range gives no rows at all, not even a totals row.
        Same(0, Rows(f).Count, "no sale in June")
        Same(0, Messages.Count, String.Join("|", Messages))
    End Sub

    Public Sub CustomerSearch_WithTheServerDown_PicksNoCustomer()
        LoginToMain().BtnTrade.PerformClick()
        Dim f As FrmTrade = OpenForm(Of FrmTrade)()
        ' The port goes bad after the screen has opened, so only the customer search fails, shows
        ' the transfer-error box and fills in no code.
        SetOptionValue("ServerPort", FreePort())
        f.txtCName.Text = "행복"
        f.btnCSearch.PerformClick()
        Same("전송데이타에 문제가 발생했습니다.", Messages.First())
        Same("", f.txtCCode.Text)
    End Sub
End Class
