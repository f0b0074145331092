Imports System.Drawing
Imports System.Windows.Forms

Public Class FrmCancle
    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        ' Clearing the flag marks the dialog as dismissed without a confirmed entry; m_sNewNum is
        ' left unchanged.
        m_bOk = False
        Me.Close()
    End Sub
    Private Sub FrmCancle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = New System.Drawing.Point(33, 72)
        ' The text box is emptied on every load, so no earlier entry shows up.
        Me.TxtNewNum.Text = ""
        TxtNewNum.Focus()
    End Sub
    Private Sub BtnEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEnter.Click
        ' The flag and number are stored before closing, so both are set once the form is gone.
        m_bOk = True
        m_sNewNum = Me.TxtNewNum.Text
        Me.Close()
    End Sub

    Private Sub PicKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicKey.Click
        ' Each tap flips the input panel between enabled and disabled.
        If Me.InputPanel1.Enabled Then
            Me.InputPanel1.Enabled = False
        Else
            Me.InputPanel1.Enabled = True
        End If
    End Sub
End Class
