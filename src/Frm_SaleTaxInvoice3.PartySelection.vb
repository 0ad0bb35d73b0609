' When a customer is picked, the form loads that customer's record, fills the party fields and
' resizes their layout rows, and defaults the payment term from the customer's latest invoice. It
' then shows either the employee sub-list entry or the name/cell panel. doAfterSelectingCustomer
' follows with the balance panels, credit limit, percent option, re-pricing of the grid lines and
' the aging grids. Order matters: PrevBalanceInTrans_Visible is set from the customer row before
' doAfterSelectingCustomer runs Update_PreviousBalance, which reads it. Show_PartyLedger, Count
' and SetLabelText are separate helpers for the ledger grid and for writing the balance on the UI
' thread.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after each customer selection. The address and cell number must be filled before the
    ''' layout rows are sized from their text lengths further down.
    ''' </summary>
    Private Sub SlcMultiCombo_Customer_AfterSelectEvent() Handles SlcMultiCombo_Customer.AfterSelectEvent
        Dim MyDataSet As DataSet

        ' When DetailLinked is 1, lines already in the grid are discarded on every customer
        ' change.
        If DetailLinked = 1 Then
            Grd_SaleTax.RowCount = 0
        End If
        ' Because of the inner join, a customer whose customertype_id has no customer_type row
        ' returns nothing. The Else branch then leaves the address, cell number and type boxes
        ' holding whatever they had.
        MyDataSet = Common.MyDataSet("select *,customer_type.customertype_name from customers inner join customer_type on customers.customertype_id=customer_type.customertype_id where customer_id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId), "customers")
        If MyDataSet.Tables(0).Rows.Count > 0 Then
            Txt_CustomerDetail.Text = MyDataSet.Tables(0).Rows(0)("customer_address")
            Txt_CustomerCellNo.Text = MyDataSet.Tables(0).Rows(0)("customer_cellno")
            txt_CustType.Text = MyDataSet.Tables(0).Rows(0)("customertype_name")
            ' The letterhead follows the customer only when CustomersLetterheadLink_Enabled is 1;
            ' otherwise the current choice stays.
            If CustomersLetterheadLink_Enabled = 1 Then
                ShowComboText(Cmb_LetterHead, MyDataSet.Tables(0).Rows(0)("LetterHead_id"))
            End If
            PrevBalanceInTrans_Visible = MyDataSet.Tables(0).Rows(0)("PrevBalanceInTrans_Visible")

        Else
            ' With no customer row, the previous-balance panel is switched off for this
            ' transaction.
            PrevBalanceInTrans_Visible = 0
        End If

        doAfterSelectingCustomer()

        ' GetPositionFromControl gives row -1 for a control that is not in the panel, so the >= 0
        ' test guards the RowStyles index. Empty text collapses the row to height 0, and any text
        ' restores it to 26.
        If Tlp_PartyName.GetPositionFromControl(CType(Txt_CustomerDetail, Control)).Row >= 0 And Txt_CustomerDetail.Text.Length = 0 Then
            Tlp_PartyName.RowStyles(Tlp_PartyName.GetPositionFromControl(CType(Txt_CustomerDetail, Control)).Row).Height = 0
        End If
        If Tlp_PartyName.GetPositionFromControl(CType(Txt_CustomerDetail, Control)).Row >= 0 And Txt_CustomerDetail.Text.Length > 0 Then
            Tlp_PartyName.RowStyles(Tlp_PartyName.GetPositionFromControl(CType(Txt_CustomerDetail, Control)).Row).Height = 26
        End If

        ' Same collapse-or-restore rule for the cell number row.
        If Tlp_PartyName.GetPositionFromControl(CType(Txt_CustomerCellNo, Control)).Row >= 0 And Txt_CustomerCellNo.Text.Length = 0 Then
            Tlp_PartyName.RowStyles(Tlp_PartyName.GetPositionFromControl(CType(Txt_CustomerCellNo, Control)).Row).Height = 0
        End If
        If Tlp_PartyName.GetPositionFromControl(CType(Txt_CustomerCellNo, Control)).Row >= 0 And Txt_CustomerCellNo.Text.Length > 0 Then
            Tlp_PartyName.RowStyles(Tlp_PartyName.GetPositionFromControl(CType(Txt_CustomerCellNo, Control)).Row).Height = 26
        End If

        ' Takes the payment term from this customer's most recent saletax_m row by dated. A
        ' customer with no earlier invoice leaves the combo as it was.
        MyDataSet = Common.MyDataSet("select PaymentTerm_Id from saletax_m where customer_id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId) & " order by dated desc limit 1", "saletax_m")
        If MyDataSet.Tables(0).Rows.Count > 0 Then
            ShowComboText(Cmb_PaymentTerms, MyDataSet.Tables(0).Rows(0)(0))
        End If

        If MasterLinked = 1 Then
            MasterLinked_Detail(MyConvertToDecimal(SlcMultiCombo_Customer.MyId), Grd_LinkedTransM)
        End If

        'SubList
        If SubListOptions_Visible = 1 Then
            ' The customer's SubList columns decide whether an employee sub-list entry replaces
            ' the customer name/cell panel.
            MyDataSet = Common.MyDataSet("select SubList_ServerType,SubList_ConnectionString,SubList_DbName,SubList_TableName,SubList_IdFieldName,SubList_DetailFieldName   from customers where customer_id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId), "customers")
            If MyDataSet.Tables(0).Rows.Count > 0 Then
                ' A server type that is empty or "-" means no sub-list. Otherwise the connection
                ' string is kept in MsConnectionString, the entry boxes are cleared and only the
                ' id box stays editable.
                If MyDataSet.Tables(0).Rows(0)("SubList_ServerType") <> "" And MyDataSet.Tables(0).Rows(0)("SubList_ServerType") <> "-" Then
                    MsConnectionString = MyDataSet.Tables(0).Rows(0)("SubList_ConnectionString")
                    Tlp_PartyNameCustNameCellNumber.Visible = False
                    Tlp_SubListEmp.Visible = True
                    Txt_SubListEmpId.Text = ""
                    Txt_SubListEmpName.Text = ""
                    Txt_SubListEmpDetail.Text = ""
                    LockTextbox(Txt_SubListEmpName)
                    LockTextbox(Txt_SubListEmpDetail)
                    UnLockTextbox(Txt_SubListEmpId)
                Else
                    MsConnectionString = ""
                    Tlp_SubListEmp.Visible = False
                    ' The name/cell panel returns only when CustNameCellNumber_visible is 1.
                    Tlp_PartyNameCustNameCellNumber.Visible = IIf(CustNameCellNumber_visible = 1, True, False)
                End If
            Else
                Tlp_SubListEmp.Visible = False
                Tlp_PartyNameCustNameCellNumber.Visible = IIf(CustNameCellNumber_visible = 1, True, False)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Switches the totals area between two layouts. When both flags are 1, the previous balance is
    ''' shown and filled up to the invoice date, tender/change are hidden, and cash rows follow
    ''' CashAdj_Visible. When either flag is 0, the balance rows hide and tender/change follow
    ''' CashTender_Visible. Flags outside 0/1 match neither branch: PreviousBalance_Visible=1 with
    ''' PrevBalanceInTrans_Visible=2 fails the first test (2≠1) and the second (1≠0, 2≠0), so
    ''' visibility stays unchanged.
    ''' </summary>
    Private Sub Update_PreviousBalance()
        If PreviousBalance_Visible = 1 And PrevBalanceInTrans_Visible = 1 Then
            Tlp_PreviousBal.Visible = True
            Tlp_TotalAfterPreviousBal.Visible = IIf(TotalAfterPreviousBal_visible = 1, True, False)
            Tlp_AmountTendered.Visible = False
            Tlp_ChangeReturn.Visible = False

            If CashAdj_Visible = 1 Then
                Tlp_PaidByCash.Visible = True

            Else
                Tlp_PaidByCash.Visible = False
            End If

            ' Total-after-paid needs both the cash adjustment and its own flag set.
            If CashAdj_Visible = 1 And TotalAfterPaid_visible = 1 Then
                Tlp_TotalAfterPaid.Visible = True
            Else
                Tlp_TotalAfterPaid.Visible = False
            End If
            show_partyBalance(Txt_PreviousBal, Dt_SaleTax.Value)
        ElseIf PreviousBalance_Visible = 0 Or PrevBalanceInTrans_Visible = 0 Then
            Tlp_PreviousBal.Visible = False

            Tlp_TotalAfterPreviousBal.Visible = False
            Tlp_AmountTendered.Visible = IIf(CashTender_Visible = 0, False, True)
            Tlp_ChangeReturn.Visible = IIf(CashTender_Visible = 0, False, True)


            Tlp_PaidByCash.Visible = False

            Tlp_TotalAfterPaid.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Refreshes everything that depends on the selected customer: balance panels, credit limit,
    ''' percent-to-add option, line prices and aging grids.
    ''' </summary>
    Private Sub doAfterSelectingCustomer()
        Dim MyDataSet As DataSet

        ' The balance is reset before the panels are switched, so a hidden panel does not keep the
        ' previous customer's figure.
        Txt_PreviousBal.Text = 0
        Update_PreviousBalance()
        ' The limit is kept twice: formatted in the text box and raw in CreditLimit. With the
        ' feature off it is 0; if no row is found, CreditLimit keeps its earlier value.
        If CreditLimit_Visible = 1 Then
            MyDataSet = Common.MyDataSet("select Credit_Limit from customers where customer_id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId), "Customers")
            If MyDataSet.Tables(0).Rows.Count > 0 Then
                Txt_CreditLimit.Text = MyConvertToCurrency_X(MyDataSet.Tables(0).Rows(0)(0), Decimals)
                CreditLimit = MyDataSet.Tables(0).Rows(0)(0)
            End If
        Else
            CreditLimit = 0
        End If

        If PercentToAdd_Visible = 1 Then
            MyDataSet = Common.MyDataSet("select PercentToAdd_Id from customers where customer_id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId), "customers")
            If MyDataSet.Tables(0).Rows.Count > 0 Then
                ' Stored PercentToAdd_Id values 0 to 7 map to the matching radio button; any other
                ' value leaves the current selection.
                Select Case MyDataSet.Tables(0).Rows(0)(0)
                    Case Is = 0
                        Opt_PercentToAdd0.Checked = True
                    Case Is = 1
                        Opt_PercentToAdd1.Checked = True
                    Case Is = 2
                        Opt_PercentToAdd2.Checked = True
                    Case Is = 3
                        Opt_PercentToAdd3.Checked = True
                    Case Is = 4
                        Opt_PercentToAdd4.Checked = True
                    Case Is = 5
                        Opt_PercentToAdd5.Checked = True
                    Case Is = 6
                        Opt_PercentToAdd6.Checked = True
                    Case Is = 7
                        Opt_PercentToAdd7.Checked = True
                End Select
            End If


            ' Re-prices every visible line for the new customer. Inline_Editing is saved and held
            ' at 0 while cells are moved and written, then restored after the loop.
            If Grd_SaleTax.RowCount > 0 Then
                Dim inline_Editing_Temp_2 As Integer

                inline_Editing_Temp_2 = Inline_Editing
                Inline_Editing = 0

                For i As Integer = 0 To Grd_SaleTax.RowCount - 1
                    ' Hidden rows are skipped and keep their old prices.
                    If Grd_SaleTax.Rows(i).Visible = True Then
                        ' Calc_Amount takes no row argument, so the current cell is moved onto
                        ' this row's price cell before it runs.
                        Grd_SaleTax.CurrentCell = Grd_SaleTax.Rows(i).Cells(DiscPrice_Caption)
                        Dim p = Item_Detail(Me, Item_VoucherTypeId, MyConvertToDecimal(SlcMultiCombo_Customer.MyId), "", MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells("Item #").Value), "", CDate("01/01/1901"), "", "", "", "", Cmb_Company.SelectedValue, Cmb_FiscalYear.SelectedValue, MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells("RateUnit_id(C)").Value), 0)
                        ' The price is discounted_price times UnitRateEqualTo, formatted with
                        ' Decimals. For example, 50 with UnitRateEqualTo 12 writes 600.
                        Grd_SaleTax.Rows(i).Cells(DiscPrice_Caption).Value = MyConvertToCurrency_X(p.discounted_price * p.UnitRateEqualTo, Decimals)
                        Calc_Amount()

                    End If
                Next

                Inline_Editing = inline_Editing_Temp_2

            End If
        End If

        ' Update_Aging runs before the two queries that read this user's tmp_accledger_aging rows.
        If Aging_Visible = 1 Then
            Update_Aging()

            Grd_PartyAgingSummary.RowCount = 0
            ' Per document, Bal = Open_Amount - Settled_Amount and DaysPassed = days from Due_Date
            ' to now, which puts each balance in exactly one bucket. For example, due 50 days ago
            ' with 1000 open and 400 settled gives 600 in 46_60 and in the total. Future due dates
            ' give negative DaysPassed and land in Zero_30. The outer sums collapse everything
            ' into a single row.
            MyDataSet = Common.MyDataSet("select sum(bal) as Bal, sum(Zero_30) as Zero_30,sum(31_45) as 31_45,sum(46_60) as 46_60, sum(61_90) as 61_90,sum(91_120) as 91_120, sum(121_240) as 121_240, sum(241_365) as 241_365, sum(366_Above) as 366_Above from (select  if(DaysPassed<=30,Bal,0) as Zero_30 ,if(DaysPassed>=31 and DaysPassed<=45,Bal,0) as 31_45 ,if(DaysPassed>=46 and DaysPassed<=60,Bal,0) as 46_60 ,if(DaysPassed>=61 and DaysPassed<=90,Bal,0) as 61_90 ,if(DaysPassed>=91 and DaysPassed<=120,Bal,0) as 91_120 ,if(DaysPassed>=121 and DaysPassed<=240,Bal,0) as 121_240 ,if(DaysPassed>=241 and DaysPassed<=365,Bal,0) as 241_365,if(DaysPassed>=366 ,Bal,0) as 366_Above ,ifnull(Bal,0) as Bal   from ( SELECT Dated, vno, Due_Date, Open_Amount, Settled_Amount, vouchertype_name,(Open_Amount-Settled_Amount) as Bal ,DateDiff(now(),Due_Date) as DaysPassed  FROM   tmp_accledger_aging INNER JOIN customers ON tmp_accledger_aging.coa_id=customers.customer_coaid INNER JOIN vouchertype ON tmp_accledger_aging.Vouchertype_Id=vouchertype.vouchertype_id  WHERE user_id= " & CurrentUser_Id & " and customers.customer_id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId) & " and open_Amount>0 ORDER BY tmp_accledger_aging.Due_Date, tmp_accledger_aging.Dated ) as table_1 where Bal<>0) as table_2 ", "table_2")
            For i As Integer = 0 To MyDataSet.Tables(0).Rows.Count - 1
                With MyDataSet.Tables(0).Rows(i)
                    Dim RowNumber As Integer = 0

                        Dim row As New DataGridViewRow()
                        row.CreateCells(Grd_PartyAgingSummary)
                        ' SUM over no matching documents returns NULL, so DBNull is shown as 0.
                        row.Cells(Grd_PartyAgingSummary.Columns("Total Balance").Index).Value = MyConvertToCurrency_X(IIf(TypeOf .Item("Bal") Is DBNull, 0, .Item("Bal")), 0)
                        row.Cells(Grd_PartyAgingSummary.Columns("1~30 Days").Index).Value = MyConvertToCurrency_X(IIf(TypeOf .Item("Zero_30") Is DBNull, 0, .Item("Zero_30")), 0)
                        row.Cells(Grd_PartyAgingSummary.Columns("31~45 Days").Index).Value = MyConvertToCurrency_X(IIf(TypeOf .Item("31_45") Is DBNull, 0, .Item("31_45")), 0)
                        row.Cells(Grd_PartyAgingSummary.Columns("46~60 Days").Index).Value = MyConvertToCurrency_X(IIf(TypeOf .Item("46_60") Is DBNull, 0, .Item("46_60")), 0)
                        row.Cells(Grd_PartyAgingSummary.Columns("61~90 Days").Index).Value = MyConvertToCurrency_X(IIf(TypeOf .Item("61_90") Is DBNull, 0, .Item("61_90")), 0)
                        row.Cells(Grd_PartyAgingSummary.Columns("91~120 Days").Index).Value = MyConvertToCurrency_X(IIf(TypeOf .Item("91_120") Is DBNull, 0, .Item("91_120")), 0)
                        row.Cells(Grd_PartyAgingSummary.Columns("121~240 Days").Index).Value = MyConvertToCurrency_X(IIf(TypeOf .Item("121_240") Is DBNull, 0, .Item("121_240")), 0)
                        row.Cells(Grd_PartyAgingSummary.Columns("241~365 Days").Index).Value = MyConvertToCurrency_X(IIf(TypeOf .Item("241_365") Is DBNull, 0, .Item("241_365")), 0)
                        row.Cells(Grd_PartyAgingSummary.Columns(">365 Days").Index).Value = MyConvertToCurrency_X(IIf(TypeOf .Item("366_Above") Is DBNull, 0, .Item("366_Above")), 0)
                        Grd_PartyAgingSummary.Rows.Add(row)
                End With
            Next
            Grd_PartyAgingDetail.RowCount = 0
            ' Uses the same per-document buckets without summing: one row per open document with a
            ' non-zero balance, ordered by due date, then date.
            MyDataSet = Common.MyDataSet("select * ,if(DaysPassed<=30,Bal,0) as Zero_30 ,if(DaysPassed>=31 and DaysPassed<=45,Bal,0) as 31_45 ,if(DaysPassed>=46 and DaysPassed<=60,Bal,0) as 46_60 ,if(DaysPassed>=61 and DaysPassed<=90,Bal,0) as 61_90 ,if(DaysPassed>=91 and DaysPassed<=120,Bal,0) as 91_120 ,if(DaysPassed>=121 and DaysPassed<=240,Bal,0) as 121_240 ,if(DaysPassed>=241 and DaysPassed<=365,Bal,0) as 241_365,if(DaysPassed>=366 ,Bal,0) as 366_Above  from (SELECT Dated, vno, Due_Date, Open_Amount, Settled_Amount, vouchertype_name,(Open_Amount-Settled_Amount) as Bal ,DateDiff(now(),Due_Date) as DaysPassed  FROM   tmp_accledger_aging INNER JOIN customers ON tmp_accledger_aging.coa_id=customers.customer_coaid INNER JOIN vouchertype ON tmp_accledger_aging.Vouchertype_Id=vouchertype.vouchertype_id  WHERE user_id= " & CurrentUser_Id & " and customers.customer_id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId) & " and open_Amount>0 ORDER BY tmp_accledger_aging.Due_Date, tmp_accledger_aging.Dated ) as table_1 where Bal<>0 ", "table_1")
            For i As Integer = 0 To MyDataSet.Tables(0).Rows.Count - 1
                With MyDataSet.Tables(0).Rows(i)
                    Dim RowNumber As Integer = 0

                        Dim row As New DataGridViewRow()
                        row.CreateCells(Grd_PartyAgingDetail)

                        row.Cells(Grd_PartyAgingDetail.Columns("Doc. Type").Index).Value = .Item("vouchertype_name")
                        row.Cells(Grd_PartyAgingDetail.Columns("#").Index).Value = .Item("vno")
                        ' Due_Date is shown as a three-letter month, two-digit day and four-digit
                        ' year.
                        row.Cells(Grd_PartyAgingDetail.Columns("Due Date").Index).Value = DateTime.Parse(.Item("Due_Date")).ToString("MMM dd, yyyy")
                        ' No DBNull check is needed here, because each if() yields either Bal or
                        ' 0.
                        row.Cells(Grd_PartyAgingDetail.Columns("1~30 Days").Index).Value = MyConvertToCurrency_X(.Item("Zero_30"), 0)
                        row.Cells(Grd_PartyAgingDetail.Columns("31~45 Days").Index).Value = MyConvertToCurrency_X(.Item("31_45"), 0)
                        row.Cells(Grd_PartyAgingDetail.Columns("46~60 Days").Index).Value = MyConvertToCurrency_X(.Item("46_60"), 0)
                        row.Cells(Grd_PartyAgingDetail.Columns("61~90 Days").Index).Value = MyConvertToCurrency_X(.Item("61_90"), 0)
                        row.Cells(Grd_PartyAgingDetail.Columns("91~120 Days").Index).Value = MyConvertToCurrency_X(.Item("91_120"), 0)
                        row.Cells(Grd_PartyAgingDetail.Columns("121~240 Days").Index).Value = MyConvertToCurrency_X(.Item("121_240"), 0)
                        row.Cells(Grd_PartyAgingDetail.Columns("241~365 Days").Index).Value = MyConvertToCurrency_X(.Item("241_365"), 0)
                        row.Cells(Grd_PartyAgingDetail.Columns(">365 Days").Index).Value = MyConvertToCurrency_X(.Item("366_Above"), 0)
                        Grd_PartyAgingDetail.Rows.Add(row)
                End With
            Next
        End If
    End Sub
    ''' <summary>
    ''' Called from another thread, it re-invokes itself on the control's thread through Invoke, and
    ''' that call takes the Else branch.
    ''' </summary>
    Private Sub SetLabelText(ByVal text As String)
        If Txt_PreviousBal.InvokeRequired Then
            Txt_PreviousBal.Invoke(New Action(Of String)(AddressOf SetLabelText), text)
        Else
            Txt_PreviousBal.Text = (text)
        End If
    End Sub


    ''' <summary>
    ''' Fills Lbl_PartyBalance up to the invoice date, then copies its text into Txt_PreviousBal
    ''' through the thread-aware setter.
    ''' </summary>
    Private Sub Count()
        show_partyBalance(Lbl_PartyBalance, Dt_SaleTax.Value)

        SetLabelText(Lbl_PartyBalance.Text)

    End Sub
    ''' <summary>
    ''' Fills the given grid with the selected customer's ledger up to UpTo. A customer id of 0
    ''' clears the grid, sets the label to "0.00" and stops.
    ''' </summary>
    Private Sub Show_PartyLedger(ByVal TargetLabel As DataGridView, ByVal UpTo As Date)
        Dim MyDataSet As DataSet

        If MyConvertToDecimal(SlcMultiCombo_Customer.MyId) = 0 Then
            TargetLabel.RowCount = 0
            Lbl_PartyBalance.Text = "0.00"
            Exit Sub
        End If
        ' Rows(0) is read without a count check, so the customer row must exist.
        MyDataSet = Common.MyDataSet("select customer_coaid from customers where customer_id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId), "customers")

        ' The procedure is run with ExecuteNonQuery from 1/1/1901 to UpTo, and its rows are then
        ' read back from tmp_accledger for CurrentUser_Id. The shared conn must already be open.
        Dim cmd As New MySqlCommand("proc_accLedger_Multicurrency_SingleAcc", conn)
        cmd.CommandType = CommandType.StoredProcedure
        Dim param1 = cmd.Parameters.Add("v_coa_id", MySqlDbType.Text)
        Dim param2 = cmd.Parameters.Add("v_dt_from", MySqlDbType.DateTime)
        Dim param3 = cmd.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
        Dim param4 = cmd.Parameters.Add("v_Detailed", MySqlDbType.Int24)
        Dim param5 = cmd.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int16)
        Dim param6 = cmd.Parameters.Add("v_UserId", MySqlDbType.Int16)

        param1.Value = MyConvertToDecimal(MyDataSet.Tables(0).Rows(0)(0))
        param2.Value = MySqlDateTime("1/1/1901")
        param3.Value = MySqlDateTime(UpTo)
        param4.Value = 0
        param5.Value = 1
        param6.Value = CurrentUser_Id
        cmd.ExecuteNonQuery()


        MyDataSet = Common.MyDataSet("select * from tmp_accledger where user_id=" & CurrentUser_Id & " order by dated", "tmp_accledger")
        TargetLabel.RowCount = 0
        Dim RowNumber As Integer = 0
        ' Application.DoEvents after each added row lets the form repaint during long ledgers.
        For i As Integer = RowNumber To MyDataSet.Tables(0).Rows.Count - 1
            With MyDataSet.Tables(0).Rows(i)
                TargetLabel.Rows.Add(DateTime.Parse(.Item("Dated")).ToString("MMM dd, yyyy"), .Item("Vouchertype_Id"), .Item("OB"), .Item("vno"), MyConvertToCurrency(.Item("open_amount")), .Item("voucher_id"))
                Application.DoEvents()
            End With
        Next
        ' Sorting is disabled so rows stay in the date order from the query.
        For Each column As DataGridViewColumn In TargetLabel.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' Selecting the last row and making it current scrolls the grid to the latest entry.
        If TargetLabel.RowCount > 0 Then
            TargetLabel.Rows(TargetLabel.Rows.Count - 1).Selected = True
            TargetLabel.CurrentCell = TargetLabel.Rows(TargetLabel.Rows.Count - 1).Cells(0)
        End If
        For i As Integer = 0 To TargetLabel.ColumnCount - 1
            TargetLabel.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        Next
    End Sub

End Class
