' Copies the job-detail entry controls on this form into a row of SourceForm.Grd_Job and writes
' the same row to the saletax_d_jobs table. The form's caption decides whether the row is appended
' or overwritten. The add path appends a grid row, fills it, flags it Inserted, then reads the
' row's cells back into name/value pairs and issues one insert. The edit path overwrites the row
' at the grid's current cell, flags it Edited, and issues an update keyed on that row's
' saletaxjob_id. Which quantity columns are filled depends on SourceForm's Wastage_Visible and
' Wastage_Editable, and their grid names are built from SourceForm.Qty_Caption, so the grid must
' already hold columns with those composed names.
Partial Public Class Frm_SaleTaxInvoiceAddEdit4_Jobs
    Inherits System.Windows.Forms.Form

#Region "SAVE DETAIL TO MASTER GRID"

    ''' <summary>
    ''' Returns True once either caption path has run its SQL. Any other caption leaves the grid and
    ''' database untouched and returns False, so the caller must set the caption to exactly "Add
    ''' Detail" or "Edit Detail" beforehand.
    ''' </summary>
    Private Function SavetoMasterGrid() As Boolean

        ' Assigning the function name sets the default result, so reaching End Function without a
        ' Return yields False.
        SavetoMasterGrid = False

        If Text = "Add Detail" Then
            With SourceForm.Grd_Job
                .Rows.Add()
                ' Every cell write targets Rows.Count - 1, the row just added. The id labels' text
                ' is stored as it stands.
                .Rows(.Rows.Count - 1).Cells("saletaxjob_id").Value = lbl_saletaxjob_id.Text
                .Rows(.Rows.Count - 1).Cells("saletaxd_id").Value = lbl_saletaxd_id.Text
                ' BeamWaft_Id holds the combo's item position, not a bound value, so reordering
                ' Cmb_BeamWaft's items changes what is stored; with nothing selected the position
                ' is -1.
                .Rows(.Rows.Count - 1).Cells("BeamWaft_Id").Value = Cmb_BeamWaft.SelectedIndex
                .Rows(.Rows.Count - 1).Cells("Beam/Waft").Value = Cmb_BeamWaft.Text
                ' The voucher type id comes from SelectedValue, the bound key, while the
                ' neighbouring display column takes the visible text.
                .Rows(.Rows.Count - 1).Cells("Against_VoucherTypeId").Value = cmb_AgainstVoucher.SelectedValue
                .Rows(.Rows.Count - 1).Cells("Against Voucher").Value = cmb_AgainstVoucher.Text
                ' Each multi-column selector supplies an id/text pair. The ids later become
                ' Against_mId and Job_SaleTaxdId in the table, so the grid and table names differ
                ' for these two columns.
                .Rows(.Rows.Count - 1).Cells("AgainstVoucher_mId").Value = SlcMultiCombo_AgainstVoucher.MyId
                .Rows(.Rows.Count - 1).Cells("Voucher Detail").Value = SlcMultiCombo_AgainstVoucher.MyText
                .Rows(.Rows.Count - 1).Cells("AgainstVoucher_dId").Value = SlcMultiCombo_Job.MyId
                .Rows(.Rows.Count - 1).Cells("Item Detail").Value = SlcMultiCombo_Job.MyText
                ' The three job quantities are copied as raw text; the SQL later quotes them as
                ' strings instead of converting them to numbers.
                .Rows(.Rows.Count - 1).Cells("Item Qty.").Value = Txt_JobQty.Text
                .Rows(.Rows.Count - 1).Cells("Item Checked").Value = Txt_JobQtyChecked.Text
                .Rows(.Rows.Count - 1).Cells("Item Bal.").Value = Txt_JobQtyBal.Text

                ' Only two setting pairs fill quantity cells. Visible and read-only fills the
                ' against and wastage cells; visible and editable also fills the raise and total
                ' cells. When Wastage_Visible is not 1, none of these cells are written. Names are
                ' composed, e.g. a Qty_Caption of "Mtr" targets "Against Mtr" and "Wastage Mtr
                ' Unit".
                If SourceForm.Wastage_Visible = 1 And SourceForm.Wastage_Editable = 0 Then
                    .Rows(.Rows.Count - 1).Cells("Against " & SourceForm.Qty_Caption).Value = Txt_AgainstQty.Text
                    .Rows(.Rows.Count - 1).Cells("AgainstQtyUnit_id").Value = Cmb_UnitAgainstQty.SelectedValue
                    .Rows(.Rows.Count - 1).Cells("Against " & SourceForm.Qty_Caption & " Unit").Value = Cmb_UnitAgainstQty.Text

                    .Rows(.Rows.Count - 1).Cells("Wastage " & SourceForm.Qty_Caption).Value = Txt_WastageQty.Text
                    ' In this layout the wastage unit sits in a text box whose Tag carries the
                    ' unit id. The against unit, by contrast, is chosen from a combo's
                    ' SelectedValue.
                    .Rows(.Rows.Count - 1).Cells("WastageQtyUnit_id").Value = Txt_UnitWastage.Tag
                    .Rows(.Rows.Count - 1).Cells("Wastage " & SourceForm.Qty_Caption & " Unit").Value = Txt_UnitWastage.Text
                    .Rows(.Rows.Count - 1).Cells("Wastage %").Value = Txt_WastagePercent.Text

                ElseIf SourceForm.Wastage_Visible = 1 And SourceForm.Wastage_Editable = 1 Then
                    ' The editable layout reverses that pattern. The against unit and total unit
                    ' are fixed text boxes read via Tag, while the raise and wastage units are
                    ' chosen from combos.
                    .Rows(.Rows.Count - 1).Cells("Against " & SourceForm.Qty_Caption).Value = Txt_AgainstQtyEditable.Text
                    .Rows(.Rows.Count - 1).Cells("AgainstQtyUnit_id").Value = Txt_UnitAgainstQtyEditable.Tag
                    .Rows(.Rows.Count - 1).Cells("Against " & SourceForm.Qty_Caption & " Unit").Value = Txt_UnitAgainstQtyEditable.Text

                    .Rows(.Rows.Count - 1).Cells("Raise " & SourceForm.Qty_Caption).Value = Txt_RaiseQtyEditable.Text
                    .Rows(.Rows.Count - 1).Cells("RaiseQtyUnit_id").Value = Cmb_UnitRaiseEditable.SelectedValue
                    .Rows(.Rows.Count - 1).Cells("Raise " & SourceForm.Qty_Caption & " Unit").Value = Cmb_UnitRaiseEditable.Text
                    .Rows(.Rows.Count - 1).Cells("Raise %").Value = Txt_RaisePercentEditable.Text

                    .Rows(.Rows.Count - 1).Cells("Wastage " & SourceForm.Qty_Caption).Value = Txt_WastageQtyEditable.Text
                    .Rows(.Rows.Count - 1).Cells("WastageQtyUnit_id").Value = Cmb_UnitWastageEditable.SelectedValue
                    .Rows(.Rows.Count - 1).Cells("Wastage " & SourceForm.Qty_Caption & " Unit").Value = Cmb_UnitWastageEditable.Text
                    .Rows(.Rows.Count - 1).Cells("Wastage %").Value = Txt_WastagePercentEditable.Text

                    .Rows(.Rows.Count - 1).Cells("Total Qty.").Value = Txt_TotalQtyEditable.Text
                    .Rows(.Rows.Count - 1).Cells("TotalQtyUnit_id").Value = Txt_UnitTotalQtyEditable.Tag
                    .Rows(.Rows.Count - 1).Cells("Total Qty. Unit").Value = Txt_UnitTotalQtyEditable.Text
                End If

                ' Marks the row as new. Further down, this flag is replaced by Original when
                ' SaveDirect_Id is 1.
                .Rows(.Rows.Count - 1).Cells("Edit_Status").Value = Common.Detail_EditStatus.Inserted

            End With

            ' ColCmn collects parenthesised value tuples and ColVal the matching column list; only
            ' one tuple is produced on this path.
            Dim ColCmn As String = ""
            Dim ColVal As String = ""
            ' In this array, first-dimension index 0 holds table column names and index 1 holds
            ' the SQL-ready value text, one pair per second-dimension slot; index 2 is never
            ' filled. Pairs run along the second dimension because ReDim Preserve can only grow
            ' the last one.
            Dim ColCmn_Val(,) As String = {}
            Dim i As Object = 0
            ' Rowno is the index of the row just appended. It drives both the cells read back and
            ' the seq_id.
            Dim Rowno As Object = SourceForm.Grd_Job.Rows.Count - 1

            With SourceForm.Grd_Job.Rows(Rowno)
                i = 0
                ' Each block grows the array to index i, fills the pair, then advances i. After
                ' the last block i equals the pair count, 19, which bounds both loops below.
                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "saletaxd_id"
                ColCmn_Val(1, i) = .Cells("saletaxd_id").Value
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "BeamWaft_Id"
                ColCmn_Val(1, i) = .Cells("BeamWaft_Id").Value
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "Against_VoucherTypeId"
                ColCmn_Val(1, i) = .Cells("Against_VoucherTypeId").Value
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ' The grid's AgainstVoucher_mId cell feeds the table column Against_mId.
                ColCmn_Val(0, i) = "Against_mId"
                ColCmn_Val(1, i) = .Cells("AgainstVoucher_mId").Value
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ' Likewise, the grid's AgainstVoucher_dId cell feeds Job_SaleTaxdId.
                ColCmn_Val(0, i) = "Job_SaleTaxdId"
                ColCmn_Val(1, i) = .Cells("AgainstVoucher_dId").Value
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "Job_Qty"
                ' Each backslash and single quote in the text is doubled, then the whole value is
                ' wrapped in single quotes, so an entry of 12'5 becomes '12''5'. Appending ""
                ' first turns a Nothing cell into an empty string, giving ''.
                ColCmn_Val(1, i) = "'" & Replace(Replace(.Cells("Item Qty.").Value & "", "\", "\\"), "'", "''") & "'"
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "Checked_Qty"
                ColCmn_Val(1, i) = "'" & Replace(Replace(.Cells("Item Checked").Value & "", "\", "\\"), "'", "''") & "'"
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "Bal_Qty"
                ColCmn_Val(1, i) = "'" & Replace(Replace(.Cells("Item Bal.").Value & "", "\", "\\"), "'", "''") & "'"
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "AgainstQty"
                ' Numeric columns pass through MyConvertToDecimal and are placed unquoted. In the
                ' read-only layout the raise and total cells are never written, so these
                ' conversions receive whatever those cells hold.
                ColCmn_Val(1, i) = MyConvertToDecimal(.Cells("Against " & SourceForm.Qty_Caption).Value)
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "AgainstQtyUnit_id"
                ColCmn_Val(1, i) = MyConvertToDecimal(.Cells("AgainstQtyUnit_id").Value)
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "RaiseQty"
                ColCmn_Val(1, i) = MyConvertToDecimal(.Cells("Raise " & SourceForm.Qty_Caption).Value)
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "RaiseQtyUnit_id"
                ColCmn_Val(1, i) = MyConvertToDecimal(.Cells("RaiseQtyUnit_id").Value)
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "RaisePercent"
                ColCmn_Val(1, i) = MyConvertToDecimal(.Cells("Raise %").Value)
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "WastageQty"
                ColCmn_Val(1, i) = MyConvertToDecimal(.Cells("Wastage " & SourceForm.Qty_Caption).Value)
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "WastageQtyUnit_id"
                ColCmn_Val(1, i) = MyConvertToDecimal(.Cells("WastageQtyUnit_id").Value)
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "WastagePercent"
                ColCmn_Val(1, i) = MyConvertToDecimal(.Cells("Wastage %").Value)
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "TotalQty"
                ColCmn_Val(1, i) = MyConvertToDecimal(.Cells("Total Qty.").Value)
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "TotalQtyUnit_id"
                ColCmn_Val(1, i) = MyConvertToDecimal(.Cells("TotalQtyUnit_id").Value)
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "seq_id"
                ' seq_id is the 1-based grid position: the fifth row, index 4, is stored with
                ' seq_id 5.
                ColCmn_Val(1, i) = Rowno + 1
                i += 1

                ' Builds one value tuple in array order, e.g. "(7,0,3,...,5)". The first value
                ' gets no leading comma because Ins_Qry is still just "(" at that point.
                Dim Ins_Qry As String = "("
                For k As Object = 0 To i - 1
                    Ins_Qry &= IIf(Ins_Qry = "(", "", ",") & ColCmn_Val(1, k)
                Next k
                Ins_Qry &= ")"

                ' ColCmn is empty before this step, so it receives the tuple without a leading
                ' comma.
                ColCmn &= IIf(ColCmn = "", "", ",") & Ins_Qry
                ' When SaveDirect_Id is 1, the Inserted flag set above is replaced by Original.
                ' This happens before the insert runs, so the outcome of that insert does not
                ' affect it.
                If SourceForm.SaveDirect_Id = 1 Then .Cells("Edit_Status").Value = Common.Detail_EditStatus.Original
            End With

            ' This test always passes here, since one tuple was added. The column list is joined
            ' in the same index order as the values, so names and values line up.
            If Len(ColCmn) > 0 Then
                For k As Object = 0 To i - 1
                    ColVal &= IIf(ColVal = "", "", ",") & ColCmn_Val(0, k)
                Next k
                ' Produces insert into saletax_d_jobs (saletaxd_id,...,seq_id) values (...).
                ' saletaxjob_id is not among the listed columns, and the statement runs whatever
                ' SaveDirect_Id holds.
                ExecuteQuery("insert into saletax_d_jobs (" & ColVal & ") values " & ColCmn)
            End If

            ' Nothing here inspects what ExecuteQuery did before the function returns True.
            Return True

        ElseIf Text = "Edit Detail" Then
            With SourceForm.Grd_Job
                ' The edited row is the one holding the grid's current cell. If the grid has no
                ' current cell, CurrentCellAddress.Y is -1 and Rows(-1) throws, so the caller must
                ' leave the current cell on the row being edited.
                .Rows(.CurrentCellAddress.Y).Cells("saletaxjob_id").Value = lbl_saletaxjob_id.Text
                .Rows(.CurrentCellAddress.Y).Cells("saletaxd_id").Value = lbl_saletaxd_id.Text

                ' This path uses the same cell mapping as the add path. Cells outside the active
                ' wastage layout keep their earlier values.
                .Rows(.CurrentCellAddress.Y).Cells("BeamWaft_Id").Value = Cmb_BeamWaft.SelectedIndex
                .Rows(.CurrentCellAddress.Y).Cells("Beam/Waft").Value = Cmb_BeamWaft.Text
                .Rows(.CurrentCellAddress.Y).Cells("Against_VoucherTypeId").Value = cmb_AgainstVoucher.SelectedValue
                .Rows(.CurrentCellAddress.Y).Cells("Against Voucher").Value = cmb_AgainstVoucher.Text
                .Rows(.CurrentCellAddress.Y).Cells("AgainstVoucher_mId").Value = SlcMultiCombo_AgainstVoucher.MyId
                .Rows(.CurrentCellAddress.Y).Cells("Voucher Detail").Value = SlcMultiCombo_AgainstVoucher.MyText
                .Rows(.CurrentCellAddress.Y).Cells("AgainstVoucher_dId").Value = SlcMultiCombo_Job.MyId
                .Rows(.CurrentCellAddress.Y).Cells("Item Detail").Value = SlcMultiCombo_Job.MyText
                .Rows(.CurrentCellAddress.Y).Cells("Item Qty.").Value = Txt_JobQty.Text
                .Rows(.CurrentCellAddress.Y).Cells("Item Checked").Value = Txt_JobQtyChecked.Text
                .Rows(.CurrentCellAddress.Y).Cells("Item Bal.").Value = Txt_JobQtyBal.Text

                ' The layout settings are read again from SourceForm. If they changed since the
                ' row was added, a different set of quantity cells is rewritten here.
                If SourceForm.Wastage_Visible = 1 And SourceForm.Wastage_Editable = 0 Then
                    .Rows(.CurrentCellAddress.Y).Cells("Against " & SourceForm.Qty_Caption).Value = Txt_AgainstQty.Text
                    .Rows(.CurrentCellAddress.Y).Cells("AgainstQtyUnit_id").Value = Cmb_UnitAgainstQty.SelectedValue
                    .Rows(.CurrentCellAddress.Y).Cells("Against " & SourceForm.Qty_Caption & " Unit").Value = Cmb_UnitAgainstQty.Text

                    .Rows(.CurrentCellAddress.Y).Cells("Wastage " & SourceForm.Qty_Caption).Value = Txt_WastageQty.Text
                    .Rows(.CurrentCellAddress.Y).Cells("WastageQtyUnit_id").Value = Txt_UnitWastage.Tag
                    .Rows(.CurrentCellAddress.Y).Cells("Wastage " & SourceForm.Qty_Caption & " Unit").Value = Txt_UnitWastage.Text
                    .Rows(.CurrentCellAddress.Y).Cells("Wastage %").Value = Txt_WastagePercent.Text

                ElseIf SourceForm.Wastage_Visible = 1 And SourceForm.Wastage_Editable = 1 Then
                    .Rows(.CurrentCellAddress.Y).Cells("Against " & SourceForm.Qty_Caption).Value = Txt_AgainstQtyEditable.Text
                    .Rows(.CurrentCellAddress.Y).Cells("AgainstQtyUnit_id").Value = Txt_UnitAgainstQtyEditable.Tag
                    .Rows(.CurrentCellAddress.Y).Cells("Against " & SourceForm.Qty_Caption & " Unit").Value = Txt_UnitAgainstQtyEditable.Text

                    .Rows(.CurrentCellAddress.Y).Cells("Raise " & SourceForm.Qty_Caption).Value = Txt_RaiseQtyEditable.Text
                    .Rows(.CurrentCellAddress.Y).Cells("RaiseQtyUnit_id").Value = Cmb_UnitRaiseEditable.SelectedValue
                    .Rows(.CurrentCellAddress.Y).Cells("Raise " & SourceForm.Qty_Caption & " Unit").Value = Cmb_UnitRaiseEditable.Text
                    .Rows(.CurrentCellAddress.Y).Cells("Raise %").Value = Txt_RaisePercentEditable.Text

                    .Rows(.CurrentCellAddress.Y).Cells("Wastage " & SourceForm.Qty_Caption).Value = Txt_WastageQtyEditable.Text
                    .Rows(.CurrentCellAddress.Y).Cells("WastageQtyUnit_id").Value = Cmb_UnitWastageEditable.SelectedValue
                    .Rows(.CurrentCellAddress.Y).Cells("Wastage " & SourceForm.Qty_Caption & " Unit").Value = Cmb_UnitWastageEditable.Text
                    .Rows(.CurrentCellAddress.Y).Cells("Wastage %").Value = Txt_WastagePercentEditable.Text

                    .Rows(.CurrentCellAddress.Y).Cells("Total Qty.").Value = Txt_TotalQtyEditable.Text
                    .Rows(.CurrentCellAddress.Y).Cells("TotalQtyUnit_id").Value = Txt_UnitTotalQtyEditable.Tag
                    .Rows(.CurrentCellAddress.Y).Cells("Total Qty. Unit").Value = Txt_UnitTotalQtyEditable.Text
                End If

                ' Flags the row Edited even if it was still Inserted; this path has no
                ' SaveDirect_Id check.
                .Rows(.CurrentCellAddress.Y).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited
            End With

            Dim ColCmn As String = ""
            Dim ColVal As String = ""
            Dim ColCmn_Val(,) As String = {}
            Dim Col_Val As String = ""

            Dim i As Object = 0
            ' Captures the current row index once, so the cell reads and the WHERE clause below
            ' refer to the same row.
            Dim Rowno As Object = SourceForm.Grd_Job.CurrentCellAddress.Y

            With SourceForm.Grd_Job.Rows(Rowno)
                ' Clears the pair array before refilling it; the pairs and their conversions below
                ' match the add path one for one.
                ColCmn_Val = {}
                i = 0
                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "saletaxd_id"
                ColCmn_Val(1, i) = .Cells("saletaxd_id").Value
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "BeamWaft_Id"
                ColCmn_Val(1, i) = .Cells("BeamWaft_Id").Value
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "Against_VoucherTypeId"
                ColCmn_Val(1, i) = .Cells("Against_VoucherTypeId").Value
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "Against_mId"
                ColCmn_Val(1, i) = .Cells("AgainstVoucher_mId").Value
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "Job_SaleTaxdId"
                ColCmn_Val(1, i) = .Cells("AgainstVoucher_dId").Value
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "Job_Qty"
                ColCmn_Val(1, i) = "'" & Replace(Replace(.Cells("Item Qty.").Value & "", "\", "\\"), "'", "''") & "'"
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "Checked_Qty"
                ColCmn_Val(1, i) = "'" & Replace(Replace(.Cells("Item Checked").Value & "", "\", "\\"), "'", "''") & "'"
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "Bal_Qty"
                ColCmn_Val(1, i) = "'" & Replace(Replace(.Cells("Item Bal.").Value & "", "\", "\\"), "'", "''") & "'"
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "AgainstQty"
                ColCmn_Val(1, i) = MyConvertToDecimal(.Cells("Against " & SourceForm.Qty_Caption).Value)
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "AgainstQtyUnit_id"
                ColCmn_Val(1, i) = MyConvertToDecimal(.Cells("AgainstQtyUnit_id").Value)
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "RaiseQty"
                ColCmn_Val(1, i) = MyConvertToDecimal(.Cells("Raise " & SourceForm.Qty_Caption).Value)
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "RaiseQtyUnit_id"
                ColCmn_Val(1, i) = MyConvertToDecimal(.Cells("RaiseQtyUnit_id").Value)
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "RaisePercent"
                ColCmn_Val(1, i) = MyConvertToDecimal(.Cells("Raise %").Value)
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "WastageQty"
                ColCmn_Val(1, i) = MyConvertToDecimal(.Cells("Wastage " & SourceForm.Qty_Caption).Value)
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "WastageQtyUnit_id"
                ColCmn_Val(1, i) = MyConvertToDecimal(.Cells("WastageQtyUnit_id").Value)
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "WastagePercent"
                ColCmn_Val(1, i) = MyConvertToDecimal(.Cells("Wastage %").Value)
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "TotalQty"
                ColCmn_Val(1, i) = MyConvertToDecimal(.Cells("Total Qty.").Value)
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "TotalQtyUnit_id"
                ColCmn_Val(1, i) = MyConvertToDecimal(.Cells("TotalQtyUnit_id").Value)
                i += 1

                ReDim Preserve ColCmn_Val(2, i)
                ColCmn_Val(0, i) = "seq_id"
                ' seq_id is recomputed from the row's present position, so it follows the grid
                ' order at the time of the edit.
                ColCmn_Val(1, i) = Rowno + 1
                i += 1

                Col_Val = ""
                For k As Object = 0 To i - 1
                    ' Joins the pairs as column=value with commas, e.g.
                    ' saletaxd_id=7,BeamWaft_Id=0,...,seq_id=5. The text quantities keep the
                    ' quotes added above.
                    Col_Val &= IIf(Col_Val = "", "", ",") & ColCmn_Val(0, k) & "=" & ColCmn_Val(1, k)
                Next k

                ' The WHERE key is the row's saletaxjob_id cell, set just above from
                ' lbl_saletaxjob_id.Text, and it is placed into the statement unquoted.
                ExecuteQuery("update saletax_d_jobs set " & Col_Val & " where saletaxjob_id=" & SourceForm.Grd_Job.Rows(Rowno).Cells("saletaxjob_id").Value)
            End With

            ' As with the insert, the update's result is not inspected before returning True.
            Return True
        End If

    End Function
#End Region

End Class
