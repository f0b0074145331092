''' <summary>
''' 포인트 사용: 사용할 포인트를 g_dUsePoint 에 넣는다.
''' </summary>
Public Class FrmPoint

    Private Sub TxtUsePnt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUsePnt.TextChanged
        ' Total = previous + earned − used. For example, 1000 + 50 − 200 gives 850; text that is
        ' not numeric counts as 0.
        TxtTotalPnt.Text = Val(TxtOldPnt.Text) + Val(TxtSavePnt.Text) - Val(TxtUsePnt.Text)
    End Sub

    Private Sub BtnPntOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPntOK.Click
        g_dUsePoint = Val(TxtUsePnt.Text)
        Me.Close()
    End Sub

    Private Sub BtnPntClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPntClose.Click
        ' Closing without OK leaves g_dUsePoint as it was.
        Me.Close()
    End Sub
End Class
