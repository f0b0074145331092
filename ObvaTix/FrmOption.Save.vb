' Each Save button writes one group of form control values through SetOptionValue under fixed
' option names, then calls Option_Check, resets the cursor, calls MesaageSave and hides that
' group's panel. Within a handler the writes always run in order, and everything after them is
' reached only if none throws. Any exception goes to a message box, which leaves the panel open.
' Each second button forwards to its group's first handler, so both buttons behave the same.
Imports System.Data.SqlServerCe

Partial Public Class FrmOption
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the print settings panel, with the same partial-save behaviour on an exception as the
    ''' buy/sell handler.
    ''' </summary>
    Private Sub BtnOptSave_Print_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOptSave_Print.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            'DB에 옵션값 저장
            SetOptionValue("Printer", m_cboCtrlSetPrinter.SelectedIndex)
            SetOptionValue("SetPort", m_cboCtrlSetPort.SelectedIndex)
            SetOptionValue("BaudRate", m_cboCtrlBaud.SelectedIndex)
            SetOptionValue("SetProtcol", m_cboCtrlProtocol.SelectedIndex)
            SetOptionValue("PrintPreviewUse", chkPpreview.Checked)
            SetOptionValue("PrintFont", chkFont.Checked)
            ' The memo and title are the only values in this group saved as free text.
            SetOptionValue("PrintMemo", TxtPrintMemo.Text)
            SetOptionValue("PrintTitle", txtPrintTitle.Text)
            SetOptionValue("PrintBlank", CmbPrintBlank.SelectedIndex)
            SetOptionValue("PrintPageNum", CmbPrintNum.SelectedIndex)

            ' These check boxes store one Boolean each, saved in the same way as the ones above.
            SetOptionValue("PrtTitleVeiw", ChkPrtTitleVeiw.Checked)
            SetOptionValue("PrtDateVeiw", ChkPrtDateVeiw.Checked)
            SetOptionValue("PrtGongVeiw", ChkPrtGongVeiw.Checked)
            SetOptionValue("PrtBatVeiw", ChkPrtBatVeiw.Checked)
            SetOptionValue("PrtTotalCnt", ChkPrtTotalCnt.Checked)
            SetOptionValue("PrtTotalVeiw", ChkPrtTotalVeiw.Checked)
            SetOptionValue("PrtPointVeiw", ChkPrtPointVeiw.Checked)
            SetOptionValue("PrtToipVeiw", ChkPrtToipVeiw.Checked)
            SetOptionValue("PrtOldMisuVeiw", ChkPrtOldMisuVeiw.Checked)
            SetOptionValue("PrtNowMisuVeiw", ChkPrtNowMisuVeiw.Checked)
            SetOptionValue("PrtSainVeiw", ChkPrtSainVeiw.Checked)

            ' Reached only after every SetOptionValue call above has returned without an
            ' exception.
            Option_Check()


            ' The cursor is reset before MesaageSave, so the save message is not shown under the
            ' wait cursor.
            Cursor.Current = Cursors.Default
            Call MesaageSave()
            ' The panel is hidden only on success; the Catch path leaves it visible with its
            ' edited values.
            pnlPrint.Visible = False

        Catch ex As Exception
            ' The Try has no Finally, so the Catch must also restore the cursor.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message)

        End Try
    End Sub

    Private Sub BtnOptSave_Print2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOptSave_Print2.Click
        ' Forwards to the main print handler, so both buttons share its saves and error handling.
        BtnOptSave_Print_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Saves the buy/sell panel's options, including a store code taken from the selected store's
    ''' text.
    ''' </summary>
    Private Sub BtnOptSave_Buy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOptSave_Buy.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            ' An exception here is shown and ends the wait cursor. Options written before it stay
            ' saved, later ones are skipped, and the panel stays open.
            SetOptionValue("BasicNum", cmbBasicNum.SelectedIndex)
            SetOptionValue("DCKind", CmbDCKind.SelectedIndex)
            SetOptionValue("MyStore", CmbStore.SelectedIndex)
            SetOptionValue("SelectStartSave", chkStartSave.Checked)
            SetOptionValue("SelectStockMsg", ChkStockMsg.Checked)
            SetOptionValue("UseMultyPrice", ChkMultyPrice.Checked)
            SetOptionValue("ChargeCustomer", ChkChargeCus.Checked)
            SetOptionValue("SelectBoxUse", ChkBoxUse.Checked)
            SetOptionValue("SelectJuBuy", ChkJuBuy.Checked)
            SetOptionValue("SelectAddQnt", ChkAddQnt.Checked)
            SetOptionValue("SelectProBunru", ChkProBunru.Checked)
            SetOptionValue("MyStore", CmbStore.SelectedIndex)
            Dim nSpacePos, nStoreCode As Integer

            ' The store code is the number before the first space in the item text. For example,
            ' "12 Main" gives nSpacePos = 3, Left returns "12 " and Val gives 12. With no space or no
            ' selection, InStr returns 0, Left returns an empty string and the code saved is 0.
            nSpacePos = InStr(CStr(CmbStore.SelectedItem), " ")
            nStoreCode = Val(Strings.Left(CStr(CmbStore.SelectedItem), nSpacePos))
            ' The parsed code is saved separately from the MyStore index written above.
            SetOptionValue("MyStoreCode", nStoreCode)
            SetOptionValue("SelectInJego", ChkJego.Checked)
            SetOptionValue("SelectSPPrice", ChkSPPrice.Checked)

            Option_Check()


            Cursor.Current = Cursors.Default
            Call MesaageSave()
            pnlBuySell.Visible = False
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub BtnOptSave_Buy2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOptSave_Buy2.Click
        ' The second button performs the same save and shares its error handling.
        BtnOptSave_Buy_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Saves only the two keyboard display flags, with the same ordering and error handling as the
    ''' other groups.
    ''' </summary>
    Private Sub BtnOptSave_Etc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOptSave_Etc.Click


        Try
            Cursor.Current = Cursors.WaitCursor
            'DB에 옵션값 저장
            SetOptionValue("KeyBoardView", ChkKeyBoard.Checked)
            SetOptionValue("KeyNumView", ChkKeyNum.Checked)

            Option_Check()


            Cursor.Current = Cursors.Default
            Call MesaageSave()
            pnlEtcOpt.Visible = False
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message)

        End Try

    End Sub

    Private Sub BtnOptSave_Etc2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOptSave_Etc2.Click
        ' Forwards to the main handler, so both buttons save the same two flags.
        BtnOptSave_Etc_Click(sender, e)
    End Sub

End Class
