' Keeps the dashboard's alert panels and their stored order current. A timer disposes each visible
' panel whose Tag time has passed and calls Fill_All with the index held in its name. Changing the
' period calls Fill_All(0). In the details grid, Ctrl+X remembers a row's dashboard id and hides
' the row, and Ctrl+V moves that row after the current one, renumbers seq_id and reloads the grid.
Partial Public Class Frm_DashBoard
    Inherits System.Windows.Forms.Form

    Private Sub Tmr_CheckForREfresh_Tick(sender As System.Object, e As System.EventArgs) Handles Tmr_CheckForREfresh.Tick
        ' A copy is walked because disposing a control removes it from Flp_Main.Controls, which
        ' would upset a loop over the live collection.
        Dim ctrls(Flp_Main.Controls.Count - 1) As Control
        Flp_Main.Controls.CopyTo(ctrls, 0)
        For Each alrt In ctrls
            If alrt.visible = True And alrt.Tag <= Now() Then
                Dim Index As Integer = alrt.name
                alrt.dispose()
                Fill_All(Index)
            End If
        Next
    End Sub
    Private Sub dispose_Control_in_Flp(flp As FlowLayoutPanel, Control_name As String)
        For Each alrt As Control In flp.Controls
            ' Only the first match is disposed, and a name of "0" is never disposed.
            If alrt.Name = Control_name And Control_name <> "0" Then
                alrt.Dispose()
                Exit Sub
            End If
        Next
    End Sub

    Private Sub Grd_Details_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Grd_Details.KeyUp
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.X
                    'TO GET DASHBOARD ID OF CUT ROW
                    Dashboard_Id_To_Remember = Grd_Details.Rows(Grd_Details.CurrentCellAddress.Y).Cells(0).Value

                    'TO HIDE ROW
                    Grd_Details.SelectedRows(0).Height = 0
                    Exit Select

                Case Keys.V
                    'TO UPDATE SEQUENCE ID
                    Common.ExecuteQuery("update dashboard set seq_id=" & (Grd_Details.Rows(Grd_Details.CurrentCellAddress.Y).Cells("seq_id").Value + 0.01) & " where dashboard_id=" & Dashboard_Id_To_Remember)
                    Update_PanelSortingOrder()
                    'AND THEN
                    Grd_Details.RowCount = 0
                    fill_Grid_PanelDetail()
                    Exit Select
            End Select
        End If
    End Sub

    Private Sub Update_PanelSortingOrder()
        ' Only rows for this form's voucher type, fiscal year and company are renumbered, from 1
        ' to n in seq_id order.
        Dim dt_panel = Common.MyDataSet("select dashboard_id from dashboard where vouchertype_id=" & Me.Tag & " and fiscalyear_id=" & Lbl_FiscalYear.Tag & " and company_id=" & Lbl_Company.Tag & " order by seq_id", "dashboard")
        For i As Integer = 0 To dt_panel.Tables(0).Rows.Count - 1
            Common.ExecuteQuery("update dashboard set seq_id=" & (i + 1) & " where dashboard_id=" & dt_panel.Tables(0).Rows(i)(0))
        Next
    End Sub

    Private Sub Lst_Periods_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Lst_Periods.SelectedIndexChanged

        Fill_All(0)

    End Sub

End Class
