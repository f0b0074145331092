' Code-behind for an order entry form: it sets up the form's defaults on load, looks up storage,
' special and multiple prices through GetSQLResult, clears input fields, and prints a receipt on a
' serial printer. Each lookup sends a header line (login ID, user code, "002" and a count)
' followed by SQL with quotes doubled. Each reply starts with a status character, where "e" marks
' an error and a bare "s" is treated as no rows. Rows in a reply are split on vbCr and fields on
' vbTab. Printing opens the port, fills the spool from the office data and the trade grid, then
' sends it and closes the port.
Imports System.Data.SqlServerCe
Imports bbpdaapi.BBPDA
Partial Public Class FrmInput
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Presets the customer code and name fields. These are the values that the special and
    ''' multiple price lookups later read from txtCcode.
    ''' </summary>
    Public Sub InitForm(ByVal code As String, ByVal name As String)
        txtCcode.Text = code
        txtCName.Text = name
    End Sub

    Private Sub FrmSale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            FormInit(Me)
            ' The formatted date string is converted back to a Date, so the picker holds today's
            ' date with no time part.
            dtPDate.Value = Format(Now, "yyyy-MM-dd")
            i_cbWhere.SelectedIndex = 2
            cbDate.SelectedIndex = 1

            Load_Storage()
            txtCName.Focus()

            Load_Trader(DGTrade, dataset, Traderdt)

            ' The BasicNum option is the default quantity. A value of 0, or any text that Val
            ' reads as 0, leaves the quantity blank instead of showing 0.
            If Val(GetOptionValue("BasicNum", "1")) = 0 Then
                txtQty.Text = ""
            Else
                txtQty.Text = Val(GetOptionValue("BasicNum", "1"))

            End If
            System.Windows.Forms.Cursor.Current = Cursors.Default
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#Region "--- 창고---"
    Private Sub Load_Storage()
        Dim i As Integer
        Dim ataStorages() As String
        Dim sData As String
        Dim sSQL As String

        Try
            sSQL = ""
            ' In every query here, the last header field equals the number of columns selected: 2
            ' here, then 2, 3, 1, 5 and 6 in the later lookups.
            sSQL = sSQL & g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "2" & vbCr
            sSQL = sSQL & "SELECT s.code, s.name "
            sSQL = sSQL & " FROM storehouse as s, local_user as l"
            sSQL = sSQL & " WHERE l.def_scode = s.code "
            sSQL = sSQL & " AND l.code = '" & Replace(g_sUsercode, "'", "''") & "'"
            sData = GetSQLResult(sSQL)
            ' An empty reply makes Substring throw, and the Catch below shows the exception text.
            If sData.Substring(0, 1) <> "e" Then
                sData = sData.Substring(1)
                cbStorage.Items.Clear()
                ataStorages = sData.Split(vbCr)
                ' Stops at Length - 2 because the reply ends with vbCr, so the last split element
                ' is empty. For example, "sA1\tMain\r" gives {"A1\tMain", ""} and adds one item,
                ' "A1 Main".
                For i = 0 To ataStorages.Length - 2
                    cbStorage.Items.Add(Replace(ataStorages(i), vbTab, " "))
                Next i
            Else
                MessageBox.Show("창고데이타가 로드되지 못했습니다." + vbCrLf + " 종료후 다시 시작해 주십시요.")
            End If
            ' This also runs after the error branch. If the list has no items, the assignment
            ' throws and the Catch shows the message.
            cbStorage.SelectedIndex = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region
#Region "--- 특별단가----"

    ''' <summary>
    ''' Returns True only when the option is on and a special price row exists for the current
    ''' product and customer. In that case TxtPrice is also overwritten. On any other path TxtPrice
    ''' is left untouched.
    ''' </summary>
    Private Function Load_SpecialPrice() As Boolean
        Dim sSQL As String = ""
        Dim sData As String = ""
        Dim ataPrice() As String = Nothing

        Dim bResultChk As Boolean = False

        Try
            ' Exit Try jumps past the Catch to the Return, so a disabled option yields False.
            If Val(SpecialPriceUse_Opt) = 0 Then Exit Try
            sSQL = ""
            sSQL = sSQL & g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "2" & vbCr
            sSQL = sSQL & "SELECT amount, pcode FRom special_price "
            sSQL = sSQL & " WHERE pcode = '" & Replace(txtPCode.Text, "'", "''") & "' "
            sSQL = sSQL & " AND ccode = '" & Replace(txtCcode.Text, "'", "''") & "'"
            sData = GetSQLResult(sSQL)
            If sData = "s" Then
                bResultChk = False
                Exit Try
            Else
                If sData.Substring(0, 1) <> "e" Then
                    sData = sData.Substring(1)
                    ' The reply is split only on vbTab, and only element 0 is read. That element
                    ' is the amount of the first row. For example, "s15000\tP01\r" sets the price
                    ' to 15000.
                    ataPrice = sData.Split(vbTab)
                    TxtPrice.Text = Val(ataPrice(0))
                    bResultChk = True
                    Exit Try
                Else
                    bResultChk = False
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return bResultChk
    End Function
#End Region
    ''' <summary>
    ''' Differs from cleartext in two ways. It always empties the trader data set, even when
    ''' allclear is False, and it never moves focus.
    ''' </summary>
    Private Sub cleartext2(Optional ByVal allclear As Boolean = False)
        Try

            If allclear = True Then '거래처포함
                txtCcode.Text = ""
                txtCName.Text = ""
            End If

            If Not Traderdt.DataSet Is Nothing Then
                Traderdt.DataSet.Clear()
            End If

            txtPCode.Text = ""
            txtPName.Text = ""
            txtPNorm.Text = ""

            If Val(GetOptionValue("BasicNum", "1")) = 0 Then
                txtQty.Text = ""
            Else
                txtQty.Text = Val(GetOptionValue("BasicNum", "1"))
            End If

            TxtBoxQnt.Text = ""
            TxtPrice.Text = ""
            TxtDC.Text = ""
            TxtTotal.Text = ""
        Catch ex As Exception
            MsgBox("컨트롤 초기화 오류")
        End Try
    End Sub
    ''' <summary>
    ''' With allclear the customer, the trader data set and focus go back to the customer name.
    ''' Without it, the customer stays and focus goes to the product name. The product fields are
    ''' reset in both cases.
    ''' </summary>
    Private Sub cleartext(Optional ByVal allclear As Boolean = False)
        Try

            If allclear = True Then '거래처포함
                txtCcode.Text = ""
                txtCName.Text = ""

                If Not Traderdt.DataSet Is Nothing Then
                    Traderdt.DataSet.Clear()
                End If

                txtCName.Focus()
            Else
                txtPName.Focus()
            End If

            txtPCode.Text = ""
            txtPName.Text = ""
            txtPNorm.Text = ""

            ' Restores the same default quantity that FrmSale_Load sets, so a cleared form matches
            ' a freshly loaded one.
            If Val(GetOptionValue("BasicNum", "1")) = 0 Then
                txtQty.Text = ""
            Else
                txtQty.Text = Val(GetOptionValue("BasicNum", "1"))
            End If

            TxtBoxQnt.Text = ""
            TxtPrice.Text = ""
            TxtDC.Text = ""
            TxtTotal.Text = ""
        Catch ex As Exception
            MsgBox("컨트롤 초기화 오류")
        End Try
    End Sub
    ''' <summary>
    ''' Builds a customer-specific price in three lookups: a base price from product_d, the
    ''' customer's multypriceno, and a multy_price row. It returns True and writes TxtPrice only
    ''' when the multy_price row is found. If the option is "False" or a step throws, it returns
    ''' False.
    ''' </summary>
    Private Function Load_MultyPrice() As Boolean

        Dim ataPrice() As String = Nothing

        Dim sSQL As String
        Dim sData As String
        Dim bMsg As Boolean

        Dim multypriceno As Long
        Dim partcode As Long
        Dim Lbaseprice As Double
        Dim Lmultyprice As Double

        Try
            bMsg = False
            If UseMultyPrice_Opt = "False" Then Exit Try

            sSQL = ""
            sSQL = sSQL & g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "3" & vbCr
            sSQL = sSQL & "SELECT baseprice, buyprice, saleprice "
            sSQL = sSQL & " FROM product_d "
            sSQL = sSQL & " WHERE pcode = '" & Replace(txtPCode.Text, "'", "''") & "'"
            sSQL = sSQL & " AND ocode = " & g_nOcode
            sData = GetSQLResult(sSQL)
            If sData <> "s" AndAlso sData.Substring(0, 1) <> "e" Then
                sData = sData.Substring(1)
                ataPrice = sData.Split(vbTab)

                ' DanBase picks which product_d column serves as the base. "0" selects buyprice,
                ' "1" selects saleprice and "2" selects baseprice. Any other value, or a failed
                ' lookup, leaves the base at 0.
                If DanBase = "0" Then
                    Lbaseprice = Val(ataPrice(1))
                ElseIf DanBase = "1" Then
                    Lbaseprice = Val(ataPrice(2))
                ElseIf DanBase = "2" Then
                    Lbaseprice = Val(ataPrice(0))
                End If
            End If

            sSQL = ""
            sSQL = sSQL & g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "1" & vbCr
            sSQL = sSQL & "SELECT multypriceno "
            sSQL = sSQL & " FROM customer "
            sSQL = sSQL & " WHERE code = '" & Replace(txtCcode.Text, "'", "''") & "'"
            sData = GetSQLResult(sSQL)
            ' If the customer lookup fails, multypriceno stays 0 and the multy_price query asks
            ' for pseq 0.
            If sData <> "s" AndAlso sData.Substring(0, 1) <> "e" Then
                sData = sData.Substring(1)
                multypriceno = Val(sData)
            End If

            ' Any m_iPricenm other than 3 or 4 leaves partcode at its default of 0, the same as 3.
            If m_iPricenm = 4 Then
                partcode = 1
            ElseIf m_iPricenm = 3 Then
                partcode = 0
            End If

            sSQL = ""
            sSQL = sSQL & g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "5" & vbCr
            sSQL = sSQL & "SELECT pcode, part, pseq, price, pricetype "
            sSQL = sSQL & " FROM multy_price "
            sSQL = sSQL & " WHERE pcode = '" & Replace(txtPCode.Text, "'", "''") & "'"
            sSQL = sSQL & " AND part = " & partcode
            sSQL = sSQL & " AND pseq = " & multypriceno
            sData = GetSQLResult(sSQL)
            If sData <> "s" AndAlso sData.Substring(0, 1) <> "e" Then
                sData = sData.Substring(1)
                ataPrice = sData.Split(vbTab)

                ' pricetype selects how price is used. With 0 it is the final price. With 1 it is
                ' added to the base, so base 12000 and price -500 give 11500. With 2 it is a
                ' percentage of the base rounded to 0 digits, so 12000 and 90 give 10800.
                If Val(ataPrice(4)) = 0 Then
                    Lmultyprice = Val(ataPrice(3))
                ElseIf Val(ataPrice(4)) = 1 Then
                    Lmultyprice = Lbaseprice + Val(ataPrice(3))
                ElseIf Val(ataPrice(4)) = 2 Then
                    Lmultyprice = RoundArith((Lbaseprice * (Val(ataPrice(3)) / 100)), 0)
                End If

                ' g_iTypeWon selects the final rounding at g_iTypeWonRnd digits: case 0 keeps the
                ' value, case 1 rounds, case 2 rounds up and case 3 rounds down. Any other value
                ' also keeps the value.
                Select Case g_iTypeWon
                    Case 0
                    Case 1
                        Lmultyprice = RoundArith(Lmultyprice, g_iTypeWonRnd)
                    Case 2
                        Lmultyprice = RoundRaiseArith(Lmultyprice, g_iTypeWonRnd)
                    Case 3
                        Lmultyprice = RoundDownArith(Lmultyprice, g_iTypeWonRnd)
                End Select

                TxtPrice.Text = Lmultyprice
                bMsg = True
            End If

            Return bMsg


        Catch ex As Exception
            MsgBox("다중단가계산오류")
        End Try
    End Function

    Private Sub btnPclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPclose.Click
        pnlProduct.Visible = False
    End Sub

    Private Sub btnCclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCclose.Click
        pnlCustomer.Visible = False
    End Sub
    Private Function DisConnect_printer() As Integer
        Dim nResult As Integer
        Dim sMessage As String = ""

        If Close_Printer() = True Then
            sMessage = "Close success"
        Else
            sMessage = "Close failure"
        End If

        DisConnect_printer = nResult

    End Function
    ''' <summary>
    ''' Closes any open port first, then maps the three combo selections to a port name, a baud rate
    ''' and a protocol flag. The result of Init_Printer is returned unchanged for Woosim_print to
    ''' interpret. An index outside the listed cases leaves the port name as "" or the baud rate as
    ''' 0.
    ''' </summary>
    Private Function Connect_Printer() As Integer
        Dim bClosePort As Boolean = False
        Dim strPortName As String = ""
        Dim lBaudRate As Integer = 0
        Dim bProtocolCheck As Boolean = False

        '포트를 닫음
        bClosePort = Close_Printer()

        Select Case m_cboCtrlSetPort.SelectedIndex
            Case 0
                strPortName = "COM1:"
            Case 1
                strPortName = "COM2:"
            Case 2
                strPortName = "COM3:"
            Case 3
                strPortName = "COM4:"
            Case 4
                strPortName = "COM5:"
            Case 5
                strPortName = "COM6:"
            Case 6
                strPortName = "COM7:"
            Case 7
                strPortName = "COM8:"
            Case 8
                strPortName = "COM9:"
            Case 9
                strPortName = "COM10:"
        End Select

        Select Case m_cboCtrlBaud.SelectedIndex
            Case 0
                lBaudRate = 9600
            Case 1
                lBaudRate = 19200
            Case 2
                lBaudRate = 38400
            Case 3
                lBaudRate = 57600
            Case 4
                lBaudRate = 115200
        End Select

        Select Case m_cboCtrlProtocol.SelectedIndex
            Case 0
                bProtocolCheck = True
            Case 1
                bProtocolCheck = False
        End Select

        Connect_Printer = Init_Printer(strPortName, lBaudRate, bProtocolCheck)
    End Function
    ''' <summary>
    ''' Closes the printer port. Its local message and return value are not read by the callers
    ''' shown here.
    ''' </summary>
    Private Function Colse_Printer() As Integer
        Dim nResult As Integer
        Dim sMessage As String = ""

        If Close_Printer() = True Then
            sMessage = "Close success"
        Else
            sMessage = "Close failure"
        End If

        Colse_Printer = nResult
    End Function
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Woosim_print()
    End Sub
    ''' <summary>
    ''' Prints a receipt for the rows in the trade grid. Every path that gets past the connection
    ''' check ends by calling Colse_Printer.
    ''' </summary>
    Private Sub Woosim_print()
        Dim dPrice, dTotalPrice As Double
        Dim iCount As Integer
        Dim strSpool As Integer
        Dim sMessage As String = ""
        Dim pData As Byte()
        pData = New Byte(2) {}

        ' Only -1 to -5 stop the print, and their message is shown. Any other result, including
        ' 0, goes on to spool the receipt.
        Select Case Connect_Printer()
            Case -1
                sMessage = "Port가 오픈되어 있습니다."
            Case -2
                sMessage = "Port를 열수 없습니다.."
            Case -3
                sMessage = "Seial 가 오픈되어 있습니다."
            Case -4
                sMessage = "연결 시간이 넘었습니다."
            Case -5
                sMessage = "프린터로 부터 반응이 없습니다."
            Case Else
                Dim caption As String = ""
                Dim companyname As String = ""
                Dim ceoname As String = ""
                Dim addr1 As String = ""
                Dim addr2 As String = ""
                Dim telno1 As String = ""

                Dim eachcode, eachqty As String
                Dim sData As String
                Dim sSQL As String

                Dim strData() As String

                pData(0) = 27
                pData(1) = 32
                pData(2) = 0

                ' Sends the three bytes in pData as a raw control command before any text is
                ' spooled.
                Control_Command(pData, 3)
                strSpool = Save_Spool(Chr(10), 0, False)
                sSQL = ""
                sSQL = sSQL & g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "6" & vbCr
                sSQL = sSQL & " SELECT u.name, " _
                 & "o.compname, " _
                 & " o.ceoname, " _
                 & " o.addr1, " _
                 & " o.addr2, " _
                 & " o.telno1 " _
                     & "FROM local_user AS u " _
                & " LEFT JOIN office AS o ON u.ocode = o.code WHERE u.code = '" & Replace(g_sUsercode, "'", "''") & "' "
                sData = GetSQLResult(sSQL)
                ' An error reply aborts the print and closes the port. The row must have six
                ' tab-separated fields in the order selected.
                If sData.Substring(0, 1) <> "e" Then
                    sData = sData.Substring(1)
                    strData = sData.Split(vbTab)
                    caption = strData(0)
                    companyname = strData(1)
                    ceoname = strData(2)
                    addr1 = strData(3)
                    addr2 = strData(4)
                    telno1 = strData(5)
                Else
                    MessageBox.Show("통신 상태가 좋지 못합니다.")
                    Colse_Printer()
                    Exit Sub
                End If

                strSpool = Save_Spool("    영 수 증" & Chr(10), 2, True)

                strSpool = Save_Spool("--------------------------------" & Chr(10), 0, False)

                ' PadRight(n).Substring(0, n) fixes each field to exactly n characters, padding
                ' short values and cutting long ones. This keeps each printed line within the
                ' width of the dashed rule.
                strSpool = Save_Spool(companyname.PadRight(9).Substring(0, 9) & " 대표자:" & ceoname.PadRight(3).Substring(0, 3) & Chr(10), 0, False)

                strSpool = Save_Spool((addr1 & addr2).PadRight(14).Substring(0, 14) & Chr(10), 0, False)

                strSpool = Save_Spool("TEL:" & telno1.PadRight(13).Substring(0, 13) & " 담당자:" & caption.PadRight(3).Substring(0, 3) & Chr(10), 0, False)

                strSpool = Save_Spool("발행시간: " & Format(Now, "yyyy-MM-dd  HH:mm:ss") & Chr(10), 0, False)

                strSpool = Save_Spool("--------------------------------" & Chr(10), 0, False)

                Dim eachprice As String
                dPrice = 0
                dTotalPrice = 0

                ' The loop counts rows from Traderdt but reads cells from DGTrade, so the grid
                ' must show Traderdt's rows in the same order. Grid columns 1 and 2 form the
                ' label, column 3 is the quantity and column 4 is the unit price.
                For iCount = 0 To Traderdt.Rows.Count - 1
                    ' A blank quantity cell is printed and priced as 1.
                    eachqty = IIf(Trim(DGTrade.Item(iCount, 3).ToString) = "", "1", DGTrade.Item(iCount, 3).ToString)
                    eachprice = Trim(DGTrade.Item(iCount, 4).ToString)
                    ' Formatting with "#,##0" rounds the line amount to a whole number before it
                    ' is added to the total. For example, 3 × 1500.4 = 4501.2 becomes 4501.
                    dPrice = Format((CDbl(eachqty) * (CDbl(eachprice))), "#,##0")
                    dTotalPrice = dTotalPrice + dPrice
                    eachcode = RPad(DGTrade.Item(iCount, 1).ToString + "/" + DGTrade.Item(iCount, 2), 10)
                    ' The quantity is padded on the left to 3 characters and keeps only its first
                    ' 3. For example, "12" becomes " 12", and "1234" would print as "123".
                    strSpool = Save_Spool(eachcode & eachqty.PadLeft(3).Substring(0, 3) & Format(dPrice, "#,##0").PadLeft(9).Substring(0, 9) & Chr(10), 0, False)
                Next
                strSpool = Save_Spool("--------------------------------" & Chr(10), 0, False)
                strSpool = Save_Spool("총합금액:" & Format(dTotalPrice, "#,##0").PadLeft(20) & Chr(10) & Chr(10) & Chr(10), 0, True)
                ' The message shows the value returned by the last Save_Spool call as the byte
                ' count.
                If Print_Spool(False) > 0 Then
                    MessageBox.Show("출력 데이타 전송" + strSpool.ToString + "Byte")
                Else
                    MessageBox.Show("출력에 실패했습니다.")
                    Colse_Printer()
                    Exit Sub
                End If
                Colse_Printer()
        End Select
        ' Only the connection error cases set sMessage, so this shows the reason the print did not
        ' start.
        If sMessage <> "" Then MessageBox.Show(sMessage)
    End Sub

End Class
