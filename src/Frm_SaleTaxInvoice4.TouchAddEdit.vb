' Handles touch-mode entry of a sale invoice: unit combos recalculate quantity multipliers and
' rates, adding a record can insert a saletax_m header at once, and editing unlocks the loaded
' record. ItemLoading_Started mutes the unit handlers while an item is being loaded. The two unit
' handlers can mirror each other's choice through Sync_Units. Add_saletax_Touch and
' Edit_saletax_Touch both check a user right first and then set AddorEdit, which other handlers of
' the form read. In direct-save mode the insert also reads the form-level Currency_id, QtyPositve,
' StkLedgerEffect and BookDefault_Id.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form


    Private Sub Cmb_Unit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Units.SelectedIndexChanged
        ' Changes made while an item is still loading are ignored, so filling the combo does not
        ' start queries or overwrite UnitQtyEqualTo.
        If ItemLoading_Started = True Then Exit Sub
        ' A non-numeric SelectedValue is rejected here because the value is pasted straight into
        ' the SQL below.
        If IsNumeric(Cmb_Units.SelectedValue) = False Then Exit Sub
        ' The LEFT OUTER JOIN keeps units that have no scancode, and those rows come back with
        ' scancode ''. When the picked item id converts to 0, item id 0 is used, which matches no
        ' item and falls to the Else branch.
        Dim rsUnitEqualTo As DataSet = Common.MyDataSet("select ifnull(items_unit_scancodes.scancode,'') as scancode,items_unit.discounted_price,items_unit.retail_price,items_unit.cost_price,items_unit.min_price,func_itemMultiplier(items.item_id," & Cmb_Units.SelectedValue & ") as multiplier,items_unit.weight from items inner join items_unit on items.item_id=items_unit.item_id LEFT OUTER join items_unit_scancodes on items_unit.itemunit_id=items_unit_scancodes.itemunit_id  where items.item_id=" & IIf(Common.MyConvertToDecimal(SlcMultiCombo_ItemAddbyBarcode.MyId) = 0, 0, SlcMultiCombo_ItemAddbyBarcode.MyId) & " and items_unit.itemunit_id=" & Cmb_Units.SelectedValue, "items")
        If rsUnitEqualTo.Tables(0).Rows.Count > 0 Then
            ' Only the multiplier of the first row is read. The other columns are fetched but not
            ' used here.
            UnitQtyEqualTo = rsUnitEqualTo.Tables(0).Rows(0).Item("multiplier")
        Else
            ' When the unit isn't found for this item, the quantity multiplier falls back to 1 and
            ' the barcode box is cleared.
            UnitQtyEqualTo = 1
            Txt_Barcode.Text = ""
        End If
        Sync_Units(Cmb_Units)
    End Sub

    Private Sub Cmb_UnitRate_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_UnitRate.SelectedIndexChanged
        If ItemLoading_Started = True Then Exit Sub
        If IsNumeric(Cmb_UnitRate.SelectedValue) = False Then Exit Sub

        ' The item's pricing is looked up for the chosen rate unit. An item id of "0" is passed as
        ' the number 0.
        Dim objitemD As iDetail = Item_Detail(Me, Item_VoucherTypeId, Common.MyConvertToDecimal(SlcMultiCombo_Customer.MyId), "", IIf(SlcMultiCombo_ItemAddbyBarcode.MyId = "0", 0, SlcMultiCombo_ItemAddbyBarcode.MyId), "", "01/01/1901", "", "", "", "", Cmb_Company.SelectedValue, Cmb_FiscalYear.SelectedValue, Cmb_UnitRate.SelectedValue, 0)
        ' Each figure is the base-unit value times the unit's multiplier. For example, a
        ' discounted price of 10 with UnitRateEqualTo 12 shows 120. Only this rate is formatted to
        ' Decimals; the cost, minimum and retail boxes receive the raw product.
        Tb_TxtItemsRateC.Text = Common.MyConvertToCurrency_X(objitemD.discounted_price * objitemD.UnitRateEqualTo, Decimals)
        UnitRateEqualTo = objitemD.UnitRateEqualTo
        Tb_TxtItemsBarcode.Text = objitemD.barcode
        Tb_TxtItemsCostRate.Text = objitemD.Current_Cost * objitemD.UnitRateEqualTo
        Tb_TxtItemsMinRate.Text = objitemD.MinSelling_price * objitemD.UnitRateEqualTo
        Tb_TxtItemsMRP.Text = objitemD.retail_price * objitemD.UnitRateEqualTo
        Sync_Units(Cmb_UnitRate)
    End Sub

    Private Sub Sync_Units(ByVal sender As Object)
        ' Mirroring happens only when the setting is exactly 1. The other combo is chosen by the
        ' sender's Name, and any other sender changes nothing.
        If QtyRateUnitsSync_enabled <> 1 Then Exit Sub
        If sender.name = "Cmb_Units" Then
            Common.ShowComboText(Cmb_UnitRate, Cmb_Units.SelectedValue)
        ElseIf sender.name = "Cmb_UnitRate" Then
            Common.ShowComboText(Cmb_Units, Cmb_UnitRate.SelectedValue)
        End If
    End Sub

    Private Sub Tb_CloseTouch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_CloseTouch.Click
        ' Closing from the touch toolbar runs the same code as the normal close button, with the
        ' same sender and arguments.
        tb_Close_Click(sender, e)
    End Sub


    Private Sub Tb_AddTouch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_AddTouch.Click
        Add_saletax_Touch()
    End Sub

    ''' <summary>
    ''' The Add right is confirmed by the presence of any matching rights row. In the user name,
    ''' backslashes are doubled and single quotes are doubled before it goes into the SQL.
    ''' </summary>
    Private Sub Add_saletax_Touch()
        'before move next check user rights
        Dim rs_rights As DataSet = Common.MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights " & _
                                                    "INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " & _
                                                    "WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & Replace(Replace(Connect_to_Application.Txt_Id.Text, "\", "\\"), "'", "''") & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add'))", "rights")
        If rs_rights.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Without both a company and a fiscal year the method stops after the rights check, and
        ' nothing is cleared.
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then Exit Sub
        Call Blank_All_Touch()
        Call SetRecordStatus("unlock")
        ' The ids are set after Blank_All_Touch, because that call clears Txt_Id. Display_Id is
        ' numbered separately for each fiscal year, company and voucher type.
        Txt_Id.Text = Common.NextAvailableID("saletax_m", "saletaxm_id", "")
        Txt_DisplayId_Touch.Text = Common.NextAvailableID("saletax_m", "Display_Id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
        ' The form is in Add mode from here on. Without direct save it stays there so the user can
        ' fill in the invoice.
        AddorEdit = "Add"

        If SaveDirect_Enabled = 1 Then
            ' When a party is required and none is picked, the method leaves while still in Add
            ' mode, and no row is inserted.
            If Cmb_Customer_Touch.Text = "" And Party_Visible = 1 Then
                Exit Sub
            End If
            Dim VoucherNo As String = ""
            Dim str As String = ""
            Dim arr_Data(,) As String = {}
            Dim arr_count As Integer = 0

            ' Currency_id changes only when a postable currency account exists for this company
            ' and year. Otherwise the earlier value is inserted.
            Dim RsCurrency As DataSet = Common.MyDataSet("SELECT customertype_id FROM customer_type  where ispostable=1 and customer_type.company_id=" & Cmb_Company.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and VoucherType_Id=" & CurrencyVoucherType_Id, "customer_type")
            If RsCurrency.Tables(0).Rows.Count > 0 Then
                Currency_id = RsCurrency.Tables(0).Rows(0).Item(0)
            End If

            ' Index 0 of arr_Data holds the column name and index 1 the value, already written as
            ' a SQL literal. ReDim Preserve can only grow the last dimension, so each new pair is
            ' a new column of the array.
            arr_count = 0
            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "saletaxm_id"
            arr_Data(1, arr_count) = Txt_Id.Text
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "vouchertype_id"
            arr_Data(1, arr_count) = Me.Tag
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "display_id"
            arr_Data(1, arr_count) = Common.MyConvertToDecimal(Txt_DisplayId_Touch.Text)
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "dated"
            ' Text and date values carry their own quotes here. Numeric values are stored without
            ' quotes.
            arr_Data(1, arr_count) = "'" & Common.MySqlDateTime(Dt_SaleTax_Touch.Value) & "'"
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "Customer_id"
            arr_Data(1, arr_count) = Common.MyConvertToDecimal(Cmb_Customer_Touch.SelectedValue)
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "middleman_id"
            arr_Data(1, arr_count) = Cmb_Table.SelectedValue
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "Currency_id"
            arr_Data(1, arr_count) = Currency_id
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "remarks"
            ' Backslashes are doubled and single quotes are turned into backticks, so the text can
            ' sit inside the quoted literal.
            arr_Data(1, arr_count) = "'" & Replace(Replace(Txt_Remarks.Text, "\", "\\"), "'", "`") & "'"
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "companies_id"
            arr_Data(1, arr_count) = Cmb_Company.SelectedValue
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "fiscalyear_id"
            arr_Data(1, arr_count) = Cmb_FiscalYear.SelectedValue
            arr_count += 1


            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "cash_tendered"
            ' The signs are set by QtyPositve. When it is 0, the tendered cash and discount are
            ' stored negative while saletaxm_total is stored positive. When it is not 0, this is
            ' reversed, and the total is made negative through Abs.
            arr_Data(1, arr_count) = IIf(QtyPositve = 0, 0 - Common.MyConvertToDecimal(Txt_TouchAmountTendered.Text), Common.MyConvertToDecimal(Txt_TouchAmountTendered.Text))
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "disc_tendered"
            arr_Data(1, arr_count) = IIf(QtyPositve = 0, 0 - Common.MyConvertToDecimal(Txt_TouchSpecialDiscount.Text), Common.MyConvertToDecimal(Txt_TouchSpecialDiscount.Text))
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "Owner_Id"
            arr_Data(1, arr_count) = Common.CurrentUser_Id
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "saletaxm_total"
            arr_Data(1, arr_count) = IIf(QtyPositve = 0, System.Math.Abs(Common.MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text)), 0 - System.Math.Abs(Common.MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text)))
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "QtyPositve"
            arr_Data(1, arr_count) = QtyPositve
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "StkLedgerEffect"
            arr_Data(1, arr_count) = StkLedgerEffect
            arr_count += 1

            ' The default letterhead is looked up with Common.Company_Id and Common.FiscalYear_id
            ' rather than the combo selections, and 0 is used when none is marked default.
            Dim RsLetterHeadDefault As DataSet = Common.MyDataSet("select ifnull(letterhead_id,0) from letterheads where Company_Id=" & Common.Company_Id & " and fiscalyear_id=" & Common.FiscalYear_id & " and defa=1", "letterheads")
            Dim LetterHead_id As Integer = 0
            If RsLetterHeadDefault.Tables(0).Rows.Count > 0 Then LetterHead_id = RsLetterHeadDefault.Tables(0).Rows(0).Item(0)

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "LetterHead_id"
            arr_Data(1, arr_count) = LetterHead_id
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "CashCoa_Id"
            arr_Data(1, arr_count) = BookDefault_Id
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "PaymentTerm_Id"
            arr_Data(1, arr_count) = 1
            arr_count += 1

            ' The stored cash is 0 when nothing was tendered, the full tendered amount when that
            ' amount is at most the total, and otherwise the tendered amount minus the change. For
            ' example, a total of 80, tendered 100 and change 20 gives 80, or -80 when QtyPositve
            ' is 0.
            Dim Cash_Adjusted_Amount As Decimal = 0
            If Common.MyConvertToDecimal(Txt_TouchAmountTendered.Text) = 0 Then
                Cash_Adjusted_Amount = 0
            ElseIf Common.MyConvertToDecimal(Txt_TouchAmountTendered.Text) <= Common.MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text) Then
                Cash_Adjusted_Amount = IIf(QtyPositve = 0, 0 - Common.MyConvertToDecimal(Txt_TouchAmountTendered.Text), Common.MyConvertToDecimal(Txt_TouchAmountTendered.Text))
            ElseIf Common.MyConvertToDecimal(Txt_TouchAmountTendered.Text) > Common.MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text) Then
                Cash_Adjusted_Amount = IIf(QtyPositve = 0, 0 - (Common.MyConvertToDecimal(Txt_TouchAmountTendered.Text) - Common.MyConvertToDecimal(Txt_TouchChangeReturn.Text)), (Common.MyConvertToDecimal(Txt_TouchAmountTendered.Text) - Common.MyConvertToDecimal(Txt_TouchChangeReturn.Text)))
            End If

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "cash_adjusted"
            arr_Data(1, arr_count) = Cash_Adjusted_Amount
            arr_count += 1


            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "customer_name"
            arr_Data(1, arr_count) = "'" & Replace(Replace(Txt_TouchDeliveryName.Text, "\", "\\"), "'", "`") & "'"
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "customer_cellno"
            arr_Data(1, arr_count) = "'" & Replace(Replace(Txt_TouchDeliveryContNo.Text, "\", "\\"), "'", "`") & "'"
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "customer_Address"
            arr_Data(1, arr_count) = "'" & Replace(Replace(Txt_TouchDeliveryAddress.Text, "\", "\\"), "'", "`") & "'"
            arr_count += 1

            ' The values are joined into one tuple such as "(5,3,...)". The comma is left out only
            ' while the text is still "(".
            Dim str_melted As Object = "("
            For xloop As Integer = 0 To arr_count - 1
                str_melted &= IIf(str_melted = "(", "", ",") & arr_Data(1, xloop)
            Next
            str_melted &= ")"

            ' VoucherNo is empty just before this line, so it becomes the single tuple. The column
            ' list below is built in the same order, so each name pairs with its value by index.
            VoucherNo &= IIf(VoucherNo = "", "", ",") & str_melted
            If Len(VoucherNo) > 0 Then
                'this is records string
                For xloop As Integer = 0 To arr_count - 1
                    str &= IIf(str = "", "", ",") & arr_Data(0, xloop)
                Next
                'this is fields string
                Common.ExecuteQuery("insert into saletax_m (" & str & ") values " & VoucherNo)
            End If
            ' After the insert the form leaves Add mode. The view is reloaded only when
            ' AutoRefreshAfterDataManipulation is 1.
            AddorEdit = ""
            If AutoRefreshAfterDataManipulation = 1 Then
                Dim myeventargs As New System.EventArgs()
                Tb_Refresh_Click(Me, myeventargs)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Txt_Id is cleared even when company or fiscal year is blank. The other controls are reset
    ''' only when both are set.
    ''' </summary>
    Public Sub Blank_All_Touch()
        Txt_Id.Text = ""
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then Exit Sub
        Txt_DisplayId_Touch.Text = ""
        Dt_SaleTax_Touch.Value = Now
        ' The handler is called directly because setting Checked to a value it already has raises
        ' no CheckedChanged, and the mode's layout would not be applied.
        Select Case DineinDeliveryTakeaway_default
            Case 0
                Rb_DineIn.Checked = True
                Rb_DineIn_CheckedChanged(Me, Nothing)
            Case 1
                Rb_Delivery.Checked = True
                Rb_Delivery_CheckedChanged(Me, Nothing)
            Case 2
                Rb_TakeAway.Checked = True
                Rb_TakeAway_CheckedChanged(Me, Nothing)
        End Select
        Txt_TouchDeliveryName.Text = ""
        Txt_TouchDeliveryAddress.Text = ""
        Txt_TouchDeliveryContNo.Text = ""

        ' The table list holds postable accounts of the middleman voucher type for the selected
        ' company and year. Its value is later inserted as middleman_id.
        Common.FillComboBox(Cmb_Table, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Middleman_VoucherTypeId, "")

        ' The touch grid is emptied, and every total box is reset to 0 so the totals start fresh.
        Grd_SaleTax_Touch.RowCount = 0
        Txt_TouchTotalB4Disc.Text = 0
        Txt_TouchSpecialDiscount.Text = 0
        Txt_TouchTotalAfterDisc.Text = 0
        Txt_TouchAmountTendered.Text = 0
        Txt_TouchChangeReturn.Text = 0

    End Sub
    ''' <summary>
    ''' Edit uses the same rights pattern as Add, with the "Edit" access type.
    ''' </summary>
    Private Sub Edit_saletax_Touch()
        'before move next check user rights
        Dim rs_rights As DataSet = Common.MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights " & _
                                                    "INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " & _
                                                    "WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & Replace(Replace(Connect_to_Application.Txt_Id.Text, "\", "\\"), "'", "''") & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", "rights")
        If rs_rights.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then Exit Sub
        ' With no record loaded there is nothing to edit.
        If Txt_Id.Text = "" Then Exit Sub
        ' DateDiff counts the whole days from the invoice date to today. For example, with 3 days
        ' allowed, an invoice 5 days old is refused and one 3 days old is accepted. The limit
        ' applies only when BackDateEntry_Allowed is 1.
        If DateDiff(DateInterval.Day, Dt_SaleTax_Touch.Value, Today()) > Common.BackDateEntry_DaysAllowed And Common.BackDateEntry_Allowed = 1 Then
            MsgBox("Back-date entry not allowed for more than " & Common.BackDateEntry_DaysAllowed & " days.", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Only the controls are unlocked and the mode is set to Edit. Nothing is written to the
        ' database here.
        SetRecordStatus("unlock")
        AddorEdit = "Edit"
        Cmb_Customer_Touch.Focus()


    End Sub
End Class
