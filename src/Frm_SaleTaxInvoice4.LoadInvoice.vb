' Loads sale-tax invoices of the voucher type held in the form's Tag, for the selected fiscal year
' and company, into the form. Tb_Refresh_Click (navigation bar on) or Load_MasterData (navigation
' bar off) fills the shared ds_saletax through da_saletax and sqlCmd_saletax. Fill_All then checks
' the user's Search right, filters that list, and hands the chosen record to the entry-tab and/or
' touch-screen loaders, followed by settlement rows, attachment panels, the journal view and a log
' entry. TouchButton_Clicked adds one item to the touch grid of the loaded invoice, reading the
' item id from the clicked button's Tag.
Imports MySql.Data.MySqlClient
Imports iGreen
Imports System.Drawing
Imports System.Drawing.Printing

Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    Private Sub TouchButton_Clicked(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Adding an item needs a loaded invoice, so nothing happens while the invoice id converts
        ' to zero.
        If MyConvertToDecimal(Txt_Id.Text) = 0 Then Exit Sub
        ' The clicked button carries the item id in its Tag and the item name in its Text; both
        ' are copied to the touch item box that AddToTouchDGV reads below.
        Tb_Touch_Txt_Item.Tag = sender.tag
        Tb_Touch_Txt_Item.Text = sender.text

        ' Both unit combos get the same list, the units defined for this item, with itemunit_id as
        ' value and uom_name as display text.
        FillComboBox(Tb_Touch_Cmb_QtyUnit, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where items_unit.item_id=" & sender.tag, "")
        FillComboBox(Tb_Touch_Cmb_RateUnit, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where items_unit.item_id=" & sender.tag, "")
        Dim ee As Object = Nothing


        ' The change handlers are called directly with Nothing as event args, so they must not
        ' depend on the args.
        Call Tb_Touch_Cmb_QtyUnit_SelectedIndexChanged(Me, ee)
        Call Tb_Touch_Cmb_RateUnit_SelectedIndexChanged(Me, ee)


        ' Each combo is set to its first unit only when the item has units; an item with none
        ' leaves both combos empty.
        If Tb_Touch_Cmb_QtyUnit.Items.Count > 0 Then Tb_Touch_Cmb_QtyUnit.SelectedIndex = 0
        If Tb_Touch_Cmb_RateUnit.Items.Count > 0 Then Tb_Touch_Cmb_RateUnit.SelectedIndex = 0

        Call AddToTouchDGV(Tb_Touch_Txt_Item)
        ' Nothing is passed for both sender and args, so the handler runs as if a cell had been
        ' entered.
        Grd_SaleTax_Touch_CellEnter(ee, ee)
    End Sub
    Private Sub Tb_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Refresh.Click

        ' Both selectors must hold numeric ids, because they are concatenated straight into the
        ' SQL below.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub

        ' This path runs only when the navigation bar is enabled; Load_MasterData handles the
        ' opposite case.
        If NavigationBar_Visible = 0 Then Exit Sub

        ' The bar is toggled here and toggled back after the fill, so its visibility ends up
        ' unchanged and it is hidden only while loading.
        Tb_Navigation.Visible = Not (Tb_Navigation.Visible)
        Move_First.Visible = True
        Move_Previous.Visible = True
        Move_Next.Visible = True
        Move_Last.Visible = True
        ' With MasterRecord_Sorting = 0 rows are ordered by date and then display id; any other
        ' value orders by display id alone.
        sqlCmd_saletax = New MySqlCommand("SELECT saletax_m.saletaxm_Id,saletax_m.display_Id,saletax_m.ref_no FROM saletax_m WHERE (saletax_m.VoucherType_Id = " & Me.Tag & ")" & _
                                    " and saletax_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and saletax_m.companies_id=" & Cmb_Company.SelectedValue & _
                                    " order by " & IIf(MasterRecord_Sorting = 0, " saletax_m.dated, saletax_m.display_id ASC", " saletax_m.display_id ASC"), conn)

        da_saletax.SelectCommand = sqlCmd_saletax
        ' Reset clears both tables and schema, so Fill builds a fresh saletax_m table instead of
        ' adding rows to the old one.
        ds_saletax.Reset()  'to avoid duplication
        da_saletax.Fill(ds_saletax, "saletax_m")

        Tb_Navigation.Visible = Not (Tb_Navigation.Visible)
    End Sub
    ''' <summary>
    ''' Loads the master list when the navigation bar is off. A zero argument adds no condition; for
    ''' example SaleTaxM_Id = 0 and Display_Id = 15 append only " and saletax_m.display_id=15".
    ''' </summary>
    Private Sub Load_MasterData(ByVal SaleTaxM_Id As Integer, ByVal Display_Id As Integer)
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub

        If NavigationBar_Visible = 1 Then Exit Sub

        sqlCmd_saletax = New MySqlCommand("SELECT saletax_m.saletaxm_Id,saletax_m.display_Id,saletax_m.ref_no " & _
                                    " FROM saletax_m " & _
                                    " WHERE (saletax_m.VoucherType_Id = " & Me.Tag & ")" & _
                                    " and saletax_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and saletax_m.companies_id=" & Cmb_Company.SelectedValue & _
                                    IIf(SaleTaxM_Id = 0, "", " and saletax_m.saletaxm_Id=" & SaleTaxM_Id) & _
                                    IIf(Display_Id = 0, "", " and saletax_m.display_id=" & Display_Id), conn)
        da_saletax.SelectCommand = sqlCmd_saletax
        ds_saletax.Reset()  'to avoid duplication
        da_saletax.Fill(ds_saletax, "saletax_m")

    End Sub
    ''' <summary>
    ''' Shows one invoice. SaleTaxM_Id, Display_Id and Ref select it in that order of priority,
    ''' RowPosition is passed on to the master and detail loaders, and a nonzero ClipBoardId skips
    ''' the empty and out-of-range checks.
    ''' </summary>
    Public Sub Fill_All(ByVal SaleTaxM_Id As Integer, ByVal RowPosition As Integer, ByVal Display_Id As Integer, ByVal ClipBoardId As Integer, Optional ByVal Ref As String = "")


        ' The user is found by the name in the login form's Txt_Id, escaped before it enters the
        ' SQL; a row must exist joining that user, this voucher type and the 'Search' access type.
        Dim dt_rights As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights " & _
                                                     "INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " & _
                                                     "WHERE (vouchertype.vouchertype_id = " & Me.Tag & _
                                                     ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) " & _
                                                     "AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", "rights")
        ' Without a matching rights row, the user sees a message and the form is left untouched.
        If dt_rights.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If


        ' Panel1 and the party balance and ledger are cleared before loading, so nothing from the
        ' previous invoice stays on screen.
        Call Dispose_Holder(Panel1)
        Lbl_PartyBalance.Text = "0.00"
        Grd_PartyLedger.RowCount = 0
        If NavigationBar_Visible = 0 Then
            ' With the navigation bar off, only the requested rows are loaded; with it on, the
            ' full list from Tb_Refresh_Click is filtered instead.
            Call Load_MasterData(SaleTaxM_Id, Display_Id)

        End If
        ' The DataView filter follows the same priority as the arguments: internal id, then
        ' display id, then reference number, otherwise no filter.
        If SaleTaxM_Id > 0 Then
            ds_saletax.Tables(0).DefaultView.RowFilter = "saletaxm_id=" & SaleTaxM_Id
        ElseIf Display_Id > 0 Then
            ds_saletax.Tables(0).DefaultView.RowFilter = "Display_Id=" & Display_Id
        ElseIf Ref <> "" Then
            ' Single quotes are doubled so that a reference such as O'Neil remains a valid
            ' DataView filter string.
            ds_saletax.Tables(0).DefaultView.RowFilter = "ref_no='" & Ref.Replace("'", "''") & "'"
        Else
            ds_saletax.Tables(0).DefaultView.RowFilter = ""
        End If


        If ClipBoardId = 0 Then
            ' An empty filtered view clears every visible layout and stops the load.
            If ds_saletax.Tables(0).DefaultView.Count = 0 Then
                If EntryTab_Visible = 1 Then Call Blank_All()
                If TouchScreen_Visible = 1 Then Call Blank_All_Touch()
                Exit Sub
            End If
            ' A position outside the view clears the layouts but does not stop the load. With 3
            ' rows, RowPosition 3 exceeds 2, so the screens are blanked and the loaders below
            ' still run.
            If RowPosition < 0 Then
                If EntryTab_Visible = 1 Then Call Blank_All()
                If TouchScreen_Visible = 1 Then Call Blank_All_Touch()
            End If
            If RowPosition > ds_saletax.Tables(0).DefaultView.Count - 1 Then
                If EntryTab_Visible = 1 Then Call Blank_All()
                If TouchScreen_Visible = 1 Then Call Blank_All_Touch()
            End If
        End If
        ' Both toolbars are hidden while the screens are filled and restored afterwards.
        Tb_Navigation.Visible = False
        Tb_Main.Visible = False

        If EntryTab_Visible = 1 Then

            Call Fill_Master(SaleTaxM_Id, RowPosition, Display_Id, ClipBoardId)
            ' Serialized_Inventory_Compact chooses the detail loader; a value other than 0 or 1
            ' loads no detail rows on the entry tab.
            If Serialized_Inventory_Compact = 0 Then
                Call Fill_Detail(SaleTaxM_Id, RowPosition, Display_Id, False, "", Grd_SaleTax, ClipBoardId, 0)
            ElseIf Serialized_Inventory_Compact = 1 Then
                Call Fill_Detail_SerialCompact(SaleTaxM_Id, RowPosition, Display_Id, False, "", Grd_SaleTax, ClipBoardId, 0)
            End If
            Call Fill_Settlement(SaleTaxM_Id)
            Call Update_net()
        End If

        If TouchScreen_Visible = 1 Then
            ' Touch_Fill_MasterDetail is True only while the touch master and detail are being
            ' filled and is set back to False afterwards.
            Touch_Fill_MasterDetail = True
            Call Fill_Master_Touch(SaleTaxM_Id, RowPosition, Display_Id, ClipBoardId)
            Call Fill_Detail_Touch(SaleTaxM_Id, RowPosition, Display_Id, False, "", Grd_SaleTax_Touch, ClipBoardId, 0)
            Call Update_net_Touch()
            Touch_Fill_MasterDetail = False
        End If
        ' The navigation bar comes back only if it is enabled, whatever its state before the load.
        Tb_Navigation.Visible = IIf(NavigationBar_Visible = 1, True, False)
        Tb_Main.Visible = True

        ' The attachment panel appears only for a saved invoice (numeric id above zero) and only
        ' when attachments are enabled.
        If IsNumeric(Txt_Id.Text) And MyConvertToDecimal(Txt_Id.Text) > 0 And fileattachment_visible = 1 Then
            Panel_Pics.Visible = True
        Else
            Panel_Pics.Visible = False
        End If

        'For Serial Number Tags 
        If IsNumeric(Txt_Id.Text) And MyConvertToDecimal(Txt_Id.Text) > 0 And AssetTag_Visible = 1 Then
            ' The asset-tag panel follows the same rule, gated by AssetTag_Visible.
            Panel_AssetTags.Visible = True
        Else
            Panel_AssetTags.Visible = False
        End If

        If JournalEntry_Visible = 1 Then
            ' When enabled, the journal view is refreshed for the loaded invoice by calling its
            ' button handler directly.
            Call Cmd_ShowJournalEntry_Click(Me, Nothing)
        End If

        ' The log entry records the customer, the invoice display number and the invoice date.
        Log(Me.Tag, "FILL RECORD", SlcMultiCombo_Customer.MyText & " [INV #." & Txt_DisplayId.Text & "]" & " [DT # " & Dt_SaleTax.Value & "]")
    End Sub


    ''' <summary>
    ''' Fills the settlement grid for the invoice whose id is read from Txt_Id, and only when the
    ''' settlement section is enabled.
    ''' </summary>
    Private Sub Fill_Settlement(ByVal SaleTaxM_Id)

        If SettlementDetail_Visible = 1 Then
            Grd_Settlement.RowCount = 0
            ' The UNION joins two kinds of settlement: against sale-tax invoices, which show the
            ' customer and invoice total plus tax, and against voucher lines, which show the
            ' account and line amount. Results are ordered by seq_id and then settlement id, and
            ' UNION drops duplicate rows.
            Dim dt_saletax_m_settlement = MyDataSet("SELECT saletax_m_settlement.*  " & _
                                                     ", vouchertype.vouchertype_name  " & _
                                                     ", saletax_m.Display_Id " & _
                                                     ", saletax_m.dated " & _
                                                     ", customers.customer_name " & _
                                                     ", customer_type.customertype_name as currency_name  " & _
                                                     ", saletax_m.saletaxm_total+saletax_m.saletaxm_TaxTotal as SaleMTotalPlusTax  " & _
                                                     "FROM saletax_m_settlement  " & _
                                                     "INNER JOIN vouchertype ON (saletax_m_settlement.Against_VoucherTypeId = vouchertype.vouchertype_id)  " & _
                                                     "INNER JOIN saletax_m ON (saletax_m_settlement.Against_mId = saletax_m.saletaxm_id and saletax_m.vouchertype_id = saletax_m_settlement.Against_VoucherTypeId)  " & _
                                                     "INNER JOIN customers ON (saletax_m.customer_id = customers.customer_id)  " & _
                                                     "INNER JOIN customer_type ON (saletax_m_settlement.currency_id = customer_type.customertype_id)  " & _
                                                     "WHERE (saletax_m_settlement.SaleTaxM_id = " & MyConvertToDecimal(Txt_Id.Text) & ")  " & _
                                                     "union SELECT saletax_m_settlement.*  " & _
                                                     ", vouchertype.vouchertype_name  " & _
                                                     ", vouchers_m.voucher_id " & _
                                                     ", vouchers_m.dated " & _
                                                     ", coa.coa_name " & _
                                                     ", customer_type.customertype_name as currency_name  " & _
                                                     ", vouchers_d.amount as SaleMTotalPlusTax  " & _
                                                     "FROM saletax_m_settlement  " & _
                                                     "INNER JOIN vouchertype ON (saletax_m_settlement.Against_VoucherTypeId = vouchertype.vouchertype_id)  " & _
                                                     "INNER JOIN vouchers_d ON (saletax_m_settlement.Against_mId = vouchers_d.voucher_id2)  " & _
                                                     "INNER JOIN vouchers_m ON (vouchers_m.voucher_id = vouchers_d.voucher_id and vouchers_m.vouchertype_id = saletax_m_settlement.Against_VoucherTypeId)  " & _
                                                     "INNER JOIN coa ON (vouchers_d.coa_id = coa.coa_id)  " & _
                                                     "INNER JOIN customer_type ON (saletax_m_settlement.currency_id = customer_type.customertype_id)  " & _
                                                     "WHERE (saletax_m_settlement.SaleTaxM_id = " & MyConvertToDecimal(Txt_Id.Text) & ")  " & _
                                                     "ORDER BY seq_id, SaleTaxMsettlement_id", "saletax_m_settlement")


            For x As Integer = 0 To dt_saletax_m_settlement.Tables(0).Rows.Count - 1
                With dt_saletax_m_settlement.Tables(0).Rows(x)

                    Dim Interim_Voucher As String = ""

                    ' A nonzero Against_mId gets a description. A sale-tax invoice of that voucher
                    ' type in the current year and company is tried first, then a voucher line
                    ' whose voucher_id2 matches; if neither is found the description stays empty.
                    If .Item("Against_mId") <> 0 Then
                        Dim dt_stm As DataSet = MyDataSet("SELECT saletax_m.saletaxm_Id as 'Id',  " & _
                                                         " Concat('Inv: ',saletax_m.Display_Id,' Dt: ',saletax_m.dated,'-',saletax_m.ref_no,'-',saletax_m.remarks,'-',saletax_m.Vehicle) as 'Detail', " & _
                                                         " format(saletax_m.TotalAfterSpecialDiscount,2) as 'Amount' " & _
                                                         " FROM (saletax_m INNER JOIN customers ON (saletax_m.customer_id = customers.customer_id)) " & _
                                                         " WHERE saletax_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " AND saletax_m.companies_id=" & Cmb_Company.SelectedValue & _
                                                         " and saletax_m.VoucherType_Id = (" & dt_saletax_m_settlement.Tables(0).Rows(x).Item("Against_VoucherTypeId") & ") " & _
                                                         " and saletax_m.saletaxm_id=" & dt_saletax_m_settlement.Tables(0).Rows(x).Item("Against_mId"), "saletax_m")
                        If dt_stm.Tables(0).Rows.Count > 0 Then
                            ' The invoice description joins display id, date, reference, remarks
                            ' and vehicle; the amount column selected with it is not used here.
                            Interim_Voucher = dt_stm.Tables(0).Rows(0).Item("Detail")
                        Else
                            Dim vouchers_d As DataSet = MyDataSet("SELECT vouchers_d.voucher_id2 as 'Id',  " & _
                                                         " Concat('V.: ',vouchers_m.voucher_id,' Dt: ',vouchers_m.dated) as 'Detail', " & _
                                                         " format(vouchers_d.amount,2) as 'Amount' " & _
                                                         " FROM (vouchers_d INNER JOIN coa ON (vouchers_d.coa_id = coa.coa_id)) INNER JOIN vouchers_m  " & _
                                                         " ON (vouchers_d.voucher_id = vouchers_m.voucher_id)" & _
                                                         " WHERE vouchers_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " AND vouchers_m.companies_id=" & Cmb_Company.SelectedValue & _
                                                         " and vouchers_m.VoucherType_Id = (" & dt_saletax_m_settlement.Tables(0).Rows(x).Item("Against_VoucherTypeId") & ") " & _
                                                         " and vouchers_d.voucher_id2=" & dt_saletax_m_settlement.Tables(0).Rows(x).Item("Against_mId"), "vouchers_d")
                            If vouchers_d.Tables(0).Rows.Count > 0 Then
                                Interim_Voucher = vouchers_d.Tables(0).Rows(0).Item("Detail")
                            End If
                        End If
                    End If
                    ' Each row is marked Detail_EditStatus.Original to show it was loaded from the
                    ' database, and its amount is converted with MyConvertToCurrency.
                    Grd_Settlement.Rows.Add(.Item("SaleTaxMsettlement_id"), .Item("Against_VoucherTypeId"), .Item("vouchertype_name"), .Item("Against_mId"), Interim_Voucher, .Item("currency_id"), .Item("currency_name"), MyConvertToCurrency(.Item("amount")), .Item("seq_id"), Detail_EditStatus.Original)
                End With
            Next

            Grd_Settlement.AlternatingRowsDefaultCellStyle.BackColor = Drawing.Color.LightGray
            Grd_Settlement.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

            ' Sorting is turned off on every column, so rows keep the seq_id order given by the
            ' query.
            For Each column As DataGridViewColumn In Grd_Settlement.Columns
                column.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            With Grd_Settlement
                ' Only visible columns are auto-sized to their contents and given default
                ' alignment; hidden columns keep their settings.
                For ij As Integer = 0 To .ColumnCount - 1
                    If .Columns(ij).Visible Then
                        .Columns(ij).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                        .Columns(ij).DefaultCellStyle.Alignment = DataGridViewContentAlignment.NotSet
                    End If
                Next
            End With

        End If
    End Sub


End Class
