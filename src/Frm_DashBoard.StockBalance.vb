' Runs a stock closing-balance stored procedure for the company and fiscal year stored in the
' label tags, having it write into a temporary table under the current user, then flags the
' two-column balances as ready.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Drawing2D
Imports ES = DORNEMEX.Ezi_Struct
Imports iGreen.Controls.uControls.uLabelX
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Frm_DashBoard
    Inherits System.Windows.Forms.Form

    Private Sub Run_StockBal2Col_All()
        ' The shared conn must already be open, or ExecuteNonQuery fails.
        Dim CMD As New MySqlCommand("proc_stkTrialClosingOnly_v3", conn)
        CMD.CommandType = CommandType.StoredProcedure
        CMD.Parameters.Add("v_companyid", MySqlDbType.Int16).Value = Lbl_Company.Tag
        CMD.Parameters.Add("v_fiscalyearid", MySqlDbType.Int16).Value = Lbl_FiscalYear.Tag
        CMD.Parameters.Add("v_LocationId", MySqlDbType.Int16).Value = 0
        CMD.Parameters.Add("v_itemid", MySqlDbType.Text).Value = 0
        CMD.Parameters.Add("v_serial", MySqlDbType.VarChar).Value = ""
        CMD.Parameters.Add("v_ShowZeroBalance", MySqlDbType.Int16).Value = 1
        CMD.Parameters.Add("v_dt_to", MySqlDbType.DateTime).Value = Dt_To
        CMD.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int16).Value = 1
        CMD.Parameters.Add("v_UserId", MySqlDbType.Int16).Value = CurrentUser_Id
        CMD.Parameters.Add("v_StocksTable_Name", MySqlDbType.VarChar).Value = StocksTable_Name
        CMD.Parameters.Add("v_ShowValue", MySqlDbType.Int16).Value = 0
        ' Zero removes the time limit, so a long run blocks the caller until the procedure ends.
        CMD.CommandTimeout = 0
        CMD.ExecuteNonQuery()

        ' Reached only after ExecuteNonQuery returns; if it throws, the flag keeps its earlier
        ' value.
        StockBalances2Col_Ready = True
    End Sub

End Class
