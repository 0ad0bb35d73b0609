' Handles the customer form's record actions: edit, delete, saving delivery days, price-list rows,
' moving through the loaded customer list, and filling lookup lists. Edit, delete and find each
' first query the rights table for the signed-in user, the module id held in the form's Tag and
' one access type, and stop when the result is 0. The methods share form state. Txt_CustomerId
' holds the current customer's key, AddorEdit holds the mode that Edit_customer sets, RowPosition
' indexes ds_customer's default view, and conn is the MySQL connection every command runs on,
' which must already be open for ExecuteScalar and ExecuteNonQuery. Most lookups first require
' numeric selected values in both the company and the fiscal-year toolbar combos.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports System.IO
Imports System.Net

Partial Public Class Frm_Customers3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the customer's delivery days as one customer_deliverydays row per checked box, with
    ''' day_id 1 for Sunday through 7 for Saturday. In "Edit" mode the existing rows are removed
    ''' first, so unchecked days disappear and days that stay checked are not inserted twice. Any
    ''' other mode only inserts, so it relies on the customer having no rows yet. For example,
    ''' editing with Monday and Friday checked leaves exactly two rows, day_id 2 and day_id 6.
    ''' </summary>
    Private Sub Save_DeliveryDays(ByVal AddorEdit As String)

        If AddorEdit = "Edit" Then
            Dim cmd As New MySqlCommand("delete from customer_deliverydays where customer_id=@customer_id", conn)
            cmd.Parameters.AddWithValue("@customer_id", Txt_CustomerId.Text)
            cmd.ExecuteNonQuery()

        End If
        ' Only CheckState.Checked counts, so a box left in the Indeterminate state is treated like
        ' an unchecked day.
        If chk_DDsunday.CheckState = CheckState.Checked Then
            Dim cmd As New MySqlCommand("insert into customer_deliverydays (customer_id,day_id) values (@customer_id,1)", conn)
            cmd.Parameters.AddWithValue("@customer_id", Txt_CustomerId.Text)
            cmd.ExecuteNonQuery()
        End If
        If chk_DDMonday.CheckState = CheckState.Checked Then
            Dim cmd As New MySqlCommand("insert into customer_deliverydays (customer_id,day_id) values (@customer_id,2)", conn)
            cmd.Parameters.AddWithValue("@customer_id", Txt_CustomerId.Text)
            cmd.ExecuteNonQuery()
        End If
        If chk_DDTuesday.CheckState = CheckState.Checked Then
            Dim cmd As New MySqlCommand("insert into customer_deliverydays (customer_id,day_id) values (@customer_id,3)", conn)
            cmd.Parameters.AddWithValue("@customer_id", Txt_CustomerId.Text)
            cmd.ExecuteNonQuery()
        End If
        If chk_DDwednesday.CheckState = CheckState.Checked Then
            Dim cmd As New MySqlCommand("insert into customer_deliverydays (customer_id,day_id) values (@customer_id,4)", conn)
            cmd.Parameters.AddWithValue("@customer_id", Txt_CustomerId.Text)
            cmd.ExecuteNonQuery()
        End If
        If chk_DDthursday.CheckState = CheckState.Checked Then
            Dim cmd As New MySqlCommand("insert into customer_deliverydays (customer_id,day_id) values (@customer_id,5)", conn)
            cmd.Parameters.AddWithValue("@customer_id", Txt_CustomerId.Text)
            cmd.ExecuteNonQuery()
        End If
        If chk_DDfri.CheckState = CheckState.Checked Then
            Dim cmd As New MySqlCommand("insert into customer_deliverydays (customer_id,day_id) values (@customer_id,6)", conn)
            cmd.Parameters.AddWithValue("@customer_id", Txt_CustomerId.Text)
            cmd.ExecuteNonQuery()
        End If
        If chk_DDsat.CheckState = CheckState.Checked Then
            Dim cmd As New MySqlCommand("insert into customer_deliverydays (customer_id,day_id) values (@customer_id,7)", conn)
            cmd.Parameters.AddWithValue("@customer_id", Txt_CustomerId.Text)
            cmd.ExecuteNonQuery()
        End If

    End Sub

    Private Sub Tb_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Edit.Click
        Edit_customer()
    End Sub

    ''' <summary>
    ''' Switches the loaded customer into edit mode, but only for a user who holds the 'Edit' right
    ''' on this form's module. An empty customer id means no record is loaded, and the method stops
    ''' there.
    ''' </summary>
    Private Sub Edit_customer()
        ' Returns the right_id of the row that links the user, the module given by Me.Tag, and the
        ' 'Edit' access type. ifnull turns a null right_id into 0.
        Dim cmd As MySqlCommand = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN " _
     & "vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE " _
     & "(vouchertype.vouchertype_id = " & Me.Tag & ") " _
     & "AND (rights.user_id = (select user_id from users where user_name=@user_name) " _
    & ") AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)


        ' If no rights row matches, ExecuteScalar returns Nothing, which converts to 0 here. So a
        ' missing row and a null right_id both end in the denial message.
        Dim dr As Integer = cmd.ExecuteScalar
        If dr = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The id check comes after the rights check, so a user without rights sees the message
        ' even when no customer is loaded.
        If Txt_CustomerId.Text = "" Then Exit Sub
        ' Moves from the list tab to the entry tab so the fields being unlocked are the visible
        ' ones.
        If Tab_Main.SelectedTab Is Tab_Main.TabPages.Item("Tab_mainList") Then
            Tab_Main.SelectedTab = Tab_Main.TabPages.Item("Tab_mainEntry")
        End If
        dispose_ROPanel()
        SetRecordStatus("unlock")
        ' edit_customerd reads this mode after its dialog closes to decide whether to mark a price
        ' row as inserted.
        AddorEdit = "Edit"
        Txt_CustomerName.Focus()
    End Sub

    Private Sub Tb_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Delete.Click
        Delete_customer()
    End Sub

    ''' <summary>
    ''' Deletes the loaded customer after four gates, in this order: the 'Delete' right, a loaded
    ''' id, both toolbar combos filled, and no references. A sale-tax header or a voucher line
    ''' posted to the customer's account blocks the delete. After the user confirms, the account row
    ''' (optional), the customer row, its dependent tables and any attached files are removed, each
    ''' by a separate statement in the order below.
    ''' </summary>
    Private Sub Delete_customer()
        Dim cmd As MySqlCommand = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN " _
     & "vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE " _
     & "(vouchertype.vouchertype_id = " & Me.Tag & ") " _
     & "AND (rights.user_id = (select user_id from users where user_name=@user_name) " _
    & ") AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Delete'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)


        Dim dr As Integer = cmd.ExecuteScalar
        If dr = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If Txt_CustomerId.Text = "" Then Exit Sub

        ' Both combos must hold text, although none of the delete statements below filters by
        ' company or fiscal year.
        If Tb_CmbFiscalYear.Text = "" Or Tb_CmbCompany.Text = "" Then Exit Sub

        Dim cmd2 As New MySqlCommand("SELECT ifnull(count(customer_id),0) FROM saletax_m WHERE customer_id=@customer_id", conn)
        cmd2.Parameters.AddWithValue("@customer_id", Txt_CustomerId.Text)

        If cmd2.ExecuteScalar > 0 Then
            MsgBox("Cannot delete." & vbNewLine & "Reason: Reference found.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The customer's account is found through customers.customer_coaid. If the customer has no
        ' account, the subquery yields null, the count is 0 and the delete is not blocked.
        Dim cmd5 As New MySqlCommand("SELECT ifnull(count(coa_id),0) from vouchers_d where coa_id=(select customer_coaid from customers WHERE customer_id=@customer_id)", conn)
        cmd5.Parameters.AddWithValue("@customer_id", Txt_CustomerId.Text)
        If cmd5.ExecuteScalar > 0 Then
            MsgBox("Cannot delete." & vbNewLine & "Reason: Reference found.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Only Yes continues; No returns without changing anything.
        Dim msg_results As Integer = MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If msg_results = DialogResult.Yes Then

            ' This must run before the customers row is deleted, because its subquery reads
            ' customer_coaid from that row. Once the row is gone, the statement would match no
            ' account.
            If AutoCreateCoa_Enabled = 1 Then
                Dim sqlstr_deletecoa As String = "delete from coa where coa_id=(select customer_coaid from customers where customer_id=@customer_id)"
                Dim sqlcmd_deletecoa As New MySqlCommand(sqlstr_deletecoa)
                sqlcmd_deletecoa.Parameters.AddWithValue("@customer_id", Txt_CustomerId.Text)
                sqlcmd_deletecoa.Connection = conn
                sqlcmd_deletecoa.ExecuteNonQuery()
            End If

            ' The customer row goes first; the child tables that follow are keyed by customer_id,
            ' so they are deleted by the same parameter afterwards.
            Dim sqlstr As String = "delete from customers where customer_id=@customer_id"
            Dim sqlcmd As New MySqlCommand(sqlstr)
            sqlcmd.Parameters.AddWithValue("@customer_id", Txt_CustomerId.Text)
            sqlcmd.Connection = conn
            sqlcmd.ExecuteNonQuery()

            sqlstr = "delete from customer_pricelist where customer_id=@customer_id"
            sqlcmd = New MySqlCommand(sqlstr)
            sqlcmd.Parameters.AddWithValue("@customer_id", Txt_CustomerId.Text)
            sqlcmd.Connection = conn
            sqlcmd.ExecuteNonQuery()

            sqlstr = "delete from customer_familymembers where customer_id=@customer_id"
            sqlcmd = New MySqlCommand(sqlstr)
            sqlcmd.Parameters.AddWithValue("@customer_id", Txt_CustomerId.Text)
            sqlcmd.Connection = conn
            sqlcmd.ExecuteNonQuery()

            sqlstr = "delete from customer_deliverydays where customer_id=@customer_id"
            sqlcmd = New MySqlCommand(sqlstr)
            sqlcmd.Parameters.AddWithValue("@customer_id", Txt_CustomerId.Text)
            sqlcmd.Connection = conn
            sqlcmd.ExecuteNonQuery()

            sqlstr = "delete from customer_shipmentcharges where customer_id=@customer_id"
            sqlcmd = New MySqlCommand(sqlstr)
            sqlcmd.Parameters.AddWithValue("@customer_id", Txt_CustomerId.Text)
            sqlcmd.Connection = conn
            sqlcmd.ExecuteNonQuery()


            'Delete attached files on ftp
            If fileattachment_visible = 1 Then
                ' Attachment names are read before any file or row is removed, because the FTP
                ' delete needs each stored pic_filename.
                Dim cmd_ftp As New MySqlCommand("select * from customer_pic where customer_id=@customer_id", conn)
                cmd_ftp.Parameters.AddWithValue("@customer_id", Txt_CustomerId.Text)
                Dim ds_ftp As New DataSet
                Dim da_ftp As New MySqlDataAdapter(cmd_ftp)
                da_ftp.Fill(ds_ftp, "customer_pic")

                ' When the customer has no attachments, both the FTP loop and the customer_pic
                ' delete are skipped.
                If ds_ftp.Tables(0).Rows.Count > 0 Then
                    For i = 0 To ds_ftp.Tables(0).Rows.Count - 1
                        ' The URL is ftpServer_address joined directly to the stored file name, so
                        ' any path separator has to come from one of those two values.
                        Dim request As FtpWebRequest = DirectCast(WebRequest.Create(ftpServer_address & ds_ftp.Tables(0).Rows(i).Item("pic_filename")), FtpWebRequest)
                        request.Credentials = New Net.NetworkCredential(My.Settings.FilesFtp_User, My.Settings.FilesFtp_Password)
                        request.Method = WebRequestMethods.Ftp.DeleteFile
                        ' GetResponse throws if the server refuses the delete. The customer_pic
                        ' rows are removed after the loop, even when a file could not be deleted.
                        Try
                            ' Closing the response releases the FTP connection after each file.
                            Dim resp As FtpWebResponse = DirectCast(request.GetResponse(), FtpWebResponse)
                            resp.Close()
                        Catch ex As WebException
                            ' Only WebException is caught. The error response is closed, and the
                            ' loop moves on to the next file.
                            If ex.Response IsNot Nothing Then ex.Response.Close()
                        End Try
                    Next

                    'delete pic information
                    Dim sqlstr_Pic As String = "delete from customer_pic where customer_id=@customer_id"

                    Dim sqlcmd_pic As New MySqlCommand(sqlstr_Pic)
                    sqlcmd_pic.Parameters.AddWithValue("@customer_id", Txt_CustomerId.Text)
                    sqlcmd_pic.Connection = conn
                    sqlcmd_pic.ExecuteNonQuery()
                End If
            End If

            MessageBox.Show("Deleted successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' After a refresh, Fill_All reloads the detail grid at the unchanged RowPosition, so
            ' it shows whichever record now sits at that index.
            If AutoRefreshAfterDataManipulation = 1 Then
                Dim e As New EventArgs
                Tb_Refresh_Click(Me, e)

                'Fill lower grid
                Fill_All(0, RowPosition, 0, 0)

            End If

        End If
    End Sub

    Private Sub Tb_Addcustomerd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_AddItemsD.Click
        Add_customerd()
    End Sub

    ''' <summary>
    ''' The Visible check matters because the grid's key handler calls this directly. Hiding the
    ''' toolbar button also disables the plus-key shortcut. The dialog gets this form as SourceForm,
    ''' is shown modally and is disposed once it closes.
    ''' </summary>
    Private Sub Add_customerd()
        If Tb_AddItemsD.Visible = False Then Exit Sub

        Dim obj_AddEdit As New Frm_CustomerAddEdit3
        obj_AddEdit.Text = "Add New Price"
        obj_AddEdit.SourceForm = Me
        obj_AddEdit.ShowDialog()
        obj_AddEdit.Dispose()
    End Sub

    Private Sub Tb_Editcustomerd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_EditItemsD.Click
        edit_customerd()
    End Sub

    ''' <summary>
    ''' Y is negative when the grid has no current cell, for example when it is empty, and then
    ''' nothing opens.
    ''' </summary>
    Private Sub edit_customerd()
        If Grd_PriceList.CurrentCellAddress.Y < 0 Then Exit Sub
        If Tb_EditItemsD.Visible = False Then Exit Sub

        Dim obj_AddEdit As New Frm_CustomerAddEdit3
        With obj_AddEdit
            .Text = "Edit Price"
            .SourceForm = Me
            .ShowDialog()
            ' This runs after the modal dialog closes. When the customer is still being added, the
            ' current row is flagged as Inserted in the grid's last column.
            If AddorEdit = "Add" Then
                ' The status column is the last one. In a grid with 6 columns, for example, the
                ' flag goes into the column with index 5.
                Grd_PriceList.Rows(Grd_PriceList.CurrentCellAddress.Y).Cells(Grd_PriceList.ColumnCount - 1).Value = Detail_EditStatus.Inserted

            End If
            .Dispose()
        End With

    End Sub

    Private Sub Tb_Deletecustomerd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_DeleteItemsD.Click
        delete_customerd()
    End Sub

    ''' <summary>
    ''' Deletes the selected price row from the database at once, with no confirmation, and then
    ''' removes it from the grid. The grid is updated only if the statement did not throw.
    ''' </summary>
    Private Sub delete_customerd()
        If Grd_PriceList.CurrentCellAddress.Y < 0 Then Exit Sub
        If Tb_DeleteItemsD.Visible = False Then Exit Sub

        Dim sqlstr As String = "delete from customer_pricelist where customerpricelist_id=@customerpricelist_id"
        Dim sqlcmd As New MySqlCommand(sqlstr, conn)
        ' Column 0 of the grid row holds the customerpricelist_id used as the key.
        sqlcmd.Parameters.AddWithValue("@customerpricelist_id", Grd_PriceList.Rows(Grd_PriceList.CurrentCellAddress.Y).Cells(0).Value)
        sqlcmd.ExecuteNonQuery()

        Grd_PriceList.Rows.Remove(Grd_PriceList.CurrentRow)
    End Sub


    ''' <summary>
    ''' Numeric-keypad minus and the Delete key both delete, keypad plus adds, and F2 edits. Each
    ''' routine applies its own visibility and current-row checks.
    ''' </summary>
    Private Sub Grd_customer_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd_PriceList.KeyUp

        Select Case e.KeyCode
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

    Private Sub Tb_CmbFiscalYear_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_CmbFiscalYear.DropDown
        fill_fiscalyear()
    End Sub

    ''' <summary>
    ''' The combo is refilled on every drop-down, and the selection is then reset to -1, so nothing
    ''' stays preselected from the reload.
    ''' </summary>
    Private Sub fill_fiscalyear()
        FillComboBox(Tb_CmbFiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        Tb_CmbFiscalYear.SelectedIndex = -1
    End Sub
    Private Sub fill_Companies()
        FillComboBox(Tb_CmbCompany, "companies", "companies.companies_id", "companies.companies_name", "", "")
        Tb_CmbCompany.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' RowPosition is a zero-based index into ds_customer's default view, so sorting or filtering
    ''' that view changes which customer each position shows.
    ''' </summary>
    Private Sub Move_First_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_First.Click

        RowPosition = 0

        'Fill lower grid
        Fill_All(0, RowPosition, 0, 0)
    End Sub

    Private Sub Move_Previous_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Previous.Click
        ' The index is decremented first and corrected afterwards. At row 0 it becomes -1, the
        ' message appears, and it is set back to 0 without reloading.
        RowPosition = RowPosition - 1

        If RowPosition < 0 Then
            MsgBox("No previous records found", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = 0
            Exit Sub
        End If
        'Fill lower grid
        Fill_All(0, RowPosition, 0, 0)
    End Sub

    Private Sub Move_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Next.Click
        RowPosition = RowPosition + 1

        ' With 10 rows, moving next from index 9 gives 10, which is greater than 9, so the
        ' position is reset to 9 and nothing is reloaded.
        If RowPosition > ds_customer.Tables(0).DefaultView.Count - 1 Then
            MsgBox("Records finished", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = ds_customer.Tables(0).DefaultView.Count - 1
            Exit Sub
        End If
        'Fill lower grid
        Fill_All(0, RowPosition, 0, 0)
    End Sub

    Private Sub Move_Last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Last.Click
        ' With an empty view this sets RowPosition to -1 and passes that to Fill_All.
        RowPosition = ds_customer.Tables(0).DefaultView.Count - 1

        'Fill lower grid
        Fill_All(0, RowPosition, 0, 0)
    End Sub

    Private Sub Tb_Revert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Revert.Click
        revert_customer()
    End Sub

    Private Sub Tb_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Save.Click
        save_customer()
    End Sub

    Private Sub Tb_CmbCompany_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_CmbCompany.DropDown
        fill_Companies()
    End Sub


    ''' <summary>
    ''' Runs only when both combos hold numeric values. It then sets up the voucher type for the new
    ''' company, clears every field and hides all four navigation buttons.
    ''' </summary>
    Private Sub Tb_CmbCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_CmbCompany.SelectedIndexChanged
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub
        Setup_VoucherType()

        'Blank all
        Blank_All()

        'Disable Next previous 
        Move_First.Visible = False
        Move_Last.Visible = False
        Move_Next.Visible = False
        Move_Previous.Visible = False
    End Sub


    Private Sub Grd_customer_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_PriceList.DoubleClick
        edit_customerd()
    End Sub

    ''' <summary>
    ''' Looks up a record by a number the user types, after checking the 'Search' right the same way
    ''' Edit_customer checks 'Edit'.
    ''' </summary>
    Private Sub Tb_find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_find.Click

        Dim cmd As MySqlCommand = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN " _
     & "vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE " _
     & "(vouchertype.vouchertype_id = " & Me.Tag & ") " _
     & "AND (rights.user_id = (select user_id from users where user_name=@user_name) " _
    & ") AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)


        Dim dr As Integer = cmd.ExecuteScalar
        If dr = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The input is converted to Int64, and 0 means nothing is looked up. The value is passed
        ' as the third argument to Fill_All, starting at row 0.
        Dim Find As Int64
        ' Cancelling the input box returns an empty string, which fails TryParse and exits, just
        ' like any non-numeric text. An entry of 42, for example, calls Fill_All(0, 0, 42, 0).
        If Not Int64.TryParse(InputBox("Enter " & Lbl_FormCaption.Text & " to find", "", "", -1, -1), Find) Then Exit Sub
        If Find <> 0 Then
            'Fill lower grid
            Fill_All(0, 0, Find, 0)
        End If

    End Sub

    Private Sub Cmb_customerType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_CustomerType.DropDown
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub
        ' Lists postable customer types for the selected company and fiscal year with
        ' CustTypeVouchertype_Id. Ordering by defa descending puts rows with a higher defa first.
        FillComboBox(Cmb_CustomerType, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and VoucherType_Id=" & CustTypeVouchertype_Id & " order by defa desc", "")

    End Sub

    Private Sub Cmb_Gender_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Gender.DropDown
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub
        ' Genders come from the same customer_type table as customer types; only the voucher type
        ' id, Gender_VouchertypeId, tells the two lists apart.
        FillComboBox(Cmb_Gender, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and VoucherType_Id=" & Gender_VouchertypeId & " order by defa desc", "")

    End Sub

    Private Sub Cmb_HeadCustId_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_HeadCustId.DropDown
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub
        ' Head customers are taken from customers itself, limited to the selected company and
        ' fiscal year and to HeadCustVouchertype_Id.
        FillComboBox(Cmb_HeadCustId, "customers", "customers.customer_id", "customers.customer_name", " where companies_id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and VoucherType_Id=" & HeadCustVouchertype_Id & " order by defa desc", "")

    End Sub

    Private Sub Txt_Cellno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Cellno.KeyPress

    End Sub

    ''' <summary>
    ''' Rebuilds the account list on each drop-down from whatever text is in the box, limited to
    ''' postable accounts of the selected company and fiscal year.
    ''' </summary>
    Private Sub SlcMultiCombo_Coa_Dropdown() Handles SlcMultiCombo_Coa.Dropdown
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub

        Dim cmd As New MySqlCommand("SELECT coa.coa_id as 'Id', coa.coa_name 'Name' FROM coa WHERE  companies_id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and (coa.ispostable = 1) and (coa.coa_name like @coa_name)", conn)
        ' Apostrophes are stripped and the text is wrapped in wildcards, so typing "cash" searches
        ' for "%cash%" anywhere in coa_name. Empty text lists every account.
        cmd.Parameters.AddWithValue("@coa_name", "%" & Replace(SlcMultiCombo_Coa.MyText, "'", "") & "%")

        Dim dt As New DataTable

        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)

        SlcMultiCombo_Coa.Table = dt
        ' Id is the display member, so the box shows the account id, while the drop-down shows
        ' both Id and Name.
        SlcMultiCombo_Coa.DisplayMember = "Id"
        SlcMultiCombo_Coa.ColumnsToDisplay = New String() {"Id", "Name"}

    End Sub

    Private Sub Cmb_LetterHead_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_LetterHead.DropDown
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub
        ' Letter heads are filtered only by company and fiscal year, with no voucher type
        ' condition.
        FillComboBox(Cmb_LetterHead, "LetterHeads", "LetterHeads.letterhead_id", "LetterHeads.letterhead_name", " where company_id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue, "")

    End Sub


    ''' <summary>
    ''' Accepts digits only. Backspace (character code 8) is let through, and any other key is
    ''' discarded by setting Handled.
    ''' </summary>
    Private Sub Txt_VoucherIdFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_VoucherIdFrom.KeyPress
        Dim allowed_characters As String = "0123456789"

        If (Asc(e.KeyChar) = 8) Then Return
        If (allowed_characters.IndexOf(e.KeyChar) = -1) Then e.Handled = True

    End Sub

    ''' <summary>
    ''' Applies the same digits-and-backspace filter as the from-voucher box.
    ''' </summary>
    Private Sub Txt_VoucherIdTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_VoucherIdTo.KeyPress
        Dim allowed_characters As String = "0123456789"

        If (Asc(e.KeyChar) = 8) Then Return
        If (allowed_characters.IndexOf(e.KeyChar) = -1) Then e.Handled = True

    End Sub

End Class
