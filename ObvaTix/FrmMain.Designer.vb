<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMain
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

    '참고:  다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabTitle = New System.Windows.Forms.Label
        Me.BtnOrder = New System.Windows.Forms.Button
        Me.BtnBuy = New System.Windows.Forms.Button
        Me.BtnSale = New System.Windows.Forms.Button
        Me.BtnTrade = New System.Windows.Forms.Button
        Me.BtnSilsa = New System.Windows.Forms.Button
        Me.BtnOption = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'LabTitle
        '
        Me.LabTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabTitle.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LabTitle.ForeColor = System.Drawing.Color.White
        Me.LabTitle.Location = New System.Drawing.Point(0, 0)
        Me.LabTitle.Name = "LabTitle"
        Me.LabTitle.Size = New System.Drawing.Size(240, 26)
        Me.LabTitle.Text = "메 인 메 뉴"
        Me.LabTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnOrder
        '
        Me.BtnOrder.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnOrder.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.BtnOrder.Location = New System.Drawing.Point(10, 34)
        Me.BtnOrder.Name = "BtnOrder"
        Me.BtnOrder.Size = New System.Drawing.Size(220, 32)
        Me.BtnOrder.TabIndex = 0
        Me.BtnOrder.Text = "주문 등록"
        '
        'BtnBuy
        '
        Me.BtnBuy.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnBuy.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.BtnBuy.Location = New System.Drawing.Point(10, 72)
        Me.BtnBuy.Name = "BtnBuy"
        Me.BtnBuy.Size = New System.Drawing.Size(220, 32)
        Me.BtnBuy.TabIndex = 1
        Me.BtnBuy.Text = "매입 등록"
        '
        'BtnSale
        '
        Me.BtnSale.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnSale.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSale.Location = New System.Drawing.Point(10, 110)
        Me.BtnSale.Name = "BtnSale"
        Me.BtnSale.Size = New System.Drawing.Size(220, 32)
        Me.BtnSale.TabIndex = 2
        Me.BtnSale.Text = "매출 등록"
        '
        'BtnTrade
        '
        Me.BtnTrade.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnTrade.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.BtnTrade.Location = New System.Drawing.Point(10, 148)
        Me.BtnTrade.Name = "BtnTrade"
        Me.BtnTrade.Size = New System.Drawing.Size(220, 32)
        Me.BtnTrade.TabIndex = 3
        Me.BtnTrade.Text = "거래 내역"
        '
        'BtnSilsa
        '
        Me.BtnSilsa.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnSilsa.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSilsa.Location = New System.Drawing.Point(10, 186)
        Me.BtnSilsa.Name = "BtnSilsa"
        Me.BtnSilsa.Size = New System.Drawing.Size(220, 32)
        Me.BtnSilsa.TabIndex = 4
        Me.BtnSilsa.Text = "재고 실사"
        '
        'BtnOption
        '
        Me.BtnOption.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnOption.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.BtnOption.Location = New System.Drawing.Point(10, 224)
        Me.BtnOption.Name = "BtnOption"
        Me.BtnOption.Size = New System.Drawing.Size(220, 32)
        Me.BtnOption.TabIndex = 5
        Me.BtnOption.Text = "환경 설정"
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.BtnExit.Location = New System.Drawing.Point(10, 262)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(220, 32)
        Me.BtnExit.TabIndex = 6
        Me.BtnExit.Text = "종    료"
        '
        'FrmMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(240, 300)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnOption)
        Me.Controls.Add(Me.BtnSilsa)
        Me.Controls.Add(Me.BtnTrade)
        Me.Controls.Add(Me.BtnSale)
        Me.Controls.Add(Me.BtnBuy)
        Me.Controls.Add(Me.BtnOrder)
        Me.Controls.Add(Me.LabTitle)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmMain"
        Me.Text = "메인"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabTitle As System.Windows.Forms.Label
    Friend WithEvents BtnOrder As System.Windows.Forms.Button
    Friend WithEvents BtnBuy As System.Windows.Forms.Button
    Friend WithEvents BtnSale As System.Windows.Forms.Button
    Friend WithEvents BtnTrade As System.Windows.Forms.Button
    Friend WithEvents BtnSilsa As System.Windows.Forms.Button
    Friend WithEvents BtnOption As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class
