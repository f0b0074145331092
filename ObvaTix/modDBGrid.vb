''' <summary>
''' Fills Windows Forms DataGrid controls from query replies and gives each grid a fixed table
''' style. Each Load_ routine builds a request string, passes it to GetSQLResult and checks the
''' first character of the reply. A reply starting with "e" marks failure. Otherwise that character
''' is dropped and the rest goes to MakeDbGrid, which turns the carriage-return and tab text into
''' rows of a DataTable whose columns the caller has already added, binds the table and applies the
''' DG_Degign colours. The matching CreateStyle routine runs after that. Each table's name and
''' column names must equal the MappingName values in its style routine.
''' </summary>
Friend Module modDBGrid
    ''' <summary>
    ''' Copies rows from an open SQL Server CE reader into dt by field position, turning each value
    ''' into text, so dt needs at least FieldCount columns. Any exception is dropped without a
    ''' message, and the grid may then be left unbound.
    ''' </summary>
    Public Sub MakeDbGrid_Local(ByRef dbGrid As Windows.Forms.DataGrid, ByRef dt As DataTable, ByRef sdr As SqlServerCe.SqlCeDataReader)

        Dim Row As DataRow
        Dim ds As New DataSet()
        Dim i As Integer
        Dim nRow As Integer = 0

        Try
            Do While sdr.Read
                Row = dt.NewRow
                nRow = nRow + 1
                For i = 0 To sdr.FieldCount - 1
                    Row(i) = sdr(i).ToString
                Next
                dt.Rows.Add(Row)

                ' The test comes after the row is added, so the count reaches 501 before the loop
                ' exits. Rows 1 to 501 are kept, and any further rows are left unread when the
                ' reader closes.
                If nRow > 500 Then Exit Do
            Loop

            sdr.Close()
            ' DataSet.Tables.Add throws if dt already belongs to another DataSet, and that
            ' exception skips the binding below.
            ds.Tables.Add(dt)
            dbGrid.DataSource = dt
            DG_Degign(dbGrid)

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Parses Result as rows split by carriage returns and fields split by tabs, and fills dt's
    ''' columns by position, so the caller must add the columns first. Rows already in dt are kept,
    ''' and the new rows go after them.
    ''' </summary>
    Public Sub MakeDbGrid(ByRef dbGrid As Windows.Forms.DataGrid, ByRef dt As DataTable, _
                                          ByVal Result As String)
        Dim Row As DataRow, sFields() As String
        Dim i, j As Integer

        ' Drops one trailing carriage return so that Split gives no empty last row:
        ' "A<tab>B<CR>C<tab>D<CR>" becomes two rows, not three. An empty Result still gives one
        ' row with an empty first field, because Split returns a single empty element.
        If Right(Result, 1) = Chr(13) Then Result = Left(Result, Len(Result) - 1)

        Dim sRows() As String = Result.Split(Chr(13))
        Try
            For j = 0 To sRows.Length - 1
                sFields = sRows(j).Split(Chr(9))
                Row = dt.NewRow
                ' A row with more fields than dt has columns throws here. The message is shown,
                ' the rows added before it stay in dt, and the grid is not bound.
                For i = 0 To sFields.Length - 1
                    Row(i) = IIf(IsDBNull(sFields(i)), "", sFields(i))
                Next
                dt.Rows.Add(Row)
            Next
            ' Stops the grid from offering a blank append row.
            dt.DefaultView.AllowNew = False
            ' The caller applies the table style after this binding; DG_Degign sets only colours.
            dbGrid.DataSource = dt

            DG_Degign(dbGrid)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Used by Load_Customer. The grid picks this style because its MappingName equals the
    ''' DataTable name "Customer", and each column's MappingName must equal a column name added
    ''' there. Clearing first leaves this as the grid's only style.
    ''' </summary>
    Private Sub CreateStyleCustomer(ByRef DG1 As Windows.Forms.DataGrid)
        Dim Table_Style As New DataGridTableStyle
        Table_Style.MappingName = "Customer"
        Dim Col4 As New Windows.Forms.DataGridTextBoxColumn
        Col4.HeaderText = "코드"
        Col4.MappingName = "코드"
        Col4.Width = 45
        Col4.NullText = ""
        Dim Col3 As New Windows.Forms.DataGridTextBoxColumn
        Col3.HeaderText = "거래처명"
        Col3.MappingName = "거래처명"
        Col3.Width = 95
        Col3.NullText = ""
        Dim Col2 As New Windows.Forms.DataGridTextBoxColumn
        Col2.HeaderText = "대표자"
        Col2.MappingName = "대표자"
        Col2.Width = 50
        Col2.NullText = ""

        Table_Style.GridColumnStyles.Add(Col4)
        Table_Style.GridColumnStyles.Add(Col3)
        Table_Style.GridColumnStyles.Add(Col2)

        DG1.TableStyles.Clear()
        DG1.TableStyles.Add(Table_Style)
    End Sub
    Private Sub CreateStyleTradeSearch(ByRef DG1 As Windows.Forms.DataGrid)
        Dim Table_Style As New DataGridTableStyle
        Table_Style.MappingName = "TradeSearch"

        Dim Col2 As New Windows.Forms.DataGridTextBoxColumn
        Col2.HeaderText = "거래코드"
        Col2.MappingName = "거래코드"
        ' Width 0 hides the trade code from view, but the value stays in the bound row where code
        ' can still read it.
        Col2.Width = 0
        Col2.NullText = ""
        Dim Col3 As New Windows.Forms.DataGridTextBoxColumn
        Col3.HeaderText = "거래처명"
        Col3.MappingName = "거래처명"
        Col3.Width = 80
        Col3.NullText = ""
        Dim Col4 As New Windows.Forms.DataGridTextBoxColumn
        Col4.HeaderText = "상 품 명"
        Col4.MappingName = "상 품 명"
        Col4.Width = 123
        Col4.NullText = ""

        Table_Style.GridColumnStyles.Add(Col2)
        Table_Style.GridColumnStyles.Add(Col3)
        Table_Style.GridColumnStyles.Add(Col4)

        DG1.TableStyles.Clear()
        DG1.TableStyles.Add(Table_Style)
    End Sub

    Private Sub CreateStyleStorage(ByRef DG1 As Windows.Forms.DataGrid)
        Dim Table_Style As New DataGridTableStyle
        Table_Style.MappingName = "Storage"

        Dim Col1 As New Windows.Forms.DataGridTextBoxColumn
        Col1.HeaderText = "창고코드"
        Col1.MappingName = "창고코드"
        ' Width 0 hides the storehouse code, and the NullText of "0" below shows a null quantity
        ' cell as zero.
        Col1.Width = 0
        Col1.NullText = ""
        Dim Col2 As New Windows.Forms.DataGridTextBoxColumn
        Col2.HeaderText = "창 고 명"
        Col2.MappingName = "창 고 명"
        Col2.Width = 130
        Col2.NullText = ""
        Dim Col3 As New Windows.Forms.DataGridTextBoxColumn
        Col3.HeaderText = "재고수량"
        Col3.MappingName = "재고수량"
        Col3.Width = 70
        Col3.NullText = "0"

        Table_Style.GridColumnStyles.Add(Col1)
        Table_Style.GridColumnStyles.Add(Col2)
        Table_Style.GridColumnStyles.Add(Col3)

        DG1.TableStyles.Clear()
        DG1.TableStyles.Add(Table_Style)
    End Sub

    ''' <summary>
    ''' Used by Load_Order_Detail_slave. The 10-pixel sequence column leaves most of the width to
    ''' the product name and size columns.
    ''' </summary>
    Private Sub CreateStyleOrder(ByRef DG1 As Windows.Forms.DataGrid)
        Dim Table_Style As New DataGridTableStyle
        Table_Style.MappingName = "Order"

        Dim Col1 As New Windows.Forms.DataGridTextBoxColumn
        Col1.HeaderText = "순서"
        Col1.MappingName = "순서"
        Col1.Width = 10
        Col1.NullText = ""
        Dim Col2 As New Windows.Forms.DataGridTextBoxColumn
        Col2.HeaderText = "상품명"
        Col2.MappingName = "상품명"
        Col2.Width = 100
        Col2.NullText = ""
        Dim Col3 As New Windows.Forms.DataGridTextBoxColumn
        Col3.HeaderText = "규격"
        Col3.MappingName = "규격"
        Col3.Width = 70
        Col3.NullText = "0"
        Dim Col4 As New Windows.Forms.DataGridTextBoxColumn
        Col4.HeaderText = "수량"
        Col4.MappingName = "수량"
        Col4.Width = 30
        Col4.NullText = "0"

        Table_Style.GridColumnStyles.Add(Col1)
        Table_Style.GridColumnStyles.Add(Col2)
        Table_Style.GridColumnStyles.Add(Col3)
        Table_Style.GridColumnStyles.Add(Col4)

        DG1.TableStyles.Clear()
        DG1.TableStyles.Add(Table_Style)
    End Sub

    ''' <summary>
    ''' 거래처 검색
    ''' </summary>
    ''' <param name="buysalegu">0 :전체, 1:탭, 2:매입, 3:매출</param>
    Public Function Load_Customer(ByRef DG1 As Windows.Forms.DataGrid, _
                                    ByRef scustomer As String, _
                                    Optional ByRef buysalegu As Integer = 0) As Integer
        Dim Result As String
        Dim custom As New DataTable("Customer")
        Dim i As Integer = 0
        Dim sSQL As String

        Try
            sSQL = ""
            ' The first line of the request holds the login ID, the user code, "002" and "3",
            ' split by tabs and ended by a carriage return. The SQL follows after it.
            sSQL = sSQL & g_sLogginID & Chr(9) & g_sUsercode & Chr(9) & "002" & Chr(9) & "3" & Chr(13)
            sSQL = sSQL & " SELECT code, compname, ceoname "
            sSQL = sSQL & " FROM customer "

            ' Filters by part. buysalegu 2 allows part '0' or '2', and 3 allows '1' or '2'. Value
            ' 1 makes the same choice from m_eOrder (수주 gives '1'/'2', 발주 gives '0'/'2'), and any
            ' other value keeps every non-empty part. Each branch writes a WHERE, so the AND
            ' clauses below always have one to follow.
            If buysalegu = 2 Then
                '매입거래처
                sSQL = sSQL & " WHERE (part = '0' OR part ='2') "
            ElseIf buysalegu = 3 Then
                '매출거래처
                sSQL = sSQL & " WHERE (part = '1' OR part ='2') "
            ElseIf buysalegu = 1 Then
                '탭
                Select Case m_eOrder
                    Case enmSuBalGubun.SBG_수주
                        sSQL = sSQL & " WHERE (part = '1' OR part ='2') "
                    Case enmSuBalGubun.SBG_발주
                        sSQL = sSQL & " WHERE (part = '0' OR part ='2') "
                    Case Else
                        '공통
                        sSQL = sSQL & " WHERE part <> '' "
                End Select
            Else
                sSQL = sSQL & " WHERE part <> '' "
            End If


            ' Keeps customers of the current g_nOcode, plus those marked custshare = 1 whatever
            ' their ocode.
            sSQL = sSQL & " AND (ocode = " & g_nOcode & " OR custshare = 1) "
            ' Results are narrowed to customers charged to the logged-in user code only when the
            ' option string is exactly "True".
            If ChargeCustomer_Opt = "True" Then
                sSQL = sSQL & " AND charge = '" & g_sUsercode & "' "
            End If

            ' A blank or all-space term adds no name filter. Otherwise the query matches a name or
            ' code containing the term, with single quotes doubled, so O'Neil becomes O''Neil
            ' inside the literal.
            If Trim(scustomer) <> "" Then
                sSQL = sSQL & " AND "
                sSQL = sSQL & "("
                sSQL = sSQL & " compname like '%" & Replace(scustomer, "'", "''") & "%' "
                sSQL = sSQL & " OR code LIKE '%" & Replace(scustomer, "'", "''") & "%' "
                sSQL = sSQL & ")"
            End If

            sSQL = sSQL & " ORDER BY compname"
            ' LIMIT caps the reply at 100 customers, so the returned count is at most 100.
            sSQL = sSQL & " LIMIT 100 "

            Result = GetSQLResult(sSQL)

            ' An empty reply makes Substring throw, and the Catch then shows the message and
            ' returns 0. A reply starting with "e" shows an error box. A reply of exactly "s"
            ' returns 0 and leaves the grid unchanged.
            If Result.Substring(0, 1) = "e" Then
                MsgBox("전송데이타에 문제가 발생했습니다.")
                Load_Customer = 0
                Exit Function
            ElseIf Result = "s" Then
                Load_Customer = 0
                Exit Function
            End If

            ' The column order must match the SELECT order (code, compname, ceoname), since
            ' MakeDbGrid fills columns by position.
            custom.Columns.Add(New DataColumn("코드", GetType(String)))
            custom.Columns.Add(New DataColumn("거래처명", GetType(String)))
            custom.Columns.Add(New DataColumn("대표자", GetType(String)))


            Result = Result.Substring(1)
            MakeDbGrid(DG1, custom, Result)
            CreateStyleCustomer(DG1)

            ' The row count is the result; callers get 0 on an error or an "s" reply.
            i = custom.Rows.Count
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            i = 0
        End Try

        Return i
    End Function

    ''' <summary>
    ''' 창고별 재고수량 그리드 조회
    ''' </summary>
    Public Sub Load_StorageQty(ByRef DG1 As Windows.Forms.DataGrid, _
                                    ByVal pcode As String)
        Dim storage As New DataTable("Storage")
        Try
            Dim Result As String
            Dim sSQL As String = ""

            sSQL = g_sLogginID & Chr(9) & g_sUsercode & Chr(9) & "002" & Chr(9) & "3" & Chr(13)

            sSQL = sSQL & "SELECT i.scode, s.name, i.qnt "
            ' LEFT JOIN keeps stock rows whose scode has no matching storehouse.
            sSQL = sSQL & " FROM invn_real AS i LEFT JOIN storehouse AS s ON i.scode = s.code "
            sSQL = sSQL & " WHERE ocode = " & g_nOcode
            sSQL = sSQL & " AND pcode = '" & Replace(pcode, "'", "''") & "' "
            Result = GetSQLResult(sSQL)
            ' Only a reply starting with "e" is rejected. Any other reply, including one with
            ' nothing after the status character, goes to MakeDbGrid, which then adds a single row
            ' with an empty first field. Exceptions are dropped without a message.
            If Result.Substring(0, 1) <> "e" Then
                storage.Columns.Add(New DataColumn("창고코드", GetType(String)))
                storage.Columns.Add(New DataColumn("창 고 명", GetType(String)))
                storage.Columns.Add(New DataColumn("재고수량", GetType(String)))

                Result = Result.Substring(1)
                MakeDbGrid(DG1, storage, Result)
                CreateStyleStorage(DG1)
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' 거래내역 조회 수주 일자에서 조회
    ''' </summary>
    ''' <param name="WhereGu">0:수주, 1:발주, 2:매입, 3:매출</param>
    ''' <param name="sDate">조회 일자</param>
    ''' <param name="sCName">거래처명</param>
    ''' <param name="DG1">결과를 표시할 그리드</param>
    Public Function Load_TradeSearch(ByRef WhereGu As Integer, _
                                    ByVal sDate As String, _
                                    ByVal sCName As String, _
                                    ByRef DG1 As Windows.Forms.DataGrid, _
                                    ByRef dataset As DataSet, _
                                    ByRef dt As DataTable) As Integer
        Dim Result As String
        Dim sSQL As String = ""
        Dim sDateName As String

        Try
            ' WhereGu 0 and 1 both read ordbook_m and differ only in the date column: orddate for
            ' 0, deldate for 1. pname is a constant empty string, so every branch returns three
            ' fields.
            If WhereGu = 0 Or WhereGu = 1 Then
                '수주, 발주
                If WhereGu = 0 Then
                    sDateName = "orddate"
                Else
                    sDateName = "deldate"
                End If

                sSQL = ""
                sSQL = g_sLogginID & Chr(9) & g_sUsercode & Chr(9) & "002" & Chr(9) & "3" & Chr(13)

                sSQL = sSQL & "SELECT s.ordno as code,  c.compname, '' as pname FROM ordbook_m AS s "
                sSQL = sSQL & " LEFT JOIN customer AS c on s.ccode = c.code "
                ' The date is compared as quoted text, so sDate must match the stored format. The
                ' name test sits in WHERE, so rows whose customer is missing from the LEFT JOIN
                ' drop out, because a NULL compname fails LIKE.
                sSQL = sSQL & " WHERE s." & sDateName & " = '" & Replace(sDate, "'", "''") & "'" & _
                              " AND c.compname LIKE '%" & Replace(sCName, "'", "''") & "%' "

            ElseIf WhereGu = 2 Then
                '매입
                sSQL = ""
                sSQL = g_sLogginID & Chr(9) & g_sUsercode & Chr(9) & "002" & Chr(9) & "3" & Chr(13)

                sSQL = sSQL & "SELECT s.code, c.compname, s.pname FROM buy AS s "
                sSQL = sSQL & " LEFT JOIN customer AS c on s.ccode = c.code "
                sSQL = sSQL & " WHERE s.dealdate = '" & Replace(sDate, "'", "''") & "'" & _
                              " AND c.compname LIKE '%" & Replace(sCName, "'", "''") & "%' "
                ' Purchases and sales are further limited to rows registered by the current user
                ' code.
                sSQL = sSQL & " AND s.regucode = '" & g_sUsercode & "' "
            ElseIf WhereGu = 3 Then
                '매출
                sSQL = ""
                sSQL = g_sLogginID & Chr(9) & g_sUsercode & Chr(9) & "002" & Chr(9) & "3" & Chr(13)

                sSQL = sSQL & "SELECT s.code, c.compname, s.pname FROM sale AS s "
                sSQL = sSQL & " LEFT JOIN customer AS c on s.ccode = c.code "
                sSQL = sSQL & " WHERE s.dealdate = '" & Replace(sDate, "'", "''") & "'" & _
                              " AND c.compname LIKE '%" & Replace(sCName, "'", "''") & "%' "
                sSQL = sSQL & " AND s.regucode = '" & g_sUsercode & "' "
            End If

            ' For a WhereGu outside 0 to 3, sSQL is still empty here and is sent as it is.
            Result = GetSQLResult(sSQL)

            If Result.Substring(0, 1) <> "e" Then

                ' Columns are added only when dt has none, so the caller can pass the same dt
                ' again. Its existing rows are not cleared, and the returned count includes them.
                If dt.Columns.Count <= 0 Then

                    dt.Columns.Add(New DataColumn("거래코드", GetType(String)))
                    dt.Columns.Add(New DataColumn("거래처명", GetType(String)))
                    dt.Columns.Add(New DataColumn("상 품 명", GetType(String)))

                End If


                Result = Result.Substring(1)
                MakeDbGrid(DG1, dt, Result)
                CreateStyleTradeSearch(DG1)

                Return dt.Rows.Count

            Else

                '조건에 맞는 결과가 없습니다.
                Return 0

            End If

        Catch ex As Exception
            ' Any exception, including one from an empty reply, returns 0 without a message.
            Return 0
        End Try

    End Function


    ''' <summary>
    ''' 수주, 발주 입력, 수정시 주문내역 그리드 선언
    ''' </summary>
    Public Sub Load_Order_Detail_slave(ByRef DG1 As Windows.Forms.DataGrid, _
                                        ByVal ocode As String)
        Dim orderDetail As New DataTable("Order")
        Dim Result As String
        Dim sSQL As String

        Try
            sSQL = ""
            ' The last header field here is "4", where the other queries in this module send "3".
            sSQL = sSQL & g_sLogginID & Chr(9) & g_sUsercode & Chr(9) & "002" & Chr(9) & "4" & Chr(13)

            sSQL = sSQL & "SELECT seq, pname, pnorm, qnt FROM ordbook_d "
            ' The ocode parameter is matched against ordno, not against the g_nOcode filter that
            ' the other queries use.
            sSQL = sSQL & " WHERE ordno = '" & Replace(ocode, "'", "''") & "' "

            Result = GetSQLResult(sSQL)
            ' The query has no ORDER BY, so rows show in the order the server returns them.
            If Result.Substring(0, 1) <> "e" Then
                orderDetail.Columns.Add(New DataColumn("순서", GetType(String)))
                orderDetail.Columns.Add(New DataColumn("상품명", GetType(String)))
                orderDetail.Columns.Add(New DataColumn("규격", GetType(String)))
                orderDetail.Columns.Add(New DataColumn("수량", GetType(String)))

                Result = Result.Substring(1)
                MakeDbGrid(DG1, orderDetail, Result)
                CreateStyleOrder(DG1)
            End If
        Catch ex As Exception

        End Try
    End Sub

    '******************************************************************************
    '
    '   Function   : DG_Degign
    '                 GRID 의 Design Modification
    '   Syntax     : DG_DeGign dbgrid1
    '
    '******************************************************************************
    Public Sub DG_Degign(ByRef DG As Windows.Forms.DataGrid)
        ' The header colour is RGB 128,128,255. Column widths and headers come from the
        ' CreateStyle routines.
        DG.BackColor = Color.White
        DG.ForeColor = Color.Black
        DG.SelectionBackColor = Color.Yellow
        DG.SelectionForeColor = Color.Black
        DG.HeaderBackColor = Color.FromArgb(128, 128, 255)
        DG.HeaderForeColor = Color.White
        DG.GridLineColor = Color.BlueViolet
    End Sub

End Module
