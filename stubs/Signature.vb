' Stand-in for SignatureCs.Signature, the handheld's signature control: it draws the pen strokes
' made on it (here with the mouse), clears them, and writes what was drawn as a bitmap.
Imports System.Drawing.Imaging

Namespace SignatureCs

    Public Class Signature
        Inherits Control
        Private m_Bmp As Bitmap
        Private m_ptLast As Point
        Private m_bDrawing As Boolean

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        ' Wipes the strokes; bRepaint shows the blank pad at once.
        Public Sub Clear(ByVal bRepaint As Boolean)
            Using g As Graphics = Graphics.FromImage(Canvas())
                g.Clear(Color.White)
            End Using
            If bRepaint Then Invalidate()
        End Sub

        Public Sub SaveBmpImage(ByVal sPath As String)
            Canvas().Save(sPath.Replace("\"c, IO.Path.DirectorySeparatorChar), ImageFormat.Bmp)
        End Sub

        Private Function Canvas() As Bitmap
            If m_Bmp Is Nothing OrElse m_Bmp.Size <> ClientSize Then
                Dim bmp As New Bitmap(Math.Max(1, ClientSize.Width), Math.Max(1, ClientSize.Height))
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                    If m_Bmp IsNot Nothing Then g.DrawImage(m_Bmp, 0, 0)
                End Using
                m_Bmp = bmp
            End If
            Return m_Bmp
        End Function

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            m_bDrawing = True
            m_ptLast = e.Location
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            If m_bDrawing Then
                Using g As Graphics = Graphics.FromImage(Canvas()), pen As New Pen(Color.Black, 2)
                    g.DrawLine(pen, m_ptLast, e.Location)
                End Using
                m_ptLast = e.Location
                Invalidate()
            End If
            MyBase.OnMouseMove(e)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            m_bDrawing = False
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            e.Graphics.DrawImage(Canvas(), 0, 0)
            MyBase.OnPaint(e)
        End Sub
    End Class

End Namespace
