' Reloads the sale receipt master records for the chosen fiscal year and company, re-showing the
' navigation buttons, and copies a selected customer's contact, address and id into the form's
' text boxes.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_SaleReceipt
    Inherits System.Windows.Forms.Form

#Region "Variables Defined"
#End Region

    Private Sub makeGroupBoxReadOnly(ByVal groupbx As Panel)
    End Sub
    Private Sub Tb_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Refresh.Click
        refresh_master()
    End Sub
    Private Sub refresh_master()
        ' The fiscal year and company come straight from the two combo boxes' selected values, so
        ' each refresh uses whatever is chosen at that moment.
        Fill_Master(-1, -1, Cmb_FiscalYear.SelectedValue, Cmb_Company.SelectedValue)
        Move_First.Visible = True
        Move_Previous.Visible = True
        Move_Next.Visible = True
        Move_Last.Visible = True
    End Sub
    Private Sub SlcMultiCombo_Customer_AfterSelectEvent() Handles SlcMultiCombo_Customer.AfterSelectEvent
        Txt_CustomerCellNo.Text = SlcMultiCombo_Customer.SelectedRow("Contact")
        Txt_CustomerDetail.Text = SlcMultiCombo_Customer.SelectedRow("Address")
        Txt_CustId.Text = SlcMultiCombo_Customer.SelectedRow("Id2")
    End Sub

End Class
