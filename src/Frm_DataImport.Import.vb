Imports MySql.Data.MySqlClient
Partial Public Class Frm_DataImport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tables that configure the program rather than hold its data (screens, users and rights,
    ''' companies, fiscal years, options), and the work tables screens and reports refill (tmp_*,
    ''' temp_*): they are not imported, and ids that point at them are kept as they are.
    ''' </summary>
    Private Function IsConfigTable(ByVal Table_Name As String) As Boolean
        Dim Name As String = LCase(Table_Name)
        Return Name.StartsWith("vouchertype") Or Name.StartsWith("tmp_") Or Name.StartsWith("temp_") Or Array.IndexOf(New String() {"options", "users", "rights", "rights_detail", "access_types", "menu_type", "companies", "fiscalyear", "datatypes_vouchertypes"}, Name) >= 0
    End Function

    ''' <summary>
    ''' The id of the tables whose first column is not their own id: the column the program numbers
    ''' their rows by, or "" where the rows have none (links, ledgers, per-company lists), whose first
    ''' column is then moved like their other columns.
    ''' </summary>
    Private ReadOnly Id_Columns As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"items_maintenanceparam", "items_MaintenanceParam_id"}, {"items_natureofcomplain", "items_natureOfComplain_id"}, {"items_receipe_d", "items_receiped_id"},
        {"items_receipe_m", "items_receipem_id"}, {"items_receipe2_d", "items_receiped_id"}, {"items_receipe2_m", "items_receipem_id"}, {"items_spareparts", "itemspareparts_id"},
        {"items_unit_scancodes", "itemunitscancode_id"}, {"log_updatecosting", "Id"}, {"salereceipt_d", "SaleReceiptd_id"}, {"vehicle", "Vehicle_Id"},
        {"veh_calibration_chart_pic", "veh_calibration_chart_pic_id"}, {"complain_maintenanceparam", ""}, {"complain_natureofcomplains", ""}, {"complain_technicians", ""},
        {"customer_deliverydays", ""}, {"financials", ""}, {"stocks", ""}, {"items_commission_cust", ""}, {"items_commission_item", ""}, {"items_commission_rep", ""},
        {"salepartytype", ""}, {"updatecosting_seq", ""}, {"saletax_dpic", ""}, {"saletax_mpic", ""}, {"scheduled_trans_d_adj", ""}, {"transallowance_cust", ""},
        {"transallowance_item", ""}, {"transallowance_itemcategory", ""}, {"transallowance_itemhead", ""}}

    ''' <summary>
    ''' Imports every data table of the chosen schema that this database also has: each row gets
    ''' its id (the table's first column, or the one Id_Columns names) moved past the ids already here by the table's offset
    ''' (Const_id), and every column named after another imported table's id (or holding a
    ''' comma-separated list of such ids) is moved by that table's offset, so the rows keep pointing
    ''' at each other.
    ''' </summary>
    Private Sub Cmd_DoImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_DoImport.Click
        If Cmb_Schemas.Text = "" Then
            MsgBox("Select the schema to import from")
            Exit Sub
        End If
        If MsgBox("Import the data of [" & Cmb_Schemas.Text & "] into this database ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Dim Source As New MySqlConnectionStringBuilder(myConnectionString)
        Source.Database = Cmb_Schemas.Text
        conn_external = New MySqlConnection(Source.ConnectionString)
        conn_external.Open()
        If conn_infoschema.State = ConnectionState.Closed Then conn_infoschema.Open()
        Me.Cursor = Cursors.WaitCursor
        TextBox1.Text = ""

        ' The tables of both schemas with their id column (the first column) and whether it is a
        ' number.
        Dim Cmd As New MySqlCommand("select s.TABLE_NAME, s.COLUMN_NAME, s.DATA_TYPE from COLUMNS s inner join COLUMNS d on d.TABLE_NAME=s.TABLE_NAME and d.COLUMN_NAME=s.COLUMN_NAME and d.TABLE_SCHEMA=@target " &
                                    "where s.TABLE_SCHEMA=@source and s.ORDINAL_POSITION=1 order by s.TABLE_NAME", conn_infoschema)
        Cmd.Parameters.AddWithValue("@source", Cmb_Schemas.Text)
        Cmd.Parameters.AddWithValue("@target", conn.Database)
        Dim Tables As New DataTable
        Dim Da As New MySqlDataAdapter(Cmd)
        Da.Fill(Tables)

        Dim Offsets As New Dictionary(Of String, Long)(StringComparer.OrdinalIgnoreCase)
        Dim Keys As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each T As DataRow In Tables.Rows
            If IsConfigTable(T("TABLE_NAME")) Then Continue For
            If Array.IndexOf(New String() {"int", "bigint", "smallint", "mediumint", "tinyint", "decimal"}, LCase(T("DATA_TYPE"))) < 0 Then Continue For
            Dim Id_Field As String = If(Id_Columns.ContainsKey(T("TABLE_NAME")), Id_Columns(T("TABLE_NAME")), T("COLUMN_NAME"))
            Offsets(T("TABLE_NAME")) = If(Id_Field = "", 0, Const_id(T("TABLE_NAME"), Id_Field))
            ' A key column names the table it identifies, for the columns that point at it.
            If Id_Field <> "" AndAlso Not Keys.ContainsKey(Id_Field) Then Keys(Id_Field) = T("TABLE_NAME")
        Next

        Dim Total As Long = 0
        For Each Table_Name As String In Offsets.Keys
            Dim Rows As DataSet = MyDataSetWithConn("select * from `" & Table_Name.Replace("`", "``") & "`", Table_Name, conn_external)
            If Rows.Tables(0).Rows.Count = 0 Then Continue For
            Dim Cols As DataColumnCollection = Rows.Tables(0).Columns
            Dim Id_Field As String = If(Id_Columns.ContainsKey(Table_Name), Id_Columns(Table_Name), Cols(0).ColumnName)
            Dim Names As New List(Of String)
            Dim Params As New List(Of String)
            For c As Integer = 0 To Cols.Count - 1
                Names.Add("`" & Cols(c).ColumnName.Replace("`", "``") & "`")
                Params.Add("@p" & c)
            Next
            Dim Insert As New MySqlCommand("insert into `" & Table_Name.Replace("`", "``") & "` (" & String.Join(",", Names) & ") values (" & String.Join(",", Params) & ")", conn)
            For Each Row As DataRow In Rows.Tables(0).Rows
                Insert.Parameters.Clear()
                For c As Integer = 0 To Cols.Count - 1
                    Dim Value As Object = Row(c)
                    Dim Offset As Long = 0
                    Dim Own As Boolean = String.Equals(Cols(c).ColumnName, Id_Field, StringComparison.OrdinalIgnoreCase)
                    If Own Then
                        Offset = Offsets(Table_Name)
                    ElseIf Keys.ContainsKey(Cols(c).ColumnName) Then
                        Offset = Offsets(Keys(Cols(c).ColumnName))
                    End If
                    If Offset <> 0 And Not IsDBNull(Value) Then
                        If TypeOf Value Is String Then
                            ' A list of ids kept as text, e.g. "3,7".
                            If Value <> "" Then Value = Array2CSV(CSV2Array(Value), Offset)
                        ElseIf IsNumeric(Value) AndAlso (Own Or Value <> 0) Then
                            Value = Value + Offset
                        End If
                    End If
                    Insert.Parameters.AddWithValue("@p" & c, Value)
                Next
                Insert.ExecuteNonQuery()
            Next
            Total = Total + Rows.Tables(0).Rows.Count
            TextBox1.AppendText(Table_Name & ": " & Rows.Tables(0).Rows.Count & " rows, ids moved by " & Offsets(Table_Name) & vbCrLf)
            Application.DoEvents()
        Next
        conn_external.Close()
        Me.Cursor = Cursors.Arrow
        Log(Me.Tag, "IMPORT", Cmb_Schemas.Text & ": " & Total & " rows")
        MsgBox("Import finished: " & Total & " rows")
    End Sub
End Class
