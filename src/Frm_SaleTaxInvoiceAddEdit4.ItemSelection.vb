' Loads everything a sale tax invoice line needs once an item is picked in the item selector, and
' clears it when the item is removed. For a positive item id, every unit combo box is refilled
' with that item's units at the levels the parent form exposes, and a default unit is chosen.
' Rates, weight, barcode, tax percentages, the customer discount and an optional next serial then
' come from the parent's Item_Detail lookup. Either path ends in Cal_RateTaxtotal, which
' recomputes the line total and refreshes the sale rate, last purchase rate and item pictures.
' Pictures are downloaded into the temp folder and shown through SetPicImage, which disposes the
' image it replaces.
Imports System.Net
Imports System.IO
Imports System.Security.Cryptography
Imports System.Drawing
Imports ThoughtWorks.QRCode.Codec
Imports ThoughtWorks.QRCode.Codec.Data
Imports System.Data
Imports System.Data.OleDb
Imports System.Math
Partial Public Class Frm_SaleTaxInvoiceAddEdit4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any id that does not convert above zero takes the clearing path. Cal_RateTaxtotal runs after
    ''' both branches, so the totals and side panels always follow the new selection.
    ''' </summary>
    Private Sub SlcMultiCombo_Item_AfterSelectEvent() Handles SlcMultiCombo_Item.AfterSelectEvent
        If MyConvertToDecimal(SlcMultiCombo_Item.MyId) > 0 Then
            If SlcMultiCombo_Item.SelectedRow IsNot Nothing Then
                ' Copying Id and Name from the selected row keeps the stored id and the shown text
                ' in agreement.
                SlcMultiCombo_Item.MyId = SlcMultiCombo_Item.SelectedRow("Id")
                SlcMultiCombo_Item.MyText = SlcMultiCombo_Item.SelectedRow("Name")
            End If
            ' Checked again because the row's Id has just replaced the earlier value.
            If MyConvertToDecimal(SlcMultiCombo_Item.MyId) > 0 Then
                item_selected()
            End If
        Else
            item_notselected()
        End If
        Cal_RateTaxtotal()
    End Sub
    ''' <summary>
    ''' The combos are filled and given a selected index before Get_ItemRates runs, because it reads
    ''' Cmb_UnitRate.SelectedValue to scale every rate to the chosen unit.
    ''' </summary>
    Private Sub item_selected()

        ' Each unit combo uses the same filter: units of this item whose level appears in the
        ' VisibleLevels text, which is spliced into the IN list.
        FillComboBox(Cmb_Units, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", _
                             " where items_unit.level in (" + SourceForm.VisibleLevels + ") and items_unit.item_id=" & SlcMultiCombo_Item.MyId, "")
        FillComboBox(Cmb_UnitCarry, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", _
                             " where items_unit.level in (" + SourceForm.VisibleLevels + ") and items_unit.item_id=" & SlcMultiCombo_Item.MyId, "")
        FillComboBox(Cmb_UnitZakat, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", _
                             " where items_unit.level in (" + SourceForm.VisibleLevels + ") and items_unit.item_id=" & SlcMultiCombo_Item.MyId, "")
        FillComboBox(Cmb_UnitSaleRate, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", _
                             " where items_unit.level in (" + SourceForm.VisibleLevels + ") and items_unit.item_id=" & SlcMultiCombo_Item.MyId, "")

        FillComboBox(Cmb_UnitRaiseEditable, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", _
                             " where items_unit.level in (" + SourceForm.VisibleLevels + ") and items_unit.item_id=" & SlcMultiCombo_Item.MyId, "")
        FillComboBox(Cmb_UnitWastageEditable, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", _
                             " where items_unit.level in (" + SourceForm.VisibleLevels + ") and items_unit.item_id=" & SlcMultiCombo_Item.MyId, "")

        FillComboBox(Cmb_UnitRate, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", _
                                     " where items_unit.level in (" + SourceForm.VisibleLevels + ") and items_unit.item_id=" & SlcMultiCombo_Item.MyId, "")

        FillComboBox(Cmb_DiscOnRate, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", _
                             " where items_unit.level in (" + SourceForm.VisibleLevels + ") and items_unit.item_id=" & SlcMultiCombo_Item.MyId, "")

        ' UnitLevel_Default is treated as a 1-based position. With a default of 3 and only two
        ' units, index 1 (the last unit) is chosen. With a default of 2 and three units, index 1
        ' is chosen as well. A default of 0, or an empty list, gives index -1, which leaves no
        ' unit selected.
        If SourceForm.UnitLevel_Default > Cmb_Units.Items.Count Then
            Cmb_Units.SelectedIndex = Cmb_Units.Items.Count - 1
            Cmb_UnitRate.SelectedIndex = Cmb_UnitRate.Items.Count - 1
            Cmb_DiscOnRate.SelectedIndex = Cmb_DiscOnRate.Items.Count - 1

            Cmb_UnitCarry.SelectedIndex = Cmb_UnitCarry.Items.Count - 1
            Cmb_UnitZakat.SelectedIndex = Cmb_UnitZakat.Items.Count - 1
            Cmb_UnitSaleRate.SelectedIndex = Cmb_UnitSaleRate.Items.Count - 1

            Cmb_UnitRaiseEditable.SelectedIndex = Cmb_UnitSaleRate.Items.Count - 1
            Cmb_UnitWastageEditable.SelectedIndex = Cmb_UnitSaleRate.Items.Count - 1
        ElseIf SourceForm.UnitLevel_Default <= Cmb_Units.Items.Count Then
            Cmb_Units.SelectedIndex = SourceForm.UnitLevel_Default - 1
            Cmb_UnitRate.SelectedIndex = SourceForm.UnitLevel_Default - 1
            Cmb_DiscOnRate.SelectedIndex = SourceForm.UnitLevel_Default - 1

            Cmb_UnitCarry.SelectedIndex = SourceForm.UnitLevel_Default - 1
            Cmb_UnitZakat.SelectedIndex = SourceForm.UnitLevel_Default - 1
            Cmb_UnitSaleRate.SelectedIndex = SourceForm.UnitLevel_Default - 1

            Cmb_UnitRaiseEditable.SelectedIndex = SourceForm.UnitLevel_Default - 1
            Cmb_UnitWastageEditable.SelectedIndex = SourceForm.UnitLevel_Default - 1
        End If
        ' The balance and rates are loaded only after the units are selected, so both see the
        ' default unit.
        show_ItemBalance()
        Get_ItemRates()
    End Sub
    ''' <summary>
    ''' Refills every unit combo with the item_id=0 filter, then zeroes the rate, weight, cost,
    ''' minimum and balance fields and the three percentage fields kept on the form.
    ''' </summary>
    Private Sub item_notselected()
        FillComboBox(Cmb_Units, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", _
                             " where items_unit.item_id=0", "")
        FillComboBox(Cmb_UnitRate, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", _
                              " where items_unit.item_id=0", "")

        FillComboBox(Cmb_DiscOnRate, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", _
                             " where items_unit.item_id=0", "")

        FillComboBox(Cmb_UnitCarry, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", _
                             " where items_unit.item_id=0", "")
        FillComboBox(Cmb_UnitZakat, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", _
                             " where items_unit.item_id=0", "")
        FillComboBox(Cmb_UnitSaleRate, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", _
                             " where items_unit.item_id=0", "")
        FillComboBox(Cmb_UnitRaiseEditable, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", _
                               " where items_unit.item_id=0", "")

        FillComboBox(Cmb_UnitWastageEditable, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", _
                             " where items_unit.item_id=0", "")

        ' Numeric zeros assigned to Text are converted by VB to the string "0".
        Txt_Rate.Text = 0
        Txt_Barcode.Text = ""
        Txt_Weight.Text = 0
        Txt_RateMax.Text = 0
        Txt_SaleRate.Text = 0

        Txt_CostRateC.Text = 0
        Txt_MinRateC.Text = 0
        Txt_BalQtyC.Text = 0


        Txt_Carry.Text = 0
        Txt_Zakat.Text = 0
        TO_Percent = 0
        DistDisc_Percent = 0
        SoleDisc_Percent = 0
    End Sub


    ''' <summary>
    ''' The line total is recalculated first. After that, each side panel is refreshed only when the
    ''' parent form marks it as visible.
    ''' </summary>
    Private Sub Cal_RateTaxtotal()
        Calc_LineTotal()
        ' The lookup needs a numeric unit id, because SelectedValue is placed straight into the
        ' query.
        If SourceForm.SaleRate_Visible = 1 And IsNumeric(Cmb_UnitSaleRate.SelectedValue) Then
            Dim ds As DataSet = MyDataSet("select discounted_price from items_unit where itemunit_id=" & Cmb_UnitSaleRate.SelectedValue, "items_unit")

            If ds.Tables(0).Rows.Count > 0 Then
                ' The discounted price of the chosen sale-rate unit is shown rounded to
                ' SourceForm.Decimals places. When no row matches, the previous text stays.
                Txt_SaleRate.Text = MyConvertToCurrency_X(ds.Tables(0).Rows(0).Item(0), SourceForm.Decimals)
            End If
        End If
        If SourceForm.LastRateDate_Visible = 1 And IsNumeric(SlcMultiCombo_Item.MyId) Then
            ' Takes the newest voucher of the purchase voucher type that holds this item. MySQL's
            ' DATE_FORMAT gives the date as month name, day and year, and FORMAT gives the rate
            ' with two decimals and thousands separators.
            Dim ds As DataSet = MyDataSet("select DATE_FORMAT(dated,'%M %d, %Y'),format(rate,2) from saletax_d inner join saletax_m on saletax_d.saletaxm_id=saletax_m.saletaxm_id where saletax_d.item_id=" & SlcMultiCombo_Item.MyId & " and saletax_m.vouchertype_id=" & SourceForm.PurchaseVoucherType_Id & " order by saletax_m.dated desc limit 1", "saletax_d")
            If ds.Tables(0).Rows.Count > 0 Then
                Txt_LastRate.Text = ds.Tables(0).Rows(0).Item(1)
                Txt_LastRateDate.Text = ds.Tables(0).Rows(0).Item(0)
            Else
                ' "0" and "-" act as placeholders when there is no earlier purchase or the panel
                ' is hidden.
                Txt_LastRate.Text = "0"
                Txt_LastRateDate.Text = "-"
            End If
        Else
            Txt_LastRate.Text = "0"
            Txt_LastRateDate.Text = "-"
        End If
        If SourceForm.itemAttachmentViewer_Visible = 1 And SlcMultiCombo_Item.MyId <> "" Then
            ' The grid and the picture are cleared first, so a previous item's pictures never
            ' remain beside the new item.
            Grd_Pics.RowCount = 0
            SetPicImage(Nothing)

            Dim ds_pic As DataSet = MyDataSet("SELECT * from items_pic  WHERE item_id = " & SlcMultiCombo_Item.MyId & " ORDER BY itempic_id", "items_pic")
            For i = 0 To ds_pic.Tables(0).Rows.Count - 1
                Dim dr As DataRow = ds_pic.Tables(0).Rows(i)
                Grd_Pics.Rows.Add(dr.Item("itempic_id"), dr.Item("pic_filename"), dr.Item("original_filename"))
                dr = Nothing

            Next
            Grd_Pics.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Grd_Pics.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            If Grd_Pics.Rows.Count > 0 Then
                ' The click handler reads the grid's current cell and never its event arguments,
                ' so passing Nothing is enough to show a picture.
                Grd_Pics_CellClick(Me, Nothing)
            End If
        End If
    End Sub
    Private Sub Get_ItemRates()

        ' The many empty arguments and the fixed 01/01/1901 date are passed as they stand. The
        ' item, customer, company, fiscal year and rate unit drive the lookup.
        Dim ItemDetail = SourceForm.Item_Detail(SourceForm, SourceForm.Item_VoucherTypeId, MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId), "", MyConvertToDecimal(SlcMultiCombo_Item.MyId), "", "01/01/1901", "", "", "", "", CInt(SourceForm.Cmb_Company.SelectedValue), CInt(SourceForm.Cmb_FiscalYear.SelectedValue), Cmb_UnitRate.SelectedValue, 0)
        TaxMethod_Id = ItemDetail.TaxMethod_Id
        Txt_Weight.Text = MyConvertToCurrency_X(ItemDetail.weight * ItemDetail.UnitrateEqualTo, SourceForm.Decimals)
        Txt_Qty4.Text = ItemDetail.qty4
        Txt_Qty2.Text = ItemDetail.qty2
        Txt_Barcode.Text = ItemDetail.barcode


        ' Per-unit figures are multiplied by UnitRateEqualTo to express them in the chosen unit.
        ' For example, a retail price of 50 with UnitRateEqualTo of 12 gives 600.
        Txt_CostRateC.Text = ItemDetail.Current_Cost * ItemDetail.UnitRateEqualTo
        Txt_MinRateC.Text = ItemDetail.MinSelling_price * ItemDetail.UnitRateEqualTo
        Txt_RateMax.Text = MyConvertToCurrency_X(ItemDetail.retail_price * ItemDetail.UnitRateEqualTo, SourceForm.Decimals)
        UnitRateEqualTo = ItemDetail.UnitRateEqualTo
        ' Index 0 uses the retail price, 1 the discounted price and 2 the minimum selling price.
        ' Any other index leaves Txt_Rate unchanged.
        Select Case Cmb_RateType.SelectedIndex
            Case 0
                Txt_Rate.Text = MyConvertToCurrency_X(ItemDetail.retail_price * ItemDetail.UnitRateEqualTo, SourceForm.Decimals)
            Case 1
                Txt_Rate.Text = MyConvertToCurrency_X(ItemDetail.discounted_price * ItemDetail.UnitRateEqualTo, SourceForm.Decimals)
            Case 2
                Txt_Rate.Text = MyConvertToCurrency_X(ItemDetail.MinSelling_price * ItemDetail.UnitRateEqualTo, SourceForm.Decimals)
        End Select
        ' The customer's DiscPerPc is used only when the column is visible. A missing customer row
        ' gives 0.
        If SourceForm.DiscOnRate_Visible = 1 Then
            Dim DsDisc As DataSet = MyDataSet("select DiscPerPc from customers where customer_id=" & MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId), "customers")
            If DsDisc.Tables(0).Rows.Count > 0 Then
                Txt_DiscOnRate.Text = DsDisc.Tables(0).Rows(0).Item(0)
            Else
                Txt_DiscOnRate.Text = 0
            End If
        Else
            Txt_DiscOnRate.Text = 0
        End If


        ' Tax percentages are overwritten only for tax methods 0, 3 and 4. Other methods keep
        ' whatever the boxes already hold.
        If ItemDetail.TaxMethod_Id = 0 Or ItemDetail.TaxMethod_Id = 3 Or ItemDetail.TaxMethod_Id = 4 Then
            Txt_TaxPercent.Text = ItemDetail.Tax_Multiplier
            Txt_Tax2Percent.Text = ItemDetail.Tax2_Multiplier
        End If
        calc_to_dd_sd()
        'here we are retrieving serial no
        If Text = "Add New " & SourceForm.Text Then
            ' A serial is proposed only when adding a record and Serial_Default is 2. It takes the
            ' form ref, a dash, and a four-digit counter.
            Dim SerialDefault As Integer = SourceForm.Serial_Default
            If SerialDefault = 2 Then
                ' The ref is escaped before it is placed inside quoted SQL literals. The "" &
                ' prefix turns a missing ref into an empty string.
                Dim RefLiteral As String = MySql.Data.MySqlClient.MySqlHelper.EscapeString("" & ItemDetail.ref)
                ' Among this fiscal year, company, voucher type and item, the query looks at
                ' serials that start with the ref. It takes the four characters that follow the
                ' ref and one separator, returns their maximum, and gives 0 when there are none.
                ' For ref "AB" with "AB-0007" on file, it reads "0007", and 7+1 is formatted as
                ' "AB-0008".
                Dim dsSerial As DataSet = MyDataSet("select ifnull(max( mid(saletax_d.serial, instr(saletax_d.serial,'" & RefLiteral & "')+length('" & RefLiteral & "')+1, 4) ),0) " _
                & "from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id " _
                & "where fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & " and companies_id=" & SourceForm.Cmb_Company.SelectedValue & " and vouchertype_id=" & SourceForm.Tag & " and saletax_d.item_id=" & MyConvertToDecimal(SlcMultiCombo_Item.MyId) & " and mid(saletax_d.serial,1, length('" & RefLiteral & "')) = '" & RefLiteral & "'", "saletax_d")
                SlcMultiCombo_Serial.MyText = ItemDetail.ref & "-" & Format(dsSerial.Tables(0).Rows(0).Item(0) + 1, "0000")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Any failure while downloading or loading the file clears the picture rather than raising an
    ''' error. No current row means there is nothing to show.
    ''' </summary>
    Private Sub Grd_Pics_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grd_Pics.CellClick
        Try
            If Grd_Pics.CurrentCellAddress.Y < 0 Then Exit Sub
            Using myWebClient As WebClient = New WebClient
                myWebClient.Credentials = New NetworkCredential(My.Settings.PicturePreviewFtp_User, My.Settings.PicturePreviewFtp_Password)
                Dim fileName As String = Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("File Name(s)").Value
                ' Rows with an empty "File Name(s)" cell show nothing.
                If fileName = "" Then Return
                ' A file already in the temp folder under its server file name is reused and not
                ' downloaded again.
                Dim tempFile As String = Path.GetTempPath + "\" + Path.GetFileName("" & Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("pic_filename").Value)
                If File.Exists(tempFile) = False Then
                    myWebClient.DownloadFile(SourceForm.ftpServer_address & Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("pic_filename").Value, tempFile)
                End If
                ' Image.FromFile keeps the file locked while the image is open. Copying it into a
                ' new Bitmap and disposing the original releases the temp file for later reuse.
                Using img As Image = Image.FromFile(tempFile)
                    SetPicImage(New Bitmap(img))
                End Using
            End Using
        Catch
            SetPicImage(Nothing)
        End Try
    End Sub
    ''' <summary>
    ''' The new image is assigned before the old one is disposed, so the picture box never holds a
    ''' disposed image. Passing Nothing clears the box.
    ''' </summary>
    Private Sub SetPicImage(ByVal newImage As Image)
        Dim oldImage As Image = Pic_Pics.Image
        Pic_Pics.Image = newImage
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
End Class
