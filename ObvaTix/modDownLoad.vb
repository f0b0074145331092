Imports System.IO
Imports System.Net
Imports System.Threading

Module ModDownLoad


    ''' <summary>
    ''' Checked once per chunk. Because the loop calls Application.DoEvents, a UI handler can set
    ''' this flag to stop the download. Nothing here resets it.
    ''' </summary>
    Public g_IsStopDownload As Boolean = False
    Private Const BUFFERSIZE As Integer = (1024 * 1)
    Private Const OFFSET As Integer = 0


    ''' <summary>
    ''' Streams the response for sDownUrl into new_synovo.CAB under APP_Path and replaces any
    ''' earlier file. Callers learn the outcome from g_bInternet, which starts True and becomes
    ''' False on an error or a short file.
    ''' </summary>
    Public Function DownLoad(ByVal sDownUrl As String) As Integer
        g_bInternet = True

        Dim Request As WebRequest
        Dim Responses As WebResponse
        Dim fStream As FileStream
        Dim rStream As Stream
        Dim FileSize As Long
        Dim DownSize As Long
        Dim ByteSize As Integer
        ' VB array sizes give the upper bound, so this array holds 1025 bytes, but only 1024 are
        ' read at a time.
        Dim DownBuffer(BUFFERSIZE) As [Byte]
        Try

            Request = WebRequest.Create(sDownUrl)
            Responses = Request.GetResponse()
            ' ContentLength is -1 when the server sends no length. DownSize is then never smaller,
            ' so no error is reported.
            FileSize = Responses.ContentLength
            rStream = Responses.GetResponseStream()
            fStream = New FileStream(APP_Path & "\new_synovo.CAB", FileMode.Create)

            Do
                ByteSize = rStream.Read(DownBuffer, OFFSET, BUFFERSIZE)

                If ByteSize > 0 And Not g_IsStopDownload Then
                    fStream.Write(DownBuffer, OFFSET, ByteSize)
                    DownSize = DownSize + ByteSize

                    Application.DoEvents()
                Else
                    fStream.Close()
                    rStream.Close()
                    Responses.Close()
                    ' Stopped, or cut off before the size the server gave, the package is not whole.
                    If DownSize < FileSize Then
                        MessageBox.Show("인터넷 연결을 확인 후 재시도 하세요.", "인터넷 연결오류")
                        g_bInternet = False
                    End If

                    System.Threading.Thread.Sleep(50)
                    Exit Do
                End If
            Loop

        Catch ex As Exception
            MessageBox.Show("인터넷 연결을 확인 후 재시도 하세요.", "인터넷 연결오류")
            g_bInternet = False
        Finally
            ' These closes also run after the Else branch has already closed the streams, and on
            ' the exception path.
            If fStream IsNot Nothing Then fStream.Close()
            If rStream IsNot Nothing Then rStream.Close()
            If Responses IsNot Nothing Then Responses.Close()
        End Try

    End Function

End Module
