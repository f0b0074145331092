''' <summary>
''' Exercises the signature pad form and a few ModMain helpers directly. ShowPad opens FrmSignPad
''' and pumps messages, Stroke fakes one mouse drag by calling the pad's protected handlers through
''' CallHidden, and DarkPixels counts the pixels in a saved bitmap that are darker than half
''' brightness. All three pad tests share SIGN_FILE. The clear test passes only if Save rewrites
''' that file, since an earlier test can leave a stroked bitmap behind. The options test deletes
''' dbMain.sdf and then builds it again from nothing.
''' </summary>
Public Class CardSettleTests
    Private Const SIGN_FILE As String = "/Sign.bmp"

    Private Shared Function ShowPad() As FrmSignPad
        Dim f As New FrmSignPad
        f.Show()
        Pump()
        Return f
    End Function

    Private Shared Sub Stroke(ByVal f As FrmSignPad)
        Dim pad As Control = f.Controls.Find("signature1", True)(0)
        ' The handlers are called without real mouse messages. The drag from (10,10) to (100,50)
        ' is about 98 pixels long with a 2-pixel pen, which is well over the 50 dark pixels the
        ' save test requires.
        CallHidden(pad, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
        CallHidden(pad, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 100, 50, 0))
        CallHidden(pad, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 100, 50, 0))
    End Sub

    Private Shared Function DarkPixels(ByVal path As String) As Integer
        Using bmp As New Bitmap(path)
            For x As Integer = 0 To bmp.Width - 1
                For y As Integer = 0 To bmp.Height - 1
                    ' GetBrightness is HSL lightness: 0 for black and 1 for white. The white
                    ' background never counts, and the core of a black stroke does.
                    If bmp.GetPixel(x, y).GetBrightness() < 0.5 Then DarkPixels += 1
                Next
            Next
        End Using
    End Function

    Public Sub SignPad_SaveWritesTheStrokesAndCloses()
        File.Delete(SIGN_FILE)
        Dim f As FrmSignPad = ShowPad()
        Stroke(f)
        f.BtnSave.PerformClick()
        Check(f.IsDisposed, "the pad closes")
        Check(DarkPixels(SIGN_FILE) > 50, "the stroke is in the bitmap")
    End Sub

    Public Sub SignPad_ClearWipesTheStrokes()
        Dim f As FrmSignPad = ShowPad()
        Stroke(f)
        f.BtnClear.PerformClick()
        Check(Not f.IsDisposed, "clearing leaves the pad open")
        f.BtnSave.PerformClick()
        ' After 지우기 the pad is all white again, so a fresh save must hold no dark pixel at all.
        Same(0, DarkPixels(SIGN_FILE), "dark pixels after 지우기")
    End Sub

    Public Sub SignPad_CancelDeletesTheSavedSignature()
        ' A placeholder that is not a bitmap is enough, because the test only checks that Cancel
        ' removes whatever file is there.
        File.WriteAllText(SIGN_FILE, "old")
        Dim f As FrmSignPad = ShowPad()
        f.BtnCancle.PerformClick()
        Check(f.IsDisposed, "the pad closes")
        Check(Not File.Exists(SIGN_FILE), "the saved signature is gone")
    End Sub

    Public Sub LocalOptions_WriteThenReadBack_DefaultWhenMissing()
        Dim sDb As String = APP_Path & "/DBS/dbMain.sdf"
        Directory.CreateDirectory(APP_Path & "/DBS")
        File.Delete(sDb)
        ' The database file was just deleted, so the lookup must fall back to the given default.
        Same("기본", GetOptionValue("ServerPort", "기본"), "with no database")
        ' The path uses handheld-style backslashes. The stub turns them into this system's
        ' separators, so it names the same file as sDb.
        Dim engine As New System.Data.SqlServerCe.SqlCeEngine("Data Source=" & APP_Path & "\DBS\dbMain.sdf")
        engine.CreateDatabase()
        Check(ModMain.SQLEXECUTE("CREATE TABLE options(code NVARCHAR(20) NOT NULL, detail NVARCHAR(200) NULL)"), "create options")
        Check(ModMain.SQLEXECUTE("INSERT INTO options (code, detail) VALUES ('포트', '50002')"), "insert")
        Same("50002", GetOptionValue("포트", "x"))
        Same("x", GetOptionValue("없는키", "x"), "a missing key")
        Check(Not ModMain.SQLEXECUTE("INSERT INTO nothing VALUES (1)"), "bad SQL gives False")
    End Sub

    Public Sub Text_RPadByDefaultEncodingBytes_DateFormatByLength()
        Same("abc" & Space(7), RPad("abc", 5))
        Same("가나" & Space(2), RPad("가나", 3), "double-byte padding")
        Same("abcde" & Space(5), RPad("abcdefg", 5), "cut to length")
        ' A full date and a two-digit-year date both come out as yyyy-MM-dd, and a date without
        ' its day gives an empty string.
        Same("2026-12-15", DataFormatChange("2026-12-15"))
        Same("2026-12-15", DataFormatChange("26-12-15"))
        Same("", DataFormatChange("2026-12"))
    End Sub
End Class
