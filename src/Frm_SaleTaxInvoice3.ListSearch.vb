' Checks the user's Search right for this voucher type, then builds one SELECT whose columns and
' joins follow the form's visibility flags and whose WHERE clauses follow which find boxes are
' filled in. Every filter value is added to Cmd_Results as a named parameter up front, but a
' clause that uses it is only put into the SQL text when its box has a value. The rows fill
' ds_Results under the table name "saletax_m", which is bound to Grd_Results, and the key columns
' are then hidden. Cmd_Results, ds_Results and da_Results are form-level fields that are replaced
' on each search.
Imports MySql.Data.MySqlClient

''' <summary>
''' The List tab's search (Cmd_ShowResults), ported from the invoice printing screen's search
''' (Frm_SaleTaxInvoice_Printing.ListSearch.vb) to this screen's find boxes and its voucher type (Me.Tag):
''' detailed (one row per line) or compact (one row per invoice) into Grd_Results, behind the
''' "Selected" column that Shown adds, so that Cells(2) is saletaxm_id as Grd_Results_DoubleClick
''' reads it.
''' </summary>
Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The rights query and the search both run on the shared conn, which is not opened or closed
    ''' here, so it must already be open.
    ''' </summary>
    Private Sub Cmd_ShowResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowResults.Click
        ''Validaing User Rights
        Dim RightsCmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vt) AND (rights.user_id = (select user_id from users where user_name=@user) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        RightsCmd.Parameters.AddWithValue("@vt", Me.Tag)
        RightsCmd.Parameters.AddWithValue("@user", Connect_to_Application.Txt_Id.Text)
        ' ExecuteScalar gives Nothing only when no rights row matches. A row whose right_id is
        ' null comes back as 0 and still passes, so access depends on whether a row exists.
        If RightsCmd.ExecuteScalar() Is Nothing Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim sqlSelectCmd As String = ""
        Dim WhereFilterLeftExpr As String = " "
        ' A fresh command is built on each click, so parameters from an earlier search never pile
        ' up.
        Cmd_Results = New MySqlCommand("", conn)
        With Cmd_Results.Parameters
            .AddWithValue("@vt", Me.Tag)
            .AddWithValue("@idfrom", Txt_VoucherIdFrom.Text)
            .AddWithValue("@idto", Txt_VoucherIdTo.Text)
            .AddWithValue("@fy", Cmb_FiscalYear.SelectedValue)
            .AddWithValue("@co", Cmb_Company.SelectedValue)
            .AddWithValue("@lh", Cmb_LetterHeadFind.SelectedValue)
            ' An unchecked picker stands in a far-off bound. The date clause is added when either
            ' picker is checked, so checking only From gives "between From and 2999/1/1".
            .AddWithValue("@from", IIf(Dt_From.Checked, Dt_From.Value, CDate("1901/1/1")))
            .AddWithValue("@to", IIf(Dt_To.Checked, Dt_To.Value, CDate("2999/1/1")))
            ' Surrounding the text with % makes this a contains-match on either cell number
            ' column.
            .AddWithValue("@cell", "%" & Txt_FindCustCellNumber.Text & "%")
            .AddWithValue("@cust", MyConvertToDecimal(SlcMultiCombo_CustomerFind.MyId))
            .AddWithValue("@item", MyConvertToDecimal(SlcMultiCombo_ItemFind.MyId))
            ' The text is upper-cased here and the column with ucase in SQL, so remarks and ref
            ' match regardless of case.
            .AddWithValue("@remarks", "%" & UCase(Txt_RemarksFind.Text) & "%")
            .AddWithValue("@ref", "%" & UCase(Txt_RefFind.Text) & "%")
            .AddWithValue("@serial", Txt_Serial.Text)
            ' The expiry range is compared against saletax_d.Attrib1, and only the date part of
            ' the From picker is used.
            .AddWithValue("@expfrom", IIf(Dt_ExpiryFrom.Checked, Dt_ExpiryFrom.Value.Date, CDate("1901/1/1")))
            ' The To bound is moved to the last second of the chosen day. For example, 5 March at
            ' 14:00 becomes 5 March 00:00, then 6 March 00:00, then 5 March 23:59:59, so expiries
            ' anywhere on the 5th match.
            .AddWithValue("@expto", IIf(Dt_ExpiryTo.Checked, DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Dt_ExpiryTo.Value.Date)), CDate("2999/1/1")))
            .AddWithValue("@a2", Cmb_Attrib2.Text)
            .AddWithValue("@a3", Cmb_Attrib3.Text)
            .AddWithValue("@a4", Cmb_Attrib4.Text)
            .AddWithValue("@a5", Cmb_Attrib5.Text)
            .AddWithValue("@locfrom", MyConvertToDecimal(SlcMultiCombo_LocationFindFrom.MyId))
            .AddWithValue("@locto", MyConvertToDecimal(SlcMultiCombo_LocationFindTo.MyId))
        End With
        ' Detailed mode returns one row per detail line, so an invoice with three lines shows
        ' three times.
        If Not Chk_CompactSearch.Checked Then
            ' Column captions are spliced into the aliases as they stand. Each optional serial or
            ' attribute column ends with a comma because Qty always follows it, and those columns
            ' appear only when Serialized_Inventory and their own flag are both nonzero. Qty is
            ' rounded to Decimals places and made absolute.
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
            WhereFilterLeftExpr = " and vouchertype.vouchertype_id=@vt " &
            IIf(Txt_VoucherIdFrom.Text = "", "", " and saletax_m.display_id>=@idfrom") &
            IIf(Txt_VoucherIdTo.Text = "", "", " and saletax_m.display_id<=@idto") &
            IIf(Cmb_FiscalYear.Text = "", "", " and saletax_m.fiscalyear_id=@fy") &
            IIf(Cmb_Company.Text = "", "", " and saletax_m.companies_id=@co ") &
            IIf(Cmb_LetterHeadFind.Text = "", "", " and saletax_m.letterhead_id=@lh ") &
            IIf(Dt_From.Checked Or Dt_To.Checked, " and saletax_m.dated between @from and @to ", "") &
            IIf(SearchBy_CustCellNumber = 1 And Cell_Visible = 1 And Len(Trim(Txt_FindCustCellNumber.Text)) > 0, " and (customers.customer_cellno like @cell or saletax_m.customer_cellno like @cell ) ", "") &
            IIf(Party_Visible = 0 Or MyConvertToDecimal(SlcMultiCombo_CustomerFind.MyId) = 0, "", " and saletax_m.Customer_id =@cust") &
            IIf(MyConvertToDecimal(SlcMultiCombo_ItemFind.MyId) <= 0, "", " and saletax_d.item_id =@item") &
            IIf(Len(Txt_RemarksFind.Text) = 0, "", " and ucase(saletax_m.remarks)  like @remarks") &
            IIf(Len(Txt_RefFind.Text) = 0, "", " and ucase(saletax_m.ref_no)  like @ref") &
            IIf(Txt_Serial.Text = "", "", " and saletax_d.Serial = @serial ") &
            IIf((Dt_ExpiryFrom.Checked Or Dt_ExpiryTo.Checked), " and saletax_d.Attrib1 between @expfrom and @expto ", "") &
            IIf(Cmb_Attrib2.Text = "", "", " and saletax_d.Attrib2 = @a2 ") &
            IIf(Cmb_Attrib3.Text = "", "", " and saletax_d.Attrib3 = @a3 ") &
            IIf(Cmb_Attrib4.Text = "", "", " and saletax_d.Attrib4 = @a4 ") &
            IIf(Cmb_Attrib5.Text = "", "", " and saletax_d.Attrib5 = @a5 ") &
            IIf((FromLocationD_Visible = 1 And Not (MyConvertToDecimal(SlcMultiCombo_LocationFindFrom.MyId) = 0)), " and saletax_d.locationD_id=@locfrom", "") &
            IIf((ToLocationD_Visible = 1 And Not (MyConvertToDecimal(SlcMultiCombo_LocationFindTo.MyId) = 0)), " and saletax_d.locationDto_id=@locto", "")
        Else
            ' saletaxd_id is the literal 0 here, so the ORDER BY and the column hiding below still
            ' find a column of that name in compact mode.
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
            WhereFilterLeftExpr = " and vouchertype.vouchertype_id=@vt " &
            IIf(Txt_VoucherIdFrom.Text = "", "", " and saletax_m.display_id>=@idfrom") &
            IIf(Txt_VoucherIdTo.Text = "", "", " and saletax_m.display_id<=@idto") &
            IIf(Cmb_FiscalYear.Text = "", "", " and saletax_m.fiscalyear_id=@fy") &
            IIf(Cmb_Company.Text = "", "", " and saletax_m.companies_id=@co ") &
            IIf(Cmb_LetterHeadFind.Text = "", "", " and saletax_m.letterhead_id=@lh ") &
            IIf(Dt_From.Checked Or Dt_To.Checked, " and saletax_m.dated between @from and @to ", "") &
            IIf(SearchBy_CustCellNumber = 1 And Cell_Visible = 1 And Len(Trim(Txt_FindCustCellNumber.Text)) > 0, " and (customers.customer_cellno like @cell or saletax_m.customer_cellno like @cell) ", "") &
            IIf(Party_Visible = 1, IIf(Not IsNumeric(SlcMultiCombo_CustomerFind.MyId), "", " and saletax_m.Customer_id =@cust"), "") &
            IIf(Len(Txt_RemarksFind.Text) = 0, "", " and ucase(saletax_m.remarks)  like @remarks") &
            IIf(Len(Txt_RefFind.Text) = 0, "", " and ucase(saletax_m.ref_no)  like @ref")
        End If

        ' "where 1=1" lets every optional filter start with " and". Ordering by saletaxm_id and
        ' then saletaxd_id keeps each invoice's lines together in entry order.
        Cmd_Results.CommandText = sqlSelectCmd & " where  1=1 " & WhereFilterLeftExpr & " order by saletax_m.saletaxm_id,saletaxd_id"
        ds_Results = New DataSet
        da_Results = New MySqlDataAdapter
        da_Results.SelectCommand = Cmd_Results
        ' The table name given to Fill must match the DataMember set on the grid below.
        da_Results.Fill(ds_Results, "saletax_m")
        ' The binding is cleared before rebinding, so the columns of a previous search are
        ' dropped; detailed and compact searches return different column sets.
        Grd_Results.DataSource = Nothing
        Grd_Results.DataMember = Nothing
        Grd_Results.DataSource = ds_Results
        Grd_Results.DataMember = "saletax_m"
        Grd_Results.RowHeadersVisible = False
        For Q As Integer = 0 To Grd_Results.ColumnCount - 1
            If Grd_Results.Columns(Q).HeaderText.Contains("Column") Then
                Grd_Results.Columns(Q).Visible = False
            Else
                Grd_Results.Columns(Q).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            End If
        Next
        ' These lookups are by name, so both SELECT forms must keep returning all six key columns.
        ' Each branch above does.
        Grd_Results.Columns("saletaxm_id").Visible = False
        Grd_Results.Columns("saletaxd_id").Visible = False
        Grd_Results.Columns("fiscalyear_id").Visible = False
        Grd_Results.Columns("companies_id").Visible = False
        Grd_Results.Columns("VoucherType_Id").Visible = False
        Grd_Results.Columns("LetterHead_id").Visible = False

        Grd_Results.AlternatingRowsDefaultCellStyle.BackColor = Color.SkyBlue
        Grd_Results.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
    End Sub 'Cmd_ShowResults_Click

End Class 'Frm_SaleTaxInvoice3
