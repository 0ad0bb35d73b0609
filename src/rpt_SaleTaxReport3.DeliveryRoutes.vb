' Refills the delivery-route multi-select combo each time it drops down. It loads postable
' customer types for the chosen company and fiscal year whose names contain the typed text.
Imports MySql.Data.MySqlClient
Partial Public Class rpt_SaleTaxReport3
    Inherits System.Windows.Forms.Form

    Private Sub SlcMultiCombo_DeliveryRoutes_Dropdown() Handles SlcMultiCombo_DeliveryRoutes.Dropdown
        ' Only customer types whose voucher type appears in the DeliveryRoute_VouchertypeId list
        ' are returned.
        Dim cmd As New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE  customer_type.ispostable=1 and customer_type.company_id=@CompanyId and customer_type.fiscalyear_id=@FiscalYearId and vouchertype_id in (" & DeliveryRoute_VouchertypeId & ") and customertype_name like CONCAT('%', @RouteName, '%')", conn)
        cmd.Parameters.AddWithValue("@CompanyId", Cmb_Companies.SelectedValue)
        cmd.Parameters.AddWithValue("@FiscalYearId", Cmb_FiscalYear.SelectedValue)
        ' CONCAT puts % on both sides of the typed text, so "north" matches "Far North Loop".
        cmd.Parameters.AddWithValue("@RouteName", SlcMultiCombo_DeliveryRoutes.MyText)
        Dim DA As New MySqlDataAdapter
        With DA
            .SelectCommand = cmd
            Dim DT As New DataTable
            .Fill(DT)
            ' A new table replaces the previous list on every dropdown, so earlier results are not
            ' kept.
            SlcMultiCombo_DeliveryRoutes.Table = DT
            SlcMultiCombo_DeliveryRoutes.DisplayMember = "id"
            SlcMultiCombo_DeliveryRoutes.ColumnsToDisplay = {"Id", "Name"}
        End With
    End Sub

End Class
