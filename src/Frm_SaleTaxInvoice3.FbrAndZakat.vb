' Event handlers and helpers for the sale-tax invoice form. Touch-tender edits write cash_tendered
' and cash_adjusted to saletax_m and then re-run the financial and stock updates. The table
' drop-down lists only middlemen without an open bill in the last 12 hours. The zakat ledger
' pickers load postable coa accounts and store the chosen ids in vouchertype_trans. Other handlers
' add unit scan codes, look up sub-list employees on a customer's MSSQL server, and recalculate
' after a special discount. Save_FBR_Invoice posts the invoice header, with fbr_Invoice_Items
' supplying the grid rows, as JSON and stores the returned number in ref_no, so Txt_Id must
' already hold a saved record.
Imports MySql.Data.MySqlClient
Imports System.Math
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports PDUConverter
Imports GsmComm.GsmCommunication
Imports GsmComm.PduConverter
Imports System.Net.Http
Imports GSMCommunication
Imports Newtonsoft.Json
Imports System.Data.Odbc
Imports System.Drawing.Imaging
Imports System.Text

Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    Private Sub Txt_TouchAmountTendered_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_TouchAmountTendered.TextChanged
        Update_net_Touch() 'after change of text for touch amount tendered it will update net etc of touch
        ' Writes to the database only when direct save is on, the record already has an id above
        ' zero, and Touch_Fill_MasterDetail is False.
        If SaveDirect_Enabled = 1 And
           IsNumeric(MyConvertToDecimal(Txt_TouchAmountTendered.Text)) = True And
           MyConvertToDecimal(Txt_Id.Text) > 0 And
           Touch_Fill_MasterDetail = False Then
            ' Cash adjusted is the part of the tender kept against the bill. Example: total after
            ' discount 100, tendered 150, change 50 gives 150 - 50 = 100; tendered 80 gives 80;
            ' QtyPositve = 0 flips either value negative.
            Dim CashAdjAfterSpecialDisc As Decimal = 0
            If MyConvertToDecimal(Txt_TouchAmountTendered.Text) = 0 Then ' in case if user remove touchtendered amount then
                CashAdjAfterSpecialDisc = 0
            ElseIf MyConvertToDecimal(Txt_TouchAmountTendered.Text) <= MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text) Then
                CashAdjAfterSpecialDisc = IIf(QtyPositve = 0, 0 - MyConvertToDecimal(Txt_TouchAmountTendered.Text), MyConvertToDecimal(Txt_TouchAmountTendered.Text))
            ElseIf MyConvertToDecimal(Txt_TouchAmountTendered.Text) > MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text) Then 'if user gives excesss amount
                CashAdjAfterSpecialDisc = IIf(QtyPositve = 0, 0 - (MyConvertToDecimal(Txt_TouchAmountTendered.Text) - MyConvertToDecimal(Txt_TouchChangeReturn.Text)), (MyConvertToDecimal(Txt_TouchAmountTendered.Text) - MyConvertToDecimal(Txt_TouchChangeReturn.Text)))
            End If
            ' cash_tendered follows the same sign rule, so a QtyPositve = 0 bill stores tendered
            ' and adjusted as negatives.
            ExecuteQuery("update saletax_m set  cash_tendered=" & IIf(QtyPositve = 0, 0 - MyConvertToDecimal(Txt_TouchAmountTendered.Text), MyConvertToDecimal(Txt_TouchAmountTendered.Text)) & ",cash_adjusted=" & CashAdjAfterSpecialDisc & " where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text))
            ' The financial and stock updates run after the saletax_m update and receive only the
            ' record id.
            If FinancialEntries = 1 Then update_financials(4, MyConvertToDecimal(Txt_Id.Text))
            If StockEntries = 1 Then update_StockEntries(2, MyConvertToDecimal(Txt_Id.Text))
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the table list each time it opens, offering only postable middleman customer types
    ''' with no outstanding amount in the last 12 hours.
    ''' </summary>
    Private Sub Cmb_Table_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Table.DropDown
        Dim ds = MyDataSet("select customer_type.customertype_id,customer_type.customertype_name from customer_type where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Middleman_VoucherTypeId, "customer_type")
        ' Seeded with "0" so the IN list is never empty. Example: with ids 3 and 7 free, the
        ' filter becomes "0,3,7".
        Dim TableFilterString As String = "0"
        Dim j As Integer
        For j = 0 To ds.Tables(0).Rows.Count - 1
            ' Runs one query per candidate. It sums TotalAfterSpecialDiscount plus cash_adjusted
            ' over TouchTransType_Id=1 bills dated within the last 12 hours.
            Dim dsCheck As DataSet = MyDataSet("select middleman_id, sum(TotalAfterSpecialDiscount)+ sum(cash_adjusted) Open_Bill from saletax_m where TouchTransType_Id=1 and dated>='" & MySqlDateTime(DateAdd(DateInterval.Hour, -12, Now)) & "' and middleman_id=" & ds.Tables(0).Rows(j).Item(0), "saletax_m")
            ' An aggregate without GROUP BY gives a NULL sum when nothing matches. A type counts
            ' as free on NULL, on a sum of exactly zero, or on no row; any other sum hides it.
            If dsCheck.Tables(0).Rows.Count > 0 Then
                If IsDBNull(dsCheck.Tables(0).Rows(0).Item("open_bill")) = True Then
                    TableFilterString = TableFilterString & "," & ds.Tables(0).Rows(j).Item("customertype_id")
                ElseIf dsCheck.Tables(0).Rows(0).Item("open_bill") = 0 Then
                    TableFilterString = TableFilterString & "," & ds.Tables(0).Rows(j).Item("customertype_id")
                End If
            ElseIf dsCheck.Tables(0).Rows.Count = 0 Then
                TableFilterString = TableFilterString & "," & ds.Tables(0).Rows(j).Item("customertype_id")
            End If
        Next
        FillComboBox(Cmb_Table, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Middleman_VoucherTypeId & " and customertype_id in (" & TableFilterString & ")", "")
    End Sub 'end of weiter combo box
    ''' <summary>
    ''' Loads postable accounts of the current company and fiscal year whose name contains the typed
    ''' text, with single quotes removed from that text and results ordered by name.
    ''' </summary>
    Private Sub SlcMultiCombo_ZakatExpLedger_Dropdown() Handles SlcMultiCombo_ZakatExpLedger.Dropdown
        ' Leaves early while company or fiscal year has no numeric selection, since both go
        ' straight into the SQL.
        If IsNumeric(Cmb_FiscalYear.SelectedValue) <> True Or IsNumeric(Cmb_Company.SelectedValue) <> True Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT coa_id as 'Id', coa_name as Name FROM coa" &
                                        " WHERE  coa.companies_id=" & Cmb_Company.SelectedValue & " and coa.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and coa_name like '%" & Replace(SlcMultiCombo_ZakatExpLedger.MyText, "'", "") & "%' and ispostable=1 order by coa_name", conn)
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_ZakatExpLedger.Table = dt
        ' The control displays the Id column, and MyId is read from it by the AfterSelect handler.
        SlcMultiCombo_ZakatExpLedger.DisplayMember = "id"
        SlcMultiCombo_ZakatExpLedger.ColumnsToDisplay = {"Id", "Name"}
    End Sub
    ''' <summary>
    ''' Same lookup as the expense ledger picker, feeding the payable ledger control.
    ''' </summary>
    Private Sub SlcMultiCombo_ZakatPayableLedger_Dropdown() Handles SlcMultiCombo_ZakatPayableLedger.Dropdown
        If IsNumeric(Cmb_FiscalYear.SelectedValue) <> True Or IsNumeric(Cmb_Company.SelectedValue) <> True Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT coa_id as 'Id', coa_name as Name FROM coa" &
                                        " WHERE  coa.companies_id=" & Cmb_Company.SelectedValue & " and coa.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and coa_name like '%" & Replace(SlcMultiCombo_ZakatPayableLedger.MyText, "'", "") & "%' and ispostable=1 order by coa_name", conn)
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_ZakatPayableLedger.Table = dt
        SlcMultiCombo_ZakatPayableLedger.DisplayMember = "id"
        SlcMultiCombo_ZakatPayableLedger.ColumnsToDisplay = {"Id", "Name"}
    End Sub
    ''' <summary>
    ''' Runs on selection and on losing focus, so the choice is saved at once for the voucher type
    ''' held in Me.Tag, the fiscal year and the company; an id of 0 or less stores 0.
    ''' </summary>
    Private Sub SlcMultiCombo_ZakatExpLedger_AfterSelectEvent() Handles SlcMultiCombo_ZakatExpLedger.AfterSelectEvent, SlcMultiCombo_ZakatExpLedger.LostFocus
        If IsNumeric(Cmb_Company.SelectedValue) <> True Or IsNumeric(Cmb_FiscalYear.SelectedValue) <> True Then Exit Sub
        If SlcMultiCombo_ZakatExpLedger.MyId > 0 Then
            ExecuteQuery("update vouchertype_trans set Zakat_ExpCoaId= " & SlcMultiCombo_ZakatExpLedger.MyId & " where vouchertype_id=" & Me.Tag & " and FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue)
        Else
            ExecuteQuery("update vouchertype_trans set Zakat_ExpCoaId=0 where vouchertype_id=" & Me.Tag & " and FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue)
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Mirror of the expense handler for Zakat_PayableCoaId, with the same save-on-leave behaviour
    ''' and 0 for no selection.
    ''' </summary>
    Private Sub SlcMultiCombo_ZakatPayableLedger_AfterSelectEvent() Handles SlcMultiCombo_ZakatPayableLedger.AfterSelectEvent, SlcMultiCombo_ZakatPayableLedger.LostFocus
        If IsNumeric(Cmb_Company.SelectedValue) <> True Or IsNumeric(Cmb_FiscalYear.SelectedValue) <> True Then Exit Sub
        If SlcMultiCombo_ZakatPayableLedger.MyId > 0 Then
            ExecuteQuery("update vouchertype_trans set Zakat_PayableCoaId=" & SlcMultiCombo_ZakatPayableLedger.MyId & " where vouchertype_id=" & Me.Tag & " and FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue)
        Else
            ExecuteQuery("update vouchertype_trans set Zakat_PayableCoaId=0 where vouchertype_id=" & Me.Tag & " and FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue)
            Exit Sub
        End If


    End Sub
    Private Sub Cmd_ScanCodesAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ScanCodesAdd.Click
        ' Needs a selected item and a numeric unit, because the new code is attached to
        ' Cmb_Units.SelectedValue.
        If SlcMultiCombo_ItemAddbyBarcode.MyId = "" Or SlcMultiCombo_ItemAddbyBarcode.MyId = "0" Or IsNumeric(Cmb_Units.SelectedValue) = False Then Exit Sub
        Dim scanCode As String
        scanCode = InputBox("Enter ScanCode")
        ' InputBox returns an empty string on Cancel as well as on blank input; both stop here.
        If scanCode = "" Then Exit Sub
        ' A scan code must be unique across all item units of this company, fiscal year and item
        ' voucher type; a duplicate shows the item, unit and code that own it.
        Dim dsCheckScanCode As DataSet = MyDataSet("SELECT items.item_name, items_unit.uom_name, items_unit_scancodes.scancode FROM (items_unit INNER JOIN items_unit_scancodes ON (items_unit.itemunit_id = items_unit_scancodes.itemunit_id)) INNER JOIN items ON (items.item_id = items_unit.item_id) where items.companies_id=" & Cmb_Company.SelectedValue & " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and items.VoucherType_Id=" & Item_VoucherTypeId & " and items_unit_scancodes.scancode='" & MySqlHelper.EscapeString(scanCode) & "'", "items")
        If dsCheckScanCode.Tables(0).Rows.Count > 0 Then
            MsgBox("Already Exist" & vbNewLine & dsCheckScanCode.Tables(0).Rows(0).Item("item_name") & vbNewLine & dsCheckScanCode.Tables(0).Rows(0).Item("uom_name") & vbNewLine & dsCheckScanCode.Tables(0).Rows(0).Item("scancode"))
            Exit Sub
        End If

        ' The id comes from NextAvailableID before the insert.
        Dim IdScan As Long = NextAvailableID("items_unit_scancodes", "itemunitscancode_id", "")
        ExecuteQuery("insert into items_unit_scancodes (itemunitscancode_id,itemunit_id,scancode) values (" & IdScan & "," & Cmb_Units.SelectedValue & ",'" & MySqlHelper.EscapeString(scanCode) & "')")
    End Sub
    Private Sub Txt_SubListEmpId_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_SubListEmpId.KeyPress
        ' Acts only on Enter (character 13).
        If e.KeyChar = Chr(13) Then

            ' Reads the selected customer's sub-list source settings; only the server type,
            ' connection string and table name are used below.
            Dim ds As DataSet = MyDataSet("select SubList_ServerType,SubList_ConnectionString,SubList_DbName,SubList_TableName,SubList_IdFieldName,SubList_DetailFieldName   from customers where customer_id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId), "customers")
            If ds.Tables(0).Rows.Count > 0 Then
                If ds.Tables(0).Rows(0).Item("SubList_ServerType") <> "" And ds.Tables(0).Rows(0).Item("SubList_ServerType") <> "-" Then
                    ' Only "MSSQL" is handled. Any other non-blank type leaves the text boxes and
                    ' MsConnectionString unchanged.
                    Select Case ds.Tables(0).Rows(0).Item("SubList_ServerType")
                        Case "MSSQL"
                            MsConnectionString = ds.Tables(0).Rows(0).Item("SubList_ConnectionString")
                            ' MsConnectionString and MsSqlConn are set before MyMsDataSet, so the
                            ' lookup runs against this customer's server.
                            MsSqlConn = New SqlClient.SqlConnection(MsConnectionString)
                            Dim dsSub As DataSet = MyMsDataSet("select * from " & ds.Tables(0).Rows(0).Item("SubList_TableName") & " where id=" & MyConvertToDecimal(Txt_SubListEmpId.Text), ds.Tables(0).Rows(0).Item("SubList_TableName"))
                            ' The row whose id matches the typed number fills name and detail; no
                            ' match clears both boxes.
                            If dsSub.Tables(0).Rows.Count > 0 Then

                                Txt_SubListEmpName.Text = dsSub.Tables(0).Rows(0).Item("name")
                                Txt_SubListEmpDetail.Text = dsSub.Tables(0).Rows(0).Item("detail")

                            Else
                                Txt_SubListEmpName.Text = ""
                                Txt_SubListEmpDetail.Text = ""
                            End If
                    End Select
                Else
                    ' A blank or "-" server type, or an unknown customer, clears
                    ' MsConnectionString.
                    MsConnectionString = ""
                End If
            Else
                MsConnectionString = ""
            End If
        End If
    End Sub
    Private Sub Txt_SpecialDiscount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_SpecialDiscount.TextChanged
        ' Totals are recalculated first, so Txt_TotalAfterSpecialDiscount reflects the new
        ' discount before it is copied.
        update_Net_2()
        ' When recommending is enabled and both fields are visible, cash adjusted is set to the
        ' discounted total. Example: total 1000 with discount 50 sets cash adjusted to 950, then
        ' recalculates again so the net figures include that cash.
        If RecommendCashAdjAfterDiscTender_Enabled = 1 And CashAdj_Visible = 1 And DiscTender_Visible = 1 Then
            Txt_AmountAdjustedCash.Text = Txt_TotalAfterSpecialDiscount.Text
            update_Net_2()
        End If
    End Sub
    Private Sub Save_FBR_Invoice()

        Dim fbr_Invoice As New Invoice
        fbr_Invoice.InvoiceNumber = Txt_DisplayId.Text
        fbr_Invoice.POSID = FBR_POS_ID
        fbr_Invoice.USIN = FBR_POS_CODE
        fbr_Invoice.DateTime = Dt_SaleTax.Value
        ' Payment mode is cash only → 1, card only → 2, both → 5. Any other combination, such as
        ' both zero, falls back to 1.
        If MyConvertToDecimal(Txt_AmountAdjustedCash.Text) > 0 And MyConvertToDecimal(Txt_AmountAdjustedCreditCard.Text) = 0 Then
            fbr_Invoice.PaymentMode = 1
        ElseIf MyConvertToDecimal(Txt_AmountAdjustedCash.Text) = 0 And MyConvertToDecimal(Txt_AmountAdjustedCreditCard.Text) > 0 Then
            fbr_Invoice.PaymentMode = 2
        ElseIf MyConvertToDecimal(Txt_AmountAdjustedCash.Text) > 0 And MyConvertToDecimal(Txt_AmountAdjustedCreditCard.Text) > 0 Then
            fbr_Invoice.PaymentMode = 5
        Else
            fbr_Invoice.PaymentMode = 1
        End If

        ' Header figures are taken from the form's totals text boxes, not recomputed from the
        ' grid.
        fbr_Invoice.TotalSaleValue = MyConvertToDecimal(Txt_SubTotalBeforeTax.Text)
        fbr_Invoice.TotalQuantity = MyConvertToDecimal(Txt_TotalQtyC.Text)
        fbr_Invoice.TotalBillAmount = MyConvertToDecimal(Txt_GrandTotal.Text)
        fbr_Invoice.TotalTaxCharged = MyConvertToDecimal(Txt_TotalTax.Text)
        fbr_Invoice.Discount = MyConvertToDecimal(Txt_TotalDisc.Text)
        fbr_Invoice.FurtherTax = MyConvertToDecimal(Txt_TotalTax2.Text)
        fbr_Invoice.InvoiceType = 1

        ' Line items are rebuilt from the grid rows at the time of saving.
        fbr_Invoice.Items = fbr_Invoice_Items()

        Dim fbr_Client As New HttpClient
        Dim fbr_Request As New StringContent(JsonConvert.SerializeObject(fbr_Invoice), Encoding.UTF8, "application/json")

        ' Error trapping starts after the client is created, so Fbr_Err can always dispose it.
        On Error GoTo Fbr_Err

        ' Any error from here on, whether network, HTTP or JSON, jumps to Fbr_Err, which tells the
        ' user; the invoice keeps its old ref_no.
        Dim fbr_Response As HttpResponseMessage = fbr_Client.PostAsync("http://" & My.Settings.FBR_API_URL & "/api/IMSFiscal/GetInvoiceNumberByModel", fbr_Request).Result
        ' On success the raw JSON body goes into remarks and its InvoiceNumber into ref_no, keyed
        ' by Txt_Id, and both text boxes mirror the stored values.
        If fbr_Response.IsSuccessStatusCode Then
            Dim fbr_RData As String = fbr_Response.Content.ReadAsStringAsync().Result

            Dim fbr_InvoiceResponse As FBR_Invoice_Response = JsonConvert.DeserializeObject(Of FBR_Invoice_Response)(fbr_RData)
            ExecuteQuery("update saletax_m set ref_no='" & MySqlHelper.EscapeString(fbr_InvoiceResponse.InvoiceNumber) & "',remarks='" & MySqlHelper.EscapeString(fbr_RData) & "' where  saletaxm_id=" & Txt_Id.Text)

            Txt_Ref.Text = fbr_InvoiceResponse.InvoiceNumber
            Txt_Remarks.Text = fbr_RData
        Else
            ' A non-success status only shows the status code; saletax_m is not touched.
            MsgBox("Fiscal invoice number could not be obtained: " & fbr_Response.StatusCode.ToString())
        End If
        fbr_Client.Dispose()
        ' Exits here so the success path does not fall into the error handler.
        Exit Sub
Fbr_Err:
        fbr_Client.Dispose()
        MsgBox("Fiscal invoice number could not be obtained: " & Err.Description)
    End Sub
    ''' <summary>
    ''' Builds one InvoiceItems per grid row, finding columns by caption; Qty_Caption and
    ''' Tax_Caption supply the configurable column names.
    ''' </summary>
    Friend Function fbr_Invoice_Items() As List(Of InvoiceItems)
        Dim fbr_Items As New List(Of InvoiceItems)

        For i = 0 To Grd_SaleTax.RowCount - 1
            Dim fbr_Row = Grd_SaleTax.Rows(i)
            Dim fbr_Item As New InvoiceItems

            fbr_Item.ItemCode = fbr_Row.Cells("Item Local #").Value
            fbr_Item.ItemName = fbr_Row.Cells("Item / Product Name").Value
            fbr_Item.Quantity = MyConvertToDecimal(fbr_Row.Cells(Qty_Caption).Value)
            ' Sale value is the amount minus its tax. Example: amount 118 with tax value 18 gives
            ' a sale value of 100 and a total of 118.
            fbr_Item.SaleValue = MyConvertToDecimal(fbr_Row.Cells("Amount").Value) - MyConvertToDecimal(fbr_Row.Cells(Tax_Caption + " " + "Value").Value)
            fbr_Item.TotalAmount = MyConvertToDecimal(fbr_Row.Cells("Amount").Value)
            fbr_Item.TaxCharged = MyConvertToDecimal(fbr_Row.Cells(Tax_Caption + " " + "Value").Value)
            fbr_Item.TaxRate = MyConvertToDecimal(fbr_Row.Cells(Tax_Caption + " " + "%").Value)

            ' Runs one query per row to fetch pct_code from items by "Item #"; an item not found
            ' gets "0".
            Dim ds_pct As DataSet = MyDataSet("select pct_code from items where item_id=" & fbr_Row.Cells("Item #").Value, "items")

            If ds_pct.Tables(0).Rows.Count > 0 Then
                fbr_Item.PCTCode = ds_pct.Tables(0).Rows(0).Item(0)
            Else
                fbr_Item.PCTCode = "0"
            End If


            ' Further tax is always sent as 0 per item, while the header carries Txt_TotalTax2.
            fbr_Item.FurtherTax = 0
            fbr_Item.InvoiceType = 1
            fbr_Item.Discount = MyConvertToDecimal(fbr_Row.Cells("Disc. Value").Value)

            fbr_Items.Add(fbr_Item)

        Next

        ' Returns a new list holding the same item objects.
        Return New List(Of InvoiceItems)(fbr_Items)
    End Function
End Class
