' Captures one input line of a rice processing entry for the parent Frm_ProcessingRice form. The
' line is either picked from the current rice stock balance or copied from the parent's selected
' input row. On load it either fills a stock grid from proc_stkRiceBal and clears the fields, or
' preloads the fields from the parent's Grd_Input. Chained TextChanged handlers then derive gross,
' bardana, net and maund weights and the milling amount from bags, weight per bag and a per-bag
' bardana weight held in Txt_BardanaWeight.Tag. OK writes the line to the parent grid and straight
' to processrice_input, then disposes the form; the title text chooses add or edit, and SourceForm
' must be set before the form loads.
Imports MySql.Data.MySqlClient
Public Class Frm_ProcessingRiceInput

    Dim AddorEdit As String

    ''' <summary>
    ''' Parent form. It must be assigned before Load, since loading, the stock query and OK read its
    ''' input grid, company, fiscal year and Txt_Id.
    ''' </summary>
    Public SourceForm As Frm_ProcessingRice

    Dim UnitQtyEqualTo As Decimal = 1D

    Dim UnitRateEqualTo As Decimal = 1D

    Private Sub Frm_ProcessingRiceInputAddEdit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()

    End Sub

    ''' <summary>
    ''' The mode comes from the form title. A title containing "Add New" loads the stock grid and
    ''' zeroes the fields, and one containing "Edit" copies the parent's current input row. Any
    ''' other title leaves the fields as designed. Each value assigned here fires the weight and
    ''' milling handlers, which recompute from whatever the other fields hold at that moment.
    ''' </summary>
    Private Sub Frm_ProcessingRiceInputAddEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Lbl_Transaction.Text = Me.Text
        Call LockTextbox(Txt_WeightPerBag)
        Call LockTextbox(Txt_GrossWeight)
        Call LockTextbox(Txt_BardanaWeight)
        Call LockTextbox(Txt_NetWeight)
        Call LockTextbox(Txt_NetWeightMnd)
        If InStr(Me.Text, "Add New") Then
            ' Passing Me as sender reuses the Show button's handler, so the stock grid is filled
            ' before the user picks a row.
            Call Cmd_ShowResults_Click(Me, e)
            Txt_Location.Text = ""
            Txt_Location.Tag = 0
            Txt_Item.Text = ""
            Txt_Item.Tag = 0
            Txt_Brand.Text = ""
            Txt_Brand.Tag = 0
            Txt_Crop.Text = ""
            Txt_Crop.Tag = 0
            Txt_WeightPerBag.Text = 0
            Txt_Bags.Text = 0
            Txt_GrossWeight.Text = 0
            Txt_BardanaWeight.Text = 0
            Txt_NetWeight.Text = 0
            Txt_NetWeightMnd.Text = 0
            Txt_MillingRatePerBag.Text = 0
            Txt_MillingAmount.Text = 0
        ElseIf InStr(Me.Text, "Edit") Then

            With SourceForm
                ' Every value is read from the parent's current row, so the row to edit must be
                ' the selected one when the dialog opens.
                Txt_Location.Tag = .Grd_Input.Rows(.Grd_Input.CurrentCellAddress.Y).Cells("From Location #").Value
                Txt_Location.Text = .Grd_Input.Rows(.Grd_Input.CurrentCellAddress.Y).Cells("From Location").Value
                Txt_Item.Tag = .Grd_Input.Rows(.Grd_Input.CurrentCellAddress.Y).Cells("item_id").Value
                Txt_Item.Text = .Grd_Input.Rows(.Grd_Input.CurrentCellAddress.Y).Cells("Item Name").Value
                Txt_Brand.Tag = .Grd_Input.Rows(.Grd_Input.CurrentCellAddress.Y).Cells("brand_id").Value
                Txt_Brand.Text = .Grd_Input.Rows(.Grd_Input.CurrentCellAddress.Y).Cells("Brand Name").Value
                Txt_Crop.Tag = .Grd_Input.Rows(.Grd_Input.CurrentCellAddress.Y).Cells("crop_id").Value
                Txt_Crop.Text = .Grd_Input.Rows(.Grd_Input.CurrentCellAddress.Y).Cells("Crop Name").Value
                Txt_Bags.Text = .Grd_Input.Rows(.Grd_Input.CurrentCellAddress.Y).Cells("Bag").Value
                ' Bags.Tag is the ceiling OK checks against, so on edit a line's bags can be
                ' lowered but not raised above what the line already held.
                Txt_Bags.Tag = .Grd_Input.Rows(.Grd_Input.CurrentCellAddress.Y).Cells("Bag").Value
                ' The per-bag bardana weight the weight handlers read, from the line's own figures
                ' (as the loading dialog does), before the texts below set them off.
                Txt_BardanaWeight.Tag = MyConvertToDecimal(.Grd_Input.Rows(.Grd_Input.CurrentCellAddress.Y).Cells("Bardana Wt. (Kg.)").Value) / MyConvertToDecimal(.Grd_Input.Rows(.Grd_Input.CurrentCellAddress.Y).Cells("Bag").Value)
                ' These assignments fire the weight handlers in turn. The grid's own gross,
                ' bardana, net and maund figures are written after the bag weight, so the stored
                ' values are what the fields end up showing.
                Txt_WeightPerBag.Text = .Grd_Input.Rows(.Grd_Input.CurrentCellAddress.Y).Cells("Weight/Bag (Kg.)").Value
                Txt_GrossWeight.Text = .Grd_Input.Rows(.Grd_Input.CurrentCellAddress.Y).Cells("Gross Wt. (Kg.)").Value
                Txt_BardanaWeight.Text = .Grd_Input.Rows(.Grd_Input.CurrentCellAddress.Y).Cells("Bardana Wt. (Kg.)").Value
                Txt_NetWeight.Text = .Grd_Input.Rows(.Grd_Input.CurrentCellAddress.Y).Cells("Net Wt. (Kg.)").Value
                Txt_NetWeightMnd.Text = .Grd_Input.Rows(.Grd_Input.CurrentCellAddress.Y).Cells("Net Wt. (Mnd.)").Value
                Txt_MillingRatePerBag.Text = .Grd_Input.Rows(.Grd_Input.CurrentCellAddress.Y).Cells("Milling Rate / Bag").Value
                Txt_MillingAmount.Text = .Grd_Input.Rows(.Grd_Input.CurrentCellAddress.Y).Cells("Milling Amount").Value
            End With
        End If

        ' Locked only after the fields are filled; from here on the milling amount changes only
        ' through the rate-times-bags handler.
        Call LockTextbox(Txt_MillingAmount)

    End Sub

    ''' <summary>
    ''' Non-numeric bags, gross or bardana make OK do nothing, and bags above the balance in
    ''' Txt_Bags.Tag are refused with a message. Otherwise the line goes to the parent grid and to
    ''' the database in the same step; the database write happens here, not later.
    ''' </summary>
    Private Sub Cmd_Ok_Click(sender As Object, e As EventArgs) Handles Cmd_Ok.Click

        If (IsNumeric(Txt_Bags.Text) = False) Or (IsNumeric(Txt_GrossWeight.Text) = False) Or (IsNumeric(Txt_BardanaWeight.Text) = False) Then
            Exit Sub
        End If

        If MyConvertToDecimal(Txt_Bags.Text) > MyConvertToDecimal(Txt_Bags.Tag) Then
            MsgBox("Enter bags are more than present balance")
            Txt_Bags.SelectAll()
            Txt_Bags.Focus()
            Exit Sub
        End If

        ' Only a title that starts with "Add New" inserts. A title with "Add New" elsewhere passes
        ' the Load check but falls through to the update branch here.
        If InStr(Me.Text, "Add New") = 1 Then

            With SourceForm.Grd_Input
                .Rows.Add()

                ' The update branch and the parent's delete use d_id as processriceinput_id, so the
                ' new line takes the id the insert below writes.
                .Rows(.Rows.Count - 1).Cells("d_id").Value = NextAvailableID("processrice_input", "processriceinput_id", "")

                .Rows(.Rows.Count - 1).Cells("From Location #").Value = Txt_Location.Tag
                .Rows(.Rows.Count - 1).Cells("From Location").Value = Txt_Location.Text

                .Rows(.Rows.Count - 1).Cells("item_id").Value = Txt_Item.Tag
                .Rows(.Rows.Count - 1).Cells("Item Name").Value = Txt_Item.Text
                .Rows(.Rows.Count - 1).Cells("brand_id").Value = Txt_Brand.Tag
                .Rows(.Rows.Count - 1).Cells("Brand Name").Value = Txt_Brand.Text
                .Rows(.Rows.Count - 1).Cells("crop_id").Value = Txt_Crop.Tag
                .Rows(.Rows.Count - 1).Cells("Crop Name").Value = Txt_Crop.Text
                ' Figures are stored in the grid rounded to two places through
                ' MyConvertToCurrency_X and converted back to decimals for the SQL below.
                .Rows(.Rows.Count - 1).Cells("Bag").Value = MyConvertToCurrency_X(Txt_Bags.Text, 2)
                .Rows(.Rows.Count - 1).Cells("Weight/Bag (Kg.)").Value = MyConvertToCurrency_X(Txt_WeightPerBag.Text, 2)
                .Rows(.Rows.Count - 1).Cells("Gross Wt. (Kg.)").Value = MyConvertToCurrency_X(Txt_GrossWeight.Text, 2)
                .Rows(.Rows.Count - 1).Cells("Bardana Wt. (Kg.)").Value = MyConvertToCurrency_X(Txt_BardanaWeight.Text, 2)
                .Rows(.Rows.Count - 1).Cells("Net Wt. (Kg.)").Value = MyConvertToCurrency_X(Txt_NetWeight.Text, 2)
                .Rows(.Rows.Count - 1).Cells("Net Wt. (Mnd.)").Value = MyConvertToCurrency_X(Txt_NetWeightMnd.Text, 2)

                ' seq_id 0 and the Inserted status mark the grid row as a new line.
                .Rows(.Rows.Count - 1).Cells("seq_id").Value = 0
                .Rows(.Rows.Count - 1).Cells("Edit_Status").Value = Detail_EditStatus.Inserted

                .Rows(.Rows.Count - 1).Cells("Milling Rate / Bag").Value = MyConvertToCurrency_X(Txt_MillingRatePerBag.Text, 2)
                .Rows(.Rows.Count - 1).Cells("Milling Amount").Value = MyConvertToCurrency_X(Txt_MillingAmount.Text, 2)

                ' Values are concatenated into the SQL text. The parent id comes from Val of
                ' SourceForm.Txt_Id, so a blank or non-numeric id becomes 0. Net Wt. (Mnd.) is not
                ' written, being only net weight divided by 40.
                Call ExecuteQuery("insert into processrice_input (processriceinput_id,processrice_id,locationfrom_id,item_id,crop_id,brand_id,bags,bagweight,weight,emptybag_weight,net_weight,Milling,Milling_Amount,seq_id) values " & _
                                  "(" & .Rows(.Rows.Count - 1).Cells("d_id").Value & "," & Val(SourceForm.Txt_Id.Text) & "," & _
                                        .Rows(.Rows.Count - 1).Cells("From Location #").Value & "," & _
                                        .Rows(.Rows.Count - 1).Cells("item_id").Value & "," & _
                                        .Rows(.Rows.Count - 1).Cells("crop_id").Value & "," & _
                                        .Rows(.Rows.Count - 1).Cells("brand_id").Value & "," & _
                                        MyConvertToDecimal(.Rows(.Rows.Count - 1).Cells("Bag").Value) & "," & _
                                        MyConvertToDecimal(.Rows(.Rows.Count - 1).Cells("Weight/Bag (Kg.)").Value) & "," & _
                                        MyConvertToDecimal(.Rows(.Rows.Count - 1).Cells("Gross Wt. (Kg.)").Value) & "," & _
                                        MyConvertToDecimal(.Rows(.Rows.Count - 1).Cells("Bardana Wt. (Kg.)").Value) & "," & _
                                        MyConvertToDecimal(.Rows(.Rows.Count - 1).Cells("Net Wt. (Kg.)").Value) & "," & _
                                        MyConvertToDecimal(.Rows(.Rows.Count - 1).Cells("Milling Rate / Bag").Value) & "," & _
                                        MyConvertToDecimal(.Rows(.Rows.Count - 1).Cells("Milling Amount").Value) & "," & _
                                        .Rows(.Rows.Count - 1).Cells("seq_id").Value & ")")
            End With

        Else
            ' Edit rewrites the parent's current row in place, so the same row must still be
            ' current when OK is pressed.
            With SourceForm.Grd_Input

                .Rows(.CurrentCellAddress.Y).Cells("From Location #").Value = Txt_Location.Tag
                .Rows(.CurrentCellAddress.Y).Cells("From Location").Value = Txt_Location.Text
                .Rows(.CurrentCellAddress.Y).Cells("item_id").Value = Txt_Item.Tag
                .Rows(.CurrentCellAddress.Y).Cells("Item Name").Value = Txt_Item.Text
                .Rows(.CurrentCellAddress.Y).Cells("brand_id").Value = Txt_Brand.Tag
                .Rows(.CurrentCellAddress.Y).Cells("Brand Name").Value = Txt_Brand.Text
                .Rows(.CurrentCellAddress.Y).Cells("crop_id").Value = Txt_Crop.Tag
                .Rows(.CurrentCellAddress.Y).Cells("Crop Name").Value = Txt_Crop.Text
                .Rows(.CurrentCellAddress.Y).Cells("Bag").Value = MyConvertToCurrency_X(Txt_Bags.Text, 2)
                .Rows(.CurrentCellAddress.Y).Cells("Weight/Bag (Kg.)").Value = MyConvertToCurrency_X(Txt_WeightPerBag.Text, 2)
                .Rows(.CurrentCellAddress.Y).Cells("Gross Wt. (Kg.)").Value = MyConvertToCurrency_X(Txt_GrossWeight.Text, 2)
                .Rows(.CurrentCellAddress.Y).Cells("Bardana Wt. (Kg.)").Value = MyConvertToCurrency_X(Txt_BardanaWeight.Text, 2)
                .Rows(.CurrentCellAddress.Y).Cells("Net Wt. (Kg.)").Value = MyConvertToCurrency_X(Txt_NetWeight.Text, 2)
                .Rows(.CurrentCellAddress.Y).Cells("Net Wt. (Mnd.)").Value = MyConvertToCurrency_X(Txt_NetWeightMnd.Text, 2)

                .Rows(.CurrentCellAddress.Y).Cells("Milling Rate / Bag").Value = MyConvertToCurrency_X(Txt_MillingRatePerBag.Text, 2)
                .Rows(.CurrentCellAddress.Y).Cells("Milling Amount").Value = MyConvertToCurrency_X(Txt_MillingAmount.Text, 2)
                ' seq_id and d_id are kept from the existing row, and d_id picks the
                ' processrice_input record the update targets.
                .Rows(.CurrentCellAddress.Y).Cells("Edit_Status").Value = Detail_EditStatus.Edited
                Call ExecuteQuery("update processrice_input set " & _
                                  " processrice_id=" & Val(SourceForm.Txt_Id.Text) & "," & _
                                  "locationfrom_id=" & .Rows(.CurrentCellAddress.Y).Cells("From Location #").Value & "," & _
                                  "item_id=" & .Rows(.CurrentCellAddress.Y).Cells("item_id").Value & "," & _
                                  "crop_id=" & .Rows(.CurrentCellAddress.Y).Cells("crop_id").Value & "," & _
                                  "brand_id=" & .Rows(.CurrentCellAddress.Y).Cells("brand_id").Value & "," & _
                                  "bags=" & MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells("Bag").Value) & "," & _
                                  "bagweight=" & MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells("Weight/Bag (Kg.)").Value) & "," & _
                                  "weight=" & MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells("Gross Wt. (Kg.)").Value) & "," & _
                                  "emptybag_weight=" & MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells("Bardana Wt. (Kg.)").Value) & "," & _
                                  "net_weight=" & MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells("Net Wt. (Kg.)").Value) & "," & _
                                  "Milling=" & MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells("Milling Rate / Bag").Value) & "," & _
                                  "Milling_Amount=" & MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells("Milling Amount").Value) & "," & _
                                  "seq_id=" & .Rows(.CurrentCellAddress.Y).Cells("seq_id").Value & _
                                  " where processriceinput_id= " & .Rows(.CurrentCellAddress.Y).Cells("d_id").Value)
            End With

        End If

        ' Disposing closes the dialog whether a row was added or edited.
        MyBase.Dispose()

    End Sub

    Private Sub Cmd_Cancel_Click(sender As Object, e As EventArgs) Handles Cmd_Cancel.Click
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Bags and gross weight accept only digits, a point, a minus sign and backspace (character
    ''' code 8). The text can still hold several points or a lone minus, which the IsNumeric check
    ''' in OK turns away.
    ''' </summary>
    Private Sub Txt_qty_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Txt_Bags.KeyPress, Txt_GrossWeight.KeyPress
        Dim allowedChars As String = "0123456789.-"
        If Asc(e.KeyChar) = 8 Then
            'Allow the backspace key
        ElseIf allowedChars.IndexOf(e.KeyChar) = -1 Then
            'Don't allow any other key-press
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Gross weight is bags times weight per bag, rounded to two places, e.g. 80 x 50 = 4000.00.
    ''' Writing it fires the gross-weight handler, so bardana, net and maund weights follow.
    ''' </summary>
    Private Sub Txt_Bags_TextChanged(sender As Object, e As EventArgs) Handles Txt_Bags.TextChanged, Txt_WeightPerBag.TextChanged
        Txt_GrossWeight.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_Bags.Text) * MyConvertToDecimal(Txt_WeightPerBag.Text), 2)
    End Sub

    ''' <summary>
    ''' Bardana and net use the per-bag weight in Txt_BardanaWeight.Tag times bags, not the bardana
    ''' text, so a typed bardana value is replaced. For example, 80 bags at 0.25 kg with gross 4000
    ''' give bardana 20.00, net 3980.00 and 3980 / 40 = 99.50 maunds. Setting the bardana text
    ''' raises this handler again from inside itself, and that nested run works out the same
    ''' figures.
    ''' </summary>
    Private Sub TxtGrossWt_TextChanged(sender As Object, e As EventArgs) Handles Txt_GrossWeight.TextChanged, Txt_BardanaWeight.TextChanged
        Txt_BardanaWeight.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_BardanaWeight.Tag) * MyConvertToDecimal(Txt_Bags.Text), 2)
        Txt_NetWeight.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_GrossWeight.Text) - (MyConvertToDecimal(Txt_BardanaWeight.Tag) * MyConvertToDecimal(Txt_Bags.Text)), 2)
        Txt_NetWeightMnd.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_NetWeight.Text) / 40, 2)
    End Sub

    ''' <summary>
    ''' Runs proc_stkRiceBal for the current user and the parent's company and fiscal year, with
    ''' zero for location, item, crop and brand. It then reads the same user's rows from
    ''' tmp_stkricebalance, so the procedure has to run before the select.
    ''' </summary>
    Private Sub Cmd_ShowResults_Click(sender As Object, e As EventArgs) Handles Cmd_Show.Click
        Dim Cmd As MySqlCommand

        Cmd = New MySqlCommand("proc_stkRiceBal", conn)
        Cmd.CommandType = CommandType.StoredProcedure
        Dim par1 As Object = Cmd.Parameters.Add("v_user_id", MySqlDbType.Int16)
        Dim par2 As Object = Cmd.Parameters.Add("v_company_id", MySqlDbType.Int16)
        Dim par3 As Object = Cmd.Parameters.Add("v_fiscalyear_id", MySqlDbType.Int16)

        Dim par4 As Object = Cmd.Parameters.Add("v_location_id", MySqlDbType.Int16)
        Dim par5 As Object = Cmd.Parameters.Add("v_item_id", MySqlDbType.Int16)
        Dim par6 As Object = Cmd.Parameters.Add("v_crop_id", MySqlDbType.Int16)
        Dim par7 As Object = Cmd.Parameters.Add("v_brand_id", MySqlDbType.Int16)

        par1.Value = CurrentUser_Id
        par2.Value = SourceForm.Cmb_Company.SelectedValue
        par3.Value = SourceForm.Cmb_FiscalYear.SelectedValue

        par4.Value = 0
        par5.Value = 0
        par6.Value = 0
        par7.Value = 0
        ' ExecuteNonQuery runs on the shared conn, which must already be open.
        Cmd.ExecuteNonQuery()

        Dim ds As DataSet
        ' Only rows with bags left are kept, which keeps the per-bag bardana division in the
        ' double-click handler off zero. FORMAT returns two-decimal text, and the maund column
        ' divides net weight by 40 like the weight handler. Brand is an outer join, so its name
        ' can be null.
        ds = MyDataSet("SELECT tmp_stkricebalance.Id, tmp_stkricebalance.location_id, locations.customertype_name Location, tmp_stkricebalance.article_id, items.item_name Item, tmp_stkricebalance.crop_id, crops.customertype_name Crop, tmp_stkricebalance.brand_id, brands.customertype_name Brand, format(tmp_stkricebalance.bag_packing,2) `Weight/Bag (Kg.)`, format(tmp_stkricebalance.bags_qty,2) `Bags`, format(tmp_stkricebalance.gross_wt,2) `Gross Wt. (Kg.)`, format(tmp_stkricebalance.emptybag_wt,2) `Bardana Wt. (Kg.)`, format(tmp_stkricebalance.net_wt,2) `Net Wt. (Kg.)`, format(tmp_stkricebalance.net_wt/40,2) `Net Wt. (Mnd.)` FROM (((tmp_stkricebalance INNER JOIN customer_type crops ON (tmp_stkricebalance.crop_id = crops.customertype_id)) INNER JOIN customer_type locations ON (tmp_stkricebalance.location_id = locations.customertype_id)) INNER JOIN items ON (tmp_stkricebalance.article_id = items.item_id)) LEFT OUTER JOIN customer_type brands ON (tmp_stkricebalance.brand_id = brands.customertype_id) where bags_qty>0 and user_id=" & CurrentUser_Id, "tmp_stkricebalance")

        ' Clearing DataSource and DataMember before rebinding makes a repeated Show replace the
        ' earlier binding with the new DataSet.
        Grd_Stock.DataSource = Nothing
        Grd_Stock.DataMember = Nothing
        Grd_Stock.DataSource = ds
        Grd_Stock.DataMember = ("tmp_stkricebalance")

        Grd_Stock.RowHeadersVisible = False
        ' The id columns stay in the grid for the double-click handler to read but are not shown.
        Grd_Stock.Columns("Id").Visible = False
        Grd_Stock.Columns("location_id").Visible = False
        Grd_Stock.Columns("brand_id").Visible = False
        Grd_Stock.Columns("article_id").Visible = False
        Grd_Stock.Columns("crop_id").Visible = False

        Grd_Stock.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        Grd_Stock.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        Call Set_GridColumnAutoSizeMode(Grd_Stock)
    End Sub

    ''' <summary>
    ''' Copies the double-clicked stock row into the fields, with ids going to Tag and names to
    ''' Text.
    ''' </summary>
    Private Sub Grd_Stock_DoubleClick(sender As Object, e As EventArgs) Handles Grd_Stock.DoubleClick
        With Grd_Stock.Rows(Grd_Stock.CurrentCellAddress.Y)
            Txt_Location.Tag = .Cells("location_id").Value
            Txt_Location.Text = .Cells("Location").Value
            Txt_Item.Tag = .Cells("article_id").Value
            Txt_Item.Text = .Cells("Item").Value

            Txt_Brand.Tag = .Cells("brand_id").Value
            ' A row without a brand shows an empty brand name instead of a null.
            Txt_Brand.Text = IIf((IsDBNull(.Cells("Brand").Value) = True), "", .Cells("Brand").Value)
            Txt_Crop.Tag = .Cells("crop_id").Value
            Txt_Crop.Text = .Cells("Crop").Value
            ' Txt_Bags.Tag keeps the row's bag balance as the limit OK enforces. Each text set
            ' here fires the handlers with part-filled values, and the later assignments replace
            ' those interim results with the row's figures.
            Txt_Bags.Text = .Cells("Bags").Value
            Txt_Bags.Tag = .Cells("Bags").Value
            Txt_WeightPerBag.Text = .Cells("Weight/Bag (Kg.)").Value
            Txt_GrossWeight.Text = .Cells("Gross Wt. (Kg.)").Value

            ' Per-bag bardana weight, e.g. 20 kg over 80 bags = 0.25. It is set before the bardana
            ' text so the handler that text fires uses this row's figure.
            Txt_BardanaWeight.Tag = MyConvertToDecimal(.Cells("Bardana Wt. (Kg.)").Value) / MyConvertToDecimal(.Cells("Bags").Value)
            Txt_BardanaWeight.Text = .Cells("Bardana Wt. (Kg.)").Value

            Txt_NetWeight.Text = .Cells("Net Wt. (Kg.)").Value
            Txt_NetWeightMnd.Text = .Cells("Net Wt. (Mnd.)").Value
        End With
    End Sub

    ''' <summary>
    ''' Milling amount is rate per bag times bags, e.g. 120 x 80 = 9600.00. It is recalculated
    ''' when the rate or the bags change.
    ''' </summary>
    Private Sub Txt_MillingRateMnd_TextChanged(sender As Object, e As EventArgs) Handles Txt_MillingRatePerBag.TextChanged, Txt_Bags.TextChanged
        ' Shares Txt_Bags.TextChanged with the gross-weight handler, so one bag change updates
        ' both the weights and the milling amount.
        Txt_MillingAmount.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_MillingRatePerBag.Text) * MyConvertToDecimal(Txt_Bags.Text), 2)
    End Sub
End Class
