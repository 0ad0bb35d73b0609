' Resets and restores the allowance entry form: Blank_All puts its inputs back to defaults, and
' revert_TransAllowance drops unsaved edits by reloading the stored record. Blank_All does nothing
' unless both the company and fiscal year combos hold numeric selections. revert_TransAllowance
' runs the refresh handler, clears AddorEdit, reloads through Fill_All by the id in
' Txt_TransAllowanceId, then locks the record.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Frm_TransactionAllowance
    Inherits System.Windows.Forms.Form

    Public Sub Blank_All()
        ' Both tests are evaluated because of Or, and either non-numeric selection leaves every
        ' control untouched.
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub

        Txt_TransAllowanceId.Text = ""
        Txt_DisplayId.Text = ""
        Txt_TransName.Text = ""
        Cmb_Active.Text = "Yes"
        DateCase = 1
        ToggleDateCase()

        'Customer Section
        SlcMultiCombo_CustomerSingle.MyId = ""
        SlcMultiCombo_CustomerSingle.MyText = ""

        Grd_CustSelected.RowCount = 0
        Grd_ItemSelected.RowCount = 0
        Grd_ItemClassesSelected.RowCount = 0
        Grd_ItemCategoriesSelected.RowCount = 0
        SlcMultiCombo_ItemSingle.MyId = ""
        SlcMultiCombo_ItemSingle.MyText = ""

        ' The drop-down handler is called directly so the list is filled before index 0 is
        ' selected, which needs at least one item.
        Cmb_TransType_DropDown(Nothing, Nothing)
        Cmb_TransType.SelectedIndex = 0

        ' The numeric 0 becomes the text "0" on assignment.
        Txt_Tier1MinQtyLessAmount.Text = 0
        Txt_Tier2MinQtyLessAmount.Text = 0
        Txt_Tier3MinQtyLessAmount.Text = 0
        Txt_Tier4MinQtyLessAmount.Text = 0
        Txt_Tier1LessAmount.Text = 0
        Txt_Tier2LessAmount.Text = 0
        Txt_Tier3LessAmount.Text = 0
        Txt_Tier4LessAmount.Text = 0
        Txt_Tier1MinQtyLessPercentage.Text = 0
        Txt_Tier2MinQtyLessPercentage.Text = 0
        Txt_Tier3MinQtyLessPercentage.Text = 0
        Txt_Tier4MinQtyLessPercentage.Text = 0
        Txt_Tier1LessPercent.Text = 0
        Txt_Tier2LessPercent.Text = 0
        Txt_Tier3LessPercent.Text = 0
        Txt_Tier4LessPercent.Text = 0
        Txt_Tier1MinQtyFixedRate.Text = 0
        Txt_Tier2MinQtyFixedRate.Text = 0
        Txt_Tier3MinQtyFixedRate.Text = 0
        Txt_Tier4MinQtyFixedRate.Text = 0
        Txt_Tier1FixedRate.Text = 0
        Txt_Tier2FixedRate.Text = 0
        Txt_Tier3FixedRate.Text = 0
        Txt_Tier4FixedRate.Text = 0

        Txt_TransQty.Text = 0
        SlcMultiCombo_ItemFree.MyId = 0
        SlcMultiCombo_ItemFree.MyText = ""
        Txt_QtyFree.Text = 0
        ' An index of -1 leaves the free-goods unit with no selection.
        Cmb_UnitFree.SelectedIndex = -1


        Txt_TradeOfferPercent.Text = 0
        Txt_DistDiscPercent.Text = 0
        Txt_SoleDiscPercent.Text = 0
    End Sub

    Private Sub revert_TransAllowance()

        Dim e As New System.EventArgs

        Call Tb_Refresh_Click(Me, e)

        AddorEdit = ""
        ' The id text is converted to a decimal before Fill_All uses it to reload the record.
        Call Fill_All(Common.MyConvertToDecimal(Txt_TransAllowanceId.Text), 0, 0, 0)
        Call SetRecordStatus("lock")

    End Sub

End Class
