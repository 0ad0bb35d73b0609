' Reloads the yarn type picker on each dropdown with postable customer_type rows of the chosen
' fiscal year and company whose names contain the typed text.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_SizingOrder
    Inherits System.Windows.Forms.Form

    Private Sub SlcMultiCombo_YarnType_Dropdown() Handles SlcMultiCombo_YarnType.Dropdown
        ' Unless both combos hold numeric selections, the picker keeps its previous table.
        If IsNumeric(Cmb_FiscalYear.SelectedValue) = False Or IsNumeric(Cmb_Company.SelectedValue) = False Then
            Exit Sub
        End If

        Dim cmd As New MySqlCommand("SELECT customer_type.customertype_id AS Id, customer_type.customertype_name AS Name FROM customer_type WHERE customer_type.ispostable=1 and customer_type.fiscalyear_id = @FiscalYearId AND customer_type.Company_Id = @CompanyId and customertype_name like @Search and customer_type.vouchertype_id in (" & YarnType_VoucherTypeId & ") " & " order by customer_type.customertype_name", conn)
        cmd.Parameters.AddWithValue("@FiscalYearId", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@CompanyId", Cmb_Company.SelectedValue)
        ' Apostrophes are dropped and % added on both sides, so typing "cot" matches any name
        ' containing "cot".
        cmd.Parameters.AddWithValue("@Search", "%" & Replace(CStr(SlcMultiCombo_YarnType.MyText), "'", "") & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_YarnType.Table = dt
        Me.SlcMultiCombo_YarnType.DisplayMember = "id"
        ' Only the Id and Name columns appear in the dropdown, in that order.
        SlcMultiCombo_YarnType.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

End Class
