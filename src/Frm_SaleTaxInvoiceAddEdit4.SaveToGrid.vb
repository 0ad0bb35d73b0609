' Validates one invoice detail line typed on this dialog and writes it into the parent form's
' detail grid, SourceForm.Grd_SaleTax, as a new row or over the row being edited. Control passes
' through a fixed chain of gates: field completeness, an optional linked-balance check through
' proc_pendingtrans and tmp_pendingtrans, the non-zero Qty2/3/4 rule, rate warnings, a zero-qty
' prompt, then stock and serial balance checks. The dialog's caption then picks the add or edit
' branch. Both branches take their column names from SourceForm captions and their conditions from
' SourceForm's setting flags. After the grid write the parent totals are refreshed, an optional
' direct save runs, and the sale rate can be written back to items_unit. Every early exit happens
' before any grid cell is touched, except the asset-tag check, which runs at the start of the edit
' branch, also before any write.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_SaleTaxInvoiceAddEdit4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates the line typed on this form, then either appends it to SourceForm.Grd_SaleTax or
    ''' overwrites the row being edited. Returns False whenever a check fails or the user answers
    ''' No.
    ''' </summary>
    Private Function SavetoMasterGrid() As Boolean
        ' VB's Or does not short-circuit, so every condition here is evaluated, including every
        ' IsNumeric call. IIf also evaluates both of its arguments. The discount-on-rate unit is
        ' required only when SourceForm.DiscOnRate_Visible is 1.
        If SlcMultiCombo_Item.MyId = "" Or Cmb_Units.Text = "" Or Cmb_UnitRate.Text = "" Or _
            IIf(SourceForm.DiscOnRate_Visible = 1, Cmb_DiscOnRate.Text = "", False) Or _
            Not IsNumeric(Txt_Qty.Text) Or Not IsNumeric(Txt_Qty4.Text) Or Not IsNumeric(Txt_Rate.Text) Or _
            Cmb_UnitCarry.Text = "" Or Not IsNumeric(Txt_Carry.Text) Or _
            Cmb_UnitZakat.Text = "" Or Not IsNumeric(Txt_Zakat.Text) Or _
            Not IsNumeric(Common.MyConvertToDecimal(Txt_DiscPerPc.Text)) Or _
            Not IsNumeric(Common.MyConvertToDecimal(Txt_DiscPercent.Text)) Or _
            Not IsNumeric(Common.MyConvertToDecimal(Txt_DiscValue.Text)) Or _
            Not IsNumeric(Common.MyConvertToDecimal(Txt_Disc2OnRate.Text)) Or _
            Not IsNumeric(Common.MyConvertToDecimal(Txt_Disc2Percent.Text)) Or _
            Not IsNumeric(Common.MyConvertToDecimal(Txt_Disc2Value.Text)) Or _
            Not IsNumeric(Common.MyConvertToDecimal(Txt_TaxPercent.Text)) Or _
            Not IsNumeric(Common.MyConvertToDecimal(Txt_TaxValue.Text)) Or _
            Not IsNumeric(Common.MyConvertToDecimal(Txt_Tax2Percent.Text)) Or _
            Not IsNumeric(Common.MyConvertToDecimal(Txt_Tax2Value.Text)) Or _
            Not IsNumeric(Common.MyConvertToDecimal(Txt_Wht1Percent.Text)) Or _
            Not IsNumeric(Common.MyConvertToDecimal(Txt_Wht1Value.Text)) Then
            ' Nothing has been written to either grid at this point, so returning here leaves
            ' SourceForm exactly as it was. The user can correct the boxes and save again.
            MsgBox("Incomplete Data", MsgBoxStyle.OkOnly)
            SavetoMasterGrid = False
            Exit Function
        ElseIf SourceForm.DetailLinked = 1 And SourceForm.DetailLinked_CheckAvailableBalance = 1 Then
            ' DetailLinked_VoucherTypeId is a comma-separated list of voucher type ids. Each id
            ' gets its own refresh of tmp_pendingtrans and its own balance check. The first type
            ' whose balance is below the entered qty rejects the line.
            Dim VchType() As String = SourceForm.DetailLinked_VoucherTypeId.Split(",")
            ' GetLowerBound and GetUpperBound give 0 and Length - 1, so each listed id is visited
            ' once, in list order. For example, "3,7" runs the procedure and the balance query
            ' twice, first for type 3 and then for type 7.
            For ictr As Integer = VchType.GetLowerBound(0) To VchType.GetUpperBound(0)
                ' The balance query below filters tmp_pendingtrans by the current user id, so the
                ' procedure is given the same user id.
                Dim cmd As New MySqlCommand("proc_pendingtrans", conn)
                ' With CommandType.StoredProcedure the command text is taken as a procedure name.
                ' The parameters below are matched by name, so they must match the names the
                ' procedure declares. The command runs on the shared conn, which must already be
                ' open or ExecuteNonQuery throws.
                cmd.CommandType = CommandType.StoredProcedure
                ' Parameters.Add returns the new parameter, which is held in an Object here, so
                ' each Value assignment that follows is resolved at run time.
                Dim param0 As Object = cmd.Parameters.Add("v_company_id", MySqlDbType.Int64)
                ' Company and fiscal year come from the parent invoice's selectors, so the pending
                ' rows are built for the invoice's own company and year, not for anything chosen
                ' on this dialog.
                param0.Value = SourceForm.Cmb_Company.SelectedValue
                Dim param1 As Object = cmd.Parameters.Add("v_fiscalyear_id", MySqlDbType.Int64)
                param1.Value = SourceForm.Cmb_FiscalYear.SelectedValue
                Dim param2 As Object = cmd.Parameters.Add("v_vouchertype_id", MySqlDbType.Int64)
                ' Each pass of the loop sends one entry from the split list as the voucher type,
                ' so every type gets its own refresh before its own balance check.
                param2.Value = VchType(ictr)
                Dim param4 As Object = cmd.Parameters.Add("v_user_id", MySqlDbType.Int64)
                param4.Value = Common.CurrentUser_Id
                ' The procedure has finished before the next statement runs, so the sum below
                ' reads the tmp_pendingtrans rows this call left for the current user.
                cmd.ExecuteNonQuery()
                ' The detail id in Txt_DcdId is passed through Common.MyConvertToDecimal and the
                ' selected item id is joined into the SQL text. The sum therefore covers only
                ' pending rows for this user, this linked detail and this item.
                Dim DsBal As DataSet = Common.MyDataSet("select sum(bal_qty) from tmp_pendingtrans where user_id=" & CurrentUser_Id & " and saletaxd_id=" & Common.MyConvertToDecimal(Txt_DcdId.Text) & " and item_id=" & SlcMultiCombo_Item.MyId, "tmp_pendingtrans")
                ' A SUM with no GROUP BY always yields exactly one row, so this test normally
                ' passes. The DBNull test below is what actually decides whether a limit applies.
                If DsBal.Tables(0).Rows.Count > 0 Then
                    ' SUM returns NULL when no rows match this user, detail id and item. In that
                    ' case no limit applies and the qty passes.
                    If Not TypeOf DsBal.Tables(0).Rows(0).Item(0) Is System.DBNull Then
                        ' For example, a summed bal_qty of 8 against an entered qty of 10 rejects
                        ' the line, while a qty of exactly 8 passes.
                        If Common.MyConvertToDecimal(Txt_Qty.Text) > DsBal.Tables(0).Rows(0).Item(0) Then
                            MsgBox("Entered qty. is greater than the checked balance qty.", MsgBoxStyle.Critical)
                            ' The return value is not assigned here, so the function returns its
                            ' default, False.
                            Exit Function
                        End If
                    End If
                End If
            Next
        End If

        ' Qty2, Qty3 and Qty4 must all be non-zero. This also keeps the division by Qty2 in the
        ' edit branch from dividing by zero.
        If Common.MyConvertToDecimal(Txt_Qty2.Text) = 0 Or Common.MyConvertToDecimal(Txt_Qty3.Text) = 0 Or Common.MyConvertToDecimal(Txt_Qty4.Text) = 0 Then
            ' This rule runs after the linked-balance check, so a line can pass the balance query
            ' and still be refused here. Txt_Qty itself is not part of this rule. A zero Qty is
            ' handled later by a Yes/No prompt instead.
            MsgBox("Incomplete Data (2/3)", MsgBoxStyle.OkOnly)
            SavetoMasterGrid = False
            Exit Function
        Else
            ' ictr serves three jobs below: it holds the message box answers for the rate
            ' warnings, and it is the loop counter for the stock-grid and serial-grid loops.
            Dim ictr As Integer
            ' Rslt holds the answers for the zero-qty prompt and both balance prompts. The rate
            ' warnings use ictr instead.
            Dim Rslt As MsgBoxResult
            ' Rate limits only warn. Answering Yes keeps the entered rate. ictr is reused to hold
            ' the message box result.
            If SourceForm.RateMinMaxWarning_Enabled = 1 Then
                ' Both sides are converted to decimal, so the comparison is numeric, not textual.
                ' It is strict: with a minimum of 100, a rate of 95 prompts and a rate of exactly
                ' 100 passes silently.
                If Common.MyConvertToDecimal(Txt_Rate.Text) < Common.MyConvertToDecimal(Txt_MinRateC.Text) Then
                    ' The message names the rate by SourceForm.DiscPrice_Caption, the same caption
                    ' that names the rate column written into the grid further down.
                    ictr = MsgBox("Given " & SourceForm.DiscPrice_Caption & " is less than minimum defined rates" & vbCrLf & "Do you want to continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
                    ' MsgBox returns a MsgBoxResult, which is stored in the Integer ictr and
                    ' compared with vbNo. Answering No ends the save with nothing written to
                    ' either grid.
                    If ictr = vbNo Then SavetoMasterGrid = False : Exit Function
                End If
            End If

            ' The reference is the purchase rate on the newest saletax_d row (highest saletaxd_id)
            ' of the purchase voucher type for this item. If the item has never been purchased,
            ' nothing is checked.
            If SourceForm.SaleRateCannotLessThanPurchaseRate_Enabled = 1 Then
                ' The purchase voucher type and the item id are joined straight into the SQL text.
                ' The item id is known to be non-blank because the completeness check rejected an
                ' empty SlcMultiCombo_Item.MyId.
                Dim ds As DataSet = Common.MyDataSet("select rate from saletax_d " & _
                                                     "inner join saletax_m on saletax_m.saletaxm_id=saletax_d.saletaxm_id " & _
                                                     "where vouchertype_id=" & SourceForm.PurchaseVoucherType_Id & " and item_id=" & SlcMultiCombo_Item.MyId & _
                                                     " order by saletaxd_id desc limit 1", "saletax_d")
                ' No row means the item has no purchase of that voucher type, so there is no
                ' reference rate and the check is skipped.
                If ds.Tables(0).Rows.Count > 0 Then
                    ' The right side is the raw database value, compared at run time with the
                    ' converted rate. For example, a last purchase rate of 50 makes a rate of 45
                    ' prompt, while 50 passes.
                    If Common.MyConvertToDecimal(Txt_Rate.Text) < ds.Tables(0).Rows(0).Item(0) Then
                        ictr = MsgBox("Wrong rate, Are you sure?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                        If ictr = vbNo Then SavetoMasterGrid = False : Exit Function
                    End If
                End If
            End If
            ' The cost comparison runs only when both the setting and the item-cost column are
            ' switched on.
            If SourceForm.SaleRateCannotLessThanCostRate_Enabled = 1 And SourceForm.ItemCost_Visible = 1 Then
                ' The cost comes from Txt_CostRateC as it stands on this dialog, with no database
                ' lookup. For example, a cost of 80 makes a rate of 79.99 prompt, while 80 passes.
                If Common.MyConvertToDecimal(Txt_Rate.Text) < Common.MyConvertToDecimal(Txt_CostRateC.Text) Then
                    ictr = MsgBox("Wrong rate, Are you sure?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                    If ictr = vbNo Then SavetoMasterGrid = False : Exit Function
                End If
            End If
            ' A zero qty is accepted once the user confirms it.
            If Common.MyConvertToDecimal(Txt_Qty.Text) = 0 Then
                ' Txt_Qty already passed IsNumeric in the first check, so zero here is a real
                ' typed zero. Qty2, Qty3 and Qty4 zeros were refused outright earlier and never
                ' reach this prompt.
                Rslt = MsgBox("Qty is zero.  Are you sure?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
                If Rslt = vbNo Then SavetoMasterGrid = False : Exit Function
            End If

            ' Runs the quantity leave handler directly, so whatever it derives from Txt_Qty is up
            ' to date before the stock checks and the cell copies below.
            Txt_Qty_LostFocus(Me, Nothing)
            ' The stock balance sums every stock-in-hand row whose Location text equals the
            ' from-location's display text. For example, rows A:5, B:3 and A:2 with from-location
            ' A give 7, so a qty of 8 triggers the configured action.
            If SourceForm.ItemBalance_Visible = 1 And SourceForm.QtyPositve = 0 Then
                ' The running total starts at zero. An empty Grd_StockInHand therefore gives a
                ' balance of 0, and any positive qty counts as over the balance.
                Dim StockBalance As Decimal = 0
                ' Every row of the local stock grid is visited. Rows are filtered only by the
                ' Location text test below, so visibility and row order do not matter.
                For ictr = 0 To Grd_StockInHand.RowCount - 1
                    ' Matching is by display text, not by location id. Two locations that share a
                    ' name therefore both add to the balance.
                    If SlcMultiCombo_FromLocation.MyText = Grd_StockInHand.Rows(ictr).Cells("Location").Value Then
                        ' Each matching row's Qty cell is converted to decimal before it is added,
                        ' so the total is a decimal sum and not a string join.
                        StockBalance += Common.MyConvertToDecimal(Grd_StockInHand.Rows(ictr).Cells("Qty").Value)
                    End If
                Next
                ' Strict less-than: a balance of 7 with a qty of 7 passes. Only a qty above the
                ' summed balance reaches the action setting below.
                If StockBalance < Common.MyConvertToDecimal(Txt_Qty.Text) Then
                    ' Action 1 asks and lets the user continue, and action 2 blocks. Any other
                    ' value lets an over-balance qty through without a message.
                    Select Case SourceForm.Action_IssueQtyIsNegative_Id
                        Case 1
                            ' Yes falls out of the Select and continues with the next check. No
                            ' ends the save before any grid write.
                            Rslt = MsgBox("Issue qty is more than the balance Qty." & vbCrLf & "Do you want to proceed?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                            If Rslt = vbNo Then
                                SavetoMasterGrid = False
                                Exit Function
                            End If
                        Case 2
                            ' Action 2 offers only an OK button, so an over-balance qty is always
                            ' refused under this setting.
                            MsgBox("Issue qty is greater than the balance Qty.", MsgBoxStyle.OkOnly)
                            SavetoMasterGrid = False
                            Exit Function
                    End Select
                End If
            End If

            ' Same rule as the location balance, but against the serial balance in
            ' Txt_BalQtySerial and under its own action setting.
            If SourceForm.ItemSerialBalance_Visible = 1 And Common.MyConvertToDecimal(Txt_BalQtySerial.Text) < Common.MyConvertToDecimal(Txt_Qty.Text) And SourceForm.QtyPositve = 0 Then
                ' The serial balance is read after Txt_Qty_LostFocus has run, and like the
                ' location test it only applies when SourceForm.QtyPositve is 0. The comparison is
                ' strict, so a qty equal to the serial balance passes.
                Select Case SourceForm.Action_ItemSerial_IssueQtyIsNegative_Id
                    Case 1
                        ' As with the location check, Yes lets the line through and No stops
                        ' before anything is written.
                        Rslt = MsgBox("Issue qty is more than the balance Qty." & vbCrLf & "Do you want to proceed?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                        If Rslt = vbNo Then
                            SavetoMasterGrid = False
                            Exit Function
                        End If
                    Case 2
                        ' Under action 2 the serial balance is a hard limit, with no way to
                        ' continue past it.
                        MsgBox("Issue qty is greater than the balance Qty.", MsgBoxStyle.OkOnly)
                        SavetoMasterGrid = False
                        Exit Function
                End Select
            End If

            ' The mode comes from this form's caption. It must equal "Add New " or "Edit "
            ' followed by SourceForm.Text exactly. With any other caption no grid row is written,
            ' but the recalculation, the optional direct save and the sale-rate update below still
            ' run, and the function returns True.
            Select Case Me.Text
                ' SourceForm.Text is read when this line runs. Changing the parent's caption while
                ' this dialog is open therefore stops either branch from matching.
                Case "Add New " & SourceForm.Text
                    ' Inside this With block, .Rows, .RowCount and .CurrentCell all refer to the
                    ' parent's detail grid, not to any grid on this dialog.
                    With SourceForm.Grd_SaleTax
                        ' The new row is appended, and every write below targets the last row.
                        ' Column names built from SourceForm captions must match existing grid
                        ' columns exactly, or DataGridView throws on the cell lookup.
                        .Rows.Add()
                        ' For a new line, Trans # takes whatever Txt_SaleTaxdId holds. The edit
                        ' branch counts asset tags against the same text box.
                        .Rows(.Rows.Count - 1).Cells("Trans #").Value = Txt_SaleTaxdId.Text
                        ' The first Against group links the line to another voucher: type id and
                        ' name, master id and detail text, then the job item's id, name and its
                        ' qty, checked and balance figures, all named after
                        ' SourceForm.job_caption.
                        .Rows(.Rows.Count - 1).Cells("Against_VoucherTypeId").Value = cmb_AgainstVoucher.SelectedValue
                        .Rows(.Rows.Count - 1).Cells("Against " & SourceForm.job_caption).Value = cmb_AgainstVoucher.Text
                        .Rows(.Rows.Count - 1).Cells("Against_mId").Value = SlcMultiCombo_AgainstVoucher.MyId
                        .Rows(.Rows.Count - 1).Cells("Against " & SourceForm.job_caption & " Detail").Value = SlcMultiCombo_AgainstVoucher.MyText
                        ' Here the job detail id is converted to decimal before it is stored. The
                        ' edit branch stores the raw MyId value in the same cell.
                        .Rows(.Rows.Count - 1).Cells("Job_SaleTaxD_id").Value = Common.MyConvertToDecimal(SlcMultiCombo_Job.MyId)
                        .Rows(.Rows.Count - 1).Cells(SourceForm.job_caption & " Item").Value = SlcMultiCombo_Job.MyText
                        .Rows(.Rows.Count - 1).Cells(SourceForm.job_caption & " Qty.").Value = Txt_JobQty.Text
                        .Rows(.Rows.Count - 1).Cells(SourceForm.job_caption & " Checked Qty.").Value = Txt_JobQtyChecked.Text
                        .Rows(.Rows.Count - 1).Cells(SourceForm.job_caption & " Bal. Qty.").Value = Txt_JobQtyBal.Text

                        ' The second Against group mirrors the first one, using job2_caption and
                        ' the controls whose names end in 2.
                        .Rows(.Rows.Count - 1).Cells("Against2_VoucherTypeId").Value = cmb_Against2Voucher.SelectedValue
                        .Rows(.Rows.Count - 1).Cells("Against " & SourceForm.job2_caption).Value = cmb_Against2Voucher.Text
                        .Rows(.Rows.Count - 1).Cells("Against2_mId").Value = SlcMultiCombo_Against2Voucher.MyId
                        .Rows(.Rows.Count - 1).Cells("Against " & SourceForm.job2_caption & " Detail").Value = SlcMultiCombo_Against2Voucher.MyText
                        .Rows(.Rows.Count - 1).Cells("Job2_SaleTaxD_id").Value = Common.MyConvertToDecimal(SlcMultiCombo_Job2.MyId)
                        .Rows(.Rows.Count - 1).Cells(SourceForm.job2_caption & " Item").Value = SlcMultiCombo_Job2.MyText
                        .Rows(.Rows.Count - 1).Cells(SourceForm.job2_caption & " Qty.").Value = Txt_Job2Qty.Text
                        .Rows(.Rows.Count - 1).Cells(SourceForm.job2_caption & " Checked Qty.").Value = Txt_Job2QtyChecked.Text
                        .Rows(.Rows.Count - 1).Cells(SourceForm.job2_caption & " Bal. Qty.").Value = Txt_Job2QtyBal.Text

                        ' This stores the combo's SelectedIndex, not a value. The edit branch
                        ' tests the same index (1) to decide whether serials are replaced.
                        .Rows(.Rows.Count - 1).Cells("QtyIMEI_Id").Value = Cmb_QtyIMEI.SelectedIndex
                        ' Group tag id, name and the free Group text are copied as they stand.
                        ' TaxMethod_Id, held by this dialog, goes in next.
                        .Rows(.Rows.Count - 1).Cells("grouptag_itemid").Value = SlcMultiCombo_GroupName.MyId
                        .Rows(.Rows.Count - 1).Cells("Group Tag Name").Value = SlcMultiCombo_GroupName.MyText
                        .Rows(.Rows.Count - 1).Cells("Group").Value = Txt_GroupTag.Text
                        .Rows(.Rows.Count - 1).Cells("TaxMethod_Id").Value = TaxMethod_Id

                        ' Contract id and number are stored as given. The tag id, by contrast, is
                        ' converted to decimal.
                        .Rows(.Rows.Count - 1).Cells("Contract_Id").Value = SlcMultiCombo_Contract.MyId
                        .Rows(.Rows.Count - 1).Cells("Contract #").Value = SlcMultiCombo_Contract.MyText
                        .Rows(.Rows.Count - 1).Cells("tag_id").Value = Common.MyConvertToDecimal(SlcMultiCombo_Tag.MyId)
                        .Rows(.Rows.Count - 1).Cells("tag").Value = SlcMultiCombo_Tag.MyText
                        ' The location ids are converted to decimal in this branch. The edit
                        ' branch writes the raw MyId text into the same columns.
                        .Rows(.Rows.Count - 1).Cells("From Location #").Value = Common.MyConvertToDecimal(SlcMultiCombo_FromLocation.MyId)
                        ' The From and To location name columns are named by SourceForm captions,
                        ' so those captions must match the grid's column names.
                        .Rows(.Rows.Count - 1).Cells(SourceForm.FromLocationD_Caption).Value = SlcMultiCombo_FromLocation.MyText
                        .Rows(.Rows.Count - 1).Cells("To Location #").Value = Common.MyConvertToDecimal(SlcMultiCombo_ToLocation.MyId)
                        .Rows(.Rows.Count - 1).Cells(SourceForm.ToLocationD_Caption).Value = SlcMultiCombo_ToLocation.MyText
                        ' Item # is also the key that ties serial rows in SourceForm.Grd_Serial to
                        ' this line in compact serial mode.
                        .Rows(.Rows.Count - 1).Cells("Item #").Value = SlcMultiCombo_Item.MyId
                        .Rows(.Rows.Count - 1).Cells(SourceForm.Barcode_Caption).Value = Txt_Barcode.Text
                        .Rows(.Rows.Count - 1).Cells("Item / Product Name").Value = SlcMultiCombo_Item.MyText
                        ' Serialized_Inventory_Compact = 0 keeps one serial and its attributes on
                        ' the line itself, with "X" marking which ones to print. A value of 1
                        ' moves serials into SourceForm.Grd_Serial, keyed by "Item #". Any other
                        ' value writes neither.
                        If SourceForm.Serialized_Inventory_Compact = 0 Then
                            If Chk_Serial.Checked = True Then
                                .Rows(.Rows.Count - 1).Cells("Print" & vbCrLf & SourceForm.SerialNumber_Caption).Value = "X"
                            Else
                                .Rows(.Rows.Count - 1).Cells("Print" & vbCrLf & SourceForm.SerialNumber_Caption).Value = ""
                            End If
                            If Chk_Attrib1.Checked = True Then
                                .Rows(.Rows.Count - 1).Cells("Print" & vbCrLf & SourceForm.Attrib1_Caption).Value = "X"
                            Else
                                .Rows(.Rows.Count - 1).Cells("Print" & vbCrLf & SourceForm.Attrib1_Caption).Value = ""
                            End If
                            If Chk_Attrib2.Checked = True Then
                                .Rows(.Rows.Count - 1).Cells("Print" & vbCrLf & SourceForm.Attrib2_Caption).Value = "X"
                            Else
                                .Rows(.Rows.Count - 1).Cells("Print" & vbCrLf & SourceForm.Attrib2_Caption).Value = ""
                            End If
                            If Chk_Attrib3.Checked = True Then
                                .Rows(.Rows.Count - 1).Cells("Print" & vbCrLf & SourceForm.Attrib3_Caption).Value = "X"
                            Else
                                .Rows(.Rows.Count - 1).Cells("Print" & vbCrLf & SourceForm.Attrib3_Caption).Value = ""
                            End If
                            If Chk_Attrib4.Checked = True Then
                                .Rows(.Rows.Count - 1).Cells("Print" & vbCrLf & SourceForm.Attrib4_Caption).Value = "X"
                            Else
                                .Rows(.Rows.Count - 1).Cells("Print" & vbCrLf & SourceForm.Attrib4_Caption).Value = ""
                            End If
                            If Chk_Attrib5.Checked = True Then
                                .Rows(.Rows.Count - 1).Cells("Print" & vbCrLf & SourceForm.Attrib5_Caption).Value = "X"
                            Else
                                .Rows(.Rows.Count - 1).Cells("Print" & vbCrLf & SourceForm.Attrib5_Caption).Value = ""
                            End If

                            ' The serial number is the display text of the serial selector. Only
                            ' one serial fits on a line in this non-compact layout.
                            .Rows(.Rows.Count - 1).Cells(SourceForm.SerialNumber_Caption).Value = SlcMultiCombo_Serial.MyText
                            ' The Attrib1 column holds the expiry date, formatted as abbreviated
                            ' month, two-digit day and four-digit year.
                            .Rows(.Rows.Count - 1).Cells(SourceForm.Attrib1_Caption).Value = DateTime.Parse(Dt_Expiry.Value).ToString("MMM dd, yyyy")
                            ' Attributes 2 to 5 are copied as the combos' text, with no
                            ' conversion.
                            .Rows(.Rows.Count - 1).Cells(SourceForm.Attrib2_Caption).Value = Cmb_Attrib2.Text
                            .Rows(.Rows.Count - 1).Cells(SourceForm.Attrib3_Caption).Value = Cmb_Attrib3.Text
                            .Rows(.Rows.Count - 1).Cells(SourceForm.Attrib4_Caption).Value = Cmb_Attrib4.Text
                            .Rows(.Rows.Count - 1).Cells(SourceForm.Attrib5_Caption).Value = Cmb_Attrib5.Text
                        Else
                            If SourceForm.Serialized_Inventory_Compact = 1 Then
                                ' Each row of the local serial grid becomes a new row in
                                ' SourceForm.Grd_Serial, tied to the line by item id and marked
                                ' Inserted.
                                For ictr = 0 To Grd_Serial.Rows.Count - 1
                                    SourceForm.Grd_Serial.Rows.Add()
                                    ' Serial rows carry no line reference, only the item id. Every
                                    ' line with the same item therefore shares the same key in
                                    ' SourceForm.Grd_Serial.
                                    SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Cells("Item #").Value = SlcMultiCombo_Item.MyId
                                    SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Cells(SourceForm.SerialNumber_Caption).Value = Grd_Serial.Rows(ictr).Cells(SourceForm.SerialNumber_Caption).Value
                                    SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Cells(SourceForm.Attrib1_Caption).Value = Grd_Serial.Rows(ictr).Cells(SourceForm.Attrib1_Caption).Value
                                    SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Cells(SourceForm.Attrib2_Caption).Value = Grd_Serial.Rows(ictr).Cells(SourceForm.Attrib2_Caption).Value
                                    SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Cells(SourceForm.Attrib3_Caption).Value = Grd_Serial.Rows(ictr).Cells(SourceForm.Attrib3_Caption).Value
                                    SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Cells(SourceForm.Attrib4_Caption).Value = Grd_Serial.Rows(ictr).Cells(SourceForm.Attrib4_Caption).Value
                                    SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Cells(SourceForm.Attrib5_Caption).Value = Grd_Serial.Rows(ictr).Cells(SourceForm.Attrib5_Caption).Value
                                    SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Cells("Edit_Status").Value = Detail_EditStatus.Inserted
                                Next
                            End If
                        End If
                        ' Qty in hand is stored as a decimal. The four quantity boxes that follow
                        ' are stored as the text typed.
                        .Rows(.Rows.Count - 1).Cells(SourceForm.Qty_Caption & " in Hand").Value = Common.MyConvertToDecimal(Txt_BalQtyC.Text)
                        .Rows(.Rows.Count - 1).Cells(SourceForm.Qty2_Caption).Value = Txt_Qty2.Text
                        .Rows(.Rows.Count - 1).Cells(SourceForm.Qty3_Caption).Value = Txt_Qty3.Text
                        .Rows(.Rows.Count - 1).Cells(SourceForm.Qty4_Caption).Value = Txt_Qty4.Text
                        .Rows(.Rows.Count - 1).Cells(SourceForm.Qty_Caption).Value = Txt_Qty.Text
                        ' The unit is stored twice: its id from SelectedValue and its display
                        ' text. The same id/text pairing is used for every unit column below.
                        .Rows(.Rows.Count - 1).Cells("QtyUnit_id").Value = Cmb_Units.SelectedValue
                        .Rows(.Rows.Count - 1).Cells(SourceForm.Qty_Caption & " Unit").Value = Cmb_Units.Text
                        ' Total Qty is Txt_LineTotalAfterQty4 passed through
                        ' Common.MyConvertToCurrency_X with SourceForm.Decimals.
                        .Rows(.Rows.Count - 1).Cells("Total Qty").Value = Common.MyConvertToCurrency_X(Txt_LineTotalAfterQty4.Text, SourceForm.Decimals)
                        ' Wastage cells are filled only when both wastage and job are visible. The
                        ' editable mode reads the editable controls and also fills the Raise and
                        ' Total Qty. columns. Otherwise these cells are not touched.
                        If SourceForm.Wastage_Visible = 1 And SourceForm.Wastage_Editable = 0 And SourceForm.Job_Visible = 1 Then
                            ' In this read-only wastage mode, the wastage unit id comes from
                            ' Txt_UnitWastage.Tag, because that unit is shown in a text box rather
                            ' than a combo.
                            .Rows(.Rows.Count - 1).Cells("Against " & SourceForm.Qty_Caption).Value = Txt_AgainstQty.Text
                            .Rows(.Rows.Count - 1).Cells("AgainstQtyUnit_id").Value = Cmb_UnitAgainstQty.SelectedValue
                            .Rows(.Rows.Count - 1).Cells("Against " & SourceForm.Qty_Caption & " Unit").Value = Cmb_UnitAgainstQty.Text
                            .Rows(.Rows.Count - 1).Cells("Wastage " & SourceForm.Qty_Caption).Value = Txt_WastageQty.Text
                            .Rows(.Rows.Count - 1).Cells("WastageQtyUnit_id").Value = Txt_UnitWastage.Tag
                            .Rows(.Rows.Count - 1).Cells("Wastage " & SourceForm.Qty_Caption & " Unit").Value = Txt_UnitWastage.Text
                            .Rows(.Rows.Count - 1).Cells("Wastage %").Value = Txt_WastagePercent.Text
                        ElseIf SourceForm.Wastage_Visible = 1 And SourceForm.Wastage_Editable = 1 And SourceForm.Job_Visible = 1 Then
                            ' The editable mode takes the against-qty and total-qty unit ids from
                            ' text box Tags, and the raise and wastage unit ids from combo
                            ' SelectedValue.
                            .Rows(.Rows.Count - 1).Cells("Against " & SourceForm.Qty_Caption).Value = Txt_AgainstQtyEditable.Text
                            .Rows(.Rows.Count - 1).Cells("AgainstQtyUnit_id").Value = Txt_UnitAgainstQtyEditable.Tag
                            .Rows(.Rows.Count - 1).Cells("Against " & SourceForm.Qty_Caption & " Unit").Value = Txt_UnitAgainstQtyEditable.Text
                            .Rows(.Rows.Count - 1).Cells("Raise " & SourceForm.Qty_Caption).Value = Txt_RaiseQtyEditable.Text
                            .Rows(.Rows.Count - 1).Cells("RaiseQtyUnit_id").Value = Cmb_UnitRaiseEditable.SelectedValue
                            .Rows(.Rows.Count - 1).Cells("Raise " & SourceForm.Qty_Caption & " Unit").Value = Cmb_UnitRaiseEditable.Text
                            .Rows(.Rows.Count - 1).Cells("Raise %").Value = Txt_RaisePercentEditable.Text
                            .Rows(.Rows.Count - 1).Cells("Wastage " & SourceForm.Qty_Caption).Value = Txt_WastageQtyEditable.Text
                            .Rows(.Rows.Count - 1).Cells("WastageQtyUnit_id").Value = Cmb_UnitWastageEditable.SelectedValue
                            .Rows(.Rows.Count - 1).Cells("Wastage " & SourceForm.Qty_Caption & " Unit").Value = Cmb_UnitWastageEditable.Text
                            .Rows(.Rows.Count - 1).Cells("Wastage %").Value = Txt_WastagePercentEditable.Text
                            ' "Total Qty." with a trailing dot is a different column from "Total
                            ' Qty", which was filled above from Txt_LineTotalAfterQty4.
                            .Rows(.Rows.Count - 1).Cells("Total Qty.").Value = Txt_TotalQtyEditable.Text
                            .Rows(.Rows.Count - 1).Cells("TotalQtyUnit_id").Value = Txt_UnitTotalQtyEditable.Tag
                            .Rows(.Rows.Count - 1).Cells("Total Qty. Unit").Value = Txt_UnitTotalQtyEditable.Text

                        End If
                        ' Currency id and name are taken from the parent invoice, so every line
                        ' carries the invoice's currency at the time it is saved.
                        .Rows(.Rows.Count - 1).Cells("CurrencyRate_id").Value = SourceForm.Cmb_Currency.SelectedValue
                        .Rows(.Rows.Count - 1).Cells("Curr.").Value = SourceForm.Cmb_Currency.Text
                        ' Hidden rate-related columns receive 0 instead of the textbox contents.
                        .Rows(.Rows.Count - 1).Cells(SourceForm.RetailPrice_Caption).Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.SavingColumn_Visible = 1, Txt_RateMax.Text, 0)
                        .Rows(.Rows.Count - 1).Cells(SourceForm.DiscPrice_Caption).Value = IIf(SourceForm.RateColumnVisible = 1, Txt_Rate.Text, 0)
                        .Rows(.Rows.Count - 1).Cells("Saving" & vbCrLf & "(C)").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.SavingColumn_Visible = 1, Txt_Saving.Text, 0)
                        ' Rate unit id and text are written whatever RateColumnVisible is, even
                        ' when the rate itself is stored as 0.
                        .Rows(.Rows.Count - 1).Cells("RateUnit_id(C)").Value = Cmb_UnitRate.SelectedValue
                        .Rows(.Rows.Count - 1).Cells("Rate Unit" & vbCrLf & "(C)").Value = Cmb_UnitRate.Text
                        ' The discount-on-rate amount is stored as a decimal, followed by its unit
                        ' id and unit text, all under DiscPrice_Caption-based names.
                        .Rows(.Rows.Count - 1).Cells("Disc. On " & vbCrLf & SourceForm.DiscPrice_Caption).Value = Common.MyConvertToDecimal(Txt_DiscOnRate.Text)
                        .Rows(.Rows.Count - 1).Cells("DiscRateUnit_id").Value = Cmb_DiscOnRate.SelectedValue
                        .Rows(.Rows.Count - 1).Cells("Unit Disc. On " & vbCrLf & SourceForm.DiscPrice_Caption).Value = Cmb_DiscOnRate.Text
                        ' The add branch copies the minimum rate straight from Txt_MinRateC. The
                        ' edit branch fetches it again through Item_Detail.
                        .Rows(.Rows.Count - 1).Cells("Min. Rate").Value = Txt_MinRateC.Text
                        ' Carry and zakat amounts are stored as decimals, each followed by its
                        ' unit id and unit text.
                        .Rows(.Rows.Count - 1).Cells(SourceForm.Carry_Caption).Value = Common.MyConvertToDecimal(Txt_Carry.Text)
                        .Rows(.Rows.Count - 1).Cells("Carry_UnitId").Value = Cmb_UnitCarry.SelectedValue
                        .Rows(.Rows.Count - 1).Cells(SourceForm.Carry_Caption & " Unit").Value = Cmb_UnitCarry.Text
                        .Rows(.Rows.Count - 1).Cells(SourceForm.Zakat_Caption).Value = Common.MyConvertToDecimal(Txt_Zakat.Text)
                        .Rows(.Rows.Count - 1).Cells("zakat_unitid").Value = Cmb_UnitZakat.SelectedValue
                        .Rows(.Rows.Count - 1).Cells(SourceForm.Zakat_Caption & " Unit").Value = Cmb_UnitZakat.Text
                        ' Foc_AddQtyDeductValue equal to 1 labels the line "Add Quantity". Any
                        ' other value labels it "Deduct Value".
                        .Rows(.Rows.Count - 1).Cells("Add Qty / Deduct Value").Value = IIf(Foc_AddQtyDeductValue = 1, "Add Quantity", "Deduct Value")
                        ' Trade offer, distributor discount and sole discount each need the rate
                        ' column and their own active flag. If either is off, the cell gets 0.
                        .Rows(.Rows.Count - 1).Cells("Trade Offer").Value = IIf((SourceForm.RateColumnVisible = 1) And SourceForm.TO_Active = 1, Txt_TradeOffer.Text, 0)
                        .Rows(.Rows.Count - 1).Cells("Dist. Disc.").Value = IIf((SourceForm.RateColumnVisible = 1) And SourceForm.distdisc_Active = 1, Txt_DistDisc.Text, 0)
                        .Rows(.Rows.Count - 1).Cells("Sole Disc.").Value = IIf((SourceForm.RateColumnVisible = 1) And SourceForm.soledisc_Active = 1, Txt_SoleDisc.Text, 0)
                        ' Discount, second discount, tax, tax per weight and per count, second tax
                        ' and WHT each follow one rule: the box text when both the rate column and
                        ' that feature are visible, otherwise 0.
                        .Rows(.Rows.Count - 1).Cells("Disc.%").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.Discount_Visible = 1, Txt_DiscPercent.Text, 0)
                        .Rows(.Rows.Count - 1).Cells("Disc. Value").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.Discount_Visible = 1, Txt_DiscValue.Text, 0)
                        .Rows(.Rows.Count - 1).Cells("Disc2.%").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.Discount2_Visible = 1, Txt_Disc2Percent.Text, 0)
                        .Rows(.Rows.Count - 1).Cells("Disc2. Value").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.Discount2_Visible = 1, Txt_Disc2Value.Text, 0)
                        .Rows(.Rows.Count - 1).Cells(SourceForm.Tax_Caption & " %").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.TaxColumnVisible = 1, Txt_TaxPercent.Text, 0)
                        .Rows(.Rows.Count - 1).Cells(SourceForm.Tax_Caption & " Value").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.TaxColumnVisible = 1, Txt_TaxValue.Text, 0)
                        .Rows(.Rows.Count - 1).Cells(SourceForm.Tax_Caption & " / Weight").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.TaxPerWeight_Visible = 1, Txt_TaxByWeightValue.Text, 0)
                        .Rows(.Rows.Count - 1).Cells(SourceForm.Tax_Caption & " / Count").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.TaxPerCount_Visible = 1, Txt_TaxByCountValue.Text, 0)
                        .Rows(.Rows.Count - 1).Cells(SourceForm.Tax2_Caption & " %").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.Tax2_visible = 1, Txt_Tax2Percent.Text, 0)
                        .Rows(.Rows.Count - 1).Cells(SourceForm.Tax2_Caption & " Value").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.Tax2_visible = 1, Txt_Tax2Value.Text, 0)
                        .Rows(.Rows.Count - 1).Cells(SourceForm.WHT1_Caption & " %").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.WHT1_visible = 1, Txt_Wht1Percent.Text, 0)
                        .Rows(.Rows.Count - 1).Cells(SourceForm.WHT1_Caption & " Value").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.WHT1_visible = 1, Txt_Wht1Value.Text, 0)
                        ' AmountMax is this dialog's LineTotalBeforeDiscountMax, written without
                        ' the exchange-rate multiplication that Amount receives below.
                        .Rows(.Rows.Count - 1).Cells("AmountMax").Value = LineTotalBeforeDiscountMax
                        ' The add branch stores the line total converted by the invoice exchange
                        ' rate. For example, a total of 1,000 at a rate of 1.5 stores 1,500.
                        .Rows(.Rows.Count - 1).Cells("Amount").Value = Common.MyConvertToDecimal(Txt_LineTotalAfterWHT.Text) * Common.MyConvertToDecimal(SourceForm.Txt_ExchangeRate.Text)
                        ' DC stores the linked detail id as a decimal. It is the same id the
                        ' linked-balance query filtered on.
                        .Rows(.Rows.Count - 1).Cells("DC").Value = Common.MyConvertToDecimal(Txt_DcdId.Text)
                        ' Sequence, transaction type and qty type are copied as text from their
                        ' controls.
                        .Rows(.Rows.Count - 1).Cells("S.No.").Value = Txt_Seq.Text
                        .Rows(.Rows.Count - 1).Cells("Type").Value = Cmb_TransType.Text
                        .Rows(.Rows.Count - 1).Cells("Qty. Type").Value = Cmb_QtyType.Text
                        ' Commission, shipment charge, GST on shipment and IBFT figures, with the
                        ' running total after each, are copied as the text shown in their boxes,
                        ' with no recalculation here.
                        .Rows(.Rows.Count - 1).Cells("Comm.%").Value = Txt_CommPercent.Text
                        .Rows(.Rows.Count - 1).Cells("Comm. Value").Value = Txt_CommValue.Text
                        .Rows(.Rows.Count - 1).Cells("Total after Comm.").Value = Txt_LineTotalAfterComm.Text
                        .Rows(.Rows.Count - 1).Cells("Shp/Chg").Value = Txt_Shipment.Text
                        .Rows(.Rows.Count - 1).Cells("GST/Shp %").Value = Txt_GstOnShipmentPercent.Text
                        .Rows(.Rows.Count - 1).Cells("GST/Shp Value").Value = Txt_GstOnShipmentValue.Text
                        .Rows(.Rows.Count - 1).Cells("Total After GST/Shp.").Value = Txt_LineTotalAfterGstOnShipment.Text
                        .Rows(.Rows.Count - 1).Cells("IBFT %").Value = Txt_IbftPercent.Text
                        .Rows(.Rows.Count - 1).Cells("IBFT Value").Value = Txt_IbftValue.Text
                        .Rows(.Rows.Count - 1).Cells("Total after IBFT.").Value = Txt_LineTotalAfterIbft.Text

                        ' DoEvents processes pending window messages, so the grid can repaint
                        ' partway through the update.
                        Application.DoEvents()
                        ' totWeight1 starts at zero and receives a single product, so it ends up
                        ' equal to qty times unit weight for this line.
                        Dim totWeight1 As Decimal = 0
                        Dim UM_ID As Object
                        UM_ID = Common.UnitEqualTo(SlcMultiCombo_Item.MyId, Cmb_Units.SelectedValue)
                        totWeight1 += Common.MyConvertToDecimal(Txt_Qty.Text) * Common.MyConvertToDecimal(Txt_Weight.Text)
                        Application.DoEvents()

                        ' Weight is qty times unit weight. For example, qty 4 at weight 2.5 gives
                        ' 10, formatted with SourceForm.Decimals.
                        .Rows(.Rows.Count - 1).Cells(SourceForm.Weight_Caption).Value = Common.MyConvertToCurrency_X(totWeight1, SourceForm.Decimals)
                        ' Each of the three remark columns gets its box text only when its
                        ' visibility flag is 1. Otherwise it gets an empty string.
                        .Rows(.Rows.Count - 1).Cells(SourceForm.LineRemark_Caption).Value = IIf(SourceForm.LineRemarks_Visible = 1, Txt_LineRemarks.Text, "")

                        .Rows(.Rows.Count - 1).Cells(SourceForm.LineRemark2_Caption).Value = IIf(SourceForm.LineRemarks2_Visible = 1, Txt_LineRemarks2.Text, "")
                        .Rows(.Rows.Count - 1).Cells(SourceForm.LineRemark3_Caption).Value = IIf(SourceForm.LineRemarks3_Visible = 1, Txt_LineRemarks3.Text, "")

                        ' The last rate and its date are copied as displayed, so they reach the
                        ' grid as text.
                        .Rows(.Rows.Count - 1).Cells("Last Rate").Value = Txt_LastRate.Text
                        .Rows(.Rows.Count - 1).Cells("Last Date").Value = Txt_LastRateDate.Text
                        ' Inserted tells the invoice save to add this detail row. The edit branch
                        ' sets Edited instead.
                        .Rows(.Rows.Count - 1).Cells("Edit_Status").Value = Detail_EditStatus.Inserted
                        ' The new row becomes the current, selected row, with focus on the item
                        ' name cell.
                        If .RowCount > 0 Then .CurrentCell = .Rows(.Rows.Count - 1).Cells("Item / Product Name") : .Rows(.Rows.Count - 1).Selected = True
                        ' The final DoEvents lets the parent grid paint the new selection before
                        ' the totals are refreshed below.
                        Application.DoEvents()
                    End With

                ' Every write in this branch goes to the row under the grid's current cell
                ' (CurrentCellAddress.Y). That row must still be the line opened for editing when
                ' this runs.
                Case "Edit " & SourceForm.Text
                    With SourceForm.Grd_SaleTax
                        ' The qty cannot be set below the number of asset tags already stored for
                        ' this detail id. For example, 5 tags block a new qty of 3. A qty of 5
                        ' passes because the check is strictly greater-than.
                        If SourceForm.AssetTag_Visible = 1 Then
                            ' COUNT always returns one row, so Rows(0) exists even when the detail
                            ' has no asset tags. In that case the count is 0 and any qty passes.
                            Dim asstag As DataSet = Common.MyDataSet("select count(saletaxd_id) from saletax_d_assettag where saletaxd_id=" & Common.MyConvertToDecimal(Txt_SaleTaxdId.Text), "saletax_d_assettag")
                            If asstag.Tables(0).Rows(0).Item(0) > Common.MyConvertToDecimal(Txt_Qty.Text) Then
                                ' The message reports the stored count and the typed qty, so the
                                ' user can see how far the qty must rise or how many tags must go.
                                MsgBox(asstag.Tables(0).Rows(0).Item(0) & " Asset-tags found, while new entered qty is " & Txt_Qty.Text & vbNewLine & _
                                       "Please enter qty more than " & asstag.Tables(0).Rows(0).Item(0) & " or delete the un-used Asset-tags first", MsgBoxStyle.Critical)
                                SavetoMasterGrid = False
                                Exit Function
                            End If
                        End If
                        ' The row index is re-read for every cell. No statement in this branch
                        ' sets CurrentCell before the final selection block, so all writes target
                        ' one row.
                        .Rows(.CurrentCellAddress.Y).Cells("Trans #").Value = Txt_SaleTaxdId.Text
                        .Rows(.CurrentCellAddress.Y).Cells("Against_VoucherTypeId").Value = cmb_AgainstVoucher.SelectedValue
                        .Rows(.CurrentCellAddress.Y).Cells("Against " & SourceForm.job_caption).Value = cmb_AgainstVoucher.Text
                        .Rows(.CurrentCellAddress.Y).Cells("Against_mId").Value = SlcMultiCombo_AgainstVoucher.MyId
                        .Rows(.CurrentCellAddress.Y).Cells("Against " & SourceForm.job_caption & " Detail").Value = SlcMultiCombo_AgainstVoucher.MyText
                        ' Here the job detail id is stored as the raw MyId. The add branch
                        ' converts the same value to decimal first.
                        .Rows(.CurrentCellAddress.Y).Cells("Job_SaleTaxD_id").Value = SlcMultiCombo_Job.MyId
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.job_caption & " Item").Value = SlcMultiCombo_Job.MyText
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.job_caption & " Qty.").Value = Txt_JobQty.Text
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.job_caption & " Checked Qty.").Value = Txt_JobQtyChecked.Text
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.job_caption & " Bal. Qty.").Value = Txt_JobQtyBal.Text

                        .Rows(.CurrentCellAddress.Y).Cells("Against2_VoucherTypeId").Value = cmb_Against2Voucher.SelectedValue
                        .Rows(.CurrentCellAddress.Y).Cells("Against " & SourceForm.job2_caption).Value = cmb_Against2Voucher.Text
                        .Rows(.CurrentCellAddress.Y).Cells("Against2_mId").Value = SlcMultiCombo_Against2Voucher.MyId
                        .Rows(.CurrentCellAddress.Y).Cells("Against " & SourceForm.job2_caption & " Detail").Value = SlcMultiCombo_Against2Voucher.MyText
                        .Rows(.CurrentCellAddress.Y).Cells("Job2_SaleTaxD_id").Value = SlcMultiCombo_Job2.MyId
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.job2_caption & " Item").Value = SlcMultiCombo_Job2.MyText
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.job2_caption & " Qty.").Value = Txt_Job2Qty.Text
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.job2_caption & " Checked Qty.").Value = Txt_Job2QtyChecked.Text
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.job2_caption & " Bal. Qty.").Value = Txt_Job2QtyBal.Text

                        .Rows(.CurrentCellAddress.Y).Cells("grouptag_itemid").Value = SlcMultiCombo_GroupName.MyId
                        .Rows(.CurrentCellAddress.Y).Cells("Group Tag Name").Value = SlcMultiCombo_GroupName.MyText
                        .Rows(.CurrentCellAddress.Y).Cells("Group").Value = Txt_GroupTag.Text
                        .Rows(.CurrentCellAddress.Y).Cells("TaxMethod_Id").Value = TaxMethod_Id

                        .Rows(.CurrentCellAddress.Y).Cells("Contract_Id").Value = SlcMultiCombo_Contract.MyId
                        .Rows(.CurrentCellAddress.Y).Cells("Contract #").Value = SlcMultiCombo_Contract.MyText
                        .Rows(.CurrentCellAddress.Y).Cells("tag_id").Value = Common.MyConvertToDecimal(SlcMultiCombo_Tag.MyId)
                        .Rows(.CurrentCellAddress.Y).Cells("tag").Value = SlcMultiCombo_Tag.MyText
                        ' The location ids go in as raw MyId values here, where the add branch
                        ' converts them to decimal.
                        .Rows(.CurrentCellAddress.Y).Cells("From Location #").Value = SlcMultiCombo_FromLocation.MyId
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.FromLocationD_Caption).Value = SlcMultiCombo_FromLocation.MyText
                        .Rows(.CurrentCellAddress.Y).Cells("To Location #").Value = SlcMultiCombo_ToLocation.MyId
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.ToLocationD_Caption).Value = SlcMultiCombo_ToLocation.MyText
                        ' The old item id has to be captured before Item # is overwritten on the
                        ' next line. The serial replacement below uses it to find the line's
                        ' previous serials.
                        Dim OldItem_Id As Object = .Rows(.CurrentCellAddress.Y).Cells("Item #").Value
                        .Rows(.CurrentCellAddress.Y).Cells("Item #").Value = SlcMultiCombo_Item.MyId
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.Barcode_Caption).Value = Txt_Barcode.Text
                        .Rows(.CurrentCellAddress.Y).Cells("Item / Product Name").Value = SlcMultiCombo_Item.MyText
                        If SourceForm.Serialized_Inventory_Compact = 0 Then
                            If Chk_Serial.Checked = True Then
                                .Rows(.CurrentCellAddress.Y).Cells("Print" & vbCrLf & SourceForm.SerialNumber_Caption).Value = "X"
                            Else
                                .Rows(.CurrentCellAddress.Y).Cells("Print" & vbCrLf & SourceForm.SerialNumber_Caption).Value = ""
                            End If
                            If Chk_Attrib1.Checked = True Then
                                .Rows(.CurrentCellAddress.Y).Cells("Print" & vbCrLf & SourceForm.Attrib1_Caption).Value = "X"
                            Else
                                .Rows(.CurrentCellAddress.Y).Cells("Print" & vbCrLf & SourceForm.Attrib1_Caption).Value = ""
                            End If
                            If Chk_Attrib2.Checked = True Then
                                .Rows(.CurrentCellAddress.Y).Cells("Print" & vbCrLf & SourceForm.Attrib2_Caption).Value = "X"
                            Else
                                .Rows(.CurrentCellAddress.Y).Cells("Print" & vbCrLf & SourceForm.Attrib2_Caption).Value = ""
                            End If
                            If Chk_Attrib3.Checked = True Then
                                .Rows(.CurrentCellAddress.Y).Cells("Print" & vbCrLf & SourceForm.Attrib3_Caption).Value = "X"
                            Else
                                .Rows(.CurrentCellAddress.Y).Cells("Print" & vbCrLf & SourceForm.Attrib3_Caption).Value = ""
                            End If
                            If Chk_Attrib4.Checked = True Then
                                .Rows(.CurrentCellAddress.Y).Cells("Print" & vbCrLf & SourceForm.Attrib4_Caption).Value = "X"
                            Else
                                .Rows(.CurrentCellAddress.Y).Cells("Print" & vbCrLf & SourceForm.Attrib4_Caption).Value = ""
                            End If
                            If Chk_Attrib5.Checked = True Then
                                .Rows(.CurrentCellAddress.Y).Cells("Print" & vbCrLf & SourceForm.Attrib5_Caption).Value = "X"
                            Else
                                .Rows(.CurrentCellAddress.Y).Cells("Print" & vbCrLf & SourceForm.Attrib5_Caption).Value = ""
                            End If
                            ' The non-compact serial and attribute cells are filled exactly as in
                            ' the add branch, with the same "X" print marks above.
                            .Rows(.CurrentCellAddress.Y).Cells(SourceForm.SerialNumber_Caption).Value = SlcMultiCombo_Serial.MyText
                            ' The expiry date uses the same "MMM dd, yyyy" text format as the add
                            ' branch, so both branches leave matching values in the Attrib1
                            ' column.
                            .Rows(.CurrentCellAddress.Y).Cells(SourceForm.Attrib1_Caption).Value = DateTime.Parse(Dt_Expiry.Value).ToString("MMM dd, yyyy")
                            .Rows(.CurrentCellAddress.Y).Cells(SourceForm.Attrib2_Caption).Value = Cmb_Attrib2.Text
                            .Rows(.CurrentCellAddress.Y).Cells(SourceForm.Attrib3_Caption).Value = Cmb_Attrib3.Text
                            .Rows(.CurrentCellAddress.Y).Cells(SourceForm.Attrib4_Caption).Value = Cmb_Attrib4.Text
                            .Rows(.CurrentCellAddress.Y).Cells(SourceForm.Attrib5_Caption).Value = Cmb_Attrib5.Text
                        Else
                            If SourceForm.Serialized_Inventory_Compact = 1 Then
                                ' Serials are replaced only when Cmb_QtyIMEI has index 1 selected.
                                ' Serial rows are matched against the item id the line had
                                ' before this edit, captured above. Rows in SourceForm.Grd_Serial
                                ' are matched on "Item #" alone.
                                If Cmb_QtyIMEI.SelectedIndex = 1 Then
                                    ' The loop walks backwards because RemoveAt shifts later rows
                                    ' up. A forward loop would skip the row that follows each
                                    ' removed one.
                                    For ictr = SourceForm.Grd_Serial.Rows.Count - 1 To 0 Step -1
                                        ' Every serial row whose Item # equals the old item id is
                                        ' removed, whichever line it was added for.
                                        If SourceForm.Grd_Serial.Rows(ictr).Cells("Item #").Value = OldItem_Id Then
                                            SourceForm.Grd_Serial.Rows.RemoveAt(ictr)
                                        End If
                                    Next
                                    ' After the old rows are cleared, each row of this dialog's
                                    ' serial grid is appended under the new item id. A changed
                                    ' item therefore moves its serials to the new key.
                                    For ictr = 0 To Grd_Serial.Rows.Count - 1
                                        SourceForm.Grd_Serial.Rows.Add()
                                        SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Cells("Item #").Value = SlcMultiCombo_Item.MyId
                                        SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Cells(SourceForm.SerialNumber_Caption).Value = Grd_Serial.Rows(ictr).Cells(SourceForm.SerialNumber_Caption).Value
                                        SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Cells(SourceForm.Attrib1_Caption).Value = Grd_Serial.Rows(ictr).Cells(SourceForm.Attrib1_Caption).Value
                                        SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Cells(SourceForm.Attrib2_Caption).Value = Grd_Serial.Rows(ictr).Cells(SourceForm.Attrib2_Caption).Value
                                        SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Cells(SourceForm.Attrib3_Caption).Value = Grd_Serial.Rows(ictr).Cells(SourceForm.Attrib3_Caption).Value
                                        SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Cells(SourceForm.Attrib4_Caption).Value = Grd_Serial.Rows(ictr).Cells(SourceForm.Attrib4_Caption).Value
                                        SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Cells(SourceForm.Attrib5_Caption).Value = Grd_Serial.Rows(ictr).Cells(SourceForm.Attrib5_Caption).Value
                                        ' Unlike the add branch, which marks every copied serial
                                        ' as Inserted, this copies each row's own Edit_Status and
                                        ' Visible flag from the local grid.
                                        SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Cells("Edit_Status").Value = Grd_Serial.Rows(ictr).Cells("Edit_Status").Value
                                        SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Visible = Grd_Serial.Rows(ictr).Visible
                                    Next
                                End If
                            End If
                        End If
                        ' From here on, the same column set as the add branch is written to the
                        ' current row.
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.Qty_Caption & " in Hand").Value = Common.MyConvertToDecimal(Txt_BalQtyC.Text)
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.Qty2_Caption).Value = Txt_Qty2.Text
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.Qty3_Caption).Value = Txt_Qty3.Text
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.Qty4_Caption).Value = Txt_Qty4.Text
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.Qty_Caption).Value = Txt_Qty.Text
                        .Rows(.CurrentCellAddress.Y).Cells("QtyUnit_id").Value = Cmb_Units.SelectedValue
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.Qty_Caption & " Unit").Value = Cmb_Units.Text
                        ' Total Qty is computed the same way as in the add branch, from
                        ' Txt_LineTotalAfterQty4 with SourceForm.Decimals.
                        .Rows(.CurrentCellAddress.Y).Cells("Total Qty").Value = Common.MyConvertToCurrency_X(Txt_LineTotalAfterQty4.Text, SourceForm.Decimals)
                        If SourceForm.Wastage_Visible = 1 And SourceForm.Wastage_Editable = 0 And SourceForm.Job_Visible = 1 Then
                            .Rows(.CurrentCellAddress.Y).Cells("Against " & SourceForm.Qty_Caption).Value = Txt_AgainstQty.Text
                            .Rows(.CurrentCellAddress.Y).Cells("AgainstQtyUnit_id").Value = Cmb_UnitAgainstQty.SelectedValue
                            .Rows(.CurrentCellAddress.Y).Cells("Against " & SourceForm.Qty_Caption & " Unit").Value = Cmb_UnitAgainstQty.Text
                            .Rows(.CurrentCellAddress.Y).Cells("Wastage " & SourceForm.Qty_Caption).Value = Txt_WastageQty.Text
                            .Rows(.CurrentCellAddress.Y).Cells("WastageQtyUnit_id").Value = Txt_UnitWastage.Tag
                            .Rows(.CurrentCellAddress.Y).Cells("Wastage " & SourceForm.Qty_Caption & " Unit").Value = Txt_UnitWastage.Text
                            .Rows(.CurrentCellAddress.Y).Cells("Wastage %").Value = Txt_WastagePercent.Text
                        ElseIf SourceForm.Wastage_Visible = 1 And SourceForm.Wastage_Editable = 1 And SourceForm.Job_Visible = 1 Then
                            .Rows(.CurrentCellAddress.Y).Cells("Against " & SourceForm.Qty_Caption).Value = Txt_AgainstQtyEditable.Text
                            .Rows(.CurrentCellAddress.Y).Cells("AgainstQtyUnit_id").Value = Txt_UnitAgainstQtyEditable.Tag
                            .Rows(.CurrentCellAddress.Y).Cells("Against " & SourceForm.Qty_Caption & " Unit").Value = Txt_UnitAgainstQtyEditable.Text
                            .Rows(.CurrentCellAddress.Y).Cells("Raise " & SourceForm.Qty_Caption).Value = Txt_RaiseQtyEditable.Text
                            .Rows(.CurrentCellAddress.Y).Cells("RaiseQtyUnit_id").Value = Cmb_UnitRaiseEditable.SelectedValue
                            .Rows(.CurrentCellAddress.Y).Cells("Raise " & SourceForm.Qty_Caption & " Unit").Value = Cmb_UnitRaiseEditable.Text
                            .Rows(.CurrentCellAddress.Y).Cells("Raise %").Value = Txt_RaisePercentEditable.Text
                            .Rows(.CurrentCellAddress.Y).Cells("Wastage " & SourceForm.Qty_Caption).Value = Txt_WastageQtyEditable.Text
                            .Rows(.CurrentCellAddress.Y).Cells("WastageQtyUnit_id").Value = Cmb_UnitWastageEditable.SelectedValue
                            .Rows(.CurrentCellAddress.Y).Cells("Wastage " & SourceForm.Qty_Caption & " Unit").Value = Cmb_UnitWastageEditable.Text
                            .Rows(.CurrentCellAddress.Y).Cells("Wastage %").Value = Txt_WastagePercentEditable.Text
                            .Rows(.CurrentCellAddress.Y).Cells("Total Qty.").Value = Txt_TotalQtyEditable.Text
                            .Rows(.CurrentCellAddress.Y).Cells("TotalQtyUnit_id").Value = Txt_UnitTotalQtyEditable.Tag
                            .Rows(.CurrentCellAddress.Y).Cells("Total Qty. Unit").Value = Txt_UnitTotalQtyEditable.Text

                        End If
                        ' This branch leaves the "Add Qty / Deduct Value" and QtyIMEI_Id cells as
                        ' they were, so those two keep the values written when the line was added.
                        .Rows(.CurrentCellAddress.Y).Cells("CurrencyRate_id").Value = SourceForm.Cmb_Currency.SelectedValue
                        .Rows(.CurrentCellAddress.Y).Cells("Curr.").Value = SourceForm.Cmb_Currency.Text
                        ' The retail price follows the add-branch rule: Txt_RateMax only when both
                        ' the rate and saving columns are visible, otherwise 0.
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.RetailPrice_Caption).Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.SavingColumn_Visible = 1, Txt_RateMax.Text, 0)
                        Dim idt As Frm_SaleTaxInvoice4.iDetail
                        ' In edit mode the minimum rate is refreshed from Item_Detail for the
                        ' chosen item, serial, attributes and unit, instead of being copied from
                        ' Txt_MinRateC as in the add branch.
                        idt = SourceForm.Item_Detail(SourceForm, SourceForm.Item_VoucherTypeId, Common.MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId), "", SlcMultiCombo_Item.MyId, SlcMultiCombo_Serial.MyText, Dt_Expiry.Value, Cmb_Attrib2.Text, Cmb_Attrib3.Text, Cmb_Attrib4.Text, Cmb_Attrib5.Text, SourceForm.Cmb_Company.SelectedValue, SourceForm.Cmb_FiscalYear.SelectedValue, Cmb_Units.SelectedValue, 0)
                        ' The minimum-rate warning earlier compared against Txt_MinRateC. The
                        ' value stored here comes from this lookup instead, so the two can differ.
                        .Rows(.CurrentCellAddress.Y).Cells("Min. Rate").Value = idt.MinSelling_price
                        ' The rate and its unit follow the add-branch rules. The saving,
                        ' discount-on-rate, carry and zakat cells after them do the same.
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.DiscPrice_Caption).Value = IIf(SourceForm.RateColumnVisible = 1, Txt_Rate.Text, 0)
                        .Rows(.CurrentCellAddress.Y).Cells("RateUnit_id(C)").Value = Cmb_UnitRate.SelectedValue
                        .Rows(.CurrentCellAddress.Y).Cells("Rate Unit" & vbCrLf & "(C)").Value = Cmb_UnitRate.Text
                        .Rows(.CurrentCellAddress.Y).Cells("Saving" & vbCrLf & "(C)").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.SavingColumn_Visible = 1, Txt_Saving.Text, 0)
                        .Rows(.CurrentCellAddress.Y).Cells("Disc. On " & vbCrLf & SourceForm.DiscPrice_Caption).Value = Common.MyConvertToDecimal(Txt_DiscOnRate.Text)
                        .Rows(.CurrentCellAddress.Y).Cells("DiscRateUnit_id").Value = Cmb_DiscOnRate.SelectedValue
                        .Rows(.CurrentCellAddress.Y).Cells("Unit Disc. On " & vbCrLf & SourceForm.DiscPrice_Caption).Value = Cmb_DiscOnRate.Text
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.Carry_Caption).Value = Common.MyConvertToDecimal(Txt_Carry.Text)
                        .Rows(.CurrentCellAddress.Y).Cells("Carry_UnitId").Value = Cmb_UnitCarry.SelectedValue
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.Carry_Caption & " Unit").Value = Cmb_UnitCarry.Text
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.Zakat_Caption).Value = Common.MyConvertToDecimal(Txt_Zakat.Text)
                        .Rows(.CurrentCellAddress.Y).Cells("zakat_unitid").Value = Cmb_UnitZakat.SelectedValue
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.Zakat_Caption & " Unit").Value = Cmb_UnitZakat.Text
                        ' The offer, discount, tax and WHT columns use the same visibility rules
                        ' as in the add branch, so a hidden feature writes 0 on edit too.
                        .Rows(.CurrentCellAddress.Y).Cells("Trade Offer").Value = IIf((SourceForm.RateColumnVisible = 1) And SourceForm.TO_Active = 1, Txt_TradeOffer.Text, 0)
                        .Rows(.CurrentCellAddress.Y).Cells("Dist. Disc.").Value = IIf((SourceForm.RateColumnVisible = 1) And SourceForm.distdisc_Active = 1, Txt_DistDisc.Text, 0)
                        .Rows(.CurrentCellAddress.Y).Cells("Sole Disc.").Value = IIf((SourceForm.RateColumnVisible = 1) And SourceForm.soledisc_Active = 1, Txt_SoleDisc.Text, 0)
                        .Rows(.CurrentCellAddress.Y).Cells("Disc.%").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.Discount_Visible = 1, Txt_DiscPercent.Text, 0)
                        .Rows(.CurrentCellAddress.Y).Cells("Disc. Value").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.Discount_Visible = 1, Txt_DiscValue.Text, 0)
                        .Rows(.CurrentCellAddress.Y).Cells("Disc2.%").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.Discount2_Visible = 1, Txt_Disc2Percent.Text, 0)
                        .Rows(.CurrentCellAddress.Y).Cells("Disc2. Value").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.Discount2_Visible = 1, Txt_Disc2Value.Text, 0)
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.Tax_Caption & " %").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.TaxColumnVisible = 1, Txt_TaxPercent.Text, 0)
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.Tax_Caption & " Value").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.TaxColumnVisible = 1, Txt_TaxValue.Text, 0)
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.Tax_Caption & " / Weight").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.TaxPerWeight_Visible = 1, Txt_TaxByWeightValue.Text, 0)
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.Tax_Caption & " / Count").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.TaxPerCount_Visible = 1, Txt_TaxByCountValue.Text, 0)
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.Tax2_Caption & " %").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.Tax2_visible = 1, Txt_Tax2Percent.Text, 0)
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.Tax2_Caption & " Value").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.Tax2_visible = 1, Txt_Tax2Value.Text, 0)
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.WHT1_Caption & " %").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.WHT1_visible = 1, Txt_Wht1Percent.Text, 0)
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.WHT1_Caption & " Value").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.WHT1_visible = 1, Txt_Wht1Value.Text, 0)
                        ' AmountMax is refreshed from this dialog's LineTotalBeforeDiscountMax,
                        ' without the exchange-rate conversion.
                        .Rows(.CurrentCellAddress.Y).Cells("AmountMax").Value = LineTotalBeforeDiscountMax
                        ' Forex amount is per unit of Qty2. For example, a line total of 1,200
                        ' with Qty2 = 4 stores 300. Qty2 cannot be 0 here because of the earlier
                        ' check.
                        If SourceForm.Qty2_Visible = 1 Then
                            .Rows(.CurrentCellAddress.Y).Cells("Amount" & vbCrLf & "(Forex)").Value = Common.MyConvertToDecimal(Txt_LineTotalAfterWHT.Text) / Common.MyConvertToDecimal(Txt_Qty2.Text)
                        End If
                        ' Amount uses the same exchange-rate product as the add branch, so
                        ' re-saving a line after the invoice rate changes updates its stored
                        ' amount.
                        .Rows(.CurrentCellAddress.Y).Cells("Amount").Value = Common.MyConvertToDecimal(Txt_LineTotalAfterWHT.Text) * Common.MyConvertToDecimal(SourceForm.Txt_ExchangeRate.Text)
                        ' The linked detail id, sequence, type and qty type are refreshed as in
                        ' the add branch.
                        .Rows(.CurrentCellAddress.Y).Cells("DC").Value = Common.MyConvertToDecimal(Txt_DcdId.Text)
                        .Rows(.CurrentCellAddress.Y).Cells("S.No.").Value = Txt_Seq.Text
                        .Rows(.CurrentCellAddress.Y).Cells("Type").Value = Cmb_TransType.Text
                        .Rows(.CurrentCellAddress.Y).Cells("Qty. Type").Value = Cmb_QtyType.Text
                        Application.DoEvents()
                        ' The weight is rebuilt from the current qty and unit weight, the same
                        ' single product as in the add branch.
                        Dim totWeight2 As Decimal = 0
                        Dim UM_ID As Object
                        UM_ID = Common.UnitEqualTo(SlcMultiCombo_Item.MyId, Cmb_Units.SelectedValue)
                        totWeight2 += Common.MyConvertToDecimal(Txt_Qty.Text) * Common.MyConvertToDecimal(Txt_Weight.Text)
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.Weight_Caption).Value = Common.MyConvertToCurrency_X(totWeight2, SourceForm.Decimals)
                        ' The remark columns follow the same visibility rule: box text when shown,
                        ' an empty string when hidden.
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.LineRemark_Caption).Value = IIf(SourceForm.LineRemarks_Visible = 1, Txt_LineRemarks.Text, "")

                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.LineRemark2_Caption).Value = IIf(SourceForm.LineRemarks2_Visible = 1, Txt_LineRemarks2.Text, "")
                        .Rows(.CurrentCellAddress.Y).Cells(SourceForm.LineRemark3_Caption).Value = IIf(SourceForm.LineRemarks3_Visible = 1, Txt_LineRemarks3.Text, "")

                        ' Commission, shipment, GST on shipment and IBFT cells are overwritten
                        ' with the current box text, as in the add branch.
                        .Rows(.CurrentCellAddress.Y).Cells("Comm.%").Value = Txt_CommPercent.Text
                        .Rows(.CurrentCellAddress.Y).Cells("Comm. Value").Value = Txt_CommValue.Text
                        .Rows(.CurrentCellAddress.Y).Cells("Total after Comm.").Value = Txt_LineTotalAfterComm.Text
                        .Rows(.CurrentCellAddress.Y).Cells("Shp/Chg").Value = Txt_Shipment.Text
                        .Rows(.CurrentCellAddress.Y).Cells("GST/Shp %").Value = Txt_GstOnShipmentPercent.Text
                        .Rows(.CurrentCellAddress.Y).Cells("GST/Shp Value").Value = Txt_GstOnShipmentValue.Text
                        .Rows(.CurrentCellAddress.Y).Cells("Total After GST/Shp.").Value = Txt_LineTotalAfterGstOnShipment.Text
                        .Rows(.CurrentCellAddress.Y).Cells("IBFT %").Value = Txt_IbftPercent.Text
                        .Rows(.CurrentCellAddress.Y).Cells("IBFT Value").Value = Txt_IbftValue.Text
                        .Rows(.CurrentCellAddress.Y).Cells("Total after IBFT.").Value = Txt_LineTotalAfterIbft.Text

                        ' The last rate and date are refreshed from this dialog's boxes.
                        .Rows(.CurrentCellAddress.Y).Cells("Last Rate").Value = Txt_LastRate.Text
                        .Rows(.CurrentCellAddress.Y).Cells("Last Date").Value = Txt_LastRateDate.Text

                        ' Edited tells the invoice save to update this existing detail row.
                        .Rows(.CurrentCellAddress.Y).Cells("Edit_Status").Value = Detail_EditStatus.Edited

                        Application.DoEvents()

                        ' When an edited row exists, RowCount is above zero, so the row is
                        ' reselected and focus moves to its item name cell.
                        If .RowCount > 0 Then
                            .Rows(.CurrentCellAddress.Y).Selected = True
                            ' The new current cell is in the same row, so CurrentCellAddress.Y
                            ' does not change, and the row stays selected for the user.
                            .CurrentCell = .Rows(.CurrentCellAddress.Y).Cells("Item / Product Name")
                        End If
                    End With
            End Select
            ' Update_net runs before the optional direct save, so the save sees the grid after
            ' this line's change.
            Application.DoEvents()
            SourceForm.Update_net()
            ' Form.Update makes the parent repaint its invalidated areas at once, so the refreshed
            ' totals appear before any direct save starts.
            SourceForm.Update()
            ' With direct save on, SourceForm is left with AddorEdit set to "Edit" after this
            ' call, for new lines as well.
            If SourceForm.SaveDirect_Id = 1 Then
                SourceForm.AddorEdit = "Edit"
                Dim ih As Object = Nothing
                ' Nothing after this call checks its outcome. Unless it throws, the function goes
                ' on to the sale-rate update and returns True.
                SourceForm.save_saletax(False, True, ih)
            End If
            ' The sale rate is written to items_unit for the unit chosen in Cmb_UnitSaleRate. This
            ' runs for both add and edit, and only after the grid update and any direct save.
            If SourceForm.SaleRate_Visible = 1 Then
                ' The typed sale rate is converted to decimal and the unit id from
                ' Cmb_UnitSaleRate is joined into the SQL text, so only the items_unit row with
                ' that itemunit_id changes.
                Common.ExecuteQuery("update items_unit set discounted_price=" & Common.MyConvertToDecimal(Txt_SaleRate.Text) & " where itemunit_id=" & Cmb_UnitSaleRate.SelectedValue)
            End If
            ' True is reached only when no check rejected the line and the user answered Yes to
            ' every prompt.
            SavetoMasterGrid = True
        End If
    End Function

End Class
