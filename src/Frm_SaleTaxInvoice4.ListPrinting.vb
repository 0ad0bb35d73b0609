' Supports the sale tax invoice form with four jobs: loading the against-voucher picker,
' previewing a party ledger, handling keys and focus on the item entry boxes, and batch-printing
' the invoices checked in Grd_Results. The database calls use the form's shared conn, and report
' output goes through the Frm_PrintPreview form shown inside mdiMain. Some results pass through
' per-user work tables, so the order of calls matters. The stored procedure must finish before
' tmp_saletax_adj is read, and Cmd_ShowPartyLedger_Click runs before the ledger report is bound
' with a filter on tmp_accledger. CurrentUser_Id ties both filters to the signed-in user.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.Shared


Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the against-voucher picker as it drops down, and only when cmb_AgainstVoucher holds a
    ''' numeric voucher type. Against_DropdownDetailTypeId chooses the source: 0 queries saletax_m
    ''' directly and 1 runs a stored procedure. Any other value leaves the picker's current table
    ''' untouched.
    ''' </summary>
    Private Sub SlcMultiCombo_AgainstVoucher_Dropdown() Handles SlcMultiCombo_AgainstVoucher.Dropdown
        If IsNumeric(cmb_AgainstVoucher.SelectedValue) = False Then Exit Sub
        Dim sqlstr As String
        Dim sqlcmd As MySqlCommand
        Dim da As MySqlDataAdapter
        If Against_DropdownDetailTypeId = 0 Then
            ' Amount adds the absolute values of the total and the tax total, so negative totals
            ' still show as positive; for example -100 and -17 give 117. The customer filter is
            ' added only when AgainstCoaLink is nonzero.
            sqlstr = "SELECT saletax_m.saletaxm_Id as 'Id',   Concat('# [',saletax_m.Display_Id,'] Dt: [',DATE_FORMAT(saletax_m.dated,'%d %b %y'),'] ',customers.customer_name, ' ' , saletax_m.ref_no) as 'Detail', abs(saletaxm_total)+abs(saletaxm_TaxTotal) as Amount" _
                & " FROM (saletax_m INNER JOIN customers ON (saletax_m.customer_id = customers.customer_id))  WHERE saletax_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue _
                & " AND saletax_m.companies_id=" & Cmb_Company.SelectedValue & IIf(AgainstCoaLink = 0, "", " and saletax_m.customer_id=" & Common.MyConvertToDecimal(CStr(SlcMultiCombo_Customer.MyId))) _
                & " and saletax_m.VoucherType_Id = " & cmb_AgainstVoucher.SelectedValue _
                & " and (saletax_m.ref_no like @SearchText or customers.customer_name like @SearchText or saletax_m.Display_Id like @SearchText )"

            sqlcmd = New MySqlCommand(sqlstr, conn)
            ' Wrapping the typed text in % makes it match anywhere in ref_no, customer_name or
            ' Display_Id. The one parameter serves all three LIKE tests.
            sqlcmd.Parameters.AddWithValue("@SearchText", "%" & SlcMultiCombo_AgainstVoucher.MyText & "%")
            Dim table As New DataTable
            da = New MySqlDataAdapter
            da.SelectCommand = sqlcmd
            da.Fill(table)
            SlcMultiCombo_AgainstVoucher.Table = table
            ' Id is what the picker shows once a row is chosen, while Detail and Amount appear
            ' only in the drop-down list.
            SlcMultiCombo_AgainstVoucher.DisplayMember = "Id"
            SlcMultiCombo_AgainstVoucher.ColumnsToDisplay = {"Id", "Detail", "Amount"}
        ElseIf Against_DropdownDetailTypeId = 1 Then

            ' This branch needs the customer's chart-of-account id. If no customer row matches,
            ' nothing runs and the picker keeps its previous table.
            Dim ds As DataSet = Common.MyDataSet("select customer_coaid from customers where customer_id=" & Common.MyConvertToDecimal(CStr(SlcMultiCombo_Customer.MyId)), "customers")
            If ds.Tables(0).Rows.Count > 0 Then


                ' The procedure gets company, fiscal year, the customer's account id and voucher
                ' type. Party type and zone are fixed at 0, and v_InsertIntoTempTable is 1, so its
                ' rows are written to tmp_saletax_adj under the user id passed here.
                Dim Proc_sqlcmd As New MySqlCommand("proc_saletax_adj_1", conn)
                Proc_sqlcmd.CommandType = CommandType.StoredProcedure
                Dim p_companies_id As MySqlParameter = Proc_sqlcmd.Parameters.Add("v_companies_id", MySqlDbType.Int64)
                p_companies_id.Value = Cmb_Company.SelectedValue

                Dim p_fiscalyear_id As MySqlParameter = Proc_sqlcmd.Parameters.Add("v_fiscalyear_id", MySqlDbType.Int64)
                p_fiscalyear_id.Value = Cmb_FiscalYear.SelectedValue
                Dim p_coa_id As MySqlParameter = Proc_sqlcmd.Parameters.Add("v_coa_id", MySqlDbType.Int64)
                p_coa_id.Value = ds.Tables(0).Rows(0)(0)

                Dim p_vouchertype_id As MySqlParameter = Proc_sqlcmd.Parameters.Add("v_vouchertype_id", MySqlDbType.Int64)
                p_vouchertype_id.Value = cmb_AgainstVoucher.SelectedValue

                Dim p_partytype_id As MySqlParameter = Proc_sqlcmd.Parameters.Add("v_partytype_id", MySqlDbType.Int64)
                p_partytype_id.Value = 0

                Dim p_zone_id As MySqlParameter = Proc_sqlcmd.Parameters.Add("v_zone_id", MySqlDbType.Int64)
                p_zone_id.Value = 0

                Dim p_InsertIntoTempTable As MySqlParameter = Proc_sqlcmd.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int64)
                p_InsertIntoTempTable.Value = 1

                Dim p_UserId As MySqlParameter = Proc_sqlcmd.Parameters.Add("v_UserId", MySqlDbType.Int64)
                p_UserId.Value = Common.CurrentUser_Id

                ' ExecuteNonQuery returns no rows, so the results are read back from the work
                ' table by the select below, which must use the same user id as v_UserId.
                Proc_sqlcmd.ExecuteNonQuery()

                sqlstr = "SELECT * from tmp_saletax_adj WHERE user_id=" & CurrentUser_Id

                sqlcmd = New MySqlCommand(sqlstr, conn)
                Dim table As New DataTable
                da = New MySqlDataAdapter
                da.SelectCommand = sqlcmd
                da.Fill(table)
                SlcMultiCombo_AgainstVoucher.Table = table
                SlcMultiCombo_AgainstVoucher.DisplayMember = "Id"
                ' The table comes from SELECT *, so every name listed here, including Paid and
                ' Bal, must be a column of tmp_saletax_adj.
                SlcMultiCombo_AgainstVoucher.ColumnsToDisplay = {"Id", "Detail", "Amount", "Paid", "Bal"}

            End If
        End If
    End Sub
    ''' <summary>
    ''' Previews the party ledger using the Dsr_LedgerAccWOchqDate report.
    ''' </summary>
    Private Sub Cmd_PrintPartyLedger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_PrintPartyLedger.Click
        Setup_Ledger(sender, New Dsr_LedgerAccWOchqDate)
    End Sub
    ''' <summary>
    ''' Rpt is typed Object, so any report instance can be passed. Cmd_ShowPartyLedger_Click runs
    ''' first with a Nothing event argument, and only after it returns are the parameters, source
    ''' and user filter set. The date range runs from 1 January 1901 to the current moment, which
    ''' covers all entries up to now.
    ''' </summary>
    Private Sub Setup_Ledger(ByVal sender As System.Object, ByVal Rpt As Object)
        Cmd_ShowPartyLedger_Click(Me, Nothing)
        Dim Rpt_Params As New ParameterFields
        Dim Rpt_Param As New ParameterField
        Dim Discrete_Value As New ParameterDiscreteValue
        Rpt_Param.ParameterFieldName = "v_dtto"
        Discrete_Value.Value = Common.MySqlDateTime(Now)
        Rpt_Param.CurrentValues.Add(Discrete_Value)
        Rpt_Params.Add(Rpt_Param)

        Dim Rpt_Param2 As New ParameterField
        Dim Discrete_Value2 As New ParameterDiscreteValue
        Rpt_Param2.ParameterFieldName = "v_dtfrom"
        ' The literal 1/1/1901 reads as 1 January whether the culture puts the day or the month
        ' first, so CDate gives the same date either way.
        Discrete_Value2.Value = Common.MySqlDateTime(CDate("1/1/1901"))
        Rpt_Param2.CurrentValues.Add(Discrete_Value2)
        Rpt_Params.Add(Rpt_Param2)

        ' Parameter values are attached to the viewer before the report source is assigned.
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = Rpt_Params


        Dim Rpt2 = Rpt
        Frm_PrintPreview.rpt_Viewer.ReportSource = Rpt2
        ' Limits the report to the current user's rows of tmp_accledger, so other users' rows in
        ' that table do not appear.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_accledger.user_id}=" & CurrentUser_Id
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
    End Sub


    ''' <summary>
    ''' Stores the rate as it stood when the box gained focus, for later comparison elsewhere. CDec
    ''' raises an exception if the text is not a valid number.
    ''' </summary>
    Private Sub Tb_TxtItemsRateC_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_TxtItemsRateC.GotFocus
        Tb_TxtItemsRateC.SelectAll()
        RateGotFocusValue = CDec(Tb_TxtItemsRateC.Text)


    End Sub

    Private Sub Tb_TxtItemsMRP_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_TxtItemsMRP.GotFocus
        Tb_TxtItemsMRP.SelectAll()
    End Sub

    ''' <summary>
    ''' Marking Enter as handled stops the carriage return from being processed as a typed character
    ''' in the rate box.
    ''' </summary>
    Private Sub Tb_TxtItemsRateC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Tb_TxtItemsRateC.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Tb_TxtItemsmrp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Tb_TxtItemsMRP.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Tb_TxtItemsQtyC_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_TxtItemsQtyC.GotFocus
        Tb_TxtItemsQtyC.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter is consumed here as well. Focus moves only when IGP_ScanCode_Visible is 1: to the rate
    ''' box when RateColumnVisible is 1, otherwise to Txt_IgpId. With any other flag value, focus
    ''' stays in the quantity box.
    ''' </summary>
    Private Sub Tb_TxtItemsQtyC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Tb_TxtItemsQtyC.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            If IGP_ScanCode_Visible = 1 Then
                If RateColumnVisible = 1 Then
                    Me.Tb_TxtItemsRateC.Focus()
                Else
                    Me.Txt_IgpId.Focus()
                End If

            End If
        End If
    End Sub

    Private Sub Tb_ActionPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionPrint.Click
        ' Looks for a right row for this form's voucher type (taken from Me.Tag), the user named
        ' in the login box and the access type named Print. The user name is escaped with
        ' MySqlHelper.EscapeString before it goes into the SQL.
        Dim rights As DataSet = Common.MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", "rights")

        ' An empty result means no print right, so the method warns and stops before any report is
        ' built.
        If rights.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' rpt starts as an untyped Nothing and is assigned a report object in each case, so its
        ' members are reached late-bound.
        Dim rpt = Nothing

        ' PrintType_Id selects the report. Any value not listed below prints nothing. Each case
        ' joins the SaletaxM_id values of the checked rows into a comma list; for example, checked
        ' rows with ids 5 and 9 give "5,9" and the formula {saletax_m.saletaxm_id} in [5,9].
        Select Case PrintType_Id
            Case 51
                Dim Selected As String = ""
                Dim IsChecked As Boolean
                For i As Integer = 0 To Grd_Results.RowCount - 1

                    ' The Selected cell value is converted to Boolean. DoEvents lets the UI
                    ' process messages once per row during long scans.
                    IsChecked = Grd_Results.Rows(i).Cells("Selected").Value
                    If IsChecked Then
                        Selected += IIf(Selected = "", "", ",") & Grd_Results.Rows(i).Cells("SaletaxM_id").Value
                    End If
                    Application.DoEvents()
                Next
                rpt = New Dsr_CourierReportGeneralPortrait
                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{saletax_m.saletaxm_id} in [" & Selected & "]"

                Dim txt As CrystalDecisions.CrystalReports.Engine.TextObject
                ' The report must contain a text object named Txt_Heading1, which here gets the
                ' form caption plus " - Report".
                txt = rpt.ReportDefinition.ReportObjects.Item("Txt_Heading1")
                txt.Text = Me.Text + " - Report"

                Frm_PrintPreview.rpt_Viewer.ReportSource = rpt
                Frm_PrintPreview.MdiParent = mdiMain
                Frm_PrintPreview.Show()
            Case 60
                Dim Selected As String = ""
                Dim IsChecked As Boolean
                For i As Integer = 0 To Grd_Results.RowCount - 1

                    IsChecked = Grd_Results.Rows(i).Cells("Selected").Value
                    If IsChecked Then
                        Selected += IIf(Selected = "", "", ",") & Grd_Results.Rows(i).Cells("SaletaxM_id").Value
                    End If
                    Application.DoEvents()
                Next
                ' This report takes two parameters, id and PreviousBal, and both are passed as 0.
                Dim Rpt_Params As New ParameterFields

                Dim Rpt_Param As New ParameterField
                Dim Discrete_Value As New ParameterDiscreteValue
                Dim range_value As New ParameterRangeValue
                Rpt_Param.ParameterFieldName = "id"
                Discrete_Value.Value = 0
                Rpt_Param.CurrentValues.Add(Discrete_Value)
                Rpt_Params.Add(Rpt_Param)

                Dim Rpt_Param3 As New ParameterField
                Dim Discrete_Value3 As New ParameterDiscreteValue
                Dim range_value3 As New ParameterRangeValue
                Rpt_Param3.ParameterFieldName = "PreviousBal"

                Discrete_Value3.Value = 0
                Rpt_Param3.CurrentValues.Add(Discrete_Value3)
                Rpt_Params.Add(Rpt_Param3)
                ' The selection formula and parameters are set on the viewer before the report
                ' source is assigned.
                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{saletax_m.saletaxm_id} in [" & Selected & "]"
                Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = Rpt_Params

                Dim NoOfCopies As String = "0"
                rpt = New Dsr_SaleTaxInvoicePrintLorveza_Multiple
                Frm_PrintPreview.MdiParent = mdiMain
                Frm_PrintPreview.rpt_Viewer.ReportSource = rpt
                Frm_PrintPreview.Show()

                ' The printed counter goes up once for each preview opened with at least one row
                ' checked, whether or not the preview is then sent to a printer.
                If Selected <> "" Then
                    Common.ExecuteQuery("update saletax_m set printed=printed+1 " _
                                        & " where saletaxm_id in (" & Selected & ") ")
                End If


            ' Types 68 and 210 share one report, and unlike type 60 they pass only the id
            ' parameter.
            Case 68, 210
                Dim Selected As String = ""
                Dim IsChecked As Boolean
                For i As Integer = 0 To Grd_Results.RowCount - 1

                    IsChecked = Grd_Results.Rows(i).Cells("Selected").Value
                    If IsChecked Then
                        Selected += IIf(Selected = "", "", ",") & Grd_Results.Rows(i).Cells("SaletaxM_id").Value
                    End If
                    Application.DoEvents()
                Next
                Dim Rpt_Params As New ParameterFields

                Dim Rpt_Param As New ParameterField
                Dim Discrete_Value As New ParameterDiscreteValue
                Dim range_value As New ParameterRangeValue
                Rpt_Param.ParameterFieldName = "id"
                Discrete_Value.Value = 0
                Rpt_Param.CurrentValues.Add(Discrete_Value)
                Rpt_Params.Add(Rpt_Param)
                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{saletax_m.saletaxm_id} in [" & Selected & "]"
                Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = Rpt_Params

                Dim NoOfCopies As String = "0"
                rpt = New Dsr_SaleTaxInvoicePrint_QualeVex_Multiple_2
                Frm_PrintPreview.MdiParent = mdiMain
                Frm_PrintPreview.rpt_Viewer.ReportSource = rpt
                Frm_PrintPreview.Show()

                If Selected <> "" Then
                    Common.ExecuteQuery("update saletax_m set printed=printed+1 " _
                                        & " where saletaxm_id in (" & Selected & ") ")
                End If

            ' Type 121 passes no parameters and does not update the printed counter.
            Case 121
                Dim Selected As String = ""
                Dim IsChecked As Boolean
                For i As Integer = 0 To Grd_Results.RowCount - 1

                    IsChecked = Grd_Results.Rows(i).Cells("Selected").Value
                    If IsChecked Then
                        Selected += IIf(Selected = "", "", ",") & Grd_Results.Rows(i).Cells("SaletaxM_id").Value
                    End If
                    Application.DoEvents()
                Next
                rpt = New Dsr_SaleTaxInvoicePrint_LorlaNor_TaxInv
                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{saletax_m.saletaxm_id} in [" & Selected & "]"
                Frm_PrintPreview.rpt_Viewer.ReportSource = rpt
                Frm_PrintPreview.MdiParent = mdiMain
                Frm_PrintPreview.Show()

            ' Type 206 follows the same pattern as 68, with its own report class, and increments
            ' the printed counter.
            Case 206
                Dim Selected As String = ""
                Dim IsChecked As Boolean
                For i As Integer = 0 To Grd_Results.RowCount - 1

                    IsChecked = Grd_Results.Rows(i).Cells("Selected").Value
                    If IsChecked Then
                        Selected += IIf(Selected = "", "", ",") & Grd_Results.Rows(i).Cells("SaletaxM_id").Value
                    End If
                    Application.DoEvents()
                Next
                Dim Rpt_Params As New ParameterFields

                Dim Rpt_Param As New ParameterField
                Dim Discrete_Value As New ParameterDiscreteValue
                Dim range_value As New ParameterRangeValue
                Rpt_Param.ParameterFieldName = "id"
                Discrete_Value.Value = 0
                Rpt_Param.CurrentValues.Add(Discrete_Value)
                Rpt_Params.Add(Rpt_Param)
                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{saletax_m.saletaxm_id} in [" & Selected & "]"
                Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = Rpt_Params

                Dim NoOfCopies As String = "0"
                rpt = New Dsr_SaleTaxInvoicePrint_FenveRio_Multiple
                Frm_PrintPreview.MdiParent = mdiMain
                Frm_PrintPreview.rpt_Viewer.ReportSource = rpt
                Frm_PrintPreview.Show()

                If Selected <> "" Then
                    Common.ExecuteQuery("update saletax_m set printed=printed+1 " _
                                        & " where saletaxm_id in (" & Selected & ") ")
                End If
            ' Type 207 repeats the 206 steps with a different report class.
            Case 207
                Dim Selected As String = ""
                Dim IsChecked As Boolean
                For i As Integer = 0 To Grd_Results.RowCount - 1

                    IsChecked = Grd_Results.Rows(i).Cells("Selected").Value
                    If IsChecked Then
                        Selected += IIf(Selected = "", "", ",") & Grd_Results.Rows(i).Cells("SaletaxM_id").Value
                    End If
                    Application.DoEvents()
                Next

                Dim Rpt_Params As New ParameterFields

                Dim Rpt_Param As New ParameterField
                Dim Discrete_Value As New ParameterDiscreteValue
                Dim range_value As New ParameterRangeValue
                Rpt_Param.ParameterFieldName = "id"
                Discrete_Value.Value = 0
                Rpt_Param.CurrentValues.Add(Discrete_Value)
                Rpt_Params.Add(Rpt_Param)
                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{saletax_m.saletaxm_id} in [" & Selected & "]"
                Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = Rpt_Params

                Dim NoOfCopies As String = "0"
                rpt = New Dsr_SaleTaxInvoicePrint_FenveRio_Multiple_2
                Frm_PrintPreview.MdiParent = mdiMain
                Frm_PrintPreview.rpt_Viewer.ReportSource = rpt
                Frm_PrintPreview.Show()

                If Selected <> "" Then
                    Common.ExecuteQuery("update saletax_m set printed=printed+1 " _
                                        & " where saletaxm_id in (" & Selected & ") ")
                End If

        End Select

    End Sub


    ''' <summary>
    ''' Pressing Down in the barcode box hands focus to SetFocusOnGrdSaletax, passing the row index
    ''' of the grid's current cell.
    ''' </summary>
    Private Sub Tb_TxtItemsBarcode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Tb_TxtItemsBarcode.KeyUp
        If e.KeyCode = Keys.Down Then
            SetFocusOnGrdSaletax(Grd_SaleTax.CurrentCellAddress.Y)
        End If
    End Sub
End Class
