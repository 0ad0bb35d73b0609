' Builds a second sale-tax voucher from the invoice on screen by breaking each grid line into the
' components of the recipe in force on the invoice date. Save_BoM2 reads the voucher-type settings
' and inserts one saletax_m header that copies the form's header fields. It then points the source
' invoice at that header through BoM_SaleTaxM_Id and inserts one saletax_d row per recipe
' component for every grid line. The new header id is kept in the form field BoM2_SaleTaxM_Id,
' which the financial and stock update calls at the end read. Each insert is built from a two-row
' string array of column names and values.
Imports System.Data
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects the fiscal year, company and BoM2_Vouchertype_Id to be set, and Txt_Id to hold the
    ''' id of the source invoice, because that id is written into the new header and used to update
    ''' the source row.
    ''' </summary>
    Private Sub Save_BoM2()
        ' All the writes below depend on the first vouchertype_trans row for this fiscal year,
        ' company and voucher type; with no such row, no header or detail is written.
        Dim RcdSet As DataSet = Common.MyDataSet("select * from vouchertype_trans where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & BoM2_Vouchertype_Id, "vouchertype_trans")
        If RcdSet.Tables(0).Rows.Count > 0 Then
            With RcdSet.Tables(0).Rows(0)
                Dim Party_VoucherTypeId As Integer = .Item("Party_VoucherTypeId")
                Dim Item_VoucherTypeId As String = .Item("Item_VoucherTypeId")
                ' QtyPositve sets the sign of every component quantity written below, and it is
                ' also copied onto the header together with StkLedgerEffect.
                Dim QtyPositve As Integer = .Item("QtyPositve")
                Dim LocationFromDefault_Id As Long = .Item("LocationFromDefault_Id")
                Dim LocationToDefault_Id As Long = .Item("LocationToDefault_Id")
                Dim Against_VoucherTypeId As String = .Item("Against_VoucherTypeId")
                Dim StkLedgerEffect As Integer = .Item("StkLedgerEffect")

                Dim sqlstr_ As String = ""
                Dim sqlvalues_ As String = ""
                ' Row 0 of sqlArr holds column names and row 1 holds the matching values; columns
                ' grow along the second dimension because ReDim Preserve can only resize the last
                ' dimension.
                Dim sqlArr(,) As String = New String(-1, -1) {}
                Dim ArrCtr As Integer = 0
                ' The new header id is stored in a form field so that the detail rows, the link
                ' update and the closing update calls all use the same value.
                BoM2_SaleTaxM_Id = Common.NextAvailableID("saletax_m", "saletaxm_id", "")
                ReDim Preserve sqlArr(1, ArrCtr)
                sqlArr(0, ArrCtr) = "saletaxm_id" : sqlArr(1, ArrCtr) = BoM2_SaleTaxM_Id : ArrCtr = ArrCtr + 1
                ReDim Preserve sqlArr(1, ArrCtr) : sqlArr(0, ArrCtr) = "vouchertype_id" : sqlArr(1, ArrCtr) = BoM2_Vouchertype_Id : ArrCtr = ArrCtr + 1
                ReDim Preserve sqlArr(1, ArrCtr) : sqlArr(0, ArrCtr) = "letterhead_id" : sqlArr(1, ArrCtr) = Cmb_LetterHead.SelectedValue : ArrCtr = ArrCtr + 1
                ' Display_Id is numbered separately within each combination of letterhead, fiscal
                ' year, company and voucher type.
                ReDim Preserve sqlArr(1, ArrCtr) : sqlArr(0, ArrCtr) = "display_id" : sqlArr(1, ArrCtr) = Common.NextAvailableID("saletax_m", "Display_Id", "where letterhead_id=" & Cmb_LetterHead.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=(" & BoM2_Vouchertype_Id & ")") : ArrCtr = ArrCtr + 1
                ' Values are pasted into the SQL text as they are, so dates carry their own quotes
                ' while numeric ids do not.
                ReDim Preserve sqlArr(1, ArrCtr) : sqlArr(0, ArrCtr) = "dated" : sqlArr(1, ArrCtr) = "'" & Common.MySqlDateTime(Dt_SaleTax.Value) & "'" : ArrCtr = ArrCtr + 1
                ReDim Preserve sqlArr(1, ArrCtr) : sqlArr(0, ArrCtr) = "Customer_id" : sqlArr(1, ArrCtr) = SlcMultiCombo_Customer.MyId : ArrCtr = ArrCtr + 1
                ReDim Preserve sqlArr(1, ArrCtr) : sqlArr(0, ArrCtr) = "companies_id" : sqlArr(1, ArrCtr) = Cmb_Company.SelectedValue : ArrCtr = ArrCtr + 1
                ReDim Preserve sqlArr(1, ArrCtr) : sqlArr(0, ArrCtr) = "fiscalyear_id" : sqlArr(1, ArrCtr) = Cmb_FiscalYear.SelectedValue : ArrCtr = ArrCtr + 1
                ReDim Preserve sqlArr(1, ArrCtr) : sqlArr(0, ArrCtr) = "PaymentTerm_Id" : sqlArr(1, ArrCtr) = Cmb_PaymentTerms.SelectedValue : ArrCtr = ArrCtr + 1
                ReDim Preserve sqlArr(1, ArrCtr) : sqlArr(0, ArrCtr) = "freightpaidby_Id" : sqlArr(1, ArrCtr) = Cmb_FreightAccount.SelectedValue : ArrCtr = ArrCtr + 1
                ReDim Preserve sqlArr(1, ArrCtr) : sqlArr(0, ArrCtr) = "middleman_id" : sqlArr(1, ArrCtr) = Cmb_Middleman.SelectedValue : ArrCtr = ArrCtr + 1
                ReDim Preserve sqlArr(1, ArrCtr) : sqlArr(0, ArrCtr) = "rep_id" : sqlArr(1, ArrCtr) = Cmb_Representative.SelectedValue : ArrCtr = ArrCtr + 1
                ReDim Preserve sqlArr(1, ArrCtr) : sqlArr(0, ArrCtr) = "currency_Id" : sqlArr(1, ArrCtr) = Cmb_Currency.SelectedValue : ArrCtr = ArrCtr + 1
                ReDim Preserve sqlArr(1, ArrCtr) : sqlArr(0, ArrCtr) = "ExchangeRate" : sqlArr(1, ArrCtr) = Common.MyConvertToDecimal(Txt_ExchangeRate.Text) : ArrCtr = ArrCtr + 1
                ReDim Preserve sqlArr(1, ArrCtr) : sqlArr(0, ArrCtr) = "ExchangeRate_CurrId" : sqlArr(1, ArrCtr) = Cmb_CurrExchangeRate.SelectedValue : ArrCtr = ArrCtr + 1
                ReDim Preserve sqlArr(1, ArrCtr) : sqlArr(0, ArrCtr) = "ref_date" : sqlArr(1, ArrCtr) = "'" & Common.MySqlDateTime(Dt_RefDate.Value) & "'" : ArrCtr = ArrCtr + 1
                ' Against_VoucherTypeId and Against_mId tie the new header back to the source
                ' invoice, taking its voucher type from the form's Tag and its id from Txt_Id.
                ReDim Preserve sqlArr(1, ArrCtr) : sqlArr(0, ArrCtr) = "Against_VoucherTypeId" : sqlArr(1, ArrCtr) = Me.Tag : ArrCtr = ArrCtr + 1
                ReDim Preserve sqlArr(1, ArrCtr) : sqlArr(0, ArrCtr) = "Against_mId" : sqlArr(1, ArrCtr) = Common.MyConvertToDecimal(Txt_Id.Text) : ArrCtr = ArrCtr + 1
                ReDim Preserve sqlArr(1, ArrCtr) : sqlArr(0, ArrCtr) = "Owner_Id" : sqlArr(1, ArrCtr) = Common.CurrentUser_Id : ArrCtr = ArrCtr + 1
                ReDim Preserve sqlArr(1, ArrCtr) : sqlArr(0, ArrCtr) = "chq_dated" : sqlArr(1, ArrCtr) = "'" & Common.MySqlDateTime(Dt_ChqDated.Value) & "'" : ArrCtr = ArrCtr + 1
                ReDim Preserve sqlArr(1, ArrCtr) : sqlArr(0, ArrCtr) = "cash_dated" : sqlArr(1, ArrCtr) = "'" & Common.MySqlDateTime(Dt_CashDated.Value) & "'" : ArrCtr = ArrCtr + 1
                ' CardType_Id stores the combo's position in its list, not a bound value.
                ReDim Preserve sqlArr(1, ArrCtr) : sqlArr(0, ArrCtr) = "CardType_Id" : sqlArr(1, ArrCtr) = Cmb_CreditCardType.SelectedIndex : ArrCtr = ArrCtr + 1
                ReDim Preserve sqlArr(1, ArrCtr) : sqlArr(0, ArrCtr) = "CashCarryDiscount_Id" : sqlArr(1, ArrCtr) = Common.MyConvertToDecimal(Cmb_CashCarryDiscount.SelectedValue) : ArrCtr = ArrCtr + 1
                ReDim Preserve sqlArr(1, ArrCtr) : sqlArr(0, ArrCtr) = "CashCarryDiscount2_Id" : sqlArr(1, ArrCtr) = Common.MyConvertToDecimal(Cmb_CashCarryDiscount2.SelectedValue) : ArrCtr = ArrCtr + 1
                ReDim Preserve sqlArr(1, ArrCtr) : sqlArr(0, ArrCtr) = "driver_id" : sqlArr(1, ArrCtr) = Cmb_Driver.SelectedValue : ArrCtr = ArrCtr + 1
                ' An empty or non-numeric tag selection is stored as 0.
                ReDim Preserve sqlArr(1, ArrCtr) : sqlArr(0, ArrCtr) = "tag_id" : sqlArr(1, ArrCtr) = IIf(IsNumeric(Cmb_Tag.SelectedValue), Cmb_Tag.SelectedValue, 0) : ArrCtr = ArrCtr + 1
                ReDim Preserve sqlArr(1, ArrCtr) : sqlArr(0, ArrCtr) = "QtyPositve" : sqlArr(1, ArrCtr) = QtyPositve : ArrCtr = ArrCtr + 1
                ReDim Preserve sqlArr(1, ArrCtr) : sqlArr(0, ArrCtr) = "StkLedgerEffect" : sqlArr(1, ArrCtr) = StkLedgerEffect : ArrCtr = ArrCtr + 1

                sqlvalues_ = "("
                ' The IIf checks whether only the opening parenthesis is present, so the first
                ' value gets no leading comma.
                For j As Integer = 0 To ArrCtr - 1 : sqlvalues_ &= IIf(sqlvalues_ = "(", "", ",") & sqlArr(1, j) : Next : sqlvalues_ &= ")"
                If Len(sqlvalues_) > 0 Then
                    ' The column list uses the same first-item test against an empty string, so
                    ' names and values line up by index.
                    For j As Integer = 0 To ArrCtr - 1 : sqlstr_ &= IIf(sqlstr_ = "", "", ",") & sqlArr(0, j) : Next
                    Common.ExecuteQuery("insert into saletax_m (" & sqlstr_ & ") values " & sqlvalues_)
                End If
                sqlArr = Nothing

                ' The source invoice row gets BoM_SaleTaxM_Id set to the new header, so the two
                ' vouchers point at each other.
                Common.ExecuteQuery("update saletax_m set BoM_SaleTaxM_Id=" & BoM2_SaleTaxM_Id & " where saletaxm_id=" & Common.MyConvertToDecimal(Txt_Id.Text))

                ' sqlArr is Nothing here, and ReDim Preserve on a Nothing array simply allocates a
                ' new one.
                Dim Ser = "" : sqlstr_ = "" : sqlArr = Nothing : ArrCtr = 0
                For i As Integer = 0 To Grd_SaleTax.Rows.Count - 1
                    With Grd_SaleTax.Rows(i)
                        ' Only recipes whose valid_from to valid_to range contains the invoice
                        ' date are read. A grid item with no such recipe adds no detail rows, and
                        ' an item with several components adds one row for each.
                        Dim RcdSet_BoMDetails As DataSet = Common.MyDataSet("SELECT items_receipe2_m.qty AS m_qty ,items_receipe2_m.qty_unitid AS m_qty_unitid ,items_receipe2_m.item_id AS m_item_id ,items_receipe2_d.item_id AS d_item_id ,items_receipe2_d.qty AS d_qty ,items_receipe2_d.qty_unitid AS d_qty_unitid  FROM items_receipe2_m INNER Join items_receipe2_d ON (items_receipe2_m.items_receipem_id = items_receipe2_d.items_receipem_id) where items_receipe2_m.item_id=" & Common.MyConvertToDecimal(.Cells("Item #").Value) & " and '" & Common.MySqlDateTime(Dt_SaleTax.Value) & "' between valid_from and valid_to", "items_receipe2_m")
                        For j As Integer = 0 To RcdSet_BoMDetails.Tables(0).Rows.Count - 1
                            ' ArrCtr restarts for each component, so every detail insert is built
                            ' from scratch.
                            ArrCtr = 0
                            ReDim Preserve sqlArr(2, ArrCtr) : sqlArr(0, ArrCtr) = "saletaxm_id" : sqlArr(1, ArrCtr) = BoM2_SaleTaxM_Id : ArrCtr = ArrCtr + 1
                            ReDim Preserve sqlArr(2, ArrCtr) : sqlArr(0, ArrCtr) = "TempSaletaxD_Id" : sqlArr(1, ArrCtr) = Common.MyConvertToDecimal(.Cells("Trans #").Value) : ArrCtr = ArrCtr + 1
                            ' The grid's To location goes into locationD_id, and its From location
                            ' goes into locationDTo_id.
                            ReDim Preserve sqlArr(2, ArrCtr) : sqlArr(0, ArrCtr) = "locationD_id" : sqlArr(1, ArrCtr) = Common.MyConvertToDecimal(.Cells("To Location #").Value) : ArrCtr = ArrCtr + 1
                            ReDim Preserve sqlArr(2, ArrCtr) : sqlArr(0, ArrCtr) = "locationDTo_id" : sqlArr(1, ArrCtr) = Common.MyConvertToDecimal(.Cells("From Location #").Value) : ArrCtr = ArrCtr + 1
                            ReDim Preserve sqlArr(2, ArrCtr) : sqlArr(0, ArrCtr) = "item_id" : sqlArr(1, ArrCtr) = RcdSet_BoMDetails.Tables(0).Rows(j).Item("d_item_id") : ArrCtr = ArrCtr + 1
                            ' The component quantity scales the line quantity by the recipe ratio:
                            ' selling 10 of an item whose recipe makes 2 units from 3 of a
                            ' component gives 10 / 2 * 3 = 15.
                            Dim PositiveQty = Common.MyConvertToDecimal(.Cells(Qty_Caption).Value) / RcdSet_BoMDetails.Tables(0).Rows(j).Item("m_qty") * RcdSet_BoMDetails.Tables(0).Rows(j).Item("d_qty")
                            ' With QtyPositve equal to 0, the example's 15 is written as -15; any
                            ' other value keeps it positive.
                            ReDim Preserve sqlArr(2, ArrCtr) : sqlArr(0, ArrCtr) = "qty" : sqlArr(1, ArrCtr) = IIf(QtyPositve = 0, 0 - PositiveQty, PositiveQty) : ArrCtr = ArrCtr + 1
                            ' The secondary quantities are fixed at 1 and are not taken from the
                            ' grid line.
                            ReDim Preserve sqlArr(2, ArrCtr) : sqlArr(0, ArrCtr) = "qty2" : sqlArr(1, ArrCtr) = 1 : ArrCtr = ArrCtr + 1
                            ReDim Preserve sqlArr(2, ArrCtr) : sqlArr(0, ArrCtr) = "qty3" : sqlArr(1, ArrCtr) = 1 : ArrCtr = ArrCtr + 1
                            ReDim Preserve sqlArr(2, ArrCtr) : sqlArr(0, ArrCtr) = "qty4" : sqlArr(1, ArrCtr) = 1 : ArrCtr = ArrCtr + 1
                            ReDim Preserve sqlArr(2, ArrCtr) : sqlArr(0, ArrCtr) = "unit_id" : sqlArr(1, ArrCtr) = RcdSet_BoMDetails.Tables(0).Rows(j).Item("d_qty_unitid") : ArrCtr = ArrCtr + 1
                            ' unit_equalto comes from Common.UnitEqualTo for the component item
                            ' and its recipe unit, and that same unit is also used as the rate,
                            ' carry and zakat unit.
                            ReDim Preserve sqlArr(2, ArrCtr) : sqlArr(0, ArrCtr) = "unit_equalto" : sqlArr(1, ArrCtr) = Common.UnitEqualTo(RcdSet_BoMDetails.Tables(0).Rows(j).Item("d_item_id"), RcdSet_BoMDetails.Tables(0).Rows(j).Item("d_qty_unitid")) : ArrCtr = ArrCtr + 1
                            ReDim Preserve sqlArr(2, ArrCtr) : sqlArr(0, ArrCtr) = "rate_unitid" : sqlArr(1, ArrCtr) = RcdSet_BoMDetails.Tables(0).Rows(j).Item("d_qty_unitid") : ArrCtr = ArrCtr + 1
                            ReDim Preserve sqlArr(2, ArrCtr) : sqlArr(0, ArrCtr) = "RateCurrency_Id" : sqlArr(1, ArrCtr) = Common.MyConvertToDecimal(.Cells("CurrencyRate_id").Value) : ArrCtr = ArrCtr + 1
                            ' seq_id follows the grid row, so all components from one line share a
                            ' sequence number; the first line gives 1.
                            ReDim Preserve sqlArr(2, ArrCtr) : sqlArr(0, ArrCtr) = "seq_id" : sqlArr(1, ArrCtr) = i + 1 : ArrCtr = ArrCtr + 1
                            ReDim Preserve sqlArr(2, ArrCtr) : sqlArr(0, ArrCtr) = "carry_unitid" : sqlArr(1, ArrCtr) = RcdSet_BoMDetails.Tables(0).Rows(j).Item("d_qty_unitid") : ArrCtr = ArrCtr + 1
                            ReDim Preserve sqlArr(2, ArrCtr) : sqlArr(0, ArrCtr) = "zakat_unitid" : sqlArr(1, ArrCtr) = RcdSet_BoMDetails.Tables(0).Rows(j).Item("d_qty_unitid") : ArrCtr = ArrCtr + 1

                            ' Detail inserts use the same value-then-column assembly as the
                            ' header, with the column list cleared first so the previous insert's
                            ' names are not carried over.
                            sqlvalues_ = "(" : For x As Integer = 0 To ArrCtr - 1 : sqlvalues_ &= IIf(sqlvalues_ = "(", "", ",") & sqlArr(1, x) : Next : sqlvalues_ &= ")"
                            If Len(sqlvalues_) > 0 Then
                                sqlstr_ = "" : For x As Integer = 0 To ArrCtr - 1 : sqlstr_ &= IIf(sqlstr_ = "", "", ",") & sqlArr(0, x) : Next
                                Common.ExecuteQuery("insert into saletax_d (" & sqlstr_ & ") values " & sqlvalues_)
                            End If
                            ' Clearing sqlArr lets the next component's ReDim Preserve start from
                            ' a fresh array.
                            sqlArr = Nothing
                        Next
                    End With
                Next
            End With
        End If
        ' These update calls sit after the If block, so they also run when no voucher-type row was
        ' found, and then they use whatever BoM2_SaleTaxM_Id already holds.
        If FinancialEntries = 1 Then Common.update_financials(4, BoM2_SaleTaxM_Id)

        ' Stock posting is gated separately from financial posting and runs only when the form's
        ' StockEntries flag equals 1.
        If StockEntries = 1 Then Common.update_StockEntries(2, BoM2_SaleTaxM_Id)
    End Sub

    Private Sub Update_SaletaxMTotal()
    End Sub

End Class
