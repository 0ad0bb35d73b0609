Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Frm_ChequeReceiptIssue
    Inherits System.Windows.Forms.Form

    Private Sub Frm_SaleReceipt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter becomes a Tab so focus moves to the next field. Controls with an empty Name keep
        ' their Enter key.
        If e.KeyChar = Chr(Keys.Enter) And Not Me.ActiveControl.Name = "" Then
            SendKeys.Send("{Tab}")
        End If
    End Sub
    ''' <summary>
    ''' A VOucher_Id of -1 loads every header of this form's voucher type. A FiscalYear_id or
    ''' Companies_Id of 0 falls back to the value selected in the matching combo. rowPosition is
    ''' passed on to Fill_All.
    ''' </summary>
    Public Sub Fill_Master(ByVal VOucher_Id As Long, ByVal rowPosition As Long, ByVal FiscalYear_id As Integer, ByVal Companies_Id As Integer)
        ' Me.Tag holds the voucher type id and is placed directly into the SQL text, so it must be
        ' a valid id list for IN-style parentheses. The INNER JOINs drop any header that has no
        ' matching customer or customer_type row; the middleman, rep and currency joins drop none.
        sqlCmd_SaleReceipt = New MySqlCommand("SELECT ChequeReceiveIssue_M.*, customers.display_id as CustDisplay_Id, " & _
        " customers.customer_name, customers.customer_address, customers.customer_cellno, customer_type.customertype_name" & _
        " FROM ChequeReceiveIssue_M " & _
        " INNER JOIN customers ON ChequeReceiveIssue_M.customer_id=customers.customer_id" & _
 " Inner Join customer_type ON customers.customertype_id=customer_type.customertype_id" & _
" Left Join customer_type middleman ON ChequeReceiveIssue_M.middleman_id=middleman.customertype_id" & _
" Left Join customer_type rep ON ChequeReceiveIssue_M.rep_id=rep.customertype_id" & _
" Left Join customer_type currency ON ChequeReceiveIssue_M.currency_id=currency.customertype_id" & _
" WHERE 1=1 " & _
 " and ChequeReceiveIssue_m.vouchertype_id=(" & Me.Tag & ") " & _
  IIf(VOucher_Id = -1, "", " and ChequeReceiveIssue_M.ChequeReceiveIssueM_id=@VOucher_Id") & _
 " and ChequeReceiveIssue_m.fiscalyear_id=@FiscalYear_id" & _
 " and ChequeReceiveIssue_M.companies_id=@Companies_Id", conn)
        ' This parameter is always added. The SQL only references it when VOucher_Id is not -1.
        sqlCmd_SaleReceipt.Parameters.AddWithValue("@VOucher_Id", VOucher_Id)
        sqlCmd_SaleReceipt.Parameters.AddWithValue("@FiscalYear_id", IIf(FiscalYear_id = 0, Cmb_FiscalYear.SelectedValue, FiscalYear_id))
        sqlCmd_SaleReceipt.Parameters.AddWithValue("@Companies_Id", IIf(Companies_Id = 0, Cmb_Company.SelectedValue, Companies_Id))
        da_SaleReceipt.SelectCommand = sqlCmd_SaleReceipt
        ' Reset clears both the tables and the schema, so Fill does not append to rows or columns
        ' from an earlier query.
        ds_SaleReceipt.Reset()
        da_SaleReceipt.Fill(ds_SaleReceipt, "ChequeReceiveIssue_M")
        ' Controls are blanked before Fill_All, so fields missing from the new result do not keep
        ' values from the previous voucher.
        Blank_All()
        Fill_All(rowPosition)
    End Sub
End Class
