Imports MySql.Data.MySqlClient

Partial Public Class Frm_Items3
    Inherits System.Windows.Forms.Form

    ' Members the other pieces call and no piece holds: the company and year lists, the item list
    ' (Ds_Coa) and its tree, adding, editing and deleting an item, its units, the barcode find,
    ' the stock ledger of one location and the upload of an item.

    Private Sub Cmb_Companies_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Companies.DropDown
        FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub

    Private Sub Cmb_FiscalYear_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.DropDown
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub

    ''' <summary>The items of this screen (voucher type, company, year) into Ds_Coa, which Fill_All reads.</summary>
    Private Sub Fill_Ds_Coa()
        Dim cmd As New MySqlCommand("SELECT items.item_id, items.display_id, items.item_name, items.head_Itemid, items.ispostable FROM items " &
                                    "WHERE items.VoucherType_Id=@vouchertype_id and items.companies_id=@companies_id and items.fiscalyear_id=@fiscalyear_id ORDER BY items.item_name", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Vouchertype_id)
        cmd.Parameters.AddWithValue("@companies_id", Cmb_Companies.SelectedValue)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        Ds_Coa = New DataSet
        Dim Da As New MySqlDataAdapter(cmd)
        Da.Fill(Ds_Coa, "items")
    End Sub

    ''' <summary>Loads the item list without the tree and shows the last item.</summary>
    Private Sub Load_Data()
        If Not IsNumeric(Cmb_Companies.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        Fill_Ds_Coa()
        RowPosition = Ds_Coa.Tables(0).DefaultView.Count - 1
        Fill_All(0, RowPosition, 0)
    End Sub

    ''' <summary>
    ''' Fills the tree of heads and items: the items without a head at the top, each item under
    ''' its head_Itemid. A node's key is "C" and the item id, its text the name and display id.
    ''' </summary>
    Public Sub fill_treeview()
        Dim cmd_rights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmd_rights.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd_rights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim User_rights As Integer = cmd_rights.ExecuteScalar
        If User_rights = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Exit Sub
        Log(Me.Tag, "REFRESH", "")
        Me.Cursor = Cursors.AppStarting
        Tvw_COA.Nodes.Clear()
        Fill_Ds_Coa()
        Fill_Node(Tvw_COA.Nodes, 0)
        Tvw_COA.CollapseAll()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Fill_Node(ByVal Nodes As TreeNodeCollection, ByVal Head_ItemId As Long)
        For Each Row As DataRow In Ds_Coa.Tables(0).Select("head_Itemid=" & Head_ItemId, "item_name")
            If Cmd_Refresh.Text = "&Refresh" Then Exit For
            Dim Node As TreeNode = Nodes.Add("C" & Row("item_id"), Row("item_name") & " (" & Row("display_id") & ")")
            If Row("ispostable") = 0 Then Fill_Node(Node.Nodes, Row("item_id"))
        Next
    End Sub

    ''' <summary>Shows the item of the selected node.</summary>
    Private Sub Tvw_COA_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tvw_COA.AfterSelect
        If Tvw_COA.SelectedNode Is Nothing Or Ds_Coa Is Nothing Then Exit Sub
        If AddorEdit = "Add" Or AddorEdit = "Edit" Then Exit Sub
        ' Until Shown has filled the lists Fill_All picks from (the size sets last) nothing is shown:
        ' Mono's tree selects its first node as soon as Shown focuses it.
        If Cmb_Sizes.DataSource Is Nothing Then Exit Sub
        Dim Item_Id As Long = MyConvertToDecimal(Mid(Tvw_COA.SelectedNode.Name, 2))
        If Ds_Coa.Tables(0).Select("item_id=" & Item_Id).Length = 0 Then Fill_Ds_Coa()
        Fill_All(Item_Id, 0, 0)
        Fill_ItemCategory()
    End Sub

    Private Sub Tb_Add_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Add.Click
        AddNewRecord()
    End Sub

    Private Sub Tb_Edit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Edit.Click
        Edit_Items()
    End Sub

    Private Sub Tb_Delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Delete.Click
        Delete_Items()
    End Sub

    Private Sub Tb_Find_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Find.Click
        Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainList")
    End Sub

    Private Function HasRight(ByVal AccessType As String) As Boolean
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name=@accesstype_name))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        cmd.Parameters.AddWithValue("@accesstype_name", AccessType)
        Dim rdr As Integer = cmd.ExecuteScalar
        If rdr = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
        Return rdr <> 0
    End Function

    ''' <summary>
    ''' A blank item under the selected head (the head picker takes the selected node when that
    ''' is a head); save_Items inserts it.
    ''' </summary>
    ''' <summary>The node selected when Add was pressed; revert_Items selects it again.</summary>
    Private Node_BeforeAdd As TreeNode

    Private Sub AddNewRecord()
        If Not HasRight("Add") Then Exit Sub
        If Cmb_FiscalYear.Text = "" Or Cmb_Companies.Text = "" Then Exit Sub
        Log(Me.Tag, "ADD", "")
        Node_BeforeAdd = Tvw_COA.SelectedNode
        If Tab_Main.SelectedTab IsNot Tab_Main.TabPages("Tab_mainEntry") Then Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")
        Dim HeadId As Long = 0
        Dim HeadName As String = ""
        If Tvw_COA.SelectedNode IsNot Nothing Then
            Dim Rows() As DataRow = Ds_Coa.Tables(0).Select("item_id=" & MyConvertToDecimal(Mid(Tvw_COA.SelectedNode.Name, 2)))
            If Rows.Length > 0 Then
                If Rows(0)("ispostable") = 0 Then
                    HeadId = Rows(0)("item_id") : HeadName = Rows(0)("item_name")
                ElseIf Tvw_COA.SelectedNode.Parent IsNot Nothing Then
                    Tvw_COA.SelectedNode = Tvw_COA.SelectedNode.Parent
                    HeadId = MyConvertToDecimal(Mid(Tvw_COA.SelectedNode.Name, 2))
                    HeadName = Ds_Coa.Tables(0).Select("item_id=" & HeadId)(0)("item_name")
                Else
                    Tvw_COA.SelectedNode = Nothing
                End If
            End If
        End If
        AddorEdit = "Add"
        Blank_All()
        ' The sizes of the size set shown, for the new item's size prices.
        If size_visible = 1 Then Cmb_Sizes_SelectedValueChanged(Cmb_Sizes, EventArgs.Empty)
        Txt_ItemId.Text = 0
        SlcMultiCombo_HeadOfAccount.MyId = HeadId
        SlcMultiCombo_HeadOfAccount.MyText = HeadName
        Cmb_IsPostable.SelectedIndex = 1
        Txt_Multiplier1.Text = 1
        Tlp0.Visible = True
        Tlp1.Visible = True
        Tlp2.Visible = True
        Tlp_Units.Visible = IIf(UnitInArticle_Visible = 1, True, False)
        Tlp_Sizes.Visible = IIf(size_visible = 1, True, False)
        dispose_ROPanel()
        SetRecordStatus("unlock")
        Txt_Name.Focus()
    End Sub

    Private Sub Edit_Items()
        If Not HasRight("Edit") Then Exit Sub
        If MyConvertToDecimal(Txt_ItemId.Text) = 0 Then Exit Sub
        Log(Me.Tag, "EDIT", Txt_Name.Text & " [" & Txt_DisplayId.Text & "]")
        If Tab_Main.SelectedTab IsNot Tab_Main.TabPages("Tab_mainEntry") Then Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")
        AddorEdit = "Edit"
        dispose_ROPanel()
        SetRecordStatus("unlock")
        Txt_Name.Focus()
    End Sub

    ''' <summary>False (with the reason shown) for a head with items under it, an item in an opening balance or in transactions.</summary>
    Private Function CanDeleteItem(ByVal Item_Id As Long) As Boolean
        For Each Check As String() In New String()() {
                New String() {"items", "head_Itemid", "Items found under this head"},
                New String() {"items_opening", "item_id", "Opening balance found"},
                New String() {"saletax_d", "item_id", "Transactions found"}}
            Dim cmd As New MySqlCommand("select count(*) from " & Check(0) & " where " & Check(1) & "=@item_id", conn)
            cmd.Parameters.AddWithValue("@item_id", Item_Id)
            If MyConvertToDecimal(cmd.ExecuteScalar) > 0 Then
                MsgBox("Cannot delete" & vbCrLf & Check(2), MsgBoxStyle.Critical)
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>Deletes the item with its units, scan codes, sizes and colours.</summary>
    Private Sub RemoveItem(ByVal Item_Id As Long)
        For Each Sql As String In New String() {
                "delete from items_unit_scancodes where itemunit_id in (select itemunit_id from items_unit where item_id=@item_id)",
                "delete from items_unit where item_id=@item_id",
                "delete from items_sizes where item_id=@item_id",
                "delete from items_colors where item_id=@item_id",
                "delete from items where item_id=@item_id"}
            Dim cmd As New MySqlCommand(Sql, conn)
            cmd.Parameters.AddWithValue("@item_id", Item_Id)
            cmd.ExecuteNonQuery()
        Next
    End Sub

    ''' <summary>
    ''' Deletes the shown item with its units, scan codes, sizes and colours, after asking; a
    ''' head with items under it, or an item used in an opening balance or a transaction, stays.
    ''' </summary>
    Private Sub Delete_Items()
        If Not HasRight("Delete") Then Exit Sub
        Dim Item_Id As Long = MyConvertToDecimal(Txt_ItemId.Text)
        If Item_Id = 0 Then Exit Sub
        If Not CanDeleteItem(Item_Id) Then Exit Sub
        If MsgBox("Delete " & Txt_Name.Text & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        RemoveItem(Item_Id)
        Log(Me.Tag, "DELETED", Txt_Name.Text & " [" & Txt_DisplayId.Text & "]")
        Dim Found() As TreeNode = Tvw_COA.Nodes.Find("C" & Item_Id, True)
        If Found.Length > 0 Then Found(0).Remove()
        Fill_Ds_Coa()
        Blank_All()
    End Sub

    ''' <summary>
    ''' Writes the up to four units of the item as a chain in items_unit (each unit's head is the
    ''' unit before it, the first has head 0; level 1 to 4 by its place). An edit updates the units it shows (Lbl_UnitN holds
    ''' their ids), inserts the new ones and removes a unit whose name was cleared.
    ''' </summary>
    Private Sub Save_ItemsUnit(ByVal AddorEdit As String)
        Dim Units()() As Control = {
            New Control() {Lbl_Unit1, Txt_UoM1, Txt_Multiplier1, Txt_KgRatio1, Txt_RetailPrice1, Txt_DiscPrice1, Txt_MinPrice1, Txt_MaxPrice1, Txt_CostPrice1, Txt_WeightGross1, Txt_WeightNet1, Txt_WeightTare1, Txt_ReOrderQty1, Txt_Packing1},
            New Control() {Lbl_Unit2, Txt_UoM2, Txt_Multiplier2, Txt_KgRatio2, Txt_RetailPrice2, Txt_DiscPrice2, Txt_MinPrice2, Txt_MaxPrice2, Txt_CostPrice2, Txt_WeightGross2, Txt_WeightNet2, Txt_WeightTare2, Txt_ReOrderQty2, Txt_Packing2},
            New Control() {Lbl_Unit3, Txt_UoM3, Txt_Multiplier3, Txt_KgRatio3, Txt_RetailPrice3, Txt_DiscPrice3, Txt_MinPrice3, Txt_MaxPrice3, Txt_CostPrice3, Txt_WeightGross3, Txt_WeightNet3, Txt_WeightTare3, Txt_ReOrderQty3, Txt_Packing3},
            New Control() {Lbl_Unit4, Txt_UoM4, Txt_Multiplier4, Txt_KgRatio4, Txt_RetailPrice4, Txt_DiscPrice4, Txt_MinPrice4, Txt_MaxPrice4, Txt_CostPrice4, Txt_WeightGross4, Txt_WeightNet4, Txt_WeightTare4, Txt_ReOrderQty4, Txt_Packing4}}
        Dim Fields() As String = {"itemunit_id", "uom_name", "multiplier", "kg_ratio", "retail_price", "discounted_price", "min_price", "max_price", "cost_price", "weight", "weight_net", "weight_tare", "ReOrder_Qty", "packing"}
        Dim Head_ItemUnitId As Long = 0
        Dim Level As Integer = 0
        For Each Unit As Control() In Units
            Level += 1
            ' A unit not saved yet holds a stand-in below 1 (Rnd), not an id.
            Dim ItemUnit_Id As Long = IIf(AddorEdit = "Edit", Fix(MyConvertToDecimal(Unit(0).Text)), 0)
            If Trim(Unit(1).Text) = "" Then
                If ItemUnit_Id > 0 Then
                    Dim cmdDel As New MySqlCommand("delete from items_unit where itemunit_id=@itemunit_id", conn)
                    cmdDel.Parameters.AddWithValue("@itemunit_id", ItemUnit_Id)
                    cmdDel.ExecuteNonQuery()
                    Unit(0).Text = 0
                End If
                Continue For
            End If
            Dim cmd As MySqlCommand
            If ItemUnit_Id > 0 Then
                cmd = New MySqlCommand("update items_unit set head_itemunitid=@head_itemunitid,currency_id=@currency_id,uom_name=@uom_name,multiplier=@multiplier,kg_ratio=@kg_ratio,retail_price=@retail_price,discounted_price=@discounted_price,min_price=@min_price,max_price=@max_price,cost_price=@cost_price,weight=@weight,weight_net=@weight_net,weight_tare=@weight_tare,ReOrder_Qty=@ReOrder_Qty,packing=@packing,level=@level where itemunit_id=@itemunit_id", conn)
            Else
                ItemUnit_Id = NextAvailableID("items_unit", "itemunit_id", "")
                cmd = New MySqlCommand("insert into items_unit (itemunit_id,item_id,head_itemunitid,currency_id,uom_name,multiplier,kg_ratio,retail_price,discounted_price,min_price,max_price,cost_price,weight,weight_net,weight_tare,ReOrder_Qty,packing,level) values (@itemunit_id,@item_id,@head_itemunitid,@currency_id,@uom_name,@multiplier,@kg_ratio,@retail_price,@discounted_price,@min_price,@max_price,@cost_price,@weight,@weight_net,@weight_tare,@ReOrder_Qty,@packing,@level)", conn)
            End If
            cmd.Parameters.AddWithValue("@itemunit_id", ItemUnit_Id)
            cmd.Parameters.AddWithValue("@item_id", MyConvertToDecimal(Txt_ItemId.Text))
            cmd.Parameters.AddWithValue("@head_itemunitid", Head_ItemUnitId)
            cmd.Parameters.AddWithValue("@currency_id", MyConvertToDecimal(Cmb_Curr.SelectedValue))
            cmd.Parameters.AddWithValue("@uom_name", Unit(1).Text)
            cmd.Parameters.AddWithValue("@level", Level)
            For f As Integer = 2 To Fields.Length - 1
                cmd.Parameters.AddWithValue("@" & Fields(f), MyConvertToDecimal(Unit(f).Text))
            Next
            cmd.ExecuteNonQuery()
            ' Scan codes typed for a unit not yet saved carry the unit's stand-in id (Rnd).
            For Each Row As DataGridViewRow In Grd_ItemScanCodes.Rows
                If CStr(Row.Cells("itemunit_id").Value) = Unit(0).Text Then Row.Cells("itemunit_id").Value = ItemUnit_Id
            Next
            Unit(0).Text = ItemUnit_Id
            Head_ItemUnitId = ItemUnit_Id
        Next
    End Sub

    ''' <summary>
    ''' The scan codes of one unit (the button beside it): the grid shows that unit's codes, and
    ''' while adding or editing gives a new row for the unit to type a code into. Lbl_UnitN holds
    ''' the unit's id, a stand-in number until the unit is saved.
    ''' </summary>
    Private Sub Cmd_ScanCodesUnit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ScanCodesUnit1.Click, Cmd_ScanCodesUnit2.Click, Cmd_ScanCodesUnit3.Click, Cmd_ScanCodesUnit4.Click
        Dim Unit As Label = {Lbl_Unit1, Lbl_Unit2, Lbl_Unit3, Lbl_Unit4}(CInt(Strings.Right(sender.Name, 1)) - 1)
        Grd_ItemScanCodes.Visible = True
        Grd_ItemScanCodes.Location = New Point(Tlp_Units.Left + sender.Right - Grd_ItemScanCodes.Width, Tlp_Units.Bottom)
        Grd_ItemScanCodes.BringToFront()
        Grd_ItemScanCodes.CurrentCell = Nothing
        ' A new row left empty is dropped, before the unit's rows are shown and its new row made current.
        For Each Row As DataGridViewRow In Grd_ItemScanCodes.Rows.Cast(Of DataGridViewRow).Where(Function(R) Trim(R.Cells("Scan Code").Value & "") = "" And R.Cells("Edit_Status").Value = Detail_EditStatus.Inserted).ToList
            Grd_ItemScanCodes.Rows.Remove(Row)
        Next
        For Each Row As DataGridViewRow In Grd_ItemScanCodes.Rows
            Row.Visible = (CStr(Row.Cells("itemunit_id").Value) = Unit.Text)
        Next
        If AddorEdit <> "Add" And AddorEdit <> "Edit" Then Exit Sub
        ' The new row goes right after the unit's rows: Mono scrolls to a current row by counting the hidden rows before it as shown.
        Dim i As Integer = Grd_ItemScanCodes.Rows.GetLastRow(DataGridViewElementStates.Visible) + 1
        Grd_ItemScanCodes.Rows.Insert(i, 1)
        Grd_ItemScanCodes.Rows(i).Cells("itemunit_id").Value = Unit.Text
        Grd_ItemScanCodes.Rows(i).Cells("Edit_Status").Value = Detail_EditStatus.Inserted
        Grd_ItemScanCodes.ReadOnly = False
        Grd_ItemScanCodes.CurrentCell = Grd_ItemScanCodes.Rows(i).Cells("Scan Code")
        Grd_ItemScanCodes.BeginEdit(True)
    End Sub

    ''' <summary>Enter in the barcode box shows the item whose unit carries that scan code.</summary>
    Private Sub SearchByBarcode(ByVal Barcode As String)
        If Trim(Barcode) = "" Then Exit Sub
        Dim cmd As New MySqlCommand("select items_unit.item_id from items_unit_scancodes inner join items_unit on items_unit.itemunit_id=items_unit_scancodes.itemunit_id inner join items on items.item_id=items_unit.item_id where items_unit_scancodes.scancode=@scancode and items.VoucherType_Id=@vouchertype_id limit 1", conn)
        cmd.Parameters.AddWithValue("@scancode", Trim(Barcode))
        cmd.Parameters.AddWithValue("@vouchertype_id", Vouchertype_id)
        Dim Item_Id As Long = MyConvertToDecimal(cmd.ExecuteScalar)
        If Item_Id = 0 Then
            MsgBox("Not found", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Ds_Coa Is Nothing Then Fill_Ds_Coa()
        Fill_All(Item_Id, 0, 0)
        Ds_Coa.Tables(0).DefaultView.RowFilter = ""
        Dim Found() As TreeNode = Tvw_COA.Nodes.Find("C" & Item_Id, True)
        If Found.Length > 0 Then Tvw_COA.SelectedNode = Found(0)
    End Sub

    ''' <summary>Sends the item and its units to the upload server of the settings as JSON.</summary>
    Private Function ItemUpload(ByVal Item_Id As String) As Boolean
        If UploadDownload_Server = "" Then Return False
        Dim DsItem As DataSet = MyDataSet("select * from items where item_id=" & MyConvertToDecimal(Item_Id), "items")
        Dim DsUnits As DataSet = MyDataSet("select * from items_unit where item_id=" & MyConvertToDecimal(Item_Id), "items_unit")
        DsItem.Tables.Add(DsUnits.Tables(0).Copy)
        DsItem.Tables(0).Columns.Remove("picture")
        Dim Json As String = Newtonsoft.Json.JsonConvert.SerializeObject(DsItem)
        Try
            Using Client As New System.Net.WebClient
                Client.Headers(System.Net.HttpRequestHeader.ContentType) = "application/json"
                Client.UploadString(UploadDownload_Server, "POST", Json)
            End Using
            Return True
        Catch ex As Exception
            MsgBox("Upload failed" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The stock ledger of one item at one location (the balance row double-clicked) up to Dated,
    ''' through proc_stkLedgerSerial_v3 as the stock ledger report runs it (from the entries
    ''' themselves when StockEntries is 0), shown in Grd.
    ''' </summary>
    Private Sub Show_ItemHistory(ByVal Grd As DataGridView, ByVal Location_Id As Long, ByVal Item_Id As Long, ByVal Serial As String, ByVal Dated As Date, ByVal Serialized_Inventory As Integer, ByVal SerialNumber_Caption As String, ByVal Attrib1_Caption As String, ByVal Attrib2_Caption As String, ByVal Attrib3_Caption As String, ByVal Attrib4_Caption As String, ByVal Attrib5_Caption As String, ByVal StockEntries As Integer, ByVal ShowValue As Integer, ByVal CPL As Boolean)
        If Item_Id = 0 Then Grd.RowCount = 0 : Exit Sub
        Dim cmd As New MySqlCommand(IIf(StockEntries = 0, "proc_stkLedgerSerial_SingleItem", "proc_stkLedgerSerial_v3"), conn)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.AddWithValue("v_companyid", Company_Id)
        cmd.Parameters.AddWithValue("v_fiscalyearid", FiscalYear_id)
        cmd.Parameters.AddWithValue("v_LocationId", Location_Id)
        cmd.Parameters.AddWithValue("v_itemid", CStr(Item_Id))
        cmd.Parameters.AddWithValue("v_serial", IIf(Serialized_Inventory = 0, "", Serial))
        cmd.Parameters.AddWithValue("v_dt_from", MySqlDateTime(New Date(1900, 1, 1)))
        cmd.Parameters.AddWithValue("v_dt_to", MySqlDateTime(Dated))
        cmd.Parameters.AddWithValue("v_InsertIntoTempTable", 1)
        cmd.Parameters.AddWithValue("v_UserId", CurrentUser_Id)
        cmd.Parameters.AddWithValue("v_StocksTable_Name", StocksTable_Name)
        cmd.Parameters.AddWithValue("v_ShowValue", ShowValue)
        cmd.ExecuteNonQuery()
        Dim Ds As DataSet = MyDataSet("select dated, OB, vouchertype_id, saletaxM_id, serial, qty_in, qty_out, balance, rate, value_in, value_out from tmp_stkledgerserial where user_id=" & CurrentUser_Id & " order by OB desc, dated", "tmp_stkledgerserial")
        Grd.RowCount = 0
        Grd.ColumnCount = Ds.Tables(0).Columns.Count
        For c As Integer = 0 To Ds.Tables(0).Columns.Count - 1
            Grd.Columns(c).HeaderText = Ds.Tables(0).Columns(c).ColumnName
        Next
        For Each Row As DataRow In Ds.Tables(0).Rows
            Grd.Rows.Add(Row.ItemArray)
        Next
    End Sub
    ''' <summary>A lab test parameter of the item through its dialog (the dialog writes item_params).</summary>
    Private Sub Tb_AddItemsTestParamD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_AddItemsTestParamD.Click
        If Not Tb_AddItemsTestParamD.Visible Then Exit Sub
        Log(Me.Tag, "ADD TEST PARAMETER", Txt_Name.Text & " [" & Txt_DisplayId.Text & "]")
        Dim f As New Frm_ItemsTestParamAddEdit3
        With f
            .Text = "Add New " & Me.Text & " Parameter"
            .SourceForm = Me
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub Tb_EditItemsTestParamD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_EditItemsTestParamD.Click
        If Grd_TestParams.CurrentCellAddress.Y < 0 Then Exit Sub
        If Not Tb_EditItemsTestParamD.Visible Then Exit Sub
        Log(Me.Tag, "EDIT TEST PARAMETER", Txt_Name.Text & " [" & Txt_DisplayId.Text & "]")
        Dim f As New Frm_ItemsTestParamAddEdit3
        With f
            .Text = "Edit " & Me.Text & " Parameter"
            .SourceForm = Me
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub Tb_DeleteItemsTestParamD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_DeleteItemsTestParamD.Click
        If Grd_TestParams.CurrentCellAddress.Y < 0 Then Exit Sub
        If Not Tb_DeleteItemsTestParamD.Visible Then Exit Sub
        Log(Me.Tag, "DELETE TEST PARAMETER", Txt_Name.Text & " [" & Txt_DisplayId.Text & "]")
        If TestParam_visible = 1 Then
            Dim Cmd As New MySqlCommand("delete from item_params where itemparam_id=@itemparam_id", conn)
            Cmd.Parameters.AddWithValue("@itemparam_id", Grd_TestParams.Rows(Grd_TestParams.CurrentCellAddress.Y).Cells(0).Value)
            Cmd.ExecuteNonQuery()
        End If
        Grd_TestParams.Rows.Remove(Grd_TestParams.CurrentRow)
    End Sub

    Private Sub Tb_DeleteMaintenanceParamD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_DeleteMaintenanceParamD.Click
        If Grd_MaintenanceParameters.CurrentCellAddress.Y < 0 Then Exit Sub
        If Not Tb_DeleteMaintenanceParamD.Visible Then Exit Sub
        Log(Me.Tag, "DELETE MAINTENANCE PARAMETERS", Txt_Name.Text & " [" & Txt_DisplayId.Text & "]")
        Dim Cmd As New MySqlCommand("delete from items_maintenanceparam where items_MaintenanceParam_id=@id", conn)
        Cmd.Parameters.AddWithValue("@id", Grd_MaintenanceParameters.Rows(Grd_MaintenanceParameters.CurrentCellAddress.Y).Cells(0).Value)
        Cmd.ExecuteNonQuery()
        Grd_MaintenanceParameters.Rows.Remove(Grd_MaintenanceParameters.CurrentRow)
    End Sub
End Class
