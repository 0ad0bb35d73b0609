' Maps each column of the items manifest table to an Excel column number for the chosen company,
' fiscal year and voucher type. Entering a voucher-type row rebuilds the mapping grid: it lists
' the table's columns from the information schema, then reads each stored number. Double-clicking
' the mapping grid either edits and saves one number or, when the first row reads zero, inserts a
' manifest row and reloads. Both handlers read the two combo selections and the current
' voucher-type row.
Partial Public Class frm_DataMigrationCore3
    Inherits System.Windows.Forms.Form

#Region "Items Tab"
    Private Sub Grd_VType_Items_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grd_VType_Items.CellEnter
        ' Under Mono the grid enters a new row's cell before the row holds its values.
        If Grd_VType_Items.CurrentCellAddress.Y < 0 OrElse Grd_VType_Items.CurrentRow.Cells(0).Value Is Nothing Then Exit Sub
        ' Zeroing both counts drops the previous voucher type's mapping before the grid is
        ' rebuilt.
        Grd_ItemsManifestColumns.ColumnCount = 0
        Grd_ItemsManifestColumns.RowCount = 0
        CreateTextBoxCol(Grd_ItemsManifestColumns, "Field Name", True, 0)
        CreateTextBoxCol(Grd_ItemsManifestColumns, "Excel Column Number", True, 0)
        ' Names come in ordinal order, so each grid row is one table column, including the id
        ' columns used in the filters.
        Dim ds As DataSet = MyDataSetWithConn("select column_name from columns where table_schema='retailer-basic' and table_name='items_manifestcolumns' order by ordinal_position", "columns", conn_infoschema_my)
        Dim dsmaniColNo As DataSet
        Dim colNo As Integer
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            With ds.Tables(0).Rows(i)
                dsmaniColNo = MyDataSet("select " & .Item("column_name") & " from items_manifestcolumns where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and VoucherType_Id=" & Grd_VType_Items.Rows(Grd_VType_Items.CurrentCellAddress.Y).Cells(0).Value, "items_manifestcolumns")
                ' Reset per field, so a field with no stored row shows 0; with no manifest row,
                ' every field reads 0.
                colNo = 0
                If (dsmaniColNo.Tables(0).Rows.Count > 0) Then
                    colNo = dsmaniColNo.Tables(0).Rows(0).Item(0)
                End If
                Grd_ItemsManifestColumns.Rows.Add(.Item("column_name"), colNo)
            End With
        Next
        Grd_ItemsManifestColumns.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_ItemsManifestColumns.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        Grd_ItemsManifestColumns.RowHeadersVisible = False
        Cmd_Items.Text = "Import " & Grd_VType_Items.Rows(Grd_VType_Items.CurrentCellAddress.Y).Cells(1).Value & " Data"
    End Sub

    Private Sub Grd_ItemsManifestColumns_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_ItemsManifestColumns.DoubleClick
        If Grd_ItemsManifestColumns.CurrentCellAddress.X >= 0 And Grd_ItemsManifestColumns.CurrentCellAddress.X <= Grd_ItemsManifestColumns.ColumnCount - 1 Then
            ' A zero in the first row is taken to mean no manifest row exists yet for this
            ' selection.
            If Grd_ItemsManifestColumns.Rows(0).Cells(1).Value <> 0 Then
                Dim strNew As String = InputBox(Grd_ItemsManifestColumns.Rows(Grd_ItemsManifestColumns.CurrentCellAddress.Y).Cells(0).Value, "Edit", Grd_ItemsManifestColumns.Rows(Grd_ItemsManifestColumns.CurrentCellAddress.Y).Cells(1).Value)
                Dim colValue As Integer
                ' Cancel returns an empty string and text such as "abc" fails TryParse, so neither
                ' changes the grid or the table.
                If strNew <> Nothing AndAlso Integer.TryParse(strNew, colValue) Then
                    Grd_ItemsManifestColumns.Rows(Grd_ItemsManifestColumns.CurrentCellAddress.Y).Cells(1).Value = strNew
                    ' The grid's field name becomes the column being set, so only that column
                    ' changes, and only in the row for this company, year and voucher type.
                    ExecuteQuery("update items_manifestcolumns set " & Grd_ItemsManifestColumns.Rows(Grd_ItemsManifestColumns.CurrentCellAddress.Y).Cells(0).Value & "=" & colValue & " where companies_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Grd_VType_Items.Rows(Grd_VType_Items.CurrentCellAddress.Y).Cells(0).Value)
                End If
            Else
                ExecuteQuery("insert into items_manifestcolumns (companies_id,fiscalyear_id,VoucherType_Id) values (" & Cmb_Company.SelectedValue & "," & Cmb_FiscalYear.SelectedValue & "," & Grd_VType_Items.Rows(Grd_VType_Items.CurrentCellAddress.Y).Cells(0).Value & ")")
                ' The cell-enter handler ignores its arguments, so calling it reloads the grid
                ' from the new row.
                Grd_VType_Items_CellContentClick(Me, Nothing)
            End If
        End If
    End Sub
#End Region
End Class
