<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLogin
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

    'Form을 만드는 프로그래머는 이 프로시저를 수정할 수 없습니다.
    'Windows Form 디자이너를 사용하면 이 프로시저를 수정할 수 있습니다.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLogin))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.pnlUser = New System.Windows.Forms.Panel
        Me.Btnlogin = New System.Windows.Forms.Button
        Me.labVer = New System.Windows.Forms.Label
        Me.txtUserPass = New System.Windows.Forms.TextBox
        Me.txtUserID = New System.Windows.Forms.TextBox
        Me.chkSave = New System.Windows.Forms.CheckBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PnlImpo = New System.Windows.Forms.Panel
        Me.BtnOK = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.labVer2 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.pnlUser.SuspendLayout()
        Me.PnlImpo.SuspendLayout()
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
        Me.MenuItem1.MenuItems.Add(Me.MenuItem4)
        Me.MenuItem1.Text = "메뉴"
        '
        'MenuItem4
        '
        Me.MenuItem4.Text = "최신버젼 재설치"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "키보드"
        '
        'MenuItem3
        '
        Me.MenuItem3.Text = "종료"
        '
        'pnlUser
        '
        Me.pnlUser.BackColor = System.Drawing.Color.White
        Me.pnlUser.Controls.Add(Me.Btnlogin)
        Me.pnlUser.Controls.Add(Me.labVer)
        Me.pnlUser.Controls.Add(Me.txtUserPass)
        Me.pnlUser.Controls.Add(Me.txtUserID)
        Me.pnlUser.Controls.Add(Me.chkSave)
        Me.pnlUser.Controls.Add(Me.PictureBox1)
        Me.pnlUser.Location = New System.Drawing.Point(0, 0)
        Me.pnlUser.Name = "pnlUser"
        Me.pnlUser.Size = New System.Drawing.Size(239, 325)
        '
        'Btnlogin
        '
        Me.Btnlogin.BackColor = System.Drawing.Color.LightBlue
        Me.Btnlogin.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Btnlogin.Location = New System.Drawing.Point(164, 169)
        Me.Btnlogin.Name = "Btnlogin"
        Me.Btnlogin.Size = New System.Drawing.Size(60, 56)
        Me.Btnlogin.TabIndex = 38
        Me.Btnlogin.Text = "로그인"
        '
        'labVer
        '
        Me.labVer.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.labVer.ForeColor = System.Drawing.Color.Red
        Me.labVer.Location = New System.Drawing.Point(159, 147)
        Me.labVer.Name = "labVer"
        Me.labVer.Size = New System.Drawing.Size(71, 14)
        Me.labVer.Text = "Ver. 1.1.1"
        '
        'txtUserPass
        '
        Me.txtUserPass.Location = New System.Drawing.Point(56, 202)
        Me.txtUserPass.Name = "txtUserPass"
        Me.txtUserPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtUserPass.Size = New System.Drawing.Size(104, 23)
        Me.txtUserPass.TabIndex = 35
        '
        'txtUserID
        '
        Me.txtUserID.Location = New System.Drawing.Point(56, 169)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(104, 23)
        Me.txtUserID.TabIndex = 36
        '
        'chkSave
        '
        Me.chkSave.Location = New System.Drawing.Point(95, 147)
        Me.chkSave.Name = "chkSave"
        Me.chkSave.Size = New System.Drawing.Size(56, 19)
        Me.chkSave.TabIndex = 37
        Me.chkSave.Text = "저장"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(239, 302)
        '
        'PnlImpo
        '
        Me.PnlImpo.BackColor = System.Drawing.Color.White
        Me.PnlImpo.Controls.Add(Me.BtnOK)
        Me.PnlImpo.Controls.Add(Me.Label5)
        Me.PnlImpo.Controls.Add(Me.Label4)
        Me.PnlImpo.Controls.Add(Me.Label3)
        Me.PnlImpo.Controls.Add(Me.labVer2)
        Me.PnlImpo.Controls.Add(Me.Label2)
        Me.PnlImpo.Location = New System.Drawing.Point(270, 15)
        Me.PnlImpo.Name = "PnlImpo"
        Me.PnlImpo.Size = New System.Drawing.Size(239, 296)
        Me.PnlImpo.Visible = False
        '
        'BtnOK
        '
        Me.BtnOK.Location = New System.Drawing.Point(57, 199)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(127, 30)
        Me.BtnOK.TabIndex = 9
        Me.BtnOK.Text = "OK"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(42, 129)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(168, 20)
        Me.Label5.Text = "Http://www.daonsys.example"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(30, 106)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(187, 20)
        Me.Label4.Text = "Present by info@daonsys.example"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(34, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(179, 20)
        Me.Label3.Text = "CopyRight 1990 by Daon Systems"
        '
        'labVer2
        '
        Me.labVer2.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.labVer2.ForeColor = System.Drawing.Color.Red
        Me.labVer2.Location = New System.Drawing.Point(133, 61)
        Me.labVer2.Name = "labVer2"
        Me.labVer2.Size = New System.Drawing.Size(77, 14)
        Me.labVer2.Text = "Ver. 1.1.1"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(37, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 20)
        Me.Label2.Text = "RALRAREX-PDA Version"
        '
        'FrmLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(638, 455)
        Me.Controls.Add(Me.PnlImpo)
        Me.Controls.Add(Me.pnlUser)
        Me.Menu = Me.mainMenu1
        Me.Name = "FrmLogin"
        Me.Text = "FrmLogin"
        Me.pnlUser.ResumeLayout(False)
        Me.PnlImpo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlUser As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Btnlogin As System.Windows.Forms.Button
    Friend WithEvents labVer As System.Windows.Forms.Label
    Friend WithEvents txtUserPass As System.Windows.Forms.TextBox
    Friend WithEvents txtUserID As System.Windows.Forms.TextBox
    Friend WithEvents chkSave As System.Windows.Forms.CheckBox
    Friend WithEvents PnlImpo As System.Windows.Forms.Panel
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents labVer2 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem


End Class
