' Records a loading taken against an order line that still has weight to deliver. Load lists the
' allowed order voucher types and clears the fields. The dropdown queries the customer's order
' lines with their remaining gross weight, and picking one copies its location, article, crop,
' brand, bag weight and per-bag empty weight into the form. Txt_Bags_TextChanged derives gross,
' bardana and net weights from bags, and Cmd_Ok refuses a gross above the picked balance before it
' adds a grid row and inserts it with its link. Text box Tag properties carry the picked ids and
' the balance between these handlers.
Imports MySql.Data.MySqlClient
''' <summary>
''' Adds one loading (uplifting) line of the parent rice sale (role 2) against a line of one of the
''' customer's sale orders, in the way Frm_ProcessingRiceLoadingAddEdit loads against them, and
''' writes it to salerice_articles_d straight away.
''' </summary>
Public Class Frm_SaleRiceArticlesLoadingAddEdit
    Public SourceForm As Frm_SaleRice

    Private Sub Frm_SaleRiceArticlesLoadingAddEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' LinkWith_VoucherTypeId is a comma-separated list. Each piece goes through
        ' MyConvertToDecimal and CLng, so only whole numbers are joined into the IN list; for
        ' example, "12,15" stays "12,15".
        FillComboBox(Cmb_LinkWith, "vouchertype", "vouchertype.vouchertype_id", "vouchertype.vouchertype_name",
                     " where  vouchertype_id in (" & String.Join(",", (SourceForm.LinkWith_VoucherTypeId & "").Split(","c).Select(Function(x) CStr(CLng(MyConvertToDecimal(x))))) & ")", "")
        ' The first allowed voucher type is preselected, so the dropdown can run without the user
        ' choosing one.
        If Cmb_LinkWith.Items.Count > 0 Then Cmb_LinkWith.SelectedIndex = 0
        ' Every field copied from the order line or derived from bags is locked. Bags and weight
        ' per bag are left unlocked by this loop.
        For Each Box As TextBox In {Txt_Location, Txt_Item, Txt_Crop, Txt_Brand, Txt_GrossWeight, Txt_BardanaWeight, Txt_NetWeight, Txt_NetWeightMnd}
            LockTextbox(Box)
        Next
        SlcMultiCombo_LinkedWith.MyId = ""
        SlcMultiCombo_LinkedWith.MyText = ""
        ' The Tags start at 0, so Cmd_Ok's check on Txt_Item.Tag fails until an order line is
        ' picked, and the empty-bag weight used by the bag handler is zero.
        Txt_Location.Tag = 0 : Txt_Item.Tag = 0 : Txt_Crop.Tag = 0 : Txt_Brand.Tag = 0
        Txt_GrossWeight.Tag = 0 : Txt_BardanaWeight.Tag = 0
        ' Setting bags fires Txt_Bags_TextChanged, so the weight boxes start from zero results.
        Txt_Bags.Text = 0
        Txt_WeightPerBag.Text = 0
    End Sub

    ' Order lines of the customer with weight still to load: ordered gross less what sale loadings
    ' and processing loadings have already taken.
    Private Sub SlcMultiCombo_LinkedWith_Dropdown() Handles SlcMultiCombo_LinkedWith.Dropdown
        ' Without a numeric voucher type there is no order set to search.
        If Not IsNumeric(Cmb_LinkWith.SelectedValue) Then Exit Sub
        ' Take an order line of 10000 kg gross with 4000 kg loaded in sale loadings and 2500 kg in
        ' processing loadings, all linked to it under the same voucher type. Its Bal. Weight is
        ' 10000 - 4000 - 2500 = 3500, and HAVING drops lines whose balance is 0 or below. The
        ' empty-bag weight is divided by bags, with 0 bags read as 1.
        Dim cmd As New MySqlCommand("SELECT Ordered.salerice_articles_id Id, concat(salerice_m.Display_Id,'/',ifnull(location.customertype_name,''),'/',items.item_name,'/',ifnull(brand.customertype_name,'')) Detail, " &
            "Ordered.locationfrom_id, ifnull(location.customertype_name,'') location_name, Ordered.item_id, items.item_name, Ordered.crop_id, ifnull(crop.customertype_name,'') crop_name, Ordered.brand_id, ifnull(brand.customertype_name,'') brand_name, Ordered.bagweight, Ordered.emptybag_weight/if(Ordered.bags=0,1,Ordered.bags) emptybag_perbag, " &
            "Ordered.gross_weight-(select ifnull(sum(gross_weight),0) from salerice_articles_d Loaded where Ordered.salerice_articles_id=Loaded.linked_salerice_articles_id and salerice_m.vouchertype_id=Loaded.linked_vouchertype_id)-(select ifnull(sum(gross_weight),0) from processrice_loading Loaded where Ordered.salerice_articles_id=Loaded.linked_salerice_articles_id and salerice_m.vouchertype_id=Loaded.linked_vouchertype_id) as `Bal. Weight` " &
            "FROM salerice_articles_d Ordered inner join salerice_m on Ordered.salerice_id=salerice_m.salerice_id inner join items on Ordered.item_id=items.item_id left join customer_type location on Ordered.locationfrom_id=location.customertype_id left join customer_type brand on Ordered.brand_id=brand.customertype_id left join customer_type crop on Ordered.crop_id=crop.customertype_id " &
            "WHERE salerice_m.vouchertype_id=@vouchertype_id and salerice_m.fiscalyear_id=@fiscalyear_id and salerice_m.company_id=@company_id and salerice_m.customer_id=@customer_id having `Bal. Weight`>0", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Cmb_LinkWith.SelectedValue)
        cmd.Parameters.AddWithValue("@fiscalyear_id", SourceForm.Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@company_id", SourceForm.Cmb_Company.SelectedValue)
        ' The customer comes from the parent form; with none picked there, the id passed is 0.
        cmd.Parameters.AddWithValue("@customer_id", MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId))
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        SlcMultiCombo_LinkedWith.Table = dt
        ' The picker shows the order line id, and the readable Detail string is set as its text
        ' after a pick.
        SlcMultiCombo_LinkedWith.DisplayMember = "Id"
        SlcMultiCombo_LinkedWith.ColumnsToDisplay = New String() {"Id", "Detail", "Bal. Weight"}
    End Sub

    ' The picked order line gives the location, article, crop, brand, packing and the balance.
    Private Sub SlcMultiCombo_LinkedWith_AfterSelectEvent() Handles SlcMultiCombo_LinkedWith.AfterSelectEvent
        If SlcMultiCombo_LinkedWith.Table Is Nothing Then Exit Sub
        ' The chosen id is looked up in the table the dropdown last loaded. If no row matches, the
        ' form is left as it was.
        Dim Found() As DataRow = SlcMultiCombo_LinkedWith.Table.Select("Id=" & MyConvertToDecimal(SlcMultiCombo_LinkedWith.MyId))
        If Found.Length = 0 Then Exit Sub
        With Found(0)
            SlcMultiCombo_LinkedWith.MyText = .Item("Detail")
            Txt_Location.Tag = .Item("locationfrom_id") : Txt_Location.Text = .Item("location_name")
            Txt_Item.Tag = .Item("item_id") : Txt_Item.Text = .Item("item_name")
            Txt_Crop.Tag = .Item("crop_id") : Txt_Crop.Text = .Item("crop_name")
            Txt_Brand.Tag = .Item("brand_id") : Txt_Brand.Text = .Item("brand_name")
            ' The balance and the per-bag empty weight are kept in Tags rather than shown, for use
            ' by Cmd_Ok and the bag handler.
            Txt_GrossWeight.Tag = .Item("Bal. Weight")
            Txt_BardanaWeight.Tag = .Item("emptybag_perbag")
            ' The weight per bag is set last, so Txt_Bags_TextChanged fires only after
            ' Txt_BardanaWeight.Tag already holds the new order's empty weight, and the
            ' recalculation uses it.
            Txt_WeightPerBag.Text = MyConvertToCurrency_X(.Item("bagweight"), 2)
        End With
    End Sub

    ' Gross = bags x weight per bag; bardana = bags x the order's empty bag weight per bag.
    Private Sub Txt_Bags_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Bags.TextChanged, Txt_WeightPerBag.TextChanged
        ' For 100 bags of 50 kg with 0.2 kg empty weight per bag: gross is 5000, bardana is 20,
        ' net is 4980 kg, and 4980 / 40 = 124.5 maunds.
        Dim Bags As Decimal = MyConvertToDecimal(Txt_Bags.Text)
        Dim Gross As Decimal = Bags * MyConvertToDecimal(Txt_WeightPerBag.Text)
        Dim Bardana As Decimal = Bags * MyConvertToDecimal(Txt_BardanaWeight.Tag)
        Txt_GrossWeight.Text = MyConvertToCurrency_X(Gross, 2)
        Txt_BardanaWeight.Text = MyConvertToCurrency_X(Bardana, 2)
        Txt_NetWeight.Text = MyConvertToCurrency_X(Gross - Bardana, 2)
        Txt_NetWeightMnd.Text = MyConvertToCurrency_X((Gross - Bardana) / 40, 2)
    End Sub

    Private Sub Cmd_Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Ok.Click
        ' A zero Txt_Item.Tag means no order line was picked; that, or zero bags, ends the click
        ' with no message.
        If MyConvertToDecimal(Txt_Item.Tag) = 0 Or MyConvertToDecimal(Txt_Bags.Text) <= 0 Then Exit Sub
        ' The gross is compared with the balance read when the line was picked, not queried again.
        ' For example, a balance of 3500 refuses 80 bags of 50 kg, which is 4000.
        If MyConvertToDecimal(Txt_GrossWeight.Text) > MyConvertToDecimal(Txt_GrossWeight.Tag) Then
            MsgBox("Entered weight is more than the order's balance")
            Txt_Bags.SelectAll()
            Txt_Bags.Focus()
            Exit Sub
        End If
        ' The new id is taken before the grid row is added, and it serves as both d_id and the
        ' insert's key.
        Dim Id As Long = NextAvailableID("salerice_articles_d", "salerice_articles_id", "")
        With SourceForm.Grd_Items
            Dim Row As DataGridViewRow = .Rows(.Rows.Add())
            Row.Cells("d_id").Value = Id
            ' The link columns tie the row to the order line. Later dropdowns subtract this row's
            ' gross from that line's balance, and Tb_Delete on a form of the order's voucher type
            ' finds it as a reference.
            Row.Cells("linked_salerice_vouchertype_id").Value = Cmb_LinkWith.SelectedValue
            Row.Cells("Trans. Type").Value = Cmb_LinkWith.Text
            Row.Cells("linked_salerice_articles_id").Value = SlcMultiCombo_LinkedWith.MyId
            Row.Cells("Trans. # / Detail").Value = SlcMultiCombo_LinkedWith.MyText
            Row.Cells("G.P.No.").Value = Txt_GP_No.Text
            Row.Cells("Vehicle").Value = Txt_Vehicle.Text
            Row.Cells("From Location #").Value = Txt_Location.Tag
            Row.Cells("From Location").Value = Txt_Location.Text
            Row.Cells("item_id").Value = Txt_Item.Tag
            Row.Cells("Article Name").Value = Txt_Item.Text
            Row.Cells("crop_id").Value = Txt_Crop.Tag
            Row.Cells("Crop").Value = Txt_Crop.Text
            Row.Cells("brand_id").Value = Txt_Brand.Tag
            Row.Cells("Brand").Value = Txt_Brand.Text
            Row.Cells("Bags").Value = MyConvertToDecimal(Txt_Bags.Text)
            ' The grid gets the formatted text of the weight boxes, while the insert below stores
            ' their converted numbers.
            Row.Cells("Wt.(Kg.) /Bag").Value = Txt_WeightPerBag.Text
            Row.Cells("Gross Wt. (Kg.)").Value = Txt_GrossWeight.Text
            Row.Cells("Bardana Wt. (Kg.)").Value = Txt_BardanaWeight.Text
            Row.Cells("Net Weight (Kg.)").Value = Txt_NetWeight.Text
            Row.Cells("Net Weight (Mnd.)").Value = Txt_NetWeightMnd.Text
            ' A loading line carries no rate or amount; both are 0 in the grid and in the row
            ' written.
            Row.Cells("Rate/Mnd").Value = 0
            Row.Cells("Net Amount").Value = 0
            ' seq_id is the new row's grid index, and the same value is written to the database.
            Row.Cells("seq_id").Value = Row.Index
            Row.Cells("Edit_Status").Value = Detail_EditStatus.Inserted
            Dim cmd As New MySqlCommand("insert into salerice_articles_d set salerice_articles_id=@id,salerice_id=@salerice_id,linked_vouchertype_id=@linked_vouchertype_id,linked_salerice_articles_id=@linked_id,gp_no=@gp_no,vehicle=@vehicle,locationfrom_id=@locationfrom_id,item_id=@item_id,crop_id=@crop_id,brand_id=@brand_id,bags=@bags,bagweight=@bagweight,gross_weight=@gross_weight,emptybag_weight=@emptybag_weight,net_weight=@net_weight,article_rate=0,net_Amount=0,seq_id=@seq_id", conn)
            cmd.Parameters.AddWithValue("@id", Id)
            cmd.Parameters.AddWithValue("@salerice_id", MyConvertToDecimal(SourceForm.Txt_Id.Text))
            cmd.Parameters.AddWithValue("@linked_vouchertype_id", MyConvertToDecimal(Cmb_LinkWith.SelectedValue))
            cmd.Parameters.AddWithValue("@linked_id", MyConvertToDecimal(SlcMultiCombo_LinkedWith.MyId))
            cmd.Parameters.AddWithValue("@gp_no", Txt_GP_No.Text)
            cmd.Parameters.AddWithValue("@vehicle", Txt_Vehicle.Text)
            cmd.Parameters.AddWithValue("@locationfrom_id", MyConvertToDecimal(Txt_Location.Tag))
            cmd.Parameters.AddWithValue("@item_id", MyConvertToDecimal(Txt_Item.Tag))
            cmd.Parameters.AddWithValue("@crop_id", MyConvertToDecimal(Txt_Crop.Tag))
            cmd.Parameters.AddWithValue("@brand_id", MyConvertToDecimal(Txt_Brand.Tag))
            cmd.Parameters.AddWithValue("@bags", MyConvertToDecimal(Txt_Bags.Text))
            cmd.Parameters.AddWithValue("@bagweight", MyConvertToDecimal(Txt_WeightPerBag.Text))
            cmd.Parameters.AddWithValue("@gross_weight", MyConvertToDecimal(Txt_GrossWeight.Text))
            cmd.Parameters.AddWithValue("@emptybag_weight", MyConvertToDecimal(Txt_BardanaWeight.Text))
            cmd.Parameters.AddWithValue("@net_weight", MyConvertToDecimal(Txt_NetWeight.Text))
            cmd.Parameters.AddWithValue("@seq_id", Row.Index)
            ' The row goes to salerice_articles_d under the parent's current salerice_id straight
            ' away, and then the dialog closes.
            cmd.ExecuteNonQuery()
        End With
        Me.Dispose()
    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Me.Dispose()
    End Sub
End Class
