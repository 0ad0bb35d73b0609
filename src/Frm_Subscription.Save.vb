' Saves the subscription voucher shown on the form: one master row in subscription_m and one
' subscription_d row per grid line. It then deletes the customer's subscription_duedates rows and
' runs proc_AccSubscriptionTransCoa for the fiscal year. save_subscription first checks the
' required fields and that the voucher date lies inside the chosen fiscal year, then branches on
' AddorEdit. Add assigns new ids and inserts every grid row. Edit updates the master and handles
' each grid row by the edit-status value kept in the grid's last column. Both branches reload
' ds_subscription; the form is then refilled at RowPosition, locked, and AddorEdit is cleared.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_Subscription
    Inherits System.Windows.Forms.Form

#Region "Save"
    ''' <summary>
    ''' Must run after the form is in Add or Edit mode. The value of AddorEdit chooses the branch;
    ''' any other value skips both branches but still runs the due-date step at the end.
    ''' </summary>
    Sub save_subscription()
        ' Any failed check leaves silently with no message. A display id of 0 or a non-numeric one
        ' stops the save, as does a blank customer id.
        If Txt_Id.Text = "" Or SlcMultiCombo_Customer.MyId = "" Or Not IsNumeric(Cmb_LetterHead.SelectedValue) Or Not IsNumeric(Txt_DisplayId.Text) Or MyConvertToDecimal(Txt_DisplayId.Text) = 0 Then Exit Sub
        If Not IsNumeric(Cmb_Location.SelectedValue) Then : Exit Sub : End If
        ' The fiscal year's bounds are read as two separate scalars. The comparison below is
        ' inclusive at both ends, so a date equal to dt_from or dt_to is accepted.
        Dim sqlCmd_Year As New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
        Dim YearFromDate As Object = sqlCmd_Year.ExecuteScalar
        sqlCmd_Year = New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
        Dim YearToDate As Object = sqlCmd_Year.ExecuteScalar
        If Dt_subscription.Value.Date < YearFromDate Or Dt_subscription.Value.Date > YearToDate Then
            MsgBox("Date is out of selected Fiscal Year", MsgBoxStyle.Critical)
            Dt_subscription.Focus()
            Exit Sub
        End If
        ' Stays empty in Add, so the old-customer step near the end can only run after an Edit.
        Dim OldCustomerId As String = ""
        Select Case AddorEdit
            Case "Add"
                ' Ids are taken just before the insert. The display id is numbered only within
                ' rows with the same letterhead, fiscal year, company and voucher type, so
                ' different letterheads can reuse the same display number.
                Txt_Id.Text = NextAvailableID("subscription_m", "subscriptionm_id", "")
                Txt_DisplayId.Text = NextAvailableID("subscription_m", "Display_Id", _
                        "where letterhead_id=" & Cmb_LetterHead.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & _
                " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")")
                ' Only ref_no and remarks are passed as parameters, with apostrophes changed to
                ' backticks first. All other values are joined into the SQL text. Owner_Id records
                ' the current user.
                Dim sqlCmd As New MySqlCommand("insert into subscription_m " & _
                                               "(subscriptionm_id,vouchertype_id,letterhead_id,location_id,display_id,dated,ref_no,Customer_id,remarks,companies_id,fiscalyear_id,middleman_id,rep_id,Owner_Id,currency_id) " & _
                                               "values " & _
                          "(" & Txt_Id.Text & ",(" & Me.Tag & ")," & _
                          Cmb_LetterHead.SelectedValue & "," & Cmb_Location.SelectedValue & "," & MyConvertToDecimal(Txt_DisplayId.Text) & _
                          ",'" & MySqlDateTime(Dt_subscription.Value) & "',@ref_no," & _
                          SlcMultiCombo_Customer.MyId & ",@remarks," & _
                          Cmb_Company.SelectedValue & "," & Cmb_FiscalYear.SelectedValue & "," & Cmb_Middleman.SelectedValue & "," & Cmb_Representative.SelectedValue & "," & CurrentUser_Id & "," & Cmb_Currency.SelectedValue & _
                          ")", conn)
                sqlCmd.Parameters.AddWithValue("@ref_no", Replace(Txt_Ref.Text, "'", "`"))
                sqlCmd.Parameters.AddWithValue("@remarks", Replace(Txt_Remarks.Text, "'", "`") & "")
                sqlCmd.ExecuteNonQuery()
                ' Each grid row gets a fresh detail id, which is written back into cell 0 so the
                ' grid matches the stored row.
                For ctr As Integer = 0 To Grd_Subscription.Rows.Count - 1
                    Dim subscriptiond_id As Integer = NextAvailableID("subscription_d", "subscriptiond_id", "")
                    Grd_Subscription.Rows(ctr).Cells(0).Value = subscriptiond_id
                    With Grd_Subscription.Rows(ctr)
                        ' Declared 3 by 14, but only rows 0 and 1 and columns 0 to 12 are used.
                        ' Row 0 holds the column name and row 1 holds its value, so the 13 fields
                        ' cover exactly these columns.
                        Dim arrFieldsValues(2, 13) As Object
                        arrFieldsValues(0, 0) = "subscriptiond_id" : arrFieldsValues(1, 0) = .Cells(0).Value
                        arrFieldsValues(0, 1) = "subscriptionm_id" : arrFieldsValues(1, 1) = Txt_Id.Text
                        arrFieldsValues(0, 2) = "subscribable_id" : arrFieldsValues(1, 2) = .Cells(1).Value
                        arrFieldsValues(0, 3) = "Subscription_StartingDate" : arrFieldsValues(1, 3) = MySqlDateTime(.Cells(5).Value)
                        arrFieldsValues(0, 4) = "Subscription_EndingDate" : arrFieldsValues(1, 4) = MySqlDateTime(.Cells(6).Value)
                        ' With QtyPositve = 0 the quantity is stored negated. For example, a cell
                        ' value of 5 is saved as -5. The discount and tax amounts below are
                        ' negated the same way.
                        arrFieldsValues(0, 5) = "qty" : arrFieldsValues(1, 5) = IIf(QtyPositve = 0, 0 - MyConvertToDecimal(.Cells(7).Value), MyConvertToDecimal(.Cells(7).Value))
                        arrFieldsValues(0, 6) = "SubscriptionBillingMethod_Detail" : arrFieldsValues(1, 6) = Convert.ToString(.Cells(4).Value)
                        ' When the rate column is hidden, rate, discount percent and discount
                        ' value are all saved as 0, whatever the cells hold.
                        arrFieldsValues(0, 7) = "rate" : arrFieldsValues(1, 7) = IIf(RateColumnVisible = 0, 0, .Cells(8).Value)
                        arrFieldsValues(0, 8) = "disc_percent" : arrFieldsValues(1, 8) = IIf(RateColumnVisible = 0, 0, .Cells(9).Value)
                        arrFieldsValues(0, 9) = "disc_value" : arrFieldsValues(1, 9) = IIf(RateColumnVisible = 0, 0, IIf(QtyPositve = 0, 0 - MyConvertToDecimal(.Cells(10).Value), MyConvertToDecimal(.Cells(10).Value)))
                        arrFieldsValues(0, 10) = "tax_percent" : arrFieldsValues(1, 10) = IIf(TaxColumnVisible = 0, 0, .Cells(11).Value)
                        arrFieldsValues(0, 11) = "tax_value" : arrFieldsValues(1, 11) = IIf(TaxColumnVisible = 0, 0, IIf(QtyPositve = 0, 0 - MyConvertToDecimal(.Cells(12).Value), MyConvertToDecimal(.Cells(12).Value)))
                        ' seq_id is the grid row index, so reading the details back by seq_id
                        ' gives the grid's order.
                        arrFieldsValues(0, 12) = "seq_id" : arrFieldsValues(1, 12) = ctr
                        ' The loop builds matching lists such as
                        ' "subscriptiond_id,subscriptionm_id,..." and
                        ' "@subscriptiond_id,@subscriptionm_id,...". Each parameter is named after
                        ' its column.
                        Dim txtFields As String = "" : Dim txtValues As String = ""
                        For x As Integer = 0 To 12
                            txtFields &= IIf(txtFields = "", "", ",") & arrFieldsValues(0, x)
                            txtValues &= IIf(txtValues = "", "", ",") & "@" & arrFieldsValues(0, x)
                        Next
                        Dim sqlCmd_childTable As New MySqlCommand("insert into subscription_d (" & txtFields & ") values (" & txtValues & ")", conn)
                        For x As Integer = 0 To 12
                            sqlCmd_childTable.Parameters.AddWithValue("@" & arrFieldsValues(0, x), arrFieldsValues(1, x))
                        Next
                        sqlCmd_childTable.ExecuteNonQuery()
                    End With
                Next


                ' The master dataset is reloaded through sqlCmd_subscription. RowPosition is set
                ' to its last row, so Fill_All at the end opens that row.
                ds_subscription.Reset()
                da_subscription.SelectCommand = sqlCmd_subscription
                da_subscription.Fill(ds_subscription, "subscription_m")
                RowPosition = ds_subscription.Tables(0).Rows.Count - 1
            ' RowPosition is not changed here, so the form reopens at the record it was already
            ' on.
            Case "Edit"
                'Update master data
                Dim sqlCmd_OldCustomer As New MySqlCommand("select Customer_id from subscription_m where subscriptionm_id = @subscriptionm_id", conn)
                sqlCmd_OldCustomer.Parameters.AddWithValue("@subscriptionm_id", Txt_Id.Text)
                OldCustomerId = Convert.ToString(sqlCmd_OldCustomer.ExecuteScalar)

                ' Owner_Id is not in the set list, so an edit keeps the original owner.
                Dim sqlCmd As New MySqlCommand("update subscription_m set currency_id=" & Cmb_Currency.SelectedValue & ", vouchertype_id=(" & Me.Tag & "), letterhead_id=" & _
                    Cmb_LetterHead.SelectedValue & ", location_id=" & Cmb_Location.SelectedValue & _
                    ",display_id=" & MyConvertToDecimal(Txt_DisplayId.Text) & _
                    ", dated='" & MySqlDateTime(Dt_subscription.Value) & "',ref_no=@ref_no" & _
                    ",Customer_id=" & SlcMultiCombo_Customer.MyId & ",remarks=@remarks" & _
                    ",companies_id=" & Cmb_Company.SelectedValue & ",fiscalyear_id=" & _
                    Cmb_FiscalYear.SelectedValue & ",middleman_id=" & Cmb_Middleman.SelectedValue & ",rep_id=" & Cmb_Representative.SelectedValue & " where subscriptionm_id = " & Txt_Id.Text, conn)
                sqlCmd.Parameters.AddWithValue("@ref_no", Replace(Txt_Ref.Text, "'", "`"))
                sqlCmd.Parameters.AddWithValue("@remarks", Replace(Txt_Remarks.Text, "'", "`") & "")
                sqlCmd.ExecuteNonQuery()
                For ctr As Integer = 0 To Grd_Subscription.Rows.Count - 1
                    ' The last grid column holds the row's edit status. A row marked Edited that
                    ' has never been saved (id below 1) is switched to Inserted, so it is inserted
                    ' instead of updating a row that does not exist.
                    If Grd_Subscription.Rows(ctr).Cells(Grd_Subscription.ColumnCount - 1).Value = Detail_EditStatus.Edited And MyConvertToDecimal(Grd_Subscription.Rows(ctr).Cells(0).Value) < 1 Then Grd_Subscription.Rows(ctr).Cells(Grd_Subscription.ColumnCount - 1).Value = Detail_EditStatus.Inserted
                    Select Case Grd_Subscription.Rows(ctr).Cells(Grd_Subscription.ColumnCount - 1).Value
                        ' Unchanged rows only get seq_id rewritten, so the stored order follows
                        ' the current grid order.
                        Case Detail_EditStatus.Original
                            Dim sqlCmd_childTable As New MySqlCommand("update subscription_d set seq_id=" & ctr & " where subscriptiond_id=" & Grd_Subscription.Rows(ctr).Cells(0).Value, conn)
                            sqlCmd_childTable.ExecuteNonQuery()
                        Case Detail_EditStatus.Inserted
                            ' Same field mapping as the Add branch: a new id is written into cell
                            ' 0 and all 13 columns are inserted.
                            Dim subscriptiond_id As Integer = NextAvailableID("subscription_d", "subscriptiond_id", "")
                            Grd_Subscription.Rows(ctr).Cells(0).Value = subscriptiond_id
                            With Grd_Subscription.Rows(ctr)
                                Dim arrFieldsValues(2, 13) As Object
                                arrFieldsValues(0, 0) = "subscriptiond_id" : arrFieldsValues(1, 0) = .Cells(0).Value
                                arrFieldsValues(0, 1) = "subscriptionm_id" : arrFieldsValues(1, 1) = Txt_Id.Text
                                arrFieldsValues(0, 2) = "subscribable_id" : arrFieldsValues(1, 2) = .Cells(1).Value
                                arrFieldsValues(0, 3) = "Subscription_StartingDate" : arrFieldsValues(1, 3) = MySqlDateTime(.Cells(5).Value)
                                arrFieldsValues(0, 4) = "Subscription_EndingDate" : arrFieldsValues(1, 4) = MySqlDateTime(.Cells(6).Value)
                                arrFieldsValues(0, 5) = "qty" : arrFieldsValues(1, 5) = IIf(QtyPositve = 0, 0 - MyConvertToDecimal(.Cells(7).Value), MyConvertToDecimal(.Cells(7).Value))
                                arrFieldsValues(0, 6) = "SubscriptionBillingMethod_Detail" : arrFieldsValues(1, 6) = Convert.ToString(.Cells(4).Value)
                                arrFieldsValues(0, 7) = "rate" : arrFieldsValues(1, 7) = IIf(RateColumnVisible = 0, 0, .Cells(8).Value)
                                arrFieldsValues(0, 8) = "disc_percent" : arrFieldsValues(1, 8) = IIf(RateColumnVisible = 0, 0, .Cells(9).Value)
                                arrFieldsValues(0, 9) = "disc_value" : arrFieldsValues(1, 9) = IIf(RateColumnVisible = 0, 0, IIf(QtyPositve = 0, 0 - MyConvertToDecimal(.Cells(10).Value), MyConvertToDecimal(.Cells(10).Value)))
                                arrFieldsValues(0, 10) = "tax_percent" : arrFieldsValues(1, 10) = IIf(TaxColumnVisible = 0, 0, .Cells(11).Value)
                                arrFieldsValues(0, 11) = "tax_value" : arrFieldsValues(1, 11) = IIf(TaxColumnVisible = 0, 0, IIf(QtyPositve = 0, 0 - MyConvertToDecimal(.Cells(12).Value), MyConvertToDecimal(.Cells(12).Value)))
                                arrFieldsValues(0, 12) = "seq_id" : arrFieldsValues(1, 12) = ctr
                                Dim txtFields As String = "" : Dim txtValues As String = ""
                                For x As Integer = 0 To 12
                                    txtFields &= IIf(txtFields = "", "", ",") & arrFieldsValues(0, x)
                                    txtValues &= IIf(txtValues = "", "", ",") & "@" & arrFieldsValues(0, x)
                                Next
                                Dim sqlCmd_childTable As New MySqlCommand("insert into subscription_d (" & txtFields & ") values (" & txtValues & ")", conn)
                                For x As Integer = 0 To 12
                                    sqlCmd_childTable.Parameters.AddWithValue("@" & arrFieldsValues(0, x), arrFieldsValues(1, x))
                                Next
                                sqlCmd_childTable.ExecuteNonQuery()
                            End With
                        ' All 13 columns are rewritten, including subscriptiond_id set to its own
                        ' value. The @subscriptiond_id parameter serves both the SET list and the
                        ' WHERE clause.
                        Case Detail_EditStatus.Edited
                            With Grd_Subscription.Rows(ctr)
                                Dim arrFieldsValues(2, 13) As Object
                                arrFieldsValues(0, 0) = "subscriptiond_id" : arrFieldsValues(1, 0) = .Cells(0).Value
                                arrFieldsValues(0, 1) = "subscriptionm_id" : arrFieldsValues(1, 1) = Txt_Id.Text
                                arrFieldsValues(0, 2) = "subscribable_id" : arrFieldsValues(1, 2) = .Cells(1).Value
                                arrFieldsValues(0, 3) = "Subscription_StartingDate" : arrFieldsValues(1, 3) = MySqlDateTime(.Cells(5).Value)
                                arrFieldsValues(0, 4) = "Subscription_EndingDate" : arrFieldsValues(1, 4) = MySqlDateTime(.Cells(6).Value)
                                arrFieldsValues(0, 5) = "qty" : arrFieldsValues(1, 5) = IIf(QtyPositve = 0, 0 - MyConvertToDecimal(.Cells(7).Value), MyConvertToDecimal(.Cells(7).Value))
                                arrFieldsValues(0, 6) = "SubscriptionBillingMethod_Detail" : arrFieldsValues(1, 6) = Convert.ToString(.Cells(4).Value)
                                arrFieldsValues(0, 7) = "rate" : arrFieldsValues(1, 7) = IIf(RateColumnVisible = 0, 0, .Cells(8).Value)
                                arrFieldsValues(0, 8) = "disc_percent" : arrFieldsValues(1, 8) = IIf(RateColumnVisible = 0, 0, .Cells(9).Value)
                                arrFieldsValues(0, 9) = "disc_value" : arrFieldsValues(1, 9) = IIf(RateColumnVisible = 0, 0, IIf(QtyPositve = 0, 0 - MyConvertToDecimal(.Cells(10).Value), MyConvertToDecimal(.Cells(10).Value)))
                                arrFieldsValues(0, 10) = "tax_percent" : arrFieldsValues(1, 10) = IIf(TaxColumnVisible = 0, 0, .Cells(11).Value)
                                arrFieldsValues(0, 11) = "tax_value" : arrFieldsValues(1, 11) = IIf(TaxColumnVisible = 0, 0, IIf(QtyPositve = 0, 0 - MyConvertToDecimal(.Cells(12).Value), MyConvertToDecimal(.Cells(12).Value)))
                                arrFieldsValues(0, 12) = "seq_id" : arrFieldsValues(1, 12) = ctr
                                Dim txtValues As String = ""
                                For x As Integer = 0 To 12
                                    ' This builds
                                    ' "subscriptiond_id=@subscriptiond_id,subscriptionm_id=@subscriptionm_id,..."
                                    ' for every field.
                                    txtValues &= IIf(txtValues = "", "", ",") & arrFieldsValues(0, x) & "=@" & arrFieldsValues(0, x)
                                Next
                                Dim sqlCmd_childTable As New MySqlCommand("update subscription_d set " & txtValues & " where subscriptiond_id=@subscriptiond_id", conn)
                                For x As Integer = 0 To 12
                                    sqlCmd_childTable.Parameters.AddWithValue("@" & arrFieldsValues(0, x), arrFieldsValues(1, x))
                                Next
                                sqlCmd_childTable.ExecuteNonQuery()
                            End With

                        ' Deleted rows are still counted by ctr, so the seq_id values of the
                        ' remaining rows can have gaps. For example, deleting row 1 of 3 leaves
                        ' seq_ids 0 and 2.
                        Case Detail_EditStatus.Deleted
                            Dim sqlCmd_childTable As New MySqlCommand("delete from subscription_d where subscriptiond_id=" & Grd_Subscription.Rows(ctr).Cells(0).Value, conn)
                            sqlCmd_childTable.ExecuteNonQuery()
                    End Select
                Next ctr
                ds_subscription.Reset()
                da_subscription.SelectCommand = sqlCmd_subscription
                da_subscription.Fill(ds_subscription, "subscription_m")

        End Select
        ' The current customer's due dates are deleted before the procedure runs for that
        ' customer's account. The account is looked up from customers, and the date range is the
        ' selected fiscal year, read again here.
        Dim sqlCmd_duedates As New MySqlCommand("delete from subscription_duedates where customer_id=" & SlcMultiCombo_Customer.MyId, conn)
        sqlCmd_duedates.ExecuteNonQuery()
        Dim sqlcmd_coaId As New MySqlCommand("select customer_coaid from customers where customer_id=" & SlcMultiCombo_Customer.MyId, conn)
        Dim sql_InvTransaction As New MySqlCommand("proc_AccSubscriptionTransCoa", conn)
        sql_InvTransaction.CommandType = CommandType.StoredProcedure
        Dim _pCoaId As Object = sql_InvTransaction.Parameters.Add("v_coa_id", MySqlDbType.Int64)
        Dim _pFromDate As Object = sql_InvTransaction.Parameters.Add("v_from_Dated", MySqlDbType.DateTime)
        Dim _pUpToDate As Object = sql_InvTransaction.Parameters.Add("v_to_Dated", MySqlDbType.DateTime)
        _pCoaId.Value = sqlcmd_coaId.ExecuteScalar
        Dim sqlCmd_FiscalYear As New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
        YearFromDate = sqlCmd_FiscalYear.ExecuteScalar
        sqlCmd_FiscalYear = New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
        YearToDate = sqlCmd_FiscalYear.ExecuteScalar
        _pFromDate.Value = MySqlDateTime(YearFromDate)
        _pUpToDate.Value = MySqlDateTime(YearToDate)
        sql_InvTransaction.ExecuteNonQuery()
        ' Runs only after an Edit that changed the customer. The old customer's due dates are also
        ' cleared, and the same procedure command is run again with the old customer's account id,
        ' keeping the same fiscal-year dates.
        If OldCustomerId <> "" AndAlso OldCustomerId <> Convert.ToString(SlcMultiCombo_Customer.MyId) Then
            sqlCmd_duedates = New MySqlCommand("delete from subscription_duedates where customer_id=@customer_id", conn)
            sqlCmd_duedates.Parameters.AddWithValue("@customer_id", OldCustomerId)
            sqlCmd_duedates.ExecuteNonQuery()
            sqlcmd_coaId = New MySqlCommand("select customer_coaid from customers where customer_id=@customer_id", conn)
            sqlcmd_coaId.Parameters.AddWithValue("@customer_id", OldCustomerId)
            _pCoaId.Value = sqlcmd_coaId.ExecuteScalar
            sql_InvTransaction.ExecuteNonQuery()
        End If
        ' After the record is reloaded, it is locked, and AddorEdit is cleared to end the add or
        ' edit mode.
        Fill_All(RowPosition)
        SetRecordStatus("lock")
        AddorEdit = ""
    End Sub

#End Region

End Class
