' Handles the recipe header and ingredient grids of the item form. Toolbar clicks call add, edit
' and delete routines, which check the matching ingredient toolbar button's visibility before
' acting; the header routines also check the user's right. Add and edit open a modal dialog that
' gets this form as SourceForm, the table stem items_receipe and the tag R1, and dispose it on
' close. Deletes run directly against items_receipe_m and items_receipe_d and then remove the grid
' row. Moving onto a header row reloads its ingredient lines, and each change to the ingredient
' grid ends with Update_ReceipeDtotal so the total follows the lines.
Imports MySql.Data.MySqlClient

' The first recipe tab (items_receipe_m/_d), ported from the older item screen (Frm_Items2.RecipesAndAccounts.vb)
' onto this screen's grids, which have the same layout as the second recipe tab's.
Partial Public Class Frm_Items3

    Private Sub Tb_AddReceipeM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_AddReceipeM.Click
        Add_ReceipeM()
    End Sub

    Private Sub Tb_DeleteReceipeM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_DeleteReceipeM.Click
        delete_ReceipeM()
    End Sub

    Private Sub Tb_EditReceipeM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_EditReceipeM.Click
        edit_ReceipeM()
    End Sub

    Private Sub Add_ReceipeM()
        ' Header actions are gated on the ingredient toolbar's buttons, so hiding Tb_AddReceipeD
        ' also blocks adding headers.
        If Tb_AddReceipeD.Visible = False Then Exit Sub
        If Not HasRight("Add") Then Exit Sub
        Log(Tag, "ADD RECEIPE", "")
        ' The dialog is modal, so this method waits until it closes. It is disposed here because a
        ' form shown with ShowDialog is not disposed when it closes.
        Dim Frm As New Frm_ItemsReceipeAddEdit3M
        With Frm
            .Text = "Add New " & Me.Text & " Receipe"
            .SourceForm = Me
            .Receipe_TableName = "items_receipe"
            .SourceReceipe = "R1"
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub delete_ReceipeM()
        ' With no current header row Y is -1 and nothing is deleted.
        If Grd_ReceipesM.CurrentCellAddress.Y < 0 Then Exit Sub
        If Tb_DeleteReceipeD.Visible = False Then Exit Sub
        If Not HasRight("Delete") Then Exit Sub
        Log(Tag, "DELETE RECEIPE", "")
        ' The header row is deleted first and its ingredient lines second, both by the id in
        ' column 0 of the current header row. The grid row is removed only after both deletes,
        ' since each one reads that id from it.
        Dim cmd As New MySqlCommand("delete from items_receipe_m where items_receipem_id=@ReceipeMId", conn)
        cmd.Parameters.AddWithValue("@ReceipeMId", Grd_ReceipesM.Rows(Grd_ReceipesM.CurrentCellAddress.Y).Cells(0).Value)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("delete from items_receipe_d where items_receipem_id=@ReceipeMId", conn)
        cmd.Parameters.AddWithValue("@ReceipeMId", Grd_ReceipesM.Rows(Grd_ReceipesM.CurrentCellAddress.Y).Cells(0).Value)
        cmd.ExecuteNonQuery()
        Grd_ReceipesM.Rows.Remove(Grd_ReceipesM.CurrentRow)
        ' The ingredient grid showed the deleted header's lines, so it is emptied and the total is
        ' recomputed.
        Grd_ReceipesD.RowCount = 0
        Update_ReceipeDtotal()
    End Sub

    Private Sub edit_ReceipeM()
        If Grd_ReceipesM.CurrentCellAddress.Y < 0 Then Exit Sub
        If Tb_EditReceipeD.Visible = False Then Exit Sub
        If Not HasRight("Edit") Then Exit Sub
        Log(Tag, "EDIT RECEIPE", "")
        ' The dialog settings are the same as in Add_ReceipeM; only the caption differs.
        Dim Frm As New Frm_ItemsReceipeAddEdit3M
        With Frm
            .Text = "Edit " & Me.Text & " Receipe"
            .SourceForm = Me
            .Receipe_TableName = "items_receipe"
            .SourceReceipe = "R1"
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub Tb_AddReceipeD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_AddReceipeD.Click
        Add_ReceipeD()
    End Sub

    Private Sub Tb_DeleteReceipeD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_DeleteReceipeD.Click
        delete_ReceipeD()
    End Sub

    Private Sub Tb_EditReceipeD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_EditReceipeD.Click
        edit_ReceipeD()
    End Sub

    Private Sub Add_ReceipeD()
        ' Unlike the header actions, the ingredient add, edit and delete check only the button's
        ' visibility, not HasRight.
        If Tb_AddReceipeD.Visible = False Then Exit Sub
        Log(Tag, "ADD RECEIPE", Txt_Name.Text & " [" & Txt_DisplayId.Text & "]")
        Dim Frm As New Frm_ItemsReceipeAddEdit3D
        With Frm
            .Text = "Add New " & Me.Text & " Receipe"
            .SourceForm = Me
            .Receipe_TableName = "items_receipe"
            .SourceReceipe = "R1"
            .ShowDialog()
            .Dispose()
        End With
        ' The total is recomputed after the dialog closes, so it reflects the grid as the dialog
        ' left it.
        Update_ReceipeDtotal()
    End Sub

    Private Sub delete_ReceipeD()
        ' Both a header row and an ingredient row must be current; either Y being -1 stops the
        ' delete.
        If Grd_ReceipesM.CurrentCellAddress.Y < 0 Or Grd_ReceipesD.CurrentCellAddress.Y < 0 Then Exit Sub
        Log(Tag, "DELETE RECEIPE", Txt_Name.Text & " [" & Txt_DisplayId.Text & "]")
        If Tb_DeleteReceipeD.Visible = False Then Exit Sub
        ' Only the one ingredient line is removed, found by the items_receiped_id in column 0 of
        ' the current ingredient row.
        Dim cmd As New MySqlCommand("delete from items_receipe_d where items_receiped_id=@ReceipeDId", conn)
        cmd.Parameters.AddWithValue("@ReceipeDId", Grd_ReceipesD.Rows(Grd_ReceipesD.CurrentCellAddress.Y).Cells(0).Value)
        cmd.ExecuteNonQuery()
        Grd_ReceipesD.Rows.Remove(Grd_ReceipesD.CurrentRow)
        Update_ReceipeDtotal()
    End Sub

    Private Sub edit_ReceipeD()
        ' Only a current header row is required here, not a current ingredient row.
        If Grd_ReceipesM.CurrentCellAddress.Y < 0 Then Exit Sub
        If Tb_EditReceipeD.Visible = False Then Exit Sub
        Log(Tag, "EDIT RECEIPE", Txt_Name.Text & " [" & Txt_DisplayId.Text & "]")
        Dim Frm As New Frm_ItemsReceipeAddEdit3D
        With Frm
            .Text = "Edit " & Me.Text & " Receipe"
            .SourceForm = Me
            .Receipe_TableName = "items_receipe"
            .SourceReceipe = "R1"
            .ShowDialog()
            .Dispose()
        End With
        Update_ReceipeDtotal()
    End Sub

    ''' <summary>Loads the ingredient lines of the header row the user moves onto.</summary>
    Private Sub Grd_ReceipesM_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grd_ReceipesM.CellEnter
        ' A header whose column 0 converts to 0 is skipped, and the previous lines stay in the
        ' grid.
        If Grd_ReceipesM.CurrentCellAddress.Y < 0 Or MyConvertToDecimal(Grd_ReceipesM.Rows(Grd_ReceipesM.CurrentCellAddress.Y).Cells(0).Value) = 0 Then Exit Sub
        ' The grid is emptied before it is refilled, so lines from the previously entered header
        ' do not remain.
        Grd_ReceipesD.RowCount = 0
        ' The inner joins drop any line whose item, voucher type or unit has no matching row, and
        ' seq_id sets the order the lines appear in.
        Dim cmd As New MySqlCommand("SELECT items_receipe_d.*, items.vouchertype_id, vouchertype.vouchertype_name, items.item_name, items_unit.uom_name FROM items_receipe_d INNER JOIN items ON items_receipe_d.item_id = items.item_id INNER JOIN vouchertype on items.vouchertype_id=vouchertype.vouchertype_id INNER JOIN items_unit ON items_receipe_d.qty_unitid = items_unit.itemunit_id WHERE items_receipe_d.items_receipem_id = @ReceipeMId ORDER BY items_receipe_d.seq_id", conn)
        cmd.Parameters.AddWithValue("@ReceipeMId", Grd_ReceipesM.Rows(Grd_ReceipesM.CurrentCellAddress.Y).Cells(0).Value)
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(ds, "items_receipe_d")
        For Each dr As DataRow In ds.Tables(0).Rows
            ' Values are added in the grid's column order, so column 0 holds the items_receiped_id
            ' that delete_ReceipeD uses. The last column marks each loaded line as Original.
            Grd_ReceipesD.Rows.Add(dr("items_receiped_id"), dr("items_receipem_id"), dr("vouchertype_id"), dr("vouchertype_name"), dr("item_id"), dr("item_name"), dr("qty"), dr("qty_unitid"), dr("uom_name"), dr("seq_id"), Detail_EditStatus.Original)
        Next
        Grd_ReceipesD.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray : Grd_ReceipesD.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        ' Sorting is switched off on every column, so the lines stay in seq_id order.
        For Each Col As DataGridViewColumn In Grd_ReceipesD.Columns
            Col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        Update_ReceipeDtotal()
    End Sub
End Class
