' Searches this form's sale tax invoices and shows the matches in Grd_Results. The handler first
' checks the user's Search right for the voucher type in Me.Tag. It then builds one of two
' selects: a detail select with one row per saletax_d line, or a compact select with one row per
' saletax_m invoice. A shared where-clause of optional, parameterised filters is added to either
' select. The results are bound through the form-level Cmd_Results, da_Results and ds_Results, and
' the helper id columns are hidden.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    ' The list search of Tab_List, ported from Frm_SaleTaxInvoice_Printing.Cmd_ShowResults_Click
    ' (same tables, same filters) onto this form's filter boxes. Grd_Results keeps the check box
    ' column "Selected" made in Shown at index 0; the select puts 'Trans Id' at 1, saletaxm_id at
    ' 2 and saletaxd_id at 3, which Grd_Results_DoubleClick reads by index. The compact select
    ' names its columns with the captions the actions on selected invoices read
    ' (Tb_KnockOffOk_Click, the print and change-tag actions).
    Private Sub Cmd_ShowResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowResults.Click
        ''Validaing User Rights
        Dim Dt As DataSet
        ' Rows come back only when a rights record joins the voucher type in Me.Tag, the user
        ' named in the login box and the 'Search' access type; the user name is escaped before it
        ' is inserted into the SQL.
        Dt = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", "rights")
        ' When there are no rows the search stops before any command or grid is touched, so the
        ' previous results stay on screen.
        If Dt.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' A new command on each click starts with an empty parameter list, so parameters from an
        ' earlier search cannot pile up under the same names.
        Cmd_Results = New MySqlCommand("", conn)
        Dim sqlSelectCmd As String = ""
        ' Starts as a single space, so compact mode adds no detail filters here; the common
        ' filters are added to it after the If.
        Dim WhereFilterLeftExpr As String = " "
        ' The unchecked box gives the detail select, which joins saletax_d and items, so an
        ' invoice with three lines returns three rows.
        If Not Chk_CompactSearch.Checked Then
            ' Each optional column carries its own comma, so the column list stays valid whatever
            ' flags are off. When Serialized_Inventory is 0, all the serial and attribute columns
            ' are dropped whatever their own flags say. Qty is rounded to Decimals places after
            ' abs, so with Decimals 2 a qty of -3.456 shows as 3.46.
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
            IIf(Party_Visible = 1, "INNER JOIN customers ON saletax_m.customer_id = customers.customer_id ", "")

            ' Each filter is added only when its box holds a value. The item filter needs an id
            ' above 0, and the location filters need a non-zero id with that location column
            ' visible. The location and customer joins above are INNER joins and exist only when
            ' their columns are visible, so turning a column on can drop rows that have no match.
            WhereFilterLeftExpr = IIf(Txt_Serial.Text = "", "", " and saletax_d.Serial = @serial ") &
            IIf((Dt_ExpiryFrom.Checked Or Dt_ExpiryTo.Checked), " and saletax_d.Attrib1 between @expiryfrom and @expiryto ", "") &
            IIf(Cmb_Attrib2.Text = "", "", " and saletax_d.Attrib2 = @attrib2 ") &
            IIf(Cmb_Attrib3.Text = "", "", " and saletax_d.Attrib3 = @attrib3 ") &
            IIf(Cmb_Attrib4.Text = "", "", " and saletax_d.Attrib4 = @attrib4 ") &
            IIf(Cmb_Attrib5.Text = "", "", " and saletax_d.Attrib5 = @attrib5 ") &
            IIf(MyConvertToDecimal(SlcMultiCombo_ItemFind.MyId) <= 0, "", " and saletax_d.item_id = @item_id") &
            IIf((FromLocationD_Visible = 1 And Not (MyConvertToDecimal(SlcMultiCombo_LocationFindFrom.MyId) = 0)), " and saletax_d.locationD_id = @locationfrom", "") &
            IIf((ToLocationD_Visible = 1 And Not (MyConvertToDecimal(SlcMultiCombo_LocationFindTo.MyId) = 0)), " and saletax_d.locationDto_id = @locationto", "")
            ' Every parameter is added whether or not its filter made it into the SQL; a parameter
            ' the text never names does not change the result.
            Cmd_Results.Parameters.AddWithValue("@serial", Txt_Serial.Text)
            ' Expiry is compared with Attrib1. An unchecked side gets a far-past or far-future
            ' bound, so checking only one picker gives an open-ended range.
            Cmd_Results.Parameters.AddWithValue("@expiryfrom", IIf(Dt_ExpiryFrom.Checked, MySqlDateTime(Dt_ExpiryFrom.Value.Date), MySqlDateTime(CDate("1901/1/1"))))
            ' Moves the upper bound to the last second of the chosen day: the day at midnight plus
            ' one day minus one second gives that day at 23:59:59, so entries on the end day are
            ' included.
            Cmd_Results.Parameters.AddWithValue("@expiryto", IIf(Dt_ExpiryTo.Checked, MySqlDateTime(DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Dt_ExpiryTo.Value.Date))), MySqlDateTime(CDate("2999/1/1"))))
            Cmd_Results.Parameters.AddWithValue("@attrib2", Cmb_Attrib2.Text)
            Cmd_Results.Parameters.AddWithValue("@attrib3", Cmb_Attrib3.Text)
            Cmd_Results.Parameters.AddWithValue("@attrib4", Cmb_Attrib4.Text)
            Cmd_Results.Parameters.AddWithValue("@attrib5", Cmb_Attrib5.Text)
            ' The same converted ids that decided the filters above are passed as values, so the
            ' SQL text and the parameter always agree on what was chosen.
            Cmd_Results.Parameters.AddWithValue("@item_id", MyConvertToDecimal(SlcMultiCombo_ItemFind.MyId))
            Cmd_Results.Parameters.AddWithValue("@locationfrom", MyConvertToDecimal(SlcMultiCombo_LocationFindFrom.MyId))
            Cmd_Results.Parameters.AddWithValue("@locationto", MyConvertToDecimal(SlcMultiCombo_LocationFindTo.MyId))
        Else
            ' The compact select has no saletax_d join, so the id is a literal 0 named
            ' saletaxd_id. This keeps the column at index 3 and lets the name-based hiding below
            ' find it in both modes. Ref_Caption and the other captions become column names in the
            ' result.
            sqlSelectCmd = "SELECT saletax_m.Display_Id as 'Trans Id', saletax_m.saletaxm_id, 0 as saletaxd_id, saletax_m.ref_no as `" & Ref_Caption & "`, saletax_m.fiscalyear_id, saletax_m.companies_id " &
            IIf(Folio_Visible = 0, "", ",Saletax_M.Inv_Folio as 'Doc. #'") &
            ",DATE_FORMAT(saletax_m.dated,'%M %d, %Y') AS `Date`" &
            IIf(AgainstVoucherType_Visible = 1, ",concat(`AgainstVoucherType`.`vouchertype_name` ,' # ' ,against_saletaxm.Display_Id) as 'Against Trans.#' ", "") &
            IIf(PartyId_Visible = 0, "", ",Customers.Display_id AS `Party #.` ") &
            IIf(Party_Visible = 0, "", ",Customers.Customer_name AS Party ") &
            ",saletax_m.VoucherType_Id,saletax_m.LetterHead_id" &
            IIf(SavingColumn_Visible = 0, "", ",format(abs(saletax_m.TotalAsPerMRP),2) as 'Total [" & RetailPrice_Caption & "]'") &
            IIf(SavingColumn_Visible = 0, "", ",format(abs(saletax_m.Saving),2) as 'Saving'") &
            IIf(RateColumnVisible = 0, "", ",format(abs(saletax_m.SubTotalBeforeDisc),2) as 'Total [" & DiscPrice_Caption & "]'") &
            IIf(FreightVisible = 0, "", ",format(abs(saletax_m.Freight),2) as `" & FreightAccount_Caption & "` ") &
            IIf(TotalAfterSpecialDiscount_visible = 0, "", ",round(abs(saletax_m.TotalAfterSpecialDiscount),2) as `" & TotalAfterSpecialDiscount_Caption & "`") &
            IIf(GrandTotal_visible = 0, "", ",round(abs(saletax_m.TotalAfterFreight),2) as `" & GrandTotal_Caption & "`") &
            IIf(DiscTender_Visible = 0, "", ",format(abs(saletax_m.TotalTradeOffer)+abs(saletax_m.TotalDisc)+abs(saletax_m.disc_tendered),2) as 'Disc.'") &
            IIf(DiscTender_Visible = 0, "", ",round(abs(saletax_m.TotalAfterFreight),2) as 'Total Bill'") &
            IIf(CashTender_Visible = 0, "", ",format(abs(saletax_m.cash_tendered),2) as 'Tendered'") &
            IIf(CashAdj_Visible = 0, "", ",round(abs(saletax_m.cash_adjusted),2) as `" & CashAdj_caption & "`") &
            IIf(PaymentTermsVisible = 0, "", ",paymentterms.PaymentTerm_Name as 'Terms'") &
            ",saletax_m.remarks as Remarks  " &
            "FROM vouchertype " &
            "INNER JOIN saletax_m ON vouchertype.vouchertype_id = saletax_m.VoucherType_Id " &
            IIf(Party_Visible = 0, "", "INNER JOIN customers ON saletax_m.customer_id = customers.customer_id ") &
            IIf(PaymentTermsVisible = 0, "", "LEFT OUTER JOIN paymentterms ON saletax_m.PaymentTerm_Id = paymentterms.PaymentTerm_Id ") &
            IIf(AgainstVoucherType_Visible = 1, "left outer join vouchertype AgainstVoucherType on saletax_m.Against_VoucherTypeId = AgainstVoucherType.vouchertype_id left outer join saletax_m against_saletaxm on saletax_m.Against_mId = against_saletaxm.saletaxm_id ", "")
        End If

        ''Append Filtering Criteria common to both modes
        WhereFilterLeftExpr = " and vouchertype.vouchertype_id = @vouchertype_id " & WhereFilterLeftExpr &
        IIf(Txt_VoucherIdFrom.Text = "", "", " and saletax_m.display_id >= @idfrom") &
        IIf(Txt_VoucherIdTo.Text = "", "", " and saletax_m.display_id <= @idto") &
        IIf(Cmb_FiscalYear.Text = "", "", " and saletax_m.fiscalyear_id = @fiscalyear_id") &
        IIf(Cmb_Company.Text = "", "", " and saletax_m.companies_id = @companies_id ") &
        IIf(Cmb_LetterHeadFind.Text = "", "", " and saletax_m.letterhead_id = @letterhead_id ") &
        IIf(Dt_From.Checked Or Dt_To.Checked, " and saletax_m.dated between @datefrom and @dateto ", "") &
        IIf(Party_Visible = 1 And SearchBy_CustCellNumber = 1 And Cell_Visible = 1 And Len(Trim(Txt_FindCustCellNumber.Text)) > 0, " and (customers.customer_cellno like @cellno or saletax_m.customer_cellno like @cellno) ", "") &
        IIf(Party_Visible = 0 Or MyConvertToDecimal(SlcMultiCombo_CustomerFind.MyId) = 0, "", " and saletax_m.Customer_id = @customer_id") &
        IIf(MyConvertToDecimal(SlcMultiCombo_RepFind.MyId) = 0, "", " and saletax_m.rep_id = @rep_id") &
        IIf(MyConvertToDecimal(SlcMultiCombo_MmFind.MyId) = 0, "", " and saletax_m.middleman_id = @middleman_id") &
        IIf(MyConvertToDecimal(SlcMultiCombo_TagFind.MyId) = 0, "", " and saletax_m.tag_id = @tag_id") &
        IIf(Len(Txt_RemarksFind.Text) = 0, "", " and ucase(saletax_m.remarks) like @remarks") &
        IIf(Len(Txt_RefFind.Text) = 0, "", " and ucase(saletax_m.ref_no) like @ref")
        ' The voucher type filter is always present, so only invoices of this form's own voucher
        ' type are listed.
        Cmd_Results.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        ' The id bounds are passed as the raw box text. They are used only when the matching box
        ' is non-empty.
        Cmd_Results.Parameters.AddWithValue("@idfrom", Txt_VoucherIdFrom.Text)
        Cmd_Results.Parameters.AddWithValue("@idto", Txt_VoucherIdTo.Text)
        ' The combos are tested on Text but supply SelectedValue, so the filter uses the bound id
        ' rather than the shown name.
        Cmd_Results.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        Cmd_Results.Parameters.AddWithValue("@companies_id", Cmb_Company.SelectedValue)
        Cmd_Results.Parameters.AddWithValue("@letterhead_id", Cmb_LetterHeadFind.SelectedValue)
        ' Unlike the expiry pickers, these keep the picker's time of day, so the range runs
        ' between the exact times held by Dt_From and Dt_To.
        Cmd_Results.Parameters.AddWithValue("@datefrom", IIf(Dt_From.Checked, MySqlDateTime(Dt_From.Value), MySqlDateTime(CDate("1901/1/1"))))
        Cmd_Results.Parameters.AddWithValue("@dateto", IIf(Dt_To.Checked, MySqlDateTime(Dt_To.Value), MySqlDateTime(CDate("2999/1/1"))))
        ' Wrapped in % for a substring match against either the customer's cell number or the
        ' invoice's own. It is applied only when Party_Visible is 1, since customers is joined
        ' only then.
        Cmd_Results.Parameters.AddWithValue("@cellno", "%" & Trim(Txt_FindCustCellNumber.Text) & "%")
        Cmd_Results.Parameters.AddWithValue("@customer_id", MyConvertToDecimal(SlcMultiCombo_CustomerFind.MyId))
        Cmd_Results.Parameters.AddWithValue("@rep_id", MyConvertToDecimal(SlcMultiCombo_RepFind.MyId))
        Cmd_Results.Parameters.AddWithValue("@middleman_id", MyConvertToDecimal(SlcMultiCombo_MmFind.MyId))
        Cmd_Results.Parameters.AddWithValue("@tag_id", MyConvertToDecimal(SlcMultiCombo_TagFind.MyId))
        ' Both sides are upper-cased, so "abc" becomes "%ABC%" and matches remarks in any case;
        ' the ref filter works the same way.
        Cmd_Results.Parameters.AddWithValue("@remarks", "%" & UCase(Txt_RemarksFind.Text) & "%")
        Cmd_Results.Parameters.AddWithValue("@ref", "%" & UCase(Txt_RefFind.Text) & "%")

        ' "where 1=1" lets every filter begin with " and ". Ordering by master then detail id
        ' keeps an invoice's lines together; in compact mode saletaxd_id is the constant 0.
        Cmd_Results.CommandText = sqlSelectCmd & " where  1=1 " & WhereFilterLeftExpr & " order by saletax_m.saletaxm_id,saletaxd_id"
        ds_Results = New DataSet
        da_Results = New MySqlDataAdapter
        da_Results.SelectCommand = Cmd_Results
        ' The table name "saletax_m" must match the DataMember set below, or the grid binds to
        ' nothing.
        da_Results.Fill(ds_Results, "saletax_m")
        ' Clearing the binding first makes the grid rebuild its columns, which differ between the
        ' two modes and with the visibility flags.
        Grd_Results.DataSource = Nothing
        Grd_Results.DataMember = Nothing
        Grd_Results.DataSource = ds_Results
        Grd_Results.DataMember = "saletax_m"
        Grd_Results.RowHeadersVisible = False
        For Q As Integer = 0 To Grd_Results.ColumnCount - 1
            ' Any column whose header contains "Column" is hidden. Every other column is sized to
            ' its cell contents.
            If Grd_Results.Columns(Q).HeaderText.Contains("Column") Then
                Grd_Results.Columns(Q).Visible = False
            Else
                Grd_Results.Columns(Q).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            End If
        Next
        ' Each of these names exists in both selects. A name missing from a select would give
        ' Nothing here and fail on .Visible. The values stay in the rows for
        ' Grd_Results_DoubleClick and the actions on selected invoices.
        Grd_Results.Columns("saletaxm_id").Visible = False
        Grd_Results.Columns("saletaxd_id").Visible = False
        Grd_Results.Columns("fiscalyear_id").Visible = False
        Grd_Results.Columns("companies_id").Visible = False
        Grd_Results.Columns("VoucherType_Id").Visible = False
        Grd_Results.Columns("LetterHead_id").Visible = False

        ' Alternating rows are shaded so long result lists are easier to read across.
        Grd_Results.AlternatingRowsDefaultCellStyle.BackColor = Color.SkyBlue
        Grd_Results.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        ' The counts Select All copies from and a click steps, as the other lists set them.
        Tb_StatusSelectedCount.Text = "0"
        ' Read after binding, so it counts the rows just loaded by the fill above.
        Tb_StatusTotalCount.Text = Grd_Results.Rows.Count
    End Sub 'Cmd_ShowResults_Click

End Class 'Frm_SaleTaxInvoice4
