Imports MySql.Data.MySqlClient
Partial Module Common

    ''' <summary>
    ''' Fills TargetGrid with the stock movements of one item (at one location, or all when
    ''' Location_Id is 0) up to UpTo from the company's stock table, with the running balance.
    ''' Columns: 0 #, 1 Dated, 2 Voucher, 3 No., 4 Party, 5 Location, 6 serial (SerialNumber_Caption,
    ''' shown for serialized inventory), 7 In, 8 Out, 9 Balance, 10 Rate, 11 Value, 12 Running Bal.
    ''' (value), 13 the invoice id, 14 its vouchertype id (callers open the voucher from these two).
    ''' Rate and values are shown with WithValues = 1; nothing is read when StockEntries is 0.
    ''' </summary>
    Public Sub Show_ItemHistory(ByVal TargetGrid As DataGridView, ByVal Location_Id As Long, ByVal Item_Id As Long, ByVal Location_Name As String, ByVal UpTo As Date,
                                ByVal Serialized_Inventory As Integer, ByVal SerialNumber_Caption As String, ByVal Attrib1_Caption As String, ByVal Attrib2_Caption As String,
                                ByVal Attrib3_Caption As String, ByVal Attrib4_Caption As String, ByVal Attrib5_Caption As String, ByVal StockEntries As Integer,
                                ByVal WithValues As Integer, ByVal CPL As Boolean)
        TargetGrid.RowCount = 0
        If TargetGrid.ColumnCount = 0 Then
            For Each Caption As String In {"#", "Dated", "Voucher", "No.", "Party", "Location", IIf(SerialNumber_Caption = "", "Serial", SerialNumber_Caption), "In", "Out", "Balance", "Rate", "Value", "Running Bal.", "m_id", "vouchertype_id"}
                CreateTextBoxCol(TargetGrid, Caption, True, 0)
            Next
            TargetGrid.Columns(13).Visible = False
            TargetGrid.Columns(14).Visible = False
        End If
        TargetGrid.Columns(6).Visible = (Serialized_Inventory = 1)
        TargetGrid.Columns(10).Visible = (WithValues = 1)
        TargetGrid.Columns(11).Visible = (WithValues = 1)
        TargetGrid.Columns(12).Visible = (WithValues = 1)
        If StockEntries = 0 Then Exit Sub

        Dim cmd As New MySqlCommand("select s.dated, ifnull(v.vouchertype_name,''), ifnull(m.display_id, s.m_id), ifnull(c.customer_name,''), ifnull(l.customertype_name,''), s.serial, s.qty, s.rate, s.m_id, s.vouchertype_id" &
                                    " from `" & Replace(StocksTable_Name, "`", "") & "` s left join saletax_m m on m.saletaxm_id=s.m_id left join vouchertype v on v.vouchertype_id=s.vouchertype_id" &
                                    " left join customers c on c.customer_id=m.customer_id left join customer_type l on l.customertype_id=s.locationd_id" &
                                    " where s.item_id=@item_id and (@location_id=0 or s.locationd_id=@location_id) and s.dated<=@upto order by s.dated, s.m_id, s.d_id", conn)
        cmd.Parameters.AddWithValue("@item_id", Item_Id)
        cmd.Parameters.AddWithValue("@location_id", Location_Id)
        cmd.Parameters.AddWithValue("@upto", UpTo)
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        Dim Balance, RunningValue As Decimal
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim r As DataRow = dt.Rows(i)
            Dim Qty As Decimal = r(6)
            Balance += Qty
            RunningValue += Qty * r(7)
            TargetGrid.Rows.Add(i + 1, Date.Parse(r(0)).ToString("MMM dd, yyyy"), r(1), r(2), r(3), r(4), r(5), IIf(Qty > 0, Qty, 0), IIf(Qty < 0, -Qty, 0), Balance,
                                r(7), Qty * r(7), RunningValue, r(8), r(9))
        Next
    End Sub
End Module
