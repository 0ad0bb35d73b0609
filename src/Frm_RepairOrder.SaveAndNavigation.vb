Imports MySql.Data.MySqlClient
Partial Public Class Frm_RepairOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the form to the repairorder table. In Add mode it takes fresh ids and inserts a row;
    ''' in Edit mode it rewrites the existing row through Update_Contract_Master. Both paths then
    ''' clear the mode, refresh, reload the saved record by id and lock the form.
    ''' </summary>
    Private Sub save_contract()
        ' Val gives 0 for empty or non-numeric text, so a customer without a numeric id stops the
        ' save silently and leaves the record status unchanged.
        If Txt_Id.Text = "" Or Val(SlcMultiCombo_SelectCustomer.MyId) = 0 Then Exit Sub
        ' When AddorEdit is neither "Add" nor "Edit", nothing is written, but
        ' SetRecordStatus("lock") below still runs.
        Select Case AddorEdit
            Case "Add"
                ' Both ids come from NextAvailableID just before the insert, so any values shown
                ' while the record was being entered are replaced. The display id is computed only
                ' among rows with the same fiscal year, company and voucher type (Tag).
                Txt_Id.Text = NextAvailableID("repairorder", "repairorder_Id", "")
                Txt_DisplayId.Text = NextAvailableID("repairorder", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Tag)
                Dim cmd As New MySqlCommand("", conn)
                ' Row 0 holds column names and row 1 the SQL text for each value: numbers as text,
                ' dates as quoted literals, and free text as parameter names from TextParam. The
                ' loop below reads indexes 0 to 31, so a new column needs both the array bound and
                ' the loop limit raised.
                Dim arr(2, 32) As String
                arr(0, 0) = "repairorder_Id" : arr(1, 0) = Val(Txt_Id.Text)
                arr(0, 1) = "fiscalyear_id" : arr(1, 1) = Cmb_FiscalYear.SelectedValue
                arr(0, 2) = "company_id" : arr(1, 2) = Cmb_Company.SelectedValue
                arr(0, 3) = "Owner_Id" : arr(1, 3) = CurrentUser_Id
                arr(0, 4) = "vouchertype_id" : arr(1, 4) = Tag
                arr(0, 5) = "display_id" : arr(1, 5) = Val(Txt_DisplayId.Text)
                arr(0, 6) = "dated" : arr(1, 6) = "'" & MySqlDateTime(Dt_Dated.Value) & "'"
                ' TextParam adds a parameter to this same cmd and returns its name, so ref becomes
                ' @p0, customer_name @p1, customer_cell @p2, and so on. These names only resolve
                ' because ExecuteCommand runs this cmd.
                arr(0, 7) = "ref" : arr(1, 7) = TextParam(cmd, Txt_RefNo.Text)
                arr(0, 8) = "customer_id" : arr(1, 8) = Val(SlcMultiCombo_SelectCustomer.MyId)
                arr(0, 9) = "customer_name" : arr(1, 9) = TextParam(cmd, Txt_CustName.Text)
                arr(0, 10) = "customer_cell" : arr(1, 10) = TextParam(cmd, Txt_CustCell.Text)
                arr(0, 11) = "repair_estimate" : arr(1, 11) = MyConvertToDecimal(Txt_RepairingEstimate.Text)
                arr(0, 12) = "ProductName" : arr(1, 12) = TextParam(cmd, Txt_ProductName.Text)
                arr(0, 13) = "Processor" : arr(1, 13) = TextParam(cmd, Txt_Processor.Text)
                arr(0, 14) = "ram" : arr(1, 14) = TextParam(cmd, Txt_Ram.Text)
                arr(0, 15) = "hdd" : arr(1, 15) = TextParam(cmd, Txt_Hdd.Text)
                arr(0, 16) = "dvd" : arr(1, 16) = TextParam(cmd, Txt_Dvd.Text)
                arr(0, 17) = "casing" : arr(1, 17) = TextParam(cmd, Txt_Casing.Text)
                arr(0, 18) = "battery" : arr(1, 18) = TextParam(cmd, Txt_Battery.Text)
                arr(0, 19) = "scratches" : arr(1, 19) = TextParam(cmd, Txt_Scratches.Text)
                arr(0, 20) = "damage" : arr(1, 20) = TextParam(cmd, Txt_Damage.Text)
                arr(0, 21) = "problem" : arr(1, 21) = TextParam(cmd, Txt_Problem.Text)
                arr(0, 22) = "wifi" : arr(1, 22) = TextParam(cmd, Txt_Wifi.Text)
                arr(0, 23) = "lcd_repairing" : arr(1, 23) = TextParam(cmd, Txt_LcdRepairing.Text)
                arr(0, 24) = "charger" : arr(1, 24) = TextParam(cmd, Txt_Charger.Text)
                arr(0, 25) = "laptop_bag" : arr(1, 25) = TextParam(cmd, Txt_LaptopBag.Text)
                arr(0, 26) = "RO_No" : arr(1, 26) = Val(Txt_RO_No.Text)
                arr(0, 27) = "ro_Dated" : arr(1, 27) = "'" & MySqlDateTime(Dt_RO.Value) & "'"
                ' RO_VoucherTypeId is set only here; the update list leaves it out, so editing
                ' keeps the stored value.
                arr(0, 28) = "RO_VoucherTypeId" : arr(1, 28) = RO_VoucherTypeId
                arr(0, 29) = "camera" : arr(1, 29) = TextParam(cmd, Txt_Camera.Text)
                arr(0, 30) = "repair_advancepaid" : arr(1, 30) = MyConvertToDecimal(Txt_PaidAdvance.Text)
                arr(0, 31) = "repair_finalpaid" : arr(1, 31) = MyConvertToDecimal(Txt_PaidFinal.Text)
                Dim fld As String = "", fldval As String = ""
                ' Builds matching comma lists, e.g. "repairorder_Id,fiscalyear_id,…" and "57,3,…";
                ' IIf leaves out the comma before the first item.
                For f = 0 To 31
                    fld = fld & IIf(fld = "", "", ",") & arr(0, f)
                    fldval = fldval & IIf(fldval = "", "", ",") & arr(1, f)
                Next
                cmd.CommandText = "insert into repairorder (" & fld & ") values (" & fldval & ")"
                ExecuteCommand(cmd)
                ' Clearing the mode makes a second Save click do nothing until Add or Edit is
                ' chosen again. Fill_All gets the saved id as its first argument, whereas the
                ' navigation buttons pass 0 there and a row position instead.
                AddorEdit = ""
                Tb_Refresh_Click(Me, Nothing)
                Fill_All(CInt(Val(Txt_Id.Text)), 0, 0)
            Case "Edit"
                Update_Contract_Master()
                AddorEdit = ""
                Tb_Refresh_Click(Me, Nothing)
                Fill_All(CInt(Val(Txt_Id.Text)), 0, 0)
        End Select
        ' Runs after both branches, but not if ExecuteCommand throws, because save_contract has no
        ' handler.
        SetRecordStatus("lock")
    End Sub
    ''' <summary>
    ''' Rewrites every listed column of the row whose repairorder_Id equals Txt_Id, including the id
    ''' itself. Owner_Id comes from RecordOwner_UserId rather than CurrentUser_Id, so the owner
    ''' loaded with the record is kept.
    ''' </summary>
    Private Sub Update_Contract_Master()
        If Val(Txt_Id.Text) = 0 Then Exit Sub
        Dim cmd As New MySqlCommand("", conn)
        ' Same layout as the insert, minus RO_VoucherTypeId, so camera and the two paid columns
        ' sit one index lower and only indexes 0 to 30 are filled.
        Dim arr(2, 31) As String
        arr(0, 0) = "repairorder_Id" : arr(1, 0) = Val(Txt_Id.Text)
        arr(0, 1) = "fiscalyear_id" : arr(1, 1) = Cmb_FiscalYear.SelectedValue
        arr(0, 2) = "company_id" : arr(1, 2) = Cmb_Company.SelectedValue
        arr(0, 3) = "Owner_Id" : arr(1, 3) = RecordOwner_UserId
        arr(0, 4) = "vouchertype_id" : arr(1, 4) = Tag
        arr(0, 5) = "display_id" : arr(1, 5) = Val(Txt_DisplayId.Text)
        arr(0, 6) = "dated" : arr(1, 6) = "'" & MySqlDateTime(Dt_Dated.Value) & "'"
        arr(0, 7) = "ref" : arr(1, 7) = TextParam(cmd, Txt_RefNo.Text)
        arr(0, 8) = "customer_id" : arr(1, 8) = Val(SlcMultiCombo_SelectCustomer.MyId)
        arr(0, 9) = "customer_name" : arr(1, 9) = TextParam(cmd, Txt_CustName.Text)
        arr(0, 10) = "customer_cell" : arr(1, 10) = TextParam(cmd, Txt_CustCell.Text)
        arr(0, 11) = "repair_estimate" : arr(1, 11) = MyConvertToDecimal(Txt_RepairingEstimate.Text)
        arr(0, 12) = "ProductName" : arr(1, 12) = TextParam(cmd, Txt_ProductName.Text)
        arr(0, 13) = "Processor" : arr(1, 13) = TextParam(cmd, Txt_Processor.Text)
        arr(0, 14) = "ram" : arr(1, 14) = TextParam(cmd, Txt_Ram.Text)
        arr(0, 15) = "hdd" : arr(1, 15) = TextParam(cmd, Txt_Hdd.Text)
        arr(0, 16) = "dvd" : arr(1, 16) = TextParam(cmd, Txt_Dvd.Text)
        arr(0, 17) = "casing" : arr(1, 17) = TextParam(cmd, Txt_Casing.Text)
        arr(0, 18) = "battery" : arr(1, 18) = TextParam(cmd, Txt_Battery.Text)
        arr(0, 19) = "scratches" : arr(1, 19) = TextParam(cmd, Txt_Scratches.Text)
        arr(0, 20) = "damage" : arr(1, 20) = TextParam(cmd, Txt_Damage.Text)
        arr(0, 21) = "problem" : arr(1, 21) = TextParam(cmd, Txt_Problem.Text)
        arr(0, 22) = "wifi" : arr(1, 22) = TextParam(cmd, Txt_Wifi.Text)
        arr(0, 23) = "lcd_repairing" : arr(1, 23) = TextParam(cmd, Txt_LcdRepairing.Text)
        arr(0, 24) = "charger" : arr(1, 24) = TextParam(cmd, Txt_Charger.Text)
        arr(0, 25) = "laptop_bag" : arr(1, 25) = TextParam(cmd, Txt_LaptopBag.Text)
        arr(0, 26) = "RO_No" : arr(1, 26) = Val(Txt_RO_No.Text)
        arr(0, 27) = "ro_Dated" : arr(1, 27) = "'" & MySqlDateTime(Dt_RO.Value) & "'"
        arr(0, 28) = "camera" : arr(1, 28) = TextParam(cmd, Txt_Camera.Text)
        arr(0, 29) = "repair_advancepaid" : arr(1, 29) = MyConvertToDecimal(Txt_PaidAdvance.Text)
        arr(0, 30) = "repair_finalpaid" : arr(1, 30) = MyConvertToDecimal(Txt_PaidFinal.Text)
        Dim fgrid As String = ""
        For f = 0 To 30
            ' Produces "col=value" pairs, e.g. "repairorder_Id=57,fiscalyear_id=3,…,ref=@p0".
            fgrid = fgrid & IIf(fgrid = "", "", ",") & arr(0, f) & "=" & arr(1, f)
        Next
        ' If no row has this id, the update affects zero rows and raises no error.
        cmd.CommandText = "update repairorder set " & fgrid & " where repairorder_Id=" & Val(Txt_Id.Text)
        ExecuteCommand(cmd)
    End Sub
    Private Function TextParam(cmd As MySqlCommand, value As String) As String
        Dim name As String = "@p" & cmd.Parameters.Count
        cmd.Parameters.AddWithValue(name, If(Replace(value, "'", "`"), ""))
        Return name
    End Function
    ''' <summary>
    ''' Opens the connection only if it was not already open and closes it in Finally only in that
    ''' case. A connection the caller opened stays open, and one opened here is closed even when
    ''' ExecuteNonQuery throws; the exception still reaches the caller.
    ''' </summary>
    Private Sub ExecuteCommand(cmd As MySqlCommand)
        Dim wasClosed As Boolean = cmd.Connection.State <> ConnectionState.Open
        If wasClosed Then cmd.Connection.Open()
        Try
            cmd.ExecuteNonQuery()
        Finally
            If wasClosed Then cmd.Connection.Close()
        End Try
    End Sub
    Private Sub Tb_Revert_Click(sender As Object, e As EventArgs) Handles Tb_Revert.Click
        revert_contract()
    End Sub
    Private Sub Tb_Save_Click(sender As Object, e As EventArgs) Handles Tb_Save.Click
        save_contract()
    End Sub

    ''' <summary>
    ''' Fills the customer picker with active customers of the selected fiscal year and company
    ''' whose name contains the typed text or whose ref equals it exactly. If either combo value is
    ''' not numeric, it exits early and the picker keeps its previous table.
    ''' </summary>
    Private Sub SlcMultiCombo_SelectCustomer_Dropdown() Handles SlcMultiCombo_SelectCustomer.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address FROM customers WHERE customers.active=1 and customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & " and (Customer_name like @name or ref = @ref) and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " & " order by customers.customer_name", conn)
        ' Typing ab gives @name "%ab%" for a substring match and @ref "ab" for an exact match,
        ' both with single quotes removed.
        cmd.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_SelectCustomer.MyText, "'", "") & "%")
        cmd.Parameters.AddWithValue("@ref", Replace(SlcMultiCombo_SelectCustomer.MyText, "'", "") & "")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_SelectCustomer.Table = dt
        SlcMultiCombo_SelectCustomer.DisplayMember = "id"
        SlcMultiCombo_SelectCustomer.ColumnsToDisplay = New String() {"Id", "Name", "Contact", "Address"}
    End Sub

    ''' <summary>
    ''' Runs the same customer query as the picker above, but reads the typed text from the find
    ''' combo and loads the results into that combo.
    ''' </summary>
    Private Sub SlcMultiCombo_PartyFind_Dropdown() Handles SlcMultiCombo_PartyFind.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address FROM customers WHERE customers.active=1 and customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & " and (Customer_name like @name or ref = @ref) and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " & " order by customers.customer_name", conn)
        cmd.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_PartyFind.MyText, "'", "") & "%")
        cmd.Parameters.AddWithValue("@ref", Replace(SlcMultiCombo_PartyFind.MyText, "'", "") & "")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_PartyFind.Table = dt
        SlcMultiCombo_PartyFind.DisplayMember = "id"
        SlcMultiCombo_PartyFind.ColumnsToDisplay = New String() {"Id", "Name", "Contact", "Address"}
    End Sub
    ''' <summary>
    ''' RowPosition indexes the DefaultView of ds_contract.Tables(0). Fill_All gets 0 as the id and
    ''' the position as the second argument, so these buttons load by position rather than by id.
    ''' </summary>
    Private Sub Move_First_Click(sender As Object, e As EventArgs) Handles Move_First.Click
        RowPosition = 0
        Fill_All(0, CInt(RowPosition), 0)
    End Sub
    Private Sub Move_Previous_Click(sender As Object, e As EventArgs) Handles Move_Previous.Click
        ' The position is lowered first and then checked, so at row 0 it drops to -1, shows the
        ' message, returns to 0 and nothing is reloaded.
        RowPosition -= 1
        If RowPosition < 0 Then
            MsgBox("No previous records found", MsgBoxStyle.OkOnly, "DORNEMEX Accounting")
            RowPosition = 0
        Else
            Fill_All(0, CInt(RowPosition), 0)
        End If
    End Sub
    Private Sub Move_Next_Click(sender As Object, e As EventArgs) Handles Move_Next.Click
        RowPosition += 1
        ' With 5 rows in the view, moving on from position 4 gives 5, which is above 4, so the
        ' message shows and the position goes back to 4 without a reload.
        If RowPosition > ds_contract.Tables(0).DefaultView.Count - 1 Then
            MsgBox("Records finished", MsgBoxStyle.OkOnly, "DORNEMEX Accounting")
            RowPosition = ds_contract.Tables(0).DefaultView.Count - 1
        Else
            Fill_All(0, CInt(RowPosition), 0)
        End If
    End Sub
    Private Sub Move_Last_Click(sender As Object, e As EventArgs) Handles Move_Last.Click
        ' Jumps straight to Count - 1 of the current view without bounds checks or a message.
        RowPosition = ds_contract.Tables(0).DefaultView.Count - 1
        Fill_All(0, CInt(RowPosition), 0)
    End Sub
End Class
