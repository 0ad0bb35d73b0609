' Loads one customer record into Frm_Customers3 for viewing. Fill_All first checks that a company
' and a fiscal year are selected and that the current user holds the Search right for this form's
' voucher type. It then picks a row from the filtered ds_customer view, reloads that customer's
' full master row from MySQL, and copies its columns into the form's text boxes, combos, check
' boxes and option buttons. Next it rebuilds the detail grids (price list, subscriptions, family
' members, pictures, opening balances, discounts), running one query for each. The form-level
' ds_customer table and an open conn are required, because ExecuteScalar does not open a closed
' connection. SetRecordStatus and the holder disposals run only after everything is filled.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_Customers3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Customer_Id takes priority over Display_Id when choosing the filter. RowPosition is an index
    ''' into the filtered view, not an id. A nonzero CustIdM_Clipboard replaces that row's id for
    ''' the master query only. Every early exit either returns silently or calls Blank_All before
    ''' any control is touched.
    ''' </summary>
    Private Sub Fill_All(ByVal Customer_Id As Int64, ByVal RowPosition As Int64, ByVal Display_Id As Int64, ByVal CustIdM_Clipboard As Int64)
        ' Both selections must be numeric ids, or nothing is loaded and no message is shown.
        ' Because Or does not short-circuit, both SelectedValue reads are always evaluated.
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then
            Exit Sub
        End If
        '=========== rights
        Dim Cmd223 As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        ' The user name is bound as a parameter. The module id is instead concatenated into the
        ' SQL text from Me.Tag.
        Cmd223.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' If the query returned no row, the Nothing result converts to 0 when assigned to an
        ' Integer. That means "no rights row" and "right_id 0" are both refused by the check
        ' below.
        Dim RightFlag As Integer = Cmd223.ExecuteScalar
        If RightFlag = 0 Then
            ' Refusal stops the load before the view filter or any control changes, so the
            ' previously shown record stays on screen.
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        '=========== rights
        If Customer_Id > 0 Then
        ' The filter is built from the number itself. For example, Customer_Id 42 gives
        ' "customer_id=42", which normally narrows the view to that one customer, so the caller
        ' then passes RowPosition 0.
        ds_customer.Tables(0).DefaultView.RowFilter = "customer_id=" & Customer_Id
        ElseIf Display_Id > 0 Then
            ds_customer.Tables(0).DefaultView.RowFilter = "Display_Id=" & Display_Id
        Else
            ' With neither id given, the filter is cleared, and RowPosition then indexes the whole
            ' customer table.
            ds_customer.Tables(0).DefaultView.RowFilter = ""
        End If
        ' On a single-line If, both Blank_All and Exit Sub belong to the condition, so an empty
        ' view blanks the form and stops.
        If ds_customer.Tables(0).DefaultView.Count = 0 Then Blank_All() : Exit Sub
        ' RowPosition must lie in 0..Count-1. For example, with 5 rows in the view, positions 0 to
        ' 4 load and 5 or -1 blank the form.
        If RowPosition < 0 Then
            Blank_All()
            Exit Sub
        ElseIf RowPosition > ds_customer.Tables(0).DefaultView.Count - 1 Then
            Blank_All()
            Exit Sub
        End If

        ' These two toggles are paired with the identical pair after the price-list section. The
        ' pair must stay matched, because an odd number of toggles leaves both panels flipped from
        ' their starting visibility.
        Tb_Navigation.Visible = Not Tb_Navigation.Visible
        Tb_Main.Visible = Not Tb_Main.Visible

        Dim Cmd As New MySqlCommand
        Dim ds_customer_fill As New DataSet
        Dim da_customer_fill As New MySqlDataAdapter
        Dim Cmd_pricelist As New MySqlCommand
        Dim ds_pricelist As New DataSet
        Dim da_pricelist As New MySqlDataAdapter
        Dim Cmd_FamilyMembers As New MySqlCommand
        Dim ds_FamilyMembers As New DataSet
        Dim da_FamilyMembers As New MySqlDataAdapter
        ' No New here, because the variable is assigned the DataSet returned by MyDataSet in the
        ' opening-balance section.
        Dim ds_CoaOpening As DataSet


        '================================Customer Master

        Cmd = New MySqlCommand("SELECT customers.*, " & _
                            " customer_type.customertype_name, " & _
                            " coa.coa_name           AS customer_coaname, " & _
                            " Zone.customertype_name AS Zone_Name, " & _
                            " Head_Customer.customer_name, " & _
                            " freightpaidby.FreightPaidBy_Name " & _
                            " FROM ((((( customers " & _
                            "   customers " & _
                            " INNER JOIN  vouchertype vouchertype " & _
                            " ON (customers.VoucherType_Id = vouchertype.vouchertype_id))" & _
                            " LEFT OUTER JOIN  customer_type customer_type " & _
                            " ON (customers.customertype_id = customer_type.customertype_id))" & _
                            " LEFT OUTER JOIN  coa coa " & _
                            " ON (customers.customer_coaid = coa.coa_id))" & _
                            " LEFT OUTER JOIN  customer_type Zone " & _
                            " ON (customers.zone_id = Zone.customertype_id))" & _
                            " LEFT OUTER JOIN  customers Head_Customer " & _
                            " ON (customers.HeadCust_Id = Head_Customer.customer_id))" & _
                            " LEFT OUTER JOIN  freightpaidby freightpaidby " & _
                            " ON (customers.FreightTerm_Id = freightpaidby.FreightPaidBy_Id)" & _
                            "WHERE customers.customer_id =" & IIf(CustIdM_Clipboard = 0, ds_customer.Tables(0).DefaultView(RowPosition)("customer_id"), CustIdM_Clipboard), conn)
        ' The master SELECT filters on CustIdM_Clipboard when it is nonzero and otherwise on the
        ' customer_id of view row RowPosition. All detail queries below key on the view row
        ' instead. The joins supply the extra name columns read below: customertype_name,
        ' customer_coaname, Zone_Name and FreightPaidBy_Name.
        da_customer_fill.SelectCommand = Cmd
        ' The dataset is brand new, so Fill creates the "customers" table as Tables(0), which
        ' every field read below relies on.
        ds_customer_fill.Reset()
        da_customer_fill.Fill(ds_customer_fill, "customers")

        ' The id, display id and folio boxes are refreshed only while AddorEdit is empty. All
        ' other fields are overwritten regardless of AddorEdit.
        If AddorEdit = "" Then
            ' Every read from here on takes row 0 of the master result. The master query must
            ' therefore return a row for the chosen customer.
            Txt_CustomerId.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("customer_id")
            Txt_DisplayId.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("display_id")
            Txt_Folio.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("Customer_Folio")
        End If
        Txt_Ref.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("ref")
        ' Each combo's DropDown handler is called first so its list is loaded before ShowComboText
        ' receives the stored id. Later combos follow the same order.
        Cmb_customerType_DropDown(Me, Nothing)
        ShowComboText(Me.Cmb_CustomerType, ds_customer_fill.Tables(0).DefaultView(0).Item("customertype_id"))
        Cmb_PriceGroup_DropDown(Me, Nothing)
        ShowComboText(Me.Cmb_PriceGroup, ds_customer_fill.Tables(0).DefaultView(0).Item("PriceGroup_Id"))
        Cmb_DeliveryRoute_DropDown(Me, Nothing)
        ShowComboText(Me.Cmb_DeliveryRoute, ds_customer_fill.Tables(0).DefaultView(0).Item("DeliveryRoute_Id"))


        ' The multi-combos take the id and the display text separately. The zone's text comes from
        ' the Zone alias join on customer_type.
        SlcMultiCombo_Zone.MyId = ds_customer_fill.Tables(0).DefaultView(0).Item("zone_id")
        SlcMultiCombo_Zone.MyText = ds_customer_fill.Tables(0).DefaultView(0).Item("Zone_Name")
        SlcMultiCombo_Building.MyId = ds_customer_fill.Tables(0).DefaultView(0).Item("Building_Id")
        ' The building text is looked up by id through BuildingName, because the master query does
        ' not join a building table.
        SlcMultiCombo_Building.MyText = BuildingName(ds_customer_fill.Tables(0).DefaultView(0).Item("Building_Id"))


        Cmb_LetterHead_DropDown(Me, Nothing)
        ShowComboText(Me.Cmb_LetterHead, ds_customer_fill.Tables(0).DefaultView(0).Item("LetterHead_id"))

        Cmb_HeadCustId_DropDown(Me, Nothing)
        ShowComboText(Me.Cmb_HeadCustId, ds_customer_fill.Tables(0).DefaultView(0).Item("HeadCust_Id"))


        Cmb_FreightTerms_DropDown(Me, Nothing)
        ShowComboText(Me.Cmb_FreightTerms, ds_customer_fill.Tables(0).DefaultView(0).Item("FreightTerm_Id"))
        ' Only a stored 1 shows "Yes"; 0 or any other number shows "No". Print_Header and
        ' PrevBalanceInTrans_Visible follow the same rule below.
        Cmb_Active.Text = IIf(ds_customer_fill.Tables(0).DefaultView(0).Item("active") = 1, "Yes", "No")
        ' The record's Owner_Id is kept in a form field rather than a control.
        RecordOwner_UserId = ds_customer_fill.Tables(0).DefaultView(0).Item("Owner_Id")
        ' Memo and the Urdu name are checked for DBNull and shown as an empty string when null.
        ' IIf evaluates both branches, but reading a DBNull item is harmless.
        Txt_Memo.Text = IIf(ds_customer_fill.Tables(0).DefaultView(0).Item("memo") Is DBNull.Value, "", ds_customer_fill.Tables(0).DefaultView(0).Item("memo"))
        Txt_ContactPerson.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("ContactPerson")
        Txt_CustomerName.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("customer_name")
        Txt_NameUrdu.Text = IIf(ds_customer_fill.Tables(0).DefaultView(0).Item("cust_nameUrdu") Is DBNull.Value, "", ds_customer_fill.Tables(0).DefaultView(0).Item("cust_nameUrdu"))
        ' An empty stored salutation clears the selection with SelectedIndex -1. Any other value
        ' is placed in the combo's Text. Relation below works the same way.
        If ds_customer_fill.Tables(0).DefaultView(0).Item("Saluatation") = "" Then
            Cmb_Salutation.SelectedIndex = -1
        Else
            Cmb_Salutation.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("Saluatation")
        End If
        If ds_customer_fill.Tables(0).DefaultView(0).Item("relation") = "" Then
            Cmb_Relation.SelectedIndex = -1
        Else
            Cmb_Relation.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("relation")
        End If
        Txt_SecondName.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("customer_sname")
        Dt_DOB.Value = ds_customer_fill.Tables(0).DefaultView(0).Item("dob")


        Dim Sender As Object = Nothing
        ' A stored gender of 0 means none and leaves the combo unselected. Any other id loads the
        ' list and selects that entry.
        If ds_customer_fill.Tables(0).DefaultView(0).Item("Gender") <> 0 Then
            Cmb_Gender_DropDown(Me, Sender)
            ShowComboText(Me.Cmb_Gender, ds_customer_fill.Tables(0).DefaultView(0).Item("Gender"))
        Else
            Cmb_Gender.SelectedIndex = -1
        End If
        ' The DOB LostFocus handler runs after Dt_DOB.Value has been set, so whatever it works out
        ' from the date matches the loaded record.
        Dt_DOB_LostFocus(Me, Sender)
        Txt_Address.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("customer_address")
        Txt_Cellno.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("customer_cellno")
        Txt_PhoneNo.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("customer_phone")
        Txt_FaxNo.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("customer_fax")
        Txt_Email.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("customer_email")
        '========ship to
        Txt_shipto_ContactPerson.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("shipto_ContactPerson")
        Txt_shipto_name.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("shipto_name")
        Txt_shipto_address.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("shipto_address")
        Txt_shipto_cellno.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("shipto_cellno")
        Txt_shipto_phone.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("shipto_phone")
        Txt_shipto_fax.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("shipto_fax")
        Txt_shipto_email.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("shipto_email")

        Txt_NTN.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("NTN")
        Txt_STN.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("STN")
        Txt_LicienceNumber.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("LicienceNumber")
        Dt_LicienceExpiry.Value = ds_customer_fill.Tables(0).DefaultView(0).Item("LicienceExpiry")
        Txt_ReSaleNumber.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("ResaleNumber")
        SlcMultiCombo_Coa.MyId = ds_customer_fill.Tables(0).DefaultView(0).Item("customer_coaid")
        SlcMultiCombo_Coa.MyText = ds_customer_fill.Tables(0).DefaultView(0).Item("customer_coaname")

        Cmb_Default.Text = IIf(ds_customer_fill.Tables(0).DefaultView(0).Item("defa") = True, "Yes", "No")

        Txt_NomineeName.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("Nominee_Name")
        Txt_NomineeCNIC.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("Nominee_CNIC")
        Txt_NomineeCell.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("Nominee_Cell")
        Txt_NomineeContactOff.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("Nominee_ContactOff")
        Txt_NomineeContactRes.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("Nominee_ContactRes")
        Txt_NomineeEmail.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("Nominee_Email")

        ' The credit limit is shown without its sign. A stored -5000 and a stored 5000 both
        ' display as MyConvertToCurrency(5000).
        Txt_CreditLimit.Text = MyConvertToCurrency(Math.Abs(ds_customer_fill.Tables(0).DefaultView(0).Item("Credit_Limit")))


        Cmb_ShowPrevBalInTrans.Text = IIf(ds_customer_fill.Tables(0).DefaultView(0).Item("PrevBalanceInTrans_Visible") = 1, "Yes", "No")
        Cmb_PrintHeader.Text = IIf(ds_customer_fill.Tables(0).DefaultView(0).Item("Print_Header") = 1, "Yes", "No")

        Txt_LeadDays.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("Lead_Days")
        Txt_OurAccountNumber.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("OurAccount_Number")

        ' Name and address are joined with " - ". For example, name "A" and address "B" give "A -
        ' B", which is copied to the six tab labels. These lines must follow the assignments to
        ' Txt_CustomerName and Txt_Address.
        Lbl_PartyNameAddressSubscription.Text = Txt_CustomerName.Text & " - " & Txt_Address.Text
        Lbl_PartyNameAddressPriceList.Text = Lbl_PartyNameAddressSubscription.Text
        Lbl_PartyNameAddressStatus.Text = Lbl_PartyNameAddressSubscription.Text
        Lbl_PartyNameAddressOtherDetails.Text = Lbl_PartyNameAddressSubscription.Text
        Lbl_PartyNameAddressJobs.Text = Lbl_PartyNameAddressSubscription.Text
        Lbl_PartyNameAddressDiscounts.Text = Lbl_PartyNameAddressSubscription.Text

        Txt_SubListServerType.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("SubList_ServerType")
        Txt_SubListConnectionString.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("SubList_ConnectionString")
        Txt_SubListDbName.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("SubList_DbName")
        Txt_SubListTableName.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("SubList_TableName")
        Txt_SubListIdFieldName.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("SubList_IdFieldName")
        Txt_SubListDetailFieldName.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("SubList_DetailFieldName")


        ' All seven day boxes are cleared first, so days checked for the previously shown customer
        ' do not carry over. Only days returned for this customer are re-checked.
        chk_DDfri.CheckState = CheckState.Unchecked
        chk_DDMonday.CheckState = CheckState.Unchecked
        chk_DDsat.CheckState = CheckState.Unchecked
        chk_DDsunday.CheckState = CheckState.Unchecked
        chk_DDthursday.CheckState = CheckState.Unchecked
        chk_DDTuesday.CheckState = CheckState.Unchecked
        chk_DDwednesday.CheckState = CheckState.Unchecked
        ' The delivery days are keyed by the view row's customer_id and return one day_id per row.
        Dim ds_deliveryDays As DataSet = MyDataSet("select day_id from customer_deliverydays where customer_id=" & ds_customer.Tables(0).DefaultView(RowPosition)("customer_id"), "customer_deliverydays")
        If ds_deliveryDays.Tables(0).Rows.Count > 0 Then
            For RowNo As Integer = 0 To ds_deliveryDays.Tables(0).Rows.Count - 1
                ' day_id 1 maps to Sunday through 7 to Saturday. Any other value checks nothing,
                ' and duplicate day_ids just re-check the same box.
                Select Case ds_deliveryDays.Tables(0).Rows(RowNo)("day_id")
                    Case 1
                        chk_DDsunday.CheckState = CheckState.Checked
                    Case 2
                        chk_DDMonday.CheckState = CheckState.Checked
                    Case 3
                        chk_DDTuesday.CheckState = CheckState.Checked
                    Case 4
                        chk_DDwednesday.CheckState = CheckState.Checked
                    Case 5
                        chk_DDthursday.CheckState = CheckState.Checked
                    Case 6
                        chk_DDfri.CheckState = CheckState.Checked
                    Case 7
                        chk_DDsat.CheckState = CheckState.Checked
                End Select
            Next
        End If

        ' Stored values 0 to 7 check the matching option button. Any other value checks none of
        ' them and leaves the previous choice standing.
        Select Case ds_customer_fill.Tables(0).DefaultView(0).Item("PercentToAdd_Id")
            Case 0
                Opt_PercentToAdd0.Checked = True
            Case 1
                Opt_PercentToAdd1.Checked = True
            Case 2
                Opt_PercentToAdd2.Checked = True
            Case 3
                Opt_PercentToAdd3.Checked = True
            Case 4
                Opt_PercentToAdd4.Checked = True
            Case 5
                Opt_PercentToAdd5.Checked = True
            Case 6
                Opt_PercentToAdd6.Checked = True
            Case 7
                Opt_PercentToAdd7.Checked = True
        End Select
        Txt_DiscPerPc.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("DiscPerPc")

        ' Company, ZoneH, Route and Belt are given their ids without a preceding DropDown call,
        ' unlike the combos around them.
        ShowComboText(Me.Cmb_Company, ds_customer_fill.Tables(0).DefaultView(0).Item("PartyCompany_Id"))
        Cmb_Type_DropDown(Me, Nothing)
        ShowComboText(Me.Cmb_Type, ds_customer_fill.Tables(0).DefaultView(0).Item("PartyType_Id"))
        ShowComboText(Me.Cmb_ZoneH, ds_customer_fill.Tables(0).DefaultView(0).Item("PartyZone_Id"))
        Cmb_Area_DropDown(Me, Nothing)
        ShowComboText(Me.Cmb_Area, ds_customer_fill.Tables(0).DefaultView(0).Item("PartyArea_Id"))
        Cmb_Territory_DropDown(Me, Nothing)
        ShowComboText(Me.Cmb_Territory, ds_customer_fill.Tables(0).DefaultView(0).Item("PartyTerritory_Id"))
        Cmb_TerritorySub_DropDown(Me, Nothing)
        ShowComboText(Me.Cmb_TerritorySub, ds_customer_fill.Tables(0).DefaultView(0).Item("PartyTerritorySub_Id"))
        ShowComboText(Me.Cmb_Route, ds_customer_fill.Tables(0).DefaultView(0).Item("PartyRoute_Id"))
        ShowComboText(Me.Cmb_Belt, ds_customer_fill.Tables(0).DefaultView(0).Item("PartyBelt_Id"))

        ' These combos take the stored number directly as a list position, so it must be -1 or
        ' within the combo's item count. Any other index makes the ComboBox throw
        ' ArgumentOutOfRangeException.
        Cmb_NatureOfBusiness.SelectedIndex = ds_customer_fill.Tables(0).DefaultView(0).Item("PartyNatureOfBusiness_Id")
        Cmb_BusinessCategory.SelectedIndex = ds_customer_fill.Tables(0).DefaultView(0).Item("PartyBusinessCategory_Id")
        Cmb_Filer.SelectedIndex = ds_customer_fill.Tables(0).DefaultView(0).Item("PartyFiler")

        Txt_ReDistAllowance.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("PartyReDistAllowance")
        Cmb_LeakageAllowance.SelectedIndex = ds_customer_fill.Tables(0).DefaultView(0).Item("PartyLeakageAllowancee")
        Cmb_UnloadingAllowance.SelectedIndex = ds_customer_fill.Tables(0).DefaultView(0).Item("PartyUnloadingAllowance")


        Txt_CreditDays.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("PartyCreditDays")

        '================================Pricelist
        Grd_PriceList.RowCount = 0
        ' The price-list query keys on the view row's customer_id and is ordered by
        ' customerpricelist_id. The inner joins drop price rows whose unit or currency has no
        ' match in items_unit or customer_type. The left joins keep rows whose item or head item
        ' is missing and return null names for them.
        Cmd_pricelist = New MySqlCommand("SELECT customer_pricelist.customerpricelist_id, " & _
                                         "customer_pricelist.HeadItem_Id, " & _
                            "Head_Items.item_name HeadItem_Name, " & _
                "customer_pricelist.item_id, " & _
                "items.item_name, " & _
                "customer_pricelist.Currency_id as Currency_idC, " & _
                "customer_typeC.customertype_name as 'Currency_NameC', " & _
                "customer_pricelist.trade_price as trade_priceC, " & _
                "customer_pricelist.unit_id as unit_idC, " & _
                "items_unit.uom_name, " & _
                "customer_pricelist.discount_percent as discount_percentC, " & _
                 0 & " " & _
                "  FROM    customer_pricelist " & _
                " LEFT OUTER JOIN items  ON customer_pricelist.item_id = items.item_id " & _
                " LEFT OUTER JOIN items Head_Items ON customer_pricelist.HeadItem_Id = Head_Items.item_id " & _
                " Inner JOIN items_unit ON customer_pricelist.unit_id=items_unit.itemunit_id " & _
                " Inner JOIN customer_type customer_typeC ON customer_pricelist.Currency_id = customer_typeC.customertype_id " & _
                " WHERE customer_pricelist.customer_id = " & ds_customer.Tables(0).DefaultView(RowPosition)("customer_id") & _
                        " ORDER BY customer_pricelist.customerpricelist_id", conn)
        da_pricelist.SelectCommand = Cmd_pricelist
        ds_pricelist.Reset()
        da_pricelist.Fill(ds_pricelist, "customer_pricelist")
        For RowNo As Integer = 0 To ds_pricelist.Tables(0).Rows.Count - 1
            With ds_pricelist.Tables(0).Rows(RowNo)
                ' Cell order must match the grid's column order. The trailing
                ' Detail_EditStatus.Original marks each row as loaded and not yet edited.
                Grd_PriceList.Rows.Add(.Item("customerpricelist_id"), _
                                       .Item("HeadItem_Id"), _
                                       .Item("HeadItem_Name"), _
                                       .Item("item_id"), _
                                        .Item("item_name"), _
                                        .Item("Currency_idC"), _
                                        .Item("Currency_NameC"), _
                                        .Item("trade_priceC"), _
                                        .Item("unit_idC"), _
                                        .Item("uom_name"), _
                                        .Item("discount_percentC"), _
                                        Detail_EditStatus.Original)
            End With
        Next
        Grd_PriceList.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        With Grd_PriceList.ColumnHeadersDefaultCellStyle
            .Alignment = DataGridViewContentAlignment.BottomCenter
        End With
        ' Visible columns size to their contents and align top-centre; hidden columns are left as
        ' they are.
        For Col = 0 To Grd_PriceList.ColumnCount - 1
            If Grd_PriceList.Columns(Col).Visible Then
                Grd_PriceList.Columns(Col).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                Grd_PriceList.Columns(Col).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            End If
        Next
        ' Header-click sorting is turned off on every column, so rows stay in the query's id
        ' order.
        For Each ColH As DataGridViewColumn In Grd_PriceList.Columns
            ColH.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' This second toggle restores Tb_Navigation and Tb_Main to their visibility from before
        ' the load.
        Tb_Navigation.Visible = Not Tb_Navigation.Visible
        Tb_Main.Visible = Not Tb_Main.Visible

        '================================Subscription
        If Subscription_visible = 1 Then
            Grd_Subscription.RowCount = 0
            ' Subscription lines are reached through subscription_m, so every line of every
            ' subscription master belonging to the customer is loaded, ordered by start date. The
            ' barcode column is subscribable_id again under another alias.
            Dim strSubscription As String = "SELECT subscription_d.subscriptiond_id, subscription_d.subscriptionm_id, " & _
                                            "subscription_d.subscribable_id, subscribables.subscribable_id as barcode, " & _
                                            "subscribables.subscribable_name, " & _
                                            "subscription_d.Subscription_StartingDate, subscription_d.Subscription_EndingDate, " & _
                                            "subscription_d.qty, " & _
                                            "subscription_d.SubscriptionBillingMethod_Detail, " & _
                                            "subscription_d.rate, " & _
                                            "subscription_d.disc_percent, subscription_d.disc_value, " & _
                                            "subscription_d.tax_percent, subscription_d.tax_value, " & _
                                            "subscription_d.seq_Id" & _
                                            "  FROM subscription_d INNER JOIN" & _
                                            " subscribables ON subscription_d.subscribable_id = subscribables.subscribable_id INNER JOIN" & _
                                            " subscription_m ON subscription_d.subscriptionm_id = subscription_m.subscriptionm_id" & _
                                            " WHERE (subscription_m.customer_id = " & ds_customer.Tables(0).DefaultView(RowPosition)("customer_id") & ")" & _
                                            " order by subscription_d.Subscription_StartingDate"
            Dim Cmd_Subscription As New MySqlCommand(strSubscription, conn)
            Dim ds_subscription_d As New DataSet
            Dim da_subscription_d As New MySqlDataAdapter
            da_subscription_d.SelectCommand = Cmd_Subscription
            da_subscription_d.Fill(ds_subscription_d, "subscription_d")

            ' Total is declared as Object, so the arithmetic below is late-bound on whatever
            ' numeric types the columns return.
            Dim Total As Object
            For RowNo As Integer = 0 To ds_subscription_d.Tables(0).Rows.Count - 1
                With ds_subscription_d.Tables(0).Rows(RowNo)
                    ' The line total uses absolute quantity, discount and tax, plus the stored
                    ' rate. For example, qty -3, rate 100, disc_value -30 and tax_value 17 give
                    ' 300 - 30 + 17 = 287.
                    Total = (Math.Abs(.Item("qty")) * .Item("rate")) - Math.Abs(.Item("disc_value")) + Math.Abs(.Item("tax_value"))
                    ' Qty, discount value and tax value are shown unsigned, while rate and both
                    ' percents are shown as stored. The total cell is the absolute Total formatted
                    ' by MyConvertToCurrency1.
                    Grd_Subscription.Rows.Add(.Item("subscriptiond_id"), .Item("subscribable_id"), .Item("barcode"), .Item("subscribable_name"), .Item("SubscriptionBillingMethod_Detail"), .Item("Subscription_StartingDate"), .Item("Subscription_EndingDate"), Math.Abs(.Item("qty")), .Item("rate"), .Item("disc_percent"), Math.Abs(.Item("disc_value")), .Item("tax_percent"), Math.Abs(.Item("tax_value")), MyConvertToCurrency1(Math.Abs(Total)), .Item("seq_id"), Detail_EditStatus.Original)
                End With
            Next
            ' Only the billing-method detail column, at index 4, is auto-sized in this grid.
            Grd_Subscription.Columns.Item(4).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Grd_Subscription.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            With Grd_Subscription.ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.BottomCenter
            End With
        End If
        ' The balance label and party-history grid are cleared but not reloaded here, so they
        ' start empty for every record shown.
        Lbl_PartyBalance.Text = 0
        Grd_PartyHistory.RowCount = 0


        '================================Family Members
        Grd_FamilyMembers.RowCount = 0
        ' Family members keep customerFamilyMember_id and the name, plus the Original edit status.
        Cmd_FamilyMembers = New MySqlCommand("SELECT * from customer_familymembers " & _
                                        " WHERE customer_id = " & ds_customer.Tables(0).DefaultView(RowPosition)("customer_id") & _
                       " ORDER BY customerFamilyMember_id", conn)
        da_FamilyMembers.SelectCommand = Cmd_FamilyMembers
        ds_FamilyMembers.Reset()
        da_FamilyMembers.Fill(ds_FamilyMembers, "customer_familymembers")
        For RowNo As Integer = 0 To ds_FamilyMembers.Tables(0).Rows.Count - 1
            With ds_FamilyMembers.Tables(0).Rows(RowNo)
                Grd_FamilyMembers.Rows.Add(.Item("customerFamilyMember_id"), _
                                       .Item("FamilyMember_Name"), Detail_EditStatus.Original)
            End With
        Next
        Grd_FamilyMembers.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        With Grd_FamilyMembers.ColumnHeadersDefaultCellStyle
            .Alignment = DataGridViewContentAlignment.BottomCenter
        End With
        For Col = 0 To Me.Grd_FamilyMembers.ColumnCount - 1
            If Me.Grd_FamilyMembers.Columns.Item(Col).Visible Then
                Me.Grd_FamilyMembers.Columns.Item(Col).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                Me.Grd_FamilyMembers.Columns.Item(Col).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            End If
        Next
        For Each ColH As DataGridViewColumn In Grd_FamilyMembers.Columns
            ColH.SortMode = DataGridViewColumnSortMode.NotSortable
        Next


        '================================Pics
        Grd_Pics.RowCount = 0
        ' The pictures query reuses the family-member command, dataset and adapter variables.
        Cmd_FamilyMembers = New MySqlCommand("SELECT * from customer_pic " & _
                                        " WHERE customer_id = " & ds_customer.Tables(0).DefaultView(RowPosition)("customer_id") & _
                       " ORDER BY custpic_id", conn)
        da_FamilyMembers.SelectCommand = Cmd_FamilyMembers
        ' Reset is needed here. Without it, Fill would add "customer_pic" as a second table and
        ' the Tables(0) reads below would still see the family-member rows.
        ds_FamilyMembers.Reset()
        da_FamilyMembers.Fill(ds_FamilyMembers, "customer_pic")
        For RowNo As Integer = 0 To ds_FamilyMembers.Tables(0).Rows.Count - 1
            With ds_FamilyMembers.Tables(0).Rows(RowNo)
                ' Picture rows carry no edit-status cell, unlike the other detail grids.
                Grd_Pics.Rows.Add(.Item("custpic_id"), _
                                       .Item("pic_filename"), _
                                       .Item("original_filename"))
            End With
        Next
        Grd_Pics.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        With Grd_Pics.ColumnHeadersDefaultCellStyle
            .Alignment = DataGridViewContentAlignment.BottomCenter
        End With

        '================================Coa Opening
        Grd_CoaOpening.RowCount = 0
        ' rep_name comes from a subquery and falls back to '' when rep_id matches no
        ' customer_type. The inner join on currency drops openings whose currency_id has no match.
        ' Rows are ordered by seq_id, then id.
        ds_CoaOpening = MyDataSet("SELECT customer_opening.*,ifnull((select customertype_name from customer_type where customertype_id=customer_opening.rep_id),'') as rep_name " & _
                " ,customer_type.customertype_name AS currency_Name" & _
                " FROM customer_opening" & _
                        " INNER JOIN customer_type ON customer_opening.currency_id = customer_type.customertype_id" & _
                        " WHERE (customer_opening.customer_Id = " & ds_customer.Tables(0).DefaultView(RowPosition)("customer_id") & ")" & _
                        " ORDER BY customer_opening.seq_id, customer_opening.customeropening_Id", "customer_opening")
        For RowNo As Integer = 0 To ds_CoaOpening.Tables(0).Rows.Count - 1
            With ds_CoaOpening.Tables(0).Rows(RowNo)
                ' The amount is split into an unsigned value, a 0/1 flag and a label. For example,
                ' 400 gives 400, 0, "Debit"; -250 gives 250, 1, "Credit"; and 0 gives 0, 1,
                ' "Debit".
                Grd_CoaOpening.Rows.Add(.Item("customeropening_Id"), _
                                        .Item("rep_id"), _
                                        .Item("rep_name"), _
                                        .Item("currency_id"), _
                                        .Item("currency_name"), _
                                        .Item("open_date"), _
                                        MyConvertToCurrency(Math.Abs(.Item("open_amount"))), _
                                        IIf(.Item("open_amount") > 0, 0, 1), _
                                        IIf(.Item("open_amount") < 0, "Credit", "Debit"), _
                                        .Item("seq_id"), _
                                        Detail_EditStatus.Original)
            End With
        Next
        Grd_CoaOpening.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        With Grd_CoaOpening.ColumnHeadersDefaultCellStyle
            .Alignment = DataGridViewContentAlignment.BottomCenter
        End With
        For Each ColH As DataGridViewColumn In Grd_CoaOpening.Columns
            ColH.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        With Grd_CoaOpening
            For Col = 0 To .ColumnCount - 1
                If .Columns(Col).Visible Then
                    .Columns.Item(Col).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    ' Unlike the price-list and family grids, visible opening columns get
                    ' alignment NotSet, which falls back to the grid's inherited style.
                    .Columns.Item(Col).DefaultCellStyle.Alignment = DataGridViewContentAlignment.NotSet
                End If
            Next
        End With

        ' The jobs tab is refreshed by calling its refresh button's Click handler directly.
        If Job_Visible = 1 Then
            Cmd_RefreshJobs_Click(Me, Nothing)
        End If
        If Discounts_Visible = 1 Then
            ' Every brand row's "%" cell is zeroed first, so brands with no stored discount for
            ' this customer show 0.
            For RowNo As Integer = 0 To Grd_Discounts.RowCount - 1
                Grd_Discounts.Rows(RowNo).Cells("%").Value = 0
            Next
            ' The discounts query keys on Txt_CustomerId.Text, which this method sets only when
            ' AddorEdit is empty.
            Dim ds_CustomerDiscounts As DataSet = MyDataSet("select * from customer_discounts where Customer_Id=" & Txt_CustomerId.Text, "customer_discounts")
            For RowNo As Integer = 0 To ds_CustomerDiscounts.Tables(0).Rows.Count - 1
                ' Each stored discount is matched against every grid row by Brand_id, so the work
                ' grows as discounts times brands. If a brand has two stored rows, the later row's
                ' id and percent win.
                For brands As Integer = 0 To Grd_Discounts.RowCount - 1
                    If Grd_Discounts.Rows(brands).Cells("Brand_id").Value = ds_CustomerDiscounts.Tables(0).Rows(RowNo).Item("brand_id") Then
                        Grd_Discounts.Rows(brands).Cells("CustomerDiscounts_Id").Value = ds_CustomerDiscounts.Tables(0).Rows(RowNo).Item("CustomerDiscounts_Id")
                        Grd_Discounts.Rows(brands).Cells("%").Value = ds_CustomerDiscounts.Tables(0).Rows(RowNo).Item("Discount_Percent")
                    End If
                Next
            Next
        End If
        ' 0 checks the manual option and 1 the connected option. Any other value leaves both as
        ' they were.
        Select Case ds_customer_fill.Tables(0).DefaultView(0).Item("API_ManualConnected")
            Case 0
                Opt_ApiManual.Checked = True
            Case 1
                Opt_ApiConnected.Checked = True
        End Select
        Txt_ApiKey.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("API_Key")
        Txt_ApiPassword.Text = ds_customer_fill.Tables(0).DefaultView(0).Item("API_Password")
        fill_ShipmentCharges()
        ' The record is set to "lock" only after every field and grid has been filled. Every early
        ' Exit Sub above returns before reaching this call.
        SetRecordStatus("lock")
        Dispose_Holder(Tab_Jobs)
        Dispose_Holder(Panel_Discounts)
    End Sub

End Class
