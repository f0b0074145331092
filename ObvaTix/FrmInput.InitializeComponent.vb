Imports System.Data.SqlServerCe
Imports System.Threading
Imports System.Drawing.Printing
Imports System.Drawing

Partial Public Class FrmInput
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmInput))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.pnlProduct = New System.Windows.Forms.Panel
        Me.Panel82 = New System.Windows.Forms.Panel
        Me.DGProduct = New System.Windows.Forms.DataGrid
        Me.Panel81 = New System.Windows.Forms.Panel
        Me.btnPclose2 = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnPclose = New System.Windows.Forms.Button
        Me.pnlPrint = New System.Windows.Forms.Panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.m_cboCtrlProtocol = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.m_cboCtrlBaud = New System.Windows.Forms.ComboBox
        Me.m_cboCtrlSetPort = New System.Windows.Forms.ComboBox
        Me.pnlCustomer = New System.Windows.Forms.Panel
        Me.Panel80 = New System.Windows.Forms.Panel
        Me.DGCustomer = New System.Windows.Forms.DataGrid
        Me.Panel79 = New System.Windows.Forms.Panel
        Me.btnCclose2 = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnCclose = New System.Windows.Forms.Button
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.PnlTrade = New System.Windows.Forms.Panel
        Me.Panel18 = New System.Windows.Forms.Panel
        Me.Panel20 = New System.Windows.Forms.Panel
        Me.Label27 = New System.Windows.Forms.Label
        Me.TxtTotal = New System.Windows.Forms.TextBox
        Me.BtnBig = New System.Windows.Forms.Button
        Me.DGTrade = New System.Windows.Forms.DataGrid
        Me.dtPDate = New System.Windows.Forms.DateTimePicker
        Me.BtnDel = New System.Windows.Forms.Button
        Me.BtnSave = New System.Windows.Forms.Button
        Me.BtnCls = New System.Windows.Forms.Button
        Me.BtnTxtClear5 = New System.Windows.Forms.Button
        Me.BtnTxtClear4 = New System.Windows.Forms.Button
        Me.BtnProduct = New System.Windows.Forms.Button
        Me.BtnCustom = New System.Windows.Forms.Button
        Me.BtnMinus = New System.Windows.Forms.Button
        Me.BtnPlus = New System.Windows.Forms.Button
        Me.i_cbWhere = New System.Windows.Forms.ComboBox
        Me.txtPDate = New System.Windows.Forms.TextBox
        Me.txtODate = New System.Windows.Forms.TextBox
        Me.cbDate = New System.Windows.Forms.ComboBox
        Me.lblWhere = New System.Windows.Forms.Label
        Me.cbStorage = New System.Windows.Forms.ComboBox
        Me.txtCcode = New System.Windows.Forms.TextBox
        Me.txtCName = New System.Windows.Forms.TextBox
        Me.lblCname = New System.Windows.Forms.Label
        Me.txtPCode = New System.Windows.Forms.TextBox
        Me.txtQty = New System.Windows.Forms.TextBox
        Me.txtPNorm = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtPName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.BtnSend2 = New System.Windows.Forms.Button
        Me.BtnPnt2 = New System.Windows.Forms.Button
        Me.BtnDel2 = New System.Windows.Forms.Button
        Me.BtnSave2 = New System.Windows.Forms.Button
        Me.BtnCls2 = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.TxtPrice = New System.Windows.Forms.TextBox
        Me.LabDan = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnPrice = New System.Windows.Forms.Button
        Me.TxtDC = New System.Windows.Forms.TextBox
        Me.LabDC = New System.Windows.Forms.Label
        Me.TxtBoxQnt = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.PnlDel = New System.Windows.Forms.Panel
        Me.PicDel = New System.Windows.Forms.PictureBox
        Me.PnlSave = New System.Windows.Forms.Panel
        Me.PicSave = New System.Windows.Forms.PictureBox
        Me.Timer1 = New System.Windows.Forms.Timer
        Me.pnlReceive = New System.Windows.Forms.Panel
        Me.BtnPoint = New System.Windows.Forms.Button
        Me.BtnReceipt = New System.Windows.Forms.Button
        Me.Panel37 = New System.Windows.Forms.Panel
        Me.Panel38 = New System.Windows.Forms.Panel
        Me.Label23 = New System.Windows.Forms.Label
        Me.CmbCard2 = New System.Windows.Forms.ComboBox
        Me.CmbCashType2 = New System.Windows.Forms.ComboBox
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.Panel17 = New System.Windows.Forms.Panel
        Me.Label19 = New System.Windows.Forms.Label
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.Label14 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Label13 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.Label20 = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Panel24 = New System.Windows.Forms.Panel
        Me.Label25 = New System.Windows.Forms.Label
        Me.LabRecept = New System.Windows.Forms.Label
        Me.TxtIpDC = New System.Windows.Forms.TextBox
        Me.TxtIpMemo = New System.Windows.Forms.TextBox
        Me.TxtCusName = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.DGReceive = New System.Windows.Forms.DataGrid
        Me.BtnipSave = New System.Windows.Forms.Button
        Me.BtnipClose = New System.Windows.Forms.Button
        Me.Panel85 = New System.Windows.Forms.Panel
        Me.BtnipClose2 = New System.Windows.Forms.Button
        Me.Label75 = New System.Windows.Forms.Label
        Me.txtTotalm = New System.Windows.Forms.TextBox
        Me.txtInprice = New System.Windows.Forms.TextBox
        Me.PnlSelect = New System.Windows.Forms.Panel
        Me.PicSelect = New System.Windows.Forms.PictureBox
        Me.BtnCancle = New System.Windows.Forms.Button
        Me.pnlProduct.SuspendLayout()
        Me.Panel82.SuspendLayout()
        Me.Panel81.SuspendLayout()
        Me.pnlPrint.SuspendLayout()
        Me.pnlCustomer.SuspendLayout()
        Me.Panel80.SuspendLayout()
        Me.Panel79.SuspendLayout()
        Me.PnlTrade.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PnlDel.SuspendLayout()
        Me.PnlSave.SuspendLayout()
        Me.pnlReceive.SuspendLayout()
        Me.Panel37.SuspendLayout()
        Me.Panel38.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel85.SuspendLayout()
        Me.PnlSelect.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem4)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem6)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem5)
        '
        'MenuItem1
        '
        Me.MenuItem1.MenuItems.Add(Me.MenuItem2)
        Me.MenuItem1.MenuItems.Add(Me.MenuItem3)
        Me.MenuItem1.Text = "등록관리"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "기초관리"
        '
        'MenuItem3
        '
        Me.MenuItem3.Text = "처리내역"
        '
        'MenuItem4
        '
        Me.MenuItem4.Text = "키보드"
        '
        'MenuItem6
        '
        Me.MenuItem6.Text = "Internet"
        '
        'MenuItem5
        '
        Me.MenuItem5.Text = "닫기"
        '
        'pnlProduct
        '
        Me.pnlProduct.BackColor = System.Drawing.Color.White
        Me.pnlProduct.Controls.Add(Me.Panel82)
        Me.pnlProduct.Controls.Add(Me.Panel81)
        Me.pnlProduct.Controls.Add(Me.Label9)
        Me.pnlProduct.Controls.Add(Me.btnPclose)
        Me.pnlProduct.Location = New System.Drawing.Point(246, 304)
        Me.pnlProduct.Name = "pnlProduct"
        Me.pnlProduct.Size = New System.Drawing.Size(240, 298)
        Me.pnlProduct.Visible = False
        '
        'Panel82
        '
        Me.Panel82.BackColor = System.Drawing.Color.Teal
        Me.Panel82.Controls.Add(Me.DGProduct)
        Me.Panel82.Location = New System.Drawing.Point(4, 29)
        Me.Panel82.Name = "Panel82"
        Me.Panel82.Size = New System.Drawing.Size(232, 240)
        '
        'DGProduct
        '
        Me.DGProduct.BackgroundColor = System.Drawing.Color.White
        Me.DGProduct.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.DGProduct.Location = New System.Drawing.Point(2, 2)
        Me.DGProduct.Name = "DGProduct"
        Me.DGProduct.Size = New System.Drawing.Size(228, 236)
        Me.DGProduct.TabIndex = 1
        '
        'Panel81
        '
        Me.Panel81.BackColor = System.Drawing.Color.Teal
        Me.Panel81.Controls.Add(Me.btnPclose2)
        Me.Panel81.Controls.Add(Me.Label8)
        Me.Panel81.Location = New System.Drawing.Point(4, 3)
        Me.Panel81.Name = "Panel81"
        Me.Panel81.Size = New System.Drawing.Size(232, 23)
        '
        'btnPclose2
        '
        Me.btnPclose2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnPclose2.Location = New System.Drawing.Point(177, 1)
        Me.btnPclose2.Name = "btnPclose2"
        Me.btnPclose2.Size = New System.Drawing.Size(54, 21)
        Me.btnPclose2.TabIndex = 2
        Me.btnPclose2.Text = "닫기"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(58, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 17)
        Me.Label8.Text = "상 품 검 색"
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(0, 128, 255)
        Me.Label9.Location = New System.Drawing.Point(9, 275)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(172, 15)
        Me.Label9.Text = "(검색된 상품을 선택하세요)"
        '
        'btnPclose
        '
        Me.btnPclose.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnPclose.Location = New System.Drawing.Point(181, 272)
        Me.btnPclose.Name = "btnPclose"
        Me.btnPclose.Size = New System.Drawing.Size(54, 21)
        Me.btnPclose.TabIndex = 1
        Me.btnPclose.Text = "닫기"
        '
        'pnlPrint
        '
        Me.pnlPrint.BackColor = System.Drawing.Color.White
        Me.pnlPrint.Controls.Add(Me.Button1)
        Me.pnlPrint.Controls.Add(Me.btnClose)
        Me.pnlPrint.Controls.Add(Me.btnPrint)
        Me.pnlPrint.Controls.Add(Me.Label1)
        Me.pnlPrint.Controls.Add(Me.m_cboCtrlProtocol)
        Me.pnlPrint.Controls.Add(Me.Label6)
        Me.pnlPrint.Controls.Add(Me.Label7)
        Me.pnlPrint.Controls.Add(Me.m_cboCtrlBaud)
        Me.pnlPrint.Controls.Add(Me.m_cboCtrlSetPort)
        Me.pnlPrint.Location = New System.Drawing.Point(738, 348)
        Me.pnlPrint.Name = "pnlPrint"
        Me.pnlPrint.Size = New System.Drawing.Size(228, 101)
        Me.pnlPrint.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(2, 76)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 24)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "접속테스트"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(174, 76)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(42, 25)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "닫기"
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(84, 76)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(88, 25)
        Me.btnPrint.TabIndex = 2
        Me.btnPrint.Text = "출력"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(5, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 20)
        Me.Label1.Text = "PROTOCOL : "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'm_cboCtrlProtocol
        '
        Me.m_cboCtrlProtocol.Location = New System.Drawing.Point(95, 48)
        Me.m_cboCtrlProtocol.Name = "m_cboCtrlProtocol"
        Me.m_cboCtrlProtocol.Size = New System.Drawing.Size(122, 23)
        Me.m_cboCtrlProtocol.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(3, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(82, 20)
        Me.Label6.Text = "BAUD RATE :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(39, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 20)
        Me.Label7.Text = "PORT :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'm_cboCtrlBaud
        '
        Me.m_cboCtrlBaud.Location = New System.Drawing.Point(96, 25)
        Me.m_cboCtrlBaud.Name = "m_cboCtrlBaud"
        Me.m_cboCtrlBaud.Size = New System.Drawing.Size(120, 23)
        Me.m_cboCtrlBaud.TabIndex = 7
        '
        'm_cboCtrlSetPort
        '
        Me.m_cboCtrlSetPort.Location = New System.Drawing.Point(96, 3)
        Me.m_cboCtrlSetPort.Name = "m_cboCtrlSetPort"
        Me.m_cboCtrlSetPort.Size = New System.Drawing.Size(120, 23)
        Me.m_cboCtrlSetPort.TabIndex = 8
        '
        'pnlCustomer
        '
        Me.pnlCustomer.BackColor = System.Drawing.Color.White
        Me.pnlCustomer.Controls.Add(Me.Panel80)
        Me.pnlCustomer.Controls.Add(Me.Panel79)
        Me.pnlCustomer.Controls.Add(Me.Label11)
        Me.pnlCustomer.Controls.Add(Me.btnCclose)
        Me.pnlCustomer.Location = New System.Drawing.Point(246, 0)
        Me.pnlCustomer.Name = "pnlCustomer"
        Me.pnlCustomer.Size = New System.Drawing.Size(240, 298)
        Me.pnlCustomer.Visible = False
        '
        'Panel80
        '
        Me.Panel80.BackColor = System.Drawing.Color.Teal
        Me.Panel80.Controls.Add(Me.DGCustomer)
        Me.Panel80.Location = New System.Drawing.Point(4, 28)
        Me.Panel80.Name = "Panel80"
        Me.Panel80.Size = New System.Drawing.Size(232, 241)
        '
        'DGCustomer
        '
        Me.DGCustomer.BackgroundColor = System.Drawing.Color.White
        Me.DGCustomer.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.DGCustomer.Location = New System.Drawing.Point(2, 2)
        Me.DGCustomer.Name = "DGCustomer"
        Me.DGCustomer.Size = New System.Drawing.Size(228, 237)
        Me.DGCustomer.TabIndex = 2
        '
        'Panel79
        '
        Me.Panel79.BackColor = System.Drawing.Color.Teal
        Me.Panel79.Controls.Add(Me.btnCclose2)
        Me.Panel79.Controls.Add(Me.Label10)
        Me.Panel79.Location = New System.Drawing.Point(4, 3)
        Me.Panel79.Name = "Panel79"
        Me.Panel79.Size = New System.Drawing.Size(232, 23)
        '
        'btnCclose2
        '
        Me.btnCclose2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnCclose2.Location = New System.Drawing.Point(177, 1)
        Me.btnCclose2.Name = "btnCclose2"
        Me.btnCclose2.Size = New System.Drawing.Size(54, 21)
        Me.btnCclose2.TabIndex = 2
        Me.btnCclose2.Text = "닫기"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(45, 4)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(97, 17)
        Me.Label10.Text = "거 래 처 검 색"
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(0, 128, 255)
        Me.Label11.Location = New System.Drawing.Point(9, 275)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(172, 15)
        Me.Label11.Text = "(검색된 거래처 선택하세요)"
        '
        'btnCclose
        '
        Me.btnCclose.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnCclose.Location = New System.Drawing.Point(181, 272)
        Me.btnCclose.Name = "btnCclose"
        Me.btnCclose.Size = New System.Drawing.Size(54, 21)
        Me.btnCclose.TabIndex = 2
        Me.btnCclose.Text = "닫기"
        '
        'PnlTrade
        '
        Me.PnlTrade.BackColor = System.Drawing.Color.FromArgb(255, 192, 255)
        Me.PnlTrade.Controls.Add(Me.BtnCancle)
        Me.PnlTrade.Controls.Add(Me.Panel18)
        Me.PnlTrade.Controls.Add(Me.TxtTotal)
        Me.PnlTrade.Controls.Add(Me.BtnBig)
        Me.PnlTrade.Controls.Add(Me.DGTrade)
        Me.PnlTrade.Controls.Add(Me.dtPDate)
        Me.PnlTrade.Controls.Add(Me.BtnDel)
        Me.PnlTrade.Controls.Add(Me.BtnSave)
        Me.PnlTrade.Controls.Add(Me.BtnCls)
        Me.PnlTrade.Controls.Add(Me.BtnTxtClear5)
        Me.PnlTrade.Controls.Add(Me.BtnTxtClear4)
        Me.PnlTrade.Controls.Add(Me.BtnProduct)
        Me.PnlTrade.Controls.Add(Me.BtnCustom)
        Me.PnlTrade.Controls.Add(Me.BtnMinus)
        Me.PnlTrade.Controls.Add(Me.BtnPlus)
        Me.PnlTrade.Controls.Add(Me.i_cbWhere)
        Me.PnlTrade.Controls.Add(Me.txtPDate)
        Me.PnlTrade.Controls.Add(Me.txtODate)
        Me.PnlTrade.Controls.Add(Me.cbDate)
        Me.PnlTrade.Controls.Add(Me.lblWhere)
        Me.PnlTrade.Controls.Add(Me.cbStorage)
        Me.PnlTrade.Controls.Add(Me.txtCcode)
        Me.PnlTrade.Controls.Add(Me.txtCName)
        Me.PnlTrade.Controls.Add(Me.lblCname)
        Me.PnlTrade.Controls.Add(Me.txtPCode)
        Me.PnlTrade.Controls.Add(Me.txtQty)
        Me.PnlTrade.Controls.Add(Me.txtPNorm)
        Me.PnlTrade.Controls.Add(Me.Label3)
        Me.PnlTrade.Controls.Add(Me.txtPName)
        Me.PnlTrade.Controls.Add(Me.Label2)
        Me.PnlTrade.Controls.Add(Me.Panel2)
        Me.PnlTrade.Controls.Add(Me.TxtPrice)
        Me.PnlTrade.Controls.Add(Me.LabDan)
        Me.PnlTrade.Controls.Add(Me.Label5)
        Me.PnlTrade.Controls.Add(Me.btnPrice)
        Me.PnlTrade.Controls.Add(Me.TxtDC)
        Me.PnlTrade.Controls.Add(Me.LabDC)
        Me.PnlTrade.Controls.Add(Me.TxtBoxQnt)
        Me.PnlTrade.Controls.Add(Me.Label24)
        Me.PnlTrade.Controls.Add(Me.Label4)
        Me.PnlTrade.Location = New System.Drawing.Point(0, 0)
        Me.PnlTrade.Name = "PnlTrade"
        Me.PnlTrade.Size = New System.Drawing.Size(240, 298)
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.Black
        Me.Panel18.Controls.Add(Me.Panel20)
        Me.Panel18.Location = New System.Drawing.Point(5, 249)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(72, 21)
        '
        'Panel20
        '
        Me.Panel20.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
        Me.Panel20.Controls.Add(Me.Label27)
        Me.Panel20.Location = New System.Drawing.Point(1, 1)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(70, 19)
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(3, 2)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(60, 14)
        Me.Label27.Text = "합계금액"
        '
        'TxtTotal
        '
        Me.TxtTotal.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TxtTotal.Location = New System.Drawing.Point(78, 249)
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.Size = New System.Drawing.Size(158, 21)
        Me.TxtTotal.TabIndex = 191
        '
        'BtnBig
        '
        Me.BtnBig.Location = New System.Drawing.Point(5, 145)
        Me.BtnBig.Name = "BtnBig"
        Me.BtnBig.Size = New System.Drawing.Size(23, 21)
        Me.BtnBig.TabIndex = 159
        Me.BtnBig.Text = "B"
        '
        'DGTrade
        '
        Me.DGTrade.BackgroundColor = System.Drawing.Color.White
        Me.DGTrade.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.DGTrade.Location = New System.Drawing.Point(5, 145)
        Me.DGTrade.Name = "DGTrade"
        Me.DGTrade.Size = New System.Drawing.Size(231, 103)
        Me.DGTrade.TabIndex = 28
        '
        'dtPDate
        '
        Me.dtPDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtPDate.Location = New System.Drawing.Point(133, 29)
        Me.dtPDate.Name = "dtPDate"
        Me.dtPDate.Size = New System.Drawing.Size(102, 24)
        Me.dtPDate.TabIndex = 150
        Me.dtPDate.Value = New Date(2008, 3, 27, 0, 0, 0, 0)
        '
        'BtnDel
        '
        Me.BtnDel.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnDel.Location = New System.Drawing.Point(63, 272)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(57, 21)
        Me.BtnDel.TabIndex = 139
        Me.BtnDel.Text = "삭제"
        '
        'BtnSave
        '
        Me.BtnSave.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnSave.Location = New System.Drawing.Point(4, 272)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(57, 21)
        Me.BtnSave.TabIndex = 138
        Me.BtnSave.Text = "저장"
        '
        'BtnCls
        '
        Me.BtnCls.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnCls.Location = New System.Drawing.Point(181, 272)
        Me.BtnCls.Name = "BtnCls"
        Me.BtnCls.Size = New System.Drawing.Size(55, 21)
        Me.BtnCls.TabIndex = 137
        Me.BtnCls.Text = "닫기"
        '
        'BtnTxtClear5
        '
        Me.BtnTxtClear5.BackColor = System.Drawing.Color.FromArgb(192, 224, 255)
        Me.BtnTxtClear5.ForeColor = System.Drawing.Color.Red
        Me.BtnTxtClear5.Location = New System.Drawing.Point(133, 74)
        Me.BtnTxtClear5.Name = "BtnTxtClear5"
        Me.BtnTxtClear5.Size = New System.Drawing.Size(15, 21)
        Me.BtnTxtClear5.TabIndex = 134
        Me.BtnTxtClear5.Text = "C"
        '
        'BtnTxtClear4
        '
        Me.BtnTxtClear4.BackColor = System.Drawing.Color.FromArgb(192, 224, 255)
        Me.BtnTxtClear4.ForeColor = System.Drawing.Color.Red
        Me.BtnTxtClear4.Location = New System.Drawing.Point(133, 52)
        Me.BtnTxtClear4.Name = "BtnTxtClear4"
        Me.BtnTxtClear4.Size = New System.Drawing.Size(15, 21)
        Me.BtnTxtClear4.TabIndex = 133
        Me.BtnTxtClear4.Text = "C"
        '
        'BtnProduct
        '
        Me.BtnProduct.BackColor = System.Drawing.Color.SkyBlue
        Me.BtnProduct.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.BtnProduct.Location = New System.Drawing.Point(149, 74)
        Me.BtnProduct.Name = "BtnProduct"
        Me.BtnProduct.Size = New System.Drawing.Size(35, 21)
        Me.BtnProduct.TabIndex = 136
        Me.BtnProduct.Text = "검색"
        '
        'BtnCustom
        '
        Me.BtnCustom.BackColor = System.Drawing.Color.SkyBlue
        Me.BtnCustom.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.BtnCustom.Location = New System.Drawing.Point(149, 52)
        Me.BtnCustom.Name = "BtnCustom"
        Me.BtnCustom.Size = New System.Drawing.Size(35, 21)
        Me.BtnCustom.TabIndex = 135
        Me.BtnCustom.Text = "검색"
        '
        'BtnMinus
        '
        Me.BtnMinus.BackColor = System.Drawing.Color.LightSalmon
        Me.BtnMinus.Location = New System.Drawing.Point(119, 107)
        Me.BtnMinus.Name = "BtnMinus"
        Me.BtnMinus.Size = New System.Drawing.Size(12, 11)
        Me.BtnMinus.TabIndex = 104
        Me.BtnMinus.Text = "-"
        '
        'BtnPlus
        '
        Me.BtnPlus.BackColor = System.Drawing.Color.LightSalmon
        Me.BtnPlus.Location = New System.Drawing.Point(119, 96)
        Me.BtnPlus.Name = "BtnPlus"
        Me.BtnPlus.Size = New System.Drawing.Size(12, 11)
        Me.BtnPlus.TabIndex = 103
        Me.BtnPlus.Text = "+"
        '
        'i_cbWhere
        '
        Me.i_cbWhere.Enabled = False
        Me.i_cbWhere.Items.Add("주문등록")
        Me.i_cbWhere.Items.Add("매입등록")
        Me.i_cbWhere.Items.Add("매출등록")
        Me.i_cbWhere.Location = New System.Drawing.Point(32, 29)
        Me.i_cbWhere.Name = "i_cbWhere"
        Me.i_cbWhere.Size = New System.Drawing.Size(100, 23)
        Me.i_cbWhere.TabIndex = 26
        '
        'txtPDate
        '
        Me.txtPDate.Location = New System.Drawing.Point(133, 29)
        Me.txtPDate.Name = "txtPDate"
        Me.txtPDate.Size = New System.Drawing.Size(102, 23)
        Me.txtPDate.TabIndex = 23
        Me.txtPDate.Visible = False
        '
        'txtODate
        '
        Me.txtODate.Location = New System.Drawing.Point(32, 29)
        Me.txtODate.Name = "txtODate"
        Me.txtODate.Size = New System.Drawing.Size(100, 23)
        Me.txtODate.TabIndex = 24
        '
        'cbDate
        '
        Me.cbDate.Items.Add("수주")
        Me.cbDate.Items.Add("발주")
        Me.cbDate.Location = New System.Drawing.Point(185, 73)
        Me.cbDate.Name = "cbDate"
        Me.cbDate.Size = New System.Drawing.Size(50, 23)
        Me.cbDate.TabIndex = 25
        '
        'lblWhere
        '
        Me.lblWhere.Location = New System.Drawing.Point(4, 33)
        Me.lblWhere.Name = "lblWhere"
        Me.lblWhere.Size = New System.Drawing.Size(32, 16)
        Me.lblWhere.Text = "구분"
        '
        'cbStorage
        '
        Me.cbStorage.Location = New System.Drawing.Point(133, 29)
        Me.cbStorage.Name = "cbStorage"
        Me.cbStorage.Size = New System.Drawing.Size(102, 23)
        Me.cbStorage.TabIndex = 30
        Me.cbStorage.Visible = False
        '
        'txtCcode
        '
        Me.txtCcode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtCcode.Location = New System.Drawing.Point(101, 52)
        Me.txtCcode.Name = "txtCcode"
        Me.txtCcode.Size = New System.Drawing.Size(31, 21)
        Me.txtCcode.TabIndex = 31
        Me.txtCcode.Visible = False
        '
        'txtCName
        '
        Me.txtCName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtCName.Location = New System.Drawing.Point(32, 52)
        Me.txtCName.Name = "txtCName"
        Me.txtCName.Size = New System.Drawing.Size(100, 21)
        Me.txtCName.TabIndex = 32
        '
        'lblCname
        '
        Me.lblCname.Location = New System.Drawing.Point(4, 55)
        Me.lblCname.Name = "lblCname"
        Me.lblCname.Size = New System.Drawing.Size(32, 16)
        Me.lblCname.Text = "상호"
        '
        'txtPCode
        '
        Me.txtPCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtPCode.Location = New System.Drawing.Point(101, 74)
        Me.txtPCode.Name = "txtPCode"
        Me.txtPCode.Size = New System.Drawing.Size(31, 21)
        Me.txtPCode.TabIndex = 34
        Me.txtPCode.Visible = False
        '
        'txtQty
        '
        Me.txtQty.Location = New System.Drawing.Point(89, 96)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(29, 23)
        Me.txtQty.TabIndex = 36
        '
        'txtPNorm
        '
        Me.txtPNorm.Location = New System.Drawing.Point(149, 96)
        Me.txtPNorm.Name = "txtPNorm"
        Me.txtPNorm.Size = New System.Drawing.Size(86, 23)
        Me.txtPNorm.TabIndex = 38
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(134, 95)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(14, 24)
        Me.Label3.Text = "규격"
        '
        'txtPName
        '
        Me.txtPName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtPName.Location = New System.Drawing.Point(32, 74)
        Me.txtPName.Name = "txtPName"
        Me.txtPName.Size = New System.Drawing.Size(100, 21)
        Me.txtPName.TabIndex = 40
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(4, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 16)
        Me.Label2.Text = "상품"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Teal
        Me.Panel2.Controls.Add(Me.BtnSend2)
        Me.Panel2.Controls.Add(Me.BtnPnt2)
        Me.Panel2.Controls.Add(Me.BtnDel2)
        Me.Panel2.Controls.Add(Me.BtnSave2)
        Me.Panel2.Controls.Add(Me.BtnCls2)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Location = New System.Drawing.Point(4, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(232, 23)
        '
        'BtnSend2
        '
        Me.BtnSend2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnSend2.Location = New System.Drawing.Point(108, 1)
        Me.BtnSend2.Name = "BtnSend2"
        Me.BtnSend2.Size = New System.Drawing.Size(37, 21)
        Me.BtnSend2.TabIndex = 126
        Me.BtnSend2.Text = "전송"
        '
        'BtnPnt2
        '
        Me.BtnPnt2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnPnt2.Location = New System.Drawing.Point(146, 1)
        Me.BtnPnt2.Name = "BtnPnt2"
        Me.BtnPnt2.Size = New System.Drawing.Size(47, 21)
        Me.BtnPnt2.TabIndex = 124
        Me.BtnPnt2.Text = "영수증"
        '
        'BtnDel2
        '
        Me.BtnDel2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnDel2.Location = New System.Drawing.Point(70, 1)
        Me.BtnDel2.Name = "BtnDel2"
        Me.BtnDel2.Size = New System.Drawing.Size(37, 21)
        Me.BtnDel2.TabIndex = 123
        Me.BtnDel2.Text = "삭제"
        '
        'BtnSave2
        '
        Me.BtnSave2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnSave2.Location = New System.Drawing.Point(32, 1)
        Me.BtnSave2.Name = "BtnSave2"
        Me.BtnSave2.Size = New System.Drawing.Size(37, 21)
        Me.BtnSave2.TabIndex = 122
        Me.BtnSave2.Text = "저장"
        '
        'BtnCls2
        '
        Me.BtnCls2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnCls2.Location = New System.Drawing.Point(194, 1)
        Me.BtnCls2.Name = "BtnCls2"
        Me.BtnCls2.Size = New System.Drawing.Size(37, 21)
        Me.BtnCls2.TabIndex = 121
        Me.BtnCls2.Text = "닫기"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(2, 4)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 17)
        Me.Label12.Text = "등록"
        '
        'TxtPrice
        '
        Me.TxtPrice.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TxtPrice.Location = New System.Drawing.Point(32, 120)
        Me.TxtPrice.Name = "TxtPrice"
        Me.TxtPrice.Size = New System.Drawing.Size(86, 23)
        Me.TxtPrice.TabIndex = 168
        '
        'LabDan
        '
        Me.LabDan.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.LabDan.ForeColor = System.Drawing.Color.Blue
        Me.LabDan.Location = New System.Drawing.Point(118, 119)
        Me.LabDan.Name = "LabDan"
        Me.LabDan.Size = New System.Drawing.Size(16, 25)
        Me.LabDan.Text = "기본"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(4, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 16)
        Me.Label5.Text = "단가"
        '
        'btnPrice
        '
        Me.btnPrice.BackColor = System.Drawing.Color.PeachPuff
        Me.btnPrice.Location = New System.Drawing.Point(185, 52)
        Me.btnPrice.Name = "btnPrice"
        Me.btnPrice.Size = New System.Drawing.Size(50, 43)
        Me.btnPrice.TabIndex = 171
        Me.btnPrice.Text = "결제"
        Me.btnPrice.Visible = False
        '
        'TxtDC
        '
        Me.TxtDC.Location = New System.Drawing.Point(149, 120)
        Me.TxtDC.Name = "TxtDC"
        Me.TxtDC.Size = New System.Drawing.Size(86, 23)
        Me.TxtDC.TabIndex = 173
        '
        'LabDC
        '
        Me.LabDC.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.LabDC.Location = New System.Drawing.Point(134, 119)
        Me.LabDC.Name = "LabDC"
        Me.LabDC.Size = New System.Drawing.Size(16, 26)
        Me.LabDC.Text = "할인"
        '
        'TxtBoxQnt
        '
        Me.TxtBoxQnt.Location = New System.Drawing.Point(32, 96)
        Me.TxtBoxQnt.Name = "TxtBoxQnt"
        Me.TxtBoxQnt.Size = New System.Drawing.Size(29, 23)
        Me.TxtBoxQnt.TabIndex = 176
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(4, 100)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(32, 16)
        Me.Label24.Text = "박스"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(61, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 16)
        Me.Label4.Text = "낱개"
        '
        'PnlDel
        '
        Me.PnlDel.BackColor = System.Drawing.Color.White
        Me.PnlDel.Controls.Add(Me.PicDel)
        Me.PnlDel.Location = New System.Drawing.Point(34, 376)
        Me.PnlDel.Name = "PnlDel"
        Me.PnlDel.Size = New System.Drawing.Size(150, 42)
        Me.PnlDel.Visible = False
        '
        'PicDel
        '
        Me.PicDel.Image = CType(resources.GetObject("PicDel.Image"), System.Drawing.Image)
        Me.PicDel.Location = New System.Drawing.Point(0, 0)
        Me.PicDel.Name = "PicDel"
        Me.PicDel.Size = New System.Drawing.Size(150, 42)
        '
        'PnlSave
        '
        Me.PnlSave.BackColor = System.Drawing.Color.White
        Me.PnlSave.Controls.Add(Me.PicSave)
        Me.PnlSave.Location = New System.Drawing.Point(34, 424)
        Me.PnlSave.Name = "PnlSave"
        Me.PnlSave.Size = New System.Drawing.Size(150, 42)
        Me.PnlSave.Visible = False
        '
        'PicSave
        '
        Me.PicSave.Image = CType(resources.GetObject("PicSave.Image"), System.Drawing.Image)
        Me.PicSave.Location = New System.Drawing.Point(0, 0)
        Me.PicSave.Name = "PicSave"
        Me.PicSave.Size = New System.Drawing.Size(150, 42)
        '
        'pnlReceive
        '
        Me.pnlReceive.BackColor = System.Drawing.Color.White
        Me.pnlReceive.Controls.Add(Me.BtnPoint)
        Me.pnlReceive.Controls.Add(Me.BtnReceipt)
        Me.pnlReceive.Controls.Add(Me.Panel37)
        Me.pnlReceive.Controls.Add(Me.CmbCard2)
        Me.pnlReceive.Controls.Add(Me.CmbCashType2)
        Me.pnlReceive.Controls.Add(Me.Panel16)
        Me.pnlReceive.Controls.Add(Me.Panel9)
        Me.pnlReceive.Controls.Add(Me.Panel3)
        Me.pnlReceive.Controls.Add(Me.Panel5)
        Me.pnlReceive.Controls.Add(Me.Panel8)
        Me.pnlReceive.Controls.Add(Me.LabRecept)
        Me.pnlReceive.Controls.Add(Me.TxtIpDC)
        Me.pnlReceive.Controls.Add(Me.TxtIpMemo)
        Me.pnlReceive.Controls.Add(Me.TxtCusName)
        Me.pnlReceive.Controls.Add(Me.Panel1)
        Me.pnlReceive.Controls.Add(Me.BtnipSave)
        Me.pnlReceive.Controls.Add(Me.BtnipClose)
        Me.pnlReceive.Controls.Add(Me.Panel85)
        Me.pnlReceive.Controls.Add(Me.txtTotalm)
        Me.pnlReceive.Controls.Add(Me.txtInprice)
        Me.pnlReceive.Location = New System.Drawing.Point(738, 0)
        Me.pnlReceive.Name = "pnlReceive"
        Me.pnlReceive.Size = New System.Drawing.Size(240, 298)
        Me.pnlReceive.Visible = False
        '
        'BtnPoint
        '
        Me.BtnPoint.BackColor = System.Drawing.Color.SkyBlue
        Me.BtnPoint.Location = New System.Drawing.Point(5, 272)
        Me.BtnPoint.Name = "BtnPoint"
        Me.BtnPoint.Size = New System.Drawing.Size(55, 21)
        Me.BtnPoint.TabIndex = 185
        Me.BtnPoint.Text = "포인트"
        Me.BtnPoint.Visible = False
        '
        'BtnReceipt
        '
        Me.BtnReceipt.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnReceipt.Location = New System.Drawing.Point(121, 272)
        Me.BtnReceipt.Name = "BtnReceipt"
        Me.BtnReceipt.Size = New System.Drawing.Size(55, 21)
        Me.BtnReceipt.TabIndex = 175
        Me.BtnReceipt.Text = "영수증"
        '
        'Panel37
        '
        Me.Panel37.BackColor = System.Drawing.Color.Black
        Me.Panel37.Controls.Add(Me.Panel38)
        Me.Panel37.Location = New System.Drawing.Point(3, 53)
        Me.Panel37.Name = "Panel37"
        Me.Panel37.Size = New System.Drawing.Size(72, 21)
        '
        'Panel38
        '
        Me.Panel38.BackColor = System.Drawing.Color.FromArgb(192, 224, 255)
        Me.Panel38.Controls.Add(Me.Label23)
        Me.Panel38.Location = New System.Drawing.Point(1, 1)
        Me.Panel38.Name = "Panel38"
        Me.Panel38.Size = New System.Drawing.Size(70, 19)
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(9, 2)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(57, 14)
        Me.Label23.Text = "결제방법"
        '
        'CmbCard2
        '
        Me.CmbCard2.Location = New System.Drawing.Point(131, 53)
        Me.CmbCard2.Name = "CmbCard2"
        Me.CmbCard2.Size = New System.Drawing.Size(105, 23)
        Me.CmbCard2.TabIndex = 166
        Me.CmbCard2.Visible = False
        '
        'CmbCashType2
        '
        Me.CmbCashType2.Location = New System.Drawing.Point(77, 53)
        Me.CmbCashType2.Name = "CmbCashType2"
        Me.CmbCashType2.Size = New System.Drawing.Size(52, 23)
        Me.CmbCashType2.TabIndex = 165
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.Black
        Me.Panel16.Controls.Add(Me.Panel17)
        Me.Panel16.Location = New System.Drawing.Point(3, 122)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(72, 21)
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.FromArgb(192, 224, 255)
        Me.Panel17.Controls.Add(Me.Label19)
        Me.Panel17.Location = New System.Drawing.Point(1, 1)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(70, 19)
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(9, 2)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(59, 14)
        Me.Label19.Text = "메모"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.Black
        Me.Panel9.Controls.Add(Me.Panel10)
        Me.Panel9.Location = New System.Drawing.Point(3, 99)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(72, 21)
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(192, 224, 255)
        Me.Panel10.Controls.Add(Me.Label14)
        Me.Panel10.Location = New System.Drawing.Point(1, 1)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(70, 19)
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(9, 2)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 14)
        Me.Label14.Text = "할인액"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Black
        Me.Panel3.Controls.Add(Me.Panel7)
        Me.Panel3.Location = New System.Drawing.Point(3, 76)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(72, 21)
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(192, 224, 255)
        Me.Panel7.Controls.Add(Me.Label13)
        Me.Panel7.Location = New System.Drawing.Point(1, 1)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(70, 19)
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(9, 2)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 14)
        Me.Label13.Text = "입금액"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Black
        Me.Panel5.Controls.Add(Me.Panel11)
        Me.Panel5.Location = New System.Drawing.Point(3, 30)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(72, 21)
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.FromArgb(192, 224, 255)
        Me.Panel11.Controls.Add(Me.Label20)
        Me.Panel11.Location = New System.Drawing.Point(1, 1)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(70, 19)
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(9, 2)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(59, 14)
        Me.Label20.Text = "거래처명"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.Black
        Me.Panel8.Controls.Add(Me.Panel24)
        Me.Panel8.Location = New System.Drawing.Point(4, 248)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(72, 21)
        '
        'Panel24
        '
        Me.Panel24.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
        Me.Panel24.Controls.Add(Me.Label25)
        Me.Panel24.Location = New System.Drawing.Point(1, 1)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(70, 19)
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(3, 2)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(60, 14)
        Me.Label25.Text = "총입금액"
        '
        'LabRecept
        '
        Me.LabRecept.ForeColor = System.Drawing.Color.FromArgb(0, 64, 192)
        Me.LabRecept.Location = New System.Drawing.Point(4, 231)
        Me.LabRecept.Name = "LabRecept"
        Me.LabRecept.Size = New System.Drawing.Size(228, 14)
        Me.LabRecept.Text = "※ XXX 거래처의 금일 입금 내역"
        '
        'TxtIpDC
        '
        Me.TxtIpDC.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TxtIpDC.Location = New System.Drawing.Point(77, 99)
        Me.TxtIpDC.Name = "TxtIpDC"
        Me.TxtIpDC.Size = New System.Drawing.Size(159, 21)
        Me.TxtIpDC.TabIndex = 134
        '
        'TxtIpMemo
        '
        Me.TxtIpMemo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TxtIpMemo.Location = New System.Drawing.Point(77, 122)
        Me.TxtIpMemo.MaxLength = 49
        Me.TxtIpMemo.Name = "TxtIpMemo"
        Me.TxtIpMemo.Size = New System.Drawing.Size(159, 21)
        Me.TxtIpMemo.TabIndex = 132
        '
        'TxtCusName
        '
        Me.TxtCusName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TxtCusName.Location = New System.Drawing.Point(77, 30)
        Me.TxtCusName.Name = "TxtCusName"
        Me.TxtCusName.Size = New System.Drawing.Size(159, 21)
        Me.TxtCusName.TabIndex = 52
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Teal
        Me.Panel1.Controls.Add(Me.DGReceive)
        Me.Panel1.Location = New System.Drawing.Point(3, 145)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(233, 85)
        '
        'DGReceive
        '
        Me.DGReceive.BackgroundColor = System.Drawing.Color.White
        Me.DGReceive.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.DGReceive.Location = New System.Drawing.Point(2, 2)
        Me.DGReceive.Name = "DGReceive"
        Me.DGReceive.Size = New System.Drawing.Size(229, 81)
        Me.DGReceive.TabIndex = 3
        '
        'BtnipSave
        '
        Me.BtnipSave.BackColor = System.Drawing.Color.SkyBlue
        Me.BtnipSave.Location = New System.Drawing.Point(63, 272)
        Me.BtnipSave.Name = "BtnipSave"
        Me.BtnipSave.Size = New System.Drawing.Size(55, 21)
        Me.BtnipSave.TabIndex = 36
        Me.BtnipSave.Text = "입금"
        '
        'BtnipClose
        '
        Me.BtnipClose.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnipClose.Location = New System.Drawing.Point(179, 272)
        Me.BtnipClose.Name = "BtnipClose"
        Me.BtnipClose.Size = New System.Drawing.Size(55, 21)
        Me.BtnipClose.TabIndex = 35
        Me.BtnipClose.Text = "닫기"
        '
        'Panel85
        '
        Me.Panel85.BackColor = System.Drawing.Color.Teal
        Me.Panel85.Controls.Add(Me.BtnipClose2)
        Me.Panel85.Controls.Add(Me.Label75)
        Me.Panel85.Location = New System.Drawing.Point(4, 3)
        Me.Panel85.Name = "Panel85"
        Me.Panel85.Size = New System.Drawing.Size(232, 23)
        '
        'BtnipClose2
        '
        Me.BtnipClose2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnipClose2.Location = New System.Drawing.Point(184, 1)
        Me.BtnipClose2.Name = "BtnipClose2"
        Me.BtnipClose2.Size = New System.Drawing.Size(46, 21)
        Me.BtnipClose2.TabIndex = 44
        Me.BtnipClose2.Text = "닫기"
        '
        'Label75
        '
        Me.Label75.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label75.ForeColor = System.Drawing.Color.White
        Me.Label75.Location = New System.Drawing.Point(58, 4)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(81, 17)
        Me.Label75.Text = "입 금 관 리"
        '
        'txtTotalm
        '
        Me.txtTotalm.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtTotalm.Location = New System.Drawing.Point(78, 248)
        Me.txtTotalm.Name = "txtTotalm"
        Me.txtTotalm.Size = New System.Drawing.Size(158, 21)
        Me.txtTotalm.TabIndex = 19
        '
        'txtInprice
        '
        Me.txtInprice.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtInprice.Location = New System.Drawing.Point(77, 76)
        Me.txtInprice.Name = "txtInprice"
        Me.txtInprice.Size = New System.Drawing.Size(159, 21)
        Me.txtInprice.TabIndex = 5
        '
        'PnlSelect
        '
        Me.PnlSelect.BackColor = System.Drawing.Color.White
        Me.PnlSelect.Controls.Add(Me.PicSelect)
        Me.PnlSelect.Location = New System.Drawing.Point(34, 472)
        Me.PnlSelect.Name = "PnlSelect"
        Me.PnlSelect.Size = New System.Drawing.Size(150, 42)
        Me.PnlSelect.Visible = False
        '
        'PicSelect
        '
        Me.PicSelect.Image = CType(resources.GetObject("PicSelect.Image"), System.Drawing.Image)
        Me.PicSelect.Location = New System.Drawing.Point(0, 0)
        Me.PicSelect.Name = "PicSelect"
        Me.PicSelect.Size = New System.Drawing.Size(150, 42)
        '
        'BtnCancle
        '
        Me.BtnCancle.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnCancle.Location = New System.Drawing.Point(122, 272)
        Me.BtnCancle.Name = "BtnCancle"
        Me.BtnCancle.Size = New System.Drawing.Size(57, 21)
        Me.BtnCancle.TabIndex = 202
        Me.BtnCancle.Text = "반품"
        '
        'FrmInput
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(986, 609)
        Me.Controls.Add(Me.PnlSelect)
        Me.Controls.Add(Me.PnlDel)
        Me.Controls.Add(Me.PnlSave)
        Me.Controls.Add(Me.pnlReceive)
        Me.Controls.Add(Me.pnlProduct)
        Me.Controls.Add(Me.pnlCustomer)
        Me.Controls.Add(Me.PnlTrade)
        Me.Controls.Add(Me.pnlPrint)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Name = "FrmInput"
        Me.Text = "주문등록"
        Me.pnlProduct.ResumeLayout(False)
        Me.Panel82.ResumeLayout(False)
        Me.Panel81.ResumeLayout(False)
        Me.pnlPrint.ResumeLayout(False)
        Me.pnlCustomer.ResumeLayout(False)
        Me.Panel80.ResumeLayout(False)
        Me.Panel79.ResumeLayout(False)
        Me.PnlTrade.ResumeLayout(False)
        Me.Panel18.ResumeLayout(False)
        Me.Panel20.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.PnlDel.ResumeLayout(False)
        Me.PnlSave.ResumeLayout(False)
        Me.pnlReceive.ResumeLayout(False)
        Me.Panel37.ResumeLayout(False)
        Me.Panel38.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.Panel17.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel24.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel85.ResumeLayout(False)
        Me.PnlSelect.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
