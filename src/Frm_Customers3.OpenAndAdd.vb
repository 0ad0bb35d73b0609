' Opens the customer screen and drives the add path, and holds the lookup handlers for its combos
' and the discount editor. On Shown, the code checks the user's Open right on the voucher type in
' Tag, places the form in the MDI parent, and fills the fiscal year, company and letterhead
' combos. It then refreshes the list, shows one record and locks the fields. SetRecordStatus
' switches between a locked browsing layout and an unlocked editing layout. Add_customer checks
' the Add right, clears the fields, unlocks them, fills the new ids and sets AddorEdit to "Add",
' which the zone handler reads later. Each lookup waits until company and fiscal year hold numeric
' ids, because those ids scope every query; the discount editor writes each typed percent to
' customer_discounts at once.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_Customers3
    Inherits System.Windows.Forms.Form

    ' Members this generation calls and Frm_Customers.AddAndStatus.vb holds (ported to this form's controls),
    ' the opening of the screen, and the combo and editor handlers its pieces name.

    Private Sub Frm_Customers3_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The Open right is read for this user and the voucher type in Tag. A missing rights row
        ' makes ExecuteScalar return Nothing and a null right_id becomes 0 through ifnull, so both
        ' end as 0 and are refused.
        Dim sqlCmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        sqlCmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sqlCmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim bHasRight As Integer = sqlCmd.ExecuteScalar
        ' On refusal the form is disposed and none of the setup below runs.
        If bHasRight = 0 Then MsgBox("Dont have enough rights", vbOKOnly + vbCritical) : Me.Dispose() : Exit Sub
        Log(Me.Tag, "OPEN", "")
        Cursor.Current = Cursors.WaitCursor
        Me.MdiParent = mdiMain
        ' The menu button's caption follows the current visibility of the parent's panel, so the
        ' button offers the opposite state.
        If mdiMain.TableLayoutPanel1.Visible = True Then Cmd_ShowMenu.Text = "Hide &Menu" Else Cmd_ShowMenu.Text = "Show &Menu"
        Lbl_FormCaption.Text = Me.Text
        ' With AutoCascadeWindow 1 the parent cascades all its children; otherwise this form fills
        ' the parent's display area, less 7 pixels in each direction.
        If AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            Me.Left = 0
            Me.Top = 0
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height - 7
        End If
        ' A fresh DataSet and adapter are made on each opening, and the lines after the refresh
        ' read ds_customer.Tables(0), so these must exist before Tb_Refresh_Click runs.
        ds_customer = New DataSet
        da_customer = New MySqlDataAdapter

        ' Selecting the company runs Setup_VoucherType and Blank_All (Tb_CmbCompany_SelectedIndexChanged).
        fill_fiscalyear()
        ' Fiscal years are filled before companies, and both combos are then set to the global
        ' ids.
        fill_Companies()
        ShowComboText(Tb_CmbFiscalYear, Global_FiscalYearId)
        ShowComboText(Tb_CmbCompany, Global_CompanyId)
        ' A bound fiscal year or company overrides that global choice and disables its combo, so
        ' the user cannot switch scope.
        If FiscalYear_Bounded = 1 Then ShowComboText(Tb_CmbFiscalYear, FiscalYear_id) : Tb_CmbFiscalYear.Enabled = False
        If Company_Bounded = 1 Then ShowComboText(Tb_CmbCompany, Company_Id) : Tb_CmbCompany.Enabled = False

        ' This is the checkbox column that Grd_Results_CellMouseClick toggles and counts.
        CreateCheckBoxCol(Grd_Results, "Selected", True)
        ' The drop-down handler is called directly so the letterhead filter holds its list, and
        ' its first entry, before the first refresh.
        Cmb_LetterHeadFind_DropDown(Me, e)
        If Cmb_LetterHeadFind.Items.Count > 0 Then Cmb_LetterHeadFind.SelectedIndex = 0
        Tb_Refresh_Click(Me, e)
        ' RowPosition points at the last row of the default view; with no rows it is -1.
        RowPosition = ds_customer.Tables(0).DefaultView.Count - 1
        ' A pending DefaultTransactionToOpen_Id takes precedence over the last row and is reset to
        ' 0, so a later opening of the screen does not reuse it.
        If DefaultTransactionToOpen_Id > 0 Then
            Fill_All(DefaultTransactionToOpen_Id, 0, 0, 0)
            DefaultTransactionToOpen_Id = 0
        Else
            Fill_All(0, RowPosition, 0, 0)
        End If
        SetRecordStatus("lock")
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' "lock" gives the read-only browsing state and "unlock" the editing state; any other string
    ''' changes nothing. Txt_CustomerId and Txt_DisplayId are locked in both states, so their values
    ''' come only from code.
    ''' </summary>
    Private Sub SetRecordStatus(ByVal Status As String)
        'ENABLES / DISABES THE FIELDS ACCORDING TO STATUS
        Select Case Status
            Case "lock"
                dispose_ROPanel()
                makeTableLayoutPanelReadOnly(Tlp_1)
                makeTableLayoutPanelReadOnly(Tlp_2)
                ' The nominee panel is made read-only only when it is in use.
                If Nominee_Visible = 1 Then
                    makeTableLayoutPanelReadOnly(Tlp_Nominee)
                End If

                Cmb_Active.Enabled = False
                Cmb_CustomerType.Enabled = False
                SlcMultiCombo_Zone.Enabled = False
                SlcMultiCombo_Building.Enabled = False
                Cmb_Default.Enabled = False
                LockTextbox(Txt_CustomerId)
                LockTextbox(Txt_DisplayId)
                LockTextbox(Txt_Folio)
                Txt_CustomerName.Enabled = False
                Txt_Address.Enabled = False
                Txt_Cellno.Enabled = False
                Txt_PhoneNo.Enabled = False
                Txt_FaxNo.Enabled = False
                Txt_Email.Enabled = False

                SlcMultiCombo_Coa.Enabled = False

                ' Browsing shows Add, Delete, Edit, Find, Print and navigation, and hides Save and
                ' Revert. Copy appears only when ClipBoard_Enabled is 1.
                Tb_Add.Visible = True
                Tb_Delete.Visible = True
                Tb_Edit.Visible = True
                Tb_find.Visible = True
                Tb_Revert.Visible = False
                Tb_Save.Visible = False
                Tb_Print.Visible = True
                ToolStripTxt_Itembarcode.Visible = True
                If ClipBoard_Enabled = 1 Then
                    Tb_Copy.Visible = True
                Else
                    Tb_Copy.Visible = False
                End If
                Tb_Paste.Visible = False
                Tb_OpenBal.Visible = False
                Tb_FamilyMembers.Visible = False
                Tb_Navigation.Visible = True

            ' Editing inverts the toolbar: only Save, Revert, opening balances, family members
            ' and, when the clipboard is enabled, Paste stay visible.
            Case "unlock"
                dispose_ROPanel()

                Cmb_Active.Enabled = True
                Cmb_CustomerType.Enabled = True
                SlcMultiCombo_Zone.Enabled = True
                SlcMultiCombo_Building.Enabled = True
                Cmb_Default.Enabled = True
                LockTextbox(Txt_CustomerId)
                LockTextbox(Txt_DisplayId)
                Txt_CustomerName.Enabled = True
                Txt_Address.Enabled = True
                Txt_Cellno.Enabled = True
                Txt_PhoneNo.Enabled = True
                Txt_FaxNo.Enabled = True
                Txt_Email.Enabled = True

                SlcMultiCombo_Coa.Enabled = True
                Tb_Add.Visible = False
                Tb_Delete.Visible = False
                Tb_Edit.Visible = False
                Tb_find.Visible = False
                Tb_Revert.Visible = True
                Tb_Save.Visible = True
                Tb_Copy.Visible = False
                If ClipBoard_Enabled = 1 Then
                    Tb_Paste.Visible = True
                Else
                    Tb_Paste.Visible = False
                End If
                Tb_OpenBal.Visible = True
                Tb_FamilyMembers.Visible = True
                Tb_Navigation.Visible = False
        End Select
    End Sub

    Private Sub Tb_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Add.Click
        Add_customer()
    End Sub

    Private Sub Add_customer()
        Dim cmd As MySqlCommand
        ' The same right lookup as on opening, for the Add access type; a missing row again yields
        ' 0 and refuses the add.
        cmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id=" & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) )" & " AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim rdr As Integer = cmd.ExecuteScalar()
        If rdr = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        'INSERTS NEW PARTY AFTER CHECKING NECESSARY VALIDATIONS
        Log(Me.Tag, "ADD", "")
        ' The ADD entry is logged before this check, so an attempt is logged even when it stops
        ' here for lack of a fiscal year or company.
        If Tb_CmbFiscalYear.Text = "" Or Tb_CmbCompany.Text = "" Then
            Exit Sub
        End If
        If Tab_Main.SelectedTab Is Tab_Main.TabPages("Tab_mainList") Then
            Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")
        End If
        ' Blank_All must run before the ids are filled, because it sets the default zone that the
        ' display id and the folio read. At this point the customer name is blank, so the folio
        ' has no name letter yet.
        Blank_All()
        dispose_ROPanel()
        SetRecordStatus("unlock")
        ' The customer id is taken over the whole customers table, unlike the display id, which is
        ' scoped by fiscal year, company and voucher type.
        Txt_CustomerId.Text = NextAvailableID("customers", "customer_id", "")
        NextAvailableCustomerDisplayId()
        NextAvailableCustomerFolio()
        ' While AddorEdit is "Add", choosing a zone recomputes the display id and the folio
        ' through SlcMultiCombo_Zone_AfterSelectEvent.
        AddorEdit = "Add"
        Txt_CustomerName.Focus()
    End Sub

    Private Sub NextAvailableCustomerDisplayId()
        'TAKES MAXIMUM OF DISPLAY ID OF THE SELECTED PARENT PARTY + 1 FOR AVAILABLE ID OF DISPLAY ID OF CURRENT PARENT CHILD LEVEL
        Select Case DisplayNumberType_Id
            Case 1
                Txt_DisplayId.Text = NextAvailableID("customers", "display_id", "where fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and companies_id=" & Tb_CmbCompany.SelectedValue & " and vouchertype_id=" & Me.Tag & "")
            ' Type 2 numbers customers separately within each zone. Any type other than 1 or 2
            ' leaves Txt_DisplayId as it was.
            Case 2
                Txt_DisplayId.Text = NextAvailableID("customers", "display_id", "where fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and companies_id=" & Tb_CmbCompany.SelectedValue & " and zone_id=" & MyConvertToDecimal(SlcMultiCombo_Zone.MyId) & " and vouchertype_id=" & Me.Tag & "")
        End Select
    End Sub

    ''' <summary>
    ''' Type 1 leaves the folio empty. Type 2 joins the code of the selected zone's customer_type
    ''' row, the upper-cased first letter of the name, and the display id: code R, name "north
    ''' store" and display id 15 give RN15. Any other type leaves the folio unchanged.
    ''' </summary>
    Private Sub NextAvailableCustomerFolio()
        Select Case FolioType_Id
            Case 1
                Txt_Folio.Text = ""
            Case 2
                Dim dsGetCustTypeCode As DataSet
                Dim strTypeCode As String
                dsGetCustTypeCode = MyDataSet("select CustomerType_Code from customer_type where customertype_id=" & MyConvertToDecimal(SlcMultiCombo_Zone.MyId), "customer_type")
                strTypeCode = ""
                ' With no customer_type row the prefix stays empty, so the folio is just the
                ' letter and the display id.
                If dsGetCustTypeCode.Tables(0).Rows.Count > 0 Then
                    strTypeCode = dsGetCustTypeCode.Tables(0).Rows(0).Item(0)
                End If
                Txt_Folio.Text = strTypeCode & UCase(Microsoft.VisualBasic.Left(Txt_CustomerName.Text, 1)) & Txt_DisplayId.Text
        End Select
    End Sub

    ''' <summary>
    ''' Besides clearing the fields, the code restores the new-record defaults: Active Yes, Default
    ''' No, zero for the numeric boxes, today's date for the licence expiry, and Yes for both print
    ''' options.
    ''' </summary>
    Public Sub Blank_All()
        'MAKES ALL THE FIELDS BLANK
        Txt_CustomerId.Text = ""
        Txt_DisplayId.Text = ""
        Txt_Folio.Text = ""
        Txt_Ref.Text = ""
        Txt_ContactPerson.Text = ""
        Txt_CustomerName.Text = ""
        Txt_SecondName.Text = ""
        Txt_Address.Text = ""
        Txt_Cellno.Text = ""
        Txt_PhoneNo.Text = ""
        Txt_FaxNo.Text = ""
        Txt_Email.Text = ""
        Txt_shipto_ContactPerson.Text = ""
        Txt_shipto_name.Text = ""
        Txt_shipto_address.Text = ""
        Txt_shipto_cellno.Text = ""
        Txt_shipto_phone.Text = ""
        Txt_shipto_fax.Text = ""
        Txt_shipto_email.Text = ""

        Cmb_Active.Text = "Yes"
        Cmb_Default.Text = "No"
        Txt_LicienceNumber.Text = ""
        Dt_LicienceExpiry.Value = Today
        Txt_NTN.Text = ""
        Txt_STN.Text = ""
        Txt_ReSaleNumber.Text = ""
        Cmb_BusinessCategory.SelectedIndex = -1
        SlcMultiCombo_Coa.MyId = ""
        SlcMultiCombo_Coa.MyText = ""

        Txt_NomineeName.Text = ""
        Txt_NomineeCNIC.Text = ""
        Txt_NomineeCell.Text = ""
        Txt_NomineeContactOff.Text = ""
        Txt_NomineeContactRes.Text = ""
        Txt_NomineeEmail.Text = ""

        Txt_CreditLimit.Text = 0
        Txt_LeadDays.Text = ""
        Txt_OurAccountNumber.Text = ""
        Txt_DiscPerPc.Text = 0
        Txt_ReDistAllowance.Text = 0
        Txt_CreditDays.Text = 0
        Txt_ApiKey.Text = ""
        Txt_ApiPassword.Text = ""
        Cmb_ShowPrevBalInTrans.Text = "Yes"
        Cmb_PrintHeader.Text = "Yes"

        ' The customer type and letterhead lists are reloaded, so a letterhead added since the
        ' last load can be chosen; the first letterhead becomes the default.
        Cmb_customerType_DropDown(Me, Nothing)
        Cmb_LetterHead_DropDown(Me, Nothing)
        If Cmb_LetterHead.Items.Count > 0 Then
            Cmb_LetterHead.SelectedIndex = 0
        End If
        'fill default zone
        If ZoneVoucherType_Id <> 0 Then
            Dim dsZone2 As DataSet
            dsZone2 = MyDataSet("select customertype_id,customertype_name from customer_type where VoucherType_Id=" & ZoneVoucherType_Id & " and defa=1 and ispostable=1 and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and company_id=" & Tb_CmbCompany.SelectedValue & "", "customertype_name")
            If dsZone2.Tables(0).Rows.Count > 0 Then
                SlcMultiCombo_Zone.MyId = dsZone2.Tables(0).Rows(0)("customertype_id")
                SlcMultiCombo_Zone.MyText = dsZone2.Tables(0).Rows(0)("customertype_name")
            End If
        End If
        SlcMultiCombo_Building.MyId = ""
        SlcMultiCombo_Building.MyText = ""
        Lbl_PartyNameAddressSubscription.Text = ""
        Lbl_PartyNameAddressPriceList.Text = ""
        Lbl_PartyNameAddressStatus.Text = ""
        Lbl_PartyNameAddressOtherDetails.Text = ""
        ' Every detail grid and the delivery-day boxes are emptied, so nothing from the previous
        ' party shows beside a new one.
        Grd_PriceList.RowCount = 0
        Grd_PartyHistory.RowCount = 0
        Grd_FamilyMembers.RowCount = 0
        Grd_CoaOpening.RowCount = 0
        Grd_Subscription.RowCount = 0
        Grd_Pics.RowCount = 0
        For Each DayBox As CheckBox In {chk_DDsunday, chk_DDMonday, chk_DDTuesday, chk_DDwednesday, chk_DDthursday, chk_DDfri, chk_DDsat}
            DayBox.CheckState = CheckState.Unchecked
        Next
    End Sub

    Private Sub revert_customer()
        Log(Me.Tag, "REVERT", "")
        ' The list is refreshed only when AutoRefreshAfterDataManipulation is 1. AddorEdit is then
        ' cleared and the record is reloaded by the id in Txt_CustomerId.
        If Me.AutoRefreshAfterDataManipulation = 1 Then
            Dim E As New System.EventArgs
            Tb_Refresh_Click(Me, E)
        End If
        AddorEdit = ""
        Fill_All(Convert.ToInt64(MyConvertToDecimal(Txt_CustomerId.Text)), 0, 0, 0)
        SetRecordStatus("lock")
    End Sub

    ''' <summary>Shows the age (in years, or in months under a year) of the date of birth.</summary>
    Private Sub Dt_DOB_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dt_DOB.LostFocus
        ' DateDiff by month counts month boundaries crossed, not full months. A birth date 30
        ' months back shows 2 Year and one 5 months back shows 5 Month. A future date gives a
        ' negative count and leaves both boxes unchanged.
        Dim Months As Long = DateDiff(DateInterval.Month, Dt_DOB.Value, Today)
        If Months >= 12 Then
            Txt_Age.Text = Months \ 12
            Cmb_Age.Text = "Year"
        ElseIf Months >= 0 Then
            Txt_Age.Text = Months
            Cmb_Age.Text = "Month"
        End If
    End Sub

    ''' <summary>The letterheads of the list tab's filter (Cmd_ShowResults reads its SelectedValue).</summary>
    Private Sub Cmb_LetterHeadFind_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_LetterHeadFind.DropDown
        ' Like every lookup in this screen, the list is filled only once company and fiscal year
        ' hold numeric ids, since both are joined into the filter.
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub
        FillComboBox(Cmb_LetterHeadFind, "LetterHeads", "LetterHeads.letterhead_id", "LetterHeads.letterhead_name", " where company_id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue, "")
    End Sub

    Private Sub Cmb_Area_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Area.DropDown
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub
        FillComboBox(Cmb_Area, "saleareas", "saleareas.SaleArea_ID", "saleareas.SaleArea_Detail", " where company_id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " order by SaleArea_Detail", "")
    End Sub

    ''' <summary>The sale party types (salepartytype, as Data Migration reads them); saved as PartyType_Id.</summary>
    Private Sub Cmb_Type_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Type.DropDown
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub
        ' The query is parameterized and the combo's data source is replaced on each drop-down, so
        ' the list follows the current company and fiscal year.
        Dim cmd As New MySqlCommand("select Sale_Party_Type, Sale_party_Detail from salepartytype where company_id=@company_id and fiscalyear_id=@fiscalyear_id order by Sale_party_Detail", conn)
        cmd.Parameters.AddWithValue("@company_id", Tb_CmbCompany.SelectedValue)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Tb_CmbFiscalYear.SelectedValue)
        Dim dt As New DataTable
        Call New MySqlDataAdapter(cmd).Fill(dt)
        Cmb_Type.DataSource = dt
        Cmb_Type.DisplayMember = "Sale_party_Detail"
        Cmb_Type.ValueMember = "Sale_Party_Type"
    End Sub

    Private Sub Cmb_Territory_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Territory.DropDown
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub
        FillComboBox(Cmb_Territory, "saleterritories", "saleterritories.SaleTerritory_ID", "saleterritories.SaleTerritory_Detail", " where company_id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " order by SaleTerritory_Detail", "")
    End Sub

    Private Sub Cmb_TerritorySub_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_TerritorySub.DropDown
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub
        FillComboBox(Cmb_TerritorySub, "salesubterritories", "salesubterritories.SaleSubTerritory_Id", "salesubterritories.SaleSubTerritory_Description", " where company_id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " order by SaleSubTerritory_Description", "")
    End Sub

    Private Sub Contentcontrol_TextBox_Grd_Discounts_Keypress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Dim validkeystring As String = "0123456789."
        ' Asc 8 is Backspace, which the empty branch lets through. Any other key outside the
        ' digits and the dot is swallowed.
        If Asc(e.KeyChar) = 8 Then
        ElseIf validkeystring.IndexOf(e.KeyChar) = -1 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Up, Down or Enter store the typed percent of the current brand row in customer_discounts
    ''' (the row's CustomerDiscounts_Id, or a new row) and close the editor, as the jobs editor
    ''' stores its cell; Escape closes it unchanged.
    ''' </summary>
    Private Sub Contentcontrol_TextBox_Grd_Discounts_Keydown(ByVal sender As Object, ByVal e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Up, Keys.Down, Keys.Enter
                e.Handled = True
                ' Without a customer id, the navigation keys are swallowed but nothing is stored
                ' and the editor stays open.
                If MyConvertToDecimal(Txt_CustomerId.Text) = 0 Then Exit Sub
                Dim GridRow As DataGridViewRow = Grd_Discounts.Rows(Grd_Discounts.CurrentCellAddress.Y)
                GridRow.Cells("%").Value = MyConvertToDecimal(sender.text)
                Dim cmd As MySqlCommand
                ' A row with no CustomerDiscounts_Id has no stored record yet. It gets a new id,
                ' written back to the grid, so the next edit of the same row updates that record
                ' instead of inserting another.
                If MyConvertToDecimal(GridRow.Cells("CustomerDiscounts_Id").Value) = 0 Then
                    GridRow.Cells("CustomerDiscounts_Id").Value = NextAvailableID("customer_discounts", "CustomerDiscounts_Id", "")
                    cmd = New MySqlCommand("insert into customer_discounts (CustomerDiscounts_Id,Customer_Id,Brand_Id,Discount_Percent) values (@id,@customer_id,@brand_id,@percent)", conn)
                    cmd.Parameters.AddWithValue("@customer_id", MyConvertToDecimal(Txt_CustomerId.Text))
                    cmd.Parameters.AddWithValue("@brand_id", GridRow.Cells("Brand_Id").Value)
                Else
                    cmd = New MySqlCommand("update customer_discounts set Discount_Percent=@percent where CustomerDiscounts_Id=@id", conn)
                End If
                ' Both statements use @id and @percent, so these two parameters are added after
                ' the branch.
                cmd.Parameters.AddWithValue("@id", GridRow.Cells("CustomerDiscounts_Id").Value)
                cmd.Parameters.AddWithValue("@percent", GridRow.Cells("%").Value)
                cmd.ExecuteNonQuery()
                Dispose_Holder(Panel_Discounts)
                ' Up moves one row up; Down and Enter move one row down. On the first row, Up
                ' gives -1 and on the last row, Down gives RowCount, so in those cases the focus
                ' only returns to the grid.
                Dim NewRow As Integer = Grd_Discounts.CurrentCellAddress.Y + IIf(e.KeyCode = Keys.Up, -1, 1)
                If NewRow >= 0 And NewRow < Grd_Discounts.RowCount Then
                    Grd_Discounts.CurrentCell = Grd_Discounts.Rows(NewRow).Cells(Grd_Discounts.CurrentCellAddress.X)
                Else
                    Grd_Discounts.Focus()
                End If
            Case Keys.Escape
                e.Handled = True
                Dispose_Holder(Panel_Discounts)
                Grd_Discounts.Focus()
        End Select
    End Sub

    ' The buildings of the list's building list (its settings' BuildingVoucherType_Id) whose name
    ' holds the typed text (ported from Frm_Customers.PrintAndZones.vb).
    Private Sub SlcMultiCombo_Building_Dropdown() Handles SlcMultiCombo_Building.Dropdown
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT customer_type.customertype_id as 'Id', customer_type.customertype_name as 'Name' FROM customer_type WHERE ispostable=1 and company_id=@company_id and fiscalyear_id=@fiscalyear_id and vouchertype_id=@vouchertype_id and (customer_type.customertype_name like @name)", conn)
        cmd.Parameters.AddWithValue("@company_id", Tb_CmbCompany.SelectedValue)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Tb_CmbFiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@vouchertype_id", BuildingVoucherType_Id)
        ' Single quotes are stripped and the text is matched anywhere in the name, so empty text
        ' lists every postable building of BuildingVoucherType_Id.
        cmd.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_Building.MyText, "'", "") & "%")
        Dim dt As New DataTable
        Call New MySqlDataAdapter(cmd).Fill(dt)
        SlcMultiCombo_Building.Table = dt
        ' Once a building is chosen, the combo shows its id; the name appears only in the
        ' drop-down columns.
        SlcMultiCombo_Building.DisplayMember = "Id"
        SlcMultiCombo_Building.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    ' The name of a party's building ("" for none).
    Private Function BuildingName(ByVal Building_Id As Object) As String
        ' The outer SELECT always returns one row, so an unknown or null id gives "" instead of
        ' Nothing.
        Dim cmd As New MySqlCommand("SELECT ifnull((SELECT customertype_name FROM customer_type WHERE customertype_id=@id),'')", conn)
        cmd.Parameters.AddWithValue("@id", Building_Id)
        Return cmd.ExecuteScalar()
    End Function
End Class
