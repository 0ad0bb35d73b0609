' Opens the trade-scheme screen, saves a scheme and keeps its detail grids and pickers filled,
' with the record actions in the other part of this class. On show, the Open right is checked, the
' window is sized inside mdiMain, the company and fiscal year boxes are set, Setup_VoucherType
' reads the setup row, and the list behind the navigation buttons is loaded before the last scheme
' is shown locked. Setup_VoucherType has to run first, because it sets the voucher type ids that
' PickerTable and the type lists filter on, and it builds the two-column grids that FillDetailGrid
' and AddToGrid fill. The state shared across both parts is Txt_TransAllowanceId.Text, AddorEdit,
' ds_TransAllowance with RowPosition, and those voucher type ids. save_TransAllowance writes the
' main row, then deletes every detail row for the id and writes back only the grids whose option
' is checked.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_TransactionAllowance
    Inherits System.Windows.Forms.Form

    ' The opening of the trade-scheme screen, its settings, the list it moves in, the save, the
    ' detail grids (customers, items, item classes, item categories) and the pickers that fill them.

    Private Sub Frm_TransactionAllowance_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim chkHasXs As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        chkHasXs.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        chkHasXs.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasXs As Integer = chkHasXs.ExecuteScalar
        ' In a single-line If, every statement after Then belongs to it, so the form is disposed
        ' and the rest of the setup skipped only when the Open right is missing.
        If HasXs = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Me.Dispose() : Exit Sub
        ' The open is logged only after the rights check has passed.
        Log(Me.Tag, "OPEN", "")
        Me.MdiParent = mdiMain
        Lbl_FormCaption.Text = Me.Text
        ' The button text follows the main window's menu panel, so it offers the opposite of what
        ' is showing now.
        If mdiMain.TableLayoutPanel1.Visible = True Then Cmd_ShowMenu.Text = "Hide &Menu" Else Cmd_ShowMenu.Text = "Show &Menu"
        ' With AutoCascadeWindow set to 1 the MDI children are cascaded; otherwise this form fills
        ' the parent's display area less 7 pixels each way.
        If AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            Me.Left = 0
            Me.Top = 0
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height - 7
        End If

        ' Both lists are filled before the selection calls below.
        fill_fiscalyear()
        fill_Companies()
        ShowComboText(Tb_CmbFiscalYear, Global_FiscalYearId)
        ShowComboText(Tb_CmbCompany, Global_CompanyId)
        ' A bounded fiscal year or company replaces the global choice and disables the box; in a
        ' single-line If the Enabled change runs only in that case.
        If FiscalYear_Bounded = 1 Then ShowComboText(Tb_CmbFiscalYear, FiscalYear_id) : Tb_CmbFiscalYear.Enabled = False
        If Company_Bounded = 1 Then ShowComboText(Tb_CmbCompany, Company_Id) : Tb_CmbCompany.Enabled = False

        ' This must come before the refresh and Fill_All, because it sets the voucher type ids and
        ' builds the detail grid columns the later steps use.
        Setup_VoucherType()
        Tb_Refresh_Click(Me, e)
        ' Count - 1 opens the screen on the last scheme in display_id order; with no schemes this
        ' is -1.
        RowPosition = ds_TransAllowance.Tables(0).DefaultView.Count - 1
        Fill_All(0, RowPosition, 0, 0)
        ' The entry fields stay read-only until Edit or Add unlocks them.
        SetRecordStatus("lock")
    End Sub

    ''' <summary>
    ''' These are the same full-size bounds that Shown uses when AutoCascadeWindow is not 1, set
    ''' here as soon as the handle exists.
    ''' </summary>
    Private Sub Frm_TransactionAllowance_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        Me.Left = 0
        Me.Top = 0
        Me.Width = mdiMain.DisplayRectangle.Width - 7
        Me.Height = mdiMain.DisplayRectangle.Height - 7
    End Sub

    ''' <summary>Enter moves to the next field, as on the program's other entry screens.</summary>
    Private Sub Frm_TransactionAllowance_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' And and AndAlso share one precedence level and group left to right, so with no active
        ' control the name check after AndAlso is skipped.
        If e.KeyChar = Chr(Keys.Enter) And Me.ActiveControl IsNot Nothing AndAlso Not Me.ActiveControl.Name = "" Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Reads this screen's row of vouchertype_transallowance: the lists of scheme types, customers,
    ''' items and item categories; builds the detail grids and the setup grid.
    ''' </summary>
    Private Sub Setup_VoucherType()
        ' Both ids are joined into the SQL text, so the setup is read only when both are numeric;
        ' otherwise the grids are not rebuilt either.
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub
        ' Only the first row found for this company, year and voucher type (the form's Tag) is
        ' used.
        Dim dsSetup As DataSet = MyDataSet("select * from vouchertype_transallowance where company_id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and vouchertype_id=" & Me.Tag, "vouchertype_transallowance")
        If dsSetup.Tables(0).Rows.Count > 0 Then
            Dim row As DataRow = dsSetup.Tables(0).Rows(0)
            ' With no setup row these four ids keep whatever values they already held. They feed
            ' the type list filter and the VoucherType_Id filters in PickerTable.
            transallowancetype_vouchertypeId = row("TransAllowanceType_VoucherTypeId")
            cust_vouchertypeid = row("Cust_VoucherTypeId")
            item_vouchertypeid = row("Item_VoucherTypeId")
            CategoryVoucherType_Id = row("CategoryVoucherType_Id")
            ' Each setup column becomes one name/value row, and Convert.ToString turns a null into
            ' an empty string; a Cust_VoucherTypeId of 12 shows as the row ("Cust_VoucherTypeId",
            ' "12").
            Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Grd_Setup, "Value", True, 0)
            For Each col As DataColumn In dsSetup.Tables(0).Columns
                Grd_Setup.Rows.Add(col.ColumnName, Convert.ToString(row(col)))
            Next
        End If
        ' All four detail grids get the same Id and Name columns, which FillDetailGrid and
        ' AddToGrid fill by position, with Name taking the spare width.
        For Each Grd As DataGridView In New DataGridView() {Grd_CustSelected, Grd_ItemSelected, Grd_ItemClassesSelected, Grd_ItemCategoriesSelected}
            Grd.ColumnCount = 0
            CreateTextBoxCol(Grd, "Id", False, 0)
            CreateTextBoxCol(Grd, "Name", True, 0)
            Grd.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Grd.RowHeadersVisible = False
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the list that the navigation buttons move in, and shows those buttons again after
    ''' the company selection has hidden them.
    ''' </summary>
    Private Sub Tb_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Refresh.Click
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub
        Move_First.Visible = True
        Move_Last.Visible = True
        Move_Next.Visible = True
        Move_Previous.Visible = True
        sqlCmd_TransAllowance = New MySqlCommand("SELECT transallowance_id, display_id FROM transallowance WHERE vouchertype_id=@vouchertype_id and fiscalyear_id=@fiscalyear_id and company_id=@company_id order by display_id", conn)
        sqlCmd_TransAllowance.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sqlCmd_TransAllowance.Parameters.AddWithValue("@fiscalyear_id", Tb_CmbFiscalYear.SelectedValue)
        sqlCmd_TransAllowance.Parameters.AddWithValue("@company_id", Tb_CmbCompany.SelectedValue)
        da_TransAllowance.SelectCommand = sqlCmd_TransAllowance
        ' Reset empties the dataset first, so Tables(0) is always the fresh list and not rows
        ' appended to the old one.
        ds_TransAllowance.Reset()
        da_TransAllowance.Fill(ds_TransAllowance, "transallowance")
    End Sub

    ''' <summary>Removes the read-only cover that SetRecordStatus("lock") lays over the entry panel.</summary>
    Private Sub dispose_ROPanel()
        ' Disposing a control removes it from this Controls collection, so the loop stops and the
        ' recursive call scans again, until no control named ROPanel is left.
        For Each ConA As Control In FlowLayoutPanel1.Parent.Controls
            If ConA.Name = "ROPanel" Then
                ConA.Dispose()
                dispose_ROPanel()
                Exit For
            End If
        Next
    End Sub

    ''' <summary>The display id (1 to 7) of the chosen scheme type, which decides its panel and fields.</summary>
    Private Function TransType_DisplayId() As Integer
        ' With no type chosen the result is 0, and 0 matches no panel and no case in the save.
        If Not IsNumeric(Cmb_TransType.SelectedValue) Then Return 0
        ' Display_Id is read from the database on every call, so the panel switch and the save
        ' both use its current value.
        Return MyConvertToDecimal(ExecuteScalar_TypeDisplayId(Cmb_TransType.SelectedValue))
    End Function

    ''' <summary>
    ''' ExecuteScalar returns the first column of the first row, or Nothing when the type id has no
    ''' row.
    ''' </summary>
    Private Function ExecuteScalar_TypeDisplayId(ByVal TypeId As Object) As Object
        Dim cmd As New MySqlCommand("select Display_Id from customer_type where customertype_id=@id", conn)
        cmd.Parameters.AddWithValue("@id", TypeId)
        Return cmd.ExecuteScalar
    End Function

    ''' <summary>
    ''' A display id from 1 to 7 shows exactly one panel; 0 or any other value hides all seven. A
    ''' type whose Display_Id is 4 shows Tlp_BuyXgetYfree.
    ''' </summary>
    Private Sub Cmb_TransType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_TransType.SelectedIndexChanged
        Dim TypeId As Integer = TransType_DisplayId()
        Tlp_LessAmount.Visible = (TypeId = 1)
        Tlp_LessPercent.Visible = (TypeId = 2)
        Tlp_FixedRate.Visible = (TypeId = 3)
        Tlp_BuyXgetYfree.Visible = (TypeId = 4)
        Tlp_TraderOfferPercent.Visible = (TypeId = 5)
        Tlp_DistDiscPercent.Visible = (TypeId = 6)
        Tlp_SoleDiscPercent.Visible = (TypeId = 7)
    End Sub

    Private Sub save_TransAllowance()
        ' The id box must hold text even in Add mode, where the value is replaced by a new id
        ' before the insert.
        If Txt_TransAllowanceId.Text = "" Then Exit Sub
        If Txt_TransName.Text = "" Or Not IsNumeric(Cmb_TransType.SelectedValue) Then
            MsgBox("Please enter the name and the type", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' An id of 0 means nothing was picked, which is only rejected when the single-customer
        ' option is on.
        If Rb_CustomerSingle.Checked And MyConvertToDecimal(SlcMultiCombo_CustomerSingle.MyId) = 0 Then
            MsgBox("Please select the customer", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If Rb_ItemSingle.Checked And MyConvertToDecimal(SlcMultiCombo_ItemSingle.MyId) = 0 Then
            MsgBox("Please select the item", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' A range that starts and ends on the same day passes; only an end before the start is
        ' refused.
        If Dt_To.Value < Dt_From.Value Then
            MsgBox("Invalid date range", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Each pair is a column name and its value. The same list builds the insert columns, its
        ' placeholders or the update's set clause, and also the parameters, so names and order
        ' always match.
        Dim Values As New List(Of KeyValuePair(Of String, Object))
        Dim Add As Action(Of String, Object) = Sub(Name, Value) Values.Add(New KeyValuePair(Of String, Object)(Name, Value))
        Add("Name", Txt_TransName.Text)
        ' Any text other than "Yes", blank included, stores 0.
        Add("active", IIf(Cmb_Active.Text = "Yes", 1, 0))
        Add("From_Dated", Dt_From.Value)
        Add("To_Dated", Dt_To.Value)
        Add("TransAllowanceType_Id", Cmb_TransType.SelectedValue)
        ' A customer id is stored only for the single option; All and Multiple store 0 here and
        ' set their own flag.
        Add("Customer_id", IIf(Rb_CustomerSingle.Checked, MyConvertToDecimal(SlcMultiCombo_CustomerSingle.MyId), 0))
        Add("Customer_All", IIf(Rb_CustomersAll.Checked, 1, 0))
        Add("Customer_Multiple", IIf(Rb_CustomersMultiple.Checked, 1, 0))
        Add("Item_Id", IIf(Rb_ItemSingle.Checked, MyConvertToDecimal(SlcMultiCombo_ItemSingle.MyId), 0))
        Add("Item_All", IIf(Rb_ItemsAll.Checked, 1, 0))
        Add("Item_Multiple", IIf(Rb_ItemsMultiple.Checked, 1, 0))
        ' MinQty stays Nothing for types 4 to 7, so tier minimum quantities are written only for
        ' types 1 to 3.
        Dim MinQty() As TextBox = Nothing
        ' Only the chosen type's fields are in the list, so an update leaves the other types'
        ' columns in the row as they were.
        Select Case TransType_DisplayId()
            Case 1
                MinQty = {Txt_Tier1MinQtyLessAmount, Txt_Tier2MinQtyLessAmount, Txt_Tier3MinQtyLessAmount, Txt_Tier4MinQtyLessAmount}
                Dim Amounts() As TextBox = {Txt_Tier1LessAmount, Txt_Tier2LessAmount, Txt_Tier3LessAmount, Txt_Tier4LessAmount}
                ' + binds tighter than &, so t = 1 gives "Tier2_LessAmount", and a box holding
                ' "50" stores 50.
                For t As Integer = 0 To 3 : Add("Tier" & t + 1 & "_LessAmount", MyConvertToDecimal(Amounts(t).Text)) : Next
            Case 2
                MinQty = {Txt_Tier1MinQtyLessPercentage, Txt_Tier2MinQtyLessPercentage, Txt_Tier3MinQtyLessPercentage, Txt_Tier4MinQtyLessPercentage}
                Dim Percents() As TextBox = {Txt_Tier1LessPercent, Txt_Tier2LessPercent, Txt_Tier3LessPercent, Txt_Tier4LessPercent}
                For t As Integer = 0 To 3 : Add("Tier" & t + 1 & "_LessPercentage", MyConvertToDecimal(Percents(t).Text)) : Next
            Case 3
                MinQty = {Txt_Tier1MinQtyFixedRate, Txt_Tier2MinQtyFixedRate, Txt_Tier3MinQtyFixedRate, Txt_Tier4MinQtyFixedRate}
                Dim Rates() As TextBox = {Txt_Tier1FixedRate, Txt_Tier2FixedRate, Txt_Tier3FixedRate, Txt_Tier4FixedRate}
                For t As Integer = 0 To 3 : Add("Tier" & t + 1 & "_FixedAmount", MyConvertToDecimal(Rates(t).Text)) : Next
            Case 4
                Add("Trans_Qty", MyConvertToDecimal(Txt_TransQty.Text))
                Add("Free_ItemId", MyConvertToDecimal(SlcMultiCombo_ItemFree.MyId))
                Add("Free_Qty", MyConvertToDecimal(Txt_QtyFree.Text))
                ' With no unit selected, 0 is stored as the free item's unit.
                Add("Free_ItemUnitId", IIf(IsNumeric(Cmb_UnitFree.SelectedValue), Cmb_UnitFree.SelectedValue, 0))
            Case 5
                Add("TradeOffer_Percent", MyConvertToDecimal(Txt_TradeOfferPercent.Text))
            Case 6
                Add("DistDisc_Percent", MyConvertToDecimal(Txt_DistDiscPercent.Text))
            Case 7
                Add("SoleDisc_Percent", MyConvertToDecimal(Txt_SoleDiscPercent.Text))
        End Select
        ' The four boxes become Tier1_MinQty to Tier4_MinQty.
        If MinQty IsNot Nothing Then
            For t As Integer = 0 To 3 : Add("Tier" & t + 1 & "_MinQty", MyConvertToDecimal(MinQty(t).Text)) : Next
        End If

        Dim cmd As MySqlCommand
        ' The id, display id, owner, voucher type, company and year are added only here, so an
        ' edit never changes them.
        If AddorEdit = "Add" Then
            Txt_TransAllowanceId.Text = NextAvailableID("transallowance", "transallowance_id", "")
            ' This call fills Txt_DisplayId, which the next lines read.
            NextAvailableCustomerDisplayId()
            Add("transallowance_id", Txt_TransAllowanceId.Text)
            Add("display_id", Txt_DisplayId.Text)
            Add("vouchertype_id", Me.Tag)
            Add("fiscalyear_id", Tb_CmbFiscalYear.SelectedValue)
            Add("company_id", Tb_CmbCompany.SelectedValue)
            Add("Owner_Id", CurrentUser_Id)
            ' This gives, for example, "insert into transallowance (Name,active,...) values
            ' (@Name,@active,...)".
            cmd = New MySqlCommand("insert into transallowance (" & String.Join(",", Values.Select(Function(v) v.Key)) & ") values (" & String.Join(",", Values.Select(Function(v) "@" & v.Key)) & ")", conn)
            Log(Me.Tag, "SAVE ADD", Txt_TransName.Text & " [" & Txt_DisplayId.Text & "]")
        ElseIf AddorEdit = "Edit" Then
            ' The key parameter has its own name so it cannot clash with a key in Values. The set
            ' clause reads, for example, "Name=@Name,active=@active,...".
            cmd = New MySqlCommand("update transallowance set " & String.Join(",", Values.Select(Function(v) v.Key & "=@" & v.Key)) & " where transallowance_id=@transallowance_id_key", conn)
            cmd.Parameters.AddWithValue("@transallowance_id_key", MyConvertToDecimal(Txt_TransAllowanceId.Text))
            Log(Me.Tag, "SAVE EDIT", Txt_TransName.Text & " [" & Txt_DisplayId.Text & "]")
        Else
            ' With AddorEdit neither "Add" nor "Edit", nothing is written and the detail tables
            ' are left alone.
            Exit Sub
        End If
        ' The parameters are added after the branch, so the insert and the update both get every
        ' pair.
        For Each v In Values
            cmd.Parameters.AddWithValue("@" & v.Key, v.Value)
        Next
        cmd.ExecuteNonQuery()

        ' All four detail tables are cleared for the id, new ids included, which set above; then
        ' only the grids whose option is checked are written back. Rows in the other grids are not
        ' saved.
        Delete_Detail_cust()
        Delete_Detail_Item()
        Delete_Detail_ItemClassesAndCategories()
        If Rb_CustomersMultiple.Checked Then Save_Detail_Cust()
        If Rb_ItemsMultiple.Checked Then Save_Detail_Item()
        If Rb_ItemsMultipleClasses.Checked Then Save_Detail_ItemClasses()
        If Rb_ItemsMultipleCategories.Checked Then Save_Detail_ItemCategories()

        ' Clearing the mode makes a second Save click write nothing until Edit or Add sets it
        ' again.
        AddorEdit = ""
        ' The list is refreshed first so a new scheme is in it, and then the saved record is
        ' reloaded by its id.
        Tb_Refresh_Click(Me, New EventArgs)
        Fill_All(MyConvertToDecimal(Txt_TransAllowanceId.Text), 0, 0, 0)
        ' The whole list back in view for the navigation, as the customer list's double click leaves it.
        ds_TransAllowance.Tables(0).DefaultView.RowFilter = ""
        SetRecordStatus("lock")
    End Sub

    ''' <summary>
    ''' Both tables are cleared by a parameter holding the id converted to a number.
    ''' </summary>
    Private Sub Delete_Detail_ItemClassesAndCategories()
        For Each DetailTable As String In {"transallowance_itemhead", "transallowance_itemcategory"}
            Dim cmdDel As New MySqlCommand("delete from " & DetailTable & " where TransAllowance_Id=@id", conn)
            cmdDel.Parameters.AddWithValue("@id", MyConvertToDecimal(Txt_TransAllowanceId.Text))
            cmdDel.ExecuteNonQuery()
        Next
    End Sub

    Private Sub FillDetailGrid(ByVal Grd As DataGridView, ByVal Sql As String)
        Grd.RowCount = 0
        Dim cmd As New MySqlCommand(Sql, conn)
        cmd.Parameters.AddWithValue("@id", MyConvertToDecimal(Txt_TransAllowanceId.Text))
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(ds, "detail")
        For Each dr As DataRow In ds.Tables(0).Rows
            Grd.Rows.Add(dr(0), dr(1))
        Next
    End Sub

    Private Sub fill_Grd_Cust()
        ' With the left join, a detail whose customer row is gone is still listed, with a blank
        ' name.
        FillDetailGrid(Grd_CustSelected, "select transallowance_cust.Customer_Id, customers.customer_name from transallowance_cust left outer join customers on transallowance_cust.Customer_Id=customers.customer_id where transallowance_cust.TransAllowance_Id=@id")
    End Sub

    Private Sub fill_Grd_Item()
        FillDetailGrid(Grd_ItemSelected, "select transallowance_item.Item_Id, items.item_name from transallowance_item left outer join items on transallowance_item.Item_Id=items.item_id where transallowance_item.TransAllowance_Id=@id")
    End Sub

    ''' <summary>Item classes are head items (stored in the Item_Id column of transallowance_itemhead).</summary>
    Private Sub fill_Grd_ItemClasses()
        FillDetailGrid(Grd_ItemClassesSelected, "select transallowance_itemhead.Item_Id, items.item_name from transallowance_itemhead left outer join items on transallowance_itemhead.Item_Id=items.item_id where transallowance_itemhead.TransAllowance_Id=@id")
        ' Loaded class rows turn their option on, so saving again keeps them.
        If Grd_ItemClassesSelected.RowCount > 0 Then Rb_ItemsMultipleClasses.Checked = True
    End Sub

    ''' <summary>Item categories are customer_type rows (stored in the Item_Id column of transallowance_itemcategory).</summary>
    Private Sub fill_Grd_ItemCategory()
        FillDetailGrid(Grd_ItemCategoriesSelected, "select transallowance_itemcategory.Item_Id, customer_type.customertype_name from transallowance_itemcategory left outer join customer_type on transallowance_itemcategory.Item_Id=customer_type.customertype_id where transallowance_itemcategory.TransAllowance_Id=@id")
        If Grd_ItemCategoriesSelected.RowCount > 0 Then Rb_ItemsMultipleCategories.Checked = True
    End Sub

    ''' <summary>Adds Id and Name to the grid unless the id is 0 or already listed.</summary>
    Private Sub AddToGrid(ByVal Grd As DataGridView, ByVal Id As Decimal, ByVal Name As String)
        ' An id of 0 means nothing was picked. Ids are compared numerically with column 0, so an
        ' id of 15 already in the grid is not added again.
        If Id = 0 Then Exit Sub
        For Each r As DataGridViewRow In Grd.Rows
            If MyConvertToDecimal(r.Cells(0).Value) = Id Then Exit Sub
        Next
        Grd.Rows.Add(Id, Name)
    End Sub

    Private Sub RemoveFromGrid(ByVal Grd As DataGridView)
        ' With no row selected there is nothing to remove.
        If Grd.CurrentRow Is Nothing Then Exit Sub
        Grd.Rows.Remove(Grd.CurrentRow)
    End Sub

    Private Sub Cmd_AddCustSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_AddCustSelected.Click
        ' The dialog is modal; NewAddedCust_Id and NewAddedCust_name are read after it closes. An
        ' id of 0 adds nothing, but the multiple option is still checked.
        Dim Ask As New Frm_TransactionAllowance_AskCustomer
        Ask.SourceForm = Me
        Ask.ShowDialog()
        Ask.Dispose()
        AddToGrid(Grd_CustSelected, NewAddedCust_Id, NewAddedCust_name)
        Rb_CustomersMultiple.Checked = True
    End Sub

    Private Sub Cmd_RemoveCustSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_RemoveCustSelected.Click
        RemoveFromGrid(Grd_CustSelected)
    End Sub

    ' The item box (SlcMultiCombo_ItemSingle) picks what "+" adds: an item, an item class (head) or an
    ' item category, by the option chosen.
    Private Sub Cmd_AddItemSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_AddItemSelected.Click
        ' The option is checked before the add, and the item picker reads these options when it
        ' next drops down.
        Rb_ItemsMultiple.Checked = True
        AddToGrid(Grd_ItemSelected, MyConvertToDecimal(SlcMultiCombo_ItemSingle.MyId), SlcMultiCombo_ItemSingle.MyText)
    End Sub

    Private Sub Cmd_AddItemClassesSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_AddItemClassesSelected.Click
        Rb_ItemsMultipleClasses.Checked = True
        AddToGrid(Grd_ItemClassesSelected, MyConvertToDecimal(SlcMultiCombo_ItemSingle.MyId), SlcMultiCombo_ItemSingle.MyText)
    End Sub

    Private Sub Cmd_AddItemCategoriesSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_AddItemCategoriesSelected.Click
        Rb_ItemsMultipleCategories.Checked = True
        AddToGrid(Grd_ItemCategoriesSelected, MyConvertToDecimal(SlcMultiCombo_ItemSingle.MyId), SlcMultiCombo_ItemSingle.MyText)
    End Sub

    Private Sub Cmd_RemoveItemSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_RemoveItemSelected.Click
        RemoveFromGrid(Grd_ItemSelected)
    End Sub

    Private Sub Cmd_RemoveItemClassesSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_RemoveItemClassesSelected.Click
        RemoveFromGrid(Grd_ItemClassesSelected)
    End Sub

    Private Sub Cmd_RemoveItemCategoriesSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_RemoveItemCategoriesSelected.Click
        RemoveFromGrid(Grd_ItemCategoriesSelected)
    End Sub

    ''' <summary>
    ''' All pickers share this one builder. Every parameter is added whether the query uses it or
    ''' not, and the typed text has quotes turned into backticks and is wrapped in % for LIKE, so
    ''' "ab" becomes "%ab%".
    ''' </summary>
    Private Function PickerTable(ByVal Sql As String, ByVal Typed As String) As DataTable
        Dim cmd As New MySqlCommand(Sql, conn)
        cmd.Parameters.AddWithValue("@name", "%" & Replace(Typed, "'", "`") & "%")
        cmd.Parameters.AddWithValue("@fiscalyear_id", Tb_CmbFiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@company_id", Tb_CmbCompany.SelectedValue)
        cmd.Parameters.AddWithValue("@cust_vouchertypeid", cust_vouchertypeid)
        cmd.Parameters.AddWithValue("@item_vouchertypeid", item_vouchertypeid)
        cmd.Parameters.AddWithValue("@category_vouchertypeid", CategoryVoucherType_Id)
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        Return dt
    End Function

    Private Sub SlcMultiCombo_CustomerSingle_Dropdown() Handles SlcMultiCombo_CustomerSingle.Dropdown
        ' Only customers of the setup's customer voucher type in the current company and fiscal
        ' year are listed.
        SlcMultiCombo_CustomerSingle.Table = PickerTable("SELECT customer_id as 'Id', customer_name as 'Name' FROM customers WHERE vouchertype_id=@cust_vouchertypeid and fiscalyear_id=@fiscalyear_id and companies_id=@company_id and customer_name like @name order by customer_name", SlcMultiCombo_CustomerSingle.MyText)
    End Sub

    Private Sub SlcMultiCombo_CustFind_Dropdown() Handles SlcMultiCombo_CustFind.Dropdown
        SlcMultiCombo_CustFind.Table = PickerTable("SELECT customer_id as 'Id', customer_name as 'Name' FROM customers WHERE vouchertype_id=@cust_vouchertypeid and fiscalyear_id=@fiscalyear_id and companies_id=@company_id and customer_name like @name order by customer_name", SlcMultiCombo_CustFind.MyText)
    End Sub

    Private Sub SlcMultiCombo_ItemSingle_Dropdown() Handles SlcMultiCombo_ItemSingle.Dropdown
        ' With the categories option on, customer_type rows of the category voucher type are
        ' listed. Otherwise items are listed: non-postable ones (ispostable=0) for the classes
        ' option, postable ones for the rest. An item voucher type of 0 lists items of every
        ' voucher type.
        If Rb_ItemsMultipleCategories.Checked Then
            SlcMultiCombo_ItemSingle.Table = PickerTable("SELECT customertype_id as 'Id', customertype_name as 'Name' FROM customer_type WHERE VoucherType_Id=@category_vouchertypeid and fiscalyear_id=@fiscalyear_id and company_id=@company_id and customertype_name like @name order by customertype_name", SlcMultiCombo_ItemSingle.MyText)
        Else
            SlcMultiCombo_ItemSingle.Table = PickerTable("SELECT item_id as 'Id', item_name as 'Name' FROM items WHERE (vouchertype_id=@item_vouchertypeid or @item_vouchertypeid=0) and ispostable=" & IIf(Rb_ItemsMultipleClasses.Checked, 0, 1) & " and item_name like @name order by item_name", SlcMultiCombo_ItemSingle.MyText)
        End If
    End Sub

    Private Sub SlcMultiCombo_ItemFree_Dropdown() Handles SlcMultiCombo_ItemFree.Dropdown
        SlcMultiCombo_ItemFree.Table = PickerTable("SELECT item_id as 'Id', item_name as 'Name' FROM items WHERE (vouchertype_id=@item_vouchertypeid or @item_vouchertypeid=0) and ispostable=1 and item_name like @name order by item_name", SlcMultiCombo_ItemFree.MyText)
    End Sub

    Private Sub SlcMultiCombo_ItemFree_AfterSelectEvent() Handles SlcMultiCombo_ItemFree.AfterSelectEvent
        ' After a free item is picked, its unit list is refilled, with the item id joined in as a
        ' number.
        FillComboBox(Cmb_UnitFree, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where item_id=" & MyConvertToDecimal(SlcMultiCombo_ItemFree.MyId) & " order by itemunit_id", "")
    End Sub

    ''' <summary>Lists the schemes of this company and year by the filters of the list tab.</summary>
    Private Sub Cmd_ShowResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowResults.Click
        ' The results need the same Search right as Find.
        Dim chkHasXs As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        chkHasXs.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        chkHasXs.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        If CInt(chkHasXs.ExecuteScalar) = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub
        ' Each optional filter adds its clause only when its box has a value, while every
        ' parameter is still added below. A picked customer matches its own schemes, schemes for
        ' all customers and schemes that list it in transallowance_cust. date() on From_Dated lets
        ' a scheme that starts at 14:00 on the 10th count as valid on the 10th.
        Dim Sql As String = "SELECT transallowance.transallowance_id, transallowance.display_id as 'Id', transallowance.Name, customer_type.customertype_name as 'Type', transallowance.From_Dated as 'Valid From', transallowance.To_Dated as 'Valid Upto', IF(transallowance.Customer_All=1,'All',IF(transallowance.Customer_Multiple=1,'Multiple',customers.customer_name)) as 'Customer', IF(transallowance.Item_All=1,'All',IF(transallowance.Item_Multiple=1,'Multiple',items.item_name)) as 'Item', IF(transallowance.active=1,'Yes','No') as 'Active'" &
            " FROM transallowance LEFT OUTER JOIN customer_type ON transallowance.TransAllowanceType_Id=customer_type.customertype_id" &
            " LEFT OUTER JOIN customers ON transallowance.Customer_id=customers.customer_id LEFT OUTER JOIN items ON transallowance.Item_Id=items.item_id" &
            " WHERE transallowance.vouchertype_id=@vouchertype_id and transallowance.fiscalyear_id=@fiscalyear_id and transallowance.company_id=@company_id" &
            IIf(Txt_NameFind.Text = "", "", " and transallowance.Name like @name") &
            IIf(IsNumeric(Cmb_TransTypeFind.SelectedValue) And Cmb_TransTypeFind.Text <> "", " and transallowance.TransAllowanceType_Id=@type_id", "") &
            IIf(Txt_IdFrom.Text = "", "", " and transallowance.display_id>=@id_from") &
            IIf(Txt_IdTo.Text = "", "", " and transallowance.display_id<=@id_to") &
            IIf(MyConvertToDecimal(SlcMultiCombo_CustFind.MyId) = 0, "", " and (transallowance.Customer_id=@customer_id or transallowance.Customer_All=1 or transallowance.transallowance_id in (select TransAllowance_Id from transallowance_cust where Customer_Id=@customer_id))") &
            IIf(Dt_ValidOn.Checked, " and @valid_on between date(transallowance.From_Dated) and transallowance.To_Dated", "") &
            " order by transallowance.display_id"
        Dim cmd As New MySqlCommand(Sql, conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Tb_CmbFiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@company_id", Tb_CmbCompany.SelectedValue)
        cmd.Parameters.AddWithValue("@name", "%" & Txt_NameFind.Text & "%")
        cmd.Parameters.AddWithValue("@type_id", Cmb_TransTypeFind.SelectedValue)
        cmd.Parameters.AddWithValue("@id_from", MyConvertToDecimal(Txt_IdFrom.Text))
        cmd.Parameters.AddWithValue("@id_to", MyConvertToDecimal(Txt_IdTo.Text))
        cmd.Parameters.AddWithValue("@customer_id", MyConvertToDecimal(SlcMultiCombo_CustFind.MyId))
        ' .Date drops the time, so the value is midnight of the chosen day.
        cmd.Parameters.AddWithValue("@valid_on", Dt_ValidOn.Value.Date)
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(ds, "transallowance")
        Grd_Results.DataSource = ds.Tables(0)
        ' The id column stays in the table, hidden, for the double click.
        Grd_Results.Columns("transallowance_id").Visible = False
        Set_GridColumnAutoSizeMode(Grd_Results)
        ' The status bar shows how many schemes matched.
        Tb_StatusTotalCount.Text = ds.Tables(0).Rows.Count
    End Sub

    Private Sub Grd_Results_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Results.DoubleClick
        If Grd_Results.CurrentRow Is Nothing Then Exit Sub
        Tab_Main.SelectedTab = Tab_mainEntry
        ' The hidden id opens the scheme, and the filter is cleared so navigation again covers the
        ' whole list.
        Fill_All(Grd_Results.CurrentRow.Cells("transallowance_id").Value, 0, 0, 0)
        ds_TransAllowance.Tables(0).DefaultView.RowFilter = ""
    End Sub

    Private Sub tb_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        ' A count of 2 means the main window and this form are the only open forms, so the menu
        ' panel and its 230-pixel padding come back before the last child window closes.
        If My.Application.OpenForms.Count = 2 Then
            mdiMain.Padding = New Padding(230, 0, 0, 0)
            mdiMain.Panel1.Visible = True
        End If
        Me.Close()
    End Sub

    ''' <summary>Shows or hides the main window's menu panel, as the other screens' menu button does (ported from Frm_Customers3).</summary>
    Private Sub Cmd_ShowMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        Dim P As New Padding
        ' The padding of 230 pixels leaves room on the left for the menu panel; 0 gives the width
        ' back to the child windows.
        If mdiMain.TableLayoutPanel1.Visible = False Then
            P.Left = 230
            mdiMain.Padding = P
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            P.Left = 0
            mdiMain.Padding = P
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub

    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        For Each CForm As Form In My.Application.OpenForms
            ' The main window is skipped, and only each form's direct child controls are searched.
            ' The first match gets the new text, and the form is then cascaded or resized to full
            ' size like on open.
            If UCase(CForm.Name) = "MDIMAIN" Then Continue For
            For Each ctl As Control In CForm.Controls
                If ctl.Name = ControlName Then
                    ctl.Text = NewText
                    If AutoCascadeWindow = 1 Then
                        mdiMain.LayoutMdi(MdiLayout.Cascade)
                    Else
                        CForm.Left = 0
                        CForm.Top = 0
                        CForm.Width = mdiMain.DisplayRectangle.Width - 7
                        CForm.Height = mdiMain.DisplayRectangle.Height - 7
                    End If
                    Exit For
                End If
            Next ctl
        Next CForm
    End Sub
End Class
