''' <summary>
''' Main menu form in which each button opens one screen through OpenScreen, which calls
''' Option_Check before showing it. The order, buy and sale buttons all open a new FrmInput and
''' differ only in the i_cbWhere index they pass, 0, 1 or 2. The exit button ends the application.
''' </summary>
Public Class FrmMain

    Private Sub FrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormInit(Me)
        Cursor.Current = Cursors.Default
    End Sub

    '저장된 옵션을 적용한 뒤 화면을 연다
    Private Sub OpenScreen(ByVal frm As Form)
        ' Option_Check runs on every open, so options saved in FrmOption apply to screens opened
        ' afterwards.
        Option_Check()
        frm.Show()
    End Sub

    '주문/매입/매출 등록: FrmInput 을 열고 구분을 선택
    Private Sub OpenInput(ByVal nWhere As Integer)
        Dim frm As New FrmInput
        OpenScreen(frm)
        ' Show raises the new form's Load before it returns, so this index is set after Load and
        ' replaces any selection made there.
        frm.i_cbWhere.SelectedIndex = nWhere
    End Sub

    Private Sub BtnOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOrder.Click
        OpenInput(0)
    End Sub

    Private Sub BtnBuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBuy.Click
        OpenInput(1)
    End Sub

    Private Sub BtnSale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSale.Click
        OpenInput(2)
    End Sub

    Private Sub BtnTrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTrade.Click
        OpenScreen(New FrmTrade)
    End Sub

    Private Sub BtnSilsa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSilsa.Click
        OpenScreen(New FrmSilsa)
    End Sub

    Private Sub BtnOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOption.Click
        OpenScreen(New FrmOption)
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Application.Exit()
    End Sub
End Class
