' Configures the customer form for the voucher type held in Me.Tag and the company and fiscal year
' picked in the toolbar combos. It first checks the current user's Setup and Options rights, drops
' each tab that is not granted, and fills the Setup grid with every vouchertype_cust column and
' its stored value. It then copies the vouchertype_cust row into form-level fields and the linked
' vouchertype_item row into item-level fields. Those fields drive captions, which controls are
' shown, and which TableLayoutPanel rows collapse to zero height. Last, it rebuilds the item,
' subscription and family-member grids, selects the startup tab and passes the layout panels to
' the read-only helpers.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_Customers
    Inherits System.Windows.Forms.Form

    Private Sub Setup_VoucherType()
        ' Both combos must hold numeric ids before anything else runs, because every query below
        ' filters on them. While a combo is empty or still binding, SelectedValue is not numeric
        ' and the whole setup is skipped, leaving the form as it was.
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then
            Exit Sub
        End If
        ' ifnull turns a null right_id into 0. When no rights row matches at all, ExecuteScalar
        ' returns Nothing, and assigning that to an Integer also gives 0. Either way the user is
        ' treated as lacking the Setup right. conn must already be open for ExecuteScalar to run.
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        ' The user name is read from the Txt_Id box on Connect_to_Application's default instance,
        ' so that form must still exist with the logged-in name in it.
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim rightExists As Integer = cmd.ExecuteScalar
        If rightExists = 0 Then
            ' Without the Setup right the tab is taken out of Tab_Main entirely, so the parameter
            ' grid below is never built for this user.
            Me.Tab_Main.TabPages.Remove(Me.Tab_Setup)
        Else
            ' Loads the stored parameters for this company, year and voucher type. Only the first
            ' row is read below, so any extra matching rows are not shown in the grid.
            Dim dsxs As DataSet = MyDataSet("select * from vouchertype_cust where company_id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and vouchertype_id=" & Me.Tag, "vouchertype_trans")
            ' Setting ColumnCount to 0 clears the columns from any earlier call before the two
            ' columns are added again, so repeated calls do not stack duplicate columns.
            Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True)
            CreateTextBoxCol(Grd_Setup, "Value", True)

            ' DESCRIBE returns one row per column of vouchertype_cust, with the column name in
            ' "Field". The grid therefore lists every column of the table, including key columns,
            ' whether or not a stored row exists.
            Dim dstbl As DataSet = MyDataSet("DESCRIBE  vouchertype_cust", "vouchertype_cust")
            For i As Integer = 0 To dstbl.Tables(0).Rows.Count - 1
                Dim dr As DataRow = dstbl.Tables(0).Rows(i)
                Dim val As String = ""
                ' When no parameter row exists, every value stays an empty string, so the grid
                ' still lists all field names. For example, a field Zone_Caption stored as "Area"
                ' shows as the row "Zone_Caption | Area".
                If dsxs.Tables(0).Rows.Count > 0 Then
                    Dim drr As DataRow = dsxs.Tables(0).Rows(0)
                    ' Each field name from DESCRIBE is used as the column key into the parameter
                    ' row, so the two result sets line up by column name rather than by position.
                    val = drr.Item(dr.Item("Field"))
                End If
                Grd_Setup.Rows.Add(dr.Item("Field"), val)
            Next
            Set_GridColumnAutoSizeMode(Grd_Setup)
            Grd_Setup.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Grd_Setup.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Grd_Setup.RowHeadersVisible = False
        End If

        ' The same rights lookup as above, run for the 'Options' access type. It runs whatever the
        ' Setup result was, and a missing right removes only the Options tab.
        cmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Options'))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        rightExists = cmd.ExecuteScalar
        If rightExists = 0 Then
            Me.Tab_Main.TabPages.Remove(Me.Tab_Options)
        End If
        ' Both find filters start unchecked, so a building or zone filter from an earlier setup
        ' does not carry over when those controls are shown or hidden below.
        Chk_BuildingFind.Checked = False
        Chk_ZoneFind.Checked = False

        ' Unlike the Setup grid query, this one is parameterised. Its row feeds every visibility
        ' and caption decision in the rest of the method.
        Dim _cmd As New MySqlCommand("select * from vouchertype_cust where vouchertype_id=@vouchertype_id and company_id=@company_id and fiscalyear_id=@fiscalyear_id", conn)
        _cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        _cmd.Parameters.AddWithValue("@company_id", Tb_CmbCompany.SelectedValue)
        _cmd.Parameters.AddWithValue("@fiscalyear_id", Tb_CmbFiscalYear.SelectedValue)
        Dim _ds As New DataSet
        Dim _da As New MySqlDataAdapter
        _da.SelectCommand = _cmd
        _da.Fill(_ds, "vouchertype_cust")
        ' Every matching row overwrites the same fields, so the last row wins. With no row, the
        ' fields keep whatever values they already held, and the form is hidden further down.
        For i As Integer = 0 To _ds.Tables(0).Rows.Count - 1
            Dim r As DataRow = _ds.Tables(0).Rows(i)
            ' These assignments convert each column to the field's declared type. The later checks
            ' compare the visibility flags against 1 and 0, so they are read as numbers, not
            ' Booleans.
            vouchertype_id = r.Item("vouchertype_id")
            PriceList_Visible = r.Item("PriceList_Visible")
            PriceListItemVoucherType_Id = r.Item("PriceListItemVoucherType_Id")
            PartyHistory_Visible = r.Item("PartyHistory_Visible")
            PartyBalance_Visible = r.Item("PartyBalance_Visible")
            ZoneVoucherType_Id = r.Item("ZoneVoucherType_Id")
            CustTypeVouchertype_Id = r.Item("CustTypeVouchertype_Id")
            AutoCreateCoa_Enabled = r.Item("AutoCreateCoa_Enabled")
            Coa_VouchertypeId = r.Item("Coa_VouchertypeId")
            LedgerAccHead_CoaId = r.Item("LedgerAccHead_CoaId")
            Zone_Caption = r.Item("Zone_Caption")
            Category_Caption = r.Item("Category_Caption")
            CurrencyVoucherType_Id = r.Item("CurrencyVoucherType_Id")
            PrintType_Id = r.Item("PrintType_Id")
            Multidimensional_Address = r.Item("Multidimensional_Address")
            BuildingVoucherType_Id = r.Item("BuildingVoucherType_Id")
            Cell_Visible = r.Item("Cell_Visible")
            Phone_Visible = r.Item("Phone_Visible")
            Fax_Visible = r.Item("Fax_Visible")
            Email_Visible = r.Item("Email_Visible")
            AutoRefreshAfterDataManipulation = r.Item("AutoRefreshAfterDataManipulation")
            Subscription_visible = r.Item("Subscription_visible")
            Subscription_VoucherTypeId = r.Item("Subscription_VoucherTypeId")
            NTN_Visible = r.Item("NTN_Visible")
            STN_Visible = r.Item("STN_Visible")
            LicNumber_Visible = r.Item("LicNumber_Visible")
            LicExpiry_Visible = r.Item("LicExpiry_Visible")
            StartupTab_Name = r.Item("StartupTab_Name")
            ShowResult_Auto = r.Item("ShowResult_Auto")
            Folio_Visible = r.Item("Folio_Visible")
            FolioType_Id = r.Item("FolioType_Id")
            DisplayNumber_Visible = r.Item("DisplayNumber_Visible")
            DisplayNumberType_Id = r.Item("DisplayNumberType_Id")
            ContactPerson_Visible = r.Item("ContactPerson_Visible")
            ClipBoard_Enabled = r.Item("ClipBoard_Enabled")

            ' These captions are copied onto the labels below only when a parameter row was found.
            NTN_Caption = r.Item("NTN_Caption")
            STN_Caption = r.Item("STN_Caption")
            CustId_Caption = r.Item("CustId_Caption")
            Address1_Caption = r.Item("Address1_Caption")
            Address2_Caption = r.Item("Address2_Caption")
            LicienceNo_Caption = r.Item("LicienceNo_Caption")
            LicienceExpiry_Caption = r.Item("LicienceExpiry_Caption")
            Address_Caption = r.Item("Address_Caption")
            Building_Caption = r.Item("Building_Caption")
            Fax_Caption = r.Item("Fax_Caption")
            Cell_Caption = r.Item("Cell_Caption")
            Phone_Caption = r.Item("Phone_Caption")
            Email_Caption = r.Item("Email_Caption")
            Address2_Visible = r.Item("Address2_Visible")
            FamilyMembers_Visible = r.Item("FamilyMembers_Visible")
            Nominee_Visible = r.Item("Nominee_Visible")
            CreditLimit_Visible = r.Item("CreditLimit_Visible")
            CreditLimit_Debit = r.Item("CreditLimit_Debit")
            Zone_Visible = r.Item("Zone_Visible")
            PrevBalanceInTrans_Visible = r.Item("PrevBalanceInTrans_Visible")
            smsSelected_visible = r.Item("smsSelected_visible")
            deleteSelected_visible = r.Item("deleteSelected_visible")
            activateSelected_visible = r.Item("activateSelected_visible")
            deactivateSelected_visible = r.Item("deactivateSelected_visible")
            letterhead_DefaultId = r.Item("letterhead_DefaultId")
            LetterHead_visible = r.Item("LetterHead_visible")
            PrintHeader_Visible = r.Item("PrintHeader_Visible")
            FinancialEntries = r.Item("FinancialEntries")
            RenewSubscription_Visible = r.Item("RenewSubscription_Visible")
        Next

        ' PriceListItemVoucherType_Id comes from the loop above. This query therefore depends on
        ' that loop having run first, and with no parameter row it uses the field's earlier value.
        ' The id is concatenated into the SQL text, not passed as a parameter.
        Dim _dsitem As DataSet = MyDataSet("Select * from vouchertype_item where vouchertype_Id=" & PriceListItemVoucherType_Id, "vouchertype_item")
        ' Without an item row, the serial and attribute captions and the unit and currency flags
        ' keep their earlier values. Those values decide the Grd_Customer headers and which of its
        ' columns are visible.
        If _dsitem.Tables(0).Rows.Count > 0 Then
            Dim __dr As DataRow = _dsitem.Tables(0).Rows(0)
            ' These item-level settings only shape Grd_Customer further down. Each attribute
            ' caption doubles as the switch that shows or hides that attribute's column pair.
            PacksInACarton_Visible = __dr.Item("PacksInACarton_Visible")
            LooseInAPack_Visible = __dr.Item("LooseInAPack_Visible")
            Unit_Visible = __dr.Item("Unit_Visible")
            Currency_Visible = __dr.Item("Currency_Visible")
            Serialized_Inventory = __dr.Item("Serialized_Inventory")
            SerialNumber_Caption = __dr.Item("SerialNumber_Caption")


            Attrib1_Caption = __dr.Item("Attrib1_Caption")
            Attrib2_Caption = __dr.Item("Attrib2_Caption")

            Attrib3_Caption = __dr.Item("Attrib3_Caption")
            Attrib4_Caption = __dr.Item("Attrib4_Caption")
            Attrib5_Caption = __dr.Item("Attrib5_Caption")
        End If

        ' The main tab control and both toolbars are shown only when a parameter row exists.
        ' Otherwise the else branch hides them and skips all caption and visibility work.
        If _ds.Tables(0).Rows.Count > 0 Then
            Me.Tab_Main.Visible = True
            Me.Tb_Navigation.Visible = True
            Me.Tb_Main.Visible = True

            ' The labels take their text from the per-voucher-type captions, so each company and
            ' year can rename fields such as the NTN or Zone label.
            Lbl_DisplayId.Text = CustId_Caption
            Lbl_NTN.Text = NTN_Caption
            Lbl_STN.Text = STN_Caption
            Lbl_Address.Text = Address_Caption
            Lbl_Address1.Text = Address1_Caption
            Lbl_Building.Text = Building_Caption
            Lbl_Address2.Text = Address2_Caption
            Lbl_LicienceNumber.Text = LicienceNo_Caption
            Lbl_LicienceExpiry.Text = LicienceExpiry_Caption
            Lbl_FaxNo.Text = Fax_Caption
            Lbl_Cellno.Text = Cell_Caption
            Lbl_PhoneNo.Text = Phone_Caption
            Lbl_Email.Text = Email_Caption
            Lbl_Zone.Text = Zone_Caption
            Lbl_CustomerType.Text = Category_Caption

            ' IIf returns an Object that is then assigned to Visible. A toolbar action is shown
            ' only when its flag is exactly 1, and any other value hides it.
            Tb_ActionSMS.Visible = IIf(smsSelected_visible = 1, True, False)
            Tb_ActionDeleteSelected.Visible = IIf(deleteSelected_visible = 1, True, False)
            TbActionActivate.Visible = IIf(activateSelected_visible = 1, True, False)
            TbActionDeActivate.Visible = IIf(deactivateSelected_visible = 1, True, False)

            ' Preloads the ledger account combo from the configured coa_id. If no account has that
            ' id, the combo gets id 0 and empty text, so no stale account from an earlier call
            ' stays selected.
            Dim dscoa As Object = MyDataSet("select * from coa where coa_id=" & LedgerAccHead_CoaId, "coa")
            If dscoa.Tables(0).Rows.Count > 0 Then
                SlcMultiCombo_LedgerAccHeadCoaId.MyId = dscoa.Tables(0).Rows(0).Item("coa_id")
                SlcMultiCombo_LedgerAccHeadCoaId.MyText = dscoa.Tables(0).Rows(0).Item("coa_name")
            Else
                SlcMultiCombo_LedgerAccHeadCoaId.MyId = 0
                SlcMultiCombo_LedgerAccHeadCoaId.MyText = ""
            End If

            ' The show/hide blocks below share one pattern. The controls are toggled, and the
            ' TableLayoutPanel row holding them is set to height 32 or 0 so a hidden field leaves
            ' no gap. GetPositionFromControl gives row -1 for a control that is not in the panel,
            ' and the guard skips that case.
            If LetterHead_visible = 1 Then
                Me.Cmb_LetterHead.Visible = True
                If Tlp_2.GetPositionFromControl(Cmb_LetterHead).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Cmb_LetterHead).Row).Height = 32
                End If
            Else
                Me.Cmb_LetterHead.Visible = False
                If Tlp_2.GetPositionFromControl(Cmb_LetterHead).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Cmb_LetterHead).Row).Height = 0
                End If
            End If

            ' This block and the next few test for 1 and 0 explicitly, so any other stored value
            ' leaves the controls and the row height as they already were. The letter-head block
            ' above treats every value other than 1 as hidden.
            If PrevBalanceInTrans_Visible = 1 Then
                Me.Lbl_ShowPrevBalInTrans.Visible = True
                Me.Cmb_ShowPrevBalInTrans.Visible = True
                If Tlp_2.GetPositionFromControl(Cmb_ShowPrevBalInTrans).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Cmb_ShowPrevBalInTrans).Row).Height = 32
                End If
            ElseIf PrevBalanceInTrans_Visible = 0 Then
                Me.Lbl_ShowPrevBalInTrans.Visible = False
                Me.Cmb_ShowPrevBalInTrans.Visible = False
                If Tlp_2.GetPositionFromControl(Cmb_ShowPrevBalInTrans).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Cmb_ShowPrevBalInTrans).Row).Height = 0
                End If
            End If

            If PrintHeader_Visible = 1 Then
                Me.Lbl_PrintHeader.Visible = True
                Me.Cmb_PrintHeader.Visible = True
                If Tlp_2.GetPositionFromControl(Cmb_PrintHeader).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Cmb_PrintHeader).Row).Height = 32
                End If
            ElseIf PrintHeader_Visible = 0 Then
                Me.Lbl_PrintHeader.Visible = False
                Me.Cmb_PrintHeader.Visible = False
                If Tlp_2.GetPositionFromControl(Cmb_PrintHeader).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Cmb_PrintHeader).Row).Height = 0
                End If
            End If

            If CreditLimit_Visible = 1 Then
                Me.Lbl_CreditLimit.Visible = True
                Me.Txt_CreditLimit.Visible = True
                If Tlp_2.GetPositionFromControl(Txt_CreditLimit).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Txt_CreditLimit).Row).Height = 32
                End If
            ElseIf CreditLimit_Visible = 0 Then
                Me.Lbl_CreditLimit.Visible = False
                Me.Txt_CreditLimit.Visible = False
                If Tlp_2.GetPositionFromControl(Txt_CreditLimit).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Txt_CreditLimit).Row).Height = 0
                End If
            End If

            ' Zone toggles both the entry controls and the zone find filter. The row height is
            ' taken from Lbl_Zone's position, so the label and its combo are expected to share one
            ' row of Tlp_1.
            If Zone_Visible = 1 Then
                Me.Lbl_Zone.Visible = True
                Me.Lbl_ZoneFind.Visible = True
                Me.SlcMultiCombo_Zone.Visible = True
                Me.SlcMultiCombo_ZoneFind.Visible = True
                Me.Chk_ZoneFind.Visible = True
                If Tlp_1.GetPositionFromControl(Lbl_Zone).Row >= 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_Zone).Row).Height = 32
                End If
            ElseIf Zone_Visible = 0 Then
                Me.Lbl_Zone.Visible = False
                Me.Lbl_ZoneFind.Visible = False
                Me.SlcMultiCombo_Zone.Visible = False
                Me.SlcMultiCombo_ZoneFind.Visible = False
                Me.Chk_ZoneFind.Visible = False
                If Tlp_1.GetPositionFromControl(Lbl_Zone).Row >= 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_Zone).Row).Height = 0
                End If
            End If


            ' Any nonzero FamilyMembers_Visible shows the family-member toolbar, label and grid.
            ' Only exactly 0 hides them.
            If FamilyMembers_Visible = 0 Then
                Me.Tb_FamilyMembers.Visible = False
                Me.Lbl_FamilyMembers.Visible = False
                Me.Grd_FamilyMembers.Visible = False
            Else
                Me.Tb_FamilyMembers.Visible = True
                Me.Lbl_FamilyMembers.Visible = True
                Me.Grd_FamilyMembers.Visible = True
            End If

            If Nominee_Visible = 0 Then
                Me.Tlp_Nominee.Visible = False
                Me.Lbl_Nominee.Visible = False
            Else
                Me.Tlp_Nominee.Visible = True
                Me.Lbl_Nominee.Visible = True
            End If

            ' The Other Details tab is removed only when both of its sections are turned off. If
            ' either one is on, the tab stays and just the disabled section is hidden.
            If FamilyMembers_Visible = 0 And Nominee_Visible = 0 Then
                Me.Tab_Main.TabPages.Remove(Tab_OtherDetails)
            End If

            If PriceList_Visible = 0 Then
                ' The price list page is disposed rather than removed from the TabPages
                ' collection, so it cannot be added back during this form's lifetime.
                Me.Tab_PriceList.Dispose()
            End If

            If Address2_Visible = 1 Then
                Me.Lbl_Address2.Visible = True
                Me.Txt_Address2.Visible = True
                If Tlp_1.GetPositionFromControl(Txt_Address2).Row >= 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_Address2).Row).Height = 32
                End If
            Else
                Me.Lbl_Address2.Visible = False
                Me.Txt_Address2.Visible = False
                If Tlp_1.GetPositionFromControl(Txt_Address2).Row >= 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_Address2).Row).Height = 0
                End If
            End If

            If ContactPerson_Visible = 1 Then
                Me.Lbl_ContactPerson.Visible = True
                Me.Txt_ContactPerson.Visible = True
                If Tlp_1.GetPositionFromControl(Txt_ContactPerson).Row >= 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_ContactPerson).Row).Height = 32
                End If
            Else
                Me.Lbl_ContactPerson.Visible = False
                Me.Txt_ContactPerson.Visible = False
                If Tlp_1.GetPositionFromControl(Txt_ContactPerson).Row >= 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_ContactPerson).Row).Height = 0
                End If
            End If

            If LicNumber_Visible = 1 Then
                Me.Lbl_LicienceNumber.Visible = True
                Me.Txt_LicienceNumber.Visible = True
                If Tlp_2.GetPositionFromControl(Txt_LicienceNumber).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Txt_LicienceNumber).Row).Height = 32
                End If
            Else
                Me.Lbl_LicienceNumber.Visible = False
                Me.Txt_LicienceNumber.Visible = False
                If Tlp_2.GetPositionFromControl(Txt_LicienceNumber).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Txt_LicienceNumber).Row).Height = 0
                End If
            End If

            ' Here the row height is located through the expiry label rather than the date picker,
            ' so both must sit in the same Tlp_2 row for the collapse to hit the right row.
            If LicExpiry_Visible = 1 Then
                Me.Lbl_LicienceExpiry.Visible = True
                Me.Dt_LicienceExpiry.Visible = True
                If Tlp_2.GetPositionFromControl(Lbl_LicienceExpiry).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Lbl_LicienceExpiry).Row).Height = 32
                End If
            Else
                Me.Lbl_LicienceExpiry.Visible = False
                Me.Dt_LicienceExpiry.Visible = False
                If Tlp_2.GetPositionFromControl(Lbl_LicienceExpiry).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Lbl_LicienceExpiry).Row).Height = 0
                End If
            End If

            If DisplayNumber_Visible = 1 Then
                Me.Lbl_DisplayId.Visible = True
                Me.Txt_DisplayId.Visible = True
                If Tlp_1.GetPositionFromControl(Txt_DisplayId).Row >= 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_DisplayId).Row).Height = 32
                End If
            Else
                Me.Lbl_DisplayId.Visible = False
                Me.Txt_DisplayId.Visible = False
                If Tlp_1.GetPositionFromControl(Txt_DisplayId).Row >= 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_DisplayId).Row).Height = 0
                End If
            End If

            If Folio_Visible = 1 Then
                Me.Lbl_Folio.Visible = True
                Me.Txt_Folio.Visible = True
                ' From here on the guard is "> 0" instead of ">= 0". A control placed in row 0 of
                ' its panel is still shown or hidden, but its row height is left unchanged.
                If Tlp_1.GetPositionFromControl(Txt_Folio).Row > 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_Folio).Row).Height = 32
                End If
            Else
                Me.Lbl_Folio.Visible = False
                Me.Txt_Folio.Visible = False
                If Tlp_1.GetPositionFromControl(Txt_Folio).Row > 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_Folio).Row).Height = 0
                End If
            End If

            If NTN_Visible = 1 Then
                Me.Lbl_NTN.Visible = True
                Me.Txt_NTN.Visible = True
                If Tlp_2.GetPositionFromControl(Txt_NTN).Row > 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Txt_NTN).Row).Height = 32
                End If
            Else
                Me.Lbl_NTN.Visible = False
                Me.Txt_NTN.Visible = False
                If Tlp_2.GetPositionFromControl(Txt_NTN).Row > 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Txt_NTN).Row).Height = 0
                End If
            End If
            If STN_Visible = 1 Then
                Me.Lbl_STN.Visible = True
                Me.Txt_STN.Visible = True
                If Tlp_2.GetPositionFromControl(Txt_STN).Row > 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Txt_STN).Row).Height = 32
                End If
            Else
                Me.Lbl_STN.Visible = False
                Me.Txt_STN.Visible = False
                If Tlp_2.GetPositionFromControl(Txt_STN).Row > 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Txt_STN).Row).Height = 0
                End If
            End If
            ' With subscriptions off, the subscription tab is disposed and the subscription filter
            ' panel is hidden. With them on, the filter combo is refilled with this company and
            ' year's subscribables, and "-ALL-" is passed to FillComboBox.
            If Subscription_visible = 0 Then
                Me.Tab_Subscription.Dispose()
                Me.Panel_ShowSubscriptionChecks.Visible = False
            Else
                Me.Panel_ShowSubscriptionChecks.Visible = True
                FillComboBox(Cmb_SubscriptionFind, "subscribables", "subscribables.subscribable_id", "subscribables.subscribable_name", " WHERE subscribables.companies_id=" & Tb_CmbCompany.SelectedValue & " and subscribables.fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue, "-ALL-")
                ' Selects the last entry of the freshly filled list, so whatever FillComboBox
                ' places last becomes the default subscription filter.
                Cmb_SubscriptionFind.SelectedIndex = Cmb_SubscriptionFind.Items.Count - 1
            End If


            ' The cell and phone flags also control their search boxes on the find panel, so a
            ' hidden field cannot be searched either. The fax and email flags only affect the
            ' entry fields.
            If Cell_Visible = 1 Then
                Me.Lbl_Cellno.Visible = True
                Me.Txt_Cellno.Visible = True
                If Tlp_1.GetPositionFromControl(Txt_Cellno).Row > 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_Cellno).Row).Height = 32
                End If
                Me.Lbl_cellNoFind.Visible = True
                Me.Txt_cellNoFind.Visible = True
            Else
                Me.Lbl_Cellno.Visible = False
                Me.Txt_Cellno.Visible = False
                If Tlp_1.GetPositionFromControl(Txt_Cellno).Row > 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_Cellno).Row).Height = 0
                End If
                Me.Lbl_cellNoFind.Visible = False
                Me.Txt_cellNoFind.Visible = False
            End If

            If Phone_Visible = 1 Then
                Me.Lbl_PhoneNo.Visible = True
                Me.Txt_PhoneNo.Visible = True
                If Tlp_1.GetPositionFromControl(Txt_PhoneNo).Row > 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_PhoneNo).Row).Height = 32
                End If
                Me.Txt_PhoneNoFind.Visible = True
                Me.Lbl_PhoneNoFind.Visible = True
            Else
                Me.Lbl_PhoneNo.Visible = False
                Me.Txt_PhoneNo.Visible = False
                If Tlp_1.GetPositionFromControl(Txt_PhoneNo).Row > 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_PhoneNo).Row).Height = 0
                End If
                Me.Txt_PhoneNoFind.Visible = False
                Me.Lbl_PhoneNoFind.Visible = False
            End If
            If Fax_Visible = 1 Then
                Me.Lbl_FaxNo.Visible = True
                Me.Txt_FaxNo.Visible = True
                If Tlp_1.GetPositionFromControl(Txt_FaxNo).Row > 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_FaxNo).Row).Height = 32
                End If
            Else
                Me.Lbl_FaxNo.Visible = False
                Me.Txt_FaxNo.Visible = False
                If Tlp_1.GetPositionFromControl(Txt_FaxNo).Row > 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_FaxNo).Row).Height = 0
                End If
            End If
            If Email_Visible = 1 Then
                Me.Lbl_Email.Visible = True
                Me.Txt_Email.Visible = True
                If Tlp_1.GetPositionFromControl(Txt_Email).Row > 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_Email).Row).Height = 32
                End If
            Else
                Me.Lbl_Email.Visible = False
                Me.Txt_Email.Visible = False
                If Tlp_1.GetPositionFromControl(Txt_Email).Row > 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_Email).Row).Height = 0
                End If
            End If
            ' A multidimensional address replaces the single free-text address row with Address1
            ' plus a Building combo, and turns on the building find filter. Otherwise the reverse
            ' applies. Exactly one of the two address layouts is visible after this block.
            If Multidimensional_Address = 1 Then
                Me.Lbl_Address.Visible = False
                Me.Txt_Address.Visible = False
                If Tlp_1.GetPositionFromControl(Lbl_Address).Row > 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_Address).Row).Height = 0
                End If


                Me.Lbl_Address1.Visible = True
                Me.Txt_Address1.Visible = True
                Me.Lbl_Building.Visible = True
                Me.SlcMultiCombo_Building.Visible = True
                If Tlp_1.GetPositionFromControl(Lbl_Building).Row > 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_Building).Row).Height = 32
                End If
                If Tlp_1.GetPositionFromControl(Lbl_Address1).Row > 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_Address1).Row).Height = 32
                End If
                Me.SlcMultiCombo_BuildingFind.Visible = True
                Me.Chk_BuildingFind.Visible = True
            Else
                Me.Lbl_Address.Visible = True
                Me.Txt_Address.Visible = True
                If Tlp_1.GetPositionFromControl(Lbl_Address).Row > 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_Address).Row).Height = 32
                End If
                Me.Lbl_Address1.Visible = False
                Me.Txt_Address1.Visible = False
                Me.Lbl_Building.Visible = False
                Me.SlcMultiCombo_Building.Visible = False

                If Tlp_1.GetPositionFromControl(Lbl_Building).Row > 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_Building).Row).Height = 0
                End If
                If Tlp_1.GetPositionFromControl(Lbl_Address1).Row > 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_Address1).Row).Height = 0
                End If
                Me.SlcMultiCombo_BuildingFind.Visible = False
                Me.Chk_BuildingFind.Visible = False
            End If

            ' The history and balance flags share Lbl_PartyHistory, so the three blocks below must
            ' run in this order. For example, with history 1 and balance 0, the first block sets
            ' "Party History", the second hides the label, and the third shows it again with that
            ' text kept.
            If PartyHistory_Visible = 1 Then
                Me.Lbl_PartyHistory.Visible = True
                Me.Grd_PartyHistory.Visible = True
                Me.Lbl_PartyHistory.Text = "Party History"
            Else
                Me.Lbl_PartyHistory.Visible = False
                Me.Grd_PartyHistory.Visible = False
            End If
            ' The Else here hides the label even when history is on. The combined check below is
            ' what restores the label's final visibility.
            If PartyBalance_Visible = 1 Then
                Me.Lbl_PartyHistory.Visible = True
                Me.Lbl_PartyBalance.Visible = True
                Me.Lbl_PartyHistory.Text = "Party Balance"
            Else
                Me.Lbl_PartyHistory.Visible = False
                Me.Lbl_PartyBalance.Visible = False
            End If
            ' The doubled ampersand makes a label that uses mnemonics show a single literal "&",
            ' giving "History & Balance". Cmd_ShowPartyHistory is hidden only when both flags are
            ' off, and this method never sets it visible.
            If PartyHistory_Visible = 1 And PartyBalance_Visible = 1 Then
                Me.Lbl_PartyHistory.Text = "History && Balance"
                Me.Lbl_PartyHistory.Visible = True
            Else
                If PartyHistory_Visible = 1 Or PartyBalance_Visible = 1 Then
                    Me.Lbl_PartyHistory.Visible = True
                Else
                    Me.Lbl_PartyHistory.Visible = False
                    Me.Cmd_ShowPartyHistory.Visible = False
                End If
            End If
            ' The party history grid is rebuilt from scratch on every call: Date, Type, V.No. and
            ' Amount, plus an m_id column created with False. Amount is right-aligned, and the
            ' grid starts with no rows.
            With Grd_PartyHistory
                .Columns.Clear()
                .AllowUserToResizeColumns = True
                .AllowUserToOrderColumns = False
                .RowHeadersVisible = False
                CreateTextBoxCol(Grd_PartyHistory, "Date", True)
                CreateTextBoxCol(Grd_PartyHistory, "Type", True)
                CreateTextBoxCol(Grd_PartyHistory, "V.No.", True)
                CreateTextBoxCol(Grd_PartyHistory, "Amount", True)
                CreateTextBoxCol(Grd_PartyHistory, "m_id", False)
                .Columns("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .RowCount = 0
            End With

        Else
            ' Without a parameter row the user sees no tabs or toolbars. The grids below are still
            ' rebuilt, using whatever field values were left from before.
            Me.Tab_Main.Visible = False
            Me.Tb_Navigation.Visible = False
            Me.Tb_Main.Visible = False
        End If

        ' Column order matters here. The block below addresses columns 4 to 15 by index as six
        ' pairs: the checkbox created just before each serial/attribute caption and that caption's
        ' text column. Inserting or reordering a column here shifts those indexes.
        With Me.Grd_Customer
            .Columns.Clear()
            .AutoGenerateColumns = False
            .RowHeadersVisible = False


            CreateTextBoxCol(Grd_Customer, "Trans #", False)
            CreateCheckBoxCol(Grd_Customer, "", True)
            CreateTextBoxCol(Grd_Customer, "item_id", False)
            CreateTextBoxCol(Grd_Customer, "Item Name", True)
            CreateCheckBoxCol(Grd_Customer, "", True)


            ' These headers come from the vouchertype_item captions read earlier. With no item row
            ' they keep earlier values, possibly empty.
            CreateTextBoxCol(Grd_Customer, SerialNumber_Caption, True)
            CreateCheckBoxCol(Grd_Customer, "", True)
            CreateTextBoxCol(Grd_Customer, Attrib1_Caption, True)

            CreateCheckBoxCol(Grd_Customer, "", True)
            CreateTextBoxCol(Grd_Customer, Attrib2_Caption, True)

            CreateCheckBoxCol(Grd_Customer, "", True)
            CreateTextBoxCol(Grd_Customer, Attrib3_Caption, True)


            CreateCheckBoxCol(Grd_Customer, "", True)
            CreateTextBoxCol(Grd_Customer, Attrib4_Caption, True)

            CreateCheckBoxCol(Grd_Customer, "", True)
            CreateTextBoxCol(Grd_Customer, Attrib5_Caption, True)


            CreateTextBoxCol(Grd_Customer, "Curr_id (C)", False)
            ' The currency and unit columns are created with a flag from the item voucher type,
            ' passed as IIf's Object result. Their id columns beside them are created with False.
            CreateTextBoxCol(Grd_Customer, "Currency (C)", IIf(Currency_Visible = 1, True, False))
            CreateTextBoxCol(Grd_Customer, "Price (C)", True)
            CreateTextBoxCol(Grd_Customer, "Unit_id (C)", False)
            CreateTextBoxCol(Grd_Customer, "Unit (C)", IIf(Unit_Visible = 1, True, False))
            CreateTextBoxCol(Grd_Customer, "Discount (%) (C)", True)

            CreateTextBoxCol(Grd_Customer, "Edit_Status", False)
            .RowCount = 0
        End With

        With Me.Grd_Customer
            Dim i As Integer
            ' With non-serialized inventory, all twelve serial and attribute columns (indexes 4 to
            ' 15) are hidden whatever the captions say.
            If Serialized_Inventory = 0 Then
                For i = 4 To 15
                    .Columns(i).Visible = False
                Next

            Else

                ' With serialized inventory, each pair is shown only when its caption is
                ' non-empty; Len of Nothing is 0. For example, SerialNumber_Caption "IMEI" with an
                ' empty Attrib1_Caption shows columns 4 and 5 and hides 6 and 7.
                If Len(SerialNumber_Caption) > 0 Then
                    .Columns(4).Visible = True
                    .Columns(5).Visible = True
                Else
                    .Columns(4).Visible = False
                    .Columns(5).Visible = False
                End If


                If Len(Attrib1_Caption) > 0 Then
                    .Columns(6).Visible = True
                    .Columns(7).Visible = True
                Else
                    .Columns(6).Visible = False
                    .Columns(7).Visible = False
                End If
                If Len(Attrib2_Caption) > 0 Then
                    .Columns(8).Visible = True
                    .Columns(9).Visible = True
                Else
                    .Columns(8).Visible = False
                    .Columns(9).Visible = False
                End If
                If Len(Attrib3_Caption) > 0 Then
                    .Columns(10).Visible = True
                    .Columns(11).Visible = True
                Else
                    .Columns(10).Visible = False
                    .Columns(11).Visible = False
                End If
                If Len(Attrib4_Caption) > 0 Then
                    .Columns(12).Visible = True
                    .Columns(13).Visible = True
                Else
                    .Columns(12).Visible = False
                    .Columns(13).Visible = False
                End If
                If Len(Attrib5_Caption) > 0 Then
                    .Columns(14).Visible = True
                    .Columns(15).Visible = True
                Else
                    .Columns(14).Visible = False
                    .Columns(15).Visible = False
                End If
            End If
        End With

        If Subscription_visible = 1 Then

            ' The subscription grid's barcode, rate and tax switches come from the transaction
            ' settings of the voucher type named by Subscription_VoucherTypeId, not from the
            ' customer voucher type in Me.Tag.
            Dim cmdsubs As New MySqlCommand("select * from vouchertype_trans where company_id=@company_id and fiscalyear_id=@fiscalyear_id and vouchertype_id=@vouchertype_id", conn)
            cmdsubs.Parameters.AddWithValue("@company_id", Tb_CmbCompany.SelectedValue)
            cmdsubs.Parameters.AddWithValue("@fiscalyear_id", Tb_CmbFiscalYear.SelectedValue)
            cmdsubs.Parameters.AddWithValue("@vouchertype_id", Subscription_VoucherTypeId)
            Dim dssubs As New DataSet
            Dim dasubs As New MySqlDataAdapter
            dasubs.SelectCommand = cmdsubs
            dasubs.Fill(dssubs, "vouchertype_trans")


            For i As Integer = 0 To dssubs.Tables(0).Rows.Count - 1
                Dim r As DataRow = dssubs.Tables(0).Rows(i)

                BarcodeActive = r.Item("BarcodeActive")
                RateColumnVisible = r.Item("RateColumnVisible")
                TaxColumnVisible = r.Item("TaxColumnVisible")

            Next
            ' The three flags above come from the last matching row. With no row the subscription
            ' grid has no settings to follow: a message says so, and the grid is built with the
            ' flags as they stand.
            If dssubs.Tables(0).Rows.Count = 0 Then
                MsgBox("Subcription Voucher parameters not properly setup.", MsgBoxStyle.Critical)
            End If
            ' ColumnCount is set to 0 and then to 16, so the grid always starts from sixteen plain
            ' columns. Every header and width below is set by index.
            With Grd_Subscription
                .ColumnCount = 0
                .ColumnCount = 16
                .RowHeadersVisible = False

                .Columns(0).HeaderText = "Trans #"
                .Columns(0).Width = 100
                .Columns(1).HeaderText = "Item #"
                ' Widths are percentages of Panel1's current width. The division yields a Double
                ' that is rounded when it is assigned to Width. For example, with Panel1 1234
                ' pixels wide, column 1 gets 1234*5/100 = 61.7, stored as 62.
                .Columns(1).Width = Panel1.Width * 5 / 100
                .Columns(2).HeaderText = "Barcode"
                ' The barcode column is hidden only when BarcodeActive is 0. Any other value keeps
                ' it and gives it 7 percent of the panel.
                If BarcodeActive = 0 Then
                    .Columns(2).Visible = False
                Else
                    .Columns(2).Width = Panel1.Width * 7 / 100
                End If
                .Columns(3).HeaderText = "Item / Product Name"
                .Columns(3).Width = Panel1.Width * 20 / 100

                .Columns(4).HeaderText = "Detail"

                .Columns(5).HeaderText = "From"
                .Columns(6).HeaderText = "To"

                .Columns(7).HeaderText = "Qty"
                .Columns(7).Width = Panel1.Width * 4 / 100

                ' Rate, both discount columns and Amount (13) are switched together. A
                ' RateColumnVisible that is neither 1 nor 0 leaves all four visible, with no
                ' header text and default widths.
                If RateColumnVisible = 1 Then
                    .Columns(8).HeaderText = "Rate"
                    .Columns(8).Width = Panel1.Width * 7 / 100
                    .Columns(9).HeaderText = "Disc.%"
                    .Columns(9).Width = Panel1.Width * 6 / 100
                    .Columns(10).HeaderText = "Disc. Value"
                    .Columns(10).Width = Panel1.Width * 6 / 100
                    .Columns(13).HeaderText = "Amount"
                    .Columns(13).Width = Panel1.Width * 7 / 100
                ElseIf RateColumnVisible = 0 Then
                    .Columns(8).HeaderText = "Rate"
                    .Columns(8).Visible = False
                    .Columns(9).HeaderText = "Disc.%"
                    .Columns(9).Visible = False
                    .Columns(10).HeaderText = "Disc. Value"
                    .Columns(10).Visible = False
                    .Columns(13).HeaderText = "Amount"
                    .Columns(13).Visible = False
                End If

                ' The tax pair follows TaxColumnVisible. Every value other than 1 hides both
                ' columns, though they still get their header text.
                If TaxColumnVisible = 1 Then
                    .Columns(11).HeaderText = "Tax %"
                    .Columns(11).Width = Panel1.Width * 3 / 100

                    .Columns(12).HeaderText = "Tax Value"
                    .Columns(12).Width = Panel1.Width * 7 / 100
                Else
                    .Columns(11).HeaderText = "Tax %"
                    .Columns(11).Visible = False

                    .Columns(12).HeaderText = "Tax Value"
                    .Columns(12).Visible = False
                End If


                .Columns(14).HeaderText = "Seq_Id"
                .Columns(14).Visible = False

                ' ColumnCount - 1 is index 15, so Edit_Status is always the last column. Columns 4
                ' to 6 (Detail, From, To) get headers but keep default widths.
                .Columns(Grd_Subscription.ColumnCount - 1).HeaderText = "Edit_Status"
                .Columns(Grd_Subscription.ColumnCount - 1).Visible = False
                .RowCount = 0
            End With
        End If

        ' The family-member grid is rebuilt as a visible name column between Trans # and
        ' Edit_Status, both created with False. It is rebuilt even when the family-member section
        ' was hidden above.
        With Me.Grd_FamilyMembers
            .Columns.Clear()
            .AutoGenerateColumns = False
            .RowHeadersVisible = False
            CreateTextBoxCol(Grd_FamilyMembers, "Trans #", False)
            CreateTextBoxCol(Grd_FamilyMembers, "Family Member Name", True)
            CreateTextBoxCol(Grd_FamilyMembers, "Edit_Status", False)
            .RowCount = 0
        End With

        ' Tabs are matched by their exact visible text. By now the removed or disposed tabs are
        ' gone, so only a remaining tab can become the startup tab. If none matches, the current
        ' selection stays.
        For i As Integer = 0 To Me.Tab_Main.TabCount - 1



            If Me.Tab_Main.TabPages(i).Text = StartupTab_Name Then
                Me.Tab_Main.SelectedTab = Me.Tab_Main.TabPages(i)
                Exit For
            End If
        Next


        ' These helpers run only after every visibility and row-height change above, so they see
        ' the form's final layout. The nominee panel is passed to them only when it is shown.
        dispose_ROPanel()
        makeTableLayoutPanelReadOnly(Tlp_1)
        makeTableLayoutPanelReadOnly(Tlp_2)
        If Nominee_Visible = 1 Then
            makeTableLayoutPanelReadOnly(Tlp_Nominee)
        End If
        ' Puts the cursor back to the arrow once setup has finished.
        Cursor.Current = Cursors.Arrow
    End Sub

End Class
