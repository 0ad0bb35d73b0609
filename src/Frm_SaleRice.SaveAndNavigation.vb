' Drives the life of one rice sale header on Frm_SaleRice. Each toolbar action first checks the
' user's right for this voucher type through HasRight. Add or Edit unlocks the entry tab and
' records the mode in AddorEdit, and Save reads that mode to insert a bare row before
' Update_Contract_Master writes every header field. After a save, delete or revert, the form
' reloads through Tb_Refresh_Click and Fill_All, either by record id or by RowPosition, which the
' move buttons keep within the rows of ds_contract's default view. The customer dropdown fills
' both the entry picker and the search picker with one table.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_SaleRice
    Inherits Form

    ''' <summary>
    ''' Looks up the rights row that joins this form's voucher type (Me.Tag, used as the rights
    ''' module id) with the logged-in user name and the named access type. ifnull turns a null
    ''' right_id into 0, and a zero result warns the user and returns False, so callers only need to
    ''' exit.
    ''' </summary>
    Private Function HasRight(ByVal AccessType As String) As Boolean
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name=@accesstype_name))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        cmd.Parameters.AddWithValue("@accesstype_name", AccessType)
        If MyConvertToDecimal(cmd.ExecuteScalar) = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Runs only with the Add right and a chosen fiscal year and company. It clears and unlocks the
    ''' entry tab and shows provisional ids, which Tb_Save_Click requests again before inserting.
    ''' </summary>
    Private Sub Add_contract()
        If Not HasRight("Add") Then Exit Sub
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then Exit Sub
        If Tab_Main.SelectedTab Is Tab_Main.TabPages("Tab_mainList") Then Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")
        Blank_All()
        SetRecordStatus("unlock")
        Txt_Id.Text = NextAvailableID("salerice_m", "salerice_id", "")
        ' The display number is requested within one fiscal year, company and voucher type, so
        ' each such combination keeps its own series, while salerice_id is requested over the
        ' whole table.
        Txt_DisplayId.Text = NextAvailableID("salerice_m", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
        RecordOwner_UserId = CurrentUser_Id
        ' Tb_Save_Click acts only when AddorEdit is "Add" or "Edit"; any other value makes Save do
        ' nothing.
        AddorEdit = "Add"
        Dt_Main.Focus()
    End Sub

    ''' <summary>
    ''' Edit only unlocks the shown record and sets the mode, and nothing is written until Save. An
    ''' empty Txt_Id means no record is loaded.
    ''' </summary>
    Private Sub Tb_Edit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Edit.Click
        If Not HasRight("Edit") Then Exit Sub
        If Txt_Id.Text = "" Then Exit Sub
        If Tab_Main.SelectedTab Is Tab_Main.TabPages("Tab_mainList") Then Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")
        SetRecordStatus("unlock")
        AddorEdit = "Edit"
    End Sub

    ' Saves the header; the article and service lines are written by their dialogs once the
    ' record is saved, and Update_Contract_Master keeps the header's totals.
    Private Sub Tb_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Save.Click
        ' Both modes need a real customer id from the picker; text that matched no row leaves the
        ' id at 0 and stops the save.
        If Txt_Id.Text = "" Then Exit Sub
        If MyConvertToDecimal(SlcMultiCombo_Customer.MyId) = 0 Then
            MsgBox("Please select proper value from dropdown list")
            Exit Sub
        End If
        Select Case AddorEdit
            Case "Add"
                ' The ids shown by Add_contract are replaced by a fresh request here, so the
                ' inserted keys are the ones current at save time. The insert writes only the
                ' keys, voucher type, fiscal year, company and owner.
                Txt_Id.Text = NextAvailableID("salerice_m", "salerice_id", "")
                Txt_DisplayId.Text = NextAvailableID("salerice_m", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
                Dim cmd As New MySqlCommand("insert into salerice_m (salerice_id, display_id, vouchertype_id, fiscalyear_id, company_id, Owner_Id) values (@id, @display_id, @vouchertype_id, @fiscalyear_id, @company_id, @Owner_Id)", conn)
                cmd.Parameters.AddWithValue("@id", MyConvertToDecimal(Txt_Id.Text))
                cmd.Parameters.AddWithValue("@display_id", MyConvertToDecimal(Txt_DisplayId.Text))
                cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
                cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
                cmd.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
                cmd.Parameters.AddWithValue("@Owner_Id", CurrentUser_Id)
                cmd.ExecuteNonQuery()
            ' Edit needs no insert, because the row already exists; it falls through to the update
            ' below.
            Case "Edit"
            Case Else
                Exit Sub
        End Select
        ' Update_Contract_Master fills in every other header column in both modes, so in Add mode
        ' the insert above must run first or the update would match no row.
        Update_Contract_Master()
        ' Log gets "ADD" or "EDIT" from AddorEdit, so it has to run before the mode is cleared on
        ' the next line.
        Log(Me.Tag, AddorEdit.ToUpper, Txt_DisplayId.Text)
        AddorEdit = ""
        ' The refresh is followed by Fill_All with the saved id, so the record just saved stays on
        ' screen.
        Tb_Refresh_Click(Me, e)
        Fill_All(MyConvertToDecimal(Txt_Id.Text), 0, 0)
    End Sub

    Private Sub Tb_Revert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Revert.Click
        revert_contract()
    End Sub

    ''' <summary>
    ''' Discards unsaved changes by reloading the current id from the database and locking the
    ''' fields again. Clearing AddorEdit makes a later Save do nothing.
    ''' </summary>
    Private Sub revert_contract()
        Tb_Refresh_Click(Me, New System.EventArgs)
        AddorEdit = ""
        Fill_All(MyConvertToDecimal(Txt_Id.Text), 0, 0)
        SetRecordStatus("lock")
    End Sub

    ' Writes the header and the totals of its lines (Update_Net) to salerice_m.
    Private Sub Update_Contract_Master()
        ' A zero or empty id means there is no record, so nothing is written.
        If MyConvertToDecimal(Txt_Id.Text) = 0 Then Exit Sub
        Dim cmd As New MySqlCommand("update salerice_m set dated=@dated, customer_id=@customer_id, bags=@bags, gross_weight=@gross_weight, bardana_weight=@bardana_weight, net_weight=@net_weight, sale_value=@sale_value, services_value=@services_value, brokery=@brokery, freight_addless=@freight_addless, freight=@freight where salerice_id=@id", conn)
        cmd.Parameters.AddWithValue("@dated", Dt_Main.Value)
        cmd.Parameters.AddWithValue("@customer_id", MyConvertToDecimal(SlcMultiCombo_Customer.MyId))
        cmd.Parameters.AddWithValue("@bags", MyConvertToDecimal(Txt_Bags.Text))
        cmd.Parameters.AddWithValue("@gross_weight", MyConvertToDecimal(Txt_GrossWt.Text))
        cmd.Parameters.AddWithValue("@bardana_weight", MyConvertToDecimal(Txt_BardanaWt.Text))
        cmd.Parameters.AddWithValue("@net_weight", MyConvertToDecimal(Txt_NetWt.Text))
        ' sale_value and services_value are taken from the net totals shown in their text boxes;
        ' they are not recomputed here.
        cmd.Parameters.AddWithValue("@sale_value", MyConvertToDecimal(Txt_NetAmountItem.Text))
        cmd.Parameters.AddWithValue("@services_value", MyConvertToDecimal(Txt_NetAmountExtra.Text))
        cmd.Parameters.AddWithValue("@brokery", MyConvertToDecimal(Txt_Brokery.Text))
        ' freight_addless stores the position selected in the add/less combo. With nothing
        ' selected the index is -1, and 0 is stored instead.
        cmd.Parameters.AddWithValue("@freight_addless", IIf(Cmb_FreightAddLess.SelectedIndex < 0, 0, Cmb_FreightAddLess.SelectedIndex))
        cmd.Parameters.AddWithValue("@freight", MyConvertToDecimal(Txt_FreightAmount.Text))
        cmd.Parameters.AddWithValue("@id", MyConvertToDecimal(Txt_Id.Text))
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Deletion needs the Delete right, no referencing lines and a Yes from the user. It then
    ''' removes the header and its article, service and picture rows by salerice_id.
    ''' </summary>
    Private Sub Tb_Delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Delete.Click
        If Not HasRight("Delete") Then Exit Sub
        If Txt_Id.Text = "" Then Exit Sub
        ' Each article line is checked for salerice_articles_d rows that link back to it under
        ' this voucher type, such as loading lines made by Frm_SaleRiceArticlesLoadingAddEdit. One
        ' such row blocks the whole delete before anything is removed.
        For I = 0 To Grd_Items.Rows.Count - 1
            Dim ds As DataSet = MyDataSet("select * from salerice_articles_d where linked_vouchertype_id=" & Me.Tag & " and linked_salerice_articles_id=" & MyConvertToDecimal(Grd_Items.Rows(I).Cells("d_id").Value), "salerice_articles_d")
            If ds.Tables(0).Rows.Count > 0 Then
                MsgBox("Reference found")
                Exit Sub
            End If
        Next
        If MessageBox.Show("Are you Sure ?", "DORNEMEX Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        ' All four tables are keyed by salerice_id, so one statement shape with the same parameter
        ' serves each of them.
        For Each Table In {"salerice_m", "salerice_articles_d", "salerice_services_d", "salerice_pic"}
            Dim cmd As New MySqlCommand("delete from " & Table & " where salerice_id=@id", conn)
            cmd.Parameters.AddWithValue("@id", MyConvertToDecimal(Txt_Id.Text))
            cmd.ExecuteNonQuery()
        Next
        Log(Me.Tag, "DELETE", Txt_DisplayId.Text)
        MessageBox.Show("Deleted successfully", "DORNEMEX Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Tb_Refresh_Click(Me, e)
        ' Reloads by position rather than by id, so whichever record now sits at RowPosition in
        ' the refreshed list is shown.
        Fill_All(0, RowPosition, 0)
    End Sub

    Private Sub Move_First_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_First.Click
        ' RowPosition indexes ds_contract.Tables(0).DefaultView, as the bound checks below show,
        ' and is passed to Fill_All together with a zero id.
        RowPosition = 0
        Fill_All(0, RowPosition, 0)
    End Sub

    Private Sub Move_Previous_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_Previous.Click
        ' Stepping back from 0 gives -1, which is reported and reset to 0 without a reload, so the
        ' shown record stays.
        RowPosition = RowPosition - 1
        If RowPosition < 0 Then
            MsgBox("No previous records found", MsgBoxStyle.OkOnly, "DORNEMEX Accounting")
            RowPosition = 0
        Else
            Fill_All(0, RowPosition, 0)
        End If
    End Sub

    Private Sub Move_Next_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_Next.Click
        RowPosition = RowPosition + 1
        ' With 5 rows the last index is 4. Pressing Next there makes 5, which exceeds 4, so the
        ' message shows and the position returns to 4.
        If RowPosition > ds_contract.Tables(0).DefaultView.Count - 1 Then
            MsgBox("Records finished", MsgBoxStyle.OkOnly, "DORNEMEX Accounting")
            RowPosition = ds_contract.Tables(0).DefaultView.Count - 1
        Else
            Fill_All(0, RowPosition, 0)
        End If
    End Sub

    Private Sub Move_Last_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_Last.Click
        ' The last index is taken from the default view, so it follows any filter or sort set on
        ' that view.
        RowPosition = ds_contract.Tables(0).DefaultView.Count - 1
        Fill_All(0, RowPosition, 0)
    End Sub

    ' Customers of the list the settings name, whose name holds the typed text; the search
    ' picker takes the same list.
    Private Sub SlcMultiCombo_Customer_Dropdown() Handles SlcMultiCombo_Customer.Dropdown, SlcMultiCombo_PartyFind.Dropdown
        ' Both the fiscal year and the company must hold numeric values, because the customer list
        ' is scoped by them and by Customer_VoucherTypeId.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact FROM customers WHERE customers.active=1 and customers.vouchertype_id=@vouchertype_id and customers.fiscalyear_id=@fiscalyear_id and customers.companies_id=@company_id and customer_name like @SearchText order by customers.customer_name", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Customer_VoucherTypeId)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        ' The pattern is always built from SlcMultiCombo_Customer.MyText; for example, "ali"
        ' becomes "%ali%" and matches any customer name containing it.
        cmd.Parameters.AddWithValue("@SearchText", "%" & SlcMultiCombo_Customer.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        ' The same DataTable object is given to both pickers, each showing Id as its value and the
        ' three columns in its list.
        For Each Picker In {SlcMultiCombo_Customer, SlcMultiCombo_PartyFind}
            Picker.Table = dt
            Picker.DisplayMember = "Id"
            Picker.ColumnsToDisplay = New String() {"Id", "Name", "Contact"}
        Next
    End Sub
End Class
