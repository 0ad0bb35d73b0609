' Opens in add or edit mode by comparing its caption with "Add New " or "Edit " plus the parent's
' by-product heading. Load fills the location, item and crop lists and, when editing, copies the
' current grid row's inputs into the boxes. Weights_TextChanged derives gross, net, maunds and
' amount whenever an input box changes. OK validates, writes the values into the parent grid row,
' runs an insert or update on the shared connection conn, and disposes the dialog. SourceForm and
' the caption must be set before the form loads.
Imports MySql.Data.MySqlClient
''' <summary>
''' Adds or edits one by-product line (broken rice, bran and the like put into a godown) of the parent processing
''' record through the parent's Grd_OutputBy, and writes the line to processrice_output_by
''' straight away, as the input and loading dialogs do.
''' </summary>
Public Class Frm_ProcessingRiceOutputByAddEdit
    ''' <summary>
    ''' Set by the caller before showing. It gives access to the parent's grids, heading label,
    ''' Txt_Id, Txt_InputWeight and voucher type ids.
    ''' </summary>
    Public SourceForm As Frm_ProcessingRice

    Private Sub Frm_ProcessingRiceOutputByAddEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With SourceForm
            ' Location and crop both come from customer_type and are told apart only by the
            ' parent's voucher type id.
            FillComboBox(Cmb_Location, "customer_type", "customertype_id", "customertype_name", " where vouchertype_id=" & .Location_VoucherTypeId & " order by customertype_name", "")
            FillComboBox(Cmb_Article, "items", "item_id", "item_name", " where active=1 and ispostable=1 and vouchertype_id=" & .Article_VoucherTypeId & " order by item_name", "")
            FillComboBox(Cmb_Crop, "customer_type", "customertype_id", "customertype_name", " where vouchertype_id=" & .crop_VoucherTypeId & " order by customertype_name", "")
        End With
        ' The four derived boxes are read-only because Weights_TextChanged fills them.
        LockTextbox(Txt_GrossWeight)
        LockTextbox(Txt_NetWeight)
        LockTextbox(Txt_NetWeightMnd)
        LockTextbox(Txt_Amount)
        ' Needs an exact caption match; anything else starts every input at zero, as for a new
        ' line.
        If Me.Text = "Edit " & SourceForm.Lbl_HeadingOutputBy.Text Then
            With SourceForm.Grd_OutputBy.Rows(SourceForm.Grd_OutputBy.CurrentCellAddress.Y)
                ShowComboText(Cmb_Location, MyConvertToDecimal(.Cells("At Location #").Value))
                ShowComboText(Cmb_Article, MyConvertToDecimal(.Cells("item_id").Value))
                ShowComboText(Cmb_Crop, MyConvertToDecimal(.Cells("crop_id").Value))
                ' Only inputs are copied. Setting them fires Weights_TextChanged, which rebuilds
                ' gross, net, maunds and amount instead of reading those grid cells.
                Txt_Bags.Text = MyConvertToDecimal(.Cells("Bag").Value)
                Txt_WeightPerBag.Text = MyConvertToDecimal(.Cells("Weight/Bag (Kg.)").Value)
                Txt_BardanaWeight.Text = MyConvertToDecimal(.Cells("Bardana Wt. (Kg.)").Value)
                Txt_Rate.Text = MyConvertToDecimal(.Cells("Rate (Mnd.)").Value)
            End With
        Else
            Txt_Bags.Text = 0
            Txt_WeightPerBag.Text = 0
            Txt_BardanaWeight.Text = 0
            Txt_Rate.Text = 0
        End If
    End Sub

    ' Gross = bags x weight per bag; net = gross - bardana; maunds of 40 kg; amount = maunds x
    ' rate per maund.
    Private Sub Weights_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Bags.TextChanged, Txt_WeightPerBag.TextChanged, Txt_BardanaWeight.TextChanged, Txt_Rate.TextChanged
        Txt_GrossWeight.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_Bags.Text) * MyConvertToDecimal(Txt_WeightPerBag.Text), 2)
        ' Net is read back from the gross box set just above, so gross must be computed first.
        Txt_NetWeight.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_GrossWeight.Text) - MyConvertToDecimal(Txt_BardanaWeight.Text), 2)
        Txt_NetWeightMnd.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_NetWeight.Text) / 40, 2)
        ' Amount uses the unrounded net kg, not the two-place maund box. For example, 50 bags x 40
        ' kg = 2000 gross, less 25 bardana = 1975 net, shown as 49.38 maunds. At rate 3000 the
        ' amount is 1975 / 40 x 3000 = 148125.00, not 49.38 x 3000.
        Txt_Amount.Text = MyConvertToCurrency_X(Math.Round(MyConvertToDecimal(Txt_NetWeight.Text) / 40 * MyConvertToDecimal(Txt_Rate.Text), 2), 2)
    End Sub

    Private Sub Cmd_Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Ok.Click
        ' Crop is optional. A net weight of zero or less, such as bardana at or above gross, is
        ' refused.
        If Not IsNumeric(Cmb_Location.SelectedValue) Or Not IsNumeric(Cmb_Article.SelectedValue) Or MyConvertToDecimal(Txt_NetWeight.Text) <= 0 Then
            MsgBox("Please select the location and item and enter bags and weight")
            Exit Sub
        End If
        Dim Row As DataGridViewRow
        Dim cmd As New MySqlCommand("", conn)
        With SourceForm.Grd_OutputBy
            If Me.Text = "Add New " & SourceForm.Lbl_HeadingOutputBy.Text Then
                Row = .Rows(.Rows.Add())
                ' The grid row and the stored row share this id, taken as the table's next free
                ' one.
                Row.Cells("d_id").Value = NextAvailableID("processrice_output_by", "processriceoutputby_id", "")
                Row.Cells("Edit_Status").Value = Detail_EditStatus.Inserted
                cmd.CommandText = "insert into processrice_output_by set processriceoutputby_id=@id,"
            ElseIf Me.Text = "Edit " & SourceForm.Lbl_HeadingOutputBy.Text Then
                Row = .Rows(.CurrentCellAddress.Y)
                Row.Cells("Edit_Status").Value = Detail_EditStatus.Edited
                cmd.CommandText = "update processrice_output_by set "
            Else
                Exit Sub
            End If
        End With
        Row.Cells("At Location #").Value = Cmb_Location.SelectedValue
        Row.Cells("At Location").Value = Cmb_Location.Text
        Row.Cells("item_id").Value = Cmb_Article.SelectedValue
        Row.Cells("Item Name").Value = Cmb_Article.Text
        ' Crop may be left unselected, so its id goes through MyConvertToDecimal rather than being
        ' stored as the raw selection.
        Row.Cells("crop_id").Value = MyConvertToDecimal(Cmb_Crop.SelectedValue)
        Row.Cells("Crop").Value = Cmb_Crop.Text
        Row.Cells("Bag").Value = MyConvertToCurrency_X(Txt_Bags.Text, 2)
        Row.Cells("Weight/Bag (Kg.)").Value = MyConvertToCurrency_X(Txt_WeightPerBag.Text, 2)
        ' The derived cells take the already formatted text of the locked boxes.
        Row.Cells("Gross Wt. (Kg.)").Value = Txt_GrossWeight.Text
        Row.Cells("Bardana Wt. (Kg.)").Value = MyConvertToCurrency_X(Txt_BardanaWeight.Text, 2)
        Row.Cells("Net Wt. (Kg.)").Value = Txt_NetWeight.Text
        Row.Cells("Net Wt. (Mnd.)").Value = Txt_NetWeightMnd.Text
        Row.Cells("Rate (Mnd.)").Value = MyConvertToCurrency_X(Txt_Rate.Text, 2)
        Row.Cells("Amount (Mnd.)").Value = Txt_Amount.Text
        ' Share of the input weight, as Fill_All shows it.
        If MyConvertToDecimal(SourceForm.Txt_InputWeight.Text) <> 0 Then Row.Cells("%").Value = MyConvertToCurrency_X(MyConvertToDecimal(Txt_NetWeight.Text) / MyConvertToDecimal(SourceForm.Txt_InputWeight.Text) * 100, 2)
        ' seq_id is the row's current grid position, kept in both the cell and the table.
        Row.Cells("seq_id").Value = Row.Index

        ' The where clause is added only for updates. Inserts already set the id in their SET
        ' list, so @id serves both.
        cmd.CommandText &= "processrice_id=@processrice_id,locationto_id=@locationto_id,item_id=@item_id,crop_id=@crop_id,bags=@bags,bagweight=@bagweight,weight=@weight,emptybag_weight=@emptybag_weight,net_weight=@net_weight,Rate=@Rate,Rate_Amount=@Rate_Amount,seq_id=@seq_id" & IIf(cmd.CommandText.StartsWith("update"), " where processriceoutputby_id=@id", "")
        cmd.Parameters.AddWithValue("@id", MyConvertToDecimal(Row.Cells("d_id").Value))
        cmd.Parameters.AddWithValue("@processrice_id", MyConvertToDecimal(SourceForm.Txt_Id.Text))
        cmd.Parameters.AddWithValue("@locationto_id", MyConvertToDecimal(Cmb_Location.SelectedValue))
        cmd.Parameters.AddWithValue("@item_id", MyConvertToDecimal(Cmb_Article.SelectedValue))
        cmd.Parameters.AddWithValue("@crop_id", MyConvertToDecimal(Cmb_Crop.SelectedValue))
        cmd.Parameters.AddWithValue("@bags", MyConvertToDecimal(Txt_Bags.Text))
        cmd.Parameters.AddWithValue("@bagweight", MyConvertToDecimal(Txt_WeightPerBag.Text))
        ' The weight column holds gross kg; net goes to net_weight, and the maund figure is not
        ' stored.
        cmd.Parameters.AddWithValue("@weight", MyConvertToDecimal(Txt_GrossWeight.Text))
        cmd.Parameters.AddWithValue("@emptybag_weight", MyConvertToDecimal(Txt_BardanaWeight.Text))
        cmd.Parameters.AddWithValue("@net_weight", MyConvertToDecimal(Txt_NetWeight.Text))
        cmd.Parameters.AddWithValue("@Rate", MyConvertToDecimal(Txt_Rate.Text))
        cmd.Parameters.AddWithValue("@Rate_Amount", MyConvertToDecimal(Txt_Amount.Text))
        cmd.Parameters.AddWithValue("@seq_id", Row.Index)
        ' Runs after the grid row has already been filled; the dialog is disposed only once this
        ' returns.
        cmd.ExecuteNonQuery()
        Me.Dispose()
    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Me.Dispose()
    End Sub
End Class
