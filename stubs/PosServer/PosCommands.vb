' Stand-in for the head-office server's request handling: the commands that the handheld sends
' (ModMain.GetSQLResult), done against the SQLite database.
'
' 요청: loginid TAB usercode TAB command TAB n CR, 그 뒤가 본문.
'   777  접속 확인             -> "good"
'   008  버전 확인             -> options의 DBUpGradeVer 값 (숫자 글자만)
'   002  조회 (본문 = SELECT)   -> "s" + 행마다 (필드 TAB 필드 ... CR), 행이 없으면 "s", 오류면 "e" + 오류 내용
'   003  매입(n = 1)/매출(n = 2) 전표 -> buy/sale에 저장, "s" + 새 거래번호(deallistno)
'   004  주문                  -> ordbook_m/ordbook_d에 저장, "s" + 새 주문번호(거래처마다 하나, TAB으로 구분)
'   006  입금                  -> receive에 오늘 날짜로 저장, "s"
'   007  재고실사              -> invn_chk에 입력(1) 또는 수정(2), "s"
' 저장 명령(003, 004, 006, 007)이 실패하면 그냥 "e"를 돌려준다: 클라이언트는 "e"로 시작하는
' 응답을 실패로 본다. 오류 내용은 표준 오류에 쓴다.
' 숫자는 클라이언트의 Val()이 읽을 수 있게 쓴다: 정수는 ".0" 없이, 실수는 소수점 "."으로, 천 단위
' 구분 기호 없이. NULL은 빈 필드다.

Module PosCommands

    Private ReadOnly INV As CultureInfo = CultureInfo.InvariantCulture

    ' FrmInput의 전표 줄 열 순서 (FrmInput.vb의 COL_E… 상수와 같다)
    Private Const COL_E거래처명 As Integer = 0
    Private Const COL_E상품명 As Integer = 1
    Private Const COL_E규격 As Integer = 2
    Private Const COL_E박스수량 As Integer = 3
    Private Const COL_E낱개수량 As Integer = 4
    Private Const COL_E총수량 As Integer = 5
    Private Const COL_E단가 As Integer = 6
    Private Const COL_E창고코드_주문일자 As Integer = 7
    Private Const COL_E처리일자_납품예정일자 As Integer = 8
    Private Const COL_E거래처코드 As Integer = 9
    Private Const COL_E상품코드 As Integer = 10
    Private Const COL_E할일액_수발주구분 As Integer = 11

    Public Function Handle(ByVal conn As SqliteConnection, ByVal sRequest As String) As String
        Dim iCr As Integer = sRequest.IndexOf(ChrW(13))
        Dim sHead As String = If(iCr < 0, sRequest, sRequest.Substring(0, iCr))
        Dim sBody As String = If(iCr < 0, "", sRequest.Substring(iCr + 1))
        Dim aHead() As String = sHead.Split(ChrW(9))

        If aHead.Length < 3 Then Return "e" & "bad request header"

        Dim sUsercode As String = aHead(1).Trim()
        Dim sCommand As String = aHead(2).Trim()
        Dim sN As String = If(aHead.Length > 3, aHead(3).Trim(), "")

        Select Case sCommand
            Case "777" : Return "good"
            Case "008" : Return VersionCheck(conn)
            Case "002" : Return Query(conn, sBody)
            Case "003" : Return SaveSlip(conn, sUsercode, sN, sBody)
            Case "004" : Return SaveOrder(conn, sBody)
            Case "006" : Return SaveDeposit(conn, sBody)
            Case "007" : Return SaveStockCount(conn, sBody)
            Case Else : Return "e" & "unknown command " & sCommand
        End Select
    End Function

#Region "008 버전, 002 조회"

    Private Function VersionCheck(ByVal conn As SqliteConnection) As String
        Try
            Dim v As Object = Scalar(conn, Nothing, "SELECT optvalue FROM options WHERE optname = @name", "@name", "DBUpGradeVer")
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return "0"
            Return v.ToString().Trim()
        Catch ex As Exception
            Return "e" & ex.Message
        End Try
    End Function

    ''' <summary>
    ''' 클라이언트의 SELECT를 그대로 실행한다.
    ''' </summary>
    Private Function Query(ByVal conn As SqliteConnection, ByVal sSql As String) As String
        Try
            Dim sb As New StringBuilder("s")
            Using cmd As New SqliteCommand(sSql, conn)
                Using rd As SqliteDataReader = cmd.ExecuteReader()
                    Do While rd.Read()
                        For i As Integer = 0 To rd.FieldCount - 1
                            If i > 0 Then sb.Append(ChrW(9))
                            sb.Append(FieldText(rd.GetValue(i)))
                        Next
                        sb.Append(ChrW(13))
                    Loop
                End Using
            End Using
            Return sb.ToString()
        Catch ex As Exception
            Return "e" & ex.Message
        End Try
    End Function

    Private Function FieldText(ByVal v As Object) As String
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return ""
        If TypeOf v Is Double Then Return NumberText(CDbl(v))
        If TypeOf v Is IFormattable Then Return DirectCast(v, IFormattable).ToString(Nothing, INV)
        ' TAB과 CR은 응답의 구분 기호이므로 글자 안에서는 공백으로 바꾼다.
        Return v.ToString().Replace(ChrW(9), " ").Replace(ChrW(13), " ").Replace(ChrW(10), " ")
    End Function

    Private Function NumberText(ByVal d As Double) As String
        If d = Math.Truncate(d) AndAlso Math.Abs(d) < 1.0E+15 Then Return CLng(d).ToString(INV)
        Return d.ToString("0.###############", INV)
    End Function

#End Region

#Region "003 매입/매출 전표, 004 주문"

    ''' <summary>
    ''' 매입(n = 1, buy) 또는 매출(n = 2, sale) 전표. 줄마다 14칸(COL_E거래처명 … COL_E특별단가적용).
    ''' 새 거래번호 하나(yyyyMMdd + 4자리 순번)로 모든 줄을 오늘 날짜로 저장한다. 담당(charge)과
    ''' 등록자(regucode)는 머리줄의 사용자 코드. 합계(total) = 총수량 × 단가 − 할인액, 이를 부가세
    ''' 포함 금액으로 보아 공급가액(amount) = 합계 / 1.1 (반올림), 부가세(tax) = 합계 − 공급가액.
    ''' </summary>
    Private Function SaveSlip(ByVal conn As SqliteConnection, ByVal sUsercode As String, ByVal sN As String, ByVal sBody As String) As String
        Dim sTable As String
        Select Case sN
            Case "1" : sTable = "buy"
            Case "2" : sTable = "sale"
            Case Else
                Console.Error.WriteLine("003: n must be 1 (purchase) or 2 (sale), not " & sN)
                Return "e"
        End Select

        Try
            Dim lstLines As List(Of String()) = BodyLines(sBody)
            If lstLines.Count = 0 Then Throw New Exception("no lines")

            Using tx As SqliteTransaction = conn.BeginTransaction()
                Dim sNo As String = NewNumber(conn, tx, "SELECT MAX(deallistno) FROM " & sTable & " WHERE deallistno LIKE @prefix")

                For Each aCell As String() In lstLines
                    Dim dQnt As Double = Num(Cell(aCell, COL_E총수량))
                    Dim dPrice As Double = Num(Cell(aCell, COL_E단가))
                    Dim dDc As Double = Num(Cell(aCell, COL_E할일액_수발주구분))
                    Dim dTotal As Double = dQnt * dPrice - dDc
                    Dim dAmount As Double = Math.Round(dTotal / 1.1, MidpointRounding.AwayFromZero)

                    Exec(conn, tx, "INSERT INTO " & sTable & _
                         " (deallistno, dealdate, ccode, pcode, pname, pnorm, boxqnt, piceqnt, qnt, price, amount, tax, dc, total, scode, charge, regucode)" & _
                         " VALUES (@deallistno, @dealdate, @ccode, @pcode, @pname, @pnorm, @boxqnt, @piceqnt, @qnt, @price, @amount, @tax, @dc, @total, @scode, @charge, @regucode)", _
                         "@deallistno", sNo, _
                         "@dealdate", TodayText(), _
                         "@ccode", Cell(aCell, COL_E거래처코드), _
                         "@pcode", Cell(aCell, COL_E상품코드), _
                         "@pname", Cell(aCell, COL_E상품명), _
                         "@pnorm", Cell(aCell, COL_E규격), _
                         "@boxqnt", Num(Cell(aCell, COL_E박스수량)), _
                         "@piceqnt", Num(Cell(aCell, COL_E낱개수량)), _
                         "@qnt", dQnt, _
                         "@price", dPrice, _
                         "@amount", dAmount, _
                         "@tax", dTotal - dAmount, _
                         "@dc", dDc, _
                         "@total", dTotal, _
                         "@scode", CLng(Num(Cell(aCell, COL_E창고코드_주문일자))), _
                         "@charge", sUsercode, _
                         "@regucode", sUsercode)
                Next

                tx.Commit()
                Return "s" & sNo
            End Using
        Catch ex As Exception
            Console.Error.WriteLine("003: " & ex.Message)
            Return "e"
        End Try
    End Function

    ''' <summary>
    ''' 주문. 줄마다 12칸(COL_E거래처명 … COL_E할일액_수발주구분); 7번 칸은 주문일자, 8번 칸은
    ''' 납품예정일자. 거래처마다 새 주문번호(yyyyMMdd + 4자리 순번) 하나로 ordbook_m 한 행, 줄마다
    ''' ordbook_d 한 행(seq 1부터).
    ''' </summary>
    Private Function SaveOrder(ByVal conn As SqliteConnection, ByVal sBody As String) As String
        Try
            Dim lstLines As List(Of String()) = BodyLines(sBody)
            If lstLines.Count = 0 Then Throw New Exception("no lines")

            Dim dicOrdNo As New Dictionary(Of String, String)   ' 거래처코드 -> 주문번호
            Dim dicSeq As New Dictionary(Of String, Integer)    ' 주문번호 -> 마지막 seq
            Dim lstOrdNo As New List(Of String)

            Using tx As SqliteTransaction = conn.BeginTransaction()
                For Each aCell As String() In lstLines
                    Dim sCcode As String = Cell(aCell, COL_E거래처코드)
                    Dim sOrdNo As String = Nothing

                    If Not dicOrdNo.TryGetValue(sCcode, sOrdNo) Then
                        sOrdNo = NewNumber(conn, tx, "SELECT MAX(ordno) FROM ordbook_m WHERE ordno LIKE @prefix")
                        Dim sOrdDate As String = Cell(aCell, COL_E창고코드_주문일자)
                        If sOrdDate = "" Then sOrdDate = TodayText()

                        Exec(conn, tx, "INSERT INTO ordbook_m (ordno, orddate, deldate, ccode) VALUES (@ordno, @orddate, @deldate, @ccode)", _
                             "@ordno", sOrdNo, _
                             "@orddate", sOrdDate, _
                             "@deldate", Cell(aCell, COL_E처리일자_납품예정일자), _
                             "@ccode", sCcode)

                        dicOrdNo(sCcode) = sOrdNo
                        dicSeq(sOrdNo) = 0
                        lstOrdNo.Add(sOrdNo)
                    End If

                    dicSeq(sOrdNo) += 1
                    Exec(conn, tx, "INSERT INTO ordbook_d (ordno, seq, pname, pnorm, qnt) VALUES (@ordno, @seq, @pname, @pnorm, @qnt)", _
                         "@ordno", sOrdNo, _
                         "@seq", CLng(dicSeq(sOrdNo)), _
                         "@pname", Cell(aCell, COL_E상품명), _
                         "@pnorm", Cell(aCell, COL_E규격), _
                         "@qnt", Num(Cell(aCell, COL_E총수량)))
                Next

                tx.Commit()
            End Using
            Return "s" & String.Join(ChrW(9), lstOrdNo.ToArray())
        Catch ex As Exception
            Console.Error.WriteLine("004: " & ex.Message)
            Return "e"
        End Try
    End Function

    ''' <summary>
    ''' 오늘 날짜로 시작하는 새 번호: yyyyMMdd + 4자리 순번 (예: 202406150001).
    ''' sSql은 @prefix로 같은 날의 가장 큰 번호를 돌려준다.
    ''' </summary>
    Private Function NewNumber(ByVal conn As SqliteConnection, ByVal tx As SqliteTransaction, ByVal sSql As String) As String
        Dim sPrefix As String = DateTime.Now.ToString("yyyyMMdd", INV)
        Dim vMax As Object = Scalar(conn, tx, sSql, "@prefix", sPrefix & "%")
        Dim nNext As Integer = 1
        If vMax IsNot Nothing AndAlso Not TypeOf vMax Is DBNull Then
            Dim sMax As String = vMax.ToString()
            nNext = CInt(Num(sMax.Substring(sPrefix.Length))) + 1
        End If
        Return sPrefix & nNext.ToString("0000", INV)
    End Function

#End Region

#Region "006 입금, 007 재고실사"

    ''' <summary>
    ''' 입금: ocode, ccode, amount, dc, memo, cashtype, btype, bnum, spoint, upoint (FrmInput의
    ''' BtnipSave_Click). receive에는 클라이언트가 읽는 열만 있다: 오늘 날짜, ocode, ccode, amount,
    ''' dc, type(= cashtype: 1 현금, 5 카드). memo, btype, bnum, spoint, upoint는 둘 곳이 없다.
    ''' </summary>
    Private Function SaveDeposit(ByVal conn As SqliteConnection, ByVal sBody As String) As String
        Try
            Dim lstLines As List(Of String()) = BodyLines(sBody)
            If lstLines.Count = 0 Then Throw New Exception("no record")
            Dim a() As String = lstLines(0)
            If a.Length < 6 Then Throw New Exception("too few fields: " & a.Length)

            Exec(conn, Nothing, "INSERT INTO receive (dealdate, ocode, ccode, amount, dc, type) VALUES (@dealdate, @ocode, @ccode, @amount, @dc, @type)", _
                 "@dealdate", TodayText(), _
                 "@ocode", CLng(Num(Cell(a, 0))), _
                 "@ccode", Cell(a, 1), _
                 "@amount", Num(Cell(a, 2)), _
                 "@dc", Num(Cell(a, 3)), _
                 "@type", CLng(Num(Cell(a, 5))))
            Return "s"
        Catch ex As Exception
            Console.Error.WriteLine("006: " & ex.Message)
            Return "e"
        End Try
    End Function

    ''' <summary>
    ''' 재고실사: 구분(1 신규, 2 수정), 일자, ocode, scode, pcode, 실사수량, 이전수량 (FrmSilsa의
    ''' Save_Silsa). 신규는 실사수량을, 수정은 이전수량 + 실사수량을 저장한다(바코드를 찍을 때마다
    ''' 더해 가는 실사). 같은 일자·사업장·창고·상품의 행이 있으면 고치고, 없으면 넣는다.
    ''' </summary>
    Private Function SaveStockCount(ByVal conn As SqliteConnection, ByVal sBody As String) As String
        Try
            Dim lstLines As List(Of String()) = BodyLines(sBody)
            If lstLines.Count = 0 Then Throw New Exception("no record")
            Dim a() As String = lstLines(0)
            If a.Length < 7 Then Throw New Exception("too few fields: " & a.Length)

            Dim dQnt As Double = Num(Cell(a, 5))
            If Cell(a, 0) = "2" Then dQnt = Num(Cell(a, 6)) + dQnt

            Dim args() As Object = { _
                "@dealdate", Cell(a, 1), _
                "@ocode", CLng(Num(Cell(a, 2))), _
                "@scode", CLng(Num(Cell(a, 3))), _
                "@pcode", Cell(a, 4), _
                "@qnt", dQnt}

            Using tx As SqliteTransaction = conn.BeginTransaction()
                If Exec(conn, tx, "UPDATE invn_chk SET qnt = @qnt WHERE dealdate = @dealdate AND ocode = @ocode AND scode = @scode AND pcode = @pcode", args) = 0 Then
                    Exec(conn, tx, "INSERT INTO invn_chk (dealdate, ocode, scode, pcode, qnt) VALUES (@dealdate, @ocode, @scode, @pcode, @qnt)", args)
                End If
                tx.Commit()
            End Using
            Return "s"
        Catch ex As Exception
            Console.Error.WriteLine("007: " & ex.Message)
            Return "e"
        End Try
    End Function

#End Region

#Region "도움 함수"

    ''' <summary>
    ''' 본문을 줄(CR)과 칸(TAB)으로 나눈다. 빈 줄은 건너뛴다.
    ''' </summary>
    Private Function BodyLines(ByVal sBody As String) As List(Of String())
        Dim lst As New List(Of String())
        For Each sLine As String In sBody.Split(ChrW(13))
            sLine = sLine.Replace(ChrW(10), "")
            If sLine.Trim() <> "" Then lst.Add(sLine.Split(ChrW(9)))
        Next
        Return lst
    End Function

    Private Function Cell(ByVal a() As String, ByVal i As Integer) As String
        If i < a.Length Then Return a(i).Trim()
        Return ""
    End Function

    ''' <summary>
    ''' 클라이언트가 보낸 숫자 글자를 읽는다. 천 단위 쉼표는 무시하고, 읽을 수 없으면 0.
    ''' </summary>
    Private Function Num(ByVal s As String) As Double
        Dim d As Double
        If Double.TryParse(s.Trim().Replace(",", ""), NumberStyles.Float, INV, d) Then Return d
        Return 0
    End Function

    Private Function TodayText() As String
        Return DateTime.Now.ToString("yyyy-MM-dd", INV)
    End Function

    ''' <summary>
    ''' 이름과 값을 번갈아 받아 매개변수로 넘기고 실행한다. 고친 행 수를 돌려준다.
    ''' </summary>
    Private Function Exec(ByVal conn As SqliteConnection, ByVal tx As SqliteTransaction, ByVal sSql As String, ByVal ParamArray args() As Object) As Integer
        Using cmd As SqliteCommand = MakeCommand(conn, tx, sSql, args)
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Private Function Scalar(ByVal conn As SqliteConnection, ByVal tx As SqliteTransaction, ByVal sSql As String, ByVal ParamArray args() As Object) As Object
        Using cmd As SqliteCommand = MakeCommand(conn, tx, sSql, args)
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Function MakeCommand(ByVal conn As SqliteConnection, ByVal tx As SqliteTransaction, ByVal sSql As String, ByVal args() As Object) As SqliteCommand
        Dim cmd As New SqliteCommand(sSql, conn)
        If tx IsNot Nothing Then cmd.Transaction = tx
        For i As Integer = 0 To args.Length - 2 Step 2
            cmd.Parameters.AddWithValue(CStr(args(i)), args(i + 1))
        Next
        Return cmd
    End Function

#End Region

End Module
