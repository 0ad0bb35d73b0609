' Holds the startup, closing and voucher-type setup logic of the pending JV form. Load fills the
' company and fiscal year combos, selects either the form's bound ids or the global ones, and
' reads that fiscal year's date range. Setup_VoucherType checks the user's Setup right for the
' voucher type id kept in Tag and then shows the parameter grid or removes the setup tab. It then
' copies the type's configuration row into shared fields, which other members read (KeyUp reads
' SaveDirect_Enabled), builds the Grd_JV columns, resets the search filters and calls Fill_Master.
' Every query runs through the shared conn, which ExecuteScalar requires to be open.
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json
Partial Public Class Frm_JV_Pending
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When Tb_Revert is visible, closing offers to save through Tb_Save_Click; e.Cancel is never
    ''' set here, so the form closes whatever the answer.
    ''' </summary>
    Private Sub Frm_JV_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Tb_Revert.Visible = True Then
            Dim answer As MsgBoxResult = MsgBox("Transaction is open. Do you want to save ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If answer = MsgBoxResult.Yes Then
                Tb_Save_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub Frm_JV_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Tab or Enter saves directly only when the voucher type's configuration set
        ' SaveDirect_Enabled to 1. AddorEdit is set to "Edit" before save_JV runs.
        If (e.KeyCode = System.Windows.Forms.Keys.Tab Or e.KeyCode = System.Windows.Forms.Keys.Enter) And SaveDirect_Enabled = 1 Then
            AddorEdit = "Edit"
            save_JV()

        End If

    End Sub

    Private Sub Frm_JV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")

        ' A bounded flag of 1 pins the combo to this form's own id; otherwise the global selection
        ' is shown.
        If FiscalYear_Bounded = 1 Then
            ShowComboText(Cmb_FiscalYear, FiscalYear_id)
        Else
            ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        End If

        If Company_Bounded = 1 Then
            ShowComboText(Cmb_Company, Company_Id)
        Else
            ShowComboText(Cmb_Company, Global_CompanyId)
        End If

        ' If no numeric fiscal year is selected, both date pickers keep their current values.
        ' Otherwise the start and end dates come from two separate scalar queries on the same row.
        If IsNumeric(Cmb_FiscalYear.SelectedValue) Then
            Dim cmd As MySqlCommand
            cmd = New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
            Dt_From.Value = cmd.ExecuteScalar

            cmd = New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
            Dt_To.Value = cmd.ExecuteScalar
        End If

        Txt_Description.Focus()
    End Sub

    Private Sub Setup_VoucherType()
        ' Both ids are concatenated into SQL below, so the method returns early until the form
        ' exists and both combos hold numeric values.
        If Not Me.Created Then Exit Sub
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then
            Exit Sub
        End If


        ' Tag supplies the voucher type id as SQL text, while the user name is bound as a
        ' parameter. If no rights row matches, ExecuteScalar returns Nothing, which converts to 0
        ' just like a NULL right_id.
        Dim cmd As MySqlCommand = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim idRight As Integer = cmd.ExecuteScalar

        ' Without a Setup right the Tab_Setup page is removed, and the parameter grid is never
        ' built.
        If idRight = 0 Then
            Tab_Main.TabPages.Remove(Tab_Setup)
        Else
            Dim ds_Config As DataSet = MyDataSet("select * from vouchertype_transacc where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Tag & ")", "vouchertype_trans")

            Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Grd_Setup, "Value", True, 0)
            ' DESCRIBE returns one row per table column, with its name in "Field". Each column
            ' becomes a grid row holding its value from the first configuration row, or blank when
            ' there is no row or the value is NULL. For example, Decimals = 2 gives the row
            ' ("Decimals", "2").
            Dim ds_Descr As DataSet = MyDataSet("DESCRIBE  vouchertype_transacc", "vouchertype_transacc")
            For i As Integer = 0 To ds_Descr.Tables(0).Rows.Count - 1
                Dim dr_Descr As DataRow = ds_Descr.Tables(0).Rows(i)
                Dim Value As String = ""
                If ds_Config.Tables(0).Rows.Count > 0 Then
                    Dim dr_Config As DataRow = ds_Config.Tables(0).Rows(0)
                    If Not IsDBNull(dr_Config.Item(dr_Descr.Item("Field"))) Then
                        Value = dr_Config.Item(dr_Descr.Item("Field"))
                    End If
                End If
                Grd_Setup.Rows.Add(dr_Descr.Item("Field"), Value)
            Next
            Set_GridColumnAutoSizeMode(Grd_Setup)
            Grd_Setup.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Grd_Setup.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Grd_Setup.RowHeadersVisible = False
        End If
        ' The configuration is queried again regardless of the user's rights, because the fields
        ' below drive the form for every user.
        Dim dsVoucherType As DataSet = MyDataSet("select * from vouchertype_transacc where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Tag & ")", "vouchertype_transacc")

        ' Each matching row overwrites the same shared fields, so with several rows the last one
        ' read wins.
        For i As Integer = 0 To dsVoucherType.Tables(0).Rows.Count - 1
            Dim dr As DataRow = dsVoucherType.Tables(0).Rows(i)
            SearchVoucherType_Id = dr.Item("SearchVoucherType_Id")
            SearchById_Visible = dr.Item("SearchById_Visible")
            SearchByName_Visible = dr.Item("SearchByName_Visible")
            PrintType_Id = dr.Item("PrintType_Id")
            DisplayType_Id = dr.Item("DisplayType_Id")
            CurrencyVoucherType_Id = dr.Item("CurrencyVoucherType_Id")
            Currency_Visible = dr.Item("Currency_Visible")
            SingleEntryAllowedinJV_Action = dr.Item("SingleEntryAllowedinJV_Action")
            PreviousBalance_Visible = dr.Item("PreviousBalance_Visible")
            Rep_caption = dr.Item("Rep_caption")
            Rep_Visible = dr.Item("Rep_Visible")
            Rep_VoucherTypeId = dr.Item("Rep_VoucherTypeId")
            ChangeRep_Visible = dr.Item("ChangeRep_Visible")
            LetterHead_Id = dr.Item("LetterHead_Id")
            LetterHeadEnabled = dr.Item("LetterHeadEnabled")
            LetterHead_visible = dr.Item("LetterHead_visible")
            Voucher_Prefix = dr.Item("Voucher_Prefix")
            Against_VoucherTypeId = dr.Item("Against_VoucherTypeId")
            AgainstCoaLink = dr.Item("AgainstCoaLink")
            AgingStarting_Date = dr.Item("AgingStarting_Date")
            FinancialEntries = dr.Item("FinancialEntries")
            tag_visible = dr.Item("tag_visible")
            tag_defaultId = dr.Item("tag_defaultId")
            Tag_VoucherTypeId = dr.Item("Tag_VoucherTypeId")
            ChangeAccountSelected_Visible = dr.Item("ChangeAccountSelected_Visible")
            Tender_Visible = dr.Item("Tender_Visible")
            Tender_VoucherTypeId = dr.Item("Tender_VoucherTypeId")
            Decimals = dr.Item("Decimals")
            ConvertToAnotherVoucherType_Visible = dr.Item("ConvertToAnotherVoucherType_Visible")
            MasterRecord_Sorting = dr.Item("MasterRecord_Sorting")
            ZeroValueCannotSave_Enabled = dr.Item("ZeroValueCannotSave_Enabled")
            SaveDirect_Enabled = dr.Item("SaveDirect_Enabled")
            Approval_Required = dr.Item("Approval_Required")
            CurrencyDefault_Id = dr.Item("CurrencyDefault_Id")
            DepositSlip_Visible = dr.Item("DepositSlip_Visible")
            ChqDetail_Visible = dr.Item("ChqDetail_Visible")

            ' Inline_Editing is set to 1 for each configuration row. Whenever a row exists, the
            ' grid below therefore uses cell selection with multi-select.
            Inline_Editing = 1

        Next
        ' A voucher type with no configuration for this company and fiscal year hides the tabs and
        ' all toolbars, leaving nothing to edit.
        If dsVoucherType.Tables(0).Rows.Count = 0 Then
            Tab_Main.Visible = False
            Tb_Navigation.Visible = False
            ToolStrip1.Visible = False
            Tb_Main.Visible = False
        Else
            Tab_Main.Visible = True
            Tb_Navigation.Visible = True
            ToolStrip1.Visible = True
            Tb_Main.Visible = True

            If Inline_Editing = 0 Then
                Grd_JV.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                Grd_JV.MultiSelect = False
            Else
                Grd_JV.SelectionMode = DataGridViewSelectionMode.CellSelect
                Grd_JV.MultiSelect = True
            End If
            ' Setting ColumnCount to 0 drops the previous columns, so calling this again after a
            ' combo change rebuilds the grid instead of appending to it. The width lookups use the
            ' header text, so they depend on CreateTextBoxCol naming each column with that text.
            With Grd_JV
                .ColumnCount = 0


                .RowHeadersVisible = False
                CreateTextBoxCol(Grd_JV, "Seq", True, 0)
                .Columns("Seq").Width = 30
                CreateTextBoxCol(Grd_JV, "Chq. No.", True, 0)
                .Columns("Chq. No.").Width = 75
                CreateTextBoxCol(Grd_JV, "Bank Name", True, 0)
                .Columns("Bank Name").Width = 75
                CreateTextBoxCol(Grd_JV, "Branch Name", True, 0)
                .Columns("Branch Name").Width = 75
                CreateTextBoxCol(Grd_JV, "Deposit Slip No.", True, 0)
                .Columns("Deposit Slip No.").Width = 75
                CreateTextBoxCol(Grd_JV, "Curr_Id", False, 0)
                ' The Currency column passes Currency_Visible where the other columns pass True or
                ' False, so it follows the configuration loaded above.
                CreateTextBoxCol(Grd_JV, "Currency", IIf(Currency_Visible = 1, True, False), 0)
                CreateTextBoxCol(Grd_JV, "Amount", True, 0)
                .Columns("Amount").Width = 100
                CreateTextBoxCol(Grd_JV, "Chq. Dated", True, 0)
                .Columns("Chq. Dated").Width = 100
                CreateTextBoxCol(Grd_JV, "Account Name", True, 0)
                .Columns("Account Name").Width = 250
                CreateTextBoxCol(Grd_JV, "Rec From", True, 0)
                .Columns("Rec From").Width = 75
                CreateTextBoxCol(Grd_JV, "Clear Date", True, 0)
                .Columns("Clear Date").Width = 75
                CreateTextBoxCol(Grd_JV, "Clear Description", True, 0)
                .Columns("Clear Description").Width = 150
                CreateTextBoxCol(Grd_JV, "Id2", False, 0)
                CreateTextBoxCol(Grd_JV, "Edit_Status", False, 0)

                ' Clears any rows left from an earlier company or fiscal year before records are
                ' loaded again.
                .RowCount = 0


            End With
            SetRecordStatus("lock")

            Txt_VoucherIdFrom.Text = ""
            Txt_VoucherIdTo.Text = ""
            Dt_From.Value = Today
            ' The range ends one second before tomorrow, so it covers all of today. With today at
            ' 00:00:00, one day is added and one second subtracted, giving 23:59:59 on the same
            ' date.
            Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
            ' Both text and id of the account selector are cleared, so no account filter is left
            ' over from an earlier selection.
            SlcMultiCombo_Coa.MyText = ""
            SlcMultiCombo_Coa.MyId = ""
            Txt_Narration.Text = ""
            Txt_AmountFrom.Text = ""
            Txt_AmountTo.Text = ""

            ' Unbinding the results grid drops results that belonged to the previous company,
            ' fiscal year or voucher type.
            Grd_Results.DataSource = Nothing
            Grd_Results.DataMember = Nothing

            ' Fill_Master runs last, after the columns exist and the filters are reset, so it
            ' works on a freshly built, empty grid.
            Fill_Master(-1, -1)


        End If
    End Sub

End Class
