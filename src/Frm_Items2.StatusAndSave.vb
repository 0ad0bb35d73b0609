' Backs this item screen's editing cycle. Blank_All clears the fields. SetRecordStatus switches
' between browsing and editing, and removes the ROPanel covers when editing starts. The tree's
' AfterSelect loads an item only while AddorEdit is neither "Add" nor "Edit". save_Items writes
' the row, clears AddorEdit and locks again, so AddorEdit is the shared state that ties these
' steps together.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_Items2
    Inherits System.Windows.Forms.Form

    ' Members the other pieces of this older item screen call and no piece holds, ported from
    ' Frm_Items3 (its later generation) onto this screen's own controls: the blank and read-only
    ' states, the valuation list, the tree selection and the save of an item.

    Public Sub Blank_All()
        ' Collects the plain fields into one array so a single loop empties them all, including
        ' the id boxes. A later save therefore starts from blank ids.
        For Each Txt As Control In New Control() {Txt_ItemId, Txt_DisplayId, Txt_Name, Txt_NameUrdu, Txt_Name2, Txt_Name3, Txt_ItemBarcode,
                                                  Txt_MRP, Txt_DiscountedPrice, Txt_Weight, Txt_Packing, Txt_CostBox, Txt_ReOrderQtyC, Txt_MinSellingCarton, Txt_GraphicFileName}
            Txt.Text = ""
        Next
        SlcMultiCombo_HeadOfAccount.MyId = "" : SlcMultiCombo_HeadOfAccount.MyText = ""
        SlcMultiCombo_Coa.MyId = "" : SlcMultiCombo_Coa.MyText = ""
        PictureBox1.Image = Nothing
        ' Setting RowCount to 0 drops every row of each grid at once.
        Grd_ItemsOpening.RowCount = 0
        Grd_ReceipesM.RowCount = 0
        Grd_ReceipesD.RowCount = 0
        Grd_ProcessMapping.RowCount = 0
    End Sub

    Private Sub Cmb_Valuation_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles Cmb_Valuation.DropDown
        ' The list is rebuilt each time it opens, so it follows the current company and fiscal
        ' year. When either selection is not numeric, the old list stays as it is.
        If IsNumeric(Cmb_FiscalYear.SelectedValue) And IsNumeric(Cmb_Companies.SelectedValue) Then
            FillComboBox(Cmb_Valuation, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and VoucherType_Id=" & ValuationVoucherType_Id, "")
        End If
    End Sub

    ''' <summary>Removes the read-only covers laid over the entry tab's panels.</summary>
    Private Sub dispose_ROPanel()
        ' Disposing a control takes it out of this collection. The scan therefore restarts after
        ' each removal and ends only when no control name contains "ROPanel".
        For Each ctrl As Control In Tab_mainEntry.Controls
            If InStr(ctrl.Name, "ROPanel") > 0 Then
                ctrl.Dispose()
                dispose_ROPanel()
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>Lays a blank label named "ROPanel" over a shown panel, so its fields cannot be reached.</summary>
    Private Sub makeTableLayoutPanelReadOnly(ByVal tblPanel As TableLayoutPanel)
        ' No cover is laid while the company or fiscal year is unset, or while the panel is
        ' hidden.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Companies.SelectedValue) Or Not tblPanel.Visible Then Exit Sub
        Dim ThisLabel As New iGreen.Controls.uControls.uLabelX.uLabelX
        ThisLabel.Size = tblPanel.Size
        ThisLabel.Location = tblPanel.Location
        ' The label is placed in the panel's own parent at the panel's size and location, so it
        ' covers exactly that panel. BringToFront then lifts it above the panel.
        ThisLabel.Parent = tblPanel.Parent
        ThisLabel.Text = ""
        ThisLabel.Name = "ROPanel"
        ThisLabel.BringToFront()
    End Sub

    Private Sub dispose_Frm_Child(ByVal Tab As TabPage)
        ' Uses the same restart-after-dispose pattern as dispose_ROPanel, and removes every
        ' control on the tab whose name contains "Frm_Child".
        For Each ctl As Control In Tab.Controls
            If InStr(ctl.Name, "Frm_Child") > 0 Then
                ctl.Dispose()
                dispose_Frm_Child(Tab)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>"lock" (browsing) or "unlock" (editing).</summary>
    Private Sub SetRecordStatus(ByVal Status As String)
        ' Any text other than "unlock" counts as lock.
        Dim Unlocked As Boolean = (Status = "unlock")
        ' Panel1 is usable only while browsing, so the selection cannot change during an edit. The
        ' two lock calls that follow run in both states.
        SplitContainer1.Panel1.Enabled = Not Unlocked
        Common.LockTextbox(Txt_DisplayId)
        Common.LockTextbox(Txt_GraphicFileName)
        Cmd_SelectGraphicFile.Enabled = Unlocked
        Cmd_ClearGraphicFile.Enabled = Unlocked
        Tb_Add.Visible = Not Unlocked
        Tb_Delete.Visible = Not Unlocked
        Tb_Edit.Visible = Not Unlocked
        Tb_Revert.Visible = Unlocked
        Tb_Save.Visible = Unlocked
        Tb_Print.Visible = Not Unlocked
        ' Covers are only removed here. Laying them again is left to makeTableLayoutPanelReadOnly.
        If Unlocked Then dispose_ROPanel()
    End Sub

    ''' <summary>Shows the item of the selected node.</summary>
    Private Sub Tvw_COA_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tvw_COA.AfterSelect
        If Tvw_COA.SelectedNode Is Nothing Or Ds_Coa Is Nothing Then Exit Sub
        ' Ignores selections during an edit, so unsaved input is not replaced by Fill_All.
        If AddorEdit = "Add" Or AddorEdit = "Edit" Then Exit Sub
        ' Mid drops the node name's first character. For example, a node named "A42" loads item
        ' 42.
        Fill_All(MyConvertToDecimal(Mid(Tvw_COA.SelectedNode.Name, 2)), 0, 0)
    End Sub

    ''' <summary>Writes the item shown (a new one when adding) with the columns Fill_All shows, then its picture.</summary>
    Private Sub save_Items()
        If AddorEdit <> "Add" And AddorEdit <> "Edit" Then Exit Sub
        ' Only the name and category are required. Every other numeric field passes through
        ' MyConvertToDecimal.
        If Trim(Txt_Name.Text) = "" Or Cmb_ItemsCategory.Text = "" Then
            MsgBox("Invalid Data", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Each key is both a column of items and, with "@", a parameter name. This lets one
        ' dictionary drive the SQL text and the parameters alike.
        Dim Values As New Dictionary(Of String, Object) From {
            {"item_name", Txt_Name.Text}, {"item_nameUrdu", Txt_NameUrdu.Text}, {"item_name2", Txt_Name2.Text}, {"item_name3", Txt_Name3.Text},
            {"barcode", Txt_ItemBarcode.Text}, {"retail_price", MyConvertToDecimal(Txt_MRP.Text)}, {"discounted_price", MyConvertToDecimal(Txt_DiscountedPrice.Text)},
            {"weight", MyConvertToDecimal(Txt_Weight.Text)}, {"PackingName", Txt_Packing.Text}, {"Current_Cost", MyConvertToDecimal(Txt_CostBox.Text)},
            {"ReOrderQtyC", MyConvertToDecimal(Txt_ReOrderQtyC.Text)}, {"MinSelling_price", MyConvertToDecimal(Txt_MinSellingCarton.Text)},
            {"item_coaid", MyConvertToDecimal(SlcMultiCombo_Coa.MyId)}, {"head_Itemid", MyConvertToDecimal(SlcMultiCombo_HeadOfAccount.MyId)},
            {"ispostable", IIf(Cmb_IsPostable.Text = "Article", 1, 0)}, {"active", IIf(Cmb_Active.Text = "No", 0, 1)},
            {"itemscategory_id", MyConvertToDecimal(Cmb_ItemsCategory.SelectedValue)}, {"Brand_Id", MyConvertToDecimal(Cmb_Brand.SelectedValue)},
            {"Origin_Id", MyConvertToDecimal(Cmb_Origin.SelectedValue)}, {"unit_id", MyConvertToDecimal(Cmb_Units.SelectedValue)},
            {"Group1_id", MyConvertToDecimal(Cmb_Group1.SelectedValue)}, {"Group2_id", MyConvertToDecimal(Cmb_Group2.SelectedValue)},
            {"ValuationMethod_Id", MyConvertToDecimal(Cmb_Valuation.SelectedValue)},
            {"retailPriceCurrency_Id", MyConvertToDecimal(Cmb_MRPCurrency.SelectedValue)}, {"discountedPriceCurrency_Id", MyConvertToDecimal(Cmb_DiscountedPriceCurrency.SelectedValue)},
            {"Current_CostCurrency_Id", MyConvertToDecimal(Cmb_CostBoxCurrency.SelectedValue)}, {"MinSellingPriceCurrency_Id", MyConvertToDecimal(Cmb_MinSellingCartonCurrency.SelectedValue)},
            {"retailPriceUnit_Id", MyConvertToDecimal(Cmb_MRPUnit.SelectedValue)}, {"discountedPriceUnit_Id", MyConvertToDecimal(Cmb_DiscountedPriceUnit.SelectedValue)},
            {"Current_CostUnitId", MyConvertToDecimal(Cmb_CostBoxUnit.SelectedValue)}, {"MinSellingPriceUnit_Id", MyConvertToDecimal(Cmb_MinSellingCartonUnit.SelectedValue)},
            {"ReOrderQtyC_UnitId", MyConvertToDecimal(Cmb_ReOrderQtyUnitC.SelectedValue)}}
        If AddorEdit = "Add" Then
            ' New ids are drawn before the SQL is built, so that item_id and display_id become
            ' part of the column list. display_id is numbered within this screen's Tag, the
            ' company and the fiscal year.
            Txt_ItemId.Text = NextAvailableID("items", "item_id", "")
            Txt_DisplayId.Text = NextAvailableID("items", "display_id", "where vouchertype_id=" & Me.Tag & " and companies_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue)
            Values.Add("item_id", Txt_ItemId.Text) : Values.Add("display_id", Txt_DisplayId.Text) : Values.Add("VoucherType_Id", Me.Tag)
            Values.Add("companies_id", Cmb_Companies.SelectedValue) : Values.Add("fiscalyear_id", Cmb_FiscalYear.SelectedValue) : Values.Add("Owner_Id", CurrentUser_Id)
        End If
        ' For keys item_name and barcode, an insert reads "insert into items (item_name,barcode)
        ' values (@item_name,@barcode)". An update reads "update items set
        ' item_name=@item_name,barcode=@barcode where item_id=@item_id".
        Dim Sql As String = IIf(AddorEdit = "Add",
            "insert into items (" & String.Join(",", Values.Keys) & ") values (@" & String.Join(",@", Values.Keys) & ")",
            "update items set " & String.Join(",", Values.Keys.Select(Function(K) K & "=@" & K)) & " where item_id=@item_id")
        Dim cmd As New MySqlCommand(Sql, conn)
        For Each V As KeyValuePair(Of String, Object) In Values
            cmd.Parameters.AddWithValue("@" & V.Key, V.Value)
        Next
        ' In Edit, item_id is not in Values, so the parameter for the where clause is added here.
        ' In Add it is already among the values.
        If AddorEdit = "Edit" Then cmd.Parameters.AddWithValue("@item_id", MyConvertToDecimal(Txt_ItemId.Text))
        cmd.ExecuteNonQuery()
        ' The picture is saved after the row exists.
        SavePicture()
        Log(Me.Tag, IIf(AddorEdit = "Add", "SAVE ADD", "SAVE EDIT"), Txt_Name.Text & " [" & Txt_DisplayId.Text & "]")
        ' Clearing AddorEdit before locking lets tree selections load items again, and makes a
        ' repeated call do nothing.
        AddorEdit = ""
        SetRecordStatus("lock")
    End Sub
End Class
