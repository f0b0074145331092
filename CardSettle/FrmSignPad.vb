''' <summary>
''' A signature-capture form that opens at a fixed position and size with an empty pad. Save writes
''' the drawing to "\Sign.bmp" at the file-system root, clears the pad and closes. Cancel deletes
''' that file and closes, so an earlier saved signature does not remain.
''' </summary>
Public Class FrmSignPad

    Private Sub FrmSignPad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = New Point(23, 90)
        Me.Size = New Size(200, 69)
        signature1.Clear(True)
    End Sub

    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        signature1.Clear(True)
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        signature1.SaveBmpImage("\Sign.bmp")
        signature1.Clear(True)
        Me.Close()
    End Sub

    Private Sub BtnCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancle.Click
        System.IO.File.Delete("\Sign.bmp")
        Me.Close()
    End Sub


End Class
