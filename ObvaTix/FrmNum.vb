''' <summary>
''' 숫자판: g_sNum 을 고쳐서 돌려준다. 닫힐 때 g_bNumView 를 False 로 둔다(단말기에서는 닫힌 뒤
''' 필드로 돌아온 포커스의 GotFocus 가 숫자판을 다시 열지 않고 값을 가져갔다).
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

    Private m_Field As Control

    ''' <summary>
    ''' Mono 에서는 텍스트 박스를 탭하면 한 번의 마우스 다운에 포커스가 두 번 오고(TextBox.WndProc,
    ''' 그다음 Control.WmLButtonDown) 마우스 캡처는 그 뒤에 잡힌다. 첫 GotFocus 에서 닫힌 숫자판이
    ''' 두 번째 GotFocus 에서 다시 열리고, 캡처 때문에 이후의 탭이 모두 그 필드로 간다. 그래서 그
    ''' 마우스 다운이 끝날 때까지 같은 필드는 숫자판을 열지 않고, 끝나면 캡처를 놓는다.
    ''' </summary>
    Public Shadows Function ShowDialog() As DialogResult
        Dim opener As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.ContainsFocus)
        Dim field As Control = If(opener Is Nothing, Nothing, opener.ActiveControl)
        If field IsNot Nothing AndAlso field Is m_Field Then Return DialogResult.None
        ShowDialog = MyBase.ShowDialog()
        If field Is Nothing Then Exit Function
        m_Field = field
        field.BeginInvoke(New MethodInvoker(Sub()
                                                 field.Capture = False
                                                 m_Field = Nothing
                                             End Sub))
    End Function

    Private Sub FrmNum_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        g_bNumView = False
    End Sub
End Class
