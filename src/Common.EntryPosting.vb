' Posts a saved entry onward by running a stored procedure on the shared conn. update_financials
' calls proc_FinancialEntry with FinancialsTable_Name, and update_StockEntries calls
' proc_StockEntry with StocksTable_Name. Both show a wait cursor while the procedure runs, and
' both need conn open and the table-name variable set before the call.
Imports DORNEMEX.Common
Imports MySql.Data.MySqlClient
Imports System.Windows.Forms.DataGridView
Partial Module Common

    ''' <summary>
    ''' The untyped arguments go into Int32 and Int64 parameters, so they must convert to whole
    ''' numbers; the table name comes from the module-level FinancialsTable_Name, not from the
    ''' caller.
    ''' </summary>
    Public Sub update_financials(ByVal EntryType_Id, ByVal Entry_Id)
        Cursor.Current = Cursors.WaitCursor
        Dim cmd As MySqlCommand = New MySqlCommand("proc_FinancialEntry", conn)
        cmd.CommandType = CommandType.StoredProcedure
        Dim P_EntryType_Id, P_Entry_Id As MySqlParameter
        Dim P_FinancialTable As Object
        P_EntryType_Id = cmd.Parameters.Add("v_EntryType_Id", MySqlDbType.Int32)
        P_Entry_Id = cmd.Parameters.Add("v_Entry_Id", MySqlDbType.Int64)
        P_FinancialTable = cmd.Parameters.Add("v_FinancialsTable_Name", MySqlDbType.String)
        P_EntryType_Id.Value = EntryType_Id
        P_Entry_Id.Value = Entry_Id
        P_FinancialTable.Value = FinancialsTable_Name
        cmd.ExecuteNonQuery()
        Cursor.Current = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same steps as update_financials, except that the third parameter is v_StocksTable_Name,
    ''' taken from StocksTable_Name.
    ''' </summary>
    Public Sub update_StockEntries(ByVal EntryType_Id, ByVal Entry_Id)
        Cursor.Current = Cursors.WaitCursor
        Dim cmd As MySqlCommand = New MySqlCommand("proc_StockEntry", conn)
        cmd.CommandType = CommandType.StoredProcedure
        Dim P_EntryType_Id, P_Entry_Id As MySqlParameter
        Dim P_StockTable As Object
        P_EntryType_Id = cmd.Parameters.Add("v_EntryType_Id", MySqlDbType.Int32)
        P_Entry_Id = cmd.Parameters.Add("v_Entry_Id", MySqlDbType.Int64)
        P_StockTable = cmd.Parameters.Add("v_StocksTable_Name", MySqlDbType.String)
        P_EntryType_Id.Value = EntryType_Id
        P_Entry_Id.Value = Entry_Id
        P_StockTable.Value = StocksTable_Name
        cmd.ExecuteNonQuery()
        Cursor.Current = Cursors.Arrow
    End Sub
End Module
