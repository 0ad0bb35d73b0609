' Adds two actions to the voucher search form: retagging the vouchers ticked in the results grid,
' and printing the current search as a Crystal report. Both first ask the database whether the
' logged-in user holds a right for the voucher type kept in the form's Tag. Retagging needs Edit
' and printing needs Print, and either stops with a message when that lookup yields 0. Printing
' turns the search fields into a selection formula through MakeCriteria_List and a readable
' summary for the report's CriteriaText parameter, then hands both to the shared preview form.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_PaymentReceiptVoucher3
    Inherits System.Windows.Forms.Form

    Private Sub Tb_ChangeTagOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ChangeTagOK.Click
        Dim r As Integer
        Dim ChkCmd As MySqlCommand = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        ChkCmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' ifnull turns a null right_id into 0, and when no row comes back the Nothing from
        ' ExecuteScalar also converts to 0, so a missing right row denies access too.
        Dim CHRights As Integer = ChkCmd.ExecuteScalar
        If CHRights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' With no tag chosen the handler returns without calling the cancel handler, so the panel
        ' stays as it is.
        If Cmb_ChangeTag.SelectedIndex = -1 Then
            Exit Sub
        End If
        r = MsgBox("Do you want to change Tag to [" & Cmb_ChangeTag.Text & "] ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)

        Dim stifids As String = ""
        If r = vbYes Then
            Dim i As Integer
            Dim mychecked As Boolean
            ' Builds a comma-separated id list from the ticked rows; for example, ticked rows with
            ' voucher_id2 7 and 12 give "7,12".
            For i = 0 To Grd_Results.RowCount - 1
                mychecked = Grd_Results.Rows(i).Cells("Selected").Value
                If mychecked = True Then
                    stifids = IIf(Len(stifids) = 0, Grd_Results.Rows(i).Cells("voucher_id2").Value, stifids & "," & Grd_Results.Rows(i).Cells("voucher_id2").Value)
                End If
            Next
            ' A chosen tag whose value is 0, or no ticked rows, skips the update.
            If Cmb_ChangeTag.SelectedValue <> 0 AndAlso Len(stifids) > 0 Then
                ' Matches the ticked detail rows and every row whose parent_voucherid2 is one of
                ' them, so child lines take the same tag as their parent.
                ExecuteQuery("update vouchers_d set tag_id=" & Cmb_ChangeTag.SelectedValue & " where voucher_id2 in (" & stifids & ") or parent_voucherid2 in (" & stifids & ")")
            End If
            MessageBox.Show("Changed successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' Runs on both the Yes and the No answer.
        Tb_ChangeTagCancel_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Always starts with the voucher type from Me.Tag and appends one " and ..." clause per filled
    ''' field, while empty fields add nothing; for example, From 5 and To 9 alone add " and
    ''' {vouchers_m.voucher_id}&gt;=5 and {vouchers_m.voucher_id}&lt;=9".
    ''' </summary>
    Private Function MakeCriteria_List() As String
        Dim s As String
        s = "{vouchers_m.vouchertype_id}=" & Me.Tag & " "
        s = s & IIf(Txt_VoucherIdFrom.Text = "", "", " and {vouchers_m.voucher_id}>=" & MyConvertToDecimal(Txt_VoucherIdFrom.Text)) & IIf(Txt_VoucherIdTo.Text = "", "", " and {vouchers_m.voucher_id}<=" & MyConvertToDecimal(Txt_VoucherIdTo.Text)) & IIf(Cmb_FiscalYear.Text = "", "", " and {vouchers_m.fiscalyear_id}=" & Cmb_FiscalYear.SelectedValue & " ") & IIf(Cmb_Company.Text = "", "", " and {vouchers_m.companies_id}=" & Cmb_Company.SelectedValue & " ")
        ' A date bound is added only when its picker is ticked, and it is written as a Crystal
        ' Date(year, month, day) call built from the picker value.
        s = s & IIf(Dt_From.Checked = True, " and {vouchers_m.dated} >= " & IIf(Dt_From.Checked = True, "Date (" & Year(Dt_From.Value) & "," & Month(Dt_From.Value) & "," & DateAndTime.Day(Dt_From.Value) & ")", "'2001,01,01'"), "")
        s = s & IIf(Dt_To.Checked = True, " and {vouchers_m.dated} <= " & IIf(Dt_To.Checked = True, "Date (" & Year(Dt_To.Value) & "," & Month(Dt_To.Value) & "," & DateAndTime.Day(Dt_To.Value) & ")", "'2050-01-01'"), "")
        ' audituser_enabled chooses the account-name column, coa_name at 0 and coa_name_audit at
        ' 1; any other value adds no account-head clause. Quotes are doubled so the literal stays
        ' closed.
        If audituser_enabled = 0 Then
            s = s & IIf(SlcMultiCombo_CoaHead.MyText = "", "", " and ({coa_head.coa_name} = '" & Replace(SlcMultiCombo_CoaHead.MyText, "'", "''") & "') ")
        ElseIf audituser_enabled = 1 Then
            s = s & IIf(SlcMultiCombo_CoaHead.MyText = "", "", " and ({coa_head.coa_name_audit} = '" & Replace(SlcMultiCombo_CoaHead.MyText, "'", "''") & "') ")
        End If

        ' The chosen account id matches either the coa_1 or the coa table in the report.
        s = s & IIf(MyConvertToDecimal(SlcMultiCombo_Coa.MyId) = 0, "", " and ({coa_1.coa_id} = " & SlcMultiCombo_Coa.MyId & " or {coa.coa_id} = " & SlcMultiCombo_Coa.MyId & " )")

        ' Single quotes are removed here rather than doubled, and the text is wrapped in *
        ' wildcards so it matches anywhere in the narration.
        s = s & IIf(Txt_Narration.Text = "", "", IIf(audituser_enabled = 0, " and {vouchers_d.narration} like '*" & Replace(Txt_Narration.Text, "'", "") & "*'", " and {vouchers_d.narration_audit} like '*" & Replace(Txt_Narration.Text, "'", "") & "*'"))
        ' InvariantCulture keeps '.' as the decimal mark, so 1500.5 is written as "1500.5"
        ' whatever the machine's locale.
        s = s & IIf(Txt_AmountFrom.Text = "", "", " and {vouchers_d.amount}>=" & CDec(MyConvertToDecimal(Txt_AmountFrom.Text)).ToString(System.Globalization.CultureInfo.InvariantCulture)) & IIf(Txt_AmountTo.Text = "", "", " and {vouchers_d.amount}<=" & CDec(MyConvertToDecimal(Txt_AmountTo.Text)).ToString(System.Globalization.CultureInfo.InvariantCulture))

        ' The rep filter applies only when Rep_Visible is 1 and the id is above 0; an empty MyId
        ' counts as 0.
        s = s & IIf(Rep_Visible = 1 And IIf(SlcMultiCombo_RepFind.MyId = "", 0, SlcMultiCombo_RepFind.MyId) > 0, " and {vouchers_d.rep_id}=" & IIf(SlcMultiCombo_RepFind.MyId = "", 0, SlcMultiCombo_RepFind.MyId), "")

        ' When only one cheque date is ticked, the other end of the between is filled with a fixed
        ' literal bound.
        s = s & IIf(ChqDetail_Visible = 1 And (Dt_FindChqDatedFrom.Checked Or Dt_FindChqDatedTo.Checked), " and {vouchers_d.chq_dated} between " & IIf(Dt_FindChqDatedFrom.Checked, "'" & MySqlDateTime(Dt_FindChqDatedFrom.Value) & "'", "'1901-01-01'") & " and " & IIf(Dt_FindChqDatedTo.Checked, "'" & MySqlDateTime(Dt_FindChqDatedTo.Value) & "'", "'2050-01-01'"), "")
        s = s & IIf(ChqDetail_Visible = 0 Or Txt_FindChqDetail.Text = "", "", " and {vouchers_d.chq_detail} like '*" & Replace(Txt_FindChqDetail.Text, "'", "") & "*'")

        ' The tag filter uses the same empty-means-0 rule as the rep filter.
        s = s & IIf(IIf(SlcMultiCombo_TagFind.MyId = "", 0, SlcMultiCombo_TagFind.MyId) > 0, " and {vouchers_d.tag_id}=" & IIf(SlcMultiCombo_TagFind.MyId = "", 0, SlcMultiCombo_TagFind.MyId), "")

        Return s
    End Function

    Private Sub Cmd_PrintResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_PrintResults.Click


        Dim ChkCmd As MySqlCommand = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        ChkCmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim CHRights As Integer = ChkCmd.ExecuteScalar
        If CHRights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Logs the voucher number fields joined with hyphens.
        Log(Me.Tag, "PRINT RESULTS", Txt_VoucherPrefix.Text & "-" & Txt_VoucherMonth.Text & "-" & Txt_VoucherSuffix.Text)

        ' Disabled while the report is assembled and enabled again at the end of the handler.
        Cmd_PrintResults.Enabled = False

        ' The selection formula comes from MakeCriteria_List and is set before the report source
        ' is assigned.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = MakeCriteria_List()

        Dim myreport As Object = Nothing


        ' PrintType_Id values 1 to 4 share one report, and audituser_enabled picks its plain or
        ' audit form; 5 uses the tag report; other values leave myreport as Nothing.
        Select Case PrintType_Id

            Case 1, 2, 3, 4
                If audituser_enabled = 0 Then
                    myreport = New Dsr_VoucherRegAccPaymentReceipt_Outlined_PrintResults
                ElseIf audituser_enabled = 1 Then
                    myreport = New Dsr_VoucherRegAccPaymentReceipt_Outlined_PrintResults_Audit
                End If

            Case 5
                myreport = New Dsr_VoucherRegAccPaymentReceipt_Outlined_Tag_PrintResults

        End Select


        Dim s As String = ""


        ' This is display text only and echoes the raw field text.
        s = s & IIf(Txt_VoucherIdFrom.Text = "", "", vbCrLf & "From # " & Txt_VoucherIdFrom.Text) & IIf(Txt_VoucherIdTo.Text = "", "", vbCrLf & "To # " & Txt_VoucherIdTo.Text)
        ' Uses the pickers' Text, so dates appear as the controls display them rather than in the
        ' formula's form.
        s = s & IIf(Dt_From.Checked = False, "", vbCrLf & "From date: " & Dt_From.Text) & IIf(Dt_To.Checked = False, "", vbCrLf & "To Date: " & Dt_To.Text)
        s = s & IIf(SlcMultiCombo_Coa.MyText = "", "", vbCrLf & "Account: " & SlcMultiCombo_Coa.MyText & "(" & SlcMultiCombo_Coa.MyId & ")")
        s = s & IIf(Txt_Narration.Text = "", "", vbCrLf & "Narration: " & Txt_Narration.Text)
        s = s & IIf(Txt_AmountFrom.Text = "", "", vbCrLf & "Amount greater than: " & Txt_AmountFrom.Text) & IIf(Txt_AmountTo.Text = "", "", " Amount less than: " & Txt_AmountTo.Text)
        s = s & IIf(SlcMultiCombo_RepFind.MyText = "", "", vbCrLf & "Rep.: " & SlcMultiCombo_RepFind.MyText & "(" & IIf(SlcMultiCombo_RepFind.MyId = "", 0, SlcMultiCombo_RepFind.MyId) & ")")
        s = s & IIf(Dt_FindChqDatedFrom.Checked = False, "", vbCrLf & "From chq. date: " & Dt_FindChqDatedFrom.Text) & IIf(Dt_FindChqDatedTo.Checked = False, "", vbCrLf & "To chq. date: " & Dt_FindChqDatedTo.Text)
        s = s & IIf(Txt_FindChqDetail.Text = "", "", vbCrLf & "Cheq. detail: " & Txt_FindChqDetail.Text)
        s = s & IIf(IIf(SlcMultiCombo_TagFind.MyId = "", 0, SlcMultiCombo_TagFind.MyId) > 0, vbCrLf & "Tag: " & SlcMultiCombo_TagFind.MyText, "")


        ' The report receives two parameters, CriteriaText from the summary above and Heading from
        ' the form caption plus " Reports", and both are set together as ParameterFieldInfo.
        Dim crParameterFields As CrystalDecisions.Shared.ParameterFields = New CrystalDecisions.Shared.ParameterFields
        Dim crParameterField As CrystalDecisions.Shared.ParameterField = New CrystalDecisions.Shared.ParameterField
        Dim crParameterDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue

        crParameterField.ParameterFieldName = "CriteriaText"
        crParameterDiscreteValue.Value = Trim(s)
        crParameterField.CurrentValues.Add(crParameterDiscreteValue)
        crParameterFields.Add(crParameterField)

        Dim crParameterField2 As CrystalDecisions.Shared.ParameterField = New CrystalDecisions.Shared.ParameterField
        Dim crParameterDiscreteValue2 As New CrystalDecisions.Shared.ParameterDiscreteValue

        crParameterField2.ParameterFieldName = "Heading"
        crParameterDiscreteValue2.Value = Lbl_FormCaption.Text & " Reports"
        crParameterField2.CurrentValues.Add(crParameterDiscreteValue2)
        crParameterFields.Add(crParameterField2)
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = crParameterFields


        Frm_PrintPreview.rpt_Viewer.ReportSource = myreport
        ' The preview opens as an MDI child of mdiMain.
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()

        Cmd_PrintResults.Enabled = True

    End Sub

End Class
