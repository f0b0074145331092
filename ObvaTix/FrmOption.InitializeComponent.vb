Partial Class FrmOption
    Inherits System.Windows.Forms.Form

    'Windows Form 디자이너와 함께 필요합니다.

    'Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOption))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.pnlBuySell = New System.Windows.Forms.Panel
        Me.Panel25 = New System.Windows.Forms.Panel
        Me.ChkProBunru = New System.Windows.Forms.CheckBox
        Me.ChkAddQnt = New System.Windows.Forms.CheckBox
        Me.ChkJuBuy = New System.Windows.Forms.CheckBox
        Me.ChkSPPrice = New System.Windows.Forms.CheckBox
        Me.ChkStockMsg = New System.Windows.Forms.CheckBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Panel22 = New System.Windows.Forms.Panel
        Me.Label20 = New System.Windows.Forms.Label
        Me.Panel23 = New System.Windows.Forms.Panel
        Me.Panel24 = New System.Windows.Forms.Panel
        Me.ChkJego = New System.Windows.Forms.CheckBox
        Me.CmbStore = New System.Windows.Forms.ComboBox
        Me.CmbDCKind = New System.Windows.Forms.ComboBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.ChkBoxUse = New System.Windows.Forms.CheckBox
        Me.ChkChargeCus = New System.Windows.Forms.CheckBox
        Me.ChkMultyPrice = New System.Windows.Forms.CheckBox
        Me.chkStartSave = New System.Windows.Forms.CheckBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.cmbBasicNum = New System.Windows.Forms.ComboBox
        Me.BtnOptSave_Buy = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.BtnOptSave_Buy2 = New System.Windows.Forms.Button
        Me.btnOptionClose12 = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.btnOptionClose1 = New System.Windows.Forms.Button
        Me.pnlPrint = New System.Windows.Forms.Panel
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.Panel26 = New System.Windows.Forms.Panel
        Me.Label23 = New System.Windows.Forms.Label
        Me.Panel27 = New System.Windows.Forms.Panel
        Me.Panel28 = New System.Windows.Forms.Panel
        Me.ChkPrtPointVeiw = New System.Windows.Forms.CheckBox
        Me.ChkPrtTotalCnt = New System.Windows.Forms.CheckBox
        Me.ChkPrtTotalVeiw = New System.Windows.Forms.CheckBox
        Me.ChkPrtSainVeiw = New System.Windows.Forms.CheckBox
        Me.ChkPrtNowMisuVeiw = New System.Windows.Forms.CheckBox
        Me.ChkPrtOldMisuVeiw = New System.Windows.Forms.CheckBox
        Me.ChkPrtToipVeiw = New System.Windows.Forms.CheckBox
        Me.ChkPrtBatVeiw = New System.Windows.Forms.CheckBox
        Me.ChkPrtGongVeiw = New System.Windows.Forms.CheckBox
        Me.ChkPrtDateVeiw = New System.Windows.Forms.CheckBox
        Me.ChkPrtTitleVeiw = New System.Windows.Forms.CheckBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Panel19 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel20 = New System.Windows.Forms.Panel
        Me.Panel21 = New System.Windows.Forms.Panel
        Me.CmbPrintNum = New System.Windows.Forms.ComboBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.CmbPrintBlank = New System.Windows.Forms.ComboBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtPrintTitle = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.chkFont = New System.Windows.Forms.CheckBox
        Me.chkPpreview = New System.Windows.Forms.CheckBox
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel17 = New System.Windows.Forms.Panel
        Me.Panel18 = New System.Windows.Forms.Panel
        Me.Label29 = New System.Windows.Forms.Label
        Me.TxtPrintMemo = New System.Windows.Forms.TextBox
        Me.Panel33 = New System.Windows.Forms.Panel
        Me.Label43 = New System.Windows.Forms.Label
        Me.Panel34 = New System.Windows.Forms.Panel
        Me.Panel35 = New System.Windows.Forms.Panel
        Me.m_cboCtrlSetPrinter = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.m_cboCtrlProtocol = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.m_cboCtrlBaud = New System.Windows.Forms.ComboBox
        Me.m_cboCtrlSetPort = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.BtnOptSave_Print = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.BtnOptSave_Print2 = New System.Windows.Forms.Button
        Me.btnOptionClose22 = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.btnOptionClose2 = New System.Windows.Forms.Button
        Me.pnlEtcOpt = New System.Windows.Forms.Panel
        Me.BtnOptSave_Etc = New System.Windows.Forms.Button
        Me.ChkKeyNum = New System.Windows.Forms.CheckBox
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.BtnOptSave_Etc2 = New System.Windows.Forms.Button
        Me.btnOptionClose32 = New System.Windows.Forms.Button
        Me.Label26 = New System.Windows.Forms.Label
        Me.ChkKeyBoard = New System.Windows.Forms.CheckBox
        Me.btnOptionClose3 = New System.Windows.Forms.Button
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.PnlOption = New System.Windows.Forms.Panel
        Me.BtnOptCard = New System.Windows.Forms.Button
        Me.btnEtcOpt = New System.Windows.Forms.Button
        Me.btnPritenOpt = New System.Windows.Forms.Button
        Me.btnBuySellOpt = New System.Windows.Forms.Button
        Me.BtnCloseOpt = New System.Windows.Forms.Button
        Me.Panel78 = New System.Windows.Forms.Panel
        Me.BtnCloseOpt2 = New System.Windows.Forms.Button
        Me.Label65 = New System.Windows.Forms.Label
        Me.PnlOptionCard = New System.Windows.Forms.Panel
        Me.BtnOptSave = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label19 = New System.Windows.Forms.Label
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.TxtCardMemo = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.CmbPrtNO = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtDanNO = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label12 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.CmbPrtKind = New System.Windows.Forms.ComboBox
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Label13 = New System.Windows.Forms.Label
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.CmbCardKind = New System.Windows.Forms.ComboBox
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.BtnOptSave2 = New System.Windows.Forms.Button
        Me.BtnOptClose2 = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.BtnOptClose = New System.Windows.Forms.Button
        Me.PnlSave = New System.Windows.Forms.Panel
        Me.PicSave = New System.Windows.Forms.PictureBox
        Me.Timer1 = New System.Windows.Forms.Timer
        Me.DGOptions = New System.Windows.Forms.DataGrid
        Me.pnlBuySell.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlPrint.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel26.SuspendLayout()
        Me.Panel27.SuspendLayout()
        Me.Panel28.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel33.SuspendLayout()
        Me.Panel34.SuspendLayout()
        Me.Panel35.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlEtcOpt.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.PnlOption.SuspendLayout()
        Me.Panel78.SuspendLayout()
        Me.PnlOptionCard.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.PnlSave.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem2)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem3)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "환경설정"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "키보드"
        '
        'MenuItem3
        '
        Me.MenuItem3.Text = "닫기"
        '
        'pnlBuySell
        '
        Me.pnlBuySell.BackColor = System.Drawing.Color.White
        Me.pnlBuySell.Controls.Add(Me.Panel25)
        Me.pnlBuySell.Controls.Add(Me.BtnOptSave_Buy)
        Me.pnlBuySell.Controls.Add(Me.Panel2)
        Me.pnlBuySell.Controls.Add(Me.btnOptionClose1)
        Me.pnlBuySell.Location = New System.Drawing.Point(738, 3)
        Me.pnlBuySell.Name = "pnlBuySell"
        Me.pnlBuySell.Size = New System.Drawing.Size(240, 308)
        Me.pnlBuySell.Visible = False
        '
        'Panel25
        '
        Me.Panel25.AutoScroll = True
        Me.Panel25.BackColor = System.Drawing.Color.White
        Me.Panel25.Controls.Add(Me.ChkProBunru)
        Me.Panel25.Controls.Add(Me.ChkAddQnt)
        Me.Panel25.Controls.Add(Me.ChkJuBuy)
        Me.Panel25.Controls.Add(Me.ChkSPPrice)
        Me.Panel25.Controls.Add(Me.ChkStockMsg)
        Me.Panel25.Controls.Add(Me.Label16)
        Me.Panel25.Controls.Add(Me.Panel22)
        Me.Panel25.Controls.Add(Me.Panel23)
        Me.Panel25.Controls.Add(Me.CmbDCKind)
        Me.Panel25.Controls.Add(Me.Label34)
        Me.Panel25.Controls.Add(Me.ChkBoxUse)
        Me.Panel25.Controls.Add(Me.ChkChargeCus)
        Me.Panel25.Controls.Add(Me.ChkMultyPrice)
        Me.Panel25.Controls.Add(Me.chkStartSave)
        Me.Panel25.Controls.Add(Me.Label22)
        Me.Panel25.Controls.Add(Me.cmbBasicNum)
        Me.Panel25.Location = New System.Drawing.Point(2, 26)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(237, 242)
        '
        'ChkProBunru
        '
        Me.ChkProBunru.Location = New System.Drawing.Point(9, 253)
        Me.ChkProBunru.Name = "ChkProBunru"
        Me.ChkProBunru.Size = New System.Drawing.Size(195, 17)
        Me.ChkProBunru.TabIndex = 111
        Me.ChkProBunru.Text = "상품 소분류 사용"
        '
        'ChkAddQnt
        '
        Me.ChkAddQnt.Location = New System.Drawing.Point(9, 229)
        Me.ChkAddQnt.Name = "ChkAddQnt"
        Me.ChkAddQnt.Size = New System.Drawing.Size(195, 17)
        Me.ChkAddQnt.TabIndex = 105
        Me.ChkAddQnt.Text = "등록처리 시 수량 누적 사용"
        '
        'ChkJuBuy
        '
        Me.ChkJuBuy.Location = New System.Drawing.Point(9, 205)
        Me.ChkJuBuy.Name = "ChkJuBuy"
        Me.ChkJuBuy.Size = New System.Drawing.Size(201, 17)
        Me.ChkJuBuy.TabIndex = 99
        Me.ChkJuBuy.Text = "주 매입처 자동 등록 사용"
        '
        'ChkSPPrice
        '
        Me.ChkSPPrice.Location = New System.Drawing.Point(9, 182)
        Me.ChkSPPrice.Name = "ChkSPPrice"
        Me.ChkSPPrice.Size = New System.Drawing.Size(208, 17)
        Me.ChkSPPrice.TabIndex = 93
        Me.ChkSPPrice.Text = "PDA 처리 단가 특별단가로 지정"
        '
        'ChkStockMsg
        '
        Me.ChkStockMsg.Location = New System.Drawing.Point(9, 159)
        Me.ChkStockMsg.Name = "ChkStockMsg"
        Me.ChkStockMsg.Size = New System.Drawing.Size(201, 17)
        Me.ChkStockMsg.TabIndex = 87
        Me.ChkStockMsg.Text = "재고부족 메시지 사용"
        '
        'Label16
        '
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(4, 426)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(211, 16)
        Me.Label16.Text = "www.vendor.example"
        '
        'Panel22
        '
        Me.Panel22.BackColor = System.Drawing.Color.White
        Me.Panel22.Controls.Add(Me.Label20)
        Me.Panel22.Location = New System.Drawing.Point(16, 279)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(67, 21)
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label20.Location = New System.Drawing.Point(3, 3)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(63, 15)
        Me.Label20.Text = "관리창고"
        '
        'Panel23
        '
        Me.Panel23.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel23.Controls.Add(Me.Panel24)
        Me.Panel23.Location = New System.Drawing.Point(4, 287)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(216, 74)
        '
        'Panel24
        '
        Me.Panel24.BackColor = System.Drawing.Color.White
        Me.Panel24.Controls.Add(Me.ChkJego)
        Me.Panel24.Controls.Add(Me.CmbStore)
        Me.Panel24.Location = New System.Drawing.Point(3, 3)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(210, 68)
        '
        'ChkJego
        '
        Me.ChkJego.Location = New System.Drawing.Point(13, 43)
        Me.ChkJego.Name = "ChkJego"
        Me.ChkJego.Size = New System.Drawing.Size(185, 17)
        Me.ChkJego.TabIndex = 79
        Me.ChkJego.Text = "재고가 있는 상품만 검색"
        '
        'CmbStore
        '
        Me.CmbStore.Location = New System.Drawing.Point(8, 14)
        Me.CmbStore.Name = "CmbStore"
        Me.CmbStore.Size = New System.Drawing.Size(195, 23)
        Me.CmbStore.TabIndex = 78
        '
        'CmbDCKind
        '
        Me.CmbDCKind.Location = New System.Drawing.Point(87, 36)
        Me.CmbDCKind.Name = "CmbDCKind"
        Me.CmbDCKind.Size = New System.Drawing.Size(124, 23)
        Me.CmbDCKind.TabIndex = 82
        '
        'Label34
        '
        Me.Label34.ForeColor = System.Drawing.Color.Blue
        Me.Label34.Location = New System.Drawing.Point(6, 38)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(88, 21)
        Me.Label34.Text = "◎ 할인방식 :"
        '
        'ChkBoxUse
        '
        Me.ChkBoxUse.Location = New System.Drawing.Point(9, 136)
        Me.ChkBoxUse.Name = "ChkBoxUse"
        Me.ChkBoxUse.Size = New System.Drawing.Size(195, 17)
        Me.ChkBoxUse.TabIndex = 81
        Me.ChkBoxUse.Text = "등록처리 시 박스 사용"
        '
        'ChkChargeCus
        '
        Me.ChkChargeCus.Location = New System.Drawing.Point(9, 113)
        Me.ChkChargeCus.Name = "ChkChargeCus"
        Me.ChkChargeCus.Size = New System.Drawing.Size(201, 17)
        Me.ChkChargeCus.TabIndex = 80
        Me.ChkChargeCus.Text = "담당자별 거래처 검색 사용"
        '
        'ChkMultyPrice
        '
        Me.ChkMultyPrice.Location = New System.Drawing.Point(9, 90)
        Me.ChkMultyPrice.Name = "ChkMultyPrice"
        Me.ChkMultyPrice.Size = New System.Drawing.Size(201, 17)
        Me.ChkMultyPrice.TabIndex = 79
        Me.ChkMultyPrice.Text = "매입/매출 시 다중단가 사용"
        '
        'chkStartSave
        '
        Me.chkStartSave.Location = New System.Drawing.Point(9, 67)
        Me.chkStartSave.Name = "chkStartSave"
        Me.chkStartSave.Size = New System.Drawing.Size(201, 17)
        Me.chkStartSave.TabIndex = 78
        Me.chkStartSave.Text = "상품검색 후 바로 저장 사용"
        '
        'Label22
        '
        Me.Label22.ForeColor = System.Drawing.Color.Blue
        Me.Label22.Location = New System.Drawing.Point(6, 11)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(154, 21)
        Me.Label22.Text = "◎ 매입/매출 기본 수량 : "
        '
        'cmbBasicNum
        '
        Me.cmbBasicNum.Location = New System.Drawing.Point(161, 8)
        Me.cmbBasicNum.Name = "cmbBasicNum"
        Me.cmbBasicNum.Size = New System.Drawing.Size(50, 23)
        Me.cmbBasicNum.TabIndex = 77
        '
        'BtnOptSave_Buy
        '
        Me.BtnOptSave_Buy.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnOptSave_Buy.Location = New System.Drawing.Point(124, 272)
        Me.BtnOptSave_Buy.Name = "BtnOptSave_Buy"
        Me.BtnOptSave_Buy.Size = New System.Drawing.Size(54, 21)
        Me.BtnOptSave_Buy.TabIndex = 59
        Me.BtnOptSave_Buy.Text = "저장"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel2.Controls.Add(Me.BtnOptSave_Buy2)
        Me.Panel2.Controls.Add(Me.btnOptionClose12)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Location = New System.Drawing.Point(4, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(232, 23)
        '
        'BtnOptSave_Buy2
        '
        Me.BtnOptSave_Buy2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnOptSave_Buy2.Location = New System.Drawing.Point(122, 1)
        Me.BtnOptSave_Buy2.Name = "BtnOptSave_Buy2"
        Me.BtnOptSave_Buy2.Size = New System.Drawing.Size(54, 21)
        Me.BtnOptSave_Buy2.TabIndex = 60
        Me.BtnOptSave_Buy2.Text = "저장"
        '
        'btnOptionClose12
        '
        Me.btnOptionClose12.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnOptionClose12.Location = New System.Drawing.Point(177, 1)
        Me.btnOptionClose12.Name = "btnOptionClose12"
        Me.btnOptionClose12.Size = New System.Drawing.Size(54, 21)
        Me.btnOptionClose12.TabIndex = 30
        Me.btnOptionClose12.Text = "닫기"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(2, 4)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(147, 17)
        Me.Label15.Text = "매입/매출 관련 옵션"
        '
        'btnOptionClose1
        '
        Me.btnOptionClose1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnOptionClose1.Location = New System.Drawing.Point(181, 272)
        Me.btnOptionClose1.Name = "btnOptionClose1"
        Me.btnOptionClose1.Size = New System.Drawing.Size(54, 21)
        Me.btnOptionClose1.TabIndex = 3
        Me.btnOptionClose1.Text = "닫기"
        '
        'pnlPrint
        '
        Me.pnlPrint.BackColor = System.Drawing.Color.White
        Me.pnlPrint.Controls.Add(Me.Panel10)
        Me.pnlPrint.Controls.Add(Me.BtnOptSave_Print)
        Me.pnlPrint.Controls.Add(Me.Panel1)
        Me.pnlPrint.Controls.Add(Me.btnOptionClose2)
        Me.pnlPrint.Location = New System.Drawing.Point(492, 0)
        Me.pnlPrint.Name = "pnlPrint"
        Me.pnlPrint.Size = New System.Drawing.Size(240, 311)
        Me.pnlPrint.Visible = False
        '
        'Panel10
        '
        Me.Panel10.AutoScroll = True
        Me.Panel10.BackColor = System.Drawing.Color.White
        Me.Panel10.Controls.Add(Me.Panel26)
        Me.Panel10.Controls.Add(Me.Panel27)
        Me.Panel10.Controls.Add(Me.Panel19)
        Me.Panel10.Controls.Add(Me.Panel20)
        Me.Panel10.Controls.Add(Me.Panel16)
        Me.Panel10.Controls.Add(Me.Panel17)
        Me.Panel10.Controls.Add(Me.Panel33)
        Me.Panel10.Controls.Add(Me.Panel34)
        Me.Panel10.Controls.Add(Me.Label18)
        Me.Panel10.Location = New System.Drawing.Point(2, 27)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(237, 241)
        '
        'Panel26
        '
        Me.Panel26.BackColor = System.Drawing.Color.White
        Me.Panel26.Controls.Add(Me.Label23)
        Me.Panel26.Location = New System.Drawing.Point(16, 409)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(68, 21)
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label23.Location = New System.Drawing.Point(2, 3)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(63, 15)
        Me.Label23.Text = "양식 설정"
        '
        'Panel27
        '
        Me.Panel27.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel27.Controls.Add(Me.Panel28)
        Me.Panel27.Location = New System.Drawing.Point(4, 417)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(216, 271)
        '
        'Panel28
        '
        Me.Panel28.BackColor = System.Drawing.Color.White
        Me.Panel28.Controls.Add(Me.ChkPrtPointVeiw)
        Me.Panel28.Controls.Add(Me.ChkPrtTotalCnt)
        Me.Panel28.Controls.Add(Me.ChkPrtTotalVeiw)
        Me.Panel28.Controls.Add(Me.ChkPrtSainVeiw)
        Me.Panel28.Controls.Add(Me.ChkPrtNowMisuVeiw)
        Me.Panel28.Controls.Add(Me.ChkPrtOldMisuVeiw)
        Me.Panel28.Controls.Add(Me.ChkPrtToipVeiw)
        Me.Panel28.Controls.Add(Me.ChkPrtBatVeiw)
        Me.Panel28.Controls.Add(Me.ChkPrtGongVeiw)
        Me.Panel28.Controls.Add(Me.ChkPrtDateVeiw)
        Me.Panel28.Controls.Add(Me.ChkPrtTitleVeiw)
        Me.Panel28.Controls.Add(Me.Label24)
        Me.Panel28.Location = New System.Drawing.Point(3, 3)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(210, 264)
        '
        'ChkPrtPointVeiw
        '
        Me.ChkPrtPointVeiw.Checked = True
        Me.ChkPrtPointVeiw.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPrtPointVeiw.Location = New System.Drawing.Point(8, 157)
        Me.ChkPrtPointVeiw.Name = "ChkPrtPointVeiw"
        Me.ChkPrtPointVeiw.Size = New System.Drawing.Size(130, 19)
        Me.ChkPrtPointVeiw.TabIndex = 67
        Me.ChkPrtPointVeiw.Text = "누적포인트"
        '
        'ChkPrtTotalCnt
        '
        Me.ChkPrtTotalCnt.Checked = True
        Me.ChkPrtTotalCnt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPrtTotalCnt.Location = New System.Drawing.Point(8, 115)
        Me.ChkPrtTotalCnt.Name = "ChkPrtTotalCnt"
        Me.ChkPrtTotalCnt.Size = New System.Drawing.Size(130, 19)
        Me.ChkPrtTotalCnt.TabIndex = 65
        Me.ChkPrtTotalCnt.Text = "총수량합계"
        '
        'ChkPrtTotalVeiw
        '
        Me.ChkPrtTotalVeiw.Checked = True
        Me.ChkPrtTotalVeiw.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPrtTotalVeiw.Location = New System.Drawing.Point(8, 136)
        Me.ChkPrtTotalVeiw.Name = "ChkPrtTotalVeiw"
        Me.ChkPrtTotalVeiw.Size = New System.Drawing.Size(130, 19)
        Me.ChkPrtTotalVeiw.TabIndex = 64
        Me.ChkPrtTotalVeiw.Text = "합계"
        '
        'ChkPrtSainVeiw
        '
        Me.ChkPrtSainVeiw.Checked = True
        Me.ChkPrtSainVeiw.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPrtSainVeiw.Location = New System.Drawing.Point(8, 241)
        Me.ChkPrtSainVeiw.Name = "ChkPrtSainVeiw"
        Me.ChkPrtSainVeiw.Size = New System.Drawing.Size(130, 19)
        Me.ChkPrtSainVeiw.TabIndex = 62
        Me.ChkPrtSainVeiw.Text = "서명"
        '
        'ChkPrtNowMisuVeiw
        '
        Me.ChkPrtNowMisuVeiw.Checked = True
        Me.ChkPrtNowMisuVeiw.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPrtNowMisuVeiw.Location = New System.Drawing.Point(8, 220)
        Me.ChkPrtNowMisuVeiw.Name = "ChkPrtNowMisuVeiw"
        Me.ChkPrtNowMisuVeiw.Size = New System.Drawing.Size(130, 19)
        Me.ChkPrtNowMisuVeiw.TabIndex = 61
        Me.ChkPrtNowMisuVeiw.Text = "현 미수액"
        '
        'ChkPrtOldMisuVeiw
        '
        Me.ChkPrtOldMisuVeiw.Checked = True
        Me.ChkPrtOldMisuVeiw.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPrtOldMisuVeiw.Location = New System.Drawing.Point(8, 199)
        Me.ChkPrtOldMisuVeiw.Name = "ChkPrtOldMisuVeiw"
        Me.ChkPrtOldMisuVeiw.Size = New System.Drawing.Size(130, 19)
        Me.ChkPrtOldMisuVeiw.TabIndex = 60
        Me.ChkPrtOldMisuVeiw.Text = "전 미수액"
        '
        'ChkPrtToipVeiw
        '
        Me.ChkPrtToipVeiw.Checked = True
        Me.ChkPrtToipVeiw.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPrtToipVeiw.Location = New System.Drawing.Point(8, 178)
        Me.ChkPrtToipVeiw.Name = "ChkPrtToipVeiw"
        Me.ChkPrtToipVeiw.Size = New System.Drawing.Size(130, 19)
        Me.ChkPrtToipVeiw.TabIndex = 59
        Me.ChkPrtToipVeiw.Text = "당일입금액"
        '
        'ChkPrtBatVeiw
        '
        Me.ChkPrtBatVeiw.Checked = True
        Me.ChkPrtBatVeiw.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPrtBatVeiw.Location = New System.Drawing.Point(8, 94)
        Me.ChkPrtBatVeiw.Name = "ChkPrtBatVeiw"
        Me.ChkPrtBatVeiw.Size = New System.Drawing.Size(130, 19)
        Me.ChkPrtBatVeiw.TabIndex = 58
        Me.ChkPrtBatVeiw.Text = "공급받는자"
        '
        'ChkPrtGongVeiw
        '
        Me.ChkPrtGongVeiw.Checked = True
        Me.ChkPrtGongVeiw.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPrtGongVeiw.Location = New System.Drawing.Point(8, 73)
        Me.ChkPrtGongVeiw.Name = "ChkPrtGongVeiw"
        Me.ChkPrtGongVeiw.Size = New System.Drawing.Size(130, 19)
        Me.ChkPrtGongVeiw.TabIndex = 57
        Me.ChkPrtGongVeiw.Text = "공급자"
        '
        'ChkPrtDateVeiw
        '
        Me.ChkPrtDateVeiw.Checked = True
        Me.ChkPrtDateVeiw.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPrtDateVeiw.Location = New System.Drawing.Point(8, 52)
        Me.ChkPrtDateVeiw.Name = "ChkPrtDateVeiw"
        Me.ChkPrtDateVeiw.Size = New System.Drawing.Size(130, 19)
        Me.ChkPrtDateVeiw.TabIndex = 56
        Me.ChkPrtDateVeiw.Text = "발행일시"
        '
        'ChkPrtTitleVeiw
        '
        Me.ChkPrtTitleVeiw.Checked = True
        Me.ChkPrtTitleVeiw.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPrtTitleVeiw.Location = New System.Drawing.Point(8, 31)
        Me.ChkPrtTitleVeiw.Name = "ChkPrtTitleVeiw"
        Me.ChkPrtTitleVeiw.Size = New System.Drawing.Size(130, 19)
        Me.ChkPrtTitleVeiw.TabIndex = 55
        Me.ChkPrtTitleVeiw.Text = "제목"
        '
        'Label24
        '
        Me.Label24.ForeColor = System.Drawing.Color.Red
        Me.Label24.Location = New System.Drawing.Point(8, 14)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(196, 17)
        Me.Label24.Text = "※ 양식에 포함할 내역을 선택"
        '
        'Panel19
        '
        Me.Panel19.BackColor = System.Drawing.Color.White
        Me.Panel19.Controls.Add(Me.Label2)
        Me.Panel19.Location = New System.Drawing.Point(16, 241)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(38, 21)
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(3, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 15)
        Me.Label2.Text = "기타"
        '
        'Panel20
        '
        Me.Panel20.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel20.Controls.Add(Me.Panel21)
        Me.Panel20.Location = New System.Drawing.Point(4, 249)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(216, 153)
        '
        'Panel21
        '
        Me.Panel21.BackColor = System.Drawing.Color.White
        Me.Panel21.Controls.Add(Me.CmbPrintNum)
        Me.Panel21.Controls.Add(Me.Label33)
        Me.Panel21.Controls.Add(Me.CmbPrintBlank)
        Me.Panel21.Controls.Add(Me.Label32)
        Me.Panel21.Controls.Add(Me.txtPrintTitle)
        Me.Panel21.Controls.Add(Me.Label30)
        Me.Panel21.Controls.Add(Me.chkFont)
        Me.Panel21.Controls.Add(Me.chkPpreview)
        Me.Panel21.Location = New System.Drawing.Point(3, 3)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(210, 147)
        '
        'CmbPrintNum
        '
        Me.CmbPrintNum.Location = New System.Drawing.Point(56, 118)
        Me.CmbPrintNum.Name = "CmbPrintNum"
        Me.CmbPrintNum.Size = New System.Drawing.Size(55, 23)
        Me.CmbPrintNum.TabIndex = 77
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(8, 122)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(187, 16)
        Me.Label33.Text = "영수증                   장 인쇄"
        '
        'CmbPrintBlank
        '
        Me.CmbPrintBlank.Location = New System.Drawing.Point(117, 95)
        Me.CmbPrintBlank.Name = "CmbPrintBlank"
        Me.CmbPrintBlank.Size = New System.Drawing.Size(55, 23)
        Me.CmbPrintBlank.TabIndex = 70
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(8, 98)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(116, 14)
        Me.Label32.Text = "영수증 하단 여백 :"
        '
        'txtPrintTitle
        '
        Me.txtPrintTitle.Location = New System.Drawing.Point(7, 29)
        Me.txtPrintTitle.MaxLength = 40
        Me.txtPrintTitle.Name = "txtPrintTitle"
        Me.txtPrintTitle.Size = New System.Drawing.Size(197, 23)
        Me.txtPrintTitle.TabIndex = 55
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label30.ForeColor = System.Drawing.Color.Blue
        Me.Label30.Location = New System.Drawing.Point(4, 12)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(199, 14)
        Me.Label30.Text = "◎ 영수증 제목 설정"
        '
        'chkFont
        '
        Me.chkFont.Location = New System.Drawing.Point(6, 74)
        Me.chkFont.Name = "chkFont"
        Me.chkFont.Size = New System.Drawing.Size(130, 19)
        Me.chkFont.TabIndex = 54
        Me.chkFont.Text = "폰트 진하게 출력"
        '
        'chkPpreview
        '
        Me.chkPpreview.Location = New System.Drawing.Point(6, 53)
        Me.chkPpreview.Name = "chkPpreview"
        Me.chkPpreview.Size = New System.Drawing.Size(167, 20)
        Me.chkPpreview.TabIndex = 53
        Me.chkPpreview.Text = "영수증 미리보기 사용"
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.White
        Me.Panel16.Controls.Add(Me.Label1)
        Me.Panel16.Location = New System.Drawing.Point(16, 137)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(113, 21)
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(2, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 15)
        Me.Label1.Text = "영수증 하단 메모"
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel17.Controls.Add(Me.Panel18)
        Me.Panel17.Location = New System.Drawing.Point(4, 145)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(216, 90)
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.White
        Me.Panel18.Controls.Add(Me.Label29)
        Me.Panel18.Controls.Add(Me.TxtPrintMemo)
        Me.Panel18.Location = New System.Drawing.Point(3, 3)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(210, 84)
        '
        'Label29
        '
        Me.Label29.ForeColor = System.Drawing.Color.Red
        Me.Label29.Location = New System.Drawing.Point(8, 64)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(196, 17)
        Me.Label29.Text = "※ 띄어쓰기 포함 30자 입력가능"
        '
        'TxtPrintMemo
        '
        Me.TxtPrintMemo.Location = New System.Drawing.Point(4, 12)
        Me.TxtPrintMemo.MaxLength = 35
        Me.TxtPrintMemo.Multiline = True
        Me.TxtPrintMemo.Name = "TxtPrintMemo"
        Me.TxtPrintMemo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtPrintMemo.Size = New System.Drawing.Size(202, 49)
        Me.TxtPrintMemo.TabIndex = 51
        '
        'Panel33
        '
        Me.Panel33.BackColor = System.Drawing.Color.White
        Me.Panel33.Controls.Add(Me.Label43)
        Me.Panel33.Location = New System.Drawing.Point(16, 3)
        Me.Panel33.Name = "Panel33"
        Me.Panel33.Size = New System.Drawing.Size(87, 21)
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label43.Location = New System.Drawing.Point(6, 3)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(78, 14)
        Me.Label43.Text = "영수증 양식"
        '
        'Panel34
        '
        Me.Panel34.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel34.Controls.Add(Me.Panel35)
        Me.Panel34.Location = New System.Drawing.Point(4, 11)
        Me.Panel34.Name = "Panel34"
        Me.Panel34.Size = New System.Drawing.Size(216, 121)
        '
        'Panel35
        '
        Me.Panel35.BackColor = System.Drawing.Color.White
        Me.Panel35.Controls.Add(Me.m_cboCtrlSetPrinter)
        Me.Panel35.Controls.Add(Me.Label11)
        Me.Panel35.Controls.Add(Me.Label8)
        Me.Panel35.Controls.Add(Me.m_cboCtrlProtocol)
        Me.Panel35.Controls.Add(Me.Label9)
        Me.Panel35.Controls.Add(Me.Label10)
        Me.Panel35.Controls.Add(Me.m_cboCtrlBaud)
        Me.Panel35.Controls.Add(Me.m_cboCtrlSetPort)
        Me.Panel35.Location = New System.Drawing.Point(3, 3)
        Me.Panel35.Name = "Panel35"
        Me.Panel35.Size = New System.Drawing.Size(210, 115)
        '
        'm_cboCtrlSetPrinter
        '
        Me.m_cboCtrlSetPrinter.Location = New System.Drawing.Point(85, 13)
        Me.m_cboCtrlSetPrinter.Name = "m_cboCtrlSetPrinter"
        Me.m_cboCtrlSetPrinter.Size = New System.Drawing.Size(120, 23)
        Me.m_cboCtrlSetPrinter.TabIndex = 19
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(21, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(62, 20)
        Me.Label11.Text = "PRINTER :"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(-1, 87)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(84, 20)
        Me.Label8.Text = "PROTOCOL : "
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'm_cboCtrlProtocol
        '
        Me.m_cboCtrlProtocol.Location = New System.Drawing.Point(85, 85)
        Me.m_cboCtrlProtocol.Name = "m_cboCtrlProtocol"
        Me.m_cboCtrlProtocol.Size = New System.Drawing.Size(120, 23)
        Me.m_cboCtrlProtocol.TabIndex = 16
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(-1, 64)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(84, 20)
        Me.Label9.Text = "BAUD RATE :"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(32, 41)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(51, 20)
        Me.Label10.Text = "PORT :"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'm_cboCtrlBaud
        '
        Me.m_cboCtrlBaud.Location = New System.Drawing.Point(85, 61)
        Me.m_cboCtrlBaud.Name = "m_cboCtrlBaud"
        Me.m_cboCtrlBaud.Size = New System.Drawing.Size(120, 23)
        Me.m_cboCtrlBaud.TabIndex = 17
        '
        'm_cboCtrlSetPort
        '
        Me.m_cboCtrlSetPort.Location = New System.Drawing.Point(85, 37)
        Me.m_cboCtrlSetPort.Name = "m_cboCtrlSetPort"
        Me.m_cboCtrlSetPort.Size = New System.Drawing.Size(120, 23)
        Me.m_cboCtrlSetPort.TabIndex = 18
        '
        'Label18
        '
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(7, 774)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(211, 16)
        Me.Label18.Text = "www.vendor.example"
        '
        'BtnOptSave_Print
        '
        Me.BtnOptSave_Print.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnOptSave_Print.Location = New System.Drawing.Point(124, 272)
        Me.BtnOptSave_Print.Name = "BtnOptSave_Print"
        Me.BtnOptSave_Print.Size = New System.Drawing.Size(54, 21)
        Me.BtnOptSave_Print.TabIndex = 48
        Me.BtnOptSave_Print.Text = "저장"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel1.Controls.Add(Me.BtnOptSave_Print2)
        Me.Panel1.Controls.Add(Me.btnOptionClose22)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Location = New System.Drawing.Point(4, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(232, 23)
        '
        'BtnOptSave_Print2
        '
        Me.BtnOptSave_Print2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnOptSave_Print2.Location = New System.Drawing.Point(122, 1)
        Me.BtnOptSave_Print2.Name = "BtnOptSave_Print2"
        Me.BtnOptSave_Print2.Size = New System.Drawing.Size(54, 21)
        Me.BtnOptSave_Print2.TabIndex = 49
        Me.BtnOptSave_Print2.Text = "저장"
        '
        'btnOptionClose22
        '
        Me.btnOptionClose22.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnOptionClose22.Location = New System.Drawing.Point(177, 1)
        Me.btnOptionClose22.Name = "btnOptionClose22"
        Me.btnOptionClose22.Size = New System.Drawing.Size(54, 21)
        Me.btnOptionClose22.TabIndex = 9
        Me.btnOptionClose22.Text = "닫기"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(8, 4)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(127, 17)
        Me.Label14.Text = "영수증 관련 옵션"
        '
        'btnOptionClose2
        '
        Me.btnOptionClose2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnOptionClose2.Location = New System.Drawing.Point(181, 272)
        Me.btnOptionClose2.Name = "btnOptionClose2"
        Me.btnOptionClose2.Size = New System.Drawing.Size(54, 21)
        Me.btnOptionClose2.TabIndex = 1
        Me.btnOptionClose2.Text = "닫기"
        '
        'pnlEtcOpt
        '
        Me.pnlEtcOpt.BackColor = System.Drawing.Color.White
        Me.pnlEtcOpt.Controls.Add(Me.BtnOptSave_Etc)
        Me.pnlEtcOpt.Controls.Add(Me.ChkKeyNum)
        Me.pnlEtcOpt.Controls.Add(Me.Panel11)
        Me.pnlEtcOpt.Controls.Add(Me.ChkKeyBoard)
        Me.pnlEtcOpt.Controls.Add(Me.btnOptionClose3)
        Me.pnlEtcOpt.Location = New System.Drawing.Point(492, 317)
        Me.pnlEtcOpt.Name = "pnlEtcOpt"
        Me.pnlEtcOpt.Size = New System.Drawing.Size(240, 311)
        Me.pnlEtcOpt.Visible = False
        '
        'BtnOptSave_Etc
        '
        Me.BtnOptSave_Etc.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnOptSave_Etc.Location = New System.Drawing.Point(124, 272)
        Me.BtnOptSave_Etc.Name = "BtnOptSave_Etc"
        Me.BtnOptSave_Etc.Size = New System.Drawing.Size(54, 21)
        Me.BtnOptSave_Etc.TabIndex = 49
        Me.BtnOptSave_Etc.Text = "저장"
        '
        'ChkKeyNum
        '
        Me.ChkKeyNum.Location = New System.Drawing.Point(6, 57)
        Me.ChkKeyNum.Name = "ChkKeyNum"
        Me.ChkKeyNum.Size = New System.Drawing.Size(183, 20)
        Me.ChkKeyNum.TabIndex = 28
        Me.ChkKeyNum.Text = "숫자판 사용"
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel11.Controls.Add(Me.BtnOptSave_Etc2)
        Me.Panel11.Controls.Add(Me.btnOptionClose32)
        Me.Panel11.Controls.Add(Me.Label26)
        Me.Panel11.Location = New System.Drawing.Point(4, 3)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(232, 23)
        '
        'BtnOptSave_Etc2
        '
        Me.BtnOptSave_Etc2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnOptSave_Etc2.Location = New System.Drawing.Point(122, 1)
        Me.BtnOptSave_Etc2.Name = "BtnOptSave_Etc2"
        Me.BtnOptSave_Etc2.Size = New System.Drawing.Size(54, 21)
        Me.BtnOptSave_Etc2.TabIndex = 50
        Me.BtnOptSave_Etc2.Text = "저장"
        '
        'btnOptionClose32
        '
        Me.btnOptionClose32.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnOptionClose32.Location = New System.Drawing.Point(177, 1)
        Me.btnOptionClose32.Name = "btnOptionClose32"
        Me.btnOptionClose32.Size = New System.Drawing.Size(54, 21)
        Me.btnOptionClose32.TabIndex = 29
        Me.btnOptionClose32.Text = "닫기"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(29, 4)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(82, 17)
        Me.Label26.Text = "기 타 옵 션"
        '
        'ChkKeyBoard
        '
        Me.ChkKeyBoard.Location = New System.Drawing.Point(6, 35)
        Me.ChkKeyBoard.Name = "ChkKeyBoard"
        Me.ChkKeyBoard.Size = New System.Drawing.Size(209, 20)
        Me.ChkKeyBoard.TabIndex = 25
        Me.ChkKeyBoard.Text = "화면 키보드 자동 활성화"
        '
        'btnOptionClose3
        '
        Me.btnOptionClose3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnOptionClose3.Location = New System.Drawing.Point(181, 272)
        Me.btnOptionClose3.Name = "btnOptionClose3"
        Me.btnOptionClose3.Size = New System.Drawing.Size(54, 21)
        Me.btnOptionClose3.TabIndex = 3
        Me.btnOptionClose3.Text = "닫기"
        '
        'PnlOption
        '
        Me.PnlOption.BackColor = System.Drawing.Color.White
        Me.PnlOption.Controls.Add(Me.BtnOptCard)
        Me.PnlOption.Controls.Add(Me.btnEtcOpt)
        Me.PnlOption.Controls.Add(Me.btnPritenOpt)
        Me.PnlOption.Controls.Add(Me.btnBuySellOpt)
        Me.PnlOption.Controls.Add(Me.BtnCloseOpt)
        Me.PnlOption.Controls.Add(Me.Panel78)
        Me.PnlOption.Location = New System.Drawing.Point(0, 0)
        Me.PnlOption.Name = "PnlOption"
        Me.PnlOption.Size = New System.Drawing.Size(240, 298)
        '
        'BtnOptCard
        '
        Me.BtnOptCard.Location = New System.Drawing.Point(3, 114)
        Me.BtnOptCard.Name = "BtnOptCard"
        Me.BtnOptCard.Size = New System.Drawing.Size(232, 39)
        Me.BtnOptCard.TabIndex = 21
        Me.BtnOptCard.Text = "신용카드결제 옵션"
        '
        'btnEtcOpt
        '
        Me.btnEtcOpt.Location = New System.Drawing.Point(3, 73)
        Me.btnEtcOpt.Name = "btnEtcOpt"
        Me.btnEtcOpt.Size = New System.Drawing.Size(232, 39)
        Me.btnEtcOpt.TabIndex = 19
        Me.btnEtcOpt.Text = "기타 옵션"
        '
        'btnPritenOpt
        '
        Me.btnPritenOpt.Location = New System.Drawing.Point(3, 155)
        Me.btnPritenOpt.Name = "btnPritenOpt"
        Me.btnPritenOpt.Size = New System.Drawing.Size(232, 39)
        Me.btnPritenOpt.TabIndex = 17
        Me.btnPritenOpt.Text = "영수증 프린트 관련 옵션"
        Me.btnPritenOpt.Visible = False
        '
        'btnBuySellOpt
        '
        Me.btnBuySellOpt.Location = New System.Drawing.Point(3, 32)
        Me.btnBuySellOpt.Name = "btnBuySellOpt"
        Me.btnBuySellOpt.Size = New System.Drawing.Size(232, 39)
        Me.btnBuySellOpt.TabIndex = 18
        Me.btnBuySellOpt.Text = "매입/매출 관련 옵션"
        '
        'BtnCloseOpt
        '
        Me.BtnCloseOpt.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnCloseOpt.Location = New System.Drawing.Point(181, 272)
        Me.BtnCloseOpt.Name = "BtnCloseOpt"
        Me.BtnCloseOpt.Size = New System.Drawing.Size(54, 21)
        Me.BtnCloseOpt.TabIndex = 15
        Me.BtnCloseOpt.Text = "닫기"
        '
        'Panel78
        '
        Me.Panel78.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel78.Controls.Add(Me.BtnCloseOpt2)
        Me.Panel78.Controls.Add(Me.Label65)
        Me.Panel78.Location = New System.Drawing.Point(3, 4)
        Me.Panel78.Name = "Panel78"
        Me.Panel78.Size = New System.Drawing.Size(232, 23)
        '
        'BtnCloseOpt2
        '
        Me.BtnCloseOpt2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnCloseOpt2.Location = New System.Drawing.Point(177, 1)
        Me.BtnCloseOpt2.Name = "BtnCloseOpt2"
        Me.BtnCloseOpt2.Size = New System.Drawing.Size(54, 21)
        Me.BtnCloseOpt2.TabIndex = 16
        Me.BtnCloseOpt2.Text = "닫기"
        '
        'Label65
        '
        Me.Label65.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label65.ForeColor = System.Drawing.Color.White
        Me.Label65.Location = New System.Drawing.Point(48, 3)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(91, 17)
        Me.Label65.Text = "환  경  설  정"
        '
        'PnlOptionCard
        '
        Me.PnlOptionCard.BackColor = System.Drawing.Color.White
        Me.PnlOptionCard.Controls.Add(Me.BtnOptSave)
        Me.PnlOptionCard.Controls.Add(Me.Panel3)
        Me.PnlOptionCard.Controls.Add(Me.Panel15)
        Me.PnlOptionCard.Controls.Add(Me.BtnOptClose)
        Me.PnlOptionCard.Location = New System.Drawing.Point(246, 0)
        Me.PnlOptionCard.Name = "PnlOptionCard"
        Me.PnlOptionCard.Size = New System.Drawing.Size(240, 297)
        Me.PnlOptionCard.Visible = False
        '
        'BtnOptSave
        '
        Me.BtnOptSave.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnOptSave.Location = New System.Drawing.Point(124, 272)
        Me.BtnOptSave.Name = "BtnOptSave"
        Me.BtnOptSave.Size = New System.Drawing.Size(54, 21)
        Me.BtnOptSave.TabIndex = 28
        Me.BtnOptSave.Text = "저장"
        '
        'Panel3
        '
        Me.Panel3.AutoScroll = True
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.Panel7)
        Me.Panel3.Controls.Add(Me.Panel8)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.Panel9)
        Me.Panel3.Controls.Add(Me.Panel13)
        Me.Panel3.Location = New System.Drawing.Point(2, 26)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(237, 242)
        '
        'Label19
        '
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(5, 376)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(211, 16)
        Me.Label19.Text = "www.vendor.example"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.White
        Me.Panel7.Controls.Add(Me.Label3)
        Me.Panel7.Location = New System.Drawing.Point(15, 139)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(67, 21)
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(2, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 15)
        Me.Label3.Text = "기타설정"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel8.Controls.Add(Me.Panel12)
        Me.Panel8.Location = New System.Drawing.Point(3, 147)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(216, 171)
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.White
        Me.Panel12.Controls.Add(Me.TxtCardMemo)
        Me.Panel12.Controls.Add(Me.Label21)
        Me.Panel12.Controls.Add(Me.Label4)
        Me.Panel12.Controls.Add(Me.Label6)
        Me.Panel12.Controls.Add(Me.CmbPrtNO)
        Me.Panel12.Controls.Add(Me.Label5)
        Me.Panel12.Controls.Add(Me.TxtDanNO)
        Me.Panel12.Controls.Add(Me.Label7)
        Me.Panel12.Location = New System.Drawing.Point(3, 3)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(210, 165)
        '
        'TxtCardMemo
        '
        Me.TxtCardMemo.Location = New System.Drawing.Point(7, 113)
        Me.TxtCardMemo.MaxLength = 35
        Me.TxtCardMemo.Multiline = True
        Me.TxtCardMemo.Name = "TxtCardMemo"
        Me.TxtCardMemo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtCardMemo.Size = New System.Drawing.Size(194, 47)
        Me.TxtCardMemo.TabIndex = 40
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(7, 96)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(196, 16)
        Me.Label21.Text = "◎ 영수증 하단 메모 추가 작성"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(4, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(195, 20)
        Me.Label4.Text = "※ 단말기번호 대소문자 구분!!!"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(102, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 16)
        Me.Label6.Text = "부 인쇄"
        '
        'CmbPrtNO
        '
        Me.CmbPrtNO.Location = New System.Drawing.Point(57, 68)
        Me.CmbPrtNO.Name = "CmbPrtNO"
        Me.CmbPrtNO.Size = New System.Drawing.Size(45, 23)
        Me.CmbPrtNO.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(5, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 16)
        Me.Label5.Text = "영수증"
        '
        'TxtDanNO
        '
        Me.TxtDanNO.Location = New System.Drawing.Point(91, 16)
        Me.TxtDanNO.MaxLength = 10
        Me.TxtDanNO.Name = "TxtDanNO"
        Me.TxtDanNO.Size = New System.Drawing.Size(110, 23)
        Me.TxtDanNO.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(4, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 20)
        Me.Label7.Text = "단말기번호:"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Location = New System.Drawing.Point(15, 72)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(67, 21)
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label12.Location = New System.Drawing.Point(3, 3)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(63, 15)
        Me.Label12.Text = "장치선택"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.Controls.Add(Me.Panel6)
        Me.Panel5.Location = New System.Drawing.Point(3, 80)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(216, 54)
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.Controls.Add(Me.CmbPrtKind)
        Me.Panel6.Location = New System.Drawing.Point(3, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(210, 48)
        '
        'CmbPrtKind
        '
        Me.CmbPrtKind.Location = New System.Drawing.Point(9, 15)
        Me.CmbPrtKind.Name = "CmbPrtKind"
        Me.CmbPrtKind.Size = New System.Drawing.Size(190, 23)
        Me.CmbPrtKind.TabIndex = 0
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.White
        Me.Panel9.Controls.Add(Me.Label13)
        Me.Panel9.Location = New System.Drawing.Point(15, 4)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(67, 21)
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.Location = New System.Drawing.Point(4, 3)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 15)
        Me.Label13.Text = "결제방식"
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel13.Controls.Add(Me.Panel14)
        Me.Panel13.Location = New System.Drawing.Point(3, 12)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(216, 54)
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.White
        Me.Panel14.Controls.Add(Me.CmbCardKind)
        Me.Panel14.Location = New System.Drawing.Point(3, 3)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(210, 48)
        '
        'CmbCardKind
        '
        Me.CmbCardKind.Location = New System.Drawing.Point(9, 15)
        Me.CmbCardKind.Name = "CmbCardKind"
        Me.CmbCardKind.Size = New System.Drawing.Size(190, 23)
        Me.CmbCardKind.TabIndex = 0
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel15.Controls.Add(Me.BtnOptSave2)
        Me.Panel15.Controls.Add(Me.BtnOptClose2)
        Me.Panel15.Controls.Add(Me.Label17)
        Me.Panel15.Location = New System.Drawing.Point(4, 3)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(232, 23)
        '
        'BtnOptSave2
        '
        Me.BtnOptSave2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnOptSave2.Location = New System.Drawing.Point(122, 1)
        Me.BtnOptSave2.Name = "BtnOptSave2"
        Me.BtnOptSave2.Size = New System.Drawing.Size(54, 21)
        Me.BtnOptSave2.TabIndex = 30
        Me.BtnOptSave2.Text = "저장"
        '
        'BtnOptClose2
        '
        Me.BtnOptClose2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnOptClose2.Location = New System.Drawing.Point(177, 1)
        Me.BtnOptClose2.Name = "BtnOptClose2"
        Me.BtnOptClose2.Size = New System.Drawing.Size(54, 21)
        Me.BtnOptClose2.TabIndex = 29
        Me.BtnOptClose2.Text = "닫기"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(15, 4)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(100, 17)
        Me.Label17.Text = "신용카드 설정"
        '
        'BtnOptClose
        '
        Me.BtnOptClose.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnOptClose.Location = New System.Drawing.Point(181, 272)
        Me.BtnOptClose.Name = "BtnOptClose"
        Me.BtnOptClose.Size = New System.Drawing.Size(54, 21)
        Me.BtnOptClose.TabIndex = 3
        Me.BtnOptClose.Text = "닫기"
        '
        'PnlSave
        '
        Me.PnlSave.BackColor = System.Drawing.Color.White
        Me.PnlSave.Controls.Add(Me.PicSave)
        Me.PnlSave.Location = New System.Drawing.Point(51, 417)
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
        'Timer1
        '
        Me.Timer1.Interval = 1500
        '
        'DGOptions
        '
        Me.DGOptions.BackgroundColor = System.Drawing.Color.White
        Me.DGOptions.Location = New System.Drawing.Point(750, 336)
        Me.DGOptions.Name = "DGOptions"
        Me.DGOptions.Size = New System.Drawing.Size(228, 161)
        Me.DGOptions.TabIndex = 15
        Me.DGOptions.Visible = False
        '
        'FrmOption
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(992, 629)
        Me.Controls.Add(Me.PnlSave)
        Me.Controls.Add(Me.DGOptions)
        Me.Controls.Add(Me.PnlOptionCard)
        Me.Controls.Add(Me.pnlEtcOpt)
        Me.Controls.Add(Me.pnlPrint)
        Me.Controls.Add(Me.pnlBuySell)
        Me.Controls.Add(Me.PnlOption)
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Name = "FrmOption"
        Me.Text = "환경설정"
        Me.pnlBuySell.ResumeLayout(False)
        Me.Panel25.ResumeLayout(False)
        Me.Panel22.ResumeLayout(False)
        Me.Panel23.ResumeLayout(False)
        Me.Panel24.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.pnlPrint.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel26.ResumeLayout(False)
        Me.Panel27.ResumeLayout(False)
        Me.Panel28.ResumeLayout(False)
        Me.Panel19.ResumeLayout(False)
        Me.Panel20.ResumeLayout(False)
        Me.Panel21.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.Panel17.ResumeLayout(False)
        Me.Panel18.ResumeLayout(False)
        Me.Panel33.ResumeLayout(False)
        Me.Panel34.ResumeLayout(False)
        Me.Panel35.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.pnlEtcOpt.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.PnlOption.ResumeLayout(False)
        Me.Panel78.ResumeLayout(False)
        Me.PnlOptionCard.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.PnlSave.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
