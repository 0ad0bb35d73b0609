' Refreshes the invoice form's customer-dependent parts after a customer is picked: memo, previous
' balance, credit limit, the percent-to-add option with repriced grid lines, and the aging summary
' and detail grids. Show_PartyLedger and show_partyBalance each run a stored procedure with the
' insert-into-temp-table flag set to 1, then read tmp_accledger or tmp_acctrialclosingbalonly
' filtered by CurrentUser_Id. So the procedure call must come before the read. Count chains
' show_partyBalance into SetLabelText, which copies the balance label into Txt_PreviousBal on the
' control's owning thread. Every customer lookup keys on SlcMultiCombo_Customer.MyId converted to
' a decimal.
Imports System.Data.DataTable
Imports MySql.Data.MySqlClient
Imports System.Math
Imports System.Threading
Imports System.Windows
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports ThoughtWorks.QRCode.Codec
Imports ThoughtWorks.QRCode.Codec.Data
Imports ThoughtWorks.QRCode.Codec.Util

Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns at once when AddorEdit is empty. Otherwise each block runs only when its *_Visible
    ''' flag is 1 and issues its own query against the customers table for the selected id.
    ''' </summary>
    Private Sub doAfterSelectingCustomer()
        If AddorEdit = "" Then Return
        If memo_visible = 1 Then
            Dim dsPartyMemo As DataSet
            ' Both a missing customer row and a null or empty memo end with an empty
            ' Txt_CustomerMemo, as do the Else branches below. Rows(0)(0) on the next lines is the
            ' memo column, because it is the only column selected.
            dsPartyMemo = MyDataSet("select memo from customers where customer_id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId), "Customers")
            If dsPartyMemo.Tables(0).Rows.Count > 0 Then
                If Not TypeOf dsPartyMemo.Tables(0).Rows(0)("memo") Is DBNull Then
                    If dsPartyMemo.Tables(0).Rows(0)("memo") <> "" Then
                        Me.Txt_CustomerMemo.Text = dsPartyMemo.Tables(0).Rows(0)(0)
                    Else
                        Me.Txt_CustomerMemo.Text = ""
                    End If
                Else
                    Me.Txt_CustomerMemo.Text = ""
                End If
            Else
                Txt_CustomerMemo.Text = ""
            End If
        Else
            Txt_CustomerMemo.Text = ""
        End If

        ' The box is reset to 0 before Update_PreviousBalance runs, so it never keeps the previous
        ' customer's figure while that routine works.
        Me.Txt_PreviousBal.Text = 0
        Call Update_PreviousBalance()

        If CreditLimit_Visible = 1 Then
            Dim ds1 As DataSet
            ds1 = MyDataSet("select Credit_Limit from customers where customer_id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId), "Customers")
            ' When no customer row comes back, neither Txt_CreditLimit nor CreditLimit is touched,
            ' so both keep their earlier values. When the flag is off, CreditLimit is forced to 0.
            If ds1.Tables(0).Rows.Count > 0 Then
                Me.Txt_CreditLimit.Text = MyConvertToCurrency_X(CDec(ds1.Tables(0).Rows(0)(0)), Decimals)
                CreditLimit = CDec(ds1.Tables(0).Rows(0)(0))
            End If
        Else
            CreditLimit = 0
        End If

        If PercentToAdd_Visible = 1 Then
            Dim ds2 As DataSet
            ds2 = MyDataSet("select PercentToAdd_Id from customers where customer_id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId), "customers")
            If ds2.Tables(0).Rows.Count > 0 Then
                Dim PerId As Object
                PerId = ds2.Tables(0).Rows(0)(0)
                ' PerId is an Object compared with integers 0 to 7, each selecting the matching
                ' option button. Any other value leaves the option buttons as they were.
                If PerId = 0 Then
                    Me.Opt_PercentToAdd0.Checked = True
                ElseIf PerId = 1 Then
                    Me.Opt_PercentToAdd1.Checked = True
                ElseIf PerId = 2 Then
                    Me.Opt_PercentToAdd2.Checked = True
                ElseIf PerId = 3 Then
                    Me.Opt_PercentToAdd3.Checked = True
                ElseIf PerId = 4 Then
                    Me.Opt_PercentToAdd4.Checked = True
                ElseIf PerId = 5 Then
                    Me.Opt_PercentToAdd5.Checked = True
                ElseIf PerId = 6 Then
                    Me.Opt_PercentToAdd6.Checked = True
                ElseIf PerId = 7 Then
                    Me.Opt_PercentToAdd7.Checked = True
                End If
            End If

            ' Every visible grid line is repriced for the newly chosen customer. Hidden rows are
            ' skipped and keep their old discounted price.
            If Grd_SaleTax.RowCount > 0 Then
                Dim K As Integer
                Dim V As Object
                ' Inline_Editing is saved in K, held at 0 for the whole loop and restored
                ' afterwards, so any code that reads it during repricing sees 0.
                K = Inline_Editing
                Inline_Editing = 0
                For R = 0 To Grd_SaleTax.RowCount - 1
                    If Grd_SaleTax.Rows(R).Visible Then
                        ' The current cell moves to row R's discounted-price cell before
                        ' Item_Detail, which receives the form, and Calc_Amount run. Keep this
                        ' order if either routine works from the current row.
                        Grd_SaleTax.CurrentCell = Grd_SaleTax.Rows(R).Cells(DiscPrice_Caption)
                        V = Item_Detail(Me, _
                                                Item_VoucherTypeId, _
                                                CLng(MyConvertToDecimal(SlcMultiCombo_Customer.MyId)), _
                                                "", _
                                                Grd_SaleTax.Rows(R).Cells("Item #").Value, _
                                                "", _
                                                CDate("01/01/1901"), _
                                                "", _
                                                "", _
                                                "", _
                                                "", _
                                                Cmb_Company.SelectedValue, _
                                                Cmb_FiscalYear.SelectedValue, _
                                                MyConvertToDecimal(Grd_SaleTax.Rows(R).Cells("RateUnit_id(C)").Value), _
                                                0)
                        ' The stored price is the per-unit discounted price scaled by the unit
                        ' ratio. For example, discounted_price 50 with UnitRateEqualTo 12 gives
                        ' 600, formatted to Decimals places.
                        Grd_SaleTax.Rows(R).Cells(DiscPrice_Caption).Value = MyConvertToCurrency_X(V.discounted_price * V.UnitRateEqualTo, Decimals)
                        Call Calc_Amount()
                    End If
                Next
                Inline_Editing = K
            End If
        End If

        If Aging_Visible = 1 Then
            ' Update_Aging runs first. Both queries below then read whatever tmp_accledger_aging
            ' holds for CurrentUser_Id and this customer at that moment.
            Call Update_Aging()

            Grd_PartyAgingSummary.RowCount = 0
            Dim ds2 As DataSet
            ' Inner query: each voucher with open_Amount > 0 gets Bal = Open_Amount -
            ' Settled_Amount and DaysPassed = DATEDIFF(now(), Due_Date). MySQL counts this as
            ' today minus due date, so a not-yet-due voucher gives a negative number and lands in
            ' Zero_30. Rows with Bal = 0 are dropped, and each remaining Bal falls into exactly
            ' one bucket. For example, 1000 open, 400 settled and due 40 days ago puts 600 in
            ' 31_45. The outer SUMs have no GROUP BY, so one row always comes back.
            ds2 = MyDataSet("select sum(bal) as Bal, " & _
                            "sum(Zero_30) as Zero_30," & _
                            "sum(31_45) as 31_45," & _
                            "sum(46_60) as 46_60, " & _
                            "sum(61_90) as 61_90," & _
                            "sum(91_120) as 91_120, " & _
                            "sum(121_240) as 121_240, " & _
                            "sum(241_365) as 241_365, " & _
                            "sum(366_Above) as 366_Above " & _
                            "from (select  " & _
                            "if(DaysPassed<=30,Bal,0) as Zero_30 ," & _
                            "if(DaysPassed>=31 and DaysPassed<=45,Bal,0) as 31_45 ," & _
                            "if(DaysPassed>=46 and DaysPassed<=60,Bal,0) as 46_60 ," & _
                            "if(DaysPassed>=61 and DaysPassed<=90,Bal,0) as 61_90 ," & _
                            "if(DaysPassed>=91 and DaysPassed<=120,Bal,0) as 91_120 ," & _
                            "if(DaysPassed>=121 and DaysPassed<=240,Bal,0) as 121_240 ," & _
                            "if(DaysPassed>=241 and DaysPassed<=365,Bal,0) as 241_365," & _
                            "if(DaysPassed>=366 ,Bal,0) as 366_Above ," & _
                            "ifnull(Bal,0) as Bal" & _
                            "   from (" & _
                            " SELECT Dated, vno, Due_Date, Open_Amount, Settled_Amount, vouchertype_name," & _
                            "(Open_Amount-Settled_Amount) as Bal ," & _
                            "DateDiff(now(),Due_Date) as DaysPassed " & _
                            " FROM   tmp_accledger_aging INNER JOIN customers ON tmp_accledger_aging.coa_id=customers.customer_coaid" & _
                            " INNER JOIN vouchertype ON tmp_accledger_aging.Vouchertype_Id=vouchertype.vouchertype_id " & _
                            " WHERE user_id= " & CurrentUser_Id & " and customers.customer_id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId) & " and open_Amount>0 " & _
                            "ORDER BY tmp_accledger_aging.Due_Date, tmp_accledger_aging.Dated " & _
                            ") as table_1 where Bal<>0)" & _
                            " as table_2 ", "table_2")
            Dim RowNo As Integer
            ' With no matching vouchers the single summary row holds NULL in every sum. The DBNull
            ' checks then show 0 in each column, so the summary grid still gets one row.
            For RowNo = 0 To ds2.Tables(0).Rows.Count - 1
                With ds2.Tables(0).Rows(RowNo)
                    Dim Idx As Integer = 0
                    Dim Grd As DataGridView = Grd_PartyAgingSummary
                    Dim row As New DataGridViewRow()
                    row.CreateCells(Grd)

                    row.Cells(Grd.Columns("Total Balance").Index).Value = MyConvertToCurrency_X(IIf(TypeOf (.Item("Bal")) Is DBNull, 0, .Item("Bal")), 0)
                    row.Cells(Grd.Columns("1~30 Days").Index).Value = MyConvertToCurrency_X(IIf(TypeOf (.Item("Zero_30")) Is DBNull, 0, .Item("Zero_30")), 0)
                    row.Cells(Grd.Columns("31~45 Days").Index).Value = MyConvertToCurrency_X(IIf(TypeOf (.Item("31_45")) Is DBNull, 0, .Item("31_45")), 0)
                    row.Cells(Grd.Columns("46~60 Days").Index).Value = MyConvertToCurrency_X(IIf(TypeOf (.Item("46_60")) Is DBNull, 0, .Item("46_60")), 0)
                    row.Cells(Grd.Columns("61~90 Days").Index).Value = MyConvertToCurrency_X(IIf(TypeOf (.Item("61_90")) Is DBNull, 0, .Item("61_90")), 0)
                    row.Cells(Grd.Columns("91~120 Days").Index).Value = MyConvertToCurrency_X(IIf(TypeOf (.Item("91_120")) Is DBNull, 0, .Item("91_120")), 0)
                    row.Cells(Grd.Columns("121~240 Days").Index).Value = MyConvertToCurrency_X(IIf(TypeOf (.Item("121_240")) Is DBNull, 0, .Item("121_240")), 0)
                    row.Cells(Grd.Columns("241~365 Days").Index).Value = MyConvertToCurrency_X(IIf(TypeOf (.Item("241_365")) Is DBNull, 0, .Item("241_365")), 0)
                    row.Cells(Grd.Columns(">365 Days").Index).Value = MyConvertToCurrency_X(IIf(TypeOf (.Item("366_Above")) Is DBNull, 0, .Item("366_Above")), 0)
                    Grd.Rows.Add(row)
                End With
            Next

            Grd_PartyAgingDetail.RowCount = 0
            ' Same bucket rules as the summary query, but one row per voucher with Bal <> 0,
            ' ordered by due date and then document date.
            ds2 = MyDataSet("select * ,if(DaysPassed<=30,Bal,0) as Zero_30 ," & _
                            "if(DaysPassed>=31 and DaysPassed<=45,Bal,0) as 31_45 ," & _
                            "if(DaysPassed>=46 and DaysPassed<=60,Bal,0) as 46_60 ," & _
                            "if(DaysPassed>=61 and DaysPassed<=90,Bal,0) as 61_90 ," & _
                            "if(DaysPassed>=91 and DaysPassed<=120,Bal,0) as 91_120 ," & _
                            "if(DaysPassed>=121 and DaysPassed<=240,Bal,0) as 121_240 ," & _
                            "if(DaysPassed>=241 and DaysPassed<=365,Bal,0) as 241_365," & _
                            "if(DaysPassed>=366 ,Bal,0) as 366_Above " & _
                            " from (SELECT Dated, vno, Due_Date, Open_Amount, Settled_Amount, vouchertype_name," & _
                            "(Open_Amount-Settled_Amount) as Bal ," & _
                            "DateDiff(now(),Due_Date) as DaysPassed " & _
                            " FROM   tmp_accledger_aging INNER JOIN customers ON tmp_accledger_aging.coa_id=customers.customer_coaid" & _
                            " INNER JOIN vouchertype ON tmp_accledger_aging.Vouchertype_Id=vouchertype.vouchertype_id " & _
                            " WHERE user_id= " & CurrentUser_Id & " and customers.customer_id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId) & " and open_Amount>0 " & _
                            "ORDER BY tmp_accledger_aging.Due_Date, tmp_accledger_aging.Dated ) as table_1 where Bal<>0 ", "table_1")
            For RowNo = 0 To ds2.Tables(0).Rows.Count - 1
                With ds2.Tables(0).Rows(RowNo)
                    Dim Idx As Integer = 0
                    Dim Grd As DataGridView = Grd_PartyAgingDetail
                    Dim row As New DataGridViewRow()
                    row.CreateCells(Grd)

                    row.Cells(Grd.Columns("Doc. Type").Index).Value = .Item("vouchertype_name")
                    row.Cells(Grd.Columns("#").Index).Value = .Item("vno")
                    ' Due_Date is parsed from the row value and shown in a fixed month-day-year
                    ' form, for example "Mar 05, 2021". Bucket cells use 0 decimals, like the
                    ' summary.
                    row.Cells(Grd.Columns("Due Date").Index).Value = Date.Parse(.Item("Due_Date")).ToString("MMM dd, yyyy")
                    row.Cells(Grd.Columns("1~30 Days").Index).Value = MyConvertToCurrency_X(CDec(.Item("Zero_30")), 0)
                    row.Cells(Grd.Columns("31~45 Days").Index).Value = MyConvertToCurrency_X(CDec(.Item("31_45")), 0)
                    row.Cells(Grd.Columns("46~60 Days").Index).Value = MyConvertToCurrency_X(CDec(.Item("46_60")), 0)
                    row.Cells(Grd.Columns("61~90 Days").Index).Value = MyConvertToCurrency_X(CDec(.Item("61_90")), 0)
                    row.Cells(Grd.Columns("91~120 Days").Index).Value = MyConvertToCurrency_X(CDec(.Item("91_120")), 0)
                    row.Cells(Grd.Columns("121~240 Days").Index).Value = MyConvertToCurrency_X(CDec(.Item("121_240")), 0)
                    row.Cells(Grd.Columns("241~365 Days").Index).Value = MyConvertToCurrency_X(CDec(.Item("241_365")), 0)
                    row.Cells(Grd.Columns(">365 Days").Index).Value = MyConvertToCurrency_X(CDec(.Item("366_Above")), 0)
                    Grd.Rows.Add(row)
                End With
            Next
        End If
    End Sub
    Private Sub SetLabelText(ByVal [text] As String)
        ' InvokeRequired required compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        ' If these threads are different, it returns true.
        If Me.Txt_PreviousBal.InvokeRequired Then
            ' Re-enters this same method through Invoke on the thread that owns Txt_PreviousBal.
            ' There InvokeRequired is false, so the Else branch sets the text. Invoke waits until
            ' that call finishes.
            Dim d As New Action(Of String)(AddressOf SetLabelText)
            Me.Txt_PreviousBal.Invoke(d, New Object() {[text]})
        Else
            Me.Txt_PreviousBal.Text = [text]
        End If
    End Sub
    ''' <summary>
    ''' Fetches the customer's closing balance up to the invoice date into Lbl_PartyBalance, then
    ''' copies that label text into Txt_PreviousBal via SetLabelText.
    ''' </summary>
    Private Sub Count()
        Call show_partyBalance(Lbl_PartyBalance, Dt_SaleTax.Value)
        Call SetLabelText(Lbl_PartyBalance.Text)
    End Sub
    ''' <summary>
    ''' Despite its name, TargetLabel is a DataGridView that receives the ledger rows. A customer id
    ''' of 0 empties it, sets Lbl_PartyBalance to "0.00" and runs no procedure.
    ''' </summary>
    Private Sub Show_PartyLedger(ByVal TargetLabel As DataGridView, ByVal UpTo As Date)
        If MyConvertToDecimal(SlcMultiCombo_Customer.MyId) = 0 Then
            TargetLabel.RowCount = 0
            Lbl_PartyBalance.Text = "0.00"
            Exit Sub
        End If
        Dim ds As DataSet
        ' Expects a customers row for the id. Its customer_coaid becomes the account passed to the
        ' ledger procedure.
        ds = MyDataSet("select customer_coaid from customers where customer_id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId), "customers")

        Dim mycmd As MySqlCommand
        mycmd = New MySqlCommand("proc_accLedger_Multicurrency_SingleAcc", conn)
        mycmd.CommandType = CommandType.StoredProcedure
        Dim Param_SlectedCoa_Id As Object = mycmd.Parameters.Add("v_coa_id", MySqlDbType.Text)
        Dim Param_DateFrom As Object = mycmd.Parameters.Add("v_dt_from", MySqlDbType.DateTime)
        Dim Param_DateTo As Object = mycmd.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
        Dim Param_Detailed As Object = mycmd.Parameters.Add("v_Detailed", MySqlDbType.Int24)
        Dim Param_InsertIntoTempTable As Object = mycmd.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int16)
        Dim Param_UserId As Object = mycmd.Parameters.Add("v_UserId", MySqlDbType.Int16)

        Param_SlectedCoa_Id.Value = MyConvertToDecimal(ds.Tables(0).Rows(0)(0))
        ' The range runs from 1/1/1901 to UpTo. v_Detailed is 0, and v_InsertIntoTempTable is 1 so
        ' the result lands in tmp_accledger, which is read right after ExecuteNonQuery.
        Param_DateFrom.Value = MySqlDateTime(CDate("1/1/1901"))
        Param_DateTo.Value = MySqlDateTime(UpTo)
        Param_Detailed.Value = 0
        Param_InsertIntoTempTable.Value = 1
        Param_UserId.Value = CurrentUser_Id

        mycmd.ExecuteNonQuery()

        ' Only rows for CurrentUser_Id are read, ordered by date, so the newest entry ends up as
        ' the last grid row.
        ds = MyDataSet("select * from tmp_accledger where user_id=" & CurrentUser_Id & " order by dated", "tmp_accledger")

        TargetLabel.RowCount = 0
        Dim StartRow As Integer = 0
        For RowNo As Integer = StartRow To ds.Tables(0).Rows.Count - 1
            With ds.Tables(0).Rows(RowNo)
                ' Values are added positionally: date, voucher type id, OB, voucher number,
                ' formatted open amount and voucher id. They must match the grid's column order.
                TargetLabel.Rows.Add(Date.Parse(.Item("Dated")).ToString("MMM dd, yyyy"), .Item("Vouchertype_Id"), .Item("OB"), .Item("vno"), MyConvertToCurrency(CDec(.Item("open_amount"))), .Item("voucher_id"))
                ' DoEvents pumps pending window messages after each added row, so the form keeps
                ' repainting during a long fill.
                System.Windows.Forms.Application.DoEvents()
            End With
        Next
        For Each col As DataGridViewColumn In TargetLabel.Columns
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' After the fill the last row, the latest dated entry, is selected and made current.
        ' Sorting is disabled just above so that this order stays as loaded.
        If TargetLabel.RowCount > 0 Then TargetLabel.Rows(TargetLabel.Rows.Count - 1).Selected = True : TargetLabel.CurrentCell = TargetLabel.Rows(TargetLabel.Rows.Count - 1).Cells(0)
        For column As Integer = 0 To TargetLabel.ColumnCount - 1
            TargetLabel.Columns(column).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        Next
    End Sub
    ''' <summary>
    ''' FinancialEntries picks the procedure: 0 uses the base closing-balance procedure, and 1 uses
    ''' the _v4 variant, which takes four extra parameters. Both variants write into
    ''' tmp_acctrialclosingbalonly for CurrentUser_Id.
    ''' </summary>
    Private Sub show_partyBalance(ByVal TargetLabel As Label, ByVal UpTo As Date)
        Dim ds As DataSet
        Dim mycmd As MySqlCommand = Nothing
        If FinancialEntries = 0 Then
            mycmd = New MySqlCommand("proc_acctrialClosingBalOnly_MultiCurrency_SingleAcc", conn)
        ElseIf FinancialEntries = 1 Then
            mycmd = New MySqlCommand("proc_acctrialClosingBalOnly_MultiCurrency_SingleAcc_v4", conn)
        End If
        mycmd.CommandType = CommandType.StoredProcedure
        Dim Param_coa_id As Object = mycmd.Parameters.Add("v_coa_id", MySqlDbType.Int64)
        Dim Param_dt_to As Object = mycmd.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
        Dim Param_userid As Object = mycmd.Parameters.Add("v_UserId", MySqlDbType.Int32)
        Dim Param_inserttemptable As Object = mycmd.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int16)

        ' The customer's customer_coaid is the account passed as v_coa_id and is also the filter
        ' in the later sum. The code reads Rows(0), so a customer row must exist.
        ds = MyDataSet("select customer_coaid from customers where customer_id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId), "customers")

        Param_coa_id.Value = ds.Tables(0).Rows(0)(0)
        Param_dt_to.Value = MySqlDateTime(UpTo)
        Param_userid.Value = CurrentUser_Id
        Param_inserttemptable.Value = 1
        If FinancialEntries = 1 Then
            Dim Param_GL As MySqlParameter
            Dim Param_Inventory As MySqlParameter
            Dim Param_subscriptions As MySqlParameter
            Dim Param_FinancialsTable_Name As MySqlParameter

            ' Only the _v4 procedure receives the GL, inventory, subscription and financials-table
            ' inputs, taken from GL_Included, Inventory_Included, Subscription_Included and
            ' FinancialsTable_Name.
            Param_GL = mycmd.Parameters.Add("V_GL", MySqlDbType.Int16)
            Param_Inventory = mycmd.Parameters.Add("v_Inventory", MySqlDbType.Int16)
            Param_subscriptions = mycmd.Parameters.Add("v_subscription", MySqlDbType.Int16)
            Param_FinancialsTable_Name = mycmd.Parameters.Add("v_FinancialsTable_Name", MySqlDbType.String)

            Param_GL.Value = GL_Included
            Param_Inventory.Value = Inventory_Included
            Param_subscriptions.Value = Subscription_Included
            Param_FinancialsTable_Name.Value = FinancialsTable_Name

            mycmd.ExecuteNonQuery()

        Else
            mycmd.ExecuteNonQuery()
        End If
        ' The SQL string is built before ds is reassigned, so ds.Tables(0).Rows(0)(0) here is
        ' still the customer_coaid from the earlier lookup. SUM without GROUP BY returns one row,
        ' which is NULL when nothing matches.
        ds = MyDataSet("select sum(balance) from tmp_acctrialclosingbalonly where coa_id=" & ds.Tables(0).Rows(0)(0) & " and user_id=" & CurrentUser_Id, "tmp_acctrialclosingbalonly")

        If ds.Tables(0).Rows.Count > 0 Then
            ' A NULL sum becomes 0. Pbal keeps the balance for use outside this method, and the
            ' label shows it in currency format.
            Pbal = IIf(IsDBNull(ds.Tables(0).Rows(0)(0)), 0, ds.Tables(0).Rows(0)(0))
        Else
            Pbal = 0
        End If
        TargetLabel.Text = MyConvertToCurrency(Pbal)
        ' The blink timer is switched off once the balance has been written to the label.
        Tmr_BlinkObject.Enabled = False

    End Sub

End Class
