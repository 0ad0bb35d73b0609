' Creates a companion voucher from the current sale tax invoice by expanding each grid line into
' its recipe components, and removes such vouchers again. Save_BoM reads defaults for the BoM
' voucher type from vouchertype_trans and inserts a saletax_m header under a fresh id kept in the
' form field BoM_SaleTaxM_Id. It then writes that id back onto the invoice row and inserts
' saletax_d rows for the recipe components valid on the invoice date. It finishes by posting
' financial and stock entries when those flags equal 1. delete_BoM and delete_BoM2 undo a voucher
' whose id is already held in BoM_SaleTaxM_Id or BoM2_SaleTaxM_Id, clearing ledger and stock rows
' first, then details, then the header.
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Removes the voucher whose id is in BoM_SaleTaxM_Id; that field must already be set, for
    ''' example by Save_BoM, or the deletes target whatever id it currently holds.
    ''' </summary>
    Private Sub delete_BoM()
        If FinancialEntries = 1 Then
            ExecuteQuery("delete from " & FinancialsTable_Name & " where m_id=" & BoM_SaleTaxM_Id)
        End If
        If StockEntries = 1 Then
            ' Only stock rows with EntryType_Id=2 are removed, the same number Save_BoM passes to
            ' update_StockEntries for this voucher.
            ExecuteQuery("delete from " & StocksTable_Name & " where m_id=" & BoM_SaleTaxM_Id & " and EntryType_Id=2")
        End If

        ' Details go before the header so no saletax_d row is left referring to a saletaxm_id that
        ' no longer exists.
        ExecuteQuery("delete from saletax_d where saletaxm_id=" & BoM_SaleTaxM_Id)
        ExecuteQuery("delete from saletax_m where saletaxm_id=" & BoM_SaleTaxM_Id)
    End Sub
    ''' <summary>
    ''' Same sequence as delete_BoM but keyed on BoM2_SaleTaxM_Id.
    ''' </summary>
    Private Sub delete_BoM2()
        If FinancialEntries = 1 Then
            ExecuteQuery("delete from " & FinancialsTable_Name & " where m_id=" & BoM2_SaleTaxM_Id)
        End If
        If StockEntries = 1 Then
            ExecuteQuery("delete from " & StocksTable_Name & " where m_id=" & BoM2_SaleTaxM_Id & " and EntryType_Id=2")
        End If

        ExecuteQuery("delete from saletax_d where saletaxm_id=" & BoM2_SaleTaxM_Id)
        ExecuteQuery("delete from saletax_m where saletaxm_id=" & BoM2_SaleTaxM_Id)
    End Sub
    Private Sub Save_BoM()
        ' Only the first matching settings row is used; if there is none, no header or details are
        ' inserted, yet the posting calls at the end still run with the current BoM_SaleTaxM_Id.
        Dim TransDataSet As DataSet = MyDataSet("select * from vouchertype_trans where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & BoM_Vouchertype_Id, "vouchertype_trans")
        Dim BoMRow As DataRow = Nothing

        If TransDataSet.Tables(0).Rows.Count > 0 Then
            BoMRow = TransDataSet.Tables(0).Rows(0)
            Dim d_Party_VoucherTypeId As Integer
            Dim d_Item_VoucherTypeId As String
            Dim d_QtyPositve As Integer
            Dim d_LocationFromDefault_Id As Long
            Dim d_LocationToDefault_Id As Long
            Dim d_Against_VoucherTypeId As String
            Dim d_StkLedgerEffect As Integer

            d_Party_VoucherTypeId = BoMRow("Party_VoucherTypeId")
            d_Item_VoucherTypeId = BoMRow("Item_VoucherTypeId")
            ' d_QtyPositve later decides the sign of every component quantity, and both it and
            ' d_StkLedgerEffect are copied onto the new header.
            d_QtyPositve = BoMRow("QtyPositve")
            d_LocationFromDefault_Id = BoMRow("LocationFromDefault_Id")
            d_LocationToDefault_Id = BoMRow("LocationToDefault_Id")
            d_Against_VoucherTypeId = BoMRow("Against_VoucherTypeId")
            d_StkLedgerEffect = BoMRow("StkLedgerEffect")

            Dim InsertStr As String = ""
            Dim FldAndPara(,) As String = {}
            Dim Ctr As Integer = 0

            ' The new id is stored in the shared form field so the back-link update, the detail
            ' rows, the posting calls and delete_BoM can all use it.
            BoM_SaleTaxM_Id = NextAvailableID("saletax_m", "saletaxm_id", "")
            ' FldAndPara holds column names in row 0 and ready-made SQL literals in row 1; ReDim
            ' Preserve may grow only the last dimension, so pairs are appended by widening columns
            ' while Ctr counts them.
            ReDim Preserve FldAndPara(1, Ctr)
            FldAndPara(0, Ctr) = "saletaxm_id"
            FldAndPara(1, Ctr) = BoM_SaleTaxM_Id
            Ctr = Ctr + 1

            ReDim Preserve FldAndPara(1, Ctr)
            FldAndPara(0, Ctr) = "vouchertype_id"
            FldAndPara(1, Ctr) = BoM_Vouchertype_Id
            Ctr = Ctr + 1
            ReDim Preserve FldAndPara(1, Ctr)
            FldAndPara(0, Ctr) = "letterhead_id"
            FldAndPara(1, Ctr) = Cmb_LetterHead.SelectedValue
            Ctr = Ctr + 1
            ReDim Preserve FldAndPara(1, Ctr)
            FldAndPara(0, Ctr) = "display_id"
            ' The display number is the next free value within the same letterhead, fiscal year,
            ' company and BoM voucher type.
            FldAndPara(1, Ctr) = NextAvailableID("saletax_m", "Display_Id", "where letterhead_id=" & Cmb_LetterHead.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=(" & BoM_Vouchertype_Id & ")")
            Ctr = Ctr + 1

            ReDim Preserve FldAndPara(1, Ctr)
            FldAndPara(0, Ctr) = "dated"
            ' Values are concatenated straight into the SQL text, so dates get their own quotes
            ' here while numeric values go in bare.
            FldAndPara(1, Ctr) = "'" & MySqlDateTime(Dt_SaleTax.Value) & "'"
            Ctr = Ctr + 1
            ReDim Preserve FldAndPara(1, Ctr)
            FldAndPara(0, Ctr) = "Customer_id"
            FldAndPara(1, Ctr) = SlcMultiCombo_Customer.MyId
            Ctr = Ctr + 1
            ReDim Preserve FldAndPara(1, Ctr)
            FldAndPara(0, Ctr) = "companies_id"
            FldAndPara(1, Ctr) = Cmb_Company.SelectedValue
            Ctr = Ctr + 1
            ReDim Preserve FldAndPara(1, Ctr)
            FldAndPara(0, Ctr) = "fiscalyear_id"
            FldAndPara(1, Ctr) = Cmb_FiscalYear.SelectedValue
            Ctr = Ctr + 1
            ReDim Preserve FldAndPara(1, Ctr)
            FldAndPara(0, Ctr) = "PaymentTerm_Id"
            FldAndPara(1, Ctr) = Cmb_PaymentTerms.SelectedValue
            Ctr = Ctr + 1
            ReDim Preserve FldAndPara(1, Ctr)
            FldAndPara(0, Ctr) = "freightpaidby_Id"
            FldAndPara(1, Ctr) = Cmb_FreightAccount.SelectedValue
            Ctr = Ctr + 1
            ReDim Preserve FldAndPara(1, Ctr)
            FldAndPara(0, Ctr) = "middleman_id"
            FldAndPara(1, Ctr) = Cmb_Middleman.SelectedValue
            Ctr = Ctr + 1
            ReDim Preserve FldAndPara(1, Ctr)
            FldAndPara(0, Ctr) = "rep_id"
            FldAndPara(1, Ctr) = Cmb_Representative.SelectedValue
            Ctr = Ctr + 1
            ReDim Preserve FldAndPara(1, Ctr)
            FldAndPara(0, Ctr) = "currency_Id"
            FldAndPara(1, Ctr) = Cmb_Currency.SelectedValue
            Ctr = Ctr + 1
            ReDim Preserve FldAndPara(1, Ctr)
            FldAndPara(0, Ctr) = "ExchangeRate"
            FldAndPara(1, Ctr) = MyConvertToDecimal(Txt_ExchangeRate.Text)
            Ctr = Ctr + 1
            ReDim Preserve FldAndPara(1, Ctr)
            FldAndPara(0, Ctr) = "ExchangeRate_CurrId"
            FldAndPara(1, Ctr) = Cmb_CurrExchangeRate.SelectedValue
            Ctr = Ctr + 1
            ReDim Preserve FldAndPara(1, Ctr)
            FldAndPara(0, Ctr) = "ref_date"
            FldAndPara(1, Ctr) = "'" & MySqlDateTime(Dt_RefDate.Value) & "'"
            Ctr = Ctr + 1
            ReDim Preserve FldAndPara(1, Ctr)
            FldAndPara(0, Ctr) = "Against_VoucherTypeId"
            ' Against_VoucherTypeId and Against_mId point the new voucher at the invoice currently
            ' open in the form.
            FldAndPara(1, Ctr) = Me.Tag
            Ctr = Ctr + 1
            ReDim Preserve FldAndPara(1, Ctr)
            FldAndPara(0, Ctr) = "Against_mId"
            FldAndPara(1, Ctr) = MyConvertToDecimal(Txt_Id.Text)
            Ctr = Ctr + 1
            ReDim Preserve FldAndPara(1, Ctr)
            FldAndPara(0, Ctr) = "Owner_Id"
            FldAndPara(1, Ctr) = CurrentUser_Id
            Ctr = Ctr + 1

            ReDim Preserve FldAndPara(1, Ctr)
            FldAndPara(0, Ctr) = "chq_dated"
            FldAndPara(1, Ctr) = "'" & MySqlDateTime(Dt_ChqDated.Value) & "'"
            Ctr = Ctr + 1

            ReDim Preserve FldAndPara(1, Ctr)
            FldAndPara(0, Ctr) = "cash_dated"
            FldAndPara(1, Ctr) = "'" & MySqlDateTime(Dt_CashDated.Value) & "'"
            Ctr = Ctr + 1

            ReDim Preserve FldAndPara(1, Ctr)
            FldAndPara(0, Ctr) = "CardType_Id"
            ' CardType_Id is taken from SelectedIndex rather than SelectedValue, so it is -1 when
            ' no card type is selected.
            FldAndPara(1, Ctr) = Cmb_CreditCardType.SelectedIndex
            Ctr = Ctr + 1

            ReDim Preserve FldAndPara(1, Ctr)
            FldAndPara(0, Ctr) = "CashCarryDiscount_Id"
            FldAndPara(1, Ctr) = MyConvertToDecimal(Cmb_CashCarryDiscount.SelectedValue)
            Ctr = Ctr + 1

            ReDim Preserve FldAndPara(1, Ctr)
            FldAndPara(0, Ctr) = "CashCarryDiscount2_Id"
            FldAndPara(1, Ctr) = MyConvertToDecimal(Cmb_CashCarryDiscount2.SelectedValue)
            Ctr = Ctr + 1

            ReDim Preserve FldAndPara(1, Ctr)
            FldAndPara(0, Ctr) = "driver_id"
            FldAndPara(1, Ctr) = Cmb_Driver.SelectedValue
            Ctr = Ctr + 1
            ReDim Preserve FldAndPara(1, Ctr)
            FldAndPara(0, Ctr) = "tag_id"
            ' A non-numeric tag selection, such as nothing chosen, is stored as 0.
            FldAndPara(1, Ctr) = IIf(IsNumeric(Cmb_Tag.SelectedValue) = True, Cmb_Tag.SelectedValue, 0)
            Ctr = Ctr + 1

            ReDim Preserve FldAndPara(1, Ctr)
            FldAndPara(0, Ctr) = "QtyPositve"
            FldAndPara(1, Ctr) = d_QtyPositve
            Ctr = Ctr + 1

            ReDim Preserve FldAndPara(1, Ctr)
            FldAndPara(0, Ctr) = "StkLedgerEffect"
            FldAndPara(1, Ctr) = d_StkLedgerEffect
            Ctr = Ctr + 1

            ' Builds the values list; the comma is skipped while the string is still just "(", so
            ' values 5 and 7 give "(5,7)".
            InsertStr = "("
            For i As Integer = 0 To Ctr - 1
                InsertStr = InsertStr & IIf(InsertStr = "(", "", ",") & FldAndPara(1, i)
            Next
            InsertStr = InsertStr & ")"

            ' InsertStr always holds at least the two parentheses here, so this branch runs every
            ' time.
            If Len(InsertStr) > 0 Then
                Dim FldStr As String = ""
                For i As Integer = 0 To Ctr - 1
                    FldStr = FldStr & IIf(FldStr = "", "", ",") & FldAndPara(0, i)
                Next
                ' Column names are joined in the same index order as the values, which keeps each
                ' value aligned with its column.
                ExecuteQuery("insert into saletax_m (" & FldStr & ") values " & InsertStr)
            End If

            FldAndPara = Nothing
            ' Writes the new id onto the originating invoice so the invoice can later find the BoM
            ' voucher to delete.
            ExecuteQuery("update saletax_m set BoM_SaleTaxM_Id=" & BoM_SaleTaxM_Id & " where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text))

            Dim items_receipem_id As Object = ""
            Dim Inserts As String
            Inserts = ""
            FldAndPara = Nothing
            Ctr = 0

            ' Each grid row may yield zero, one or several detail rows, one per recipe component
            ' found.
            For InvestR As Integer = 0 To Grd_SaleTax.Rows.Count - 1
                Dim Investrow As DataGridViewRow = Grd_SaleTax.Rows(InvestR)
                ' Joins the recipe header and lines for the row's item, keeping only recipes whose
                ' valid_from to valid_to range contains the invoice date; an item without such a
                ' recipe adds nothing.
                Dim ds As DataSet = MyDataSet("SELECT items_receipe_m.qty AS m_qty ,items_receipe_m.qty_unitid AS m_qty_unitid ,items_receipe_m.item_id AS m_item_id ,items_receipe_d.item_id AS d_item_id ,items_receipe_d.qty AS d_qty ,items_receipe_d.qty_unitid AS d_qty_unitid " & " FROM items_receipe_m INNER Join items_receipe_d ON (items_receipe_m.items_receipem_id = items_receipe_d.items_receipem_id)" & " where items_receipe_m.item_id=" & MyConvertToDecimal(Investrow.Cells("Item #").Value) & " and '" & MySqlDateTime(Dt_SaleTax.Value) & "' between valid_from and valid_to", "items_receipe_m")
                For Investd As Integer = 0 To ds.Tables(0).Rows.Count - 1
                    ' FldAndPara was set to Nothing, so ReDim Preserve creates a fresh array here;
                    ' the first dimension 2 gives three rows, of which only 0 and 1 are filled.
                    Ctr = 0
                    ReDim Preserve FldAndPara(2, Ctr)
                    FldAndPara(0, Ctr) = "saletaxm_id"
                    FldAndPara(1, Ctr) = BoM_SaleTaxM_Id
                    Ctr = Ctr + 1

                    ReDim Preserve FldAndPara(2, Ctr)
                    FldAndPara(0, Ctr) = "TempSaletaxD_Id"
                    FldAndPara(1, Ctr) = MyConvertToDecimal(Investrow.Cells("Trans #").Value)
                    Ctr = Ctr + 1

                    ReDim Preserve FldAndPara(2, Ctr)
                    FldAndPara(0, Ctr) = "locationD_id"

                    ' The grid's To location goes into locationD_id and its From location into
                    ' locationDTo_id.
                    FldAndPara(1, Ctr) = MyConvertToDecimal(Investrow.Cells("To Location #").Value)
                    Ctr = Ctr + 1

                    ReDim Preserve FldAndPara(2, Ctr)
                    FldAndPara(0, Ctr) = "locationDTo_id"
                    FldAndPara(1, Ctr) = MyConvertToDecimal(Investrow.Cells("From Location #").Value)
                    Ctr = Ctr + 1


                    ReDim Preserve FldAndPara(2, Ctr)
                    FldAndPara(0, Ctr) = "item_id"
                    FldAndPara(1, Ctr) = ds.Tables(0).Rows(Investd)("d_item_id")

                    Ctr = Ctr + 1

                    Dim Denam
                    ' Scales the component by the invoiced quantity relative to the recipe batch:
                    ' grid qty 10, recipe m_qty 4 and d_qty 2 give 10 / 4 * 2 = 5.
                    Denam = ((MyConvertToDecimal(Investrow.Cells(Qty_Caption).Value) / ds.Tables(0).Rows(Investd)("m_qty")) * ds.Tables(0).Rows(Investd)("d_qty"))
                    ReDim Preserve FldAndPara(2, Ctr)
                    FldAndPara(0, Ctr) = "qty"
                    ' When QtyPositve is 0 the quantity is stored negated, so the 5 above becomes
                    ' -5.
                    FldAndPara(1, Ctr) = IIf(d_QtyPositve = 0, (0 - Denam), Denam)
                    Ctr = Ctr + 1

                    ReDim Preserve FldAndPara(2, Ctr)
                    FldAndPara(0, Ctr) = "qty2"
                    ' qty2, qty3 and qty4 are always written as 1 for component lines.
                    FldAndPara(1, Ctr) = 1
                    Ctr = Ctr + 1

                    ReDim Preserve FldAndPara(2, Ctr)
                    FldAndPara(0, Ctr) = "qty3"
                    FldAndPara(1, Ctr) = 1
                    Ctr = Ctr + 1

                    ReDim Preserve FldAndPara(2, Ctr)
                    FldAndPara(0, Ctr) = "qty4"
                    FldAndPara(1, Ctr) = 1
                    Ctr = Ctr + 1

                    ReDim Preserve FldAndPara(2, Ctr)
                    FldAndPara(0, Ctr) = "unit_id"
                    FldAndPara(1, Ctr) = ds.Tables(0).Rows(Investd)("d_qty_unitid")
                    Ctr = Ctr + 1

                    ReDim Preserve FldAndPara(2, Ctr)
                    FldAndPara(0, Ctr) = "unit_equalto"
                    ' The component's own unit is used for the conversion factor and is repeated
                    ' below as rate, carry and zakat unit.
                    FldAndPara(1, Ctr) = UnitEqualTo(CLng(ds.Tables(0).Rows(Investd)("d_item_id")), CLng(ds.Tables(0).Rows(Investd)("d_qty_unitid")))
                    Ctr = Ctr + 1

                    ReDim Preserve FldAndPara(2, Ctr)
                    FldAndPara(0, Ctr) = "rate_unitid"
                    FldAndPara(1, Ctr) = ds.Tables(0).Rows(Investd)("d_qty_unitid")
                    Ctr = Ctr + 1

                    ReDim Preserve FldAndPara(2, Ctr)
                    FldAndPara(0, Ctr) = "RateCurrency_Id"
                    FldAndPara(1, Ctr) = MyConvertToDecimal(Investrow.Cells("CurrencyRate_id").Value)
                    Ctr = Ctr + 1

                    ReDim Preserve FldAndPara(2, Ctr)
                    FldAndPara(0, Ctr) = "seq_id"
                    ' seq_id is the grid row number plus one, so all components from the same grid
                    ' row share one sequence value.
                    FldAndPara(1, Ctr) = InvestR + 1
                    Ctr = Ctr + 1

                    ReDim Preserve FldAndPara(2, Ctr)
                    FldAndPara(0, Ctr) = "dcd_id"
                    ' dcd_id repeats the grid Trans # already stored in TempSaletaxD_Id, tying
                    ' each component line to its source invoice line.
                    FldAndPara(1, Ctr) = MyConvertToDecimal(Investrow.Cells("Trans #").Value)
                    Ctr = Ctr + 1

                    ReDim Preserve FldAndPara(2, Ctr)
                    FldAndPara(0, Ctr) = "carry_unitid"
                    FldAndPara(1, Ctr) = ds.Tables(0).Rows(Investd)("d_qty_unitid")
                    Ctr = Ctr + 1

                    ReDim Preserve FldAndPara(2, Ctr)
                    FldAndPara(0, Ctr) = "zakat_unitid"
                    FldAndPara(1, Ctr) = ds.Tables(0).Rows(Investd)("d_qty_unitid")
                    Ctr = Ctr + 1

                    Inserts = "("
                    For i As Integer = 0 To Ctr - 1
                        Inserts = Inserts & IIf(Inserts = "(", "", ",") & FldAndPara(1, i)
                    Next
                    Inserts = Inserts & ")"

                    If Len(Inserts) > 0 Then
                        Dim FldStr As String = ""
                        For i As Integer = 0 To Ctr - 1
                            FldStr = FldStr & IIf(FldStr = "", "", ",") & FldAndPara(0, i)
                        Next
                        ExecuteQuery("insert into saletax_d (" & FldStr & ") values " & Inserts)
                    End If
                    ' Clearing the array makes the next component start from an empty list instead
                    ' of keeping the previous pairs.
                    FldAndPara = Nothing

                Next
                Investrow = Nothing
            Next
        End If
        BoMRow = Nothing
        ' Posting runs only after the header and all detail rows are inserted, so
        ' update_financials and update_StockEntries see the complete voucher.
        If FinancialEntries = 1 Then
            Call update_financials(4, BoM_SaleTaxM_Id)
        End If

        If StockEntries = 1 Then
            Call update_StockEntries(2, BoM_SaleTaxM_Id)
        End If
    End Sub

End Class
