' Holds two routines for the sizing-order form: one leaves add or edit mode, the other clears the
' entry fields. revert_SizingOrder can refresh first, then empties AddorEdit, calls Fill_All with
' the current RowPosition and locks the record status. Blank_All always clears Txt_Id but stops
' there when fiscal year or company is empty. Otherwise it resets every text box, picker and unit
' combo, and collapses the customer detail and cell-number rows.
Partial Public Class Frm_SizingOrder
    Inherits System.Windows.Forms.Form

    Private Sub revert_SizingOrder()
        ' The refresh runs only when this setting is exactly 1, and it runs before AddorEdit is
        ' emptied and before Fill_All.
        If AutoRefreshAfterDataManipulation = 1 Then
            Dim E1 As New System.EventArgs
            Call Tb_Refresh_Click(Me, E1)
        End If
        AddorEdit = ""
        ' RowPosition goes through CInt, so a value that cannot convert throws here.
        Call Fill_All(0, CInt(RowPosition), 0, 0)
        Call SetRecordStatus("lock")
    End Sub
    Public Sub Blank_All()
        Txt_Id.Text = ""
        ' VB's Or checks both boxes; if either is empty, the other fields keep their values.
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then Exit Sub
        Txt_DisplayId.Text = ""
        Txt_Ref.Text = ""
        ' Resets to the current date and time, not midnight.
        Dt_SizingOrder.Value = Now()
        Txt_CustId.Text = ""
        SlcMultiCombo_Customer.MyId = ""
        SlcMultiCombo_Customer.MyText = ""
        Txt_CustomerCellNo.Text = ""
        Txt_CustomerDetail.Text = ""
        ' GetPositionFromControl gives row -1 for a control outside the table, so the Row >= 0
        ' check stops RowStyles from being indexed with -1.
        If Tlp_PartyName.GetPositionFromControl(Txt_CustomerDetail).Row >= 0 And Txt_CustomerDetail.Text.Length = 0 Then
            Tlp_PartyName.RowStyles.Item(Tlp_PartyName.GetPositionFromControl(Txt_CustomerDetail).Row).Height = 0
        End If
        If Tlp_PartyName.GetPositionFromControl(Txt_CustomerDetail).Row >= 0 And Txt_CustomerDetail.Text.Length > 0 Then
            Tlp_PartyName.RowStyles.Item(Tlp_PartyName.GetPositionFromControl(Txt_CustomerDetail).Row).Height = 26
        End If
        If Tlp_PartyName.GetPositionFromControl(Txt_CustomerCellNo).Row >= 0 And Txt_CustomerCellNo.Text.Length = 0 Then
            Tlp_PartyName.RowStyles.Item(Tlp_PartyName.GetPositionFromControl(Txt_CustomerCellNo).Row).Height = 0
        End If
        If Tlp_PartyName.GetPositionFromControl(Txt_CustomerCellNo).Row >= 0 And Txt_CustomerCellNo.Text.Length > 0 Then
            Tlp_PartyName.RowStyles.Item(Tlp_PartyName.GetPositionFromControl(Txt_CustomerCellNo).Row).Height = 26
        End If
        Txt_RequiredQuality.Text = ""
        SlcMultiCombo_YarnBrand.MyId = ""
        SlcMultiCombo_YarnBrand.MyText = ""
        SlcMultiCombo_YarnCount.MyId = ""
        SlcMultiCombo_YarnCount.MyText = ""
        SlcMultiCombo_YarnType.MyId = ""
        SlcMultiCombo_YarnType.MyText = ""
        Txt_YarnBags.Text = ""
        ' An index of -1 clears each unit combo's selection.
        Cmb_YarnBags.SelectedIndex = -1
        txt_ConesInAbag.Text = ""
        Cmb_ConesInAbag.SelectedIndex = -1
        Txt_BeamSpace.Text = ""
        Cmb_BeamSpace.SelectedIndex = -1
        SlcMultiCombo_BeamBrand.MyId = ""
        SlcMultiCombo_BeamBrand.MyText = ""
        Txt_BagsUseInWarping.Text = ""
        Cmb_BagsUseInWarping.SelectedIndex = -1
        Txt_Ends.Text = ""
        Txt_ConeLength.Text = ""
        Cmb_ConeLength.SelectedIndex = -1
        Txt_WarpingBeam.Text = ""
        Cmb_WarpingBeam.SelectedIndex = -1
        Txt_WarpingLength.Text = ""
        Cmb_WarpingLength.SelectedIndex = -1
        Txt_RequiredSizedBeam.Text = ""
        Cmb_RequiredSizedBeam.SelectedIndex = -1
        Txt_RequiredLengthPerBeam.Text = ""
        Cmb_RequiredLengthPerBeam.SelectedIndex = -1
        Txt_YarnWeight.Text = ""
        Cmb_YarnWeight.SelectedIndex = -1
        Txt_Remarks.Text = ""
    End Sub
End Class
