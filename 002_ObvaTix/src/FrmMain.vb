Public Class FrmMain

    Private Sub FrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormInit(Me)
        Cursor.Current = Cursors.Default
    End Sub

    '주문/매입/매출 등록: FrmInput 을 열고 구분을 선택
    Private Sub OpenInput(ByVal nWhere As Integer)
        Option_Check()
        Dim frm As New FrmInput
        frm.Show()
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
        Option_Check()
        Dim frm As New FrmTrade
        frm.Show()
    End Sub

    Private Sub BtnSilsa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSilsa.Click
        Option_Check()
        Dim frm As New FrmSilsa
        frm.Show()
    End Sub

    Private Sub BtnOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOption.Click
        Option_Check()
        Dim frm As New FrmOption
        frm.Show()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Application.Exit()
    End Sub
End Class
