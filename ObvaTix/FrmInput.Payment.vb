' Handles the payment side of the order-entry form: card settlement of the current sale, and cash
' or card deposits for the selected customer. Numeric text boxes share one focus pattern that can
' enable the soft input panel and route entry through FrmNum via the shared g_sNum and g_bNumView.
' Card settlement copies every trade grid row into the local sale table under one new trade
' number, then starts an external settlement program. Deposits go to the server as a tab-separated
' request through GetSQLResult, after which today's deposits are reloaded into DGReceive and their
' total is shown in txtTotalm.
Imports System.Data.SqlServerCe
Imports System.Char
Imports System.Drawing.Drawing2D

Partial Public Class FrmInput
    Inherits System.Windows.Forms.Form

#Region "컨트롤-txtPrice"
    ''' <summary>
    ''' The pad opens only when g_bNumView is already True, but the box takes g_sNum in both cases.
    ''' Focus then moves to DGTrade, so the box loses focus at once and a later tap raises GotFocus
    ''' again.
    ''' </summary>
    Private Sub TxtPrice_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrice.GotFocus
        If KeyBoardView_Opt = "True" Then
            InputPanel1.Enabled = True
        End If


        '숫자패드 사용옵션이 '사용'인가?
        If KeyNumView_Opt = "True" Then
            '숫자패드의 최초 클릭인가를 체크
            If g_bNumView Then
                '메인 텍스트의 텍스트값을 g_sNum으로
                g_sNum = TxtPrice.Text
                '숫자패드 화면 표시
                FrmNum.ShowDialog()
            End If
            '메인 텍스트를 g_sNum값으로
            TxtPrice.Text = g_sNum
            '포커스를 다음 텍스트로
            DGTrade.Focus()
            '숫자패드 최초 클릭값을 true로
            g_bNumView = True
        End If
    End Sub

    ''' <summary>
    ''' Only TxtPrice disables the input panel on losing focus here; the other numeric boxes enable
    ''' it and leave it on.
    ''' </summary>
    Private Sub TxtPrice_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrice.LostFocus
        InputPanel1.Enabled = False
    End Sub
#End Region

#Region "버튼"

    '신용카드결제하기
    Private Sub btnPrice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrice.Click
        Try
            ' Indices 0 and 1 have empty bodies, and VB cases do not fall through, so only index 2
            ' runs the settlement.
            Select Case i_cbWhere.SelectedIndex
                Case 0
                Case 1
                Case 2

                    ' Both the customer code and the name must be non-blank after trimming; either
                    ' one empty stops before anything is written.
                    If Trim(txtCcode.Text) = "" Or Trim(txtCName.Text) = "" Then
                        MessageBox.Show("거래처를 먼저 검색해 주세요")
                        Exit Sub
                    End If


                    '판매 내역이 없으면 저장 하지 않고 돌아 가기
                    If Traderdt.Rows.Count = 0 Then
                        ' An empty Traderdt ends here, before the sale table is cleared, so an
                        ' earlier sale's rows stay in it.
                        MessageBox.Show("결제 할 매출 내역이 없습니다.")
                        Exit Sub
                    End If

                    '=============================
                    '인터넷 연결 테스트
                    '=============================
                    If Internet_TEST() = False Then
                        ' The connection check comes before any local write, so a failed check
                        ' leaves the sale table untouched.
                        MsgBox("인터넷 상태 불량!!! 확인 후 재시도 하세요.")
                        Exit Sub
                    End If

                    ' Every exit after this point, Exit Sub included, passes through the Finally
                    ' block, which restores the cursor.
                    Cursor.Current = Cursors.WaitCursor

                    '신용카드 금액 거래처코드를 저장
                    SetOptionValue("카드결제거래처코드", txtCcode.Text)

                    ' All rows of this sale share one number; an empty string from GetNewNum means
                    ' it could not be made, and the handler stops before deleting.
                    Dim newnum As String = modMain.GetNewNum()
                    If newnum = "" Then
                        MsgBox("거래번호 생성 오류")
                        Exit Sub
                    End If

                    Dim sSQL As String = ""

                    'sale 테이블에 이전 테이블 있으면 기존 내용 삭제
                    sSQL = ""
                    ' With no WHERE clause every row is removed, so the table holds only the rows
                    ' inserted below.
                    sSQL = sSQL & "DELETE FROM sale "
                    modDBFunc.SQLEXECUTE(sSQL)

                    ' Rows are counted from Traderdt but their values are read from DGTrade by the
                    ' same row index, so both must list the rows in the same order.
                    For lLoop As Integer = 0 To Traderdt.Rows.Count - 1

                        '서버로  sale에 자료가 제대로 입력되었을 경우에만 추가
                        sSQL = ""
                        sSQL = sSQL & " INSERT INTO sale (newnum, cusname, proname, pnore, boxcnt, picecnt, tatalcnt, price, storcode, sdate, cuscode, procode, dc, bcode, sprice) "
                        sSQL = sSQL & " VALUES ("
                        ' Text values have each single quote doubled before being quoted; numeric
                        ' ones go through Val, so "12abc" becomes 12 and a blank cell becomes 0.
                        sSQL = sSQL & "  '" & newnum & "' "
                        sSQL = sSQL & ", '" & Replace(DGTrade.Item(lLoop, COL_E거래처명).ToString(), "'", "''") & "' "
                        sSQL = sSQL & ", '" & Replace(DGTrade.Item(lLoop, COL_E상품명).ToString(), "'", "''") & "' "
                        sSQL = sSQL & ", '" & Replace(DGTrade.Item(lLoop, COL_E규격).ToString(), "'", "''") & "' "        '비고
                        sSQL = sSQL & ", " & Val(DGTrade.Item(lLoop, COL_E박스수량).ToString()) '박스
                        sSQL = sSQL & ", " & Val(DGTrade.Item(lLoop, COL_E낱개수량).ToString()) '낱개
                        sSQL = sSQL & ", " & Val(DGTrade.Item(lLoop, COL_E총수량).ToString()) '수량
                        sSQL = sSQL & ", " & Val(DGTrade.Item(lLoop, COL_E단가).ToString())
                        ' Each value must sit in the same position as its field in the INSERT
                        ' list, so a field added there needs its value here in the same place.
                        sSQL = sSQL & ", " & Val(DGTrade.Item(lLoop, COL_E창고코드_주문일자).ToString())
                        sSQL = sSQL & ", '" & Replace(DGTrade.Item(lLoop, COL_E처리일자_납품예정일자).ToString(), "'", "''") & "' "
                        sSQL = sSQL & ", '" & Replace(DGTrade.Item(lLoop, COL_E거래처코드).ToString(), "'", "''") & "' "
                        sSQL = sSQL & ", '" & Replace(DGTrade.Item(lLoop, COL_E상품코드).ToString(), "'", "''") & "' "
                        sSQL = sSQL & ", " & Val(DGTrade.Item(lLoop, COL_E할일액_수발주구분).ToString())
                        sSQL = sSQL & ", '" & Replace(DGTrade.Item(lLoop, COL_E바코드).ToString(), "'", "''") & "' "
                        sSQL = sSQL & ", " & Val(DGTrade.Item(lLoop, COL_E특별단가적용).ToString())

                        sSQL = sSQL & ")"

                        ' Each row runs as its own statement; rows inserted before an exception
                        ' stay in the table when the Catch block reports the error.
                        modDBFunc.SQLEXECUTE(sSQL)

                    Next

                    cleartext2(True)

                    Cursor.Current = Cursors.Default
                    ' Process.Start returns without waiting, so the settlement program runs on its
                    ' own after the handler ends, and no arguments are passed to it.
                    Process.Start(IO.Path.Combine(APP_Path, "CardSettle.exe"), "")

            End Select
        Catch ex As Exception
            ' The message shown is the exception's own text.
            MsgBox(ex.Message)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' DG데이터그리드의 스타일 지정
    ''' </summary>
    Private Sub ResetGrade(ByRef DG1 As DataGrid, ByRef dataset As DataSet, ByRef dt As DataTable)
        ' Adds the same five string columns, with the same names and order, as Load_receive, so
        ' the grid style's mapping names match. Clear removes rows but keeps the columns, and any
        ' error, such as adding columns to the same table twice, is swallowed.
        Try
            dt.Columns.Add(New DataColumn("입금일자", GetType(String)))
            dt.Columns.Add(New DataColumn("거래처코드", GetType(String)))
            dt.Columns.Add(New DataColumn("입금액", GetType(String)))
            dt.Columns.Add(New DataColumn("할인액", GetType(String)))
            dt.Columns.Add(New DataColumn("결제방법", GetType(String)))

            DG1.DataSource = dt
            DG_Degign(DG1)
            CreateStyleReceive(DG1)

            dt.Clear()

        Catch ex As Exception
        End Try
    End Sub

    Private Sub Load_CrCard()
        Try
            Dim responseArray As String()

            Dim sResult As String

            '1. 계좌 데이타 로드
            Dim sSQL As String = ""

            ' The first line is a header of login ID, user code, command and a sub-code, ended by
            ' vbCr; the query follows it. The reply's first character is a status, "e" for
            ' failure.
            sSQL = sSQL & g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "2" & vbCr
            sSQL = sSQL & "SELECT code, name "
            sSQL = sSQL & " FROM crcard "
            sSQL = sSQL & " WHERE hidden = 0 "
            sSQL = sSQL & " LIMIT 100 "

            sResult = GetSQLResult(sSQL)


            ' An empty reply makes Substring throw, which the Catch block reports as a load
            ' failure.
            If sResult.Substring(0, 1) <> "e" Then
                sResult = sResult.Substring(1)

                '콤보박스의 아이템 클리어

                CmbCard2.Items.Clear()


                ' Each line holds code and name separated by a tab. The reply ends with vbCr, so
                ' Split leaves an empty last element, which the loop skips by stopping at Length -
                ' 2. Example: "01<tab>A<cr>02<tab>B<cr>" gives three parts and the items "01 A"
                ' and "02 B".
                responseArray = sResult.Split(vbCr)


                For i As Integer = 0 To responseArray.Length - 2
                    '콤보박스에 아이템 이름과 코드 추가


                    CmbCard2.Items.Add(Replace(responseArray(i), vbTab, " "))

                Next
            Else

                MessageBox.Show("신용카드 데이타가 로드되지 못했습니다." & vbCrLf & " 종료후 다시 시작해 주십시요.")
            End If

            ' Runs after both branches, so on an "e" reply the earlier items stay and the first
            ' one is selected.
            CmbCard2.SelectedIndex = 0
        Catch ex As Exception
            MessageBox.Show("신용카드 데이터 로드 실패")
        End Try
    End Sub

    Private Sub CmbCashType2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCashType2.SelectedIndexChanged
        ' Index 0 (cash) hides the card list and widens this box. Index 1 (card) narrows it to 52
        ' to make room for CmbCard2. These indices become cashtype "1" and "5" when a deposit is
        ' saved.
        If CmbCashType2.SelectedIndex = 0 Then
            CmbCashType2.Width = 160
            CmbCard2.Visible = False
        ElseIf CmbCashType2.SelectedIndex = 1 Then
            CmbCashType2.Width = 52
            CmbCard2.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' 리프레쉬 입금 내역
    ''' </summary>
    Private Sub Refresh_Recept()
        Cursor.Current = Cursors.WaitCursor
        m_RowCount = 0
        ' Load_receive returns 0 on an error reply, an empty reply or an exception, so m_RowCount
        ' is then 0.
        m_RowCount = Load_receive(DGReceive, txtCcode.Text)
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' 서버에서 오늘 입금 내역 로드
    ''' </summary>
    ''' <param name="DG1">입금내역 그리드</param>
    ''' <param name="ccode">거래처코드</param>
    Public Function Load_receive(ByRef DG1 As DataGrid, ByVal ccode As String) As Integer
        ' The table name must match the style's MappingName "Receive" in CreateStyleReceive, or
        ' the grid ignores the widths and headers.
        Dim dt As New DataTable("Receive")

        Dim nAddDCValue As Double = 0
        Dim nAddCashValue As Double = 0
        Dim nAddTotalValue As Double = 0

        Try
            Dim sSQL As String = ""

            Dim sResult As String

            Dim r As DataRow
            Dim responseArray As String()
            Dim tempArray As String()

            sSQL = ""
            sSQL = sSQL & g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "5" & vbCr
            sSQL = sSQL & " SELECT r.dealdate, r.ccode, r.amount, r.dc, r.type "
            sSQL = sSQL & " FROM receive as r "
            sSQL = sSQL & " WHERE r.ccode = '" & Replace(ccode, "'", "''") & "' "
            ' Only today's deposits for this customer and this g_nOcode are fetched. The date goes
            ' through DataFormatChange, and g_nOcode is added unquoted.
            sSQL = sSQL & " AND r.dealdate = '" & DataFormatChange(Format(Now, "yyyy-MM-dd")) & "' "
            sSQL = sSQL & " AND r.ocode = " & g_nOcode

            sResult = GetSQLResult(sSQL)
            ' On an error reply the function returns before txtTotalm is updated, so the old total
            ' stays.
            If sResult.Substring(0, 1) = "e" Then
                MessageBox.Show("전송데이타에 문제가 발생했습니다.")
                Return 0
            End If

            ' A bare "s" means success with no rows. The grid is then not rebound, so earlier rows
            ' stay visible, while the total below is set to 0.
            If Not sResult = "s" Then
                dt.Columns.Add(New DataColumn("입금일자", GetType(String)))
                dt.Columns.Add(New DataColumn("거래처코드", GetType(String)))
                dt.Columns.Add(New DataColumn("입금액", GetType(String)))
                dt.Columns.Add(New DataColumn("할인액", GetType(String)))
                dt.Columns.Add(New DataColumn("결제방법", GetType(String)))


                sResult = sResult.Substring(1)

                ' The trailing vbCr is cut off first, so Split leaves no empty element and the
                ' loop can run to Length - 1.
                If Strings.Right(sResult, 1) = vbCr Then
                    sResult = Strings.Left(sResult, Len(sResult) - 1)
                End If


                responseArray = sResult.Split(vbCr)

                For i As Integer = 0 To responseArray.Length - 1

                    ' Each line must have at least five tab-separated fields: date, customer code,
                    ' amount, discount and type. A shorter line throws, and the Catch block shows
                    ' the grid error.
                    tempArray = responseArray(i).Split(vbTab)


                    r = dt.NewRow()

                    '데이터 테이블 값 추가

                    r.Item(COL_입급일자) = IIf(IsDBNull(tempArray(0)), "", tempArray(0))
                    r.Item(COL_거래처코드) = IIf(IsDBNull(tempArray(1)), "", tempArray(1))

                    ' The fields are strings, never DBNull, so each IIf always yields the field
                    ' text itself.
                    r.Item(COL_입금액) = MFormat(IIf(IsDBNull(tempArray(2)), "", tempArray(2)))
                    nAddCashValue = Val(IIf(IsDBNull(tempArray(2)), "", tempArray(2)))
                    nAddDCValue = Val(IIf(IsDBNull(tempArray(3)), "", tempArray(3)))

                    r.Item(COL_할인액) = MFormat(IIf(IsDBNull(tempArray(3)), "", tempArray(3)))


                    ' Type 1 shows as cash and type 5 as card; any other value leaves the cell
                    ' empty.
                    If Val(IIf(IsDBNull(tempArray(4)), "", tempArray(4))) = 1 Then
                        r.Item(COL_결제방법) = "현금"
                    ElseIf Val(IIf(IsDBNull(tempArray(4)), "", tempArray(4))) = 5 Then
                        r.Item(COL_결제방법) = "카드"
                    End If

                    ' The total adds amount and discount for each row. Example: rows of 10000 with
                    ' 500 and 3000 with 0 give 13500.
                    nAddTotalValue = nAddTotalValue + nAddCashValue + nAddDCValue

                    dt.Rows.Add(r)
                Next

                DG1.DataSource = dt


                DG_Degign(DG1)


                Call CreateStyleReceive(DG1)

                Load_receive = dt.Rows.Count
            End If
            txtTotalm.Text = MFormat(nAddTotalValue)

        Catch ex As Exception
            MsgBox("입금내역 그리드 표시 오류")
        End Try
    End Function
    ''' <summary>
    ''' Builds the one table style for the deposit grid; each column MappingName must equal a column
    ''' name added in Load_receive or ResetGrade.
    ''' </summary>
    Private Sub CreateStyleReceive(ByRef DG1 As DataGrid)
        ' table class을(를) 만든다.
        Dim table As New DataGridTableStyle
        table.MappingName = "Receive"

        ' 테이블 열 스타일(폭, 열 이름, 컬럼 구분이)을(를) table에 추가한다.

        Dim pdate As New DataGridTextBoxColumn

        pdate.HeaderText = "입금일자"
        pdate.MappingName = "입금일자"
        pdate.Width = 70
        pdate.NullText = ""

        Dim ccode As New DataGridTextBoxColumn
        ccode.HeaderText = "거래처코드"
        ccode.MappingName = "거래처코드"
        ' A width of 0 keeps the customer code column bound but hidden.
        ccode.Width = 0
        ccode.NullText = ""

        Dim price As New DataGridTextBoxColumn

        price.HeaderText = "입금액"
        price.MappingName = "입금액"
        price.Width = 60
        price.NullText = ""

        Dim dc As New DataGridTextBoxColumn

        dc.HeaderText = "할인액"
        dc.MappingName = "할인액"
        dc.Width = 60
        dc.NullText = ""

        Dim paytype As New DataGridTextBoxColumn

        paytype.HeaderText = "결제방법"
        paytype.MappingName = "결제방법"
        paytype.Width = 60
        paytype.NullText = ""

        table.GridColumnStyles.Add(pdate)
        table.GridColumnStyles.Add(ccode)
        table.GridColumnStyles.Add(price)

        table.GridColumnStyles.Add(dc)
        table.GridColumnStyles.Add(paytype)

        ' Existing styles are cleared first, so repeated loads leave only one style mapped to
        ' Receive.
        DG1.TableStyles.Clear()
        DG1.TableStyles.Add(table)

    End Sub

#Region "입금 버튼"
    Private Sub BtnipClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnipClose.Click
        ' Only hides the deposit panel; its inputs and the grid keep their contents.
        pnlReceive.Visible = False
    End Sub
#End Region

#Region "Textbox 관련"
    Private Sub txtInprice_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInprice.GotFocus
        If KeyBoardView_Opt = "True" Then
            InputPanel1.Enabled = True
        End If


        '숫자패드 사용옵션이 '사용'인가?
        If KeyNumView_Opt = "True" Then
            '숫자패드의 최초 클릭인가를 체크
            If g_bNumView Then
                '메인 텍스트의 텍스트값을 g_sNum으로
                g_sNum = txtInprice.Text
                '숫자패드 화면 표시
                FrmNum.ShowDialog()
            End If
            '메인 텍스트를 g_sNum값으로
            txtInprice.Text = g_sNum
            '포커스를 다음 텍스트로
            DGTrade.Focus()
            '숫자패드 최초 클릭값을 true로
            g_bNumView = True
        End If
        ' Points are computed from the text at focus time, after the number pad returns, and again
        ' from the amount when the deposit is saved. Example: an amount of 15000 at 3 percent gives
        ' 450, rounded by RoundArith.
        g_dSavePoint = RoundArith(Val(txtInprice.Text) * (g_dPointPecent / 100), 0)

    End Sub

    ''' <summary>
    ''' Same number pad pattern as TxtPrice, but no points are computed from the discount.
    ''' </summary>
    Private Sub TxtIpDC_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIpDC.GotFocus
        If KeyBoardView_Opt = "True" Then
            InputPanel1.Enabled = True
        End If


        '숫자패드 사용옵션이 '사용'인가?
        If KeyNumView_Opt = "True" Then
            '숫자패드의 최초 클릭인가를 체크
            If g_bNumView Then
                '메인 텍스트의 텍스트값을 g_sNum으로
                g_sNum = TxtIpDC.Text
                '숫자패드 화면 표시
                FrmNum.ShowDialog()
            End If
            '메인 텍스트를 g_sNum값으로
            TxtIpDC.Text = g_sNum
            '포커스를 다음 텍스트로
            DGTrade.Focus()
            '숫자패드 최초 클릭값을 true로
            g_bNumView = True
        End If

    End Sub
#End Region

#Region "입금 저장"
    Private Sub BtnipSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnipSave.Click
        Dim amount As String = ""
        Dim command As String = ""
        Dim SellDC As String = ""
        Dim memo As String = ""
        Dim ccode As String = ""
        Dim cashtype As String = ""
        Dim rs As String = ""
        Dim Fup As String = ""
        Dim Squal As String = ""
        Dim sResult As String
        '입금액
        Dim n_Price As Double


        ' A missing customer closes the whole form, not just the deposit panel.
        If txtCcode.Text = "" Then
            MsgBox("거래처가 정확치 않습니다. 거래처를 다시 선택하세요.")
            Me.Close()
            Exit Sub
        End If

        '입금액 입력체크
        n_Price = Val(txtInprice.Text)
        ' Val gives 0 for blank or non-numeric text, so both are rejected here; negative amounts
        ' pass.
        If n_Price = 0 Then
            MsgBox("입금액을 정확히 입력하세요.")
            Exit Sub
        End If
        ' The amount may have been typed after the field got focus, so the points are taken from it.
        g_dSavePoint = RoundArith(n_Price * (g_dPointPecent / 100), 0)

        '입금종류
        Dim iSpace = InStr(CmbCard2.SelectedItem, " ")
        ' InStr is 1-based and Left keeps the space, which Val ignores. Example: "01 A" gives
        ' iSpace 3, Squal "1" and Fup " A" with its leading space. With no card selected iSpace is
        ' 0, Squal 0 and Fup stays empty.
        Squal = Val(Microsoft.VisualBasic.Left(CmbCard2.SelectedItem, iSpace))
        If iSpace > 0 Then Fup = Mid(CmbCard2.SelectedItem, iSpace)

        ' Any other index leaves cashtype empty, and it is sent that way.
        If CmbCashType2.SelectedIndex = 0 Then
            cashtype = "1"
        ElseIf CmbCashType2.SelectedIndex = 1 Then
            cashtype = "5"
        End If

        amount = Val(txtInprice.Text)
        SellDC = Val(TxtIpDC.Text)
        memo = TxtIpMemo.Text
        ccode = txtCcode.Text
        command = "006"

        rs = ""
        ' After the header comes one data line of ten tab-separated fields in a fixed order, ended
        ' by vbCr. The memo is sent as typed, so a tab or vbCr inside it would shift the later
        ' fields.
        rs = rs & g_sLogginID & vbTab & g_sUsercode & vbTab & command & vbTab & "10" & vbCr

        rs = rs & g_nOcode & vbTab
        rs = rs & ccode & vbTab        'ccode
        rs = rs & amount & vbTab         'amount
        rs = rs & SellDC & vbTab            'dc
        rs = rs & memo & vbTab           'memo
        rs = rs & cashtype & vbTab         'cashtype
        rs = rs & Squal & vbTab        'btype
        rs = rs & Fup & vbTab          'bnum
        rs = rs & g_dSavePoint & vbTab     'spoint
        rs = rs & g_dUsePoint & vbCr     'upoint

        sResult = GetSQLResult(rs)
        ' A reply starting with "e" (the server's failure, or GetSQLResult's own when the connection
        ' fails) counts as failure; other replies are treated as success.
        If Strings.Left(Trim(sResult), 1) <> "e" Then
            ' On success the inputs are cleared, both point globals are reset so they do not carry
            ' over to the next deposit, and the grid and total are reloaded. On failure all inputs
            ' stay for a retry.
            MessageBox.Show("정상 입금 되었습니다")
            IP_Clear_Txt()
            g_dSavePoint = 0
            g_dUsePoint = 0
            Refresh_Recept()
        Else
            MessageBox.Show("입금에 실패하였습니다.")
        End If
    End Sub
#End Region
    '입금창 클리어
    Private Sub IP_Clear_Txt()
        ' The cash type and card selections are kept between deposits.
        txtInprice.Text = ""
        TxtIpDC.Text = ""
        TxtIpMemo.Text = ""

    End Sub
#Region "입금 창 닫기 및 클리어"
    Private Sub BtnipClose2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnipClose2.Click
        ' The second close button behaves the same as the first.
        BtnipClose_Click(sender, e)
    End Sub
#End Region
#Region "Textbox관련2"
    ''' <summary>
    ''' Same number pad pattern as TxtPrice, applied to the discount box.
    ''' </summary>
    Private Sub TxtDC_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDC.GotFocus
        If KeyBoardView_Opt = "True" Then
            InputPanel1.Enabled = True
        End If


        '숫자패드 사용옵션이 '사용'인가?
        If KeyNumView_Opt = "True" Then
            '숫자패드의 최초 클릭인가를 체크
            If g_bNumView Then
                '메인 텍스트의 텍스트값을 g_sNum으로
                g_sNum = TxtDC.Text
                '숫자패드 화면 표시
                FrmNum.ShowDialog()
            End If
            '메인 텍스트를 g_sNum값으로
            TxtDC.Text = g_sNum
            '포커스를 다음 텍스트로
            DGTrade.Focus()
            '숫자패드 최초 클릭값을 true로
            g_bNumView = True
        End If
    End Sub

    ''' <summary>
    ''' Same number pad pattern, applied to the box quantity.
    ''' </summary>
    Private Sub TxtBoxQnt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBoxQnt.GotFocus
        If KeyBoardView_Opt = "True" Then
            InputPanel1.Enabled = True
        End If


        '숫자패드 사용옵션이 '사용'인가?
        If KeyNumView_Opt = "True" Then
            '숫자패드의 최초 클릭인가를 체크
            If g_bNumView Then
                '메인 텍스트의 텍스트값을 g_sNum으로
                g_sNum = TxtBoxQnt.Text
                '숫자패드 화면 표시
                FrmNum.ShowDialog()
            End If
            '메인 텍스트를 g_sNum값으로
            TxtBoxQnt.Text = g_sNum
            '포커스를 다음 텍스트로
            DGTrade.Focus()
            '숫자패드 최초 클릭값을 true로
            g_bNumView = True
        End If
    End Sub

#End Region

#Region "영수증 프린트"
    Private Sub BtnReceipt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnReceipt.Click
        Print_Rec_Start()

    End Sub
#End Region

    Private Sub Print_Rec_Start()

        Dim bprinter As Integer = 0
        ' A grid with no visible rows prints nothing.
        If DGReceive.VisibleRowCount = 0 Then
            MsgBox("출력할 내역이 없습니다.")
            Exit Sub
        End If


        ' The printer option defaults to 0. Values 0, 1 and 2 all call the same routine, and any
        ' other value prints nothing.
        bprinter = Val(GetOptionValue("Printer", 0))
        If bprinter = 0 Then
            Blue_Print1300_Big_Rec()
        ElseIf bprinter = 1 Then
            Blue_Print1300_Big_Rec()
        ElseIf bprinter = 2 Then
            Blue_Print1300_Big_Rec()
        End If

    End Sub

End Class
