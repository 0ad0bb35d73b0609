' Lets the user enter one priced article line for a rice sale. Load fills the lookup combos from
' the parent's voucher type ids and, when the caption equals "Edit " plus the parent's heading,
' copies the current grid row into the fields. Weights_TextChanged keeps net weight, maunds and
' amount in step. Cmd_Ok writes the fields back into a new or the current grid row and inserts or
' updates the matching database row. The caption is the only mode switch, so the caller has to set
' it before the dialog loads.
Imports MySql.Data.MySqlClient
''' <summary>
''' Adds or edits one article line of the parent rice sale (roles 1 and 3) through the parent's
''' Grd_Items, and writes the line to salerice_articles_d straight away.
''' </summary>
Public Class Frm_SaleRiceArticlesAddEdit
    Public SourceForm As Frm_SaleRice

    Private Sub Frm_SaleRiceArticlesAddEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With SourceForm
            ' Location, crop and brand all come from customer_type and are told apart only by the
            ' voucher type id the parent supplies for each. Articles must be both active and
            ' postable.
            FillComboBox(Cmb_Location, "customer_type", "customertype_id", "customertype_name", " where vouchertype_id=" & .Location_VoucherTypeId & " order by customertype_name", "")
            FillComboBox(Cmb_Article, "items", "item_id", "item_name", " where active=1 and ispostable=1 and vouchertype_id=" & .Article_VoucherTypeId & " order by item_name", "")
            FillComboBox(Cmb_Crop, "customer_type", "customertype_id", "customertype_name", " where vouchertype_id=" & .crop_VoucherTypeId & " order by customertype_name", "")
            FillComboBox(Cmb_Brand, "customer_type", "customertype_id", "customertype_name", " where vouchertype_id=" & .Brand_VoucherTypeId & " order by customertype_name", "")
        End With
        ' These three boxes are derived by Weights_TextChanged, so they are locked against typing.
        LockTextbox(Txt_NetWeight)
        LockTextbox(Txt_NetWeightMnd)
        LockTextbox(Txt_Amount)

        ' The caption has to equal "Edit " plus the parent's heading exactly; otherwise the fields
        ' start at zero, as for a new line.
        If Me.Text = "Edit " & SourceForm.Lbl_HeadingItems.Text Then
            ' The row edited is the one holding the parent grid's current cell. Appending "" turns
            ' a null cell into an empty string.
            With SourceForm.Grd_Items.Rows(SourceForm.Grd_Items.CurrentCellAddress.Y)
                Txt_GP_No.Text = .Cells("G.P.No.").Value & ""
                Txt_Vehicle.Text = .Cells("Vehicle").Value & ""
                ShowComboText(Cmb_Location, MyConvertToDecimal(.Cells("From Location #").Value))
                ShowComboText(Cmb_Article, MyConvertToDecimal(.Cells("item_id").Value))
                ShowComboText(Cmb_Crop, MyConvertToDecimal(.Cells("crop_id").Value))
                ShowComboText(Cmb_Brand, MyConvertToDecimal(.Cells("brand_id").Value))
                Txt_Bags.Text = MyConvertToDecimal(.Cells("Bags").Value)
                Txt_WeightPerBag.Text = MyConvertToDecimal(.Cells("Wt.(Kg.) /Bag").Value)
                ' Setting gross, bardana and rate fires Weights_TextChanged each time, so net
                ' weight, maunds and amount are recalculated from the loaded values rather than
                ' copied from the row.
                Txt_GrossWeight.Text = MyConvertToDecimal(.Cells("Gross Wt. (Kg.)").Value)
                Txt_BardanaWeight.Text = MyConvertToDecimal(.Cells("Bardana Wt. (Kg.)").Value)
                Txt_Rate.Text = MyConvertToDecimal(.Cells("Rate/Mnd").Value)
            End With
        Else
            ' The zero starting values also fire the recalculation, so the derived boxes show
            ' results computed from zero.
            Txt_Bags.Text = 0
            Txt_WeightPerBag.Text = 0
            Txt_GrossWeight.Text = 0
            Txt_BardanaWeight.Text = 0
            Txt_Rate.Text = 0
        End If
    End Sub

    ' Net weight = gross - bardana; maunds of 40 kg; amount = maunds x rate per maund.
    Private Sub Weights_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_GrossWeight.TextChanged, Txt_BardanaWeight.TextChanged, Txt_Rate.TextChanged
        ' For a gross of 5000 kg and bardana of 50 kg, net is 4950 kg and 4950 / 40 = 123.75
        ' maunds; at a rate of 3000 the amount is 371250, rounded to 2 places. A bardana above the
        ' gross gives a negative net.
        Dim NetKg As Decimal = MyConvertToDecimal(Txt_GrossWeight.Text) - MyConvertToDecimal(Txt_BardanaWeight.Text)
        Txt_NetWeight.Text = MyConvertToCurrency_X(NetKg, 2)
        Txt_NetWeightMnd.Text = MyConvertToCurrency_X(NetKg / 40, 2)
        Txt_Amount.Text = MyConvertToCurrency_X(Math.Round(NetKg / 40 * MyConvertToDecimal(Txt_Rate.Text), 2), 2)
    End Sub

    Private Sub Cmd_Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Ok.Click
        ' A line needs a numeric article id and a positive gross weight; bags and rate may stay
        ' zero.
        If Not IsNumeric(Cmb_Article.SelectedValue) Or MyConvertToDecimal(Txt_GrossWeight.Text) <= 0 Then
            MsgBox("Please select an article and enter its weight")
            Exit Sub
        End If
        Dim Row As DataGridViewRow
        ' The command text is built in two parts: the mode supplies the statement head, and the
        ' shared column list is appended after the grid row is filled.
        Dim cmd As New MySqlCommand("", conn)
        With SourceForm.Grd_Items
            If Me.Text = "Add New " & SourceForm.Lbl_HeadingItems.Text Then
                Row = .Rows(.Rows.Add())
                Row.Cells("seq_id").Value = .Rows.Count - 1
                Row.Cells("Edit_Status").Value = Detail_EditStatus.Inserted
                ' Lines entered here are direct lines, so both link columns are 0 and the line
                ' never counts as a loading against an order line with a non-zero id.
                cmd.CommandText = "insert into salerice_articles_d set salerice_articles_id=@id,linked_vouchertype_id=0,linked_salerice_articles_id=0,"
                ' A new line takes its id from NextAvailableID and keeps it in d_id, which later
                ' becomes the @id of the insert.
                Row.Cells("d_id").Value = NextAvailableID("salerice_articles_d", "salerice_articles_id", "")
            ElseIf Me.Text = "Edit " & SourceForm.Lbl_HeadingItems.Text Then
                ' In edit mode the line keeps its existing d_id, which the update uses in its
                ' where clause.
                Row = .Rows(.CurrentCellAddress.Y)
                Row.Cells("Edit_Status").Value = Detail_EditStatus.Edited
                cmd.CommandText = "update salerice_articles_d set "
            Else
                ' A caption matching neither mode writes nothing and leaves the dialog open.
                Exit Sub
            End If
        End With
        Row.Cells("G.P.No.").Value = Txt_GP_No.Text
        Row.Cells("Vehicle").Value = Txt_Vehicle.Text
        ' Each lookup is stored in the grid twice: as an id for saving and as the text shown.
        Row.Cells("From Location #").Value = MyConvertToDecimal(Cmb_Location.SelectedValue)
        Row.Cells("From Location").Value = Cmb_Location.Text
        Row.Cells("item_id").Value = Cmb_Article.SelectedValue
        Row.Cells("Article Name").Value = Cmb_Article.Text
        Row.Cells("crop_id").Value = MyConvertToDecimal(Cmb_Crop.SelectedValue)
        Row.Cells("Crop").Value = Cmb_Crop.Text
        Row.Cells("brand_id").Value = MyConvertToDecimal(Cmb_Brand.SelectedValue)
        Row.Cells("Brand").Value = Cmb_Brand.Text
        Row.Cells("Bags").Value = MyConvertToDecimal(Txt_Bags.Text)
        Row.Cells("Wt.(Kg.) /Bag").Value = MyConvertToCurrency_X(MyConvertToDecimal(Txt_WeightPerBag.Text), 2)
        Row.Cells("Gross Wt. (Kg.)").Value = MyConvertToCurrency_X(MyConvertToDecimal(Txt_GrossWeight.Text), 2)
        Row.Cells("Bardana Wt. (Kg.)").Value = MyConvertToCurrency_X(MyConvertToDecimal(Txt_BardanaWeight.Text), 2)
        Row.Cells("Net Weight (Kg.)").Value = Txt_NetWeight.Text
        Row.Cells("Net Weight (Mnd.)").Value = Txt_NetWeightMnd.Text
        Row.Cells("Rate/Mnd").Value = MyConvertToCurrency_X(MyConvertToDecimal(Txt_Rate.Text), 2)
        Row.Cells("Net Amount").Value = Txt_Amount.Text

        ' The where clause is added only for an update, detected from the statement head. The
        ' insert uses MySQL's SET form, so both statements share one column list.
        cmd.CommandText &= "salerice_id=@salerice_id,gp_no=@gp_no,vehicle=@vehicle,locationfrom_id=@locationfrom_id,item_id=@item_id,crop_id=@crop_id,brand_id=@brand_id,bags=@bags,bagweight=@bagweight,gross_weight=@gross_weight,emptybag_weight=@emptybag_weight,net_weight=@net_weight,article_rate=@article_rate,net_Amount=@net_Amount,seq_id=@seq_id" & IIf(cmd.CommandText.StartsWith("update"), " where salerice_articles_id=@id", "")
        cmd.Parameters.AddWithValue("@id", MyConvertToDecimal(Row.Cells("d_id").Value))
        cmd.Parameters.AddWithValue("@salerice_id", MyConvertToDecimal(SourceForm.Txt_Id.Text))
        cmd.Parameters.AddWithValue("@gp_no", Txt_GP_No.Text)
        cmd.Parameters.AddWithValue("@vehicle", Txt_Vehicle.Text)
        cmd.Parameters.AddWithValue("@locationfrom_id", MyConvertToDecimal(Cmb_Location.SelectedValue))
        cmd.Parameters.AddWithValue("@item_id", MyConvertToDecimal(Cmb_Article.SelectedValue))
        cmd.Parameters.AddWithValue("@crop_id", MyConvertToDecimal(Cmb_Crop.SelectedValue))
        cmd.Parameters.AddWithValue("@brand_id", MyConvertToDecimal(Cmb_Brand.SelectedValue))
        cmd.Parameters.AddWithValue("@bags", MyConvertToDecimal(Txt_Bags.Text))
        cmd.Parameters.AddWithValue("@bagweight", MyConvertToDecimal(Txt_WeightPerBag.Text))
        cmd.Parameters.AddWithValue("@gross_weight", MyConvertToDecimal(Txt_GrossWeight.Text))
        cmd.Parameters.AddWithValue("@emptybag_weight", MyConvertToDecimal(Txt_BardanaWeight.Text))
        cmd.Parameters.AddWithValue("@net_weight", MyConvertToDecimal(Txt_NetWeight.Text))
        cmd.Parameters.AddWithValue("@article_rate", MyConvertToDecimal(Txt_Rate.Text))
        cmd.Parameters.AddWithValue("@net_Amount", MyConvertToDecimal(Txt_Amount.Text))
        ' seq_id is the row's position in the grid at this moment.
        cmd.Parameters.AddWithValue("@seq_id", Row.Index)
        cmd.ExecuteNonQuery()
        ' Disposing closes the dialog; by then the line is already stored in salerice_articles_d.
        Me.Dispose()
    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Me.Dispose()
    End Sub
End Class
