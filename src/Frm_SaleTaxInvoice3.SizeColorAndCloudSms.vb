' Looks up a size-and-colour item variant by composite barcode or by ids, fills the contra-account
' dropdown, queues SMS rows into a cloud MySQL table, and keeps the current sale grid row in step
' when its quantity or rate unit changes. The two SMS workers call Connect_Cloud first, read form
' values through UiText or Invoke, load a template from sms_Strings by SmsToSend_Id, fill its @@1
' to @@4 placeholders and insert one row into sms. UnitQtyEqualTo is shared state:
' Cmb_Unit_SelectedIndexChanged sets it from the chosen unit's multiplier, and Cmb_Units_LostFocus
' multiplies the row quantity by it.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns an iDetail for the first matching item, size, colour and unit row, or one whose
    ''' fields are all Nothing when nothing matches or the barcode has too few parts.
    ''' Item_VoucherTypeId is placed straight inside an SQL IN list, so it must be a comma-separated
    ''' list of ids.
    ''' </summary>
    Function Item_Detail_SizeColor(sender As Object, ByVal Item_VoucherTypeId As String, ByVal Customer_id As Integer, ByVal barcode As String, ByVal item_id As Integer, ByVal Serial As String, ByVal Expiry As Date, ByVal Attrib2 As String, ByVal Attrib3 As String, ByVal Attrib4 As String, ByVal Attrib5 As String, ByVal Company_id As Integer, ByVal FiscalYear_id As Integer, ByVal Unit_id As Long, ByVal Size_Id As Long, ByVal Color_Id As Long) As iDetail
        ' Every lookup field is reset first, so the early Exit Function and the no-row case both
        ' return an object the caller can test (for example item_id Is Nothing); the discount and
        ' tax percents are set only on a match.
        Item_Detail_SizeColor = New iDetail()
        Item_Detail_SizeColor.Weight = Nothing
        Item_Detail_SizeColor.barcode = Nothing
        Item_Detail_SizeColor.item_id = Nothing
        Item_Detail_SizeColor.ItemDisplay_Id = Nothing
        Item_Detail_SizeColor.item_name = Nothing
        Item_Detail_SizeColor.Units_id = Nothing
        Item_Detail_SizeColor.Units_name = Nothing
        Item_Detail_SizeColor.discounted_price = Nothing
        Item_Detail_SizeColor.retail_price = Nothing
        Item_Detail_SizeColor.MinSelling_price = Nothing
        Item_Detail_SizeColor.Current_Cost = Nothing
        Item_Detail_SizeColor.UnitRateEqualTo = Nothing
        Item_Detail_SizeColor.TaxMethod_Id = Nothing
        Item_Detail_SizeColor.Tax_Multiplier = Nothing
        Item_Detail_SizeColor.Packing = Nothing
        Item_Detail_SizeColor.Size_Id = Nothing
        Item_Detail_SizeColor.SizeDisplay_Id = Nothing
        Item_Detail_SizeColor.Size_Name = Nothing
        Item_Detail_SizeColor.Color_Id = Nothing
        Item_Detail_SizeColor.ColorDisplay_Id = Nothing
        Item_Detail_SizeColor.Color_Name = Nothing

        ' qry1 collects the extra AND conditions that are appended after the fixed company, fiscal
        ' year and voucher type filter.
        Dim qry1 As String = ""
        Dim cmd As MySqlCommand = New MySqlCommand()
        ' A non-empty barcode takes precedence, and item_id, Size_Id and Color_Id are then
        ' ignored. It holds three dash-separated parts (item, size and colour display ids); with
        ' fewer nothing is found, and any parts after the third are ignored.
        If barcode.Length > 0 Then
            ' For example "1203-5-7" filters on item display id 1203, size display id 5 and colour
            ' display id 7.
            Dim BarCodeArr() As String = barcode.Split("-")
            If BarCodeArr.Length < 3 Then Exit Function
            qry1 = qry1 & " and items.display_id=@ItemDisplayId and sizes.display_id=@SizeDisplayId and colors.display_id=@ColorDisplayId"
            cmd.Parameters.AddWithValue("@ItemDisplayId", BarCodeArr(0))
            cmd.Parameters.AddWithValue("@SizeDisplayId", BarCodeArr(1))
            cmd.Parameters.AddWithValue("@ColorDisplayId", BarCodeArr(2))
        Else
            ' item_id filters on the internal item id, but Size_Id and Color_Id are compared with
            ' the size and colour display ids, not with customertype_id. A value of zero or less
            ' drops that filter; with all three dropped, every variant of the allowed voucher
            ' types matches and only the first row is used.
            If item_id > 0 Then qry1 = qry1 & " and items.item_id=" & item_id & " "
            If Size_Id > 0 Then qry1 = qry1 & " and sizes.display_id=" & Size_Id & " "
            If Color_Id > 0 Then qry1 = qry1 & " and colors.display_id=" & Color_Id & " "
        End If

        ' Both size and colour come from customer_type under the aliases sizes and colors. Each
        ' item yields one row per size, colour and unit combination, and prices come from
        ' items_sizes, so colour does not change the price. The query has no ORDER BY, so when an
        ' item has several units the server decides which unit row comes first.
        cmd.CommandText = "SELECT  items.item_id,items_unit.Weight,items_unit.packing  ,items.Display_Id,items.item_name,items.VoucherType_Id  ," &
               "items_unit.itemunit_id,items_sizes.discounted_price,items_sizes.retail_price,items_sizes.min_price,items_sizes.cost_price,items_sizes.currency_id  ,items_unit.uom_name ,func_itemMultiplier(items.item_id,items_unit.itemunit_id) as multiplier  ,items.TaxMethod_Id,items.Tax_Multiplier " &
               " ,sizes.display_id as Size_DisplayId, colors.display_id as Color_DisplayId " &
               " ,sizes.customertype_name as Size_Name, colors.customertype_name as Color_Name " &
               " ,sizes.customertype_id as Size_id, colors.customertype_id as Color_id " &
               " FROM items " &
               " inner Join items_sizes ON items.item_id = items_sizes.item_id " &
               " inner Join items_colors ON items.item_id = items_colors.item_id " &
               " inner JOIN items_unit ON items.item_id = items_unit.item_id " &
               " inner Join customer_type sizes ON items_sizes.size_id=sizes.customertype_id  " &
               " inner Join customer_type colors ON items_colors.color_id=colors.customertype_id " &
               " where items.fiscalyear_id=" & FiscalYear_id & " and items.companies_id=" & Company_id & " and items.vouchertype_id in (" & Item_VoucherTypeId & ") " & qry1
        cmd.Connection = conn
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        Dim ds As New DataSet
        da.Fill(ds, "items")
        ' Only the first row is read. The barcode is rebuilt in the same item-size-colour form
        ' that the split above parses, so item display 1203, size display 5 and colour display 7
        ' give "1203-5-7".
        If ds.Tables(0).Rows.Count > 0 Then
            Item_Detail_SizeColor.Weight = ds.Tables(0).Rows(0)("Weight")
            Item_Detail_SizeColor.barcode = ds.Tables(0).Rows(0)("display_id") & "-" & ds.Tables(0).Rows(0)("Size_DisplayId") & "-" & ds.Tables(0).Rows(0)("color_displayid")
            Item_Detail_SizeColor.item_id = ds.Tables(0).Rows(0)("item_id")
            Item_Detail_SizeColor.ItemDisplay_Id = ds.Tables(0).Rows(0)("display_id")
            Item_Detail_SizeColor.item_name = ds.Tables(0).Rows(0)("item_name")
            Item_Detail_SizeColor.MinSelling_price = ds.Tables(0).Rows(0)("min_price")
            Item_Detail_SizeColor.discounted_price = ds.Tables(0).Rows(0)("discounted_price")
            Item_Detail_SizeColor.retail_price = ds.Tables(0).Rows(0)("retail_price")
            Item_Detail_SizeColor.Current_Cost = ds.Tables(0).Rows(0)("cost_price")
            Item_Detail_SizeColor.DiscPercent = 0
            Item_Detail_SizeColor.Disc2Percent = 0
            Item_Detail_SizeColor.TaxPercent = 0
            Item_Detail_SizeColor.Tax2Percent = 0
            Item_Detail_SizeColor.Wht1Percent = 0
            Item_Detail_SizeColor.Units_id = ds.Tables(0).Rows(0)("itemunit_id")
            Item_Detail_SizeColor.Units_name = ds.Tables(0).Rows(0)("uom_name")
            ' The unit multiplier comes from func_itemMultiplier for this item and the joined
            ' unit.
            Item_Detail_SizeColor.UnitRateEqualTo = ds.Tables(0).Rows(0)("multiplier")
            Item_Detail_SizeColor.TaxMethod_Id = ds.Tables(0).Rows(0)("TaxMethod_Id")
            Item_Detail_SizeColor.Tax_Multiplier = ds.Tables(0).Rows(0)("Tax_Multiplier")
            Item_Detail_SizeColor.Packing = ds.Tables(0).Rows(0)("packing")
            Item_Detail_SizeColor.SizeDisplay_Id = ds.Tables(0).Rows(0)("size_displayid")
            Item_Detail_SizeColor.ColorDisplay_Id = ds.Tables(0).Rows(0)("color_displayid")
            Item_Detail_SizeColor.Size_Name = ds.Tables(0).Rows(0)("size_name")
            Item_Detail_SizeColor.Color_Name = ds.Tables(0).Rows(0)("color_name")
            Item_Detail_SizeColor.Size_Id = ds.Tables(0).Rows(0)("size_id")
            Item_Detail_SizeColor.Color_Id = ds.Tables(0).Rows(0)("color_id")
        End If
    End Function
    ''' <summary>
    ''' The list is rebuilt each time the dropdown opens and needs a numeric company and fiscal
    ''' year. It shows only accounts under the head ContraJobCoa_Id, ordered by name; typed text
    ''' adds a contains match, so "cash" finds "Petty Cash Account".
    ''' </summary>
    Private Sub SlcMultiCombo_ContraAcc_Dropdown() Handles SlcMultiCombo_ContraAcc.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub

        Dim da As New MySqlDataAdapter
        Dim cmd As MySqlCommand = New MySqlCommand("SELECT coa_id as 'Id', coa_name as Name FROM coa WHERE  coa.companies_id=" & Cmb_Company.SelectedValue & " and coa.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and head_coaid = " & ContraJobCoa_Id & IIf(SlcMultiCombo_ContraAcc.MyText = "", "", " and coa_name like @CoaName ") & " order by coa_name", conn)
        ' The parameter is added in every case; when MyText is empty the SQL has no @CoaName, so
        ' the value is simply not used.
        cmd.Parameters.AddWithValue("@CoaName", "%" & SlcMultiCombo_ContraAcc.MyText & "%")

        Dim dt As New DataTable
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_ContraAcc.Table = dt
        SlcMultiCombo_ContraAcc.DisplayMember = "id"
        SlcMultiCombo_ContraAcc.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

#Region "Sms"
    ''' <summary>
    ''' Sends to Txt_CellNumber for template ids 1, 2 and 4, and for id 4 also to
    ''' Txt_CustomerCellNo; any other SmsToSend_Id inserts nothing. A number passes only when it has
    ''' 11 characters, starts with "03" and is numeric: "03001234567" passes, "3001234567" fails on
    ''' length. When no template row exists, Message stays empty and the row is still inserted.
    ''' </summary>
    Private Sub Bw_SmsDornemexCloud_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles Bw_SmsDornemexCloud.DoWork
        Connect_Cloud()
        ' The worker runs off the UI thread, so the form's boxes are read through UiText.
        Dim CellNumber As String = UiText(Txt_CellNumber), CustomerCellNo As String = UiText(Txt_CustomerCellNo)
        If Len(CellNumber) = 11 And Mid(CellNumber, 1, 2) = "03" And IsNumeric(CellNumber) = True Then
            Select Case SmsToSend_Id
                Case 1
                    ' Template 1 fills @@1 with the trimmed lh_name, @@2 with the invoice display
                    ' id, @@3 with the total after special discount and @@4 with the invoice date;
                    ' the Trim after each Replace also strips leading and trailing spaces from the
                    ' template.
                    Dim lh_name1 As String = Trim(lh_name)
                    Dim Dis_id As String = UiText(Txt_DisplayId)
                    Dim Amount As String = UiText(Txt_TotalAfterSpecialDiscount)
                    Dim Date1 As String = UiText(Dt_SaleTax)
                    'SmsCompanyName@@1_@@2_on_@@3_@@4
                    Dim Message As String = ""
                    Dim ds As DataSet
                    ds = MyDataSet_Cloud("select * from sms_Strings where smsString_id=" & SmsToSend_Id, "sms_Strings")
                    If ds.Tables(0).Rows.Count > 0 Then

                        Message = ds.Tables(0).Rows(0).Item("SmsString_Text")
                        Message = Trim(Replace(Message, "@@1", lh_name1))
                        Message = Trim(Replace(Message, "@@2", Dis_id))
                        Message = Trim(Replace(Message, "@@3", Amount))
                        Message = Trim(Replace(Message, "@@4", Date1))

                    End If
                    ' owner_id is CurrentUser_Id and Create_DateTime comes from the cloud server's
                    ' now(); this inserted sms row is the only output of the case.
                    Dim cmdAddClient As MySqlCommand = New MySqlCommand("insert into sms (number,message,owner_id,Create_DateTime)values (@number,@message," & CurrentUser_Id & ",now())", conn_Cloud)
                    cmdAddClient.Parameters.AddWithValue("@number", CellNumber)
                    cmdAddClient.Parameters.AddWithValue("@message", Message)
                    cmdAddClient.ExecuteNonQuery()

                ' Builds the same four-placeholder message as case 1, but from template 4.
                Case 4 'StockIssuance -> SaleTaxInvoice 
                    Dim lh_name1 As String = Trim(lh_name)
                    Dim Dis_id As String = UiText(Txt_DisplayId)
                    Dim Amount As String = UiText(Txt_TotalAfterSpecialDiscount)
                    Dim Date1 As String = UiText(Dt_SaleTax)
                    'SmsCompanyName@@1_@@2_on_@@3_@@4
                    Dim Message As String = ""
                    Dim ds As DataSet
                    ds = MyDataSet_Cloud("select * from sms_Strings where smsString_id=" & SmsToSend_Id, "sms_Strings")
                    If ds.Tables(0).Rows.Count > 0 Then

                        Message = ds.Tables(0).Rows(0).Item("SmsString_Text")
                        Message = Trim(Replace(Message, "@@1", lh_name1))
                        Message = Trim(Replace(Message, "@@2", Dis_id))
                        Message = Trim(Replace(Message, "@@3", Amount))
                        Message = Trim(Replace(Message, "@@4", Date1))

                    End If
                    Dim cmdAddClient As MySqlCommand = New MySqlCommand("insert into sms (number,message,owner_id,Create_DateTime)values (@number,@message," & CurrentUser_Id & ",now())", conn_Cloud)
                    cmdAddClient.Parameters.AddWithValue("@number", CellNumber)
                    cmdAddClient.Parameters.AddWithValue("@message", Message)
                    cmdAddClient.ExecuteNonQuery()
                ' Template 2 uses a different placeholder order: @@1 display id, @@2 date, @@3 the
                ' customer combo text and @@4 the add-or-amend word.
                Case 2
                    'SmsCompanyName@@1_@@2_on_@@3_@@4
                    Dim Dis_id As String = UiText(Txt_DisplayId)
                    Dim Date1 As String = UiText(Dt_SaleTax)
                    ' MyText of the combo is read on the UI thread through Invoke, because this
                    ' code runs on the worker thread.
                    Dim Company As Object = Me.Invoke(New Func(Of String)(Function() SlcMultiCombo_Customer.MyText))
                    ' Any AddorEdit_Preserved value other than "Add" gives "Ammended"; "New "
                    ' keeps its trailing space until the Trim below.
                    Dim AddorEditOperation As Object = IIf(AddorEdit_Preserved = "Add", "New ", "Ammended")

                    Dim Message As String = ""
                    Dim ds As DataSet
                    ds = MyDataSet_Cloud("select * from sms_Strings where smsString_id=" & SmsToSend_Id, "sms_Strings")
                    If ds.Tables(0).Rows.Count > 0 Then

                        Message = ds.Tables(0).Rows(0).Item("SmsString_Text")
                        Message = Trim(Replace(Message, "@@1", Dis_id))
                        Message = Trim(Replace(Message, "@@2", Date1))
                        Message = Trim(Replace(Message, "@@3", Company))
                        Message = Trim(Replace(Message, "@@4", AddorEditOperation))

                    End If
                    Dim cmdAddClient As MySqlCommand = New MySqlCommand("insert into sms (number,message,owner_id,Create_DateTime)values (@number,@message," & CurrentUser_Id & ",now())", conn_Cloud)
                    cmdAddClient.Parameters.AddWithValue("@number", CellNumber)
                    cmdAddClient.Parameters.AddWithValue("@message", Message)
                    cmdAddClient.ExecuteNonQuery()

            End Select

        End If
        ' This check is independent of the one above, so for template 4 both the cell number and
        ' the customer number can each get a row. Here lh_name is not trimmed and there is no Trim
        ' after Replace, so surrounding spaces stay in the message.
        If Len(CustomerCellNo) = 11 And Mid(CustomerCellNo, 1, 2) = "03" And IsNumeric(CustomerCellNo) = True Then
            Select Case SmsToSend_Id
                Case 4
                    Dim lh_name1 As String = lh_name
                    Dim Dis_id As String = UiText(Txt_DisplayId)
                    Dim Amount As String = UiText(Txt_TotalAfterSpecialDiscount)
                    Dim Date1 As String = UiText(Dt_SaleTax)
                    Dim Message As String = ""
                    Dim ds As DataSet
                    ds = MyDataSet_Cloud("select * from sms_Strings where smsString_id=" & SmsToSend_Id, "sms_Strings")
                    If ds.Tables(0).Rows.Count > 0 Then

                        Message = ds.Tables(0).Rows(0).Item("SmsString_Text")
                        Message = Replace(Message, "@@1", lh_name1)
                        Message = Replace(Message, "@@2", Dis_id)
                        Message = Replace(Message, "@@3", Amount)
                        Message = Replace(Message, "@@4", Date1)

                    End If
                    Dim cmdAddClient As MySqlCommand = New MySqlCommand("insert into sms (number,message,owner_id,Create_DateTime)values (@number,@message," & CurrentUser_Id & ",now())", conn_Cloud)
                    cmdAddClient.Parameters.AddWithValue("@number", CustomerCellNo)
                    cmdAddClient.Parameters.AddWithValue("@message", Message)
                    cmdAddClient.ExecuteNonQuery()
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Sends only template 2, and only to SmsAt_MobileNumber, using the same number check and
    ''' placeholder order as case 2 of the other worker; other template ids insert nothing.
    ''' </summary>
    Private Sub Bw_SmsDornemexCloud_ToOwner_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles Bw_SmsDornemexCloud_ToOwner.DoWork
        Connect_Cloud()
        If Len(SmsAt_MobileNumber) = 11 And Mid(SmsAt_MobileNumber, 1, 2) = "03" And IsNumeric(SmsAt_MobileNumber) = True Then
            Select Case SmsToSend_Id
                Case 2
                    Dim Dis_id As String = UiText(Txt_DisplayId)
                    Dim Date1 As String = UiText(Dt_SaleTax)
                    Dim Company As Object = Me.Invoke(New Func(Of String)(Function() SlcMultiCombo_Customer.MyText))
                    Dim AddorEditOperation As Object = IIf(AddorEdit_Preserved = "Add", "New ", "Ammended")
                    Dim Message As String = ""
                    Dim ds As DataSet
                    ds = MyDataSet_Cloud("select * from sms_Strings where smsString_id=" & SmsToSend_Id, "sms_Strings")
                    If ds.Tables(0).Rows.Count > 0 Then

                        Message = ds.Tables(0).Rows(0).Item("SmsString_Text")
                        Message = Trim(Replace(Message, "@@1", Dis_id))
                        Message = Trim(Replace(Message, "@@2", Date1))
                        Message = Trim(Replace(Message, "@@3", Company))
                        Message = Trim(Replace(Message, "@@4", AddorEditOperation))

                    End If
                    Dim cmdAddClient As MySqlCommand = New MySqlCommand("insert into sms (number,message,owner_id,Create_DateTime)values (@number,@message," & CurrentUser_Id & ",now())", conn_Cloud)
                    cmdAddClient.Parameters.AddWithValue("@number", SmsAt_MobileNumber)
                    cmdAddClient.Parameters.AddWithValue("@message", Message)
                    cmdAddClient.ExecuteNonQuery()

            End Select
        End If

    End Sub
    ''' <summary>
    ''' Opens conn_Cloud only when it is Closed or Broken, so an already open connection is reused.
    ''' A MySqlException during open is thrown on to the caller.
    ''' </summary>
    Private Sub Connect_Cloud()

        ' The string is rebuilt from the SmsCloud_Server and SmsCloud_Database settings on every
        ' call, but it is given to conn_Cloud only when the connection is reopened, so a settings
        ' change takes effect at the next reopen.
        myConnectionString_Cloud = "server=" & My.Settings.SmsCloud_Server & ";uid=<USER>;pwd=<PASSWORD>;database=" & My.Settings.SmsCloud_Database & ";"

        ' Called from the two DoWork handlers, a rethrown exception ends that worker and reaches
        ' its RunWorkerCompleted Error rather than the UI thread.
        Try
            If conn_Cloud.State = ConnectionState.Closed Or conn_Cloud.State = ConnectionState.Broken Then
                conn_Cloud.ConnectionString = myConnectionString_Cloud
                conn_Cloud.Open()
            End If
        Catch myerror As MySql.Data.MySqlClient.MySqlException
            Throw
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Only writes an empty line to the debug output; changing the selection has no other effect
    ''' here.
    ''' </summary>
    Private Sub Cmb_BooksCash_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_BooksCash.SelectedIndexChanged
        Debug.Print("")
    End Sub
    ''' <summary>
    ''' Needs numeric rate and quantity boxes and a current grid row. Total Pcs is the quantity
    ''' times UnitQtyEqualTo: 3 cartons with multiplier 12 give 36. After Calc_Amount, Rate/Pc is
    ''' Amount divided by Total Pcs, so an amount of 720 gives 20; zero pieces give a rate of 0
    ''' instead of a division by zero.
    ''' </summary>
    Private Sub Cmb_Units_LostFocus(sender As Object, e As System.EventArgs) Handles Cmb_Units.LostFocus
        If Not IsNumeric(Tb_TxtItemsRateC.Text) Or Not IsNumeric(Tb_TxtItemsQtyC.Text) Then Exit Sub
        If Grd_SaleTax.CurrentCellAddress.Y < 0 Then Exit Sub
        With Grd_SaleTax
            Dim i As Integer = Grd_SaleTax.CurrentCellAddress.Y
            .Rows(i).Cells("QtyUnit_id").Value = Cmb_Units.SelectedValue
            ' The quantity columns are named from Qty_Caption, so "<caption> Unit" and "<caption>"
            ' must match the grid's column names.
            .Rows(i).Cells(Qty_Caption & " Unit").Value = Cmb_Units.Text
            .Rows(i).Cells("Total Pcs").Value = MyConvertToCurrency(.Rows(i).Cells(Qty_Caption).Value * UnitQtyEqualTo)
            Calc_Amount()
            If MyConvertToDecimal(.Rows(i).Cells("Total Pcs").Value) = 0 Then
                .Rows(i).Cells("Rate/Pc").Value = 0
            Else
                .Rows(i).Cells("Rate/Pc").Value = MyConvertToCurrency_X(.Rows(i).Cells("Amount").Value / .Rows(i).Cells("Total Pcs").Value, Decimals)
            End If

            ' In Add mode an Edited row becomes Inserted; in Edit mode an Original row becomes
            ' Edited. Other states stay as they are, so a row already Inserted during an edit
            ' keeps that state.
            Select Case AddorEdit
                Case "Add"
                    If .Rows(i).Cells("Edit_Status").Value = Detail_EditStatus.Edited Then
                        .Rows(i).Cells("Edit_Status").Value = Detail_EditStatus.Inserted
                    End If
                Case "Edit"
                    If .Rows(i).Cells("Edit_Status").Value = Detail_EditStatus.Original Then
                        .Rows(i).Cells("Edit_Status").Value = Detail_EditStatus.Edited
                    End If
            End Select
        End With
        ' Net totals are refreshed after the row values are written.
        Update_net()
    End Sub
    ''' <summary>
    ''' Records the rate unit and recomputes Amount and Rate/Pc with the same guards and zero-piece
    ''' rule as Cmb_Units_LostFocus. It leaves Total Pcs and Edit_Status alone and then hands on to
    ''' Tb_TxtItemsRateC_LostFocus with the same sender and arguments.
    ''' </summary>
    Private Sub Cmb_UnitRate_LostFocus(sender As Object, e As System.EventArgs) Handles Cmb_UnitRate.LostFocus
        If Not IsNumeric(Tb_TxtItemsRateC.Text) Or Not IsNumeric(Tb_TxtItemsQtyC.Text) Then Exit Sub
        If Grd_SaleTax.CurrentCellAddress.Y < 0 Then Exit Sub
        With Grd_SaleTax
            Dim i As Integer = Grd_SaleTax.CurrentCellAddress.Y
            .Rows(i).Cells("RateUnit_id(C)").Value = Cmb_UnitRate.SelectedValue
            .Rows(i).Cells("Rate Unit" & vbCrLf & "(C)").Value = Cmb_UnitRate.Text

            Calc_Amount()
            If MyConvertToDecimal(.Rows(i).Cells("Total Pcs").Value) = 0 Then
                .Rows(i).Cells("Rate/Pc").Value = 0
            Else
                .Rows(i).Cells("Rate/Pc").Value = MyConvertToCurrency_X(.Rows(i).Cells("Amount").Value / .Rows(i).Cells("Total Pcs").Value, Decimals)
            End If
        End With
        Tb_TxtItemsRateC_LostFocus(sender, e)

    End Sub

    ''' <summary>
    ''' Sets UnitQtyEqualTo, which Cmb_Units_LostFocus later uses for Total Pcs. A non-numeric
    ''' SelectedValue (as during data binding) exits without change. With no matching row the
    ''' multiplier falls back to 1 and Txt_Barcode is cleared; with several scan codes for the unit,
    ''' the first row's multiplier is used.
    ''' </summary>
    Private Sub Cmb_Unit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Units.SelectedIndexChanged
        If Not IsNumeric(Cmb_Units.SelectedValue) Then Exit Sub

        ' When SlcMultiCombo_ItemAddbyBarcode.MyId converts to zero (for example an empty id),
        ' item_id=0 is queried instead, which leads to the fallback branch when no item has that
        ' id.
        Dim ds = MyDataSet("select ifnull(items_unit_scancodes.scancode,'') as scancode,items_unit.discounted_price,items_unit.retail_price," &
                           "items_unit.cost_price,items_unit.min_price,func_itemMultiplier(items.item_id," & Cmb_Units.SelectedValue & ") as multiplier,items_unit.weight from items inner join items_unit on items.item_id=items_unit.item_id " &
                           "LEFT OUTER join items_unit_scancodes on items_unit.itemunit_id=items_unit_scancodes.itemunit_id  where items.item_id=" & IIf(MyConvertToDecimal(SlcMultiCombo_ItemAddbyBarcode.MyId) = 0, 0, SlcMultiCombo_ItemAddbyBarcode.MyId) & " and items_unit.itemunit_id=" & Cmb_Units.SelectedValue, "items")
        If ds.Tables(0).Rows.Count > 0 Then
            UnitQtyEqualTo = ds.Tables(0).Rows(0)("multiplier")
        Else
            UnitQtyEqualTo = 1
            Txt_Barcode.Text = ""
        End If

    End Sub
End Class
