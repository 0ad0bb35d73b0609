' Builds dashboard tiles and manages the dashboard panel records shown in Grd_Details. The Add and
' Edit buttons swap the panel grid for a settings editor and record the mode in AddorEditPanel.
' Save reads that mode to choose an insert or an update on the dashboard table, reloads the grid
' and restores the normal view through the revert handler. Editing reloads the row's chosen items,
' stored as a comma-separated id list, from the lookup table that matches the panel type, using
' IdList to keep only numeric ids. The item grid's columns come from
' Cmb_PanelType_SelectedIndexChanged, so that handler must run before rows are added.
Imports MySql.Data.MySqlClient
Imports iGreen.Controls.uControls.uLabelX
Partial Public Class Frm_DashBoard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds an auto-sized picture box to the given flow panel, loading the image file from the
    ''' application's startup folder and copying its anchor from Lbl_MenuItemName.
    ''' </summary>
    Private Sub Draw_Tile_Picture(ByVal MyParent As FlowLayoutPanel)
        Dim Tile As New PictureBox
        Tile.Parent = MyParent
        Tile.Anchor = Lbl_MenuItemName.Anchor
        Tile.SizeMode = PictureBoxSizeMode.AutoSize
        Tile.ImageLocation = Application.StartupPath & "\dornemex2.jpg"
        Tile.Visible = True
    End Sub
    ''' <summary>
    ''' Builds one menu tile: a coloured panel of size Sz holding a label of the same size at its
    ''' top-left corner, so a click anywhere on the tile lands on the label.
    ''' </summary>
    Private Sub Draw_Tile_MenuItem(ByVal MenuItem_Id As Decimal, ByVal MenuItem_name As String, ByVal MyParent As FlowLayoutPanel, ByVal Sz As Size, ByVal BGcolor As String, ByVal FGcolor As String)
        Dim Tile_panel As New Panel
        Tile_panel.Parent = MyParent
        Tile_panel.Size = Sz
        ' The colour strings are implicitly converted to Integer ARGB values; for example "-1"
        ' gives opaque white, and a non-numeric string fails the conversion.
        Tile_panel.BackColor = Drawing.Color.FromArgb(BGcolor)
        Tile_panel.ForeColor = Drawing.Color.FromArgb(FGcolor)
        Tile_panel.Visible = True

        Dim Tile As New Label
        Tile.Parent = Tile_panel
        Tile.Height = Sz.Height
        Tile.Width = Sz.Width
        Tile.Top = 0
        Tile.Left = 0
        Tile.Font = Lbl_MenuItemName.Font
        Tile.TextAlign = ContentAlignment.TopLeft
        Tile.Text = MenuItem_name
        ' The id kept in Tag is what MenuTile_Click hands to Open_Voucher.
        Tile.Tag = MenuItem_Id
        Tile.AutoSize = False
        Tile.Visible = True
        Tile.Cursor = Cursors.Hand
        AddHandler Tile.Click, AddressOf MenuTile_Click

    End Sub

    Private Sub MenuTile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Tag is read late-bound from the sender, so this handler expects the labels built by
        ' Draw_Tile_MenuItem.
        Open_Voucher(sender.tag)
    End Sub

    ''' <summary>
    ''' Switches to the settings editor with cleared colour tags and zeroed size and refresh boxes,
    ''' so Save builds a new row from defaults.
    ''' </summary>
    Private Sub Tb_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_AddPanel.Click
        Tb_AddDeleteEditPanel.Visible = False
        Tlp_RevertSavePanel.Visible = True
        Grd_Details.Visible = False
        Panel_Settings_AddEdit.Visible = True
        Cmd_PanelBGcolor.Tag = 0
        Cmd_PanelFGcolor.Tag = 0
        Cmd_TileBGcolor.Tag = 0
        Cmd_TileFGcolor.Tag = 0
        Txt_TileHeight.Text = 0
        Txt_TileWidth.Text = 0
        Txt_RefreshTime.Text = 0
        ' Save matches this exact string to pick the insert branch.
        AddorEditPanel = "AddPanel"
    End Sub


    Private Sub Tb_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_DeletePanel.Click
        Dim msg As Integer = MsgBox("Are you sure?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If msg = vbYes Then

            ' The database row is deleted first, keyed on dashboard_id in column 0, and the grid
            ' row is removed only if that call returns.
            Common.ExecuteQuery("delete from dashboard where dashboard_id=" & Grd_Details.Rows(Grd_Details.CurrentCellAddress.Y).Cells(0).Value)
            Grd_Details.Rows.Remove(Grd_Details.CurrentRow)
        End If
    End Sub

    Private Sub Tb_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_EditPanel.Click
        Tb_AddDeleteEditPanel.Visible = False
        Tlp_RevertSavePanel.Visible = True

        Grd_Details.Visible = False
        Panel_Settings_AddEdit.Visible = True
        ' Row layout used here: 1 period, 3 panel, 5 panel type, 6 panel type name, 7 item id
        ' list, 8 and 9 tile colours, 10 and 11 tile size, 12 refresh time, 13 location, 15 and 16
        ' panel colours, 17 active flag.
        ShowComboText(Cmb_Period, Grd_Details.Rows(Grd_Details.CurrentCellAddress.Y).Cells(1).Value)
        ShowComboText(Cmb_Panel, Grd_Details.Rows(Grd_Details.CurrentCellAddress.Y).Cells(3).Value)
        ShowComboText(Cmb_PanelType, Grd_Details.Rows(Grd_Details.CurrentCellAddress.Y).Cells(5).Value)
        ' An explicit call rebuilds the item grid's four columns even when the type combo's
        ' selection did not change, so the rows added below have columns to fill.
        Cmb_PanelType_SelectedIndexChanged(Me, e)
        Cmd_TileBGcolor.Tag = Grd_Details.Rows(Grd_Details.CurrentCellAddress.Y).Cells(8).Value
        Cmd_TileFGcolor.Tag = Grd_Details.Rows(Grd_Details.CurrentCellAddress.Y).Cells(9).Value
        Txt_TileHeight.Text = Grd_Details.Rows(Grd_Details.CurrentCellAddress.Y).Cells(10).Value
        Txt_TileWidth.Text = Grd_Details.Rows(Grd_Details.CurrentCellAddress.Y).Cells(11).Value
        Txt_RefreshTime.Text = Grd_Details.Rows(Grd_Details.CurrentCellAddress.Y).Cells(12).Value
        ShowComboText(Cmb_Location, Grd_Details.Rows(Grd_Details.CurrentCellAddress.Y).Cells(13).Value)
        Cmd_PanelBGcolor.Tag = Grd_Details.Rows(Grd_Details.CurrentCellAddress.Y).Cells(15).Value
        Cmd_PanelFGcolor.Tag = Grd_Details.Rows(Grd_Details.CurrentCellAddress.Y).Cells(16).Value
        Cmb_Active.Text = Grd_Details.Rows(Grd_Details.CurrentCellAddress.Y).Cells(17).Value
        AddorEditPanel = "EditPanel"

        Dim dtSet As DataSet
        Dim i As Integer
        ' The item source is chosen by the panel type name in column 6, not by the id in column 5.
        Select Case Grd_Details.Rows(Grd_Details.CurrentCellAddress.Y).Cells(6).Value
            Case "Account Balance", "Account Balance with Debit & Credit Transactions", "Account Balance on Grid", "Account Balance on Grid (Detailed)", "Account Trans on Grid"
                Tlp_Settings_Items_AddEdit.Visible = True
                With Grd_ItemSelected
                    .RowCount = 0
                    ' An empty id list skips the query and leaves the item grid empty.
                    If Grd_Details.Rows(Grd_Details.CurrentCellAddress.Y).Cells(7).Value <> "" Then
                        ' IdList lets only numeric tokens into the IN clause, e.g. "12, 7,x"
                        ' becomes "12,7". Rows are limited to the current company, fiscal year and
                        ' account voucher types.
                        dtSet = MyDataSet("SELECT coa.coa_id as 'Id', coa.coa_name as Name, Class.coa_name as Head, coa_type.coatype_name as Category FROM coa left outer join coa class on coa.head_coaid=class.coa_id inner join coa_type on coa.coatype_id=coa_type.coatype_id WHERE coa.VoucherType_Id in (" & CoaVoucherType_Id & ") and coa.companies_id=" & Lbl_Company.Tag & " and coa.fiscalyear_id=" & Lbl_FiscalYear.Tag & " and coa.coa_id in (" & IdList(Grd_Details.Rows(Grd_Details.CurrentCellAddress.Y).Cells(7).Value) & ") order by coa_type.coatype_name, Class.coa_name,coa.coa_name ", "coa")
                        For i = 0 To dtSet.Tables(0).Rows.Count - 1
                            .Rows.Add(dtSet.Tables(0).Rows(i).Item("Id"), dtSet.Tables(0).Rows(i).Item("Name"), dtSet.Tables(0).Rows(i).Item("Head"), dtSet.Tables(0).Rows(i).Item("Category"))
                        Next
                    End If
                End With
            Case "Stock Balance", "Stock Balance on Grid"
                Tlp_Settings_Items_AddEdit.Visible = True
                With Grd_ItemSelected
                    .RowCount = 0
                    If Grd_Details.Rows(Grd_Details.CurrentCellAddress.Y).Cells(7).Value <> "" Then

                        ' Items work like accounts, but the category comes from customer_type
                        ' through itemscategory_id.
                        dtSet = MyDataSet("SELECT items.item_id as 'Id', items.item_name as Name, Class.item_name as Head, customer_type.customertype_name as Category FROM items left outer join items class on items.head_Itemid=class.item_id inner join customer_type on items.itemscategory_id=customer_type.customertype_id WHERE items.VoucherType_Id in (" & ItemVoucherType_Id & ") and items.companies_id=" & Lbl_Company.Tag & " and items.fiscalyear_id=" & Lbl_FiscalYear.Tag & " and items.item_id in (" & IdList(Grd_Details.Rows(Grd_Details.CurrentCellAddress.Y).Cells(7).Value) & ") order by customer_type.customertype_name, Class.item_name,items.item_name ", "items")
                        For i = 0 To dtSet.Tables(0).Rows.Count - 1
                            .Rows.Add(dtSet.Tables(0).Rows(i).Item("Id"), dtSet.Tables(0).Rows(i).Item("Name"), dtSet.Tables(0).Rows(i).Item("Head"), dtSet.Tables(0).Rows(i).Item("Category"))
                        Next
                    End If
                End With
            ' Menu and Picture panels take no item list, so the selector is hidden and emptied.
            Case "Menu"
                Tlp_Settings_Items_AddEdit.Visible = False
                With Grd_ItemSelected
                    .RowCount = 0
                End With
            Case "Menu (Selected)", "Linked Doc on Grid", "Doc on Grid", "Docs on Grid (all)", "Parties Payments/Receipts on Grid"
                Tlp_Settings_Items_AddEdit.Visible = True
                With Grd_ItemSelected
                    .RowCount = 0
                    If Grd_Details.Rows(Grd_Details.CurrentCellAddress.Y).Cells(7).Value <> "" Then

                        ' Only top-level voucher types (head_vouchertypeid = 0) on which the user
                        ' in the login box has access type 6 are returned, and the menu type name
                        ' fills both Head and Category.
                        dtSet = MyDataSet("SELECT vouchertype.vouchertype_id as 'Id', vouchertype.vouchertype_name as Name, menu_type.menutype_name as Head, menu_type.menutype_name as Category   FROM    vouchertype INNER JOIN rights  ON vouchertype.vouchertype_id = rights.module_id INNER JOIN menu_type ON vouchertype.MenuType_Id = menu_type.menutype_id INNER JOIN users ON rights.user_id = users.user_id where (rights.accesstype_id = 6) AND (users.user_name = '" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') and vouchertype.head_vouchertypeid=0 and vouchertype.vouchertype_id in (" & IdList(Grd_Details.Rows(Grd_Details.CurrentCellAddress.Y).Cells(7).Value) & ") order by vouchertype.seq_id", "vouchertype")
                        For i = 0 To dtSet.Tables(0).Rows.Count - 1
                            .Rows.Add(dtSet.Tables(0).Rows(i).Item("Id"), dtSet.Tables(0).Rows(i).Item("Name"), dtSet.Tables(0).Rows(i).Item("Head"), dtSet.Tables(0).Rows(i).Item("Category"))
                        Next
                    End If
                End With
            Case "Picture"
                Tlp_Settings_Items_AddEdit.Visible = False
                With Grd_ItemSelected
                    .RowCount = 0
                End With
        End Select
    End Sub

    Private Sub Grd_Details_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grd_Details.DoubleClick
        ' Double-clicking a panel row opens it for editing through the same path as the Edit
        ' button.
        Tb_Edit_Click(Grd_Details, e)
    End Sub

    ''' <summary>
    ''' Restores the grid view by visibility alone, leaving the editor fields as they are; Save also
    ''' calls it to close the editor.
    ''' </summary>
    Private Sub Cmd_RevertPanelEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_RevertPanel.Click
        Tb_AddDeleteEditPanel.Visible = True
        Tlp_RevertSavePanel.Visible = False
        Grd_Details.Visible = True
        Panel_Settings_AddEdit.Visible = False
    End Sub

    Private Sub Cmd_SavePanelEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_SavePanel.Click
        Dim CommStr As String = ""
        ' Joins column 0 of each selected item into one list, e.g. ids 12, 7 and 30 give
        ' "12,7,30"; it is saved as the Tile_Id string that Edit later reads from column 7.
        For i As Integer = 0 To Grd_ItemSelected.Rows.Count - 1
            CommStr = CommStr & IIf(Len(CommStr) = 0, "", ",") & Grd_ItemSelected.Rows(i).Cells(0).Value
        Next
        Select Case AddorEditPanel
            Case "AddPanel"
                ' A non-numeric location becomes 0, Active is 1 only for "Yes", and seq_id is the
                ' grid's row count minus one, e.g. 5 rows give 4.
                ExecuteQuery("insert into dashboard (Vouchertype_Id,FiscalYear_Id,Company_Id,Owner_Id,Panel_Id,Panel_TypeId,Panel_PeriodId,Tile_Id,Tile_BG_Color,Tile_FG_Color,Tile_Height,Tile_Width,Refresh_Time,location_id,Panel_BG_Color,Panel_FG_Color,Active,seq_id) values (" & Me.Tag & "," & Lbl_FiscalYear.Tag & "," & Lbl_Company.Tag & "," & CurrentUser_Id & "," & Cmb_Panel.SelectedValue & "," & Cmb_PanelType.SelectedValue & "," & Cmb_Period.SelectedValue & ",'" & MySqlHelper.EscapeString(CommStr) & "'" & "," & Cmd_TileBGcolor.Tag & "," & Cmd_TileFGcolor.Tag & "," & MyConvertToDecimal(Txt_TileHeight.Text) & "," & MyConvertToDecimal(Txt_TileWidth.Text) & "," & MyConvertToDecimal(Txt_RefreshTime.Text) & "," & IIf(IsNumeric(Cmb_Location.SelectedValue) = True, Cmb_Location.SelectedValue, 0) & "," & Cmd_PanelBGcolor.Tag & "," & Cmd_PanelFGcolor.Tag & "," & IIf(Cmb_Active.Text = "Yes", 1, 0) & "," & Grd_Details.RowCount - 1 & ")")

            Case "EditPanel"
                ' Updates the row whose dashboard_id is in the current grid row, so that row must
                ' still be selected. Owner, company, fiscal year, voucher type and seq_id stay
                ' unchanged.
                ExecuteQuery("update dashboard set Panel_Id=" & Cmb_Panel.SelectedValue & ",Panel_TypeId= " & Cmb_PanelType.SelectedValue & ",Panel_PeriodId= " & Cmb_Period.SelectedValue & ",Tile_Id='" & MySqlHelper.EscapeString(CommStr) & "'" & ",Tile_BG_Color= " & Cmd_TileBGcolor.Tag & ",Tile_FG_Color= " & Cmd_TileFGcolor.Tag & ",Tile_Height= " & MyConvertToDecimal(Txt_TileHeight.Text) & ",Tile_Width= " & MyConvertToDecimal(Txt_TileWidth.Text) & ",location_Id= " & IIf(IsNumeric(Cmb_Location.SelectedValue) = True, Cmb_Location.SelectedValue, 0) & ",Panel_BG_Color= " & Cmd_PanelBGcolor.Tag & ",Panel_FG_Color= " & Cmd_PanelFGcolor.Tag & ",Active= " & IIf(Cmb_Active.Text = "Yes", 1, 0) & ",Refresh_Time=" & MyConvertToDecimal(Txt_RefreshTime.Text) & " where dashboard_id=" & Grd_Details.Rows(Grd_Details.CurrentCellAddress.Y).Cells(0).Value)
        End Select
        ' Rows are cleared before fill_Grid_PanelDetail reloads them so the saved change replaces
        ' the old list.
        Grd_Details.RowCount = 0
        fill_Grid_PanelDetail()
        Cmd_RevertPanelEntry_Click(Me, e)

    End Sub

    ''' <summary>
    ''' Turns a stored comma-separated value into a list of numeric ids for an SQL IN clause,
    ''' dropping tokens that do not parse as decimals.
    ''' </summary>
    Private Function IdList(ByVal Ids As Object) As String
        Dim Parts As New System.Collections.Generic.List(Of String)
        Dim Id As Decimal
        ' Convert.ToString gives an empty string for Nothing or DBNull, which yields one empty
        ' token that fails the parse.
        For Each Part As String In Convert.ToString(Ids).Split(","c)
            If Decimal.TryParse(Part.Trim(), System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.InvariantCulture, Id) Then
                ' Invariant culture keeps a decimal point instead of a local comma, which would
                ' split the list; "12.50" stays "12.50".
                Parts.Add(Id.ToString(System.Globalization.CultureInfo.InvariantCulture))
            End If
        Next
        ' With no valid id the result is "NULL", so "in (NULL)" stays valid SQL and matches no
        ' rows.
        If Parts.Count = 0 Then Return "NULL"
        Return String.Join(",", Parts)
    End Function

    ''' <summary>
    ''' Rebuilds the item grid for a new panel type: id, Name, Class and Category columns in that
    ''' order, with id at index 0 because Save reads it from there.
    ''' </summary>
    Private Sub Cmb_PanelType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_PanelType.SelectedIndexChanged
        Tlp_Settings_Items_AddEdit.Visible = True

        With Grd_ItemSelected
            .AllowUserToResizeColumns = True
            .AllowUserToOrderColumns = False
            .RowHeadersVisible = False
            ' Setting ColumnCount to zero drops the old columns and their rows before the new set
            ' is created.
            .ColumnCount = 0
            CreateTextBoxCol(Grd_ItemSelected, "id", False, 0)
            CreateTextBoxCol(Grd_ItemSelected, "Name", True, 0)
            CreateTextBoxCol(Grd_ItemSelected, "Class", True, 0)
            CreateTextBoxCol(Grd_ItemSelected, "Category", True, 0)
            .RowCount = 0
            .AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
        End With
    End Sub

End Class
