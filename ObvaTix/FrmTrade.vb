' Searches the logged-in user's sale records over a date range, shows them in a grid with a totals
' row, and prints the rows marked in the grid as a slip through the Bluebird.BIP printer class. A
' search builds a request of a header line plus SQL text and sends it through GetSQLResult. The
' tab- and carriage-return-separated reply is parsed into a DataTable named "Trade", and
' DGTradeSearch is rebound with a matching table style. The row count kept in m_RowCount includes
' the totals row, and the three print routines use it to walk the grid. RBGubun1 selects per-line
' detail and RBGubun2 selects per-day sums, which changes both the query and which grid columns
' are visible.
Imports System.Data
Imports System.Data.SqlServerCe
Imports System.Windows.Forms

Public Class FrmTrade

    Private m_RowCount As Integer
#Region "Trade grid Column Value"
    ''' <summary>
    ''' Column indexes shared by the DataTables built in GradeReset and Load_Search_Trader, the
    ''' column styles in CreateStyleTrade, and the grid reads in the print routines. Each index also
    ''' equals the position of the field in a reply line, so adding or moving a column means
    ''' changing all of these orders together.
    ''' </summary>
    Private Const COL_선택 As Integer = 0
    Private Const COL_거래번호 As Integer = 1
    Private Const COL_거래일자 As Integer = 2
    Private Const COL_상품코드 As Integer = 3
    Private Const COL_상품명 As Integer = 4
    Private Const COL_규격 As Integer = 5
    Private Const COL_박스 As Integer = 6
    Private Const COL_낱개 As Integer = 7
    Private Const COL_총수량 As Integer = 8
    Private Const COL_단가 As Integer = 9
    Private Const COL_공급가액 As Integer = 10
    Private Const COL_부가세 As Integer = 11
    Private Const COL_할인 As Integer = 12
    Private Const COL_합계 As Integer = 13
    Private Const COL_바코드 As Integer = 14
#End Region

    ''' <summary>
    ''' Builds the empty grid once, then sets both date pickers to today. Format gives a text date
    ''' that is converted back to a date on assignment, so the default search range runs from today
    ''' to today.
    ''' </summary>
    Private Sub FrmTrade_Load(ByVal sender As Object, _
            ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sDataSet As New DataSet
        Dim sDataTable As New DataTable("Trade")

        Call FormInit(Me)
        ' Gives the grid a bound, empty "Trade" table and its style, so the column headers show
        ' before the first search.
        Call GradeReset( _
            DGTradeSearch, _
            sDataSet, _
            sDataTable)

        DTdate1.Value = Format(Now, "yyyy-MM-dd")
        DTdate2.Value = Format(Now, "yyyy-MM-dd")
        Show()
        ' Resets the cursor after Show, so a wait cursor left from loading does not remain on
        ' screen.
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Adds 15 string columns in COL_ order, binds the table to the grid, then applies colors and
    ''' the table style. The column names must equal the MappingName values in CreateStyleTrade, and
    ''' the table name must be "Trade", or the style does not attach. Any exception is swallowed, so
    ''' a failure here leaves the grid without a message.
    ''' </summary>
    Private Sub GradeReset(ByRef DG1 As DataGrid, _
            ByRef dataset As DataSet, _
            ByRef dt As DataTable)
        Try
            dt.Columns.Add(New DataColumn("S", GetType(String)))
            dt.Columns.Add(New DataColumn("거래번호", GetType(String)))
            dt.Columns.Add(New DataColumn("거래일자", GetType(String)))
            dt.Columns.Add(New DataColumn("상품코드", GetType(String)))
            dt.Columns.Add(New DataColumn("상품명", GetType(String)))
            dt.Columns.Add(New DataColumn("규격", GetType(String)))
            dt.Columns.Add(New DataColumn("박스", GetType(String)))
            dt.Columns.Add(New DataColumn("낱개", GetType(String)))
            dt.Columns.Add(New DataColumn("총수량", GetType(String)))
            dt.Columns.Add(New DataColumn("단가", GetType(String)))
            dt.Columns.Add(New DataColumn("공금가액", GetType(String)))
            dt.Columns.Add(New DataColumn("부가세", GetType(String)))
            dt.Columns.Add(New DataColumn("할인", GetType(String)))
            dt.Columns.Add(New DataColumn("합계", GetType(String)))
            dt.Columns.Add(New DataColumn("바코드", GetType(String)))

            DG1.DataSource = dt
            DG_Degign(DG1)
            Call CreateStyleTrade(DG1)
            ' Clear removes rows only and keeps the columns, so the grid still shows its headers.
            dt.Clear()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Applies the grid colors. Load_Search_Trader calls it again after every rebinding. FromArgb
    ''' with three arguments makes an opaque color from red, green and blue parts.
    ''' </summary>
    Private Sub DG_Degign(ByRef DG As DataGrid)
        DG.BackColor = Color.White
        DG.ForeColor = Color.Black
        DG.SelectionBackColor = Color.Yellow
        DG.SelectionForeColor = Color.Black
        DG.RowHeadersVisible = False
        DG.HeaderBackColor = Color.FromArgb(&H80, &H80, &HFF)
        DG.HeaderForeColor = Color.White
        DG.GridLineColor = Color.BlueViolet
    End Sub

    ''' <summary>
    ''' Runs a sale search and stores the returned row count in m_RowCount, with a wait cursor shown
    ''' during the round trip. The customer code passed on is read from txtCCode.Text, and the deal
    ''' number comes from sNewNum.
    ''' </summary>
    Private Sub Refresh_Trader(ByVal ccode As String, _
        ByVal sNewNum As String)

        Cursor.Current = Cursors.WaitCursor
        ' When the reply is exactly "s", the grid is emptied and m_RowCount becomes 0.
        m_RowCount = 0
        ' Load_Search_Trader returns the row count including the totals row. It returns 0 when the
        ' reply reports an error or parsing throws, and then the print loops visit no rows.
        m_RowCount = Load_Search_Trader( _
            DGTradeSearch, _
            DealBuySale.eSale, _
            txtCCode.Text, _
            sNewNum)
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL string literal: O'Neil
    ''' becomes O''Neil. The user and customer codes, and the deal number, go through it before
    ''' being placed between quotes.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Builds one of two queries, sends it with GetSQLResult, turns the reply into a new "Trade"
    ''' DataTable with a totals row at the end, and binds that table to DG1. It returns the number
    ''' of table rows, totals row included. BuySale picks the table read: eBuy reads "buy" and eSale
    ''' reads "sale". On an "e" reply it shows a message and returns 0. Any exception, such as a
    ''' reply line with too few fields, shows a grid error message and also returns 0.
    ''' </summary>
    Private Function Load_Search_Trader(ByRef DG1 As DataGrid, _
            ByRef BuySale As Integer, _
            ByVal ccode As String, _
            ByVal sNewNum As String) As Integer
        Dim dtResult As New DataTable("Trade")
        Dim sTemp As String
        Dim sTemp_sub As String
        Dim nRow As Integer
        Dim buyOrSale As String = ""

        ' Running sums for the totals row. They start at 0 on every call, so the totals cover only
        ' the current reply.
        Dim m_Total As Double = 0
        Dim m_Box As Double = 0
        Dim m_Piece As Double = 0
        Dim m_Qty As Double = 0
        Dim m_Price As Double = 0
        Dim m_AMOUNT As Double = 0
        Dim m_TAX As Double = 0
        Dim m_DC As Double = 0
        Dim arrData As String()
        Dim DataRow As DataRow
        Dim arrData_Line As String()
        Try

            Select Case BuySale
                Case DealBuySale.eBuy
                    buyOrSale = "buy"
                Case DealBuySale.eSale
                    buyOrSale = "sale"
            End Select

            sTemp = ""
            ' The request starts with a header line of tab-separated fields: login id, user code
            ' and two fixed fields, ended by vbCr. The SQL text follows. Every request in this
            ' form uses this layout, and only the last header field changes between queries.
            sTemp = sTemp & g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "15" & vbCr
            ' Detail mode returns one reply line per sale line. The product barcode comes from
            ' product_m, joined by product code.
            If RBGubun1.Checked Then
                ' The leading constant 1 fills field 0, the slot of the hidden S column. The
                ' remaining 14 fields then land at COL_거래번호 through COL_바코드.
                sTemp = sTemp & " SELECT 1, s.deallistno, s.dealdate, s.pcode, s.pname "
                sTemp = sTemp & " ,s.pnorm, s.boxqnt, s.piceqnt, s.qnt, s.price, s.amount "
                sTemp = sTemp & " , s.tax, s.dc, s.total, p.bcode "
                sTemp = sTemp & " FROM " & buyOrSale & " as s, product_m as p "
                sTemp = sTemp & " WHERE 1 = 1 "
                ' The customer condition is added only when a customer code is present, and the
                ' deal-number condition only when one is typed. With both empty, the search covers
                ' every customer of this user in the date range.
                If txtCCode.Text <> "" Then
                    sTemp = sTemp & " AND s.ccode = '" & SqlText(ccode) & "' "
                End If
                If sNewNum <> "" Then
                    sTemp = sTemp & " AND s.deallistno = '" & SqlText(sNewNum) & "' "
                End If

                sTemp = sTemp & " AND s.pcode = p.code "
                ' Both modes restrict rows to the logged-in user code through regucode.
                sTemp = sTemp & " AND s.regucode = '" & SqlText(g_sUsercode) & "' "
                ' Both date bounds are inclusive, so the same start and end day return that day's
                ' rows.
                sTemp = sTemp & " AND s.dealdate >= '" & _
                    DataFormatChange(DTdate1.Value.ToShortDateString) & "' "
                sTemp = sTemp & " AND s.dealdate <= '" & _
                    DataFormatChange(DTdate2.Value.ToShortDateString) & "' "
                sTemp = sTemp & " ORDER BY s.deallistno, s.dealdate "
                ' At most 100 lines come back, and the totals row sums only those lines.
                sTemp = sTemp & " LIMIT 100 "
            Else
                ' Summary mode returns one line per deal date with summed quantities and amounts.
                ' The constants 0 to 5 keep each reply line at 15 fields, so the same parsing loop
                ' works. They show up as the text 1, 2, 3, 4 and 5 in 거래번호, 상품코드, 상품명, 규격 and 바코드,
                ' and CreateStyleTrade hides all of those columns in this mode.
                sTemp = sTemp & " SELECT 0, 1, s.dealdate, 2, 3, 4, sum(s.boxqnt) "
                sTemp = sTemp & ", sum(s.piceqnt), sum(s.qnt), sum(s.price), sum(s.amount) "
                sTemp = sTemp & ", sum(s.tax), sum(s.dc), sum(s.total), 5 "
                sTemp = sTemp & " FROM " & buyOrSale & " as s, product_m as p "
                ' This query has no customer or deal-number condition, which matches RBGubun2
                ' disabling those inputs.
                sTemp = sTemp & " WHERE 1 = 1 "
                sTemp = sTemp & " AND s.pcode = p.code "
                sTemp = sTemp & " AND s.regucode = '" & SqlText(g_sUsercode) & "' "
                sTemp = sTemp & " AND s.dealdate >= '" & _
                    DataFormatChange(DTdate1.Value.ToShortDateString) & "' "
                sTemp = sTemp & " AND s.dealdate <= '" & _
                    DataFormatChange(DTdate2.Value.ToShortDateString) & "' "
                ' Rows are grouped by date only. The join to product_m still drops sale lines
                ' whose product code has no product row.
                sTemp = sTemp & " GROUP BY s.dealdate "
                sTemp = sTemp & " ORDER BY s.dealdate "
                sTemp = sTemp & " LIMIT 100 "
            End If


            sTemp_sub = GetSQLResult(sTemp)

            ' The reply starts with a one-character status. "e" means the server reported an
            ' error. Exactly "s" empties the grid and returns 0. Anything else is rows
            ' following the status character. An empty reply makes Substring throw and ends in the
            ' Catch below.
            If sTemp_sub.Substring(0, 1) = "e" Then
                MessageBox.Show("전송데이타에 문제가 발생했습니다.")
                Load_Search_Trader = 0
                Exit Function
            ElseIf sTemp_sub = "s" Then
                CType(DG1.DataSource, DataTable).Clear()
            Else
                ' Each reply gets a new table instead of refilling the bound one. Keeping the name
                ' "Trade" lets the table style attach after DG1.DataSource is replaced.
                dtResult.Columns.Add(New DataColumn("S", GetType(String)))
                dtResult.Columns.Add(New DataColumn("거래번호", GetType(String)))
                dtResult.Columns.Add(New DataColumn("거래일자", GetType(String)))
                dtResult.Columns.Add(New DataColumn("상품코드", GetType(String)))
                dtResult.Columns.Add(New DataColumn("상품명", GetType(String)))
                dtResult.Columns.Add(New DataColumn("규격", GetType(String)))
                dtResult.Columns.Add(New DataColumn("박스", GetType(String)))
                dtResult.Columns.Add(New DataColumn("낱개", GetType(String)))
                dtResult.Columns.Add(New DataColumn("총수량", GetType(String)))
                dtResult.Columns.Add(New DataColumn("단가", GetType(String)))
                dtResult.Columns.Add(New DataColumn("공금가액", GetType(String)))
                dtResult.Columns.Add(New DataColumn("부가세", GetType(String)))
                dtResult.Columns.Add(New DataColumn("할인", GetType(String)))
                dtResult.Columns.Add(New DataColumn("합계", GetType(String)))
                dtResult.Columns.Add(New DataColumn("바코드", GetType(String)))

                ' Drops the status character, so only row text remains.
                sTemp_sub = sTemp_sub.Substring(1)

                ' A trailing vbCr is trimmed before splitting. Otherwise "r1" & vbCr & "r2" & vbCr
                ' would split into three parts, and the empty third part has no field 1. Reading
                ' it would throw and end the whole search in the Catch.
                If Microsoft.VisualBasic.Right(sTemp_sub, 1) = vbCr Then sTemp_sub = Microsoft.VisualBasic.Left(sTemp_sub, Len(sTemp_sub) - 1)

                ' Rows are separated by vbCr and fields by vbTab. Every line must carry at least
                ' 15 fields, because indexes 1 through 14 are read.
                arrData = sTemp_sub.Split(Convert.ToChar(vbCr))
                For nRow = 0 To arrData.Length - 1
                    arrData_Line = arrData(nRow).Split(Convert.ToChar(vbTab))
                    DataRow = dtResult.NewRow
                    ' The selection cell starts empty on every row. The print routines print only
                    ' rows whose 선택 cell holds "√".
                    DataRow(COL_선택) = ""
                    ' Split yields strings, so IsDBNull is False for every field and the field
                    ' text is stored as it is. IIf evaluates both branches, so MFormat runs on
                    ' every money field.
                    DataRow(COL_거래번호) = IIf(IsDBNull(arrData_Line(1)), "", arrData_Line(1))
                    DataRow(COL_거래일자) = IIf(IsDBNull(arrData_Line(2)), "", arrData_Line(2))
                    DataRow(COL_상품코드) = IIf(IsDBNull(arrData_Line(3)), "", arrData_Line(3))
                    DataRow(COL_상품명) = IIf(IsDBNull(arrData_Line(4)), "", arrData_Line(4))

                    DataRow(COL_규격) = IIf(IsDBNull(arrData_Line(5)), "", arrData_Line(5))
                    DataRow(COL_박스) = IIf(IsDBNull(arrData_Line(6)), "", arrData_Line(6))
                    DataRow(COL_낱개) = IIf(IsDBNull(arrData_Line(7)), "", arrData_Line(7))
                    DataRow(COL_총수량) = IIf(IsDBNull(arrData_Line(8)), "", arrData_Line(8))
                    ' Money columns are stored after MFormat, while the quantity columns keep the
                    ' raw reply text.
                    DataRow(COL_단가) = IIf(IsDBNull(arrData_Line(9)), "", MFormat(arrData_Line(9)))

                    DataRow(COL_공급가액) = IIf(IsDBNull(arrData_Line(10)), "", MFormat(arrData_Line(10)))
                    DataRow(COL_부가세) = IIf(IsDBNull(arrData_Line(11)), "", MFormat(arrData_Line(11)))
                    DataRow(COL_할인) = IIf(IsDBNull(arrData_Line(12)), "", MFormat(arrData_Line(12)))
                    DataRow(COL_합계) = IIf(IsDBNull(arrData_Line(13)), "", MFormat(arrData_Line(13)))
                    DataRow(COL_바코드) = IIf(IsDBNull(arrData_Line(14)), "", arrData_Line(14))


                    ' Totals use Val on the raw fields, not on the formatted cells. Val reads the
                    ' leading number and gives 0 for empty or non-numeric text. So boxes "2" and
                    ' "3" add up to 5, and a blank field adds nothing.
                    m_Box = m_Box + Val(arrData_Line(6))
                    m_Piece = m_Piece + Val(arrData_Line(7))
                    m_Qty = m_Qty + Val(arrData_Line(8))
                    ' The 단가 total is a plain sum of unit prices: rows priced 1000 and 1500 show
                    ' 2500.
                    m_Price = m_Price + Val(arrData_Line(9))

                    m_AMOUNT = m_AMOUNT + Val(arrData_Line(10))
                    m_TAX = m_TAX + Val(arrData_Line(11))
                    m_DC = m_DC + Val(arrData_Line(12))
                    m_Total = m_Total + Val(arrData_Line(13))


                    dtResult.Rows.Add(DataRow)
                Next

                ' The totals row is added after the loop, so it is always the last row. Code that
                ' walks the rows stops one short of the count to skip it.
                DataRow = dtResult.NewRow
                DataRow(COL_선택) = ""
                ' The label goes into both 거래번호 and 거래일자 because summary mode hides 거래번호. 거래일자 is
                ' visible in both modes.
                DataRow(COL_거래번호) = "합계"
                DataRow(COL_거래일자) = "합계"
                DataRow(COL_상품코드) = ""
                DataRow(COL_상품명) = ""
                DataRow(COL_규격) = ""
                ' Quantity sums are shown with Double.ToString, and money sums pass through
                ' MFormat like the data rows.
                DataRow(COL_박스) = m_Box.ToString
                DataRow(COL_낱개) = m_Piece.ToString
                DataRow(COL_총수량) = m_Qty.ToString
                DataRow(COL_단가) = MFormat(m_Price.ToString)

                DataRow(COL_공급가액) = MFormat(m_AMOUNT.ToString)
                DataRow(COL_부가세) = MFormat(m_TAX.ToString)
                DataRow(COL_할인) = MFormat(m_DC.ToString)
                DataRow(COL_합계) = MFormat(m_Total.ToString)
                DataRow(COL_바코드) = ""
                dtResult.Rows.Add(DataRow)

                ' Rebinding replaces the previous table. Colors and the style are applied again,
                ' so the column widths follow the mode that was active for this search.
                DG1.DataSource = dtResult
                Call DG_Degign(DG1)
                CreateStyleTrade(DG1)
                ' The count includes the totals row, so 4 reply lines give 5.
                Load_Search_Trader = dtResult.Rows.Count
            End If

        Catch ex As Exception
            ' Parse and binding errors end here. The function result keeps its default of 0.
            MsgBox("매입/매출 그리드 표시 오류")

        End Try

    End Function

    ''' <summary>
    ''' Returns the given width in detail mode and 0 in summary mode, and a width of 0 hides the
    ''' column. The mode is read when CreateStyleTrade runs, so switching radio buttons changes the
    ''' visible columns only at the next search.
    ''' </summary>
    Private Function ColView(ByVal defaultWith As Integer) As Integer
        If RBGubun1.Checked Then
            ColView = defaultWith
        Else
            ColView = 0
        End If
    End Function

    ''' <summary>
    ''' Builds a style for tables named "Trade" with one text column per table column, in COL_
    ''' order, and makes it the grid's only style. Each MappingName must equal a column name set in
    ''' GradeReset and Load_Search_Trader. Columns of width 0 remain in the grid and can still be
    ''' read by index, which is how the print routines read 바코드. NullText "" shows empty cells for
    ''' null values.
    ''' </summary>
    Private Sub CreateStyleTrade(ByRef DG1 As DataGrid)
        Dim tGrid As New DataGridTableStyle
        Dim tColumn_S As DataGridTextBoxColumn
        Dim tColumn_거래번호 As DataGridTextBoxColumn
        Dim tColumn_거래일자 As DataGridTextBoxColumn
        Dim tColumn_상품코드 As DataGridTextBoxColumn
        Dim tColumn_상품명 As DataGridTextBoxColumn
        Dim tColumn_규격 As DataGridTextBoxColumn
        Dim tColumn_박스 As DataGridTextBoxColumn
        Dim tColumn_낱개 As DataGridTextBoxColumn
        Dim tColumn_총수량 As DataGridTextBoxColumn
        Dim tColumn_단가 As DataGridTextBoxColumn
        Dim tColumn_공금가액 As DataGridTextBoxColumn
        Dim tColumn_부가세 As DataGridTextBoxColumn
        Dim tColumn_할인 As DataGridTextBoxColumn
        Dim tColumn_합계 As DataGridTextBoxColumn
        Dim tColumn_바코드 As DataGridTextBoxColumn


        ' Must equal the DataTable's TableName, or the grid does not use this style.
        tGrid.MappingName = "Trade"

        tColumn_S = New DataGridTextBoxColumn
        tColumn_S.HeaderText = "S"
        tColumn_S.MappingName = "S"
        ' S, 상품코드 and 바코드 are hidden in both modes. Their values stay readable through
        ' DGTradeSearch.Item.
        tColumn_S.Width = 0
        tColumn_S.NullText = ""

        tColumn_거래번호 = New DataGridTextBoxColumn
        tColumn_거래번호.HeaderText = "거래번호"
        tColumn_거래번호.MappingName = "거래번호"
        ' The deal number shows only in detail mode. In summary mode this column would hold the
        ' placeholder 1.
        tColumn_거래번호.Width = ColView(88)
        tColumn_거래번호.NullText = ""

        tColumn_거래일자 = New DataGridTextBoxColumn
        tColumn_거래일자.HeaderText = "거래일자"
        tColumn_거래일자.MappingName = "거래일자"
        ' The date column is always visible. Summary mode shows one row per day here, and the
        ' totals label also appears here.
        tColumn_거래일자.Width = 70
        tColumn_거래일자.NullText = ""

        tColumn_상품코드 = New DataGridTextBoxColumn
        tColumn_상품코드.HeaderText = "상품코드"
        tColumn_상품코드.MappingName = "상품코드"
        tColumn_상품코드.Width = 0
        tColumn_상품코드.NullText = ""

        tColumn_상품명 = New DataGridTextBoxColumn
        tColumn_상품명.HeaderText = "상품명"
        tColumn_상품명.MappingName = "상품명"
        tColumn_상품명.Width = ColView(100)
        tColumn_상품명.NullText = ""

        tColumn_규격 = New DataGridTextBoxColumn
        tColumn_규격.HeaderText = "규격"
        tColumn_규격.MappingName = "규격"
        tColumn_규격.Width = ColView(30)
        tColumn_규격.NullText = ""

        tColumn_박스 = New DataGridTextBoxColumn
        tColumn_박스.HeaderText = "박스"
        tColumn_박스.MappingName = "박스"
        tColumn_박스.Width = 30
        tColumn_박스.NullText = ""

        tColumn_낱개 = New DataGridTextBoxColumn
        tColumn_낱개.HeaderText = "낱개"
        tColumn_낱개.MappingName = "낱개"
        tColumn_낱개.Width = 30
        tColumn_낱개.NullText = ""

        tColumn_총수량 = New DataGridTextBoxColumn
        tColumn_총수량.HeaderText = "총수량"
        tColumn_총수량.MappingName = "총수량"
        tColumn_총수량.Width = 45
        tColumn_총수량.NullText = ""

        tColumn_단가 = New DataGridTextBoxColumn
        tColumn_단가.HeaderText = "단가"
        tColumn_단가.MappingName = "단가"
        tColumn_단가.Width = ColView(50)
        tColumn_단가.NullText = ""

        tColumn_공금가액 = New DataGridTextBoxColumn
        tColumn_공금가액.HeaderText = "공급가액"
        ' The mapping name matches the table column 공금가액, while only the header text reads 공급가액.
        tColumn_공금가액.MappingName = "공금가액"
        tColumn_공금가액.Width = 60
        tColumn_공금가액.NullText = ""

        tColumn_부가세 = New DataGridTextBoxColumn
        tColumn_부가세.HeaderText = "부가세"
        tColumn_부가세.MappingName = "부가세"
        tColumn_부가세.Width = 60
        tColumn_부가세.NullText = ""

        tColumn_할인 = New DataGridTextBoxColumn
        tColumn_할인.HeaderText = "할인"
        tColumn_할인.MappingName = "할인"
        tColumn_할인.Width = 60
        tColumn_할인.NullText = ""

        tColumn_합계 = New DataGridTextBoxColumn
        tColumn_합계.HeaderText = "합계"
        tColumn_합계.MappingName = "합계"
        tColumn_합계.Width = 80
        tColumn_합계.NullText = ""

        tColumn_바코드 = New DataGridTextBoxColumn
        tColumn_바코드.HeaderText = "바코드"
        tColumn_바코드.MappingName = "바코드"
        tColumn_바코드.Width = 0
        tColumn_바코드.NullText = ""

        ' Styles are added in the same order as the table columns, so the COL_ constants index the
        ' grid columns as well.
        tGrid.GridColumnStyles.Add(tColumn_S)
        tGrid.GridColumnStyles.Add(tColumn_거래번호)
        tGrid.GridColumnStyles.Add(tColumn_거래일자)
        tGrid.GridColumnStyles.Add(tColumn_상품코드)
        tGrid.GridColumnStyles.Add(tColumn_상품명)
        tGrid.GridColumnStyles.Add(tColumn_규격)

        tGrid.GridColumnStyles.Add(tColumn_박스)
        tGrid.GridColumnStyles.Add(tColumn_낱개)
        tGrid.GridColumnStyles.Add(tColumn_총수량)
        tGrid.GridColumnStyles.Add(tColumn_단가)
        tGrid.GridColumnStyles.Add(tColumn_공금가액)
        tGrid.GridColumnStyles.Add(tColumn_부가세)

        tGrid.GridColumnStyles.Add(tColumn_할인)
        tGrid.GridColumnStyles.Add(tColumn_합계)
        tGrid.GridColumnStyles.Add(tColumn_바코드)


        ' This method runs on every rebinding, so clearing first leaves exactly one style for
        ' "Trade" after each search.
        DG1.TableStyles.Clear()
        DG1.TableStyles.Add(tGrid)

    End Sub

    ''' <summary>
    ''' Closes the form from both the menu item and BtnCls2.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As Object, _
            ByVal e As System.EventArgs) Handles MenuItem3.Click, BtnCls2.Click
        Close()
    End Sub

    ''' <summary>
    ''' Searches with the current customer code and deal number, then shows the timed PnlSelect
    ''' notice.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles btnSearch.Click

        Refresh_Trader(txtCCode.Text, TxtNewNum.Text)
        MessageSelect()
    End Sub

    ''' <summary>
    ''' Shows PnlSelect at a fixed position and starts Timer1. Timer1_Tick then hides it after
    ''' g_nTimerTime milliseconds. Errors are ignored, so a failed notice does not interrupt the
    ''' search.
    ''' </summary>
    Private Sub MessageSelect()
        Try
            PnlSelect.Location = New Point(50, 114)
            PnlSelect.Visible = True
            Timer1.Interval = g_nTimerTime
            Timer1.Enabled = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Hides the customer picker and keeps whatever customer is already in the text boxes.
    ''' </summary>
    Private Sub btnCclose_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles btnCclose.Click, btnCclose2.Click
        pnlCustomer.Visible = False
    End Sub

    ''' <summary>
    ''' Takes column 0 of the tapped row as the customer code and column 1 as the name, then closes
    ''' the picker. Any error, for example when the grid has no current cell, is shown as a message.
    ''' </summary>
    Private Sub DGCustomer_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles DGCustomer.Click
        Dim nCurrentPos As Integer
        Try
            nCurrentPos = DGCustomer.CurrentCell.RowNumber
            txtCCode.Text = DGCustomer.Item(nCurrentPos, 0).ToString
            txtCName.Text = DGCustomer.Item(nCurrentPos, 1).ToString
            pnlCustomer.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Disables the timer on its first tick, so the notice is hidden once per search and the timer
    ''' stops until MessageSelect starts it again.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            PnlSelect.Visible = False
            Timer1.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Second search button, with the same behaviour as btnSearch.
    ''' </summary>
    Private Sub btnSSearch2_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles btnSSearch2.Click

        Call btnSearch_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Clearing the code removes the customer condition from the next detail search, because an
    ''' empty txtCCode skips that condition.
    ''' </summary>
    Private Sub BtnTxtClear2_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles BtnTxtClear2.Click

        txtCName.Text = ""
        txtCCode.Text = ""
        txtCName.Focus()
    End Sub

    ''' <summary>
    ''' Flips InputPanel1's Enabled state each time the menu item is chosen.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As Object, _
            ByVal e As System.EventArgs) Handles MenuItem2.Click
        With InputPanel1

            If .Enabled = True Then
                .Enabled = False
            Else
                .Enabled = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Prints the slip in one of three layouts chosen by the "Printer" option: 0, 1 or 2. The slip
    ''' is repeated PrintPageNum_Opt times. Any other option value prints nothing.
    ''' </summary>
    Private Sub Print_Start()
        Dim i As Integer = 1
        Dim nPrinter As Integer = 0

        nPrinter = Val(GetOptionValue("Printer", 0))
        ' i serves as both the copy count and the loop counter. For i = 1 To i evaluates the upper
        ' bound once at loop entry, so a count of 2 prints two copies. Val of empty or non-numeric
        ' text gives 0, and then no copy prints.
        i = Val(PrintPageNum_Opt)
        If nPrinter = 0 Then
            For i = 1 To i
                Blue_print()
            Next
        ElseIf nPrinter = 1 Then
            For i = 1 To i
                Blue_Print1300_Big()
            Next
        ElseIf nPrinter = 2 Then
            For i = 1 To i
                Blue_Print1300_Box()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Prints a two-line-per-item slip with these sections: office and staff details, customer
    ''' details and balance, today's receipts, then each marked grid row. Item lines show the unit
    ''' price and a line amount after discount, and totals are split into positive and non-positive
    ''' amounts. The three lookups run before the printer is opened, and a lookup reply starting
    ''' with "e" shows a message and stops. Errors show their message, and Finally waits for
    ''' printing to end and closes the printer.
    ''' </summary>
    Private Sub Blue_Print1300_Box()
        Dim Printer As New Bluebird.BIP.Printer.Printer
        Dim Temp As Long
        Dim I%
        Dim arrData As String()
        Dim d_price As Double
        Dim d_dc As Double
        Dim d_piceqnt As Double
        Dim d_price1 As Double
        Dim d_price2 As Double
        Dim d_price3 As Double
        Dim d_price_all As Double

        Dim m_Ccode As String
        Dim m_CNo As String
        Dim m_Onm As String
        Dim m_Oaddr1 As String
        Dim m_Oaddr2 As String
        Dim m_Otel As String
        Dim m_Coname As String
        Dim m_Caddr1 As String
        Dim m_Caddr2 As String
        Dim m_Ctel As String

        Dim m_CongName As String
        Dim m_CName As String

        Dim Buf_Pnorm As String
        Dim Buf_Piceqnt As String
        Dim Buf_Qnt As String
        Dim sTemp As String
        Dim sTemp_sub As String
        Dim d_jan_money As Double
        Dim d_today_pay As Double


        Try

            sTemp = ""
            ' Office lookup. Only the first reply line is used, split on tabs. The staff name
            ' comes from g_sUsernm, while fields 1 to 6 give the office details, ending with
            ' compsn.
            sTemp = sTemp & g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "7" & vbCr
            sTemp = sTemp & " SELECT u.name, o.compname, " & _
                    " o.ceoname, " & _
                    " o.addr1, " & _
                    " o.addr2, " & _
                    " o.telno1, " & _
                    "o.compsn "
            sTemp = sTemp & " FROM local_user AS u "
            sTemp = sTemp & " LEFT JOIN office AS o ON u.ocode = o.code "
            sTemp = sTemp & " WHERE u.code = '" & SqlText(g_sUsercode) & "' "

            sTemp_sub = GetSQLResult(sTemp)

            If sTemp_sub.Substring(0, 1) <> "e" Then
                sTemp_sub = sTemp_sub.Substring(1)
                arrData = sTemp_sub.Split(Convert.ToChar(vbTab))

                m_CongName = g_sUsernm
                m_Coname = arrData(1)
                m_Onm = arrData(2)
                m_Oaddr1 = arrData(3)
                m_Oaddr2 = arrData(4)
                m_Otel = arrData(5)
                m_CNo = arrData(6)
            Else
                MessageBox.Show("통신 상태가 좋지 못합니다.")
                Exit Sub
            End If


            'customer query
            sTemp = ""
            ' Customer lookup by the code in txtCCode. Fields 5 and 6 are the buy and sale
            ' balances.
            sTemp = sTemp & g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "7" & vbCr
            sTemp = sTemp & " SELECT compname, " & _
                                "ceoname, " & _
                                "addr1, " & _
                                "addr2, " & _
                                "telno1, " & _
                                "curn_baln_buy, " & _
                                "curn_baln_sale "
            sTemp = sTemp & " FROM customer "


            sTemp = sTemp & " WHERE code= '" & SqlText(txtCCode.Text) & "'"

            sTemp_sub = GetSQLResult(sTemp)
            If sTemp_sub.Substring(0, 1) <> "e" Then
                sTemp_sub = sTemp_sub.Substring(1)
                arrData = sTemp_sub.Split(Convert.ToChar(vbTab))

                m_Ccode = arrData(0)
                m_CName = arrData(1)
                m_Caddr1 = arrData(2)
                m_Caddr2 = arrData(3)
                m_Ctel = arrData(4)
                ' Balance is the sale balance minus the buy balance: curn_baln_sale 50000 and
                ' curn_baln_buy 20000 give 30000. This is the figure printed as 현 미수액.
                d_jan_money = Val(arrData(6)) - Val(arrData(5))
            Else
                MessageBox.Show("통신 상태가 좋지 못합니다.")
                Exit Sub
            End If

            sTemp = ""
            sTemp = sTemp & g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "2" & vbCr
            ' Today's receipts for this customer and office are the summed amount plus the summed
            ' dc, so 10000 received with 500 dc counts as 10500. Val turns an empty sum into 0.
            sTemp = sTemp & " SELECT SUM(amount) AS sprice, " & _
                                    "SUM(dc) as dc" & _
                            " FROM receive "
            sTemp = sTemp & " WHERE ccode = '" & SqlText(txtCCode.Text) & "'"
            sTemp = sTemp & " AND ocode = " & g_nOcode
            sTemp = sTemp & " AND dealdate = '" & Format(Now, "yyyy-MM-dd") & "' "

            sTemp_sub = GetSQLResult(sTemp)
            If sTemp_sub.Substring(0, 1) <> "e" Then
                sTemp_sub = sTemp_sub.Substring(1)
                arrData = sTemp_sub.Split(Convert.ToChar(vbTab))

                d_today_pay = Val(arrData(0)) + Val(arrData(1))
            Else
                MessageBox.Show("통신 상태가 좋지 못합니다.")
                Exit Sub
            End If

            ' Temp is the style argument passed with most PrintText calls: 1 when PrintFont_Opt is
            ' the text "True", otherwise 0. Section headings pass 8 + Temp instead, and a few
            ' lines pass a fixed value.
            If PrintFont_Opt = "True" Then
                Temp = 1
            Else
                Temp = 0
            End If

            ' When Open(0) returns False, printing stops with a message, but Finally still calls
            ' WaitUntilPrintEnd and Close.
            If Not Printer.Open(0) Then
                MessageBox.Show("Open Error")
                Exit Sub
            End If

            ' Density, line spacing and font type are set once per slip, before any text is
            ' printed.
            Printer.SetDensity(4)
            Printer.SetLineSpacing(24)
            Printer.RegisterFontType(2)
            '■타이틀
            If PrtTitleVeiw_Opt = "True" Then
                Printer.PrintText(PrintTitle_Opt & vbCrLf, 58)
            End If
            Printer.PrintText(" " & vbCrLf, Temp)
            '■발행일시
            If PrtDateVeiw_Opt = "True" Then
                Printer.PrintText("발행  일시: " & Format(Now, "yyyy-MM-dd HH:mm:ss") & vbCrLf, Temp)
            End If
            '■공급자
            If PrtGongVeiw_Opt = "True" Then
                Printer.PrintText("================================" & vbCrLf, Temp)
                Printer.PrintText("   공  급  자   " & vbCrLf, 8 + Temp)
                Printer.PrintText("================================" & vbCrLf, Temp)
                Printer.PrintText("공  급  자: " & m_Coname & vbCrLf, Temp)
                Printer.PrintText("사업자  NO: " & m_CNo & vbCrLf, Temp)
                Printer.PrintText("대  표  자: " & m_Onm & vbCrLf, Temp)
                Printer.PrintText("담  당  자: " & m_CongName & vbCrLf, Temp)
                Printer.PrintText("담당자  HP: " & g_sUserhp & vbCrLf, Temp)
                Printer.PrintText("주      소: " & m_Oaddr1 & m_Oaddr2 & vbCrLf, Temp)
                Printer.PrintText("전화  번호: " & m_Otel & vbCrLf, Temp)
            End If

            '■ 공급받는 자
            If PrtBatVeiw_Opt = "True" Then
                Printer.PrintText("================================" & vbCrLf, Temp)
                Printer.PrintText("   공급받는자   " & vbCrLf, 8 + Temp)
                Printer.PrintText("================================" & vbCrLf, Temp)
                Printer.PrintText("공급받는자: " & m_Ccode & vbCrLf, Temp)
                Printer.PrintText("대  표  자: " & m_CName & vbCrLf, Temp)
                Printer.PrintText("주      소: " & m_Caddr1 & m_Caddr2 & vbCrLf, Temp)
                Printer.PrintText("전화  번호: " & m_Ctel & vbCrLf, Temp)
            End If

            Printer.PrintText(" " & vbCrLf, Temp)
            Printer.PrintText("================================" & vbCrLf, Temp)
            Printer.PrintText("    판    매    " & vbCrLf, 8 + Temp)
            Printer.PrintText("================================" & vbCrLf, Temp)
            '■ 내역 타이틀
            Printer.PrintText(" 상품명/규격               단가 " & vbCrLf, Temp)
            Printer.PrintText(" 박스/낱개/총수량          금액 " & vbCrLf, Temp)
            Printer.PrintText("--------------------------------" & vbCrLf, Temp)
            'grid => printer
            d_price_all = 0
            d_price1 = 0
            d_price2 = 0
            d_price3 = 0
            Dim nCount As Integer = 0
            ' Walks the data rows only, since m_RowCount - 2 is the last data index, and prints
            ' rows whose 선택 cell is "√".
            For I = 0 To m_RowCount - 2
                If DGTradeSearch.Item(I, COL_선택) = "√" Then

                    ' A total quantity of exactly "0" after Trim is treated as 1, so that line
                    ' still shows one unit's price. The text result of IIf is converted to Double
                    ' on assignment.
                    d_piceqnt = IIf( _
                            Trim(DGTradeSearch.Item(I, COL_총수량).ToString) = "0", "1", DGTradeSearch.Item(I, COL_총수량).ToString)

                    ' The price and discount cells hold MFormat text and are converted to Double
                    ' by assignment.
                    d_price = Trim(DGTradeSearch.Item(I, COL_단가).ToString)
                    d_dc = Trim(DGTradeSearch.Item(I, COL_할인))
                    ' Line amount is quantity times price minus discount, rounded by the "#,##0"
                    ' format and converted back. Quantity 3, price 1500 and discount 200 give
                    ' 4300.
                    d_price_all = Format((d_piceqnt * d_price) - d_dc, "#,##0")
                    ' Positive amounts add to d_price1, and zero or negative ones add to d_price2.
                    ' A return of quantity -2 at 1000 gives -2000 and goes to d_price2. d_price3
                    ' holds both, so 4300 and -2000 give 2300.
                    If d_price_all > 0 Then
                        d_price1 = d_price1 + d_price_all
                    Else
                        d_price2 = d_price2 + d_price_all
                    End If
                    d_price3 = d_price3 + d_price_all

                    Buf_Pnorm = RPad(DGTradeSearch.Item(I, COL_상품명).ToString & "/" & _
                            DGTradeSearch.Item(I, COL_규격).ToString, _
                            10)

                    Buf_Piceqnt = DGTradeSearch.Item(I, COL_박스).ToString & _
                            "/" & DGTradeSearch.Item(I, COL_낱개).ToString & _
                            "/" & DGTradeSearch.Item(I, COL_총수량).ToString
                    Buf_Piceqnt = Buf_Piceqnt.PadRight(19)
                    Buf_Qnt = Buf_Piceqnt & " " & _
                            Format(d_price_all, "#,##0").PadLeft(12).Substring(0, 12)

                    Printer.PrintText( _
                            Buf_Pnorm & "  " & _
                                    Format(d_price, "#,##0").PadLeft(10) & vbCrLf, _
                                    Temp)
                    Printer.PrintText(Buf_Qnt & vbCrLf, Temp)

                    nCount = nCount + 1
                End If
            Next I
            'Printer
            Printer.PrintText("--------------------------------" & vbCrLf, Temp)
            ' The item count is padded to two places, so 7 items print as " 7".
            Printer.PrintText("소계(품목수량:" & _
                    nCount.ToString.PadLeft(2) & "건):" & _
                    Format(d_price3, "#,##0").PadLeft(12) & _
                    vbCrLf, Temp)
            Printer.PrintText("================================" & vbCrLf, Temp)
            Printer.PrintText("정상매출액: " & _
                    Format(d_price1, "#,##0").PadLeft(20) & vbCrLf, Temp)
            Printer.PrintText("반품매출액: " & _
                    Format(d_price2, "#,##0").PadLeft(20) & vbCrLf, Temp)

            Printer.PrintText("--------------------------------" & vbCrLf, Temp)
            Printer.PrintText("합계: " & Format(d_price3, "#,##0").PadLeft(10) & vbCrLf, 8)

            Printer.PrintText(" " & vbCrLf, Temp)
            Printer.PrintText("--------------------------------" & vbCrLf, Temp)
            If PrtToipVeiw_Opt = "True" Then
                Printer.PrintText("당일입금액: " & _
                        Format(d_today_pay, "#,##0").PadLeft(20) & vbCrLf, Temp)

            End If

            If PrtOldMisuVeiw_Opt = "True" Then
                ' The earlier balance is rebuilt from the current one by subtracting this slip's
                ' total and adding back today's receipts. A balance of 30000, slip total 2300 and
                ' receipts 10500 print 30000 - 2300 + 10500 = 38200.
                Printer.PrintText("전  미수액: " & _
                        Format(d_jan_money - d_price3 + d_today_pay, "#,##0").PadLeft(20) & vbCrLf, Temp)
            End If

            If PrtNowMisuVeiw_Opt = "True" Then
                Printer.PrintText("현  미수액: " & _
                        Format(d_jan_money, "#,##0").PadLeft(20) & vbCrLf, Temp)

            End If

            ' The memo prints whenever PrintMemo_Opt is not empty, while the other optional
            ' sections need the text "True".
            If PrintMemo_Opt <> "" Then
                Printer.PrintText("================================" & vbCrLf, Temp)
                Printer.PrintText(PrintMemo_Opt & vbCrLf, Temp)

            End If

            If PrtSainVeiw_Opt = "True" Then
                Printer.PrintText("================================" & vbCrLf, Temp)
                Printer.PrintText(vbCrLf, Temp)
                Printer.PrintText("서명 : " & vbCrLf, 8)
                Printer.PrintText(vbCrLf, Temp)
                Printer.PrintText("================================" & vbCrLf, Temp)
            End If

            ' The loop runs from 0 to the option value inclusive. So PrintBlank_Opt "3" feeds 4
            ' blank lines, and an empty option still feeds 1.
            For I = 0 To _
                Val(PrintBlank_Opt)
                Printer.PrintText(vbCrLf, 0)
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' Runs on every exit from the Try, including the Exit Sub paths, so each call ends by
            ' waiting for output and closing the printer.
            Printer.WaitUntilPrintEnd()
            Printer.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Prints a one-line-per-item slip. It has the same header sections and balance lines as the
    ''' other layouts. Item lines show name/spec, quantity, and quantity times price, with no
    ''' discount and no split between sales and returns. In this layout the printer is opened before
    ''' the three lookups, and the staff name comes from field 0 of the office reply.
    ''' </summary>
    Private Sub Blue_print()
        Dim Printer As New Bluebird.BIP.Printer.Printer
        Dim Temp As Long
        Dim I%
        Dim arrData As String()
        Dim d_price As String
        Dim d_price_all As Double
        Dim d_price2 As Double

        Dim d_jan_money As Double
        Dim d_today_pay As Double

        Dim m_Coname As String
        Dim m_CongName As String
        Dim m_Onm As String
        Dim m_Ccode As String
        Dim m_CName As String
        Dim m_Caddr1 As String
        Dim m_Caddr2 As String
        Dim m_Oaddr1 As String
        Dim m_Oaddr2 As String
        Dim m_Ctel As String
        Dim m_Otel As String

        Dim Buf_Pname As String
        Dim Buf_Piceqnt As String
        Dim sTemp As String
        Dim sTemp_sub As String

        Try

            If Not Printer.Open(0) Then
                MessageBox.Show("Open Error")
                Exit Sub
            End If

            sTemp = ""
            sTemp = sTemp & g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "6" & vbCr
            sTemp = sTemp & " SELECT u.name, " & _
                                    "o.compname, " & _
                                    " o.ceoname, " & _
                                    " o.addr1, " & _
                                    " o.addr2, " & _
                                    " o.telno1 " & _
                            "FROM local_user AS u "
            sTemp = sTemp & " LEFT JOIN office AS o ON u.ocode = o.code " & _
                            "WHERE u.code = '" & SqlText(g_sUsercode) & "' "

            sTemp_sub = GetSQLResult(sTemp)

            If sTemp_sub.Substring(0, 1) <> "e" Then
                sTemp_sub = sTemp_sub.Substring(1)
                arrData = sTemp_sub.Split(Convert.ToChar(vbTab))

                m_CongName = arrData(0)
                m_Coname = arrData(1)
                m_Onm = arrData(2)
                m_Oaddr1 = arrData(3)
                m_Oaddr2 = arrData(4)
                m_Otel = arrData(5)
            Else
                MessageBox.Show("통신 상태가 좋지 못합니다.")
                Exit Sub
            End If

            'customer query
            sTemp = ""
            sTemp = sTemp & g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "7" & vbCr
            sTemp = sTemp & " SELECT compname, " & _
                                    "ceoname, " & _
                                    "addr1, " & _
                                    "addr2, " & _
                                    " telno1, " & _
                                    "curn_baln_buy, " & _
                                    "curn_baln_sale " & _
                            "FROM customer "

            sTemp = sTemp & " WHERE code= '" & SqlText(txtCCode.Text) & "'"

            sTemp_sub = GetSQLResult(sTemp)
            If sTemp_sub.Substring(0, 1) <> "e" Then
                sTemp_sub = sTemp_sub.Substring(1)
                arrData = sTemp_sub.Split(Convert.ToChar(vbTab))
                m_Ccode = arrData(0)
                m_CName = arrData(1)
                m_Caddr1 = arrData(2)
                m_Caddr2 = arrData(3)
                m_Ctel = arrData(4)
                ' Same balance rule as the other layouts: sale balance minus buy balance.
                d_jan_money = Val(arrData(6)) - Val(arrData(5))
            Else
                MessageBox.Show("통신 상태가 좋지 못합니다.")
                Exit Sub
            End If

            'today's receive customer
            sTemp = ""
            sTemp = sTemp & g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "2" & vbCr
            sTemp = sTemp & " SELECT SUM(amount) AS sprice, " & _
                                    "SUM(dc) as dc" & _
                            " FROM receive "
            sTemp = sTemp & " WHERE ccode = '" & SqlText(txtCCode.Text) & "'"
            sTemp = sTemp & " AND ocode = " & g_nOcode
            sTemp = sTemp & " AND dealdate = '" & Format(Now, "yyyy-MM-dd") & "' "

            sTemp_sub = GetSQLResult(sTemp)
            If sTemp_sub.Substring(0, 1) <> "e" Then
                sTemp_sub = sTemp_sub.Substring(1)
                arrData = sTemp_sub.Split(Convert.ToChar(vbTab))

                ' Receipts again count summed amount plus summed dc, with an empty sum read as 0.
                d_today_pay = Val(arrData(0)) + Val(arrData(1))
            Else
                MessageBox.Show("통신 상태가 좋지 못합니다.")
                Exit Sub
            End If

            If PrintFont_Opt = "True" Then
                Temp = 1
            Else
                Temp = 0
            End If

            Printer.SetDensity(4)
            Printer.SetLineSpacing(24)
            Printer.RegisterFontType(2)
            '■타이틀
            If PrtTitleVeiw_Opt = "True" Then
                Printer.PrintText(PrintTitle_Opt & vbCrLf, 58)
            End If

            Printer.PrintText(" " & vbCrLf, Temp)

            If PrtDateVeiw_Opt = "True" Then
                '   ■발행일시
                Printer.PrintText("발행  일시: " & Format(Now, "yyyy-MM-dd HH:mm:ss") & vbCrLf, Temp)
            End If
            '■ 공급자
            If PrtGongVeiw_Opt = "True" Then
                Printer.PrintText("================================" & vbCrLf, Temp)
                Printer.PrintText("   공  급  자   " & vbCrLf, 8 + Temp)
                Printer.PrintText("================================" & vbCrLf, Temp)
                Printer.PrintText("공  급  자: " & m_Coname & vbCrLf, Temp)
                Printer.PrintText("대  표  자: " & m_Onm & vbCrLf, Temp)
                Printer.PrintText("담  당  자: " & m_CongName & vbCrLf, Temp)
                Printer.PrintText("담당자  HP: " & g_sUserhp & vbCrLf, Temp)
                Printer.PrintText("주      소: " & m_Oaddr1 & m_Oaddr2 & vbCrLf, Temp)
                Printer.PrintText("전화  번호: " & m_Otel & vbCrLf, Temp)
            End If

            '■ 공급받는 자
            If PrtBatVeiw_Opt = "True" Then
                Printer.PrintText("================================" & vbCrLf, Temp)
                Printer.PrintText("   공급받는자   " & vbCrLf, 8 + Temp)
                Printer.PrintText("================================" & vbCrLf, Temp)
                Printer.PrintText("공급받는자: " & m_Ccode & vbCrLf, Temp)
                Printer.PrintText("대  표  자: " & m_CName & vbCrLf, Temp)
                Printer.PrintText("주      소: " & m_Caddr1 & m_Caddr2 & vbCrLf, Temp)
                Printer.PrintText("전화  번호: " & m_Ctel & vbCrLf, Temp)
            End If

            '■ 내역 타이틀
            Printer.PrintText("================================" & vbCrLf, Temp)
            Printer.PrintText("   판      매   " & vbCrLf, 8 + Temp)
            Printer.PrintText("================================" & vbCrLf, Temp)
            Printer.PrintText(" 상품명/규격       수량    소계 " & vbCrLf, Temp)
            Printer.PrintText("--------------------------------" & vbCrLf, Temp)
            'grid => printer

            d_price_all = 0
            d_price2 = 0

            ' Visits data rows only and skips the totals row, as in the other layouts.
            For I = 0 To m_RowCount - 2
                If DGTradeSearch.Item(I, COL_선택) = "√" Then

                    ' Only an empty total quantity prints as 1 here. A quantity of "0" is kept, so
                    ' that row adds 0 to the total.
                    Buf_Piceqnt = IIf( _
                            Trim(DGTradeSearch.Item(I, COL_총수량).ToString) = "", "1", DGTradeSearch.Item(I, COL_총수량).ToString)
                    d_price = Trim(DGTradeSearch.Item(I, COL_단가).ToString)
                    ' Buf_Piceqnt and d_price are text values multiplied as numbers: "3" and
                    ' "1500" give 4500. The result is rounded by the format and stored as Double.
                    d_price_all = Format(Buf_Piceqnt * d_price, "#,##0")
                    d_price2 = d_price2 + d_price_all

                    Buf_Pname = RPad(DGTradeSearch.Item(I, COL_상품명).ToString & "/" & _
                            DGTradeSearch.Item(I, COL_규격).ToString, _
                            8)
                    ' Line layout: name/spec padded by RPad to 8, a space, the quantity
                    ' right-aligned in 5, and the amount right-aligned in 10.
                    Printer.PrintText((Buf_Pname & " " & Buf_Piceqnt.PadLeft(5)) & _
                            Format(d_price_all, "#,##0").PadLeft(10) & vbCrLf, Temp)
                End If
            Next I
            'Printer
            Printer.PrintText("================================" & vbCrLf, Temp)
            Printer.PrintText("합계: " & Format(d_price2, "#,##0").PadLeft(10) & vbCrLf, 8)
            Printer.PrintText("--------------------------------" & vbCrLf, Temp)
            If PrtToipVeiw_Opt = "True" Then
                Printer.PrintText("당일입금액: " & _
                        Format(d_today_pay, "#,##0").PadLeft(20) & vbCrLf, Temp)

            End If

            If PrtOldMisuVeiw_Opt = "True" Then
                ' Same earlier-balance rule, using this layout's total d_price2.
                Printer.PrintText("전  미수액: " & _
                        Format(d_jan_money - d_price2 + d_today_pay, "#,##0").PadLeft(20) & vbCrLf, Temp)
            End If

            If PrtNowMisuVeiw_Opt = "True" Then
                Printer.PrintText("현  미수액: " & _
                        Format(d_jan_money, "#,##0").PadLeft(20) & vbCrLf, Temp)

            End If

            If PrintMemo_Opt <> "" Then
                Printer.PrintText("================================" & vbCrLf, Temp)
                Printer.PrintText(PrintMemo_Opt & vbCrLf, Temp)

            End If

            If PrtSainVeiw_Opt = "True" Then
                Printer.PrintText("================================" & vbCrLf, Temp)
                Printer.PrintText(vbCrLf, Temp)
                Printer.PrintText("서명 : " & vbCrLf, 8)
                Printer.PrintText(vbCrLf, Temp)
                Printer.PrintText("================================" & vbCrLf, Temp)
            End If

            For I = 0 To _
                Val(PrintBlank_Opt)
                Printer.PrintText(vbCrLf, 0)
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            Printer.WaitUntilPrintEnd()
            Printer.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Prints a three-line-per-item slip in two passes over the marked rows. The first pass takes
    ''' rows with total quantity 0 or more as sales, and the second takes negative quantities as
    ''' returns. Each pass prints its own count and total only when it printed at least one row.
    ''' Header, balance, memo, signature and feed sections follow the same options as the other
    ''' layouts.
    ''' </summary>
    Private Sub Blue_Print1300_Big()
        Dim Printer As New Bluebird.BIP.Printer.Printer
        Dim Temp As Long
        Dim I%
        Dim arrData As String()
        Dim d_price As Double
        Dim d_price_all As Double
        Dim d_price1 As Double
        Dim d_price2 As Double
        Dim d_price3 As Double
        Dim d_dc As Double
        Dim d_piceqnt As Double

        Dim m_Ccode As String
        Dim m_CNo As String
        Dim m_Onm As String
        Dim m_Oaddr1 As String
        Dim m_Oaddr2 As String
        Dim m_Otel As String
        Dim m_Coname As String
        Dim m_Caddr1 As String
        Dim m_Caddr2 As String
        Dim m_Ctel As String

        Dim m_CongName As String
        Dim m_CName As String

        Dim Buf_Pname As String
        Dim Buf_Pnorm As String
        Dim Buf_Barcode As String
        Dim sTemp As String
        Dim sTemp_sub As String
        Dim d_jan_money As Double
        Dim d_today_pay As Double


        Try

            sTemp = ""
            sTemp = sTemp & g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "7" & vbCr
            sTemp = sTemp & " SELECT u.name, o.compname, " & _
                    " o.ceoname, " & _
                    " o.addr1, " & _
                    " o.addr2, " & _
                    " o.telno1, " & _
                    "o.compsn "
            sTemp = sTemp & " FROM local_user AS u "
            sTemp = sTemp & " LEFT JOIN office AS o ON u.ocode = o.code "
            sTemp = sTemp & " WHERE u.code = '" & SqlText(g_sUsercode) & "' "

            sTemp_sub = GetSQLResult(sTemp)

            If sTemp_sub.Substring(0, 1) <> "e" Then
                sTemp_sub = sTemp_sub.Substring(1)
                arrData = sTemp_sub.Split(Convert.ToChar(vbTab))

                m_CongName = g_sUsernm
                m_Coname = arrData(1)
                m_Onm = arrData(2)
                m_Oaddr1 = arrData(3)
                m_Oaddr2 = arrData(4)
                m_Otel = arrData(5)
                m_CNo = arrData(6)
            Else
                MessageBox.Show("통신 상태가 좋지 못합니다.")
                Exit Sub
            End If


            'customer query
            sTemp = ""
            sTemp = sTemp & g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "7" & vbCr
            sTemp = sTemp & " SELECT compname, " & _
                                "ceoname, " & _
                                "addr1, " & _
                                "addr2, " & _
                                "telno1, " & _
                                "curn_baln_buy, " & _
                                "curn_baln_sale "
            sTemp = sTemp & " FROM customer "


            sTemp = sTemp & " WHERE code= '" & SqlText(txtCCode.Text) & "'"
            ' This customer lookup also leaves out rows whose part is 9.
            sTemp = sTemp & " AND part <> 9 "

            sTemp_sub = GetSQLResult(sTemp)
            If sTemp_sub.Substring(0, 1) <> "e" Then
                sTemp_sub = sTemp_sub.Substring(1)
                arrData = sTemp_sub.Split(Convert.ToChar(vbTab))

                m_Ccode = arrData(0)
                m_CName = arrData(1)
                m_Caddr1 = arrData(2)
                m_Caddr2 = arrData(3)
                m_Ctel = arrData(4)
                d_jan_money = Val(arrData(6)) - Val(arrData(5))
            Else
                MessageBox.Show("통신 상태가 좋지 못합니다.")
                Exit Sub
            End If

            sTemp = ""
            sTemp = sTemp & g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "2" & vbCr
            sTemp = sTemp & " SELECT SUM(amount) AS sprice, " & _
                                    "SUM(dc) as dc" & _
                            " FROM receive "
            sTemp = sTemp & " WHERE ccode = '" & SqlText(txtCCode.Text) & "'"
            sTemp = sTemp & " AND ocode = " & g_nOcode
            sTemp = sTemp & " AND dealdate = '" & Format(Now, "yyyy-MM-dd") & "' "

            sTemp_sub = GetSQLResult(sTemp)
            If sTemp_sub.Substring(0, 1) <> "e" Then
                sTemp_sub = sTemp_sub.Substring(1)
                arrData = sTemp_sub.Split(Convert.ToChar(vbTab))

                d_today_pay = Val(arrData(0)) + Val(arrData(1))
            Else
                MessageBox.Show("통신 상태가 좋지 못합니다.")
                Exit Sub
            End If

            If PrintFont_Opt = "True" Then
                Temp = 1
            Else
                Temp = 0
            End If

            If Not Printer.Open(0) Then
                MessageBox.Show("Open Error")
                Exit Sub
            End If

            Printer.SetDensity(4)
            Printer.SetLineSpacing(24)
            Printer.RegisterFontType(2)
            '■타이틀
            If PrtTitleVeiw_Opt = "True" Then
                Printer.PrintText(PrintTitle_Opt & vbCrLf, 58)
            End If
            Printer.PrintText(" " & vbCrLf, Temp)
            '■발행일시
            If PrtDateVeiw_Opt = "True" Then
                Printer.PrintText("발행  일시: " & Format(Now, "yyyy-MM-dd HH:mm:ss") & vbCrLf, Temp)
            End If
            '■공급자
            If PrtGongVeiw_Opt = "True" Then
                Printer.PrintText("================================" & vbCrLf, Temp)
                Printer.PrintText("   공  급  자   " & vbCrLf, 8 + Temp)
                Printer.PrintText("================================" & vbCrLf, Temp)
                Printer.PrintText("공  급  자: " & m_Coname & vbCrLf, Temp)
                Printer.PrintText("사업자  NO: " & m_CNo & vbCrLf, Temp)
                Printer.PrintText("대  표  자: " & m_Onm & vbCrLf, Temp)
                Printer.PrintText("담  당  자: " & m_CongName & vbCrLf, Temp)
                Printer.PrintText("담당자  HP: " & g_sUserhp & vbCrLf, Temp)
                Printer.PrintText("주      소: " & m_Oaddr1 & m_Oaddr2 & vbCrLf, Temp)
                Printer.PrintText("전화  번호: " & m_Otel & vbCrLf, Temp)
            End If

            '■ 공급받는 자
            If PrtBatVeiw_Opt = "True" Then
                Printer.PrintText("================================" & vbCrLf, Temp)
                Printer.PrintText("   공급받는자   " & vbCrLf, 8 + Temp)
                Printer.PrintText("================================" & vbCrLf, Temp)
                Printer.PrintText("공급받는자: " & m_Ccode & vbCrLf, Temp)
                Printer.PrintText("대  표  자: " & m_CName & vbCrLf, Temp)
                Printer.PrintText("주      소: " & m_Caddr1 & m_Caddr2 & vbCrLf, Temp)
                Printer.PrintText("전화  번호: " & m_Ctel & vbCrLf, Temp)
            End If

            Printer.PrintText(" " & vbCrLf, Temp)
            Printer.PrintText("================================" & vbCrLf, Temp)
            Printer.PrintText("    판    매    " & vbCrLf, 8 + Temp)
            Printer.PrintText("================================" & vbCrLf, Temp)
            '■ 내역 타이틀
            Printer.PrintText(" 상품명            수량    단가 " & vbCrLf, Temp)
            Printer.PrintText(" 바코드                    할인 " & vbCrLf, Temp)
            Printer.PrintText(" 규격                      금액 " & vbCrLf, Temp)
            Printer.PrintText("--------------------------------" & vbCrLf, Temp)
            'grid => printer
            d_price_all = 0
            d_price1 = 0 '정상매출액
            d_price2 = 0
            d_price3 = 0
            Dim nCount As Integer = 0
            For I = 0 To m_RowCount - 2
                ' Val of the quantity cell decides the pass. Zero and positive values print here,
                ' so a "0" row counts as a sale and prints as quantity 1.
                If DGTradeSearch.Item(I, COL_선택) = "√" AndAlso _
                   Val(DGTradeSearch.Item(I, COL_총수량)) >= 0 Then 'qty
                    d_piceqnt = IIf( _
                            Trim(DGTradeSearch.Item(I, COL_총수량).ToString) = "0", "1", DGTradeSearch.Item(I, COL_총수량).ToString)

                    d_price = Trim(DGTradeSearch.Item(I, COL_단가).ToString)
                    d_dc = Trim(DGTradeSearch.Item(I, COL_할인))
                    ' Same line-amount rule as the box layout: quantity times price minus
                    ' discount, rounded to a whole number.
                    d_price_all = Format((d_piceqnt * d_price) - d_dc, "#,##0")
                    d_price1 = d_price1 + d_price_all
                    Buf_Pname = RPad(DGTradeSearch.Item(I, COL_상품명).ToString, _
                            10)
                    Buf_Pnorm = RPad(DGTradeSearch.Item(I, COL_규격).ToString, _
                        12)
                    Buf_Barcode = RPad(DGTradeSearch.Item(I, COL_바코드).ToString, _
                        12)

                    ' Format with an empty format string prints the quantity as a plain number,
                    ' right-aligned in 2 characters.
                    Printer.PrintText((Buf_Pname & " " & _
                            Format(d_piceqnt, "").PadLeft(2)) & _
                            "  " & Format(d_price, "#,##0").PadLeft(7) & _
                            vbCrLf, Temp)

                    Printer.PrintText(Buf_Barcode & " " & _
                            Format(d_dc, "#,##0").PadLeft(7) & _
                            vbCrLf, Temp)

                    Printer.PrintText(Buf_Pnorm & " " & _
                            Format(d_price_all, "#,##0").PadLeft(7) & _
                            vbCrLf, Temp)
                    nCount = nCount + 1
                End If
            Next I

            ' The sales subtotal block is skipped when no sale row was marked.
            If nCount > 0 Then
                'Printer
                Printer.PrintText("--------------------------------" & vbCrLf, Temp)
                Printer.PrintText("판매합계(" & nCount.ToString.PadLeft(2) & "건):" & _
                        Format(d_price1, "#,##0").PadLeft(17) & vbCrLf, 1)
                Printer.PrintText("================================" & vbCrLf, Temp)
            End If

            ' The counter is reset, so the returns block counts only negative-quantity rows.
            nCount = 0
            ' Second pass over the same rows, this time for negative quantities.
            For I = 0 To m_RowCount - 2
                If DGTradeSearch.Item(I, COL_선택) = "√" AndAlso _
                   Val(DGTradeSearch.Item(I, COL_총수량)) < 0 Then 'qty
                    d_piceqnt = IIf( _
                            Trim(DGTradeSearch.Item(I, COL_총수량).ToString) = "0", "1", DGTradeSearch.Item(I, COL_총수량).ToString)

                    d_price = Trim(DGTradeSearch.Item(I, COL_단가).ToString)
                    d_dc = Trim(DGTradeSearch.Item(I, COL_할인))
                    d_price_all = Format((d_piceqnt * d_price) - d_dc, "#,##0")
                    d_price2 = d_price2 + d_price_all
                    Buf_Pname = RPad(DGTradeSearch.Item(I, COL_상품명).ToString, _
                            10)
                    Buf_Pnorm = RPad(DGTradeSearch.Item(I, COL_규격).ToString, _
                        12)
                    Buf_Barcode = RPad(DGTradeSearch.Item(I, COL_바코드).ToString, _
                        12)

                    Printer.PrintText((Buf_Pname & " " & _
                            Format(d_piceqnt, "").PadLeft(2)) & _
                            "  " & Format(d_price, "#,##0").PadLeft(7) & _
                            vbCrLf, Temp)

                    Printer.PrintText(Buf_Barcode & " " & _
                            Format(d_dc, "#,##0").PadLeft(7) & _
                            vbCrLf, Temp)

                    Printer.PrintText(Buf_Pnorm & " " & _
                            Format(d_price_all, "#,##0").PadLeft(7) & _
                            vbCrLf, Temp)
                    nCount = nCount + 1
                End If
            Next I
            If nCount > 0 Then
                'Printer
                Printer.PrintText("--------------------------------" & vbCrLf, Temp)
                Printer.PrintText("반품합계(" & nCount.ToString.PadLeft(2) & "건):" & _
                        Format(d_price2, "#,##0").PadLeft(17) & vbCrLf, 1)
                Printer.PrintText("================================" & vbCrLf, Temp)
            End If

            If PrtToipVeiw_Opt = "True" Then
                Printer.PrintText("당일입금액: " & _
                    Format(d_today_pay, "#,##0").PadLeft(20) & vbCrLf, Temp)
            End If

            If PrtOldMisuVeiw_Opt = "True" Then
                ' Both pass totals are backed out of the balance. Balance 30000, sales 5000,
                ' returns -1200 and receipts 10500 give 30000 - 5000 + 1200 + 10500 = 36700.
                Printer.PrintText("전  미수액: " & _
                    Format(d_jan_money - d_price1 - d_price2 + d_today_pay, "#,##0").PadLeft(20) & vbCrLf, Temp)
            End If

            If PrtNowMisuVeiw_Opt = "True" Then
                Printer.PrintText("현  미수액: " & _
                    Format(d_jan_money, "#,##0").PadLeft(20) & vbCrLf, Temp)
            End If

            If PrintMemo_Opt <> "" Then
                Printer.PrintText("================================" & vbCrLf, Temp)
                Printer.PrintText(PrintMemo_Opt & vbCrLf, Temp)
            End If

            If PrtSainVeiw_Opt = "True" Then
                Printer.PrintText("================================" & vbCrLf, Temp)
                Printer.PrintText(vbCrLf, Temp)
                Printer.PrintText("서명 : " & vbCrLf, 8)
                Printer.PrintText(vbCrLf, Temp)
                Printer.PrintText("================================" & vbCrLf, Temp)
            End If

            For I = 0 To _
                Val(PrintBlank_Opt)
                Printer.PrintText(vbCrLf, 0)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            Printer.WaitUntilPrintEnd()
            Printer.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Searches customers by the typed name. Several matches open the picker panel, where
    ''' DGCustomer_Click fills the fields, and no match shows a message. A count of 1 fills the code
    ''' and name directly. If that single row has an empty code, the name box is cleared for new
    ''' input instead.
    ''' </summary>
    Private Sub btnCSearch_Click( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles btnCSearch.Click
        Dim nCNT As Integer

        nCNT = Load_Customer(DGCustomer, txtCName.Text, m_eBSG)
        If nCNT > 1 Then
            pnlCustomer.Location = New Point(0, 0)
            pnlCustomer.Visible = True
        ElseIf nCNT = 0 Then
            MessageBox.Show("검색된 거래처가 없습니다")
        Else
            If DGCustomer.Item(0, 0).ToString = "" Then
                MessageBox.Show("거래처를 입력해 주십시요")
                txtCName.Text = ""
                txtCName.Focus()
            Else
                txtCCode.Text = DGCustomer.Item(0, 0).ToString
                txtCName.Text = DGCustomer.Item(0, 1).ToString
            End If
        End If

    End Sub

    ''' <summary>
    ''' Detail mode uses the customer and deal-number conditions, so their inputs are enabled.
    ''' </summary>
    Private Sub RBGubun1_CheckedChanged( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles RBGubun1.CheckedChanged
        txtCName.Enabled = True
        TxtNewNum.Enabled = True
        btnCSearch.Enabled = True
    End Sub

    ''' <summary>
    ''' The summary query has no customer or deal-number condition, so those inputs are disabled.
    ''' txtCCode keeps its text.
    ''' </summary>
    Private Sub RBGubun2_CheckedChanged( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles RBGubun2.CheckedChanged

        txtCName.Enabled = False
        TxtNewNum.Enabled = False
        btnCSearch.Enabled = False
    End Sub

End Class
