' Holds the single-receipt workflow: rights checks, blanking the entry form, add, edit, revert and
' delete of a salereceipt_m header, saving it with its salereceipt_d lines, and the bulk forward
' of ticked list rows. AddorEdit is the shared mode flag. Add_SaleReceipt and Edit_SaleReceipt set
' it, the line routines do nothing while it is empty, save_SaleReceipt chooses insert or update
' from it and clears it, and revert clears it. After a save or delete, Fill_Master reloads
' ds_SaleReceipt and RowPosition is set before Fill_All redisplays. Each line carries its edit
' status in the grid's last column, which save reads to insert, update or delete it.
Imports MySql.Data.MySqlClient

' The receipt's own add / edit / save / revert / delete and its adjustment lines (salereceipt_m,
' salereceipt_d), as its sibling Frm_ChequeReceiptIssue does them for cheque documents; the lines
' are entered through Frm_SaleReceiptAddEdit.
Partial Public Class Frm_SaleReceipt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks for a rights row matching this voucher type (the form's Tag), the logged-in user name
    ''' and the named access type. With no row, ExecuteScalar returns Nothing and CInt makes it 0,
    ''' so both a missing row and a zero right_id deny access and show the message.
    ''' </summary>
    Private Function HasRight(ByVal AccessType As String) As Boolean
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name=@accesstype))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        cmd.Parameters.AddWithValue("@accesstype", AccessType)
        If CInt(cmd.ExecuteScalar) = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Return False
        End If
        Return True
    End Function

    Private Sub fill_fiscalyear()
        ' Both lists are filled by FillComboBox with no where clause.
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub

    Private Sub fill_Companies()
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub

    ''' <summary>
    ''' Resets every entry control to a new-record state. The letter-head list is refilled, the tag
    ''' picker takes tag_defaultId, and the clearing-status radio whose Tag equals
    ''' ChqStatusId_Default is checked.
    ''' </summary>
    Public Sub Blank_All()
        Txt_Id.Text = ""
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
        Txt_ChqDetail.Text = ""
        Dt_ChqDated.Value = Now
        Txt_ChqAmount.Text = 0
        Txt_DiscGiven.Text = 0
        Txt_TaxDeducted.Text = 0
        Txt_Remarks.Text = ""
        SlcMultiCombo_AnotherParty.MyId = ""
        SlcMultiCombo_AnotherParty.MyText = ""
        SlcMultiCombo_BankCash.MyId = ""
        SlcMultiCombo_BankCash.MyText = ""
        SlcMultiCombo_Schedule.MyId = 0
        SlcMultiCombo_Schedule.MyText = ""
        SlcMultiCombo_Job.MyId = 0
        SlcMultiCombo_Job.MyText = ""
        SlcMultiCombo_SubJob.MyId = 0
        SlcMultiCombo_SubJob.MyText = ""
        SlcMultiCombo_Candidates.MyId = 0
        SlcMultiCombo_Candidates.MyText = ""
        SlcMultiCombo_Tag.MyId = tag_defaultId
        SlcMultiCombo_Tag.MyText = ""
        ' Tags are compared as strings so a numeric default matches a text Tag; if none matches,
        ' the earlier radio stays checked.
        For Each Rb As RadioButton In {Rb_ClearingStatus1, Rb_ClearingStatus2, Rb_ClearingStatus3, Rb_ClearingStatus4}
            If CStr(Rb.Tag) = CStr(ChqStatusId_Default) Then Rb.Checked = True
        Next
        ' Emptying the line grids also drops any pending line statuses, so nothing from the
        ' previous record reaches the next save.
        Grd_SaleReceipt.RowCount = 0
        Grd_Subscription.RowCount = 0
        Grd_PartyLedger.RowCount = 0
        Txt_GrandTotal.Text = 0
    End Sub

    ''' <summary>
    ''' Sums column 6, the amount save writes as AmountAdjusted, over visible rows only. Lines
    ''' hidden by delete_SaleReceiptd during an edit therefore drop out of the total.
    ''' </summary>
    Private Sub Update_net()
        Dim Total As Decimal = 0
        For i As Integer = 0 To Grd_SaleReceipt.Rows.Count - 1
            If Grd_SaleReceipt.Rows(i).Visible Then Total += MyConvertToDecimal(Grd_SaleReceipt.Rows(i).Cells(6).Value)
        Next
        Txt_GrandTotal.Text = MyConvertToCurrency(Total)
    End Sub

    ''' <summary>
    ''' Needs both a fiscal year and a company. The ids shown here are only a preview;
    ''' save_SaleReceipt draws them again, so they can change if another receipt is saved in
    ''' between.
    ''' </summary>
    Private Sub Add_SaleReceipt()
        If Not HasRight("Add") Then Exit Sub
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then Exit Sub
        Log(Me.Tag, "ADD", "")
        Blank_All()
        dispose_ROPanel()
        AddorEdit = "Add"
        SetRecordStatus("unlock")
        Txt_Id.Text = NextAvailableID("salereceipt_m", "SaleReceiptm_id", "")
        If IsNumeric(Cmb_LetterHead.SelectedValue) Then
            ' Display_Id counts separately for each letter head, fiscal year, company and voucher
            ' type. With no numeric letter head, no display id is drawn.
            Txt_DisplayId.Text = NextAvailableID("salereceipt_m", "Display_Id", "where letterhead_id=" & Cmb_LetterHead.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")")
        End If
        ' Focus goes to the reference box only when it is shown and enabled, otherwise to the
        ' receipt date.
        If Txt_Ref.Visible And Txt_Ref.Enabled Then Txt_Ref.Focus() Else Dt_SaleReceipt.Focus()
    End Sub

    ''' <summary>
    ''' Keeps the loaded values and only switches the mode and unlocks the controls; a receipt that
    ''' was never loaded (empty Txt_Id) cannot be edited.
    ''' </summary>
    Private Sub Edit_SaleReceipt()
        If Not HasRight("Edit") Then Exit Sub
        If Txt_Id.Text = "" Then Exit Sub
        Log(Me.Tag, "EDIT", Txt_DisplayId.Text)
        dispose_ROPanel()
        AddorEdit = "Edit"
        SetRecordStatus("unlock")
    End Sub

    ''' <summary>
    ''' Discards unsaved changes by reloading the record at RowPosition from ds_SaleReceipt, then
    ''' locks the controls.
    ''' </summary>
    Private Sub revert_SaleReceipt()
        AddorEdit = ""
        Fill_All(RowPosition)
        SetRecordStatus("lock")
    End Sub

    ''' <summary>
    ''' The confirmation comes after the log entry, so a cancelled delete is still logged. The lines
    ''' are deleted before the header, both by the same id.
    ''' </summary>
    Private Sub Delete_SaleReceipt()
        If Not HasRight("Delete") Then Exit Sub
        If Txt_Id.Text = "" Then Exit Sub
        Log(Me.Tag, "DELETE", Txt_DisplayId.Text)
        If MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        For Each Sql As String In {"delete from salereceipt_d where SaleReceiptm_id=@id", "delete from salereceipt_m where SaleReceiptm_id=@id"}
            Dim cmd As New MySqlCommand(Sql, conn)
            cmd.Parameters.AddWithValue("@id", MyConvertToDecimal(Txt_Id.Text))
            cmd.ExecuteNonQuery()
        Next
        MessageBox.Show("Deleted successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' After the reload, RowPosition is clamped. If the deleted receipt was at position 9 and 9
        ' rows (0 to 8) remain, it moves to 8 and that record is shown.
        Fill_Master(-1, RowPosition, 0, 0)
        If RowPosition > ds_SaleReceipt.Tables(0).Rows.Count - 1 Then
            RowPosition = ds_SaleReceipt.Tables(0).Rows.Count - 1
            Fill_All(RowPosition)
        End If
    End Sub

    ' The picked clearing status, and the account and date its choice carries.
    Private Function ClearingStatus() As Object()
        ' Returns {status id, account id, clearing date}. Statuses 2 and 3 take their picker's
        ' account and date. Statuses 1 and 4 store account 0 with an early date that the search
        ' shows blank. With no radio checked, the configured defaults apply.
        If Rb_ClearingStatus2.Checked Then Return {Rb_ClearingStatus2.Tag, MyConvertToDecimal(SlcMultiCombo_AnotherParty.MyId), Dt_AnotherParty.Value}
        If Rb_ClearingStatus3.Checked Then Return {Rb_ClearingStatus3.Tag, MyConvertToDecimal(SlcMultiCombo_BankCash.MyId), Dt_BankCash.Value}
        If Rb_ClearingStatus4.Checked Then Return {Rb_ClearingStatus4.Tag, 0, CDate("1901-01-01")}
        If Rb_ClearingStatus1.Checked Then Return {Rb_ClearingStatus1.Tag, 0, CDate("1901-01-01")}
        Return {ChqStatusId_Default, ChqStatusCoaId_Default, CDate("1901-01-01")}
    End Function

    ''' <summary>
    ''' Requires an id, a customer, a numeric letter head and a receipt date within the fiscal
    ''' year's dt_from to dt_to, both ends inclusive. It then writes the header, then the lines, and
    ''' reloads and reselects the saved record.
    ''' </summary>
    Private Sub save_SaleReceipt()
        If Txt_Id.Text = "" Then Exit Sub
        If SlcMultiCombo_Customer.MyId = "" Then
            MsgBox("Select " & PartySearch_Caption, MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not IsNumeric(Cmb_LetterHead.SelectedValue) Then Exit Sub
        ' The fiscal year's bounds are read fresh on each save. Only the date part is compared, so
        ' any time of day on the last day passes.
        Dim fy As DataSet = MyDataSet("select dt_from, dt_to from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, "fiscalyear")
        If Dt_SaleReceipt.Value.Date < fy.Tables(0).Rows(0)("dt_from") Or Dt_SaleReceipt.Value.Date > fy.Tables(0).Rows(0)("dt_to") Then
            MsgBox("Date is out of selected Fiscal Year", MsgBoxStyle.Critical)
            Dt_SaleReceipt.Focus()
            Exit Sub
        End If
        Dim cmd As MySqlCommand
        ' Any mode other than Add or Edit leaves without writing anything.
        Select Case AddorEdit
            Case "Add"
                ' Both ids are drawn again at save time, overwriting the preview from
                ' Add_SaleReceipt, so the header and its lines use the numbers actually inserted.
                Txt_Id.Text = NextAvailableID("salereceipt_m", "SaleReceiptm_id", "")
                Txt_DisplayId.Text = NextAvailableID("salereceipt_m", "Display_Id", "where letterhead_id=" & Cmb_LetterHead.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")")
                cmd = New MySqlCommand("insert into salereceipt_m (SaleReceiptm_id, VoucherType_Id, LetterHead_Id, Display_Id, dated, ref_no, customer_id, location_id, middleman_id, rep_id, currency_id, Chq_Detail, Chq_Dated, Chq_Amount, Discount_Given, Tax_Deducted, ClearingStatus_Id, Clearing_CoaId, Clearing_Dated, remarks, SchTransM_Id, Job_Id, SubJob_Id, Candidate_Id, Tag_Id, fiscalyear_id, companies_id, Owner_Id) values " &
                                       "(@id, @type, @letterhead, @display, @dated, @ref, @customer, @location, @middleman, @rep, @currency, @chq_detail, @chq_dated, @chq_amount, @discount, @tax, @status, @clearing_coa, @clearing_dated, @remarks, @schedule, @job, @subjob, @candidate, @tag, @fiscalyear, @company, @owner)", conn)
            Case "Edit"
                ' An edit leaves VoucherType_Id, fiscal year, company and Owner_Id as they were
                ' first saved.
                cmd = New MySqlCommand("update salereceipt_m set LetterHead_Id=@letterhead, Display_Id=@display, dated=@dated, ref_no=@ref, customer_id=@customer, location_id=@location, middleman_id=@middleman, rep_id=@rep, currency_id=@currency, Chq_Detail=@chq_detail, Chq_Dated=@chq_dated, Chq_Amount=@chq_amount, Discount_Given=@discount, Tax_Deducted=@tax, ClearingStatus_Id=@status, Clearing_CoaId=@clearing_coa, Clearing_Dated=@clearing_dated, remarks=@remarks, SchTransM_Id=@schedule, Job_Id=@job, SubJob_Id=@subjob, Candidate_Id=@candidate, Tag_Id=@tag where SaleReceiptm_id=@id", conn)
            Case Else
                Exit Sub
        End Select
        Dim Status As Object() = ClearingStatus()
        ' A receipt keeps its sign by the voucher type's AmountPositve setting.
        Dim Sign As Integer = IIf(AmountPositve = 1, 1, -1)
        cmd.Parameters.AddWithValue("@id", MyConvertToDecimal(Txt_Id.Text))
        cmd.Parameters.AddWithValue("@type", Me.Tag)
        cmd.Parameters.AddWithValue("@letterhead", Cmb_LetterHead.SelectedValue)
        cmd.Parameters.AddWithValue("@display", MyConvertToDecimal(Txt_DisplayId.Text))
        cmd.Parameters.AddWithValue("@dated", Dt_SaleReceipt.Value)
        cmd.Parameters.AddWithValue("@ref", Txt_Ref.Text)
        cmd.Parameters.AddWithValue("@customer", MyConvertToDecimal(SlcMultiCombo_Customer.MyId))
        cmd.Parameters.AddWithValue("@location", MyConvertToDecimal(Cmb_Location.SelectedValue))
        cmd.Parameters.AddWithValue("@middleman", MyConvertToDecimal(Cmb_Middleman.SelectedValue))
        cmd.Parameters.AddWithValue("@rep", MyConvertToDecimal(Cmb_Representative.SelectedValue))
        cmd.Parameters.AddWithValue("@currency", MyConvertToDecimal(Cmb_Currency.SelectedValue))
        cmd.Parameters.AddWithValue("@chq_detail", Txt_ChqDetail.Text)
        cmd.Parameters.AddWithValue("@chq_dated", Dt_ChqDated.Value)
        cmd.Parameters.AddWithValue("@chq_amount", Sign * MyConvertToDecimal(Txt_ChqAmount.Text))
        cmd.Parameters.AddWithValue("@discount", MyConvertToDecimal(Txt_DiscGiven.Text))
        cmd.Parameters.AddWithValue("@tax", MyConvertToDecimal(Txt_TaxDeducted.Text))
        ' The status, account and date come from ClearingStatus in that order.
        cmd.Parameters.AddWithValue("@status", MyConvertToDecimal(Status(0)))
        cmd.Parameters.AddWithValue("@clearing_coa", MyConvertToDecimal(Status(1)))
        cmd.Parameters.AddWithValue("@clearing_dated", Status(2))
        cmd.Parameters.AddWithValue("@remarks", Txt_Remarks.Text)
        cmd.Parameters.AddWithValue("@schedule", MyConvertToDecimal(SlcMultiCombo_Schedule.MyId))
        cmd.Parameters.AddWithValue("@job", MyConvertToDecimal(SlcMultiCombo_Job.MyId))
        cmd.Parameters.AddWithValue("@subjob", MyConvertToDecimal(SlcMultiCombo_SubJob.MyId))
        cmd.Parameters.AddWithValue("@candidate", MyConvertToDecimal(SlcMultiCombo_Candidates.MyId))
        cmd.Parameters.AddWithValue("@tag", MyConvertToDecimal(SlcMultiCombo_Tag.MyId))
        cmd.Parameters.AddWithValue("@fiscalyear", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@company", Cmb_Company.SelectedValue)
        cmd.Parameters.AddWithValue("@owner", CurrentUser_Id)
        cmd.ExecuteNonQuery()

        ' The adjustment lines against bills, by their edit status (the last column).
        For i As Integer = 0 To Grd_SaleReceipt.Rows.Count - 1
            Dim Row As DataGridViewRow = Grd_SaleReceipt.Rows(i)
            ' The status is read from the last grid column. On Add, every line counts as new
            ' whatever that column holds, since none exists in salereceipt_d yet.
            Dim Status_ As Integer = CInt(MyConvertToDecimal(Row.Cells(Grd_SaleReceipt.ColumnCount - 1).Value))
            If AddorEdit = "Add" Then Status_ = Detail_EditStatus.Inserted
            Select Case Status_
                Case Detail_EditStatus.Inserted
                    ' A new line's id is written back into cell 0, so the @d_id parameter below
                    ' carries it.
                    Row.Cells(0).Value = NextAvailableID("salereceipt_d", "SaleReceiptd_id", "")
                    cmd = New MySqlCommand("insert into salereceipt_d (SaleReceiptd_id, SaleReceiptm_id, AgainstSaleTaxM_Id, AmountAdjusted, seq_id) values (@d_id, @m_id, @against, @amount, @seq)", conn)
                Case Detail_EditStatus.Edited
                    cmd = New MySqlCommand("update salereceipt_d set AgainstSaleTaxM_Id=@against, AmountAdjusted=@amount, seq_id=@seq where SaleReceiptd_id=@d_id", conn)
                Case Detail_EditStatus.Deleted
                    cmd = New MySqlCommand("delete from salereceipt_d where SaleReceiptd_id=@d_id", conn)
                Case Else
                    ' Lines with any other status are left untouched in the database.
                    Continue For
            End Select
            cmd.Parameters.AddWithValue("@d_id", MyConvertToDecimal(Row.Cells(0).Value))
            cmd.Parameters.AddWithValue("@m_id", MyConvertToDecimal(Txt_Id.Text))
            cmd.Parameters.AddWithValue("@against", MyConvertToDecimal(Row.Cells(1).Value))
            cmd.Parameters.AddWithValue("@amount", MyConvertToDecimal(Row.Cells(6).Value))
            ' seq_id is the grid row index with hidden deleted rows counted, so the sequence can
            ' have gaps after deletions.
            cmd.Parameters.AddWithValue("@seq", i)
            cmd.ExecuteNonQuery()
        Next
        Log(Me.Tag, IIf(AddorEdit = "Add", "SAVE NEW", "SAVE EDIT"), Txt_DisplayId.Text)
        AddorEdit = ""
        ' The saved id is kept before Fill_Master reloads the set; it is then found there to set
        ' RowPosition, which keeps its old value if the id is absent.
        Dim Saved As Long = MyConvertToDecimal(Txt_Id.Text)
        Fill_Master(-1, 0, 0, 0)
        For p As Integer = 0 To ds_SaleReceipt.Tables(0).Rows.Count - 1
            If ds_SaleReceipt.Tables(0).Rows(p)("SaleReceiptm_id") = Saved Then RowPosition = p
        Next
        Fill_All(RowPosition)
        SetRecordStatus("lock")
    End Sub

    Private Sub Add_SaleReceiptd()
        ' Lines can be added only while adding or editing. The dialog gets this form as
        ' SourceForm, and the total is recomputed after the dialog closes.
        If AddorEdit = "" Then Exit Sub
        Dim frm As New Frm_SaleReceiptAddEdit
        frm.Text = "Add New " & Me.Text
        frm.SourceForm = Me
        frm.ShowDialog()
        frm.Dispose()
        Update_net()
    End Sub

    Private Sub edit_SaleReceiptd()
        ' Uses the same dialog with an Edit caption and needs a current line.
        If AddorEdit = "" Or Grd_SaleReceipt.CurrentCellAddress.Y < 0 Then Exit Sub
        Dim frm As New Frm_SaleReceiptAddEdit
        With frm
            .Text = "Edit " & Me.Text
            .SourceForm = Me
            .ShowDialog()
            .Dispose()
        End With
        Update_net()
    End Sub

    Private Sub delete_SaleReceiptd()
        If AddorEdit = "" Or Grd_SaleReceipt.CurrentCellAddress.Y < 0 Then Exit Sub
        ' While editing, a line is only marked Deleted and hidden, so save can issue its delete.
        ' While adding, nothing is stored yet, so the row is removed outright.
        If AddorEdit = "Edit" Then
            Grd_SaleReceipt.Rows(Grd_SaleReceipt.CurrentCellAddress.Y).Cells(Grd_SaleReceipt.ColumnCount - 1).Value = Detail_EditStatus.Deleted
            Grd_SaleReceipt.Rows(Grd_SaleReceipt.CurrentCellAddress.Y).Visible = False
        Else
            Grd_SaleReceipt.Rows.Remove(Grd_SaleReceipt.CurrentRow)
        End If
        Update_net()
    End Sub

    ' Issue to another account (2) and bank deposit / encash (3) both ask for the account and date.
    Private Sub Tb_ActionIssueToAnotherAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionIssueToAnotherAccount.Click
        ' Forward_Actiontype records which action opened the panel: 3 for bank deposit or encash,
        ' 2 otherwise. Tb_ForwardOK_Click maps it to the matching radio's Tag.
        Forward_Actiontype = IIf(sender Is Tb_ActionBankDepositEncash, 3, 2)
        Panel_Forward.Visible = True
        Panel_Forward.BringToFront()
        SlcMultiCombo_ForwardToAnotherAccount.MyId = ""
        SlcMultiCombo_ForwardToAnotherAccount.MyText = ""
        Dt_ForwardIssuetoAnotherAccount.Value = Today
        ' The result grid is disabled while the panel is open so its ticks cannot change;
        ' Tb_ForwardCancel_Click re-enables it, and OK ends by calling that handler.
        Grd_Results.Enabled = False
    End Sub

    Private Sub Tb_ForwardCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ForwardCancel.Click
        Panel_Forward.Visible = False
        Grd_Results.Enabled = True
    End Sub

    Private Sub SlcMultiCombo_ForwardToAnotherAccount_Dropdown() Handles SlcMultiCombo_ForwardToAnotherAccount.Dropdown
        ' Offers the postable accounts of the current fiscal year and company whose name contains
        ' the typed text.
        Dim cmd As New MySqlCommand("SELECT coa.coa_id as 'Id', coa.coa_name 'Name' FROM coa WHERE coa.ispostable = 1 AND coa.fiscalyear_id=@fiscalyear_id AND coa.companies_id=@company_id and coa.coa_name like @search", conn)
        cmd.Parameters.AddWithValue("@fiscalyear_id", MyConvertToDecimal(Cmb_FiscalYear.SelectedValue))
        cmd.Parameters.AddWithValue("@company_id", MyConvertToDecimal(Cmb_Company.SelectedValue))
        cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_ForwardToAnotherAccount.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        SlcMultiCombo_ForwardToAnotherAccount.Table = dt
        SlcMultiCombo_ForwardToAnotherAccount.DisplayMember = "Id"
        SlcMultiCombo_ForwardToAnotherAccount.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    Private Sub Tb_ForwardOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ForwardOK.Click
        ' Needs the Edit right and a picked account; an empty pick stops before anything is
        ' written.
        If Not HasRight("Edit") Then Exit Sub
        If MyConvertToDecimal(SlcMultiCombo_ForwardToAnotherAccount.MyId) = 0 Then Exit Sub
        Dim Status As Object = IIf(Forward_Actiontype = 3, Rb_ClearingStatus3.Tag, Rb_ClearingStatus2.Tag)
        Dim Count As Integer = 0
        For r As Integer = 0 To Grd_Results.RowCount - 1
            ' Null and DBNull cells both count as unticked.
            If CBool(IIf(IsDBNull(Grd_Results.Rows(r).Cells("Selected").Value) OrElse Grd_Results.Rows(r).Cells("Selected").Value Is Nothing, False, Grd_Results.Rows(r).Cells("Selected").Value)) Then
                ' One UPDATE runs per ticked row, setting status, account and date together; Count
                ' tracks how many ran.
                Dim cmd As New MySqlCommand("update salereceipt_m set ClearingStatus_Id=@status, Clearing_CoaId=@coa, Clearing_Dated=@dated where SaleReceiptm_id=@id", conn)
                cmd.Parameters.AddWithValue("@status", MyConvertToDecimal(Status))
                cmd.Parameters.AddWithValue("@coa", MyConvertToDecimal(SlcMultiCombo_ForwardToAnotherAccount.MyId))
                cmd.Parameters.AddWithValue("@dated", Dt_ForwardIssuetoAnotherAccount.Value)
                ' The id is passed as the raw value of the hidden SaleReceiptm_id cell.
                cmd.Parameters.AddWithValue("@id", Grd_Results.Rows(r).Cells("SaleReceiptm_id").Value)
                cmd.ExecuteNonQuery()
                Count += 1
            End If
        Next
        If Count = 0 Then
            MsgBox("Nothing selected")
        Else
            ' The log entry records the account forwarded to, not the receipt ids.
            Log(Me.Tag, "FORWARDED", SlcMultiCombo_ForwardToAnotherAccount.MyId)
            MessageBox.Show("Forwarded successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' Closes the panel in every case. The list is not queried again, so its status columns
        ' show the old values until the next search.
        Tb_ForwardCancel_Click(sender, e)
    End Sub

End Class
