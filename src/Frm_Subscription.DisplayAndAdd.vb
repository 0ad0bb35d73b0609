' Shows a subscription from the form's in-memory dataset in the entry controls and the detail
' grid, clears the form, starts a new record, and switches the controls and toolbar between
' browsing and editing. Fill_All and Add_subscription first look up the user's right for this
' form's voucher type, held in Me.Tag, and stop with a message if none is found. Both then call
' Blank_All, which resets every field and refills the lookup combos for the selected fiscal year
' and company. Add_subscription ends in editing mode through SetRecordStatus("unlock"), and
' revert_subscription reloads the current row and returns to "lock".
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Frm_Subscription
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' RowPosition is a zero-based index into ds_subscription.Tables(0); the header row supplies
    ''' the top fields and its subscriptionm_id selects the detail lines.
    ''' </summary>
    Private Sub Fill_All(ByVal RowPosition As Long)
        Dim cmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' When no rights row matches, ExecuteScalar returns Nothing, which converts to 0 here, so
        ' a missing row and a null right_id are both refused.
        Dim HasXs As Integer = cmd.ExecuteScalar
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' An empty table or an index outside 0 to Count-1 leaves a blank form; with 5 rows, a
        ' RowPosition of 5 or -1 only blanks it.
        If ds_subscription.Tables(0).Rows.Count = 0 Then
            Blank_All()
            Exit Sub
        End If

        If RowPosition < 0 Then
            Blank_All()
            Exit Sub
        End If

        If RowPosition > ds_subscription.Tables(0).Rows.Count - 1 Then
            Blank_All()
            Exit Sub
        End If
        ' Blanking first refills the combos and empties the grid and labels, so nothing from the
        ' previous record remains once the fields below are set.
        Blank_All()
        Me.Txt_Id.Text = ds_subscription.Tables(0).Rows(RowPosition).Item("subscriptionm_id").ToString
        ShowComboText(Cmb_LetterHead, ds_subscription.Tables(0).Rows(RowPosition).Item("letterhead_id"))
        ShowComboText(Cmb_Location, ds_subscription.Tables(0).Rows(RowPosition).Item("location_id"))
        ShowComboText(Cmb_Currency, ds_subscription.Tables(0).Rows(RowPosition).Item("currency_id"))
        ' The owner id is kept in a form-level field rather than a control.
        RecordOwner_UserId = ds_subscription.Tables(0).Rows(RowPosition).Item("Owner_Id")
        Me.Txt_DisplayId.Text = ds_subscription.Tables(0).Rows(RowPosition).Item("display_id")
        Me.Dt_subscription.Value = ds_subscription.Tables(0).Rows(RowPosition).Item("dated")
        Me.Txt_Ref.Text = ds_subscription.Tables(0).Rows(RowPosition).Item("ref_no").ToString
        ' A null customer display id is shown as 0.
        Me.Txt_CustId.Text = IIf(TypeOf ds_subscription.Tables(0).Rows(CInt(RowPosition)).Item("cust_DisplayId") Is DBNull, 0, ds_subscription.Tables(0).Rows(CInt(RowPosition)).Item("cust_DisplayId"))
        Me.SlcMultiCombo_Customer.MyId = ds_subscription.Tables(0).Rows(CInt(RowPosition)).Item("Customer_id")
        Me.SlcMultiCombo_Customer.MyText = ds_subscription.Tables(0).Rows(CInt(RowPosition)).Item("Customer_name")

        Me.Lbl_CustomerCellNo.Text = ds_subscription.Tables(0).Rows(CInt(RowPosition)).Item("Customer_cellno").ToString
        Me.lbl_CustomerDetail.Text = ds_subscription.Tables(0).Rows(CInt(RowPosition)).Item("Customer_address").ToString
        Me.Lbl_CustType.Text = IIf(IsDBNull(ds_subscription.Tables(0).Rows(CInt(RowPosition)).Item("customertype_name")), "", ds_subscription.Tables(0).Rows(CInt(RowPosition)).Item("customertype_name"))
        Me.Txt_Remarks.Text = ds_subscription.Tables(0).Rows(CInt(RowPosition)).Item("remarks")
        ShowComboText(Me.Cmb_Middleman, ds_subscription.Tables(0).Rows(CInt(RowPosition)).Item("middleman_id"))
        ShowComboText(Me.Cmb_Representative, ds_subscription.Tables(0).Rows(CInt(RowPosition)).Item("rep_id"))

        makeGroupBoxReadOnly(Panel2)

        ' The grid is emptied again before the detail lines are added, so they are never appended
        ' to old rows.
        Grd_Subscription.RowCount = 0
        ' The subscribable id is read a second time under the alias barcode, which fills its own
        ' grid column.
        Dim str_Detail As String = "SELECT subscription_d.subscriptiond_id, subscription_d.subscriptionm_id, subscription_d.subscribable_id, subscribables.subscribable_id as barcode, subscribables.subscribable_name, subscription_d.Subscription_StartingDate, subscription_d.Subscription_EndingDate, subscription_d.qty, subscription_d.SubscriptionBillingMethod_Detail, subscription_d.rate, subscription_d.disc_percent, subscription_d.disc_value, subscription_d.tax_percent, subscription_d.tax_value, subscription_d.seq_Id  FROM subscription_d INNER JOIN subscribables ON subscription_d.subscribable_id = subscribables.subscribable_id WHERE (subscription_d.subscriptionm_id = @subscriptionm_id)"
        Dim loadcmd As New MySqlCommand(str_Detail, conn)
        loadcmd.Parameters.AddWithValue("@subscriptionm_id", Me.ds_subscription.Tables(0).Rows(RowPosition).Item("subscriptionm_id"))
        Dim ds_subscription_detail As New DataSet
        Dim da As New MySqlDataAdapter
        da.SelectCommand = loadcmd
        da.Fill(ds_subscription_detail, "subscription_d")
        For Each dr As DataRow In ds_subscription_detail.Tables(0).Rows
            ' The line total takes absolute values, so the grid always shows positive figures. For
            ' example, qty -2, rate 50, disc_value -10 and tax_value 5 give 100 - 10 + 5 = 95.
            Dim amount = Math.Abs(dr("qty")) * dr("rate")
            Dim discount = Math.Abs(dr("disc_value"))
            Dim tax = Math.Abs(dr("tax_value"))
            Dim tot = amount - discount + tax
            ' The argument order must match the grid's column order: ids, barcode, name, billing
            ' method, dates, qty, rate, discount, tax, total, seq_id, and then an edit status of
            ' Original that marks the line as loaded rather than changed.
            Grd_Subscription.Rows.Add(dr("subscriptiond_id"), dr("subscribable_id"), dr("barcode"), dr("subscribable_name"), dr("SubscriptionBillingMethod_Detail"), dr("Subscription_StartingDate"), dr("Subscription_EndingDate"), Math.Abs(dr("qty")), dr("rate"), dr("disc_percent"), Math.Abs(dr("disc_value")), dr("tax_percent"), Math.Abs(dr("tax_value")), MyConvertToCurrency1(Math.Abs(tot)), dr("seq_id"), Detail_EditStatus.Original)
        Next
        ' Column 4 holds the billing method detail and is sized to fit its contents.
        Grd_Subscription.Columns.Item(4).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        Grd_Subscription.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_Subscription.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        ' Sorting is turned off so the rows stay in the order they were loaded.
        For Each dgvx As DataGridViewColumn In Grd_Subscription.Columns
            dgvx.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        Update_net()
    End Sub
    ''' <summary>
    ''' "lock" is the browsing state and "unlock" the editing state; any other string changes
    ''' nothing. The copy and paste buttons appear only when ClipBoard_Enabled is 1, copy while
    ''' browsing and paste while editing.
    ''' </summary>
    Private Sub SetRecordStatus(ByVal Status As String)
        Select Case Status
            Case "lock"
                ' Fiscal year and company can be changed while browsing only when they are not
                ' bounded; while editing they are always disabled.
                If FiscalYear_Bounded = 0 Then Cmb_FiscalYear.Enabled = True
                If Company_Bounded = 0 Then Cmb_Company.Enabled = True
                LockTextbox(Txt_DisplayId)
                Txt_Id.Enabled = False
                Txt_Ref.Enabled = False
                SlcMultiCombo_Customer.Enabled = False
                Txt_Remarks.Enabled = False
                Dt_subscription.Enabled = False
                Tb_Add.Visible = True

                Tb_Delete.Visible = True
                Tb_Edit.Visible = True
                Tb_find.Visible = True
                Tb_Print.Visible = True
                If ClipBoard_Enabled = 1 Then
                    Tb_Copy.Visible = True
                Else
                    Tb_Copy.Visible = False
                End If
                Tb_Paste.Visible = False
                Tb_Revert.Visible = False
                Tb_Save.Visible = False
                Tb_AddDeleteEditD.Visible = False
                Move_First.Visible = True
                Move_Previous.Visible = True
                Tb_Refresh.Visible = True
                Move_Next.Visible = True
                Move_Last.Visible = True

            Case "unlock"
                ' groupbx_ro is disposed before the edit controls are enabled.
                groupbx_ro.Dispose()
                Cmb_FiscalYear.Enabled = False
                Cmb_Company.Enabled = False
                Txt_Id.Enabled = False
                LockTextbox(Txt_DisplayId)
                Txt_Ref.Enabled = True
                SlcMultiCombo_Customer.Enabled = True
                Txt_Remarks.Enabled = True
                Dt_subscription.Enabled = True
                Tb_Add.Visible = False
                Tb_Delete.Visible = False
                Tb_Edit.Visible = False
                Tb_find.Visible = False
                Tb_Print.Visible = False
                Tb_Copy.Visible = False
                Tb_Revert.Visible = True
                Tb_Save.Visible = True
                If ClipBoard_Enabled = 1 Then
                    Tb_Paste.Visible = True
                Else
                    Tb_Paste.Visible = False
                End If
                Tb_AddDeleteEditD.Visible = True
                Move_First.Visible = False
                Move_Previous.Visible = False
                Tb_Refresh.Visible = False
                Move_Next.Visible = False
                Move_Last.Visible = False
        End Select

    End Sub
    ''' <summary>
    ''' A right named 'Add' is checked here. Nothing happens before the form is created or while the
    ''' fiscal year or company is empty.
    ''' </summary>
    Sub Add_subscription()
        If Not Me.Created Then Exit Sub
        Dim cmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add'))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasXs As Integer = cmd.ExecuteScalar
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then Exit Sub
        Blank_All()
        ' The form is unlocked for editing before the new ids are filled in.
        SetRecordStatus("unlock")
        ' The internal id is the next free subscriptionm_id across the whole table.
        Me.Txt_Id.Text = NextAvailableID("subscription_m", "subscriptionm_id", "")

        ' The display id is numbered separately for each letterhead, fiscal year, company and
        ' voucher type. It is assigned only when all three selected values are numeric; otherwise
        ' it stays blank from Blank_All.
        If IsNumeric(Cmb_LetterHead.SelectedValue) And IsNumeric(Cmb_Company.SelectedValue) And IsNumeric(Cmb_FiscalYear.SelectedValue) Then
            Me.Txt_DisplayId.Text = NextAvailableID("subscription_m", "Display_Id", "where letterhead_id=" & Cmb_LetterHead.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")")
        End If

        ' AddorEdit records that the current edit is a new record.
        Me.AddorEdit = "Add"

        ' Focus goes to the letterhead combo when it can be changed, otherwise to the reference
        ' box.
        If Cmb_LetterHead.Enabled Then
            Cmb_LetterHead.Focus()
        Else
            Txt_Ref.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Blank_All both clears the fields and rebuilds the lookups. It calls the letterhead drop-down
    ''' handler directly, then fills four combos from customer_type, each filtered by fiscal year,
    ''' company, ispostable=1 and its own voucher type id.
    ''' </summary>
    Sub Blank_All()
        Me.Txt_Id.Text = ""
        Cmb_LetterHead_DropDown(Me, Nothing)
        Me.Txt_DisplayId.Text = ""
        Me.Txt_Ref.Text = ""
        Me.Dt_subscription.Value = Now
        Me.Txt_CustId.Text = ""
        Me.SlcMultiCombo_Customer.MyId = ""
        Me.SlcMultiCombo_Customer.MyText = ""
        Me.Lbl_CustomerCellNo.Text = ""
        Me.lbl_CustomerDetail.Text = ""
        Me.Lbl_CustType.Text = ""
        Me.Txt_Remarks.Text = ""
        FillComboBox(Cmb_Middleman, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue & " and ispostable=1 and vouchertype_id=" & Middleman_VoucherTypeId, "")
        ' The first entry is preselected only when the combo has items; an empty combo is left
        ' with no selection.
        If Cmb_Middleman.Items.Count > 0 Then Cmb_Middleman.SelectedIndex = 0
        FillComboBox(Cmb_Representative, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue & " and ispostable=1 and vouchertype_id=" & Rep_VoucherTypeId, "")
        If Cmb_Representative.Items.Count > 0 Then Cmb_Representative.SelectedIndex = 0
        FillComboBox(Cmb_Location, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue & " and ispostable=1 and vouchertype_id=" & Location_VoucherTypeId, "")
        If Cmb_Location.Items.Count > 0 Then Cmb_Location.SelectedIndex = 0
        FillComboBox(Cmb_Currency, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue & " and ispostable=1 and vouchertype_id=" & CurrencyVoucherType_Id, "")
        If Cmb_Currency.Items.Count > 0 Then Cmb_Currency.SelectedIndex = 0

        ' The detail grid, party ledger, balance and position counters are reset to their empty
        ' values.
        Grd_Subscription.RowCount = 0
        Me.Lbl_PartyBalance.Text = "0.00"
        Me.Grd_PartyLedger.RowCount = 0
        Me.Txt_StandingAt.Text = 0
        Me.Txt_StandingCount.Text = 0
    End Sub
    ''' <summary>
    ''' Shows the grid's current row index and its row count. The index is -1 when the grid has no
    ''' current cell.
    ''' </summary>
    Private Sub Update_net()

        Me.Txt_StandingAt.Text = Me.Grd_Subscription.CurrentCellAddress.Y
        Me.Txt_StandingCount.Text = Me.Grd_Subscription.Rows.Count
    End Sub
    ''' <summary>
    ''' RowPosition here is the form-level value. Reloading that row discards unsaved edits, and the
    ''' form is locked afterwards even if Fill_All stopped early on the rights check.
    ''' </summary>
    Private Sub revert_subscription()
        Fill_All(RowPosition)
        SetRecordStatus("lock")
    End Sub

End Class
