' These partial-class handlers fill the form's multi-column pickers and manage its serial grid.
' Each picker's Dropdown handler builds a MySQL query scoped to the parent form's company, fiscal
' year and voucher type, fills a DataTable, and hands it to the picker with the columns to show.
' Selecting an item, a job or a category item pushes values into the detail fields and then calls
' SlcMultiCombo_Item_AfterSelectEvent so the item-dependent fields refresh. The serial toolbar
' buttons open a modal dialog or remove rows, and then reset Txt_Qty to the serial row count.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Frm_SaleTaxInvoiceAddEdit4
    Inherits System.Windows.Forms.Form

    Private Sub SlcMultiCombo_Contract_Dropdown() Handles SlcMultiCombo_Contract.Dropdown
        ' Both the fiscal year and the company selections must be numeric because they are
        ' concatenated straight into the SQL text. If either is not numeric, the picker keeps
        ' whatever table it had before.
        If Not IsNumeric(SourceForm.Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(SourceForm.Cmb_Company.SelectedValue) Then
            Exit Sub
        End If
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        ' Delivered weight is the sum of qty * unit_equalto * weight of the line's unit over this
        ' contract's invoice lines, and balance is Contracted_Weight minus that. For example, qty 10,
        ' unit_equalto 12 and weight 0.5 deliver 60, so a contract of 100 shows 40. With no lines,
        ' ifnull makes delivered 0.
        Dim cmd As New MySqlCommand("select `Id`,`Contract Detail`,format(`Delivered Wt.`,2) as `Delivered Wt.`,format((Contracted_Weight-`Delivered Wt.`),2) as '" & "Balance Wt.' from (SELECT contract_id as 'Id', concat('# ',Display_Id,' Dt: '," & " DATE_FORMAT(dated,'%d %b %Y'),' Wt: ',Contracted_Weight,' @ ', format(Contracted_Rate,0)) as 'Contract Detail'  " & " ,(select  ifnull(sum(saletax_d.qty * saletax_d.unit_equalto * items_unit.weight), 0)  from saletax_d inner JOIN items_unit  ON (saletax_d.item_id = items_unit.item_id and saletax_d.unit_id = items_unit.itemunit_id) " & " where saletax_d.Contract_Id = contract.contract_id ) as 'Delivered Wt.' " & " ,Contracted_Weight FROM contract WHERE company_id=" & SourceForm.Cmb_Company.SelectedValue & " and fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & SourceForm.Contract_VouchertypeId & " and party_id=" & Common.MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId) & " order by dated) as Table_1", Common.conn)
        da.SelectCommand = cmd
        da.Fill(dt)
        ' Only the four columns of the outer select reach the picker. Contracted_Weight is read
        ' only to work out the balance and is not shown.
        SlcMultiCombo_Contract.Table = dt
        SlcMultiCombo_Contract.DisplayMember = "id"
        SlcMultiCombo_Contract.ColumnsToDisplay = {"Id", "Contract Detail", "Delivered Wt.", "Balance Wt."}
    End Sub
    Private Sub SlcMultiCombo_ItemCategories_Dropdown() Handles SlcMultiCombo_ItemCategories.Dropdown
        If Not IsNumeric(SourceForm.Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(SourceForm.Cmb_Company.SelectedValue) Then
            Exit Sub
        End If
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        ' Only postable customer_type rows of the category voucher type are listed, sorted by
        ' name.
        Dim cmd As New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE customer_type.ispostable=1 and customer_type.company_id=" & SourceForm.Cmb_Company.SelectedValue & " and customer_type.fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & " and customertype_name like @Search and vouchertype_id=" & SourceForm.CategoryVoucherType_Id & " order by customertype_name", conn)
        ' Single quotes are stripped and the text is wrapped in % wildcards, so empty text becomes
        ' '%%' and matches every category. Text "ab" becomes '%ab%'.
        cmd.Parameters.AddWithValue("@Search", "%" & Replace(SlcMultiCombo_ItemCategories.MyText, "'", "") & "%")
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_ItemCategories.Table = dt
        SlcMultiCombo_ItemCategories.DisplayMember = "id"
        SlcMultiCombo_ItemCategories.ColumnsToDisplay = {"Id", "Name"}
    End Sub
    Private Sub Txt_CategoryItemId_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_CategoryItemId.KeyPress
        ' Asc 13 is the Enter key. The lookup runs only when the box holds text.
        If Asc(e.KeyChar) = 13 And Txt_CategoryItemId.TextLength <> 0 Then
            ' The typed number is matched against display_id, but only within the category
            ' currently chosen in SlcMultiCombo_ItemCategories. If several rows match, only the
            ' first is used.
            Dim ds_Item As DataSet = Common.MyDataSet("select * from items where ispostable=1 and companies_id=" & SourceForm.Cmb_Company.SelectedValue & " and fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & SourceForm.Item_VoucherTypeId & ") and itemscategory_id=" & Common.MyConvertToDecimal(SlcMultiCombo_ItemCategories.MyId) & " and display_id=" & Common.MyConvertToDecimal(Txt_CategoryItemId.Text), "items")
            If ds_Item.Tables(0).Rows.Count > 0 Then
                ' Fill_ItemDetail loads the matched item_id, and the item after-select handler
                ' then refreshes the fields that depend on the item.
                Fill_ItemDetail(Txt_CategoryItemId, 0, ds_Item.Tables(0).Rows(0).Item("item_id"))
                SlcMultiCombo_Item_AfterSelectEvent()

            Else
                ' When no item matches, blank_all is called with the barcode box instead of
                ' filling details.
                blank_all(Txt_Barcode, False)
            End If
        End If
    End Sub
    Private Sub SlcMultiCombo_ItemHead_Dropdown() Handles SlcMultiCombo_ItemHead.Dropdown
        If Not IsNumeric(SourceForm.Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(SourceForm.Cmb_Company.SelectedValue) Then
            Exit Sub
        End If
        ' Item heads are active, non-postable items (ispostable=0), unlike the postable items the
        ' category lookup searches.
        Dim Qstr As String = "SELECT items.item_id as Id,items.item_name as Name  FROM items   WHERE   items.active=1" & _
            " and items.ispostable=0 and items.vouchertype_Id in (" & SourceForm.Item_VoucherTypeId & ") " &
            " and items.fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue &
            " and items.companies_id=" & SourceForm.Cmb_Company.SelectedValue

        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter

        ' The search clause is added only when the picker text is non-empty. It tests the same
        ' parameter against both item_name and ref, so a match on either field lists the item.
        Dim cmd As New MySqlCommand(Qstr & IIf(SlcMultiCombo_ItemHead.MyText = "", "", " and (items.item_name like @Search or items.ref like @Search)") & " order by items.item_name", conn)
        ' The parameter is bound even when the clause is left out. In that case it is unused.
        cmd.Parameters.AddWithValue("@Search", "%" & Replace(SlcMultiCombo_ItemHead.MyText, "'", "") & "%")
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_ItemHead.Table = dt
        SlcMultiCombo_ItemHead.DisplayMember = "id"
        ' The array grows one slot per ReDim Preserve and ends as {"Id", "Name"}.
        Dim colstr() As String = {}
        Dim i As Integer = 0
        ReDim Preserve colstr(i) : colstr(i) = "Id" : i += 1
        ReDim Preserve colstr(i) : colstr(i) = "Name" : i += 1
        SlcMultiCombo_ItemHead.ColumnsToDisplay = colstr
    End Sub
    Private Sub Tb_SerialAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_SerialAdd.Click
        If Tb_SerialAdd.Visible = False Then
            Exit Sub
        End If
        ' The dialog gets this form as its SourceForm so it can write serial rows into Grd_Serial.
        ' ShowDialog blocks until the dialog closes.
        Dim frm As New Frm_SaleTaxInvoiceAddEdit4_SerialCompact
        With frm
            .Text = "Add Detail"
            .SourceForm = Me
            .ShowDialog()
        End With
        ' The quantity always equals the number of serial rows. With 3 rows after the dialog
        ' closes, Txt_Qty becomes "3".
        Txt_Qty.Text = Grd_Serial.Rows.Count
    End Sub
    Private Sub Tb_SerialDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_SerialDelete.Click
        ' A negative Y means the grid has no current cell, so there is no row to remove.
        If Me.Grd_Serial.CurrentCellAddress.Y < 0 Then Exit Sub
        If Not Tb_SerialDelete.Visible Then
            Exit Sub
        Else
            ' A row is removed only in Add or Edit mode. Any other AddorEdit value leaves the grid
            ' unchanged, but Txt_Qty is still recounted.
            If SourceForm.AddorEdit = "Edit" Then
                Me.Grd_Serial.Rows.Remove(Grd_Serial.CurrentRow)
            ElseIf SourceForm.AddorEdit = "Add" Then
                Me.Grd_Serial.Rows.Remove(Grd_Serial.CurrentRow)
            End If
        End If
        Txt_Qty.Text = Grd_Serial.Rows.Count
    End Sub
    Private Sub Tb_SerialEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_SerialEdit.Click
        If Me.Grd_Serial.CurrentCellAddress.Y < 0 Then Exit Sub
        If Not Tb_SerialEdit.Visible Then
            Exit Sub
        Else
            Dim frm As New Frm_SaleTaxInvoiceAddEdit4_SerialCompact
            With frm
                .Text = "Edit Detail"
                .SourceForm = Me
                .ShowDialog()
                ' In Add mode, the last column of the parent form's serial grid holds the edit
                ' status. The row at that grid's current cell is marked Inserted after the dialog
                ' closes.
                If AddorEdit = "Add" Then
                    Me.SourceForm.Grd_Serial.Rows(Me.SourceForm.Grd_Serial.CurrentCellAddress.Y).Cells(Me.SourceForm.Grd_Serial.ColumnCount - 1).Value = Common.Detail_EditStatus.Inserted
                End If
            End With
        End If
        Txt_Qty.Text = Grd_Serial.Rows.Count
    End Sub

    Private Sub Cmb_QtyIMEI_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_QtyIMEI.SelectedIndexChanged
        ' Index 0 sets QtyIMEI_Id to 0 and index 1 sets it to 1. Any other index, such as -1,
        ' leaves the value unchanged.
        Select Case Cmb_QtyIMEI.SelectedIndex
            Case 0
                QtyIMEI_Id = 0
            Case 1
                QtyIMEI_Id = 1
        End Select
        ' Reruns the form's load routine so the layout is rebuilt for the chosen quantity or IMEI
        ' mode.
        Frm_saletaxAddEdit_Load(Me, e)
    End Sub
    Private Sub SlcMultiCombo_Job_AfterSelectEvent() Handles SlcMultiCombo_Job.AfterSelectEvent
        ' An empty id or "0" means no job is chosen. The item picker is cleared and its handler
        ' runs so the item fields reset, and then the job display fields are emptied.
        If SlcMultiCombo_Job.MyId = "" Or SlcMultiCombo_Job.MyId = "0" Then
            SlcMultiCombo_Item.MyId = ""
            SlcMultiCombo_Item.MyText = ""
            SlcMultiCombo_Item_AfterSelectEvent()
            Txt_JobId.Text = ""
            Txt_JobName.Text = ""
            Txt_JobQty.Text = ""
            Txt_JobQty2.Text = ""
            Txt_JobQty4.Text = ""
            Txt_JobQtyChecked.Text = ""
            Txt_JobQtyBal.Text = ""
        Else

            ' The job id is a saletax_d line id. That line's item, name and item voucher type are
            ' read from it.
            Dim SDs As DataSet = Common.MyDataSet("select saletax_d.item_id, items.item_name, items.vouchertype_id from saletax_d inner join items on saletax_d.item_id=items.item_id where saletax_d.saletaxd_id=" & Common.MyConvertToDecimal(SlcMultiCombo_Job.MyId), "saletax_d")
            If SDs.Tables(0).Rows.Count > 0 Then
                ' The item is applied only when its voucher type id occurs as text inside
                ' Item_VoucherTypeId. InStr returns a nonzero position in that case, which counts
                ' as True.
                If InStr(SourceForm.Item_VoucherTypeId, SDs.Tables(0).Rows(0).Item(2)) Then
                    SlcMultiCombo_Item.MyId = SDs.Tables(0).Rows(0).Item(0)
                    SlcMultiCombo_Item.MyText = SDs.Tables(0).Rows(0).Item(1)
                    SlcMultiCombo_Item_AfterSelectEvent()
                End If
            End If
            Txt_JobId.Text = SlcMultiCombo_Job.SelectedRow("Id")
            Txt_JobName.Text = SlcMultiCombo_Job.SelectedRow("Name")
            ' The captions from the parent form are used as column names of the selected job row.
            ' Qty4 and Qty2 are read only when the parent form shows them.
            If SourceForm.Qty4_Visible = 1 Then Txt_JobQty4.Text = Common.MyConvertToCurrency_X(SlcMultiCombo_Job.SelectedRow(SourceForm.Qty4_Caption), SourceForm.Decimals)
            If SourceForm.Qty2_Visible = 1 Then Txt_JobQty2.Text = Common.MyConvertToCurrency_X(SlcMultiCombo_Job.SelectedRow(SourceForm.Qty2_Caption), SourceForm.Decimals)
            Txt_JobQty.Text = Common.MyConvertToCurrency_X(SlcMultiCombo_Job.SelectedRow(SourceForm.Qty_Caption), SourceForm.Decimals)
            Txt_JobQtyChecked.Text = Common.MyConvertToCurrency_X(SlcMultiCombo_Job.SelectedRow("Checked"), SourceForm.Decimals)
            Txt_JobQtyBal.Text = Common.MyConvertToCurrency_X(SlcMultiCombo_Job.SelectedRow("Balance"), SourceForm.Decimals)

            ' When the conversion quantity is visible, the job balance goes there. Otherwise the
            ' job quantities are copied into the entry boxes, with Txt_Qty taking the balance
            ' rather than the full job quantity.
            If SourceForm.QtyForConversion_Visible = 1 Then
                Txt_QtyForConversion.Text = Common.MyConvertToCurrency_X(SlcMultiCombo_Job.SelectedRow("Balance"), SourceForm.Decimals)
            Else
                Txt_Qty4.Text = Txt_JobQty4.Text
                Txt_Qty2.Text = Txt_JobQty2.Text
                Txt_Qty.Text = Txt_JobQtyBal.Text
            End If
            Dim ds As DataSet = Common.MyDataSet("select item_id from saletax_d where saletaxd_id=" & Common.MyConvertToDecimal(SlcMultiCombo_Job.MyId), "saletax_d")
            If ds.Tables(0).Rows.Count > 0 Then
                ' The unit combo lists the job item's units at the parent form's visible levels.
                Common.FillComboBox(Cmb_UnitAgainstQty, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where items_unit.level in (" & SourceForm.VisibleLevels & ") and items_unit.item_id=" & ds.Tables(0).Rows(0).Item(0), "")
                ' Txt_UnitWastage keeps the unit id in Tag and the unit name in Text, both taken
                ' from whatever unit the newly filled combo has selected.
                Txt_UnitWastage.Tag = Cmb_UnitAgainstQty.SelectedValue
                Txt_UnitWastage.Text = Cmb_UnitAgainstQty.Text
                ' The same unit query is run again, and its first row becomes the editable unit.
                ' If the item has no unit at those levels, that box keeps its previous values.
                Dim dss As DataSet = Common.MyDataSet("select itemunit_id,uom_name from items_unit where items_unit.level in (" & SourceForm.VisibleLevels & ") and items_unit.item_id=" & ds.Tables(0).Rows(0).Item(0), "items_unit")
                If dss.Tables(0).Rows.Count > 0 Then
                    Txt_UnitAgainstQtyEditable.Tag = dss.Tables(0).Rows(0).Item("itemunit_id")
                    Txt_UnitAgainstQtyEditable.Text = dss.Tables(0).Rows(0).Item("uom_name")
                End If
            End If
        End If

    End Sub

End Class
