' Resets the processing entry form to a blank new-record state, but only when both the company and
' fiscal year combos hold numeric selected values. It clears the id, date, weight and percent
' fields and empties every detail grid. It restores the contractor, customer and job type
' selections from their default ids. Each detail panel is shrunk to the bottom of its
' add/delete/edit toolbar and sized to the flow panel's width.
Partial Public Class Frm_ProcessingRice
    Inherits System.Windows.Forms.Form

    Public Sub Blank_All()
        ' Without a numeric company and fiscal year, the form is left untouched.
        If IsNumeric(Cmb_Company.SelectedValue) = False Or IsNumeric(Cmb_FiscalYear.SelectedValue) = False Then Exit Sub
        Txt_Id.Text = ""
        Txt_DisplayId.Text = ""
        Dt_Main.Value = Today
        ' A default id of zero clears the picker. Otherwise the id is set and the name comes from
        ' the customers table. If no row matches, MyText keeps whatever text it held before.
        If ProcessContractor_DefaultId = 0 Then
            SlcMultiCombo_ProcessingCont.MyId = ""
            SlcMultiCombo_ProcessingCont.MyText = ""
        Else
            SlcMultiCombo_ProcessingCont.MyId = ProcessContractor_DefaultId
            Dim DSSlcCont As DataSet = MyDataSet("select customer_name from customers where customer_id=" & ProcessContractor_DefaultId, "customers")
            If DSSlcCont.Tables(0).Rows.Count > 0 Then SlcMultiCombo_ProcessingCont.MyText = DSSlcCont.Tables(0).Rows(0).Item("customer_name")
        End If
        ' Same pattern as the contractor, including keeping stale text when the lookup finds no
        ' row.
        If Customer_DefaultId = 0 Then
            SlcMultiCombo_Customer.MyId = ""
            SlcMultiCombo_Customer.MyText = ""
        Else
            SlcMultiCombo_Customer.MyId = Customer_DefaultId
            Dim DSSlcCust As DataSet = MyDataSet("select customer_name from customers where customer_id=" & Customer_DefaultId, "customers")
            If DSSlcCust.Tables(0).Rows.Count > 0 Then SlcMultiCombo_Customer.MyText = DSSlcCust.Tables(0).Rows(0).Item("customer_name")
        End If
        If ProcessJobType_DefaultId = 0 Then
            ' With no default job type, the first item is chosen, or no selection (-1) when the
            ' list is empty.
            If Cmb_ProcessJobType.Items.Count > 0 Then Cmb_ProcessJobType.SelectedIndex = 0 Else Cmb_ProcessJobType.SelectedIndex = -1
        Else
            ShowComboText(Cmb_ProcessJobType, ProcessJobType_DefaultId)
        End If
        ' Numeric 0 is implicitly converted to the text "0" in each box.
        Txt_InputWeight.Text = 0
        Txt_OutputCoreProduct_Percent.Text = 0
        Txt_OutputCoreProduct_Weight.Text = 0
        Txt_OutputByProduct_Percent.Text = 0
        Txt_OutputByProduct_Weight.Text = 0
        Txt_Output_Percent.Text = 0
        Txt_Output_Weight.Text = 0
        Txt_Loss_Percent.Text = 0
        Txt_Loss_Weight.Text = 0

        ' RowCount 0 removes all rows. The party history and picture grids have no panel resizing
        ' below.
        Grd_Input.RowCount = 0
        Grd_OutputCore.RowCount = 0
        Grd_OutputBy.RowCount = 0
        Grd_Loading.RowCount = 0
        Grd_Services.RowCount = 0
        Grd_DustPowder.RowCount = 0
        Grd_PartyHistory.RowCount = 0
        Grd_Pics.RowCount = 0

        ' Ending each panel at its toolbar's bottom hides the area below it. For example, a
        ' toolbar at Top 5 and Height 25 gives a panel 30 high.
        Panel_Input.Height = Tb_AddDeleteEdit_Input.Top + Tb_AddDeleteEdit_Input.Height
        Panel_OutputBy.Height = Tb_AddDeleteEdit_OutputBy.Top + Tb_AddDeleteEdit_OutputBy.Height
        Panel_OutputCore.Height = Tb_AddDeleteEdit_OutputCore.Top + Tb_AddDeleteEdit_OutputCore.Height
        Panel_Loading.Height = Tb_AddDeleteEdit_Loading.Top + Tb_AddDeleteEdit_Loading.Height
        Panel_Services.Height = Tb_AddDeleteEdit_Services.Top + Tb_AddDeleteEdit_Services.Height
        Panel_DustPowder.Height = Tb_AddDeleteEdit_DustPowder.Top + Tb_AddDeleteEdit_DustPowder.Height

        ' For example, a Flp_Detail 800 wide makes each panel 770 wide.
        Panel_Input.Width = Flp_Detail.Width - 30
        Panel_OutputBy.Width = Flp_Detail.Width - 30
        Panel_OutputCore.Width = Flp_Detail.Width - 30
        Panel_Loading.Width = Flp_Detail.Width - 30
        Panel_Services.Width = Flp_Detail.Width - 30
        Panel_DustPowder.Width = Flp_Detail.Width - 30

    End Sub

End Class
