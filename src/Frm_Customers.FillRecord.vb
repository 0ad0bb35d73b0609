' Loads one customer record into this form after checking that the signed-in user holds the
' 'Search' right for the module whose id is in Me.Tag. Fill_All narrows the shared ds_customer
' view by customer id or display id and picks the row at RowPosition. It then fills the header
' controls from a joined customer query, and the price list, subscription and family member grids
' from queries keyed on that row's customer_id. The two toolbars are swapped at the start and
' swapped back after the price list grid is filled. Each successful load ends with a "SEEN" log
' entry.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_Customers
    Inherits Form

    ''' <summary>
    ''' RowPosition indexes the filtered DefaultView, not the base table. A non-zero
    ''' CustIdM_Clipboard replaces the customer id only for the header query. The price list,
    ''' subscription and family member queries always use the id from the view row.
    ''' </summary>
    Private Sub Fill_All(ByVal Customer_Id As Long, ByVal RowPosition As Long, ByVal Display_Id As Long, ByVal CustIdM_Clipboard As Long)
        ' ifnull only covers a matching row whose right_id is null. When no rights row matches,
        ' ExecuteScalar returns Nothing, and assigning that to an Integer gives 0, so the user is
        ' refused.
        Dim cmdRights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id=@vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmdRights.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        ' The rights lookup is keyed on the user name typed into the login form's Txt_Id box.
        cmdRights.Parameters.AddWithValue("@user_name", My.Forms.Connect_to_Application.Txt_Id.Text)
        Dim HasXs As Integer = cmdRights.ExecuteScalar()
        ' Refusal happens before the view filter or any control is touched, so the form keeps
        ' whatever it showed before.
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Customer_Id takes precedence over Display_Id. With both at 0 the filter is cleared and
        ' RowPosition walks the whole table. For example, Customer_Id = 42 normally leaves one
        ' row, so only RowPosition 0 passes the range checks below.
        If Customer_Id > 0 Then
            ds_customer.Tables(0).DefaultView.RowFilter = "customer_id=" & Customer_Id
        ElseIf Display_Id > 0 Then
            ds_customer.Tables(0).DefaultView.RowFilter = "Display_Id=" & Display_Id
        Else
            ds_customer.Tables(0).DefaultView.RowFilter = ""
        End If
        ' An empty view, a negative position or a position past the last row calls Blank_All and
        ' stops. These exits happen before the toolbar swap, so the toolbars are left as they
        ' were.
        If ds_customer.Tables(0).DefaultView.Count = 0 Then Blank_All() : Exit Sub

        If RowPosition < 0 Then Blank_All() : Exit Sub
        If RowPosition > ds_customer.Tables(0).DefaultView.Count - 1 Then Blank_All() : Exit Sub

        ' Flips both toolbars. The matching flip after the price list grid is filled restores
        ' them, so the two flips must stay paired.
        Tb_Navigation.Visible = Not (Tb_Navigation.Visible)
        Tb_Main.Visible = Not (Tb_Main.Visible)


        Dim cmd1 As New MySqlCommand
        Dim ds1 As New DataSet
        Dim da1 As New MySqlDataAdapter
        Dim cmd2 As New MySqlCommand
        Dim ds2 As New DataSet
        Dim da2 As New MySqlDataAdapter
        Dim cmd3 As New MySqlCommand
        Dim ds3 As New DataSet
        Dim da3 As New MySqlDataAdapter



        cmd1 = New MySqlCommand("SELECT customers.*, customer_type.customertype_name, coa.coa_name AS customer_coaname, customer_type_1.customertype_name AS Building_Name, customer_type_2.customertype_name as Zone_Name " & _
                               "FROM customers LEFT OUTER JOIN customer_type ON (customers.customertype_id = customer_type.customertype_id) LEFT OUTER JOIN " & _
                               "coa ON (customers.customer_coaid = coa.coa_id) " & _
                               "LEFT OUTER join customer_type customer_type_1 ON (customers.Building_Id = customer_type_1.customertype_id) " & _
                               "LEFT OUTER join customer_type customer_type_2 ON (customers.zone_id = customer_type_2.customertype_id) " & _
                               "WHERE customers.customer_id =@customer_id", conn)
        ' IIf evaluates both branches, so the view row at RowPosition is read even when the
        ' clipboard id is used. The range checks above keep that read valid.
        cmd1.Parameters.AddWithValue("@customer_id", IIf(CustIdM_Clipboard = 0, ds_customer.Tables(0).DefaultView(RowPosition)("customer_id"), CustIdM_Clipboard))
        da1.SelectCommand = cmd1
        ds1.Reset()
        da1.Fill(ds1, "customers")

        ' When AddorEdit is not empty, the id, display id and folio boxes keep their current
        ' contents.
        If AddorEdit = "" Then
            Txt_CustomerId.Text = ds1.Tables(0).DefaultView(0)("customer_id")
            Txt_DisplayId.Text = ds1.Tables(0).DefaultView(0)("display_id")
            Txt_Folio.Text = ds1.Tables(0).DefaultView(0)("Customer_Folio")
        End If

        ' The drop-down handler is run directly, before ShowComboText is given the stored
        ' customertype_id. The letter head combo follows the same order.
        Cmb_customerType_DropDown(Me, Nothing)
        ShowComboText(Cmb_CustomerType, ds1.Tables(0).DefaultView(0)("customertype_id"))

        ' The zone and building pickers take both the id and the joined name, so the name shows
        ' without another lookup.
        SlcMultiCombo_Zone.MyId = ds1.Tables(0).DefaultView(0)("zone_id")
        SlcMultiCombo_Zone.MyText = ds1.Tables(0).DefaultView(0)("Zone_Name")

        Cmb_LetterHead_DropDown(Me, Nothing)
        ShowComboText(Cmb_LetterHead, ds1.Tables(0).DefaultView(0)("LetterHead_id"))

        SlcMultiCombo_Building.MyId = ds1.Tables(0).DefaultView(0)("Building_Id")
        SlcMultiCombo_Building.MyText = ds1.Tables(0).DefaultView(0)("Building_Name")

        ' Only an active value of exactly 1 shows "Yes". Any other value shows "No". The same rule
        ' applies to the two Yes/No combos further down.
        Cmb_Active.Text = IIf(ds1.Tables(0).DefaultView(0)("active") = 1, "Yes", "No")
        RecordOwner_UserId = ds1.Tables(0).DefaultView(0)("Owner_Id")
        Txt_ContactPerson.Text = ds1.Tables(0).DefaultView(0)("ContactPerson")
        Txt_CustomerName.Text = ds1.Tables(0).DefaultView(0)("customer_name")
        Txt_Address.Text = ds1.Tables(0).DefaultView(0)("customer_address")
        Txt_Address1.Text = ds1.Tables(0).DefaultView(0)("customer_address1")
        Txt_Address2.Text = ds1.Tables(0).DefaultView(0)("customer_address2")
        Txt_Cellno.Text = ds1.Tables(0).DefaultView(0)("customer_cellno")
        Txt_PhoneNo.Text = ds1.Tables(0).DefaultView(0)("customer_phone")
        Txt_FaxNo.Text = ds1.Tables(0).DefaultView(0)("customer_fax")
        Txt_Email.Text = ds1.Tables(0).DefaultView(0)("customer_email")

        Txt_NTN.Text = ds1.Tables(0).DefaultView(0)("NTN")
        Txt_STN.Text = ds1.Tables(0).DefaultView(0)("STN")

        Txt_LicienceNumber.Text = ds1.Tables(0).DefaultView(0)("LicienceNumber")
        ' The expiry column is assigned straight to the date picker's Value.
        Dt_LicienceExpiry.Value = ds1.Tables(0).DefaultView(0)("LicienceExpiry")

        SlcMultiCombo_Coa.MyId = ds1.Tables(0).DefaultView(0)("customer_coaid")
        SlcMultiCombo_Coa.MyText = ds1.Tables(0).DefaultView(0)("customer_coaname")
        ' defa is compared with True rather than 1.
        Cmb_Default.Text = IIf(ds1.Tables(0).DefaultView(0)("defa") = True, "Yes", "No")
        Txt_NomineeName.Text = ds1.Tables(0).DefaultView(0)("Nominee_Name")
        Txt_NomineeCNIC.Text = ds1.Tables(0).DefaultView(0)("Nominee_CNIC")
        Txt_NomineeCell.Text = ds1.Tables(0).DefaultView(0)("Nominee_Cell")
        Txt_NomineeContactOff.Text = ds1.Tables(0).DefaultView(0)("Nominee_ContactOff")
        Txt_NomineeContactRes.Text = ds1.Tables(0).DefaultView(0)("Nominee_ContactRes")
        Txt_NomineeEmail.Text = ds1.Tables(0).DefaultView(0)("Nominee_Email")
        ' The stored sign is dropped before formatting. For example, a Credit_Limit of -5000 is
        ' shown as the currency text for 5000.
        Txt_CreditLimit.Text = MyConvertToCurrency(Math.Abs(ds1.Tables(0).DefaultView(0)("Credit_Limit")))

        Cmb_ShowPrevBalInTrans.Text = IIf(ds1.Tables(0).DefaultView(0)("PrevBalanceInTrans_Visible") = 1, "Yes", "No")
        Cmb_PrintHeader.Text = IIf(ds1.Tables(0).DefaultView(0)("Print_Header") = 1, "Yes", "No")

        Lbl_PartyNameAddressSubscription.Text = Txt_CustomerName.Text & " - " & IIf(Multidimensional_Address = 0, _
                                                                        Txt_Address.Text, _
                                                                        Txt_Address1.Text & " " & SlcMultiCombo_Building.MyText)

        ' The same caption is copied to the heading label on each of the other tabs.
        Lbl_PartyNameAddressPriceList.Text = Lbl_PartyNameAddressSubscription.Text
        Lbl_PartyNameAddressStatus.Text = Lbl_PartyNameAddressSubscription.Text
        Lbl_PartyNameAddressOtherDetails.Text = Lbl_PartyNameAddressSubscription.Text


        ' These calls run in both add/edit and view mode. After dispose_ROPanel near the end, they
        ' are repeated only when AddorEdit is empty.
        makeTableLayoutPanelReadOnly(Tlp_1)
        makeTableLayoutPanelReadOnly(Tlp_2)
        If Nominee_Visible = 1 Then makeTableLayoutPanelReadOnly(Tlp_Nominee)

        '*****************************************************************************************************************************************************************
        'Fillling price list grid
        Grd_Customer.RowCount = 0
        ' Each price list row carries three price sets, suffixed C, P and L, each with its own
        ' currency, price, unit and discount. Inner joins drop any row whose item, unit or
        ' currency has no match; an unset pack or loose unit or currency shows blank. Ordering
        ' by id keeps rows in insertion order.
        cmd2 = New MySqlCommand("SELECT customer_pricelist.customerpricelist_id, customer_pricelist.ItemId_applicable, " & _
                                "customer_pricelist.item_id, items.item_name, customer_pricelist.Serial_applicable, customer_pricelist.Serial, " & _
                                "customer_pricelist.Attrib1_applicable, customer_pricelist.Attrib1, " & _
                                "customer_pricelist.Attrib2_applicable, customer_pricelist.Attrib2, " & _
                                "customer_pricelist.Attrib3_applicable, customer_pricelist.Attrib3, " & _
                                "customer_pricelist.Attrib4_applicable, customer_pricelist.Attrib4, " & _
                                "customer_pricelist.Attrib5_applicable, customer_pricelist.Attrib5, " & _
                                "customer_pricelist.Currency_id as Currency_idC, customer_typeC.customertype_name as 'Currency_NameC', customer_pricelist.trade_price as trade_priceC, " & _
                                "customer_pricelist.unit_id as unit_idC, unitsC.unit_name as unit_nameC, " & _
                                "customer_pricelist.discount_percent as discount_percentC, " & _
                                "customer_pricelist.PackCurrency_id as Currency_idP, customer_typeP.customertype_name as 'Currency_NameP', customer_pricelist.Packtrade_price as trade_priceP, " & _
                                "customer_pricelist.Packunit_id as unit_idP, unitsP.unit_name as unit_nameP, " & _
                                "customer_pricelist.Packdiscount_percent as discount_percentP, " & _
                                "customer_pricelist.LooseCurrency_id as Currency_idL, customer_typeL.customertype_name as 'Currency_NameL', customer_pricelist.Loosetrade_price as trade_priceL, " & _
                                "customer_pricelist.Looseunit_id as unit_idL, unitsL.unit_name as unit_nameL, " & _
                                "customer_pricelist.LooseDiscount_percent as discount_percentL, " & _
                                "" & 0 & " " & _
                                "  FROM    customer_pricelist " & _
                                " Inner JOIN items  ON customer_pricelist.item_id = items.item_id " & _
                                " Inner JOIN units unitsC ON customer_pricelist.unit_id=unitsC.unit_id " & _
                                " Inner JOIN customer_type customer_typeC ON customer_pricelist.Currency_id = customer_typeC.customertype_id " & _
                                " Left JOIN units UnitsP ON customer_pricelist.Packunit_id=unitsP.unit_id " & _
                                " Left JOIN customer_type customer_typeP ON customer_pricelist.PackCurrency_id = customer_typeP.customertype_id " & _
                                " Left JOIN units UnitsL ON customer_pricelist.Looseunit_id=unitsL.unit_id " & _
                                " Left JOIN customer_type customer_typeL ON customer_pricelist.LooseCurrency_id = customer_typeL.customertype_id " & _
                                " WHERE customer_pricelist.customer_id = @customer_id" & _
                                " ORDER BY customer_pricelist.customerpricelist_id", conn)
        ' The key comes from the view row, not from CustIdM_Clipboard.
        cmd2.Parameters.AddWithValue("@customer_id", ds_customer.Tables(0).DefaultView(RowPosition)("customer_id"))

        da2.SelectCommand = cmd2
        ds2.Reset()
        da2.Fill(ds2, "customer_pricelist")

        Dim i As Integer
        ' Values are passed positionally, so their order must match Grd_Customer's column order.
        ' The trailing Detail_EditStatus.Original marks each loaded row as unchanged.
        For i = 0 To ds2.Tables(0).Rows.Count - 1
            With ds2.Tables(0).Rows(i)
                Grd_Customer.Rows.Add(.Item("customerpricelist_id"), .Item("ItemId_applicable"), .Item("item_id"), .Item("item_name"), .Item("Serial_applicable"), .Item("Serial"), _
                .Item("Attrib1_applicable"), .Item("Attrib1"), .Item("Attrib2_applicable"), .Item("Attrib2"), .Item("Attrib3_applicable"), .Item("Attrib3"), .Item("Attrib4_applicable"), _
                    .Item("Attrib4"), .Item("Attrib5_applicable"), .Item("Attrib5"), .Item("Currency_idC"), .Item("Currency_NameC"), .Item("trade_priceC"), .Item("unit_idC"), .Item("unit_nameC"), .Item("discount_percentC"), _
                .Item("Currency_idP"), .Item("Currency_NameP"), .Item("trade_priceP"), .Item("unit_idP"), .Item("unit_nameP"), .Item("discount_percentP"), _
                .Item("Currency_idL"), .Item("Currency_NameL"), .Item("trade_priceL"), .Item("unit_idL"), .Item("unit_nameL"), .Item("discount_percentL"), Detail_EditStatus.Original)


            End With
        Next

        Grd_Customer.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_Customer.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        ' Only visible columns are auto-sized and top-centered. Hidden id columns keep their
        ' designer settings.
        For i = 0 To Grd_Customer.ColumnCount - 1
            If Grd_Customer.Columns(i).Visible = True Then
                Grd_Customer.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                Grd_Customer.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            End If
        Next

        ' Sorting is disabled on every column, so rows stay in the query's customerpricelist_id
        ' order.
        For Each col As DataGridViewColumn In Grd_Customer.Columns
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        Tb_Navigation.Visible = Not (Tb_Navigation.Visible)
        Tb_Main.Visible = Not (Tb_Main.Visible)


        '*****************************************************************************************************************************************************************
        'Filling Subscription grid
        If Subscription_visible = 1 Then
            Grd_Subscription.RowCount = 0
            Dim sqry As String

            ' Gathers detail lines from every subscription master of the customer into one list
            ' ordered by start date. The barcode column is the subscribable_id repeated under
            ' another alias.
            sqry = "SELECT subscription_d.subscriptiond_id, subscription_d.subscriptionm_id, subscription_d.subscribable_id, subscribables.subscribable_id as barcode, subscribables.subscribable_name, subscription_d.Subscription_StartingDate, subscription_d.Subscription_EndingDate, subscription_d.qty, subscription_d.SubscriptionBillingMethod_Detail, subscription_d.rate, subscription_d.disc_percent, subscription_d.disc_value, subscription_d.tax_percent, subscription_d.tax_value, subscription_d.seq_Id " & _
                    " FROM subscription_d INNER JOIN subscribables ON subscription_d.subscribable_id = subscribables.subscribable_id INNER JOIN subscription_m ON subscription_d.subscriptionm_id = subscription_m.subscriptionm_id" & _
                    " WHERE (subscription_m.customer_id = @customer_id) order by subscription_d.Subscription_StartingDate"

            Dim cmd2A As New MySqlCommand(sqry, conn)
            cmd2A.Parameters.AddWithValue("@customer_id", ds_customer.Tables(0).DefaultView(RowPosition)("customer_id"))
            Dim ds2A As New DataSet
            Dim da2A As New MySqlDataAdapter
            da2A.SelectCommand = cmd2A
            ' Unlike the other datasets, ds2A is new on each call and is not reset before filling.
            da2A.Fill(ds2A, "subscription_d")
            Dim j As Integer
            Dim totamount As Object
            For j = 0 To ds2A.Tables(0).Rows.Count - 1
                With ds2A.Tables(0).Rows(j)
                    ' Quantity, discount and tax are made positive, but rate is not. For example,
                    ' qty -2, rate 100, disc_value 20 and tax_value 17 give 200 - 20 + 17 = 197.
                    ' The result is made positive again before formatting.
                    totamount = Math.Abs(.Item("qty")) * .Item("rate") - Math.Abs(.Item("disc_value")) + Math.Abs(.Item("tax_value"))
                    ' The sixteen values follow Grd_Subscription's column order, ending with
                    ' seq_id and the Original edit status.
                    Grd_Subscription.Rows.Add(.Item("subscriptiond_id"), .Item("subscribable_id"), .Item("barcode"), _
                                              .Item("subscribable_name"), .Item("SubscriptionBillingMethod_Detail"), _
                          .Item("Subscription_StartingDate"), .Item("Subscription_EndingDate"), Math.Abs(.Item("qty")), _
                          .Item("rate"), .Item("disc_percent"), Math.Abs(.Item("disc_value")), _
                          .Item("tax_percent"), Math.Abs(.Item("tax_value")), _
                          MyConvertToCurrency1(Math.Abs(totamount)), .Item("seq_id"), Detail_EditStatus.Original)

                End With
            Next

            ' Index 4 is the column that receives SubscriptionBillingMethod_Detail in the Add call
            ' above. It is the only subscription column auto-sized here.
            Grd_Subscription.Columns(4).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Grd_Subscription.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Grd_Subscription.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        End If


        ' The integer 0 becomes the text "0". No balance is computed in this method.
        Lbl_PartyBalance.Text = 0


        '*****************************************************************************************************************************************************************
        'Clearing PartyHistory grid, filling FamilyMembers grid
        Grd_PartyHistory.RowCount = 0

        Grd_FamilyMembers.RowCount = 0

        ' Rows come back in customerFamilyMember_id order and are keyed on the view row's
        ' customer_id.
        cmd3 = New MySqlCommand("SELECT * from customer_familymembers " & _
                                " WHERE customer_id = @customer_id" & _
                                " ORDER BY customerFamilyMember_id", conn)
        cmd3.Parameters.AddWithValue("@customer_id", ds_customer.Tables(0).DefaultView(RowPosition)("customer_id"))

        da3.SelectCommand = cmd3
        ds3.Reset()
        da3.Fill(ds3, "customer_familymembers")

        For i = 0 To ds3.Tables(0).Rows.Count - 1
            With ds3.Tables(0).Rows(i)
                ' Each family member row holds its id, its name and the Original edit status, in
                ' column order.
                Grd_FamilyMembers.Rows.Add(.Item("customerFamilyMember_id"), .Item("FamilyMember_Name"), Detail_EditStatus.Original)

            End With
        Next

        Grd_FamilyMembers.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_FamilyMembers.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        ' Same layout rules as the price list grid: only visible columns are sized and centered,
        ' then sorting is turned off everywhere.
        For i = 0 To Grd_FamilyMembers.ColumnCount - 1
            If Grd_FamilyMembers.Columns(i).Visible = True Then
                Grd_FamilyMembers.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                Grd_FamilyMembers.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            End If
        Next

        For Each col As DataGridViewColumn In Grd_FamilyMembers.Columns
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' dispose_ROPanel runs in every mode. The read-only calls that follow run only when
        ' AddorEdit is empty, in the reverse order of the earlier calls.
        dispose_ROPanel()
        If AddorEdit = "" Then

            If Nominee_Visible = 1 Then makeTableLayoutPanelReadOnly(Tlp_Nominee)
            makeTableLayoutPanelReadOnly(Tlp_2)
            makeTableLayoutPanelReadOnly(Tlp_1)
        End If
        ' The log entry uses the module id from Me.Tag and the text shown on screen. For example,
        ' name "A" with display id 15 logs "A [15]". It runs only after every grid has loaded.
        Log(Me.Tag, "SEEN", Txt_CustomerName.Text & " [" & Txt_DisplayId.Text & "]")
    End Sub

End Class
