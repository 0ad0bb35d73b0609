' Loads one rice-processing job into the form for viewing. It first checks the user's Search
' right, then picks a row from the already loaded ds_contract list and reads that job's header
' from processrice. Next it fills the picture, input, core-output, by-output, loading, dust-powder
' and service grids from their child tables, each ordered by seq_id. Every detail query is keyed
' on the processrice_id of the chosen ds_contract row. Update_Net runs after the input grid is
' filled and again at the end, the record is then set to "lock", and each detail panel is resized
' to fit its row count.
Imports MySql.Data.MySqlClient
Imports System.Math
Partial Public Class Frm_ProcessingRice
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Shows the job at index RowPosition of ds_contract's default view, after narrowing that view
    ''' by Contract_Id or Display_Id. With an id filter the view usually holds one row, so
    ''' RowPosition is normally 0. With both ids at 0 the filter is cleared, and RowPosition then
    ''' indexes the whole list.
    ''' </summary>
    Private Sub Fill_All(ByVal Contract_Id As Integer, ByVal RowPosition As Integer, ByVal Display_Id As Integer)

        Dim I As Integer
        Dim cmd_comm As MySqlCommand
        Dim dscmd As DataSet
        Dim da As MySqlDataAdapter
        Dim CurrentContractDataSet As DataSet
        Dim rowView As DataRow

        ' Without a numeric company and fiscal year the method returns at once and leaves the form
        ' as it was; Blank_All is not called. Or evaluates both sides, which does no harm here.
        If IsNumeric(Cmb_Company.SelectedValue) = False Or IsNumeric(Cmb_FiscalYear.SelectedValue) = False Then Exit Sub

        ' The rights row is matched on the form's Tag, used as the voucher type id, on the user
        ' whose name is in Connect_to_Application.Txt_Id, and on the access type named 'Search'.
        ' The user name goes in as a parameter; the Tag is concatenated into the SQL text.
        cmd_comm = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmd_comm.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' ExecuteScalar gives Nothing when no rights row matches, and CInt(Nothing) is 0. A
        ' missing row and a null right_id (turned into 0 by ifnull) are therefore both refused.
        If CInt(cmd_comm.ExecuteScalar) = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Contract_Id takes precedence over Display_Id. For example, Fill_All(12, 0, 7) filters on
        ' processrice_Id=12 and ignores the display id 7.
        If Contract_Id > 0 Then
            ds_contract.Tables(0).DefaultView.RowFilter = "processrice_Id=" & Contract_Id
        ElseIf Display_Id > 0 Then
            ds_contract.Tables(0).DefaultView.RowFilter = "Display_Id=" & Display_Id
        Else
            ds_contract.Tables(0).DefaultView.RowFilter = ""
        End If

        ' Three cases blank the form and stop: the filter matches nothing, RowPosition is
        ' negative, or RowPosition is past the last row. For example, with 3 rows in the view,
        ' only positions 0 to 2 load a job.
        If ds_contract.Tables(0).DefaultView.Count = 0 Then
            Blank_All()
            Exit Sub
        End If

        If RowPosition < 0 Then
            Blank_All()
            Exit Sub
        End If

        If RowPosition > ds_contract.Tables(0).DefaultView.Count - 1 Then
            Blank_All()
            Exit Sub
        End If

        ' Each toolbar's visibility is inverted here and inverted again once the header fields are
        ' set. The visibility is flipped only while the header loads, and the two toolbars end in
        ' the state they started in.
        Tb_Navigation.Visible = Not Tb_Navigation.Visible
        Tb_Main.Visible = Not Tb_Main.Visible

        cmd_comm = New MySqlCommand
        dscmd = New DataSet
        da = New MySqlDataAdapter
        ' The customers table is joined twice. The alias processcontractor supplies the
        ' contractor's name as processcontractor_name, and the plain join supplies the customer's
        ' name. Because all three joins are inner joins, the job's contractor, customer and
        ' job-type item must exist, or no row comes back and the reads of DefaultView(0) below
        ' have nothing to index.
        cmd_comm = New MySqlCommand("SELECT processrice.*  " & _
                                     ",processcontractor.customer_name processcontractor_name " & _
                                     ",customers.customer_name  " & _
                                     "FROM processrice " & _
                                            "inner JOIN  customers processcontractor ON (processcontractor.customer_id = processrice.processingcont_id)  " & _
                                            "inner JOIN  customers ON (customers.customer_id = processrice.customer_id)  " & _
                                            "inner JOIN  items ON (items.item_id = processrice.process_jobtype_id) " & _
                                       "WHERE processrice.processrice_Id =" & ds_contract.Tables(0).DefaultView(RowPosition)("processrice_Id"), conn)
        da.SelectCommand = cmd_comm
        dscmd.Reset()
        ' The query matches a single processrice_Id, so only row 0 of the filled table is read
        ' below.
        da.Fill(dscmd, "processrice")

        Txt_Id.Text = dscmd.Tables(0).DefaultView(0)("processrice_Id")

        ' Keeps the owner id of the loaded record in the form-level RecordOwner_UserId.
        RecordOwner_UserId = dscmd.Tables(0).DefaultView(0)("Owner_Id")

        Txt_DisplayId.Text = dscmd.Tables(0).DefaultView(0)("display_id")
        Dt_Main.Value = dscmd.Tables(0).DefaultView(0)("dated")

        ' The multi-column pickers take the id and the display text separately, so the joined name
        ' columns are what make the text match the stored id.
        SlcMultiCombo_ProcessingCont.MyId = dscmd.Tables(0).DefaultView(0)("processingcont_id")
        SlcMultiCombo_ProcessingCont.MyText = dscmd.Tables(0).DefaultView(0)("processcontractor_name")

        SlcMultiCombo_Customer.MyId = dscmd.Tables(0).DefaultView(0)("customer_id")
        SlcMultiCombo_Customer.MyText = dscmd.Tables(0).DefaultView(0)("customer_name")

        ShowComboText(Cmb_ProcessJobType, dscmd.Tables(0).DefaultView(0)("process_jobtype_id"))

        Tb_Navigation.Visible = Not Tb_Navigation.Visible
        Tb_Main.Visible = Not Tb_Main.Visible

        ' The party balance and party history are reset, not recalculated; nothing in this method
        ' refills them.
        Lbl_PartyBalance.Text = 0

        Grd_PartyHistory.RowCount = 0
        Grd_Pics.RowCount = 0

        ' The picture rows come in processricepic_id order rather than seq_id, which is the order
        ' used by the other grids.
        CurrentContractDataSet = MyDataSet("SELECT * from processrice_pic " & _
                                        " WHERE processrice_id = " & ds_contract.Tables(0).DefaultView(RowPosition)("processrice_id") & _
                                        " ORDER BY processricepic_id", "processrice_pic")
        For I = 0 To CurrentContractDataSet.Tables(0).Rows.Count - 1
            rowView = CurrentContractDataSet.Tables(0).Rows(I)
            ' Rows.Add with plain values fills cells by column position: id, stored file name,
            ' then original file name. Reordering the grid's columns would shift these values.
            Grd_Pics.Rows.Add(rowView("processricepic_id"), _
                            rowView("pic_filename"), rowView("original_filename"))
            ' Clearing rowView has no effect on the loop; the next iteration reassigns it.
            rowView = Nothing
        Next

        Grd_Pics.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_Pics.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        Grd_Input.RowCount = 0
        ' Location, brand, crop and item are all inner joins. An input line whose id has no match
        ' in customer_type or items is left out of the grid.
        CurrentContractDataSet = MyDataSet("SELECT processrice_input.*, items.item_name , location.customertype_name location_name" & _
                                            ", brand.customertype_name brand_name, crop.customertype_name crop_name " & _
                                            "FROM processrice_input " & _
                                            " INNER JOIN items ON processrice_input.item_id = items.item_id " & _
                                            " INNER JOIN customer_type location ON processrice_input.locationfrom_id = location.customertype_id " & _
                                            " INNER JOIN customer_type brand ON processrice_input.brand_id = brand.customertype_id " & _
                                            " INNER JOIN customer_type crop ON processrice_input.crop_id = crop.customertype_id " & _
                                            " WHERE processrice_id = " & ds_contract.Tables(0).DefaultView(RowPosition)("processrice_id") & _
                                            " ORDER BY processrice_input.seq_id", "processrice_input")
        With Grd_Input
            For I = 0 To CurrentContractDataSet.Tables(0).Rows.Count - 1
                ' Each row is built against the grid's own columns with CreateCells, and then its
                ' cells are addressed by column name. Designer column order does not matter, but a
                ' renamed column makes .Columns(name) fail.
                Dim row As New DataGridViewRow()
                row.CreateCells(Grd_Input)
                row.Cells(.Columns("d_id").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("processriceinput_id")
                row.Cells(.Columns("From Location #").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("locationfrom_id")
                row.Cells(.Columns("From Location").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("location_name")
                row.Cells(.Columns("item_id").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("item_id")
                row.Cells(.Columns("Item Name").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("item_name")
                row.Cells(.Columns("brand_id").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("brand_id")
                row.Cells(.Columns("Brand Name").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("brand_name")
                row.Cells(.Columns("crop_id").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("crop_id")
                row.Cells(.Columns("Crop Name").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("crop_name")
                row.Cells(.Columns("Bag").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("bags"), 2)
                row.Cells(.Columns("Weight/Bag (Kg.)").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("bagweight"), 2)
                row.Cells(.Columns("Gross Wt. (Kg.)").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("weight"), 2)
                row.Cells(.Columns("Bardana Wt. (Kg.)").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("emptybag_weight"), 2)
                row.Cells(.Columns("Net Wt. (Kg.)").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("net_weight"), 2)
                ' The kilogram net weight is divided by 40 for the Mnd. column. For example, 2000
                ' kg gives 2000 / 40 = 50.00.
                row.Cells(.Columns("Net Wt. (Mnd.)").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("net_weight") / 40, 2)
                row.Cells(.Columns("Milling Rate / Bag").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("Milling"), 2)
                row.Cells(.Columns("Milling Amount").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("Milling_Amount"), 2)
                row.Cells(.Columns("Unit Cost (Mnd.)").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("Cost"), 2)
                row.Cells(.Columns("Cost Amount").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("Cost_Amount"), 2)
                row.Cells(.Columns("seq_id").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("seq_id")
                ' Marks every loaded row as Original, as distinct from rows that later get another
                ' Detail_EditStatus value.
                row.Cells(.Columns("Edit_Status").Index).Value = Detail_EditStatus.Original
                Grd_Input.Rows.Add(row)
            Next
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        End With

        ' Each column sizes to its widest cell and centres its content at the top. The header
        ' style set above aligns headers to the bottom centre instead.
        For I = 0 To Grd_Input.ColumnCount - 1
            Grd_Input.Columns(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Grd_Input.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
        Next
        ' Column sorting is turned off so the rows stay in the seq_id order the query returned.
        For Each dgvC As DataGridViewColumn In Grd_Input.Columns
            dgvC.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' Runs once the input rows exist and before the output grids are built. The % columns of
        ' those grids read Txt_InputWeight.Text at this point.
        Update_Net()

        Grd_OutputCore.RowCount = 0
        ' Brand, crop, location and item are all inner joins. The location is the destination,
        ' locationto_id, and is shown as At Location.
        CurrentContractDataSet = MyDataSet("SELECT processrice_output_core.*, " & _
                                            " location.customertype_name location_name, " & _
                                            " items.item_name, " & _
                                            " brand.customertype_name brand_name, " & _
                                            " crop.customertype_name crop_name " & _
                                            " FROM processrice_output_core " & _
                                            " INNER JOIN customer_type brand ON (processrice_output_core.brand_id = brand.customertype_id) " & _
                                            " INNER JOIN customer_type crop ON (processrice_output_core.crop_id = crop.customertype_id) " & _
                                            " INNER JOIN customer_type location ON (processrice_output_core.locationto_id = location.customertype_id) " & _
                                            " INNER JOIN items ON (processrice_output_core.item_id = items.item_id) " & _
                                            " WHERE processrice_id = " & ds_contract.Tables(0).DefaultView(RowPosition)("processrice_id") & _
                                            " ORDER BY processrice_output_core.seq_id", "processrice_output_core")
        With Grd_OutputCore
            For I = 0 To CurrentContractDataSet.Tables(0).Rows.Count - 1
                Dim row As New DataGridViewRow()
                row.CreateCells(Grd_OutputCore)
                row.Cells(.Columns("d_id").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("processriceoutputcore_id")
                row.Cells(.Columns("At Location #").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("locationto_id")
                row.Cells(.Columns("At Location").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("location_name")
                row.Cells(.Columns("item_id").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("item_id")
                row.Cells(.Columns("Item Name").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("item_name")
                row.Cells(.Columns("crop_id").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("crop_id")
                row.Cells(.Columns("Crop").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("Crop_name")
                row.Cells(.Columns("brand_id").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("brand_id")
                row.Cells(.Columns("Brand").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("brand_name")
                row.Cells(.Columns("Bag").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("bags"), 2)
                row.Cells(.Columns("Weight/Bag (Kg.)").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("bagweight"), 2)
                row.Cells(.Columns("Gross Wt. (Kg.)").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("weight"), 2)
                row.Cells(.Columns("Bardana Wt. (Kg.)").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("emptybag_weight"), 2)
                row.Cells(.Columns("Net Wt. (Kg.)").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("net_weight"), 2)
                row.Cells(.Columns("Net Wt. (Mnd.)").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("net_weight") / 40, 2)
                row.Cells(.Columns("Unit Cost (Mnd.)").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("Cost"), 2)
                row.Cells(.Columns("Cost Amount").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("Cost_Amount"), 2)
                ' The % column is this line's net weight as a share of the value in
                ' Txt_InputWeight. For example, 1500 kg against 2000 gives 1500 / 2000 * 100 =
                ' 75.00. When the input weight is 0, If() takes only the first branch and shows 0,
                ' so no division happens.
                row.Cells(.Columns("%").Index).Value = MyConvertToCurrency_X(If(MyConvertToDecimal(Txt_InputWeight.Text) = 0, 0, CurrentContractDataSet.Tables(0).Rows(I)("net_weight") / MyConvertToDecimal(Txt_InputWeight.Text) * 100), 2)

                row.Cells(.Columns("seq_id").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("seq_id")
                row.Cells(.Columns("Edit_Status").Index).Value = Detail_EditStatus.Original
                Grd_OutputCore.Rows.Add(row)
            Next
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        End With

        For I = 0 To Grd_OutputCore.ColumnCount - 1
            Grd_OutputCore.Columns(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Grd_OutputCore.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
        Next
        For Each dgvC As DataGridViewColumn In Grd_OutputCore.Columns
            dgvC.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        Grd_OutputBy.RowCount = 0
        ' Only the crop name is aliased. The location name comes back under its bare column name
        ' customertype_name, which is why the At Location cell below reads that name. This grid
        ' has no brand columns.
        CurrentContractDataSet = MyDataSet("SELECT processrice_output_by.*, location.customertype_name, items.item_name, crop.customertype_name Crop_name " & _
                                            " FROM processrice_output_by processrice_output_by " & _
                                            " INNER JOIN items ON processrice_output_by.item_id = items.item_id " & _
                                            " INNER JOIN customer_type location ON processrice_output_by.locationto_id = location.customertype_id " & _
                                            " INNER JOIN customer_type crop ON processrice_output_by.crop_id = crop.customertype_id " & _
                                            " WHERE processrice_id = " & ds_contract.Tables(0).DefaultView(RowPosition)("processrice_id") & _
                                            " ORDER BY processrice_output_by.seq_id", "processrice_output_by")
        With Grd_OutputBy
            For I = 0 To CurrentContractDataSet.Tables(0).Rows.Count - 1
                Dim row As New DataGridViewRow()
                row.CreateCells(Grd_OutputBy)
                row.Cells(.Columns("d_id").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("processriceoutputby_id")
                row.Cells(.Columns("At Location #").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("locationto_id")
                row.Cells(.Columns("At Location").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("customertype_name")
                row.Cells(.Columns("item_id").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("item_id")
                row.Cells(.Columns("Item Name").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("item_name")
                row.Cells(.Columns("crop_id").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("crop_id")
                row.Cells(.Columns("Crop").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("Crop_name")
                row.Cells(.Columns("Bag").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("bags"), 2)
                row.Cells(.Columns("Weight/Bag (Kg.)").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("bagweight"), 2)
                row.Cells(.Columns("Gross Wt. (Kg.)").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("weight"), 2)
                row.Cells(.Columns("Bardana Wt. (Kg.)").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("emptybag_weight"), 2)
                row.Cells(.Columns("Net Wt. (Kg.)").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("net_weight"), 2)
                row.Cells(.Columns("Net Wt. (Mnd.)").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("net_weight") / 40, 2)
                ' Unlike the core output, this grid also carries a sale rate and rate amount
                ' alongside the unit cost and cost amount.
                row.Cells(.Columns("Rate (Mnd.)").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("Rate"), 2)
                row.Cells(.Columns("Amount (Mnd.)").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("Rate_Amount"), 2)
                row.Cells(.Columns("Unit Cost (Mnd.)").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("Cost"), 2)
                row.Cells(.Columns("Cost Amount").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("Cost_Amount"), 2)
                ' Same share as in the core grid: net weight over the input weight times 100, with
                ' 0 shown when the input weight is 0.
                row.Cells(.Columns("%").Index).Value = MyConvertToCurrency_X(If(MyConvertToDecimal(Txt_InputWeight.Text) = 0, 0, CurrentContractDataSet.Tables(0).Rows(I)("net_weight") / MyConvertToDecimal(Txt_InputWeight.Text) * 100), 2)
                row.Cells(.Columns("seq_id").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("seq_id")
                row.Cells(.Columns("Edit_Status").Index).Value = Detail_EditStatus.Original
                Grd_OutputBy.Rows.Add(row)
            Next
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        End With

        For I = 0 To Grd_OutputBy.ColumnCount - 1
            Grd_OutputBy.Columns(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Grd_OutputBy.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
        Next
        For Each dgvC As DataGridViewColumn In Grd_OutputBy.Columns
            dgvC.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        Grd_Loading.RowCount = 0
        ' Brand is a left outer join wrapped in ifnull. A loading line with no brand still
        ' appears, with an empty brand name, while crop, location and item must match.
        CurrentContractDataSet = MyDataSet("SELECT processrice_loading.*,location.customertype_name" & _
                                            ",items.item_name,ifnull(brand.customertype_name,'') brand_name" & _
                                          ",crop.customertype_name Crop_name " & _
                                          "FROM processrice_loading " & _
                                          " left outer JOIN customer_type brand ON processrice_loading.brand_id = brand.customertype_id" & _
                                          " INNER JOIN customer_type crop ON processrice_loading.crop_id = crop.customertype_id " & _
                                          "INNER JOIN customer_type location ON processrice_loading.locationto_id = location.customertype_id " & _
                                          "INNER JOIN items ON processrice_loading.item_id = items.item_id  " & _
                                           "WHERE processrice_id = " & ds_contract.Tables(0).DefaultView(RowPosition)("processrice_id") & _
                                            " ORDER BY processrice_loading.seq_id", "processrice_input")
        With Grd_Loading
            For I = 0 To CurrentContractDataSet.Tables(0).Rows.Count - 1
                Dim row As New DataGridViewRow()
                row.CreateCells(Grd_Loading)
                row.Cells(.Columns("d_id").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("processriceloading_id")
                ' The linked sale-article id is kept in a hidden cell. It also drives the per-row
                ' lookup that follows.
                row.Cells(.Columns("linked_salerice_articles_id").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("linked_salerice_articles_id")
                Dim dsTemp As DataSet
                ' Looks up the sale article this loading line is tied to, one query per loading
                ' row. Brand is a left join, and MySQL CONCAT yields NULL when any part is NULL,
                ' so the brand is wrapped in ifnull and Detail is still filled for a sale line
                ' without a brand.
                dsTemp = MyDataSet("SELECT salerice_articles_d.salerice_articles_id, " & _
                                "salerice_m.vouchertype_id, " & _
                                "vouchertype.vouchertype_name ," & _
                                "concat(salerice_m.Display_Id,'/',location.customertype_name,'/',items.item_name,'/',ifnull(brand.customertype_name,'')) Detail" & _
                                " FROM (salerice_m INNER JOIN vouchertype ON (salerice_m.vouchertype_id = vouchertype.vouchertype_id)) " & _
                                " inner JOIN salerice_articles_d ON (salerice_m.salerice_Id = salerice_articles_d.salerice_id)" & _
                                " inner join items on salerice_articles_d.item_id=items.item_id " & _
                                " inner join customer_type location on salerice_articles_d.locationfrom_id=location.customertype_id" & _
                                " left outer join customer_type brand on salerice_articles_d.brand_id=brand.customertype_id" & _
                                " where  salerice_articles_id=" & CurrentContractDataSet.Tables(0).Rows(I)("linked_salerice_articles_id"), "salerice_articles_d")
                ' When the lookup returns no row, the linked voucher type, Trans. Type and Trans.
                ' # / Detail cells stay empty. The loading line itself is still added.
                If dsTemp.Tables(0).Rows.Count > 0 Then
                    row.Cells(.Columns("linked_salerice_vouchertype_id").Index).Value = dsTemp.Tables(0).Rows(0)("vouchertype_id")
                    row.Cells(.Columns("Trans. Type").Index).Value = dsTemp.Tables(0).Rows(0)("vouchertype_name")
                    row.Cells(.Columns("Trans. # / Detail").Index).Value = dsTemp.Tables(0).Rows(0)("Detail")
                End If
                row.Cells(.Columns("From Location #").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("locationto_id")
                row.Cells(.Columns("From Location").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("customertype_name")
                row.Cells(.Columns("item_id").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("item_id")
                row.Cells(.Columns("Item Name").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("item_name")
                row.Cells(.Columns("crop_id").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("crop_id")
                row.Cells(.Columns("Crop").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("Crop_name")
                row.Cells(.Columns("G.P.No.").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("gp_no")
                row.Cells(.Columns("Vehicle").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("Vehicle")
                row.Cells(.Columns("Bag").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("bags"), 2)
                row.Cells(.Columns("Wt.(Kg.) /Bag").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("bagweight"), 2)
                row.Cells(.Columns("brand_id").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("brand_id")
                row.Cells(.Columns("Brand").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("brand_name")
                ' The loading table stores its gross weight as gross_weight, whereas the other
                ' detail tables use weight.
                row.Cells(.Columns("Gross Wt. (Kg.)").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("gross_weight"), 2)
                row.Cells(.Columns("Bardana Wt. (Kg.)").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("emptybag_weight"), 2)
                row.Cells(.Columns("Net Wt. (Kg.)").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("net_weight"), 2)
                row.Cells(.Columns("Net Wt. (Mnd.)").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("net_weight") / 40, 2)
                row.Cells(.Columns("seq_id").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("seq_id")
                row.Cells(.Columns("Edit_Status").Index).Value = Detail_EditStatus.Original
                Grd_Loading.Rows.Add(row)
            Next
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        End With

        For I = 0 To Grd_Loading.ColumnCount - 1
            Grd_Loading.Columns(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Grd_Loading.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
        Next
        For Each dgvC As DataGridViewColumn In Grd_Loading.Columns
            dgvC.SortMode = DataGridViewColumnSortMode.NotSortable
        Next


        Grd_DustPowder.RowCount = 0
        ' Only the item is joined. Dust-powder lines carry no location, crop, brand or bag fields.
        CurrentContractDataSet = MyDataSet("SELECT processrice_output_dustpowder.*, items.item_name " & _
                                            " FROM processrice_output_dustpowder " & _
                                            "  INNER JOIN items ON processrice_output_dustpowder.item_id = items.item_id " & _
                                            " WHERE processrice_id = " & ds_contract.Tables(0).DefaultView(RowPosition)("processrice_id") & _
                                            " ORDER BY processrice_output_dustpowder.seq_id", "processrice_output_dustpowder")
        With Grd_DustPowder
            For I = 0 To CurrentContractDataSet.Tables(0).Rows.Count - 1
                Dim row As New DataGridViewRow()
                row.CreateCells(Grd_DustPowder)
                row.Cells(.Columns("d_id").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("processriceoutputdustpowder_id")
                row.Cells(.Columns("item_id").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("item_id")
                row.Cells(.Columns("Item Name").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("item_name")
                ' The weight is shown in kilograms only; this grid has no Mnd. conversion.
                row.Cells(.Columns("Wt. (Kg.)").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("weight"), 2)
                row.Cells(.Columns("Rate (Mnd.)").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("Rate"), 2)
                row.Cells(.Columns("Amount").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("Rate_Amount"), 2)
                row.Cells(.Columns("Unit Cost (Mnd.)").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("Cost"), 2)
                row.Cells(.Columns("Cost Amount").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("Cost_Amount"), 2)

                row.Cells(.Columns("seq_id").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("seq_id")
                row.Cells(.Columns("Edit_Status").Index).Value = Detail_EditStatus.Original
                Grd_DustPowder.Rows.Add(row)
            Next
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        End With

        For I = 0 To Grd_DustPowder.ColumnCount - 1
            Grd_DustPowder.Columns(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Grd_DustPowder.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
        Next
        For Each dgvC As DataGridViewColumn In Grd_DustPowder.Columns
            dgvC.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        Grd_Services.RowCount = 0
        ' Service lines have no lookup joins. The service name is stored as text on the line
        ' itself.
        CurrentContractDataSet = MyDataSet("SELECT * " & _
                                            " FROM processrice_output_service " & _
                                            " WHERE processrice_id = " & ds_contract.Tables(0).DefaultView(RowPosition)("processrice_id") & _
                                            " ORDER BY seq_id", "processrice_output_service")
        With Grd_Services
            For I = 0 To CurrentContractDataSet.Tables(0).Rows.Count - 1
                Dim row As New DataGridViewRow()
                row.CreateCells(Grd_Services)
                row.Cells(.Columns("d_id").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("processriceoutputservice_id")
                row.Cells(.Columns("Services").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("service_name")
                row.Cells(.Columns("Amount").Index).Value = MyConvertToCurrency_X(CurrentContractDataSet.Tables(0).Rows(I)("Amount"), 2)
                row.Cells(.Columns("seq_id").Index).Value = CurrentContractDataSet.Tables(0).Rows(I)("seq_id")
                row.Cells(.Columns("Edit_Status").Index).Value = Detail_EditStatus.Original
                Grd_Services.Rows.Add(row)
            Next
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        End With

        For I = 0 To Grd_Services.ColumnCount - 1
            Grd_Services.Columns(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Grd_Services.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
        Next
        For Each dgvC As DataGridViewColumn In Grd_Services.Columns
            dgvC.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' Runs again now that every grid is filled. SetRecordStatus("lock") is called only after
        ' all loading is done.
        Update_Net()
        SetRecordStatus("lock")

        ' Each panel is sized so its grid shows every row without scrolling: first-row height ×
        ' (rows + 2) + toolbar bottom + 30. For example, with 22-pixel rows, 3 rows, a toolbar at
        ' Top 0 and 25 high, the height is 22 × 5 + 25 + 30 = 165. The panel width is 30 less than
        ' the Flp_Detail width.
        Panel_Input.Width = Flp_Detail.Width - 30
        If Grd_Input.Rows.Count > 0 Then
            Panel_Input.Height = Grd_Input.Rows(0).Height * (Grd_Input.Rows.Count + 2) + Tb_AddDeleteEdit_Input.Top + Tb_AddDeleteEdit_Input.Height + 30
        Else
            ' With no rows there is no Rows(0) to measure, so the panel shrinks to just the bottom
            ' edge of its toolbar.
            Panel_Input.Height = Tb_AddDeleteEdit_Input.Top + Tb_AddDeleteEdit_Input.Height
        End If

        ' The same sizing rule is applied to the by-output panel, using its own toolbar.
        Panel_OutputBy.Width = Flp_Detail.Width - 30
        If Grd_OutputBy.Rows.Count > 0 Then
            Panel_OutputBy.Height = Grd_OutputBy.Rows(0).Height * (Grd_OutputBy.Rows.Count + 2) + Tb_AddDeleteEdit_OutputBy.Top + Tb_AddDeleteEdit_OutputBy.Height + 30
        Else
            Panel_OutputBy.Height = Tb_AddDeleteEdit_OutputBy.Top + Tb_AddDeleteEdit_OutputBy.Height
        End If

        Panel_OutputCore.Width = Flp_Detail.Width - 30
        If Grd_OutputCore.Rows.Count > 0 Then
            Panel_OutputCore.Height = Grd_OutputCore.Rows(0).Height * (Grd_OutputCore.Rows.Count + 2) + Tb_AddDeleteEdit_OutputCore.Top + Tb_AddDeleteEdit_OutputCore.Height + 30
        Else
            Panel_OutputCore.Height = Tb_AddDeleteEdit_OutputCore.Top + Tb_AddDeleteEdit_OutputCore.Height
        End If

        ' Same sizing for the loading panel. Its rows are measured after the per-row sale lookups
        ' have filled the link cells.
        Panel_Loading.Width = Flp_Detail.Width - 30
        If Grd_Loading.Rows.Count > 0 Then
            Panel_Loading.Height = Grd_Loading.Rows(0).Height * (Grd_Loading.Rows.Count + 2) + Tb_AddDeleteEdit_Loading.Top + Tb_AddDeleteEdit_Loading.Height + 30
        Else
            Panel_Loading.Height = Tb_AddDeleteEdit_Loading.Top + Tb_AddDeleteEdit_Loading.Height
        End If

        Panel_DustPowder.Width = Flp_Detail.Width - 30
        If Grd_DustPowder.Rows.Count > 0 Then
            Panel_DustPowder.Height = Grd_DustPowder.Rows(0).Height * (Grd_DustPowder.Rows.Count + 2) + Tb_AddDeleteEdit_DustPowder.Top + Tb_AddDeleteEdit_DustPowder.Height + 30
        Else
            Panel_DustPowder.Height = Tb_AddDeleteEdit_DustPowder.Top + Tb_AddDeleteEdit_DustPowder.Height
        End If

        ' Same rule for the services panel. It is the last step, so the panels are sized only
        ' after all grids are filled.
        Panel_Services.Width = Flp_Detail.Width - 30
        If Grd_Services.Rows.Count > 0 Then
            Panel_Services.Height = Grd_Services.Rows(0).Height * (Grd_Services.Rows.Count + 2) + Tb_AddDeleteEdit_Services.Top + Tb_AddDeleteEdit_Services.Height + 30
        Else
            Panel_Services.Height = Tb_AddDeleteEdit_Services.Top + Tb_AddDeleteEdit_Services.Height
        End If

    End Sub

End Class
