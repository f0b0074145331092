' 재고실사 (FrmSilsa) as FrmMain opens it: the count of a product in a storehouse for a day, sent
' with 007 as new or as an update, and the grid of counted against current stock.
Public Class SilsaTests

    ''' <summary>
    ''' MyStore is set before the click so that the screen opens with storehouse 1 chosen.
    ''' </summary>
    Private Function OpenSilsa() As FrmSilsa
        Dim menu As FrmMain = LoginToMain()
        SetOptionValue("MyStore", "1")
        menu.BtnSilsa.PerformClick()
        Return OpenForm(Of FrmSilsa)()
    End Function

    ''' <summary>Types a name or barcode in 상품 and presses Enter.</summary>
    Private Sub Find(ByVal f As FrmSilsa, ByVal text As String)
        f.txtStorePro.Text = text
        ' Enter arrives as a KeyPress of character 13, given straight to the form's handler.
        CallHidden(f, "txtStorePro_KeyPress", f.txtStorePro, New KeyPressEventArgs(ChrW(13)))
    End Sub

    ''' <summary>
    ''' Reads the first grid row only: product name, current stock and counted quantity, joined by
    ''' spaces.
    ''' </summary>
    Private Function Grid(ByVal f As FrmSilsa) As String
        Dim r As DataRow = CType(f.DGStore.DataSource, DataTable).Rows(0)
        Return r("상품명") & " " & r("현재고") & " " & r("실사수량")
    End Function

    ''' <summary>
    ''' Reads the counts straight from invn_chk in date order, one CR-ended row per day: date,
    ''' storehouse, quantity.
    ''' </summary>
    Private Function Counted(ByVal pcode As String) As String
        Return GetSQLResult(g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "3" & vbCr &
            "SELECT dealdate, scode, qnt FROM invn_chk WHERE pcode = '" & pcode & "' ORDER BY dealdate")
    End Function

    Public Sub Silsa_CountsAProductForTheDay()
        FreshServer()
        Dim f As FrmSilsa = OpenSilsa()
        Same("1 본창고", f.CmbStore.SelectedItem, "the store chosen in the options")

        ' Saving with no product picked must show exactly one box and save nothing.
        f.btnStoreSave.PerformClick()
        Same("상품을 선택하세요.", Messages.Single())

        Find(f, "8800000000011")
        Same("컵라면", f.txtStorePro.Text)
        ' The count starts at 1, so plus, plus, minus gives 1 + 1 + 1 − 1 = 2.
        f.btnStorePlus.PerformClick()
        f.btnStorePlus.PerformClick()
        f.btnStoreMinus.PerformClick()
        Same("2", f.txtStoreNum.Text, "+ + −")
        f.btnStoreSave.PerformClick()
        Check(f.PnlSave.Visible, "saved notice")
        Same("컵라면 240 2", Grid(f))
        Same("", f.txtStorePro.Text)
        Same("1", f.txtStoreNum.Text)
        ' Saved for today in storehouse 1 with 2, after which the product field empties and the
        ' count goes back to 1.
        Same("s" & Format(Now, "yyyy-MM-dd") & vbTab & "1" & vbTab & "2" & vbCr, Counted("P001"))
        ' Waiting longer than g_nTimerTime lets the form's timer hide the saved notice.
        Pump(g_nTimerTime + 300)
        Check(Not f.PnlSave.Visible, "notice hidden")

        f.ChkStoreAutSave.Checked = True
        f.txtStorePro.Text = "과자"
        f.btnStoreProSel.PerformClick()
        Check(f.pnlProductStore.Visible, "product pick list")
        ' With 자동 checked, merely moving the current cell picks the product, closes the list and
        ' saves it with the default count 1.
        f.DGProductStore.CurrentCell = New DataGridCell(1, 1)
        Check(Not f.pnlProductStore.Visible, "pick list closed")
        Same("초코과자 5 1", Grid(f), "자동 saved the pick")

        f.txtStorePro.Text = "생수"
        f.BtnTxtClear3.PerformClick()
        Same("", f.txtStorePro.Text, "C clears")
        Dim was As Boolean = f.InputPanel1.Enabled
        f.MenuItem2.PerformClick()
        Same(Not was, f.InputPanel1.Enabled, "키보드")
        f.BtnClose2.PerformClick()
        Check(f.IsDisposed, "닫기 closes")
        Same(1, Messages.Count, String.Join("|", Messages))
    End Sub

    Public Sub NewCountThenUpdate_AddsUpWithinTheDay()
        FreshServer()
        Dim f As FrmSilsa = OpenSilsa()
        ' Two saves on one day add up, 5 + 3 = 8, while a save on the day before starts a new
        ' count of 4; Counted lists the earlier day first.
        Find(f, "생수")
        f.txtStoreNum.Text = "5"
        f.btnStoreSave.PerformClick()
        Same("생수 36 5", Grid(f), "new")
        Find(f, "생수")
        f.txtStoreNum.Text = "3"
        f.btnStoreSave.PerformClick()
        Same("생수 36 8", Grid(f), "update adds to the saved count")
        f.DTPstore.Value = Today.AddDays(-1)
        Find(f, "생수")
        f.txtStoreNum.Text = "4"
        f.btnStoreSave.PerformClick()
        Same("생수 36 4", Grid(f), "another day is new")
        Same("s" & Format(Today.AddDays(-1), "yyyy-MM-dd") & vbTab & "1" & vbTab & "4" & vbCr &
             Format(Today, "yyyy-MM-dd") & vbTab & "1" & vbTab & "8" & vbCr, Counted("P004"))
        Same(0, Messages.Count, String.Join("|", Messages))
    End Sub

    Public Sub Save_WithTheServerDown_IsNotReportedAsSaved()
        ' FreshServer is not called here; the port goes bad only after the product lookup, so the
        ' lookup works but the save fails.
        Dim f As FrmSilsa = OpenSilsa()
        Find(f, "생수")
        SetOptionValue("ServerPort", FreePort())
        f.btnStoreSave.PerformClick()
        Check(Not f.PnlSave.Visible, "no saved notice")
        Same("재고실사 자료 등록 오류", Messages.First())
        Same("생수", f.txtStorePro.Text, "the pick stays for another try")

        Messages.Clear()
        ' Reopening with the server still down must show the store-load error and still open the
        ' screen, with an empty store list.
        OpenForm(Of FrmMain)().BtnSilsa.PerformClick()
        Same("창고데이터 로드 실패", Messages.Last(), "no store list")
        Same(0, OpenForm(Of FrmSilsa)().CmbStore.Items.Count, "the screen opens without stores")
    End Sub
End Class
