' FrmInput (주문/매입/매출 등록) as FrmMain opens it: each job a user does on it, then the rules
' those jobs rest on (merge, stock check, discount kinds, special and multi price, the send format).
Public Class InputTests

    Private Const Head As String = "t" & vbTab & "01" & vbTab & "002" & vbTab

    ''' <summary>A 002 request to the server stand-in, as the program sends its own SQL.</summary>
    Private Function Server(ByVal sql As String, Optional ByVal cols As Integer = 1) As String
        Return GetSQLResult(Head & cols & vbCr & sql)
    End Function

    ''' <summary>Fresh server and login, the options set as FrmOption saves them, then the screen.</summary>
    Private Function Open(ByVal where As Integer, ByVal ParamArray opts() As String) As FrmInput
        FreshServer()
        Return Screen(where, opts)
    End Function

    ''' <summary>Login on the running server, the options, then the screen from the menu.</summary>
    Private Function Screen(ByVal where As Integer, ByVal ParamArray opts() As String) As FrmInput
        For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
            frm.Dispose()
        Next
        Dim menu As FrmMain = LoginToMain()
        For i As Integer = 0 To opts.Length - 1 Step 2
            SetOptionValue(opts(i), opts(i + 1))
        Next
        Select Case where
            Case 0 : menu.BtnOrder.PerformClick()
            Case 1 : menu.BtnBuy.PerformClick()
            Case Else : menu.BtnSale.PerformClick()
        End Select
        Pump()
        Messages.Clear()
        Return OpenForm(Of FrmInput)()
    End Function

    Private Sub Customer(ByVal f As FrmInput, ByVal name As String)
        f.txtCName.Text = name
        CallHidden(f, "txtCName_KeyDown", f.txtCName, New KeyEventArgs(Keys.Enter))
    End Sub

    Private Sub Product(ByVal f As FrmInput, ByVal name As String)
        f.txtPName.Text = name
        CallHidden(f, "txtPName_KeyDown", f.txtPName, New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>Customer, product and quantity, then 저장.</summary>
    Private Sub Line(ByVal f As FrmInput, ByVal name As String, ByVal qty As String, Optional ByVal boxes As String = "")
        Product(f, name)
        f.TxtBoxQnt.Text = boxes
        f.txtQty.Text = qty
        f.BtnSave2.PerformClick()
    End Sub

    Private Function Rows(ByVal f As FrmInput) As DataTable
        Return CType(f.DGTrade.DataSource, DataTable)
    End Function

    Private Function Cell(ByVal f As FrmInput, ByVal row As Integer, ByVal col As Integer) As String
        Return f.DGTrade.Item(row, col).ToString()
    End Function

    ' ---------------------------------------------------------------- jobs

    Public Sub Job1_Where_SetsLayoutAndPriceColumn_BuyRefusedWithBuyPriceHide()
        Dim f As FrmInput = Open(0)
        Check(f.cbDate.Visible AndAlso Not f.cbStorage.Visible AndAlso Not f.TxtDC.Visible AndAlso Not f.btnPrice.Visible, "주문 layout")
        f.i_cbWhere.SelectedIndex = 1
        Check(Not f.cbDate.Visible AndAlso f.cbStorage.Visible AndAlso f.TxtDC.Visible AndAlso Not f.btnPrice.Visible, "매입 layout")
        Customer(f, "한빛")
        Product(f, "컵라면")
        Same("750", f.TxtPrice.Text, "매입 takes buyprice")
        f.i_cbWhere.SelectedIndex = 2
        Check(f.btnPrice.Visible AndAlso f.btnPrice.Text = "결제" AndAlso f.txtCcode.Text = "", "매출 layout, entry cleared")
        Customer(f, "미래")
        Product(f, "컵라면")
        Same("1000", f.TxtPrice.Text, "매출 takes saleprice")

        Server("INSERT INTO priv_menu (menuid, ucode) VALUES (1, '01')")
        f = Screen(2)
        f.i_cbWhere.SelectedIndex = 1
        Check(Messages.Last().StartsWith("매입단가숨김"), "refused: " & Messages.LastOrDefault())
        Same(2, f.i_cbWhere.SelectedIndex, "back to 매출")
    End Sub

    Public Sub Job2_CustomerSearch_PickListOneOrNone_CClears()
        Dim f As FrmInput = Open(2)
        Customer(f, "")
        Check(f.pnlCustomer.Visible, "pick list for several")
        Same(3, CType(f.DGCustomer.DataSource, DataTable).Rows.Count, "sale customers")
        f.DGCustomer.CurrentCell = New DataGridCell(1, 0)
        CallHidden(f, "DGCustomer_Click", f.DGCustomer, EventArgs.Empty)
        Same("2002", f.txtCcode.Text, "picked")
        Same("우리슈퍼", f.txtCName.Text)
        Check(Not f.pnlCustomer.Visible, "list closed")
        f.BtnTxtClear4.PerformClick()
        Same("", f.txtCcode.Text & f.txtCName.Text, "C clears")
        f.txtCName.Text = "행복"
        f.BtnCustom.PerformClick()
        Same("2001", f.txtCcode.Text, "one match taken")
        Customer(f, "없는거래처")
        Same("검색된 거래처가 없습니다", Messages.Single())
    End Sub

    Public Sub Job3_ProductSearch_ListOrOne_SpecialMultiBarcodeSupplierAndSaveAtOnce()
        Dim f As FrmInput = Open(2, "UseMultyPrice", "True", "SelectBoxUse", "True")
        Customer(f, "행복")
        Product(f, "")
        Check(f.pnlProduct.Visible, "pick list for several")
        Same(5, CType(f.DGProduct.DataSource, DataTable).Rows.Count, "products")
        f.DGProduct.CurrentCell = New DataGridCell(2, 0)
        CallHidden(f, "DGProduct_Click", f.DGProduct, EventArgs.Empty)
        Same("P003", f.txtPCode.Text, "picked")
        Same("1800", f.TxtPrice.Text, "listed price")
        Same("기본", f.LabDan.Text)
        Product(f, "컵라면")
        Same("900", f.TxtPrice.Text, "special price of 행복마트")
        Same("특별", f.LabDan.Text)
        Customer(f, "우리")
        Product(f, "새우")
        Same("1100", f.TxtPrice.Text, "tier 1 of 우리슈퍼")
        Same("다중", f.LabDan.Text)
        Product(f, "8800000000012")
        Same("P001", f.txtPCode.Text, "small-pack barcode")
        Same("1", f.TxtBoxQnt.Text, "one pack")
        Same("0", f.txtQty.Text)
        Product(f, "8800000000021")
        Same("P002", f.txtPCode.Text, "box barcode")
        Same("0", f.TxtBoxQnt.Text)
        Product(f, "없는상품")
        Same("상품를 입력해 주십시요", Messages.Single())
        Same("", f.txtPName.Text, "none found: asked again")

        f = Open(1, "SelectJuBuy", "True", "SelectStartSave", "True")
        Product(f, "사이다")
        Same("1002", f.txtCcode.Text, "main supplier filled in")
        Same("대한물산", f.txtCName.Text)
        Same(1, Rows(f).Rows.Count, "saved at once")
        Same("P003", Cell(f, 0, 10))
    End Sub

    Public Sub Job4_Save_MessagesStockMergeTotalDeletePlusMinusGridEditAndBig()
        Dim f As FrmInput = Open(2, "SelectStockMsg", "True", "SelectAddQnt", "True")
        f.BtnDel2.PerformClick()
        Same("삭제 할 데이터가 없습니다.", Messages.Last())
        f.BtnSave2.PerformClick()
        Same("거래처를 입력해 주십시요", Messages.Last())
        Customer(f, "행복")
        f.BtnSave.PerformClick()
        Same("상품를 입력해 주십시요", Messages.Last())
        Product(f, "사이다")
        f.TxtPrice.Text = ""
        f.BtnSave.PerformClick()
        Same("금액을 입력하세요.", Messages.Last())
        Product(f, "사이다")
        f.txtQty.Text = "0"
        f.BtnSave.PerformClick()
        Same("수량을 정확히 입력하세요.", Messages.Last())
        Same(0, Rows(f).Rows.Count, "nothing saved yet")

        Answers.Enqueue(DialogResult.No)
        Line(f, "초코", "6")
        Same("재고가 부족합니다. 그래도 처리하시겠습니까?", Messages.Last())
        Same(0, Rows(f).Rows.Count, "No keeps it out")
        Answers.Enqueue(DialogResult.Yes)
        Line(f, "초코", "6")
        Same(1, Rows(f).Rows.Count, "Yes saves")

        Line(f, "사이다", "2")
        Line(f, "사이다", "3", "1")
        Same(2, Rows(f).Rows.Count, "merged")
        Same("1", Cell(f, 1, 3))
        Same("5", Cell(f, 1, 4))
        Same("17", Cell(f, 1, 5), "1 box of 12 + 5")
        Same("57,600", f.TxtTotal.Text, "6 x 4500 + 17 x 1800")

        f.txtQty.Text = "3"
        f.BtnPlus.PerformClick()
        Same("4", f.txtQty.Text)
        f.BtnMinus.PerformClick()
        f.BtnMinus.PerformClick()
        Same("2", f.txtQty.Text)

        WhenShown("FrmNum", Sub(n)
                                CType(n, FrmNum).TxtNum.Text = "2"
                                CType(n, FrmNum).BtnOK.PerformClick()
                            End Sub)
        f.DGTrade.CurrentCell = New DataGridCell(1, 3)
        Pump()
        Same("2", Cell(f, 1, 3), "boxes edited")
        Same("29", Cell(f, 1, 5), "2 x 12 + 5")

        f.DGTrade.CurrentCell = New DataGridCell(0, 0)
        Answers.Enqueue(DialogResult.Yes)
        f.BtnDel2.PerformClick()
        Same("선택된 전표 자료를 정말로 삭제 하시겠습니까?", Messages.Last())
        Same(1, Rows(f).Rows.Count, "deleted")
        Same("P003", Cell(f, 0, 10))
        Same("52,200", f.TxtTotal.Text)

        f.BtnBig.PerformClick()
        Same(220, f.DGTrade.Height)
        Same("S", f.BtnBig.Text)
        f.BtnBig.PerformClick()
        Same(103, f.DGTrade.Height)
        Same("B", f.BtnBig.Text)
    End Sub

    Public Sub Job4_MoreThanFiftyLines_AreRefused()
        Dim f As FrmInput = Open(2)
        Customer(f, "행복")
        For i As Integer = 1 To 51
            Line(f, "사이다", "1")
        Next
        Same(50, Rows(f).Rows.Count, "lines kept")
        Check(Messages.Last().StartsWith("한번에 처리 할 수 있는 내역은 50건"), Messages.LastOrDefault())
    End Sub

    Public Sub Job5_Send_StoresTheSlipAndClears_EmptySaysSo()
        Dim f As FrmInput = Open(2)
        f.BtnSend2.PerformClick()
        Same("전송 데이타가 없습니다.", Messages.Single())
        Customer(f, "행복")
        Line(f, "사이다", "2")
        Line(f, "생수", "1", "1")
        f.BtnSend2.PerformClick()
        Same("전송 완료 되었습니다", Messages.Last())
        Same(0, Rows(f).Rows.Count, "cleared")
        Same("", f.txtCcode.Text)
        Same("s2001" & vbTab & "P003" & vbTab & "2" & vbTab & "1800" & vbCr & "2001" & vbTab & "P004" & vbTab & "7" & vbTab & "1000" & vbCr, _
             Server("SELECT ccode, pcode, qnt, price FROM sale ORDER BY code", 4))

        f.i_cbWhere.SelectedIndex = 0
        Customer(f, "행복")
        Line(f, "사이다", "3")
        f.BtnSend2.PerformClick()
        Same("s2001" & vbTab & "사이다" & vbCr, Server("SELECT m.ccode, d.pname FROM ordbook_m m, ordbook_d d WHERE m.ordno = d.ordno", 2))
    End Sub

    Public Sub Job6_Receipt_PrintsTheSlipThenSendsIt()
        Dim f As FrmInput = Open(2, "Printer", "0", "PrintPageNum", "1")
        File.Delete(Bluebird.BIP.Printer.Printer.OutputFile)
        Customer(f, "행복")
        Line(f, "사이다", "2")
        f.BtnPnt2.PerformClick()
        Dim sPrint As String = File.ReadAllText(Bluebird.BIP.Printer.Printer.OutputFile)
        Check(sPrint.Contains("공급받는자: 행복마트"), sPrint)
        Check(sPrint.Contains("누적포인트: " & "1,200".PadLeft(20)), "points of the picked customer: " & sPrint)
        Check(sPrint.Contains("3,600"), sPrint)
        Same("전송 완료 되었습니다", Messages.Last())
        Same("s1", Server("SELECT COUNT(*) FROM sale") .TrimEnd(CChar(vbCr)))
    End Sub

    Public Sub Job7_Return_BringsTheSlipBackNegatedAndDatedToday_CancelLeavesIt()
        Dim f As FrmInput = Open(2)
        Customer(f, "행복")
        Line(f, "사이다", "2", "1")
        f.BtnSend2.PerformClick()
        Dim sNo As String = Server("SELECT deallistno FROM sale").Substring(1).TrimEnd(CChar(vbCr))
        Customer(f, "미래")
        Line(f, "생수", "1")
        WhenShown("FrmCancle", Sub(c)
                                   CType(c, FrmCancle).TxtNewNum.Text = sNo
                                   CType(c, FrmCancle).BtnClose.PerformClick()
                               End Sub)
        f.BtnCancle.PerformClick()
        Same(1, Rows(f).Rows.Count, "취소 leaves the screen")
        Same("3001", f.txtCcode.Text)
        WhenShown("FrmCancle", Sub(c)
                                   CType(c, FrmCancle).TxtNewNum.Text = sNo
                                   CType(c, FrmCancle).BtnEnter.PerformClick()
                               End Sub)
        f.BtnCancle.PerformClick()
        Same(2, Rows(f).Rows.Count, "the slip's line added")
        Same("사이다|-1|-2|-14|1800|" & Format(Now, "yyyy-MM-dd") & "|2001|P003", _
             String.Join("|", Cell(f, 1, 1), Cell(f, 1, 3), Cell(f, 1, 4), Cell(f, 1, 5), Cell(f, 1, 6), Cell(f, 1, 8), Cell(f, 1, 9), Cell(f, 1, 10)))
        Same("2001", f.txtCcode.Text)
    End Sub

    Public Sub Job8_CardPayment_NeedsCustomerAndLines_FillsTheLocalSaleAndStartsCardSettle()
        Dim f As FrmInput = Open(2)
        f.btnPrice.PerformClick()
        Same("거래처를 먼저 검색해 주세요", Messages.Last())
        Customer(f, "행복")
        f.btnPrice.PerformClick()
        Same("결제 할 매출 내역이 없습니다.", Messages.Last())
        Line(f, "사이다", "2")
        Line(f, "컵라면", "3")
        Dim before As Integer = CardSettles().Length
        f.btnPrice.PerformClick()
        Same("2001", GetOptionValue("카드결제거래처코드"))
        Same(CLng(2), modDBFunc.GetSQLCount("sale"), "local sale lines")
        Same(CLng(1), modDBFunc.GetSQLCount("(SELECT DISTINCT newnum FROM sale)"), "one number")
        Same("900", modDBFunc.GetRecord("sale", "price", "procode = 'P001'"))
        Same(0, Rows(f).Rows.Count, "screen cleared")
        Dim pad As Process = Nothing
        For i As Integer = 1 To 50
            Pump(200)
            pad = CardSettles().FirstOrDefault()
            If pad IsNot Nothing Then Exit For
        Next
        Check(pad IsNot Nothing, "CardSettle.exe started")
        Pump(3000)
        Check(Not pad.HasExited, "the signature pad stays up")
        pad.Kill()
    End Sub

    Private Function CardSettles() As Process()
        Return Process.GetProcesses().Where(Function(p)
                                                 Try
                                                     Return File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains("CardSettle.exe")
                                                 Catch
                                                     Return False
                                                 End Try
                                             End Function).ToArray()
    End Function

    Public Sub Job9_Menu_InternetKeyboardClose()
        Dim f As FrmInput = Open(2)
        f.MenuItem6.PerformClick()
        Same("인터넷 상태 양호", Messages.Last())
        StopServer()
        f.MenuItem6.PerformClick()
        Same("인터넷 상태 불량!!!", Messages.Last())
        Dim was As Boolean = f.InputPanel1.Enabled
        f.MenuItem4.PerformClick()
        Same(Not was, f.InputPanel1.Enabled, "키보드")
        f.MenuItem5.PerformClick()
        Check(f.IsDisposed, "닫기 closes")
    End Sub

End Class
