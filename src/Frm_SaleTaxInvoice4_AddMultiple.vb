' Lets the user pick stock items for a sale tax invoice, price them and append them to the invoice
' that opened the dialog. Category and class dropdowns plus a name box filter the items.
' Cmd_Show_Click loads one row per matching item and unit into Grd_UnInvoicedDCs, using
' Fill_ItemDetail, which gets its prices from Item_Detail. Entering an editable cell places a
' floating TextBox or ComboBox over it; its KeyDown handler writes the value back, calls
' Calc_Amount and moves on through the Row and Col fields that GetNextVisibleCell sets. On OK,
' rows with a nonzero quantity are copied by column position into SourceForm.Grd_SaleTax. When
' SourceForm enables customer jobs, Load also fills a side grid with that job's receipt and
' payment totals.
Imports MySql.Data.MySqlClient

''' <summary>
''' Works as a modal picker. The caller assigns SourceForm and shows the dialog. By the time
''' DialogResult.OK comes back, the chosen rows are already in the caller's grid and its totals are
''' already refreshed.
''' </summary>
Public Class Frm_SaleTaxInvoice4_AddMultiple
    ''' <summary>
    ''' Owning invoice form. Load, both dropdowns, Show, the item lookup and every column caption
    ''' read from it, so it must be assigned before the form loads. If it is Nothing, the first
    ''' member access in Load throws.
    ''' </summary>
    Public SourceForm As Frm_SaleTaxInvoice4
    ''' <summary>
    ''' Voucher type of the item categories for the selected company and fiscal year, read once in
    ''' Load. It stays 0 when vouchertype_item has no matching row, and the category dropdown then
    ''' filters on VoucherType_Id=0.
    ''' </summary>
    Dim CategoryVoucherType_Id As Integer
    Dim Clipboard_GrdSaleTax(,) As String = New String(-1, -1) {}
    ''' <summary>
    ''' Output of GetNextVisibleCell together with Row. The keydown handlers read both fields right
    ''' after calling it to set the grid's CurrentCell, so no other call may run in between.
    ''' </summary>
    Dim Col As Integer
    Dim Row As Integer

    ''' <summary>
    ''' Copies every picked row into the invoice grid by column index: column C here goes to column
    ''' C there. This relies on the layout that SourceForm.SetupDetailGrid gives this grid in Load
    ''' matching the invoice grid column for column.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Ok.Click
        ' VB names are case-insensitive, so the For C loop below reuses this variable as its
        ' column counter.
        Dim c As Integer = 0
        For R = 0 To Grd_UnInvoicedDCs.RowCount - 1
            ' Fill_ItemDetail starts every row at quantity 0, so only rows where the user typed a
            ' quantity are copied. For example, 8 rows shown with quantities on 3 of them appends
            ' 3 rows.
            If Grd_UnInvoicedDCs.Rows(R).Cells(SourceForm.Qty_Caption).Value <> 0 Then
                SourceForm.Grd_SaleTax.Rows.Add()
                ' RR is the last row index after the add, which is the row each cell value is
                ' written to.
                Dim RR As Integer = SourceForm.Grd_SaleTax.Rows.Count - 1
                For C = 0 To Grd_UnInvoicedDCs.ColumnCount - 1
                    SourceForm.Grd_SaleTax.Rows(RR).Cells(C).Value = Grd_UnInvoicedDCs.Rows(R).Cells(C).Value
                Next
            End If
        Next
        ' Totals are recomputed once, after all rows are appended, rather than once per row.
        SourceForm.Update_net()
        ' Setting DialogResult tells the caller that rows were added; Close then ends the modal
        ' loop.
        DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Nothing is copied, so every row loaded into Grd_UnInvoicedDCs is discarded with the form.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs once when the dialog opens. It resolves the category voucher type, builds the picker
    ''' grid from the invoice's detail layout, and then either hides or fills the customer-job
    ''' summary grid, depending on SourceForm.CustJob_Visible.
    ''' </summary>
    Private Sub Frm_SaleTaxInvoice3_AddMultiple_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim Ds As DataSet

        ' The ids are concatenated straight into the SQL from the invoice form's company and
        ' fiscal-year combos and its item voucher type.
        Ds = Common.MyDataSet("select CategoryVoucherType_Id from vouchertype_item where Company_Id=" & SourceForm.Cmb_Company.SelectedValue & " and fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & SourceForm.Item_VoucherTypeId, "vouchertype_item")
        ' Only the first row is used; with no rows the field keeps its default 0.
        If Ds.Tables(0).Rows.Count > 0 Then CategoryVoucherType_Id = Ds.Tables(0).Rows(0).Item("CategoryVoucherType_Id")

        ' Reusing the invoice's own grid setup gives this grid the same column names, captions and
        ' order, and the positional copy in OK_Button_Click depends on that.
        SourceForm.SetupDetailGrid(Grd_UnInvoicedDCs, False)
        Common.Set_GridColumnAutoSizeMode(Grd_UnInvoicedDCs)

        ' A CustJob_Visible of 0 hides the job summary and shrinks the form to fit only the item
        ' grid; any other value shows and fills it.
        If SourceForm.CustJob_Visible = 0 Then
            Grd_CustJobTrans.Visible = False
            ' The grid width and the two controls' Left positions are saved before the form is
            ' resized and restored afterwards. This keeps them where the designer put them even if
            ' anchoring would have moved or stretched them.
            Dim g1W, tlpOkCancelLeft, cmdShowLeft As Integer
            g1W = Grd_UnInvoicedDCs.Width
            tlpOkCancelLeft = Tlp_OkCancel.Left
            cmdShowLeft = Cmd_Show.Left
            ' The new form width is the grid width plus three left margins. For example, Left 12
            ' and Width 600 give 636.
            Me.Width = Grd_UnInvoicedDCs.Left * 3 + Grd_UnInvoicedDCs.Width
            Grd_UnInvoicedDCs.Width = g1W
            Tlp_OkCancel.Left = tlpOkCancelLeft
            Cmd_Show.Left = cmdShowLeft
        Else
            ' The job grid gets three text columns, Date, On Account of and Amount, and every row
            ' added below supplies values in that order.
            Grd_CustJobTrans.Visible = True
            Grd_CustJobTrans.RowHeadersVisible = False
            Common.CreateTextBoxCol(Grd_CustJobTrans, "Date", True, 0)
            Common.CreateTextBoxCol(Grd_CustJobTrans, "On Account of", True, 0)
            Common.CreateTextBoxCol(Grd_CustJobTrans, "Amount", True, 0)

            ' Both totals start at 0, so a job with no receipts or no payments still produces a
            ' zero total row and a valid excess row.
            Dim TotalReceivedAmount As Decimal = 0
            Dim TotalPaidAmount As Decimal = 0
            Dim sqlDS As DataSet
            ' A SUM with no GROUP BY returns exactly one row, so the loop below runs once. The row
            ' holds NULL when no receipt matches this customer, job and receipt voucher type.
            sqlDS = Common.MyDataSet("SELECT SUM(salereceipt_m.Chq_Amount) FROM salereceipt_m" _
                                     & " where salereceipt_m.customer_id=" & Common.MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId) _
                                     & " and salereceipt_m.Job_Id=" & Common.MyConvertToDecimal(SourceForm.SlcMultiCombo_CustJob.MyId) _
                                     & " and salereceipt_m.vouchertype_id=" & SourceForm.CustJob_ReceiptVoucherType_Id, "salereceipt_m")
            For r = 0 To sqlDS.Tables(0).Rows.Count - 1
                With sqlDS.Tables(0).Rows(r)
                    ' A NULL sum arrives as DBNull and is treated as 0, so the total row still
                    ' shows an amount.
                    If TypeOf (.Item(0)) Is System.DBNull Then
                        TotalReceivedAmount = System.Convert.ToDecimal(0)
                    Else
                        TotalReceivedAmount = CDec(.Item(0))
                    End If
                    Grd_CustJobTrans.Rows.Add("", "TOTAL RECEIVED :-", Common.MyConvertToCurrency(TotalReceivedAmount))
                End With
            Next
            ' Payments live in the same salereceipt_m table as receipts and differ only by voucher
            ' type, here CustJob_PaymentVoucherType_Id.
            sqlDS = Common.MyDataSet("SELECT SUM(salereceipt_m.Chq_Amount) FROM salereceipt_m" _
                                     & " where salereceipt_m.customer_id=" & Common.MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId) _
                                     & " and salereceipt_m.Job_Id=" & Common.MyConvertToDecimal(SourceForm.SlcMultiCombo_CustJob.MyId) _
                                     & " and salereceipt_m.vouchertype_id=" & SourceForm.CustJob_PaymentVoucherType_Id, "salereceipt_m")
            For r = 0 To sqlDS.Tables(0).Rows.Count - 1
                With sqlDS.Tables(0).Rows(r)
                    If TypeOf (.Item(0)) Is System.DBNull Then
                        TotalPaidAmount = System.Convert.ToDecimal(0)
                    Else
                        TotalPaidAmount = CDec(.Item(0))
                    End If
                    Grd_CustJobTrans.Rows.Add("", "TOTAL PAID :-", Common.MyConvertToCurrency(TotalPaidAmount))
                End With
            Next
            ' Shows whichever side is larger. Received 1000 and paid 400 gives EXCESS RECEIVED
            ' 600; equal totals fall to the Else branch and show EXCESS PAID 0.
            If TotalReceivedAmount > TotalPaidAmount Then
                Grd_CustJobTrans.Rows.Add("", "EXCESS RECEIVED :-", Common.MyConvertToCurrency(TotalReceivedAmount - TotalPaidAmount))
            Else
                Grd_CustJobTrans.Rows.Add("", "EXCESS PAID :-", Common.MyConvertToCurrency(TotalPaidAmount - TotalReceivedAmount))
            End If

            ' A row with only the first cell set acts as a blank separator before the itemised
            ' lists.
            Grd_CustJobTrans.Rows.Add("")
            Grd_CustJobTrans.Rows.Add("", "-- ALL RECEIPTS --", "")
            ' Lists each receipt for the customer and job, oldest first, naming it by the item its
            ' SubJob_Id points to. The INNER JOIN leaves out any receipt whose SubJob_Id has no
            ' items row.
            sqlDS = Common.MyDataSet("SELECT salereceipt_m.Display_Id, salereceipt_m.dated, salereceipt_m.Chq_Amount, items.item_name FROM salereceipt_m" _
                                     & " INNER JOIN items  ON (salereceipt_m.SubJob_Id = items.item_id)" _
                                     & " where salereceipt_m.customer_id=" & Common.MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId) _
                                     & " and salereceipt_m.Job_Id=" & Common.MyConvertToDecimal(SourceForm.SlcMultiCombo_CustJob.MyId) _
                                     & " and salereceipt_m.vouchertype_id=" & SourceForm.CustJob_ReceiptVoucherType_Id _
                                     & " order by dated", "salereceipt_m")
            For r = 0 To sqlDS.Tables(0).Rows.Count - 1
                With sqlDS.Tables(0).Rows(r)
                    ' The Date column gets the receipt date, On Account of gets the sub-job item
                    ' name, and Amount gets the cheque amount as currency.
                    Grd_CustJobTrans.Rows.Add(.Item("Dated"), .Item("item_name"), Common.MyConvertToCurrency(.Item("Chq_Amount")))
                End With
            Next
            ' Heading for the payment list, built the same way as the receipt list but with the
            ' payment voucher type.
            Grd_CustJobTrans.Rows.Add("", "-- ALL PAYMENTS --", "")
            sqlDS = Common.MyDataSet("SELECT salereceipt_m.Display_Id, salereceipt_m.dated, salereceipt_m.Chq_Amount, items.item_name FROM salereceipt_m" _
                                     & " INNER JOIN items  ON (salereceipt_m.SubJob_Id = items.item_id)" _
                                     & " where salereceipt_m.customer_id=" & Common.MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId) _
                                     & " and salereceipt_m.Job_Id=" & Common.MyConvertToDecimal(SourceForm.SlcMultiCombo_CustJob.MyId) _
                                     & " and salereceipt_m.vouchertype_id=" & SourceForm.CustJob_PaymentVoucherType_Id _
                                     & " order by dated", "salereceipt_m")
            For r = 0 To sqlDS.Tables(0).Rows.Count - 1
                With sqlDS.Tables(0).Rows(r)
                    Grd_CustJobTrans.Rows.Add(.Item("Dated"), .Item("item_name"), Common.MyConvertToCurrency(.Item("Chq_Amount")))
                End With
            Next
            ' Column sizing is applied only after all summary rows exist, so widths fit the final
            ' content.
            Common.Set_GridColumnAutoSizeMode(Grd_CustJobTrans)
        End If

    End Sub

    ''' <summary>
    ''' Fills the class picker with non-postable items (ispostable = 0) of the invoice's item
    ''' voucher type, company and fiscal year whose names contain the typed text. When a category is
    ''' chosen, only classes in that category are listed.
    ''' </summary>
    Private Sub SlcMultiCombo_Class_Dropdown() Handles SlcMultiCombo_Class.Dropdown
        Dim DA As New MySqlDataAdapter
        Dim DTable As New DataTable
        ' The category clause is added only when the category picker's MyId converts to a nonzero
        ' number; otherwise every category is listed.
        DA.SelectCommand = New MySqlCommand("SELECT items.item_id as 'Id', items.item_name as 'Class',customer_type.customertype_name as 'Category'" _
                                & " FROM items" _
                                & " inner join customer_type on items.itemscategory_id=customer_type.customertype_id" _
                                & " WHERE (items.ispostable = 0) " _
                                & IIf(Common.MyConvertToDecimal(SlcMultiCombo_Category.MyId) = 0, "", "and items.itemscategory_id=" & SlcMultiCombo_Category.MyId) _
                                & " AND (items.fiscalyear_id = " & SourceForm.Cmb_FiscalYear.SelectedValue _
                                & ") AND (items.companies_id = " & SourceForm.Cmb_Company.SelectedValue _
                                & ") and (items.item_name like @ClassName) and items.vouchertype_id=(" & SourceForm.Item_VoucherTypeId & ") ORDER BY items.item_name ", Common.conn)
        ' The typed text is wrapped in % signs for a contains match, and apostrophes become
        ' backticks before the text is bound to @ClassName.
        DA.SelectCommand.Parameters.AddWithValue("@ClassName", "%" & Replace(SlcMultiCombo_Class.MyText, "'", "`") & "%")

        DA.Fill(DTable)
        SlcMultiCombo_Class.Table = DTable
        ' The picker displays the Id column, while the grid columns shown in the dropdown are Id,
        ' Class and Category.
        SlcMultiCombo_Class.DisplayMember = "Id"
        SlcMultiCombo_Class.ColumnsToDisplay = New String() {"Id", "Class", "Category"}
    End Sub

    ''' <summary>
    ''' Fills the category picker with postable customer_type rows of CategoryVoucherType_Id for the
    ''' invoice's company and fiscal year, matched on the typed name. Load must have run first so
    ''' that the voucher type is set.
    ''' </summary>
    Private Sub SlcMultiCombo_Category_Dropdown() Handles SlcMultiCombo_Category.Dropdown
        Dim DA As New MySqlDataAdapter
        Dim DTable As New DataTable
        DA.SelectCommand = New MySqlCommand("SELECT customer_type.customertype_id as Id,customer_type.customertype_name as Name" _
                                & " FROM customer_type " _
                                & " where customertype_name like @CategoryName" _
                                & " and company_id=" & SourceForm.Cmb_Company.SelectedValue _
                                & " and fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue _
                                & " and VoucherType_Id=" & CategoryVoucherType_Id _
                                & " and ispostable=1 order by customertype_name", Common.conn)
        ' The typed text is wrapped in % signs so that any name containing it matches.
        DA.SelectCommand.Parameters.AddWithValue("@CategoryName", "%" & SlcMultiCombo_Category.MyText & "%")
        DA.Fill(DTable)
        SlcMultiCombo_Category.Table = DTable
        SlcMultiCombo_Category.DisplayMember = "Id"
        SlcMultiCombo_Category.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Rebuilds the item list from scratch. It removes any open cell editor, empties the grid,
    ''' queries active postable items with their units at SourceForm.VisibleLevels under the
    ''' optional category, class and name filters, and adds one row per item and unit through
    ''' Fill_ItemDetail.
    ''' </summary>
    Private Sub Cmd_Show_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Show.Click
        ' The editor panel is removed first so that no floating TextBox or ComboBox stays over a
        ' cell whose row is about to vanish.
        Dispose_Holder(Me)
        ' Clearing the rows here means each Show replaces the list rather than adding to it.
        Grd_UnInvoicedDCs.RowCount = 0
        Dim sqlDS As New DataSet
        Dim DA As New MySqlDataAdapter
        ' The outer join yields one result row per unit of an item, so an item with two units at
        ' visible levels appears twice. The level IN filter on items_unit also drops items with no
        ' unit row, because a NULL level never matches IN.
        DA.SelectCommand = New MySqlCommand("SELECT items.item_id as 'Id',items.item_name as Name " _
                                & " ,items_unit.itemunit_id as unit_id " _
                                & " FROM items  " _
                                & " left outer join items_unit on items.item_id=items_unit.item_id " _
                                & " WHERE  " _
                                & " items.active=1 and items.ispostable=1 " _
                                & " and items.vouchertype_Id=" & SourceForm.Item_VoucherTypeId _
                                & " and items.fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue _
                                & " and items.companies_id=" & SourceForm.Cmb_Company.SelectedValue _
                                & " and items_unit.level in (" & SourceForm.VisibleLevels & ")" _
                                & IIf(Common.MyConvertToDecimal(SlcMultiCombo_Category.MyId) = 0, "", " and items.itemscategory_id=" & SlcMultiCombo_Category.MyId) _
                                & IIf(Common.MyConvertToDecimal(SlcMultiCombo_Class.MyId) = 0, "", " and items.head_Itemid=" & SlcMultiCombo_Class.MyId) _
                                & IIf(Len(Txt_Item.Text) = 0, "", " and items.item_name like @ItemName") _
                                & " order by items.item_id", Common.conn)
        ' The parameter is bound whether or not the name clause was added. Apostrophes become
        ' backticks and the text is wrapped in % signs for a contains match.
        DA.SelectCommand.Parameters.AddWithValue("@ItemName", "%" & Replace(Txt_Item.Text, "'", "`") & "%")
        DA.Fill(sqlDS, "items")

        If sqlDS.Tables(0).Rows.Count > 0 Then
            For i As Integer = 0 To sqlDS.Tables(0).Rows.Count - 1
                With sqlDS.Tables(0).Rows(i)
                    ' Each result row passes its own unit id, so Fill_ItemDetail prices that exact
                    ' unit rather than the item's default one.
                    Fill_ItemDetail(.Item("Id"), .Item("unit_id"))
                End With
            Next
        End If
    End Sub

    ''' <summary>
    ''' Appends one editable row for the given item and unit. Identity and unit cells come from
    ''' Item_Detail, location and currency defaults come from customer_type, prices are scaled by
    ''' the unit multiplier, the quantity starts at 0 and every discount and tax cell starts at 0.
    ''' If the item cannot be resolved, it beeps and adds nothing.
    ''' </summary>
    Private Sub Fill_ItemDetail(ByVal item_id As Integer, ByVal unit_id As Integer)
        Dim DiscPercent As Decimal = 0
        Dim TaxPercent As Decimal = 0
        Dim iDetail As iDetail
        ' Only the item, unit, customer, company and fiscal year narrow the lookup here. Barcode,
        ' serial and the attribute texts are empty, and the Expiry date is fixed at 01/01/1901.
        iDetail = Item_Detail(Me, SourceForm.Item_VoucherTypeId, System.Convert.ToInt32(Common.MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId)), "", item_id, "", CDate("01/01/1901"), "", "", "", "", SourceForm.Cmb_Company.SelectedValue, SourceForm.Cmb_FiscalYear.SelectedValue, unit_id)

        ' Item_Detail leaves item_id as Nothing when none of its queries returned a row, and that
        ' case goes to the Beep.
        If iDetail.item_id <> Nothing Then
            Dim rate As Object

            With Grd_UnInvoicedDCs
                Dim RowRateUnit As Integer = 0
                Dim r As Integer = 0
                Dim iQty As Decimal = 0
                ' The new row is appended and r records its index for every cell write below.
                .Rows.Add()
                r = .Rows.Count - 1
                Dim Serial As Decimal = 0
                iQty = 0
                ' Trans # gets a random Single from Rnd, which lies between 0 inclusive and 1
                ' exclusive.
                .Rows(r).Cells("Trans #").Value = Rnd()
                ' Zero ids and empty texts in the job and order columns record that the row is
                ' tied to no job line or order line.
                .Rows(r).Cells("Job_SaleTaxD_id").Value = 0
                .Rows(r).Cells(SourceForm.job_caption & " Item").Value = ""
                .Rows(r).Cells("Order_SaleTaxD_id").Value = 0
                .Rows(r).Cells("Order").Value = ""

                Dim sqlDS As DataSet

                ' The default from-location is looked up by SourceForm's default id. If no
                ' postable customer_type row matches, the id cell gets 0 and the name cell stays
                ' empty.
                sqlDS = Common.MyDataSet("select * from customer_type where  ispostable=1 and VoucherType_Id=" & SourceForm.Location_VoucherTypeId & " and CustomerType_Id=" & SourceForm.LocationFromDefault_Id, "customer_type")
                If sqlDS.Tables(0).Rows.Count > 0 Then
                    .Rows(r).Cells("From Location #").Value = sqlDS.Tables(0).Rows(0).Item("CustomerType_Id")
                    .Rows(r).Cells(SourceForm.FromLocationD_Caption).Value = sqlDS.Tables(0).Rows(0).Item("CustomerType_Name")
                Else
                    .Rows(r).Cells("From Location #").Value = 0
                    .Rows(r).Cells(SourceForm.FromLocationD_Caption).Value = ""
                End If

                ' The to-location is resolved the same way from its own voucher type and default
                ' id.
                sqlDS = Common.MyDataSet("select * from customer_type where  ispostable=1 and VoucherType_Id=" & SourceForm.LocationTo_VoucherTypeId & " and CustomerType_Id=" & SourceForm.LocationToDefault_Id, "customer_type")
                If sqlDS.Tables(0).Rows.Count > 0 Then
                    .Rows(r).Cells("To Location #").Value = sqlDS.Tables(0).Rows(0).Item("CustomerType_Id")
                    .Rows(r).Cells(SourceForm.ToLocationD_Caption).Value = sqlDS.Tables(0).Rows(0).Item("CustomerType_Name")
                Else
                    .Rows(r).Cells("To Location #").Value = 0
                    .Rows(r).Cells(SourceForm.ToLocationD_Caption).Value = ""
                End If

                ' Internal item id, local display id, barcode and name all come from the first row
                ' Item_Detail matched.
                .Rows(r).Cells("Item #").Value = iDetail.item_id
                .Rows(r).Cells("Item Local #").Value = iDetail.ItemDisplay_Id
                .Rows(r).Cells(SourceForm.Barcode_Caption).Value = iDetail.barcode
                .Rows(r).Cells("Item / Product Name").Value = iDetail.item_name
                .Rows(r).Cells(SourceForm.SerialNumber_Caption).Value = ""
                ' The Attrib1 column shows the date as text, "Jan 01, 1901". Day and month are
                ' both 01, so parsing gives the same date under either day-month order.
                .Rows(r).Cells(SourceForm.Attrib1_Caption).Value = (Date.Parse("01/01/1901")).ToString("MMM dd, yyyy")
                .Rows(r).Cells(SourceForm.Attrib2_Caption).Value = ""
                .Rows(r).Cells(SourceForm.Attrib3_Caption).Value = ""
                .Rows(r).Cells(SourceForm.Attrib4_Caption).Value = ""
                .Rows(r).Cells(SourceForm.Attrib5_Caption).Value = ""
                ' The secondary quantity columns start at 1.
                .Rows(r).Cells(SourceForm.Qty2_Caption).Value = 1
                .Rows(r).Cells(SourceForm.Qty3_Caption).Value = 1
                .Rows(r).Cells(SourceForm.Qty4_Caption).Value = 1
                ' rate holds the unit multiplier that Item_Detail resolved, which may be the
                ' price-group unit's multiplier rather than the item unit's.
                rate = iDetail.UnitRateEqualTo
                ' The quantity starts at 0. OK_Button_Click skips such rows, so a row is invoiced
                ' only once the user types a quantity.
                .Rows(r).Cells(SourceForm.Qty_Caption).Value = iQty
                .Rows(r).Cells("QtyUnit_id").Value = iDetail.Units_id
                .Rows(r).Cells(SourceForm.Qty_Caption & " Unit").Value = iDetail.Units_name

                ' The quantity unit and the rate unit are both set to Units_id below, so both
                ' conversions use the same multiplier here. Calc_Amount later looks each one up
                ' separately.
                Dim UnitQtyEqualTo = rate
                Dim UnitRateEqualTo = rate
                Dim CurrencyRate_id As Decimal = 0
                ' The currency is the postable customer_type row marked defa=1 for the currency
                ' voucher type. Only the first such row is used, and with none the currency cells
                ' are left unset.
                sqlDS = Common.MyDataSet("select *" _
                                         & " from customer_type" _
                                         & " where ispostable=1" _
                                         & " and vouchertype_id=" & SourceForm.CurrencyVoucherType_Id _
                                         & " and defa=1", "customer_type")
                If sqlDS.Tables(0).Rows.Count > 0 Then
                    .Rows(r).Cells("CurrencyRate_id").Value = sqlDS.Tables(0).Rows(0).Item("customertype_id")
                    .Rows(r).Cells("Curr.").Value = sqlDS.Tables(0).Rows(0).Item("customertype_name")
                End If
                ' Prices are shown scaled by the multiplier. For example, a retail_price of 10
                ' with multiplier 12 shows 120.
                .Rows(r).Cells(SourceForm.RetailPrice_Caption).Value = iDetail.retail_price * UnitRateEqualTo
                .Rows(r).Cells("Min. Rate").Value = iDetail.MinSelling_price * UnitRateEqualTo
                ' The scaled price is written back into iDetail so that the Amount formula below
                ' divides it by the same multiplier again.
                iDetail.discounted_price = iDetail.discounted_price * UnitRateEqualTo
                .Rows(r).Cells(SourceForm.DiscPrice_Caption).Value = iDetail.discounted_price
                .Rows(r).Cells("RateUnit_id(C)").Value = iDetail.Units_id
                .Rows(r).Cells("Rate Unit" & vbCrLf & "(C)").Value = iDetail.Units_name
                ' Saving is the shown retail price minus the shown discounted price. For example,
                ' 120 and 108 give 12.
                .Rows(r).Cells("Saving" & vbCrLf & "(C)").Value = Common.MyConvertToDecimal(.Rows(r).Cells(SourceForm.RetailPrice_Caption).Value) _
                                                                    - Common.MyConvertToDecimal(.Rows(r).Cells(SourceForm.DiscPrice_Caption).Value)
                ' Discount, tax and withholding cells all start at 0. Calc_Amount recomputes them
                ' from their percents once the user edits a quantity or price.
                .Rows(r).Cells("Trade Offer").Value = 0
                .Rows(r).Cells("Disc. Value").Value = 0
                .Rows(r).Cells("Disc.%").Value = 0
                .Rows(r).Cells("Tax Value").Value = 0
                .Rows(r).Cells("Tax %").Value = 0
                .Rows(r).Cells("Tax2 %").Value = 0
                .Rows(r).Cells("Tax2 Value").Value = 0
                .Rows(r).Cells(SourceForm.WHT1_Caption & " %").Value = 0
                .Rows(r).Cells(SourceForm.WHT1_Caption & " Value").Value = 0

                .Rows(r).Cells("Linked with").Value = 0
                ' Amount is (price / rate multiplier) × (quantity × quantity multiplier). With
                ' quantity 0 it is 0. Once the quantity is 2, price 108 and multiplier 12 give 9 ×
                ' 24 = 216.
                .Rows(r).Cells("Amount").Value = (iDetail.discounted_price / UnitRateEqualTo) * (.Rows(r).Cells(SourceForm.Qty_Caption).Value * UnitQtyEqualTo)
                ' AmountMax and AmountMin apply the same formula to the retail and minimum prices.
                .Rows(r).Cells("AmountMax").Value = (iDetail.retail_price / UnitRateEqualTo) * (.Rows(r).Cells(SourceForm.Qty_Caption).Value * UnitQtyEqualTo)
                .Rows(r).Cells("AmountMin").Value = (iDetail.MinSelling_price / UnitRateEqualTo) * (.Rows(r).Cells(SourceForm.Qty_Caption).Value * UnitQtyEqualTo)
                .Rows(r).Cells("DC").Value = 0
                .Rows(r).Cells("S.No.").Value = 0
                Dim Netweight As Integer = 0
                ' The weight column starts at 0; the Weight that Item_Detail returns is not used
                ' here.
                .Rows(r).Cells(SourceForm.Weight_Caption).Value = Common.MyConvertToDecimal(Netweight)
                ' The row is marked as newly inserted through Common.Detail_EditStatus.
                .Rows(r).Cells("Edit_Status").Value = Common.Detail_EditStatus.Inserted
                .Rows(r).Cells("Type").Value = "Normal"
            End With
        Else
            ' An unresolved item adds no row; the beep is the only signal.
            Beep()
        End If
    End Sub

    ''' <summary>
    ''' Result of one Item_Detail lookup. The fields are Object so they can hold whatever the
    ''' DataRow gives back, DBNull included. A fresh value has every field set to Nothing, and that
    ''' is how callers see a miss.
    ''' </summary>
    Structure iDetail
        Public Weight As Object
        Public barcode As Object
        Public item_id As Object
        Public ItemDisplay_Id As Object
        Public item_name As Object
        Public Units_id As Object
        Public Units_name As Object
        Public discounted_price As Object
        Public retail_price As Object
        Public MinSelling_price As Object
        Public Current_Cost As Object
        Public DiscPercent As Object
        Public TaxPercent As Object
        Public Tax2Percent As Object
        Public Wht1Percent As Object
        Public UnitRateEqualTo As Object
    End Structure

    ''' <summary>
    ''' Resolves one item unit and its selling price through a chain of steps, each of which can
    ''' override the one before. Base row; percent markup from SourceForm's option buttons; customer
    ''' price list; the customer's last invoiced rate; price group rate. Item_VoucherTypeId is
    ''' placed inside IN (...), so it may hold a comma-separated list.
    ''' </summary>
    Function Item_Detail(ByVal sender As Object, ByVal Item_VoucherTypeId As String, ByVal Customer_id As Integer, ByVal barcode As String, ByVal item_id As Integer, ByVal Serial As String, ByVal Expiry As Date, ByVal Attrib2 As String, ByVal Attrib3 As String, ByVal Attrib4 As String, ByVal Attrib5 As String, ByVal Company_id As Integer, ByVal FiscalYear_id As Integer, ByVal Unit_id As Integer) As iDetail
        ' Every output starts as Nothing, so a failed lookup returns a value whose item_id is
        ' Nothing.
        Dim p As New iDetail
        p.Weight = Nothing
        p.barcode = Nothing
        p.item_id = Nothing
        p.ItemDisplay_Id = Nothing
        p.item_name = Nothing
        p.Units_id = Nothing
        p.Units_name = Nothing
        p.discounted_price = Nothing
        p.retail_price = Nothing
        p.MinSelling_price = Nothing
        p.Current_Cost = Nothing
        p.UnitRateEqualTo = Nothing
        Dim sqlDS As DataSet
        Dim sql As String
        Dim sqlstring As String
        Dim sql1 As String = ""
        Dim sql2 As String = ""
        ' Only positive ids add filters. Passing 0 for item_id or Unit_id leaves that column
        ' unrestricted.
        If item_id > 0 Then
            sql1 &= " and items.item_id=" & item_id & " "
        End If
        If Unit_id > 0 Then
            sql1 &= " and items_unit.itemunit_id=" & Unit_id & " "
        End If
        ' When neither id narrowed the query, the barcode is used instead. For example, "1234"
        ' matches scancode '1234' or display_id 1234. The scancode table is joined only in this
        ' case.
        If Len(Trim(sql1)) = 0 Then
            sql1 &= " and (items_unit_scancodes.scancode='" & barcode & "'" & IIf(IsNumeric(barcode), " or items.display_id=" & Common.MyConvertToDecimal(barcode), "") & ") "
            sql2 = " inner Join items_unit_scancodes ON items_unit.itemunit_id = items_unit_scancodes.itemunit_id "
        End If
        ' The scancode column is the first scancode of the matched unit, or '' if it has none.
        ' Only the first result row is used below.
        sqlDS = Common.MyDataSet("SELECT  items.item_id,items.Weight  " _
                                 & " ,ifnull((select b.scancode from items_unit_scancodes b inner join items_unit a ON a.itemunit_id = b.itemunit_id where a.itemunit_id=items_unit.itemunit_id limit 1),'')  as scancode  " _
                                 & ",items.Display_Id,items.item_name,items.VoucherType_Id  " _
                                 & ",items_unit.itemunit_id,items_unit.discounted_price,items_unit.retail_price,items_unit.min_price,items_unit.cost_price,items_unit.currency_id " _
                                 & " ,items_unit.uom_name " _
                                 & " ,items_unit.multiplier " _
                                 & " FROM items_unit " & sql2 _
                                 & " inner JOIN items ON items.item_id = items_unit.item_id " _
                                 & " where items.fiscalyear_id=" & FiscalYear_id _
                                 & " and items.companies_id=" & Company_id _
                                 & " and items.vouchertype_id in (" & Item_VoucherTypeId & ") " & sql1, "items")

        ' Fallback when nothing matched: if PostableItem_Visible is 1, the item is looked up by
        ' display_id equal to the barcode converted to a number, and the unit filter is dropped.
        If sqlDS.Tables(0).Rows.Count = 0 And SourceForm.PostableItem_Visible = 1 Then
            sqlDS = Common.MyDataSet("SELECT  items.item_id,items.Weight  " _
                                     & " ,''  as scancode  " _
                                     & ",items.Display_Id,items.item_name,items.VoucherType_Id  " _
                                     & ",items_unit.itemunit_id,items_unit.discounted_price,items_unit.retail_price,items_unit.min_price,items_unit.cost_price,items_unit.currency_id " _
                                     & " ,items_unit.uom_name " _
                                     & " ,items_unit.multiplier " _
                                     & " FROM items_unit " _
                                     & " inner JOIN items ON items.item_id = items_unit.item_id " _
                                     & " where items.fiscalyear_id=" & FiscalYear_id _
                                     & " and items.companies_id=" & Company_id _
                                     & " and items.vouchertype_id in (" & Item_VoucherTypeId & ")" _
                                     & " and items.display_id=" & Common.MyConvertToDecimal(barcode), "items")
        End If
        ' Fallback when PostableItem_Visible is 0: the item is looked up by item_id alone, without
        ' the unit filter. Any other PostableItem_Visible value leaves an empty result and
        ' therefore a miss.
        If sqlDS.Tables(0).Rows.Count = 0 And SourceForm.PostableItem_Visible = 0 Then
            sqlDS = Common.MyDataSet("SELECT  items.item_id,items.Weight  " _
                                     & " ,''  as scancode  " _
                                     & ",items.Display_Id ,items.item_name ,items.VoucherType_Id  " _
                                     & ",items_unit.itemunit_id,items_unit.discounted_price,items_unit.retail_price,items_unit.min_price,items_unit.cost_price,items_unit.currency_id " _
                                     & " ,items_unit.uom_name " _
                                     & " ,items_unit.multiplier " _
                                     & " FROM items_unit " _
                                     & " inner JOIN items ON items.item_id = items_unit.item_id " _
                                     & " where items.fiscalyear_id=" & FiscalYear_id _
                                     & " and items.companies_id=" & Company_id _
                                     & " and items.vouchertype_id in (" & Item_VoucherTypeId & ")" _
                                     & " and items.item_id=" & Common.MyConvertToDecimal(item_id), "items")
        End If
        ' Everything below runs only on a match, so the overrides never act on a miss.
        If sqlDS.Tables(0).Rows.Count > 0 Then
            p.Weight = sqlDS.Tables(0).Rows(0).Item("Weight")
            p.barcode = sqlDS.Tables(0).Rows(0).Item("scancode")
            p.item_id = sqlDS.Tables(0).Rows(0).Item("item_id")
            p.ItemDisplay_Id = sqlDS.Tables(0).Rows(0).Item("display_id")
            p.item_name = sqlDS.Tables(0).Rows(0).Item("item_name")
            p.MinSelling_price = sqlDS.Tables(0).Rows(0).Item("min_price")
            p.discounted_price = sqlDS.Tables(0).Rows(0).Item("discounted_price")
            p.retail_price = sqlDS.Tables(0).Rows(0).Item("retail_price")
            p.Current_Cost = sqlDS.Tables(0).Rows(0).Item("cost_price")
            ' All percents start at 0 and are overridden only by the price list or the last
            ' invoiced rate.
            p.DiscPercent = 0
            p.TaxPercent = 0
            p.Tax2Percent = 0
            p.Wht1Percent = 0
            p.Units_id = sqlDS.Tables(0).Rows(0).Item("itemunit_id")
            p.Units_name = sqlDS.Tables(0).Rows(0).Item("uom_name")
            p.UnitRateEqualTo = sqlDS.Tables(0).Rows(0).Item("multiplier")

            ' The markup comes from SourceForm's option buttons. If several are checked, the last
            ' true test wins. For example, discounted_price 100 with Opt_PercentToAdd5 checked
            ' gives 100 × 10 / 100 + 100 = 110. Only discounted_price is marked up.
            Dim AddPercent As Decimal = 0
            If SourceForm.Opt_PercentToAdd0.Checked Then AddPercent = 0
            If SourceForm.Opt_PercentToAdd1.Checked Then AddPercent = 2
            If SourceForm.Opt_PercentToAdd2.Checked Then AddPercent = 4
            If SourceForm.Opt_PercentToAdd3.Checked Then AddPercent = 6
            If SourceForm.Opt_PercentToAdd4.Checked Then AddPercent = 8
            If SourceForm.Opt_PercentToAdd5.Checked Then AddPercent = 10
            If SourceForm.Opt_PercentToAdd6.Checked Then AddPercent = 15
            If SourceForm.Opt_PercentToAdd7.Checked Then AddPercent = 20
            p.discounted_price = (p.discounted_price * AddPercent) / 100 + p.discounted_price

            ' Looks for a customer price list entry for this item and unit. Each Serial and Attrib
            ' condition applies only when its _applicable flag is TRUE; otherwise that condition
            ' is simply true. Expiry is compared in MySQL date format.
            If SourceForm.CustPriceList_Applicable = 1 Then
                sqlDS = Common.MyDataSet("SELECT * FROM customer_pricelist" _
                                       & " WHERE (customer_id=" & Customer_id & ") and " _
                                       & " customer_pricelist.item_id =" & p.item_id & IIf(Unit_id = 0, "", " and (customer_pricelist.unit_id=" & Unit_id & ") ") _
                                       & " and if(customer_pricelist.Serial_applicable = TRUE , customer_pricelist.Serial ='" & Serial & "', true) and " _
                                       & "if(customer_pricelist.Attrib1_applicable = TRUE , customer_pricelist.Attrib1 ='" & Common.MySqlDateTime(Expiry) & "', true) and " _
                                       & "if(customer_pricelist.Attrib2_applicable = TRUE , customer_pricelist.Attrib2 ='" & Attrib2 & "', true) and " _
                                       & "if(customer_pricelist.Attrib3_applicable = TRUE , customer_pricelist.Attrib3 ='" & Attrib3 & "', true) and " _
                                       & "if(customer_pricelist.Attrib4_applicable = TRUE , customer_pricelist.Attrib4 ='" & Attrib4 & "', true) and " _
                                       & "if(customer_pricelist.Attrib5_applicable = TRUE , customer_pricelist.Attrib5 ='" & Attrib5 & "', true ) ", "customer_pricelist")
                If sqlDS.Tables(0).Rows.Count > 0 Then
                    ' A nonzero trade_price replaces both the unit and the marked-up price. A zero
                    ' trade_price keeps the price but still takes discount_percent.
                    If sqlDS.Tables(0).Rows(0).Item("trade_price") <> 0 Then
                        p.Units_id = sqlDS.Tables(0).Rows(0).Item("unit_id")
                        p.discounted_price = sqlDS.Tables(0).Rows(0).Item("trade_price")
                    End If
                    p.DiscPercent = sqlDS.Tables(0).Rows(0).Item("discount_percent")
                End If
            End If

            ' Reprices from the customer's most recent invoice line. The configuration row for
            ' voucher type SourceForm.Tag decides which fields the earlier line must match.
            If SourceForm.CustPreviousRate_Applicable = 1 Then
                Dim i As Integer = 0
                Dim LastRateApplyOn_ItemId = Nothing
                Dim LastRateApplyOn_Serial = Nothing
                Dim LastRateApplyOn_Attrib1 = Nothing
                Dim LastRateApplyOn_Attrib2 = Nothing
                Dim LastRateApplyOn_Attrib3 = Nothing
                Dim LastRateApplyOn_Attrib4 = Nothing
                Dim LastRateApplyOn_Attrib5 = Nothing
                sqlDS = Common.MyDataSet("select * from vouchertype_trans" _
                                         & " where company_id=" & Company_id & " and fiscalyear_id=" & FiscalYear_id & " and vouchertype_id=" & SourceForm.Tag, "vouchertype_trans")
                ' If several configuration rows exist, the last one's flags win because each pass
                ' overwrites the locals.
                For i = 0 To sqlDS.Tables(0).Rows.Count - 1
                    With sqlDS.Tables(0).Rows(i)
                        LastRateApplyOn_ItemId = .Item("LastRateApplyOn_ItemId")
                        LastRateApplyOn_Serial = .Item("LastRateApplyOn_Serial")
                        LastRateApplyOn_Attrib1 = .Item("LastRateApplyOn_Attrib1")
                        LastRateApplyOn_Attrib2 = .Item("LastRateApplyOn_Attrib2")
                        LastRateApplyOn_Attrib3 = .Item("LastRateApplyOn_Attrib3")
                        LastRateApplyOn_Attrib4 = .Item("LastRateApplyOn_Attrib4")
                        LastRateApplyOn_Attrib5 = .Item("LastRateApplyOn_Attrib5")
                    End With
                Next

                ' Each flag that is nonzero adds one match clause. With no configuration row the
                ' flags stay Nothing, which compares equal to 0, so sql stays empty and Rows(0)
                ' below is never read.
                sql = ""
                sql = sql & IIf(LastRateApplyOn_ItemId = 0, "", " and saletax_d.item_id=" & p.item_id)
                sql = sql & IIf(LastRateApplyOn_Serial = 0, "", " and saletax_d.Serial='" & Serial & "'")
                sql = sql & IIf(LastRateApplyOn_Attrib1 = 0, "", " and saletax_d.Attrib1='" & Common.MySqlDateTime(Expiry) & "'")
                sql = sql & IIf(LastRateApplyOn_Attrib2 = 0, "", " and saletax_d.Attrib2='" & Attrib2 & "'")
                sql = sql & IIf(LastRateApplyOn_Attrib3 = 0, "", " and saletax_d.Attrib3='" & Attrib3 & "'")
                sql = sql & IIf(LastRateApplyOn_Attrib4 = 0, "", " and saletax_d.Attrib4='" & Attrib4 & "'")
                sql = sql & IIf(LastRateApplyOn_Attrib5 = 0, "", " and saletax_d.Attrib5='" & Attrib5 & "'")

                If sql <> "" Then
                    sql = sql & " and saletax_m.vouchertype_id=" & sqlDS.Tables(0).Rows(0).Item("vouchertype_id")
                    ' Takes the newest invoice line (dated desc, LIMIT 1) for this customer and
                    ' voucher type at a visible unit level that meets every chosen match clause.
                    sqlstring = "SELECT saletax_d.*, items_unit.uom_name" _
                                & " FROM saletax_d" _
                                & " INNER Join saletax_m ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id)" _
                                & " INNER Join items ON (saletax_d.item_id = items.item_id)" _
                                & " INNER Join items_unit ON (saletax_d.unit_id = items_unit.itemunit_id)" _
                                & " where items_unit.level in (" & SourceForm.VisibleLevels & ")" _
                                & " and saletax_m.customer_id=" & Common.MyConvertToDecimal(Customer_id) _
                                & sql _
                                & " order by saletax_m.dated desc LIMIT 1"
                    sqlDS = Common.MyDataSet(sqlstring, "saletax_d")
                    If sqlDS.Tables(0).Rows.Count > 0 Then
                        ' The earlier line's rate unit, rate and discount percent replace whatever
                        ' the markup or price list produced.
                        p.Units_id = sqlDS.Tables(0).Rows(0).Item("rate_unitid")
                        p.discounted_price = sqlDS.Tables(0).Rows(0).Item("rate")
                        p.DiscPercent = sqlDS.Tables(0).Rows(0).Item("disc_percent")
                    End If
                End If
            End If

            ' Price-group step. It reads the level of the requested unit; if Unit_id is 0 or
            ' unknown, the level query is empty and this step does nothing.
            If SourceForm.PriceGroup_Applicable = 1 Then
                Dim sqlDS1 As DataSet
                sqlDS1 = Common.MyDataSet("select level from items_unit" _
                                          & " where itemunit_id=" & Unit_id, "items_unit")
                If sqlDS1.Tables(0).Rows.Count > 0 Then
                    Dim sqlStr As String = ""
                    ' Finds the rate on a price-group voucher whose master id equals the
                    ' customer's PriceGroup_Id, for this item at the same unit level, in the
                    ' invoice's company and fiscal year.
                    sqlStr = (" SELECT saletax_d.rate ,items_unit.level ,items_unit.multiplier" _
                                    & " FROM saletax_d" _
                                    & " INNER JOIN items_unit ON saletax_d.rate_unitid = items_unit.itemunit_id" _
                                    & " INNER JOIN saletax_m ON saletax_m.saletaxm_id = saletax_d.saletaxm_id" _
                                    & " INNER JOIN customers ON customers.PriceGroup_Id = saletax_m.saletaxm_id " _
                                 & " WHERE saletax_m.VoucherType_Id = " & SourceForm.PriceGroupVoucherType_Id _
             & " AND customers.customer_id = " & Common.MyConvertToDecimal(Customer_id) _
             & " AND items_unit.level=" & sqlDS1.Tables(0).Rows(0).Item(0) _
             & " and (saletax_d.item_id=" & Common.MyConvertToDecimal(p.item_id) & ")" _
             & " and saletax_m.companies_id=" & SourceForm.Cmb_Company.SelectedValue _
             & " and saletax_m.fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue)

                    Dim sqlDS2 As DataSet

                    sqlDS2 = Common.MyDataSet(sqlStr, "saletax_d")
                    If sqlDS2.Tables(0).Rows.Count > 0 Then
                        ' A price-group hit replaces both the price and the multiplier.
                        ' Fill_ItemDetail later scales the shown prices by this new multiplier.
                        p.discounted_price = sqlDS2.Tables(0).Rows(0).Item("rate")
                        p.UnitRateEqualTo = sqlDS2.Tables(0).Rows(0).Item("multiplier")
                    Else
                        ' With no rate for the item itself, the same search is retried on the
                        ' price-group line whose item is this item's head_Itemid.
                        Dim sqlStr1 As String = ""
                        sqlStr1 = (" SELECT saletax_d.rate ,items_unit.level ,items_unit.multiplier" _
                                        & " FROM saletax_d" _
                                        & " INNER JOIN items_unit ON saletax_d.rate_unitid = items_unit.itemunit_id" _
                                        & " INNER JOIN saletax_m ON saletax_m.saletaxm_id = saletax_d.saletaxm_id" _
                                        & " INNER JOIN customers ON customers.PriceGroup_Id = saletax_m.saletaxm_id" _
                                        & " INNER JOIN items ON saletax_d.item_id = items.head_Itemid " _
                                     & " WHERE saletax_m.VoucherType_Id = " & SourceForm.PriceGroupVoucherType_Id _
                 & " AND customers.customer_id = " & Common.MyConvertToDecimal(Customer_id) _
                 & " AND items_unit.level=" & sqlDS1.Tables(0).Rows(0).Item(0) _
                 & " and (items.item_id=" & Common.MyConvertToDecimal(p.item_id) & ")" _
                 & " and saletax_m.companies_id=" & SourceForm.Cmb_Company.SelectedValue _
                 & " and saletax_m.fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue)
                        ' sqlDS1 is reused for this result; its level value has already been read
                        ' into sqlStr1.
                        sqlDS1 = Common.MyDataSet(sqlStr1, "saletax_d")
                        If sqlDS1.Tables(0).Rows.Count > 0 Then
                            p.discounted_price = sqlDS1.Tables(0).Rows(0).Item("rate")
                            p.UnitRateEqualTo = sqlDS1.Tables(0).Rows(0).Item("multiplier")
                        End If
                    End If
                End If
            End If
        End If
        ' Returned by value. The fields still hold Nothing if no base row matched.
        Return p
    End Function

    ''' <summary>
    ''' Every cell entry re-evaluates which editor, if any, should float over the new cell.
    ''' </summary>
    Private Sub Grd_UnInvoicedDCs_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grd_UnInvoicedDCs.CellEnter
        GrdCellEditing(Grd_UnInvoicedDCs)
    End Sub

    ''' <summary>
    ''' Chooses the editor by column header text. Remark, quantity, price, discount, tax,
    ''' second-tax, withholding and Qty2 cells get a TextBox; the two unit-name columns get a
    ''' ComboBox of the row item's units. Any other column gets no editor.
    ''' </summary>
    Private Sub GrdCellEditing(ByVal sender As Object)
        ' A negative row address means there is no current row, so no editor is opened.
        If sender.CurrentCellAddress.Y < 0 Then Exit Sub
        Select Case Grd_UnInvoicedDCs.Columns(sender.CurrentCellAddress.X).HeaderText
            Case SourceForm.LineRemark_Caption, SourceForm.Qty_Caption, SourceForm.DiscPrice_Caption, "Disc.%", "Disc. Value", "Tax %", "Tax Value", "Tax2 %", "Tax2 Value", SourceForm.WHT1_Caption & " %", SourceForm.WHT1_Caption & " Value", SourceForm.Qty2_Caption
                'Cells where the user can enter a value
                Dispose_Holder(Me)
                ' Contentcontrol_TextBox receives the grid itself, because the handler passes
                ' Grd_UnInvoicedDCs as sender.
                Contentcontrol_TextBox(sender)
            Case SourceForm.Qty_Caption & " Unit"
                Dispose_Holder(Me)
                ' The unit list is limited to items_unit rows of the item in this row's Item #
                ' cell.
                Contentcontrol_ComboBox(sender, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where items_unit.item_id=" & Grd_UnInvoicedDCs.Rows(sender.CurrentCellAddress.Y).Cells("Item #").Value)
            Case "Rate Unit" & vbCrLf & "(C)"
                Dispose_Holder(Me)
                Contentcontrol_ComboBox(sender, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where items_unit.item_id=" & Grd_UnInvoicedDCs.Rows(sender.CurrentCellAddress.Y).Cells("Item #").Value)
        End Select
    End Sub

    ''' <summary>
    ''' Disposes every direct child of the given control whose Name contains "Holder". Callers pass
    ''' Me, while the editor panels are parented to the grid's Parent, so the two coincide only when
    ''' the grid sits directly on the form.
    ''' </summary>
    Private Sub Dispose_Holder(ByVal sender As Object)
        For Each ctl As Control In sender.Controls
            If InStr(ctl.Name, "Holder") > 0 Then
                ctl.Dispose()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Floats a borderless panel with a TextBox over the current cell. GetCellDisplayRectangle is
    ''' relative to the grid, so the grid's Top and Left are added to place the panel in the grid's
    ''' parent.
    ''' </summary>
    Private Sub Contentcontrol_TextBox(ByVal sender As Object)
        Dim Holder_TxtBox As New Panel
        Dim Text_Control As TextBox
        Holder_TxtBox.Parent = sender.Parent
        Holder_TxtBox.BorderStyle = BorderStyle.None
        Holder_TxtBox.Top = sender.GetCellDisplayRectangle(sender.CurrentCellAddress.X, sender.CurrentCellAddress.Y, True).Top + sender.Top
        Holder_TxtBox.Left = sender.GetCellDisplayRectangle(sender.CurrentCellAddress.X, sender.CurrentCellAddress.Y, True).Left + sender.Left
        Holder_TxtBox.Size = sender.GetCellDisplayRectangle(sender.CurrentCellAddress.X, sender.CurrentCellAddress.Y, True).Size
        Holder_TxtBox.Visible = True
        Holder_TxtBox.Name = "Holder_TxtBox"
        ' BringToFront places the panel above the grid, which shares the same parent.
        Holder_TxtBox.BringToFront()
        Text_Control = New TextBox
        Text_Control.Parent = Holder_TxtBox
        Text_Control.BorderStyle = BorderStyle.None
        Text_Control.Top = 0
        Text_Control.Left = 0
        Text_Control.Size = Holder_TxtBox.Size
        Text_Control.Visible = True
        Text_Control.BringToFront()
        ' The editor starts with the cell's current value and copies the alignment of the column's
        ' default cell style.
        Text_Control.Text = Grd_UnInvoicedDCs.Rows(sender.CurrentCellAddress.Y).Cells(sender.CurrentCellAddress.X).Value
        Text_Control.TextAlign = Grd_UnInvoicedDCs.Columns(sender.CurrentCellAddress.X).DefaultCellStyle.Alignment
        Text_Control.Focus()
        ' Each new TextBox gets its own KeyDown handler. Dispose_Holder removes the TextBox
        ' together with its panel.
        AddHandler Text_Control.KeyDown, AddressOf Contentcontrol_TextBox_Keydown
    End Sub

    ''' <summary>
    ''' Commits the text to the grid's current cell, which does not change while the editor has
    ''' focus, then recalculates the row, removes the editor and moves. Up goes one row up. Down and
    ''' Enter go one row down. Left and Right move to the previous or next visible cell only when
    ''' the caret is at the edge of the text.
    ''' </summary>
    Private Sub Contentcontrol_TextBox_Keydown(ByVal sender As Object, ByVal e As KeyEventArgs)
        Dim sellength As Integer
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(Grd_UnInvoicedDCs.CurrentCellAddress.X).Value = sender.text
            Calc_Amount()
            Dispose_Holder(Me)
            ' On row 0 the selection stays put and only the grid gets focus; both lower branches
            ' do the same thing.
            If Grd_UnInvoicedDCs.CurrentCellAddress.Y > 0 Then
                Grd_UnInvoicedDCs.CurrentCell = Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y - 1).Cells(Grd_UnInvoicedDCs.CurrentCellAddress.X)
            ElseIf Grd_UnInvoicedDCs.CurrentCellAddress.Y = Grd_UnInvoicedDCs.RowCount - 1 Then
                Grd_UnInvoicedDCs.Focus()
            Else
                Grd_UnInvoicedDCs.Focus()
            End If
        ElseIf e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            e.Handled = True
            Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(Grd_UnInvoicedDCs.CurrentCellAddress.X).Value = sender.text
            Calc_Amount()
            Dispose_Holder(Me)
            ' A middle row moves down. Row 0 moves to row 1 when there is one. The last row, or a
            ' single-row grid, stays and only focuses the grid.
            If Grd_UnInvoicedDCs.CurrentCellAddress.Y > 0 And Grd_UnInvoicedDCs.CurrentCellAddress.Y < Grd_UnInvoicedDCs.RowCount - 1 Then
                Grd_UnInvoicedDCs.CurrentCell = Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y + 1).Cells(Grd_UnInvoicedDCs.CurrentCellAddress.X)
            ElseIf Grd_UnInvoicedDCs.CurrentCellAddress.Y = 0 And Grd_UnInvoicedDCs.RowCount > 1 Then
                Grd_UnInvoicedDCs.CurrentCell = Grd_UnInvoicedDCs.Rows(1).Cells(Grd_UnInvoicedDCs.CurrentCellAddress.X)
            Else
                Grd_UnInvoicedDCs.Focus()
            End If
        ElseIf e.KeyCode = Keys.Left Then
            If Grd_UnInvoicedDCs.CurrentCellAddress.X > 0 Then
                ' The caret is at the left edge when its index minus the first index of its line
                ' is 0; only then does Left leave the cell.
                Dim selStart As Integer = sender.SelectionStart
                Dim lineIndex As Integer = sender.GetLineFromCharIndex(selStart)
                Dim firstCharIndex As Integer = sender.GetFirstCharIndexFromLine(lineIndex)
                If selStart - firstCharIndex = 0 Then
                    e.Handled = True
                    Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(Grd_UnInvoicedDCs.CurrentCellAddress.X).Value = sender.Text
                    Calc_Amount()
                    Dispose_Holder(Me)
                    ' GetNextVisibleCell places the target in the Row and Col fields, which the
                    ' next line reads.
                    GetNextVisibleCell(Grd_UnInvoicedDCs, Grd_UnInvoicedDCs.CurrentCellAddress.X, Grd_UnInvoicedDCs.CurrentCellAddress.Y, -1)
                    Grd_UnInvoicedDCs.CurrentCell = Grd_UnInvoicedDCs.Rows(Row).Cells(Col)
                    Grd_UnInvoicedDCs.Focus()
                End If
            End If
        ElseIf e.KeyCode = Keys.Right Then
            If Grd_UnInvoicedDCs.CurrentCellAddress.X < Grd_UnInvoicedDCs.ColumnCount - 1 Then
                Dim sel As Integer = sender.SelectionStart
                Dim sel1 As Integer = sender.GetLineFromCharIndex(sel)
                Dim sel2 As Integer = sender.GetFirstCharIndexFromLine(sel1)
                sellength = sel - sel2
                ' Right leaves the cell only when the caret sits after the last character.
                If sel = Len(sender.Text) Then
                    e.Handled = True
                    Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(Grd_UnInvoicedDCs.CurrentCellAddress.X).Value = sender.text
                    Calc_Amount()
                    Dispose_Holder(Me)
                    GetNextVisibleCell(Grd_UnInvoicedDCs, Grd_UnInvoicedDCs.CurrentCellAddress.X, Grd_UnInvoicedDCs.CurrentCellAddress.Y, 1)
                    Grd_UnInvoicedDCs.CurrentCell = Grd_UnInvoicedDCs.Rows(Row).Cells(Col)
                    Grd_UnInvoicedDCs.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Row and Col fields to the next cell in direction stepp whose column is visible and
    ''' has nonzero width. Stepping past the last column wraps to column 0 of the next row, and
    ''' stepping before column 0 wraps to the last column of the previous row. At the grid's first
    ''' or last cell the direction reverses, and hidden columns are skipped by recursing.
    ''' </summary>
    Sub GetNextVisibleCell(ByVal grd As DataGridView, ByVal ColumnNumber As Integer, ByVal RowNumber As Integer, ByVal stepp As Integer)
        Col = ColumnNumber + stepp
        Row = RowNumber
        ' Out-of-range inputs are clamped into the grid before the wrap checks.
        If Row > grd.RowCount - 1 Then Row = grd.RowCount - 1
        If Row < 0 Then Row = 0
        If Col > grd.ColumnCount - 1 Then Col = grd.ColumnCount - 1
        If Col < 0 Then Col = 0

        If stepp > 0 Then
            ' For example, with 10 columns and 5 rows, stepping +1 from column 9 of row 2 gives
            ' row 3, column 0. From column 9 of the last row, Col stays clamped at 9 and the
            ' search turns leftward.
            If ColumnNumber + stepp > grd.ColumnCount - 1 Then
                If Row < grd.RowCount - 1 Then
                    Row = Row + 1
                    Col = 0
                Else
                    stepp = -stepp
                End If
            End If
        ElseIf stepp < 0 Then
            If ColumnNumber + stepp < 0 Then
                If Row > 0 Then
                    Row = Row - 1
                    Col = grd.ColumnCount - 1
                Else
                    stepp = -stepp
                End If
            End If
        End If

        With grd
Visible:
            ' A visible column with nonzero width ends the search. Otherwise the search continues
            ' from Col in the same direction.
            If .Columns(Col).Visible = True And .Columns(Col).Width <> 0 Then
                Exit Sub
            Else : GetNextVisibleCell(grd, Col, Row, stepp)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Floats a DropDownList ComboBox over the current cell, filled from TblName with idField as
    ''' the value and NameField as the text. It preselects the entry whose id is in the cell to the
    ''' left, so the id column must sit immediately before the name column.
    ''' </summary>
    Private Sub Contentcontrol_ComboBox(ByVal sender As Object, ByVal TblName As String, ByVal idField As String, ByVal NameField As String, Optional ByVal Where As String = "", Optional ByVal ItemTextToAdd As String = "")
        Dim Holder_Combo As New Panel
        Dim Combo_Control As ComboBox
        Holder_Combo.Parent = sender.Parent
        Holder_Combo.BorderStyle = BorderStyle.None
        Holder_Combo.Top = sender.GetCellDisplayRectangle(sender.CurrentCellAddress.X, sender.CurrentCellAddress.Y, True).Top + sender.Top
        Holder_Combo.Left = sender.GetCellDisplayRectangle(sender.CurrentCellAddress.X, sender.CurrentCellAddress.Y, True).Left + sender.Left
        Holder_Combo.Size = sender.GetCellDisplayRectangle(sender.CurrentCellAddress.X, sender.CurrentCellAddress.Y, True).Size
        Holder_Combo.Visible = True
        ' The panel is named like the TextBox holder, so the same Dispose_Holder call removes
        ' either editor.
        Holder_Combo.Name = "Holder_TxtBox"
        Holder_Combo.BringToFront()
        Combo_Control = New ComboBox
        Combo_Control.Parent = Holder_Combo
        ' DropDownList allows only the listed units; the user cannot type a free value.
        Combo_Control.DropDownStyle = ComboBoxStyle.DropDownList
        Combo_Control.FlatStyle = FlatStyle.Standard
        Combo_Control.Top = 0
        Combo_Control.Left = 0
        Combo_Control.Size = Holder_Combo.Size
        Combo_Control.Visible = True
        Combo_Control.BringToFront()
        Common.FillComboBox(Combo_Control, TblName, idField, NameField, Where, "")
        ' The column to the left holds the unit id (QtyUnit_id or RateUnit_id(C)), and
        ' ShowComboText uses it to select the current unit.
        Common.ShowComboText(Combo_Control, Grd_UnInvoicedDCs.Rows(sender.CurrentCellAddress.Y).Cells(sender.CurrentCellAddress.X - 1).Value)
        Combo_Control.Focus()
        AddHandler Combo_Control.KeyDown, AddressOf Contentcontrol_ComboBox_Keydown
    End Sub

    ''' <summary>
    ''' Writes the chosen unit name into the current cell and its id into the cell to the left. It
    ''' then recalculates with the new unit multiplier, removes the editor and moves. Enter goes
    ''' down a row; Left and Right go to the adjacent visible cell.
    ''' </summary>
    Private Sub Contentcontrol_ComboBox_Keydown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(Grd_UnInvoicedDCs.CurrentCellAddress.X).Value = sender.text
            Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(Grd_UnInvoicedDCs.CurrentCellAddress.X - 1).Value = sender.selectedvalue
            Calc_Amount()
            Dispose_Holder(Me)
            ' Unlike the TextBox handler, Enter on row 0 moves down too. Only the last row stays
            ' put.
            If Grd_UnInvoicedDCs.CurrentCellAddress.Y >= 0 And Grd_UnInvoicedDCs.CurrentCellAddress.Y < Grd_UnInvoicedDCs.RowCount - 1 Then
                Grd_UnInvoicedDCs.CurrentCell = Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y + 1).Cells(Grd_UnInvoicedDCs.CurrentCellAddress.X)
            Else
                Grd_UnInvoicedDCs.Focus()
            End If
        ElseIf e.KeyCode = Keys.Left Then
            ' Left and Right act whatever the selection is, because a DropDownList has no text
            ' caret to respect.
            If Grd_UnInvoicedDCs.CurrentCellAddress.X > 0 Then
                e.Handled = True
                Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(Grd_UnInvoicedDCs.CurrentCellAddress.X).Value = sender.text
                Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(Grd_UnInvoicedDCs.CurrentCellAddress.X - 1).Value = sender.selectedvalue
                Calc_Amount()
                Dispose_Holder(Me)
                GetNextVisibleCell(Grd_UnInvoicedDCs, Grd_UnInvoicedDCs.CurrentCellAddress.X, Grd_UnInvoicedDCs.CurrentCellAddress.Y, -1)
                Grd_UnInvoicedDCs.CurrentCell = Grd_UnInvoicedDCs.Rows(Row).Cells(Col)
                Grd_UnInvoicedDCs.Focus()
            End If
        ElseIf e.KeyCode = Keys.Right Then
            If Grd_UnInvoicedDCs.CurrentCellAddress.X < Grd_UnInvoicedDCs.ColumnCount - 1 Then
                e.Handled = True
                Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(Grd_UnInvoicedDCs.CurrentCellAddress.X).Value = sender.text
                Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(Grd_UnInvoicedDCs.CurrentCellAddress.X - 1).Value = sender.selectedvalue
                Calc_Amount()
                Dispose_Holder(Me)
                GetNextVisibleCell(Grd_UnInvoicedDCs, Grd_UnInvoicedDCs.CurrentCellAddress.X, Grd_UnInvoicedDCs.CurrentCellAddress.Y, 1)
                Grd_UnInvoicedDCs.CurrentCell = Grd_UnInvoicedDCs.Rows(Row).Cells(Col)
                Grd_UnInvoicedDCs.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the current row. It looks up the quantity-unit and rate-unit multipliers with
    ''' func_itemMultiplier, updates the discount, tax and withholding pair behind the edited
    ''' column, then rewrites Amount, AmountMax and AmountMin. Both multipliers default to 1 when a
    ''' lookup returns no row.
    ''' </summary>
    Private Sub Calc_Amount()
        Dim DR_ItemMultiplier As DataSet
        Dim DR_ItemRateMultiplier As DataSet
        ' Both multipliers are Integer, so a fractional value returned by func_itemMultiplier is
        ' rounded to a whole number on assignment.
        Dim UnitQtyEqualTo As Integer = 1
        Dim UnitRateEqualTo As Integer = 1

        DR_ItemMultiplier = Common.MyDataSet("select func_itemMultiplier(" & Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Item #").Value & "," _
                                             & Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("QtyUnit_id").Value & ")", "items")
        If DR_ItemMultiplier.Tables(0).Rows.Count > 0 Then UnitQtyEqualTo = DR_ItemMultiplier.Tables(0).Rows(0).Item(0)

        DR_ItemRateMultiplier = Common.MyDataSet("select func_itemMultiplier(" & Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Item #").Value & "," _
                                                 & Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("RateUnit_id(C)").Value & ")", "items")
        If DR_ItemRateMultiplier.Tables(0).Rows.Count > 0 Then UnitRateEqualTo = DR_ItemRateMultiplier.Tables(0).Rows(0).Item(0)

        ' The header text of the edited column decides which side of each percent/value pair is
        ' recomputed.
        Dim Caption As String = Grd_UnInvoicedDCs.Columns(Grd_UnInvoicedDCs.CurrentCellAddress.X).HeaderText

        Select Case Caption
            ' Editing a percent recomputes its value; editing a value recomputes its percent.
            Case "Disc.%"
                Calc_DiscValue(UnitQtyEqualTo, UnitRateEqualTo)
            Case "Disc. Value"
                ' The value-to-percent branch is skipped when the Amount cell is 0. That cell
                ' still holds the previous calculation's result, since Amount is rewritten only at
                ' the end.
                If Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Amount").Value <> 0 Then Calc_DiscPercent(UnitQtyEqualTo, UnitRateEqualTo)
            Case "Tax %"
                Calc_TaxValue(UnitQtyEqualTo, UnitRateEqualTo)
            Case "Tax Value"
                If Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Amount").Value <> 0 Then Calc_TaxPercent(UnitQtyEqualTo, UnitRateEqualTo)
            Case "Tax2 %"
                Calc_Tax2Value(UnitQtyEqualTo, UnitRateEqualTo)
            Case "Tax2 Value"
                If Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Amount").Value <> 0 Then Calc_Tax2Percent(UnitQtyEqualTo, UnitRateEqualTo)
            Case SourceForm.WHT1_Caption & " %"
                Calc_Wht1Value(UnitQtyEqualTo, UnitRateEqualTo)
            Case SourceForm.WHT1_Caption & " Value"
                If Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Amount").Value <> 0 Then Calc_Wht1Percent(UnitQtyEqualTo, UnitRateEqualTo)
            ' Quantity, price, unit, remark or Qty2 edits change the base, so all four values are
            ' recomputed from their stored percents.
            Case Else
                Calc_DiscValue(UnitQtyEqualTo, UnitRateEqualTo)
                Calc_TaxValue(UnitQtyEqualTo, UnitRateEqualTo)
                Calc_Tax2Value(UnitQtyEqualTo, UnitRateEqualTo)
                Calc_Wht1Value(UnitQtyEqualTo, UnitRateEqualTo)
        End Select

        ' Amount = gross − discount + tax + tax2 + withholding, where gross = (price / rate
        ' multiplier) × (quantity × quantity multiplier). For example, price 108, multipliers 12,
        ' quantity 2 and 10% discount with 17% tax give 216 − 21.6 + 33.048 = 227.448.
        Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Amount").Value = ((Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(SourceForm.DiscPrice_Caption).Value / UnitRateEqualTo) _
                                                                                               * (Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(SourceForm.Qty_Caption).Value * UnitQtyEqualTo)) _
                                                                                                - Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Disc. Value").Value) _
                                                                                                + Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Tax Value").Value) _
                                                                                                + Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Tax2 Value").Value) _
                                                                                                + Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(SourceForm.WHT1_Caption & " Value").Value)
        ' AmountMax uses the retail price in the gross but subtracts and adds the same discount,
        ' tax and withholding values as Amount.
        Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("AmountMax").Value = ((Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(SourceForm.RetailPrice_Caption).Value / UnitRateEqualTo) * (Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(SourceForm.Qty_Caption).Value * UnitQtyEqualTo)) _
                                                                                               - Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Disc. Value").Value) _
                                                                                               + Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Tax Value").Value) _
                                                                                               + Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Tax2 Value").Value) _
                                                                                               + Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(SourceForm.WHT1_Caption & " Value").Value)
        ' AmountMin does the same with the Min. Rate cell.
        Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("AmountMin").Value = ((Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Min. Rate").Value / UnitRateEqualTo) * (Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(SourceForm.Qty_Caption).Value * UnitQtyEqualTo)) _
                                                                                               - Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Disc. Value").Value) _
                                                                                               + Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Tax Value").Value) _
                                                                                               + Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Tax2 Value").Value) _
                                                                                               + Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(SourceForm.WHT1_Caption & " Value").Value)
    End Sub

    ''' <summary>
    ''' Percent = discount value / gross × 100. For example, 21.6 / 216 × 100 = 10. A gross of 0
    ''' makes this a division by zero.
    ''' </summary>
    Private Sub Calc_DiscPercent(ByVal UnitQtyEqualTo, ByVal UnitRateEqualTo)
        Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Disc.%").Value = ((Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Disc. Value").Value) _
                                                                                                        / ((Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(SourceForm.DiscPrice_Caption).Value) / UnitRateEqualTo) _
                                                                                                            * (Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(SourceForm.Qty_Caption).Value) * UnitQtyEqualTo))) * 100)
    End Sub

    ''' <summary>
    ''' Value = gross × percent / 100. For example, 216 × 10 / 100 = 21.6.
    ''' </summary>
    Private Sub Calc_DiscValue(ByVal UnitQtyEqualTo, ByVal UnitRateEqualTo)
        Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Disc. Value").Value = ((((Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(SourceForm.DiscPrice_Caption).Value) / UnitRateEqualTo) * (Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(SourceForm.Qty_Caption).Value) * UnitQtyEqualTo)) _
                                                                                                   * Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Disc.%").Value)) / 100)
    End Sub

    ''' <summary>
    ''' The tax base is gross minus discount. For example, 33.048 / (216 − 21.6) × 100 = 17.
    ''' </summary>
    Private Sub Calc_TaxPercent(ByVal UnitQtyEqualTo, ByVal UnitRateEqualTo)
        Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Tax %").Value = ((Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Tax Value").Value) _
                                                                                                / (((Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(SourceForm.DiscPrice_Caption).Value) / UnitRateEqualTo) * (Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(SourceForm.Qty_Caption).Value) * UnitQtyEqualTo)) _
                                                                                                    - Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Disc. Value").Value))) * 100)

    End Sub

    ''' <summary>
    ''' Tax value = (gross − discount) × Tax % / 100. For example, 194.4 × 17 / 100 = 33.048.
    ''' </summary>
    Private Sub Calc_TaxValue(ByVal UnitQtyEqualTo, ByVal UnitRateEqualTo)
        Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Tax Value").Value = (((((Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(SourceForm.DiscPrice_Caption).Value) / UnitRateEqualTo) * (Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(SourceForm.Qty_Caption).Value) * UnitQtyEqualTo)) _
                                                                                                  - Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Disc. Value").Value)) * Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Tax %").Value)) / 100)

    End Sub

    ''' <summary>
    ''' Tax2 uses the same after-discount base as Tax and ignores the first tax, so the two are not
    ''' compounded.
    ''' </summary>
    Private Sub Calc_Tax2Percent(ByVal UnitQtyEqualTo, ByVal UnitRateEqualTo)
        Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Tax2 %").Value = ((Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Tax2 Value").Value) _
                                                                                                / (((Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(SourceForm.DiscPrice_Caption).Value) / UnitRateEqualTo) * (Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(SourceForm.Qty_Caption).Value) * UnitQtyEqualTo)) _
                                                                                                    - Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Disc. Value").Value))) * 100)

    End Sub

    ''' <summary>
    ''' For example, at 5% on a base of 194.4, Tax2 Value is 9.72.
    ''' </summary>
    Private Sub Calc_Tax2Value(ByVal UnitQtyEqualTo, ByVal UnitRateEqualTo)
        Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Tax2 Value").Value = (((((Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(SourceForm.DiscPrice_Caption).Value) / UnitRateEqualTo) * (Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(SourceForm.Qty_Caption).Value) * UnitQtyEqualTo)) _
                                                                                                  - Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Disc. Value").Value)) * Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Tax2 %").Value)) / 100)
    End Sub

    ''' <summary>
    ''' Withholding percent is derived on the same after-discount base as both taxes.
    ''' </summary>
    Private Sub Calc_Wht1Percent(ByVal UnitQtyEqualTo, ByVal UnitRateEqualTo)
        Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(SourceForm.WHT1_Caption & " %").Value = ((Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(SourceForm.WHT1_Caption & " Value").Value) _
                                                                                                        / (((Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(SourceForm.DiscPrice_Caption).Value) / UnitRateEqualTo) * (Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(SourceForm.Qty_Caption).Value) * UnitQtyEqualTo)) _
                                                                                                            - Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Disc. Value").Value))) * 100)
    End Sub

    ''' <summary>
    ''' The withholding value is added to Amount in Calc_Amount, the same way as the taxes.
    ''' </summary>
    Private Sub Calc_Wht1Value(ByVal UnitQtyEqualTo, ByVal UnitRateEqualTo)
        Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(SourceForm.WHT1_Caption & " Value").Value = (((((Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(SourceForm.DiscPrice_Caption).Value) / UnitRateEqualTo) * (Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(SourceForm.Qty_Caption).Value) * UnitQtyEqualTo)) _
                                                                                                          - Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Disc. Value").Value)) _
                                                                                                          * Common.MyConvertToDecimal(Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(SourceForm.WHT1_Caption & " %").Value)) / 100)
    End Sub

End Class
