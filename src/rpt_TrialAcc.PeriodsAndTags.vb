' Handles this form's closing, a pop-up list of preset periods that fills Dt_From and Dt_To, a
' setup grid that writes edited values back to vouchertype_reports, and the preparation and
' display of a closing-balance trial report. ShowPeriodsList builds a temporary ListBox over the
' clicked label. The list's LostFocus handler turns the chosen index into a date range and
' disposes the list. Setup_Cb2Col_v4_Tag runs a stored procedure first, then trims
' tmp_acctrialclosingbalonly to the selected accounts, and only then shows the preview.
Imports CrystalDecisions.Shared
Imports MySql.Data.MySqlClient
Partial Public Class rpt_TrialAcc
    Inherits System.Windows.Forms.Form

    Private Sub tb_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        ' Runs only when exactly two forms are open; it restores the main window's left padding
        ' and shows its side panel before this form goes.
        If My.Application.OpenForms.Count = 2 Then
            Dim P As New System.Windows.Forms.Padding
            P.Left = 230
            mdiMain.Padding = P
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub

    Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.Click
        ShowPeriodsList(Label9)
    End Sub

#Region "Listbox periods/Combos by control name"

    'Show Items in listbox
    Public Sub ShowPeriodsList(ByVal sender As Object)
        Dim Lst_periods As New ListBox
        Lst_periods.Items.Clear()

        ' Items are added in a fixed order: today, this month, calendar year, and optionally the
        ' fiscal year. The Select Case in ShowPeriodsList_LostFocus depends on these positions.
        Lst_periods.Items.Add(Date.Parse(Today).ToString("MMM dd, yyyy"))
        Lst_periods.Items.Add(Date.Parse(Today).ToString("MMMM , yyyy"))
        Lst_periods.Items.Add(Date.Parse(CDate("01/01/" & Year(Today))).ToString("MMM dd, yyyy") & " - " & Date.Parse(CDate("12/31/" & Year(Today))).ToString("MMM dd, yyyy"))

        ' The fiscal-year item is added only when Global_FiscalYearId is numeric, so the list
        ' holds three or four items.
        If IsNumeric(Global_FiscalYearId) Then
            Dim Cmd_fromdt As New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=" & Global_FiscalYearId, conn)
            Dim Cmd_todt As New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=" & Global_FiscalYearId, conn)
            Lst_periods.Items.Add(Date.Parse(Cmd_fromdt.ExecuteScalar).ToString("MMM dd, yyyy") & " - " & Date.Parse(Cmd_todt.ExecuteScalar).ToString("MMM dd, yyyy"))
        End If

        ' Giving the list the label's parent and location makes it cover the label.
        Lst_periods.Parent = sender.parent
        Lst_periods.Location = sender.location
        Lst_periods.Name = "Lst_periods"
        Lst_periods.Visible = True

        Lst_periods.BringToFront()
        AddHandler Lst_periods.SelectedIndexChanged, AddressOf ShowPeriodsList_SelectedIndexChanged
        AddHandler Lst_periods.LostFocus, AddressOf ShowPeriodsList_LostFocus
        Lst_periods.Focus()
    End Sub

    'ShowPeriods: Selected index change handle
    Public Sub ShowPeriodsList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Ctrl As Control

        For Each Ctrl In sender.parent.Controls
            ' Any control whose name contains "Lst_periods" matches, and only the first match in
            ' the parent is disposed.
            If InStr(Ctrl.Name, "Lst_periods") > 0 Then
                Ctrl.Dispose()
                Exit For
            End If
        Next
    End Sub

    'ShowPeriods: Lost focus
    Public Sub ShowPeriodsList_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' With no choice the index is -1, so no case matches and both dates are left unchanged.
        Select Case sender.selectedindex
            Case 0 'Today
                Dt_From.Value = Today
                ' Adding one day to today's midnight and then subtracting one second gives
                ' 23:59:59 today, so the range covers the whole day.
                Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
            Case 1 'This month
                Dt_From.Value = Common.GetFirstDayOfMonth(Today)
                Dt_To.Value = Common.GetLastDayOfMonth(Today)
            Case 2 'This year
                Dt_From.Value = New Date(Date.Now.Year, 1, 1)
                Dt_To.Value = New Date(Date.Now.Year, 12, 31, 23, 59, 59)
            Case 3 'This Fiscal Yr
                ' The fiscal range is read again from the fiscalyear table under the same numeric
                ' check used when the list was built.
                If IsNumeric(Global_FiscalYearId) Then
                    Dim Cmd_fromdt As New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=" & Global_FiscalYearId, conn)
                    Dim Cmd_todt As New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=" & Global_FiscalYearId, conn)
                    Dt_From.Value = Date.Parse(Cmd_fromdt.ExecuteScalar).ToString("MMM dd, yyyy")
                    Dt_To.Value = Date.Parse(Cmd_todt.ExecuteScalar).ToString("MMM dd, yyyy")
                End If
        End Select

        ' Leaving the list without a choice also closes it.
        If Not sender.Disposing AndAlso Not sender.IsDisposed Then sender.Dispose()
    End Sub
#End Region

    Private Sub Tb_Setup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Setup.Click
        ' The setup panel takes the main panel's position and size, so toggling swaps one for the
        ' other in the same area.
        Panel_Setup.Location = Panel_Main.Location
        Panel_Setup.Size = Panel_Main.Size
        Panel_Main.Visible = Not Panel_Main.Visible
        Panel_Setup.Visible = Not Panel_Setup.Visible
    End Sub

    Private Sub Grd_Setup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Setup.DoubleClick
        Dim NewValue As String
        ' The prompt is the setting name from column 0, and the default answer is its current
        ' value from column 1.
        NewValue = InputBox(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value, "Edit Setup", Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value)

        ' In VB an empty string equals Nothing, so a cancelled or blank input skips both the grid
        ' change and the database update.
        If NewValue <> Nothing Then
            Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = NewValue

            ' Column 0 supplies the column name to update. Me.Tag is placed inside the parentheses
            ' as the voucher type filter.
            Dim cmd_update As New MySqlCommand("update vouchertype_reports set " & Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value & "=@NewValue where company_id=@CompanyId and fiscalyear_id=@FiscalYearId and vouchertype_id=(" & Me.Tag & ")", conn)
            cmd_update.Parameters.AddWithValue("@NewValue", NewValue)
            cmd_update.Parameters.AddWithValue("@CompanyId", Cmb_Companies.SelectedValue)
            cmd_update.Parameters.AddWithValue("@FiscalYearId", Cmb_FiscalYear.SelectedValue)
            cmd_update.ExecuteNonQuery()
        End If
    End Sub

    Private Sub Setup_Cb2Col_v4_Tag(ByVal Rpt As Object)
        ' These calls fill SelectedTags and SelectedItems, which the checks below read.
        getSelectedTags(tvw_Tags)
        getSelectedItems(Tvw_COA)
        Dim cmd As MySqlCommand

        If SelectedItems = "" Then
            MsgBox("Nothing selected to show", MsgBoxStyle.Information)
        Else
            Dim myFields As New ParameterFields
            Dim myField As New ParameterField
            Dim pdv As New ParameterDiscreteValue
            myField.ParameterFieldName = "dt_to"
            ' Dt_To goes to the report as its dt_to parameter and to the procedure as v_dt_to.
            pdv.Value = MySqlDateTime(Dt_To.Value)
            myField.CurrentValues.Add(pdv)
            myFields.Add(myField)
            Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = myFields

            ' The tag variant of the procedure is used whenever at least one tag is selected.
            Dim myParam_Cmd As New MySqlCommand(IIf(SelectedTags.Length > 0, "proc_acctrialClosingBalOnly_MultiCurrency_all_tag", "proc_acctrialClosingBalOnly_MultiCurrency_all"), conn)
            myParam_Cmd.CommandType = CommandType.StoredProcedure
            With myParam_Cmd.Parameters
                .Add("v_companyid", MySqlDbType.Text).Value = Cmb_Companies.SelectedValue
                .Add("v_fiscalyearid", MySqlDbType.Text).Value = Cmb_FiscalYear.SelectedValue
                .Add("v_dt_to", MySqlDbType.DateTime).Value = MySqlDateTime(Dt_To.Value)
                .Add("v_InsertIntoTempTable", MySqlDbType.Int64).Value = 1
                .Add("v_UserId", MySqlDbType.Int64).Value = CurrentUser_Id
            End With
            ' A timeout of 0 lets the procedure run with no time limit.
            myParam_Cmd.CommandTimeout = 0
            myParam_Cmd.ExecuteNonQuery()

            ' This must run after the procedure. It removes this user's rows for accounts outside
            ' SelectedItems, so the report shows only the chosen accounts.
            cmd = New MySqlCommand("delete from tmp_acctrialclosingbalonly where user_id=" & CurrentUser_Id & " and coa_id not in (" & SelectedItems & ")", conn)

            cmd.ExecuteNonQuery()
            ' MakeCriteria supplies the record filter that the viewer applies on top of the
            ' trimmed table.
            Frm_PrintPreview.rpt_Viewer.SelectionFormula = MakeCriteria()

            Dim myVariable As Object = Rpt
            Frm_PrintPreview.rpt_Viewer.ReportSource = myVariable

            Frm_PrintPreview.MdiParent = mdiMain
            Frm_PrintPreview.Show()
        End If
    End Sub
End Class
