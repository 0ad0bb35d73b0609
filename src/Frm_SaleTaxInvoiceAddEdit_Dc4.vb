''' <summary>
''' A search dialog opened from a Frm_SaleTaxInvoice4 form (SourceForm) that finds saletax_d detail
''' rows and copies chosen ones into the owner's Grd_SaleTax grid. Load shows or collapses the
''' barcode, serial and attribute filters from SourceForm's flags and captions, and it presets the
''' date range from saletax_m. Cmd_ShowResults turns the filter controls into a WHERE fragment and
''' passes it to SourceForm.Fill_Detail, which fills Grd_UnInvoicedDCs. A double-click or Space
''' copies the current result row into the owner grid and then calls SourceForm.Update_net.
''' SourceForm must be set before the form loads, because Load and every handler read it.
''' </summary>
Public Class Frm_SaleTaxInvoiceAddEdit_Dc4

    ''' <summary>
    ''' Owning invoice form, which supplies settings, combo selections, helper methods and the
    ''' target grid; Load dereferences it without a check.
    ''' </summary>
    Public SourceForm As Frm_SaleTaxInvoice4

    Private Sub Frm_SaleTaxInvoiceAddEdit_Dc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim MyDataSet As DataSet

        ' Row is -1 when the label is not in the table, hence the >= 0 guard. BarcodeActive 0
        ' collapses the row to height 0, 1 sets it to 26, and any other value leaves the designer
        ' height.
        If Tlp_Item.GetPositionFromControl(Lbl_ItemBarcode).Row >= 0 And SourceForm.BarcodeActive = 0 Then
            Tlp_Item.RowStyles(Tlp_Item.GetPositionFromControl(Lbl_ItemBarcode).Row).Height = 0
        End If

        If Tlp_Item.GetPositionFromControl(Lbl_ItemBarcode).Row >= 0 And SourceForm.BarcodeActive = 1 Then
            Tlp_Item.RowStyles(Tlp_Item.GetPositionFromControl(Lbl_ItemBarcode).Row).Height = 26

        End If
        Lbl_ItemBarcode.Text = SourceForm.Barcode_Caption
        ' The barcode label and textbox are shown only when BarcodeActive is exactly 1.
        Lbl_ItemBarcode.Visible = IIf(SourceForm.BarcodeActive = 1, True, False)
        Txt_Barcode.Visible = Lbl_ItemBarcode.Visible

        ' An aggregate without GROUP BY returns one row, and ifnull turns an empty match into
        ' now(). With no matching documents, both pickers therefore default to the current moment.
        MyDataSet = Common.MyDataSet("select ifnull(min(dated),now()),ifnull(max(dated),now()) from saletax_m where vouchertype_id in (" & SourceForm.DetailLinked_VoucherTypeId & ") and companies_id=" & SourceForm.Cmb_Company.SelectedValue & " and fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue, "saletax_m")
        If MyDataSet.Tables(0).Rows.Count > 0 Then
            Dt_From.Value = MyDataSet.Tables(0).Rows(0).Item(0)
            Dt_To.Value = MyDataSet.Tables(0).Rows(0).Item(1)
        End If

        ' Each of the six filter columns is shown only when its caption is non-empty and its
        ' visible flag is 1; otherwise its column width is set to 0 so it takes no space. Attrib1
        ' is filtered as a date range with two pickers, and Attrib2 to Attrib5 as combos. When
        ' Serialized_Inventory is not 1, the whole panel is hidden.
        If SourceForm.Serialized_Inventory = 1 Then
            If Len(SourceForm.SerialNumber_Caption) > 0 And SourceForm.Serial_visible = 1 Then
                Lbl_Serial.Visible = True
                Lbl_Serial.Text = SourceForm.SerialNumber_Caption
                Txt_Serial.Visible = True
            Else
                Tlp_SerializedInventory.ColumnStyles.Item(0).Width = 0
            End If

            If Len(SourceForm.Attrib1_Caption) > 0 And SourceForm.Attrib1_Visible = 1 Then
                Lbl_Attrib1.Visible = True
                Lbl_Attrib1.Text = SourceForm.Attrib1_Caption
                Dt_ExpiryFrom.Visible = True
                Dt_ExpiryTo.Visible = True
            Else
                Tlp_SerializedInventory.ColumnStyles.Item(1).Width = 0
            End If

            If Len(SourceForm.Attrib2_Caption) > 0 And SourceForm.Attrib2_Visible = 1 Then
                Lbl_Attrib2.Visible = True
                Lbl_Attrib2.Text = SourceForm.Attrib2_Caption
                Cmb_Attrib2.Visible = True
            Else
                Tlp_SerializedInventory.ColumnStyles.Item(2).Width = 0
            End If

            If Len(SourceForm.Attrib3_Caption) > 0 And SourceForm.Attrib3_Visible = 1 Then
                Lbl_Attrib3.Visible = True
                Lbl_Attrib3.Text = SourceForm.Attrib3_Caption
                Cmb_Attrib3.Visible = True
            Else
                Tlp_SerializedInventory.ColumnStyles.Item(3).Width = 0
            End If

            If Len(SourceForm.Attrib4_Caption) > 0 And SourceForm.Attrib4_Visible = 1 Then
                Lbl_Attrib4.Visible = True
                Lbl_Attrib4.Text = SourceForm.Attrib4_Caption
                Cmb_Attrib4.Visible = True
            Else
                Tlp_SerializedInventory.ColumnStyles.Item(4).Width = 0
            End If

            If Len(SourceForm.Attrib5_Caption) > 0 And SourceForm.Attrib5_Visible = 1 Then
                Lbl_Attrib5.Visible = True
                Lbl_Attrib5.Text = SourceForm.Attrib5_Caption
                Cmb_Attrib5.Visible = True
            Else
                Tlp_SerializedInventory.ColumnStyles.Item(5).Width = 0
            End If

        Else
            Tlp_SerializedInventory.Visible = False
        End If
        ' The result grid is set up by the owner, so its column names match those that the
        ' double-click handler copies by name.
        SourceForm.SetupDetailGrid(Grd_UnInvoicedDCs, True)
        ' Only the single-row appearance repositions the form. It centres the form horizontally on
        ' the first screen's working area, 50 px from the top. For example, a width of 1920 and a
        ' form width of 800 give Left = 560.
        Select Case SourceForm.DetailScreenAppearance
            Case DetailAppearance.MultiRow_MatrixAppearance
            Case DetailAppearance.SingleRow_NonMatrixAppearance
                Me.Left = (System.Windows.Forms.Screen.AllScreens(0).WorkingArea.Width / 2) - (Me.Width / 2)
                Me.Top = 50
        End Select
    End Sub

    ''' <summary>
    ''' One handler serves Cmb_Attrib2 to Cmb_Attrib5. The last character of the sender's name picks
    ''' the column, so Cmb_Attrib4 queries attrib4. The list is rebuilt every time it opens.
    ''' </summary>
    Private Sub Cmb_Attrib_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Attrib2.DropDown, Cmb_Attrib3.DropDown, Cmb_Attrib4.DropDown, Cmb_Attrib5.DropDown
        sender.Items.Clear()

        Dim cn As New MySql.Data.MySqlClient.MySqlConnection(Common.myConnectionString)
        cn.Open()
        Dim cmd As MySql.Data.MySqlClient.MySqlCommand
        Dim drd As MySql.Data.MySqlClient.MySqlDataReader

        ' Values come from both items_opening and saletax_d, restricted to items of the selected
        ' company and fiscal year. UNION removes repeated value/item pairs, and the outer DISTINCT
        ' collapses repeated values across items.
        cmd = New MySql.Data.MySqlClient.MySqlCommand("SELECT DISTINCT derivedtbl_1.attrib" & Microsoft.VisualBasic.Right(sender.name, 1) & " FROM (SELECT attrib" & Microsoft.VisualBasic.Right(sender.name, 1) & ",item_id FROM items_opening UNION Select attrib" & Microsoft.VisualBasic.Right(sender.name, 1) & ",item_id FROM saletax_d) derivedtbl_1 INNER JOIN items ON derivedtbl_1.item_id = items.item_id where items.companies_id=" & Common.MyConvertToDecimal(SourceForm.Cmb_Company.SelectedValue) & " and items.fiscalyear_Id=" & Common.MyConvertToDecimal(SourceForm.Cmb_FiscalYear.SelectedValue) & " ", Common.conn)

        drd = cmd.ExecuteReader

        While drd.Read
            sender.Items.Add(drd.Item(0))
        End While
        drd.Close()
        cn.Close()
        ' Sorting is applied after loading, so the list shows in alphabetical order whatever order
        ' the reader returned.
        sender.Sorted = True
    End Sub

    Private Sub Cmd_ShowResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowResults.Click
        ' The button is disabled while the query runs, so repeated clicks cannot start overlapping
        ' fills.
        Cmd_ShowResults.Enabled = False
        Dim DynamicWhereClause As String
        ' Each filter is appended only when its control has a value: an item id above 0, an Id
        ' other than "" or "0", or a non-empty ref or serial. Text is escaped and quoted. For
        ' example, item 15 and ref A1 give " and saletax_d.item_id =15 and saletax_m.ref_no = 'A1'
        ' ".
        DynamicWhereClause = IIf(Common.MyConvertToDecimal(SlcMultiCombo_Item.MyId) <= 0, "", " and saletax_d.item_id =" & (Common.MyConvertToDecimal(SlcMultiCombo_Item.MyId))) & IIf(Txt_Id.Text = "0" Or Txt_Id.Text = "", "", " and saletax_m.display_id =" & Common.MyConvertToDecimal(Txt_Id.Text)) & IIf(Txt_Ref.Text = "", "", " and saletax_m.ref_no = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Txt_Ref.Text) & "' ") & IIf(Txt_Serial.Text = "", "", " and saletax_d.Serial = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Txt_Serial.Text) & "' ")

        ' The expiry filter is added when either picker is checked, and an unchecked side falls
        ' back to 1901/1/1 or 2999/1/1. The time is dropped (the picker's Date), and
        ' the To date is pushed to the last second of its day. For example, a To of Mar 5 becomes
        ' Mar 5 23:59:59.
        DynamicWhereClause = DynamicWhereClause & IIf(Dt_ExpiryFrom.Checked Or Dt_ExpiryTo.Checked, " and saletax_d.Attrib1 between '" & IIf(Dt_ExpiryFrom.Checked, Common.MySqlDateTime(Dt_ExpiryFrom.Value.Date), Common.MySqlDateTime(CDate("1901/1/1"))) & "' and '" & IIf(Dt_ExpiryTo.Checked, Common.MySqlDateTime(DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Dt_ExpiryTo.Value.Date))), Common.MySqlDateTime(CDate("2999/1/1"))) & "' ", "") & IIf(Cmb_Attrib2.Text = "", "", " and saletax_d.Attrib2 = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Cmb_Attrib2.Text) & "' ") & IIf(Cmb_Attrib3.Text = "", "", " and saletax_d.Attrib3 = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Cmb_Attrib3.Text) & "' ") & IIf(Cmb_Attrib4.Text = "", "", " and saletax_d.Attrib4 = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Cmb_Attrib4.Text) & "' ") & IIf(Cmb_Attrib5.Text = "", "", " and saletax_d.Attrib5 = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Cmb_Attrib5.Text) & "' ")


        ' The document date range is always applied and, unlike the expiry range, keeps the
        ' pickers' time of day.
        DynamicWhereClause = DynamicWhereClause & " and saletax_m.dated between '" & Common.MySqlDateTime(Dt_From.Value) & "' and '" & Common.MySqlDateTime(Dt_To.Value) & "'"

        ' The built fragment begins with " and", so Fill_Detail must append it after its own
        ' conditions.
        SourceForm.Fill_Detail(0, 0, 0, True, DynamicWhereClause, Grd_UnInvoicedDCs, 0, 0)

        Cmd_ShowResults.Enabled = True
    End Sub

    ''' <summary>
    ''' Id and Name are the aliases used by the dropdown query. They are stored as MyId and MyText,
    ''' which the search filter and the next dropdown text read.
    ''' </summary>
    Private Sub SlcMultiCombo_Item_AfterSelectEvent() Handles SlcMultiCombo_Item.AfterSelectEvent
        SlcMultiCombo_Item.MyId = SlcMultiCombo_Item.SelectedRow.Item("Id")
        SlcMultiCombo_Item.MyText = SlcMultiCombo_Item.SelectedRow.Item("Name")
    End Sub

    ''' <summary>
    ''' Nothing is loaded unless both company and fiscal year values are numeric, because they are
    ''' concatenated into the SQL. The search text is wrapped in % for a contains match on barcode
    ''' or name, after single quotes are stripped. For example, typing pen matches Blue Pen.
    ''' </summary>
    Private Sub SlcMultiCombo_Item_Dropdown() Handles SlcMultiCombo_Item.Dropdown
        If Not IsNumeric(SourceForm.Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(SourceForm.Cmb_Company.SelectedValue) Then Exit Sub
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT item_id as 'Id', items.display_id as `#`, item_name as Name " & IIf(SourceForm.BarcodeActive = 1, " , barcode as Barcode", "") & " FROM items WHERE  items.companies_id=" & SourceForm.Cmb_Company.SelectedValue & " and items.fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & SourceForm.Item_VoucherTypeId & ") and (barcode like @search or item_name like @search) order by item_name", Common.conn)
        cmd.Parameters.AddWithValue("@search", "%" & Replace(SlcMultiCombo_Item.MyText, "'", "") & "%")
        Dim dt As New DataTable
        Dim sda As New MySql.Data.MySqlClient.MySqlDataAdapter
        sda.SelectCommand = cmd
        sda.Fill(dt)
        SlcMultiCombo_Item.Table = dt
        SlcMultiCombo_Item.DisplayMember = "id"
        Dim ColumnsToDisplay(-1) As String, i As Integer
        ' The display list is built one slot at a time, with i holding the next index: Id, #,
        ' Name, and then Barcode only when it was selected above.
        ReDim Preserve ColumnsToDisplay(i) : ColumnsToDisplay(i) = "Id" : i += 1 : ReDim Preserve ColumnsToDisplay(i) : ColumnsToDisplay(i) = "#" : i += 1 : ReDim Preserve ColumnsToDisplay(i) : ColumnsToDisplay(i) = "Name" : i += 1
        If SourceForm.BarcodeActive = 1 Then ReDim Preserve ColumnsToDisplay(i) : ColumnsToDisplay(i) = "Barcode" : i += 1
        SlcMultiCombo_Item.ColumnsToDisplay = ColumnsToDisplay
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        ' Closing discards the dialog; rows already copied stay in the owner grid.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' A result row counts as already added when a visible owner row's DC equals its Trans #.
    ''' Hidden owner rows are skipped, so they do not block adding the row again.
    ''' </summary>
    Private Sub Grd_UnInvoicedDCs_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_UnInvoicedDCs.DoubleClick
        Dim i, j As Integer
        If Grd_UnInvoicedDCs.RowCount = 0 Then Exit Sub

        With Grd_UnInvoicedDCs
            For i = 0 To SourceForm.Grd_SaleTax.Rows.Count - 1
                If SourceForm.Grd_SaleTax.Rows(i).Visible And SourceForm.Grd_SaleTax.Rows(i).Cells("DC").Value = .Rows(.CurrentCellAddress.Y).Cells("Trans #").Value Then
                    MsgBox("Already found", MsgBoxStyle.Information)
                    Exit Sub
                End If
            Next
        End With
        With SourceForm.Grd_SaleTax
            ' The new row is filled column by column by name from the current result row, so every
            ' owner column name must also exist in Grd_UnInvoicedDCs.
            .Rows.Add()
            For j = 0 To .ColumnCount - 1
                .Rows(.Rows.Count - 1).Cells(.Columns(j).Name).Value = Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(.Columns(j).Name).Value
            Next
            ' The copied row gets a random fraction in [0,1) as its own Trans #. The source Trans
            ' # goes to DC, which the duplicate check above compares, and Link # and Link Ref fill
            ' the link columns.
            .Rows(.Rows.Count - 1).Cells("Trans #").Value = Rnd()
            .Rows(.Rows.Count - 1).Cells("DC").Value = Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Trans #").Value
            .Rows(.Rows.Count - 1).Cells("Linked with").Value = Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Link #").Value
            .Rows(.Rows.Count - 1).Cells("Linked Ref.").Value = Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Link Ref").Value

            ' The row is marked Inserted, and then the owner's Update_net is called after the row
            ' is complete.
            .Rows(.Rows.Count - 1).Cells("Edit_Status").Value = Common.Detail_EditStatus.Inserted
        End With
        SourceForm.Update_net()
    End Sub

    Private Sub Grd_UnInvoicedDCs_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Grd_UnInvoicedDCs.KeyPress
        ' Esc (27) closes the dialog, and Space (32) adds the current row exactly as a
        ' double-click does.
        Select Case e.KeyChar
            Case Chr(27) : Me.Dispose()
            Case Chr(32) : Grd_UnInvoicedDCs_DoubleClick(sender, e)
        End Select
    End Sub

    Private Sub Txt_Barcode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Barcode.GotFocus
        Txt_Barcode.SelectAll()
    End Sub

    Private Sub Txt_Barcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Barcode.KeyPress
        ' Enter is swallowed. A non-empty barcode is looked up through SourceForm.Item_Detail with
        ' the selected customer, company and fiscal year, and the found item fills the item combo
        ' for the next search. The text is then selected for the next scan. An empty Enter moves
        ' focus to the item combo.
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            If Txt_Barcode.TextLength > 0 Then
                Dim Item_Detail As Frm_SaleTaxInvoice4.iDetail
                Item_Detail = SourceForm.Item_Detail(Me, SourceForm.Item_VoucherTypeId, Common.MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId), Txt_Barcode.Text, 0, "", "01/01/1901", "", "", "", "", SourceForm.Cmb_Company.SelectedValue, SourceForm.Cmb_FiscalYear.SelectedValue, 0, 0)
                SlcMultiCombo_Item.MyId = Item_Detail.item_id
                SlcMultiCombo_Item.MyText = Item_Detail.item_name
                Txt_Barcode.SelectAll()
            Else
                SlcMultiCombo_Item.Focus()
            End If
        End If
    End Sub
End Class
