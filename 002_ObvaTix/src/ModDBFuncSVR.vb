Module ModDBFuncSVR
    Public Function GetRecordSVR(ByVal tblnm As String, ByVal fieldnm As String, Optional ByVal sWHERE As String = "") As String
        Dim arrData() As String = Nothing
        GetRecordSVR = ""
        Dim sRst As String
        Try
            Dim sSQL As String
            sSQL = ""
            sSQL = sSQL & g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "1" & vbCr
            sSQL = sSQL & "SELECT " & fieldnm & " FROM " & tblnm
            If sWHERE <> "" Then : sSQL = sSQL & " WHERE " & sWHERE : End If
            sRst = modTransServer.GetSQLResult(sSQL)
            If sRst.Substring(0, 1) = "e" Then : GetRecordSVR = "" : Exit Function : End If
            If sRst = "s" Then : Exit Function : End If
            sRst = sRst.Substring(1)
            arrData = sRst.Split(vbTab)
            GetRecordSVR = Replace(arrData(0).ToString, vbCr, "")
        Catch ex As Exception
            GetRecordSVR = ""
        End Try
    End Function

    Public Function GetSQLCountSVR(ByVal sTBL As String, Optional ByVal sWHERE As String = "") As Long
        Dim arrData() As String = Nothing
        Dim sRst As String
        Try
            Dim sSQL As String
            sSQL = ""
            sSQL = sSQL & g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "1" & vbCr
            sSQL = sSQL & "SELECT COUNT(*) as cnt FROM " & sTBL
            If sWHERE <> "" Then : sSQL = sSQL & " WHERE " & sWHERE : End If
            sRst = modTransServer.GetSQLResult(sSQL)
            If sRst.Substring(0, 1) = "e" Then : GetSQLCountSVR = 0 : Exit Function : End If
            If sRst = "s" Then : Exit Function : End If
            sRst = sRst.Substring(1)
            arrData = sRst.Split(vbTab)
            GetSQLCountSVR = Val(arrData(0))
        Catch ex As Exception
            GetSQLCountSVR = 0
        End Try
    End Function


    Public Function SerGetOptVal(ByVal OptTitle As String, ByVal defaultVal As String) As String
        Try
            Dim Rslt As String
            SerGetOptVal = defaultVal

            Dim sSQL As String
            sSQL = ""
            sSQL = sSQL & g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "1" & vbCr
            sSQL = sSQL & "SELECT optvalue "
            sSQL = sSQL & " FRom options "
            sSQL = sSQL & " WHERE optname = '" & Replace(OptTitle, "'", "''") & "'"
            Rslt = modTransServer.GetSQLResult(sSQL)

            If Rslt = "s" Then : SerGetOptVal = defaultVal : Exit Function : End If
            If Rslt.Substring(0, 1) = "e" Then : Exit Function : End If
            Rslt = Rslt.Substring(1)
            SerGetOptVal = Replace(Rslt, vbCr, "")
        Catch ex As Exception
            SerGetOptVal = defaultVal
        End Try
    End Function

End Module
