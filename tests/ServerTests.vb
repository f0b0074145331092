' The head-office link as ModMain joins it: the address and port come from the local options.
Public Class ServerTests

    Public Sub InternetTest_GoodWithTheServer_BadWithNothingListening()
        FreshLocalDb()
        ' Internet_TEST is true against the server FreshLocalDb sets up, and false once the port
        ' is one that nothing listens on.
        Check(Internet_TEST(), "the stand-in answers good")
        FreshLocalDb(FreePort())
        Check(Not Internet_TEST(), "nothing listens")
    End Sub

    Public Sub GetSQLResult_RowsNoRowAndBadSql()
        FreshLocalDb()
        ' Request head: ID, code, 002 and 2, TAB-separated and ended by CR, before the SQL.
        Dim sHead As String = "id" & vbTab & "01" & vbTab & "002" & vbTab & "2" & vbCr
        Dim sRows As String = GetSQLResult(sHead & "SELECT code, name FROM storehouse ORDER BY code")
        Check(sRows.StartsWith("s") AndAlso sRows.EndsWith(vbCr), "s, rows each ended by CR: " & sRows)
        Same(2, sRows.Substring(1).TrimEnd(CChar(vbCr)).Split(CChar(vbCr)).Length, "storehouse rows")
        Check(sRows.Substring(1).Split(CChar(vbCr))(0).Contains(vbTab), "fields joined by TAB")
        Same("s", GetSQLResult(sHead & "SELECT code FROM storehouse WHERE code = -1"))
        Check(GetSQLResult(sHead & "SELECT nothing FROM nowhere").StartsWith("e"), "bad SQL gives e")
        ' 20000 zero bytes give 40000 hex characters, plus the leading s and the row's closing CR:
        ' 40002, too long for one read.
        Same(1 + 40000 + 1, GetSQLResult(sHead & "SELECT hex(zeroblob(20000))").Length, "a reply longer than one read")
    End Sub

    Public Sub GetSQLResult_LeavesNoSocketOpen()
        FreshLocalDb()
        ' Counts the socket descriptors in /proc/self/fd; twenty tests may leave fewer than five
        ' more than before.
        Dim before As Integer = Sockets()
        For i As Integer = 1 To 20
            Internet_TEST()
        Next
        Check(Sockets() < before + 5, "sockets open: " & Sockets() & ", before " & before)
    End Sub

    Private Function Sockets() As Integer
        Return Directory.GetFiles("/proc/self/fd").Count(Function(fd) New Mono.Unix.UnixSymbolicLinkInfo(fd).ContentsPath.StartsWith("socket:"))
    End Function
End Class
