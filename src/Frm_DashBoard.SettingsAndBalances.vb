' Manages the dashboard settings screen: it lays a settings panel over the main flow panel, lists
' the current user's dashboard panel definitions in a grid, picks colours, and lets the user
' choose accounts, stock items or modules for a panel through a searchable combo and a selection
' grid. Opening the settings builds the grid columns and then calls fill_Grid_PanelDetail, which
' must supply values in that same column order. Closing the settings rebuilds the dashboard
' through Setup_VoucherType and Fill_All(0). The combo's query depends on the panel type text, and
' the add button reads back the Id, Head and Category columns that query returned.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_DashBoard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Acts as a toggle: when the settings panel is hidden it is opened and filled, otherwise the
    ''' click is handled exactly as if Cmd_CloseSettings had been pressed.
    ''' </summary>
    Private Sub Tb_Settings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Settings.Click
        If Panel_Settings.Visible = False Then
            With Me
                ' Cmd_RevertPanelEntry_Click runs first, with this form as sender, before the
                ' settings panel takes the place of Flp_Main.
                Cmd_RevertPanelEntry_Click(Me, e)
                ' Copying Flp_Main's parent, size, location and anchor makes the settings panel
                ' cover exactly the same area and resize with it. Flp_Main stays visible
                ' underneath, and BringToFront keeps the settings panel on top.
                Panel_Settings.Parent = Flp_Main.Parent
                Panel_Settings.Size = Flp_Main.Size
                Panel_Settings.Location = Flp_Main.Location
                Panel_Settings.Visible = True
                Panel_Settings.Anchor = Flp_Main.Anchor
                Flp_Main.Visible = True
                Panel_Settings.BringToFront()
                ' The add/delete/edit toolbar is shown and the revert/save row is hidden, so the
                ' panel opens in its browsing state.
                Tb_AddDeleteEditPanel.Visible = True
                Tlp_RevertSavePanel.Visible = False
                With Me.Grd_Details
                    .AllowUserToResizeColumns = True
                    .AllowUserToOrderColumns = False
                    .RowHeadersVisible = False
                    ' Columns are rebuilt on every open, so they are cleared first. Their order
                    ' must match the value array in fill_Grid_PanelDetail, and the hidden id
                    ' columns are read by position. The rows go first (Mono moves the current
                    ' cell of a row whose columns are being removed, and throws).
                    .RowCount = 0
                    .ColumnCount = 0
                    Common.CreateTextBoxCol(Grd_Details, "DashBoard_Id", False, 0)
                    Common.CreateTextBoxCol(Grd_Details, "Panel_PeriodId", False, 0)
                    Common.CreateTextBoxCol(Grd_Details, "Date/Period", True, 0)
                    Common.CreateTextBoxCol(Grd_Details, "Panel_Id", False, 0)
                    Common.CreateTextBoxCol(Grd_Details, "Panel Heading", True, 0)
                    Common.CreateTextBoxCol(Grd_Details, "Panel_TypeId", False, 0)
                    Common.CreateTextBoxCol(Grd_Details, "Key Performance Index", True, 0)
                    Common.CreateTextBoxCol(Grd_Details, "Tile_Id", False, 0)
                    Common.CreateTextBoxCol(Grd_Details, "Tile BG Color", True, 0)
                    Common.CreateTextBoxCol(Grd_Details, "Tile FG Color", True, 0)
                    Common.CreateTextBoxCol(Grd_Details, "Tile Height", True, 0)
                    Common.CreateTextBoxCol(Grd_Details, "Tile Width", True, 0)
                    Common.CreateTextBoxCol(Grd_Details, "Refresh Time", True, 0)
                    Common.CreateTextBoxCol(Grd_Details, "Location_Id", False, 0)
                    Common.CreateTextBoxCol(Grd_Details, "Location", True, 0)
                    Common.CreateTextBoxCol(Grd_Details, "Panel BG Color", True, 0)
                    Common.CreateTextBoxCol(Grd_Details, "Panel FG Color", True, 0)
                    Common.CreateTextBoxCol(Grd_Details, "Active", True, 0)
                    Common.CreateTextBoxCol(Grd_Details, "seq_id", False, 0)
                    .AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
                End With
                ' Rows can only be added once all nineteen columns exist, because each row is
                ' passed as a positional array.
                fill_Grid_PanelDetail()
            End With
            ' Column auto-sizing is applied after the rows are in, so the widths can take the
            ' loaded content into account.
            Common.Set_GridColumnAutoSizeMode(Grd_Details)
        Else
            Cmd_CloseSettings_Click(Cmd_CloseSettings, e)
        End If
    End Sub
    Private Sub fill_Grid_PanelDetail()
        Dim rowNo As Integer
        Dim dashboardDataset As DataSet
        Dim MyTable As DataTable
        Dim currentRow As DataRow
        ' The customer_type table is joined four times under different aliases to get the panel,
        ' panel type, period and location names. The first three are inner joins, so a dashboard
        ' row whose id is missing from customer_type is not listed. Location is a left join, so a
        ' panel with no location still appears, with Location null. Rows are ordered by seq_id.
        dashboardDataset = Common.MyDataSet("SELECT dashboard.*, panel.customertype_name as Panel_Name, PanelType.customertype_name as PanelType_Name, period.customertype_name as Period_Name, location.customertype_name as Location FROM dashboard INNER Join customer_type PanelType ON dashboard.Panel_TypeId = PanelType.customertype_id INNER Join customer_type panel ON dashboard.Panel_Id = panel.customertype_id INNER Join customer_type period ON dashboard.Panel_PeriodId = period.customertype_id LEFT OUTER Join customer_type location ON dashboard.Location_Id = location.customertype_id Where dashboard.vouchertype_id=" & Me.Tag & " and dashboard.company_id=" & Lbl_Company.Tag & " and dashboard.fiscalyear_id=" & Lbl_FiscalYear.Tag & " and dashboard.owner_id=" & Common.CurrentUser_Id & " order by dashboard.seq_id", "dashboard")
        MyTable = dashboardDataset.Tables(0)
        Dim rowstart As Integer = 0
        ' With an empty result RowsNo is -1, so the loop does not run and the grid stays empty.
        Dim RowsNo As Integer = MyTable.Rows.Count - 1
        For rowNo = rowstart To RowsNo
            currentRow = MyTable.Rows(rowNo)
            With Grd_Details
                ' Values are listed in the same order as the columns created in Tb_Settings_Click.
                ' Active is shown as "Yes" only when it equals 1, and as "No" for any other value.
                .Rows.Add(New Object() {
                                          currentRow("DashBoard_Id"),
                                          currentRow("Panel_PeriodId"),
                                          currentRow("Period_Name"),
                                          currentRow("Panel_Id"),
                                          currentRow("Panel_Name"),
                                          currentRow("Panel_TypeId"),
                                          currentRow("PanelType_Name"),
                                          currentRow("Tile_Id"),
                                          currentRow("Tile_BG_Color"),
                                          currentRow("Tile_FG_Color"),
                                          currentRow("Tile_Height"),
                                          currentRow("Tile_Width"),
                                          currentRow("Refresh_Time"),
                                          currentRow("location_Id"),
                                          currentRow("Location"),
                                          currentRow("Panel_BG_Color"),
                                          currentRow("Panel_FG_Color"),
                                          IIf(currentRow("Active") = 1, "Yes", "No"),
                                          currentRow("seq_id")
                                      })
            End With
        Next
    End Sub
    ''' <summary>
    ''' A single handler serves six colour buttons. On Cancel nothing changes. Otherwise the chosen
    ''' colour is stored as an ARGB integer in the clicked button's Tag.
    ''' </summary>
    Private Sub Cmd_SelectColor_Click(sender As Object, e As EventArgs) Handles Cmd_TileBGcolor.Click, Cmd_TileFGcolor.Click, Tb_HeaderFgColor.Click, Tb_HeaderBgColor.Click, Cmd_PanelBGcolor.Click, Cmd_PanelFGcolor.Click
        If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        sender.tag = ColorDialog1.Color.ToArgb
        ' Only the two header colours are written to the database here. The tile and panel colours
        ' stay in their buttons' Tag.
        If sender Is Tb_HeaderFgColor Or sender Is Tb_HeaderBgColor Then
            ' Both header colours are saved in one update, so the button that was not clicked
            ' supplies whatever its Tag currently holds. The update applies to this voucher type,
            ' company and fiscal year.
            Common.ExecuteQuery("update vouchertype_dashboard set Header_BG_Color=" & Tb_HeaderBgColor.Tag & ",Header_FG_Color=" & Tb_HeaderFgColor.Tag & " where voucherType_Id=" & Me.Tag & " and Company_Id=" & Lbl_Company.Tag & " and FiscalYear_Id=" & Lbl_FiscalYear.Tag)
        End If
    End Sub
    Private Sub Cmd_CloseSettings_Click(sender As Object, e As EventArgs) Handles Cmd_CloseSettings.Click
        Panel_Settings.Visible = False
        Flp_Main.Visible = True
        ' After the settings are closed, Setup_VoucherType and then Fill_All(0) run, in that
        ' order, to rebuild the dashboard.
        Setup_VoucherType()
        Fill_All(0)
    End Sub
    ''' <summary>
    ''' The combo's data is reloaded each time its list drops down, using the text typed so far as a
    ''' filter.
    ''' </summary>
    Private Sub SlcMultiCombo_Item_Dropdown() Handles SlcMultiCombo_Item.Dropdown
        Dim sqlAdapter As MySqlDataAdapter
        Dim sqlTable As DataTable
        Dim sqlCommand As MySqlCommand = Nothing
        ' Each branch returns the same four column aliases. Because of that, ColumnsToDisplay and
        ' the Head/Category reads in Cmd_AddItemSelected_Click work for every panel type.
        Select Case Cmb_PanelType.Text
            Case "Account Balance", "Account Balance with Debit & Credit Transactions", "Account Balance on Grid", "Account Balance on Grid (Detailed)", "Account Trans on Grid"
                sqlCommand = New MySqlCommand("SELECT coa.coa_id as 'Id', coa.coa_name as Name, Class.coa_name as Head, coa_type.coatype_name as Category FROM coa left outer join coa class on coa.head_coaid=class.coa_id inner join coa_type on coa.coatype_id=coa_type.coatype_id WHERE coa.VoucherType_Id in (" & CoaVoucherType_Id & ") and coa.companies_id=" & Lbl_Company.Tag & " and coa.fiscalyear_id=" & Lbl_FiscalYear.Tag & " and coa.coa_name like CONCAT('%', @searchText, '%') order by coa_type.coatype_name, Class.coa_name,coa.coa_name ", Common.conn)
                ' Single quotes are stripped before the text is bound. The match is a substring
                ' match, so typing "cash" finds an account named "Petty Cash".
                sqlCommand.Parameters.AddWithValue("@searchText", Replace(SlcMultiCombo_Item.MyText, "'", ""))
                SlcMultiCombo_Item.ColumnsToDisplay = {"Id", "Name", "Head", "Category"}
            Case "Stock Balance", "Stock Balance on Grid"
                sqlCommand = New MySqlCommand("SELECT items.item_id as 'Id', items.item_name as Name, Class.item_name as Head, customer_type.customertype_name as Category FROM items left outer join items class on items.head_Itemid=class.item_id inner join customer_type on items.itemscategory_id=customer_type.customertype_id WHERE items.VoucherType_Id in (" & ItemVoucherType_Id & ") and items.companies_id=" & Lbl_Company.Tag & " and items.fiscalyear_id=" & Lbl_FiscalYear.Tag & " and items.item_name like CONCAT('%', @searchText, '%') order by customer_type.customertype_name, Class.item_name,items.item_name ", Common.conn)
                sqlCommand.Parameters.AddWithValue("@searchText", Replace(SlcMultiCombo_Item.MyText, "'", ""))
                SlcMultiCombo_Item.ColumnsToDisplay = {"Id", "Name", "Head", "Category"}
            Case "Menu"
                ' "Menu" returns one placeholder row whose Id is 0, which is the value
                ' Cmd_AddItemSelected_Click treats as no selection.
                sqlCommand = New MySqlCommand("SELECT 0 as 'Id', '' as Name, '' as Head, '' as Category", Common.conn)
                SlcMultiCombo_Item.ColumnsToDisplay = {"Id", "Name", "Head", "Category"}
            Case "Menu (Selected)", "Linked Doc on Grid", "Doc on Grid", "Docs on Grid (all)", "Parties Payments/Receipts on Grid"
                ' Lists only top-level modules (head_vouchertypeid = 0) on which the user named in
                ' the login form's Txt_Id has access type 6. The rows are ordered by seq_id, and
                ' Head and Category both carry the menu type name.
                sqlCommand = New MySqlCommand("SELECT vouchertype.vouchertype_id as 'Id', vouchertype.vouchertype_name as Name, menu_type.menutype_name as Head, menu_type.menutype_name as Category   FROM    vouchertype INNER JOIN rights  ON vouchertype.vouchertype_id = rights.module_id INNER JOIN menu_type ON vouchertype.MenuType_Id = menu_type.menutype_id INNER JOIN users ON rights.user_id = users.user_id where (rights.accesstype_id = 6) AND (users.user_name = @userName) and vouchertype.head_vouchertypeid=0 and vouchertype.vouchertype_name like CONCAT('%', @searchText, '%') order by vouchertype.seq_id", Common.conn)
                sqlCommand.Parameters.AddWithValue("@userName", My.Forms.Connect_to_Application.Txt_Id.Text)
                sqlCommand.Parameters.AddWithValue("@searchText", Replace(SlcMultiCombo_Item.MyText, "'", ""))
                SlcMultiCombo_Item.ColumnsToDisplay = {"Id", "Name", "Head", "Category"}
            ' For "Picture", and for any panel type not listed, sqlCommand stays Nothing. The next
            ' line then exits, and the combo keeps whatever table it already had.
            Case "Picture"

        End Select
        If sqlCommand Is Nothing Then Exit Sub
        sqlTable = New DataTable
        sqlAdapter = New MySqlDataAdapter
        sqlAdapter.SelectCommand = sqlCommand
        sqlAdapter.Fill(sqlTable)
        SlcMultiCombo_Item.Table = sqlTable
        SlcMultiCombo_Item.DisplayMember = "id"
    End Sub
    Private Sub Cmd_AddItemSelected_Click(sender As Object, e As EventArgs) Handles Cmd_AddItemSelected.Click
        ' Nothing is added while the combo's Id converts to 0.
        If Common.MyConvertToDecimal(CStr(SlcMultiCombo_Item.MyId)) = 0 Then Exit Sub
        Dim rowNo As Integer
        Dim rowstart As Integer = 0
        Dim RowsNo As Integer = Grd_ItemSelected.RowCount - 1
        For rowNo = rowstart To RowsNo
            ' Column 0 holds the Id, so choosing the same record twice shows a message and adds
            ' nothing.
            If Grd_ItemSelected.Rows(rowNo).Cells(0).Value = SlcMultiCombo_Item.MyId Then MsgBox("Already present", MsgBoxStyle.Critical) : Exit Sub
        Next
        With Grd_ItemSelected
            ' The Head and Category values come from the combo's selected row, which depends on
            ' the four-column shape built in SlcMultiCombo_Item_Dropdown.
            .Rows.Add(New Object() {SlcMultiCombo_Item.MyId, SlcMultiCombo_Item.MyText, SlcMultiCombo_Item.SelectedRow("Head"), SlcMultiCombo_Item.SelectedRow("Category")})
        End With
        Common.Set_GridColumnAutoSizeMode(Grd_ItemSelected)
        SlcMultiCombo_Item.Focus()
    End Sub
    Private Sub Cmd_RemoveItemSelected_Click(sender As Object, e As EventArgs) Handles Cmd_RemoveItemSelected.Click
        ' CurrentCellAddress.Y is -1 when the grid has no current cell, so pressing remove with
        ' nothing selected does nothing.
        If Grd_ItemSelected.CurrentCellAddress.Y < 0 Then Exit Sub

        Grd_ItemSelected.Rows.RemoveAt(Grd_ItemSelected.CurrentCellAddress.Y)
        Grd_ItemSelected.Focus()
    End Sub
    Private Sub Run_AccountBal4Col_All()
        ' Calls a stored procedure that takes both a from date and a to date. The parameter names
        ' must match the procedure's own.
        Dim CMD As New MySqlCommand("proc_accTrial4Col_Multicurrency_All_v4", Common.conn)

        CMD.CommandType = CommandType.StoredProcedure

        CMD.Parameters.Add("v_companyid", MySqlDbType.Text).Value = Lbl_Company.Tag
        CMD.Parameters.Add("v_fiscalyearid", MySqlDbType.Text).Value = Lbl_FiscalYear.Tag
        CMD.Parameters.Add("v_dt_from", MySqlDbType.DateTime).Value = Dt_From
        CMD.Parameters.Add("v_dt_to", MySqlDbType.DateTime).Value = Dt_To
        CMD.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int64).Value = 1
        CMD.Parameters.Add("v_UserId", MySqlDbType.Int64).Value = Common.CurrentUser_Id
        CMD.Parameters.Add("v_gl", MySqlDbType.Int16).Value = Common.GL_Included
        CMD.Parameters.Add("v_inventory", MySqlDbType.Int16).Value = Common.Inventory_Included
        CMD.Parameters.Add("v_subscription", MySqlDbType.Int16).Value = Common.Subscription_Included
        CMD.Parameters.Add("v_FinancialsTable_Name", MySqlDbType.String).Value = Common.FinancialsTable_Name
        ' A CommandTimeout of 0 removes the time limit, so the call waits for however long the
        ' procedure takes.
        CMD.CommandTimeout = 0
        ' No rows are read back. If the call throws, the following line is skipped and
        ' AccountBalances4Col_Ready keeps its previous value.
        CMD.ExecuteNonQuery()
        AccountBalances4Col_Ready = True
    End Sub
    ''' <summary>
    ''' Works the same way as Run_AccountBal4Col_All, except that it passes only the to date. On
    ''' success it sets AccountBalances2Col_Ready instead.
    ''' </summary>
    Private Sub Run_AccountBal2Col_All()
        Dim CMD As New MySqlCommand("proc_acctrialClosingBalOnly_MultiCurrency_all_v4", Common.conn)

        CMD.CommandType = CommandType.StoredProcedure

        CMD.Parameters.Add("v_companyid", MySqlDbType.Text).Value = Lbl_Company.Tag
        CMD.Parameters.Add("v_fiscalyearid", MySqlDbType.Text).Value = Lbl_FiscalYear.Tag
        CMD.Parameters.Add("v_dt_to", MySqlDbType.DateTime).Value = Dt_To
        CMD.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int64).Value = 1
        CMD.Parameters.Add("v_UserId", MySqlDbType.Int64).Value = Common.CurrentUser_Id
        CMD.Parameters.Add("v_gl", MySqlDbType.Int16).Value = Common.GL_Included
        CMD.Parameters.Add("v_inventory", MySqlDbType.Int16).Value = Common.Inventory_Included
        CMD.Parameters.Add("v_subscription", MySqlDbType.Int16).Value = Common.Subscription_Included
        CMD.Parameters.Add("v_FinancialsTable_Name", MySqlDbType.String).Value = Common.FinancialsTable_Name
        CMD.CommandTimeout = 0
        ' As in the four-column routine, the ready flag is set only after the procedure returns
        ' without an exception.
        CMD.ExecuteNonQuery()
        AccountBalances2Col_Ready = True
    End Sub

End Class
