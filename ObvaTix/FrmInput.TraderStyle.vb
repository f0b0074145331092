' Lays out a DataGrid bound to a table named "Trader" by building one DataGridTableStyle and
' installing it as the grid's only table style. Each column is bound by name to a field of the
' source table and given a header and pixel width. Eight columns are visible and six have width
' zero, so they stay in the style but take no screen space. The grid shows the columns in the
' order they are added to the style.
Imports System.Data.SqlServerCe

Partial Public Class FrmInput
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The style applies only while the grid's bound list reports the table name "Trader"; any
    ''' other source falls back to default columns.
    ''' </summary>
    Private Sub CreateStyleTrader(ByRef DG1 As DataGrid)
        'Trader

        Dim StyleTbl As New DataGridTableStyle
        ' This must equal the TableName of the bound DataTable, or the grid ignores the whole
        ' style.
        StyleTbl.MappingName = "Trader"

        Dim tColstore As New DataGridTextBoxColumn
        tColstore.HeaderText = "거래처명"
        ' The mapping must match the DataColumn name exactly; a column with no match is simply
        ' left out of the display.
        tColstore.MappingName = "거래처명"
        tColstore.Width = 105
        ' An empty NullText makes DBNull cells show blank instead of the default "(null)" text.
        tColstore.NullText = ""

        Dim tColProduct As New DataGridTextBoxColumn
        tColProduct.HeaderText = "상품명"
        tColProduct.MappingName = "상품명"
        tColProduct.Width = 105
        tColProduct.NullText = ""

        Dim tColStk As New DataGridTextBoxColumn
        tColStk.HeaderText = "규격"
        tColStk.MappingName = "규격"
        tColStk.Width = 50
        tColStk.NullText = ""

        Dim tColBox As New DataGridTextBoxColumn
        tColBox.HeaderText = "박스"
        tColBox.MappingName = "박스"
        tColBox.Width = 40
        tColBox.NullText = ""

        Dim tColCount As New DataGridTextBoxColumn
        tColCount.HeaderText = "낱개"
        tColCount.MappingName = "낱개"
        tColCount.Width = 40
        tColCount.NullText = ""

        Dim tColTotalCount As New DataGridTextBoxColumn
        tColTotalCount.HeaderText = "총수량"
        tColTotalCount.MappingName = "총수량"
        tColTotalCount.Width = 45
        tColTotalCount.NullText = ""

        Dim tColMaenip As New DataGridTextBoxColumn
        tColMaenip.HeaderText = "단가"
        tColMaenip.MappingName = "단가"
        tColMaenip.Width = 60
        tColMaenip.NullText = ""

        Dim tColDep As New DataGridTextBoxColumn
        tColDep.HeaderText = "창고"
        tColDep.MappingName = "창고"
        ' A width of zero hides this column on screen, but its value still sits in the bound row.
        tColDep.Width = 0
        tColDep.NullText = ""

        Dim tColIochul As New DataGridTextBoxColumn
        tColIochul.HeaderText = "일자"
        tColIochul.MappingName = "일자"
        tColIochul.Width = 70
        tColIochul.NullText = ""

        Dim cColTraderCd As New DataGridTextBoxColumn
        cColTraderCd.HeaderText = "거래처코드"
        cColTraderCd.MappingName = "거래처코드"
        cColTraderCd.Width = 0
        cColTraderCd.NullText = ""

        Dim cColProductCd As New DataGridTextBoxColumn
        cColProductCd.HeaderText = "상품코드"
        cColProductCd.MappingName = "상품코드"
        cColProductCd.Width = 0
        cColProductCd.NullText = ""

        Dim cColSTGB As New DataGridTextBoxColumn
        cColSTGB.HeaderText = "수발주구분"
        cColSTGB.MappingName = "수발주구분"
        cColSTGB.Width = 0
        cColSTGB.NullText = ""

        Dim cColBar As New DataGridTextBoxColumn
        cColBar.HeaderText = "바코드"
        cColBar.MappingName = "바코드"
        cColBar.Width = 0
        cColBar.NullText = ""

        Dim tColFlag1 As New DataGridTextBoxColumn
        tColFlag1.HeaderText = "특별단가지정"
        tColFlag1.MappingName = "특별단가지정"
        tColFlag1.Width = 0
        tColFlag1.NullText = ""


        ' Source columns not added here are not displayed at all.
        StyleTbl.GridColumnStyles.Add(tColstore)
        StyleTbl.GridColumnStyles.Add(tColProduct)
        StyleTbl.GridColumnStyles.Add(tColStk)
        StyleTbl.GridColumnStyles.Add(tColBox)
        StyleTbl.GridColumnStyles.Add(tColCount)
        StyleTbl.GridColumnStyles.Add(tColTotalCount)
        StyleTbl.GridColumnStyles.Add(tColMaenip)
        StyleTbl.GridColumnStyles.Add(tColDep)
        StyleTbl.GridColumnStyles.Add(tColIochul)
        StyleTbl.GridColumnStyles.Add(cColTraderCd)
        StyleTbl.GridColumnStyles.Add(cColProductCd)
        StyleTbl.GridColumnStyles.Add(cColSTGB)
        StyleTbl.GridColumnStyles.Add(cColBar)
        StyleTbl.GridColumnStyles.Add(tColFlag1)

        ' Clearing first lets this run more than once, since adding a second style with the same
        ' MappingName throws.
        DG1.TableStyles.Clear()
        DG1.TableStyles.Add(StyleTbl)

    End Sub

End Class
