' A partial piece of a Windows CE form class that declares three kinds of things. The first is
' native entry points in Porti_IrDA.dll for a printer and a magnetic card reader. The second is
' the designer-style control fields that event handlers bind to through WithEvents. The third is
' integer constants that name column positions, so grid cells can be addressed by meaning rather
' than by raw index.
Imports System.Data
Imports System.Data.SqlServerCe
Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System.Math
Imports BARCODELib

Partial Public Class FrmInput
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the native printer link from a port name, a baud rate and a protocol flag, and returns
    ''' an Integer status. The String is marshalled using the DllImport default character set,
    ''' because this declaration sets none.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("Porti_IrDA.dll")> _
    Public Shared Function Init_Printer(ByVal sPortName As String, ByVal BaudRate As Integer, ByVal Protocol As Boolean) As Integer
    End Function

    ''' <summary>
    ''' The byte array and its length travel separately, so the native side relies on Length. Length
    ''' must not exceed Cmd.Length, or the native code reads past the array.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("Porti_IrDA.dll")> _
    Public Shared Function Control_Command(ByVal Cmd() As Byte, ByVal Length As Integer) As Integer
    End Function

    ''' <summary>
    ''' Passes one piece of text with a font value and an emphasis flag, and returns an Integer
    ''' status. No CharSet is set, so the string uses the default marshalling.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("Porti_IrDA.dll")> _
    Public Shared Function Save_Spool(ByVal strData As String, ByVal FontValue As Integer, ByVal Emphasis As Boolean) As Integer
    End Function

    ''' <summary>
    ''' The flag tells the native side whether to delete the spool when printing. The Integer result
    ''' is returned unchecked by this declaration.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("Porti_IrDA.dll")> _
    Public Shared Function Print_Spool(ByVal Delete_Spool As Boolean) As Integer
    End Function

    ''' <summary>
    ''' Declared as a Sub, so no success or failure value comes back from the read request. The
    ''' Boolean selects whether track 2 is read.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("Porti_IrDA.dll")> _
    Public Shared Sub CardRead(ByVal Track2 As Boolean)
    End Sub

    ''' <summary>
    ''' Takes no arguments and returns nothing, so cancelling gives the caller no result to check.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("Porti_IrDA.dll")> _
    Public Shared Sub CardCancel()
    End Sub

    ''' <summary>
    ''' ExactSpelling makes the runtime look up the export exactly as Close_Printer, with no A or W
    ''' suffix. SetLastError keeps the native error for Marshal.GetLastWin32Error after a False
    ''' result; it is the only declaration here that does so. The Boolean return is marshalled as a
    ''' four-byte Win32 BOOL.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("Porti_IrDA.dll", _
       ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, _
       SetLastError:=True)> _
    Public Shared Function Close_Printer() As Boolean
    End Function

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses.
    ''' Reassigning a field moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' InputPanel is the Windows CE soft input panel, exposed here so the form can react when it
    ''' opens or closes.
    ''' </summary>
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents i_cbWhere As System.Windows.Forms.ComboBox
    Friend WithEvents txtPDate As System.Windows.Forms.TextBox
    Friend WithEvents txtODate As System.Windows.Forms.TextBox
    Friend WithEvents cbDate As System.Windows.Forms.ComboBox
    Friend WithEvents lblWhere As System.Windows.Forms.Label
    Friend WithEvents DGTrade As System.Windows.Forms.DataGrid
    Friend WithEvents cbStorage As System.Windows.Forms.ComboBox
    Friend WithEvents txtCcode As System.Windows.Forms.TextBox
    Friend WithEvents txtCName As System.Windows.Forms.TextBox
    Friend WithEvents lblCname As System.Windows.Forms.Label
    Friend WithEvents txtPCode As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents TxtDC As System.Windows.Forms.TextBox
    Friend WithEvents LabDC As System.Windows.Forms.Label
    Friend WithEvents TxtBoxQnt As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel24 As System.Windows.Forms.Panel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Panel37 As System.Windows.Forms.Panel
    Friend WithEvents Panel38 As System.Windows.Forms.Panel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents CmbCard2 As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCashType2 As System.Windows.Forms.ComboBox
    Friend WithEvents BtnReceipt As System.Windows.Forms.Button
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TxtTotal As System.Windows.Forms.TextBox
    Friend WithEvents BtnPoint As System.Windows.Forms.Button
    Friend WithEvents PnlSelect As System.Windows.Forms.Panel
    Friend WithEvents PicSelect As System.Windows.Forms.PictureBox
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents BtnCancle As System.Windows.Forms.Button
    Friend WithEvents PnlTrade As System.Windows.Forms.Panel
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents btnPclose As System.Windows.Forms.Button
    Friend WithEvents pnlProduct As System.Windows.Forms.Panel
    Friend WithEvents btnCclose As System.Windows.Forms.Button
    Friend WithEvents pnlCustomer As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents m_cboCtrlProtocol As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents m_cboCtrlBaud As System.Windows.Forms.ComboBox
    Friend WithEvents m_cboCtrlSetPort As System.Windows.Forms.ComboBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents pnlPrint As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button

    Private m_iPricenm As Integer   'm_iPricenm == 낱개가입금
    ''' <summary>
    ''' Holds a table name as a string. Any SQL built from it is assembled at run time rather than
    ''' fixed.
    ''' </summary>
    Private m_sTblnm As String      '적용할 table 명
    Private m_RowCount As Integer
    ''' <summary>
    ''' Zero-based indexes 0 to 4 for one grid's columns. A grid read with these constants needs at
    ''' least five columns in this order.
    ''' </summary>
    Private Const COL_입급일자 As Integer = 0
    Private Const COL_거래처코드 As Integer = 1
    Private Const COL_입금액 As Integer = 2
    Private Const COL_할인액 As Integer = 3
    Private Const COL_결제방법 As Integer = 4

    ''' <summary>
    ''' Only declared here, so they stay Nothing until code assigns them. Any use before that raises
    ''' a NullReferenceException.
    ''' </summary>
    Private m_picker1 As DateTimePicker
    Private m_picker2 As DateTimePicker

    ''' <summary>
    ''' Indexes 0 to 4 for a second column layout. They reuse the same numbers as the set above, so
    ''' the grid being addressed decides which meaning applies.
    ''' </summary>
    Private Const COL_Pcode As Integer = 0
    Private Const COL_Pname As Integer = 1
    Private Const COL_Pnore As Integer = 2
    Private Const COL_Pprice As Integer = 3
    Private Const COL_PQnt As Integer = 4

    ''' <summary>
    ''' Fourteen contiguous indexes, 0 to 13. A grid addressed with them needs at least 14 columns.
    ''' For example, COL_E바코드 reads the thirteenth column, at index 12.
    ''' </summary>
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
    Private Const COL_E바코드 As Integer = 12
    Private Const COL_E특별단가적용 As Integer = 13

End Class
