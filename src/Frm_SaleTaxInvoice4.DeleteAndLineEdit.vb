' Deletes a sale-tax invoice and opens the add and edit screens for its detail lines, with every
' action gated by a per-user right looked up for the voucher type held in Me.Tag. Delete_saletax
' runs its checks in order (rights, identity, back-date limit, downstream references,
' settlements), asks for confirmation, and then removes the linked, wastage and main vouchers with
' their ledger and stock rows. Add_saletaxd and edit_saletaxd pick a child form by DetailLinked
' and host it embedded in Panel1 or as its own window by DetailScreenAppearance. The child gets
' this form as SourceForm.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    Private Sub Delete_saletax()

        Dim answer As Integer, ds_voucher As DataSet
        ' The right is granted when at least one row comes back. The ifnull value is never read,
        ' so only the row count decides.
        Dim rights As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Delete'))", "rights")
        If rights.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The log entry is written before the empty-id and company/fiscal-year checks below, so an
        ' attempt is logged even when the method then exits without deleting.
        Log(Me.Tag, "DELETE RECORD", SlcMultiCombo_Customer.MyText & " [INV #." & Txt_DisplayId.Text & "]" & " [DT # " & Dt_SaleTax.Value & "]")

        If Txt_Id.Text = "" Then Exit Sub
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then Exit Sub
        ' Blocks only when the back-date limit is switched on and the voucher is older than the
        ' limit. For example, with 7 days allowed, a voucher dated 10 days ago gives 10 > 7 and is
        ' refused.
        If DateDiff(DateInterval.Day, Dt_SaleTax.Value, Now) > BackDateEntry_DaysAllowed And BackDateEntry_Allowed = 1 Then
            MsgBox("Operations on back-dated entry not allowed for more than " & BackDateEntry_DaysAllowed & " days.", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' When neither BoM delete mode is on, each grid line's Trans # is looked up as a DcD_id in
        ' other sale-tax details. The inner loop exits on its first row, so any match at all stops
        ' the delete and reports the first referencing voucher type and display id.
        If BoM_Voucher_Delete = 0 And BoM2_Voucher_Delete = 0 Then
            For aa = 0 To Grd_SaleTax.Rows.Count - 1
                ds_voucher = MyDataSet("SELECT * FROM saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id inner join vouchertype on saletax_m.vouchertype_id=vouchertype.vouchertype_id WHERE DcD_id=" & Grd_SaleTax.Rows(aa).Cells("Trans #").Value, "saletax_m")
                For bb = 0 To ds_voucher.Tables(0).Rows.Count - 1
                    MsgBox("Cannot delete." & vbCrLf & "Reason: Reference found at " & vbCrLf & ds_voucher.Tables(0).Rows(0).Item("vouchertype_name") & " - " & ds_voucher.Tables(0).Rows(0).Item("display_id"), MsgBoxStyle.Information)
                    Exit Sub
                Next
            Next
        End If

        ' Refuses to delete while any settlement row in either settlement table points back at
        ' this voucher type and master id.
        ds_voucher = MyDataSet("SELECT ifnull(count(SaleTaxMsettlement_id),0) FROM saletax_m_settlement WHERE Against_VoucherTypeId=" & Me.Tag & " and Against_mId=" & MyConvertToDecimal(Txt_Id.Text), "saletax_m_settlement")
        If ds_voucher.Tables(0).Rows(0).Item(0) > 0 Then
            MsgBox("Cannot delete." & vbCrLf & "Reason: Reference found in Settlement.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ds_voucher = MyDataSet("SELECT ifnull(count(vouchersettlement_id),0) FROM vouchers_d_settlement WHERE Against_VoucherTypeId=" & Me.Tag & " and Against_mId=" & MyConvertToDecimal(Txt_Id.Text), "vouchers_d_settlement")
        If ds_voucher.Tables(0).Rows(0).Item(0) > 0 Then
            MsgBox("Cannot delete." & vbCrLf & "Reason: Reference found in Settlement.", MsgBoxStyle.Information)
            Exit Sub
        End If

        answer = MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If answer = vbYes Then
            ' The second-party voucher, whose master id is kept in Tlp_PartyName2.Tag, is removed
            ' from master, detail, financial and stock tables.
            If party2trans_visible = 1 Then
                ExecuteQuery("delete from saletax_m where saletaxm_id=" & Tlp_PartyName2.Tag)
                ExecuteQuery("delete from saletax_d where saletaxm_id=" & Tlp_PartyName2.Tag)
                ExecuteQuery("delete from " & FinancialsTable_Name & " where m_id=" & Tlp_PartyName2.Tag)
                ExecuteQuery("delete from " & StocksTable_Name & " where m_id=" & Tlp_PartyName2.Tag)
            End If
            ' The wastage voucher, identified by wastage_saletaxmId, is cleared from the same four
            ' tables.
            If Wastage_Visible = 1 Then
                ExecuteQuery("delete from saletax_m where saletaxm_id=" & wastage_saletaxmId)
                ExecuteQuery("delete from saletax_d where saletaxm_id=" & wastage_saletaxmId)
                ExecuteQuery("delete from " & FinancialsTable_Name & " where m_id=" & wastage_saletaxmId)
                ExecuteQuery("delete from " & StocksTable_Name & " where m_id=" & wastage_saletaxmId)
            End If
            ' floor() matches entry type 4 and any fractional subtype of it, such as 4.1 or 4.5.
            ' Stock rows are matched only on type 2.
            If FinancialEntries = 1 Then ExecuteQuery("DELETE FROM " & FinancialsTable_Name & "  WHERE (m_id = " & MyConvertToDecimal(Txt_Id.Text) & ") AND floor(EntryType_id)=4")
            If StockEntries = 1 Then ExecuteQuery("DELETE FROM " & StocksTable_Name & "  WHERE (m_id = " & MyConvertToDecimal(Txt_Id.Text) & ") AND EntryType_id=2")

            ExecuteQuery("delete from saletax_m where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text))
            ExecuteQuery("delete from saletax_m_settlement where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text))
            ' The job rows must go before saletax_d is cleared, because their subquery finds
            ' saletaxd_id values through the detail rows of this master.
            If JobMultiple_Visible = 1 Then ExecuteQuery("delete from saletax_d_jobs where saletaxd_id in (select saletaxd_id from saletax_d where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text) & ")")
            ExecuteQuery("delete from saletax_d where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text))
            ExecuteQuery("delete from saletaxm_pic where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text))
            If BoM_Voucher_Delete = 1 Then delete_BoM()
            If BoM2_Voucher_Delete = 1 Then delete_BoM2()
            ' Balances are recomputed from the grid, which still holds the deleted lines' items
            ' because the refresh happens later.
            If UpdateBalanceAtEveryTransaction = 1 Then
                For n = 0 To Grd_SaleTax.Rows.Count - 1
                    ItemBalanceUpdate(Grd_SaleTax.Rows(n).Cells("Item #").Value)
                Next
            End If
            If AgainstVoucherType_Visible = 1 Then Update_ValueAdditionRationalized(MyConvertToDecimal(SlcMultiCombo_AgainstVoucher.MyId))
            MessageBox.Show("Deleted successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If AutoRefreshAfterDataManipulation = 1 Then
                Dim ee As New System.EventArgs
                Tb_Refresh_Click(Me, ee)
                If RowPosition < 0 Then RowPosition = 0
                ' Clamps the saved position to the refreshed view. For example, with 5 rows left
                ' and RowPosition 5, it becomes 4. If the view is empty, this second clamp leaves
                ' it at -1.
                If RowPosition > (ds_saletax.Tables(0).DefaultView.Count - 1) Then RowPosition = ds_saletax.Tables(0).DefaultView.Count - 1
                Fill_All(0, RowPosition, 0, 0, "")
            End If
            ' Flags every user of this company and fiscal year so that their stock figures are
            ' rebuilt.
            ExecuteQuery("update users set NeedUpdate_Stock=1 where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue)
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Nothing happens when the detail toolbar is hidden, or when a representative is required and
    ''' none is selected. DetailLinked 0 opens free item entry and DetailLinked 1 opens a picker
    ''' over the voucher types in DetailLinked_VoucherTypeId.
    ''' </summary>
    Private Sub Add_saletaxd()
        If Tb_AddDeleteEditD.Visible = False Then Return
        If Rep_Visible = 1 Then
            If Cmb_Representative.SelectedIndex = -1 Then Exit Sub
        End If
        Select Case DetailLinked
            Case 0
                Dim rights As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add Item'))", "rights")
                If rights.Tables(0).Rows.Count = 0 Then
                    MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                Log(Me.Tag, "Add Item", "")

                Dim ObjNewChild As New Frm_SaleTaxInvoiceAddEdit4
                ObjNewChild.SendToBack()
                ObjNewChild.Text = "Add New " & Text
                ObjNewChild.Name = "Frm_Child"
                ObjNewChild.SourceForm = Me
                ' In mode 1 the child is embedded in Panel1 and shown without blocking, so the
                ' following lines run while it is still open. In mode 2 ShowDialog blocks until it
                ' closes. Any other value creates the form but never shows it.
                Select Case DetailScreenAppearance
                    Case 1
                        ObjNewChild.TopLevel = False
                        ObjNewChild.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                        Panel1.Controls.Add(ObjNewChild)
                        ObjNewChild.Location = Grd_SaleTax.Location
                        ObjNewChild.Dock = DockStyle.Fill
                        ObjNewChild.BackColor = Panel1.BackColor
                        ObjNewChild.Show()
                        ObjNewChild.BringToFront()
                    Case 2
                        ObjNewChild.BackColor = Panel1.BackColor
                        ObjNewChild.ShowDialog()
                        ObjNewChild.BringToFront()
                End Select
                ' Records whether the serial grid is visible as a 1/0 flag. In embedded mode this
                ' is read before the child form closes.
                If Grd_Serial.Visible = True Then Serialized_Inventory_Compact = 1 Else Serialized_Inventory_Compact = 0
            Case 1
                Dim rights As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add Linked Item'))", "rights")
                If rights.Tables(0).Rows.Count = 0 Then
                    MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                Log(Me.Tag, "Add Linked Item", "")

                Dim ObjNewChild As New Frm_SaleTaxInvoiceAddEdit_Dc4
                ' DetailLinked_VoucherTypeId is placed inside IN(...), so it may be a
                ' comma-separated id list. The title uses the first name returned, which requires
                ' at least one matching row.
                Dim ds As DataSet = MyDataSet("SELECT vouchertype_name from vouchertype where vouchertype_id in (" & DetailLinked_VoucherTypeId & ")", "vouchertype")
                ObjNewChild.Text = "Select " & ds.Tables(0).Rows(0).Item(0)
                ObjNewChild.Name = "Frm_Child"
                ObjNewChild.SourceForm = Me
                Select Case DetailScreenAppearance
                    Case 1
                        ObjNewChild.TopLevel = False
                        ObjNewChild.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                        Panel1.Controls.Add(ObjNewChild)
                        ObjNewChild.Location = Grd_SaleTax.Location
                        ObjNewChild.Dock = DockStyle.Fill
                    Case 2
                End Select
                ObjNewChild.BackColor = Panel1.BackColor
                ObjNewChild.BringToFront()
                ' A form left TopLevel, which is any appearance other than 1, opens modally. An
                ' embedded one opens with Show.
                If ObjNewChild.TopLevel Then ObjNewChild.ShowDialog() Else ObjNewChild.Show()
        End Select
        Set_GridColumnAutoSizeMode(Grd_SaleTax)
    End Sub

    Private Sub edit_saletaxd()
        ' A negative Y means the grid has no current row, so there is nothing to edit.
        If Grd_SaleTax.CurrentCellAddress.Y < 0 Then Exit Sub
        If Tb_AddDeleteEditD.Visible = False Then Return

        ' A Trans # of 1 or more marks a stored line. Unless a BoM edit mode is on, it cannot be
        ' edited once another sale-tax detail references it through DcD_id.
        If Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Trans #").Value >= 1 And BoM_Voucher_Edit = 0 And BoM2_Voucher_Edit = 0 Then
            Dim ds As DataSet = MyDataSet("SELECT ifnull(count(saletaxd_id),0) FROM saletax_d WHERE DcD_id=" & Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Trans #").Value, "saletax_d")
            If ds.Tables(0).Rows(0).Item(0) > 0 Then
                MsgBox("Cannot edit." & vbCrLf & "Reason: Reference found.", MsgBoxStyle.Information)
                Exit Sub
            End If
        End If
        Select Case DetailLinked
            Case 0
                Dim rights As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit Item'))", "rights")
                If rights.Tables(0).Rows.Count = 0 Then
                    MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                Log(Me.Tag, "Edit Item", SlcMultiCombo_Customer.MyText & " [INV #." & Txt_DisplayId.Text & "]" & " [DT # " & Dt_SaleTax.Value & "]")

                Dim ObjNewChild As New Frm_SaleTaxInvoiceAddEdit4
                With ObjNewChild
                    .Text = "Edit " & Text
                    ObjNewChild.Name = "Frm_Child"
                    .SourceForm = Me
                    Select Case DetailScreenAppearance
                        Case 1
                            ObjNewChild.TopLevel = False
                            ObjNewChild.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                            Panel1.Controls.Add(ObjNewChild)
                            ObjNewChild.Location = Grd_SaleTax.Location
                            ObjNewChild.Dock = DockStyle.Fill
                        Case 2
                    End Select
                    ObjNewChild.BackColor = Panel1.BackColor
                    ObjNewChild.BringToFront()
                    ' Update_net recomputes the totals after this call. With a modal child that
                    ' happens once the edit is closed, but with an embedded child it happens
                    ' immediately, before any change is saved.
                    If ObjNewChild.TopLevel Then ObjNewChild.ShowDialog() Else ObjNewChild.Show()
                End With
                Update_net()
            Case 1
                Dim rights As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit Linked Item'))", "rights")
                If rights.Tables(0).Rows.Count = 0 Then
                    MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                Log(Me.Tag, "Edit Linked Item", SlcMultiCombo_Customer.MyText & " [INV #." & Txt_DisplayId.Text & "]" & " [DT # " & Dt_SaleTax.Value & "]")

                ' A linked line is edited in the ordinary item form with its source-derived fields
                ' locked: locations, item, unit, barcode, trade offer and both discounts. Quantity
                ' stays editable only when QtyEditableInLinkedDetail is nonzero, and Save & New is
                ' hidden so the form edits just this one line.
                Dim ObjNewChild As New Frm_SaleTaxInvoiceAddEdit4
                With ObjNewChild
                    .Text = "Edit " & Text
                    .SourceForm = Me
                    .SlcMultiCombo_FromLocation.Enabled = False
                    .SlcMultiCombo_ToLocation.Enabled = False
                    LockTextbox(.Txt_Barcode)
                    If QtyEditableInLinkedDetail = 0 Then LockTextbox(.Txt_Qty)
                    .SlcMultiCombo_Item.Enabled = False
                    .Cmb_Units.Enabled = False
                    LockTextbox(.Txt_TradeOffer)
                    LockTextbox(.Txt_DistDisc)
                    LockTextbox(.Txt_SoleDisc)
                    .Cmd_SaveNew.Visible = False
                    Select Case DetailScreenAppearance
                        Case 1
                            ObjNewChild.TopLevel = False
                            ObjNewChild.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                            Panel1.Controls.Add(ObjNewChild)
                            ObjNewChild.Location = Grd_SaleTax.Location
                            ObjNewChild.Dock = DockStyle.Fill
                        Case 2
                    End Select
                    ObjNewChild.BackColor = Panel1.BackColor
                    ObjNewChild.BringToFront()
                    ' Unlike the other branches, this one always uses Show, so even a top-level
                    ' window here is non-modal and Update_net runs straight away.
                    ObjNewChild.Show()
                End With
                Update_net()
        End Select
        Set_GridColumnAutoSizeMode(Grd_SaleTax)
    End Sub

End Class
