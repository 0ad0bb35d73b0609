' Handles the search-results grid, the two result printouts and direct saving of the description.
' Ticking rows in Grd_Results keeps a running amount total in Tb_StatusSelected, and the
' select-all and select-none buttons reset that total. The detail printout passes a report
' selection formula from MakeCriteria_List to the shared preview viewer. The summary printout
' first fills a per-user temporary table with account totals. Both printouts pass the same
' readable criteria text as the CriteriaText parameter, and both refuse users without the Print
' right for the voucher type in Me.Tag.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_JV_Pending
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Only a click whose current cell is in the Selected column flips the tick, and that row's
    ''' amount is then added to or taken off the running total. For example, a total of 100 becomes
    ''' 350 when a row of 250 is ticked and falls back to 100 when it is unticked.
    ''' </summary>
    Private Sub Grd_Results_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Grd_Results.CellMouseClick
        Dim _TickStatus As Boolean

        If Grd_Results.CurrentCellAddress.X = Grd_Results.Columns("Selected").Index Then
            Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Selected").Value = Not (Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Selected").Value)
            _TickStatus = Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Selected").Value
            If _TickStatus = True Then
                Tb_StatusSelected.Text = MyConvertToDecimal(Tb_StatusSelected.Text) + MyConvertToDecimal(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Amount").Value)
            Else
                Tb_StatusSelected.Text = MyConvertToDecimal(Tb_StatusSelected.Text) - MyConvertToDecimal(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Amount").Value)
            End If
        End If
        ' The total is reformatted with Decimals on every click, including clicks in other
        ' columns.
        Tb_StatusSelected.Text = MyConvertToCurrency_X(Tb_StatusSelected.Text, Decimals)
    End Sub

    ''' <summary>
    ''' With no rows, the existing total is left as it is. Otherwise the total restarts at 0 and
    ''' each row's amount is added as its tick is set, so rows that were already ticked are not
    ''' counted twice.
    ''' </summary>
    Private Sub Tb_ActionSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_ActionSelectAll.Click
        Dim _Counter As Integer
        If Grd_Results.RowCount <= 0 Then
            Exit Sub
        End If
        Tb_StatusSelected.Text = 0
        For _Counter = 0 To Grd_Results.RowCount - 1
            Grd_Results.Rows(_Counter).Cells("Selected").Value = True
            Tb_StatusSelected.Text = MyConvertToDecimal(Tb_StatusSelected.Text) + MyConvertToDecimal(Grd_Results.Rows(_Counter).Cells("Amount").Value)
            ' DoEvents lets the form repaint and respond while a long grid is ticked row by row.
            Application.DoEvents()
        Next _Counter
        Tb_StatusSelected.Text = MyConvertToCurrency_X(Tb_StatusSelected.Text, Decimals)
    End Sub

    Private Sub Tb_ActionSelectNone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_ActionSelectNone.Click
        Dim _Counter As Integer
        ' Unticking everything sets the total straight to 0 instead of subtracting each amount.
        Tb_StatusSelected.Text = 0
        For _Counter = 0 To Grd_Results.RowCount - 1
            Grd_Results.Rows(_Counter).Cells("Selected").Value = False
            Application.DoEvents()
        Next _Counter
    End Sub


    ''' <summary>
    ''' Builds the report selection formula: fields are written as {table.field}, dates as Date
    ''' (year,month,day), and text values in single quotes with embedded quotes doubled. A filter
    ''' whose box is empty or whose date picker is unchecked adds nothing. For example, voucher
    ''' numbers 5 to 9 add " and {vouchers_m_pending.voucher_id}&gt;=5 and
    ''' {vouchers_m_pending.voucher_id}&lt;=9" after the voucher type test.
    ''' </summary>
    Private Function MakeCriteria_List() As String
        Dim _SelectionFormula As String
        _SelectionFormula = "{vouchers_m_pending.vouchertype_id}=" & Me.Tag & " "
        _SelectionFormula = _SelectionFormula & IIf(Txt_VoucherIdFrom.Text = "", "", " and {vouchers_m_pending.voucher_id}>=" & MyConvertToDecimal(Txt_VoucherIdFrom.Text)) & _
                                                IIf(Txt_VoucherIdTo.Text = "", "", " and {vouchers_m_pending.voucher_id}<=" & MyConvertToDecimal(Txt_VoucherIdTo.Text)) & _
                                                IIf(Cmb_FiscalYear.Text = "", "", " and {vouchers_m_pending.fiscalyear_id}=" & Cmb_FiscalYear.SelectedValue & " ") & _
                                                IIf(Cmb_Company.Text = "", "", " and {vouchers_m_pending.companies_id}=" & Cmb_Company.SelectedValue & " ")
        ' The date bounds apply to vouchers_d_pending.chq_dated, the cheque date of the lines, and
        ' both ends are inclusive.
        _SelectionFormula = _SelectionFormula & IIf(Dt_From.Checked = True, " and {vouchers_d_pending.chq_dated} >= " & IIf(Dt_From.Checked = True, "Date (" & Year(Dt_From.Value) & "," & Month(Dt_From.Value) & "," & Microsoft.VisualBasic.DateAndTime.Day(Dt_From.Value) & ")", ""), "")
        _SelectionFormula = _SelectionFormula & IIf(Dt_To.Checked = True, " and {vouchers_d_pending.chq_dated} <= " & IIf(Dt_To.Checked = True, "Date (" & Year(Dt_To.Value) & "," & Month(Dt_To.Value) & "," & Microsoft.VisualBasic.DateAndTime.Day(Dt_To.Value) & ")", ""), "")
        _SelectionFormula = _SelectionFormula & IIf(SlcMultiCombo_Coa.MyText = "", "", " and {vouchers_d_pending.coa_name} = '" & Replace(SlcMultiCombo_Coa.MyText, "'", "''") & "'")
        ' Narration matches anywhere in the text, because the value is wrapped in * wildcards for
        ' like.
        _SelectionFormula = _SelectionFormula & IIf(Txt_Narration.Text = "", "", " and {vouchers_d_pending.narration} like '*" & Replace(Txt_Narration.Text, "'", "''") & "*'")
        ' The amount bounds go into the formula exactly as typed, with no conversion.
        _SelectionFormula = _SelectionFormula & IIf(Txt_AmountFrom.Text = "", "", " and {vouchers_d_pending.amount}>=" & Txt_AmountFrom.Text) & _
                                            IIf(Txt_AmountTo.Text = "", "", (" and {vouchers_d_pending.amount}<=" & Txt_AmountTo.Text))
        Return _SelectionFormula
    End Function

    Private Sub Cmd_PrintResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                        Handles Cmd_PrintDetail.Click
        ' This is the same rights query as for search, but for the Print access type; a zero
        ' result stops before anything is logged.
        Dim _Cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights " & _
                                     "INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id" & _
                                     " WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = " & _
                                     "(select user_id from users where user_name=@UserName) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        _Cmd.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        If CInt(_Cmd.ExecuteScalar) = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ''log it
        Log(Me.Tag, "PRINT RESULTS", Lbl_DisplayId.Text)
        ' The button stays disabled while the report is set up and is enabled again after the
        ' preview form is shown.
        Cmd_PrintDetail.Enabled = False
        With Frm_PrintPreview.rpt_Viewer
            ' The selection formula is put on the viewer before the report source is assigned, so
            ' the viewer already has the filter when the report arrives.
            .SelectionFormula = MakeCriteria_List()
        End With
        Dim _Report As Object = Nothing
        _Report = New Dsr_VoucherRegAcc_Outlined_PrintResults_Pending

        Dim _StrCriteria As String
        _StrCriteria = ""
        ' CriteriaText is a readable summary of the chosen filters, one filter per line. For
        ' example, From # 5 and To # 9 with no other filters give two lines. An upper amount bound
        ' joins the lower one on the same line after a space.
        _StrCriteria = _StrCriteria & IIf(Txt_VoucherIdFrom.Text = "", "", ControlChars.NewLine & "From # " & Txt_VoucherIdFrom.Text) & _
                                            IIf(Txt_VoucherIdTo.Text = "", "", (ControlChars.NewLine & "To # " & Txt_VoucherIdTo.Text))
        _StrCriteria = _StrCriteria & IIf(Dt_From.Checked = False, "", ControlChars.NewLine & "From date: " & Dt_From.Text) & _
                                            IIf(Dt_To.Checked = False, "", (ControlChars.NewLine & "To Date: " & Dt_To.Text))
        _StrCriteria = _StrCriteria & IIf(SlcMultiCombo_Coa.MyText = "", "", ControlChars.NewLine & "Account: " & SlcMultiCombo_Coa.MyText & "(" & SlcMultiCombo_Coa.MyId & ")")
        _StrCriteria = _StrCriteria & IIf(Txt_Narration.Text = "", "", ControlChars.NewLine & "Narration: " & Txt_Narration.Text)
        _StrCriteria = _StrCriteria & IIf(Txt_AmountFrom.Text = "", "", ControlChars.NewLine & "Amount greater than: " & Txt_AmountFrom.Text) & _
                                            IIf(Txt_AmountTo.Text = "", "", (" Amount less than: " & Txt_AmountTo.Text))

        Dim _PField As CrystalDecisions.Shared.ParameterField
        Dim _PFields As New CrystalDecisions.Shared.ParameterFields
        Dim _PDiscreteValue As CrystalDecisions.Shared.ParameterDiscreteValue
        _PField = New CrystalDecisions.Shared.ParameterField
        _PDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue

        _PField.ParameterFieldName = "CriteriaText"
        _PDiscreteValue.Value = Trim(_StrCriteria)
        _PField.CurrentValues.Add(_PDiscreteValue)
        _PFields.Add(_PField)
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = _PFields

        Frm_PrintPreview.rpt_Viewer.ReportSource = ((_Report))
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
        Cmd_PrintDetail.Enabled = True
    End Sub

    Private Sub Txt_Description_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Description.LostFocus
        ' In direct-save mode the description is written to the master row as soon as the box
        ' loses focus, with no Save step. A blank or zero voucher id, as on a blank form, writes
        ' nothing. After writing, the refresh handler is called.
        If SaveDirect_Enabled = 1 And MyConvertToDecimal(Txt_VoucherId.Text) > 0 Then
            ExecuteQuery("update vouchers_m_pending set description='" & MySqlHelper.EscapeString(Txt_Description.Text) & "' where voucher_id=" & MyConvertToDecimal(Txt_VoucherId.Text))
            Tb_Refresh_Click(Me, e)
        End If
    End Sub

    Private Sub Cmd_PrintSummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_PrintSummary.Click

        Dim _Cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights " & _
                                     "INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id" & _
                                     " WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = " & _
                                     "(select user_id from users where user_name=@UserName) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        _Cmd.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        If CInt(_Cmd.ExecuteScalar) = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ''log it
        Log(Me.Tag, "PRINT RESULTS", Lbl_DisplayId.Text)
        Cmd_PrintSummary.Enabled = False

        ' Rows in the temporary table are keyed by CurrentUser_Id, so this clears only this user's
        ' rows and each run starts from an empty set.
        ExecuteQuery("delete from tmp_acctrialclosingbalonly where User_Id=" & CurrentUser_Id)
        ' Sums the line amounts per account name over the matching vouchers and stores one row per
        ' account with this user's id. The filters follow MakeCriteria_List but use SQL syntax and
        ' parameters, and date bounds are compared as MySqlDateTime text.
        Dim _SumCmd As New MySqlCommand("insert into tmp_acctrialclosingbalonly (Subscription,Balance,User_Id)  select coa_name,sum(amount)," & CurrentUser_Id & " from vouchers_m_pending inner join vouchers_d_pending on vouchers_m_pending.voucher_id=vouchers_d_pending.voucher_id " & _
                         " where vouchers_m_pending.vouchertype_id=@VoucherTypeId" &
                         IIf(Cmb_FiscalYear.Text = "", "", " and vouchers_m_pending.fiscalyear_id=@FiscalYearId") &
                         IIf(Cmb_Company.Text = "", "", " and vouchers_m_pending.companies_id=@CompanyId") &
                         IIf(Txt_VoucherIdFrom.Text = "", "", " and vouchers_m_pending.voucher_id>=" & MyConvertToDecimal(Txt_VoucherIdFrom.Text)) &
                         IIf(Txt_VoucherIdTo.Text = "", "", (" and vouchers_m_pending.voucher_id<=" & MyConvertToDecimal(Txt_VoucherIdTo.Text))) &
                         IIf(Dt_From.Checked = True, " and vouchers_d_pending.chq_dated >= '" & MySqlDateTime(Dt_From.Value) & "'", "") &
                         IIf(Dt_To.Checked = True, " and vouchers_d_pending.chq_dated <= '" & MySqlDateTime(Dt_To.Value) & "'", "") &
                         IIf(SlcMultiCombo_Coa.MyText = "", "", " and vouchers_d_pending.coa_name = @CoaName") &
                         IIf(Txt_Narration.Text = "", "", " and vouchers_d_pending.narration like @Narration") &
                         IIf(Txt_AmountFrom.Text = "", "", " and vouchers_d_pending.amount>=@AmountFrom") &
                            IIf(Txt_AmountTo.Text = "", "", " and vouchers_d_pending.amount<=@AmountTo") & " group by coa_name", conn)
        _SumCmd.Parameters.AddWithValue("@VoucherTypeId", Me.Tag)
        _SumCmd.Parameters.AddWithValue("@FiscalYearId", Cmb_FiscalYear.SelectedValue)
        _SumCmd.Parameters.AddWithValue("@CompanyId", Cmb_Company.SelectedValue)
        If SlcMultiCombo_Coa.MyText <> "" Then
            _SumCmd.Parameters.AddWithValue("@CoaName", SlcMultiCombo_Coa.MyText & "")
        End If
        If Txt_Narration.Text <> "" Then
            ' The % wrapping gives a contains match, so a narration of rent becomes %rent%.
            _SumCmd.Parameters.AddWithValue("@Narration", "%" & Txt_Narration.Text & "%")
        End If
        If Txt_AmountFrom.Text <> "" Then
            _SumCmd.Parameters.AddWithValue("@AmountFrom", Txt_AmountFrom.Text)
        End If
        If Txt_AmountTo.Text <> "" Then
            _SumCmd.Parameters.AddWithValue("@AmountTo", Txt_AmountTo.Text)
        End If
        _SumCmd.ExecuteNonQuery()


        ' Accounts whose lines net to zero are dropped, for example an account with one line of
        ' 500 and one of -500.
        ExecuteQuery("delete from tmp_acctrialclosingbalonly where balance=0 and User_Id=" & CurrentUser_Id)

        ' The summary report is shown the same way as the detail report and gets the same
        ' CriteriaText, but no selection formula is set here.
        Dim _Report As Object = Nothing
        _Report = New Dsr_VoucherRegAcc_Outlined_PrintResults_Pending_Summary

        Dim _StrCriteria As String
        _StrCriteria = ""
        _StrCriteria = _StrCriteria & IIf(Txt_VoucherIdFrom.Text = "", "", ControlChars.NewLine & "From # " & Txt_VoucherIdFrom.Text) &
                                            IIf(Txt_VoucherIdTo.Text = "", "", (ControlChars.NewLine & "To # " & Txt_VoucherIdTo.Text))
        _StrCriteria = _StrCriteria & IIf(Dt_From.Checked = False, "", ControlChars.NewLine & "From date: " & Dt_From.Text) &
                                            IIf(Dt_To.Checked = False, "", (ControlChars.NewLine & "To Date: " & Dt_To.Text))
        _StrCriteria = _StrCriteria & IIf(SlcMultiCombo_Coa.MyText = "", "", ControlChars.NewLine & "Account: " & SlcMultiCombo_Coa.MyText & "(" & SlcMultiCombo_Coa.MyId & ")")
        _StrCriteria = _StrCriteria & IIf(Txt_Narration.Text = "", "", ControlChars.NewLine & "Narration: " & Txt_Narration.Text)
        _StrCriteria = _StrCriteria & IIf(Txt_AmountFrom.Text = "", "", ControlChars.NewLine & "Amount greater than: " & Txt_AmountFrom.Text) &
                                            IIf(Txt_AmountTo.Text = "", "", (" Amount less than: " & Txt_AmountTo.Text))

        Dim _PField As CrystalDecisions.Shared.ParameterField
        Dim _PFields As New CrystalDecisions.Shared.ParameterFields
        Dim _PDiscreteValue As CrystalDecisions.Shared.ParameterDiscreteValue
        _PField = New CrystalDecisions.Shared.ParameterField
        _PDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue

        _PField.ParameterFieldName = "CriteriaText"
        _PDiscreteValue.Value = Trim(_StrCriteria)
        _PField.CurrentValues.Add(_PDiscreteValue)
        _PFields.Add(_PField)
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = _PFields

        Frm_PrintPreview.rpt_Viewer.ReportSource = ((_Report))
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
        Cmd_PrintSummary.Enabled = True


    End Sub

    Private Sub Tb_AddDoubleEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_AddDoubleEntry.Click

    End Sub
End Class
