' Builds the six detail grids of the rice processing form and keeps the form's summary text boxes
' in step with their rows. SetupDetailGrids must run before rows are loaded, because it empties
' each grid and recreates its columns under the names that later code reads cells by. The
' core-product and by-product output grids each have add, edit and delete routines. Add and edit
' open a modal add/edit form that is given this form as SourceForm, and delete removes both the
' database record and the grid row. After each change Update_Net re-sums the visible rows into the
' total boxes and Update_Contract_Master is called, while the toolbar handlers also resize the
' section's panel to fit its rows.
Partial Public Class Frm_ProcessingRice
    Inherits Form

    ''' <summary>
    ''' Each grid is emptied of columns and rows and then rebuilt in a fixed column order. Cells are
    ''' later looked up by these header strings, for example "d_id", "Net Wt. (Kg.)", "%" and
    ''' "Amount". Renaming a column here breaks Update_Net and the delete routines unless the same
    ''' string is changed there too.
    ''' </summary>
    Sub SetupDetailGrids()
        With Grd_Input
            ' Columns are cleared first, so calling the routine a second time rebuilds the grid
            ' instead of appending a second set of columns.
            .ColumnCount = 0
            .RowHeadersVisible = False
            CreateTextBoxCol(Grd_Input, "d_id", False)
            CreateTextBoxCol(Grd_Input, "From Location #", False)
            CreateTextBoxCol(Grd_Input, "From Location", True)
            CreateTextBoxCol(Grd_Input, "item_id", False)
            CreateTextBoxCol(Grd_Input, "Item Name", True)
            CreateTextBoxCol(Grd_Input, "brand_id", False)
            CreateTextBoxCol(Grd_Input, "Brand Name", True)
            CreateTextBoxCol(Grd_Input, "crop_id", False)
            CreateTextBoxCol(Grd_Input, "Crop Name", True)
            CreateTextBoxCol(Grd_Input, "Bag", True)
            CreateTextBoxCol(Grd_Input, "Weight/Bag (Kg.)", True)
            CreateTextBoxCol(Grd_Input, "Gross Wt. (Kg.)", True)
            CreateTextBoxCol(Grd_Input, "Bardana Wt. (Kg.)", True)
            CreateTextBoxCol(Grd_Input, "Net Wt. (Kg.)", True)
            CreateTextBoxCol(Grd_Input, "Net Wt. (Mnd.)", True)
            CreateTextBoxCol(Grd_Input, "Milling Rate / Bag", True)
            CreateTextBoxCol(Grd_Input, "Milling Amount", True)
            CreateTextBoxCol(Grd_Input, "Unit Cost (Mnd.)", True)
            CreateTextBoxCol(Grd_Input, "Cost Amount", True)
            CreateTextBoxCol(Grd_Input, "seq_id", False)
            CreateTextBoxCol(Grd_Input, "Edit_Status", False)

            ' Rows are cleared only after the columns are rebuilt, so the grid starts empty
            ' whatever it held before.
            .RowCount = 0
            Dim aFont As Font = New Font("Segoe UI", 10, FontStyle.Regular)
            .Font = aFont
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            ' With sorting turned off, header clicks cannot reorder rows, and rows stay in the
            ' order they were added. DoEvents lets the form keep processing messages during the
            ' loop.
            For Each aCol As DataGridViewColumn In .Columns
                aCol.SortMode = DataGridViewColumnSortMode.NotSortable
                Application.DoEvents()
            Next
            Set_GridColumnAutoSizeMode(Grd_Input)
        End With

        With Grd_OutputCore
            .ColumnCount = 0
            .RowHeadersVisible = False
            ' d_id holds the key that delete_OutputCore reads from the current row and passes to
            ' its delete statement.
            CreateTextBoxCol(Grd_OutputCore, "d_id", False)
            CreateTextBoxCol(Grd_OutputCore, "At Location #", False)
            CreateTextBoxCol(Grd_OutputCore, "At Location", True)
            CreateTextBoxCol(Grd_OutputCore, "item_id", False)
            CreateTextBoxCol(Grd_OutputCore, "Item Name", True)
            CreateTextBoxCol(Grd_OutputCore, "crop_id", False)
            CreateTextBoxCol(Grd_OutputCore, "Crop", True)
            CreateTextBoxCol(Grd_OutputCore, "brand_id", False)
            CreateTextBoxCol(Grd_OutputCore, "Brand", True)
            CreateTextBoxCol(Grd_OutputCore, "Bag", True)
            CreateTextBoxCol(Grd_OutputCore, "Weight/Bag (Kg.)", True)
            CreateTextBoxCol(Grd_OutputCore, "Gross Wt. (Kg.)", True)
            CreateTextBoxCol(Grd_OutputCore, "Bardana Wt. (Kg.)", True)
            CreateTextBoxCol(Grd_OutputCore, "Net Wt. (Kg.)", True)
            CreateTextBoxCol(Grd_OutputCore, "Net Wt. (Mnd.)", True)
            ' Update_Net sums this % column over visible rows to get the core-product percent
            ' total.
            CreateTextBoxCol(Grd_OutputCore, "%", True)
            CreateTextBoxCol(Grd_OutputCore, "Unit Cost (Mnd.)", True)
            CreateTextBoxCol(Grd_OutputCore, "Cost Amount", True)
            CreateTextBoxCol(Grd_OutputCore, "seq_id", False)
            CreateTextBoxCol(Grd_OutputCore, "Edit_Status", False)

            .RowCount = 0
            Dim aFont As Font = New Font("Segoe UI", 10, FontStyle.Regular)
            .Font = aFont
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            For Each aCol As DataGridViewColumn In .Columns
                aCol.SortMode = DataGridViewColumnSortMode.NotSortable
                Application.DoEvents()
            Next
            Set_GridColumnAutoSizeMode(Grd_OutputCore)
        End With

        With Grd_OutputBy
            .ColumnCount = 0
            .RowHeadersVisible = False
            ' d_id is the key that delete_OutputBy uses to find the processrice_output_by record.
            CreateTextBoxCol(Grd_OutputBy, "d_id", False)
            CreateTextBoxCol(Grd_OutputBy, "At Location #", False)
            CreateTextBoxCol(Grd_OutputBy, "At Location", True)
            CreateTextBoxCol(Grd_OutputBy, "item_id", False)
            CreateTextBoxCol(Grd_OutputBy, "Item Name", True)
            CreateTextBoxCol(Grd_OutputBy, "crop_id", False)
            CreateTextBoxCol(Grd_OutputBy, "Crop", True)
            CreateTextBoxCol(Grd_OutputBy, "Bag", True)
            CreateTextBoxCol(Grd_OutputBy, "Weight/Bag (Kg.)", True)
            CreateTextBoxCol(Grd_OutputBy, "Gross Wt. (Kg.)", True)
            CreateTextBoxCol(Grd_OutputBy, "Bardana Wt. (Kg.)", True)
            CreateTextBoxCol(Grd_OutputBy, "Net Wt. (Kg.)", True)
            CreateTextBoxCol(Grd_OutputBy, "Net Wt. (Mnd.)", True)
            CreateTextBoxCol(Grd_OutputBy, "Rate (Mnd.)", True)
            CreateTextBoxCol(Grd_OutputBy, "Amount (Mnd.)", True)
            CreateTextBoxCol(Grd_OutputBy, "Unit Cost (Mnd.)", True)
            CreateTextBoxCol(Grd_OutputBy, "Cost Amount", True)
            ' The % column sits near the end here, unlike in the core grid. Update_Net looks cells
            ' up by name, so the column's position does not change its totals.
            CreateTextBoxCol(Grd_OutputBy, "%", True)
            CreateTextBoxCol(Grd_OutputBy, "seq_id", False)
            CreateTextBoxCol(Grd_OutputBy, "Edit_Status", False)

            .RowCount = 0
            Dim aFont As Font = New Font("Segoe UI", 10, FontStyle.Regular)
            .Font = aFont
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            For Each aCol As DataGridViewColumn In .Columns
                aCol.SortMode = DataGridViewColumnSortMode.NotSortable
                Application.DoEvents()
            Next
            Set_GridColumnAutoSizeMode(Grd_OutputBy)
        End With

        ' The loading grid keeps the linked sale voucher type and article ids next to their
        ' display columns. None of the totals in Update_Net reads from this grid.
        With Grd_Loading
            .ColumnCount = 0
            .RowHeadersVisible = False
            CreateTextBoxCol(Grd_Loading, "d_id", False)
            CreateTextBoxCol(Grd_Loading, "linked_salerice_vouchertype_id", False)
            CreateTextBoxCol(Grd_Loading, "Trans. Type", True)
            CreateTextBoxCol(Grd_Loading, "linked_salerice_articles_id", False)
            CreateTextBoxCol(Grd_Loading, "Trans. # / Detail", True)
            CreateTextBoxCol(Grd_Loading, "From Location #", False)
            CreateTextBoxCol(Grd_Loading, "From Location", True)
            CreateTextBoxCol(Grd_Loading, "item_id", False)
            CreateTextBoxCol(Grd_Loading, "Item Name", True)
            CreateTextBoxCol(Grd_Loading, "crop_id", False)
            CreateTextBoxCol(Grd_Loading, "Crop", True)
            CreateTextBoxCol(Grd_Loading, "brand_id", False)
            CreateTextBoxCol(Grd_Loading, "Brand", True)
            CreateTextBoxCol(Grd_Loading, "G.P.No.", True)
            CreateTextBoxCol(Grd_Loading, "Vehicle", True)
            CreateTextBoxCol(Grd_Loading, "Bag", True)
            CreateTextBoxCol(Grd_Loading, "Wt.(Kg.) /Bag", True)
            CreateTextBoxCol(Grd_Loading, "Gross Wt. (Kg.)", True)
            CreateTextBoxCol(Grd_Loading, "Bardana Wt. (Kg.)", True)
            CreateTextBoxCol(Grd_Loading, "Net Wt. (Kg.)", True)
            CreateTextBoxCol(Grd_Loading, "Net Wt. (Mnd.)", True)
            CreateTextBoxCol(Grd_Loading, "seq_id", False)
            CreateTextBoxCol(Grd_Loading, "Edit_Status", False)

            .RowCount = 0
            Dim aFont As Font = New Font("Segoe UI", 10, FontStyle.Regular)
            .Font = aFont
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            For Each aCol As DataGridViewColumn In .Columns
                aCol.SortMode = DataGridViewColumnSortMode.NotSortable
                Application.DoEvents()
            Next
            Set_GridColumnAutoSizeMode(Grd_Loading)
        End With
        ' Update_Net adds the Amount of each visible services row into the extra charges total.
        With Grd_Services
            .ColumnCount = 0
            .RowHeadersVisible = False
            CreateTextBoxCol(Grd_Services, "d_id", False)
            CreateTextBoxCol(Grd_Services, "Services", True)
            CreateTextBoxCol(Grd_Services, "Amount", True)
            CreateTextBoxCol(Grd_Services, "seq_id", False)
            CreateTextBoxCol(Grd_Services, "Edit_Status", False)

            .RowCount = 0
            Dim aFont As Font = New Font("Segoe UI", 10, FontStyle.Regular)
            .Font = aFont
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            For Each aCol As DataGridViewColumn In .Columns
                aCol.SortMode = DataGridViewColumnSortMode.NotSortable
                Application.DoEvents()
            Next
            Set_GridColumnAutoSizeMode(Grd_Services)
        End With
        ' Only the Amount column of dust powder rows feeds Update_Net, where that total is
        ' subtracted from the milling bill.
        With Grd_DustPowder
            .ColumnCount = 0
            .RowHeadersVisible = False
            CreateTextBoxCol(Grd_DustPowder, "d_id", False)
            CreateTextBoxCol(Grd_DustPowder, "item_id", False)
            CreateTextBoxCol(Grd_DustPowder, "Item Name", True)
            CreateTextBoxCol(Grd_DustPowder, "Wt. (Kg.)", True)
            CreateTextBoxCol(Grd_DustPowder, "Rate (Mnd.)", True)
            CreateTextBoxCol(Grd_DustPowder, "Amount", True)
            CreateTextBoxCol(Grd_DustPowder, "Unit Cost (Mnd.)", True)
            CreateTextBoxCol(Grd_DustPowder, "Cost Amount", True)
            CreateTextBoxCol(Grd_DustPowder, "seq_id", False)
            CreateTextBoxCol(Grd_DustPowder, "Edit_Status", False)

            .RowCount = 0
            Dim aFont As Font = New Font("Segoe UI", 10, FontStyle.Regular)
            .Font = aFont
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            For Each aCol As DataGridViewColumn In .Columns
                aCol.SortMode = DataGridViewColumnSortMode.NotSortable
                Application.DoEvents()
            Next
            Set_GridColumnAutoSizeMode(Grd_DustPowder)
        End With
    End Sub

    ''' <summary>
    ''' Nothing happens while the output-core toolbar is hidden, so hiding the toolbar also blocks
    ''' adding. The modal dialog is disposed once it closes. Totals are recomputed afterwards
    ''' whether or not the dialog saved anything.
    ''' </summary>
    Private Sub Add_OutputCore()
        If Not Tb_AddDeleteEdit_OutputCore.Visible Then Exit Sub
        Log(Tag, "ADD ", Lbl_HeadingOutputCore.Text)
        Dim f As New Frm_ProcessingRiceOutputCoreAddEdit
        f.Text = "Add New " & Lbl_HeadingOutputCore.Text
        f.SourceForm = Me
        f.ShowDialog()
        f.Dispose()
        Update_Net()
        Update_Contract_Master()
    End Sub

    ''' <summary>
    ''' A negative CurrentCellAddress.Y means there is no current row, so there is nothing to
    ''' delete.
    ''' </summary>
    Private Sub delete_OutputCore()
        If Grd_OutputCore.CurrentCellAddress.Y < 0 Then Exit Sub
        Log(Tag, "DELETE ", Lbl_HeadingOutputCore.Text)
        ' The key has to be read from the current row before that row is removed from the grid.
        ' The database record and the grid row are removed together, with no prompt in between.
        ExecuteQuery("delete from processrice_output_core where processriceoutputcore_id=" & Grd_OutputCore.Rows(Grd_OutputCore.CurrentCellAddress.Y).Cells("d_id").Value)
        Grd_OutputCore.Rows.Remove(Grd_OutputCore.CurrentRow)
        Update_Net()
        Update_Contract_Master()
    End Sub
    ''' <summary>
    ''' Editing is gated only on having a current row, not on the toolbar's visibility. The dialog
    ''' receives this form as SourceForm, and no row index is passed to it here.
    ''' </summary>
    Private Sub edit_OutputCore()
        If Grd_OutputCore.CurrentCellAddress.Y < 0 Then Exit Sub
        Log(Tag, "EDIT ", Lbl_HeadingOutputCore.Text)

        Dim f As New Frm_ProcessingRiceOutputCoreAddEdit
        f.Text = "Edit " & Lbl_HeadingOutputCore.Text
        f.SourceForm = Me
        f.ShowDialog()
        f.Dispose()
        Update_Net()
        Update_Contract_Master()
    End Sub
    ''' <summary>
    ''' The panel width follows Flp_Detail minus 30 px. The height allows one row height per row
    ''' plus two more, added below the toolbar, plus a 30 px margin.
    ''' </summary>
    Private Sub Update_OutputCore_Height()
        Panel_OutputCore.Width = Flp_Detail.Width - 30
        If Grd_OutputCore.Rows.Count > 0 Then
            ' Rows(0).Height stands in for every row's height. For example, 3 rows of 25 px with
            ' the toolbar at Top 20 and 25 px high gives 25*5 + 20 + 25 + 30 = 200.
            Panel_OutputCore.Height = (Grd_OutputCore.Rows(0).Height * (Grd_OutputCore.Rows.Count + 2)) + Tb_AddDeleteEdit_OutputCore.Top + Tb_AddDeleteEdit_OutputCore.Height + 30
        Else
            ' With no rows, the panel ends at the toolbar's bottom edge, which is 45 in the
            ' example above.
            Panel_OutputCore.Height = Tb_AddDeleteEdit_OutputCore.Top + Tb_AddDeleteEdit_OutputCore.Height
        End If
    End Sub
    ''' <summary>
    ''' Add_OutputCore exits early when its toolbar is hidden, but the totals and panel height are
    ''' still refreshed here.
    ''' </summary>
    Private Sub Tb_Add_OutputCore_Click(sender As Object, e As EventArgs) Handles Tb_Add_OutputCore.Click
        Add_OutputCore()
        Update_Net()
        Update_OutputCore_Height()
    End Sub

    Private Sub Tb_Delete_OutputCore_Click(sender As Object, e As EventArgs) Handles Tb_Delete_OutputCore.Click
        delete_OutputCore()
        Update_Net()
        ' The height is recalculated after the delete, so the panel shrinks by the removed row.
        Update_OutputCore_Height()

    End Sub

    Private Sub Tb_Edit_OutputCore_Click(sender As Object, e As EventArgs) Handles Tb_Edit_OutputCore.Click
        edit_OutputCore()
        Update_Net()
        Update_OutputCore_Height()
    End Sub
    ''' <summary>
    ''' Recomputes every summary text box from the visible rows of the input, output, dust powder
    ''' and services grids. Hidden rows are skipped, so a row made invisible drops out of every
    ''' total. Each running sum lives in its text box: it is reset to 0, read back with
    ''' MyConvertToDecimal and added to on each row. When its loop ends, the sum is passed to
    ''' MyConvertToCurrency_X with 2.
    ''' </summary>
    Private Sub Update_Net()
        Txt_InputWeight.Text = 0
        Txt_RiceMillingCharges.Text = 0
        For i As Integer = 0 To Grd_Input.Rows.Count - 1
            If Grd_Input.Rows(i).Visible Then
                ' Input net weight and milling amount are both summed in the same pass over the
                ' input rows.
                Txt_InputWeight.Text = MyConvertToDecimal(Txt_InputWeight.Text) + MyConvertToDecimal(Grd_Input.Rows(i).Cells("Net Wt. (Kg.)").Value)
                Txt_RiceMillingCharges.Text = MyConvertToDecimal(Txt_RiceMillingCharges.Text) + MyConvertToDecimal(Grd_Input.Rows(i).Cells("Milling Amount").Value)
            End If
            ' DoEvents runs on rows 0, 5, 10 and so on, so the form stays responsive on long
            ' grids.
            If i Mod 5 = 0 Then Application.DoEvents()
        Next
        Txt_InputWeight.Text = MyConvertToCurrency_X(Txt_InputWeight.Text, 2)
        Txt_RiceMillingCharges.Text = MyConvertToCurrency_X(Txt_RiceMillingCharges.Text, 2)

        Txt_OutputCoreProduct_Percent.Text = 0
        Txt_OutputCoreProduct_Weight.Text = 0

        For i As Integer = 0 To Grd_OutputCore.Rows.Count - 1
            If Grd_OutputCore.Rows(i).Visible Then
                Txt_OutputCoreProduct_Percent.Text = MyConvertToDecimal(Txt_OutputCoreProduct_Percent.Text) + MyConvertToDecimal(Grd_OutputCore.Rows(i).Cells("%").Value)
                Txt_OutputCoreProduct_Weight.Text = MyConvertToDecimal(Txt_OutputCoreProduct_Weight.Text) + MyConvertToDecimal(Grd_OutputCore.Rows(i).Cells("Net Wt. (Kg.)").Value)
            End If
            If i Mod 5 = 0 Then Application.DoEvents()
        Next
        Txt_OutputCoreProduct_Percent.Text = MyConvertToCurrency_X(Txt_OutputCoreProduct_Percent.Text, 2)
        Txt_OutputCoreProduct_Weight.Text = MyConvertToCurrency_X(Txt_OutputCoreProduct_Weight.Text, 2)

        Txt_OutputByProduct_Percent.Text = 0
        Txt_OutputByProduct_Weight.Text = 0
        For i As Integer = 0 To Grd_OutputBy.Rows.Count - 1
            If Grd_OutputBy.Rows(i).Visible Then
                Txt_OutputByProduct_Percent.Text = MyConvertToDecimal(Txt_OutputByProduct_Percent.Text) + MyConvertToDecimal(Grd_OutputBy.Rows(i).Cells("%").Value)
                Txt_OutputByProduct_Weight.Text = MyConvertToDecimal(Txt_OutputByProduct_Weight.Text) + MyConvertToDecimal(Grd_OutputBy.Rows(i).Cells("Net Wt. (Kg.)").Value)
            End If
            If i Mod 5 = 0 Then Application.DoEvents()
        Next
        Txt_OutputByProduct_Percent.Text = MyConvertToCurrency_X(Txt_OutputByProduct_Percent.Text, 2)
        Txt_OutputByProduct_Weight.Text = MyConvertToCurrency_X(Txt_OutputByProduct_Weight.Text, 2)

        ' Overall output is built from the core and by-product totals after each has been
        ' formatted, so the sum uses the formatted values.
        Txt_Output_Percent.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_OutputByProduct_Percent.Text) + MyConvertToDecimal(Txt_OutputCoreProduct_Percent.Text), 2)
        Txt_Output_Weight.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_OutputByProduct_Weight.Text) + MyConvertToDecimal(Txt_OutputCoreProduct_Weight.Text), 2)

        ' Loss is input weight minus total output. For example, 1000 kg in with 650 kg core and
        ' 300 kg by-product gives 950 kg out and a loss of 50 kg.
        Txt_Loss_Weight.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_InputWeight.Text) - MyConvertToDecimal(Txt_Output_Weight.Text), 2)
        ' The zero check avoids dividing by zero when no input weight is recorded. In the example
        ' above the percent is 50 / 1000 * 100 = 5. The percent is computed from the formatted
        ' loss text, not from the raw difference.
        If MyConvertToDecimal(Txt_InputWeight.Text) <> 0 Then
            Txt_Loss_Percent.Text = MyConvertToCurrency_X((MyConvertToDecimal(Txt_Loss_Weight.Text) / MyConvertToDecimal(Txt_InputWeight.Text)) * 100, 2)
        Else
            Txt_Loss_Percent.Text = 0
        End If

        Txt_RiceMillingDustPowderValue.Text = 0
        For i As Integer = 0 To Grd_DustPowder.Rows.Count - 1
            ' Only the Amount of visible dust powder rows is added, and weights are ignored.
            If Grd_DustPowder.Rows(i).Visible Then Txt_RiceMillingDustPowderValue.Text = MyConvertToDecimal(Txt_RiceMillingDustPowderValue.Text) + MyConvertToDecimal(Grd_DustPowder.Rows(i).Cells("Amount").Value)
            If i Mod 5 = 0 Then Application.DoEvents()
        Next
        Txt_RiceMillingDustPowderValue.Text = MyConvertToCurrency_X(Txt_RiceMillingDustPowderValue.Text, 2)
        Txt_RiceMillingExtraCharges.Text = 0
        For i As Integer = 0 To Grd_Services.Rows.Count - 1
            If Grd_Services.Rows(i).Visible Then Txt_RiceMillingExtraCharges.Text = MyConvertToDecimal(Txt_RiceMillingExtraCharges.Text) + MyConvertToDecimal(Grd_Services.Rows(i).Cells("Amount").Value)
            If i Mod 5 = 0 Then Application.DoEvents()
        Next
        Txt_RiceMillingExtraCharges.Text = MyConvertToCurrency_X(Txt_RiceMillingExtraCharges.Text, 2)

        ' The contract bill is milling charges plus extra service charges minus dust powder value,
        ' for example 5000 + 800 - 1200 = 4600. It depends on all three totals above, so it must
        ' stay the last step.
        Txt_RiceMillingContBill.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_RiceMillingCharges.Text) + MyConvertToDecimal(Txt_RiceMillingExtraCharges.Text) - MyConvertToDecimal(Txt_RiceMillingDustPowderValue.Text), 2)
    End Sub

    Private Sub Grd_OutputCore_DoubleClick(sender As Object, e As EventArgs) Handles Grd_OutputCore.DoubleClick
        ' A double-click goes straight to edit, skipping the toolbar handler's extra Update_Net
        ' call and panel resize. edit_OutputCore still recomputes the totals itself.
        edit_OutputCore()
    End Sub

    ''' <summary>
    ''' Works like Add_OutputCore but for by-products, and does nothing while the by-product toolbar
    ''' is hidden.
    ''' </summary>
    Private Sub Add_OutputBy()
        If Not Tb_AddDeleteEdit_OutputBy.Visible Then Exit Sub
        Log(Tag, "ADD ", Lbl_HeadingOutputBy.Text)
        Dim f As New Frm_ProcessingRiceOutputByAddEdit
        f.Text = "Add New " & Lbl_HeadingOutputBy.Text
        f.SourceForm = Me
        f.ShowDialog()
        f.Dispose()
        Update_Net()
        Update_Contract_Master()
    End Sub

    Private Sub delete_OutputBy()
        If Grd_OutputBy.CurrentCellAddress.Y < 0 Then Exit Sub
        Log(Tag, "DELETE ", Lbl_HeadingOutputBy.Text)
        ' Follows the same order as the core delete: d_id is read from the current row, the
        ' processrice_output_by record is deleted, and then the grid row is removed.
        ExecuteQuery("delete from processrice_output_by where processriceoutputby_id=" & Grd_OutputBy.Rows(Grd_OutputBy.CurrentCellAddress.Y).Cells("d_id").Value)
        Grd_OutputBy.Rows.Remove(Grd_OutputBy.CurrentRow)
        Update_Net()
        Update_Contract_Master()
    End Sub
    Private Sub edit_OutputBy()
        ' Editing needs a current row. The dialog is handed this form as SourceForm and no row
        ' index.
        If Grd_OutputBy.CurrentCellAddress.Y < 0 Then Exit Sub
        Log(Tag, "EDIT ", Lbl_HeadingOutputBy.Text)

        Dim f As New Frm_ProcessingRiceOutputByAddEdit
        f.Text = "Edit " & Lbl_HeadingOutputBy.Text
        f.SourceForm = Me
        f.ShowDialog()
        f.Dispose()
        Update_Net()
        Update_Contract_Master()
    End Sub
    ''' <summary>
    ''' Uses the same sizing rule as the core panel, but the panel width is left unchanged here.
    ''' </summary>
    Private Sub Update_OutputBy_Height()
        If Grd_OutputBy.Rows.Count > 0 Then
            Panel_OutputBy.Height = (Grd_OutputBy.Rows(0).Height * (Grd_OutputBy.Rows.Count + 2)) + Tb_AddDeleteEdit_OutputBy.Top + Tb_AddDeleteEdit_OutputBy.Height + 30
        Else
            Panel_OutputBy.Height = Tb_AddDeleteEdit_OutputBy.Top + Tb_AddDeleteEdit_OutputBy.Height
        End If
    End Sub
    Private Sub Tb_Add_OutputBy_Click(sender As Object, e As EventArgs) Handles Tb_Add_OutputBy.Click
        Add_OutputBy()
        Update_Net()
        Update_OutputBy_Height()
    End Sub

    Private Sub Tb_Delete_Outputby_Click(sender As Object, e As EventArgs) Handles Tb_Delete_OutputBy.Click
        ' delete_OutputBy already recomputes the totals; the panel is resized afterwards so it
        ' fits the remaining rows.
        delete_OutputBy()
        Update_Net()
        Update_OutputBy_Height()
    End Sub

    Private Sub Tb_Edit_Outputby_Click(sender As Object, e As EventArgs) Handles Tb_Edit_OutputBy.Click
        edit_OutputBy()
        Update_Net()
        Update_OutputBy_Height()
    End Sub

    Private Sub Grd_OutputBy_DoubleClick(sender As Object, e As EventArgs) Handles Grd_OutputBy.DoubleClick
        ' A double-click opens the by-product edit dialog without resizing the panel afterwards.
        edit_OutputBy()
    End Sub

End Class
