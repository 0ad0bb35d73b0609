' Looks up an item with a given size and color for a sale invoice line, fills the contra account
' dropdown, writes SMS rows to a cloud database from background workers, and recalculates a grid
' row when its quantity or rate unit changes. The item lookup builds a filter either from a
' dash-separated barcode or from item, size and color ids, joins the item with its size, color and
' unit rows, and copies the first row into an iDetail. Each SMS worker first opens the shared
' conn_Cloud through Connect_Cloud. It then loads a template by SmsToSend_Id, fills the @@1 to @@4
' placeholders and inserts the text into the sms table. The two unit LostFocus handlers write the
' chosen unit into the current grid row, call Calc_Amount, derive Rate/Pc from Amount and Total
' Pcs, and then refresh the totals.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

#Region "Item Detail Class"

    ''' <summary>
    ''' Returns an iDetail for one item, size and color combination. Only the barcode, item_id,
    ''' Size_Id and Color_Id arguments, together with the company, fiscal year and voucher types,
    ''' affect the query. When nothing matches, the lookup fields of the result are left as Nothing.
    ''' </summary>
    Function Item_Detail_SizeColor(ByVal sender As Object, ByVal Item_VoucherTypeId As String, ByVal Customer_id As Long, ByVal barcode As String, ByVal item_id As Long, ByVal Serial As String, ByVal Expiry As Date, ByVal Attrib2 As String, ByVal Attrib3 As String, ByVal Attrib4 As String, ByVal Attrib5 As String, ByVal Company_id As Integer, ByVal FiscalYear_id As Integer, ByVal Unit_id As Long, ByVal Size_Id As Long, ByVal Color_Id As Long) As iDetail

        Dim iDet As New iDetail

        ' Every lookup field starts as Nothing, so a short barcode or an empty query result
        ' returns an empty detail rather than partly filled values.
        iDet.Weight = Nothing
        iDet.barcode = Nothing
        iDet.item_id = Nothing
        iDet.ItemDisplay_Id = Nothing
        iDet.item_name = Nothing
        iDet.Units_id = Nothing
        iDet.Units_name = Nothing
        iDet.discounted_price = Nothing
        iDet.retail_price = Nothing
        iDet.MinSelling_price = Nothing
        iDet.Current_Cost = Nothing
        iDet.UnitRateEqualTo = Nothing
        iDet.TaxMethod_Id = Nothing
        iDet.Tax_Multiplier = Nothing
        iDet.Tax2_Multiplier = Nothing
        iDet.Packing = Nothing
        iDet.Size_Id = Nothing
        iDet.SizeDisplay_Id = Nothing
        iDet.Size_Name = Nothing
        iDet.Color_Id = Nothing
        iDet.ColorDisplay_Id = Nothing
        iDet.Color_Name = Nothing

        Dim f1 As String = ""
        ' A non-empty barcode takes precedence, and item_id, Size_Id and Color_Id are then
        ' ignored.
        If barcode.Length > 0 Then
            ' The barcode must hold at least three dash-separated parts: item display id, size
            ' display id and color display id. For "1001-12-7" the filter becomes
            ' items.display_id='1001', sizes.display_id='12' and colors.display_id='7'. Parts
            ' after the third are ignored.
            Dim Code As String() = barcode.Split("-")
            If Code.Length < 3 Then Return iDet
            ' Each barcode part is escaped and quoted, because the parts are compared as text
            ' against the display_id columns.
            f1 = f1 & " and items.display_id='" & MySqlHelper.EscapeString(Code(0)) & "' and sizes.display_id='" & MySqlHelper.EscapeString(Code(1)) & "' and colors.display_id='" & MySqlHelper.EscapeString(Code(2)) & "'"
        Else

            ' item_id is matched against the internal items.item_id, while Size_Id and Color_Id
            ' below are matched against sizes.display_id and colors.display_id. A value of zero or
            ' less drops that filter. If all three are zero, the query returns every item row for
            ' the company and fiscal year.
            If item_id > 0 Then
                f1 = f1 & " and items.item_id=" & item_id & " "
            End If

            If Size_Id > 0 Then
                f1 = f1 & " and sizes.display_id=" & Size_Id & " "
            End If

            If Color_Id > 0 Then
                f1 = f1 & " and colors.display_id=" & Color_Id & " "
            End If

        End If


        Dim dsItems As DataSet
        ' The joins give one row per combination of size, color and unit of an item. sizes and
        ' colors are two aliases of customer_type. Item_VoucherTypeId goes straight into the IN
        ' list, so it must already be a comma-separated id list such as "3,5". The multiplier
        ' column comes from the database function func_itemMultiplier for the item and unit.
        dsItems = Common.MyDataSet("SELECT  items.item_id,items_unit.Weight,items_unit.packing  " & _
                                    ",items.Display_Id,items.item_name,items.VoucherType_Id " & _
                                    " ,items_unit.itemunit_id,items_sizes.discounted_price,items_sizes.retail_price,items_sizes.min_price,items_sizes.cost_price,items_sizes.currency_id  " & _
                                    ",items_unit.uom_name ,func_itemMultiplier(items.item_id,items_unit.itemunit_id) as multiplier  " & _
                                    ",items.TaxMethod_Id,items.Tax_Multiplier,items.Tax2_Multiplier " & _
                                    " ,sizes.display_id as Size_DisplayId, colors.display_id as Color_DisplayId " & _
                                    " ,sizes.customertype_name as Size_Name, colors.customertype_name as Color_Name " & _
                                    " ,sizes.customertype_id as Size_id, colors.customertype_id as Color_id " & _
                                    " FROM items " & _
                                    " inner Join items_sizes ON items.item_id = items_sizes.item_id " & _
                                    " inner Join items_colors ON items.item_id = items_colors.item_id " & _
                                    " inner JOIN items_unit ON items.item_id = items_unit.item_id " & _
                                    " inner Join customer_type sizes ON items_sizes.size_id=sizes.customertype_id  " & _
                                    " inner Join customer_type colors ON items_colors.color_id=colors.customertype_id " & _
                                    " where items.fiscalyear_id=" & FiscalYear_id & " and items.companies_id=" & Company_id & " and items.vouchertype_id in (" & Item_VoucherTypeId & ") " & f1 _
                                    , "items")

        ' Only the first row is used. With no ORDER BY, an item with several units gets whichever
        ' unit row the server returns first.
        If dsItems.Tables(0).Rows.Count > 0 Then
            iDet.Weight = dsItems.Tables(0).Rows(0).Item("Weight")
            ' The barcode is rebuilt in the same item-size-color form that the barcode path
            ' splits, so a returned barcode can be looked up again.
            iDet.barcode = dsItems.Tables(0).Rows(0).Item("display_id") & "-" & dsItems.Tables(0).Rows(0).Item("Size_DisplayId") & "-" & dsItems.Tables(0).Rows(0).Item("color_displayid")
            iDet.item_id = dsItems.Tables(0).Rows(0).Item("item_id")
            iDet.ItemDisplay_Id = dsItems.Tables(0).Rows(0).Item("display_id")
            iDet.item_name = dsItems.Tables(0).Rows(0).Item("item_name")
            iDet.MinSelling_price = dsItems.Tables(0).Rows(0).Item("min_price")
            iDet.discounted_price = dsItems.Tables(0).Rows(0).Item("discounted_price")
            iDet.retail_price = dsItems.Tables(0).Rows(0).Item("retail_price")
            iDet.Current_Cost = dsItems.Tables(0).Rows(0).Item("cost_price")
            ' Discount, tax and withholding percents are zeroed only when a row is found.
            iDet.DiscPercent = 0
            iDet.Disc2Percent = 0
            iDet.TaxPercent = 0
            iDet.Tax2Percent = 0
            iDet.Wht1Percent = 0
            iDet.Units_id = dsItems.Tables(0).Rows(0).Item("itemunit_id")
            iDet.Units_name = dsItems.Tables(0).Rows(0).Item("uom_name")
            iDet.UnitRateEqualTo = dsItems.Tables(0).Rows(0).Item("multiplier")
            iDet.TaxMethod_Id = dsItems.Tables(0).Rows(0).Item("TaxMethod_Id")
            iDet.Tax_Multiplier = dsItems.Tables(0).Rows(0).Item("Tax_Multiplier")
            iDet.Tax2_Multiplier = dsItems.Tables(0).Rows(0).Item("Tax2_Multiplier")
            iDet.Packing = dsItems.Tables(0).Rows(0).Item("packing")
            iDet.SizeDisplay_Id = dsItems.Tables(0).Rows(0).Item("size_displayid")
            iDet.ColorDisplay_Id = dsItems.Tables(0).Rows(0).Item("color_displayid")
            iDet.Size_Name = dsItems.Tables(0).Rows(0).Item("size_name")
            iDet.Color_Name = dsItems.Tables(0).Rows(0).Item("color_name")
            ' Size_Id and Color_Id hold the customer_type ids, while SizeDisplay_Id and
            ' ColorDisplay_Id hold the display ids used in the barcode.
            iDet.Size_Id = dsItems.Tables(0).Rows(0).Item("size_id")
            iDet.Color_Id = dsItems.Tables(0).Rows(0).Item("color_id")
        End If

        Return iDet

    End Function

#End Region

#Region "Contra Combo Dropdown"

    ''' <summary>
    ''' Reloads the contra account list each time the dropdown opens, so the list follows the
    ''' current company, fiscal year and typed text.
    ''' </summary>
    Private Sub SlcMultiCombo_ContraAcc_Dropdown() Handles SlcMultiCombo_ContraAcc.Dropdown

        ' Both selections are concatenated into the SQL, so a blank or non-numeric selection stops
        ' the load.
        If IsNumeric(Cmb_FiscalYear.SelectedValue) = False Or IsNumeric(Cmb_Company.SelectedValue) = False Then Exit Sub

        Dim dtContraAcc As DataTable
        Dim sqlda As MySqlDataAdapter
        ' Lists only accounts whose head is ContraJobCoa_Id. The name filter is added only when
        ' text has been typed.
        Dim sqlCmd As New MySqlCommand("" _
                                        & "SELECT coa_id as 'Id', coa_name as Name " _
                                        & "FROM coa " _
                                        & "WHERE  coa.companies_id=" & Cmb_Company.SelectedValue & " and coa.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and head_coaid = " & ContraJobCoa_Id & IIf(SlcMultiCombo_ContraAcc.MyText = "", "", " and coa_name like @CoaName ") & " order by coa_name", conn)
        If SlcMultiCombo_ContraAcc.MyText <> "" Then
            ' The typed text is wrapped in % on both sides, so "cash" matches any account name
            ' that contains it.
            sqlCmd.Parameters.AddWithValue("@CoaName", "%" & SlcMultiCombo_ContraAcc.MyText & "%")
        End If
        dtContraAcc = New DataTable
        sqlda = New MySqlDataAdapter
        sqlda.SelectCommand = sqlCmd
        sqlda.Fill(dtContraAcc)

        SlcMultiCombo_ContraAcc.Table = dtContraAcc
        ' The id, not the name, is what the combo shows once an account is chosen.
        SlcMultiCombo_ContraAcc.DisplayMember = "id"
        SlcMultiCombo_ContraAcc.ColumnsToDisplay = New String() {"Id", "Name"}

    End Sub
#End Region

#Region "Sending SMS to DORNEMEX Cloud"

    ''' <summary>
    ''' Runs on a worker thread but reads text from the form's controls. The invoice number
    ''' Txt_CellNumber and the customer number Txt_CustomerCellNo are checked separately, and each
    ''' is paired with its own set of message ids.
    ''' </summary>
    Private Sub Bw_SmsDornemexCloud_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles Bw_SmsDornemexCloud.DoWork

        ' The sms insert runs on conn_Cloud, so the connection must be open before any case is
        ' handled.
        Connect_Cloud()

        ' The number must be exactly 11 characters, begin with "03" and be numeric. For example, a
        ' 10-character number or one beginning "04" sends nothing.
        If Len(Txt_CellNumber.Text) = 11 And Mid(Txt_CellNumber.Text, 1, 2) = "03" And IsNumeric(Txt_CellNumber.Text) Then
            Select Case SmsToSend_Id
                Case Common.SMS_Strings.Sales_Invoice_Add 'Add Sales
                    Dim CustomerName As String = Trim(lh_name)
                    Dim VoucherNo As String = Txt_DisplayId.Text
                    Dim BillAmount As String = Txt_TotalAfterSpecialDiscount.Text
                    Dim DateTimeAdd As String = Dt_SaleTax.Text
                    Dim Message As String = ""

                    ' When no template row exists for the id, Message stays empty and an empty
                    ' message is still inserted.
                    Dim ds As DataSet = Common.MyDataSet_Cloud("select * from sms_Strings " _
                                                               & "where smsString_id=" & SmsToSend_Id, "sms_Strings")

                    If ds.Tables(0).Rows.Count > 0 Then
                        Message = ds.Tables(0).Rows(0).Item("SmsString_Text")
                        ' Placeholders for add: @@1 trimmed customer name, @@2 voucher number, @@3
                        ' total after special discount, @@4 invoice date text. The result is
                        ' trimmed after each replacement.
                        Message = Trim(Replace(Message, "@@1", CustomerName))
                        Message = Trim(Replace(Message, "@@2", VoucherNo))
                        Message = Trim(Replace(Message, "@@3", BillAmount))
                        Message = Trim(Replace(Message, "@@4", DateTimeAdd))
                    End If

                    ' Number and message are passed as parameters, and the user id and server time
                    ' are written into the SQL text.
                    Dim ocmd As MySqlCommand = New MySqlCommand("insert into sms (number,message,owner_id,Create_DateTime)values (@number,@message," & CurrentUser_Id & ",now())", conn_Cloud)
                    ocmd.Parameters.AddWithValue("@number", Txt_CellNumber.Text)
                    ocmd.Parameters.AddWithValue("@message", Message)
                    ocmd.ExecuteNonQuery()

                ' Uses the same placeholder mapping as the add case; only the template id differs.
                Case Common.SMS_Strings.Sales_Invoice_Edit 'Ammend Sales
                    Dim CustomerName As String = Trim(lh_name)
                    Dim VoucherNo As String = Txt_DisplayId.Text
                    Dim BillAmount As String = Txt_TotalAfterSpecialDiscount.Text
                    Dim DateTimeAdd As String = Dt_SaleTax.Text
                    Dim Message As String = ""

                    Dim ds As DataSet = Common.MyDataSet_Cloud("select * from sms_Strings " _
                                                               & "where smsString_id=" & SmsToSend_Id, "sms_Strings")

                    If ds.Tables(0).Rows.Count > 0 Then
                        Message = ds.Tables(0).Rows(0).Item("SmsString_Text")
                        Message = Trim(Replace(Message, "@@1", CustomerName))
                        Message = Trim(Replace(Message, "@@2", VoucherNo))
                        Message = Trim(Replace(Message, "@@3", BillAmount))
                        Message = Trim(Replace(Message, "@@4", DateTimeAdd))
                    End If

                    Dim ocmd As MySqlCommand = New MySqlCommand("insert into sms (number,message,owner_id,Create_DateTime)values (@number,@message," & CurrentUser_Id & ",now())", conn_Cloud)
                    ocmd.Parameters.AddWithValue("@number", Txt_CellNumber.Text)
                    ocmd.Parameters.AddWithValue("@message", Message)
                    ocmd.ExecuteNonQuery()

                ' Posted add and posted edit ids are matched but insert nothing.
                Case Common.SMS_Strings.Sales_Invoice_Post_Add 'Posted Sales

                Case Common.SMS_Strings.Sales_Invoice_Post_Edit 'Posted Sales


                ' Delete uses a different mapping: @@1 voucher number, @@2 date, @@3 the customer
                ' combo text, @@4 "New " or "Ammended" depending on AddorEdit_Preserved.
                Case Common.SMS_Strings.Sales_Invoice_Delete 'Delete Sales
                    Dim VoucherNo As String = Txt_DisplayId.Text
                    Dim DateTimeAdd As String = Dt_SaleTax.Text
                    Dim CustomerName = SlcMultiCombo_Customer.MyText
                    Dim AddorAmmend = IIf(AddorEdit_Preserved = "Add", "New ", "Ammended")
                    Dim Message As String = ""

                    Dim ds As DataSet = Common.MyDataSet_Cloud("select * from sms_Strings " _
                                                               & "where smsString_id=" & SmsToSend_Id, "sms_Strings")

                    If ds.Tables(0).Rows.Count > 0 Then
                        Message = ds.Tables(0).Rows(0).Item("SmsString_Text")
                        Message = Trim(Replace(Message, "@@1", VoucherNo))
                        Message = Trim(Replace(Message, "@@2", DateTimeAdd))
                        Message = Trim(Replace(Message, "@@3", CustomerName))
                        Message = Trim(Replace(Message, "@@4", AddorAmmend))
                    End If

                    Dim ocmd As MySqlCommand = New MySqlCommand("insert into sms (number,message,owner_id,Create_DateTime)values (@number,@message," & CurrentUser_Id & ",now())", conn_Cloud)
                    ocmd.Parameters.AddWithValue("@number", Txt_CellNumber.Text)
                    ocmd.Parameters.AddWithValue("@message", Message)
                    ocmd.ExecuteNonQuery()


            End Select
        End If


        ' Same 11-character, "03" and numeric check, applied to the customer's own number for the
        ' delivery note message.
        If Len(Txt_CustomerCellNo.Text) = 11 And Mid(Txt_CustomerCellNo.Text, 1, 2) = "03" And IsNumeric(Txt_CustomerCellNo.Text) Then

            Select Case SmsToSend_Id
                Case Common.SMS_Strings.Set_Date_Of_Delivery_Note_Add
                    Dim CustomerName As String = lh_name
                    Dim VoucherNo As String = Txt_DisplayId.Text
                    Dim BillAmount As String = Txt_TotalAfterSpecialDiscount.Text
                    Dim DateTimeAdd As String = Dt_SaleTax.Text

                    Dim Message As String = ""

                    Dim ds As DataSet = Common.MyDataSet_Cloud("select * from sms_Strings " _
                                                               & "where smsString_id=" & SmsToSend_Id, "sms_Strings")

                    If ds.Tables(0).Rows.Count > 0 Then
                        Message = ds.Tables(0).Rows(0).Item("SmsString_Text")
                        ' Unlike the invoice cases, these replacements are not trimmed, and
                        ' lh_name is used as is.
                        Message = Replace(Message, "@@1", CustomerName)
                        Message = Replace(Message, "@@2", VoucherNo)
                        Message = Replace(Message, "@@3", BillAmount)
                        Message = Replace(Message, "@@4", DateTimeAdd)

                    End If

                    Dim ocmd As MySqlCommand = New MySqlCommand("insert into sms (number,message,owner_id,Create_DateTime)values (@number,@message," & CurrentUser_Id & ",now())", conn_Cloud)
                    ocmd.Parameters.AddWithValue("@number", Txt_CustomerCellNo.Text)
                    ocmd.Parameters.AddWithValue("@message", Message)
                    ocmd.ExecuteNonQuery()
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Sends one owner notice to SmsAt_MobileNumber, with the same number check and the same
    ''' placeholder mapping as the delete case.
    ''' </summary>
    Private Sub Bw_SmsDornemexCloud_ToOwner_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles Bw_SmsDornemexCloud_ToOwner.DoWork
        Connect_Cloud()
        If Len(SmsAt_MobileNumber) = 11 And Mid(SmsAt_MobileNumber, 1, 2) = "03" And IsNumeric(SmsAt_MobileNumber) Then
            Select Case SmsToSend_Id
                Case Common.SMS_Strings.Sales_Invoice_Add_To_Owner
                    Dim VoucherNo As String = Txt_DisplayId.Text
                    Dim DateTimeAdd As String = Dt_SaleTax.Text
                    Dim CustomerName = SlcMultiCombo_Customer.MyText
                    Dim AddorAmmend = IIf(AddorEdit_Preserved = "Add", "New ", "Ammended")
                    Dim Message As String = ""

                    Dim ds As DataSet = Common.MyDataSet_Cloud("select * from sms_Strings " _
                                                               & "where smsString_id=" & SmsToSend_Id, "sms_Strings")

                    If ds.Tables(0).Rows.Count > 0 Then
                        Message = ds.Tables(0).Rows(0).Item("SmsString_Text")
                        Message = Trim(Replace(Message, "@@1", VoucherNo))
                        Message = Trim(Replace(Message, "@@2", DateTimeAdd))
                        Message = Trim(Replace(Message, "@@3", CustomerName))
                        Message = Trim(Replace(Message, "@@4", AddorAmmend))
                    End If

                    Dim ocmd As MySqlCommand = New MySqlCommand("insert into sms (number,message,owner_id,Create_DateTime)values (@number,@message," & CurrentUser_Id & ",now())", conn_Cloud)
                    ocmd.Parameters.AddWithValue("@number", SmsAt_MobileNumber)
                    ocmd.Parameters.AddWithValue("@message", Message)
                    ocmd.ExecuteNonQuery()

            End Select
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the connection string from settings on every call, but assigns and opens it only
    ''' while conn_Cloud is closed or broken, so an open connection is reused.
    ''' </summary>
    Private Sub Connect_Cloud()
        myConnectionString_Cloud = "server=" & My.Settings.SmsCloud_Server & ";uid=<user>;pwd=<password>;database=" & My.Settings.SmsCloud_Database & ";"

        Try
            If conn_Cloud.State = ConnectionState.Closed Or conn_Cloud.State = ConnectionState.Broken Then
                conn_Cloud.ConnectionString = myConnectionString_Cloud
                conn_Cloud.Open()

            End If

        Catch myerror As MySqlException
            ' The MySqlException is rethrown unchanged, so inside a BackgroundWorker it ends the
            ' work and reaches RunWorkerCompleted as e.Error.
            Throw
        End Try
    End Sub

#End Region

#Region "Convert Units and Rate"

    ''' <summary>
    ''' Applies a new quantity unit to the current row. It does nothing unless the rate, MRP, saving
    ''' and quantity boxes all hold numbers.
    ''' </summary>
    Private Sub Cmb_Units_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Units.LostFocus
        If Not IsNumeric(Tb_TxtItemsRateC.Text) Or Not IsNumeric(Tb_TxtItemsMRP.Text) Or Not IsNumeric(Tb_TxtItemsSaving.Text) Or Not IsNumeric(Tb_TxtItemsQtyC.Text) Then Exit Sub

        Dim ic As Integer

        ' CurrentCellAddress.Y is -1 when the grid has no current cell, hence the exit below.
        ic = Grd_SaleTax.CurrentCellAddress.Y
        If ic < 0 Then Exit Sub

        With Grd_SaleTax

            .Rows(ic).Cells("QtyUnit_id").Value = Cmb_Units.SelectedValue
            .Rows(ic).Cells(Qty_Caption & " Unit").Value = Cmb_Units.Text

            ' Total Pcs is the quantity times UnitQtyEqualTo. For example, quantity 3 with
            ' UnitQtyEqualTo 12 gives 36 pieces.
            .Rows(ic).Cells("Total Pcs").Value = MyConvertToCurrency(CDec(.Rows(ic).Cells(Qty_Caption).Value * UnitQtyEqualTo))
            ' Calc_Amount must run before Rate/Pc, because the division reads the row's Amount.
            Calc_Amount()
            ' Rate/Pc = Amount / Total Pcs, rounded to Decimals places; 720 / 36 gives 20, no pieces give 0.
            If MyConvertToDecimal(.Rows(ic).Cells("Total Pcs").Value) = 0 Then
                .Rows(ic).Cells("Rate/Pc").Value = 0
            Else
                .Rows(ic).Cells("Rate/Pc").Value = MyConvertToCurrency_X(.Rows(ic).Cells("Amount").Value / .Rows(ic).Cells("Total Pcs").Value, Decimals)
            End If

            ' In Add mode an Edited row is set back to Inserted. In Edit mode an Original row
            ' becomes Edited. Any other status is kept.
            Select Case AddorEdit
                Case "Add"
                    If .Rows(ic).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited Then
                        .Rows(ic).Cells("Edit_Status").Value = Common.Detail_EditStatus.Inserted
                    End If

                Case "Edit"
                    If .Rows(ic).Cells("Edit_Status").Value = Common.Detail_EditStatus.Original Then
                        .Rows(ic).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited
                    End If

            End Select

        End With
        ' Runs after the row is updated, so the totals include the new amount.
        Update_net()
    End Sub

    ''' <summary>
    ''' Applies a new rate unit to the current row. Only the rate and quantity boxes need to be
    ''' numeric here.
    ''' </summary>
    Private Sub Cmb_UnitRate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_UnitRate.LostFocus
        If Not IsNumeric(Tb_TxtItemsRateC.Text) Or Not IsNumeric(Tb_TxtItemsQtyC.Text) Then Exit Sub

        Dim ic As Integer

        ic = Grd_SaleTax.CurrentCellAddress.Y
        If ic < 0 Then Exit Sub

        With Grd_SaleTax

            .Rows(ic).Cells("RateUnit_id(C)").Value = Cmb_UnitRate.SelectedValue
            .Rows(ic).Cells("Rate Unit" & vbNewLine & "(C)").Value = Cmb_UnitRate.Text

            ' Total Pcs is not recomputed here, so Rate/Pc uses the piece count set when the
            ' quantity unit last changed.
            Calc_Amount()
            If MyConvertToDecimal(.Rows(ic).Cells("Total Pcs").Value) = 0 Then
                .Rows(ic).Cells("Rate/Pc").Value = 0
            Else
                .Rows(ic).Cells("Rate/Pc").Value = MyConvertToCurrency_X(.Rows(ic).Cells("Amount").Value / .Rows(ic).Cells("Total Pcs").Value, Decimals)
            End If

        End With
        ' Finishes by running the rate box's LostFocus handler with the same sender and arguments.
        Tb_TxtItemsRateC_LostFocus(sender, e)
    End Sub

#End Region

End Class
