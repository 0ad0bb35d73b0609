' Saves the touch invoice, reading its header from the touch text boxes and combos and its lines
' from Grd_SaleTax_Touch, and writing them to saletax_m and saletax_d. AddorEdit picks the path.
' "Add" allocates new ids, inserts one master row, then inserts every grid line in one multi-row
' statement. "Edit" updates the master by Txt_Id and acts on each line's Edit_Status and Trans #:
' it renumbers, inserts, updates or deletes that line. It then runs the follow-up totals,
' financial and stock calls. QtyPositve sets the sign of every stored amount and quantity, and
' AddorEdit is cleared once a save has run.
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves according to AddorEdit: "Add" inserts a new master row and all lines, "Edit" rewrites
    ''' the master row and applies each line's status, and any other value writes nothing after the
    ''' checks. The e argument is only passed on to the refresh, print and add-new handlers.
    ''' </summary>
    Private Sub save_saletax_Touch(ByVal e As EventArgs)
        ' Each guard exits with no message. Txt_Id must already hold text even in Add mode, where
        ' it is then replaced by a fresh id. The display id must be a nonzero number.
        If (Txt_Id.Text = "") Or Not (IsNumeric(Txt_DisplayId_Touch.Text)) Or (Common.MyConvertToDecimal(Txt_DisplayId_Touch.Text) = 0) Then Exit Sub

        If Not (IsNumeric(Txt_TouchAmountTendered.Text)) Then Exit Sub

        ' Only a negative total after discount stops the save, so a total of -5 is refused while 0
        ' passes.
        If Common.MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text) < 0 Then Exit Sub

        If Not (IsNumeric(Txt_TouchSpecialDiscount.Text)) Then Exit Sub

        ' The customer combo must hold a numeric selected value here, before the party-name check
        ' below that applies only when Party_Visible is 1.
        If Not (IsNumeric(Cmb_Customer_Touch.SelectedValue)) Then Exit Sub

        ' The first thing we are going to do is to insert the transaction. The header details will be gotten from controls, having
        If (DateDiff(DateInterval.Day, Dt_SaleTax_Touch.Value, Today) > BackDateEntry_DaysAllowed And BackDateEntry_Allowed = 1) Then
            ' DateDiff counts whole days from the invoice date to today. With 3 days allowed, an
            ' invoice dated 5 days back gives 5 > 3 and is refused. A future date gives a negative
            ' count and passes. The check applies only when BackDateEntry_Allowed is 1.
            MsgBox("Back-date entry not allowed for more than " & Common.BackDateEntry_DaysAllowed & " days.", MsgBoxStyle.Critical)
            Return
        End If

        Dim InsStr As String = ""
        Dim InsStr1
        Dim InsStr2 As String = ""
        Dim Cmd As String
        Dim j As Integer
        Dim k As Integer
        Dim LastExVat As Decimal
        Dim Rslt As DataSet
        ' Row 0 of TransArr holds column names and row 1 the matching values, with the second
        ' index as the column position, because ReDim Preserve can only resize the last dimension.
        Dim TransArr(-1, -1) As String
        Dim i As Integer = 0
        Dim InsTransArr(,) As String
        Dim InsCols As String

        Dim CmdStr As String
        Dim Ds As DataSet
        Dim LetterHead_Id As Integer

        ' Currency_id is taken from the first postable customer_type row for the selected company,
        ' fiscal year and CurrencyVoucherType_Id. When no row matches, it keeps whatever value it
        ' already had.
        Ds = Common.MyDataSet("SELECT customertype_id FROM customer_type  where ispostable=1 and customer_type.company_id=" & Cmb_Company.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and VoucherType_Id=" & CurrencyVoucherType_Id, "customer_type")
        If Ds.Tables(0).Rows.Count > 0 Then Currency_id = Ds.Tables(0).Rows(0)(0)

        ' AddorEdit is cleared to "" after a save, so its value is first copied to
        ' AddorEdit_Preserved for later code that needs to know which mode ran.
        AddorEdit_Preserved = AddorEdit

        Select AddorEdit

            Case "Add"
                ' Both ids are allocated before the party check, so a save refused at that check
                ' still leaves the new ids in the text boxes. saletaxm_id is the next id over the
                ' whole table, while Display_Id is numbered within the selected fiscal year,
                ' company and the form's Tag voucher type.
                Txt_Id.Text = NextAvailableID("saletax_m", "saletaxm_id", "")
                Txt_DisplayId_Touch.Text = NextAvailableID("saletax_m", "Display_Id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Tag)
                ' The party name is required only when Party_Visible is 1. An empty combo text
                ' then shows a message and nothing is written.
                If Cmb_Customer_Touch.Text = "" And Party_Visible = 1 Then
                    MsgBox("Please select the proper " & Lbl_PartyName_Touch.Text, MsgBoxStyle.Critical)
                    Exit Sub
                Else
                    i = 0
                    ReDim Preserve TransArr(2, i)

                    TransArr(0, i) = "saletaxm_id"
                    TransArr(1, i) = Txt_Id.Text
                    i = i + 1

                    ReDim Preserve TransArr(2, i)
                    TransArr(0, i) = "vouchertype_id"
                    TransArr(1, i) = Tag
                    i = i + 1

                    ReDim Preserve TransArr(2, i)
                    TransArr(0, i) = "display_id"
                    TransArr(1, i) = MyConvertToDecimal(Txt_DisplayId_Touch.Text)
                    i = i + 1

                    ReDim Preserve TransArr(2, i)
                    TransArr(0, i) = "dated"
                    ' Dates and text are wrapped in single quotes here while numbers go in bare,
                    ' because every value is later joined straight into the SQL text.
                    TransArr(1, i) = "'" & MySqlDateTime(Dt_SaleTax_Touch.Value) & "'"
                    i = i + 1

                    ReDim Preserve TransArr(2, i)
                    TransArr(0, i) = "Customer_id"
                    TransArr(1, i) = MyConvertToDecimal(Cmb_Customer_Touch.SelectedValue)
                    i = i + 1

                    '----------TransArr--------------
                    ReDim Preserve TransArr(2, i)
                    TransArr(0, i) = "Currency_id"
                    TransArr(1, i) = Currency_id
                    i = i + 1

                    ReDim Preserve TransArr(2, i)
                    TransArr(0, i) = "middleman_id"
                    TransArr(1, i) = Cmb_Table.SelectedValue
                    i = i + 1


                    ReDim Preserve TransArr(2, i)
                    TransArr(0, i) = "remarks"
                    ' Backslashes are doubled and single quotes become backticks, so a quote in
                    ' the remarks does not end the literal early; it's is stored as it`s.
                    TransArr(1, i) = "'" & Replace(Replace(Txt_Remarks.Text, "\", "\\"), "'", "`") & "'"
                    i = i + 1

                    ReDim Preserve TransArr(2, i)
                    TransArr(0, i) = "companies_id"
                    TransArr(1, i) = Cmb_Company.SelectedValue
                    i = i + 1

                    ReDim Preserve TransArr(2, i)
                    TransArr(0, i) = "fiscalyear_id"
                    TransArr(1, i) = Cmb_FiscalYear.SelectedValue
                    i = i + 1

                    ReDim Preserve TransArr(2, i)
                    TransArr(0, i) = "cash_tendered"
                    ' With QtyPositve 0 the tendered cash and the special discount are stored
                    ' negated, so 500 tendered is saved as -500, and as 500 otherwise.
                    TransArr(1, i) = IIf(QtyPositve = 0, 0 - MyConvertToDecimal(Txt_TouchAmountTendered.Text), MyConvertToDecimal(Txt_TouchAmountTendered.Text))
                    i = i + 1

                    ReDim Preserve TransArr(2, i)
                    TransArr(0, i) = "disc_tendered"
                    TransArr(1, i) = IIf(QtyPositve = 0, 0 - MyConvertToDecimal(Txt_TouchSpecialDiscount.Text), MyConvertToDecimal(Txt_TouchSpecialDiscount.Text))
                    i = i + 1

                    ReDim Preserve TransArr(2, i)
                    TransArr(0, i) = "Owner_Id"
                    TransArr(1, i) = CurrentUser_Id
                    i = i + 1

                    ReDim Preserve TransArr(2, i)
                    TransArr(0, i) = "GrandTotal"
                    ' The totals follow the opposite sign rule from quantities. With QtyPositve 0
                    ' they are stored as absolute values, and otherwise as negated absolute
                    ' values. A before-discount total of 250 is saved as 250 under 0 and as -250
                    ' under 1, whatever sign the text box shows.
                    TransArr(1, i) = IIf(QtyPositve = 0, System.Math.Abs(MyConvertToDecimal(Txt_TouchTotalB4Disc.Text)), 0 - System.Math.Abs(MyConvertToDecimal(Txt_TouchTotalB4Disc.Text)))
                    i = i + 1

                    ReDim Preserve TransArr(2, i)
                    TransArr(0, i) = "TotalAfterFreight"
                    TransArr(1, i) = IIf(QtyPositve = 0, System.Math.Abs(MyConvertToDecimal(Txt_TouchTotalB4Disc.Text)), 0 - System.Math.Abs(MyConvertToDecimal(Txt_TouchTotalB4Disc.Text)))
                    i = i + 1

                    ReDim Preserve TransArr(2, i)
                    TransArr(0, i) = "saletaxm_total"
                    TransArr(1, i) = IIf(QtyPositve = 0, System.Math.Abs(MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text)), 0 - System.Math.Abs(MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text)))
                    i = i + 1

                    ReDim Preserve TransArr(2, i)
                    TransArr(0, i) = "TotalAfterSpecialDiscount"
                    TransArr(1, i) = IIf(QtyPositve = 0, System.Math.Abs(MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text)), 0 - System.Math.Abs(MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text)))
                    i = i + 1

                    ReDim Preserve TransArr(2, i)
                    TransArr(0, i) = "QtyPositve"
                    TransArr(1, i) = QtyPositve
                    i = i + 1

                    ReDim Preserve TransArr(2, i)
                    TransArr(0, i) = "StkLedgerEffect"
                    TransArr(1, i) = StkLedgerEffect
                    i = i + 1

                    ' The default letterhead (defa=1) is looked up by the global Company_Id and
                    ' FiscalYear_id rather than the combo values used for the other master
                    ' columns. ifnull turns a null letterhead_id into 0, and only the first row is
                    ' used.
                    CmdStr = "select ifnull(letterhead_id,0) from letterheads where Company_Id=" & Company_Id & " and fiscalyear_id=" & FiscalYear_id & " and defa=1"
                    Ds = Common.MyDataSet(CmdStr, "letterheads")
                    LetterHead_Id = Ds.Tables(0).Rows(0)(0)

                    ReDim Preserve TransArr(2, i)
                    TransArr(0, i) = "LetterHead_id"
                    TransArr(1, i) = LetterHead_Id
                    i = i + 1

                    ReDim Preserve TransArr(2, i)
                    TransArr(0, i) = "CashCoa_Id"
                    ' CashCoa_Id comes from BookDefault_Id, and PaymentTerm_Id is fixed at 1 for
                    ' every invoice saved here.
                    TransArr(1, i) = BookDefault_Id
                    i = i + 1

                    ReDim Preserve TransArr(2, i)
                    TransArr(0, i) = "PaymentTerm_Id"
                    TransArr(1, i) = 1
                    i = i + 1

                    'if amount in jpy is 3,000 because it is more than 2094 amount tendered

                    Dim AmtTendered As Decimal = 0
                    ' cash_adjusted is the cash that settles the invoice. It is nothing when none
                    ' was tendered, and the full tendered amount when that does not exceed the
                    ' total after discount. Otherwise it is the tendered amount less the change
                    ' returned. For a total of 450 with 500 tendered and 50 change it is 500 - 50
                    ' = 450; with 300 tendered it is 300. Each is negated when QtyPositve is 0.
                    If Common.MyConvertToDecimal(Txt_TouchAmountTendered.Text) = 0 Then
                        AmtTendered = 0
                    ElseIf Common.MyConvertToDecimal(Txt_TouchAmountTendered.Text) <= Common.MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text) Then
                        AmtTendered = IIf(QtyPositve = 0, 0 - Common.MyConvertToDecimal(Txt_TouchAmountTendered.Text), Common.MyConvertToDecimal(Txt_TouchAmountTendered.Text))
                    ElseIf Common.MyConvertToDecimal(Txt_TouchAmountTendered.Text) > Common.MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text) Then
                        AmtTendered = IIf(QtyPositve = 0, 0 - (Common.MyConvertToDecimal(Txt_TouchAmountTendered.Text) - Common.MyConvertToDecimal(Txt_TouchChangeReturn.Text)), (Common.MyConvertToDecimal(Txt_TouchAmountTendered.Text) - Common.MyConvertToDecimal(Txt_TouchChangeReturn.Text)))
                    End If

                    ReDim Preserve TransArr(2, i)
                    TransArr(0, i) = "cash_adjusted"
                    TransArr(1, i) = AmtTendered
                    i = i + 1

                    ReDim Preserve TransArr(2, i)
                    TransArr(0, i) = "customer_name"
                    TransArr(1, i) = "'" & Replace(Replace(Txt_TouchDeliveryName.Text, "\", "\\"), "'", "`") & "'"
                    i = i + 1

                    ReDim Preserve TransArr(2, i)
                    TransArr(0, i) = "customer_cellno"
                    TransArr(1, i) = "'" & Replace(Replace(Txt_TouchDeliveryContNo.Text, "\", "\\"), "'", "`") & "'"
                    i = i + 1

                    ReDim Preserve TransArr(2, i)
                    TransArr(0, i) = "customer_Address"
                    TransArr(1, i) = "'" & Replace(Replace(Txt_TouchDeliveryAddress.Text, "\", "\\"), "'", "`") & "'"
                    i = i + 1

                    'insert into saletax_m
                    InsStr1 = "("
                    ' The first value goes in without a leading comma because InsStr1 still equals
                    ' "(" at that point, giving one "(v1,v2,...)" tuple for the master row.
                    For j = 0 To i - 1
                        InsStr1 = InsStr1 & IIf(InsStr1 = "(", "", ",") & TransArr(1, j)
                    Next j
                    InsStr1 = InsStr1 & ")"

                    InsStr = InsStr & IIf(InsStr = "", "", ",") & InsStr1


                    ' Column names are joined in the same order as the values, so the name at each
                    ' index of row 0 pairs with the value at the same index of row 1.
                    If Len(InsStr) > 0 Then
                        For j = 0 To i - 1
                            InsStr2 = InsStr2 & IIf(InsStr2 = "", "", ",") & TransArr(0, j)
                        Next j



                        Common.ExecuteQuery("insert into saletax_m (" & InsStr2 & ") values " & InsStr)
                    End If

                    ' Both strings are reset so the master statement's text does not carry into
                    ' the detail insert. i now serves as the grid row index instead of the master
                    ' column count.
                    InsStr = ""
                    InsStr2 = ""
                    For i = 0 To Grd_SaleTax_Touch.Rows.Count - 1
                        ' j restarts at 0 for each grid row, and ReDim Preserve to (2, 0) trims
                        ' TransArr back to one column. Each row therefore rebuilds its own list
                        ' from the start while the earlier rows survive only as text in InsStr.
                        j = 0

                        With Grd_SaleTax_Touch.Rows(i)
                            ReDim Preserve TransArr(2, j)
                            TransArr(0, j) = "saletaxm_id"
                            TransArr(1, j) = Txt_Id.Text
                            j = j + 1

                            ReDim Preserve TransArr(2, j)
                            TransArr(0, j) = "TempSaletaxD_Id"
                            TransArr(1, j) = 0
                            j = j + 1

                            ReDim Preserve TransArr(2, j)
                            TransArr(0, j) = "locationD_id"
                            TransArr(1, j) = LocationFromDefault_Id
                            j = j + 1

                            ReDim Preserve TransArr(2, j)
                            TransArr(0, j) = "locationDTo_id"
                            TransArr(1, j) = LocationToDefault_Id
                            j = j + 1

                            ReDim Preserve TransArr(2, j)
                            TransArr(0, j) = "item_id"
                            TransArr(1, j) = .Cells("Item #").Value
                            j = j + 1

                            ReDim Preserve TransArr(2, j)
                            TransArr(0, j) = "qty2"
                            TransArr(1, j) = 1
                            j = j + 1

                            ReDim Preserve TransArr(2, j)
                            TransArr(0, j) = "qty"
                            ' A row quantity of 3 is stored as -3 when QtyPositve is 0 and as 3
                            ' otherwise.
                            TransArr(1, j) = IIf(QtyPositve = 0, 0 - MyConvertToDecimal(.Cells("Qty").Value), MyConvertToDecimal(.Cells("Qty").Value))
                            j = j + 1

                            ReDim Preserve TransArr(2, j)
                            TransArr(0, j) = "unit_id"
                            TransArr(1, j) = .Cells("QtyUnit_id").Value
                            j = j + 1

                            ReDim Preserve TransArr(2, j)
                            TransArr(0, j) = "RateCurrency_Id"
                            TransArr(1, j) = Currency_id
                            j = j + 1

                            ReDim Preserve TransArr(2, j)
                            TransArr(0, j) = "rate"
                            TransArr(1, j) = MyConvertToDecimal(.Cells(DiscPrice_Caption).Value)
                            j = j + 1

                            ReDim Preserve TransArr(2, j)
                            TransArr(0, j) = "rate_unitid"
                            TransArr(1, j) = .Cells("RateUnit_id").Value
                            j = j + 1

                            ReDim Preserve TransArr(2, j)
                            TransArr(0, j) = "seq_id"
                            ' The stored sequence is the one-based grid position, so the third row
                            ' is saved with seq_id 3.
                            TransArr(1, j) = i + 1
                            j = j + 1

                            ' The line cost is the cost_price of the item's level-1 unit from the
                            ' first row found. Both branches add exactly one "cost" column, so
                            ' every row ends with the same column count.
                            Ds = Common.MyDataSet("SELECT items_unit.cost_price FROM items_unit WHERE (items_unit.item_id = " & .Cells("Item #").Value & ") AND (items_unit.level=1)", "saletax_m")
                            If Ds.Tables(0).Rows.Count > 0 Then

                                ReDim Preserve TransArr(2, j)
                                TransArr(0, j) = "cost"
                                TransArr(1, j) = Ds.Tables(0).Rows(0)(0)
                                j = j + 1
                            Else
                                ReDim Preserve TransArr(2, j)
                                TransArr(0, j) = "cost"
                                TransArr(1, j) = 0
                                j = j + 1
                            End If

                            ReDim Preserve TransArr(2, j)
                            TransArr(0, j) = "unit_equalto"
                            ' The factor is looked up separately for the quantity unit and the
                            ' rate unit, so a line sold in one unit and priced in another keeps
                            ' both.
                            TransArr(1, j) = Common.UnitEqualTo(.Cells("Item #").Value, .Cells("QtyUnit_id").Value)
                            j = j + 1

                            ReDim Preserve TransArr(2, j)
                            TransArr(0, j) = "rate_unitequalto"
                            TransArr(1, j) = Common.UnitEqualTo(.Cells("Item #").Value, .Cells("RateUnit_id").Value)
                            j = j + 1

                            ReDim Preserve TransArr(2, j)
                            TransArr(0, j) = "Trans_Type"
                            TransArr(1, j) = 1
                            j = j + 1

                            ReDim Preserve TransArr(2, j)
                            TransArr(0, j) = "Qty_Type"
                            TransArr(1, j) = 1
                            j = j + 1


                            ' The special discount is spread over lines in proportion to their
                            ' amounts: amount / total before discount * special discount. A line
                            ' of 30 on a total of 120 with a discount of 12 gets 30 / 120 * 12 =
                            ' 3, stored as -3 when QtyPositve is 0. A zero total skips the
                            ' division and stores 0.
                            If MyConvertToDecimal(Txt_TouchTotalB4Disc.Text) <> 0 Then

                                LastExVat = MyConvertToDecimal(Grd_SaleTax_Touch.Rows(i).Cells("Amount").Value) / MyConvertToDecimal(Txt_TouchTotalB4Disc.Text) * MyConvertToDecimal(Txt_TouchSpecialDiscount.Text)
                                ReDim Preserve TransArr(2, j)
                                TransArr(0, j) = "Disc_Rationalized"
                                TransArr(1, j) = IIf(QtyPositve = 0, 0 - LastExVat, LastExVat)
                                j = j + 1
                            Else
                                ReDim Preserve TransArr(2, j)
                                TransArr(0, j) = "Disc_Rationalized"
                                TransArr(1, j) = 0
                                j = j + 1
                            End If


                            'insert into saletax_d

                            InsStr1 = "("
                            For k = 0 To j - 1
                                InsStr1 = InsStr1 & IIf(InsStr1 = "(", "", ",") & TransArr(1, k)
                            Next k
                            InsStr1 = InsStr1 & ")"

                            ' Each row's tuple is appended to InsStr, so after the loop it reads
                            ' "(..),(..)" for one multi-row insert.
                            InsStr = InsStr & IIf(InsStr = "", "", ",") & InsStr1
                        End With
                    Next i

                    ' The column list is built from the last row's TransArr, which pairs up
                    ' because every row adds the same columns in the same order. An empty grid
                    ' leaves InsStr empty, and no detail insert runs.
                    If Len(InsStr) > 0 Then
                        For k = 0 To j - 1
                            InsStr2 = InsStr2 & IIf(InsStr2 = "", "", ",") & TransArr(0, k)
                        Next k

                        Common.ExecuteQuery("insert into saletax_d (" & InsStr2 & ") values " & InsStr)
                    End If

                    ''----------End InsertTrans Code------
                    AddorEdit = ""

                    ' After the inserts the form is refreshed and reloaded from the saved id, then
                    ' locked. Printing and starting a new invoice each run only when their setting
                    ' is 1, and printing comes first, before Tb_AddTouch_Click runs.
                    If AutoRefreshAfterDataManipulation = 1 Then
                        Tb_Refresh_Click(Me, e)
                        Fill_All(Txt_Id.Text, 0, 0, 0, "")
                    End If
                    SetRecordStatus("lock")

                    If AutoPrintAfterSave_Enabled = 1 Then
                        ' The print handler receives Tb_Print as its sender rather than the form.
                        Tb_PrintTouch_Click(Tb_Print, e)
                    End If

                    If AutoAddNewAfterSave_Enabled = 1 Then
                        Tb_AddTouch_Click(Me, e)
                    End If
                End If
            Case "Edit"
                ' Edit applies the same party-name check as Add before anything is written.
                If Cmb_Customer_Touch.Text = "" And Party_Visible = 1 Then
                    MsgBox("Please select the proper " & Lbl_PartyName_Touch.Text, MsgBoxStyle.Critical)
                    Exit Sub
                Else

                    ' Edit sets the same master columns as Add, in the same order and with the
                    ' same sign rules. The exceptions are saletaxm_id, vouchertype_id and
                    ' middleman_id, which keep their stored values.
                    j = 0

                    ReDim Preserve TransArr(2, j)
                    TransArr(0, j) = "display_id"
                    TransArr(1, j) = MyConvertToDecimal(Txt_DisplayId_Touch.Text)
                    j = j + 1

                    ReDim Preserve TransArr(2, j)
                    TransArr(0, j) = "dated"
                    TransArr(1, j) = "'" & MySqlDateTime(Dt_SaleTax_Touch.Value) & "'"
                    j = j + 1

                    ReDim Preserve TransArr(2, j)
                    TransArr(0, j) = "Customer_id"
                    TransArr(1, j) = MyConvertToDecimal(Cmb_Customer_Touch.SelectedValue)
                    j = j + 1

                    '----------TransArr--------------
                    ReDim Preserve TransArr(2, j)
                    TransArr(0, j) = "Currency_id"
                    TransArr(1, j) = Currency_id
                    j = j + 1

                    ReDim Preserve TransArr(2, j)
                    TransArr(0, j) = "remarks"
                    TransArr(1, j) = "'" & Replace(Replace(Txt_Remarks.Text, "\", "\\"), "'", "`") & "'"
                    j = j + 1

                    ReDim Preserve TransArr(2, j)
                    TransArr(0, j) = "companies_id"
                    TransArr(1, j) = Cmb_Company.SelectedValue
                    j = j + 1

                    ReDim Preserve TransArr(2, j)
                    TransArr(0, j) = "fiscalyear_id"
                    TransArr(1, j) = Cmb_FiscalYear.SelectedValue
                    j = j + 1

                    ReDim Preserve TransArr(2, j)
                    TransArr(0, j) = "cash_tendered"
                    TransArr(1, j) = IIf(QtyPositve = 0, 0 - MyConvertToDecimal(Txt_TouchAmountTendered.Text), MyConvertToDecimal(Txt_TouchAmountTendered.Text))
                    j = j + 1

                    ReDim Preserve TransArr(2, j)
                    TransArr(0, j) = "disc_tendered"
                    TransArr(1, j) = IIf(QtyPositve = 0, 0 - MyConvertToDecimal(Txt_TouchSpecialDiscount.Text), MyConvertToDecimal(Txt_TouchSpecialDiscount.Text))
                    j = j + 1

                    ReDim Preserve TransArr(2, j)
                    TransArr(0, j) = "Owner_Id"
                    TransArr(1, j) = CurrentUser_Id
                    j = j + 1

                    ReDim Preserve TransArr(2, j)
                    TransArr(0, j) = "GrandTotal"
                    TransArr(1, j) = IIf(QtyPositve = 0, System.Math.Abs(MyConvertToDecimal(Txt_TouchTotalB4Disc.Text)), 0 - System.Math.Abs(MyConvertToDecimal(Txt_TouchTotalB4Disc.Text)))
                    j = j + 1

                    ReDim Preserve TransArr(2, j)
                    TransArr(0, j) = "TotalAfterFreight"
                    TransArr(1, j) = IIf(QtyPositve = 0, System.Math.Abs(MyConvertToDecimal(Txt_TouchTotalB4Disc.Text)), 0 - System.Math.Abs(MyConvertToDecimal(Txt_TouchTotalB4Disc.Text)))
                    j = j + 1

                    ReDim Preserve TransArr(2, j)
                    TransArr(0, j) = "saletaxm_total"
                    TransArr(1, j) = IIf(QtyPositve = 0, System.Math.Abs(MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text)), 0 - System.Math.Abs(MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text)))
                    j = j + 1

                    ReDim Preserve TransArr(2, j)
                    TransArr(0, j) = "TotalAfterSpecialDiscount"
                    TransArr(1, j) = IIf(QtyPositve = 0, System.Math.Abs(MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text)), 0 - System.Math.Abs(MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text)))
                    j = j + 1

                    ReDim Preserve TransArr(2, j)
                    TransArr(0, j) = "QtyPositve"
                    TransArr(1, j) = QtyPositve
                    j = j + 1

                    ReDim Preserve TransArr(2, j)
                    TransArr(0, j) = "StkLedgerEffect"
                    TransArr(1, j) = StkLedgerEffect
                    j = j + 1

                    ' The default letterhead is read again on every edit, so the invoice takes
                    ' whichever letterhead is currently the default.
                    CmdStr = "select ifnull(letterhead_id,0) from letterheads where Company_Id=" & Company_Id & " and fiscalyear_id=" & FiscalYear_id & " and defa=1"
                    Rslt = Common.MyDataSet(CmdStr, "letterheads")
                    LetterHead_Id = Rslt.Tables(0).Rows(0)(0)

                    ReDim Preserve TransArr(2, j)
                    TransArr(0, j) = "LetterHead_id"
                    TransArr(1, j) = LetterHead_Id
                    j = j + 1

                    ReDim Preserve TransArr(2, j)
                    TransArr(0, j) = "CashCoa_Id"
                    TransArr(1, j) = BookDefault_Id
                    j = j + 1

                    ReDim Preserve TransArr(2, j)
                    TransArr(0, j) = "PaymentTerm_Id"
                    TransArr(1, j) = 1
                    j = j + 1


                    'if amount in jpy is 3,000 because it is more than 2094 amount tendered

                    Dim AmtTendered As Decimal = 0
                    If Common.MyConvertToDecimal(Txt_TouchAmountTendered.Text) = 0 Then
                        AmtTendered = 0
                    ElseIf Common.MyConvertToDecimal(Txt_TouchAmountTendered.Text) <= Common.MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text) Then
                        AmtTendered = IIf(QtyPositve = 0, 0 - Common.MyConvertToDecimal(Txt_TouchAmountTendered.Text), Common.MyConvertToDecimal(Txt_TouchAmountTendered.Text))
                    ElseIf Common.MyConvertToDecimal(Txt_TouchAmountTendered.Text) > Common.MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text) Then
                        AmtTendered = IIf(QtyPositve = 0, 0 - (Common.MyConvertToDecimal(Txt_TouchAmountTendered.Text) - Common.MyConvertToDecimal(Txt_TouchChangeReturn.Text)), (Common.MyConvertToDecimal(Txt_TouchAmountTendered.Text) - Common.MyConvertToDecimal(Txt_TouchChangeReturn.Text)))
                    End If

                    ReDim Preserve TransArr(2, j)
                    TransArr(0, j) = "cash_adjusted"
                    TransArr(1, j) = AmtTendered
                    j = j + 1

                    ReDim Preserve TransArr(2, j)
                    TransArr(0, j) = "customer_name"
                    TransArr(1, j) = "'" & Replace(Replace(Txt_TouchDeliveryName.Text, "\", "\\"), "'", "`") & "'"
                    j = j + 1

                    ReDim Preserve TransArr(2, j)
                    TransArr(0, j) = "customer_cellno"
                    TransArr(1, j) = "'" & Replace(Replace(Txt_TouchDeliveryContNo.Text, "\", "\\"), "'", "`") & "'"
                    j = j + 1

                    ReDim Preserve TransArr(2, j)
                    TransArr(0, j) = "customer_Address"
                    TransArr(1, j) = "'" & Replace(Replace(Txt_TouchDeliveryAddress.Text, "\", "\\"), "'", "`") & "'"
                    j = j + 1

                    'update saletax_m
                    Cmd = ""
                    ' The pairs become one "name=value,name=value" list for a single update keyed
                    ' by saletaxm_id.
                    For k = 0 To j - 1
                        Cmd = Cmd & IIf(Cmd = "", "", ",") & TransArr(0, k) & "=" & TransArr(1, k)
                    Next k

                    Common.ExecuteQuery("update saletax_m set " & Cmd & " where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text))

                    ''----------End EditTrans Code------

                    InsStr2 = ""
                    ' From here InsStr2 gathers the tuples of new lines and InsStr gathers the ids
                    ' of deleted lines. InsTransArr keeps the new lines' column names apart from
                    ' TransArr, which edited lines reuse.
                    InsCols = ""
                    ReDim InsTransArr(-1, -1)
                    InsStr = ""
                    j = 0
                    For i = 0 To Grd_SaleTax_Touch.Rows.Count - 1
                        ' A line added without direct save carries a Rnd() placeholder Trans #
                        ' between 0 and 1, and an empty Trans # converts to 0. An Edited row whose
                        ' Trans # is below 1 therefore has no stored line yet and is switched to
                        ' an insert.
                        If (Grd_SaleTax_Touch.Rows(i).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited And MyConvertToDecimal(Grd_SaleTax_Touch.Rows(i).Cells("Trans #").Value) < 1) Then
                            Grd_SaleTax_Touch.Rows(i).Cells("Edit_Status").Value = Common.Detail_EditStatus.Inserted
                        End If
                        Select Case Grd_SaleTax_Touch.Rows(i).Cells("Edit_Status").Value
                            ' An unchanged line only has its seq_id set to its current one-based
                            ' position, so stored order keeps in step with the grid after rows are
                            ' added or removed.
                            Case Common.Detail_EditStatus.Original
                                Common.ExecuteQuery("update saletax_d set seq_id=" & i + 1 & " where saletaxd_id=" & Grd_SaleTax_Touch.Rows(i).Cells("Trans #").Value)
                            ' New lines are collected for one multi-row insert after the loop.
                            ' Their column list is shorter than Add's, with no TempSaletaxD_Id,
                            ' location or Disc_Rationalized columns.
                            Case Common.Detail_EditStatus.Inserted
                                With Grd_SaleTax_Touch.Rows(i)
                                    j = 0
                                    ReDim Preserve InsTransArr(2, j)
                                    InsTransArr(0, j) = "saletaxm_id"
                                    InsTransArr(1, j) = Txt_Id.Text
                                    j = j + 1

                                    ReDim Preserve InsTransArr(2, j)
                                    InsTransArr(0, j) = "item_id"
                                    InsTransArr(1, j) = .Cells("Item #").Value
                                    j = j + 1

                                    ReDim Preserve InsTransArr(2, j)
                                    InsTransArr(0, j) = "qty2"
                                    InsTransArr(1, j) = 1
                                    j = j + 1

                                    ReDim Preserve InsTransArr(2, j)
                                    InsTransArr(0, j) = "qty"
                                    InsTransArr(1, j) = IIf(QtyPositve = 0, 0 - MyConvertToDecimal(.Cells("Qty").Value), MyConvertToDecimal(.Cells("Qty").Value))
                                    j = j + 1

                                    ReDim Preserve InsTransArr(2, j)
                                    InsTransArr(0, j) = "unit_id"
                                    InsTransArr(1, j) = .Cells("QtyUnit_id").Value
                                    j = j + 1

                                    ReDim Preserve InsTransArr(2, j)
                                    InsTransArr(0, j) = "RateCurrency_Id"
                                    InsTransArr(1, j) = Currency_id
                                    j = j + 1

                                    ReDim Preserve InsTransArr(2, j)
                                    InsTransArr(0, j) = "rate"
                                    InsTransArr(1, j) = MyConvertToDecimal(.Cells(DiscPrice_Caption).Value)
                                    j = j + 1

                                    ReDim Preserve InsTransArr(2, j)
                                    InsTransArr(0, j) = "rate_unitid"
                                    InsTransArr(1, j) = .Cells("RateUnit_id").Value
                                    j = j + 1

                                    ReDim Preserve InsTransArr(2, j)
                                    InsTransArr(0, j) = "seq_id"
                                    InsTransArr(1, j) = i + 1
                                    j = j + 1

                                    Ds = Common.MyDataSet("SELECT items_unit.cost_price FROM items_unit WHERE (items_unit.item_id = " & .Cells("Item #").Value & ") AND (items_unit.level=1)", "saletax_m")
                                    If Ds.Tables(0).Rows.Count > 0 Then

                                        ReDim Preserve InsTransArr(2, j)
                                        InsTransArr(0, j) = "cost"
                                        InsTransArr(1, j) = Ds.Tables(0).Rows(0)(0)
                                        j = j + 1
                                    Else
                                        ReDim Preserve InsTransArr(2, j)
                                        InsTransArr(0, j) = "cost"
                                        InsTransArr(1, j) = 0
                                        j = j + 1
                                    End If

                                    ReDim Preserve InsTransArr(2, j)
                                    InsTransArr(0, j) = "unit_equalto"
                                    InsTransArr(1, j) = Common.UnitEqualTo(.Cells("Item #").Value, .Cells("QtyUnit_id").Value)
                                    j = j + 1

                                    ReDim Preserve InsTransArr(2, j)
                                    InsTransArr(0, j) = "rate_unitequalto"
                                    InsTransArr(1, j) = Common.UnitEqualTo(.Cells("Item #").Value, .Cells("RateUnit_id").Value)
                                    j = j + 1

                                    ReDim Preserve InsTransArr(2, j)
                                    InsTransArr(0, j) = "Trans_Type"
                                    InsTransArr(1, j) = 1
                                    j = j + 1

                                    ReDim Preserve InsTransArr(2, j)
                                    InsTransArr(0, j) = "Qty_Type"
                                    InsTransArr(1, j) = 1
                                    j = j + 1


                                    'insert into saletax_d

                                    InsStr1 = "("
                                    For k = 0 To j - 1
                                        InsStr1 = InsStr1 & IIf(InsStr1 = "(", "", ",") & InsTransArr(1, k)
                                    Next k
                                    InsStr1 = InsStr1 & ")"

                                    ' Each new line's tuple is appended to InsStr2, building
                                    ' "(..),(..)".
                                    InsStr2 = InsStr2 & IIf(InsStr2 = "", "", ",") & InsStr1

                                End With
                            ' Edited lines are updated one at a time by Trans #, which holds
                            ' saletaxd_id for stored lines. saletaxm_id is not among the columns,
                            ' so a line stays attached to its invoice.
                            Case Common.Detail_EditStatus.Edited
                                'update saletax_d
                                With Grd_SaleTax_Touch.Rows(i)
                                    j = 0
                                    ReDim Preserve TransArr(2, j)
                                    TransArr(0, j) = "item_id"
                                    TransArr(1, j) = .Cells("Item #").Value
                                    j = j + 1

                                    ReDim Preserve TransArr(2, j)
                                    TransArr(0, j) = "qty2"
                                    TransArr(1, j) = 1
                                    j = j + 1

                                    ReDim Preserve TransArr(2, j)
                                    TransArr(0, j) = "qty"
                                    TransArr(1, j) = IIf(QtyPositve = 0, 0 - MyConvertToDecimal(.Cells("Qty").Value), MyConvertToDecimal(.Cells("Qty").Value))
                                    j = j + 1

                                    ReDim Preserve TransArr(2, j)
                                    TransArr(0, j) = "unit_id"
                                    TransArr(1, j) = .Cells("QtyUnit_id").Value
                                    j = j + 1

                                    ReDim Preserve TransArr(2, j)
                                    TransArr(0, j) = "RateCurrency_Id"
                                    TransArr(1, j) = Currency_id
                                    j = j + 1

                                    ReDim Preserve TransArr(2, j)
                                    TransArr(0, j) = "rate"
                                    TransArr(1, j) = MyConvertToDecimal(.Cells(DiscPrice_Caption).Value)
                                    j = j + 1

                                    ReDim Preserve TransArr(2, j)
                                    TransArr(0, j) = "rate_unitid"
                                    TransArr(1, j) = .Cells("RateUnit_id").Value
                                    j = j + 1

                                    ReDim Preserve TransArr(2, j)
                                    TransArr(0, j) = "seq_id"
                                    TransArr(1, j) = i + 1
                                    j = j + 1

                                    Ds = Common.MyDataSet("SELECT items_unit.cost_price FROM items_unit WHERE (items_unit.item_id = " & .Cells("Item #").Value & ") AND (items_unit.level=1)", "saletax_m")
                                    If Ds.Tables(0).Rows.Count > 0 Then

                                        ReDim Preserve TransArr(2, j)
                                        TransArr(0, j) = "cost"
                                        TransArr(1, j) = Ds.Tables(0).Rows(0)(0)
                                        j = j + 1
                                    Else
                                        ReDim Preserve TransArr(2, j)
                                        TransArr(0, j) = "cost"
                                        TransArr(1, j) = 0
                                        j = j + 1
                                    End If

                                    ReDim Preserve TransArr(2, j)
                                    TransArr(0, j) = "unit_equalto"
                                    TransArr(1, j) = Common.UnitEqualTo(.Cells("Item #").Value, .Cells("QtyUnit_id").Value)
                                    j = j + 1

                                    ReDim Preserve TransArr(2, j)
                                    TransArr(0, j) = "rate_unitequalto"
                                    TransArr(1, j) = Common.UnitEqualTo(.Cells("Item #").Value, .Cells("RateUnit_id").Value)
                                    j = j + 1

                                    ReDim Preserve TransArr(2, j)
                                    TransArr(0, j) = "Trans_Type"
                                    TransArr(1, j) = 1
                                    j = j + 1

                                    ReDim Preserve TransArr(2, j)
                                    TransArr(0, j) = "Qty_Type"
                                    TransArr(1, j) = 1
                                    j = j + 1


                                    'update saletax_d

                                    Cmd = ""
                                    For k = 0 To j - 1

                                        Cmd = Cmd & IIf(Cmd = "", "", ",") & TransArr(0, k) & "=" & TransArr(1, k)
                                    Next k

                                    Common.ExecuteQuery("update saletax_d set " & Cmd & " where saletaxd_id=" & Grd_SaleTax_Touch.Rows(i).Cells("Trans #").Value)
                                End With
                            ' Each deleted line adds "(id)" to InsStr, so two deletions give
                            ' "(5),(7)", and all of them are removed by one delete after the loop.
                            Case Common.Detail_EditStatus.Deleted
                                'delete saletax_d
                                Cmd = "("
                                Cmd = Cmd & IIf(Cmd = "(", "", ",") & Grd_SaleTax_Touch.Rows(i).Cells("Trans #").Value
                                Cmd = Cmd & ")"
                                InsStr = InsStr & IIf(InsStr = "", "", ",") & Cmd

                        End Select

                        ' ItemBalanceUpdate is called with the item of every grid row, whatever
                        ' that row's status.
                        ItemBalanceUpdate(Grd_SaleTax_Touch.Rows(i).Cells("Item #").Value)
                    Next i


                    ' The insert columns come from InsTransArr's last built row. Every new line
                    ' adds the same count, since cost adds one column in either branch.
                    If Len(InsStr2) > 0 Then
                        For k = 0 To UBound(InsTransArr, 2)
                            InsCols = InsCols & IIf(InsCols = "", "", ",") & InsTransArr(0, k)
                        Next k
                        Common.ExecuteQuery("insert into saletax_d (" & InsCols & ") values " & InsStr2)
                    End If

                    ' Deletes run after the inserts, and only when at least one row was marked
                    ' Deleted.
                    If Len(InsStr) > 0 Then
                        Common.ExecuteQuery("delete from saletax_d where saletaxd_id in (" & InsStr & ")")
                    End If
                    ' After clearing AddorEdit, Edit goes further than Add. It runs the discount
                    ' and total updates and, when enabled, the financial and stock updates, all
                    ' keyed by Txt_Id, then locks the record and calls dispose_ChildForm.
                    AddorEdit = ""

                    If AutoRefreshAfterDataManipulation = 1 Then
                        Tb_Refresh_Click(Me, e)
                        Fill_All(Txt_Id.Text, 0, 0, 0, "")
                    End If

                    Update_DiscRationalized_Touch()
                    Update_SaletaxMTotal()

                    If FinancialEntries = 1 Then
                        Call update_financials(4, MyConvertToDecimal(Txt_Id.Text))
                    End If

                    If StockEntries = 1 Then
                        Call update_StockEntries(2, MyConvertToDecimal(Txt_Id.Text))
                    End If

                    SetRecordStatus("lock")
                    dispose_ChildForm()
                End If

        End Select

    End Sub

End Class
