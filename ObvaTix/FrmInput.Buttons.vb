' Button, text box, grid and timer handlers for the slip entry form: they look up customers and
' products on the server, fill the input boxes, and save, delete, print or send the lines held in
' Traderdt and shown in DGTrade. Every server call goes through GetSQLResult as one string: a
' header of login ID, user code, command code and a parameter, a carriage return, then the
' payload. A reply whose first character is "e" is treated as failure. The selected index of
' i_cbWhere picks the mode, which decides the customer checks, the send command and how many grid
' columns are sent. The second-row buttons forward to the first-row handlers, and Timer1 hides the
' notice panels once, such as the one MessageDel shows.
Imports bbpdaapi
Imports System.Math
Imports System.Data.SqlServerCe
Imports Microsoft.WindowsCE.Forms
Imports System.Windows.Forms.DataGrid


Partial Public Class FrmInput
    Inherits System.Windows.Forms.Form

    Private Sub BtnCls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCls.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' SellBuy_Save is also called directly after a product is picked when SelectStartSave_Opt is
    ''' on, so the button and that path share one save routine.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        SellBuy_Save()
    End Sub


    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click

        ' No line in Traderdt is the guard against deleting from, or sending, an empty slip (the
        ' grid's VisibleRowCount also counts the desktop grid's empty new-row line).
        If Traderdt.Rows.Count = 0 Then
            MessageBox.Show("삭제 할 데이터가 없습니다.")
            Return
        End If

        ' MessageBoxDefaultButton.Button2 makes No the default, so pressing Enter on the prompt
        ' cancels the delete.
        If MessageBox.Show("선택된 전표 자료를 정말로 삭제 하시겠습니까?", "삭제", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
            Return
        End If


        If DGTrade.CurrentCell.RowNumber < Traderdt.Rows.Count Then

            ' The row index comes from the grid's current cell, so this relies on the grid rows
            ' being in the same order as the Trader table; the desktop grid's new-row line past
            ' the last line has nothing to delete.
            dataset.tables("Trader").rows(DGTrade.CurrentCell.RowNumber).delete()


            Call IntTotal(Traderdt.Rows.Count)

            ' The notice is shown only when a row was actually deleted; a current cell on the
            ' grid's new-row line falls through without any message.
            MessageDel()

        End If

    End Sub

    ''' <summary>
    ''' Shows the delete notice panel at a fixed spot and arms Timer1 with g_nTimerTime; Timer1_Tick
    ''' hides the panel and stops the timer, so the notice goes away by itself after one interval.
    ''' </summary>
    Private Sub MessageDel()
        Try
            PnlDel.Location = New Point(50, 114)
            PnlDel.Visible = True
            Timer1.Interval = g_nTimerTime
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Has no Handles clause; it runs through BtnSend2_Click, and InputSendData is also called
    ''' after printing in Print_Start.
    ''' </summary>
    Private Sub BtnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InputSendData()
    End Sub

    ''' <summary>
    ''' Builds one request from every line of the slip and sends it with GetSQLResult. Fields are
    ''' tab-separated and lines are carriage-return-separated, with nothing after the last line, so
    ''' two lines A and B give the header, CR, A's fields, CR, B's fields.
    ''' </summary>
    Private Sub InputSendData()

        Dim i As Integer, cnt As Integer '테이블 카운트(열값)
        Dim sendData As String = ""             '전송데이타
        Dim retdata As String

        If Traderdt.Rows.Count = 0 Then
            MessageBox.Show("전송 데이타가 없습니다.")
            Return
        End If

        ' Mode 0 sends command "004" and modes 1 and 2 send "003"; any other index leaves the
        ' command empty.
        Select Case i_cbWhere.SelectedIndex
            Case 0 : sendData = "004"
            Case 1, 2 : sendData = "003"
        End Select

        Dim sData As String = ""

        ' Header line: login ID, user code, command and m_eBSG minus one, tab-separated and ended
        ' by a carriage return before the first data line.
        sData = sData & g_sLogginID & vbTab & g_sUsercode & vbTab & sendData & vbTab & m_eBSG - 1 & vbCr

        Select Case i_cbWhere.SelectedIndex

            Case 0
                ' Mode 0 sends grid columns 0 through COL_E할일액_수발주구분 inclusive; the last column of
                ' each line takes the line break or nothing instead of a tab.
                For i = 0 To Traderdt.Rows.Count - 1 '행값(행 전체를 스캔)

                    For cnt = 0 To COL_E할일액_수발주구분 '열값(열 전체를 스캔)

                        If cnt <> COL_E할일액_수발주구분 Then
                            ' Values are read through DGTrade cells, not Traderdt, so the grid's
                            ' row and column order decides what is sent.
                            sData = sData & Me.DGTrade.Item(i, cnt).ToString & vbTab
                        Else
                            If i <> Traderdt.Rows.Count - 1 Then
                                sData = sData & Me.DGTrade.Item(i, cnt).ToString & vbCr
                            Else
                                sData = sData & Me.DGTrade.Item(i, cnt).ToString
                            End If

                        End If

                   Next
                Next

        Case 1, 2
                ' Modes 1 and 2 send the wider set of columns 0 through COL_E특별단가적용, with the same
                ' tab and line-break rules as mode 0.
                For i = 0 To Traderdt.Rows.Count - 1 '행값(행 전체를 스캔)

                    For cnt = 0 To COL_E특별단가적용 '열값(열 전체를 스캔)


                        If cnt <> COL_E특별단가적용 Then
                            sData = sData & Me.DGTrade.Item(i, cnt).ToString & vbTab
                        Else
                            If i <> Traderdt.Rows.Count - 1 Then
                                sData = sData & Me.DGTrade.Item(i, cnt).ToString & vbCr
                            Else
                                sData = sData & Me.DGTrade.Item(i, cnt).ToString
                            End If
                      End If

                    Next
                Next

    End Select



        retdata = GetSQLResult(sData)
        ' A reply starting with "e" (the server's failure, or GetSQLResult's own when the connection
        ' fails) counts as failure. On success the slip is cleared by cleartext(True).
        If Strings.Left(Trim(retdata), 1) <> "e" Then
            MessageBox.Show("전송 완료 되었습니다")
            cleartext(True)

        Else

            MessageBox.Show("전송에 실패하였습니다.")

        End If

    End Sub


    ''' <summary>
    ''' Prints the slip as many times as PrintPageNum_Opt says, with the routine that matches the
    ''' Printer option, then sends it. A printer value other than 0, 1 or 2 prints nothing, but the
    ''' send still happens.
    ''' </summary>
    Private Sub Print_Start() Handles BtnPnt2.Click
        Dim se As Integer = 1
        Dim pNum As Integer = 0

        pNum = Val(GetOptionValue("Printer", 0))                    '프린터의 종류를 구함(0-GDI,1-1300S,2-1300A)
        se = Val(PrintPageNum_Opt)                                  '출력페이지 수

        If pNum = 0 Then
            ' The loop bound is read once on entry even though se is also the counter, so with se
            ' = 3 the print runs three times, and se = 0 skips printing.
            For se = 1 To se
                Blue_print()
            Next
        ElseIf pNum = 1 Then
            For se = 1 To se
                Blue_Print1300_Big()
            Next
        ElseIf pNum = 2 Then
            For se = 1 To se
                Blue_Print1300_Box()
            Next
        End If
        InputSendData()
    End Sub


    ''' <summary>
    ''' The second set of buttons only forward to the first set, so both rows behave the same.
    ''' </summary>
    Private Sub BtnCls2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCls2.Click
        BtnCls_Click(sender, e)
    End Sub

    Private Sub BtnSend2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSend2.Click
        BtnSend_Click(sender, e)
    End Sub

    Private Sub BtnDel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel2.Click
        Call BtnDel_Click(sender, e)


    End Sub

    Private Sub BtnSave2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave2.Click
        Call BtnSave_Click(sender, e)


    End Sub

    ''' <summary>
    ''' The name and the code are cleared together because BtnProduct_Click decides whether a
    ''' customer is chosen by looking at txtCcode, not the name.
    ''' </summary>
    Private Sub BtnTxtClear4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTxtClear4.Click
        txtCName.Text = ""
        txtCcode.Text = ""
        txtCName.Focus()


    End Sub

    ''' <summary>
    ''' Clears the product name and code together so an old code does not stay behind with a newly
    ''' typed name.
    ''' </summary>
    Private Sub BtnTxtClear5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTxtClear5.Click
        txtPName.Text = ""
        txtPCode.Text = ""
        txtPName.Focus()


    End Sub


    ''' <summary>
    ''' Searches customers by the typed name for the current m_eBSG. More than one hit opens
    ''' pnlCustomer, where DGCustomer_Click takes the tapped row; no hit shows a message; otherwise
    ''' the first row is used at once.
    ''' </summary>
    Private Sub BtnCustom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCustom.Click

        cleartext2(False)
        Dim cnt As Integer

        cnt = Load_Customer(DGCustomer, txtCName.Text, m_eBSG)

        Select Case cnt
            Case Is > 1
                pnlCustomer.Location = New Point(0, 0)

                pnlCustomer.Visible = True
            Case 0
                MessageBox.Show("검색된 거래처가 없습니다")
            ' Case Else covers a single hit and any negative count; a first row with an empty code
            ' counts as no choice and the name box is reset.
            Case Else

            If DGCustomer.Item(0, 0).ToString = "" Then
                MessageBox.Show("거래처를 입력해 주십시요")
                txtCName.Text = ""
                txtCName.Focus()

            Else

                    txtCcode.Text = DGCustomer.Item(0, 0).ToString
                    txtCName.Text = DGCustomer.Item(0, 1).ToString
                    g_sCusTomCode = txtCcode.Text

                '18.06.09 **************
                '거래처 수정 시 임시저장 데이터 초기화
                Traderdt.Rows.Clear()
                '*******************************

                txtPName.Focus()

            End If

        End Select

    End Sub

    ''' <summary>
    ''' Checks that a customer is chosen when the mode needs one, optionally sets box quantities
    ''' from barcode matches, then searches products. A single hit fills the product boxes, sets the
    ''' price label and may set the main supplier and save at once; several hits open pnlProduct for
    ''' DGProduct_Click.
    ''' </summary>
    Private Sub BtnProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnProduct.Click

        Dim cnt As Integer

        '16.09.23 추가
        '내용: 상품 검색이 있는 화면(수발주 입력화면)에서  수주 또는 발주 기능 실행 시
        '      거래처 미선택 시 거래처를 먼저 선택하라는 메시지 출력
        '********************************************************
        Select Case i_cbWhere.SelectedIndex

            Case 0              '수발주 입력

                ' In mode 0 a customer is always needed for cbDate index 0 (SBG_수주); for the other
                ' index it is needed only when SelectJuBuy_Opt is off, since IntJuBuy can
                ' otherwise fill it from the product.
                If cbDate.SelectedIndex = 0 Then        '수주 입력이고
                    If txtCcode.Text = "" Then
                        MessageBox.Show("거래처를 먼저 선택해 주세요")
                        Return
                    End If
                ElseIf SelectJuBuy_Opt = False Then
                    If txtCcode.Text = "" Then
                        MessageBox.Show("거래처를 먼저 선택해 주세요")
                        Return
                    End If

                End If

            Case 1              '조건부 입력

                If SelectJuBuy_Opt = False Then
                    If txtCcode.Text = "" Then
                        MessageBox.Show("거래처를 먼저 선택해 주세요")
                        Return
                    End If
                End If

            ' Mode 2 always needs a customer, because IntJuBuy is never called in this mode.
            Case 2              '조건부 출고
                If txtCcode.Text = "" Then
                    MessageBox.Show("거래처를 먼저 선택해 주세요")
                    Return
                End If
        End Select
        '********************************************************


        Cursor.Current = Cursors.WaitCursor

        ' Both barcode checks run: text matching bcode sets the box count to 0, text matching
        ' bcode2 sets it to 1 and the quantity to 0, and if both match the bcode2 values are the
        ' ones left.
        If Trim(txtPName.Text) <> "" AndAlso SelectBoxUse_Opt = True Then

            If Val(GetSQLCountSVR("product_m", "bcode = '" & Replace(txtPName.Text, "'", "''") & "' ")) > 0 Then    '박스

                TxtBoxQnt.Text = "0"

            End If

            If Val(GetSQLCountSVR("product_m", "bcode2 = '" & Replace(txtPName.Text, "'", "''") & "' ")) > 0 Then    '소포장

                TxtBoxQnt.Text = "1"
                txtQty.Text = "0"

            End If

        End If

        ' Load_Pro returns 0 on a failed reply or an error after showing its own message, so a
        ' failed search also shows the no-product message below.
        cnt = Load_Pro(DGProduct, txtPName.Text)

        Select Case cnt
            Case Is > 1
                pnlProduct.Location = New Point(0, 0)
                pnlProduct.Visible = True


            Case 0
                MessageBox.Show("검색된 상품이 없습니다")


            Case Else
                TxtPrice.Text = ""
                DGTrade.Focus()

                If DGProduct.Item(0, COL_Pcode).ToString = "" Then
                    MessageBox.Show("상품를 입력해 주십시요")
                    txtPName.Text = ""
                    txtPName.Focus()

                Else

                    txtPCode.Text = DGProduct.Item(0, COL_Pcode).ToString
                    txtPName.Text = DGProduct.Item(0, COL_Pname).ToString
                    txtPNorm.Text = DGProduct.Item(0, COL_Pnore).ToString
                    TxtPrice.Text = DGProduct.Item(0, COL_Pprice)

                    '18.03.26 ***********

                    '단가
                    '****************************
                    LabDan.Text = "기본"

                    ' The special price is tried first and the multi price only when no special
                    ' price applies; "기본" stays when neither does.
                    If Load_SpecialPrice() = True Then
                        LabDan.Text = "특별"
                    ElseIf Load_MultyPrice() = True Then
                        LabDan.Text = "다중"
                    End If
                    '****************************

                    '18.02.07 입력 시 주매입처 삽입 ********
                    If i_cbWhere.SelectedIndex <> 2 Then
                        If SelectJuBuy_Opt = True Then Call IntJuBuy(DGProduct.Item(0, COL_Pcode).ToString)
                    End If
                    '***********************************************
                    '18.02.27 상품 선택 시 바로 저장 후 수량입력 ***
                    If SelectStartSave_Opt = True Then Call SellBuy_Save()

                End If
            End Select

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Looks up the product's ccode in product_m and that customer's compname, then fills empty
    ''' customer boxes or asks before replacing a different customer. An empty ccode changes
    ''' nothing, and any error ends in one generic message.
    ''' </summary>
    Private Sub IntJuBuy(ByVal sPcode As String)
        '18.02.07 주매입거래처 있을 경우 삽입 ***************
        Try
            Dim sSelect As String
            Dim sJuBuyName As String


            sSelect = GetRecordSVR("product_m", "ccode", "code = '" & Replace(sPcode, "'", "''") & "' ")   '주거래처 코드

            If sSelect <> "" Then
                sJuBuyName = GetRecordSVR("customer", "compname", "code = '" & Replace(sSelect, "'", "''") & "' ")

                '주거래처 삽입 및 수정
                If txtCcode.Text = "" Then
                    txtCName.Text = sJuBuyName.ToString
                    txtCcode.Text = sSelect
                ElseIf txtCcode.Text <> sSelect Then
                    ' The default No keeps the current customer unless the user confirms.
                    If MessageBox.Show("해당 제품은 주매입처가 다릅니다. 수정하시겠습니까?", "매입처", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        txtCName.Text = sJuBuyName.ToString
                        txtCcode.Text = sSelect
                    End If
                End If

            End If

        Catch ex As Exception
            MsgBox("주매입처 삽입 오류")

        End Try
    End Sub

    ''' <summary>
    ''' Builds a product search query, runs it through GetSQLResult and loads the reply into a new
    ''' "Product" table shown in DG1, returning its row count. The five DataColumns follow the order
    ''' of the SELECT list.
    ''' </summary>
    Private Function Load_Pro(ByRef DG1 As DataGrid, ByRef sproduct As String) As Integer

        Dim ProductDt As DataTable = New DataTable("Product")

        Dim strSaleprice As String = "saleprice"

        Dim cnt As Integer = 0

        Try
            ' The storage code is the number before the first space of the selected item: "12
            ' Main" gives idx 3, Left returns "12 " and Val gives 12. With no space idx is 0, Left
            ' returns "" and the code is 0.
            Dim idx As Integer = InStr(cbStorage.SelectedItem, " ")
            Dim scode As Integer = Val(Strings.Left(cbStorage.SelectedItem, idx))

            ' m_iPricenm 3 uses buyprice, 4 uses saleprice, 2 follows the order kind from cbDate,
            ' and any other value keeps the saleprice default.
            If m_iPricenm = 3 Then
                strSaleprice = "buyprice"
            ElseIf m_iPricenm = 4 Then
                strSaleprice = "saleprice"

            ElseIf m_iPricenm = 2 Then              '담당자 단가 (수주 -> 판매단가 "saleprice", 발주 -> 매입단가 "buyprice")

                If m_eOrder = enmSuBalGubun.SBG_수주 Then
                    strSaleprice = "saleprice"
                ElseIf m_eOrder = enmSuBalGubun.SBG_발주 Then
                    strSaleprice = "buyprice"
                End If

            End If


            Dim sSelect As String
            Dim sSend As String = ""

            ' Header for command "002"; the SQL text follows the carriage return.
            sSend = sSend & g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "5" & vbCr

            sSend = sSend & " SELECT m.code, m.name, m.norm, d." & strSaleprice & ", i.qnt "
            sSend = sSend & " FROM (product_m as m LEFT JOIN product_d as d ON m.code = d.pcode) "
            sSend = sSend & " LEFT JOIN invn_real as i ON m.code = i.pcode "
            ' These WHERE tests on d and i keep only products that have a product_d row for
            ' g_nOcode and an invn_real row for the chosen storage, even though the joins are LEFT
            ' joins.
            sSend = sSend & " WHERE d.ocode = " & g_nOcode
            sSend = sSend & " AND i.scode = " & scode
            sSend = sSend & " AND i.ocode = " & g_nOcode
            sSend = sSend & " AND m.hidden = 0 "
            sSend = sSend & " AND m.bmanage = 1 "

            sSend = sSend & " AND m.classcode = '" & Replace(g_sProbunfu, "'", "''") & "'"

            If Trim(sproduct) <> "" Then
                ' The search text matches a name substring or either barcode exactly; single
                ' quotes are doubled so the text stays inside the SQL literals.
                sSend = sSend & " AND (m.name like '%" & Replace(sproduct, "'", "''") & "%' "
                sSend = sSend & " OR m.bcode = '" & Replace(sproduct, "'", "''") & "' "             '17.02.27
                sSend = sSend & " OR m.bcode2 = '" & Replace(sproduct, "'", "''") & "' "             '17.02.27
                sSend = sSend & ")"
            End If


            ' SelectInJego_Opt limits the results to items whose stock is above zero.
            If SelectInJego_Opt = True Then
                sSend = sSend & " AND i.qnt > 0 "
            End If

            ' At most 100 rows come back, so a broad search shows only the first 100.
            sSend = sSend & " LIMIT 100 "

            sSelect = GetSQLResult(sSend)

            ' Unlike InputSendData, the reply is not trimmed here; an empty reply makes Substring
            ' throw, and the Catch turns that into a count of 0.
            If sSelect.Substring(0, 1) <> "e" Then
                ProductDt.Columns.Add(New DataColumn("코드", GetType(String)))
                ProductDt.Columns.Add(New DataColumn("상품명", GetType(String)))
                ProductDt.Columns.Add(New DataColumn("규격", GetType(String)))
                ProductDt.Columns.Add(New DataColumn("단가", GetType(String)))      '17.02.13
                ProductDt.Columns.Add(New DataColumn("현재고", GetType(String)))      '17.02.13

                ' The first character of a successful reply is dropped before the rest is parsed
                ' into the table.
                sSelect = sSelect.Substring(1)
                MakeDbGrid(DG1, ProductDt, sSelect)
                CreateStylePro(DG1)
                cnt = ProductDt.Rows.Count


            Else

                MessageBox.Show("전송데이타에 문제가 발생했습니다.")
                cnt = 0

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            cnt = 0

        End Try
        Return cnt

    End Function

    ''' <summary>
    ''' MappingName "Product" must equal the DataTable name set in Load_Pro, or the style does not
    ''' apply. The code and spec columns have width 0, so they are hidden but can still be read
    ''' through DGProduct.Item with the COL_ constants.
    ''' </summary>
    Private Sub CreateStylePro(ByRef DG1 As DataGrid)

        Dim TableStyle1 As New DataGridTableStyle
        TableStyle1.MappingName = "Product"

        Dim Acolstyle As New DataGridTextBoxColumn
        Dim Bcolstyle As New DataGridTextBoxColumn
        Dim Ecolstyle As New DataGridTextBoxColumn
        Dim Fcolstyle As New DataGridTextBoxColumn
        Dim Gcolstyle As New DataGridTextBoxColumn

        Acolstyle.HeaderText = "코드"
        Acolstyle.MappingName = "코드"
        Acolstyle.Width = 0
        Acolstyle.NullText = ""

        Bcolstyle.HeaderText = "상품명"
        Bcolstyle.MappingName = "상품명"
        Bcolstyle.Width = 100
        Bcolstyle.NullText = ""

        Gcolstyle.HeaderText = "규격"
        Gcolstyle.MappingName = "규격"
        Gcolstyle.Width = 0
        Gcolstyle.NullText = ""

        Ecolstyle.HeaderText = "단가"
        Ecolstyle.MappingName = "단가"
        Ecolstyle.Width = 50
        Ecolstyle.NullText = ""

        Fcolstyle.HeaderText = "현재고"          '17.02.13
        Fcolstyle.MappingName = "현재고"
        Fcolstyle.Width = 50
        Fcolstyle.NullText = ""


        TableStyle1.GridColumnStyles.Add(Acolstyle)
        TableStyle1.GridColumnStyles.Add(Bcolstyle)
        TableStyle1.GridColumnStyles.Add(Gcolstyle)
        TableStyle1.GridColumnStyles.Add(Ecolstyle)
        TableStyle1.GridColumnStyles.Add(Fcolstyle)

        DG1.TableStyles.Clear()
        DG1.TableStyles.Add(TableStyle1)

    End Sub


    '***************************************************************************************************
    ' 기능 : 거래처 Text box Got Focus
    '***************************************************************************************************
    Private Sub txtCName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCName.GotFocus
        If KeyBoardView_Opt = True Then
            InputPanel1.Enabled = True
        End If
    End Sub

    '***************************************************************************************************
    ' 기능 : 거래처 Text box Key down
    '***************************************************************************************************
    Private Sub txtCName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCName.KeyDown
        ' Enter in the customer name box runs the same search as BtnCustom.
        If e.KeyCode = Keys.Enter Then
            BtnCustom_Click(sender, e)
        End If
    End Sub


    '***************************************************************************************************
    ' 기능 : 상품 Text box Got Focus
    '***************************************************************************************************
    Private Sub txtPName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPName.GotFocus
        If KeyBoardView_Opt = True Then
            InputPanel1.Enabled = True
        End If
    End Sub

    '***************************************************************************************************
    ' 기능 : 상품 Text box Key Down
    '***************************************************************************************************
    Private Sub txtPName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPName.KeyDown
        If e.KeyCode = Keys.Enter Then
        ' 상품 검색시
            BtnProduct_Click(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Index 0 shows m_picker1 and sets SBG_수주; any other index shows m_picker2 and sets SBG_발주.
    ''' Load_Pro uses this order kind to pick the price column when m_iPricenm is 2.
    ''' </summary>
    Private Sub cbDate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDate.SelectedIndexChanged

        If cbDate.SelectedIndex = 0 Then
            m_picker1.Visible = True
            m_picker2.Visible = False
            m_eOrder = enmSuBalGubun.SBG_수주
        Else
            m_picker1.Visible = False
            m_picker2.Visible = True
            m_eOrder = enmSuBalGubun.SBG_발주
        End If

    End Sub


    Private Sub txtQty_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQty.GotFocus

        If KeyBoardView_Opt = True Then
            InputPanel1.Enabled = True
        End If

        If KeyNumView_Opt = True Then       '10.6.24 숫자판 설정사용
            ' When g_bNumView is False the number pad is skipped once, but txtQty still takes
            ' whatever is in g_sNum. The flag is then re-armed. Focus moves to DGTrade so that the
            ' next tap on txtQty opens the pad again.
            If g_bNumView Then
                g_sNum = txtQty.Text
                FrmNum.ShowDialog()
            End If
            txtQty.Text = g_sNum
            DGTrade.Focus()
            g_bNumView = True
        End If

    End Sub


    Private Sub BtnPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPlus.Click
        Try
            ' Val turns non-numeric text into 0, so "abc" becomes 1; no upper limit is kept.
            txtQty.Text = Val(txtQty.Text) + 1
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub BtnMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMinus.Click
        ' No floor is applied: "0" becomes -1.
        txtQty.Text = Val(txtQty.Text) - 1

    End Sub

    Private Sub btnCclose2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCclose2.Click
        btnCclose_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Takes the code and name from columns 0 and 1 of the tapped row, hides the picker and moves
    ''' on to the product box.
    ''' </summary>
    Private Sub DGCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGCustomer.Click

        Dim nR As Integer
        Try
            nR = DGCustomer.CurrentCell.RowNumber
            txtCcode.Text = DGCustomer.Item(nR, 0).ToString
            txtCName.Text = DGCustomer.Item(nR, 1).ToString
            g_sCusTomCode = txtCcode.Text

            pnlCustomer.Visible = False

            txtPName.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub

    Private Sub btnPclose2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPclose2.Click
        btnPclose_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Fills the product boxes from the tapped row the same way as the single-hit branch of
    ''' BtnProduct_Click, and hides the picker panel before the optional immediate save.
    ''' </summary>
    Private Sub DGProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGProduct.Click

        Dim nR As Integer

        nR = DGProduct.CurrentCell.RowNumber
        txtPCode.Text = DGProduct.Item(nR, COL_Pcode).ToString
        txtPName.Text = DGProduct.Item(nR, COL_Pname).ToString
        txtPNorm.Text = DGProduct.Item(nR, COL_Pnore).ToString

        TxtPrice.Text = ""
        TxtPrice.Text = DGProduct.Item(nR, COL_Pprice).ToString

        '18.03.26 ***********

        '단가
        '****************************
        LabDan.Text = "기본"

        If Load_SpecialPrice() = True Then
            LabDan.Text = "특별"
        ElseIf Load_MultyPrice() = True Then
            LabDan.Text = "다중"
        End If
        '****************************

        '18.01.09 조건부 주매입거래처 삽입 추가 ********
        If i_cbWhere.SelectedIndex <> 2 Then
            If SelectJuBuy_Opt = True Then Call IntJuBuy(DGProduct.Item(nR, COL_Pcode).ToString)
        End If
        '***********************************************

        pnlProduct.Visible = False
      
        '18.02.27 상품 선택 시 바로 저장 후 수량입력 ***
        If SelectStartSave_Opt = True Then Call SellBuy_Save()

    End Sub

    Private Sub txtQty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQty.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the quantity box saves the line through the same handler as the save
            ' button.
            BtnSave_Click(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' The GotFocus handlers turn the input panel on only when KeyBoardView_Opt is set; leaving the
    ''' quantity box always turns it off.
    ''' </summary>
    Private Sub txtQty_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQty.LostFocus
        InputPanel1.Enabled = False
    End Sub

    '***************************************************************************************************
    ' 기능: 타이머 설정 작업
    ' 수정일: 2014.11.18
    '***************************************************************************************************
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Works as a one-shot: it hides every notice panel whichever one was shown, and disables
        ' itself, so it fires once each time it is armed.
        Try
            PnlSave.Visible = False
            PnlDel.Visible = False

            PnlSelect.Visible = False
            Timer1.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' BtnBig's text holds the state: "B" enlarges the grid to top 28 and height 220, and "S"
    ''' restores top 145 and height 103. Both keep the bottom edge at 248 (28 + 220 = 145 + 103),
    ''' and the button moves with the grid's top corner.
    ''' </summary>
    Private Sub BtnBig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBig.Click

        If BtnBig.Text = "B" Then

            DGTrade.Location = New Point(5, 28)
            DGTrade.Height = 220
            BtnBig.Text = "S"
            BtnBig.Location = New Point(5, 28)


        ElseIf BtnBig.Text = "S" Then

            DGTrade.Location = New Point(5, 145)
            DGTrade.Height = 103
            BtnBig.Text = "B"
            BtnBig.Location = New Point(5, 145)

        End If

    End Sub

End Class
