' Runs a stock-count screen: the user picks a store, searches for a product, enters a counted
' quantity and saves it, and the grid below then shows the saved count for that product and date.
' Every server exchange goes through GetSQLResult with a tab-separated header line ended by vbCr.
' Each reply is judged by its first character: "e" fails, and otherwise the rest is split into
' rows by vbCr and fields by vbTab. The store code comes from the combo text before its first
' space, so Load_Storage_Store must fill CmbStore before any lookup or save. Store_Gubun chooses
' insert or update and leaves the earlier quantity in g_pQut for Save_Silsa to send.
Imports System.Data.SqlServerCe

Public Class FrmSilsa

    ''' <summary>
    ''' Column positions in the product search grid. They must follow the SELECT order in
    ''' Load_Product and the style order in CreateStyleProduct, because rows are read with
    ''' DGProductStore.Item(row, index).
    ''' </summary>
    Const COL_코드 = 0                          '2008-01-14
    Const COL_상품명 = 1
    Const COL_규격 = 2
    Const COL_매입단가 = 3
    Const COL_매출단가 = 4

    ''' <summary>
    ''' Column positions in the count grid, matching the three fields of each Load_Silsa reply row
    ''' in SELECT order: p.name, r.qnt, then i.qnt.
    ''' </summary>
    Const COL_S상품명 = 0
    Const COL_S현재고 = 1
    Const COL_S실사수량 = 2

    ''' <summary>
    ''' Quantity already saved for the chosen product, date and store. Store_Gubun sets it, to 0
    ''' when none exists, and Save_Silsa sends it as the last field of the save record.
    ''' </summary>
    Dim g_pQut As Double            '2008-01-20
    ''' <summary>
    ''' Row count from the last Refresh_Silsa; 0 when that load failed or found nothing.
    ''' </summary>
    Dim m_RowCount As Integer       '2008-01-14

    Private Sub FrmSilsa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dsSilsa As New DataSet
        Dim dtSilsa As New DataTable("Invn_chk")

        Call FormInit(Me)

        Call Load_Storage_Store()
        '매장선택 (목록에 없는 순번이면 선택하지 않음)
        If SelectMyStore_Opt = 0 And CmbStore.Items.Count > 0 Then
            ' SelectMyStore_Opt is a 1-based position, so 0 and 1 both select the first entry and
            ' 3 selects index 2 when at least three stores are listed. A larger value keeps the
            ' index Load_Storage_Store already set.
            CmbStore.SelectedIndex = SelectMyStore_Opt
        ElseIf SelectMyStore_Opt > 0 And SelectMyStore_Opt <= CmbStore.Items.Count Then
            CmbStore.SelectedIndex = SelectMyStore_Opt - 1
        End If

        ' Gives DGStore an empty table named Invn_chk so the count columns appear before any
        ' product is chosen.
        Call InvnReset(DGStore, dsSilsa, dtSilsa)

        '/포커스 설정
        txtStorePro.Focus() '/2007-09-10

        Me.Show()
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Adds the three string columns to the passed table, binds it and applies the Invn_chk style;
    ''' the table name must equal the style's MappingName or the style has no effect. An exception
    ''' is caught into es and shows no message.
    ''' </summary>
    Private Sub InvnReset(ByRef DG1 As DataGrid, ByRef dataset As DataSet, ByRef dt As DataTable) '2008-03-19
        Dim es As Exception
        Try
            'Create Table 
            dt.Columns.Add(New DataColumn("상품명", GetType(String)))
            dt.Columns.Add(New DataColumn("현재고", GetType(String)))
            dt.Columns.Add(New DataColumn("실사수량", GetType(String)))

            DG1.DataSource = dt

            Call DG_Degign(DG1)

            Call CreateStyleSilsa(DG1)

            dt.Clear()

        Catch ex As Exception
            es = ex
        End Try
    End Sub

    Private Sub TxtReset()
        txtStorePro.Text = ""
        txtStoreProCode.Text = ""
    End Sub

    Private Function SqlQuote(ByVal sValue As String) As String
        ' Doubles single quotes so a value can sit inside a quoted SQL literal, e.g. it's becomes
        ' it''s.
        Return Replace(sValue, "'", "''")
    End Function

    '2007-09-03=======================================================
    Private Sub Load_Storage_Store()
        Dim intI As Int32
        Dim sQry, sRet As String
        Dim arrData() As String
        Dim ex As Exception
        Try
            sQry = ""
            ' Header fields are login ID, user code and two fixed codes, tab-separated; the SQL
            ' text follows after vbCr.
            sQry = g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "2" & vbCr
            sQry = sQry & "SELECT s.code, s.name "
            sQry = sQry & " FROM storehouse as s, local_user as l"
            sQry = sQry & " WHERE l.def_scode = s.code "
            sQry = sQry & " AND l.code = '" & SqlQuote(g_sUsercode) & "'"
            sQry = sQry & " LIMIT 100 "

            sRet = GetSQLResult(sQry)

            If Not sRet.Substring(0, 1) = "e" Then
                ' The first character is the status flag and is dropped before the rows are split.
                sRet = sRet.Substring(1)
                CmbStore.Items.Clear()
                arrData = sRet.Split(vbCr)
                ' The last Split element, the text after the final vbCr, is skipped. Each
                ' "code<TAB>name" row becomes "code name", the form the store-code parsing below
                ' depends on.
                For intI = 0 To (arrData.Length - 2)
                    CmbStore.Items.Add(Replace(arrData(intI), vbTab, " "))
                Next
            Else
                MessageBox.Show("창고데이타가 로드되지 못했습니다." & vbCrLf & " 종료후 다시 시작해 주십시요.")
            End If

            ' With no items this assignment throws, and the catch below shows the load-failure
            ' message.
            CmbStore.SelectedIndex = 0

        Catch ex
            Call MessageBox.Show("창고데이터 로드 실패")

        End Try
    End Sub
    Private Sub BtnTxtClear3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTxtClear3.Click
        txtStorePro.Text = ""
        '/포커스 설정
        txtStorePro.Focus() ' 2007-09-10
    End Sub

    Private Sub btnStoreProSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStoreProSel.Click
        Dim intCnt As Integer

        ' Returns the number of matches and fills DGProductStore as a side effect.
        intCnt = Load_Product(DGProductStore, txtStorePro.Text)

        ' 2건이상 검색건 있음(상품검색윈도우 화면출력)
        If intCnt > 1 Then
            ' Several matches open the picker panel; the choice then arrives through
            ' DGProductStore_CurrentCellChanged.
            pnlProductStore.Location = New Point(0, 0)
            pnlProductStore.Visible = True
            ' 미검색
        ElseIf intCnt = 0 Then
            MessageBox.Show("검색된 상품이 없습니다")

            ' 상품공백
        ElseIf DGProductStore.Item(0, COL_코드).ToString = "" Then
            MessageBox.Show("상품를 입력해 주십시요")
            txtStorePro.Text = ""
            txtStorePro.Focus()
        Else ' 1건검색
            ' A single match is taken directly without showing the picker.
            txtStoreProCode.Text = DGProductStore.Item(0, COL_코드).ToString
            txtStorePro.Text = DGProductStore.Item(0, COL_상품명).ToString

            '자동입력 체크
            If ChkStoreAutSave.Checked = True Then
                ' With auto-save checked, the count is saved at once using the current txtStoreNum
                ' value.
                Call Save_Silsa()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Searches visible products of class g_sProbunfu that have a product_d row for g_nOcode. The
    ''' text may match part of the name or either barcode exactly, and blank text lists the whole
    ''' class. Returns 0 on an "e" reply, the bare "s" reply or an exception.
    ''' </summary>
    Private Function Load_Product(ByRef DG1 As DataGrid, ByRef sproduct As String) As Integer
        Dim sRet, sQry As String
        Dim dtProto As New DataTable("Product")
        Dim es As Exception
        Dim ch As Integer
        Dim str As Integer

        ' 2008-05-15
        ch = InStr(CmbStore.SelectedItem, " ")
        str = Val(Microsoft.VisualBasic.Left(CmbStore.SelectedItem, ch))

        Try
            sQry = ""
            sQry = g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "5" & vbCr
            sQry = sQry & " SELECT m.code, m.name, m.norm, d.buyprice, d.saleprice "    ' 2008-07-11
            sQry = sQry & " FROM product_m as m LEFT JOIN product_d as d ON m.code = d.pcode "
            ' Because d.ocode is tested in WHERE, only products with a product_d row for g_nOcode
            ' are kept, despite the LEFT JOIN.
            sQry = sQry & " WHERE d.ocode = " & g_nOcode
            sQry = sQry & " AND m.hidden = 0 "
            sQry = sQry & " AND m.classcode = '" & SqlQuote(g_sProbunfu) & "'"
            If Not Trim(sproduct) = "" Then
                sQry = sQry & " AND (m.name like '%" & SqlQuote(sproduct) & "%' "
                sQry = sQry & " OR m.bcode = '" & SqlQuote(sproduct) & "' "
                sQry = sQry & " OR m.bcode2 = '" & SqlQuote(sproduct) & "' "
                sQry = sQry & ")"
            End If
            sQry = sQry & " LIMIT 100 "

            sRet = GetSQLResult(sQry)

            If sRet.Substring(0, 1) = "e" Then
                MessageBox.Show("전송데이타에 문제가 발생했습니다.")
                Load_Product = 0
                Exit Function
            ElseIf sRet = "s" Then
                Load_Product = 0
                Exit Function
            End If

            ' Local table 작성
            dtProto.Columns.Add(New DataColumn("코드", GetType(String)))
            dtProto.Columns.Add(New DataColumn("상품명", GetType(String)))
            dtProto.Columns.Add(New DataColumn("규격", GetType(String)))
            dtProto.Columns.Add(New DataColumn("매입단가", GetType(String)))
            dtProto.Columns.Add(New DataColumn("매출단가", GetType(String)))

            sRet = sRet.Substring(1)

            ' MakeDbGrid gets the reply without its status character; the count returned below is
            ' read from dtProto afterwards.
            Call MakeDbGrid(DG1, dtProto, sRet)  '2010-03-20

            Call CreateStyleProduct(DG1)
            Load_Product = dtProto.Rows.Count
        Catch es
            Call MessageBox.Show("상품검색 그리드 표시 오류")
            Load_Product = 0
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Style for the search grid, applied only to a bound table named Product.
    ''' </summary>
    Private Sub CreateStyleProduct(ByRef DG1 As DataGrid)
        Dim tsSilsa As New DataGridTableStyle
        Dim coSang, coBuyprice, coSaleprice, coCode, coNorm As DataGridTextBoxColumn

        tsSilsa.MappingName = "Product"

        coCode = New DataGridTextBoxColumn
        coCode.HeaderText = "코드"
        coCode.MappingName = "코드"
        ' Width 0 hides the code column while keeping it at index COL_코드 for the row readers.
        coCode.Width = 0
        coCode.NullText = ""

        coSang = New DataGridTextBoxColumn
        coSang.HeaderText = "상품명"
        coSang.MappingName = "상품명"
        coSang.Width = 150
        coSang.NullText = ""

        coNorm = New DataGridTextBoxColumn
        coNorm.HeaderText = "규격"
        coNorm.MappingName = "규격"
        coNorm.Width = 60
        coNorm.NullText = ""

        coBuyprice = New DataGridTextBoxColumn
        coBuyprice.HeaderText = "매입단가"
        coBuyprice.MappingName = "매입단가"
        coBuyprice.Width = 60
        coBuyprice.NullText = ""

        coSaleprice = New DataGridTextBoxColumn
        coSaleprice.HeaderText = "매출단가"
        coSaleprice.MappingName = "매출단가"
        coSaleprice.Width = 60
        coSaleprice.NullText = ""

        tsSilsa.GridColumnStyles.Add(coCode)  '2010-03-20
        tsSilsa.GridColumnStyles.Add(coSang)
        tsSilsa.GridColumnStyles.Add(coNorm)
        tsSilsa.GridColumnStyles.Add(coBuyprice)
        tsSilsa.GridColumnStyles.Add(coSaleprice)

        ' Clearing first keeps a single style on the grid across repeated searches.
        DG1.TableStyles.Clear()
        DG1.TableStyles.Add(tsSilsa)
    End Sub

    ''' <summary>
    ''' Reloads DGStore for the product in txtStoreProCode, so it must run before Save_Silsa clears
    ''' that box.
    ''' </summary>
    Private Sub Refresh_Silsa()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        m_RowCount = 0
        m_RowCount = Load_Silsa(DGStore, txtStoreProCode.Text)

        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Loads the saved count for one product on the DTPstore date for g_nOcode and the selected
    ''' store, joined to that product's invn_real row in the same store. Returns the rows shown, or
    ''' 0 on an "e" reply, an "s" reply or an exception; in those cases the grid keeps its previous
    ''' table.
    ''' </summary>
    Public Function Load_Silsa(ByRef DG1 As DataGrid, ByVal sPcode As String) As Integer
        Dim sRet, sQry As String
        Dim dtStoreOutput As New DataTable("Invn_chk")
        Dim ch As Integer
        Dim str As Integer

        ' 2008-05-15
        ch = InStr(CmbStore.SelectedItem, " ")
        ' Store code is the number before the first space, e.g. "12 Main" gives ch 3, Left "12 "
        ' and Val 12.
        str = Val(Microsoft.VisualBasic.Left(CmbStore.SelectedItem, ch))

        Try
            ' 2008-01-07

            sQry = ""
            sQry = g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "3" & vbCr
            sQry = sQry & " SELECT p.name, r.qnt as realqnt, i.qnt "
            sQry = sQry & " FROM invn_chk as i, product_m as p, invn_real AS r "
            sQry = sQry & " WHERE i.pcode = p.code "

            sQry = sQry & " AND i.pcode = r.pcode "
            sQry = sQry & " AND i.scode = r.scode "

            ' The date is the first 10 characters of DataFormatChange output, built the same way
            ' in Save_Silsa, so both address the same dealdate.
            sQry = sQry & " AND i.dealdate = '" & Microsoft.VisualBasic.Left(DataFormatChange(DTPstore.Value.ToShortDateString), 10) & "' "
            sQry = sQry & " AND i.pcode = '" & SqlQuote(sPcode) & "' "
            sQry = sQry & " AND i.ocode = " & g_nOcode
            sQry = sQry & " AND i.scode = " & str

            sQry = sQry & " AND r.ocode = " & g_nOcode
            sQry = sQry & " AND r.scode = " & str

            sRet = GetSQLResult(sQry)

            If sRet.Substring(0, 1) = "e" Then
                MessageBox.Show("전송데이타에 문제가 발생했습니다.")
                Load_Silsa = 0
                Exit Function
            ElseIf sRet = "s" Then
                Load_Silsa = 0
                Exit Function
            End If

            dtStoreOutput.Columns.Add(New DataColumn("상품명", GetType(String)))
            dtStoreOutput.Columns.Add(New DataColumn("현재고", GetType(String)))
            dtStoreOutput.Columns.Add(New DataColumn("실사수량", GetType(String)))

            Dim aRow As Integer
            Dim sRow() As String
            Dim Arr() As String

            ' 2008-02-25
            Dim dr As DataRow

            sRet = sRet.Substring(1)

            ' The trailing vbCr is removed so Split yields no empty last row, which would have one
            ' field and throw on Arr(1).
            If Microsoft.VisualBasic.Right(sRet, 1) = vbCr Then
                sRet = Microsoft.VisualBasic.Left(sRet, (Microsoft.VisualBasic.Len(sRet) - 1))
            End If

            sRow = sRet.Split(vbCr)

            For aRow = 0 To sRow.Length - 1
                Arr = sRow(aRow).Split(vbTab)
                dr = dtStoreOutput.NewRow
                ' Fields are placed by position, so r.qnt lands in 현재고 and i.qnt in 실사수량.
                dr(COL_S상품명) = IIf(IsDBNull(Arr(COL_S상품명)), "", Arr(COL_S상품명))
                dr(COL_S현재고) = IIf(IsDBNull(Arr(COL_S현재고)), "", Arr(COL_S현재고))
                dr(COL_S실사수량) = IIf(IsDBNull(Arr(COL_S실사수량)), "", Arr(COL_S실사수량))
                dtStoreOutput.Rows.Add(dr)
            Next

            ' Binding a new table each time replaces the earlier rows rather than appending to
            ' them.
            DG1.DataSource = dtStoreOutput

            Call DG_Degign(DG1)
            '' 그리드 디자인
            Call CreateStyleSilsa(DG1)

            Load_Silsa = dtStoreOutput.Rows.Count
        Catch ex As Exception
            MsgBox("실사내역 그리드 표시 오류")
            Load_Silsa = 0
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Style for the count grid, used by tables named Invn_chk as built in InvnReset and
    ''' Load_Silsa.
    ''' </summary>
    Private Sub CreateStyleSilsa(ByRef DG1 As DataGrid)
        Dim tsSilsa As New DataGridTableStyle        'dtSilsa의 Mapping Name을 사용
        Dim coSangpum, coQnt, coQnt_real As DataGridTextBoxColumn

        tsSilsa.MappingName = "Invn_chk"

        coSangpum = New DataGridTextBoxColumn
        coSangpum.HeaderText = "상품명"
        coSangpum.MappingName = "상품명"
        coSangpum.Width = 92
        coSangpum.NullText = ""

        coQnt_real = New DataGridTextBoxColumn
        coQnt_real.HeaderText = "현재고"
        coQnt_real.MappingName = "현재고"
        coQnt_real.Width = 50
        coQnt_real.NullText = ""

        coQnt = New DataGridTextBoxColumn
        coQnt.HeaderText = "실사수량"
        coQnt.MappingName = "실사수량"
        coQnt.Width = 60
        coQnt.NullText = ""

        tsSilsa.GridColumnStyles.Add(coSangpum)
        tsSilsa.GridColumnStyles.Add(coQnt_real)
        tsSilsa.GridColumnStyles.Add(coQnt)

        DG1.TableStyles.Clear()
        DG1.TableStyles.Add(tsSilsa)
    End Sub

    ''' <summary>
    ''' Saves one count. It checks that a product is chosen, reads store, date, product and
    ''' quantity, and asks Store_Gubun whether to insert or update before sending one record. On
    ''' success it shows the save notice, reloads the grid and resets the inputs, with quantity back
    ''' at 1.
    ''' </summary>
    Private Sub Save_Silsa()
        Dim sRet As String
        Dim nScode As Integer
        Dim sPcode, sPdate, sQry As String
        Dim nQnt As Double
        Dim sMthCode As String = ""
        Dim sUpDown As String = ""
        Dim nGubun As Integer

        Try
            If txtStorePro.Text = "" Or txtStoreProCode.Text = "" Then
                MsgBox("상품을 선택하세요.")
                Exit Sub
            End If

            Dim ch As Integer

            ' 2008-05-15
            ch = InStr(CmbStore.SelectedItem, " ")
            ' Same parsing as Load_Silsa; a combo item with no space gives ch 0, an empty Left and
            ' store 0.
            nScode = Val(Microsoft.VisualBasic.Left(CmbStore.SelectedItem, ch))

            sPdate = Microsoft.VisualBasic.Left(DataFormatChange(DTPstore.Value.ToShortDateString), 10)
            sPcode = txtStoreProCode.Text
            ' Val reads the leading number, so "3" gives 3 and text without digits gives 0.
            nQnt = Val(txtStoreNum.Text)

            ' 일반 : 007
            sMthCode = "007"

            ' 재고가 없으면 입력 있으면 수정, 조회 실패면 저장하지 않음
            nGubun = Store_Gubun(nScode, sPcode, sPdate, g_nOcode)
            ' 1 means no count exists yet and is sent as "1"; 2 means one exists and is sent as
            ' "2"; 0 stops the save.
            If nGubun = 0 Then
                MessageBox.Show("재고실사 자료 등록 오류")
                Exit Sub
            ElseIf nGubun = 1 Then
                sUpDown = "1"
            Else
                sUpDown = "2"
            End If

            ' 재고실사 수정자료 USER -> SVR
            sQry = ""
            sQry = g_sLogginID & vbTab & g_sUsercode & vbTab & sMthCode & vbTab & "10" & vbCr
            ' Record fields: mode, date, ocode, store, product, new quantity, then the earlier
            ' quantity from g_pQut.
            sQry = sQry & sUpDown & vbTab & sPdate & vbTab & g_nOcode & vbTab & nScode & vbTab & sPcode & vbTab & nQnt & vbTab & g_pQut & vbCr

            sRet = GetSQLResult(sQry)  '/2010-07-19

            ' As in the loaders, a reply starting with "e" (server or connection error) fails.
            If sRet.Substring(0, 1) <> "e" Then
                '/저장 메시지
                Call MesaageSave()
                '/재고실사 재조회
                Call Refresh_Silsa()

                '/텍스트 클리어

                txtStorePro.Text = ""
                txtStoreProCode.Text = ""
                txtStoreNum.Text = "1"

                '/포커스 설정
                txtStorePro.Focus() '/ 2007-09-10
            Else
                MessageBox.Show("재고실사 자료 등록 오류")
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the save notice at a fixed spot and starts Timer1, whose first tick hides it again.
    ''' </summary>
    Private Sub MesaageSave()
        Dim es As Exception
        Try
            ' 2008-03-26
            PnlSave.Location = New Point(50, 114)
            PnlSave.Visible = True

            ' 저장 타이머 설정
            Timer1.Interval = g_nTimerTime
            Timer1.Enabled = True
        Catch ex As Exception
            es = ex
        End Try
    End Sub
    ''' <summary>
    ''' Returns 1 and sets g_pQut to 0 when no count exists for this date, product, store and ocode;
    ''' otherwise returns 2 and loads the saved qnt. After an exception, or when the second lookup
    ''' finds no count, it returns 0 and leaves g_pQut as it was, so the caller does not save.
    ''' </summary>
    Private Function Store_Gubun(ByVal scode As Integer, ByVal pcode As String, ByVal pdate As String, ByVal sacode As Integer) As Integer
        Dim es As Exception
        Try
            ' Uses the same four keys as Load_Silsa's invn_chk filter, so the insert or update
            ' choice matches the row the grid shows.
            If GetSQLCountSVR("invn_chk", "dealdate = '" & pdate & "' AND pcode='" & SqlQuote(pcode) & "'  AND scode = " & scode & " AND ocode = " & sacode) = 0 Then
                Store_Gubun = 1
                g_pQut = 0
                Exit Function
            End If

            If GetSQLCountSVR("invn_chk", "dealdate = '" & pdate & "' AND pcode='" & SqlQuote(pcode) & "'  AND scode = " & scode & " AND ocode = " & sacode) > 0 Then
                Store_Gubun = 2

                g_pQut = Val(GetRecordSVR("invn_chk", "qnt", "dealdate = '" & pdate & "' AND pcode='" & SqlQuote(pcode) & "'  AND scode = " & scode & " AND ocode = " & sacode))
                Exit Function
            End If
        Catch es
            MsgBox(es.Message)
        End Try
    End Function

    ''' <summary>
    ''' Fires once: the panel is hidden and the timer stopped, so the notice lasts one g_nTimerTime
    ''' interval.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            PnlSave.Visible = False
            Timer1.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnStoreSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStoreSave.Click
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Call Save_Silsa()

        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnStorePlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStorePlus.Click
        ' Non-numeric text counts as 0, so an empty box becomes 1.
        txtStoreNum.Text = Val(txtStoreNum.Text) + 1
    End Sub

    Private Sub btnStoreMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStoreMinus.Click
        ' No lower bound is applied, so 0 becomes -1 and is saved as entered.
        txtStoreNum.Text = Val(txtStoreNum.Text) - 1
    End Sub

    Private Sub btnPcloseStore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPcloseStore.Click
        pnlProductStore.Visible = False
        txtStorePro.Focus()
    End Sub
    Private Sub btnPcloseStore2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPcloseStore2.Click
        ' The second close button reuses the first handler.
        Call btnPcloseStore_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Picking a row in the search panel closes it and loads that row's code and name, saving at
    ''' once when auto-save is checked.
    ''' </summary>
    Private Sub DGProductStore_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGProductStore.CurrentCellChanged

        Dim nRow As Integer
        Try
            pnlProductStore.Visible = False

            nRow = DGProductStore.CurrentCell.RowNumber

            txtStoreProCode.Text = DGProductStore.Item(nRow, COL_코드).ToString
            txtStorePro.Text = DGProductStore.Item(nRow, COL_상품명).ToString

            '자동입력 체크
            If ChkStoreAutSave.Checked = True Then
                Call Save_Silsa()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' Toggles the on-screen input panel on each click.
        If InputPanel1.Enabled = True Then
            InputPanel1.Enabled = False
        Else
            InputPanel1.Enabled = True
        End If
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click, BtnClose2.Click
        ' Both the menu item and BtnClose2 close the form.
        Me.Close()
    End Sub

    Private Sub txtStorePro_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStorePro.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Enter runs the product search after blocking the UI thread for 500 ms.
            System.Threading.Thread.Sleep(500)
            btnStoreProSel_Click(sender, e)
        End If
    End Sub

End Class
