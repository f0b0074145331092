' FrmInput (주문/매입/매출 등록) as FrmMain opens it: each job a user does on it, then the rules
' those jobs rest on (merge, stock check, discount kinds, special and multi price, the send format).
Public Class InputTests
    ' Today's slips only; the sample data holds older ones.
    Private Shared ReadOnly TODAY As String = " WHERE dealdate = '" & Format(Now, "yyyy-MM-dd") & "'"

    Private Const Head As String = "t" & vbTab & "01" & vbTab & "002" & vbTab

    ''' <summary>A 002 request to the server stand-in, as the program sends its own SQL.</summary>
    Private Function Server(ByVal sql As String, Optional ByVal cols As Integer = 1) As String
        ' cols is how many columns the reply should carry. For example, Server("SELECT ccode,
        ' amount FROM receive", 2) is expected to return "s2001", a tab, "15000" and vbCr. The
        ' default of 1 fits COUNT(*) and single-column selects.
        Return GetSQLResult(Head & cols & vbCr & sql)
    End Function

    ''' <summary>Fresh server and login, the options set as FrmOption saves them, then the screen.</summary>
    Private Function Open(ByVal where As Integer, ByVal ParamArray opts() As String) As FrmInput
        FreshServer()
        Return Screen(where, opts)
    End Function

    ''' <summary>Login on the running server, the options, then the screen from the menu.</summary>
    Private Function Screen(ByVal where As Integer, ByVal ParamArray opts() As String) As FrmInput
        ' Every open form is disposed first, from a copied list because disposing changes
        ' OpenForms. This lets Single() in LoginToMain find only the new FrmMain and lets OpenForm
        ' pick the new FrmInput.
        For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
            frm.Dispose()
        Next
        ' LoginToMain runs FreshLocal, which rewrites Options.txt for the current ServerPort and
        ' releases the mutex. The options in opts are therefore set only after the login.
        Dim menu As FrmMain = LoginToMain()
        ' opts holds key/value pairs read two at a time, so an odd count would fail on opts(i +
        ' 1).
        For i As Integer = 0 To opts.Length - 1 Step 2
            SetOptionValue(opts(i), opts(i + 1))
        Next
        ' 0 presses BtnOrder, 1 presses BtnBuy and any other value presses BtnSale. These match
        ' the i_cbWhere indexes the tests use: 0 주문, 1 매입, 2 매출.
        Select Case where
            Case 0 : menu.BtnOrder.PerformClick()
            Case 1 : menu.BtnBuy.PerformClick()
            Case Else : menu.BtnSale.PerformClick()
        End Select
        Pump()
        ' Messages is emptied so that the Single(), First() and Count checks in the tests only see
        ' what came after the screen opened.
        Messages.Clear()
        ' If the menu button opened no FrmInput, this returns Nothing and the test fails at its
        ' first use of f.
        Return OpenForm(Of FrmInput)()
    End Function

    Private Sub Customer(ByVal f As FrmInput, ByVal name As String)
        f.txtCName.Text = name
        ' The Enter key goes through the private KeyDown handler, as a user's Enter would. The
        ' tests show one match filling txtCcode and txtCName, several showing pnlCustomer, and
        ' none showing a message.
        CallHidden(f, "txtCName_KeyDown", f.txtCName, New KeyEventArgs(Keys.Enter))
    End Sub

    Private Sub Product(ByVal f As FrmInput, ByVal name As String)
        f.txtPName.Text = name
        ' As with Customer, Enter runs the product search: an empty name lists all products, and a
        ' barcode finds its product and may fill TxtBoxQnt and txtQty (Job3).
        CallHidden(f, "txtPName_KeyDown", f.txtPName, New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>Product, quantity, discount and a typed price if given, then 저장.</summary>
    Private Sub Line(ByVal f As FrmInput, ByVal name As String, ByVal qty As String, Optional ByVal boxes As String = "", Optional ByVal dc As String = "", Optional ByVal price As String = "")
        ' The search comes first because it overwrites TxtPrice and may fill the quantity fields.
        ' A typed price and the quantities are set after it, and an empty boxes clears any box
        ' count a barcode left.
        Product(f, name)
        If price <> "" Then f.TxtPrice.Text = price
        f.TxtBoxQnt.Text = boxes
        f.txtQty.Text = qty
        f.TxtDC.Text = dc
        ' BtnSave2 saves the line. When SelectStockMsg asks about stock, the answer comes from the
        ' Answers queue, so a test enqueues it before calling Line.
        f.BtnSave2.PerformClick()
    End Sub

    Private Function Rows(ByVal f As FrmInput) As DataTable
        ' The grid's DataSource is the slip's DataTable, so its row count is the number of lines
        ' saved so far.
        Return CType(f.DGTrade.DataSource, DataTable)
    End Function

    Private Function Cell(ByVal f As FrmInput, ByVal row As Integer, ByVal col As Integer) As String
        ' The assertions read the cells by column: 1 name, 3 boxes, 4 pieces, 5 total pieces, 6
        ' price, 8 date, 9 customer code, 10 product code, 11 discount.
        Return f.DGTrade.Item(row, col).ToString()
    End Function

    ' ---------------------------------------------------------------- jobs

    Public Sub Job1_Where_SetsLayoutAndPriceColumn_BuyRefusedWithBuyPriceHide()
        ' Open(0) comes in through BtnOrder, so the screen starts in 주문 with cbDate shown and the
        ' storage, discount and payment controls hidden.
        Dim f As FrmInput = Open(0)
        Check(f.cbDate.Visible AndAlso Not f.cbStorage.Visible AndAlso Not f.TxtDC.Visible AndAlso Not f.btnPrice.Visible, "주문 layout")
        Customer(f, "미래")
        Product(f, "컵라면")
        ' The price is taken when the product is searched. After cbDate changes, the product must
        ' be searched again, and it then shows 750 instead of 1000.
        Same("1000", f.TxtPrice.Text, "수주 takes saleprice")
        f.cbDate.SelectedIndex = 1
        Product(f, "컵라면")
        Same("750", f.TxtPrice.Text, "발주 takes buyprice")
        ' Changing i_cbWhere relays the open screen in place, without a new FrmInput.
        f.i_cbWhere.SelectedIndex = 1
        Check(Not f.cbDate.Visible AndAlso f.cbStorage.Visible AndAlso f.TxtDC.Visible AndAlso Not f.btnPrice.Visible, "매입 layout")
        Customer(f, "한빛")
        Product(f, "컵라면")
        Same("750", f.TxtPrice.Text, "매입 takes buyprice")
        f.i_cbWhere.SelectedIndex = 2
        ' Switching to 매출 also empties the customer entry, as the empty txtCcode shows.
        Check(f.btnPrice.Visible AndAlso f.btnPrice.Text = "결제" AndAlso f.txtCcode.Text = "", "매출 layout, entry cleared")
        Customer(f, "미래")
        Product(f, "컵라면")
        Same("1000", f.TxtPrice.Text, "매출 takes saleprice")

        ' After this priv_menu row for ucode '01' is added, a fresh login and screen are opened.
        ' The change to 매입 is then refused with a 매입단가숨김 message, and the combo returns to index
        ' 2.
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
        ' Three sale customers are expected from an empty search. Row 1 of the list is 2002 우리슈퍼.
        Same(3, CType(f.DGCustomer.DataSource, DataTable).Rows.Count, "sale customers")
        ' DataGridCell takes row then column. The click handler takes the customer of the current
        ' row.
        f.DGCustomer.CurrentCell = New DataGridCell(1, 0)
        CallHidden(f, "DGCustomer_Click", f.DGCustomer, EventArgs.Empty)
        Same("2002", f.txtCcode.Text, "picked")
        Same("우리슈퍼", f.txtCName.Text)
        Check(Not f.pnlCustomer.Visible, "list closed")
        ' The C button empties both the code and the name.
        f.BtnTxtClear4.PerformClick()
        Same("", f.txtCcode.Text & f.txtCName.Text, "C clears")
        f.txtCName.Text = "행복"
        ' BtnCustom searches as Enter does. A single match is taken directly, with no list.
        f.BtnCustom.PerformClick()
        Same("2001", f.txtCcode.Text, "one match taken")
        Customer(f, "없는거래처")
        Same("검색된 거래처가 없습니다", Messages.Single())
    End Sub

    Public Sub Job3_ProductSearch_ListOrOne_SpecialMultiBarcodeSupplierAndSaveAtOnce()
        ' UseMultyPrice lets tier prices (다중) apply. With SelectBoxUse on, barcodes below fill the
        ' box field.
        Dim f As FrmInput = Open(2, "UseMultyPrice", "True", "SelectBoxUse", "True")
        Customer(f, "행복")
        Product(f, "")
        Check(f.pnlProduct.Visible, "pick list for several")
        Same(6, CType(f.DGProduct.DataSource, DataTable).Rows.Count, "products")
        f.DGProduct.CurrentCell = New DataGridCell(2, 0)
        CallHidden(f, "DGProduct_Click", f.DGProduct, EventArgs.Empty)
        Same("P003", f.txtPCode.Text, "picked")
        Same("1800", f.TxtPrice.Text, "listed price")
        Same("기본", f.LabDan.Text)
        ' LabDan names the price kind that was taken: 기본 for the listed price, 특별 for the
        ' customer's special price and 다중 for a tier price.
        Product(f, "컵라면")
        Same("900", f.TxtPrice.Text, "special price of 행복마트")
        Same("특별", f.LabDan.Text)
        Customer(f, "우리")
        Product(f, "새우")
        Same("1100", f.TxtPrice.Text, "tier 1 of 우리슈퍼")
        Same("다중", f.LabDan.Text)
        ' By the test's own labels, a small-pack barcode sets one pack and 0 pieces, while a box
        ' barcode leaves boxes at 0.
        Product(f, "8800000000012")
        Same("P001", f.txtPCode.Text, "small-pack barcode")
        Same("1", f.TxtBoxQnt.Text, "one pack")
        Same("0", f.txtQty.Text)
        Product(f, "8800000000021")
        Same("P002", f.txtPCode.Text, "box barcode")
        Same("0", f.TxtBoxQnt.Text)
        ' When nothing matches, the program asks for a product and clears the typed name.
        Product(f, "없는상품")
        Same("상품를 입력해 주십시요", Messages.Single())
        Same("", f.txtPName.Text, "none found: asked again")

        ' With SelectJuBuy, the product's main supplier is filled in as the customer. With
        ' SelectStartSave, the line is saved as soon as the product is found, so no BtnSave2 click
        ' is needed.
        f = Open(1, "SelectJuBuy", "True", "SelectStartSave", "True")
        Product(f, "사이다")
        Same("1002", f.txtCcode.Text, "main supplier filled in")
        Same("대한물산", f.txtCName.Text)
        Same(1, Rows(f).Rows.Count, "saved at once")
        Same("P003", Cell(f, 0, 10))
    End Sub

    Public Sub Job4_Save_MessagesStockMergeTotalDeletePlusMinusGridEditAndBig()
        ' SelectStockMsg turns on the stock question and SelectAddQnt turns on merging lines of
        ' the same product. Both are tested below.
        Dim f As FrmInput = Open(2, "SelectStockMsg", "True", "SelectAddQnt", "True")
        ' The validation messages come in this order: nothing to delete, then customer, product,
        ' price and quantity. Each is checked before anything is saved.
        f.BtnDel2.PerformClick()
        Same("삭제 할 데이터가 없습니다.", Messages.Last())
        f.BtnSave2.PerformClick()
        Same("거래처를 입력해 주십시요", Messages.Last())
        Customer(f, "행복")
        f.BtnSave.PerformClick()
        Same("상품를 입력해 주십시요", Messages.Last())
        Product(f, "사이다")
        ' The search filled the price, so it is emptied here to reach the price message.
        f.TxtPrice.Text = ""
        f.BtnSave.PerformClick()
        Same("금액을 입력하세요.", Messages.Last())
        Product(f, "사이다")
        f.txtQty.Text = "0"
        f.BtnSave.PerformClick()
        Same("수량을 정확히 입력하세요.", Messages.Last())
        Same(0, Rows(f).Rows.Count, "nothing saved yet")

        ' The answer is queued before the click that asks. No keeps the 초코 line out and the later
        ' Yes saves it.
        Answers.Enqueue(DialogResult.No)
        Line(f, "초코", "6")
        Same("재고가 부족합니다. 그래도 처리하시겠습니까?", Messages.Last())
        Same(0, Rows(f).Rows.Count, "No keeps it out")
        Answers.Enqueue(DialogResult.Yes)
        Line(f, "초코", "6")
        Same(1, Rows(f).Rows.Count, "Yes saves")

        ' With merging on, the second 사이다 line adds into the first. Boxes become 1 and pieces 2 +
        ' 3 = 5, so the total is one box of 12 plus 5, which is 17.
        Line(f, "사이다", "2")
        Line(f, "사이다", "3", "1")
        Same(2, Rows(f).Rows.Count, "merged")
        Same("1", Cell(f, 1, 3))
        Same("5", Cell(f, 1, 4))
        Same("17", Cell(f, 1, 5), "1 box of 12 + 5")
        ' 6 x 4500 for 초코 is 27,000, and 17 x 1800 is 30,600, which together give 57,600.
        Same("57,600", f.TxtTotal.Text, "6 x 4500 + 17 x 1800")

        ' Plus and minus step txtQty by one, so 3 goes to 4 and then to 2.
        f.txtQty.Text = "3"
        f.BtnPlus.PerformClick()
        Same("4", f.txtQty.Text)
        f.BtnMinus.PerformClick()
        f.BtnMinus.PerformClick()
        Same("2", f.txtQty.Text)

        ' The handler is registered before the cell change. Moving to the boxes column (3) opens
        ' FrmNum, and the handler answers 2 with OK.
        WhenShown("FrmNum", Sub(n)
                                CType(n, FrmNum).TxtNum.Text = "2"
                                CType(n, FrmNum).BtnOK.PerformClick()
                            End Sub)
        f.DGTrade.CurrentCell = New DataGridCell(1, 3)
        Pump()
        Same("2", Cell(f, 1, 3), "boxes edited")
        ' The line's total pieces are recomputed from the edited boxes: 2 x 12 + 5 = 29.
        Same("29", Cell(f, 1, 5), "2 x 12 + 5")

        ' Row 0 is the 초코 line. After Yes, only P003 is left, and 29 x 1800 gives 52,200.
        f.DGTrade.CurrentCell = New DataGridCell(0, 0)
        Answers.Enqueue(DialogResult.Yes)
        f.BtnDel2.PerformClick()
        Same("선택된 전표 자료를 정말로 삭제 하시겠습니까?", Messages.Last())
        Same(1, Rows(f).Rows.Count, "deleted")
        Same("P003", Cell(f, 0, 10))
        Same("52,200", f.TxtTotal.Text)

        ' BtnBig switches the grid between heights 103 and 220, and its text between B and S.
        f.BtnBig.PerformClick()
        Same(220, f.DGTrade.Height)
        Same("S", f.BtnBig.Text)
        f.BtnBig.PerformClick()
        Same(103, f.DGTrade.Height)
        Same("B", f.BtnBig.Text)
    End Sub

    Public Sub Job4_NumberPad_OneTapOpensItOnce_TheLineSavesWithItsValue()
        ' With KeyNumView on, a tap on txtQty opens FrmNum.
        Dim f As FrmInput = Open(2, "KeyNumView", "True")
        Customer(f, "행복")
        Product(f, "사이다")
        Dim opened As Integer
        Dim pad As Action(Of Form) = Nothing
        ' pad registers itself again each time, so that the second tap's pad also gets a handler.
        ' The count tells the first showing from the second.
        pad = Sub(n) ' 15 and 확인 the first time, 9 and closed without 확인 the next
                  opened += 1
                  WhenShown("FrmNum", pad)
                  CType(n, FrmNum).TxtNum.Text = If(opened = 1, "15", "9")
                  If opened = 1 Then CType(n, FrmNum).BtnOK.PerformClick() Else n.Close()
              End Sub
        WhenShown("FrmNum", pad)
        ' A tap as Mono gets it: WM_LBUTTONDOWN into the text box.
        Dim tap As Action = Sub() CallHidden(f.txtQty, "WndProc", Message.Create(f.txtQty.Handle, &H201, New IntPtr(1), IntPtr.Zero))
        tap()
        Pump()
        Same(1, opened, "one tap, one pad")
        Same("15", f.txtQty.Text)
        ' Mouse capture must be released after the pad closes, so that the second tap reaches the
        ' field and opens the pad again.
        Check(Not f.txtQty.Capture, "the field lets the mouse go")
        tap()
        Pump()
        Same(2, opened, "the next tap opens it again")
        ' Closing without 확인 leaves the 15 set by the first pad.
        Same("15", f.txtQty.Text, "closed without 확인")
        f.BtnSave2.PerformClick()
        Same("15", Cell(f, 0, 4))
    End Sub

    Public Sub Job4_MoreThanFiftyLines_AreRefused()
        Dim f As FrmInput = Open(2)
        Customer(f, "행복")
        For i As Integer = 1 To 51
            ' Merging is off here, so each call adds its own line. The 51st is refused.
            Line(f, "사이다", "1")
        Next
        Same(50, Rows(f).Rows.Count, "lines kept")
        Check(Messages.Last().StartsWith("한번에 처리 할 수 있는 내역은 50건"), Messages.LastOrDefault())
    End Sub

    Public Sub Job4_CellAfterTheLastLine_LeavesTheLines()
        Dim f As FrmInput = Open(2)
        Customer(f, "행복")
        Line(f, "사이다", "2")
        Line(f, "생수", "1")
        ' Row 2 is the grid's new-row line after the two saved lines. Moving there and answering
        ' Yes to 삭제 must leave both lines as they were.
        f.DGTrade.CurrentCell = New DataGridCell(2, 1)
        Pump()
        Answers.Enqueue(DialogResult.Yes)
        f.BtnDel.PerformClick()
        Same(2, Rows(f).Rows.Count, "lines kept, 삭제 on the new-row line too")
        Same("사이다 2 생수 1", Cell(f, 0, 1) & " " & Cell(f, 0, 5) & " " & Cell(f, 1, 1) & " " & Cell(f, 1, 5))
    End Sub

    Public Sub Job5_Send_StoresTheSlipAndClears_EmptySaysSo()
        Dim f As FrmInput = Open(2)
        ' An empty slip is not sent, and the program reports that there is nothing to send.
        f.BtnSend2.PerformClick()
        Same("전송 데이타가 없습니다.", Messages.Single())
        Customer(f, "행복")
        Line(f, "사이다", "2")
        ' One box plus one piece of 생수 is 7 pieces, with 6 to a box (see Merge below). The sale
        ' table's qnt holds these total pieces.
        Line(f, "생수", "1", "1")
        f.BtnSend2.PerformClick()
        Same("전송 완료 되었습니다", Messages.Last())
        Same(0, Rows(f).Rows.Count, "cleared")
        Same("", f.txtCcode.Text)
        Same("s2001" & vbTab & "P003" & vbTab & "2" & vbTab & "1800" & vbCr & "2001" & vbTab & "P004" & vbTab & "7" & vbTab & "1000" & vbCr, _
             Server("SELECT ccode, pcode, qnt, price FROM sale" & TODAY & " ORDER BY code", 4))

        ' After a send, the same screen can switch to 주문. The order lands in ordbook_m and
        ' ordbook_d, joined by ordno.
        f.i_cbWhere.SelectedIndex = 0
        Customer(f, "행복")
        Line(f, "사이다", "3")
        f.BtnSend2.PerformClick()
        Same("s2001" & vbTab & "사이다" & vbCr, Server("SELECT m.ccode, d.pname FROM ordbook_m m, ordbook_d d WHERE m.ordno = d.ordno", 2))
    End Sub

    Public Sub Job6_Receipt_PrintsTheSlipThenSendsIt()
        ' The receipt is written to the printer library's OutputFile. The file is deleted first,
        ' so the read below sees only this receipt.
        Dim f As FrmInput = Open(2, "Printer", "0", "PrintPageNum", "1")
        File.Delete(Bluebird.BIP.Printer.Printer.OutputFile)
        Customer(f, "행복")
        Line(f, "사이다", "2", "", "100")
        Line(f, "생수", "1", "", "", "1000.5")
        Line(f, "컵라면", "1", "", "", "900.5")
        ' 2 x 1800 - 100 is 3,500. Adding 1000.5 and 900.5 gives 5,401.
        Same("5,401", f.TxtTotal.Text)
        f.BtnPnt2.PerformClick()
        Dim sPrint As String = File.ReadAllText(Bluebird.BIP.Printer.Printer.OutputFile)
        Check(sPrint.Contains("공급받는자: 행복마트"), sPrint)
        Check(sPrint.Contains("누적포인트: " & "1,200".PadLeft(20)), "points of the picked customer: " & sPrint)
        ' The line amount 3,500 and the total are right-padded as in the receipt layout. 현 미수액 is
        ' the balance of 150,000 plus 5,401.
        Check(sPrint.Contains("2".PadLeft(5) & "3,500".PadLeft(10) & vbCrLf) AndAlso sPrint.Contains("합계: " & "5,401".PadLeft(10)) _
              AndAlso sPrint.Contains("현  미수액: " & "155,401".PadLeft(20)), "2 x 1800 - 100 + 1000.5 + 900.5 as the screen, balance 150,000: " & sPrint)
        Same("전송 완료 되었습니다", Messages.Last())
        ' Printing also sends, so three sale lines are stored for today.
        Same("s3", Server("SELECT COUNT(*) FROM sale" & TODAY) .TrimEnd(CChar(vbCr)))
    End Sub

    Public Sub Job7_Return_BringsTheSlipBackNegatedAndDatedToday_CancelLeavesIt()
        Dim f As FrmInput = Open(2)
        Customer(f, "행복")
        Line(f, "사이다", "2", "1", "100")
        f.BtnSend2.PerformClick()
        ' The slip number of the only line sent today. Substring(1) drops the reply's leading "s"
        ' and TrimEnd drops the row's vbCr.
        Dim sNo As String = Server("SELECT deallistno FROM sale" & TODAY).Substring(1).TrimEnd(CChar(vbCr))
        Customer(f, "미래")
        Line(f, "생수", "1")
        ' BtnClose cancels the return. The 미래 (3001) line stays on the screen.
        WhenShown("FrmCancle", Sub(c)
                                   CType(c, FrmCancle).TxtNewNum.Text = sNo
                                   CType(c, FrmCancle).BtnClose.PerformClick()
                               End Sub)
        f.BtnCancle.PerformClick()
        Same(1, Rows(f).Rows.Count, "취소 leaves the screen")
        Same("3001", f.txtCcode.Text)
        ' BtnEnter brings the slip back and replaces the screen's lines with its line.
        WhenShown("FrmCancle", Sub(c)
                                   CType(c, FrmCancle).TxtNewNum.Text = sNo
                                   CType(c, FrmCancle).BtnEnter.PerformClick()
                               End Sub)
        f.BtnCancle.PerformClick()
        Same(1, Rows(f).Rows.Count, "the slip's line in place of the screen's")
        ' The sale line (1 box, 2 pieces, 14 pieces at 12 to a box, discount 100) comes back with
        ' every quantity and the discount negated. It carries today's date and the slip's customer
        ' and product.
        Same("사이다|-1|-2|-14|1800|" & Format(Now, "yyyy-MM-dd") & "|2001|P003|-100", _
             String.Join("|", Cell(f, 0, 1), Cell(f, 0, 3), Cell(f, 0, 4), Cell(f, 0, 5), Cell(f, 0, 6), Cell(f, 0, 8), Cell(f, 0, 9), Cell(f, 0, 10), Cell(f, 0, 11)))
        Same("2001", f.txtCcode.Text)
        ' 14 x 1800 - 100 is 25,100, shown negated.
        Same("-25,100", f.TxtTotal.Text, "the 25,100 of the sale")
        f.BtnSend2.PerformClick()
        ' Once the return is sent, the quantity, discount and total of P003 for today each sum to
        ' 0.
        Same("s0" & vbTab & "0" & vbTab & "0" & vbCr, Server("SELECT SUM(qnt), SUM(dc), SUM(total) FROM sale" & TODAY & " AND pcode = 'P003'", 3), "sale and return cancel")
    End Sub

    Public Sub Job8_CardPayment_NeedsCustomerAndLines_FillsTheLocalSaleAndStartsCardSettle()
        Dim f As FrmInput = Open(2)
        ' 결제 checks for a customer first and then for lines, each with its own message.
        f.btnPrice.PerformClick()
        Same("거래처를 먼저 검색해 주세요", Messages.Last())
        Customer(f, "행복")
        f.btnPrice.PerformClick()
        Same("결제 할 매출 내역이 없습니다.", Messages.Last())
        Line(f, "사이다", "2")
        Line(f, "컵라면", "3")
        Dim before As Integer = CardSettles().Length
        f.btnPrice.PerformClick()
        ' Payment keeps the customer code in an option and copies the lines into the local sale
        ' table under one newnum. P001 carries 행복마트's special price of 900. The screen is then
        ' cleared.
        Same("2001", GetOptionValue("카드결제거래처코드"))
        Same(CLng(2), modDBFunc.GetSQLCount("sale"), "local sale lines")
        Same(CLng(1), modDBFunc.GetSQLCount("(SELECT DISTINCT newnum FROM sale)"), "one number")
        Same("900", modDBFunc.GetRecord("sale", "price", "procode = 'P001'"))
        Same(0, Rows(f).Rows.Count, "screen cleared")
        Dim pad As Process = Nothing
        ' Polls up to 50 times, 200 ms apart, for the CardSettle process to appear.
        For i As Integer = 1 To 50
            Pump(200)
            pad = CardSettles().FirstOrDefault()
            If pad IsNot Nothing Then Exit For
        Next
        Check(pad IsNot Nothing, "CardSettle.exe started")
        ' After 3 s the process must still be running. It is then killed so it does not outlive
        ' the test.
        Pump(3000)
        Check(Not pad.HasExited, "the signature pad stays up")
        pad.Kill()
    End Sub

    Private Function CardSettles() As Process()
        ' Processes are matched by reading /proc/<pid>/cmdline. A process that is gone or cannot
        ' be read throws and counts as no match.
        Return Process.GetProcesses().Where(Function(p)
                                                 Try
                                                     Return File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains("CardSettle.exe")
                                                 Catch
                                                     Return False
                                                 End Try
                                             End Function).ToArray()
    End Function

    Public Sub Job8_Deposit_CashWithThePointsOfTheTypedAmount_FailureKeepsIt()
        ' No button shows the deposit panel: its handlers are called as its buttons would.
        Dim f As FrmInput = Open(2)
        Customer(f, "행복")
        ' The focus handler runs before the amount is set, as if the amount were typed into the
        ' focused field.
        CallHidden(f, "txtInprice_GotFocus", f.txtInprice, EventArgs.Empty)
        f.txtInprice.Text = "15000" ' typed after the field got focus (number pad off)
        Dim sSave As String = ""
        WhenShown("FrmPoint", Sub(p)
                                  sSave = CType(p, FrmPoint).TxtSavePnt.Text
                                  p.Close()
                              End Sub)
        ' FrmPoint shows the points of the amount: 1 percent of 15,000 is 150. The value is read
        ' before the form closes.
        CallHidden(f, "BtnPoint_Click", f.BtnPoint, EventArgs.Empty)
        Same("150", sSave, "1 percent of 15000")
        ' No card is picked, so the deposit goes in as cash and the server's receive table gets
        ' 2001 and 15,000.
        CallHidden(f, "BtnipSave_Click", f.BtnipSave, EventArgs.Empty)
        Same("정상 입금 되었습니다", Messages.Last(), "cash, no card picked")
        Same("s2001" & vbTab & "15000" & vbCr, Server("SELECT ccode, amount FROM receive", 2))
        CallHidden(f, "txtInprice_GotFocus", f.txtInprice, EventArgs.Empty)
        f.txtInprice.Text = "20000"
        ' With the server stopped, the second deposit fails. The amount stays in the field, and
        ' g_dSavePoint holds 200, which is 1 percent of 20,000.
        StopServer()
        CallHidden(f, "BtnipSave_Click", f.BtnipSave, EventArgs.Empty)
        Same("입금에 실패하였습니다.", Messages.Last())
        Same("20000", f.txtInprice.Text, "the amount is kept")
        Same(200.0, g_dSavePoint, "the points sent with it")
    End Sub

    Public Sub Job9_Menu_InternetKeyboardClose()
        Dim f As FrmInput = Open(2)
        f.MenuItem6.PerformClick()
        Same("인터넷 상태 양호", Messages.Last())
        StopServer()
        f.MenuItem6.PerformClick()
        Same("인터넷 상태 불량!!!", Messages.Last())
        Dim was As Boolean = f.InputPanel1.Enabled
        ' MenuItem4 flips InputPanel1.Enabled. The check compares with the value before the click,
        ' not with a fixed state.
        f.MenuItem4.PerformClick()
        Same(Not was, f.InputPanel1.Enabled, "키보드")
        f.MenuItem5.PerformClick()
        Check(f.IsDisposed, "닫기 closes")
    End Sub

    Public Sub Job10_Screen_ShowsTheWholeLayout_ReturnButtonInside()
        Dim f As FrmInput = Open(2)
        ' The button's rectangle goes to screen coordinates and back to form client coordinates,
        ' so that offsets of nested containers count.
        Dim r As Rectangle = f.RectangleToClient(f.BtnCancle.RectangleToScreen(f.BtnCancle.ClientRectangle))
        Check(f.ClientRectangle.Contains(r), "반품 " & r.ToString() & " inside " & f.ClientRectangle.ToString())
    End Sub

    ' ---------------------------------------------------------------- rules

    ''' <summary>Sets an option as FrmOption saves it and loads the options as FrmMain does.</summary>
    Private Sub SetOption(ByVal key As String, ByVal value As String)
        ' Option_Check reloads the options, so the open screen picks up a change without being
        ' reopened.
        SetOptionValue(key, value)
        Option_Check()
    End Sub

    Public Sub Merge_OnlyWithTheOption_BoxesAndPiecesAddUp()
        Dim f As FrmInput = Open(2)
        Customer(f, "미래")
        Line(f, "사이다", "2")
        Line(f, "사이다", "1")
        Same(2, Rows(f).Rows.Count, "option off: two lines")
        SetOption("SelectAddQnt", "True")
        Line(f, "생수", "0", "2")
        ' With merging on, 2 boxes plus 1 box and 3 pieces gives 3 boxes and 3 pieces. At 6 to a
        ' box that is 21 pieces. The earlier 사이다 lines stay separate.
        Line(f, "생수", "3", "1")
        Same(3, Rows(f).Rows.Count, "option on: merged")
        Same("3|3|21", Cell(f, 2, 3) & "|" & Cell(f, 2, 4) & "|" & Cell(f, 2, 5), "3 boxes of 6 + 3")
        Same("2", Cell(f, 0, 4), "first 사이다 line untouched")
    End Sub

    Public Sub StockCheck_ForSalesWithTheOption_BoxesCountedInPieces()
        Dim f As FrmInput = Open(2)
        Customer(f, "미래")
        Line(f, "초코", "6")
        Same(0, Messages.Count, "option off: no question")
        SetOption("SelectStockMsg", "True")
        Line(f, "초코", "5")
        Same(0, Messages.Count, "enough stock: no question")
        Answers.Enqueue(DialogResult.No)
        ' One box of 초코 is 8 pieces, more than the 5 left by the test's own count, so the question
        ' comes up. No keeps the line out.
        Line(f, "초코", "0", "1")
        Same("재고가 부족합니다. 그래도 처리하시겠습니까?", Messages.Single(), "1 box of 8 > 5")
        Same(2, Rows(f).Rows.Count)
        ' Switching to 매입 leaves one line after the next save. Purchases never ask about stock, so
        ' Messages still holds only the earlier question.
        f.i_cbWhere.SelectedIndex = 1
        Customer(f, "미래")
        Line(f, "초코", "6")
        Same(1, Messages.Count, "purchases: no question")
        Same(1, Rows(f).Rows.Count)
    End Sub

    Public Sub DiscountKinds_AsTypedOrPerPiece()
        Dim f As FrmInput = Open(2)
        Customer(f, "미래")
        ' With DCKind 0, the discount is taken as typed: 3 x 1800 - 100 = 5,300.
        Line(f, "사이다", "3", "", "100")
        Same("100", Cell(f, 0, 11), "kind 0: as typed")
        Same("5,300", f.TxtTotal.Text, "3 x 1800 - 100")
        SetOption("DCKind", "1")
        Line(f, "사이다", "3", "", "100")
        ' With DCKind 1, the discount is per piece: 100 x 3 = 300. That line is 5,400 - 300 =
        ' 5,100, and the total is 10,400.
        Same("300", Cell(f, 1, 11), "kind 1: per piece")
        Same("10,400", f.TxtTotal.Text, "5300 + 5400 - 300")
    End Sub

    Public Sub SpecialAndMultiPrice_ByOptionsTypesAndRounding()
        Dim f As FrmInput = Open(2)
        ' pricetype 2 is a percentage, 1 is an amount added to a base price and 0 is the stored
        ' price. part 1 serves sales and part 0 purchases, as the expected prices show. Customers
        ' 2001 and 1001 are given tier 1.
        Server("INSERT INTO multy_price (pcode, part, pseq, price, pricetype) VALUES ('P003', 1, 1, 84, 2)")
        Server("INSERT INTO multy_price (pcode, part, pseq, price, pricetype) VALUES ('P004', 1, 1, 150, 1)")
        Server("INSERT INTO multy_price (pcode, part, pseq, price, pricetype) VALUES ('P001', 1, 1, 950, 0)")
        Server("INSERT INTO multy_price (pcode, part, pseq, price, pricetype) VALUES ('P001', 0, 1, 700, 0)")
        Server("UPDATE customer SET multypriceno = 1 WHERE code IN ('2001', '1001')")
        Customer(f, "행복")
        Product(f, "사이다")
        Same("1800|기본", f.TxtPrice.Text & "|" & f.LabDan.Text, "multi price off")
        SetOption("UseMultyPrice", "True")
        Product(f, "컵라면")
        Same("900|특별", f.TxtPrice.Text & "|" & f.LabDan.Text, "special before multi")
        ' SpecialPriceUse is kept in the server's options table. Option_Check reloads it, after
        ' which the tier price of 950 applies.
        Server("UPDATE options SET optvalue = '0' WHERE optname = 'SpecialPriceUse'")
        Option_Check()
        Product(f, "컵라면")
        Same("950|다중", f.TxtPrice.Text & "|" & f.LabDan.Text, "special off: tier, price as stored")
        Product(f, "생수")
        Same("1150", f.TxtPrice.Text, "type 1: saleprice 1000 + 150")
        ' DanBase 0 bases type 1 on the buy price: 600 + 150 = 750. Setting it back to 1 restores
        ' the sale price as base.
        Server("UPDATE options SET optvalue = '0' WHERE optname = 'DanBase'")
        Option_Check()
        Product(f, "생수")
        Same("750", f.TxtPrice.Text, "DanBase 0: buyprice 600 + 150")
        Server("UPDATE options SET optvalue = '1' WHERE optname = 'DanBase'")
        Option_Check()
        Product(f, "사이다")
        ' 84 percent of 1800 is 1512.
        Same("1512", f.TxtPrice.Text, "type 2: 84% of 1800")
        Server("UPDATE options SET optvalue = '-1' WHERE optname = 'TypeWonRnd'")
        ' With TypeWonRnd at -1, the expected values round 1512 to the tens. TypeWon 2 gives 1520,
        ' and TypeWon 1 and 3 give 1510.
        For Each t As String() In {New String() {"1", "1510"}, New String() {"2", "1520"}, New String() {"3", "1510"}}
            Server("UPDATE options SET optvalue = '" & t(0) & "' WHERE optname = 'TypeWon'")
            Option_Check()
            Product(f, "사이다")
            Same(t(1), f.TxtPrice.Text, "TypeWon " & t(0))
        Next
        f.i_cbWhere.SelectedIndex = 1
        Customer(f, "한빛")
        Product(f, "컵라면")
        ' On the purchase side, 한빛 (1001) gets the part 0 tier price of 700 as stored.
        Same("700|다중", f.TxtPrice.Text & "|" & f.LabDan.Text, "purchase tier (part 0)")
    End Sub

    Public Sub SendFormat_SaleAndPurchaseLines_OrderWithItsDates()
        Dim f As FrmInput = Open(2)
        Customer(f, "미래")
        Line(f, "사이다", "2", "1", "100")
        f.BtnSend2.PerformClick()
        ' The sale row stores 1 box, 2 pieces and 14 total pieces at 1800. The discount is 100 and
        ' the total is 14 x 1800 - 100 = 25,100.
        Same("s" & String.Join(vbTab, Format(Now, "yyyy-MM-dd"), "3001", "P003", "사이다", "1.5L", "1", "2", "14", "1800", "100", "25100", "1", "01", "01") & vbCr, _
             Server("SELECT dealdate, ccode, pcode, pname, pnorm, boxqnt, piceqnt, qnt, price, dc, total, scode, charge, regucode FROM sale" & TODAY, 14))
        f.i_cbWhere.SelectedIndex = 1
        Customer(f, "한빛")
        Line(f, "컵라면", "4")
        f.BtnSend2.PerformClick()
        ' The purchase line uses the buy price: 4 pieces at 750.
        Same("s1001" & vbTab & "P001" & vbTab & "4" & vbTab & "750" & vbCr, Server("SELECT ccode, pcode, qnt, price FROM buy", 4))

        f.i_cbWhere.SelectedIndex = 0
        Customer(f, "미래")
        ' The order and delivery dates sit in the private fields m_picker1 and m_picker2. Setting
        ' them makes the stored orddate and deldate checkable, and seq numbers the lines from 1.
        Dim pick As Reflection.FieldInfo = GetType(FrmInput).GetField("m_picker1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        CType(pick.GetValue(f), DateTimePicker).Value = New Date(2024, 3, 4)
        pick = GetType(FrmInput).GetField("m_picker2", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        CType(pick.GetValue(f), DateTimePicker).Value = New Date(2024, 3, 9)
        Line(f, "생수", "2")
        Line(f, "사이다", "1")
        f.BtnSend2.PerformClick()
        Same("s2024-03-04" & vbTab & "2024-03-09" & vbTab & "3001" & vbTab & "1" & vbTab & "생수" & vbTab & "2L" & vbCr & _
             "2024-03-04" & vbTab & "2024-03-09" & vbTab & "3001" & vbTab & "2" & vbTab & "사이다" & vbTab & "1.5L" & vbCr, _
             Server("SELECT m.orddate, m.deldate, m.ccode, d.seq, d.pname, d.pnorm FROM ordbook_m m, ordbook_d d WHERE m.ordno = d.ordno ORDER BY d.seq", 6))
    End Sub

    Public Sub ServerDown_SendKeepsTheSlip_CustomerSearchSaysSo()
        Dim f As FrmInput = Open(2)
        Customer(f, "미래")
        Line(f, "사이다", "2")
        ' The server is stopped after the lines are entered. The send fails and the slip and
        ' customer stay on the screen.
        StopServer()
        f.BtnSend2.PerformClick()
        Same("전송에 실패하였습니다.", Messages.Last())
        Same(1, Rows(f).Rows.Count, "the slip is kept")
        Same("3001", f.txtCcode.Text)
        Messages.Clear()
        Customer(f, "행복")
        ' With the server down, a customer search reports a data problem and keeps the current
        ' customer.
        Same("전송데이타에 문제가 발생했습니다.", Messages.First())
        Same("3001", f.txtCcode.Text, "no customer taken from the error")
    End Sub

    Public Sub Receipt_ByPrinterOption_AndPageCount_EmptySlipGoesOn()
        Dim f As FrmInput = Open(2, "Printer", "1", "PrintPageNum", "2")
        f.BtnPnt2.PerformClick()
        Same("전송 데이타가 없습니다.", Messages.Last(), "an empty slip: the program goes on")
        File.Delete(Bluebird.BIP.Printer.Printer.OutputFile)
        Customer(f, "행복")
        Line(f, "사이다", "2")
        f.BtnPnt2.PerformClick()
        Dim sPrint As String = File.ReadAllText(Bluebird.BIP.Printer.Printer.OutputFile)
        ' The count of 판매합계 is the length difference divided by 4, the word's character count. Two
        ' occurrences mean two pages.
        Same(2, (sPrint.Length - sPrint.Replace("판매합계", "").Length) \ 4, "two pages: " & sPrint)
        Check(sPrint.Contains("사업자  NO: 123-45-67890"), sPrint)
        File.Delete(Bluebird.BIP.Printer.Printer.OutputFile)
        ' Printer 2 uses a layout with a 소계 line counting the items.
        SetOption("Printer", "2")
        SetOption("PrintPageNum", "1")
        Customer(f, "행복")
        Line(f, "사이다", "2")
        f.BtnPnt2.PerformClick()
        sPrint = File.ReadAllText(Bluebird.BIP.Printer.Printer.OutputFile)
        Check(sPrint.Contains("소계(품목수량: 1건):"), sPrint)
        ' Only the two printed slips were sent. The empty print at the start stored nothing.
        Same("s2", Server("SELECT COUNT(*) FROM sale" & TODAY).TrimEnd(CChar(vbCr)), "each print then sent")
        For Each p As String In {"0", "1"} ' the customer cleared with C: no customer row to print
            SetOption("Printer", p)
            Customer(f, "행복")
            Line(f, "사이다", "1")
            f.BtnTxtClear4.PerformClick()
            Messages.Clear()
            f.BtnPnt2.PerformClick()
            ' With the customer cleared, printers 0 and 1 show the runtime's own
            ' IndexOutOfRangeException text. It is built here so the check matches whatever
            ' language the runtime uses.
            Same(New IndexOutOfRangeException().Message, Messages.First(), "printer " & p & " says why there is no receipt")
        Next
    End Sub

End Class
