<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPoint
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
        Me.LabPointPecent = New System.Windows.Forms.Label
        Me.TxtPointPecent = New System.Windows.Forms.TextBox
        Me.LabOldPnt = New System.Windows.Forms.Label
        Me.TxtOldPnt = New System.Windows.Forms.TextBox
        Me.LabSavePnt = New System.Windows.Forms.Label
        Me.TxtSavePnt = New System.Windows.Forms.TextBox
        Me.LabUsePnt = New System.Windows.Forms.Label
        Me.TxtUsePnt = New System.Windows.Forms.TextBox
        Me.LabTotalPnt = New System.Windows.Forms.Label
        Me.TxtTotalPnt = New System.Windows.Forms.TextBox
        Me.BtnPntOK = New System.Windows.Forms.Button
        Me.BtnPntClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'LabPointPecent
        '
        Me.LabPointPecent.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.LabPointPecent.Location = New System.Drawing.Point(6, 12)
        Me.LabPointPecent.Name = "LabPointPecent"
        Me.LabPointPecent.Size = New System.Drawing.Size(90, 18)
        Me.LabPointPecent.Text = "적립율(%)"
        '
        'TxtPointPecent
        '
        Me.TxtPointPecent.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.TxtPointPecent.Location = New System.Drawing.Point(100, 8)
        Me.TxtPointPecent.Name = "TxtPointPecent"
        Me.TxtPointPecent.ReadOnly = True
        Me.TxtPointPecent.Size = New System.Drawing.Size(120, 24)
        Me.TxtPointPecent.TabIndex = 0
        Me.TxtPointPecent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabOldPnt
        '
        Me.LabOldPnt.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.LabOldPnt.Location = New System.Drawing.Point(6, 42)
        Me.LabOldPnt.Name = "LabOldPnt"
        Me.LabOldPnt.Size = New System.Drawing.Size(90, 18)
        Me.LabOldPnt.Text = "현재 포인트"
        '
        'TxtOldPnt
        '
        Me.TxtOldPnt.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.TxtOldPnt.Location = New System.Drawing.Point(100, 38)
        Me.TxtOldPnt.Name = "TxtOldPnt"
        Me.TxtOldPnt.ReadOnly = True
        Me.TxtOldPnt.Size = New System.Drawing.Size(120, 24)
        Me.TxtOldPnt.TabIndex = 1
        Me.TxtOldPnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabSavePnt
        '
        Me.LabSavePnt.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.LabSavePnt.Location = New System.Drawing.Point(6, 72)
        Me.LabSavePnt.Name = "LabSavePnt"
        Me.LabSavePnt.Size = New System.Drawing.Size(90, 18)
        Me.LabSavePnt.Text = "적립 포인트"
        '
        'TxtSavePnt
        '
        Me.TxtSavePnt.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.TxtSavePnt.Location = New System.Drawing.Point(100, 68)
        Me.TxtSavePnt.Name = "TxtSavePnt"
        Me.TxtSavePnt.ReadOnly = True
        Me.TxtSavePnt.Size = New System.Drawing.Size(120, 24)
        Me.TxtSavePnt.TabIndex = 2
        Me.TxtSavePnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabUsePnt
        '
        Me.LabUsePnt.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.LabUsePnt.Location = New System.Drawing.Point(6, 102)
        Me.LabUsePnt.Name = "LabUsePnt"
        Me.LabUsePnt.Size = New System.Drawing.Size(90, 18)
        Me.LabUsePnt.Text = "사용 포인트"
        '
        'TxtUsePnt
        '
        Me.TxtUsePnt.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.TxtUsePnt.Location = New System.Drawing.Point(100, 98)
        Me.TxtUsePnt.Name = "TxtUsePnt"
        Me.TxtUsePnt.Size = New System.Drawing.Size(120, 24)
        Me.TxtUsePnt.TabIndex = 3
        Me.TxtUsePnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabTotalPnt
        '
        Me.LabTotalPnt.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.LabTotalPnt.Location = New System.Drawing.Point(6, 132)
        Me.LabTotalPnt.Name = "LabTotalPnt"
        Me.LabTotalPnt.Size = New System.Drawing.Size(90, 18)
        Me.LabTotalPnt.Text = "누적 포인트"
        '
        'TxtTotalPnt
        '
        Me.TxtTotalPnt.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.TxtTotalPnt.Location = New System.Drawing.Point(100, 128)
        Me.TxtTotalPnt.Name = "TxtTotalPnt"
        Me.TxtTotalPnt.ReadOnly = True
        Me.TxtTotalPnt.Size = New System.Drawing.Size(120, 24)
        Me.TxtTotalPnt.TabIndex = 4
        Me.TxtTotalPnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BtnPntOK
        '
        Me.BtnPntOK.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnPntOK.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnPntOK.Location = New System.Drawing.Point(10, 162)
        Me.BtnPntOK.Name = "BtnPntOK"
        Me.BtnPntOK.Size = New System.Drawing.Size(108, 28)
        Me.BtnPntOK.TabIndex = 5
        Me.BtnPntOK.Text = "확  인"
        '
        'BtnPntClose
        '
        Me.BtnPntClose.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BtnPntClose.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnPntClose.Location = New System.Drawing.Point(122, 162)
        Me.BtnPntClose.Name = "BtnPntClose"
        Me.BtnPntClose.Size = New System.Drawing.Size(108, 28)
        Me.BtnPntClose.TabIndex = 6
        Me.BtnPntClose.Text = "닫  기"
        '
        'FrmPoint
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(240, 198)
        Me.Controls.Add(Me.BtnPntClose)
        Me.Controls.Add(Me.BtnPntOK)
        Me.Controls.Add(Me.TxtTotalPnt)
        Me.Controls.Add(Me.LabTotalPnt)
        Me.Controls.Add(Me.TxtUsePnt)
        Me.Controls.Add(Me.LabUsePnt)
        Me.Controls.Add(Me.TxtSavePnt)
        Me.Controls.Add(Me.LabSavePnt)
        Me.Controls.Add(Me.TxtOldPnt)
        Me.Controls.Add(Me.LabOldPnt)
        Me.Controls.Add(Me.TxtPointPecent)
        Me.Controls.Add(Me.LabPointPecent)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPoint"
        Me.Text = "포인트"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabPointPecent As System.Windows.Forms.Label
    Friend WithEvents TxtPointPecent As System.Windows.Forms.TextBox
    Friend WithEvents LabOldPnt As System.Windows.Forms.Label
    Friend WithEvents TxtOldPnt As System.Windows.Forms.TextBox
    Friend WithEvents LabSavePnt As System.Windows.Forms.Label
    Friend WithEvents TxtSavePnt As System.Windows.Forms.TextBox
    Friend WithEvents LabUsePnt As System.Windows.Forms.Label
    Friend WithEvents TxtUsePnt As System.Windows.Forms.TextBox
    Friend WithEvents LabTotalPnt As System.Windows.Forms.Label
    Friend WithEvents TxtTotalPnt As System.Windows.Forms.TextBox
    Friend WithEvents BtnPntOK As System.Windows.Forms.Button
    Friend WithEvents BtnPntClose As System.Windows.Forms.Button
End Class
