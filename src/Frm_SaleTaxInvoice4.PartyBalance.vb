' Fills the destination-location picker with customer types that match the typed text for the
' chosen company and fiscal year. It also moves grid focus to the nearest visible row and looks up
' the selected customer's closing balance. The balance lookup reads the customer's account id and
' runs a stored procedure up to the invoice date. It then scans that procedure's result for the
' account and stores the amount in Pbal.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_SaleTaxInvoice4
    Inherits Form

    '--------------------Customer Balance--------------------

    Private Sub SlcMultiCombo_ToLocation_Dropdown() Handles SlcMultiCombo_ToLocation.Dropdown
        ' Without numeric company and fiscal-year selections the query cannot be built, so the
        ' picker's list is left as it was.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then
            Exit Sub
        End If
        Dim da As MySqlDataAdapter
        Dim dt As DataTable
        Dim cmd As New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE  customer_type.company_id=" & Cmb_Company.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and customertype_name like @name and vouchertype_id in (" & LocationTo_VoucherTypeId & ") order by customertype_name", Common.conn)
        ' Apostrophes are stripped and the text is wrapped in wildcards, so typing ab becomes %ab%
        ' and matches any name containing it.
        cmd.Parameters.AddWithValue("@name", "%" & Replace(CStr(SlcMultiCombo_ToLocation.MyText), "'", "") & "%")
        dt = New DataTable
        da = New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_ToLocation.Table = dt
        SlcMultiCombo_ToLocation.DisplayMember = "id"
        SlcMultiCombo_ToLocation.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

#Region "Functions"

    Private Sub SetFocusOnGrdSaletax(ByVal r As Integer)
        With Grd_SaleTax
            If .RowCount > 0 And r >= 0 Then
                ' Walks upward past hidden rows; with r = 5 and rows 5 and 4 hidden, focus lands
                ' on row 3.
                While r >= 0 AndAlso Not .Rows.Item(r).Visible
                    r -= 1
                End While
                ' If every row at or above r is hidden, selection and focus stay unchanged.
                If r < 0 Then Exit Sub
                .Rows(r).Selected = True
                .CurrentCell = .Rows(r).Cells("Item / Product Name")
                .Focus()
            End If
        End With
    End Sub

    Private Sub PartyBalance()
        Using conn As New MySqlConnection(myConnectionString)
        conn.Open()
        Dim da1 As MySqlDataAdapter
        Dim dsBal As DataSet
        Dim ds1 As DataSet
        Dim v_coa_id As MySqlParameter
        Dim v_dt_to As MySqlParameter
        Dim v_InsertIntoTempTable As Object
        Dim v_UserId As Object
        Dim cmd As Object = New MySqlCommand("proc_acctrialClosingBalOnly", conn)
        Dim i As Integer
        cmd.CommandType = CommandType.StoredProcedure
        v_coa_id = cmd.Parameters.Add("v_coa_id", MySqlDbType.Int32)
        v_dt_to = cmd.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
        v_InsertIntoTempTable = cmd.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int16)
        v_UserId = cmd.Parameters.Add("v_UserId", MySqlDbType.Int64)
        dsBal = Common.MyDataSet("select customer_coaid from customers where customer_id=" & Common.MyConvertToDecimal(CStr(SlcMultiCombo_Customer.MyId)), "customers")
        ' When no customer row matches, reading Rows(0) raises an exception before the procedure
        ' runs.
        v_coa_id.Value = dsBal.Tables(0).Rows(0)(0)
        v_dt_to.Value = Common.MySqlDateTime(Dt_SaleTax.Value)
        v_InsertIntoTempTable.Value = 1
        v_UserId.Value = Common.CurrentUser_Id
        ' A timeout of 0 lets the procedure run with no time limit.
        cmd.CommandTimeout = 0
        cmd.ExecuteNonQuery()
        ds1 = New DataSet
        da1 = New MySqlDataAdapter
        da1.SelectCommand = cmd
        ' Filling from the same command executes the procedure again to read its result set.
        da1.Fill(ds1, "proc_acctrialClosingBalOnly")
        ' If no row carries the customer's account id, Pbal stays zero.
        Pbal = 0
        For i = 0 To ds1.Tables(0).Rows.Count - 1
            ' Only the first row whose coa_id equals the customer's account is used.
            If ds1.Tables(0).Rows(i)("coa_id") = v_coa_id.Value Then
                Pbal = ds1.Tables(0).Rows(i)("balance")
                Exit For
            End If
        Next
        End Using
    End Sub
#End Region

End Class
