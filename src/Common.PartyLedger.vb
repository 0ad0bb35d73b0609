' Fills a grid with a party's ledger and builds SQL strings used elsewhere. Show_PartyLedger
' rebuilds the grid's columns and looks up the customer's coa id when it is not given. It then
' runs one of three ledger stored procedures chosen by Version, reads the current user's rows back
' from tmp_accledger and selects the last row. GetAllSub_CoaHeads expands coa ids into a comma
' list that takes in their non-postable descendants. Pending_TransQry returns a SELECT over
' saletax_m and saletax_d with a cross-checked quantity, or an empty string.
Imports DORNEMEX.Common

Imports System
Imports System.Windows.Forms.DataGridView
Imports MySql.Data.MySqlClient
Partial Module Common
    Public Sub Show_PartyLedger(ByVal TargetLabel As DataGridView, ByVal UpTo As Date, ByVal Cust_Id As Long, ByVal Cust_Coaid As Long, ByVal Version As Int32)
        Cursor.Current = Cursors.WaitCursor
        With TargetLabel
            .AllowUserToResizeColumns = True
            .AllowUserToOrderColumns = False
            .RowHeadersVisible = False
            ' Setting ColumnCount to 0 drops columns left from an earlier call, so the seven
            ' columns below are rebuilt in the order Rows.Add fills them; vType_Id, m_id and d_id
            ' are hidden but keep the voucher ids of each row.
            .ColumnCount = 0
            CreateTextBoxCol(TargetLabel, "Date", True, 0)
            CreateTextBoxCol(TargetLabel, "vType_Id", False, 0)
            CreateTextBoxCol(TargetLabel, "Type", True, 0)
            CreateTextBoxCol(TargetLabel, "V.No.", True, 0)
            CreateTextBoxCol(TargetLabel, "Amount", True, 0)
            CreateTextBoxCol(TargetLabel, "m_id", False, 0)
            CreateTextBoxCol(TargetLabel, "d_id", False, 0)
            .Columns("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .RowCount = 0
        End With
        ' With neither id given, the grid keeps its headers and no rows; a non-zero Cust_Coaid is
        ' used as it is, and Cust_Id is then ignored.
        If Cust_Id = 0 And Cust_Coaid = 0 Then
            TargetLabel.RowCount = 0
            Cursor.Current = Cursors.Arrow
            Exit Sub
        End If
        If Cust_Coaid = 0 Then
            ' Rows(0) assumes the customer exists; a Cust_Id with no row in customers throws here
            ' instead of giving an empty ledger.
            Dim temp_DS As DataSet = MyDataSet("select customer_coaid from customers where customer_id=" & Cust_Id, "customers")
            Cust_Coaid = temp_DS.Tables(0).Rows(0).Item(0)
        End If
        ' Only 1, 2 and 4 run a procedure; any other Version goes straight to reading
        ' tmp_accledger, so the grid shows whatever rows are already stored there for this user.
        Select Case Version
            Case 1
                Dim cmd As MySqlCommand = New MySqlCommand("proc_accLedger_Multicurrency_SingleAcc", conn)
                cmd.CommandType = CommandType.StoredProcedure
                Dim P_coaId, P_Dt_From, P_Dt_To, P_Detailed, P_InsertIntoTempTable, P_UserId As Object
                P_coaId = cmd.Parameters.Add("v_coa_id", MySqlDbType.Text)
                P_Dt_From = cmd.Parameters.Add("v_dt_from", MySqlDbType.DateTime)
                P_Dt_To = cmd.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
                P_Detailed = cmd.Parameters.Add("v_Detailed", MySqlDbType.Int24)
                P_InsertIntoTempTable = cmd.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int16)
                P_UserId = cmd.Parameters.Add("v_UserId", MySqlDbType.Int16)
                P_coaId.Value = Cust_Coaid
                ' The fixed start date makes the range cover every entry dated from 1901 up to
                ' UpTo; 1/1/1901 reads the same whether CDate takes month or day first.
                P_Dt_From.Value = MySqlDateTime(CDate("1/1/1901"))
                P_Dt_To.Value = MySqlDateTime(UpTo)
                P_Detailed.Value = 1 'Detailed
                P_InsertIntoTempTable.Value = 1
                P_UserId.Value = CurrentUser_Id
                ' CommandTimeout 0 removes the time limit, so a long ledger run blocks here
                ' instead of failing with a timeout.
                cmd.CommandTimeout = 0
                cmd.ExecuteNonQuery()
            Case 2
                Dim cmd2 As MySqlCommand = New MySqlCommand("proc_accLedger_Multicurrency_v2", conn)
                cmd2.CommandType = CommandType.StoredProcedure
                Dim P_coaId, P_Dt_From, P_Dt_To, P_Detailed, P_SMA, P_UserId As Object
                P_coaId = cmd2.Parameters.Add("v_coa_id", MySqlDbType.Text)
                P_Dt_From = cmd2.Parameters.Add("v_dt_from", MySqlDbType.DateTime)
                P_Dt_To = cmd2.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
                P_Detailed = cmd2.Parameters.Add("v_Detailed", MySqlDbType.Int24)
                P_SMA = cmd2.Parameters.Add("v_SMA", MySqlDbType.String)
                P_UserId = cmd2.Parameters.Add("v_UserId", MySqlDbType.Int16)
                P_coaId.Value = Cust_Coaid
                P_Dt_From.Value = MySqlDateTime(CDate("1/1/1901"))
                P_Dt_To.Value = MySqlDateTime(UpTo)
                P_Detailed.Value = 0 'Detailed
                ' Version 2 passes v_Detailed 0 and v_SMA "S" and has no v_InsertIntoTempTable
                ' parameter, unlike versions 1 and 4.
                P_SMA.Value = "S"
                P_UserId.Value = CurrentUser_Id
                cmd2.CommandTimeout = 0
                cmd2.ExecuteNonQuery()
            Case 4
                Dim cmd4 As MySqlCommand = New MySqlCommand("proc_accLedger_Multicurrency_SingleAcc_v4", conn)
                cmd4.CommandType = CommandType.StoredProcedure
                Dim P_coaId, P_Dt_From, P_Dt_To, P_Detailed, P_InsertIntoTempTable, P_UserId, P_GL, P_Inventory, P_Subscription, P_FinancialsTable_Name, P_ZeroTransInclude As Object
                P_coaId = cmd4.Parameters.Add("v_coa_id", MySqlDbType.Text)
                P_Dt_From = cmd4.Parameters.Add("v_dt_from", MySqlDbType.DateTime)
                P_Dt_To = cmd4.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
                P_Detailed = cmd4.Parameters.Add("v_Detailed", MySqlDbType.Int16)
                P_InsertIntoTempTable = cmd4.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int16)
                P_UserId = cmd4.Parameters.Add("v_UserId", MySqlDbType.Int16)
                P_GL = cmd4.Parameters.Add("v_gl", MySqlDbType.Int16)
                P_Inventory = cmd4.Parameters.Add("v_inventory", MySqlDbType.Int16)
                P_Subscription = cmd4.Parameters.Add("v_subscription", MySqlDbType.Int16)
                P_FinancialsTable_Name = cmd4.Parameters.Add("v_FinancialsTable_Name", MySqlDbType.String)
                P_ZeroTransInclude = cmd4.Parameters.Add("v_ZeroTransInclude", MySqlDbType.Int16)
                P_coaId.Value = Cust_Coaid
                P_Dt_From.Value = MySqlDateTime(CDate("1/1/1901"))
                P_Dt_To.Value = MySqlDateTime(UpTo)
                P_Detailed.Value = 0 'Detailed
                P_InsertIntoTempTable.Value = 1
                P_UserId.Value = CurrentUser_Id
                ' Version 4 also forwards the module-wide GL_Included, Inventory_Included and
                ' Subscription_Included flags and FinancialsTable_Name, and passes
                ' v_ZeroTransInclude as 0.
                P_GL.Value = GL_Included
                P_Inventory.Value = Inventory_Included
                P_Subscription.Value = Subscription_Included
                P_FinancialsTable_Name.Value = FinancialsTable_Name
                P_ZeroTransInclude.Value = 0
                cmd4.CommandTimeout = 0
                cmd4.ExecuteNonQuery()
        End Select

        ' The read relies on tmp_accledger already holding rows for CurrentUser_Id; Dated,
        ' Vouchertype_Id, OB, vno, open_amount, voucher_id and voucher_id2 map in that order onto
        ' the seven grid columns.
        Dim ds As DataSet = MyDataSet("select * from tmp_accledger where user_id=" & CurrentUser_Id & " order by dated", "tmp_accledger")
        TargetLabel.RowCount = 0
        For i = 0 To ds.Tables(0).Rows.Count - 1
            With ds.Tables(0).Rows(i)
                ' Dated is parsed again with Date.Parse and shown as month abbreviation, two-digit
                ' day and four-digit year; open_amount goes through MyConvertToCurrency for the
                ' right-aligned Amount column.
                TargetLabel.Rows.Add(Date.Parse(.Item("Dated")).ToString("MMM dd, yyyy"), .Item("Vouchertype_Id"), .Item("OB"), .Item("vno"), MyConvertToCurrency(.Item("open_amount")), .Item("voucher_id"), .Item("voucher_id2"))
            End With
            ' DoEvents on each row keeps the window painting during a long load, but it also lets
            ' other UI events run before the grid is complete.
            Application.DoEvents()
        Next
        For Each Col As DataGridViewColumn In TargetLabel.Columns
            Col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' Selecting the last row and making it current scrolls the grid to the latest entry; the
        ' RowCount check avoids indexing an empty grid.
        If TargetLabel.RowCount > 0 Then
            TargetLabel.Rows(TargetLabel.Rows.Count - 1).Selected = True
            TargetLabel.CurrentCell = TargetLabel.Rows(TargetLabel.Rows.Count - 1).Cells(0)
        End If

        Cursor.Current = Cursors.Arrow
        Set_GridColumnAutoSizeMode(TargetLabel)
    End Sub
    ''' <summary>
    ''' Each call finds the non-postable children of the ids in CoaHead and appends each child's own
    ''' expansion, so "10" with non-postable child 11, which has non-postable child 12, returns
    ''' "10,11,12"; postable children are left out. CoaHead goes into an IN list, so it must be one
    ''' id or a comma list of ids.
    ''' </summary>
    Function GetAllSub_CoaHeads(ByVal CoaHead As String) As String
        Dim subds As DataSet = MyDataSet("select coa_id from coa where head_coaid in (" & CoaHead & ") and ispostable=0", "coa")
        For i = 0 To subds.Tables(0).Rows.Count - 1
            CoaHead = CoaHead & "," & GetAllSub_CoaHeads(subds.Tables(0).Rows(i).Item("coa_id"))
        Next
        Return CoaHead
    End Function

    ''' <summary>
    ''' Linked_Condition is appended raw after the voucher-type filter, so it must be empty or start
    ''' with " and"; DetailLinked_VoucherTypeId is an IN list of ids. A crosscheck value of "0" or
    ''' empty returns an empty string instead of a query.
    ''' </summary>
    Public Function Pending_TransQry(ByVal Linked_Condition As String, ByVal DetailLinked_VoucherTypeId As String, ByVal DetailLinked_crosscheck_vouchertypeid As String) As String
        Dim Qry As String
        Dim Condition As String = ""
        Condition = " and (saletax_m.VoucherType_Id in (" & DetailLinked_VoucherTypeId & ")) " & Linked_Condition
        Qry = ""
        If DetailLinked_crosscheck_vouchertypeid = "0" Or DetailLinked_crosscheck_vouchertypeid = "" Then
            Qry = ""
        Else
            ' CheckedQty is 0 minus the summed absolute qty of detail rows whose DcD_id points to
            ' this row, limited to the crosscheck voucher types and the same company and fiscal
            ' year; linked rows of qty 4 and -3 give -7, and none gives 0 through ifnull.
            Qry = "SELECT saletax_d.saletaxd_id, saletax_d.item_id, saletax_d.Qty ,0-(select ifnull(( sum(abs(ifnull(saletax_d_1.qty, 0)))),0) from saletax_d saletax_d_1 inner join saletax_m saletax_m_1 on saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id where saletax_d.saletaxd_id=saletax_d_1.DcD_id and saletax_m_1.vouchertype_id in (" & DetailLinked_crosscheck_vouchertypeid & ") and saletax_m_1.companies_id=" & Company_Id & " and saletax_m_1.fiscalyear_id=" & FiscalYear_id & " ) as CheckedQty FROM  saletax_m INNER Join saletax_d ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id) INNER Join vouchertype ON (saletax_m.VoucherType_Id = vouchertype.vouchertype_id) INNER Join items ON (saletax_d.item_id = items.item_id)  where saletax_m.companies_id=" & Company_Id & " and saletax_m.fiscalyear_id=" & FiscalYear_id & Condition & " order by saletax_m.display_id, saletax_d.seq_id"
        End If
        Return Qry
    End Function

End Module
