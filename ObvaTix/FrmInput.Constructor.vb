' Builds the input form, then replaces the txtODate and txtPDate text boxes with date pickers that
' take their position and size in the same parent.
Imports System.Data.SqlServerCe
Imports System.Data
Imports Microsoft.WindowsCE.Forms
Partial Public Class FrmInput
    Inherits System.Windows.Forms.Form
    Dim dataset As New DataSet
    Dim Traderdt As New DataTable("Trader")

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        m_picker1 = New DateTimePicker()
        m_picker1.Location = txtODate.Location
        m_picker1.Size = txtODate.Size
        ' Adding must come before removal, because once the text box is removed its Parent no
        ' longer points at the container.
        txtODate.Parent.Controls.Add(m_picker1)
        txtODate.Parent.Controls.Remove(txtODate)

        m_picker2 = New DateTimePicker()
        m_picker2.Location = txtPDate.Location
        m_picker2.Size = txtPDate.Size
        txtPDate.Parent.Controls.Add(m_picker2)
        txtPDate.Parent.Controls.Remove(txtPDate)
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

End Class
