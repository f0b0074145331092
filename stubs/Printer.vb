' Stand-in for Bluebird.BIP.Printer.Printer, the terminal's built-in printer (a device): the
' members the program calls. What it prints is added to printer.txt beside the program, so that a
' print can be read.
Namespace Bluebird.BIP.Printer

    Public Class Printer
        Public Shared ReadOnly OutputFile As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "printer.txt")
        Private m_Out As IO.StreamWriter

        Public Function Open(ByVal port As Integer) As Boolean
            m_Out = New IO.StreamWriter(OutputFile, True, System.Text.Encoding.UTF8)
            Return True
        End Function

        ' The attribute picks the device's font size and style; plain text here.
        Public Sub PrintText(ByVal text As String, ByVal attribute As Integer)
            m_Out.Write(text)
        End Sub

        Public Sub SetDensity(ByVal level As Integer)
        End Sub

        Public Sub SetLineSpacing(ByVal spacing As Integer)
        End Sub

        Public Sub RegisterFontType(ByVal fontType As Integer)
        End Sub

        Public Sub WaitUntilPrintEnd()
            If m_Out IsNot Nothing Then m_Out.Flush()
        End Sub

        Public Sub Close()
            If m_Out IsNot Nothing Then m_Out.Close()
            m_Out = Nothing
        End Sub
    End Class

End Namespace
