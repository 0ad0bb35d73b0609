' Runs the customer form's record actions: editing and deleting the current customer, keeping its
' price-list grid, filling lookup combos, moving between records and finding a record by id. Edit,
' delete and find first look up the logged-in user's right for this module (the form's Tag) and an
' access type name, and stop with a message when the result is 0. Navigation, find and the
' post-delete refresh all load records through Fill_All, and they share RowPosition. Price-list
' rows are flagged in the grid's last column or removed there, depending on AddorEdit, so the grid
' carries the pending changes instead of writing them here.
Partial Public Class Frm_Customers
    Inherits System.Windows.Forms.Form

#Region "SEARCH"
    Private Sub Tb_Edit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Edit_customer()
    End Sub

    Private Sub Edit_customer()
        ' ifnull turns a null right_id into 0. If no row matches at all, ExecuteScalar returns
        ' Nothing, which also converts to Integer 0. Either case is refused.
        Dim cmd_rights As New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id=" & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        cmd_rights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        Dim rights As Integer = cmd_rights.ExecuteScalar
        If rights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The attempt is logged before the empty-id check, so a click with no record loaded is
        ' still logged.
        Log(Me.Tag, "EDIT", "")
        If Txt_CustomerId.Text = "" Then Exit Sub
        ' Switching from the list tab to the entry tab makes the fields that are about to be
        ' unlocked visible.
        If Tab_Main.SelectedTab Is Tab_Main.TabPages("Tab_mainList") Then Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")

        ' Drop the read-only panel and unlock the fields before AddorEdit becomes "Edit". The
        ' price-list handlers read that flag to decide whether to flag rows or remove them.
        dispose_ROPanel()
        SetRecordStatus("unlock")
        AddorEdit = "Edit"
        Txt_CustomerName.Focus()
    End Sub
#End Region

#Region "DELETE"
    Private Sub Tb_Delete_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Delete_customer()
    End Sub

    Private Sub Delete_customer()
        Dim x As Integer
        Dim cmd As MySql.Data.MySqlClient.MySqlCommand
        Dim sqlq As String

        Dim cmd_rights As New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Delete'))", conn)
        cmd_rights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        Dim rights As Integer = cmd_rights.ExecuteScalar
        If rights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Log(Me.Tag, "DELETE", Txt_CustomerName.Text & " [" & Txt_DisplayId.Text & "]")
        If Txt_CustomerId.Text = "" Then Exit Sub

        ' Deletion also needs text in both the fiscal year and company combos. Otherwise it
        ' quietly stops, after the attempt has already been logged.
        If Tb_CmbFiscalYear.Text = "" Or Tb_CmbCompany.Text = "" Then Exit Sub


        'Check foreign Key
        cmd = New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(count(customer_id),0) FROM saletax_m WHERE customer_id=" & MyConvertToDecimal(Txt_CustomerId.Text), conn)

        ' Any sales-tax master row that references this customer blocks the delete.
        If cmd.ExecuteScalar > 0 Then
            MsgBox("Cannot delete." & vbCrLf & "Reason: Reference found.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The second check looks for voucher lines posted to the customer's own account. The
        ' subquery finds that account through customers.customer_coaid, so the customers row must
        ' still exist when this runs.
        cmd = New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(count(coa_id),0) from vouchers_d where coa_id=(select customer_coaid from customers WHERE customer_id=" & MyConvertToDecimal(Txt_CustomerId.Text) & ")", conn)
        If cmd.ExecuteScalar > 0 Then
            MsgBox("Cannot delete." & vbCrLf & "Reason: Reference found.", MsgBoxStyle.Information)
            Exit Sub
        End If


        x = MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' 6 is the numeric value of DialogResult.Yes. Any other answer leaves the data untouched.
        If x = 6 Then

            ' The account row is deleted first because its id is found through the customers row.
            ' Deleting the customer first would leave this subquery matching nothing.
            sqlq = "delete from coa where coa_id=(select customer_coaid from customers where customer_id=" & MyConvertToDecimal(Txt_CustomerId.Text) & ")"

            cmd = New MySql.Data.MySqlClient.MySqlCommand(sqlq)
            cmd.Connection = conn
            cmd.ExecuteNonQuery()


            sqlq = "delete from customers where customer_id=" & MyConvertToDecimal(Txt_CustomerId.Text)
            cmd = New MySql.Data.MySqlClient.MySqlCommand(sqlq)
            cmd.Connection = conn
            cmd.ExecuteNonQuery()

            ' The child tables are cleared with the id text as a parameter. The statements above
            ' embed the converted decimal instead.
            sqlq = "delete from customer_pricelist where customer_id=@customer_id"
            cmd = New MySql.Data.MySqlClient.MySqlCommand(sqlq)
            cmd.Connection = conn
            cmd.Parameters.AddWithValue("@customer_id", Txt_CustomerId.Text)
            cmd.ExecuteNonQuery()
            sqlq = "delete from customer_familymembers where customer_id=@customer_id"
            cmd = New MySql.Data.MySqlClient.MySqlCommand(sqlq)
            cmd.Connection = conn
            cmd.Parameters.AddWithValue("@customer_id", Txt_CustomerId.Text)
            cmd.ExecuteNonQuery()


            MessageBox.Show("Deleted successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The refresh only runs when the setting is 1. It reloads whichever record now sits at
            ' the unchanged RowPosition.
            If AutoRefreshAfterDataManipulation = 1 Then
                Dim ex As New System.EventArgs
                Tb_Refresh_Click(Me, ex)
                Fill_All(0, RowPosition, 0, 0)
            End If

        End If
    End Sub
#End Region

#Region "Price List"
    Private Sub Tb_Addcustomerd_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Add_customerd()
    End Sub

    Private Sub Add_customerd()
        ' A hidden toolbar button also blocks this action when it comes from the keyboard
        ' shortcut, so the button's visibility acts as the gate for both.
        If Tb_AddItemsD.Visible = False Then Exit Sub

        Log(Me.Tag, "ADD NEW PRICE LIST", Txt_CustomerName.Text & " [" & Txt_DisplayId.Text & "]")

        ' The dialog gets this form as SourceForm. It is disposed as soon as the modal call
        ' returns.
        Dim frm As New Frm_CustomerAddEdit
        with frm 
            .Text = "Add New Price"
            .SourceForm = Me
            .ShowDialog()
            .Dispose()
        end with
        
    End Sub

    Private Sub Tb_Editcustomerd_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        edit_customerd()
    End Sub

    Private Sub edit_customerd()
        ' CurrentCellAddress.Y is -1 when the grid has no current cell, so with no row selected
        ' nothing is opened.
        If Grd_Customer.CurrentCellAddress.Y < 0 Then Exit Sub

        If Tb_EditItemsD.Visible = False Then Exit Sub

        Log(Me.Tag, "EDIT PRICE LIST", Txt_CustomerName.Text & " [" & Txt_DisplayId.Text & "]")

        Dim frm As New Frm_CustomerAddEdit
        With frm
            .Text = "Edit Price"
            .SourceForm = Me
            .ShowDialog()
            ' The grid's last column holds each row's Detail_EditStatus. In Add mode a row edited
            ' through the dialog is stamped Inserted.
            If AddorEdit = "Add" Then Grd_Customer.Rows(Grd_Customer.CurrentCellAddress.Y).Cells(Grd_Customer.ColumnCount - 1).Value = Detail_EditStatus.Inserted

            .Dispose()
        End With

        frm = Nothing
    End Sub

    Private Sub Tb_Deletecustomerd_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        delete_customerd()
    End Sub

    Private Sub delete_customerd()

        If Grd_Customer.CurrentCellAddress.Y < 0 Then Exit Sub

        If Tb_DeleteItemsD.Visible = False Then Exit Sub
        Log(Me.Tag, "DELETE PRICE LIST", Txt_CustomerName.Text & " [" & Txt_DisplayId.Text & "]")

        ' In Edit mode the row is hidden and flagged Deleted rather than removed, so its status
        ' stays in the grid. In Add mode it is removed outright. Any other AddorEdit value does
        ' nothing.
        If AddorEdit = "Edit" Then
            Grd_Customer.Rows(Grd_Customer.CurrentCellAddress.Y).Cells(Grd_Customer.ColumnCount - 1).Value = Detail_EditStatus.Deleted
            Grd_Customer.Rows(Grd_Customer.CurrentCellAddress.Y).Visible = False
        ElseIf AddorEdit = "Add" Then
            Grd_Customer.Rows.Remove(Grd_Customer.CurrentRow)
        End If

    End Sub


    Private Sub Grd_customer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Both minus and Delete remove a row, plus adds one and F2 edits one. Each goes through
        ' the same guards as the toolbar buttons.
        Select Case (e.KeyCode)
            Case Keys.Subtract
                delete_customerd()
            Case Keys.Add
                Add_customerd()
            Case Keys.Delete
                delete_customerd()
            Case Keys.F2
                edit_customerd()
        End Select
    End Sub
#End Region

#Region "combos"
    Private Sub Tb_CmbFiscalYear_DropDown(ByVal sender As Object, ByVal e As System.EventArgs)
        fill_fiscalyear()
    End Sub

    Private Sub fill_fiscalyear()
        ' The list is refilled on every drop-down with no filter, so it always shows the table as
        ' it is at that moment.
        FillComboBox(Tb_CmbFiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub

    Private Sub fill_Companies()
        FillComboBox(Tb_CmbCompany, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub
#End Region
#Region "Navigation_Buttons"
    Private Sub Move_First_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Fill_All takes the row position as its second argument. Find passes an id as the third
        ' argument instead.
        RowPosition = 0
        Fill_All(0, RowPosition, 0, 0)
    End Sub
    Private Sub Move_Previous_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Example: at position 0 the value becomes -1, the message shows, the value goes back to 0
        ' and nothing is reloaded.
        RowPosition -= 1
        If RowPosition < 0 Then
            MsgBox("No previous records found", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = 0
        Else
            Fill_All(0, RowPosition, 0, 0)
        End If

    End Sub
    Private Sub Move_Next_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        RowPosition += 1
        ' Example: with 5 rows, position 4 becomes 5, which is greater than 4. The message shows
        ' and the position goes back to 4 without a reload.
        If RowPosition > (ds_customer.Tables(0).DefaultView.Count - 1) Then
            MsgBox("Records finished", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = (ds_customer.Tables(0).DefaultView.Count - 1)
        Else
            Fill_All(0, RowPosition, 0, 0)
        End If


    End Sub
    Private Sub Move_Last_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' With an empty view this gives -1, which is passed on to Fill_All as is.
        RowPosition = (ds_customer.Tables(0).DefaultView.Count - 1)

        Fill_All(0, RowPosition, 0, 0)
    End Sub
#End Region
#Region "revert"
    Private Sub Tb_Revert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        revert_customer()
    End Sub
#End Region
#Region "save"
    Private Sub Tb_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        save_customer()
    End Sub
#End Region
    'FILL COMBO WHEN DROPDOWN
    Private Sub Tb_CmbCompany_DropDown(ByVal sender As Object, ByVal e As System.EventArgs)
        fill_Companies()
    End Sub
    Private Sub Tb_CmbCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub


    Private Sub Grd_customer_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' A double-click opens the same edit dialog as F2, with the same guards.
        edit_customerd()
    End Sub

    Private Sub Tb_find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim cmd_rights As New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id=" & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmd_rights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        Dim rights As Integer = cmd_rights.ExecuteScalar
        If rights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Log(Me.Tag, "FIND", "")
        Dim id As Integer

        ' The text typed in is converted to a number. A result of 0 skips the search, and any
        ' other value is passed to Fill_All as the id to load.
        id = MyConvertToDecimal(InputBox("Enter " & Lbl_FormCaption.Text & " to find"))
        If id <> 0 Then
            Fill_All(0, 0, id, 0)
        End If

    End Sub

    Private Sub Cmb_customerType_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Company and fiscal year must both hold numeric selections because their values are
        ' pasted into the filter. "order by defa desc" lists the rows with the higher defa value
        ' first.
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub
        FillComboBox(Cmb_CustomerType, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and VoucherType_Id=" & CustTypeVouchertype_Id & " order by defa desc", "")

    End Sub

    'FUCNTIONS
    Private Sub Txt_Cellno_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim allowedchar As String
        allowedchar = "0123456789"

        ' Backspace (character code 8) is let through. Any other key that is not a digit is
        ' swallowed by setting Handled.
        If Asc(e.KeyChar) = 8 Then
        ElseIf (allowedchar.IndexOf(e.KeyChar) = -1) Then
            e.Handled = True
        End If
    End Sub

    Private Sub SlcMultiCombo_Coa_Dropdown()
        ' The account list depends on the selected company and fiscal year, so without numeric
        ' values for both the list is not rebuilt.
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub

        Dim cmd As MySql.Data.MySqlClient.MySqlCommand
        Dim da As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim dt As DataTable
        cmd = New MySql.Data.MySqlClient.MySqlCommand("SELECT coa.coa_id as 'Id', coa.coa_name 'Name' FROM coa WHERE  companies_id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and (coa.ispostable = True) and (coa.coa_name like @coa_name)", conn)
        ' Single quotes are stripped and the text is wrapped in % on both sides. Typing "cash"
        ' matches any postable account whose name contains "cash".
        cmd.Parameters.AddWithValue("@coa_name", "%" & Replace(SlcMultiCombo_Coa.MyText, "'", "") & "%")


        dt = New DataTable
        da = New MySql.Data.MySqlClient.MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)

        SlcMultiCombo_Coa.Table = dt
        ' The combo shows and returns the account id, and its drop-down lists the Id and Name
        ' columns.
        SlcMultiCombo_Coa.DisplayMember = "Id"

        SlcMultiCombo_Coa.ColumnsToDisplay = {"Id", "Name"}

    End Sub

    Private Sub Cmb_LetterHead_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub
        ' Letterheads are limited to the selected company and fiscal year, under the same numeric
        ' guard as the other dependent combos.
        FillComboBox(Cmb_LetterHead, "LetterHeads", "LetterHeads.letterhead_id", "LetterHeads.letterhead_name", " where company_id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue, "")
    End Sub


    Private Sub Txt_VoucherIdFrom_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim allowedchar As String
        allowedchar = "0123456789"

        ' This is the same digits-plus-Backspace filter as the cell number field, here for the
        ' lower voucher id bound.
        If Asc(e.KeyChar) = 8 Then
        ElseIf (allowedchar.IndexOf(e.KeyChar) = -1) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Txt_VoucherIdTo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim allowedchar As String
        allowedchar = "0123456789"

        ' This is the same filter again, for the upper voucher id bound.
        If Asc(e.KeyChar) = 8 Then
        ElseIf (allowedchar.IndexOf(e.KeyChar) = -1) Then
            e.Handled = True
        End If
    End Sub

End Class
