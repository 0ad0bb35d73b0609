' Runs the repair-order search, opens a chosen result, finds an order by its number, prints the
' loaded order, and adds, edits or deletes the repair-sourcing detail rows. The search, find and
' print actions each start with a rights lookup. It joins the rights, vouchertype, users and
' access_types tables using the form's Tag as the voucher type and the logged-in user name. The
' hidden repairorder_Id grid column links a search result to Fill_All. Each sourcing change ends
' by calling Update_Net and Update_Contract_Master so the form's figures are refreshed after the
' detail rows change.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Imports System.Windows

Partial Public Class Frm_RepairOrder
    Inherits System.Windows.Forms.Form

#Region "Handles"
    Private Sub Cmd_ShowResults_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ShowResults.Click
        ' The user name is escaped with MySqlHelper.EscapeString before it is placed in the SQL
        ' text.
        Dim cmd_rights_preventAddEdit As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " & _
         "WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')) " & _
        "AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)

        ' If no rights row matches, ExecuteScalar returns Nothing, which converts to 0 here. A
        ' null right_id also gives 0 through ifnull. Both cases block the search.
        Dim rights_preventAddEdit As Integer = cmd_rights_preventAddEdit.ExecuteScalar
        If rights_preventAddEdit = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Return
        End If
        If Not Created Then Return
        Dim str_Select As String

        ' The column list depends on Role_Id. Role 1 adds the "X Doc." and "X #" columns, which
        ' come from a self-join on RO_No and RO_VoucherTypeId added near the end of this string.
        ' Role 2 adds "Final Paid". Each optional piece carries its own trailing comma, so the
        ' list stays valid either way.
        str_Select = "SELECT repairorder.repairorder_Id, " & _
                                " repairorder.display_id Id, " & _
                                " repairorder.dated Date, " & _
                                IIf(Role_Id = 1, " RO_Crossed_VTypeName.vouchertype_name `X Doc.`, RO_Crossed.display_id `X #`,", "") & _
                                " customers.customer_name `Customer Account`, " & _
                                " repairorder.customer_name `Customer Name`, " & _
                                " repairorder.customer_cell `Customer Cell.`, " & _
                                " format(repairorder.repair_estimate,0)`Estimate`, format(repairorder.repair_advancepaid,0)`Advanced`," & _
                                IIf(Role_Id = 2, " format(repairorder.repair_finalpaid,0)`Final Paid`,", "") & _
                                " repairorder.ProductName `Product Name`, " & _
                                " repairorder.Processor `Processor`, " & _
                                " repairorder.ram `Ram`, " & _
                                " repairorder.hdd `HDD`, " & _
                                " repairorder.dvd `DVD`, " & _
                                " repairorder.casing `Casing`, " & _
                                " repairorder.battery `Battery`, " & _
                                " repairorder.scratches `Scratches`, " & _
                                " repairorder.damage `Damage`, " & _
                                " repairorder.problem `Problem`, " & _
                                " repairorder.wifi `Wifi`, " & _
                                " repairorder.lcd_repairing `LCD Repairing`, " & _
                                " repairorder.charger `Charger`, " & _
                                " repairorder.laptop_bag `Laptop Bag` " & _
                                " FROM repairorder " & _
                                " INNER JOIN customers customers ON (repairorder.customer_id = customers.customer_id) " & _
                                IIf(Role_Id = 1, " LEFT OUTER JOIN repairorder RO_Crossed ON (repairorder.display_id = RO_Crossed.RO_No) AND" & _
                                " (repairorder.vouchertype_id = RO_Crossed.RO_VoucherTypeId) " & _
                                " LEFT OUTER JOIN vouchertype RO_Crossed_VTypeName ON (RO_Crossed.vouchertype_id = RO_Crossed_VTypeName.vouchertype_id) ", "")

        Dim str_Where As String
        ' Each filter is added only when its input is filled. When only one date picker is
        ' checked, the other side of the BETWEEN falls back to a fixed far bound, so the range is
        ' open on that side. A party id that Val reads as 0 means no customer filter.
        str_Where = " and repairorder.vouchertype_id = " & Me.Tag & _
        IIf(Txt_IdFrom.Text = "", "", " and repairorder.display_id>=@IdFrom") & _
        IIf(Txt_IdTo.Text = "", "", " and repairorder.display_id<=@IdTo") & _
        IIf(Dt_From.Checked Or Dt_To.Checked, " and repairorder.dated between '" & _
        IIf(Dt_From.Checked, MySqlDateTime(Dt_From.Value), MySqlDateTime(CDate("1901/1/1"))) & "' and '" & _
        IIf(Dt_To.Checked, MySqlDateTime(Dt_To.Value), MySqlDateTime(CDate("2999/1/1"))) & "' ", "") & _
            IIf(Val(SlcMultiCombo_PartyFind.MyId) = 0, "", " and repairorder.customer_id =" & Val(SlcMultiCombo_PartyFind.MyId)) & _
        " and repairorder.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and repairorder.company_id=" & Cmb_Company.SelectedValue


        ' "where true" lets every condition in str_Where start with " and ". Both Id parameters
        ' are always added, even when the matching condition was left out of the text.
        Dim cmd_Repair As New MySqlCommand(str_Select & " where true " & str_Where & " order by repairorder.Dated", conn)
        cmd_Repair.Parameters.AddWithValue("@IdFrom", Txt_IdFrom.Text)
        cmd_Repair.Parameters.AddWithValue("@IdTo", Txt_IdTo.Text)
        Dim ds_Contract_Rep As New DataSet
        Dim da_Repair As New MySqlDataAdapter
        ' A CommandTimeout of 0 removes the time limit for this query.
        cmd_Repair.CommandTimeout = 0
        da_Repair.SelectCommand = cmd_Repair
        ds_Contract_Rep.Reset()
        da_Repair.Fill(ds_Contract_Rep, "repairorder")

        ' Both properties are set to Nothing before rebinding, which detaches the grid from the
        ' previous result set before the new DataSet is attached.
        Grd_Results.DataSource = Nothing
        Grd_Results.DataMember = Nothing

        Grd_Results.DataSource = ds_Contract_Rep
        Grd_Results.DataMember = "repairorder"
        Grd_Results.RowHeadersVisible = False
        ' The key column is hidden but kept in the grid, because a double-click reads it to load
        ' the order.
        Grd_Results.Columns("repairorder_Id").Visible = False
        Grd_Results.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        Grd_Results.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        Set_GridColumnAutoSizeMode(Grd_Results)

    End Sub
    Private Sub Grd_Results_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Results.DoubleClick
        ' A visible Revert button is taken to mean an entry is already open, so the load is
        ' refused.
        If Tb_Revert.Visible Then
            MsgBox("Cannot open the selected entry" & vbNewLine & "An entry is already open", MsgBoxStyle.Information)
            Return
        End If
        Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")
        Blank_All()
        ' This check runs after Blank_All, so a double-click with no current row leaves the entry
        ' tab blank.
        If Grd_Results.CurrentCellAddress.Y < 0 Then Return
        ' The record id goes in the first argument of Fill_All. Find passes its number in the
        ' third argument instead.
        Fill_All(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("repairorder_Id").Value, 0, 0)
        ds_contract.Tables(0).DefaultView.RowFilter = ""
    End Sub

    Private Sub tb_Find_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_find.Click
        Dim ds_rights As DataSet
        ' Only the row count is tested here. A matching row whose right_id is null comes back as 0
        ' and still passes, while the Show Results check rejects that case.
        ds_rights = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " & _
          "WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & _
          MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) " _
        & "AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", "rights")

        If ds_rights.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Return
        End If

        Log(Me.Tag, "FIND", "")
        Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainList")
        ' Val reads leading digits: "12abc" gives 12. Cancel, empty input or non-numeric input
        ' gives 0, and nothing is loaded.
        Dim Ctr As Integer = Val(InputBox("Enter " & Lbl_FormCaption.Text & " to find", , , , ))
        If Not Ctr = 0 Then Fill_All(0, 0, Ctr)
    End Sub

    Private Sub Tb_Print_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Print.Click
        Dim Ds_rights As DataSet
        Ds_rights = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " & _
             "WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & _
             MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) " _
           & "AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", "rights")

        If Ds_rights.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Return
        End If
        ' Printing needs a loaded order, meaning Txt_Id must hold a nonzero number.
        If Val(Txt_Id.Text) = 0 Then Return

        Dim CrParam As New ParameterFields
        Dim CrParamFld As New ParameterField
        Dim CrParamDisVal As New ParameterDiscreteValue
        Dim PValue As New ParameterRangeValue

        ' The report gets a single discrete parameter named "id". It is set on the viewer's
        ' ParameterFieldInfo before the report source is assigned.
        CrParamFld.ParameterFieldName = "id"
        CrParamDisVal.Value = Val(Txt_Id.Text)
        CrParamFld.CurrentValues.Add(CrParamDisVal)
        CrParam.Add(CrParamFld)

        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = CrParam
        Dim Cryrpt As Object = Nothing

        ' PrintType_Id 1 prints the repair-order layout and 2 prints the repair-bill layout. Any
        ' other value leaves Cryrpt as Nothing when it is assigned to the viewer.
        Select Case PrintType_Id
            Case 1
                Cryrpt = New Dsr_SaleTaxInvoicePrint_CW_RO
            Case 2
                Cryrpt = New Dsr_SaleTaxInvoicePrint_CW_RepairBill
        End Select

        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.rpt_Viewer.ReportSource = Cryrpt
        Frm_PrintPreview.Show()
    End Sub

    Private Sub Txt_RO_No_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_RO_No.KeyPress
        ' Character 13 is Enter. Fill_RO is called only when the typed text is numeric.
        If Asc(e.KeyChar) = 13 Then
            If IsNumeric(Txt_RO_No.Text) Then
                Fill_RO(Txt_RO_No.Text)
            End If
        End If
    End Sub
#End Region
#Region "RepairSourcing"
    Private Sub Add_RepairSourcing()
        ' Adding is allowed only while the sourcing toolbar is visible.
        If Not Tb_AddDeleteEdit_RepairSourcing.Visible Then Return

        Log(Me.Tag, Me.Text, "")
        Dim Frm_S As New Frm_RepairOrderSourcing

        Frm_S.Text = "Add New " & Lbl_HeadingRepairSourcing.Text
        Frm_S.SourceForm = Me
        ' The dialog is handed this form as SourceForm and shown modally. A form shown with
        ' ShowDialog is not disposed when it closes, so it is disposed explicitly before the
        ' totals are refreshed.
        Frm_S.ShowDialog()
        Frm_S.Dispose()

        Update_Net()
        Update_Contract_Master()
    End Sub
    Private Sub delete_RepairSourcing()
        If Grd_RepairSourcing.CurrentCellAddress.Y < 0 Then Return

        Log(Me.Tag, "DELETE ", Lbl_HeadingRepairSourcing.Text)

        ' The database row is deleted first, using the hidden d_id value. The grid row is then
        ' removed so the grid matches the table.
        ExecuteQuery("delete from repairorder_d where repairorderD_id=" & Grd_RepairSourcing.Rows(Grd_RepairSourcing.CurrentCellAddress.Y).Cells("d_id").Value)
        Grd_RepairSourcing.Rows.Remove(Grd_RepairSourcing.CurrentRow)
        Update_Net()
        Update_Contract_Master()
    End Sub
    Private Sub edit_RepairSourcing()
        ' Edit opens the same dialog as Add, with only the caption changed. The dialog gets just
        ' the form reference, not a row id.
        If Grd_RepairSourcing.CurrentCellAddress.Y < 0 Then Return

        Log(Me.Tag, "EDIT ", Lbl_HeadingRepairSourcing.Text)

        Dim Frm_S As New Frm_RepairOrderSourcing

        Frm_S.Text = "Edit " & Lbl_HeadingRepairSourcing.Text
        Frm_S.SourceForm = Me
        Frm_S.ShowDialog()
        Frm_S.Dispose()

        Update_Net()
        Update_Contract_Master()
    End Sub


    Private Sub Tb_Add_RepairSourcing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Add_RepairSourcing.Click
        Add_RepairSourcing()
        ' Update_Net runs again here after the helper's own call. It also runs when the helper
        ' returned early without changing anything.
        Update_Net()
    End Sub

    Private Sub Tb_Delete_RepairSourcing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Delete_RepairSourcing.Click
        delete_RepairSourcing()
        ' Update_Net still runs if delete_RepairSourcing returned early because no row was
        ' selected.
        Update_Net()
    End Sub

    Private Sub Tb_Edit_RepairSourcing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Edit_RepairSourcing.Click
        edit_RepairSourcing()

        ' Update_Net runs even when no row was selected and the edit dialog never opened.
        Update_Net()
    End Sub

    ''' <summary>
    ''' This handler is wired to the estimate, advance and final-paid text boxes, so the balance is
    ''' recomputed whenever any of the three changes.
    ''' </summary>
    Private Sub Txt_AdvancePaid_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_RepairingEstimate.TextChanged, Txt_PaidAdvance.TextChanged, Txt_PaidFinal.TextChanged
        ' The balance is the estimate minus the advance minus the final payment, shown to 2
        ' decimals. For example, 5000 − 1500 − 2000 gives 1500.00.
        Txt_Balance.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_RepairingEstimate.Text) - MyConvertToDecimal(Txt_PaidAdvance.Text) - MyConvertToDecimal(Txt_PaidFinal.Text), 2)
    End Sub

#End Region

End Class
