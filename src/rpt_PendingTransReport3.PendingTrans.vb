' Rebuilds the current user's rows in tmp_pendingtrans from sale-tax lines that match the form's
' filters. Pending_TransMaster first clears that user's rows. It then builds a SQL filter from the
' item, invoice range, reference and date range, plus serial, expiry and attribute filters when
' serialized inventory is on. It passes that filter to Pending_TransQry and inserts the result.
' SqlText escapes typed text placed inside quoted literals.
Partial Public Class rpt_PendingTransReport3
    Inherits System.Windows.Forms.Form

    Private Function SqlText(ByVal Value As String) As String
        ' Backslashes are doubled before quotes are doubled, so O'Brien\ becomes O''Brien\\ and
        ' stays inside its quoted literal.
        Return Replace(Replace(Value, "\", "\\"), "'", "''")
    End Function

    Private Sub Pending_TransMaster()
        ' Removes only this user's earlier rows, so the insert below does not mix with stale
        ' results.
        ExecuteQuery("delete from tmp_pendingtrans where user_id=" & CurrentUser_Id)

        Dim FilterCondition As String
        ' Each IIf adds a clause only when its control has a value, and an invoice bound of "0" or
        ' blank is skipped. The document-date range is always added.
        FilterCondition = IIf(MyConvertToDecimal(SlcMultiCombo_Item.MyId) <= 0, "", " and saletax_d.item_id =" & MyConvertToDecimal(SlcMultiCombo_Item.MyId)) _
                                          & IIf(Txt_InvFrom.Text = "0" Or Txt_InvFrom.Text = "", "", " and saletax_m.display_id >=" & Val(Txt_InvFrom.Text)) _
                                          & IIf(Txt_InvTo.Text = "0" Or Txt_InvTo.Text = "", "", " and saletax_m.display_id <=" & Val(Txt_InvTo.Text)) _
                                          & "" & IIf(Txt_Ref.Text = "", "", " and saletax_m.ref_no = '" & SqlText(Txt_Ref.Text) & "' ") _
                                          & " and saletax_m.dated between '" & MySqlDateTime(Dt_From.Value) & "' and '" & MySqlDateTime(Dt_To.Value) & "'"

        If Serialized_Inventory = 1 Then
            FilterCondition = FilterCondition _
                            & IIf(Txt_Serial.Text = "", "", " and saletax_d.Serial = '" & SqlText(Txt_Serial.Text) & "' ") _
                            & IIf(Dt_ExpiryFrom.Checked Or Dt_ExpiryTo.Checked, " and saletax_d.Attrib1 between '" & IIf(Dt_ExpiryFrom.Checked, MySqlDateTime(CDate(Date.Parse(Dt_ExpiryFrom.Value.ToString).ToString("MM/dd/yyyy"))), MySqlDateTime(CDate("1901/1/1"))) & "' and '" & "" & IIf(Dt_ExpiryTo.Checked, MySqlDateTime(DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, CDate(Date.Parse(Dt_ExpiryTo.Value.ToString).ToString("MM/dd/yyyy"))))), MySqlDateTime(CDate("2999/1/1"))) & "' ", "") & "" & "" _
                            & IIf(Cmb_Attrib2.Text = "", "", " and saletax_d.Attrib2 = '" & SqlText(Cmb_Attrib2.Text) & "' ") _
                            & IIf(Cmb_Attrib3.Text = "", "", " and saletax_d.Attrib3 = '" & SqlText(Cmb_Attrib3.Text) & "' ") _
                            & IIf(Cmb_Attrib4.Text = "", "", " and saletax_d.Attrib4 = '" & SqlText(Cmb_Attrib4.Text) & "' ") _
                            & IIf(Cmb_Attrib5.Text = "", "", " and saletax_d.Attrib5 = '" & SqlText(Cmb_Attrib5.Text) & "' ")

        End If

        Dim QueryStr As String
        QueryStr = Pending_TransQry(FilterCondition, DetailLinked_VoucherTypeId, DetailLinked_crosscheck_vouchertypeid)
        ' bal_qty is stored as qty plus CheckedQty.
        ExecuteQuery("insert into tmp_pendingtrans (saletaxd_id, item_id, qty, delivered_qty, bal_qty, user_id) " & _
                     "select saletaxd_id, item_id, qty, CheckedQty, qty+CheckedQty, " & CurrentUser_Id & " from (" & QueryStr & ") as table_1")
    End Sub
End Class
