' Fills three searchable drop-downs (from-location, to-location and order line) from MySQL. It
' keeps the two discount tiers' per-piece, percent and value fields in step whenever one of them
' loses focus, remembers the form's position per user and voucher type, and fills the item line
' from a serial entered in a text box. Every lookup reads the company and fiscal year selected on
' SourceForm and does nothing when either is not numeric. The discount handlers finish by calling
' the tax, withholding and line-total calculators, so the totals the next handler reads reflect
' the last edit. The second discount is measured on what remains after the first one, which is the
' after-sole-discount total minus the first discount value.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_SaleTaxInvoiceAddEdit4
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The from-location list shows postable customer types of the selected company and year whose
    ''' voucher type is in SourceForm.Location_VoucherTypeId. It is narrowed by a contains-match on
    ''' the text typed so far.
    ''' </summary>
    Private Sub SlcMultiCombo_FromLocation_Dropdown() Handles SlcMultiCombo_FromLocation.Dropdown
        ' Or evaluates both sides, and either non-numeric selection exits before the combo's table
        ' is replaced.
        If Not IsNumeric(SourceForm.Cmb_FiscalYear.SelectedValue) Or
               Not IsNumeric(SourceForm.Cmb_Company.SelectedValue) Then
            Exit Sub
        End If
        Dim d As New DataTable
        Dim Adptr As New MySqlDataAdapter
        ' Company, year and voucher type are concatenated into the SQL, and only the typed name is
        ' a parameter. The voucher-type value sits inside IN (...), so it can hold a
        ' comma-separated list of ids.
        Dim Cmd As New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE customer_type.ispostable=1 and customer_type.company_id=" & SourceForm.Cmb_Company.SelectedValue & " and customer_type.fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & " and customertype_name like @LocationName and vouchertype_id in (" & SourceForm.Location_VoucherTypeId & ") order by customertype_name", conn)
        ' The surrounding % signs make LIKE match the text anywhere in the name. Single quotes are
        ' removed first, so typing St. John's searches for St. Johns.
        Cmd.Parameters.AddWithValue("@LocationName", "%" & Replace(SlcMultiCombo_FromLocation.MyText, "'", "") & "%")
        Adptr.SelectCommand = Cmd
        Adptr.Fill(d)
        SlcMultiCombo_FromLocation.Table = d
        SlcMultiCombo_FromLocation.DisplayMember = "id"
        SlcMultiCombo_FromLocation.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Works like the from-location lookup but filters by SourceForm.LocationTo_VoucherTypeId, so
    ''' the two lists can offer different sets of locations.
    ''' </summary>
    Private Sub SlcMultiCombo_ToLocation_Dropdown() Handles SlcMultiCombo_ToLocation.Dropdown
        If Not IsNumeric(SourceForm.Cmb_FiscalYear.SelectedValue) Or
               Not IsNumeric(SourceForm.Cmb_Company.SelectedValue) Then
            Exit Sub
        End If
        Dim d As New DataTable
        Dim Adptr As New MySqlDataAdapter
        Dim Cmd As New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE customer_type.ispostable=1 and customer_type.company_id=" & SourceForm.Cmb_Company.SelectedValue & " and customer_type.fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & " and customertype_name like @LocationName and vouchertype_id in (" & SourceForm.LocationTo_VoucherTypeId & ") order by customertype_name", conn)
        Cmd.Parameters.AddWithValue("@LocationName", "%" & Replace(SlcMultiCombo_ToLocation.MyText, "'", "") & "%")
        Adptr.SelectCommand = Cmd
        Adptr.Fill(d)
        SlcMultiCombo_ToLocation.Table = d
        SlcMultiCombo_ToLocation.DisplayMember = "id"
        SlcMultiCombo_ToLocation.ColumnsToDisplay = {"Id", "Name"}
    End Sub


    ''' <summary>
    ''' This handler is guarded on the rate, not the quantity. The discount value is the per-piece
    ''' amount times the quantity, and the percent is measured against the line total after the
    ''' trade offer (0 while that total is 0). For example, 2.5 × 4 = 10, and 10 against 200 is 5%.
    ''' </summary>
    Private Sub Txt_DiscPerPc_LostFocus(sender As Object, e As EventArgs) Handles Txt_DiscPerPc.LostFocus

        ' A zero rate clears the percent and value, leaves the typed per-piece amount in place,
        ' and skips every recalculation.
        If MyConvertToDecimal(Txt_Rate.Text) = 0 Then
            Txt_DiscPercent.Text = 0
            Txt_DiscValue.Text = 0
        Else

            Txt_DiscValue.Text = MyConvertToDecimal(Txt_DiscPerPc.Text) * MyConvertToDecimal(Txt_Qty.Text)
            If MyConvertToDecimal(Txt_LineTotalAfterTradeOffer.Text) = 0 Then
                Txt_DiscPercent.Text = 0
            Else
                Txt_DiscPercent.Text = MyConvertToCurrency4((MyConvertToDecimal(Txt_DiscValue.Text) / MyConvertToDecimal(Txt_LineTotalAfterTradeOffer.Text)) * 100)
            End If

            ' The calculators run only after all three discount fields are settled, with the line
            ' total last.
            calc_TaxValue()
            calc_Tax2Value()
            calc_Wht1Value()
            Calc_LineTotal()
        End If
    End Sub
    ''' <summary>
    ''' The value is the after-sole-discount total times the percent over 100, formatted with
    ''' SourceForm.Decimals, and per-piece is that value divided by the quantity. For example, 400
    ''' at 2.5% gives 10, and with a quantity of 4 that is 2.5 per piece. The guard is on quantity
    ''' because quantity is the divisor.
    ''' </summary>
    Private Sub Txt_DiscPercent_LostFocus(sender As Object, e As EventArgs) Handles Txt_DiscPercent.LostFocus
        If MyConvertToDecimal(Txt_Qty.Text) = 0 Then
            Txt_DiscValue.Text = 0
            Txt_DiscPerPc.Text = 0
        Else

            Txt_DiscValue.Text = MyConvertToCurrency_X((MyConvertToDecimal(Txt_LineTotalAfterSoleDisc.Text) * MyConvertToDecimal(Txt_DiscPercent.Text)) / 100, SourceForm.Decimals)
            Txt_DiscPerPc.Text = MyConvertToDecimal(Txt_DiscValue.Text) / MyConvertToDecimal(Txt_Qty.Text)

            calc_TaxValue()
            ' The percent and value handlers call calc_TaxMultiplier_ByCount, which the per-piece
            ' handler does not.
            calc_TaxMultiplier_ByCount()
            calc_Tax2Value()
            calc_Wht1Value()
            Calc_LineTotal()
        End If
    End Sub

    ''' <summary>
    ''' The typed value is kept as entered, and the percent and per-piece amount are derived from it
    ''' after the totals are recomputed.
    ''' </summary>
    Private Sub Txt_DiscValue_LostFocus(sender As Object, e As EventArgs) Handles Txt_DiscValue.LostFocus
        If MyConvertToDecimal(Txt_Qty.Text) = 0 Then
            Txt_DiscPercent.Text = 0
            Txt_DiscPerPc.Text = 0
        Else
            ' Calc_LineTotal runs both before and after the tax calculators, so anything they read
            ' from the totals already includes the new discount value.
            Calc_LineTotal()
            calc_TaxValue()
            calc_TaxMultiplier_ByCount()
            calc_Tax2Value()
            calc_Wht1Value()
            Calc_LineTotal()

            If MyConvertToDecimal(Txt_LineTotalAfterTradeOffer.Text) = 0 Then
                Txt_DiscPercent.Text = 0
            Else
                ' The percent is the value over the after-sole-discount total, so 10 against 400
                ' gives 2.5.
                Txt_DiscPercent.Text = MyConvertToCurrency4((MyConvertToDecimal(Txt_DiscValue.Text) / MyConvertToDecimal(Txt_LineTotalAfterSoleDisc.Text)) * 100)
            End If

            If MyConvertToDecimal(Txt_Qty.Text) = 0 Then
                Txt_DiscPerPc.Text = 0
            Else
                ' The per-piece amount is the value over the quantity, so 10 over 4 gives 2.5.
                Txt_DiscPerPc.Text = MyConvertToDecimal(Txt_DiscValue.Text) / MyConvertToDecimal(Txt_Qty.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' This mirrors the first-discount per-piece handler. The value is the per-piece amount times
    ''' the quantity, and the percent is measured, as in the percent handler, against the line
    ''' total after the first discount (0 while that total is 0).
    ''' </summary>
    Private Sub Txt_Disc2OnRate_LostFocus(sender As Object, e As EventArgs) Handles Txt_Disc2OnRate.LostFocus
        If MyConvertToDecimal(Txt_Rate.Text) = 0 Then
            Txt_Disc2Percent.Text = 0
            Txt_Disc2Value.Text = 0
        Else
            Txt_Disc2Value.Text = MyConvertToDecimal(Txt_Disc2OnRate.Text) * MyConvertToDecimal(Txt_Qty.Text)
            ' The base is the after-sole-discount total minus the first discount. For example,
            ' with 400 − 10 = 390, a second per-piece of 3 at a quantity of 4 gives 12, and 12 /
            ' 390 × 100 ≈ 3.0769%.
            If MyConvertToDecimal(Txt_LineTotalAfterSoleDisc.Text) - MyConvertToDecimal(Txt_DiscValue.Text) = 0 Then
                Txt_Disc2Percent.Text = 0
            Else
                Txt_Disc2Percent.Text = MyConvertToCurrency4((MyConvertToDecimal(Txt_Disc2Value.Text) / (MyConvertToDecimal(Txt_LineTotalAfterSoleDisc.Text) - MyConvertToDecimal(Txt_DiscValue.Text))) * 100)
            End If

            calc_TaxValue()
            calc_Tax2Value()
            calc_Wht1Value()
            Calc_LineTotal()
        End If
    End Sub
    ''' <summary>
    ''' The value is (after-sole-discount total − first discount value) × percent / 100, formatted
    ''' with SourceForm.Decimals, and per-piece is value / quantity. For example, 390 at 2% gives
    ''' 7.8, which at a quantity of 4 is 1.95 per piece.
    ''' </summary>
    Private Sub Txt_Disc2Percent_LostFocus(sender As Object, e As EventArgs) Handles Txt_Disc2Percent.LostFocus
        If MyConvertToDecimal(Txt_Qty.Text) = 0 Then
            Txt_Disc2Value.Text = 0
            Txt_Disc2OnRate.Text = 0
        Else
            Txt_Disc2Value.Text = MyConvertToCurrency_X((MyConvertToDecimal(Txt_LineTotalAfterSoleDisc.Text) - MyConvertToDecimal(Txt_DiscValue.Text)) * MyConvertToDecimal(Txt_Disc2Percent.Text) / 100, SourceForm.Decimals)

            Txt_Disc2OnRate.Text = MyConvertToDecimal(Txt_Disc2Value.Text) / MyConvertToDecimal(Txt_Qty.Text)

            calc_TaxValue()
            calc_TaxMultiplier_ByCount()
            calc_Tax2Value()
            calc_Wht1Value()
            Calc_LineTotal()
        End If
    End Sub

    ''' <summary>
    ''' This mirrors the first-discount value handler, with the percent measured against the line
    ''' total after the first discount. With a zero quantity only the percent and per-piece fields
    ''' are cleared.
    ''' </summary>
    Private Sub Txt_Disc2Value_LostFocus(sender As Object, e As EventArgs) Handles Txt_Disc2Value.LostFocus
        If MyConvertToDecimal(Txt_Qty.Text) = 0 Then
            Txt_Disc2Percent.Text = 0
            Txt_Disc2OnRate.Text = 0
        Else

            ' Unlike the first-discount value handler, no line total is computed before the tax
            ' calculators here.
            calc_TaxValue()
            calc_TaxMultiplier_ByCount()
            calc_Tax2Value()
            calc_Wht1Value()
            Calc_LineTotal()

            ' This uses the same base as the second per-piece handler, and a zero base yields 0
            ' rather than a division.
            If MyConvertToDecimal(Txt_LineTotalAfterSoleDisc.Text) - MyConvertToDecimal(Txt_DiscValue.Text) = 0 Then
                Txt_Disc2Percent.Text = 0
            Else
                Txt_Disc2Percent.Text = MyConvertToCurrency4((MyConvertToDecimal(Txt_Disc2Value.Text) / (MyConvertToDecimal(Txt_LineTotalAfterSoleDisc.Text) - MyConvertToDecimal(Txt_DiscValue.Text))) * 100)
            End If

            If MyConvertToDecimal(Txt_Qty.Text) = 0 Then
                Txt_Disc2OnRate.Text = 0
            Else
                Txt_Disc2OnRate.Text = MyConvertToDecimal(Txt_Disc2Value.Text) / MyConvertToDecimal(Txt_Qty.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lists sale-tax detail lines of the order voucher type in the selected company and year, each
    ''' with its item name and ordered quantity.
    ''' </summary>
    Private Sub SlcMultiCombo_Order_Dropdown() Handles SlcMultiCombo_Order.Dropdown

        If Not IsNumeric(SourceForm.Cmb_FiscalYear.SelectedValue) Or
            Not IsNumeric(SourceForm.Cmb_Company.SelectedValue) Then
            Exit Sub
        End If
        Dim d As New DataTable
        Dim Adptr As New MySqlDataAdapter
        ' Ordered is the negated qty × unit_equalto formatted to two decimals, so a qty of -3 with
        ' unit_equalto 12 shows 36.00. WHERE 1=1 lets every condition start with "and". The LIKE
        ' on the detail id is added only when text has been typed, otherwise all matching lines
        ' are listed.
        Dim Cmd As New MySqlCommand("SELECT saletax_d.saletaxd_id as '#', items.item_name as 'Name', format(0-(saletax_d.qty*saletax_d.unit_equalto),2) as 'Ordered' FROM (saletax_d" &
                                 " LEFT OUTER JOIN saletax_m ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id)) " &
                                " LEFT OUTER JOIN items ON (saletax_d.item_id = items.item_id) " &
                                " WHERE 1=1 " & IIf(Me.SlcMultiCombo_Order.MyText = "", "", "and saletax_d.saletaxd_Id like @OrderText ") &
                                 "and  saletax_m.VoucherType_Id =" & SourceForm.Order_VoucherTypeId &
                                 " and saletax_m.fiscalyear_id = " & SourceForm.Cmb_FiscalYear.SelectedValue &
                                 " AND saletax_m.companies_id = " & SourceForm.Cmb_Company.SelectedValue &
                                 " group by saletax_d.saletaxd_Id ", conn)
        ' With empty text the parameter is still bound, but the SQL does not reference it.
        Cmd.Parameters.AddWithValue("@OrderText", "%" & Me.SlcMultiCombo_Order.MyText & "%")

        Adptr.SelectCommand = Cmd
        Adptr.Fill(d)
        SlcMultiCombo_Order.Table = d
        SlcMultiCombo_Order.DisplayMember = "#"
        Dim T() As String = {}
        Dim i As Integer = 0

        ' The column array grows one slot at a time with ReDim Preserve and ends as {"#", "Name",
        ' "Ordered"}.
        ReDim Preserve T(i) : T(i) = "#" : i += 1
        ReDim Preserve T(i) : T(i) = "Name" : i += 1
        ReDim Preserve T(i) : T(i) = "Ordered" : i += 1
        SlcMultiCombo_Order.ColumnsToDisplay = T

    End Sub

    ''' <summary>
    ''' Places the form at the left and top stored for this user, voucher type (SourceForm.Tag) and
    ''' object 12. Without a stored row it goes to 20, 220. Width and height are saved on resize but
    ''' are not read back here.
    ''' </summary>
    Private Sub Locate_Objects()

        ' The user name is escaped with MySqlHelper.EscapeString inside the subquery, while
        ' SourceForm.Tag is concatenated as it is.
        Dim ds As Object = MyDataSet("select * from vouchertype_sizelocation where object_id=12 and Vouchertype_Id=" & SourceForm.Tag & " and User_Id=(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')", "vouchertype_sizelocation")
        If ds.Tables(0).Rows.Count > 0 Then
            ' Only the first matching row is used.
            Me.Left = ds.Tables(0).Rows(0).Item("left")
            Me.Top = ds.Tables(0).Rows(0).Item("top")
        Else
            Me.Left = 20
            Me.Top = 220
        End If
    End Sub
    ''' <summary>
    ''' Saves size and position after a resize, updating the matching row if one exists and
    ''' inserting it otherwise. The right and bottom columns are always written as 0.
    ''' </summary>
    Private Sub Frm_SaleTaxInvoiceAddEdit_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        Dim ds As DataSet = MyDataSet("select * from vouchertype_sizelocation where object_id=12 and Vouchertype_Id=" & SourceForm.Tag & " and User_Id=(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')", "vouchertype_sizelocation")
        If (ds.Tables(0).Rows.Count > 0) Then
            ExecuteQuery("update vouchertype_sizelocation set Width=" & Me.Width & ",Height=" & Me.Height & ",Top=" & Me.Top & ",`Left`=" & Me.Left & ",`right`=" & 0 & ",`bottom`=" & 0 & " where object_id=12 and Vouchertype_Id=" & SourceForm.Tag & " and User_Id=(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')")
        Else
            ExecuteQuery("insert into vouchertype_sizelocation (User_Id,Vouchertype_Id,Object_Id,Width,Height,Top,`Left`,`right`,`bottom`) values ((select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')," & SourceForm.Tag & ",12," & Me.Width & "," & Me.Height & "," & Me.Top & "," & Me.Left & "," & 0 & "," & 0 & ") ")
        End If
    End Sub

    ''' <summary>
    ''' Pressing Enter (character code 13) looks the serial up among detail lines of the vouchers in
    ''' SourceForm.PurchaseVoucherType_Id for the selected company and year, then copies the first
    ''' match into the line.
    ''' </summary>
    Private Sub Txt_Serial2_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Serial2.KeyPress
        If Asc(e.KeyChar) = 13 Then
            SlcMultiCombo_Serial.MyText = Txt_Serial2.Text
            Dim ds As DataSet = MyDataSet("select * from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id " &
                                          " inner join items on saletax_d.item_id=items.item_id" &
                                          " where saletax_m.vouchertype_id in (" & SourceForm.PurchaseVoucherType_Id & ") and " &
                                          " saletax_d.serial='" & MySqlHelper.EscapeString(Txt_Serial2.Text) & "' and saletax_m.fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & " and saletax_m.companies_id=" & SourceForm.Cmb_Company.SelectedValue, "saletax_m")
            If ds.Tables(0).Rows.Count > 0 Then
                Me.SlcMultiCombo_Item.MyId = ds.Tables(0).Rows(0).Item("item_id")
                Me.SlcMultiCombo_Item.MyText = ds.Tables(0).Rows(0).Item("item_name")
                ' The after-select handler runs before the serial, attributes and quantities are
                ' copied, so the row's values are what those fields hold afterwards.
                SlcMultiCombo_Item_AfterSelectEvent()
                Me.SlcMultiCombo_Serial.MyText = ds.Tables(0).Rows(0).Item("serial")
                Me.Cmb_Attrib2.Text = ds.Tables(0).Rows(0).Item("attrib2")
                Me.Cmb_Attrib3.Text = ds.Tables(0).Rows(0).Item("attrib3")
                Me.Txt_Qty.Text = ds.Tables(0).Rows(0).Item("qty")
                Me.Txt_Qty2.Text = ds.Tables(0).Rows(0).Item("qty2")
                Me.Txt_Qty3.Text = ds.Tables(0).Rows(0).Item("qty3")
                Me.Txt_Qty4.Text = ds.Tables(0).Rows(0).Item("qty4")
            Else
                ' With no match the item is cleared, quantity goes to 0 and quantities 2 to 4 go
                ' to 1. Focus returns to the serial box with its text selected, so the next entry
                ' replaces it.
                Me.SlcMultiCombo_Item.MyId = 0
                Me.SlcMultiCombo_Item.MyText = ""
                Me.SlcMultiCombo_Serial.MyText = ""
                Me.Cmb_Attrib2.Text = ""
                Me.Cmb_Attrib3.Text = ""
                Me.Txt_Qty.Text = 0
                Me.Txt_Qty2.Text = 1
                Me.Txt_Qty3.Text = 1
                Me.Txt_Qty4.Text = 1
                Me.Txt_Serial2.Focus()
                Me.Txt_Serial2.SelectAll()
                Exit Sub
            End If
            Me.Txt_Serial2.Focus()
            Me.Txt_Serial2.SelectAll()
        End If
    End Sub

End Class
