' Runs the Search action of the sale tax invoice printing form. It first checks that the current
' user holds the Search right for this form's voucher type. It then builds one MySQL SELECT from
' the form's visibility settings and filter controls, fills a DataSet and binds it to the results
' grid. There are two query shapes: a detailed one with one row per invoice line (saletax_d joined
' to items) and a compact one with one row per invoice header. Both append their optional filters
' as " and ..." clauses after a fixed "where 1=1". Both also return the same six id columns, which
' the grid hides after binding. The command, adapter and DataSet are kept in the form's
' Cmd_Results, da_Results and ds_Results fields.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_SaleTaxInvoice_Printing
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the Show Results button. The rights check must pass before any search query is built
    ''' or run.
    ''' </summary>
    Private Sub Cmd_ShowResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowResults.Click
        ''Validaing User Rights
        Dim Dt As DataSet
        ' Me.Tag is concatenated unquoted as the voucher type id, so it must hold a numeric id.
        ' The user name comes from the login form and is escaped. A row comes back only when a
        ' rights entry links that user, this voucher type and the access type named 'Search'. Only
        ' the row count is used; the HasXs value is never read.
        Dt = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", "rights")

        ' Zero rows means no matching right. The method exits here, so the grid keeps whatever the
        ' previous search showed.
        If Dt.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim sqlSelectCmd As String = ""
        ' Both branches overwrite this. Each clause they build starts with " and " so it can
        ' follow "where 1=1" directly.
        Dim WhereFilterLeftExpr As String = " "
        ' Unchecked compact search selects the detailed, per-line query. Checked selects the
        ' per-invoice query in the Else branch.
        If Not Chk_CompactSearch.Checked Then

            ' Detailed column list: each IIf adds a column only when its flag allows it, and
            ' configured captions become the column aliases. Serial and attribute columns each end
            ' with a comma so they flow into the Qty column, and appear only when
            ' Serialized_Inventory is non-zero. Qty is the absolute quantity rounded to Decimals
            ' places. The location and customer joins are INNER, so lines with no matching row
            ' drop out when those flags are 1. When Party is hidden but a cell-number search is
            ' active, a LEFT OUTER join to customers is added so the cell filter can still name
            ' customers.
            sqlSelectCmd = "SELECT saletax_m.Display_Id as 'Trans Id',saletax_m.saletaxm_id, saletax_d.saletaxd_id, saletax_m.fiscalyear_id, saletax_m.companies_id, " &
            IIf(Folio_Visible = 0, "", "Saletax_M.Inv_Folio as 'Doc. #',") &
            " DATE_FORMAT(saletax_m.dated,'%M %d, %Y') AS `Date` " &
                IIf(AgainstVoucherType_Visible = 1, ",concat(`AgainstVoucherType`.`vouchertype_name` ,' # ' ,against_saletaxm.Display_Id) as 'Against Trans.#' ", "") &
                IIf(Party_Visible = 0, "", " ,Customers.Customer_name AS Party") &
                IIf(FromLocationD_Visible = 0, "", " ,location_from.CustomerType_name AS `" & FromLocationD_Caption & "` ") &
                IIf(ToLocationD_Visible = 0, "", " ,location_to.CustomerType_name AS `" & ToLocationD_Caption & "` ") &
                ",items.item_name AS Item, " &
                IIf(Serialized_Inventory = 0, "", IIf(Serial_visible = 0, "", "Serial as '" & SerialNumber_Caption & "',") &
                                                IIf(Attrib1_Visible = 0, "", "Attrib1 as '" & Attrib1_Caption & "',") &
                                                IIf(Attrib2_Visible = 0, "", "Attrib2 as '" & Attrib2_Caption & "',") &
                                                IIf(Attrib3_Visible = 0, "", "Attrib3 as '" & Attrib3_Caption & "',") &
                                                IIf(Attrib4_Visible = 0, "", "Attrib4 as '" & Attrib4_Caption & "',") &
                                                IIf(Attrib5_Visible = 0, "", "Attrib5 as '" & Attrib5_Caption & "',")) &
                "round(abs(saletax_d.qty)," & Decimals & ") AS Qty,saletax_m.VoucherType_Id,saletax_m.LetterHead_id,saletax_m.remarks as Remarks  " &
            "FROM vouchertype " &
            "INNER JOIN saletax_m ON vouchertype.vouchertype_id = saletax_m.VoucherType_Id " &
            "INNER JOIN saletax_d ON saletax_m.saletaxm_id = saletax_d.saletaxm_id " &
            "INNER JOIN items ON saletax_d.item_id = items.item_id " &
            IIf(AgainstVoucherType_Visible = 1, "left outer join vouchertype AgainstVoucherType on saletax_m.Against_VoucherTypeId = AgainstVoucherType.vouchertype_id left outer join saletax_m against_saletaxm on saletax_m.Against_mId = against_saletaxm.saletaxm_id ", "") &
            IIf(FromLocationD_Visible = 1, "INNER JOIN customer_type location_from ON saletax_d.locationD_id   = location_from.customertype_id ", "") &
            IIf(ToLocationD_Visible = 1, "INNER JOIN customer_type location_to   ON saletax_d.locationDto_id = location_to.customertype_id ", "") &
            IIf(Party_Visible = 1, "INNER JOIN customers ON saletax_m.customer_id = customers.customer_id ", IIf(SearchBy_CustCellNumber = 1 And Cell_Visible = 1 And Len(Trim(Txt_FindCustCellNumber.Text)) > 0, "LEFT OUTER JOIN customers ON saletax_m.customer_id = customers.customer_id ", ""))

            ''Append Filtering Criteria
            WhereFilterLeftExpr = " and vouchertype.vouchertype_id=" & vouchertypeTrans_id2 & " " &
            IIf(Txt_VoucherIdFrom.Text = "", "", " and saletax_m.display_id>='" & MySqlHelper.EscapeString(Txt_VoucherIdFrom.Text) & "'") &
            IIf(Txt_VoucherIdTo.Text = "", "", " and saletax_m.display_id<='" & MySqlHelper.EscapeString(Txt_VoucherIdTo.Text) & "'") &
            IIf(Cmb_FiscalYear.Text = "", "", " and saletax_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue) &
            IIf(Cmb_Company.Text = "", "", " and saletax_m.companies_id=" & Cmb_Company.SelectedValue & " ") &
            IIf(Cmb_LetterHeadFind.Text = "", "", " and saletax_m.letterhead_id=" & Cmb_LetterHeadFind.SelectedValue & " ") &
            IIf(Dt_From.Checked Or Dt_To.Checked, " and saletax_m.dated between '" & IIf(Dt_From.Checked, MySqlDateTime(Dt_From.Value), MySqlDateTime(CDate("1901/1/1"))) & "' and '" & IIf(Dt_To.Checked, MySqlDateTime(Dt_To.Value), MySqlDateTime(CDate("2999/1/1"))) & "' ", "") &
            IIf(SearchBy_CustCellNumber = 1 And Cell_Visible = 1 And Len(Trim(Txt_FindCustCellNumber.Text)) > 0, " and (customers.customer_cellno like '%" & MySqlHelper.EscapeString(Txt_FindCustCellNumber.Text) & "%' or saletax_m.customer_cellno like '%" & MySqlHelper.EscapeString(Txt_FindCustCellNumber.Text) & "%' ) ", "") &
            IIf(Party_Visible = 0 Or MyConvertToDecimal(SlcMultiCombo_CustomerFind.MyId) = 0, "", " and saletax_m.Customer_id =" & MyConvertToDecimal(SlcMultiCombo_CustomerFind.MyId)) &
            IIf(MyConvertToDecimal(SlcMultiCombo_ItemFind.MyId) <= 0, "", " and saletax_d.item_id =" & MyConvertToDecimal(SlcMultiCombo_ItemFind.MyId)) &
            IIf(Len(Txt_RemarksFind.Text) = 0, "", " and ucase(saletax_m.remarks)  like '%" & MySqlHelper.EscapeString(UCase(Txt_RemarksFind.Text)) & "%'") &
            IIf(Len(Txt_RefFind.Text) = 0, "", " and ucase(saletax_m.ref_no)  like '%" & MySqlHelper.EscapeString(UCase(Txt_RefFind.Text)) & "%'") &
            IIf(Txt_Serial.Text = "", "", " and saletax_d.Serial = '" & MySqlHelper.EscapeString(Txt_Serial.Text) & "' ") &
            IIf((Dt_ExpiryFrom.Checked Or Dt_ExpiryTo.Checked), " and saletax_d.Attrib1 between '" & IIf(Dt_ExpiryFrom.Checked, MySqlDateTime(Dt_ExpiryFrom.Value.Date), MySqlDateTime(CDate("1901/1/1"))) & "' and '" & IIf(Dt_ExpiryTo.Checked, MySqlDateTime(DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Dt_ExpiryTo.Value.Date))), MySqlDateTime(CDate("2999/1/1"))) & "' ", "") &
            IIf(Cmb_Attrib2.Text = "", "", " and saletax_d.Attrib2 = '" & MySqlHelper.EscapeString(Cmb_Attrib2.Text) & "' ") &
            IIf(Cmb_Attrib3.Text = "", "", " and saletax_d.Attrib3 = '" & MySqlHelper.EscapeString(Cmb_Attrib3.Text) & "' ") &
            IIf(Cmb_Attrib4.Text = "", "", " and saletax_d.Attrib4 = '" & MySqlHelper.EscapeString(Cmb_Attrib4.Text) & "' ") &
            IIf(Cmb_Attrib5.Text = "", "", " and saletax_d.Attrib5 = '" & MySqlHelper.EscapeString(Cmb_Attrib5.Text) & "' ") &
            IIf((FromLocationD_Visible = 1 And Not (MyConvertToDecimal(SlcMultiCombo_LocationFindFrom.MyId) = 0)), " and saletax_d.locationD_id=" & MyConvertToDecimal(SlcMultiCombo_LocationFindFrom.MyId), "") &
            IIf((ToLocationD_Visible = 1 And Not (MyConvertToDecimal(SlcMultiCombo_LocationFindTo.MyId) = 0)), " and saletax_d.locationDto_id=" & MyConvertToDecimal(SlcMultiCombo_LocationFindTo.MyId), "")

        Else

            ' Compact column list: one row per invoice header. saletaxd_id is the constant 0, so
            ' the later order by and the hidden-column code work the same in both modes. MySQL
            ' FORMAT(...,2) returns text with two decimals and thousands separators. 'Disc.' adds
            ' the absolute trade offer, discount and tendered discount. paymentterms is always
            ' inner-joined, so headers without a matching term are excluded. The customer_type
            ' join uses customers.building_id; customers is always joined whenever
            ' Multidimensional_Address is 1, either INNER or LEFT OUTER.
            sqlSelectCmd = "SELECT saletax_m.Display_Id as 'Trans Id', saletax_m.saletaxm_id, saletax_m.ref_no as `Ref.`,0 as saletaxd_id, saletax_m.fiscalyear_id, saletax_m.companies_id " &
            IIf(Folio_Visible = 0, "", ",Saletax_M.Inv_Folio as 'Doc. #'") &
            ",DATE_FORMAT(saletax_m.dated,'%M %d, %Y') AS `Date`" &
            IIf(AgainstVoucherType_Visible = 1, ",concat(`AgainstVoucherType`.`vouchertype_name` ,' # ' ,against_saletaxm.Display_Id) as 'Against Trans.#' ", "") &
            IIf(PartyId_Visible = 0, "", ",Customers.Display_id AS `Party #.` ") &
            IIf(Multidimensional_Address = 0, "", ",Customers.customer_address1 AS `Flat/House#`,customer_type.customertype_name as 'Appt./Society' ") &
            IIf(Party_Visible = 0, "", ",Customers.Customer_name AS Party ") &
            ",saletax_m.VoucherType_Id,saletax_m.LetterHead_id" &
            IIf(SavingColumn_Visible = 0, "", ",format(abs(TotalAsPerMRP),2) as 'Total [" & RetailPrice_Caption & "]'") &
            IIf(SavingColumn_Visible = 0, "", ",format(abs(Saving),2) as 'Saving'") &
            IIf(RateColumnVisible = 0, "", ",format(abs(saletax_m.SubTotalBeforeDisc),2) as 'Total [" & DiscPrice_Caption & "]'") &
        IIf(FreightVisible = 0, "", ",format(abs(saletax_m.Freight),2) as '" & FreightAccount_Caption & "' ") &
        IIf(DiscTender_Visible = 0, "", ",format(abs(TotalTradeOffer)+abs(TotalDisc)+abs(disc_tendered),2) as 'Disc.'") &
        IIf(DiscTender_Visible = 0, "", ",format(abs(TotalAfterFreight),2) as 'Total Bill'") &
        IIf(CashTender_Visible = 0, "", ",format(abs(cash_tendered),2) as 'Tendered'") &
        IIf(CashAdj_Visible = 0, "", ",format(abs(cash_adjusted),2) as 'Adjusted'") &
        IIf(PaymentTermsVisible = 0, "", ",paymentterms.PaymentTerm_Name as 'Terms'") &
        ",saletax_m.remarks as Remarks  " &
            "FROM vouchertype " &
            "INNER JOIN saletax_m ON vouchertype.vouchertype_id = saletax_m.VoucherType_Id " &
            IIf(Party_Visible = 0, IIf(PartyId_Visible = 1 Or Multidimensional_Address = 1 Or (SearchBy_CustCellNumber = 1 And Cell_Visible = 1 And Len(Trim(Txt_FindCustCellNumber.Text)) > 0), "LEFT OUTER JOIN customers ON saletax_m.customer_id = customers.customer_id ", ""), "INNER JOIN customers ON saletax_m.customer_id = customers.customer_id ") &
            "INNER JOIN paymentterms ON saletax_m.PaymentTerm_Id = paymentterms.PaymentTerm_Id " &
            IIf(AgainstVoucherType_Visible = 1, "left outer join vouchertype AgainstVoucherType on saletax_m.Against_VoucherTypeId = AgainstVoucherType.vouchertype_id left outer join saletax_m against_saletaxm on saletax_m.Against_mId = against_saletaxm.saletaxm_id ", "") &
        IIf(Multidimensional_Address = 0, "", "INNER JOIN customer_type ON customers.building_id = customer_type.customertype_id  ")

            ''Append Filtering Criteria
            WhereFilterLeftExpr = " and vouchertype.vouchertype_id=" & vouchertypeTrans_id2 & " " &
            IIf(Txt_VoucherIdFrom.Text = "", "", " and saletax_m.display_id>='" & MySqlHelper.EscapeString(Txt_VoucherIdFrom.Text) & "'") &
            IIf(Txt_VoucherIdTo.Text = "", "", " and saletax_m.display_id<='" & MySqlHelper.EscapeString(Txt_VoucherIdTo.Text) & "'") &
            IIf(Cmb_FiscalYear.Text = "", "", " and saletax_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue) &
            IIf(Cmb_Company.Text = "", "", " and saletax_m.companies_id=" & Cmb_Company.SelectedValue & " ") &
            IIf(Cmb_LetterHeadFind.Text = "", "", " and saletax_m.letterhead_id=" & Cmb_LetterHeadFind.SelectedValue & " ") &
            IIf(Dt_From.Checked Or Dt_To.Checked, " and saletax_m.dated between '" & IIf(Dt_From.Checked, MySqlDateTime(Dt_From.Value), MySqlDateTime(CDate("1901/1/1"))) & "' and '" & IIf(Dt_To.Checked, MySqlDateTime(Dt_To.Value), MySqlDateTime(CDate("2999/1/1"))) & "' ", "") &
            IIf(SearchBy_CustCellNumber = 1 And Cell_Visible = 1 And Len(Trim(Txt_FindCustCellNumber.Text)) > 0, " and (customers.customer_cellno like '%" & MySqlHelper.EscapeString(Txt_FindCustCellNumber.Text) & "%' or saletax_m.customer_cellno like '%" & MySqlHelper.EscapeString(Txt_FindCustCellNumber.Text) & "%') ", "") &
            IIf(Party_Visible = 1, IIf(Not IsNumeric(SlcMultiCombo_CustomerFind.MyId), "", " and saletax_m.Customer_id =" & MyConvertToDecimal(SlcMultiCombo_CustomerFind.MyId)), "") &
            IIf(Len(Txt_RemarksFind.Text) = 0, "", " and ucase(saletax_m.remarks)  like '%" & MySqlHelper.EscapeString(UCase(Txt_RemarksFind.Text)) & "%'") &
            IIf(Len(Txt_RefFind.Text) = 0, "", " and ucase(saletax_m.ref_no)  like '%" & MySqlHelper.EscapeString(UCase(Txt_RefFind.Text)) & "%'")

        End If

        ' Final statement is the select, then "where 1=1", then the filter clauses. For example,
        ' with only fiscal year 3 chosen it reads "where 1=1  and vouchertype.vouchertype_id=<id>
        ' and saletax_m.fiscalyear_id=3". A date range with one end unchecked falls back to
        ' 1901/1/1 or 2999/1/1 for the open side. In the detailed filter, the expiry upper bound
        ' on Attrib1 is moved to the last second of the chosen day: adding a day and subtracting a
        ' second turns 5 March into 5 March 23:59:59. Typed text is passed through
        ' MySqlHelper.EscapeString, while combo SelectedValue ids are concatenated unquoted.
        ' Ordering by saletaxm_id, then saletaxd_id, keeps each invoice's lines together.
        Cmd_Results = New MySqlCommand(sqlSelectCmd & " where  1=1 " & WhereFilterLeftExpr & " order by saletax_m.saletaxm_id,saletaxd_id", conn)
        ' A fresh DataSet and adapter are created on every search, replacing the previous results
        ' held in the form fields.
        ds_Results = New DataSet
        da_Results = New MySqlDataAdapter
        da_Results.SelectCommand = Cmd_Results
        ' The result table is named "saletax_m"; the DataMember set below must use the same name
        ' for the grid to find it.
        da_Results.Fill(ds_Results, "saletax_m")
        ' Clearing DataSource and DataMember first lets the grid drop the previous query's
        ' columns. The two modes and the visibility flags produce different column sets.
        Grd_Results.DataSource = Nothing
        Grd_Results.DataMember = Nothing
        Grd_Results.DataSource = ds_Results
        Grd_Results.DataMember = "saletax_m"
        Grd_Results.RowHeadersVisible = False
        ' Columns whose header text contains "Column" are hidden. Every other column is sized to
        ' fit all of its cells, headers included.
        For Q As Integer = 0 To Grd_Results.ColumnCount - 1
            If Grd_Results.Columns(Q).HeaderText.Contains("Column") Then
                Grd_Results.Columns(Q).Visible = False
            Else
                Grd_Results.Columns(Q).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            End If
        Next
        ' These six id columns are selected in both query shapes, so looking them up by name works
        ' in either mode. They stay hidden from view but remain in each bound row.
        Grd_Results.Columns("saletaxm_id").Visible = False
        Grd_Results.Columns("saletaxd_id").Visible = False
        Grd_Results.Columns("fiscalyear_id").Visible = False
        Grd_Results.Columns("companies_id").Visible = False
        Grd_Results.Columns("VoucherType_Id").Visible = False
        Grd_Results.Columns("LetterHead_id").Visible = False

        ' Display styling only, applied after binding: alternating row shading and bottom-centred
        ' header text.
        Grd_Results.AlternatingRowsDefaultCellStyle.BackColor = Color.SkyBlue
        Grd_Results.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
    End Sub 'Cmd_ShowResults_Click

End Class 'Frm_SaleTaxInvoice_Printing
