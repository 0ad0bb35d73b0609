' Runs the recipe, account and setup parts of the item form against a MySQL database through the
' shared connection conn, using this form's Tag as the voucher type id in every query that filters
' by voucher type. The dropdown handlers rebuild their pickers' tables from a LIKE search on the
' typed text, and the after-select handlers write the chosen chart-of-accounts id back to
' vouchertype_item. Recipes form a master grid (Grd_ReceipesM) and a detail grid (Grd_ReceipesD):
' entering a master row reloads its details, and adding or editing opens a dialog that gets this
' form as SourceForm. Master add, edit and delete first check the rights table, while detail
' actions depend only on button visibility. Tab-enter and other small handlers mostly just log.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_Items2
    Inherits System.Windows.Forms.Form

#Region "Accounts Tab"
    ''' <summary>
    ''' Fills the head-of-account picker with non-postable items (ispostable = 0) of this form's
    ''' voucher type, for the selected fiscal year and company, sorted by name. By contrast, the
    ''' setup-tab pickers below list postable accounts only.
    ''' </summary>
    Private Sub SlcMultiCombo_HeadOfAccount_Dropdown() Handles SlcMultiCombo_HeadOfAccount.Dropdown
        Dim cmd As MySqlCommand = New MySqlCommand(
     "SELECT items.item_id as 'Id', items.item_name as 'Name'" +
     " FROM items INNER JOIN companies ON items.companies_id = companies.companies_Id" +
     " INNER JOIN fiscalyear ON items.fiscalyear_id = fiscalyear.fiscalyear_id" +
     " WHERE (items.ispostable = 0) AND (fiscalyear.fiscalyear_id = @FiscalYearId" _
     & ") AND (companies.companies_id = @CompanyId" _
     & ") and (items.item_name like @ItemName" _
     & ") and items.vouchertype_id=(@VoucherTypeId" _
     & ") ORDER BY items.item_name ", conn)
        cmd.Parameters.AddWithValue("@FiscalYearId", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@CompanyId", Cmb_Companies.SelectedValue)
        ' Apostrophes in the typed text are turned into backticks before wrapping in wildcards, so
        ' typing O'Neil searches with the pattern %O`Neil%.
        cmd.Parameters.AddWithValue("@ItemName", "%" & Replace(SlcMultiCombo_HeadOfAccount.MyText, "'", "`") & "%")
        cmd.Parameters.AddWithValue("@VoucherTypeId", Tag)
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_HeadOfAccount.Table = dt
        ' The picker shows the Id column as its display value, while the dropdown grid lists both
        ' Id and Name.
        SlcMultiCombo_HeadOfAccount.DisplayMember = "Id"
        SlcMultiCombo_HeadOfAccount.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub
#End Region

#Region "Items Receipe"
    ''' <summary>
    ''' The three detail toolbar handlers only delegate, so the matching private routines can also
    ''' be called from elsewhere in the class.
    ''' </summary>
    Private Sub Tb_AddReceipeD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Add_ReceipeD()
    End Sub
    Private Sub Tb_DeleteReceipeD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        delete_ReceipeD()
    End Sub
    Private Sub Tb_EditReceipeD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        edit_ReceipeD()
    End Sub
    ''' <summary>
    ''' Returns quietly when the add button is hidden. Otherwise it logs the item's name and display
    ''' id, then opens the detail dialog modally and disposes it once the dialog closes.
    ''' </summary>
    Private Sub Add_ReceipeD()
        If Tb_AddReceipeD.Visible = False Then Exit Sub
        Log(Tag, "ADD RECEIPE", Txt_Name.Text & " [" & Txt_DisplayId.Text & "]")
        Dim Frm As New Frm_ItemsReceipeAddEditD
        With Frm
            .Text = "Add New " & Me.Text & " Receipe"
            .SourceForm = Me
            .ShowDialog()
            .Dispose()
        End With
    End Sub
    Private Sub delete_ReceipeD()
        ' Needs a current row in both grids. The visibility check comes after the log call, so an
        ' attempt through a hidden button is still logged before the routine returns.
        If Grd_ReceipesM.CurrentCellAddress.Y < 0 Or Grd_ReceipesD.CurrentCellAddress.Y < 0 Then Exit Sub
        Log(Tag, "DELETE RECEIPE", Txt_Name.Text & " [" & Txt_DisplayId.Text & "]")
        If Tb_DeleteReceipeD.Visible = False Then Exit Sub
        Dim cmd As MySqlCommand = New MySqlCommand("delete from items_receipe_d where items_receiped_id=@ReceipeDId", conn)
        ' Cell 0 of a detail row holds items_receiped_id, following the column order that
        ' Grd_ReceipesM_CellEnter uses when it adds rows.
        cmd.Parameters.AddWithValue("@ReceipeDId", Grd_ReceipesD.Rows(Grd_ReceipesD.CurrentCellAddress.Y).Cells(0).Value)
        cmd.ExecuteNonQuery()
        ' The grid row is removed only after the database delete has run. If ExecuteNonQuery
        ' throws, the row stays visible.
        Grd_ReceipesD.Rows.Remove(Grd_ReceipesD.CurrentRow)
    End Sub
    Private Sub edit_ReceipeD()
        If Grd_ReceipesM.CurrentCellAddress.Y < 0 Then Exit Sub
        If Tb_EditReceipeD.Visible = False Then Exit Sub
        Log(Tag, "EDIT RECEIPE", Txt_Name.Text & " [" & Txt_DisplayId.Text & "]")
        Dim Frm As New Frm_ItemsReceipeAddEditD
        With Frm
            .Text = "Edit " & Me.Text & " Receipe"
            .SourceForm = Me
            .ShowDialog()
            ' After the dialog returns, if AddorEdit holds "Add", the current detail row's last
            ' column is set to Inserted. That last column is the edit-status column that CellEnter
            ' fills with Original.
            If AddorEdit = "Add" Then Grd_ReceipesD.Rows(Grd_ReceipesD.CurrentCellAddress.Y).Cells(Grd_ReceipesD.ColumnCount - 1).Value = Detail_EditStatus.Inserted
            .Dispose()
        End With
    End Sub
    Private Sub Grd_ReceipesM_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        ' Skips the reload when there is no current master row or when its id cell converts to 0,
        ' for example on a blank row that has no saved id.
        If Grd_ReceipesM.CurrentCellAddress.Y < 0 Or MyConvertToDecimal(Grd_ReceipesM.Rows(Grd_ReceipesM.CurrentCellAddress.Y).Cells(0).Value) = 0 Then
            Exit Sub
        End If
        Dim cmd As MySqlCommand = New MySqlCommand
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter
        ' Setting RowCount to 0 clears the previous master's details first, so rows from two
        ' recipes are never mixed.
        Grd_ReceipesD.RowCount = 0
        cmd = New MySqlCommand("SELECT items_receipe_d.*, items.item_name, units.unit_name FROM items_receipe_d INNER JOIN items ON items_receipe_d.item_id = items.item_id INNER JOIN units ON items_receipe_d.qty_unitid = units.unit_id WHERE items_receipe_d.items_receipem_id = @ReceipeMId", conn)
        cmd.Parameters.AddWithValue("@ReceipeMId", Grd_ReceipesM.Rows(Grd_ReceipesM.CurrentCellAddress.Y).Cells(0).Value)
        da.SelectCommand = cmd
        da.Fill(ds, "items_receipe_d")
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            Dim dr As DataRow = ds.Tables(0).Rows(i)
            ' Column order is detail id, master id, item id, item name, qty, unit id, unit name,
            ' seq id, then edit status. Other routines read cell 0 as the id and the last column
            ' as the status.
            Grd_ReceipesD.Rows.Add(dr("items_receiped_id"), dr("items_receipem_id"), dr("item_id"), dr("item_name"), dr("qty"), dr("qty_unitid"), dr("unit_name"), dr("seq_id"), Detail_EditStatus.Original)
        Next
        Grd_ReceipesD.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray : Grd_ReceipesD.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        ' Turns off header-click sorting on every column, so rows stay in the order they were
        ' added.
        For Each Col As DataGridViewColumn In Grd_ReceipesD.Columns
            Col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub
#End Region

#Region "Items Recipe M"
    Private Sub Tb_AddReceipeM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Add_ReceipeM()
    End Sub
    Private Sub Tb_DeleteReceipeM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        delete_ReceipeM()
    End Sub
    Private Sub Tb_EditReceipeM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        edit_ReceipeM()
    End Sub
    ''' <summary>
    ''' The visibility gate tests the detail add button Tb_AddReceipeD, not a master button.
    ''' </summary>
    Private Sub Add_ReceipeM()
        If Tb_AddReceipeD.Visible = False Then Exit Sub
        ' Looks up the current user's right row for this voucher type and the 'Add' access type.
        ' The user is matched by the name typed in Connect_to_Application.Txt_Id.
        Dim cmd As MySqlCommand = New MySqlCommand _
       ("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN" & _
      " vouchertype ON rights.module_id = vouchertype.vouchertype_id" & _
      " WHERE (vouchertype.vouchertype_id = @VoucherTypeId)" & _
      " AND (rights.user_id = " & _
    "(select user_id from users where user_name=@UserName)" & _
      " )" &
      " AND (rights.accesstype_id = " & _
     "(select accesstype_id from access_types where accesstype_name='Add'))", conn)
        cmd.Parameters.AddWithValue("@VoucherTypeId", Me.Tag)
        cmd.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        ' ExecuteScalar returns Nothing when no rights row matches, and CInt turns that into 0. So
        ' a user with no row is refused just like one whose right_id is null, which ifnull turns
        ' into 0.
        Dim Xs As Integer = CInt(cmd.ExecuteScalar)
        If Xs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
        Else
            Log(Tag, "ADD RECEIPE", "")
            Dim Frm As New Frm_ItemsReceipeAddEditM
            With Frm
                .Text = "Add New " & Me.Text & " Receipe"
                .SourceForm = Me
                .ShowDialog()
                .Dispose()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Deletion needs a current master row, a visible detail delete button and a 'Delete' right row
    ''' for this user and voucher type.
    ''' </summary>
    Private Sub delete_ReceipeM()
        If Grd_ReceipesM.CurrentCellAddress.Y < 0 Then Exit Sub
        If Tb_DeleteReceipeD.Visible = False Then Exit Sub
        Dim cmd As MySqlCommand = New MySqlCommand _
        ("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN" & _
       " vouchertype ON rights.module_id = vouchertype.vouchertype_id" & _
       " WHERE (vouchertype.vouchertype_id = @VoucherTypeId)" & _
       " AND (rights.user_id = " & _
     "(select user_id from users where user_name=@UserName)" & _
       " )" &
       " AND (rights.accesstype_id = " & _
      "(select accesstype_id from access_types where accesstype_name='Delete'))", conn)
        cmd.Parameters.AddWithValue("@VoucherTypeId", Me.Tag)
        cmd.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        Dim Xs As Integer = CInt(cmd.ExecuteScalar)
        If Xs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
        Else
            Log(Tag, "DELETE RECEIPE", "")
            ' Removes the master row first and then every detail row that carries the same
            ' items_receipem_id, both read from cell 0 of the current master row. The two
            ' statements run separately with no transaction around them.
            cmd = New MySqlCommand("delete from items_receipe_m where items_receipem_id=@ReceipeMId", conn)
            cmd.Parameters.AddWithValue("@ReceipeMId", Grd_ReceipesM.Rows(Grd_ReceipesM.CurrentCellAddress.Y).Cells(0).Value)
            cmd.ExecuteNonQuery()
            cmd = New MySqlCommand("delete from items_receipe_d where items_receipem_id=@ReceipeMId", conn)
            cmd.Parameters.AddWithValue("@ReceipeMId", Grd_ReceipesM.Rows(Grd_ReceipesM.CurrentCellAddress.Y).Cells(0).Value)
            cmd.ExecuteNonQuery()
            Grd_ReceipesM.Rows.Remove(Grd_ReceipesM.CurrentRow)
        End If

    End Sub
    ''' <summary>
    ''' Same rights check as add and delete, but for the 'Edit' access type. The dialog is opened
    ''' with the same SourceForm hand-off used for adding.
    ''' </summary>
    Private Sub edit_ReceipeM()
        If Grd_ReceipesM.CurrentCellAddress.Y < 0 Then Exit Sub
        If Tb_EditReceipeD.Visible = False Then Exit Sub
        Dim cmd As MySqlCommand = New MySqlCommand _
      ("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN" & _
     " vouchertype ON rights.module_id = vouchertype.vouchertype_id" & _
     " WHERE (vouchertype.vouchertype_id = @VoucherTypeId)" & _
     " AND (rights.user_id = " & _
    "(select user_id from users where user_name=@UserName)" & _
     " )" &
     " AND (rights.accesstype_id = " & _
    "(select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        cmd.Parameters.AddWithValue("@VoucherTypeId", Me.Tag)
        cmd.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        Dim Xs As Integer = CInt(cmd.ExecuteScalar)
        If Xs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
        Else
            Log(Tag, "EDIT RECEIPE", "")
            Dim Frm As New Frm_ItemsReceipeAddEditM
            With Frm
                .Text = "Edit " & Me.Text & " Receipe"
                .SourceForm = Me
                .ShowDialog()
                .Dispose()
            End With
        End If

    End Sub
#End Region

#Region "Setup Tab"

    ''' <summary>
    ''' Saves the chosen ledger account into vouchertype_item for this voucher type, fiscal year and
    ''' company. If either combo lacks a numeric selection, nothing is written.
    ''' </summary>
    Private Sub SlcMultiCombo_LedgerAccount_AfterSelectEvent()
        If Not IsNumeric(Cmb_Companies.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        Dim cmd As MySqlCommand = New MySqlCommand("update vouchertype_item set LedgerAcc_CoaId= @CoaId" _
        & " where vouchertype_id=@VoucherTypeId" _
        & " and FiscalYear_Id=@FiscalYearId" _
        & " and Company_Id=@CompanyId" _
        , conn)
        ' The picker's MyId goes through MyConvertToDecimal before being bound as the account id.
        cmd.Parameters.AddWithValue("@CoaId", MyConvertToDecimal(SlcMultiCombo_LedgerAccount.MyId))
        cmd.Parameters.AddWithValue("@VoucherTypeId", Tag)
        cmd.Parameters.AddWithValue("@FiscalYearId", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@CompanyId", Cmb_Companies.SelectedValue)
        cmd.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Lists postable accounts whose vouchertype_id equals Coa_VouchertypeId, not this form's Tag,
    ''' filtered by company, fiscal year and the typed name with apostrophes removed.
    ''' </summary>
    Private Sub SlcMultiCombo_LedgerAccount_Dropdown()
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Companies.SelectedValue) Then Exit Sub
        Dim cmd As MySqlCommand = New MySqlCommand( _
       "SELECT coa_id as 'Id', coa_name as Name" _
            & " FROM coa" _
            & " WHERE vouchertype_id=@CoaVoucherTypeId" _
            & " and coa.companies_id=@CompanyId" _
            & " and coa.fiscalyear_id=@FiscalYearId" _
            & " and coa_name like @CoaName and ispostable=1 order by coa_name", conn)
        cmd.Parameters.AddWithValue("@CoaVoucherTypeId", Coa_VouchertypeId)
        cmd.Parameters.AddWithValue("@CompanyId", Cmb_Companies.SelectedValue)
        cmd.Parameters.AddWithValue("@FiscalYearId", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@CoaName", "%" & Replace(SlcMultiCombo_LedgerAccount.MyText, "'", "") & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_LedgerAccount.Table = dt
        ' DisplayMember is given in lowercase as "id" while the query aliases the column as 'Id'.
        ' ColumnsToDisplay uses "Id".
        SlcMultiCombo_LedgerAccount.DisplayMember = "id"
        SlcMultiCombo_LedgerAccount.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub
    ''' <summary>
    ''' Mirrors the ledger-account update, but writes ContraCapitalCoa_Id on the same
    ''' vouchertype_item row.
    ''' </summary>
    Private Sub SlcMultiCombo_ContraCapitalAccount_AfterSelectEvent()
        If Not IsNumeric(Cmb_Companies.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        Dim cmd As MySqlCommand = New MySqlCommand("update vouchertype_item set ContraCapitalCoa_Id= @CoaId" _
        & " where vouchertype_id=@VoucherTypeId" _
        & " and FiscalYear_Id=@FiscalYearId" _
        & " and Company_Id=@CompanyId" _
        , conn)
        cmd.Parameters.AddWithValue("@CoaId", MyConvertToDecimal(SlcMultiCombo_ContraCapitalAccount.MyId))
        cmd.Parameters.AddWithValue("@VoucherTypeId", Tag)
        cmd.Parameters.AddWithValue("@FiscalYearId", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@CompanyId", Cmb_Companies.SelectedValue)
        cmd.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Same account search as the ledger picker, feeding the contra-capital picker. Apostrophes are
    ''' dropped from the search text here, whereas the head-of-account search turns them into
    ''' backticks.
    ''' </summary>
    Private Sub SlcMultiCombo_ContraCapitalAccount_Dropdown()
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Companies.SelectedValue) Then Exit Sub
        Dim cmd As MySqlCommand = New MySqlCommand( _
       "SELECT coa_id as 'Id', coa_name as Name" _
            & " FROM coa" _
            & " WHERE vouchertype_id=@CoaVoucherTypeId" _
            & " and coa.companies_id=@CompanyId" _
            & " and coa.fiscalyear_id=@FiscalYearId" _
            & " and coa_name like @CoaName and ispostable=1 order by coa_name", conn)
        cmd.Parameters.AddWithValue("@CoaVoucherTypeId", Coa_VouchertypeId)
        cmd.Parameters.AddWithValue("@CompanyId", Cmb_Companies.SelectedValue)
        cmd.Parameters.AddWithValue("@FiscalYearId", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@CoaName", "%" & Replace(SlcMultiCombo_ContraCapitalAccount.MyText, "'", "") & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_ContraCapitalAccount.Table = dt
        SlcMultiCombo_ContraCapitalAccount.DisplayMember = "id"
        SlcMultiCombo_ContraCapitalAccount.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

#End Region

    ''' <summary>
    ''' Switches keyboard input to the installed language at UrduLanguageIndex while the Urdu name
    ''' box has focus.
    ''' </summary>
    Private Sub Txt_NameUrdu_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        InputLanguage.CurrentInputLanguage = _
           InputLanguage.InstalledInputLanguages.Item(UrduLanguageIndex)
    End Sub
    ''' <summary>
    ''' Restores input to index 0 of the installed input languages when the box loses focus. This is
    ''' the first installed language, not necessarily the one active before focus.
    ''' </summary>
    Private Sub Txt_NameUrdu_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        InputLanguage.CurrentInputLanguage = _
          InputLanguage.InstalledInputLanguages.Item(0)
    End Sub
    ''' <summary>
    ''' Account finder for postable accounts of Coa_VouchertypeId in the selected fiscal year and
    ''' company. Unlike the setup-tab pickers, this query has no ORDER BY.
    ''' </summary>
    Private Sub SlcMultiCombo_CoaFind_Dropdown()
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Companies.SelectedValue) Then Exit Sub
        Dim cmd As MySqlCommand = New MySqlCommand( _
       "SELECT coa.coa_id as 'Id', coa.coa_name 'Name'" _
            & " FROM coa" _
            & " WHERE vouchertype_id=@CoaVoucherTypeId" _
            & " and (coa.ispostable = 1) AND (coa.fiscalyear_id= @FiscalYearId" _
            & ") AND (coa.companies_id = @CompanyId" _
            & ") and (coa.coa_name like @CoaName" _
            & ")", conn)
        cmd.Parameters.AddWithValue("@CoaVoucherTypeId", Coa_VouchertypeId)
        cmd.Parameters.AddWithValue("@FiscalYearId", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@CompanyId", Cmb_Companies.SelectedValue)
        cmd.Parameters.AddWithValue("@CoaName", "%" & Replace(SlcMultiCombo_CoaFind.MyText, "'", "") & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_CoaFind.Table = dt
        SlcMultiCombo_CoaFind.DisplayMember = "Id"
        SlcMultiCombo_CoaFind.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub
    ''' <summary>
    ''' Defaults the discounted price to the MRP only when the discounted price converts to 0. For
    ''' example, MRP 150 with a blank discount becomes 150, but an existing 120 is kept.
    ''' </summary>
    Private Sub Txt_MRP_LostFocus(sender As Object, e As System.EventArgs)
        If MyConvertToDecimal(Txt_DiscountedPrice.Text) = 0 Then Txt_DiscountedPrice.Text = Txt_MRP.Text
    End Sub
    Private Sub Tb_ActionChangeHead_Click(sender As Object, e As System.EventArgs)
        ' Logs that this tab was chosen; the handler does nothing else.
        Log(Tag, "TAB CHANGE-HEAD SELECTED", "")
    End Sub
    ''' <summary>
    ''' The tab Enter handlers below only write a log line for the tab that was entered.
    ''' </summary>
    Private Sub Tab_mainEntry_Enter(sender As System.Object, e As System.EventArgs)
        Log(Tag, "ENTRY TAB SELECTED", "")

    End Sub
    Private Sub Tab_mainStatus_Enter(sender As System.Object, e As System.EventArgs)
        Log(Tag, "TAB STATUS SELECTED", "")
    End Sub
    Private Sub Tab_OpeningBalance_Enter(sender As System.Object, e As System.EventArgs)
        Log(Tag, "TAB OPENING BALANCE SELECTED", "")

    End Sub

    Private Sub Tab_Options_Enter(sender As System.Object, e As System.EventArgs)
        Log(Tag, "TAB OPTIONS SELECTED", "")
    End Sub

    Private Sub Tab_Receipes_Enter(sender As System.Object, e As System.EventArgs)
        Log(Tag, "TAB RECEIPE SELECTED", "")
    End Sub

    ''' <summary>
    ''' This is the only tab handler here bound with a Handles clause.
    ''' </summary>
    Private Sub Tab_Setup_Enter(sender As System.Object, e As System.EventArgs) Handles Tab_Setup.Enter
        Log(Tag, "TAB SETUP SELECTED", "")
    End Sub

    ''' <summary>
    ''' Delegates to Add_Itemsd_ProcessMapping, which is declared elsewhere in the class.
    ''' </summary>
    Private Sub Tb_AddProcessMapping_Click(sender As System.Object, e As System.EventArgs)
        Add_Itemsd_ProcessMapping()
    End Sub
End Class
