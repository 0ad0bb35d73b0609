' Saves the touch-screen sale invoice on the form to the saletax_m master table and the saletax_d
' detail table, choosing insert or update from the form-level AddorEdit mode. Guard clauses first
' reject unusable input. Each branch then fills a two-row string array with column names and SQL
' value text and joins it into statements run on the shared conn connection. Add inserts one
' master row and all grid rows in a single multi-row insert. Edit updates the master row and
' handles each grid row by its Edit_Status cell, then reruns totals and optional financial and
' stock postings; both branches finish by locking the record.
Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The event args are used only to forward to the refresh, print and add handlers called after
    ''' a save. All early exits except the back-date check and the party check return without any
    ''' message, so a blocked save gives the user no feedback.
    ''' </summary>
    Private Sub save_saletax_Touch(ByVal e As System.EventArgs)
        If Txt_Id.Text = "" Or IsNumeric(Txt_DisplayId_Touch.Text) = False _
                     Or MyConvertToDecimal(Txt_DisplayId_Touch.Text) = 0 Then
            ' A record id is needed, and the display number must be numeric and non-zero. Or does
            ' not short-circuit, so all three tests are evaluated even when the first already
            ' fails.
            Exit Sub
        End If


        ' The amount tendered must parse as a number; zero is accepted and handled later when the
        ' received amount is derived.
        If IsNumeric(Txt_TouchAmountTendered.Text) = False Then
            Exit Sub
        End If
        ' Only a negative total after discount blocks the save; a zero total passes.
        If MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text) < 0 Then
            Exit Sub
        End If
        If IsNumeric(Txt_TouchSpecialDiscount.Text) = False Then
            Exit Sub
        End If
        ' The customer combo's SelectedValue must be numeric; a combo with nothing selected has no
        ' numeric value and stops the save here.
        If IsNumeric(Cmb_Customer_Touch.SelectedValue) = False Then
            Exit Sub
        End If
        ' DateDiff counts days from the picked date to today, so past dates give positive counts
        ' and future dates give negative ones that never trip the limit. With 7 days allowed, a
        ' date 10 days back gives 10 > 7 and is refused when BackDateEntry_Allowed is 1, while
        ' exactly 7 days back passes. Any other flag value skips the check entirely.
        If DateDiff(DateInterval.Day, Dt_SaleTax_Touch.Value, Today) > BackDateEntry_DaysAllowed And BackDateEntry_Allowed = 1 Then
            MsgBox("Back-date entry not allowed for more than " & BackDateEntry_DaysAllowed & " days.", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Declared as Object, but it only ever holds string text built by concatenation.
        Dim SqlValues As Object
        Dim SqlQuery As String = "" ' Sql Query
        Dim SqlCols As String = "" ' Columns
        Dim ArrLen As Integer ' to keep uBound of the temp array
        ' Row 0 holds a column name, row 1 holds that column's SQL value text, and row 2 is never
        ' filled. Columns run along the second dimension because ReDim Preserve can only resize
        ' the last dimension of an array.
        Dim TmpArr(,) As String = {} ' temp array for holding cols and vals
        ArrLen = 0

        Dim StwiseLocation_ds As DataSet

        ' Reads customer_type rows that are postable and match the selected company, fiscal year
        ' and CurrencyVoucherType_Id; only the first column of the first row is used.
        StwiseLocation_ds = MyDataSet("SELECT customertype_id FROM customer_type  where ispostable=1 and customer_type.company_id=" & Cmb_Company.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and VoucherType_Id=" & CurrencyVoucherType_Id, "customer_type")
        ' With no matching row, Currency_id keeps the value it held before this call, and that
        ' value is still written into both master and detail rows.
        If StwiseLocation_ds.Tables(0).Rows.Count > 0 Then

            Currency_id = StwiseLocation_ds.Tables(0).Rows(0).Item(0)

        End If
        ' The mode is copied before either branch clears AddorEdit, so it is still available after
        ' AddorEdit is set to empty at the end of each branch.
        AddorEdit_Preserved = AddorEdit
        ' Any other mode value, including empty, matches neither case, and the method ends without
        ' writing anything.
        Select Case AddorEdit
            Case "Add"
                ' Both ids come from NextAvailableID and are written into the text boxes before
                ' the party check below, so a refused save still leaves the new numbers on screen.
                ' The display number lookup is filtered by fiscal year, company and the voucher
                ' type held in Me.Tag. The record id lookup has no filter.
                Txt_Id.Text = NextAvailableID("saletax_m", "saletaxm_id", "")
                Txt_DisplayId_Touch.Text = NextAvailableID("saletax_m", "Display_Id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
                ' When Party_Visible is 1, an empty customer text stops the save with a message
                ' that names the party label.
                If Cmb_Customer_Touch.Text = "" And Party_Visible = 1 Then
                    MsgBox("Please select the proper " & Lbl_PartyName_Touch.Text, MsgBoxStyle.Critical)
                    Exit Sub
                End If

                ' Every column follows the same four steps: grow the array by one column, set the
                ' name, set the value text, then advance ArrLen. ArrLen therefore always equals
                ' the number of filled columns.
                ArrLen = 0
                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "saletaxm_id"
                TmpArr(1, ArrLen) = Txt_Id.Text
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "vouchertype_id"
                TmpArr(1, ArrLen) = Me.Tag
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "display_id"
                ' Numeric values are written unquoted. Only the date value below is wrapped in
                ' single quotes, because it is text inside the SQL.
                TmpArr(1, ArrLen) = MyConvertToDecimal(Txt_DisplayId_Touch.Text)
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "dated"
                TmpArr(1, ArrLen) = "'" & MySqlDateTime(Dt_SaleTax_Touch.Value) & "'"
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "Customer_id"
                TmpArr(1, ArrLen) = MyConvertToDecimal(Cmb_Customer_Touch.SelectedValue)
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "Currency_id"

                TmpArr(1, ArrLen) = Currency_id
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "middleman_id"
                ' middleman_id is taken directly from the table combo's SelectedValue. It is
                ' written only by this insert; the Edit branch's update leaves it unchanged.
                TmpArr(1, ArrLen) = Cmb_Table.SelectedValue
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "remarks"
                ' "@remarks" and the other @ names stay unquoted because they become parameter
                ' markers in the final statement. AddWithValue binds their values just before
                ' execution.
                TmpArr(1, ArrLen) = "@remarks"
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "companies_id"
                TmpArr(1, ArrLen) = Cmb_Company.SelectedValue
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "fiscalyear_id"
                TmpArr(1, ArrLen) = Cmb_FiscalYear.SelectedValue
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "cash_tendered"
                ' When QtyPositve is 0, the tendered cash is stored negated; otherwise it is
                ' stored as entered. For example, 500 tendered gives -500 under QtyPositve 0 and
                ' 500 otherwise. disc_tendered and the detail qty follow the same rule.
                TmpArr(1, ArrLen) = IIf(QtyPositve = 0, 0 - MyConvertToDecimal(Txt_TouchAmountTendered.Text), MyConvertToDecimal(Txt_TouchAmountTendered.Text))
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "disc_tendered"
                TmpArr(1, ArrLen) = IIf(QtyPositve = 0, 0 - MyConvertToDecimal(Txt_TouchSpecialDiscount.Text), MyConvertToDecimal(Txt_TouchSpecialDiscount.Text))
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "Owner_Id"
                TmpArr(1, ArrLen) = CurrentUser_Id
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "GrandTotal"
                ' The totals use the opposite sign rule from the cash fields: the absolute value
                ' when QtyPositve is 0 and its negation otherwise. A total before discount of 480
                ' gives GrandTotal 480 under QtyPositve 0 and -480 otherwise. GrandTotal and
                ' TotalAfterFreight both come from the before-discount box.
                TmpArr(1, ArrLen) = IIf(QtyPositve = 0, Math.Abs(MyConvertToDecimal(Txt_TouchTotalB4Disc.Text)), 0 - Math.Abs(MyConvertToDecimal(Txt_TouchTotalB4Disc.Text)))
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "TotalAfterFreight"
                TmpArr(1, ArrLen) = IIf(QtyPositve = 0, Math.Abs(MyConvertToDecimal(Txt_TouchTotalB4Disc.Text)), 0 - Math.Abs(MyConvertToDecimal(Txt_TouchTotalB4Disc.Text)))
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "saletaxm_total"
                ' saletaxm_total and TotalAfterSpecialDiscount both take the after-discount box
                ' with the same absolute-value sign rule as GrandTotal.
                TmpArr(1, ArrLen) = IIf(QtyPositve = 0, Math.Abs(MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text)), 0 - Math.Abs(MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text)))
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "TotalAfterSpecialDiscount"
                TmpArr(1, ArrLen) = IIf(QtyPositve = 0, Math.Abs(MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text)), 0 - Math.Abs(MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text)))
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "QtyPositve"
                ' The sign flag and the stock ledger flag are stored on the master row next to the
                ' amounts whose signs they decided.
                TmpArr(1, ArrLen) = QtyPositve
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "StkLedgerEffect"
                TmpArr(1, ArrLen) = StkLedgerEffect
                ArrLen = ArrLen + 1

                ' The default letterhead is looked up with the Company_Id and FiscalYear_id
                ' variables, not the combo selections used for the other columns. Rows(0) is read
                ' without a count check, so a default letterhead row must exist. ifnull turns a
                ' null id into 0.
                Dim letterhead_ds As DataSet = MyDataSet("select ifnull(letterhead_id,0) from letterheads where Company_Id=" & Company_Id & " and fiscalyear_id=" & FiscalYear_id & " and defa=1", "letterheads")
                Dim letterhead_Id As Integer = letterhead_ds.Tables(0).Rows(0).Item(0)

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "LetterHead_id"
                TmpArr(1, ArrLen) = letterhead_Id
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "CashCoa_Id"
                ' CashCoa_Id comes from BookDefault_Id, and PaymentTerm_Id is fixed at 1.
                TmpArr(1, ArrLen) = BookDefault_Id
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "PaymentTerm_Id"
                TmpArr(1, ArrLen) = 1
                ArrLen = ArrLen + 1


                Dim RecAmt As Decimal = 0

                ' There are three cases. Nothing tendered stores 0. An amount at or below the
                ' total after discount stores the amount tendered. A larger amount stores tendered
                ' minus the change-return box. Example with a total of 480: tendered 300 gives
                ' 300, and tendered 500 with change 20 gives 480. Each nonzero result is negated
                ' when QtyPositve is 0.
                If MyConvertToDecimal(Txt_TouchAmountTendered.Text) = 0 Then


                    RecAmt = 0
                ElseIf MyConvertToDecimal(Txt_TouchAmountTendered.Text) <= MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text) Then
                    RecAmt = IIf(QtyPositve = 0, 0 - MyConvertToDecimal(Txt_TouchAmountTendered.Text), MyConvertToDecimal(Txt_TouchAmountTendered.Text))
                ElseIf MyConvertToDecimal(Txt_TouchAmountTendered.Text) > MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text) Then
                    ' The change is read from Txt_TouchChangeReturn and not recomputed here, so
                    ' the result equals the total only when that box holds tendered minus total.
                    RecAmt = IIf(QtyPositve = 0, 0 - (MyConvertToDecimal(Txt_TouchAmountTendered.Text) - MyConvertToDecimal(Txt_TouchChangeReturn.Text)), MyConvertToDecimal(Txt_TouchAmountTendered.Text) - MyConvertToDecimal(Txt_TouchChangeReturn.Text))
                End If
                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "cash_adjusted"
                TmpArr(1, ArrLen) = RecAmt
                ArrLen = ArrLen + 1




                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "customer_name"
                TmpArr(1, ArrLen) = "@customer_name"
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "customer_cellno"
                TmpArr(1, ArrLen) = "@customer_cellno"
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "customer_Address"
                TmpArr(1, ArrLen) = "@customer_Address"
                ArrLen = ArrLen + 1


                ' Loop through the array values and generate: 
                ' SqlBasicQuery = (col1, col2, col3) values1 
                ' SqlValues = (val1, val2, val3)
                SqlValues = "("
                ' Joins row 1 into "(v1,v2,...)". The first value gets no comma because SqlValues
                ' is still exactly "(" at that point; values 12, 3 and 5 give "(12,3,5)".
                For k As Integer = 0 To (ArrLen - 1)
                    SqlValues = SqlValues & IIf(SqlValues = "(", "", ",") & TmpArr(1, k)
                Next
                SqlValues = SqlValues & ")"

                ' Now we have the sql values, lets build the main query
                SqlQuery = SqlQuery & IIf(SqlQuery = "", "", ",") & SqlValues

                ' The master insert always has one values group at this point, so the test holds;
                ' the detail insert further down uses the same pattern.
                If Len(SqlQuery) > 0 Then
                    ' Column names from row 0 are joined in the same order as the values, which
                    ' keeps each value under its own column.
                    For St_Br As Integer = 0 To ArrLen - 1
                        SqlCols = SqlCols & IIf(SqlCols = "", "", ",") & TmpArr(0, St_Br)
                    Next

                    ' The statement reads insert into saletax_m (saletaxm_id,vouchertype_id,...)
                    ' values (...). Single quotes in the four free-text boxes are replaced by
                    ' backticks before binding.
                    Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("insert into saletax_m (" & SqlCols & ") values " & SqlQuery, conn)
                    cmd.Parameters.AddWithValue("@remarks", Replace(Txt_Remarks.Text, "'", "`"))
                    cmd.Parameters.AddWithValue("@customer_name", Replace(Txt_TouchDeliveryName.Text, "'", "`"))
                    cmd.Parameters.AddWithValue("@customer_cellno", Replace(Txt_TouchDeliveryContNo.Text, "'", "`"))
                    cmd.Parameters.AddWithValue("@customer_Address", Replace(Txt_TouchDeliveryAddress.Text, "'", "`"))
                    cmd.ExecuteNonQuery()

                End If

                ' Both builders are emptied so the detail loop starts fresh column and values
                ' lists.
                SqlQuery = ""
                SqlCols = ""

                ' Now save the Detail

                For i As Integer = 0 To Grd_SaleTax_Touch.Rows.Count - 1
                    ' ArrLen restarts for each row and TmpArr is overwritten in place. Every row
                    ' ends with the same column count and order, and the column join after the
                    ' loop relies on that.
                    ArrLen = 0
                    Dim dgr As System.Windows.Forms.DataGridViewRow = Grd_SaleTax_Touch.Rows(i)

                    ReDim Preserve TmpArr(2, ArrLen)
                    TmpArr(0, ArrLen) = "saletaxm_id"
                    TmpArr(1, ArrLen) = Txt_Id.Text
                    ArrLen = ArrLen + 1


                    ReDim Preserve TmpArr(2, ArrLen)
                    TmpArr(0, ArrLen) = "TempSaletaxD_Id"
                    ' TempSaletaxD_Id is fixed at 0, and both location columns take the default
                    ' location ids.
                    TmpArr(1, ArrLen) = 0
                    ArrLen = ArrLen + 1


                    ReDim Preserve TmpArr(2, ArrLen)
                    TmpArr(0, ArrLen) = "locationD_id"
                    TmpArr(1, ArrLen) = LocationFromDefault_Id
                    ArrLen = ArrLen + 1

                    ReDim Preserve TmpArr(2, ArrLen)
                    TmpArr(0, ArrLen) = "locationDTo_id"
                    TmpArr(1, ArrLen) = LocationToDefault_Id
                    ArrLen = ArrLen + 1

                    ReDim Preserve TmpArr(2, ArrLen)
                    TmpArr(0, ArrLen) = "item_id"
                    ' Cells are read by column name, so the grid must have columns named "Item #",
                    ' "Qty", "QtyUnit_id" and "RateUnit_id".
                    TmpArr(1, ArrLen) = MyConvertToDecimal(dgr.Cells("Item #").Value)
                    ArrLen = ArrLen + 1

                    ReDim Preserve TmpArr(2, ArrLen)
                    TmpArr(0, ArrLen) = "qty2"
                    ' qty2 is always 1; qty carries the entered quantity, negated when QtyPositve
                    ' is 0.
                    TmpArr(1, ArrLen) = 1
                    ArrLen = ArrLen + 1

                    ReDim Preserve TmpArr(2, ArrLen)
                    TmpArr(0, ArrLen) = "qty"
                    TmpArr(1, ArrLen) = IIf(QtyPositve = 0, 0 - MyConvertToDecimal(dgr.Cells("Qty").Value), MyConvertToDecimal(dgr.Cells("Qty").Value))
                    ArrLen = ArrLen + 1

                    ReDim Preserve TmpArr(2, ArrLen)
                    TmpArr(0, ArrLen) = "unit_id"
                    TmpArr(1, ArrLen) = MyConvertToDecimal(dgr.Cells("QtyUnit_id").Value)
                    ArrLen = ArrLen + 1

                    ReDim Preserve TmpArr(2, ArrLen)
                    TmpArr(0, ArrLen) = "RateCurrency_Id"
                    TmpArr(1, ArrLen) = Currency_id
                    ArrLen = ArrLen + 1

                    ReDim Preserve TmpArr(2, ArrLen)
                    TmpArr(0, ArrLen) = "rate"
                    ' The rate comes from whichever grid column is named by DiscPrice_Caption.
                    TmpArr(1, ArrLen) = MyConvertToDecimal(dgr.Cells(DiscPrice_Caption).Value)
                    ArrLen = ArrLen + 1

                    ReDim Preserve TmpArr(2, ArrLen)
                    TmpArr(0, ArrLen) = "rate_unitid"
                    TmpArr(1, ArrLen) = MyConvertToDecimal(dgr.Cells("RateUnit_id").Value)
                    ArrLen = ArrLen + 1

                    ReDim Preserve TmpArr(2, ArrLen)
                    TmpArr(0, ArrLen) = "seq_id"
                    ' seq_id stores the row's 1-based grid position, so the first row gets 1.
                    TmpArr(1, ArrLen) = i + 1
                    ArrLen = ArrLen + 1

                    ' Cost is the cost_price of the item's level-1 unit, taking the first row
                    ' returned. The Else branch writes 0 when there is no such unit. Both branches
                    ' add a cost column, which keeps the row layout fixed.
                    Dim CostPriceDs As DataSet = MyDataSet("SELECT items_unit.cost_price FROM items_unit WHERE (items_unit.item_id = " & MyConvertToDecimal(dgr.Cells("Item #").Value) & ") AND (items_unit.level=1)", "saletax_m")
                    If CostPriceDs.Tables(0).Rows.Count > 0 Then

                        ReDim Preserve TmpArr(2, ArrLen)
                        TmpArr(0, ArrLen) = "cost"
                        TmpArr(1, ArrLen) = CostPriceDs.Tables(0).Rows(0).Item(0)
                        ArrLen = ArrLen + 1

                    Else
                        ReDim Preserve TmpArr(2, ArrLen)
                        TmpArr(0, ArrLen) = "cost"
                        TmpArr(1, ArrLen) = 0
                        ArrLen = ArrLen + 1

                    End If

                    ReDim Preserve TmpArr(2, ArrLen)
                    TmpArr(0, ArrLen) = "unit_equalto"
                    ' UnitEqualTo is called twice with the raw cell values: once for the quantity
                    ' unit and once for the rate unit.
                    TmpArr(1, ArrLen) = UnitEqualTo(dgr.Cells("Item #").Value, dgr.Cells("QtyUnit_id").Value)
                    ArrLen = ArrLen + 1

                    ReDim Preserve TmpArr(2, ArrLen)
                    TmpArr(0, ArrLen) = "rate_unitequalto"
                    TmpArr(1, ArrLen) = UnitEqualTo(dgr.Cells("Item #").Value, dgr.Cells("RateUnit_id").Value)
                    ArrLen = ArrLen + 1

                    ReDim Preserve TmpArr(2, ArrLen)
                    TmpArr(0, ArrLen) = "Trans_Type"
                    ' Trans_Type and Qty_Type are fixed at 1 for every row.
                    TmpArr(1, ArrLen) = 1
                    ArrLen = ArrLen + 1

                    ReDim Preserve TmpArr(2, ArrLen)
                    TmpArr(0, ArrLen) = "Qty_Type"
                    TmpArr(1, ArrLen) = 1
                    ArrLen = ArrLen + 1
                    ' When Txt_TotalAfterFreight is above zero, the special discount is spread
                    ' over rows in proportion to their amounts. A row amount of 120 out of 480
                    ' before discount, with a discount of 40, gives 120/480×40 = 10, stored as -10
                    ' under QtyPositve 0. The amount comes from row i of Grd_SaleTax, so that
                    ' grid's rows must line up with this grid's rows.
                    If MyConvertToDecimal(Txt_TotalAfterFreight.Text) > 0 Then
                        Dim Disc_Rationalzide As Decimal = (MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells("Amount").Value) / MyConvertToDecimal(Txt_TouchTotalB4Disc.Text)) * MyConvertToDecimal(Txt_TouchSpecialDiscount.Text)
                        ReDim Preserve TmpArr(2, ArrLen)
                        TmpArr(0, ArrLen) = "Disc_Rationalized"
                        TmpArr(1, ArrLen) = IIf(QtyPositve = 0, 0 - Disc_Rationalzide, Disc_Rationalzide)
                        ArrLen = ArrLen + 1
                    Else

                        ' Even with no discount to spread, the column is still added with 0 so
                        ' every row has the same number of values.
                        ReDim Preserve TmpArr(2, ArrLen)
                        TmpArr(0, ArrLen) = "Disc_Rationalized"
                        TmpArr(1, ArrLen) = 0 ' Diffrence between total before disc and total after disc
                        ArrLen = ArrLen + 1

                    End If


                    ' Loop through the array values and generate: 
                    ' SqlBasicQuery = (col1, col2, col3) values1 
                    ' SqlValues = (val1, val2, val3)
                    SqlValues = "("
                    ' Each row's values group is appended to SqlQuery, giving "(...),(...)" so
                    ' that a single insert carries all rows.
                    For k As Integer = 0 To (ArrLen - 1)
                        SqlValues = SqlValues & IIf(SqlValues = "(", "", ",") & TmpArr(1, k)
                    Next
                    SqlValues = SqlValues & ")"

                    ' Now we have the sql values, lets build the main query
                    SqlQuery = SqlQuery & IIf(SqlQuery = "", "", ",") & SqlValues

                    dgr = Nothing
                Next
                ' An empty grid leaves SqlQuery empty and no detail insert runs. Otherwise the
                ' column list comes from TmpArr as left by the last row, which matches every row
                ' because all rows share one layout.
                If Len(SqlQuery) > 0 Then
                    For St_Br As Integer = 0 To ArrLen - 1
                        SqlCols = SqlCols & IIf(SqlCols = "", "", ",") & TmpArr(0, St_Br)
                    Next

                    ' All detail values are inlined in the text, so this command binds no
                    ' parameters.
                    Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("insert into saletax_d (" & SqlCols & ") values " & SqlQuery, conn)
                    cmd.ExecuteNonQuery()

                End If

                ' The mode is cleared only after both inserts. An earlier Exit Sub leaves it set,
                ' so a later call to this method can still save in Add mode.
                AddorEdit = ""

                ' After the refresh, Fill_All reloads the form with the id just saved.
                If AutoRefreshAfterDataManipulation = 1 Then
                    Tb_Refresh_Click(Me, e)
                    Me.Fill_All(Txt_Id.Text, 0, 0, 0)
                End If

                SetRecordStatus("lock")
                ' DoEvents lets pending window messages run so the locked state is painted before
                ' the optional print.
                Application.DoEvents()

                If AutoPrintAfterSave_Enabled = 1 Then
                    Tb_PrintTouch_Click(Me, e)
                End If


                If AutoAddNewAfterSave_Enabled = 1 Then
                    Tb_AddTouch_Click(Me, e)
                End If

            ' Edit assigns no new ids. The master row is found by the id already in Txt_Id.
            Case "Edit"
                If Cmb_Customer_Touch.Text = "" And Party_Visible = 1 Then
                    MsgBox("Please select the proper " & Lbl_PartyName_Touch.Text, MsgBoxStyle.Critical)
                    Exit Sub
                End If

                ' The update writes the same fields as the Add insert except saletaxm_id,
                ' vouchertype_id and middleman_id. Owner_Id is overwritten with the current user
                ' on every edit.
                ArrLen = 0

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "display_id"
                TmpArr(1, ArrLen) = MyConvertToDecimal(Txt_DisplayId_Touch.Text)
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "dated"
                TmpArr(1, ArrLen) = "'" & MySqlDateTime(Dt_SaleTax_Touch.Value) & "'"
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "Customer_id"
                TmpArr(1, ArrLen) = MyConvertToDecimal(Cmb_Customer_Touch.SelectedValue)
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "Currency_id"
                TmpArr(1, ArrLen) = Currency_id
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "remarks"
                TmpArr(1, ArrLen) = "@remarks"
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "companies_id"
                TmpArr(1, ArrLen) = Cmb_Company.SelectedValue
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "fiscalyear_id"
                TmpArr(1, ArrLen) = Cmb_FiscalYear.SelectedValue
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "cash_tendered"
                TmpArr(1, ArrLen) = IIf(QtyPositve = 0, 0 - MyConvertToDecimal(Txt_TouchAmountTendered.Text), MyConvertToDecimal(Txt_TouchAmountTendered.Text))
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "disc_tendered"
                TmpArr(1, ArrLen) = IIf(QtyPositve = 0, 0 - MyConvertToDecimal(Txt_TouchSpecialDiscount.Text), MyConvertToDecimal(Txt_TouchSpecialDiscount.Text))
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "Owner_Id"
                TmpArr(1, ArrLen) = CurrentUser_Id
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "GrandTotal"
                TmpArr(1, ArrLen) = IIf(QtyPositve = 0, Math.Abs(MyConvertToDecimal(Txt_TouchTotalB4Disc.Text)), 0 - Math.Abs(MyConvertToDecimal(Txt_TouchTotalB4Disc.Text)))
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "TotalAfterFreight"
                TmpArr(1, ArrLen) = IIf(QtyPositve = 0, Math.Abs(MyConvertToDecimal(Txt_TouchTotalB4Disc.Text)), 0 - Math.Abs(MyConvertToDecimal(Txt_TouchTotalB4Disc.Text)))
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "saletaxm_total"
                TmpArr(1, ArrLen) = IIf(QtyPositve = 0, Math.Abs(MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text)), 0 - Math.Abs(MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text)))
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "TotalAfterSpecialDiscount"
                TmpArr(1, ArrLen) = IIf(QtyPositve = 0, Math.Abs(MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text)), 0 - Math.Abs(MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text)))
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "QtyPositve"
                TmpArr(1, ArrLen) = QtyPositve
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "StkLedgerEffect"
                TmpArr(1, ArrLen) = StkLedgerEffect
                ArrLen = ArrLen + 1

                ' Same default-letterhead lookup as in Add, with the same need for at least one
                ' row.
                Dim letterhead_ds As DataSet = MyDataSet("select ifnull(letterhead_id,0) from letterheads where Company_Id=" & Company_Id & " and fiscalyear_id=" & FiscalYear_id & " and defa=1", "letterheads")
                Dim letterhead_Id As Integer = letterhead_ds.Tables(0).Rows(0).Item(0)

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "LetterHead_id"
                TmpArr(1, ArrLen) = letterhead_Id
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "CashCoa_Id"
                TmpArr(1, ArrLen) = BookDefault_Id
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "PaymentTerm_Id"
                TmpArr(1, ArrLen) = 1
                ArrLen = ArrLen + 1


                Dim RecAmt As Decimal = 0

                ' Same three-case received-amount rule as in Add: 0, the tendered amount, or
                ' tendered minus change, negated when QtyPositve is 0.
                If MyConvertToDecimal(Txt_TouchAmountTendered.Text) = 0 Then
                    RecAmt = 0
                ElseIf MyConvertToDecimal(Txt_TouchAmountTendered.Text) <= MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text) Then
                    RecAmt = IIf(QtyPositve = 0, 0 - MyConvertToDecimal(Txt_TouchAmountTendered.Text), MyConvertToDecimal(Txt_TouchAmountTendered.Text))
                ElseIf MyConvertToDecimal(Txt_TouchAmountTendered.Text) > MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text) Then
                    RecAmt = IIf(QtyPositve = 0, 0 - (MyConvertToDecimal(Txt_TouchAmountTendered.Text) - MyConvertToDecimal(Txt_TouchChangeReturn.Text)), MyConvertToDecimal(Txt_TouchAmountTendered.Text) - MyConvertToDecimal(Txt_TouchChangeReturn.Text))
                End If


                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "cash_adjusted"
                TmpArr(1, ArrLen) = RecAmt
                ArrLen = ArrLen + 1




                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "customer_name"
                TmpArr(1, ArrLen) = "@customer_name"
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "customer_cellno"
                TmpArr(1, ArrLen) = "@customer_cellno"
                ArrLen = ArrLen + 1

                ReDim Preserve TmpArr(2, ArrLen)
                TmpArr(0, ArrLen) = "customer_Address"
                TmpArr(1, ArrLen) = "@customer_Address"
                ArrLen = ArrLen + 1


                ' Builds "col=val" pairs joined by commas, for example
                ' display_id=15,Customer_id=7,remarks=@remarks.
                SqlCols = ""
                For St_bfr_Update As Integer = 0 To ArrLen - 1
                    SqlCols = SqlCols & IIf(SqlCols = "", "", ",") & TmpArr(0, St_bfr_Update) & "=" & TmpArr(1, St_bfr_Update)
                Next


                ' Parameters are bound for the @ markers, which keep their places inside the SET
                ' pairs.
                Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("update saletax_m set " & SqlCols & " where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text), conn)
                cmd.Parameters.AddWithValue("@remarks", Replace(Txt_Remarks.Text, "'", "`"))
                cmd.Parameters.AddWithValue("@customer_name", Replace(Txt_TouchDeliveryName.Text, "'", "`"))
                cmd.Parameters.AddWithValue("@customer_cellno", Replace(Txt_TouchDeliveryContNo.Text, "'", "`"))
                cmd.Parameters.AddWithValue("@customer_Address", Replace(Txt_TouchDeliveryAddress.Text, "'", "`"))

                cmd.ExecuteNonQuery()
                ' SqlQuery is reused for the values of inserted rows. TmpArrIns keeps the
                ' inserted-row layout separately because Edited rows overwrite TmpArr in the same
                ' loop. DelQuery collects the ids of deleted rows.
                SqlQuery = ""
                Dim SqlColsIns As String = ""
                Dim TmpArrIns(,) As String = {}
                Dim DelQuery As String = ""


                ArrLen = 0
                For i As Integer = 0 To Grd_SaleTax_Touch.Rows.Count - 1
                    ' An Edited row whose Trans # is below 1 has no saved detail id, so it is
                    ' re-flagged Inserted and goes through the insert path instead. The new status
                    ' is written back into the grid cell.
                    If (Grd_SaleTax_Touch.Rows.Item(i).Cells("Edit_Status").Value = Detail_EditStatus.Edited) And (MyConvertToDecimal(Grd_SaleTax_Touch.Rows.Item(i).Cells("Trans #").Value) < 1) Then
                        Grd_SaleTax_Touch.Rows.Item(i).Cells("Edit_Status").Value = Detail_EditStatus.Inserted
                    End If
                    ' A status that matches none of the four cases leaves the row untouched.
                    Select Case Grd_SaleTax_Touch.Rows.Item(i).Cells("Edit_Status").Value
                        Case Detail_EditStatus.Original
                            ' Unchanged rows get only their seq_id renumbered, so the stored order
                            ' follows the grid after rows are inserted or deleted.
                            Dim cmdupdate As New MySql.Data.MySqlClient.MySqlCommand("update saletax_d set seq_id=" & i + 1 & " where saletaxd_id=" & MyConvertToDecimal(Grd_SaleTax_Touch.Rows.Item(i).Cells("Trans #").Value), conn)
                            cmdupdate.ExecuteNonQuery()
                        Case Detail_EditStatus.Inserted
                            Dim dgr As System.Windows.Forms.DataGridViewRow = Grd_SaleTax_Touch.Rows(i)
                            ' Inserted rows use a shorter layout than the Add path. It has no
                            ' TempSaletaxD_Id, no location columns and no Disc_Rationalized.
                            ArrLen = 0

                            ReDim Preserve TmpArrIns(2, ArrLen)
                            TmpArrIns(0, ArrLen) = "saletaxm_id"
                            TmpArrIns(1, ArrLen) = Txt_Id.Text
                            ArrLen = ArrLen + 1


                            ReDim Preserve TmpArrIns(2, ArrLen)
                            TmpArrIns(0, ArrLen) = "item_id"
                            TmpArrIns(1, ArrLen) = MyConvertToDecimal(dgr.Cells("Item #").Value)
                            ArrLen = ArrLen + 1

                            ReDim Preserve TmpArrIns(2, ArrLen)
                            TmpArrIns(0, ArrLen) = "qty2"
                            TmpArrIns(1, ArrLen) = 1
                            ArrLen = ArrLen + 1

                            ReDim Preserve TmpArrIns(2, ArrLen)
                            TmpArrIns(0, ArrLen) = "qty"
                            TmpArrIns(1, ArrLen) = IIf(QtyPositve = 0, 0 - MyConvertToDecimal(dgr.Cells("Qty").Value), MyConvertToDecimal(dgr.Cells("Qty").Value))
                            ArrLen = ArrLen + 1

                            ReDim Preserve TmpArrIns(2, ArrLen)
                            TmpArrIns(0, ArrLen) = "unit_id"
                            TmpArrIns(1, ArrLen) = MyConvertToDecimal(dgr.Cells("QtyUnit_id").Value)
                            ArrLen = ArrLen + 1

                            ReDim Preserve TmpArrIns(2, ArrLen)
                            TmpArrIns(0, ArrLen) = "RateCurrency_Id"
                            TmpArrIns(1, ArrLen) = Currency_id
                            ArrLen = ArrLen + 1

                            ReDim Preserve TmpArrIns(2, ArrLen)
                            TmpArrIns(0, ArrLen) = "rate"
                            TmpArrIns(1, ArrLen) = MyConvertToDecimal(dgr.Cells(DiscPrice_Caption).Value)
                            ArrLen = ArrLen + 1

                            ReDim Preserve TmpArrIns(2, ArrLen)
                            TmpArrIns(0, ArrLen) = "rate_unitid"
                            TmpArrIns(1, ArrLen) = MyConvertToDecimal(dgr.Cells("RateUnit_id").Value)
                            ArrLen = ArrLen + 1

                            ReDim Preserve TmpArrIns(2, ArrLen)
                            TmpArrIns(0, ArrLen) = "seq_id"
                            TmpArrIns(1, ArrLen) = i + 1
                            ArrLen = ArrLen + 1

                            Dim CostPriceDs As DataSet = MyDataSet("SELECT items_unit.cost_price FROM items_unit WHERE (items_unit.item_id = " & MyConvertToDecimal(dgr.Cells("Item #").Value) & ") AND (items_unit.level=1)", "saletax_m")
                            If CostPriceDs.Tables(0).Rows.Count > 0 Then

                                ReDim Preserve TmpArrIns(2, ArrLen)
                                TmpArrIns(0, ArrLen) = "cost"
                                TmpArrIns(1, ArrLen) = CostPriceDs.Tables(0).Rows(0).Item(0)
                                ArrLen = ArrLen + 1

                            Else
                                ReDim Preserve TmpArrIns(2, ArrLen)
                                TmpArrIns(0, ArrLen) = "cost"
                                TmpArrIns(1, ArrLen) = 0
                                ArrLen = ArrLen + 1

                            End If

                            ReDim Preserve TmpArrIns(2, ArrLen)
                            TmpArrIns(0, ArrLen) = "unit_equalto"
                            TmpArrIns(1, ArrLen) = UnitEqualTo(dgr.Cells("Item #").Value, dgr.Cells("QtyUnit_id").Value)
                            ArrLen = ArrLen + 1

                            ReDim Preserve TmpArrIns(2, ArrLen)
                            TmpArrIns(0, ArrLen) = "rate_unitequalto"
                            TmpArrIns(1, ArrLen) = UnitEqualTo(dgr.Cells("Item #").Value, dgr.Cells("RateUnit_id").Value)
                            ArrLen = ArrLen + 1

                            ReDim Preserve TmpArrIns(2, ArrLen)
                            TmpArrIns(0, ArrLen) = "Trans_Type"
                            TmpArrIns(1, ArrLen) = 1
                            ArrLen = ArrLen + 1

                            ReDim Preserve TmpArrIns(2, ArrLen)
                            TmpArrIns(0, ArrLen) = "Qty_Type"
                            TmpArrIns(1, ArrLen) = 1
                            ArrLen = ArrLen + 1

                            ' Loop through the array values and generate: 
                            ' SqlBasicQuery = (col1, col2, col3) values1 
                            ' SqlValues = (val1, val2, val3)
                            SqlValues = "("
                            For k As Integer = 0 To (ArrLen - 1)
                                SqlValues = SqlValues & IIf(SqlValues = "(", "", ",") & TmpArrIns(1, k)
                            Next
                            SqlValues = SqlValues & ")"

                            ' Now we have the sql values, lets build the main query
                            SqlQuery = SqlQuery & IIf(SqlQuery = "", "", ",") & SqlValues

                            dgr = Nothing
                        Case Detail_EditStatus.Edited
                            ' An edited row is updated immediately with its own statement, keyed
                            ' by its Trans # id; its saletaxm_id is not rewritten.
                            Dim dgr As System.Windows.Forms.DataGridViewRow = Grd_SaleTax_Touch.Rows(i)
                            ArrLen = 0

                            ReDim Preserve TmpArr(2, ArrLen)
                            TmpArr(0, ArrLen) = "item_id"
                            TmpArr(1, ArrLen) = MyConvertToDecimal(dgr.Cells("Item #").Value)
                            ArrLen = ArrLen + 1

                            ReDim Preserve TmpArr(2, ArrLen)
                            TmpArr(0, ArrLen) = "qty2"
                            TmpArr(1, ArrLen) = 1
                            ArrLen = ArrLen + 1

                            ReDim Preserve TmpArr(2, ArrLen)
                            TmpArr(0, ArrLen) = "qty"
                            TmpArr(1, ArrLen) = IIf(QtyPositve = 0, 0 - MyConvertToDecimal(dgr.Cells("Qty").Value), MyConvertToDecimal(dgr.Cells("Qty").Value))
                            ArrLen = ArrLen + 1

                            ReDim Preserve TmpArr(2, ArrLen)
                            TmpArr(0, ArrLen) = "unit_id"
                            TmpArr(1, ArrLen) = MyConvertToDecimal(dgr.Cells("QtyUnit_id").Value)
                            ArrLen = ArrLen + 1

                            ReDim Preserve TmpArr(2, ArrLen)
                            TmpArr(0, ArrLen) = "RateCurrency_Id"
                            TmpArr(1, ArrLen) = Currency_id
                            ArrLen = ArrLen + 1

                            ReDim Preserve TmpArr(2, ArrLen)
                            TmpArr(0, ArrLen) = "rate"
                            TmpArr(1, ArrLen) = MyConvertToDecimal(dgr.Cells(DiscPrice_Caption).Value)
                            ArrLen = ArrLen + 1

                            ReDim Preserve TmpArr(2, ArrLen)
                            TmpArr(0, ArrLen) = "rate_unitid"
                            TmpArr(1, ArrLen) = MyConvertToDecimal(dgr.Cells("RateUnit_id").Value)
                            ArrLen = ArrLen + 1

                            ReDim Preserve TmpArr(2, ArrLen)
                            TmpArr(0, ArrLen) = "seq_id"
                            TmpArr(1, ArrLen) = i + 1
                            ArrLen = ArrLen + 1

                            Dim CostPriceDs As DataSet = MyDataSet("SELECT items_unit.cost_price FROM items_unit WHERE (items_unit.item_id = " & MyConvertToDecimal(dgr.Cells("Item #").Value) & ") AND (items_unit.level=1)", "saletax_m")
                            If CostPriceDs.Tables(0).Rows.Count > 0 Then

                                ReDim Preserve TmpArr(2, ArrLen)
                                TmpArr(0, ArrLen) = "cost"
                                TmpArr(1, ArrLen) = CostPriceDs.Tables(0).Rows(0).Item(0)
                                ArrLen = ArrLen + 1

                            Else
                                ReDim Preserve TmpArr(2, ArrLen)
                                TmpArr(0, ArrLen) = "cost"
                                TmpArr(1, ArrLen) = 0
                                ArrLen = ArrLen + 1

                            End If

                            ReDim Preserve TmpArr(2, ArrLen)
                            TmpArr(0, ArrLen) = "unit_equalto"
                            TmpArr(1, ArrLen) = UnitEqualTo(dgr.Cells("Item #").Value, dgr.Cells("QtyUnit_id").Value)
                            ArrLen = ArrLen + 1

                            ReDim Preserve TmpArr(2, ArrLen)
                            TmpArr(0, ArrLen) = "rate_unitequalto"
                            TmpArr(1, ArrLen) = UnitEqualTo(dgr.Cells("Item #").Value, dgr.Cells("RateUnit_id").Value)
                            ArrLen = ArrLen + 1

                            ReDim Preserve TmpArr(2, ArrLen)
                            TmpArr(0, ArrLen) = "Trans_Type"
                            TmpArr(1, ArrLen) = 1
                            ArrLen = ArrLen + 1

                            ReDim Preserve TmpArr(2, ArrLen)
                            TmpArr(0, ArrLen) = "Qty_Type"
                            TmpArr(1, ArrLen) = 1
                            ArrLen = ArrLen + 1

                            ' SqlCols is reset because it still holds the master SET list.
                            SqlCols = ""
                            For St_bfr_Update As Integer = 0 To ArrLen - 1
                                SqlCols = SqlCols & IIf(SqlCols = "", "", ",") & TmpArr(0, St_bfr_Update) & "=" & TmpArr(1, St_bfr_Update)
                            Next


                            Dim cmdupdate As New MySql.Data.MySqlClient.MySqlCommand("update saletax_d set " & SqlCols & " where saletaxd_id=" & MyConvertToDecimal(Grd_SaleTax_Touch.Rows.Item(i).Cells("Trans #").Value), conn)

                            cmdupdate.ExecuteNonQuery()
                            dgr = Nothing
                        Case Detail_EditStatus.Deleted
                            SqlValues = "("
                            ' Each id is wrapped in its own parentheses. Trans # 5 and 9 give
                            ' "(5),(9)", which becomes "in ((5),(9))" in the delete.
                            SqlValues = SqlValues & IIf(SqlValues = "(", "", ",") & MyConvertToDecimal(Grd_SaleTax_Touch.Rows.Item(i).Cells("Trans #").Value)
                            SqlValues = SqlValues & ")"
                            DelQuery = DelQuery & IIf(DelQuery = "", "", ",") & SqlValues
                    End Select
                Next

                ' The column list comes from TmpArrIns, where UBound(TmpArrIns, 2) is the last
                ' column index of the final inserted row. It matches every inserted group because
                ' they all share one layout.
                If Len(SqlQuery) > 0 Then
                    For St_Br As Integer = 0 To UBound(TmpArrIns, 2)
                        SqlColsIns = SqlColsIns & IIf(SqlColsIns = "", "", ",") & TmpArrIns(0, St_Br)
                    Next

                    Dim cmd_Ins As New MySql.Data.MySqlClient.MySqlCommand("insert into saletax_d (" & SqlColsIns & ") values " & SqlQuery, conn)
                    cmd_Ins.ExecuteNonQuery()

                End If


                ' The delete runs after the batch insert, and the per-row updates have already run
                ' inside the loop.
                If Len(DelQuery) > 0 Then
                    Dim cmddelete As New MySql.Data.MySqlClient.MySqlCommand("delete from saletax_d where saletaxd_id in (" & DelQuery & ")", conn)
                    cmddelete.ExecuteNonQuery()

                End If
                ' Balances are recalculated for every row once its insert and delete have run.
                For i As Integer = 0 To Grd_SaleTax_Touch.Rows.Count - 1
                    ' The raw cell value is passed, and every grid row is included, even rows
                    ' flagged Deleted that are still shown. An item that appears on two rows is
                    ' updated twice.
                    ItemBalanceUpdate(Grd_SaleTax_Touch.Rows.Item(i).Cells("Item #").Value)
                Next

                ' The mode is cleared only after all detail writes, matching the Add branch.
                AddorEdit = ""

                If AutoRefreshAfterDataManipulation = 1 Then
                    Tb_Refresh_Click(Me, e)
                    Me.Fill_All(Txt_Id.Text, 0, 0, 0)
                End If

                ' After the optional refresh, the rationalized discounts and the master total are
                ' recomputed. Then financial postings, called with 4, and stock entries, called
                ' with 2, run for the saved id, each only when its flag is 1.
                Update_DiscRationalized_Touch()
                Update_SaletaxMTotal()

                If FinancialEntries = 1 Then
                    update_financials(4, MyConvertToDecimal(Txt_Id.Text))
                End If
                If StockEntries = 1 Then
                    update_StockEntries(2, MyConvertToDecimal(Txt_Id.Text))
                End If
                SetRecordStatus("lock")
                ' The record is locked before dispose_ChildForm runs.
                dispose_ChildForm()

        End Select

    End Sub
End Class
