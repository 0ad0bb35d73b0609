' Double-clicking a cell in the manifest-columns grid either edits the number in the clicked row's
' second cell and writes it to trans_manifestcolumns, or inserts a row there when the first row's
' second cell is zero. Both branches key the record on the selected company, the fiscal year and
' the current voucher-type row.
Partial Public Class frm_DataMigrationCore3
    Inherits System.Windows.Forms.Form

    Private Sub Grd_TransManifestColumns_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_TransManifestColumns.DoubleClick
        ' X is -1 when there is no current cell, so a click off the cells is ignored.
        If Grd_TransManifestColumns.CurrentCellAddress.X >= 0 And Grd_TransManifestColumns.CurrentCellAddress.X <= Grd_TransManifestColumns.ColumnCount - 1 Then
            If Grd_TransManifestColumns.Rows(0).Cells(1).Value <> 0 Then
                Dim Str As String
                Str = InputBox(Grd_TransManifestColumns.Rows(Grd_TransManifestColumns.CurrentCellAddress.Y).Cells(0).Value, "Edit", Grd_TransManifestColumns.Rows(Grd_TransManifestColumns.CurrentCellAddress.Y).Cells(1).Value)
                ' Cancel or an empty answer compares equal to Nothing, so nothing is saved.
                If Str <> Nothing AndAlso IsNumeric(Str) Then
                    Grd_TransManifestColumns.Rows(Grd_TransManifestColumns.CurrentCellAddress.Y).Cells(1).Value = Str
                    ' Embedded backticks are doubled, so a`b becomes `a``b`.
                    Dim ColumnName As String = "`" & CStr(Grd_TransManifestColumns.Rows(Grd_TransManifestColumns.CurrentCellAddress.Y).Cells(0).Value).Replace("`", "``") & "`"
                    ' The invariant round-trip format always writes a '.' decimal separator in the
                    ' SQL, e.g. 2.5 becomes 2.5.
                    Dim NumericText As String = CDbl(Str).ToString("R", System.Globalization.CultureInfo.InvariantCulture)
                    Call ExecuteQuery("update trans_manifestcolumns set " & ColumnName & "=" & NumericText & " where companies_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Grd_VType_Trans.Rows(Grd_VType_Trans.CurrentCellAddress.Y).Cells(0).Value)
                End If
            Else
                Call ExecuteQuery("insert into trans_manifestcolumns (companies_id,fiscalyear_id,VoucherType_Id) values (" & Cmb_Company.SelectedValue & "," & Cmb_FiscalYear.SelectedValue & "," & Grd_VType_Trans.Rows(Grd_VType_Trans.CurrentCellAddress.Y).Cells(0).Value & ")")
                ' Reruns the voucher-type click handler with Nothing as its event arguments, to
                ' reload the grid after the insert.
                Grd_VType_Trans_CellContentClick(Me, Nothing)
            End If
        End If
    End Sub
End Class
