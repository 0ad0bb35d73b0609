' Computes and displays an item's stock balance by running a stock-trial stored procedure that
' writes its results into tmp_stktrialclosingonly, then reading that table back filtered by the
' current user's id. show_ItemBalance lays the per-location rows, with their serial and attribute
' values, into a DataGridView, while itemBalance returns only the summed quantity. Both depend on
' module-level state (conn, CurrentUser_Id, Company_Id, FiscalYear_id, StocksTable_Name). The
' procedure must run before the table is read, so each result reflects the latest procedure run
' for that user. StockEntries picks the procedure family: 0 for the single-item procedure, 1 for
' the company and fiscal-year procedure.
Imports MySql.Data.MySqlClient
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports BarcodeLib
Imports ThoughtWorks.QRCode
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.Management
Imports Microsoft.VisualBasic.CallType
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports HtmlAgilityPack
Imports Ionic.Zip
Partial Module Common



#Region "Forms Functions"

#Region "DataBase Related Functions"


#Region "Master Data Stored Procedures2"
    ''' <summary>
    ''' Fills Grd with one row per location for the item as of Dated. StockEntries 0 runs the
    ''' single-item procedure keyed by location and user, and 1 runs the v3 procedure, which also
    ''' takes company, fiscal year and the stocks table name. Any other value runs no procedure, so
    ''' the grid shows whatever rows the temp table already holds for the user. CPL affects only
    ''' whether the Qty.(CPL) column is visible.
    ''' </summary>
    Public Sub show_ItemBalance(ByVal Grd As DataGridView, ByVal Location_Id As Long, ByVal ItemId As Long, ByVal Dated As Date, ByVal serial As String, ByVal Serialized_Inventory As Integer, ByVal SerialNumber_Caption As String, ByVal Attrib1_Caption As String, ByVal Attrib2_Caption As String, ByVal Attrib3_Caption As String, ByVal Attrib4_Caption As String, ByVal Attrib5_Caption As String, ByVal StockEntries As Integer, Optional ByVal CPL As Boolean = False)
        ' An item id of zero empties the grid and returns before any procedure runs or any column
        ' is configured.
        If ItemId = 0 Then Grd.RowCount = 0 : Exit Sub
        Select Case StockEntries
            Case 0
                Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("proc_stkTrialClosingOnly_SingleItem_v2", conn): cmd.CommandType = System.Data.CommandType.StoredProcedure
                Dim p_itemid As Object = cmd.Parameters.Add("v_itemid", MySqlDbType.Text)
                Dim p_serial As Object = cmd.Parameters.Add("v_serial", MySqlDbType.VarChar)
                Dim p_ShowZeroBalance As Object = cmd.Parameters.Add("v_ShowZeroBalance", MySqlDbType.Int16)
                Dim p_dt_to As Object = cmd.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
                Dim p_InsertIntoTempTable As Object = cmd.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int16)
                Dim p_LocationId As Object = cmd.Parameters.Add("v_LocationId", MySqlDbType.Int32)
                Dim p_UserId As Object = cmd.Parameters.Add("v_UserId", MySqlDbType.Int16)
                p_itemid.Value = ItemId
                p_serial.Value = serial
                ' Zero balances are always requested here. The results go into the temp table
                ' rather than coming back as a result set, which is why the method reads
                ' tmp_stktrialclosingonly afterward.
                p_ShowZeroBalance.Value = 1
                p_dt_to.Value = MySqlDateTime(Dated)
                p_InsertIntoTempTable.Value = 1
                p_LocationId.Value = Location_Id
                ' The user id tags the rows the procedure writes, matching the user_id filter in
                ' the read-back query below.
                p_UserId.Value = CurrentUser_Id
                cmd.ExecuteNonQuery()
            Case 1
                Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("proc_stkTrialClosingOnly_v3", conn)
                cmd.CommandType = System.Data.CommandType.StoredProcedure
                Dim p_companyid As Object = cmd.Parameters.Add("v_companyid", MySqlDbType.Int16)
                Dim p_fiscalyearid As Object = cmd.Parameters.Add("v_fiscalyearid", MySqlDbType.Int16)
                Dim p_LocationId As Object = cmd.Parameters.Add("v_LocationId", MySqlDbType.Int64)
                Dim p_itemid As Object = cmd.Parameters.Add("v_itemid", MySqlDbType.Text)
                Dim p_serial As Object = cmd.Parameters.Add("v_serial", MySqlDbType.VarChar)
                Dim p_ShowZeroBalance As Object = cmd.Parameters.Add("v_ShowZeroBalance", MySqlDbType.Int16)
                Dim p_dt_to As Object = cmd.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
                Dim p_InsertIntoTempTable As Object = cmd.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int16)
                Dim p_UserId As Object = cmd.Parameters.Add("v_UserId", MySqlDbType.Int16)
                Dim p_StocksTable_Name As Object = cmd.Parameters.Add("v_StocksTable_Name", MySqlDbType.VarChar)
                Dim p_ShowValue As Object = cmd.Parameters.Add("v_ShowValue", MySqlDbType.Int16)
                ' Company, fiscal year and stocks table name come from module-level values rather
                ' than arguments, so they must already be set before this branch runs.
                p_companyid.Value = Company_Id
                p_fiscalyearid.Value = FiscalYear_id
                p_LocationId.Value = Location_Id
                p_itemid.Value = ItemId
                p_serial.Value = serial
                p_ShowZeroBalance.Value = 1
                p_dt_to.Value = MySqlDateTime(Dated)
                p_InsertIntoTempTable.Value = 1
                p_UserId.Value = CurrentUser_Id
                p_StocksTable_Name.Value = StocksTable_Name
                p_ShowValue.Value = 0
                cmd.ExecuteNonQuery()
        End Select
        With Grd
            .AllowUserToResizeColumns = True
            .AllowUserToOrderColumns = False
            .RowCount = 0
            ' Ten columns are created in a fixed order that the Rows.Add call below must match:
            ' hidden location id, location name, quantity, CPL quantity, serial, then five
            ' attributes.
            .ColumnCount = 10
            .RowHeadersVisible = 0
            .Columns(0).HeaderText = "Location_Id" : .Columns(0).Visible = False
            .Columns(1).HeaderText = "Location"
            .Columns(2).HeaderText = "Qty."
            .Columns(3).HeaderText = "Qty.(CPL)" : .Columns(3).Visible = CPL
            .Columns(4).HeaderText = SerialNumber_Caption
            .Columns(5).HeaderText = Attrib1_Caption
            .Columns(6).HeaderText = Attrib2_Caption
            .Columns(7).HeaderText = Attrib3_Caption
            .Columns(8).HeaderText = Attrib4_Caption
            .Columns(9).HeaderText = Attrib5_Caption
            ' With Serialized_Inventory 0 the serial and attribute columns are hidden whatever
            ' their captions. With 1, each one shows only if its caption is non-empty, so an
            ' attribute with a blank caption stays out of view. Any other value sets no visibility
            ' for these columns here.
            If Serialized_Inventory = 0 Then
                .Columns(4).Visible = False
                .Columns(5).Visible = False
                .Columns(6).Visible = False
                .Columns(7).Visible = False
                .Columns(8).Visible = False
                .Columns(9).Visible = False
            ElseIf Serialized_Inventory = 1 Then
                .Columns(4).Visible = IIf(SerialNumber_Caption = "", False, True)
                .Columns(5).Visible = IIf(Attrib1_Caption = "", False, True)
                .Columns(6).Visible = IIf(Attrib2_Caption = "", False, True)
                .Columns(7).Visible = IIf(Attrib3_Caption = "", False, True)
                .Columns(8).Visible = IIf(Attrib4_Caption = "", False, True)
                .Columns(9).Visible = IIf(Attrib5_Caption = "", False, True)
            End If
        End With

        ' Reads back all rows the procedure left for the current user; the user_id filter limits
        ' the read to rows written under CurrentUser_Id.
        Dim rstTrialbalance As DataSet = MyDataSet("select * from tmp_stktrialclosingonly where user_id=" & CurrentUser_Id, "tmp_stktrialclosingonly")
        If rstTrialbalance.Tables(0).Rows.Count > 0 Then
            Grd.RowCount = 0
            Dim i As Integer = 0 : Dim j As Integer = 0
            For i = i To rstTrialbalance.Tables(0).Rows.Count - 1
                With rstTrialbalance.Tables(0).Rows(i)
                    ' Each row must supply exactly ten values in the order of the ten columns set
                    ' up above. Attrib1 is shown as a date when it parses as one, and as stored
                    ' otherwise.
                    Dim attrib1Date As Date
                    Grd.Rows.Add(.Item("Locationd_id"), .Item("Location_name"), MyConvertToDecimal(.Item("QtyC")), ItemBal_CPL(ItemId, .Item("QtyC")), .Item("Serial"), If(DateTime.TryParse(Convert.ToString(.Item("Attrib1")), attrib1Date), attrib1Date.ToString("MMM dd, yyyy"), .Item("Attrib1")), .Item("Attrib2"), .Item("Attrib3"), .Item("Attrib4"), .Item("Attrib5"))
                End With
            Next

            ' Only visible columns are auto-sized and top-centered, and only when at least one row
            ' was added; with no rows the columns keep their existing sizing.
            For j = 0 To Grd.ColumnCount - 1
                If Grd.Columns(j).Visible = True Then
                    Grd.Columns(j).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    Grd.Columns(j).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                End If
            Next
        End If

        Grd.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        ' Sorting is disabled on every column, so rows stay in the order they were added from the
        ' temp table.
        For Each c As DataGridViewColumn In Grd.Columns
            c.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' Selects the last row and makes its Location cell current. Column 0 is hidden, and
        ' DataGridView does not accept an invisible cell as CurrentCell, so column 1 is used.
        If Grd.RowCount > 0 Then
            Grd.Rows(Grd.Rows.Count - 1).Selected = True
            Grd.CurrentCell = Grd.Rows(Grd.Rows.Count - 1).Cells(1)
        End If
    End Sub
    ''' <summary>
    ''' Returns the item's total quantity across the rows the procedure writes for the current user,
    ''' without touching any grid. ItemId is a string here and is passed as text. ShowZeroBalance is
    ''' forwarded to the procedure instead of being fixed at 1. For StockEntries 1, FourColumn
    ''' switches to the four-column procedure, which also receives Dated_From as its start date.
    ''' </summary>
    Public Function itemBalance(ByVal Location_Id As Long, ByVal ItemId As String, ByVal Dated As Date, ByVal serial As String, ByVal Serialized_Inventory As Integer, ByVal SerialNumber_Caption As String, ByVal Attrib1_Caption As String, ByVal Attrib2_Caption As String, ByVal Attrib3_Caption As String, ByVal Attrib4_Caption As String, ByVal Attrib5_Caption As String, ByVal StockEntries As Integer, Optional ByVal ShowZeroBalance As Integer = 1, Optional ByVal FourColumn As Boolean = False, Optional ByVal Dated_From As Date = #1/1/1901#) As Decimal
        Dim Qty As Decimal
        Select Case StockEntries
            Case 0
                Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("proc_stkTrialClosingOnly_SingleItem", conn)
                cmd.CommandType = System.Data.CommandType.StoredProcedure
                Dim p_itemid As Object = cmd.Parameters.Add("v_itemid", MySqlDbType.Text)
                Dim p_serial As Object = cmd.Parameters.Add("v_serial", MySqlDbType.VarChar)
                Dim p_ShowZeroBalance As Object = cmd.Parameters.Add("v_ShowZeroBalance", MySqlDbType.Int16)
                Dim p_dt_to As Object = cmd.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
                Dim p_InsertIntoTempTable As Object = cmd.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int16)
                Dim p_LocationId As Object = cmd.Parameters.Add("v_LocationId", MySqlDbType.Int64)
                Dim p_UserId As Object = cmd.Parameters.Add("v_UserId", MySqlDbType.Int16)
                p_itemid.Value = ItemId
                p_serial.Value = serial
                p_ShowZeroBalance.Value = ShowZeroBalance
                p_dt_to.Value = MySqlDateTime(Dated)
                p_InsertIntoTempTable.Value = 1
                p_LocationId.Value = Location_Id
                p_UserId.Value = CurrentUser_Id
                cmd.ExecuteNonQuery()
            Case 1
                Dim cmd As MySql.Data.MySqlClient.MySqlCommand = Nothing : Dim p_dt_from As MySql.Data.MySqlClient.MySqlParameter = Nothing
                ' FourColumn chooses the procedure. The extra v_dt_from parameter is added only
                ' for the four-column one, after the shared parameters.
                If FourColumn = False Then
                    cmd = New MySql.Data.MySqlClient.MySqlCommand("proc_stkTrialClosingOnly_v3", conn)
                ElseIf FourColumn = True Then
                    cmd = New MySql.Data.MySqlClient.MySqlCommand("proc_stkTrial4Col_v3", conn)
                End If
                cmd.CommandType = System.Data.CommandType.StoredProcedure
                Dim p_companyid As Object = cmd.Parameters.Add("v_companyid", MySqlDbType.Int16)
                Dim p_fiscalyearid As Object = cmd.Parameters.Add("v_fiscalyearid", MySqlDbType.Int16)
                Dim p_LocationId As Object = cmd.Parameters.Add("v_LocationId", MySqlDbType.Int64)
                Dim p_itemid As Object = cmd.Parameters.Add("v_itemid", MySqlDbType.Text)
                Dim p_serial As Object = cmd.Parameters.Add("v_serial", MySqlDbType.VarChar)
                Dim p_ShowZeroBalance As Object = cmd.Parameters.Add("v_ShowZeroBalance", MySqlDbType.Int16)
                Dim p_dt_to As Object = cmd.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
                Dim p_InsertIntoTempTable As Object = cmd.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int16)
                Dim p_UserId As Object = cmd.Parameters.Add("v_UserId", MySqlDbType.Int16)
                Dim p_StocksTable_Name As Object = cmd.Parameters.Add("v_StocksTable_Name", MySqlDbType.VarChar)
                Dim p_ShowValue As Object = cmd.Parameters.Add("v_ShowValue", MySqlDbType.Int16)
                If FourColumn = True Then p_dt_from = cmd.Parameters.Add("v_dt_from", MySqlDbType.DateTime)
                p_companyid.Value = Company_Id
                p_fiscalyearid.Value = FiscalYear_id
                p_LocationId.Value = Location_Id
                p_itemid.Value = ItemId
                p_serial.Value = serial
                p_ShowZeroBalance.Value = ShowZeroBalance
                p_dt_to.Value = MySqlDateTime(Dated)
                p_InsertIntoTempTable.Value = 1
                p_UserId.Value = CurrentUser_Id
                p_StocksTable_Name.Value = StocksTable_Name
                p_ShowValue.Value = 0
                If FourColumn = True Then p_dt_from.Value = MySqlDateTime(Dated_From)
                ' CommandTimeout 0 removes the client-side time limit, so a long procedure run
                ' waits rather than failing with a timeout.
                cmd.CommandTimeout = 0 : cmd.ExecuteNonQuery()
        End Select
        ' Sums QtyC over all of the user's rows, so quantities at several locations or serials add
        ' up: rows of 5 and -2 give 3. ifnull turns the NULL sum of an empty result into 0, and an
        ' aggregate without GROUP BY returns one row, so an item with no stock yields 0.
        Dim rstTrialbalance As DataSet = MyDataSet("select ifnull(sum(QtyC),0) as Qty from tmp_stktrialclosingonly where user_id=" & CurrentUser_Id, "tmp_stktrialclosingonly")
        If rstTrialbalance.Tables(0).Rows.Count > 0 Then
            ' Item(0) is converted implicitly from the query's numeric result to Decimal.
            Qty = rstTrialbalance.Tables(0).Rows(0).Item(0)
        Else
        End If
        Return Qty
    End Function

#End Region

#End Region

#End Region

End Module
