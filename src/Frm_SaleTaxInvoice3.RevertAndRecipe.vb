' Builds, removes and reverts the bill-of-materials companion voucher that a sale tax invoice
' spawns from item recipes, alongside the form's revert handler. Save_BoM reads the voucher-type
' settings and inserts one saletax_m master row linked both ways to the current invoice. It then
' expands each grid line through its dated recipe into component saletax_d rows, and finally posts
' financial (type 4) and stock (type 2) entries. delete_BoM and delete_BoM2 undo such a voucher
' for the id held in BoM_SaleTaxM_Id or BoM2_SaleTaxM_Id, clearing postings, then details, then
' the master. All database work goes through the shared conn connection and ExecuteQuery.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Abandons an add or edit. It logs the revert under the form's Tag and optionally reloads
    ''' through the refresh button. It clears AddorEdit so the form leaves edit mode, refills from
    ''' the remembered RowPosition, relocks the controls and drops the holder panel and child form.
    ''' </summary>
    Private Sub revert_saletax()
        Log(Me.Tag, "REVERT", "")
        If AutoRefreshAfterDataManipulation = 1 Then
            Tb_Refresh_Click(Me, New System.EventArgs())
        End If
        AddorEdit = ""
        Fill_All(0, RowPosition, 0, 0)
        SetRecordStatus("lock")
        Dispose_Holder(Panel1)
        dispose_ChildForm()
    End Sub


    ''' <summary>
    ''' Removes the companion voucher whose id is in BoM_SaleTaxM_Id. Posting rows are matched by
    ''' m_id plus entry type 4 (financial) or 2 (stock), the same types Save_BoM posts with, so rows
    ''' under other types sharing that m_id stay. Details go before the master so no saletax_d row
    ''' is left pointing at a deleted header.
    ''' </summary>
    Private Sub delete_BoM()
        ' The flags mirror those Save_BoM checks before posting. When a flag is 0, no rows were
        ' posted under that type, so none are deleted.
        If FinancialEntries = 1 Then
            ExecuteQuery("delete from " & FinancialsTable_Name & " where m_id=" & BoM_SaleTaxM_Id & " and EntryType_Id=4")
        End If
        If StockEntries = 1 Then
            ExecuteQuery("delete from " & StocksTable_Name & " where m_id=" & BoM_SaleTaxM_Id & " and EntryType_Id=2")
        End If
        ExecuteQuery("delete from saletax_d where saletaxm_id=" & BoM_SaleTaxM_Id)
        ExecuteQuery("delete from saletax_m where saletaxm_id=" & BoM_SaleTaxM_Id)
    End Sub
    ''' <summary>
    ''' Runs the same deletion sequence as delete_BoM, keyed on BoM2_SaleTaxM_Id instead, so a
    ''' second companion voucher can be cleared on its own.
    ''' </summary>
    Private Sub delete_BoM2()
        If FinancialEntries = 1 Then
            ExecuteQuery("delete from " & FinancialsTable_Name & " where m_id=" & BoM2_SaleTaxM_Id & " and EntryType_Id=4")
        End If
        If StockEntries = 1 Then
            ExecuteQuery("delete from " & StocksTable_Name & " where m_id=" & BoM2_SaleTaxM_Id & " and EntryType_Id=2")
        End If
        ExecuteQuery("delete from saletax_d where saletaxm_id=" & BoM2_SaleTaxM_Id)
        ExecuteQuery("delete from saletax_m where saletaxm_id=" & BoM2_SaleTaxM_Id)
    End Sub
    Private Sub Save_BoM()

        ' Loads the settings for the BoM voucher type in the selected company and fiscal year.
        ' Only the first matching row is used, and when none exists no master or detail rows are
        ' built.
        Dim DtBoM As DataSet = MyDataSet("select * from vouchertype_trans where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & BoM_Vouchertype_Id, "vouchertype_trans")
        Dim DrBoM As DataRow = Nothing
        If DtBoM.Tables(0).Rows.Count > 0 Then
            DrBoM = DtBoM.Tables(0).Rows(0)

            ' Each column is converted as it is read, so a null in any of them throws here before
            ' anything is written. QtyPositve and StkLedgerEffect are copied into the master, and
            ' QtyPositve also sets the sign of every component quantity.
            Dim Party_VoucherTypeId As Integer = DrBoM("Party_VoucherTypeId")
            Dim Item_VoucherTypeId As String = DrBoM("Item_VoucherTypeId")
            Dim QtyPositve As Integer = DrBoM("QtyPositve")
            Dim LocationFromDefault_Id As Long = DrBoM("LocationFromDefault_Id")
            Dim LocationToDefault_Id As Long = DrBoM("LocationToDefault_Id")
            Dim Against_VoucherTypeId As Long = DrBoM("Against_VoucherTypeId")
            Dim StkLedgerEffect As Integer = DrBoM("StkLedgerEffect")

            Dim fields As String = ""
            Dim values As String = ""
            ' Holds column/value pairs: row 0 holds the column name and row 1 its value. The pair
            ' index is the last dimension because ReDim Preserve can only grow the last dimension
            ' of an array.
            Dim myarray(,) As String = New String(,) {}
            Dim i As Integer = 0

            ' A fresh id is taken before the insert. It is kept in the shared BoM_SaleTaxM_Id
            ' field because the link update, the detail rows, the postings and delete_BoM all use
            ' it.
            BoM_SaleTaxM_Id = NextAvailableID("saletax_m", "saletaxm_id", "")
            ReDim Preserve myarray(1, i)
            myarray(0, i) = "saletaxm_id"
            myarray(1, i) = BoM_SaleTaxM_Id
            i = i + 1
            ReDim Preserve myarray(1, i)
            myarray(0, i) = "vouchertype_id"
            myarray(1, i) = BoM_Vouchertype_Id
            i = i + 1
            ReDim Preserve myarray(1, i)
            myarray(0, i) = "letterhead_id"
            myarray(1, i) = Cmb_LetterHead.SelectedValue
            i = i + 1
            ReDim Preserve myarray(1, i)
            myarray(0, i) = "display_id"
            ' Display numbers are scoped by letterhead, fiscal year, company and BoM voucher type,
            ' so this voucher gets the next number in that series rather than the invoice's
            ' series.
            myarray(1, i) = NextAvailableID("saletax_m", "Display_Id", "where letterhead_id=" & Cmb_LetterHead.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=(" & BoM_Vouchertype_Id & ")")
            i = i + 1
            ReDim Preserve myarray(1, i)
            myarray(0, i) = "dated"
            ' Master values are spliced into the SQL text as they stand, so dates are wrapped in
            ' quotes here while numeric values go in bare.
            myarray(1, i) = "'" & MySqlDateTime(Dt_SaleTax.Value) & "'"
            i = i + 1
            ReDim Preserve myarray(1, i)
            myarray(0, i) = "Customer_id"
            myarray(1, i) = SlcMultiCombo_Customer.MyId
            i = i + 1
            ReDim Preserve myarray(1, i)
            myarray(0, i) = "companies_id"
            myarray(1, i) = Cmb_Company.SelectedValue
            i = i + 1
            ReDim Preserve myarray(1, i)
            myarray(0, i) = "fiscalyear_id"
            myarray(1, i) = Cmb_FiscalYear.SelectedValue
            i = i + 1
            ReDim Preserve myarray(1, i)
            myarray(0, i) = "PaymentTerm_Id"
            myarray(1, i) = Cmb_PaymentTerms.SelectedValue
            i = i + 1
            ReDim Preserve myarray(1, i)
            myarray(0, i) = "freightpaidby_Id"
            myarray(1, i) = Cmb_FreightAccount.SelectedValue
            i = i + 1
            ReDim Preserve myarray(1, i)
            myarray(0, i) = "middleman_id"
            myarray(1, i) = Cmb_Middleman.SelectedValue
            i = i + 1
            ReDim Preserve myarray(1, i)
            myarray(0, i) = "rep_id"
            myarray(1, i) = Cmb_Representative.SelectedValue
            i = i + 1
            ReDim Preserve myarray(1, i)
            myarray(0, i) = "currency_Id"
            myarray(1, i) = Cmb_Currency.SelectedValue
            i = i + 1
            ReDim Preserve myarray(1, i)
            myarray(0, i) = "ExchangeRate"
            myarray(1, i) = MyConvertToDecimal(Txt_ExchangeRate.Text)
            i = i + 1
            ReDim Preserve myarray(1, i)
            myarray(0, i) = "ExchangeRate_CurrId"
            myarray(1, i) = Cmb_CurrExchangeRate.SelectedValue
            i = i + 1
            ReDim Preserve myarray(1, i)
            myarray(0, i) = "ref_date"
            myarray(1, i) = "'" & MySqlDateTime(Dt_RefDate.Value) & "'"
            i = i + 1
            ReDim Preserve myarray(1, i)
            myarray(0, i) = "Against_VoucherTypeId"
            ' Against_VoucherTypeId and Against_mId point the BoM voucher back at the invoice
            ' currently open in this form.
            myarray(1, i) = Me.Tag
            i = i + 1
            ReDim Preserve myarray(1, i)
            myarray(0, i) = "Against_mId"
            myarray(1, i) = MyConvertToDecimal(Txt_Id.Text)
            i = i + 1
            ReDim Preserve myarray(1, i)
            myarray(0, i) = "Owner_Id"
            myarray(1, i) = CurrentUser_Id
            i = i + 1
            ReDim Preserve myarray(1, i)
            myarray(0, i) = "chq_dated"
            myarray(1, i) = "'" & MySqlDateTime(Dt_ChqDated.Value) & "'"
            i = i + 1
            ReDim Preserve myarray(1, i)
            myarray(0, i) = "CardType_Id"
            ' CardType_Id stores the combo's position, not a bound value.
            myarray(1, i) = Cmb_CreditCardType.SelectedIndex
            i = i + 1
            ReDim Preserve myarray(1, i)
            myarray(0, i) = "CashCarryDiscount_Id"
            myarray(1, i) = MyConvertToDecimal(Cmb_CashCarryDiscount.SelectedValue)
            i = i + 1
            ReDim Preserve myarray(1, i)
            myarray(0, i) = "CashCarryDiscount2_Id"
            myarray(1, i) = MyConvertToDecimal(Cmb_CashCarryDiscount2.SelectedValue)
            i = i + 1
            ReDim Preserve myarray(1, i)
            myarray(0, i) = "driver_id"
            myarray(1, i) = Cmb_Driver.SelectedValue
            i = i + 1
            ReDim Preserve myarray(1, i)
            myarray(0, i) = "QtyPositve"
            myarray(1, i) = QtyPositve
            i = i + 1
            ReDim Preserve myarray(1, i)
            myarray(0, i) = "StkLedgerEffect"
            myarray(1, i) = StkLedgerEffect
            i = i + 1

            ' Builds the value list in the same order as the field list below, so position j in
            ' both lists refers to the same pair. For example, three pairs give (v0,v1,v2) against
            ' (f0,f1,f2).
            Dim Sqlstring As String = "("
            For j = 0 To i - 1
                Sqlstring = Sqlstring & IIf(Sqlstring = "(", "", ",") & myarray(1, j)
            Next
            Sqlstring = Sqlstring & ")"
            If Len(Sqlstring) > 0 Then
                For j = 0 To i - 1
                    fields = fields & IIf(fields = "", "", ",") & myarray(0, j)
                Next
                Dim dcm As New MySqlCommand("insert into saletax_m (" & fields & ") values " & Sqlstring, conn)
                dcm.ExecuteNonQuery()
            End If
            myarray = Nothing
            ' Completes the two-way link by giving the current invoice the id of its new companion
            ' voucher.
            ExecuteQuery("update saletax_m set BoM_SaleTaxM_Id=" & BoM_SaleTaxM_Id & " where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text))

            Dim trans_id As Object = ""
            fields = ""
            myarray = Nothing
            i = 0
            ' Each grid line is expanded through its recipe. A line whose item has no recipe valid
            ' on the invoice date yields no detail rows.
            For rw As Integer = 0 To Grd_SaleTax.Rows.Count - 1
                Dim dtr As DataGridViewRow = Grd_SaleTax.Rows(rw)

                ' Joins the recipe header (output item and its batch quantity) with its component
                ' lines. It keeps only recipes whose validity window covers the invoice date.
                Dim recipeCmd As New MySqlCommand("SELECT items_receipe_m.qty AS m_qty ,items_receipe_m.qty_unitid AS m_qty_unitid ,items_receipe_m.item_id AS m_item_id ,items_receipe_d.item_id AS d_item_id ,items_receipe_d.qty AS d_qty ,items_receipe_d.qty_unitid AS d_qty_unitid  FROM items_receipe_m INNER Join items_receipe_d ON (items_receipe_m.items_receipem_id = items_receipe_d.items_receipem_id) where items_receipe_m.item_id=@item_id and @dated between valid_from and valid_to", conn)
                recipeCmd.Parameters.AddWithValue("@item_id", dtr.Cells("Item #").Value)
                recipeCmd.Parameters.AddWithValue("@dated", MySqlDateTime(Dt_SaleTax.Value))
                Dim DtRecipe As New DataSet()
                Using recipeAdapter As New MySqlDataAdapter(recipeCmd)
                    recipeAdapter.Fill(DtRecipe, "items_receipe_m")
                End Using
                For j = 0 To DtRecipe.Tables(0).Rows.Count - 1
                    ' i restarts for each component so each row builds its own pair list. myarray
                    ' was set to Nothing after the previous insert, and ReDim Preserve then
                    ' allocates a new array.
                    i = 0

                    ReDim Preserve myarray(2, i)
                    myarray(0, i) = "saletaxm_id"
                    myarray(1, i) = BoM_SaleTaxM_Id
                    i = i + 1
                    ReDim Preserve myarray(2, i)
                    myarray(0, i) = "TempSaletaxD_Id"
                    myarray(1, i) = dtr.Cells("Trans #").Value
                    i = i + 1
                    ReDim Preserve myarray(2, i)
                    myarray(0, i) = "locationD_id"
                    ' Location columns are taken crosswise: the component's locationD_id comes
                    ' from the line's To Location, and locationDTo_id comes from its From
                    ' Location.
                    myarray(1, i) = MyConvertToDecimal(dtr.Cells("To Location #").Value)
                    i = i + 1
                    ReDim Preserve myarray(2, i)
                    myarray(0, i) = "locationDTo_id"
                    myarray(1, i) = MyConvertToDecimal(dtr.Cells("From Location #").Value)
                    i = i + 1
                    ReDim Preserve myarray(2, i)
                    myarray(0, i) = "item_id"
                    myarray(1, i) = DtRecipe.Tables(0).Rows(j)("d_item_id")
                    i = i + 1
                    ' Scales the component by how many recipe batches the line quantity covers.
                    ' With line qty 10, recipe batch m_qty 2 and component d_qty 3, this gives 10
                    ' / 2 * 3 = 15.
                    Dim m_Qty As Object = MyConvertToDecimal(dtr.Cells(Qty_Caption).Value) / DtRecipe.Tables(0).Rows(j)("m_qty") * DtRecipe.Tables(0).Rows(j)("d_qty")
                    ReDim Preserve myarray(2, i)
                    myarray(0, i) = "qty"
                    ' With QtyPositve 0 the stored qty is negated, so the 15 above is written as
                    ' -15.
                    myarray(1, i) = IIf(QtyPositve = 0, 0 - m_Qty, m_Qty)
                    i = i + 1
                    ReDim Preserve myarray(2, i)

                    myarray(0, i) = "qty2"
                    myarray(1, i) = 1
                    i = i + 1
                    ReDim Preserve myarray(2, i)
                    myarray(0, i) = "qty3"
                    myarray(1, i) = 1
                    i = i + 1
                    ReDim Preserve myarray(2, i)
                    myarray(0, i) = "unit_id"
                    myarray(1, i) = DtRecipe.Tables(0).Rows(j)("d_qty_unitid")
                    i = i + 1
                    ReDim Preserve myarray(2, i)
                    myarray(0, i) = "unit_equalto"
                    ' Every unit column on the row takes the recipe component's unit, and
                    ' unit_equalto is looked up for that component item and unit.
                    myarray(1, i) = UnitEqualTo(DtRecipe.Tables(0).Rows(j)("d_item_id"), DtRecipe.Tables(0).Rows(j)("d_qty_unitid"))
                    i = i + 1
                    ReDim Preserve myarray(2, i)
                    myarray(0, i) = "rate_unitid"
                    myarray(1, i) = DtRecipe.Tables(0).Rows(j)("d_qty_unitid")
                    i = i + 1
                    ReDim Preserve myarray(2, i)
                    myarray(0, i) = "RateCurrency_Id"
                    myarray(1, i) = dtr.Cells("CurrencyRate_id").Value
                    i = i + 1

                    ReDim Preserve myarray(2, i)
                    myarray(0, i) = "seq_id"
                    ' seq_id follows the grid line, so every component of the same line shares one
                    ' sequence number. dcd_id and TempSaletaxD_Id both carry the line's Trans #,
                    ' which ties each component to its source line.
                    myarray(1, i) = rw + 1
                    i = i + 1
                    ReDim Preserve myarray(2, i)
                    myarray(0, i) = "dcd_id"
                    myarray(1, i) = dtr.Cells("Trans #").Value
                    i = i + 1
                    ReDim Preserve myarray(2, i)
                    myarray(0, i) = "carry_unitid"
                    myarray(1, i) = DtRecipe.Tables(0).Rows(j)("d_qty_unitid")
                    i = i + 1
                    ReDim Preserve myarray(2, i)
                    myarray(0, i) = "zakat_unitid"
                    myarray(1, i) = DtRecipe.Tables(0).Rows(j)("d_qty_unitid")
                    i = i + 1
                    ' Placeholders @v0 to @vN line up with the pair index, and each is bound to
                    ' the matching value below.
                    Sqlstring = "("
                    For ii = 0 To i - 1
                        Sqlstring = Sqlstring & IIf(Sqlstring = "(", "", ",") & "@v" & ii
                    Next
                    Sqlstring = Sqlstring & ")"
                    If Len(Sqlstring) > 0 Then
                        fields = ""
                        For ii = 0 To i - 1
                            fields = fields & IIf(fields = "", "", ",") & myarray(0, ii)
                        Next
                        Dim dcm_here As New MySqlCommand("insert into saletax_d (" & fields & ") values " & Sqlstring, conn)
                        For ii = 0 To i - 1
                            dcm_here.Parameters.AddWithValue("@v" & ii, myarray(1, ii))
                        Next
                        dcm_here.ExecuteNonQuery()
                    End If
                    myarray = Nothing
                Next j
                dtr = Nothing
            Next rw

        End If
        DrBoM = Nothing
        ' Postings are created last so they see the complete master and detail rows. Entry types 4
        ' and 2 match those that delete_BoM removes.
        If FinancialEntries = 1 Then
            update_financials(4, BoM_SaleTaxM_Id)
        End If
        If StockEntries = 1 Then
            update_StockEntries(2, BoM_SaleTaxM_Id)
        End If
    End Sub

End Class
