<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTrade
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer
    Private mainMenu1 As System.Windows.Forms.MainMenu

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTrade))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TxtNewNum = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtCCode = New System.Windows.Forms.TextBox
        Me.txtCName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.DTdate2 = New System.Windows.Forms.DateTimePicker
        Me.DTdate1 = New System.Windows.Forms.DateTimePicker
        Me.BtnTxtClear2 = New System.Windows.Forms.Button
        Me.btnCSearch = New System.Windows.Forms.Button
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel63 = New System.Windows.Forms.Panel
        Me.DGTradeSearch = New System.Windows.Forms.DataGrid
        Me.btnSearch = New System.Windows.Forms.Button
        Me.Panel59 = New System.Windows.Forms.Panel
        Me.BtnCls2 = New System.Windows.Forms.Button
        Me.btnSSearch2 = New System.Windows.Forms.Button
        Me.Label58 = New System.Windows.Forms.Label
        Me.pnlCustomer = New System.Windows.Forms.Panel
        Me.Panel65 = New System.Windows.Forms.Panel
        Me.DGCustomer = New System.Windows.Forms.DataGrid
        Me.Panel64 = New System.Windows.Forms.Panel
        Me.btnCclose2 = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnCclose = New System.Windows.Forms.Button
        Me.Label60 = New System.Windows.Forms.Label
        Me.PnlSelect = New System.Windows.Forms.Panel
        Me.PicSelect = New System.Windows.Forms.PictureBox
        Me.Timer1 = New System.Windows.Forms.Timer
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.Label4 = New System.Windows.Forms.Label
        Me.RBGubun1 = New System.Windows.Forms.RadioButton
        Me.RBGubun2 = New System.Windows.Forms.RadioButton
        Me.Panel1.SuspendLayout()
        Me.Panel63.SuspendLayout()
        Me.Panel59.SuspendLayout()
        Me.pnlCustomer.SuspendLayout()
        Me.Panel65.SuspendLayout()
        Me.Panel64.SuspendLayout()
        Me.PnlSelect.SuspendLayout()
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.mainMenu1.MenuItems.Add(Me.MenuItem2)
        Me.mainMenu1.MenuItems.Add(Me.MenuItem3)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "매출내역조회"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "키보드"
        '
        'MenuItem3
        '
        Me.MenuItem3.Text = "닫기"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.RBGubun2)
        Me.Panel1.Controls.Add(Me.RBGubun1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.TxtNewNum)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtCCode)
        Me.Panel1.Controls.Add(Me.txtCName)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.DTdate2)
        Me.Panel1.Controls.Add(Me.DTdate1)
        Me.Panel1.Controls.Add(Me.BtnTxtClear2)
        Me.Panel1.Controls.Add(Me.btnCSearch)
        Me.Panel1.Controls.Add(Me.Label86)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Panel63)
        Me.Panel1.Controls.Add(Me.btnSearch)
        Me.Panel1.Controls.Add(Me.Panel59)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(240, 296)
        '
        'TxtNewNum
        '
        Me.TxtNewNum.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TxtNewNum.Location = New System.Drawing.Point(62, 96)
        Me.TxtNewNum.Name = "TxtNewNum"
        Me.TxtNewNum.Size = New System.Drawing.Size(120, 21)
        Me.TxtNewNum.TabIndex = 106
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(6, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 20)
        Me.Label3.Text = "거래번호:"
        '
        'txtCCode
        '
        Me.txtCCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtCCode.Location = New System.Drawing.Point(145, 74)
        Me.txtCCode.Name = "txtCCode"
        Me.txtCCode.Size = New System.Drawing.Size(37, 21)
        Me.txtCCode.TabIndex = 16
        Me.txtCCode.Visible = False
        '
        'txtCName
        '
        Me.txtCName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtCName.Location = New System.Drawing.Point(37, 74)
        Me.txtCName.Name = "txtCName"
        Me.txtCName.Size = New System.Drawing.Size(145, 21)
        Me.txtCName.TabIndex = 18
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(5, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 20)
        Me.Label2.Text = "상호:"
        '
        'DTdate2
        '
        Me.DTdate2.CalendarFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.DTdate2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTdate2.Location = New System.Drawing.Point(145, 49)
        Me.DTdate2.Name = "DTdate2"
        Me.DTdate2.Size = New System.Drawing.Size(89, 24)
        Me.DTdate2.TabIndex = 93
        Me.DTdate2.Value = New Date(2008, 3, 10, 0, 0, 0, 0)
        '
        'DTdate1
        '
        Me.DTdate1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTdate1.Location = New System.Drawing.Point(37, 49)
        Me.DTdate1.Name = "DTdate1"
        Me.DTdate1.Size = New System.Drawing.Size(89, 24)
        Me.DTdate1.TabIndex = 92
        '
        'BtnTxtClear2
        '
        Me.BtnTxtClear2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnTxtClear2.ForeColor = System.Drawing.Color.Red
        Me.BtnTxtClear2.Location = New System.Drawing.Point(184, 74)
        Me.BtnTxtClear2.Name = "BtnTxtClear2"
        Me.BtnTxtClear2.Size = New System.Drawing.Size(15, 21)
        Me.BtnTxtClear2.TabIndex = 78
        Me.BtnTxtClear2.Text = "C"
        '
        'btnCSearch
        '
        Me.btnCSearch.BackColor = System.Drawing.Color.SkyBlue
        Me.btnCSearch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnCSearch.Location = New System.Drawing.Point(201, 74)
        Me.btnCSearch.Name = "btnCSearch"
        Me.btnCSearch.Size = New System.Drawing.Size(33, 21)
        Me.btnCSearch.TabIndex = 17
        Me.btnCSearch.Text = "..."
        '
        'Label86
        '
        Me.Label86.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label86.Location = New System.Drawing.Point(126, 50)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(19, 17)
        Me.Label86.Text = "~"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(5, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 20)
        Me.Label1.Text = "일자:"
        '
        'Panel63
        '
        Me.Panel63.BackColor = System.Drawing.Color.LightSeaGreen
        Me.Panel63.Controls.Add(Me.DGTradeSearch)
        Me.Panel63.Location = New System.Drawing.Point(4, 119)
        Me.Panel63.Name = "Panel63"
        Me.Panel63.Size = New System.Drawing.Size(232, 173)
        '
        'DGTradeSearch
        '
        Me.DGTradeSearch.BackgroundColor = System.Drawing.Color.White
        Me.DGTradeSearch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.DGTradeSearch.Location = New System.Drawing.Point(2, 2)
        Me.DGTradeSearch.Name = "DGTradeSearch"
        Me.DGTradeSearch.Size = New System.Drawing.Size(228, 169)
        Me.DGTradeSearch.TabIndex = 28
        '
        'btnSearch
        '
        Me.btnSearch.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnSearch.Location = New System.Drawing.Point(184, 96)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(50, 21)
        Me.btnSearch.TabIndex = 25
        Me.btnSearch.Text = "조회"
        '
        'Panel59
        '
        Me.Panel59.BackColor = System.Drawing.Color.LightSeaGreen
        Me.Panel59.Controls.Add(Me.BtnCls2)
        Me.Panel59.Controls.Add(Me.btnSSearch2)
        Me.Panel59.Controls.Add(Me.Label58)
        Me.Panel59.Location = New System.Drawing.Point(4, 3)
        Me.Panel59.Name = "Panel59"
        Me.Panel59.Size = New System.Drawing.Size(232, 23)
        '
        'BtnCls2
        '
        Me.BtnCls2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnCls2.Location = New System.Drawing.Point(177, 1)
        Me.BtnCls2.Name = "BtnCls2"
        Me.BtnCls2.Size = New System.Drawing.Size(54, 21)
        Me.BtnCls2.TabIndex = 86
        Me.BtnCls2.Text = "닫기"
        '
        'btnSSearch2
        '
        Me.btnSSearch2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnSSearch2.ForeColor = System.Drawing.Color.Black
        Me.btnSSearch2.Location = New System.Drawing.Point(121, 1)
        Me.btnSSearch2.Name = "btnSSearch2"
        Me.btnSSearch2.Size = New System.Drawing.Size(54, 21)
        Me.btnSSearch2.TabIndex = 85
        Me.btnSSearch2.Text = "조회"
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label58.ForeColor = System.Drawing.Color.White
        Me.Label58.Location = New System.Drawing.Point(13, 4)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(107, 16)
        Me.Label58.Text = "매입/매출내역"
        '
        'pnlCustomer
        '
        Me.pnlCustomer.BackColor = System.Drawing.Color.White
        Me.pnlCustomer.Controls.Add(Me.Panel65)
        Me.pnlCustomer.Controls.Add(Me.Panel64)
        Me.pnlCustomer.Controls.Add(Me.btnCclose)
        Me.pnlCustomer.Controls.Add(Me.Label60)
        Me.pnlCustomer.Location = New System.Drawing.Point(246, 0)
        Me.pnlCustomer.Name = "pnlCustomer"
        Me.pnlCustomer.Size = New System.Drawing.Size(240, 296)
        Me.pnlCustomer.Visible = False
        '
        'Panel65
        '
        Me.Panel65.BackColor = System.Drawing.Color.LightSeaGreen
        Me.Panel65.Controls.Add(Me.DGCustomer)
        Me.Panel65.Location = New System.Drawing.Point(4, 29)
        Me.Panel65.Name = "Panel65"
        Me.Panel65.Size = New System.Drawing.Size(232, 241)
        '
        'DGCustomer
        '
        Me.DGCustomer.BackgroundColor = System.Drawing.Color.White
        Me.DGCustomer.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.DGCustomer.Location = New System.Drawing.Point(2, 2)
        Me.DGCustomer.Name = "DGCustomer"
        Me.DGCustomer.Size = New System.Drawing.Size(228, 237)
        Me.DGCustomer.TabIndex = 1
        '
        'Panel64
        '
        Me.Panel64.BackColor = System.Drawing.Color.LightSeaGreen
        Me.Panel64.Controls.Add(Me.btnCclose2)
        Me.Panel64.Controls.Add(Me.Label6)
        Me.Panel64.Location = New System.Drawing.Point(4, 3)
        Me.Panel64.Name = "Panel64"
        Me.Panel64.Size = New System.Drawing.Size(232, 23)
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
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(44, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(97, 16)
        Me.Label6.Text = "거 래 처 검 색"
        '
        'btnCclose
        '
        Me.btnCclose.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnCclose.Location = New System.Drawing.Point(181, 272)
        Me.btnCclose.Name = "btnCclose"
        Me.btnCclose.Size = New System.Drawing.Size(54, 21)
        Me.btnCclose.TabIndex = 1
        Me.btnCclose.Text = "닫기"
        '
        'Label60
        '
        Me.Label60.ForeColor = System.Drawing.Color.Blue
        Me.Label60.Location = New System.Drawing.Point(6, 272)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(176, 18)
        Me.Label60.Text = "※거래처를 선택하세요(클릭)"
        '
        'PnlSelect
        '
        Me.PnlSelect.BackColor = System.Drawing.Color.White
        Me.PnlSelect.Controls.Add(Me.PicSelect)
        Me.PnlSelect.Location = New System.Drawing.Point(112, 385)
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
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(5, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 20)
        Me.Label4.Text = "구분:"
        '
        'RBGubun1
        '
        Me.RBGubun1.Checked = True
        Me.RBGubun1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.RBGubun1.Location = New System.Drawing.Point(56, 28)
        Me.RBGubun1.Name = "RBGubun1"
        Me.RBGubun1.Size = New System.Drawing.Size(100, 20)
        Me.RBGubun1.TabIndex = 115
        Me.RBGubun1.Text = "건별집계"
        '
        'RBGubun2
        '
        Me.RBGubun2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.RBGubun2.Location = New System.Drawing.Point(139, 28)
        Me.RBGubun2.Name = "RBGubun2"
        Me.RBGubun2.Size = New System.Drawing.Size(91, 20)
        Me.RBGubun2.TabIndex = 116
        Me.RBGubun2.TabStop = False
        Me.RBGubun2.Text = "일별집계"
        '
        'FrmTrade
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(868, 489)
        Me.Controls.Add(Me.PnlSelect)
        Me.Controls.Add(Me.pnlCustomer)
        Me.Controls.Add(Me.Panel1)
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Name = "FrmTrade"
        Me.Text = "거래내역"
        Me.Panel1.ResumeLayout(False)
        Me.Panel63.ResumeLayout(False)
        Me.Panel59.ResumeLayout(False)
        Me.pnlCustomer.ResumeLayout(False)
        Me.Panel65.ResumeLayout(False)
        Me.Panel64.ResumeLayout(False)
        Me.PnlSelect.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel63 As System.Windows.Forms.Panel
    Friend WithEvents DGTradeSearch As System.Windows.Forms.DataGrid
    Friend WithEvents BtnTxtClear2 As System.Windows.Forms.Button
    Friend WithEvents txtCCode As System.Windows.Forms.TextBox
    Friend WithEvents btnCSearch As System.Windows.Forms.Button
    Friend WithEvents txtCName As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents Panel59 As System.Windows.Forms.Panel
    Friend WithEvents BtnCls2 As System.Windows.Forms.Button
    Friend WithEvents btnSSearch2 As System.Windows.Forms.Button
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents DTdate2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents DTdate1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents pnlCustomer As System.Windows.Forms.Panel
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Panel65 As System.Windows.Forms.Panel
    Friend WithEvents DGCustomer As System.Windows.Forms.DataGrid
    Friend WithEvents Panel64 As System.Windows.Forms.Panel
    Friend WithEvents btnCclose2 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnCclose As System.Windows.Forms.Button
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents PnlSelect As System.Windows.Forms.Panel
    Friend WithEvents PicSelect As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents TxtNewNum As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RBGubun2 As System.Windows.Forms.RadioButton
    Friend WithEvents RBGubun1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
