<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOption
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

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

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents pnlBuySell As System.Windows.Forms.Panel
    Friend WithEvents btnOptionClose1 As System.Windows.Forms.Button
    Friend WithEvents pnlPrint As System.Windows.Forms.Panel
    Friend WithEvents btnOptionClose2 As System.Windows.Forms.Button
    Friend WithEvents pnlEtcOpt As System.Windows.Forms.Panel
    Friend WithEvents ChkKeyBoard As System.Windows.Forms.CheckBox
    Friend WithEvents btnOptionClose3 As System.Windows.Forms.Button
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents PnlOption As System.Windows.Forms.Panel
    Friend WithEvents btnEtcOpt As System.Windows.Forms.Button
    Friend WithEvents btnPritenOpt As System.Windows.Forms.Button
    Friend WithEvents btnBuySellOpt As System.Windows.Forms.Button
    Friend WithEvents BtnCloseOpt As System.Windows.Forms.Button
    Friend WithEvents Panel78 As System.Windows.Forms.Panel
    Friend WithEvents BtnCloseOpt2 As System.Windows.Forms.Button
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnOptionClose12 As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnOptionClose22 As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents btnOptionClose32 As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ChkKeyNum As System.Windows.Forms.CheckBox
    Friend WithEvents BtnOptCard As System.Windows.Forms.Button
    Friend WithEvents PnlOptionCard As System.Windows.Forms.Panel
    Friend WithEvents BtnOptSave As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents TxtCardMemo As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CmbPrtNO As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtDanNO As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents CmbPrtKind As System.Windows.Forms.ComboBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents CmbCardKind As System.Windows.Forms.ComboBox
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents BtnOptSave2 As System.Windows.Forms.Button
    Friend WithEvents BtnOptClose2 As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents BtnOptClose As System.Windows.Forms.Button
    Friend WithEvents PnlSave As System.Windows.Forms.Panel
    Friend WithEvents PicSave As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents BtnOptSave_Print As System.Windows.Forms.Button
    Friend WithEvents BtnOptSave_Print2 As System.Windows.Forms.Button
    Friend WithEvents BtnOptSave_Buy As System.Windows.Forms.Button
    Friend WithEvents BtnOptSave_Buy2 As System.Windows.Forms.Button
    Friend WithEvents BtnOptSave_Etc As System.Windows.Forms.Button
    Friend WithEvents BtnOptSave_Etc2 As System.Windows.Forms.Button
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel33 As System.Windows.Forms.Panel
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Panel34 As System.Windows.Forms.Panel
    Friend WithEvents Panel35 As System.Windows.Forms.Panel
    Friend WithEvents m_cboCtrlSetPrinter As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents m_cboCtrlProtocol As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents m_cboCtrlBaud As System.Windows.Forms.ComboBox
    Friend WithEvents m_cboCtrlSetPort As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TxtPrintMemo As System.Windows.Forms.TextBox
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents CmbPrintBlank As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtPrintTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents chkFont As System.Windows.Forms.CheckBox
    Friend WithEvents chkPpreview As System.Windows.Forms.CheckBox
    Friend WithEvents CmbPrintNum As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Panel25 As System.Windows.Forms.Panel
    Friend WithEvents ChkStockMsg As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Panel22 As System.Windows.Forms.Panel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Panel23 As System.Windows.Forms.Panel
    Friend WithEvents Panel24 As System.Windows.Forms.Panel
    Friend WithEvents ChkJego As System.Windows.Forms.CheckBox
    Friend WithEvents CmbStore As System.Windows.Forms.ComboBox
    Friend WithEvents CmbDCKind As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents ChkBoxUse As System.Windows.Forms.CheckBox
    Friend WithEvents ChkChargeCus As System.Windows.Forms.CheckBox
    Friend WithEvents ChkMultyPrice As System.Windows.Forms.CheckBox
    Friend WithEvents chkStartSave As System.Windows.Forms.CheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cmbBasicNum As System.Windows.Forms.ComboBox
    Friend WithEvents ChkSPPrice As System.Windows.Forms.CheckBox
    Friend WithEvents Panel26 As System.Windows.Forms.Panel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Panel27 As System.Windows.Forms.Panel
    Friend WithEvents Panel28 As System.Windows.Forms.Panel
    Friend WithEvents ChkPrtToipVeiw As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPrtBatVeiw As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPrtGongVeiw As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPrtDateVeiw As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPrtTitleVeiw As System.Windows.Forms.CheckBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ChkPrtSainVeiw As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPrtNowMisuVeiw As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPrtOldMisuVeiw As System.Windows.Forms.CheckBox
    Friend WithEvents DGOptions As System.Windows.Forms.DataGrid
    Friend WithEvents ChkJuBuy As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPrtTotalVeiw As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPrtTotalCnt As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPrtPointVeiw As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAddQnt As System.Windows.Forms.CheckBox
    Friend WithEvents ChkProBunru As System.Windows.Forms.CheckBox
End Class
