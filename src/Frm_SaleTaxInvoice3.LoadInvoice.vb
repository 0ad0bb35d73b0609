' Loads sale tax invoice headers into the shared ds_saletax dataset and then fills the form's
' entry and touch-screen views from it. The source is the voucher type in Me.Tag plus the fiscal
' year and company combos. Which loader fills the dataset depends on NavigationBar_Visible: with
' the bar shown, the refresh handler loads the whole sorted list; with it hidden, Fill_All reloads
' a narrowed set through Load_MasterData. Fill_All checks the Search right, filters the dataset's
' default view to one invoice and runs the master, detail, settlement and total loaders in
' sequence. The settlement loader keys on the invoice id shown in Txt_Id.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

#Region "Local Variables of Current Form"
#End Region

#Region "Touch Screen Handling"
    ''' <summary>
    ''' Adds the touched item to the touch grid. The button's Tag carries the item id used in the
    ''' unit queries, and its Text is the item name. Nothing happens while Txt_Id converts to zero.
    ''' </summary>
    Private Sub TouchButton_Clicked(ByVal sender As Object, ByVal e As EventArgs)
        If MyConvertToDecimal(Txt_Id.Text) = 0 Then Exit Sub
        Tb_Touch_Txt_Item.Tag = sender.tag
        Tb_Touch_Txt_Item.Text = sender.text
        FillComboBox(Tb_Touch_Cmb_QtyUnit, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where items_unit.item_id=" & sender.tag, "")
        FillComboBox(Tb_Touch_Cmb_RateUnit, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where items_unit.item_id=" & sender.tag, "")
        ' The unit change handlers are invoked explicitly right after the refill, before the first
        ' unit is forced below.
        Tb_Touch_Cmb_QtyUnit_SelectedIndexChanged(Me, Nothing)
        Tb_Touch_Cmb_RateUnit_SelectedIndexChanged(Me, Nothing)
        ' An item with no rows in items_unit leaves the combo empty, and setting SelectedIndex to
        ' 0 on an empty list would throw, hence the count checks.
        If Tb_Touch_Cmb_QtyUnit.Items.Count > 0 Then
            Tb_Touch_Cmb_QtyUnit.SelectedIndex = 0
        End If
        If Tb_Touch_Cmb_RateUnit.Items.Count > 0 Then
            Tb_Touch_Cmb_RateUnit.SelectedIndex = 0
        End If
        AddToTouchDGV(Tb_Touch_Txt_Item)
        ' Passing Nothing runs the cell-enter logic for whatever cell is current after the new row
        ' is added.
        Grd_SaleTax_Touch_CellEnter(Nothing, Nothing)
    End Sub
#End Region

#Region "Refresh Record Set and Fill into Combo Box"
    Private Sub Tb_Refresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Refresh.Click
        ' Both combo values are concatenated straight into the SQL text, so non-numeric values
        ' stop the reload.
        If IsNumeric(Cmb_FiscalYear.SelectedValue) = False Or IsNumeric(Cmb_Company.SelectedValue) = False Then Exit Sub
        ' This handler works only with the navigation bar on. Load_MasterData works only with it
        ' off, so for a given setting just one of them fills ds_saletax.
        If NavigationBar_Visible = 0 Then Exit Sub
        ' The bar is inverted here and inverted again after the fill, so it is hidden while the
        ' query runs and returns to its prior state.
        Tb_Navigation.Visible = Not Tb_Navigation.Visible
        Move_First.Visible = True
        Move_Previous.Visible = True
        Move_Next.Visible = True
        Move_Last.Visible = True
        ' Only the id pair is fetched. A MasterRecord_Sorting value of 0 orders by date then
        ' display id, and any other value orders by display id alone. This order is what a
        ' RowPosition indexes.
        sqlCmd_saletax = New MySqlCommand("SELECT saletax_m.saletaxm_Id,saletax_m.display_Id" & _
                                             " FROM saletax_m" & _
                                             " WHERE (saletax_m.VoucherType_Id = " & Me.Tag & ")" & _
                                             " and saletax_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & _
                                             " and saletax_m.companies_id=" & Cmb_Company.SelectedValue & _
                                             " order by " & _
                                             IIf(MasterRecord_Sorting = 0, " saletax_m.dated, saletax_m.display_id ASC", " saletax_m.display_id ASC"), Conn)
        da_saletax.SelectCommand = sqlCmd_saletax
        ' Reset drops the old tables, so Fill recreates "saletax_m" as Tables(0), which Fill_All
        ' filters.
        ds_saletax.Reset()
        da_saletax.Fill(ds_saletax, "saletax_m")
        Tb_Navigation.Visible = Not Tb_Navigation.Visible
    End Sub
#End Region

#Region "Load Minimum Data at Start"
    ''' <summary>
    ''' Each argument acts as a filter only when nonzero. For example, (0, 57) adds just
    ''' "display_id=57", and (0, 0) loads every invoice for the voucher type, year and company, in
    ''' no set order.
    ''' </summary>
    Private Sub Load_MasterData(ByVal SaleTaxM_Id As Integer, ByVal Display_Id As Integer)
        If IsNumeric(Cmb_FiscalYear.SelectedValue) = False Or IsNumeric(Cmb_Company.SelectedValue) = False Then Exit Sub
        If NavigationBar_Visible = 1 Then Exit Sub
        sqlCmd_saletax = New MySqlCommand("SELECT saletax_m.saletaxm_Id,saletax_m.display_Id " & _
                                             " FROM saletax_m " & _
                                             " WHERE (saletax_m.VoucherType_Id = " & Me.Tag & ")" & _
                                             " and saletax_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & _
                                             " and saletax_m.companies_id=" & Cmb_Company.SelectedValue & _
                                             IIf(SaleTaxM_Id = 0, "", " and saletax_m.saletaxm_Id=" & SaleTaxM_Id) & _
                                             IIf(Display_Id = 0, "", " and saletax_m.display_id=" & Display_Id), Conn)

        da_saletax.SelectCommand = sqlCmd_saletax
        ds_saletax.Reset()
        da_saletax.Fill(ds_saletax, "saletax_m")
    End Sub
#End Region

#Region "Fill Data into All Fields on Form"
    Public Sub Fill_All(ByVal SaleTaxM_Id As Integer, ByVal RowPosition As Integer, ByVal Display_Id As Integer, ByVal ClipBoardId As Integer)
        Dim dt As DataSet
        ' Looks up a rights row for the user named by the login form's Txt_Id (escaped into the
        ' SQL), this voucher type and the 'Search' access type. With no row the user is warned and
        ' nothing is loaded.
        dt = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id" & _
                    " WHERE (vouchertype.vouchertype_id = " & Me.Tag & ")" & _
                    " AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') )" & _
                    " AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", "rights")
        If dt.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Clears the holder panel, party balance and ledger grid before any invoice data is
        ' loaded.
        Dispose_Holder(Panel1)
        Lbl_PartyBalance.Text = "0.00"
        Grd_PartyLedger.RowCount = 0
        ' With the bar hidden the dataset is re-queried for the requested invoice. With it shown,
        ' the set loaded by the refresh is reused and only filtered.
        If NavigationBar_Visible = 0 Then Load_MasterData(SaleTaxM_Id, Display_Id)
        ' SaleTaxM_Id takes precedence over Display_Id, and with both zero the filter is cleared.
        ' For example, (0, display 12) gives the filter "Display_Id=12".
        If SaleTaxM_Id > 0 Then
            ds_saletax.Tables(0).DefaultView.RowFilter = "saletaxm_id=" & SaleTaxM_Id
        ElseIf Display_Id > 0 Then
            ds_saletax.Tables(0).DefaultView.RowFilter = "Display_Id=" & Display_Id
        Else
            ds_saletax.Tables(0).DefaultView.RowFilter = ""
        End If
        ' A nonzero ClipBoardId skips these checks, so the fill methods below run even when the
        ' view has no matching row.
        If ClipBoardId = 0 Then
            ' With no matching row, the enabled views are blanked and the method stops before the
            ' toolbars are touched.
            If ds_saletax.Tables(0).DefaultView.Count = 0 Then
                If EntryTab_Visible = 1 Then
                    Blank_All()
                End If
                If TouchScreen_Visible = 1 Then
                    Blank_All_Touch()
                End If
                Exit Sub
            End If
            ' An out-of-range position blanks the views but does not exit. For example, with Count
            ' 3 and RowPosition 3, the views are blanked and Fill_Master is still called with 3.
            If RowPosition < 0 Then
                If EntryTab_Visible = 1 Then
                    Blank_All()
                End If
                If TouchScreen_Visible = 1 Then
                    Blank_All_Touch()
                End If
            End If
            If RowPosition > ds_saletax.Tables(0).DefaultView.Count - 1 Then
                If EntryTab_Visible = 1 Then
                    Blank_All()
                End If
                If TouchScreen_Visible = 1 Then
                    Blank_All_Touch()
                End If
            End If
        End If
        ' Both toolbars stay hidden while the loaders run and are restored afterwards.
        Tb_Navigation.Visible = False
        Tb_Main.Visible = False

        If EntryTab_Visible = 1 Then
            Fill_Master(SaleTaxM_Id, RowPosition, Display_Id, ClipBoardId)
            ' Only the values 0 and 1 choose a detail loader; any other value leaves Grd_SaleTax
            ' without detail rows.
            If Serialized_Inventory_Compact = 0 Then
                Fill_Detail(SaleTaxM_Id, RowPosition, Display_Id, False, "", Grd_SaleTax, ClipBoardId, 0)
            ElseIf Serialized_Inventory_Compact = 1 Then
                Fill_Detail_SerialCompact(SaleTaxM_Id, RowPosition, Display_Id, False, "", Grd_SaleTax, ClipBoardId, 0)
            End If
            ' Fill_Settlement queries by the value in Txt_Id rather than by its argument, so it
            ' shows whatever invoice id the master fill left in that box.
            Fill_Settlement(SaleTaxM_Id)
            Update_net()
        End If

        If TouchScreen_Visible = 1 Then
            ' The flag stays True only while the touch master and detail are being filled and is
            ' reset before the toolbars return.
            Touch_Fill_MasterDetail = True
            Fill_Master_Touch(SaleTaxM_Id, RowPosition, Display_Id, ClipBoardId)
            Fill_Detail_Touch(SaleTaxM_Id, RowPosition, Display_Id, False, "", Grd_SaleTax_Touch, ClipBoardId, 0)
            Update_net_Touch()
            Touch_Fill_MasterDetail = False
        End If
        Tb_Navigation.Visible = IIf(NavigationBar_Visible = 1, True, False)
        Tb_Main.Visible = True
        ' The attachment and asset tag panels appear only for a positive numeric Txt_Id with their
        ' feature flag set to 1.
        If IsNumeric(Txt_Id.Text) = True And MyConvertToDecimal(Txt_Id.Text) > 0 And fileattachment_visible = 1 Then
            Panel_Pics.Visible = True
        Else
            Panel_Pics.Visible = False
        End If
        If IsNumeric(Txt_Id.Text) = True And MyConvertToDecimal(Txt_Id.Text) > 0 And AssetTag_Visible = 1 Then
            Panel_AssetTags.Visible = True
        Else
            Panel_AssetTags.Visible = False
        End If
        ' Writes a log entry naming the customer, invoice number and date of the loaded record.
        Common.Log(Me.Tag, "FILL RECORD", SlcMultiCombo_Customer.MyText & " [INV #." & Txt_DisplayId.Text & "]" & " [DT # " & Dt_SaleTax.Value & "]")
    End Sub
#End Region

    ''' <summary>
    ''' Rebuilds the settlement grid, only when SettlementDetail_Visible is 1.
    ''' </summary>
    Private Sub Fill_Settlement(ByVal SaleTaxM_Id)

        If SettlementDetail_Visible = 1 Then
            Grd_Settlement.RowCount = 0
            ' The union's first branch resolves settlements against sale invoices. The second
            ' resolves them against voucher lines matched on vouchers_d.voucher_id2. Both branches
            ' are ordered by seq_id, then by settlement id.
            Dim dt As DataSet = MyDataSet("SELECT saletax_m_settlement.* " & _
            " , vouchertype.vouchertype_name " & _
            " , saletax_m.Display_Id , saletax_m.dated" & _
            " , customers.customer_name , customer_type.customertype_name as currency_name " & _
            " , saletax_m.saletaxm_total+saletax_m.saletaxm_TaxTotal as SaleMTotalPlusTax " & _
            " FROM saletax_m_settlement " & _
            " INNER JOIN vouchertype ON (saletax_m_settlement.Against_VoucherTypeId = vouchertype.vouchertype_id) " & _
            " INNER JOIN saletax_m ON (saletax_m_settlement.Against_mId = saletax_m.saletaxm_id) " & _
            " INNER JOIN customers ON (saletax_m.customer_id = customers.customer_id) " & _
            " INNER JOIN customer_type ON (saletax_m_settlement.currency_id = customer_type.customertype_id) " & _
            " WHERE (saletax_m_settlement.SaleTaxM_id = " & MyConvertToDecimal(Txt_Id.Text) & ") " & _
            " union" & _
            " SELECT saletax_m_settlement.* " & _
            " , vouchertype.vouchertype_name " & _
            " , vouchers_m.voucher_id , vouchers_m.dated" & _
            " , coa.coa_name , customer_type.customertype_name as currency_name " & _
            " , vouchers_d.amount as SaleMTotalPlusTax " & _
            " FROM saletax_m_settlement " & _
            " INNER JOIN vouchertype ON (saletax_m_settlement.Against_VoucherTypeId = vouchertype.vouchertype_id) " & _
            " INNER JOIN vouchers_d ON (saletax_m_settlement.Against_mId = vouchers_d.voucher_id2) " & _
            " INNER JOIN vouchers_m ON (vouchers_m.voucher_id = vouchers_d.voucher_id) " & _
            " INNER JOIN coa ON (vouchers_d.coa_id = coa.coa_id) " & _
            " INNER JOIN customer_type ON (saletax_m_settlement.currency_id = customer_type.customertype_id) " & _
            " WHERE (saletax_m_settlement.SaleTaxM_id = " & MyConvertToDecimal(Txt_Id.Text) & ") " & _
            " ORDER BY seq_id, SaleTaxMsettlement_id", "saletax_m_settlement")
            With dt
                For rowcounter = 0 To .Tables(0).Rows.Count - 1
                    With .Tables(0).Rows(rowcounter)
                        Dim voucherid = ""
                        ' For a nonzero Against_mId, the display text first comes from a sale
                        ' invoice in the same year, company and voucher type. If none matches, it
                        ' falls back to a voucher line. A zero id leaves the text empty.
                        If dt.Tables(0).Rows(rowcounter).Item("Against_mId") <> 0 Then
                            Dim dt1 As DataSet = MyDataSet("SELECT saletax_m.saletaxm_Id as 'Id', " & _
                            "  Concat('Inv: ',saletax_m.Display_Id,' Dt: ',saletax_m.dated,'-',saletax_m.ref_no,'-',saletax_m.remarks,'-',saletax_m.Vehicle) as 'Detail', " & _
                            " format(saletax_m.TotalAfterSpecialDiscount,2) as 'Amount' " & _
                            " FROM (saletax_m INNER JOIN customers ON (saletax_m.customer_id = customers.customer_id)) " & _
                            " WHERE saletax_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & _
                            " AND saletax_m.companies_id=" & Cmb_Company.SelectedValue & _
                            " and saletax_m.VoucherType_Id = (" & dt.Tables(0).Rows(rowcounter).Item("Against_VoucherTypeId") & ")" & _
                            " and saletax_m.saletaxm_id=" & dt.Tables(0).Rows(rowcounter).Item("Against_mId"), "saletax_m")
                            If dt1.Tables(0).Rows.Count > 0 Then
                                voucherid = dt1.Tables(0).Rows(0).Item("Detail")
                            Else
                                'salecreditnote
                                Dim dt2 As DataSet = MyDataSet("SELECT vouchers_d.voucher_id2 as 'Id', " & _
                                "  Concat('V.: ',vouchers_m.voucher_id,' Dt: ',vouchers_m.dated) as 'Detail', " & _
                                " format(vouchers_d.amount,2) as 'Amount' " & _
                                " FROM (vouchers_d INNER JOIN coa ON (vouchers_d.coa_id = coa.coa_id)) INNER JOIN vouchers_m  " & _
                                " ON (vouchers_d.voucher_id = vouchers_m.voucher_id)" & _
                                " WHERE vouchers_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & _
                                " AND vouchers_m.companies_id=" & Cmb_Company.SelectedValue & _
                                " and vouchers_m.VoucherType_Id = (" & dt.Tables(0).Rows(rowcounter).Item("Against_VoucherTypeId") & ")" & _
                                " and vouchers_d.voucher_id2=" & dt.Tables(0).Rows(rowcounter).Item("Against_mId"), "vouchers_d")
                                If dt2.Tables(0).Rows.Count > 0 Then
                                    voucherid = dt2.Tables(0).Rows(0).Item("Detail")
                                End If
                            End If
                        End If

                        ' Each row is tagged Detail_EditStatus.Original, marking it as loaded
                        ' rather than newly added or edited in the grid.
                        Grd_Settlement.Rows.Add(.Item("SaleTaxMsettlement_id"), .Item("Against_VoucherTypeId"), .Item("vouchertype_name"), .Item("Against_mId") _
                             , voucherid, .Item("currency_id"), .Item("currency_name") _
                             , MyConvertToCurrency(.Item("amount")), .Item("seq_id"), Detail_EditStatus.Original)
                    End With
                Next

                ' Styling runs even when no rows were returned. Every column is made unsortable,
                ' and visible columns autosize to all cells.
                Grd_Settlement.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                Grd_Settlement.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
                For Each column As DataGridViewColumn In Grd_Settlement.Columns
                    column.SortMode = DataGridViewColumnSortMode.NotSortable
                Next
                With Grd_Settlement
                    For I = 0 To .ColumnCount - 1
                        If .Columns.Item(I).Visible = True Then
                            .Columns.Item(I).AutoSizeMode() = DataGridViewAutoSizeColumnMode.AllCells
                            .Columns.Item(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.NotSet
                        End If
                    Next
                End With
            End With

        End If

    End Sub


End Class
