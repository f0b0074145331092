''' <summary>
''' 숫자판: g_sNum 을 고쳐서 돌려준다. 닫힐 때 g_bNumView 를 False 로 두어, 뒤따르는
''' GotFocus 가 숫자판을 다시 열지 않고 값을 가져가게 한다.
''' </summary>
Public Class FrmNum

    Private Sub FrmNum_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = New Point(30, 40)
        TxtNum.Text = g_sNum
    End Sub

    Private Sub BtnDigit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn0.Click, Btn1.Click, Btn2.Click, Btn3.Click, Btn4.Click, Btn5.Click, Btn6.Click, Btn7.Click, Btn8.Click, Btn9.Click, BtnDot.Click
        TxtNum.Text = TxtNum.Text & CType(sender, Button).Text
    End Sub

    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        TxtNum.Text = ""
    End Sub

    Private Sub BtnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBack.Click
        If TxtNum.Text.Length > 0 Then TxtNum.Text = TxtNum.Text.Substring(0, TxtNum.Text.Length - 1)
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        g_sNum = TxtNum.Text
        Me.Close()
    End Sub

    Private Sub FrmNum_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        g_bNumView = False
    End Sub
End Class
