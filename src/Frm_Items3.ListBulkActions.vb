' Lets a user change or delete many items at once from the ticks of the list tab. SelectedKeys
' turns the ticked rows of Grd_Results into item and unit keys. UpdateSelected checks the Edit
' right once, runs one parameterized statement per key, then hides every action panel and lists
' again through Cmd_ShowResults_Click. Each OK handler checks its own inputs before passing its
' statement and values. Deletion reuses CanDeleteItem and RemoveItem per key, then reloads Ds_Coa,
' the tree and the list, while FillHeads fills both head pickers.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_Items3
    Inherits System.Windows.Forms.Form

    ' The bulk actions of the list tab on the items ticked in Grd_Results ("Selected"): an action
    ' button shows its small panel (or acts at once), the panel's OK applies the change to each
    ' ticked item (to each ticked unit where the list shows units), Cancel hides the panel.

    ''' <summary>The ticked items, once each: item_id and, where the list shows units, itemunit_id (else DBNull).</summary>
    Private Function SelectedKeys() As List(Of Object())
        Dim Keys As New List(Of Object())
        Dim Seen As New List(Of String)
        ' The list is keyed by unit only when its grid has an itemunit_id column; otherwise every
        ' key's second part is DBNull.
        Dim ByUnit As Boolean = Grd_Results.Columns.Contains("itemunit_id")
        For Each R As DataGridViewRow In Grd_Results.Rows
            If Not CBool(R.Cells("Selected").Value) Then Continue For
            Dim Key As Object() = {R.Cells("item_id").Value, IIf(ByUnit, R.Cells("itemunit_id").Value, DBNull.Value)}
            ' The text key joins item and unit, e.g. "12/7", or "12/" when the unit is DBNull.
            ' With units listed, one item ticked on two unit rows gives two keys; without them,
            ' repeated rows of one item collapse into one.
            If Seen.Contains(Key(0) & "/" & Key(1).ToString) Then Continue For
            Seen.Add(Key(0) & "/" & Key(1).ToString)
            Keys.Add(Key)
        Next
        Return Keys
    End Function

    ''' <summary>Runs the statement for each ticked item (@item_id, @itemunit_id) with the values as @v0, @v1; then lists again.</summary>
    Private Sub UpdateSelected(ByVal Action As String, ByVal Sql As String, ByVal ParamArray Values As Object())
        ' HasRight shows its own message when the right is missing, so the whole batch stops
        ' before any row is touched.
        If Not HasRight("Edit") Then Exit Sub
        For Each Key As Object() In SelectedKeys()
            Dim cmd As New MySqlCommand(Sql, conn)
            cmd.Parameters.AddWithValue("@item_id", Key(0))
            ' DBNull here makes the "@itemunit_id is null" statements below reach every unit of
            ' the item. Statements keyed only on item_id repeat the same update once per unit key.
            cmd.Parameters.AddWithValue("@itemunit_id", Key(1))
            For I As Integer = 0 To Values.Length - 1
                cmd.Parameters.AddWithValue("@v" & I, Values(I))
            Next
            cmd.ExecuteNonQuery()
        Next
        Log(Me.Tag, Action, "")
        ' All six panels are hidden, not just the one whose OK was pressed.
        For Each P As Panel In New Panel() {Panel_HeadChange, Panel_MultiplierChange, Panel_TaxChange, Panel_Group1Change, Panel_Name2Change, Panel_RateChangeByPercent}
            P.Visible = False
        Next
        Cmd_ShowResults_Click(Me, EventArgs.Empty)
    End Sub

    Private Sub Tb_ActionPanel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_ActionChangeHead.Click, Tb_ActionChangeMultiplier.Click, Tb_ActionChangeTax.Click, Tb_ActionUpdateGroup1.Click, Tb_ActionUpdateName2.Click, Tb_ActionUpdateRateByPercent.Click
        ' Any sender other than the first five buttons falls through to the rate-by-percent panel.
        Dim P As Panel = IIf(sender Is Tb_ActionChangeHead, Panel_HeadChange, IIf(sender Is Tb_ActionChangeMultiplier, Panel_MultiplierChange, IIf(sender Is Tb_ActionChangeTax, Panel_TaxChange,
                         IIf(sender Is Tb_ActionUpdateGroup1, Panel_Group1Change, IIf(sender Is Tb_ActionUpdateName2, Panel_Name2Change, Panel_RateChangeByPercent)))))
        P.Visible = True
        P.BringToFront()
    End Sub

    Private Sub Tb_ActionPanelCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_HeadChangeCancel.Click, Tb_MultiplierChangeCancel.Click, Tb_TaxChangeCancel.Click, Tb_Group1ChangeCancel.Click, Tb_Name2ChangeCancel.Click, Tb_RateChangeByPercentCancel.Click
        ' Each Cancel button sits on a ToolStrip inside its panel, so the strip's parent is the
        ' panel that gets hidden.
        CType(sender, ToolStripItem).Owner.Parent.Visible = False
    End Sub

    Private Sub Tb_HeadChangeOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_HeadChangeOK.Click
        If Not IsNumeric(SlcMultiCombo_HeadofAccountChange.MyId) Then Exit Sub
        UpdateSelected("CHANGE-HEAD SELECTED", "update items set head_Itemid=@v0 where item_id=@item_id", SlcMultiCombo_HeadofAccountChange.MyId)
    End Sub

    Private Sub Tb_MultiplierChangeOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_MultiplierChangeOk.Click
        If Cmb_MultiplierChange.SelectedIndex < 0 Or MyConvertToDecimal(Txt_MultiplierChange.Text) <= 0 Then Exit Sub
        ' The combo index picks the unit level, index 0 being level 1, which matches the 1 to 4
        ' levels that Save_ItemsUnit writes by unit place. For example, index 1 with 12 sets the
        ' multiplier of each ticked item's second unit to 12.
        UpdateSelected("CHANGE-MULTIPLIER SELECTED", "update items_unit set multiplier=@v0 where item_id=@item_id and level=@v1", MyConvertToDecimal(Txt_MultiplierChange.Text), Cmb_MultiplierChange.SelectedIndex + 1)
    End Sub

    Private Sub Tb_TaxChangeOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_TaxChangeOk.Click
        If Cmb_TaxMethodChange.SelectedIndex < 0 Then Exit Sub
        ' The stored TaxMethod_Id is the combo's position, not a value bound to it.
        UpdateSelected("CHANGE-TAX SELECTED", "update items set TaxMethod_Id=@v0, Tax_Multiplier=@v1 where item_id=@item_id", Cmb_TaxMethodChange.SelectedIndex, MyConvertToDecimal(Txt_TaxRateChange.Text))
    End Sub

    Private Sub Tb_Group1ChangeOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Group1ChangeOK.Click
        If Not IsNumeric(Cmb_Group1Change.SelectedValue) Then Exit Sub
        UpdateSelected("CHANGE-GROUP1 SELECTED", "update items set Group1_Id=@v0 where item_id=@item_id", Cmb_Group1Change.SelectedValue)
    End Sub

    Private Sub Tb_Name2ChangeOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Name2ChangeOK.Click
        UpdateSelected("CHANGE-NAME2 SELECTED", "update items set item_name2=@v0 where item_id=@item_id", Txt_Name2Change.Text)
    End Sub

    ''' <summary>Retail and disc. prices of the ticked items' units up or down by the percent.</summary>
    Private Sub Tb_RateChangeByPercentOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_RateChangeByPercentOK.Click
        If Cmb_RateChangeByPercent.SelectedIndex < 0 Or MyConvertToDecimal(Txt_RateChangeByPercent.Text) <= 0 Then Exit Sub
        ' Index 0 raises the prices and any other index lowers them. For example, 10 with index 0
        ' gives a factor of 1.10, and with index 1 gives 0.90.
        Dim Factor As Decimal = 1 + IIf(Cmb_RateChangeByPercent.SelectedIndex = 0, 1, -1) * MyConvertToDecimal(Txt_RateChangeByPercent.Text) / 100
        UpdateSelected("RATE-CHANGE-BY-PERCENT SELECTED", "update items_unit set retail_price=retail_price*@v0, discounted_price=discounted_price*@v0 where item_id=@item_id and (@itemunit_id is null or itemunit_id=@itemunit_id)", Factor)
        ' Runs after the prices have changed, and sets the message of every user whose owner_id is
        ' the current user.
        If RateChange_Alert = 1 Then ExecuteQuery("update users set message='Rates updated, please check new rates' where owner_id=" & CurrentUser_Id)
    End Sub

    Private Sub Tb_ActionSetDiscRateAsMrpRate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_ActionSetDiscRateAsMrpRate.Click
        UpdateSelected("SET-DISC-RATE-AS-MRP SELECTED", "update items_unit set discounted_price=retail_price where item_id=@item_id and (@itemunit_id is null or itemunit_id=@itemunit_id)")
    End Sub

    ''' <summary>Deletes the ticked items after one question; an item Delete_Items would keep (a head with items, an opening balance, transactions) stays.</summary>
    Private Sub Tb_ActionDeleteSelected_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_ActionDeleteSelected.Click
        If Not HasRight("Delete") Then Exit Sub
        If MsgBox("Delete selected ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        For Each Key As Object() In SelectedKeys()
            ' Each key is checked on its own, so a refused item shows its reason and the loop goes
            ' on with the rest.
            If CanDeleteItem(Key(0)) Then RemoveItem(Key(0))
        Next
        Log(Me.Tag, "DELETE SELECTED", "")
        ' RemoveItem leaves the tree and Ds_Coa as they were, so both are rebuilt here through
        ' Fill_Ds_Coa and the refresh handler before the list is shown again.
        Fill_Ds_Coa()
        Cmd_Refresh_Click(Me, EventArgs.Empty)
        Cmd_ShowResults_Click(Me, EventArgs.Empty)
    End Sub

    ''' <summary>The heads (items that are not postable) of this screen, for the head pickers.</summary>
    Private Sub FillHeads(ByVal Combo As slcMultiCombo.slcMultiCombo)
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Companies.SelectedValue) Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT items.item_id as 'Id', items.item_name as 'Name' FROM items WHERE items.ispostable = 0 AND items.fiscalyear_id = @FiscalYearId AND items.companies_id = @CompanyId and items.item_name like @ItemName and items.vouchertype_id = @VoucherTypeId ORDER BY items.item_name", conn)
        cmd.Parameters.AddWithValue("@FiscalYearId", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@CompanyId", Cmb_Companies.SelectedValue)
        ' Apostrophes in the typed text become backticks, and the text is wrapped in % for a
        ' contains match, so empty text lists every head.
        cmd.Parameters.AddWithValue("@ItemName", "%" & Replace(Combo.MyText, "'", "`") & "%")
        ' Me.Tag is used as the voucher type here, as it is in HasRight.
        cmd.Parameters.AddWithValue("@VoucherTypeId", Me.Tag)
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        Combo.Table = dt
        Combo.DisplayMember = "Id"
        Combo.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    Private Sub SlcMultiCombo_HeadofAccountChange_Dropdown() Handles SlcMultiCombo_HeadofAccountChange.Dropdown
        FillHeads(SlcMultiCombo_HeadofAccountChange)
    End Sub

    Private Sub SlcMultiCombo_HeadOfAccount_Dropdown() Handles SlcMultiCombo_HeadOfAccount.Dropdown
        FillHeads(SlcMultiCombo_HeadOfAccount)
    End Sub
End Class
