' Runs the toolbar actions on the form's results list: printing the filtered list, deleting ticked
' lines, moving ticked lines to another account, and converting the open voucher to another
' voucher type. Each action that prints or changes data first runs the same rights query, using
' the form's Tag and the logged-in user name, and stops with a message when it gets zero or no row
' back. Delete and change-account read the id2 value from every grid row whose Selected cell is
' ticked and join them into a comma list for an IN clause. Change-account opens a panel that
' disables the filter, grid and toolbar until OK or Cancel closes it. Both dropdown handlers
' refill their combo with a LIKE search limited to the chosen fiscal year and company.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class Frm_JV
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Needs the Print right for this voucher type, then hands a selection formula, a readable
    ''' criteria summary and a heading to the shared preview form.
    ''' </summary>
    Private Sub Cmd_PrintResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_PrintResults.Click
        Dim cmd As MySqlCommand = New MySqlCommand( _
                               "SELECT " & _
            "ifnull(right_id,0) AS HasXs " & _
                                  "FROM rights INNER JOIN " & _
                                       "vouchertype ON rights.module_id = vouchertype.vouchertype_id " & _
                                 "WHERE (vouchertype.vouchertype_id = @vouchertype_id)" & _
            " AND (rights.user_id = (select user_id from users where user_name=@user_name) )" & _
            " AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' ExecuteScalar gives Nothing when no rights row matches, and Nothing converts to 0 for an
        ' Integer, so a missing row is refused the same way as a zero right_id.
        Dim wrights As Integer = cmd.ExecuteScalar
        If wrights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The logged voucher number is prefix-month-suffix from the entry fields, e.g. prefix JV,
        ' month 03 and suffix 12 give JV-03-12.
        Log(Me.Tag, "PRINT RESULTS", Txt_VoucherPrefix.Text & "-" & Txt_VoucherMonth.Text & "-" & Txt_VoucherSuffix.Text)
        ' The button stays disabled while the preview is built and is enabled again at the end of
        ' the handler.
        Cmd_PrintResults.Enabled = False
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = MakeCriteria_List()
        Dim rptobj As Object = Nothing

        ' PrintType_Id picks the layout: 1 is the outlined register and 2 is the outlined register
        ' with tags. Any other value leaves rptobj as Nothing, and that Nothing becomes the
        ' viewer's report source.
        Select Case PrintType_Id
            Case 1
                rptobj = New Dsr_VoucherRegAcc_Outlined_PrintResults
            Case 2
                rptobj = New Dsr_VoucherRegAcc_Outlined_Tag_PrintResults
        End Select

        ' Each filter adds text only when it is filled in, mostly starting on a new line; e.g.
        ' From 5 and To 9 add "From # 5 To # 9".
        Dim ucriteria As String = ""
        ucriteria = ucriteria & IIf(Txt_VoucherIdFrom.Text = "", "", vbCrLf & "From # " & Txt_VoucherIdFrom.Text)
        ucriteria = ucriteria & IIf(Txt_VoucherIdTo.Text = "", "", " To # " & Txt_VoucherIdTo.Text)


        ' Date lines depend on the picker's check box, so a date that is shown but not checked
        ' adds nothing.
        ucriteria = ucriteria & IIf(Dt_From.Checked = False, "", vbCrLf & "From date: " & Dt_From.Text)
        ucriteria = ucriteria & IIf(Dt_To.Checked = False, "", vbCrLf & "To Date: " & Dt_To.Text)
        ucriteria = ucriteria & IIf(SlcMultiCombo_Coa.MyText = "", "", vbCrLf & "Account: " & SlcMultiCombo_Coa.MyText & "(" & SlcMultiCombo_Coa.MyId & ")")
        ucriteria = ucriteria & IIf(Txt_Narration.Text = "", "", vbCrLf & "Narration: " & Txt_Narration.Text)
        ucriteria = ucriteria & IIf(Txt_AmountFrom.Text = "", "", vbCrLf & "Amount greater than: " & Txt_AmountFrom.Text) & IIf(Txt_AmountTo.Text = "", "", " Amount less than: " & Txt_AmountTo.Text)
        ' A rep that has text but a blank id is shown with (0).
        ucriteria = ucriteria & IIf(SlcMultiCombo_RepFind.MyText = "", "", vbCrLf & "Rep.: " & SlcMultiCombo_RepFind.MyText & "(" & IIf(SlcMultiCombo_RepFind.MyId = "", 0, SlcMultiCombo_RepFind.MyId) & ")")
        ' The tag line appears only when the tag id, with blank read as 0, is above zero, and it
        ' shows only the tag's text.
        ucriteria = ucriteria & IIf(IIf(SlcMultiCombo_TagFind.MyId = "", 0, SlcMultiCombo_TagFind.MyId) > 0, vbCrLf & "Tag: " & SlcMultiCombo_TagFind.MyText, "")

        ' Two discrete parameters are passed, CriteriaText and Heading; these names have to match
        ' the report's own parameters.
        Dim crParameterFieldDefinitions As ParameterFields = New ParameterFields
        Dim crParameterFieldDefinition As ParameterField = New ParameterField
        Dim crParameterDiscreteValue As ParameterDiscreteValue = New ParameterDiscreteValue


        crParameterFieldDefinition.ParameterFieldName = "CriteriaText"
        crParameterDiscreteValue.Value = Trim(ucriteria)
        crParameterFieldDefinition.CurrentValues.Add(crParameterDiscreteValue)
        crParameterFieldDefinitions.Add(crParameterFieldDefinition)
        Dim crParameterFieldDefinition2 As ParameterField = New ParameterField
        Dim crParameterDiscreteValue2 As ParameterDiscreteValue = New ParameterDiscreteValue
        crParameterFieldDefinition2.ParameterFieldName = "Heading"
        ' e.g. a caption of "Journal Voucher" gives the heading "Journal Voucher Reports".
        crParameterDiscreteValue2.Value = Lbl_FormCaption.Text & " Reports"
        crParameterFieldDefinition2.CurrentValues.Add(crParameterDiscreteValue2)
        crParameterFieldDefinitions.Add(crParameterFieldDefinition2)

        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = crParameterFieldDefinitions

        Frm_PrintPreview.rpt_Viewer.ReportSource = rptobj
        ' The preview opens as an MDI child of mdiMain.
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()

        Cmd_PrintResults.Enabled = True
    End Sub
    ''' <summary>
    ''' Needs the Delete right, then deletes the vouchers_d lines of every ticked row.
    ''' </summary>
    Private Sub Tb_ActionDeleteSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionDeleteSelected.Click
        Dim cmd As MySqlCommand = New MySqlCommand( _
                               "SELECT " & _
            "ifnull(right_id,0) AS HasXs " & _
                                  "FROM rights INNER JOIN " & _
                                       "vouchertype ON rights.module_id = vouchertype.vouchertype_id " & _
                                 "WHERE (vouchertype.vouchertype_id = @vouchertype_id)" & _
            " AND (rights.user_id = (select user_id from users where user_name=@user_name) )" & _
            " AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Delete'))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim wrights As Integer = cmd.ExecuteScalar
        If wrights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim tmpdid As String = ""

        ' e.g. if the rows with id2 values 14 and 20 are ticked, tmpdid becomes "14,20".
        ' MyConvertToDecimal turns each cell into numeric text before it is joined.
        For jbck As Integer = 0 To Grd_Results.RowCount - 1
            Dim tmpval As Boolean = Grd_Results.Rows(jbck).Cells("Selected").Value
            If tmpval = True Then
                tmpdid = IIf(Len(tmpdid) = 0, CStr(MyConvertToDecimal(Grd_Results.Rows(jbck).Cells("id2").Value)), tmpdid & "," & CStr(MyConvertToDecimal(Grd_Results.Rows(jbck).Cells("id2").Value)))
            End If

        Next jbck
        If tmpdid = "" Then
            MsgBox("Nothing selected")
            Exit Sub
        End If
        ' Only lines whose voucher_id2 is in the list are deleted.
        ExecuteQuery("delete from vouchers_d where voucher_id2 in (" & tmpdid & ")")

        MessageBox.Show("Deleted successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Opens the change-account panel; returning when it is already visible keeps a choice already
    ''' made from being cleared.
    ''' </summary>
    Private Sub Tb_ActionChangeAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionChangeAccount.Click
        If Panel_ChangeAccount.Visible = True Then Exit Sub
        Lbl_ChangeAccount.Text = "Select new Account"
        Panel_ListFilter.Enabled = False
        Grd_Results.Enabled = False


        ' The panel is moved onto Tab_List just above the result toolbar and shifted right past
        ' the visible select buttons; e.g. widths of 80 and 90 give Left = 170.
        Panel_ChangeAccount.Parent = Tab_List

        Panel_ChangeAccount.Top = tb_ResultActions.Top - Panel_ChangeAccount.Height
        Panel_ChangeAccount.Left = IIf(Tb_ActionSelectAll.Visible = False, 0, Tb_ActionSelectAll.Width) + IIf(Tb_ActionSelectNone.Visible = False, 0, Tb_ActionSelectNone.Width)
        Panel_ChangeAccount.Visible = True
        Panel_ChangeAccount.BringToFront()

        ' Clearing the old pick means OK finds a blank id until a new account is chosen.
        SlcMultiCombo_ChangeAccount.MyId = ""
        SlcMultiCombo_ChangeAccount.MyText = ""
        ' The filter, grid and toolbar stay disabled until Cancel turns them back on.
        tb_ResultActions.Enabled = False

    End Sub

    ''' <summary>
    ''' Refills the account list as the user types. When fiscal year or company is not numeric it
    ''' returns without querying, and the previous Table stays in place. Only active, postable
    ''' accounts are listed, and the audit name column is used for both display and search when
    ''' audituser_enabled is nonzero.
    ''' </summary>
    Private Sub SlcMultiCombo_ChangeAccount_Dropdown() Handles SlcMultiCombo_ChangeAccount.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub

        Dim cmd As MySqlCommand = New MySqlCommand("SELECT coa.coa_id as 'Id', " & IIf(audituser_enabled = 0, "coa.coa_name", "coa.coa_name_audit") & " 'Name' FROM coa WHERE coa.active=1 and (coa.ispostable = 1) AND (fiscalyear_id=" & _
                                                   "@fiscalyear_id)" & _
                                              " AND (companies_id=@companies_id)" & _
                                              " and (" & IIf(audituser_enabled = 0, "coa.coa_name", "coa.coa_name_audit") & " like @search)", conn)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@companies_id", Cmb_Company.SelectedValue)
        ' Single quotes are removed and the text is wrapped in % for a substring match; e.g.
        ' "cash" becomes "%cash%".
        cmd.Parameters.AddWithValue("@search", "%" & Replace(SlcMultiCombo_ChangeAccount.MyText, "'", "") & "%")

        Dim dt As DataTable = New DataTable
        Dim da As MySqlDataAdapter = New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_ChangeAccount.Table = dt
        ' Id is the display member, so the combo shows the account id once an account is picked.
        SlcMultiCombo_ChangeAccount.DisplayMember = "Id"
        SlcMultiCombo_ChangeAccount.ColumnsToDisplay = New String() {"Id", "Name"}

    End Sub
    ''' <summary>
    ''' Closes the panel and turns the list controls back on; OK also calls it to finish.
    ''' </summary>
    Private Sub Tb_ChangeAccountCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ChangeAccountCancel.Click
        If Panel_ChangeAccount.Visible = False Then Exit Sub
        Panel_ChangeAccount.Visible = False

        Panel_ListFilter.Enabled = True
        Grd_Results.Enabled = True

        tb_ResultActions.Enabled = True
    End Sub


    ''' <summary>
    ''' Checks the Edit right before it looks at the chosen account.
    ''' </summary>
    Private Sub Tb_ChangeAccountOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ChangeAccountOK.Click

        Dim cmd As MySqlCommand = New MySqlCommand( _
                               "SELECT " & _
            "ifnull(right_id,0) AS HasXs " & _
                                  "FROM rights INNER JOIN " & _
                                       "vouchertype ON rights.module_id = vouchertype.vouchertype_id " & _
                                 "WHERE (vouchertype.vouchertype_id = @vouchertype_id)" & _
            " AND (rights.user_id = (select user_id from users where user_name=@user_name) )" & _
            " AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim wrights As Integer = cmd.ExecuteScalar
        If wrights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If


        ' With no account chosen (blank or zero id) it returns quietly and the panel stays open.
        If MyConvertToDecimal(SlcMultiCombo_ChangeAccount.MyId) = 0 Then Exit Sub
        Dim response As Integer
        response = MsgBox("Do you want to change Account to," & vbCrLf & SlcMultiCombo_ChangeAccount.MyText & " (" & SlcMultiCombo_ChangeAccount.MyId & ") ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        Dim tmpdid As String = ""
        ' Any answer other than Yes skips the update and goes straight to closing the panel.
        If response = vbYes Then
            For jbck As Integer = 0 To Grd_Results.RowCount - 1
                Dim tmpval As Boolean = Grd_Results.Rows(jbck).Cells("Selected").Value
                If tmpval = True Then
                    tmpdid = IIf(Len(tmpdid) = 0, CStr(MyConvertToDecimal(Grd_Results.Rows(jbck).Cells("id2").Value)), tmpdid & "," & CStr(MyConvertToDecimal(Grd_Results.Rows(jbck).Cells("id2").Value)))
                End If
            Next jbck

            If tmpdid = "" Then
                MsgBox("Nothing selected")
                Exit Sub
            End If

            If MyConvertToDecimal(SlcMultiCombo_ChangeAccount.MyId) <> 0 Then
                ' The update covers lines matched by voucher_id2 and also lines whose
                ' parent_voucherid2 is in the list, so child lines move too; e.g. account 305 with
                ' "14,20" updates all of them.
                ExecuteQuery("update vouchers_d set COA_id=" & MyConvertToDecimal(SlcMultiCombo_ChangeAccount.MyId) & " where voucher_id2 in (" & tmpdid & ") or parent_voucherid2 in (" & tmpdid & ")")
            End If
            MessageBox.Show("Changed Accounts successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Log(Me.Tag, "ACCOUNT(S) CHANGED", Txt_VoucherPrefix.Text & "-" & Txt_VoucherMonth.Text & "-" & Txt_VoucherSuffix.Text)
        End If
        ' The panel closes after both Yes and No, but the early exits above leave it open.
        Tb_ChangeAccountCancel_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Lists postable customer_type rows for Tag_VoucherTypeId, not Me.Tag, limited to the chosen
    ''' fiscal year and company and matched by name.
    ''' </summary>
    Private Sub SlcMultiCombo_TagFind_Dropdown() Handles SlcMultiCombo_TagFind.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim cmd As MySqlCommand = New MySqlCommand("SELECT customer_type.customertype_id as 'Id', customer_type.customertype_name 'Name' FROM customer_type WHERE vouchertype_id=@vouchertype_id and (customer_type.ispostable = 1) AND (fiscalyear_id = @fiscalyear_id)" & _
                                              " AND (company_id = @company_id)" & _
                                              " and (customertype_name like @search)", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Tag_VoucherTypeId)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        cmd.Parameters.AddWithValue("@search", "%" & Replace(SlcMultiCombo_TagFind.MyText, "'", "") & "%")
        Dim dt As DataTable = New DataTable
        Dim da As MySqlDataAdapter = New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_TagFind.Table = dt
        SlcMultiCombo_TagFind.DisplayMember = "Id"
        SlcMultiCombo_TagFind.ColumnsToDisplay = New String() {"Id", "Name"}


    End Sub
    ''' <summary>
    ''' Moves the voucher now open to the voucher type given in the sender's text, which is the
    ''' number after its first hyphen; e.g. "Payment-7" gives 7. Needs the Edit right.
    ''' </summary>
    Private Sub ConvertToAnotherVoucher_MenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Does nothing when no voucher is loaded, which means the id is blank or zero.
        If MyConvertToDecimal(Txt_VoucherId.Text) = 0 Then
            Exit Sub
        End If
        Dim cmd As MySqlCommand = New MySqlCommand( _
                               "SELECT " & _
            "ifnull(right_id,0) AS HasXs " & _
                                  "FROM rights INNER JOIN " & _
                                       "vouchertype ON rights.module_id = vouchertype.vouchertype_id " & _
                                 "WHERE (vouchertype.vouchertype_id = @vouchertype_id)" & _
            " AND (rights.user_id = (select user_id from users where user_name=@user_name) )" & _
            " AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim wrights As Integer = cmd.ExecuteScalar
        If wrights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim wfiscalyear As Decimal = MyConvertToDecimal(Cmb_FiscalYear.SelectedValue)
        Dim wcompany As Decimal = MyConvertToDecimal(Cmb_Company.SelectedValue)
        ' InStr returns 0 when there is no hyphen, so Mid then starts at 1 and the whole text is
        ' converted.
        Dim wvouchertype As Decimal = MyConvertToDecimal(Mid(sender.text, InStr(sender.text, "-") + 1))
        Dim wdid As Long
        ' The new display_id is the next one free within the same fiscal year, company and target
        ' type.
        wdid = NextAvailableID("vouchers_m", "display_id", "where fiscalyear_id=" & wfiscalyear & " and companies_id=" & wcompany & _
                                " and vouchertype_id=" & wvouchertype)


        ' The prefix is read from the first row of the target type's settings for this fiscal year
        ' and company.
        Dim newprefix As System.Data.DataSet = MyDataSet("select Voucher_Prefix from vouchertype_transacc where fiscalyear_id=" & wfiscalyear & " and company_id=" & wcompany & " and vouchertype_id=" & wvouchertype, "vouchertype_transacc")

        ' The suffix is the largest suffix among same-month vouchers of the target type plus one;
        ' e.g. a maximum of 11 gives 12, and no vouchers gives 0+1 = 1. Only the month of
        ' Dt_Voucher is compared, within the fiscal year.
        Dim wsuffix As System.Data.DataSet = MyDataSet("select ifnull(max(vno_suffix),0)+1 from vouchers_m where fiscalyear_id=" & wfiscalyear & " and companies_id=" & wcompany & " and month(dated)=" & Month(Dt_Voucher.Value) & " and vouchertype_id=" & wvouchertype, "vouchers_m")
        ' One update rewrites the display id, the escaped prefix, the suffix and the type on the
        ' vouchers_m header; the detail rows are not touched.
        ExecuteQuery("update vouchers_m set display_id=" & CStr(wdid) & ",vno_prefix='" & MySqlHelper.EscapeString(Convert.ToString(newprefix.Tables(0).Rows(0).Item(0))) & "',vno_suffix=" & MyConvertToDecimal(wsuffix.Tables(0).Rows(0).Item(0)) & ", vouchertype_id=" & wvouchertype & " where voucher_id=" & MyConvertToDecimal(Txt_VoucherId.Text))
        ' Afterwards the entry fields are cleared and the list is reloaded.
        Blank_All()
        Tb_Refresh_Click(Me, Nothing)
    End Sub
End Class
