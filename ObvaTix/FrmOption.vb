Partial Public Class FrmOption
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every combo box is filled before any ShowIndex call, because ShowIndex selects only an index
    ''' below the current item count. If an exception occurs, the rest of the loading is skipped and
    ''' the Catch shows its message.
    ''' </summary>
    Private Sub FrmOption_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Try
            FormInit(Me)

            '프린터 종류 (Print_Start: 0-GDI, 1-1300S, 2-1300A), 포트, 속도, 프로토콜
            m_cboCtrlSetPrinter.Items.AddRange(New Object() {"0-GDI", "1-1300S", "2-1300A"})
            ' The saved SetPort value is a list position, so 0 selects COM1 and 9 selects COM10.
            For i As Integer = 1 To 10
                m_cboCtrlSetPort.Items.Add("COM" & i)
            Next
            m_cboCtrlBaud.Items.AddRange(New Object() {"9600", "19200", "38400", "57600", "115200"})
            m_cboCtrlProtocol.Items.AddRange(New Object() {"XON/XOFF", "RTS/CTS"})
            '기본수량, 공백줄, 출력매수: 항목의 순번이 값
            For i As Integer = 0 To 9
                cmbBasicNum.Items.Add(CStr(i))
                CmbPrintBlank.Items.Add(CStr(i))
            Next
            CmbPrintNum.Items.AddRange(New Object() {"0", "1", "2", "3"})
            '할인 (SellBuy_Save: 0 입력한 금액, 1 수량 x 금액)
            CmbDCKind.Items.AddRange(New Object() {"0 금액 할인", "1 수량당 할인"})
            ' Load_Store must run before ShowIndex(CmbStore, "MyStore") below, or the saved store
            ' position cannot be selected.
            Load_Store()
            '신용카드 결제
            CmbCardKind.Items.AddRange(New Object() {"신용카드", "현금영수증"})
            CmbPrtKind.Items.AddRange(New Object() {"내장 리더기", "외장 리더기"})
            CmbPrtNO.Items.AddRange(New Object() {"1", "2", "3"})

            ShowIndex(m_cboCtrlSetPrinter, "Printer")
            ShowIndex(m_cboCtrlSetPort, "SetPort")
            ShowIndex(m_cboCtrlBaud, "BaudRate")
            ShowIndex(m_cboCtrlProtocol, "SetProtcol")
            ' Only the exact text "True" checks the box; any other stored text leaves it
            ' unchecked.
            chkPpreview.Checked = GetOptionValue("PrintPreviewUse", "False") = "True"
            chkFont.Checked = PrintFont_Opt = "True"
            TxtPrintMemo.Text = PrintMemo_Opt
            txtPrintTitle.Text = PrintTitle_Opt
            ShowIndex(CmbPrintBlank, "PrintBlank")
            ' Print page count and basic quantity default to position 1 when no value is stored.
            ' Every other ShowIndex call defaults to position 0.
            ShowIndex(CmbPrintNum, "PrintPageNum", "1")
            ChkPrtTitleVeiw.Checked = PrtTitleVeiw_Opt = "True"
            ChkPrtDateVeiw.Checked = PrtDateVeiw_Opt = "True"
            ChkPrtGongVeiw.Checked = PrtGongVeiw_Opt = "True"
            ChkPrtBatVeiw.Checked = PrtBatVeiw_Opt = "True"
            ChkPrtTotalCnt.Checked = PrtTotalCnt_Opt = "True"
            ChkPrtTotalVeiw.Checked = PrtTotalVeiw_Opt = "True"
            ChkPrtPointVeiw.Checked = PrtPointVeiw_Opt = "True"
            ChkPrtToipVeiw.Checked = PrtToipVeiw_Opt = "True"
            ChkPrtOldMisuVeiw.Checked = PrtOldMisuVeiw_Opt = "True"
            ChkPrtNowMisuVeiw.Checked = PrtNowMisuVeiw_Opt = "True"
            ChkPrtSainVeiw.Checked = PrtSainVeiw_Opt = "True"

            ShowIndex(cmbBasicNum, "BasicNum", "1")
            ShowIndex(CmbDCKind, "DCKind")
            ShowIndex(CmbStore, "MyStore")
            chkStartSave.Checked = SelectStartSave_Opt = "True"
            ChkStockMsg.Checked = SelectStockMsg_Opt = "True"
            ChkMultyPrice.Checked = UseMultyPrice_Opt = "True"
            ChkChargeCus.Checked = ChargeCustomer_Opt = "True"
            ChkBoxUse.Checked = SelectBoxUse_Opt = "True"
            ChkJuBuy.Checked = SelectJuBuy_Opt = "True"
            ChkAddQnt.Checked = SelectAddQnt_Opt = "True"
            ChkProBunru.Checked = GetOptionValue("SelectProBunru", "False") = "True"
            ChkJego.Checked = SelectInJego_Opt = "True"
            ChkSPPrice.Checked = SelectSPPrice_Opt = "True"

            ChkKeyBoard.Checked = KeyBoardView_Opt = "True"
            ChkKeyNum.Checked = KeyNumView_Opt = "True"

            ShowIndex(CmbCardKind, "CardKind")
            ShowIndex(CmbPrtKind, "CardPrtKind")
            TxtDanNO.Text = GetOptionValue("CardDanNO", "")
            ShowIndex(CmbPrtNO, "CardPrtNO")
            TxtCardMemo.Text = GetOptionValue("CardMemo", "")
        Catch ex As Exception
            ' Any failure in loading is shown here, and the controls after the failing step keep
            ' their defaults.
            MessageBox.Show(ex.Message)
        Finally
            ' The Finally restores the cursor whether loading succeeded or not.
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    '담당 창고: 첫 줄은 선택 없음, 이어서 "코드 창고명" (FrmSilsa 의 목록과 같은 순서)
    Private Sub Load_Store()
        Dim sQry, sRet As String
        Dim arrData() As String

        ' The blank first item makes index 0 mean no store, so the real stores start at index 1.
        CmbStore.Items.Add("")
        ' The header before vbCr is tab-separated and the SQL follows it.
        sQry = g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "2" & vbCr
        sQry = sQry & "SELECT s.code, s.name "
        sQry = sQry & " FROM storehouse as s, local_user as l"
        sQry = sQry & " WHERE l.def_scode = s.code "
        ' Single quotes in the user code are doubled so it stays inside the SQL string literal.
        sQry = sQry & " AND l.code = '" & Replace(g_sUsercode, "'", "''") & "'"
        sRet = GetSQLResult(sQry)
        ' The first character of the reply is a status flag, and "e" marks an error. An empty
        ' reply throws here; this method has no Try, so FrmOption_Load's Catch handles it.
        If sRet.Substring(0, 1) <> "e" Then
            arrData = sRet.Substring(1).Split(vbCr)
            ' Stopping at Length - 2 skips the last split element, which is whatever follows the
            ' final vbCr.
            For i As Integer = 0 To arrData.Length - 2
                ' Tabs become spaces, so each item reads "code name".
                CmbStore.Items.Add(Replace(arrData(i), vbTab, " "))
            Next
        End If
    End Sub

    '저장된 순번을 목록에서 선택 (목록에 없으면 선택하지 않음)
    Private Sub ShowIndex(ByVal cmb As ComboBox, ByVal sKey As String, Optional ByVal sDefault As String = "0")
        ' Val reads only leading digits, so text that is not numeric gives 0. For example, a
        ' stored "3" on the baud list selects "57600".
        Dim nIndex As Integer = Val(GetOptionValue(sKey, sDefault))
        ' A stored position at or beyond the item count leaves the current selection unchanged.
        If nIndex < cmb.Items.Count Then cmb.SelectedIndex = nIndex
    End Sub

    '옵션 화면 위에 패널을 보인다
    Private Sub ShowPanel(ByVal pnl As Panel)
        ' Moving the panel to the top-left corner lets it cover the option buttons until its close
        ' button hides it.
        pnl.Location = New Point(0, 0)
        pnl.Visible = True
    End Sub

    Private Sub btnBuySellOpt_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBuySellOpt.Click
        ShowPanel(pnlBuySell)
    End Sub

    Private Sub btnPritenOpt_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPritenOpt.Click
        ShowPanel(pnlPrint)
    End Sub

    Private Sub btnEtcOpt_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEtcOpt.Click
        ShowPanel(pnlEtcOpt)
    End Sub

    Private Sub BtnOptCard_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOptCard.Click
        ShowPanel(PnlOptionCard)
    End Sub

    Private Sub btnOptionClose1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOptionClose1.Click, btnOptionClose12.Click
        pnlBuySell.Visible = False
    End Sub

    Private Sub btnOptionClose2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOptionClose2.Click, btnOptionClose22.Click
        pnlPrint.Visible = False
    End Sub

    Private Sub btnOptionClose3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOptionClose3.Click, btnOptionClose32.Click
        pnlEtcOpt.Visible = False
    End Sub

    Private Sub BtnOptClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOptClose.Click, BtnOptClose2.Click
        PnlOptionCard.Visible = False
    End Sub

    Private Sub BtnCloseOpt_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCloseOpt.Click, BtnCloseOpt2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' This save writes only the card-payment settings; the other panels' controls are not stored
    ''' here. An unselected combo saves -1, which ShowIndex later applies as no selection.
    ''' </summary>
    Private Sub BtnOptSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOptSave.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            SetOptionValue("CardKind", CmbCardKind.SelectedIndex)
            SetOptionValue("CardPrtKind", CmbPrtKind.SelectedIndex)
            SetOptionValue("CardDanNO", TxtDanNO.Text)
            SetOptionValue("CardPrtNO", CmbPrtNO.SelectedIndex)
            SetOptionValue("CardMemo", TxtCardMemo.Text)

            ' Option_Check runs after the values are written, so the options in use reflect the
            ' new card settings.
            Option_Check()

            ' The cursor is reset before the save notice so the wait cursor does not stay over it.
            Cursor.Current = Cursors.Default
            Call MesaageSave()
            PnlOptionCard.Visible = False
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub BtnOptSave2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOptSave2.Click
        ' This handler reuses the first save button's handler, so both buttons save the same card
        ' settings.
        BtnOptSave_Click(sender, e)
    End Sub

    Private Sub MesaageSave()
        Try
            PnlSave.Location = New Point(50, 114)
            PnlSave.Visible = True
            ' The notice stays visible for g_nTimerTime timer milliseconds, and then Timer1_Tick
            ' hides it.
            Timer1.Interval = g_nTimerTime
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        PnlSave.Visible = False
        ' Disabling the timer makes it fire only once per save.
        Timer1.Enabled = False
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem2.Click
        InputPanel1.Enabled = Not InputPanel1.Enabled
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem3.Click
        Me.Close()
    End Sub

    '닫으면 사용 중인 옵션을 다시 읽음
    Private Sub FrmOption_Closed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Closed
        ' Options are re-read on every close, including when nothing was saved.
        Option_Check()
    End Sub

End Class
