' Runs a dialog that adds or edits one job line linked to a sale-tax invoice detail row, and takes
' its settings and data from SourceForm. On load it fills the against-voucher combo. It then shows
' or hides the job pickers and the wastage, raise and against-quantity rows according to
' SourceForm flags. Finally it either seeds blank values or copies the current Grd_Job row,
' depending on the form caption. Save and Save & New both go through SavetoMasterGrid, and
' blank_all resets the inputs for the next entry only when that call returns True.
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports MySql.Data.Common
Imports MySql.Data.MySqlClient
Imports ThoughtWorks.QRCode.Codec
Imports ThoughtWorks.QRCode.Codec.Data
Partial Public Class Frm_SaleTaxInvoiceAddEdit4_Jobs
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the layout before any values are loaded, because the values are written into controls
    ''' that may have just been hidden.
    ''' </summary>
    Private Sub Frm_SaleTaxInvoiceAddEdit4_Job_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' SourceForm.Job_VoucherTypeId is concatenated as-is into an IN (...) clause, so it must
        ' be a comma-separated id list such as "3,7".
        Common.FillComboBox(cmb_AgainstVoucher, "vouchertype", "vouchertype.vouchertype_id", "vouchertype.vouchertype_name", " where vouchertype.vouchertype_id in (" & SourceForm.Job_VoucherTypeId & ")", "")

        ' One flag drives five controls, and only the value 1 shows them; any other value hides
        ' the label, both job pickers, the voucher combo and the job table.
        Lbl_Job.Visible = IIf(SourceForm.JobMultiple_Visible = 1, True, False)
        SlcMultiCombo_Job.Visible = Lbl_Job.Visible
        cmb_AgainstVoucher.Visible = Lbl_Job.Visible
        SlcMultiCombo_AgainstVoucher.Visible = Lbl_Job.Visible
        Tlp_job.Visible = Lbl_Job.Visible

        ' Three layouts follow: wastage visible and editable, wastage visible but read-only, or
        ' wastage hidden with its rows collapsed.
        If SourceForm.Wastage_Visible = 1 Then

            If SourceForm.Wastage_Editable = 1 Then

                Lbl_RaisePercentEditable.Visible = True
                Lbl_RaiseValueEditable.Visible = True
                Txt_RaisePercentEditable.Visible = True
                Txt_RaiseQtyEditable.Visible = True
                ' Wastage_Visible is already 1 inside this branch, so in effect this shows the
                ' unit combo only when Unit_Visible is also 1.
                Cmb_UnitRaiseEditable.Visible = IIf(SourceForm.Unit_Visible = 1 And SourceForm.Wastage_Visible = 1, True, False)
                ' GetPositionFromControl reports row -1 for a control outside the table, and this
                ' guard stops RowStyles from being indexed with -1. A height of 26 only takes
                ' effect on rows whose SizeType is Absolute.
                If TLP_QtyRate.GetPositionFromControl(Lbl_RaisePercentEditable).Row >= 0 Then
                    TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Lbl_RaisePercentEditable).Row).Height = 26
                End If

                If TLP_QtyRate.GetPositionFromControl(Lbl_RaiseValueEditable).Row >= 0 Then
                    TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Lbl_RaiseValueEditable).Row).Height = 26
                End If


                Lbl_WastagePercentEditable.Visible = True
                Lbl_WastageValueEditable.Visible = True
                Txt_WastagePercentEditable.Visible = True
                Txt_WastageQtyEditable.Visible = True
                Cmb_UnitWastageEditable.Visible = IIf(SourceForm.Unit_Visible = 1 And SourceForm.Wastage_Visible = 1, True, False)
                If TLP_QtyRate.GetPositionFromControl(Lbl_WastagePercentEditable).Row >= 0 Then
                    TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Lbl_WastagePercentEditable).Row).Height = 26

                End If

                If TLP_QtyRate.GetPositionFromControl(Lbl_WastageValueEditable).Row >= 0 Then

                    TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Lbl_WastageValueEditable).Row).Height = 26
                End If

                ' The against-quantity row belongs to the editable set, so it is shown together
                ' with the editable wastage fields.
                Lbl_AgainstQtyEditable.Visible = True

                Txt_AgainstQtyEditable.Visible = True

                Txt_UnitAgainstQtyEditable.Visible = True
                If TLP_QtyRate.GetPositionFromControl(Txt_AgainstQtyEditable).Row >= 0 Then
                    TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_AgainstQtyEditable).Row).Height = 26
                End If

                ' The total-quantity fields appear only in this editable layout; the read-only
                ' branch below hides them explicitly.
                Txt_TotalQtyEditable.Visible = True
                Lbl_TotalQtyEditable.Visible = True
                Txt_UnitTotalQtyEditable.Visible = True

            Else

                ' In the read-only layout, the plain wastage controls are shown instead of the
                ' editable ones. The unit field follows the same Unit_Visible rule.
                Lbl_WastagePercent.Visible = True
                Lbl_WastageValue.Visible = True
                Txt_WastagePercent.Visible = True
                Txt_WastageQty.Visible = True
                Txt_UnitWastage.Visible = IIf(SourceForm.Unit_Visible = 1 And SourceForm.Wastage_Visible = 1, True, False)
                If TLP_QtyRate.GetPositionFromControl(Lbl_WastagePercent).Row >= 0 Then

                    TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Lbl_WastagePercent).Row).Height = 26
                End If

                If TLP_QtyRate.GetPositionFromControl(Lbl_WastageValue).Row >= 0 Then

                    TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Lbl_WastageValue).Row).Height = 26
                End If

                Lbl_AgainstQty.Visible = True
                Txt_AgainstQty.Visible = True
                Cmb_UnitAgainstQty.Visible = True
                If TLP_QtyRate.GetPositionFromControl(Txt_AgainstQty).Row >= 0 Then

                    TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_AgainstQty).Row).Height = 26
                End If

                ' The read-only layout has no total-quantity fields, so they are hidden even if
                ' the designer left them visible.
                Txt_TotalQtyEditable.Visible = False
                Lbl_TotalQtyEditable.Visible = False
                Txt_UnitTotalQtyEditable.Visible = False
            End If
        Else
            ' When wastage is off, every wastage and against-quantity control is hidden and its
            ' row height is set to 0, so the table leaves no empty gap.
            Lbl_WastagePercent.Visible = False
            Lbl_WastageValue.Visible = False
            Txt_WastagePercent.Visible = False
            Txt_WastageQty.Visible = False
            Txt_UnitWastage.Visible = False

            If TLP_QtyRate.GetPositionFromControl(Lbl_WastagePercent).Row >= 0 Then

                TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Lbl_WastagePercent).Row).Height = 0
            End If

            If TLP_QtyRate.GetPositionFromControl(Lbl_WastageValue).Row >= 0 Then

                TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Lbl_WastageValue).Row).Height = 0
            End If

            ' Clearing Dock releases the hidden controls from filling their cells, so the
            ' collapsed rows can stay at zero height.
            Lbl_WastagePercent.Dock = DockStyle.None
            Lbl_WastageValue.Dock = DockStyle.None
            Txt_WastagePercent.Dock = DockStyle.None
            Txt_WastageQty.Dock = DockStyle.None
            Txt_UnitWastage.Dock = DockStyle.None


            Lbl_AgainstQty.Visible = False
            Txt_AgainstQty.Visible = False
            Cmb_UnitAgainstQty.Visible = False
            If TLP_QtyRate.GetPositionFromControl(Txt_AgainstQty).Row >= 0 Then

                TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_AgainstQty).Row).Height = 0
            End If


            ' The editable set is hidden and collapsed the same way, so neither variant shows when
            ' wastage is disabled.
            Lbl_WastagePercentEditable.Visible = False
            Lbl_WastageValueEditable.Visible = False
            Txt_WastagePercentEditable.Visible = False
            Txt_WastageQtyEditable.Visible = False
            Cmb_UnitWastageEditable.Visible = False
            If TLP_QtyRate.GetPositionFromControl(Lbl_WastagePercentEditable).Row >= 0 Then

                TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Lbl_WastagePercentEditable).Row).Height = 0
            End If

            If TLP_QtyRate.GetPositionFromControl(Lbl_WastageValueEditable).Row >= 0 Then

                TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Lbl_WastageValueEditable).Row).Height = 0
            End If

            Lbl_WastagePercentEditable.Dock = DockStyle.None
            Lbl_WastageValueEditable.Dock = DockStyle.None
            Txt_WastagePercentEditable.Dock = DockStyle.None
            Txt_WastageQtyEditable.Dock = DockStyle.None
            Cmb_UnitWastageEditable.Dock = DockStyle.None

            Lbl_AgainstQtyEditable.Visible = False

            Txt_AgainstQtyEditable.Visible = False
            Txt_UnitAgainstQtyEditable.Visible = False
            If TLP_QtyRate.GetPositionFromControl(Txt_AgainstQtyEditable).Row >= 0 Then
                TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_AgainstQtyEditable).Row).Height = 0

            End If


        End If

        ' The mode comes from the literal caption text. A caption other than these two leaves
        ' every field as the designer set it.
        If Me.Text = "Add Detail" Then
            ' Links the new job to the invoice detail row that is currently selected in
            ' Grd_SaleTax, through that row's "Trans #" cell.
            Me.lbl_saletaxd_id.Text = Me.SourceForm.Grd_SaleTax.Rows(Me.SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("Trans #").Value
            ' Rnd() returns a Single in [0,1), for example "0.7055475", which becomes a temporary
            ' job id. Without Randomize, the sequence of values repeats on each run of the
            ' program.
            Me.lbl_saletaxjob_id.Text = Rnd()

            ' Setting SelectedIndex to 0 needs both combos to hold at least one item; on an empty
            ' combo it throws.
            Me.Cmb_BeamWaft.SelectedIndex = 0
            Me.cmb_AgainstVoucher.SelectedIndex = 0
            Me.SlcMultiCombo_AgainstVoucher.MyId = ""
            Me.SlcMultiCombo_AgainstVoucher.MyText = ""
            Me.SlcMultiCombo_Job.MyId = ""
            Me.SlcMultiCombo_Job.MyText = ""
            Me.Txt_JobQty.Text = 0
            Me.Txt_JobQtyChecked.Text = 0
            Me.Txt_JobQtyBal.Text = 0

        ElseIf Me.Text = "Edit Detail" Then
            ' Every value is read from the current row of the parent's Grd_Job, so the caller must
            ' select that row before opening the form.
            With Me.SourceForm
                Me.lbl_saletaxjob_id.Text = .Grd_Job.Rows(.Grd_Job.CurrentCellAddress.Y).Cells("saletaxjob_id").Value
                Me.lbl_saletaxd_id.Text = .Grd_Job.Rows(.Grd_Job.CurrentCellAddress.Y).Cells("saletaxd_id").Value
                ' The stored BeamWaft_Id is used directly as a list position, so ids must match
                ' item order; for example, id 1 selects the second item.
                Me.Cmb_BeamWaft.SelectedIndex = .Grd_Job.Rows(.Grd_Job.CurrentCellAddress.Y).Cells("BeamWaft_Id").Value
                Common.ShowComboText(cmb_AgainstVoucher, .Grd_Job.Rows(.Grd_Job.CurrentCellAddress.Y).Cells("Against_VoucherTypeId").Value)
                Me.SlcMultiCombo_AgainstVoucher.MyId = .Grd_Job.Rows(.Grd_Job.CurrentCellAddress.Y).Cells("AgainstVoucher_mId").Value
                Me.SlcMultiCombo_AgainstVoucher.MyText = .Grd_Job.Rows(.Grd_Job.CurrentCellAddress.Y).Cells("Voucher Detail").Value

                Me.SlcMultiCombo_Job.MyId = .Grd_Job.Rows(.Grd_Job.CurrentCellAddress.Y).Cells("AgainstVoucher_dId").Value
                Me.SlcMultiCombo_Job.MyText = .Grd_Job.Rows(.Grd_Job.CurrentCellAddress.Y).Cells("Item Detail").Value
                ' The after-select handler runs once the picker's id and text are set. The Txt_
                ' fields are assigned afterwards, so the grid row's values are the ones that
                ' remain in them.
                Me.SlcMultiCombo_Job_AfterSelectEvent()
                Me.Txt_JobId.Text = .Grd_Job.Rows(.Grd_Job.CurrentCellAddress.Y).Cells("AgainstVoucher_dId").Value
                Me.Txt_JobName.Text = .Grd_Job.Rows(.Grd_Job.CurrentCellAddress.Y).Cells("Item Detail").Value
                Me.Txt_JobQty.Text = .Grd_Job.Rows(.Grd_Job.CurrentCellAddress.Y).Cells("Item Qty.").Value
                Me.Txt_JobQtyChecked.Text = .Grd_Job.Rows(.Grd_Job.CurrentCellAddress.Y).Cells("Item Checked").Value
                Me.Txt_JobQtyBal.Text = .Grd_Job.Rows(.Grd_Job.CurrentCellAddress.Y).Cells("Item Bal.").Value

            End With
        End If

        ' Pressing Esc clicks the Cancel button.
        Me.CancelButton = Me.Cancel

    End Sub
    ''' <summary>
    ''' Focus is set on Shown rather than Load, because a control cannot take focus before the form
    ''' is visible.
    ''' </summary>
    Private Sub Frm_SaleTaxInvoiceAddEdit3_Jobs_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.Cmb_BeamWaft.Focus()

    End Sub

    ''' <summary>
    ''' Repeats the Add Detail defaults. It reads the current Grd_SaleTax row again, so each new
    ''' entry stays attached to the same invoice detail.
    ''' </summary>
    Private Sub blank_all()

        Me.lbl_saletaxd_id.Text = Me.SourceForm.Grd_SaleTax.Rows(Me.SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("Trans #").Value

        ' A fresh Rnd value gives the next job line a different temporary id from the one just
        ' saved.
        Me.lbl_saletaxjob_id.Text = Rnd()
        Me.Cmb_BeamWaft.SelectedIndex = 0
        Me.cmb_AgainstVoucher.SelectedIndex = 0
        Me.SlcMultiCombo_AgainstVoucher.MyId = ""
        Me.SlcMultiCombo_AgainstVoucher.MyText = ""
        Me.SlcMultiCombo_Job.MyId = ""
        Me.SlcMultiCombo_Job.MyText = ""
        Me.Txt_JobQty.Text = 0
        Me.Txt_JobQtyChecked.Text = 0
        Me.Txt_JobQtyBal.Text = 0
    End Sub
    ''' <summary>
    ''' Nothing is reset or closed unless SavetoMasterGrid returns True, so a failed save keeps the
    ''' user's input on screen.
    ''' </summary>
    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click

        If SavetoMasterGrid() Then
            blank_all()
            Me.Close()
            ' Setting DialogResult to OK is what a ShowDialog caller receives as the outcome.
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Save &amp; New keeps the dialog open, clears the inputs and returns focus to the first field
    ''' for the next job line.
    ''' </summary>
    Private Sub Cmd_SaveNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_SaveNew.Click
        If SavetoMasterGrid() Then
            blank_all()
            Me.Cmb_BeamWaft.Focus()
        End If
    End Sub
End Class
