''' <summary>
''' Runs single-value queries against the server through modMain.GetSQLResult and turns the text
''' reply into a string, a count or an option value. When a query fails, each function falls back to
''' an empty string, zero or the caller's default. Each request is a header line (g_sLogginID,
''' g_sUsercode, "002" and "1" joined by tabs and ended by a carriage return) followed by the SQL
''' text. A reply that starts with "e" is treated as failure, and a reply of exactly "s" gives the
''' fallback. Any other reply has its first character dropped before the rest is parsed.
''' Option_Check fills global settings from these server values and from GetOptionValue.
''' </summary>
Module ModDBFuncSVR
    Public Function GetRecordSVR(ByVal tblnm As String, ByVal fieldnm As String, Optional ByVal sWHERE As String = "") As String
        Dim arrData() As String = Nothing
        GetRecordSVR = ""
        Dim sRst As String
        Try
            Dim sSQL As String
            sSQL = ""
            sSQL = sSQL & g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "1" & vbCr
            ' fieldnm, tblnm and the WHERE text go into the statement as given, so callers must
            ' pass valid SQL fragments with any literals already quoted.
            sSQL = sSQL & "SELECT " & fieldnm & " FROM " & tblnm
            If sWHERE <> "" Then : sSQL = sSQL & " WHERE " & sWHERE : End If
            sRst = modMain.GetSQLResult(sSQL)
            ' An empty reply makes Substring throw, and the Catch block then returns an empty
            ' string.
            If sRst.Substring(0, 1) = "e" Then : GetRecordSVR = "" : Exit Function : End If
            If sRst = "s" Then : Exit Function : End If
            ' This drops the leading status character, keeps only the first tab-separated field
            ' and strips carriage returns: the reply "sABC<tab>X<cr>" gives "ABC".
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
            sRst = modMain.GetSQLResult(sSQL)
            If sRst.Substring(0, 1) = "e" Then : GetSQLCountSVR = 0 : Exit Function : End If
            ' Exiting here leaves the Long return value at its default of 0.
            If sRst = "s" Then : Exit Function : End If
            sRst = sRst.Substring(1)
            arrData = sRst.Split(vbTab)
            ' Val reads the leading number and ignores trailing text, so the reply "s42<cr>" gives
            ' 42, and a non-numeric field gives 0.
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
            ' Single quotes in the option name are doubled so the name stays one SQL string
            ' literal, for example it's becomes 'it''s'.
            sSQL = sSQL & " WHERE optname = '" & Replace(OptTitle, "'", "''") & "'"
            Rslt = modMain.GetSQLResult(sSQL)

            ' Here the "s" check comes before the "e" check, and an empty reply still throws at
            ' Substring, so the Catch block returns defaultVal.
            If Rslt = "s" Then : SerGetOptVal = defaultVal : Exit Function : End If
            If Rslt.Substring(0, 1) = "e" Then : Exit Function : End If
            Rslt = Rslt.Substring(1)
            ' Unlike GetRecordSVR, the remainder is not split on tabs; only carriage returns are
            ' removed.
            SerGetOptVal = Replace(Rslt, vbCr, "")
        Catch ex As Exception
            SerGetOptVal = defaultVal
        End Try
    End Function

    '저장된 옵션을 *_Opt 변수로 읽음 (서버 옵션은 SerGetOptVal)
    Public Sub Option_Check()
        ' Local options are read first, and of these only DCKind and MyStore are passed through
        ' Val here.
        PrintFont_Opt = GetOptionValue("PrintFont", "False")
        PrintMemo_Opt = GetOptionValue("PrintMemo", "")
        PrintTitle_Opt = GetOptionValue("PrintTitle", "")
        PrintBlank_Opt = GetOptionValue("PrintBlank", "0")
        PrintPageNum_Opt = GetOptionValue("PrintPageNum", "1")
        PrtTitleVeiw_Opt = GetOptionValue("PrtTitleVeiw", "True")
        PrtDateVeiw_Opt = GetOptionValue("PrtDateVeiw", "True")
        PrtGongVeiw_Opt = GetOptionValue("PrtGongVeiw", "True")
        PrtBatVeiw_Opt = GetOptionValue("PrtBatVeiw", "True")
        PrtTotalCnt_Opt = GetOptionValue("PrtTotalCnt", "True")
        PrtTotalVeiw_Opt = GetOptionValue("PrtTotalVeiw", "True")
        PrtPointVeiw_Opt = GetOptionValue("PrtPointVeiw", "True")
        PrtToipVeiw_Opt = GetOptionValue("PrtToipVeiw", "True")
        PrtOldMisuVeiw_Opt = GetOptionValue("PrtOldMisuVeiw", "True")
        PrtNowMisuVeiw_Opt = GetOptionValue("PrtNowMisuVeiw", "True")
        PrtSainVeiw_Opt = GetOptionValue("PrtSainVeiw", "True")
        SelectDCKind_Opt = Val(GetOptionValue("DCKind", "0"))
        SelectMyStore_Opt = Val(GetOptionValue("MyStore", "0"))
        SelectStartSave_Opt = GetOptionValue("SelectStartSave", "False")
        SelectStockMsg_Opt = GetOptionValue("SelectStockMsg", "False")
        UseMultyPrice_Opt = GetOptionValue("UseMultyPrice", "False")
        ChargeCustomer_Opt = GetOptionValue("ChargeCustomer", "False")
        SelectBoxUse_Opt = GetOptionValue("SelectBoxUse", "False")
        SelectJuBuy_Opt = GetOptionValue("SelectJuBuy", "False")
        SelectAddQnt_Opt = GetOptionValue("SelectAddQnt", "False")
        SelectInJego_Opt = GetOptionValue("SelectInJego", "False")
        SelectSPPrice_Opt = GetOptionValue("SelectSPPrice", "False")
        KeyBoardView_Opt = GetOptionValue("KeyBoardView", "False")
        KeyNumView_Opt = GetOptionValue("KeyNumView", "False")

        ' Each server value falls back to its default when the reply is "s", starts with "e", or
        ' the call throws; TypeWon, TypeWonRnd and PointPecent are then turned into numbers with
        ' Val.
        DanBase = SerGetOptVal("DanBase", "1")
        SpecialPriceUse_Opt = SerGetOptVal("SpecialPriceUse", "0")
        g_iTypeWon = Val(SerGetOptVal("TypeWon", "0"))
        g_iTypeWonRnd = Val(SerGetOptVal("TypeWonRnd", "0"))
        g_dPointPecent = Val(SerGetOptVal("PointPecent", "0"))
    End Sub

End Module
