<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmNum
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
        Me.TxtNum = New System.Windows.Forms.TextBox
        Me.Btn7 = New System.Windows.Forms.Button
        Me.Btn8 = New System.Windows.Forms.Button
        Me.Btn9 = New System.Windows.Forms.Button
        Me.Btn4 = New System.Windows.Forms.Button
        Me.Btn5 = New System.Windows.Forms.Button
        Me.Btn6 = New System.Windows.Forms.Button
        Me.Btn1 = New System.Windows.Forms.Button
        Me.Btn2 = New System.Windows.Forms.Button
        Me.Btn3 = New System.Windows.Forms.Button
        Me.Btn0 = New System.Windows.Forms.Button
        Me.BtnDot = New System.Windows.Forms.Button
        Me.BtnBack = New System.Windows.Forms.Button
        Me.BtnClear = New System.Windows.Forms.Button
        Me.BtnOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'TxtNum
        '
        Me.TxtNum.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TxtNum.Location = New System.Drawing.Point(4, 4)
        Me.TxtNum.Name = "TxtNum"
        Me.TxtNum.ReadOnly = True
        Me.TxtNum.Size = New System.Drawing.Size(172, 26)
        Me.TxtNum.TabIndex = 0
        Me.TxtNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Btn7
        '
        Me.Btn7.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Btn7.Location = New System.Drawing.Point(4, 34)
        Me.Btn7.Name = "Btn7"
        Me.Btn7.Size = New System.Drawing.Size(56, 36)
        Me.Btn7.TabIndex = 1
        Me.Btn7.Text = "7"
        '
        'Btn8
        '
        Me.Btn8.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Btn8.Location = New System.Drawing.Point(62, 34)
        Me.Btn8.Name = "Btn8"
        Me.Btn8.Size = New System.Drawing.Size(56, 36)
        Me.Btn8.TabIndex = 2
        Me.Btn8.Text = "8"
        '
        'Btn9
        '
        Me.Btn9.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Btn9.Location = New System.Drawing.Point(120, 34)
        Me.Btn9.Name = "Btn9"
        Me.Btn9.Size = New System.Drawing.Size(56, 36)
        Me.Btn9.TabIndex = 3
        Me.Btn9.Text = "9"
        '
        'Btn4
        '
        Me.Btn4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Btn4.Location = New System.Drawing.Point(4, 74)
        Me.Btn4.Name = "Btn4"
        Me.Btn4.Size = New System.Drawing.Size(56, 36)
        Me.Btn4.TabIndex = 4
        Me.Btn4.Text = "4"
        '
        'Btn5
        '
        Me.Btn5.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Btn5.Location = New System.Drawing.Point(62, 74)
        Me.Btn5.Name = "Btn5"
        Me.Btn5.Size = New System.Drawing.Size(56, 36)
        Me.Btn5.TabIndex = 5
        Me.Btn5.Text = "5"
        '
        'Btn6
        '
        Me.Btn6.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Btn6.Location = New System.Drawing.Point(120, 74)
        Me.Btn6.Name = "Btn6"
        Me.Btn6.Size = New System.Drawing.Size(56, 36)
        Me.Btn6.TabIndex = 6
        Me.Btn6.Text = "6"
        '
        'Btn1
        '
        Me.Btn1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Btn1.Location = New System.Drawing.Point(4, 114)
        Me.Btn1.Name = "Btn1"
        Me.Btn1.Size = New System.Drawing.Size(56, 36)
        Me.Btn1.TabIndex = 7
        Me.Btn1.Text = "1"
        '
        'Btn2
        '
        Me.Btn2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Btn2.Location = New System.Drawing.Point(62, 114)
        Me.Btn2.Name = "Btn2"
        Me.Btn2.Size = New System.Drawing.Size(56, 36)
        Me.Btn2.TabIndex = 8
        Me.Btn2.Text = "2"
        '
        'Btn3
        '
        Me.Btn3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Btn3.Location = New System.Drawing.Point(120, 114)
        Me.Btn3.Name = "Btn3"
        Me.Btn3.Size = New System.Drawing.Size(56, 36)
        Me.Btn3.TabIndex = 9
        Me.Btn3.Text = "3"
        '
        'Btn0
        '
        Me.Btn0.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Btn0.Location = New System.Drawing.Point(4, 154)
        Me.Btn0.Name = "Btn0"
        Me.Btn0.Size = New System.Drawing.Size(56, 36)
        Me.Btn0.TabIndex = 10
        Me.Btn0.Text = "0"
        '
        'BtnDot
        '
        Me.BtnDot.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BtnDot.Location = New System.Drawing.Point(62, 154)
        Me.BtnDot.Name = "BtnDot"
        Me.BtnDot.Size = New System.Drawing.Size(56, 36)
        Me.BtnDot.TabIndex = 11
        Me.BtnDot.Text = "."
        '
        'BtnBack
        '
        Me.BtnBack.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BtnBack.Location = New System.Drawing.Point(120, 154)
        Me.BtnBack.Name = "BtnBack"
        Me.BtnBack.Size = New System.Drawing.Size(56, 36)
        Me.BtnBack.TabIndex = 12
        Me.BtnBack.Text = "←"
        '
        'BtnClear
        '
        Me.BtnClear.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BtnClear.Location = New System.Drawing.Point(4, 194)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(84, 36)
        Me.BtnClear.TabIndex = 13
        Me.BtnClear.Text = "C"
        '
        'BtnOK
        '
        Me.BtnOK.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BtnOK.Location = New System.Drawing.Point(92, 194)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(84, 36)
        Me.BtnOK.TabIndex = 14
        Me.BtnOK.Text = "확인"
        '
        'FrmNum
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(180, 234)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.BtnClear)
        Me.Controls.Add(Me.BtnBack)
        Me.Controls.Add(Me.BtnDot)
        Me.Controls.Add(Me.Btn0)
        Me.Controls.Add(Me.Btn3)
        Me.Controls.Add(Me.Btn2)
        Me.Controls.Add(Me.Btn1)
        Me.Controls.Add(Me.Btn6)
        Me.Controls.Add(Me.Btn5)
        Me.Controls.Add(Me.Btn4)
        Me.Controls.Add(Me.Btn9)
        Me.Controls.Add(Me.Btn8)
        Me.Controls.Add(Me.Btn7)
        Me.Controls.Add(Me.TxtNum)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmNum"
        Me.Text = "숫자판"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TxtNum As System.Windows.Forms.TextBox
    Friend WithEvents Btn7 As System.Windows.Forms.Button
    Friend WithEvents Btn8 As System.Windows.Forms.Button
    Friend WithEvents Btn9 As System.Windows.Forms.Button
    Friend WithEvents Btn4 As System.Windows.Forms.Button
    Friend WithEvents Btn5 As System.Windows.Forms.Button
    Friend WithEvents Btn6 As System.Windows.Forms.Button
    Friend WithEvents Btn1 As System.Windows.Forms.Button
    Friend WithEvents Btn2 As System.Windows.Forms.Button
    Friend WithEvents Btn3 As System.Windows.Forms.Button
    Friend WithEvents Btn0 As System.Windows.Forms.Button
    Friend WithEvents BtnDot As System.Windows.Forms.Button
    Friend WithEvents BtnBack As System.Windows.Forms.Button
    Friend WithEvents BtnClear As System.Windows.Forms.Button
    Friend WithEvents BtnOK As System.Windows.Forms.Button
End Class
