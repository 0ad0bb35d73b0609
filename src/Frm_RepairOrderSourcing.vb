' Runs a dialog that adds or edits one repair-sourcing line (repairer, detail and cost) of the
' repair order open in SourceForm. The caller sets SourceForm and the window caption before
' calling ShowDialog. Load and Cmd_Ok_Click each compare that caption with "Add New " or "Edit "
' plus the owner's sourcing heading to choose the mode. On OK the dialog writes both the owner's
' Grd_RepairSourcing row and the repairorder_d table, and the grid's d_id cell holds the shared
' key. The caller recomputes the totals once the dialog has closed.
Imports MySql.Data.MySqlClient

Public Class Frm_RepairOrderSourcing
    ''' <summary>
    ''' Must be set before the form loads, because Load, the repairer dropdown and OK all read the
    ''' owner's controls through it. Left as Nothing, the first of these to run throws a
    ''' NullReferenceException.
    ''' </summary>
    Public SourceForm As Frm_RepairOrder

    Private Sub Frm_RepairOrderSourcing_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_RepairOrderSourcing_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The mode is chosen by exact caption match. A caption that matches neither mode leaves
        ' the fields untouched.
        If Me.Text = "Add New " & SourceForm.Lbl_HeadingRepairSourcing.Text Then
            SlcMultiCombo_Repairer.MyId = ""
            SlcMultiCombo_Repairer.MyText = ""
            Txt_Detail.Text = ""
            Txt_Cost.Text = 0
        ElseIf Me.Text = "Edit " & SourceForm.Lbl_HeadingRepairSourcing.Text Then
            ' Edit mode copies the owner's current grid row. The cells are read by column name, so
            ' the grid must have repairer_id, Repairer, Detail and Cost columns.
            With SourceForm.Grd_RepairSourcing
                SlcMultiCombo_Repairer.MyId = .Rows(.CurrentCellAddress.Y).Cells("repairer_id").Value
                SlcMultiCombo_Repairer.MyText = .Rows(.CurrentCellAddress.Y).Cells("Repairer").Value
                Txt_Detail.Text = .Rows(.CurrentCellAddress.Y).Cells("Detail").Value
                Txt_Cost.Text = .Rows(.CurrentCellAddress.Y).Cells("Cost").Value
            End With
        End If
    End Sub

    Private Sub SlcMultiCombo_Repairer_Dropdown() Handles SlcMultiCombo_Repairer.Dropdown
        ' Repairers are customers of the owner's Repairer_VoucherTypeId in the selected fiscal
        ' year and company. The name or cell-number filter is added only when text has been typed,
        ' although @SearchText is always bound. For example, typing "ali" matches any name or cell
        ' number containing "ali".
        Dim cmd As New MySqlCommand("SELECT customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address " &
                                    "FROM customers WHERE customers.active=1 and customers.vouchertype_id=@vouchertype_id and customers.fiscalyear_id=@fiscalyear_id and customers.companies_id=@company_id" &
                                    IIf(SlcMultiCombo_Repairer.MyText = "", "", " and (customer_name like @SearchText or customer_cellno like @SearchText)") & " order by customers.customer_name", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", SourceForm.Repairer_VoucherTypeId)
        cmd.Parameters.AddWithValue("@fiscalyear_id", SourceForm.Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@company_id", SourceForm.Cmb_Company.SelectedValue)
        cmd.Parameters.AddWithValue("@SearchText", "%" & SlcMultiCombo_Repairer.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        SlcMultiCombo_Repairer.Table = dt
        SlcMultiCombo_Repairer.DisplayMember = "id"
        SlcMultiCombo_Repairer.ColumnsToDisplay = New String() {"Id", "Name", "Contact", "Address"}
    End Sub

    Private Sub Cmd_Ok_Click(sender As Object, e As EventArgs) Handles Cmd_Ok.Click
        ' A repairer must be chosen. An empty or non-numeric MyId gives Val 0, which stops the
        ' save.
        If Val(SlcMultiCombo_Repairer.MyId) = 0 Or Not IsNumeric(MyConvertToDecimal(Txt_Cost.Text)) Then
            MsgBox("Please select proper value from dropdown list")
            Exit Sub
        End If
        ' One command carries the shared parameters. Each mode then adds its own detail id and
        ' sequence and sets the SQL text.
        Dim cmd As New MySqlCommand("", conn)
        ' The master id is read from the owner's Txt_Id, so the order must already have an id
        ' before lines are added.
        cmd.Parameters.AddWithValue("@repairorderM_id", Val(SourceForm.Txt_Id.Text))
        cmd.Parameters.AddWithValue("@repairer_id", Val(SlcMultiCombo_Repairer.MyId))
        cmd.Parameters.AddWithValue("@repair_detail", Txt_Detail.Text)
        cmd.Parameters.AddWithValue("@repair_cost", MyConvertToDecimal(Txt_Cost.Text))
        Select Case Me.Text
            Case "Add New " & SourceForm.Lbl_HeadingRepairSourcing.Text
                With SourceForm.Grd_RepairSourcing
                    ' The new detail id is taken before the grid row is added. The same id goes
                    ' into the grid's d_id cell and into the insert, so later edits and deletes
                    ' can find the database row from the grid.
                    Dim NewId As Long = NextAvailableID("repairorder_d", "repairorderD_id", "")
                    .Rows.Add()
                    .Rows(.Rows.Count - 1).Cells("d_id").Value = NewId
                    .Rows(.Rows.Count - 1).Cells("repairer_id").Value = Val(SlcMultiCombo_Repairer.MyId)
                    .Rows(.Rows.Count - 1).Cells("Repairer").Value = SlcMultiCombo_Repairer.MyText
                    .Rows(.Rows.Count - 1).Cells("Detail").Value = Txt_Detail.Text
                    .Rows(.Rows.Count - 1).Cells("Cost").Value = MyConvertToCurrency_X(MyConvertToDecimal(Txt_Cost.Text), 2)
                    ' After the add, Rows.Count - 1 is the new row's index. With two rows already
                    ' present, seq_id is 2.
                    .Rows(.Rows.Count - 1).Cells("seq_id").Value = .Rows.Count - 1
                    cmd.Parameters.AddWithValue("@repairorderD_id", NewId)
                    cmd.Parameters.AddWithValue("@seq_id", .Rows.Count - 1)
                    cmd.CommandText = "insert into repairorder_d (repairorderD_id,repairorderM_id,repairer_id,repair_detail,repair_cost,seq_id) values (@repairorderD_id,@repairorderM_id,@repairer_id,@repair_detail,@repair_cost,@seq_id)"
                    cmd.ExecuteNonQuery()
                End With
            Case "Edit " & SourceForm.Lbl_HeadingRepairSourcing.Text
                With SourceForm.Grd_RepairSourcing
                    ' Edit rewrites the current row in place. Its d_id cell is left unchanged and
                    ' used as the update's key, and seq_id is set to the row's current index.
                    .Rows(.CurrentCellAddress.Y).Cells("repairer_id").Value = Val(SlcMultiCombo_Repairer.MyId)
                    .Rows(.CurrentCellAddress.Y).Cells("Repairer").Value = SlcMultiCombo_Repairer.MyText
                    .Rows(.CurrentCellAddress.Y).Cells("Detail").Value = Txt_Detail.Text
                    .Rows(.CurrentCellAddress.Y).Cells("Cost").Value = MyConvertToCurrency_X(MyConvertToDecimal(Txt_Cost.Text), 2)
                    cmd.Parameters.AddWithValue("@repairorderD_id", .Rows(.CurrentCellAddress.Y).Cells("d_id").Value)
                    cmd.Parameters.AddWithValue("@seq_id", .CurrentCellAddress.Y)
                    cmd.CommandText = "update repairorder_d set repairorderM_id=@repairorderM_id,repairer_id=@repairer_id,repair_detail=@repair_detail,repair_cost=@repair_cost,seq_id=@seq_id where repairorderD_id=@repairorderD_id"
                    cmd.ExecuteNonQuery()
                End With
        End Select
        ' Closing returns control to the caller's ShowDialog, which then runs Update_Net and
        ' Update_Contract_Master.
        Me.Close()
    End Sub

    Private Sub Cmd_Cancel_Click(sender As Object, e As EventArgs) Handles Cmd_Cancel.Click
        Me.Close()
    End Sub

    Private Sub Txt_Cost_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Cost.KeyPress
        ' Only digits, the point and the minus sign pass. Backspace is let through before the
        ' check.
        Dim strAccept As String = "0123456789.-"
        If Asc(e.KeyChar) = Keys.Back Then Exit Sub
        If strAccept.IndexOf(e.KeyChar) = -1 Then e.Handled = True
    End Sub
End Class
