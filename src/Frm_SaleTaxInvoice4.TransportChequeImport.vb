' Handlers on the sale-tax invoice form. The main handler imports an Excel sheet in two passes.
' First it records each sheet column's position in settlement_manifestcolumns. Then it reads those
' positions back to turn each sheet row into an update of the matching saletax_m records, which
' are reposted through update_financials. The other handlers approve ticked result rows, add, edit
' and delete job detail rows, look up a customer by cell number, and re-save every voucher. Nearly
' every query is limited to the voucher type in Me.Tag and the selected fiscal year and company,
' and the long loops call Application.DoEvents so the form keeps repainting.
Imports System.Data.OleDb

Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

#Region "Import Transport Chq Adj from Excel"

    Private Sub Tb_ImportTransportChqAdjfromExcel_Click(sender As Object, e As EventArgs) Handles Tb_ImportTransportChqAdjfromExcel.Click

        Dim cbtn As String = Tb_ImportTransportChqAdjfromExcel.Text
        Dim d1 As DateTime = Now
        Dim file As New OpenFileDialog
        file.Filter = "Excel Files|*.xls*"

        ' The dialog result is not checked, because a cancelled dialog leaves FileName empty and
        ' the test below exits on that.
        file.ShowDialog()

        If file.FileName = "" Then
            Exit Sub
        End If

        'UPDATE for the columns that we needs to update
        Dim ExcelConnection As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0; Data Source='" & file.FileName & "'; Extended Properties=Excel 8.0;")
        ' Only the sheet named Sheet1 is read, and its column headers become the DataTable column
        ' names used below.
        Dim ExcelDataCMD As New OleDbDataAdapter("select * from [Sheet1$]", ExcelConnection)
        ExcelDataCMD.TableMappings.Add("Table", "TestTable")
        Dim R As New DataSet
        ExcelDataCMD.Fill(R)

        'put the column names in a collection
        Dim ColLoad As New List(Of String)
        If R.Tables.Count > 0 Then
            Dim ExcelDataTable As DataTable = R.Tables(0)

            For Each column As DataColumn In ExcelDataTable.Columns
                ColLoad.Add(column.ColumnName)
            Next
        End If

        ' i is each header's zero-based position, so headers Order_ID, Retained_Amount store
        ' Order_ID=0 and Retained_Amount=1 in the settlement_manifestcolumns row for this voucher
        ' type, year and company.
        Dim i As Integer = 0

        'UPDATE MANIFESTCOLUMNS
        For Each item As String In ColLoad
            ExecuteQuery("update settlement_manifestcolumns set `" & Replace(item, "`", "``") & "`=" & i & " where VoucherType_Id=" & Me.Tag & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue)
            i += 1
        Next
        Dim msg As String = ""


        'UPDATE IMPORTED DATA
        '--------------------

        'Fetch the manifestcolumns values from the database and put in a dataset
        Dim dsCols As DataSet = MyDataSet("select * from settlement_manifestcolumns where VoucherType_Id=" & Me.Tag & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue, "settlement_manifestcolumns")
        '------------------

        Dim x As Integer
        PBar.Visible = True
        PBar.Minimum = 0
        ' Math.Max keeps Maximum at 0 for an empty sheet, and PBar.Value then runs from 0 to
        ' Rows.Count-1.
        PBar.Maximum = Math.Max(0, R.Tables(0).Rows.Count - 1)

        For x = 0 To R.Tables(0).Rows.Count - 1


            PBar.Value = x
            Dim col_count As Integer = 0
            ' cols is 2 by n, with row 0 holding saletax_m column names and row 1 their SQL
            ' values; the pair index is the last dimension because ReDim Preserve can only grow
            ' that one.
            Dim cols(-1, -1) As String

            ' A stored value of 999 leaves the field out of the SET list; any other value is the
            ' sheet column index read from the current row.
            If dsCols.Tables(0).Rows(0)("Retained_Amount") <> 999 Then
                ReDim Preserve cols(1, col_count)
                cols(0, col_count) = "Transportation_Charges"
                cols(1, col_count) = MyConvertToDecimal(R.Tables(0).Rows(x).Item(dsCols.Tables(0).Rows(0)("Retained_Amount")))
                col_count += 1
            End If

            If dsCols.Tables(0).Rows(0)("Disbursement_Amount") <> 999 Then
                ReDim Preserve cols(1, col_count)
                cols(0, col_count) = "chq_adjusted"
                ' The amount is stored negated, so a sheet value of 1500 sets chq_adjusted=-1500.
                cols(1, col_count) = 0 - MyConvertToDecimal(R.Tables(0).Rows(x).Item(dsCols.Tables(0).Rows(0)("Disbursement_Amount")))
                col_count += 1
            End If
            If dsCols.Tables(0).Rows(0)("Settled_Date") <> 999 Then
                ReDim Preserve cols(1, col_count)
                cols(0, col_count) = "chq_dated"
                ' The cell has quotes swapped for backticks and is cut to 255 characters, then it
                ' is converted by MySqlDateTime and wrapped in single quotes.
                cols(1, col_count) = "'" & MySqlDateTime(Mid(Replace((R.Tables(0).Rows(x).Item(dsCols.Tables(0).Rows(0)("Settled_Date"))), "'", "`"), 1, 255)) & "'"
                col_count += 1

            End If


            If dsCols.Tables(0).Rows(0)("Settlement_Ref") <> 999 Then
                ReDim Preserve cols(1, col_count)
                cols(0, col_count) = "chq_Detail"
                cols(1, col_count) = "'" & SqlText(Mid(R.Tables(0).Rows(x).Item(dsCols.Tables(0).Rows(0)("Settlement_Ref")), 1, 255)) & "'"
                col_count += 1
            End If

            ' BankCoa_Id is set in both branches, either from get_from_Coa using the bank name
            ' under CustomerAutoCreateAccHead_CoaId or as 0, so the SET list is never empty.
            If dsCols.Tables(0).Rows(0)("Settled_Bank") <> 999 Then
                ReDim Preserve cols(1, col_count)
                cols(0, col_count) = "BankCoa_Id"
                cols(1, col_count) = (frm_DataMigrationCore3.get_from_Coa(CustomerAutoCreateAccHead_CoaId, Replace(R.Tables(0).Rows(x).Item(dsCols.Tables(0).Rows(0)("Settled_Bank")), "'", "`")))
                col_count += 1
            Else
                ReDim Preserve cols(1, col_count)
                cols(0, col_count) = "BankCoa_Id"
                cols(1, col_count) = 0
                col_count += 1
            End If

            ' The SET list goes to every saletax_m row of this voucher type, year and company
            ' whose ref_no equals the row's Order_ID cell, so rows that share a ref_no are all
            ' updated and an unmatched ref_no changes nothing.
            Dim msgCol As String = ""
            Dim a As Integer
            For a = 0 To col_count - 1
                ' Pairs join with commas only after the first, for example
                ' Transportation_Charges=250,chq_adjusted=-1500,BankCoa_Id=0.
                msgCol = msgCol & IIf(msgCol = "", "", ",") & cols(0, a) & "=" & cols(1, a)
            Next

            'CRITERIA to UPDATE
            ExecuteQuery("update saletax_m set " & msgCol & " where vouchertype_id=" & Me.Tag & " and fiscalYear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and ref_no='" & SqlText(R.Tables(0).Rows(x).Item(dsCols.Tables(0).Rows(0)("Order_ID"))) & "'")
            msg = msg & vbNewLine & Replace((R.Tables(0).Rows(x).Item(dsCols.Tables(0).Rows(0)("Order_ID"))), "'", "`") & " : [Courier Chg] / [Settlement] updated successfully"

            'Now update the financial tables for the rows that got affected
            Dim dsUpdateFinancials As DataSet = MyDataSet("select saletaxm_id from saletax_m where vouchertype_id=" & Me.Tag & " and fiscalYear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and ref_no='" & SqlText(R.Tables(0).Rows(x).Item(dsCols.Tables(0).Rows(0)("Order_ID"))) & "'", "saletax_m")
            ' The ids are selected again with the same criteria as the update, so each changed
            ' voucher is reposted with update_financials(4, id), and none are reposted when no
            ' ref_no matched.
            For b As Integer = 0 To dsUpdateFinancials.Tables(0).Rows.Count - 1
                update_financials(4, dsUpdateFinancials.Tables(0).Rows(b).Item(0))
            Next



            ' Both numbers are zero-based, so a 10-row sheet shows "[0]  / 9" through "[9]  / 9"
            ' on the button.
            Tb_ImportTransportChqAdjfromExcel.Text = cbtn & " [" & x & "]  / " & R.Tables(0).Rows.Count - 1
            Application.DoEvents()
        Next

        Tb_ImportTransportChqAdjfromExcel.Text = cbtn

        ExcelConnection.Close()


        'Msgbox showing finished
        Dim d2 As DateTime = Now

        ' The start and end times come from d1 and d2, captured around the whole import including
        ' the column mapping pass.
        MsgBox("Started at: " & FormatDateTime(d1, DateFormat.ShortTime) & vbNewLine & "Finished at: " & FormatDateTime(d2, DateFormat.ShortTime) & vbNewLine & "Time spent: " & DateDiff(DateInterval.Minute, d1, d2) & " minutes")
    End Sub

    ''' <summary>
    ''' Doubling backslashes and turning single quotes into backticks lets the value sit between
    ''' single quotes in the SQL built above.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(Replace(value, "\", "\\"), "'", "`")
    End Function
#End Region

#Region "Approve Selected Items in Results grid"
    Private Sub Tb_ActionApproveSelected_Click(sender As Object, e As EventArgs) Handles Tb_ActionApproveSelected.Click
        ' Approval needs at least one matching rights row for this module and user; no rows, or
        ' any row whose value is 0 (null counts as 0 through ifnull), refuses.
        Dim ds As DataSet = MyDataSet("SELECT ifnull(rights_detail.value,0) FROM rights_detail inner join access_types on rights_detail.accesstype_id=access_types.accesstype_id WHERE rights_detail.module_id= " & Me.Tag & " AND rights_detail.user_id = " & CurrentUser_Id & " AND accesstype_name='Approval'", "rights_detail")
        If ds.Tables(0).Rows.Count = 0 Then MsgBox("Don't have enough rights") : Exit Sub
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            If ds.Tables(0).Rows(i)(0) = 0 Then
                MsgBox("Don't have enough rights")
                Exit Sub
            End If
        Next

        Dim msg As Integer
        msg = MsgBox("Do you want to approve all selected documents ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)

        If msg = vbYes Then
            Dim i As Integer
            Dim tmpbool As Boolean

            PBar.Visible = True
            PBar.Minimum = 0
            ' Math.Max keeps the bar valid when the grid has no rows.
            PBar.Maximum = Math.Max(0, Grd_Results.RowCount - 1)

            For i = 0 To Grd_Results.RowCount - 1
                PBar.Value = i
                ' Only rows whose Selected cell converts to True are approved, each with its own
                ' update keyed by the row's saletaxm_id.
                tmpbool = CType(Grd_Results.Rows(i).Cells("Selected").Value, Boolean)
                If tmpbool = True Then
                    ExecuteQuery("update saletax_m set approved=1 where saletaxm_id=" & Grd_Results.Rows(i).Cells("saletaxm_id").Value)
                End If

                Application.DoEvents()
            Next
            PBar.Visible = False
            MessageBox.Show("All selected documents approved", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

#End Region
#Region "Job Detail"

#Region "Job Detail Button events"
    Private Sub Tb_JobAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_JobAdd.Click
        ' When the button is hidden the handler does nothing.
        If Tb_JobAdd.Visible = False Then
            Exit Sub
        End If

        Dim frm As Frm_SaleTaxInvoiceAddEdit4_Jobs = New Frm_SaleTaxInvoiceAddEdit4_Jobs
        With frm
            .Text = "Add Detail"
            .SourceForm = Me
            .ShowDialog()
        End With
    End Sub

    Private Sub Tb_JobDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_JobDelete.Click
        Dim curloc As Point = Grd_Job.CurrentCellAddress
        ' CurrentCellAddress.Y is -1 when the grid has no current cell, so there is no row to
        ' delete.
        If curloc.Y < 0 Then
            Exit Sub
        End If

        If Tb_JobDelete.Visible = False Then
            Exit Sub
        End If

        ' The database row is deleted first, using the current row's saletaxjob_id, and the grid
        ' row is removed afterwards.
        ExecuteQuery("delete from saletax_d_jobs where saletaxjob_id=" & Grd_Job.Rows(Grd_Job.CurrentCellAddress.Y).Cells("saletaxjob_id").Value)
        Grd_Job.Rows.Remove(Grd_Job.CurrentRow)
    End Sub

    Private Sub Tb_JobEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_JobEdit.Click
        Dim curloc As Point = Grd_Job.CurrentCellAddress
        If curloc.Y < 0 Then
            Exit Sub
        End If

        If Tb_JobEdit.Visible = False Then
            Exit Sub
        End If

        With New Frm_SaleTaxInvoiceAddEdit4_Jobs
            .Text = "Edit Detail"
            .SourceForm = Me
            .ShowDialog()

            ' After the dialog closes, if AddorEdit reads "Add", the current job row's last column
            ' is set to Detail_EditStatus.Inserted.
            If AddorEdit = "Add" Then
                Grd_Job.Rows(Grd_Job.CurrentCellAddress.Y).Cells(Grd_Job.ColumnCount - 1).Value = Common.Detail_EditStatus.Inserted
            End If

        End With
    End Sub

    Private Sub Grd_Job_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grd_Job.DoubleClick
        ' A double-click edits only when the Edit button is visible, the same condition
        ' Tb_JobEdit_Click checks.
        If Tb_JobEdit.Visible = True Then
            Tb_JobEdit_Click(sender, e)
        End If
    End Sub
#End Region


#End Region
#Region "Auto-Search Customer by Cell phone"
    Private Sub Txt_PartyCellSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Txt_PartyCellSearch.KeyPress
        ' Only Enter (character code 13, equal to Keys.Enter) runs the lookup, and then the box
        ' keeps focus with its text selected so the next number can be typed over it.
        If Asc(e.KeyChar) = Keys.Enter Then
            get_cust_by_CellNumber()
            doAfterSelectingCustomer()
            sender.Focus()
            sender.SelectAll()


        End If
    End Sub

#End Region
#Region "Auto-correction / Auto saving for Detail transactions"
    Private Sub Tb_AutoAddSave_MasterDetail_Click(sender As Object, e As EventArgs) Handles Tb_AutoAddSave_MasterDetail.Click
        Dim ds As DataSet
        ' Every voucher of this type, fiscal year and company is processed in ascending display_id
        ' order.
        ds = MyDataSet("SELECT saletax_m.saletaxm_Id,saletax_m.display_Id FROM saletax_m INNER JOIN vouchertype ON saletax_m.VoucherType_Id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ")" & " and saletax_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and saletax_m.companies_id=" & Cmb_Company.SelectedValue & " order by saletax_m.display_id ASC", "saletax_m")

        If ds.Tables(0).Rows.Count > 0 Then
            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                ' Each voucher is loaded and put into edit mode, and once Tb_Navigation is visible
                ' all its detail rows are marked Edited so save_saletax rewrites them.
                Fill_All(ds.Tables(0).Rows(i).Item("saletaxm_Id"), 0, 0, 0, "")
                Edit_saletax()
                Application.DoEvents()
                While Tb_Navigation.Visible = False
                End While
                For z As Integer = 0 To Grd_SaleTax.Rows.Count - 1
                    Grd_SaleTax.Rows(z).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited
                Next
                save_saletax(True, True, e)
            Next
        End If
        MsgBox("Finished Auto-Correction")
    End Sub
#End Region


End Class
