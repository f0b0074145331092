' FrmOption as FrmMain opens it: each panel saves, the options reach their globals through
' Option_Check, show again on reopening, and take effect where the program reads them.
Public Class OptionTests

    ''' <summary>
    ''' Pump lets the new form finish loading before OpenForm looks it up.
    ''' </summary>
    Private Shared Function OpenOptions(ByVal menu As FrmMain) As FrmOption
        menu.BtnOption.PerformClick()
        Pump()
        Return OpenForm(Of FrmOption)()
    End Function

    ''' <summary>
    ''' Closing must dispose the form, so the reopened one shows only what was saved and not
    ''' leftover control state.
    ''' </summary>
    Private Shared Function Reopen(ByVal menu As FrmMain, ByVal f As FrmOption) As FrmOption
        f.BtnCloseOpt.PerformClick()
        Check(f.IsDisposed, "닫기 closes the options")
        Return OpenOptions(menu)
    End Function

    Public Sub BuySellPanel_SavesShowsAgainAndPreselectsTheStore()
        Dim menu As FrmMain = LoginToMain()
        Dim f As FrmOption = OpenOptions(menu)
        f.btnBuySellOpt.PerformClick()
        ' The panel must be visible and placed at the form's top-left corner.
        Check(f.pnlBuySell.Visible AndAlso f.pnlBuySell.Location = Point.Empty, "panel shown")
        f.ChkAddQnt.Checked = True
        f.CmbStore.SelectedIndex = 1
        f.BtnOptSave_Buy.PerformClick()
        Check(Not f.pnlBuySell.Visible, "saving closes the panel")
        Check(f.PnlSave.Visible, "saved notice")
        ' The globals hold the check box as the string "True" and the store as index 1, while
        ' MyStoreCode keeps the code "1".
        Same("True", SelectAddQnt_Opt)
        Same(1, SelectMyStore_Opt)
        Same("1", GetOptionValue("MyStoreCode"))
        f = Reopen(menu, f)
        Check(f.ChkAddQnt.Checked, "수량 누적 shows again")
        Same(1, f.CmbStore.SelectedIndex, "store shows again")
        f.btnBuySellOpt.PerformClick()
        f.btnOptionClose12.PerformClick()
        Check(Not f.pnlBuySell.Visible, "닫기 hides the panel")

        ' The saved store has to reach 재고실사, which opens with "1 본창고" already chosen.
        menu.BtnSilsa.PerformClick()
        Same("1 본창고", OpenForm(Of FrmSilsa)().CmbStore.Text, "chosen store preselected")
    End Sub

    Public Sub PrintPanel_SavesShowsAgainAndPrintsTheTitleOnEachCopy()
        Dim menu As FrmMain = LoginToMain()
        Dim f As FrmOption = OpenOptions(menu)
        ' The print button's handler is called by name through CallHidden, with the button as
        ' sender.
        CallHidden(f, "btnPritenOpt_Click", f.btnPritenOpt, EventArgs.Empty)
        Check(f.pnlPrint.Visible, "panel shown")
        ' Index 2 becomes PrintPageNum_Opt "2", which the print below shows as two copies that
        ' each carry the title.
        f.CmbPrintNum.SelectedIndex = 2
        f.txtPrintTitle.Text = "거래명세서"
        f.BtnOptSave_Print.PerformClick()
        Same("2", PrintPageNum_Opt)
        Same("거래명세서", PrintTitle_Opt)
        f = Reopen(menu, f)
        Same(2, f.CmbPrintNum.SelectedIndex)
        Same("거래명세서", f.txtPrintTitle.Text)

        menu.BtnSale.PerformClick()
        Dim input As FrmInput = OpenForm(Of FrmInput)()
        input.txtCName.Text = "행복"
        CallHidden(input, "txtCName_KeyDown", input.txtCName, New KeyEventArgs(Keys.Enter))
        input.txtPName.Text = "사이다"
        CallHidden(input, "txtPName_KeyDown", input.txtPName, New KeyEventArgs(Keys.Enter))
        input.BtnSave2.PerformClick()
        ' Deleted first, so the read below sees only this print's output.
        File.Delete(Bluebird.BIP.Printer.Printer.OutputFile)
        input.BtnPnt2.PerformClick()
        Dim sPrint As String = File.ReadAllText(Bluebird.BIP.Printer.Printer.OutputFile)
        ' Splitting on the title gives one more piece than there are titles: three pieces mean two
        ' titles.
        Same(2, Split(sPrint, "거래명세서").Length - 1, "the title on each of two copies")
    End Sub

    Public Sub EtcPanel_NumberPadOpensForTheQuantity()
        Dim menu As FrmMain = LoginToMain()
        Dim f As FrmOption = OpenOptions(menu)
        f.btnEtcOpt.PerformClick()
        f.ChkKeyNum.Checked = True
        f.BtnOptSave_Etc.PerformClick()
        Same("True", KeyNumView_Opt)
        f = Reopen(menu, f)
        Check(f.ChkKeyNum.Checked, "숫자판 shows again")

        menu.BtnSale.PerformClick()
        Dim input As FrmInput = OpenForm(Of FrmInput)()
        ' Registered before the focus handler runs, because that handler waits in a modal loop
        ' until the pad closes; Watch_Tick then clears it, presses 7 and OK.
        WhenShown("FrmNum", Sub(pad)
                                Dim num As FrmNum = CType(pad, FrmNum)
                                num.BtnClear.PerformClick()
                                num.Btn7.PerformClick()
                                num.BtnOK.PerformClick()
                            End Sub)
        CallHidden(input, "txtQty_GotFocus", input.txtQty, EventArgs.Empty)
        Same("7", input.txtQty.Text, "the pad's value")
    End Sub

    Public Sub CardPanel_SavesAndShowsAgain()
        Dim menu As FrmMain = LoginToMain()
        Dim f As FrmOption = OpenOptions(menu)
        f.BtnOptCard.PerformClick()
        Check(f.PnlOptionCard.Visible, "panel shown")
        ' A mixed-case value checks that the text comes back exactly as typed.
        f.TxtDanNO.Text = "Ab123"
        f.CmbPrtNO.SelectedIndex = 1
        f.BtnOptSave2.PerformClick()
        Check(Not f.PnlOptionCard.Visible, "saving closes the panel")
        f = Reopen(menu, f)
        Same("Ab123", f.TxtDanNO.Text)
        Same(1, f.CmbPrtNO.SelectedIndex)
    End Sub
End Class
