' Runs the single-page sale/purchase screen: it adds, edits, saves, deletes and navigates one-line
' transactions, and searches them by period into separate sale and purchase grids. Every query
' goes through Query or Exec, which bind their values in order as @p0, @p1 and so on. Nearly all
' queries are scoped by Me.Tag and by the fiscal year and company in the toolbar combos. Shared
' form state links the steps: AddorEdit marks an open record, SetRecordStatus switches the toolbar
' to match, RowPosition keeps the navigation position, and Setup_VoucherType loads the voucher
' settings that later queries read. Item_Figures and Calc keep the avg. cost, balance, amount and
' gain/loss current as the fields change.
Imports MySql.Data.MySqlClient

''' <summary>
''' The single-page sale/purchase entry, in the pattern of the invoice screen: one transaction is
''' one saletax_m row of this voucher type (QtyPositve 1 = purchase, 0 = sale) with one saletax_d
''' line (qty positive for a purchase, negative for a sale), party from the customer list
''' (Cust_VoucherTypeId) or supplier list (Supp_VoucherTypeId), item from Item_VouchertypeId.
''' Avg. cost and Bal. qty are the item's figures in this voucher type before this transaction;
''' the gain/loss of a sale is its quantity times its rate less the avg. cost.
''' </summary>
Partial Public Class Frm_SalePurchaseSinglePage
    Inherits System.Windows.Forms.Form

    Private Function Query(ByVal Sql As String, ParamArray Values() As Object) As DataTable
        Dim Cmd As New MySqlCommand(Sql, conn)
        For i As Integer = 0 To Values.Length - 1
            Cmd.Parameters.AddWithValue("@p" & i, Values(i))
        Next
        Dim Dt As New DataTable
        Dim Da As New MySqlDataAdapter(Cmd)
        Da.Fill(Dt)
        Return Dt
    End Function

    ''' <summary>
    ''' Binds values the same way as Query, but for statements with no result set. The affected-row
    ''' count is discarded.
    ''' </summary>
    Private Sub Exec(ByVal Sql As String, ParamArray Values() As Object)
        Dim Cmd As New MySqlCommand(Sql, conn)
        For i As Integer = 0 To Values.Length - 1
            Cmd.Parameters.AddWithValue("@p" & i, Values(i))
        Next
        Cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Returns True when any rights row exists for this voucher type, the logged-in user name and
    ''' the given access type name. The right_id value itself is not checked.
    ''' </summary>
    Private Function HasRight(ByVal AccessType As String) As Boolean
        Return Query("SELECT ifnull(right_id,0) AS HasXs FROM rights WHERE rights.module_id = @p0 AND rights.user_id = (select user_id from users where user_name=@p1) AND rights.accesstype_id = (select accesstype_id from access_types where accesstype_name=@p2)", Me.Tag, Connect_to_Application.Txt_Id.Text, AccessType).Rows.Count > 0
    End Function

    Private Sub Setup_VoucherType()
        ' Settings come from the first row for this voucher type, year and company. With no such
        ' row, the previous values stay and the avg. cost and bal. qty visibility is left
        ' unchanged.
        Dim Dt As DataTable = Query("select * from vouchertype_trans_singlepage where vouchertype_id=@p0 and FiscalYear_Id=@p1 and Company_Id=@p2", Me.Tag, Tb_CmbFiscalYear.SelectedValue, Tb_CmbCompany.SelectedValue)
        If Dt.Rows.Count = 0 Then Exit Sub
        With Dt.Rows(0)
            VoucherType_Id = .Item("vouchertype_id")
            Supp_VoucherTypeId = .Item("Supp_VoucherTypeId")
            Cust_VoucherTypeId = .Item("Cust_VoucherTypeId")
            Item_VouchertypeId = .Item("Item_VouchertypeId")
            AvgCost_Visible = .Item("AvgCost_Visible")
            BalQty_Visible = .Item("BalQty_Visible")
            StartupTab_Name = .Item("StartupTab_Name")
            AutoRefreshAfterDataManipulation = .Item("AutoRefreshAfterDataManipulation")
            PrintType_Id = .Item("PrintType_Id")
        End With
        ' Each label and box pair is shown only when its flag is exactly 1.
        Lbl_AvgCost.Visible = (AvgCost_Visible = 1)
        Txt_AvgCost.Visible = (AvgCost_Visible = 1)
        Lbl_BalQty.Visible = (BalQty_Visible = 1)
        Txt_BalQty.Visible = (BalQty_Visible = 1)
    End Sub

    ''' <summary>Called at the end of Shown, once the year and company are chosen.</summary>
    Private Sub Setup_Screen()
        Setup_VoucherType()
        ' Index 2 searches both sales and purchases, because Cmd_ShowResults_Click skips sales
        ' only at index 1 and purchases only at index 0.
        Cmb_TransTypeFind.SelectedIndex = 2
        Dt_From.Value = Today
        ' The default period runs from midnight today to 23:59:59, one second before the next
        ' midnight.
        Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
        Blank_All()
        SetRecordStatus("lock")
        ' Refresh moves to the last transaction, so the screen opens on the newest record, locked.
        Tb_Refresh_Click(Nothing, Nothing)
    End Sub

    Private Sub Blank_All()
        Txt_Id.Text = ""
        Txt_DisplayId.Text = ""
        ' Index 0 is a sale, so a blank form is a sale. Setting the index reloads the party list
        ' only if the index was not already 0.
        Cmb_TransType.SelectedIndex = 0
        Dt_Dated.Value = Now
        SlcMultiCombo_Item.MyId = ""
        SlcMultiCombo_Item.MyText = ""
        Txt_Qty.Text = ""
        Txt_Rate.Text = ""
        ' The calculated fields show 0.00 instead of being empty.
        Txt_Amount.Text = "0.00"
        Txt_AvgCost.Text = "0.00"
        Txt_BalQty.Text = "0.00"
        Txt_GainLoss.Text = "0.00"
    End Sub

    Private Sub SetRecordStatus(ByVal Status As String)
        ' Any status other than "unlock" locks the form.
        Dim Open As Boolean = (Status = "unlock")
        Tlp_1.Enabled = Open
        ' As the invoice screen does: Save and Revert (hidden in the designer) stand in place of
        ' Add, Edit and Delete while a record is open.
        Tb_Add.Visible = Not Open
        Tb_Edit.Visible = Not Open
        Tb_Delete.Visible = Not Open
        Tb_Save.Visible = Open
        Tb_Revert.Visible = Open
        ' Navigation is disabled while a record is open, so moving to another record cannot
        ' discard an unsaved entry.
        Tb_Navigation.Enabled = Not Open
    End Sub

    ' The party list of the chosen kind: customers for a sale, suppliers for a purchase.
    Private Sub Cmb_TransType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cmb_TransType.SelectedIndexChanged
        ' Index 1 selects suppliers and any other index selects customers. Both lists come from
        ' the customers table and are told apart by voucher type.
        Dim Dt As DataTable = Query("select customer_id, customer_name from customers where vouchertype_id=@p0 and fiscalyear_id=@p1 and companies_id=@p2 order by customer_name",
                                    IIf(Cmb_TransType.SelectedIndex = 1, Supp_VoucherTypeId, Cust_VoucherTypeId), Tb_CmbFiscalYear.SelectedValue, Tb_CmbCompany.SelectedValue)
        ' The data source is detached first, because Items.Clear throws while a data source is
        ' attached.
        Cmb_Party.DataSource = Nothing
        Cmb_Party.Items.Clear()
        Cmb_Party.DataSource = Dt
        Cmb_Party.ValueMember = "customer_id"
        Cmb_Party.DisplayMember = "customer_name"
        ' No party is preselected, so after the type changes the user has to pick a party again
        ' before saving.
        Cmb_Party.SelectedIndex = -1
        ' Gain/loss depends on the transaction type, so the figures are recomputed.
        Item_Figures()
    End Sub

    Private Sub SlcMultiCombo_Item_Dropdown() Handles SlcMultiCombo_Item.Dropdown
        ' Items are filtered by the typed text as a contains match. Empty text matches every
        ' active, postable item of the item voucher type.
        SlcMultiCombo_Item.Table = Query("SELECT items.item_id as 'Id', items.display_id as 'Local Id', items.item_name as Name FROM items WHERE items.active=1 and items.ispostable=1 and items.vouchertype_Id=@p0 and items.fiscalyear_id=@p1 and items.companies_id=@p2 and items.item_name like @p3 order by items.item_name",
                                         Item_VouchertypeId, Tb_CmbFiscalYear.SelectedValue, Tb_CmbCompany.SelectedValue, "%" & SlcMultiCombo_Item.MyText & "%")
        SlcMultiCombo_Item.DisplayMember = "Id"
        SlcMultiCombo_Item.ColumnsToDisplay = {"Id", "Local Id", "Name"}
    End Sub

    Private Sub SlcMultiCombo_Item_AfterSelectEvent() Handles SlcMultiCombo_Item.AfterSelectEvent
        Item_Figures()
    End Sub

    ' Avg. cost (of the purchases) and balance quantity of the item in this voucher type, leaving
    ' the open transaction out.
    Private Sub Item_Figures()
        ' BalQty sums the signed quantities, so purchases add and sales subtract. AvgCost is
        ' purchase value divided by purchase quantity. For example, purchases of 10 at 50 and 30
        ' at 60 plus a sale of 15 give BalQty 25 and AvgCost (500 + 1800) / 40 = 57.5. With no
        ' purchases the division gives null, and ifnull turns it into 0.
        Dim Dt As DataTable = Query("select ifnull(sum(d.qty),0) as BalQty, ifnull(sum(case when d.qty>0 then d.qty*d.rate end)/sum(case when d.qty>0 then d.qty end),0) as AvgCost from saletax_d d inner join saletax_m m on m.saletaxm_id=d.saletaxm_id where m.vouchertype_id=@p0 and m.fiscalyear_id=@p1 and m.companies_id=@p2 and d.item_id=@p3 and m.saletaxm_id<>@p4",
                                    Me.Tag, Tb_CmbFiscalYear.SelectedValue, Tb_CmbCompany.SelectedValue, MyConvertToDecimal(SlcMultiCombo_Item.MyId), Txt_Id.Text)
        Txt_BalQty.Text = Format(MyConvertToDecimal(Dt.Rows(0).Item("BalQty")), "0.00")
        Txt_AvgCost.Text = Format(MyConvertToDecimal(Dt.Rows(0).Item("AvgCost")), "0.00")
        ' Calc runs last so that gain/loss uses the new avg. cost.
        Calc()
    End Sub

    Private Sub Calc() Handles Txt_Qty.TextChanged, Txt_Rate.TextChanged
        Dim Qty As Decimal = MyConvertToDecimal(Txt_Qty.Text)
        Dim Rate As Decimal = MyConvertToDecimal(Txt_Rate.Text)
        Txt_Amount.Text = Format(Qty * Rate, "0.00")
        ' Gain/loss applies only at index 0, a sale: qty × (rate − avg. cost). For example, 5 ×
        ' (70 − 57.5) = 62.50. A purchase shows 0.00.
        Txt_GainLoss.Text = Format(IIf(Cmb_TransType.SelectedIndex = 0, Qty * (Rate - MyConvertToDecimal(Txt_AvgCost.Text)), 0), "0.00")
    End Sub

    Private Sub Tb_Add_Click(sender As Object, e As EventArgs) Handles Tb_Add.Click
        If Not HasRight("Add") Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Log(Me.Tag, "ADD", "")
        Blank_All()
        SetRecordStatus("unlock")
        ' The internal id comes from NextAvailableID. The display number is the largest numeric
        ' Display_Id of this voucher type, year and company plus one: 41 after 40, or 1 when none
        ' exist.
        Txt_Id.Text = NextAvailableID("saletax_m", "saletaxm_id", "")
        Txt_DisplayId.Text = MyConvertToDecimal(Query("select ifnull(max(cast(Display_Id as unsigned)),0)+1 from saletax_m where vouchertype_id=@p0 and fiscalyear_id=@p1 and companies_id=@p2", Me.Tag, Tb_CmbFiscalYear.SelectedValue, Tb_CmbCompany.SelectedValue).Rows(0).Item(0))
        ' AddorEdit tells Save whether to insert or update, and blocks grid double-clicks while it
        ' is set.
        AddorEdit = "Add"
        Cmb_TransType.Focus()
    End Sub

    Private Sub Tb_Edit_Click(sender As Object, e As EventArgs) Handles Tb_Edit.Click
        ' An empty or zero id means no record is shown, so there is nothing to edit.
        If MyConvertToDecimal(Txt_Id.Text) = 0 Then Exit Sub
        If Not HasRight("Edit") Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Log(Me.Tag, "EDIT", "[# " & Txt_DisplayId.Text & "]")
        SetRecordStatus("unlock")
        AddorEdit = "Edit"
    End Sub

    Private Sub Tb_Save_Click(sender As Object, e As EventArgs) Handles Tb_Save.Click
        ' Save does nothing unless Add or Edit opened a record.
        If AddorEdit <> "Add" And AddorEdit <> "Edit" Then Exit Sub
        If Cmb_TransType.SelectedIndex < 0 Then
            MsgBox("Please select Sale or Purchase", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If MyConvertToDecimal(Cmb_Party.SelectedValue) = 0 Then
            MsgBox("Please select the proper " & Lbl_Party.Text, MsgBoxStyle.Critical)
            Exit Sub
        End If
        If MyConvertToDecimal(SlcMultiCombo_Item.MyId) = 0 Then
            MsgBox("Please select the proper Item", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If MyConvertToDecimal(Txt_Qty.Text) <= 0 Then
            MsgBox("Please enter the " & Label4.Text, MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Calc is run again so that the amount shown matches the amount saved.
        Calc()
        ' A purchase (index 1) gives +1 and a sale gives −1, and the sign is carried on the detail
        ' quantity. For example, a sale of 3 at 100 stores qty −3, amount −300 and saletaxm_total
        ' (−1) × (−3) × 100 = 300.
        Dim Sign As Integer = IIf(Cmb_TransType.SelectedIndex = 1, 1, -1)
        Dim Qty As Decimal = Sign * MyConvertToDecimal(Txt_Qty.Text)
        Dim Rate As Decimal = MyConvertToDecimal(Txt_Rate.Text)
        ' The array order fixes the parameter names. @p0 to @p9 are the master fields from the id
        ' to the owner. @p10 to @p13 are the detail's item, qty, rate and amount. @p7 is
        ' QtyPositve: 1 for a purchase and 0 for a sale.
        Dim Values As Object() = {Txt_Id.Text, Me.Tag, Txt_DisplayId.Text, Dt_Dated.Value, Cmb_Party.SelectedValue, Tb_CmbFiscalYear.SelectedValue, Tb_CmbCompany.SelectedValue,
                                  IIf(Sign = 1, 1, 0), Sign * Qty * Rate, CurrentUser_Id, SlcMultiCombo_Item.MyId, Qty, Rate, Qty * Rate}
        If AddorEdit = "Add" Then
            Exec("insert into saletax_m (saletaxm_id, vouchertype_id, Display_Id, dated, customer_id, fiscalyear_id, companies_id, QtyPositve, saletaxm_total, Owner_Id) values (@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9)", Values)
        Else
            ' An edit keeps the id, display number, year and company, and increments the edited
            ' count. The detail line is replaced: it is deleted here and inserted again below.
            Exec("update saletax_m set dated=@p3, customer_id=@p4, QtyPositve=@p7, saletaxm_total=@p8, edited=edited+1 where saletaxm_id=@p0", Values)
            Exec("delete from saletax_d where saletaxm_id=@p0", Txt_Id.Text)
        End If
        ' Both paths end with exactly one detail line, keyed by the master id.
        Exec("insert into saletax_d (saletaxm_id, item_id, qty, rate, amount) values (@p0,@p10,@p11,@p12,@p13)", Values)
        Log(Me.Tag, IIf(AddorEdit = "Add", "SAVE NEW", "SAVE EDIT"), Cmb_Party.Text & " [# " & Txt_DisplayId.Text & "]")
        AddorEdit = ""
        SetRecordStatus("lock")
        ' The search grids are reloaded only when the voucher type's settings ask for it.
        If AutoRefreshAfterDataManipulation = 1 Then Cmd_ShowResults_Click(Nothing, Nothing)
    End Sub

    Private Sub Tb_Revert_Click(sender As Object, e As EventArgs) Handles Tb_Revert.Click
        ' The id is kept before locking. An added record that was never saved has no row, so the
        ' form is blanked instead of reloaded.
        Dim Id As String = Txt_Id.Text
        AddorEdit = ""
        SetRecordStatus("lock")
        If Query("select saletaxm_id from saletax_m where saletaxm_id=@p0", Id).Rows.Count > 0 Then Fill_All(Id) Else Blank_All()
    End Sub

    Private Sub Tb_Delete_Click(sender As Object, e As EventArgs) Handles Tb_Delete.Click
        If MyConvertToDecimal(Txt_Id.Text) = 0 Then Exit Sub
        If Not HasRight("Delete") Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If MsgBox("Are you sure to delete?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        ' Detail lines are removed before the master row.
        Exec("delete from saletax_d where saletaxm_id=@p0", Txt_Id.Text)
        Exec("delete from saletax_m where saletaxm_id=@p0", Txt_Id.Text)
        Log(Me.Tag, "DELETE", Cmb_Party.Text & " [# " & Txt_DisplayId.Text & "]")
        Blank_All()
        ' After a delete, the screen moves to the last remaining transaction, or is blanked if
        ' none are left.
        Tb_Refresh_Click(Nothing, Nothing)
    End Sub

    ' Shows one saved transaction.
    Private Sub Fill_All(ByVal Id As Object)
        ' Because of the inner joins, a transaction with no detail line, or whose item no longer
        ' exists, is not found, and the form keeps what it was showing. abs turns a sale's
        ' negative quantity back into the positive figure that was typed.
        Dim Dt As DataTable = Query("select m.saletaxm_id, m.Display_Id, m.dated, m.customer_id, m.QtyPositve, d.item_id, items.item_name, abs(d.qty) as qty, d.rate from saletax_m m inner join saletax_d d on d.saletaxm_id=m.saletaxm_id inner join items on items.item_id=d.item_id where m.saletaxm_id=@p0", Id)
        If Dt.Rows.Count = 0 Then Exit Sub
        With Dt.Rows(0)
            Txt_Id.Text = .Item("saletaxm_id")
            Txt_DisplayId.Text = .Item("Display_Id")
            ' QtyPositve 1 maps to purchase (index 1) and anything else to sale (index 0). The
            ' index is set before the party loop, so a change reloads the party list before the
            ' party is matched.
            Cmb_TransType.SelectedIndex = IIf(.Item("QtyPositve") = 1, 1, 0)
            Dt_Dated.Value = .Item("dated")
            ' saletax_m keeps the party id as text; the list holds the customers' own ids.
            For i As Integer = 0 To Cmb_Party.Items.Count - 1
                If CStr(CType(Cmb_Party.Items(i), DataRowView).Item("customer_id")) = CStr(.Item("customer_id")) Then Cmb_Party.SelectedIndex = i
            Next
            SlcMultiCombo_Item.MyId = .Item("item_id")
            SlcMultiCombo_Item.MyText = .Item("item_name")
            Txt_Qty.Text = Format(.Item("qty"), "0.00")
            Txt_Rate.Text = Format(.Item("rate"), "0.00")
        End With
        Item_Figures()
    End Sub

    Private Function TransactionIds() As DataTable
        ' Navigation runs in internal-id order, not by date or display number.
        Return Query("select saletaxm_id from saletax_m where vouchertype_id=@p0 and fiscalyear_id=@p1 and companies_id=@p2 order by saletaxm_id", Me.Tag, Tb_CmbFiscalYear.SelectedValue, Tb_CmbCompany.SelectedValue)
    End Function

    Private Sub MoveTo(ByVal Position As Long)
        Dim Ids As DataTable = TransactionIds()
        If Ids.Rows.Count = 0 Then
            Blank_All()
            Exit Sub
        End If
        ' The position is clamped to the list, so Previous at the first record stays at 0. Last
        ' and Refresh pass a huge value that lands on the final row: with 12 transactions,
        ' MoveTo(Long.MaxValue − 1) gives position 11.
        RowPosition = Math.Max(0, Math.Min(Position, Ids.Rows.Count - 1))
        Fill_All(Ids.Rows(RowPosition).Item(0))
    End Sub

    Private Sub Move_First_Click(sender As Object, e As EventArgs) Handles Move_First.Click
        MoveTo(0)
    End Sub
    Private Sub Move_Previous_Click(sender As Object, e As EventArgs) Handles Move_Previous.Click
        ' Find and grid double-clicks do not update RowPosition, so Previous and Next step from
        ' the last position reached by navigation.
        MoveTo(RowPosition - 1)
    End Sub
    Private Sub Move_Next_Click(sender As Object, e As EventArgs) Handles Move_Next.Click
        MoveTo(RowPosition + 1)
    End Sub
    Private Sub Move_Last_Click(sender As Object, e As EventArgs) Handles Move_Last.Click
        MoveTo(Long.MaxValue - 1)
    End Sub
    Private Sub Tb_Refresh_Click(sender As Object, e As EventArgs) Handles Tb_Refresh.Click
        MoveTo(Long.MaxValue - 1)
    End Sub

    Private Sub Tb_find_Click(sender As Object, e As EventArgs) Handles Tb_find.Click
        ' The entry is matched exactly, as text, against Display_Id within this voucher type, year
        ' and company. Cancel returns an empty string and stops here.
        Dim No As String = InputBox("Enter the number", Me.Text)
        If No = "" Then Exit Sub
        Dim Dt As DataTable = Query("select saletaxm_id from saletax_m where vouchertype_id=@p0 and fiscalyear_id=@p1 and companies_id=@p2 and Display_Id=@p3", Me.Tag, Tb_CmbFiscalYear.SelectedValue, Tb_CmbCompany.SelectedValue, No)
        If Dt.Rows.Count = 0 Then
            MsgBox("Record not found", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' If the display number occurs more than once, the first row returned is shown.
        Fill_All(Dt.Rows(0).Item(0))
    End Sub

    ' The search lists: double-click refreshes them.
    Private Sub Lst_items_DoubleClick(sender As Object, e As EventArgs) Handles Lst_items.DoubleClick
        ' After a reload the list has no selection, so searches are unfiltered by item until an
        ' entry is picked.
        Lst_items.DataSource = Query("select item_id, item_name from items where vouchertype_id=@p0 and fiscalyear_id=@p1 and companies_id=@p2 order by item_name", Item_VouchertypeId, Tb_CmbFiscalYear.SelectedValue, Tb_CmbCompany.SelectedValue)
        Lst_items.ValueMember = "item_id"
        Lst_items.DisplayMember = "item_name"
        Lst_items.SelectedIndex = -1
    End Sub
    Private Sub Lst_Party_DoubleClick(sender As Object, e As EventArgs) Handles Lst_Party.DoubleClick
        ' Parties of both kinds are listed together, because a search may cover both sales and
        ' purchases.
        Lst_Party.DataSource = Query("select customer_id, customer_name from customers where vouchertype_id in (@p0,@p1) and fiscalyear_id=@p2 and companies_id=@p3 order by customer_name", Cust_VoucherTypeId, Supp_VoucherTypeId, Tb_CmbFiscalYear.SelectedValue, Tb_CmbCompany.SelectedValue)
        Lst_Party.ValueMember = "customer_id"
        Lst_Party.DisplayMember = "customer_name"
        Lst_Party.SelectedIndex = -1
    End Sub

    ' Sales and purchases of the period (item and party as chosen in the lists) side by side, and
    ' their totals.
    Private Sub Cmd_ShowResults_Click(sender As Object, e As EventArgs) Handles Cmd_ShowResults.Click
        If Not HasRight("Search") Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' @p5 selects the QtyPositve value. The item and party filters are added only when a list
        ' entry is selected, although @p6 and @p7 are always bound. The hidden saletaxm_id column
        ' lets a double-click open the row.
        Dim Sql As String = "select m.Display_Id as '#', DATE_FORMAT(m.dated,'%d-%m-%Y') as `Date`, customers.customer_name as Party, items.item_name as Item, abs(d.qty) as Qty, d.rate as Rate, abs(d.amount) as Amount, m.saletaxm_id " &
            "from saletax_m m inner join saletax_d d on d.saletaxm_id=m.saletaxm_id inner join items on items.item_id=d.item_id inner join customers on customers.customer_id=m.customer_id " &
            "where m.vouchertype_id=@p0 and m.fiscalyear_id=@p1 and m.companies_id=@p2 and m.dated between @p3 and @p4 and m.QtyPositve=@p5 " &
            IIf(Lst_items.SelectedIndex >= 0, " and d.item_id=@p6", "") & IIf(Lst_Party.SelectedIndex >= 0, " and m.customer_id=@p7", "") & " order by m.dated, m.saletaxm_id"
        ' Params(5) starts at 0 for the sale query and is set to 1 before the purchase query.
        Dim Params As Object() = {Me.Tag, Tb_CmbFiscalYear.SelectedValue, Tb_CmbCompany.SelectedValue, Dt_From.Value, Dt_To.Value, 0, Lst_items.SelectedValue, Lst_Party.SelectedValue}
        Dim Sale As DataTable = Nothing, Purchase As DataTable = Nothing
        If Cmb_TransTypeFind.SelectedIndex <> 1 Then Sale = Query(Sql, Params)
        Params(5) = 1
        If Cmb_TransTypeFind.SelectedIndex <> 0 Then Purchase = Query(Sql, Params)
        ' A skipped side binds Nothing, which empties its grid, and that side gets no totals row.
        Grd_ResultsSale.DataSource = Sale
        Grd_ResultsPurchase.DataSource = Purchase
        For Each Grd As DataGridView In {Grd_ResultsSale, Grd_ResultsPurchase}
            If Grd.Columns.Contains("saletaxm_id") Then Grd.Columns("saletaxm_id").Visible = False
            Grd.RowHeadersVisible = False
        Next
        Dim Totals As New DataTable
        Totals.Columns.Add("Type")
        Totals.Columns.Add("Qty", GetType(Decimal))
        Totals.Columns.Add("Amount", GetType(Decimal))
        ' Compute on an empty table returns DBNull, which CDec cannot convert, so 0 is returned
        ' for an empty table instead. Qty and Amount are already absolute values, so sale totals
        ' come out positive.
        Dim Total As Func(Of DataTable, String, Decimal) = Function(T, Col) If(T.Rows.Count = 0, 0D, CDec(T.Compute("sum(" & Col & ")", "")))
        If Sale IsNot Nothing Then Totals.Rows.Add("Sale", Total(Sale, "Qty"), Total(Sale, "Amount"))
        If Purchase IsNot Nothing Then Totals.Rows.Add("Purchase", Total(Purchase, "Qty"), Total(Purchase, "Amount"))
        Grd_Totals.DataSource = Totals
        Grd_Totals.RowHeadersVisible = False
    End Sub

    Private Sub Grd_Results_DoubleClick(sender As Object, e As EventArgs) Handles Grd_ResultsSale.DoubleClick, Grd_ResultsPurchase.DoubleClick
        ' Double-clicks are ignored while a record is open for add or edit.
        If AddorEdit <> "" Then Exit Sub
        Dim Grd As DataGridView = sender
        If Grd.CurrentRow Is Nothing Then Exit Sub
        Fill_All(Grd.CurrentRow.Cells("saletaxm_id").Value)
    End Sub

    Private Sub tb_Close_Click(sender As Object, e As EventArgs) Handles tb_Close.Click
        ' When exactly two forms are open, closing this one also restores the 230-pixel left
        ' padding and shows Panel1.
        If My.Application.OpenForms.Count = 2 Then
            mdiMain.Padding = New Padding(230, 0, 0, 0)
            mdiMain.Panel1.Visible = True
        End If
        Me.Close()
    End Sub

    Private Sub Cmd_ShowMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        ' The toggle checks TableLayoutPanel1's visibility but switches Panel1 and the padding.
        ' The 230-pixel left padding goes with Panel1 being shown.
        If Not mdiMain.TableLayoutPanel1.Visible Then
            Dim mypading As Padding
            mypading.Left = 230
            mdiMain.Padding = mypading
            Cmd_ShowMenu.Text = "Hide &Menu"
            mdiMain.Panel1.Visible = True
        Else
            Dim mypading As Padding
            mypading.Left = 0
            mdiMain.Padding = mypading
            Cmd_ShowMenu.Text = "Show &Menu"
            mdiMain.Panel1.Visible = False
        End If
    End Sub
End Class
