' Shows one cheque receipt/issue header row from ds_SaleReceipt with its detail lines, and
' switches the form between a locked browse state and an unlocked entry state. Fill_All checks the
' user's Search right and copies the chosen header row into the controls. It then queries that
' header's detail lines into Grd_SaleReceipt and recomputes the totals through Update_net.
' Add_SaleReceipt checks the Add right, clears the form with Blank_All, unlocks it and assigns new
' ids, and revert_SaleReceipt clears AddorEdit, refills from the current row and relocks.
' AddorEdit is shared state: Fill_All applies read-only panels only while it is empty.
Partial Public Class Frm_ChequeReceiptIssue
    Inherits System.Windows.Forms.Form

#Region "Fill All Controls and Disable Alternate Row"
    ''' <summary>
    ''' RowPosition is a zero-based index into ds_SaleReceipt.Tables(0); an empty table or an index
    ''' outside 0..Count-1 leaves the form blank instead of raising an error.
    ''' </summary>
    Private Sub Fill_All(ByVal RowPosition As Long)
        'finds right of user on form
        Dim comm_righttb As New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        comm_righttb.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        comm_righttb.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim i_righttb As Integer

        ' When no rights row matches, ExecuteScalar returns Nothing, which VB converts to 0 here,
        ' so a missing row and a null right both fail the check below.
        i_righttb = comm_righttb.ExecuteScalar

        ' The check runs before any control is touched, so a refused user keeps whatever the form
        ' showed before.
        If (i_righttb = 0) Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        '''''''''''''''''''''' End Of Rights
        'Fill Selected ID
        If ds_SaleReceipt.Tables(0).Rows.Count = 0 Then
            Blank_All()
            Exit Sub
        End If
        If RowPosition < 0 Then
            Blank_All()
            Exit Sub
        End If
        If RowPosition > (ds_SaleReceipt.Tables(0).Rows.Count - 1) Then
            Blank_All()
            Exit Sub
        End If

        ' Blank_All refills the middleman, representative and currency lists for the current
        ' fiscal year and company before ShowComboText picks values in them.
        Blank_All()
        Txt_Id.Text = ds_SaleReceipt.Tables(0).Rows(RowPosition)("ChequeReceiveIssueM_id")
        ShowComboText(Cmb_LetterHead, ds_SaleReceipt.Tables(0).Rows(RowPosition)("letterhead_id"))
        RecordOwner_UserId = ds_SaleReceipt.Tables(0).Rows(RowPosition)("Owner_Id")

        Txt_DisplayId.Text = ds_SaleReceipt.Tables(0).Rows(RowPosition)("display_id")
        Dt_SaleReceipt.Value = ds_SaleReceipt.Tables(0).Rows(RowPosition)("dated")
        ' ToString turns a DBNull reference number into empty text; the fields assigned directly
        ' expect the column to hold a value.
        Txt_Ref.Text = ds_SaleReceipt.Tables(0).Rows(RowPosition)("ref_no").ToString
        Txt_CustId.Text = ds_SaleReceipt.Tables(0).Rows(RowPosition)("CustDisplay_Id")
        SlcMultiCombo_Customer.MyId = ds_SaleReceipt.Tables(0).Rows(RowPosition)("Customer_id")
        SlcMultiCombo_Customer.MyText = ds_SaleReceipt.Tables(0).Rows(RowPosition)("Customer_name")
        Txt_CustomerCellNo.Text = ds_SaleReceipt.Tables(0).Rows(RowPosition)("Customer_cellno").ToString
        Txt_CustomerDetail.Text = ds_SaleReceipt.Tables(0).Rows(RowPosition)("Customer_address").ToString
        Txt_CustType.Text = ds_SaleReceipt.Tables(0).Rows(RowPosition)("customertype_name")
        ShowComboText(Cmb_Middleman, ds_SaleReceipt.Tables(0).Rows(RowPosition)("middleman_id"))
        ShowComboText(Cmb_Representative, ds_SaleReceipt.Tables(0).Rows(RowPosition)("rep_id"))
        ShowComboText(Cmb_Currency, ds_SaleReceipt.Tables(0).Rows(RowPosition)("currency_id"))

        'DisbleReadOnlyPanel
        dispose_ROPanel()
        ' Read-only overlays go on only while browsing; during Add or Edit the panels stay
        ' editable.
        If AddorEdit = "" Then
            makeTableLayoutPanelReadOnly(Tlp2)
            makeTableLayoutPanelReadOnly(Tlp1)
        End If
        'End of disbling readonly panel
        Grd_SaleReceipt.RowCount = 0
        ' The three LEFT OUTER JOINs keep detail lines that have no bank account, clearing account
        ' or clearing status, with null names for them; the clearing status name is read from
        ' customer_type.
        Dim sql_SaleReceipt_D As String = "SELECT chequereceiveissue_d.*, Bank_Coa.coa_name as BankCoa_Name, Clearing_Status.customertype_name as ClearingStatus_Name, Clearing_Coa.coa_name as Clearing_CoaName FROM ((chequereceiveissue_d LEFT OUTER JOIN coa Clearing_Coa ON (chequereceiveissue_d.Clearing_CoaId = Clearing_Coa.coa_id)) LEFT OUTER JOIN coa Bank_Coa ON (chequereceiveissue_d.ChqBankCoa_Id = Bank_Coa.coa_id)) LEFT OUTER JOIN customer_type Clearing_Status ON (chequereceiveissue_d.ClearingStatus_Id = Clearing_Status.customertype_id)  WHERE chequereceiveissue_d.ChequeReceiveIssueM_id = @ChequeReceiveIssueM_id"
        Dim cmd_SaleReceipt_D As MySql.Data.MySqlClient.MySqlCommand
        cmd_SaleReceipt_D = New MySql.Data.MySqlClient.MySqlCommand(sql_SaleReceipt_D, conn)
        ' The header key comes from the dataset row rather than from Txt_Id.
        cmd_SaleReceipt_D.Parameters.AddWithValue("@ChequeReceiveIssueM_id", ds_SaleReceipt.Tables(0).Rows(RowPosition)("ChequeReceiveIssueM_id"))

        Dim da_SaleReceipt_D As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim ds_SaleReceipt_D As DataSet
        ds_SaleReceipt_D = New DataSet
        da_SaleReceipt_D = New MySql.Data.MySqlClient.MySqlDataAdapter
        da_SaleReceipt_D.SelectCommand = cmd_SaleReceipt_D
        da_SaleReceipt_D.Fill(ds_SaleReceipt_D, "chequereceiveissue_d")
        Dim dRow_SaleReceipt_D As DataRow
        For Each dRow_SaleReceipt_D In ds_SaleReceipt_D.Tables(0).Rows
            ' Values are added in grid column order, and Update_net reads amount, discount and tax
            ' from cells 1, 2 and 3. The last value tags each loaded row as
            ' Detail_EditStatus.Original.
            Grd_SaleReceipt.Rows.Add(dRow_SaleReceipt_D("ChequeReceiveIssueD_id"), dRow_SaleReceipt_D("Chq_Amount"), dRow_SaleReceipt_D("Discount"), dRow_SaleReceipt_D("Tax"), dRow_SaleReceipt_D("Chq_Dated"), dRow_SaleReceipt_D("ChqBankCoa_Id"), dRow_SaleReceipt_D("BankCoa_Name"), dRow_SaleReceipt_D("Chq_Detail"), dRow_SaleReceipt_D("ClearingStatus_Id"), dRow_SaleReceipt_D("ClearingStatus_Name"), dRow_SaleReceipt_D("Clearing_CoaId"), dRow_SaleReceipt_D("Clearing_CoaName"), dRow_SaleReceipt_D("Clearing_Dated"), dRow_SaleReceipt_D("remarks"), dRow_SaleReceipt_D("seq"), Detail_EditStatus.Original)
        Next
        Grd_SaleReceipt.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_SaleReceipt.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        Set_GridColumnAutoSizeMode(Grd_SaleReceipt)
        For Each column As DataGridViewColumn In Grd_SaleReceipt.Columns
            ' Header clicks cannot reorder the rows, so they stay in the order the query returned
            ' them.
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        Grd_Subscription.RowCount = 0
        Grd_PartyLedger.RowCount = 0
        ' Totals are rebuilt from the rows just loaded.
        Update_net()
    End Sub
#End Region
#Region "Set Record Status on Lock Unlock Function"
    ''' <summary>
    ''' "lock" is the browse state and "unlock" the entry state; any other string changes nothing.
    ''' </summary>
    Private Sub SetRecordStatus(ByVal Status As String)
        Select Case Status
            Case "lock"
                ' Fiscal year and company are selectable again only when the form is not bound to
                ' a fixed one.
                If FiscalYear_Bounded = False Then Cmb_FiscalYear.Enabled = True
                If Company_Bounded = False Then Cmb_Company.Enabled = True
                LockTextbox(Txt_DisplayId)
                Txt_Id.Enabled = False
                Txt_Ref.Enabled = False
                Dt_SaleReceipt.Enabled = False
                Txt_CustId.Enabled = False
                SlcMultiCombo_Customer.Enabled = False

                Tb_Add.Visible = True
                Tb_Delete.Visible = True
                Tb_Edit.Visible = True
                Tb_find.Visible = True
                Tb_Print.Visible = True
                Tb_Revert.Visible = False
                Tb_Save.Visible = False
                Tb_AddDeleteEditD.Visible = False
                Tb_Navigation.Visible = True
            Case "unlock"
                ' Removes the read-only overlay so the controls beneath it can be used for entry.
                If Not IsNothing(groupbx_ro) Then groupbx_ro.Dispose()

                Cmb_FiscalYear.Enabled = False
                Cmb_Company.Enabled = False
                Txt_Id.Enabled = False
                LockTextbox(Txt_DisplayId)
                Txt_Ref.Enabled = True
                Dt_SaleReceipt.Enabled = True
                Txt_CustId.Enabled = True
                SlcMultiCombo_Customer.Enabled = True

                Tb_Add.Visible = False
                Tb_Delete.Visible = False
                Tb_Edit.Visible = False
                Tb_find.Visible = False
                Tb_Print.Visible = False
                Tb_Revert.Visible = True
                Tb_Save.Visible = True
                Tb_AddDeleteEditD.Visible = True
                Tb_Navigation.Visible = False
        End Select
    End Sub
#End Region
#Region "Add Buttun "
    ''' <summary>
    ''' Needs the 'Add' right and a selected fiscal year and company; if either is missing, the form
    ''' is left unchanged.
    ''' </summary>
    Private Sub Add_SaleReceipt()
        'finds right of user on form
        Dim comm_righttb As New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add'))", conn)
        comm_righttb.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        comm_righttb.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim i_righttb As Integer

        i_righttb = comm_righttb.ExecuteScalar
        If (i_righttb = 0) Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        '''''''''''''''''''''' End Of Rights
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then
            Exit Sub
        End If
        Tab_Main.SelectedTab = Tab_Main.TabPages("TabMain_Entry")
        Blank_All()
        dispose_ROPanel()
        SetRecordStatus("unlock")
        ' The internal id is requested with no filter.
        Txt_Id.Text = NextAvailableID("ChequeReceiveIssue_M", "ChequeReceiveIssueM_id", "")
        If IsNumeric(Cmb_LetterHead.SelectedValue) And IsNumeric(Cmb_Company.SelectedValue) And IsNumeric(Cmb_FiscalYear.SelectedValue) Then
            ' The display number is requested with a filter on letterhead, fiscal year, company
            ' and voucher type. It is set only when all three combos hold numeric values, and
            ' otherwise stays blank.
            Txt_DisplayId.Text = NextAvailableID("ChequeReceiveIssue_M", "Display_Id", "where letterhead_id=" & Cmb_LetterHead.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")")
        End If
        ' Set after the unlock so that revert_SaleReceipt can clear it and get read-only panels
        ' back from Fill_All.
        AddorEdit = "Add"

        ' Focus goes to the first header field that is both visible and enabled, with the date
        ' picker as the fallback.
        If Cmb_LetterHead.Enabled And Cmb_LetterHead.Visible Then
            Cmb_LetterHead.Focus()
        ElseIf Txt_Ref.Visible And Txt_Ref.Enabled Then
            Txt_Ref.Focus()
        Else
            Dt_SaleReceipt.Focus()
        End If

    End Sub
#End Region
#Region "Blank Function"
    ''' <summary>
    ''' The combo lists are filtered by the currently selected fiscal year and company, so those
    ''' combos must already hold values when this runs.
    ''' </summary>
    Public Sub Blank_All()
        Txt_Id.Text = ""
        ' Calls the letterhead combo's DropDown handler directly to refresh its list, passing no
        ' event arguments.
        Cmb_LetterHead_DropDown(Me, Nothing)
        Txt_DisplayId.Text = ""
        Txt_Ref.Text = ""
        Dt_SaleReceipt.Value = Now
        Txt_CustId.Text = ""
        SlcMultiCombo_Customer.MyId = ""
        SlcMultiCombo_Customer.MyText = ""
        Txt_CustomerCellNo.Text = ""
        Txt_CustomerDetail.Text = ""
        Txt_CustType.Text = ""
        ' Middleman, representative and currency lists all come from customer_type rows marked
        ' postable, told apart only by vouchertype_id. The first entry is preselected whenever a
        ' list is not empty.
        FillComboBox(Cmb_Middleman, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue & " and ispostable=1 and vouchertype_id=" & middleman_VoucherTypeId, "")
        If Cmb_Middleman.Items.Count > 0 Then Cmb_Middleman.SelectedIndex = 0
        FillComboBox(Cmb_Representative, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue & " and ispostable=1 and vouchertype_id=" & rep_VoucherTypeId, "")
        If Cmb_Representative.Items.Count > 0 Then Cmb_Representative.SelectedIndex = 0
        FillComboBox(Cmb_Currency, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue & " and ispostable=1 and vouchertype_id=" & CurrencyVoucherType_Id, "")
        If Cmb_Currency.Items.Count > 0 Then Cmb_Currency.SelectedIndex = 0
        Grd_SaleReceipt.RowCount = 0

        ' Totals are reset to plain 0 here; Update_net later writes them in currency format.
        Txt_TotalAmount.Text = 0
        Txt_TotalDiscount.Text = 0
        Txt_TotalTax.Text = 0
        Lbl_PartyBalance.Text = "0.00"
        Grd_PartyLedger.RowCount = 0
    End Sub
#End Region
#Region "Update All Totals"
    ''' <summary>
    ''' Sums cells 1, 2 and 3 of every visible row, keeping the running sum in the textbox text and
    ''' reparsing it each pass, then formats each sum with MyConvertToCurrency. For example, visible
    ''' amounts 100 and 250.5 plus a hidden row of 40 give 350.5 before formatting, because hidden
    ''' rows are skipped.
    ''' </summary>
    Private Sub Update_net()
        Txt_TotalAmount.Text = "0.00"
        Txt_TotalDiscount.Text = "0.00"
        Txt_TotalTax.Text = "0.00"
        Dim i As Integer
        ' With an empty grid the loop never runs and every total stays at "0.00".
        For i = 0 To (Grd_SaleReceipt.Rows.Count - 1)
            If Grd_SaleReceipt.Rows(i).Visible = True Then
                Txt_TotalAmount.Text = MyConvertToDecimal(Txt_TotalAmount.Text) + MyConvertToDecimal(CStr(Grd_SaleReceipt.Rows(i).Cells(1).Value))
                Txt_TotalDiscount.Text = MyConvertToDecimal(Txt_TotalDiscount.Text) + MyConvertToDecimal(CStr(Grd_SaleReceipt.Rows(i).Cells(2).Value))
                Txt_TotalTax.Text = MyConvertToDecimal(Txt_TotalTax.Text) + MyConvertToDecimal(CStr(Grd_SaleReceipt.Rows(i).Cells(3).Value))
            End If
        Next
        Txt_TotalAmount.Text = MyConvertToCurrency(Txt_TotalAmount.Text)
        Txt_TotalDiscount.Text = MyConvertToCurrency(Txt_TotalDiscount.Text)
        Txt_TotalTax.Text = MyConvertToCurrency(Txt_TotalTax.Text)
    End Sub
#End Region
#Region "Revert Button "
    ''' <summary>
    ''' Discards the pending entry by reloading the form-level RowPosition. AddorEdit is cleared
    ''' first so that Fill_All puts the read-only panels back.
    ''' </summary>
    Private Sub revert_SaleReceipt()
        AddorEdit = ""
        Fill_All(RowPosition)
        ' The lock runs even when Fill_All exits early on a missing Search right or an
        ' out-of-range row.
        SetRecordStatus("lock")
    End Sub
#End Region

End Class
