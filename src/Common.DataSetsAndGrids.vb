' Shared helpers for a MySQL-backed Windows Forms app. A batch routine reads every stock
' transaction in one query and walks them item by item, writing running balances and weighted
' average costs back through conn. Registry wrappers read and write single values under any hive.
' The DataSet loaders fill from conn, conn_Cloud, MsSqlConn or a passed connection. The grid
' search keeps its position in the module fields g, h and f between calls, so repeated calls walk
' forward through the grid, and it relies on GetNextVisibleCell to pick the cell it selects.
Imports System.Windows.Forms.DataGridView
Imports System.Drawing
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Security.Permissions
Imports System.Xml.Serialization
Imports System.Management
Imports System.Data.Common
Imports Microsoft.Win32
Imports System.ComponentModel
Imports DrawingColor = System.Drawing.Color

Partial Module Common
    ''' <summary>
    ''' Rebuilds stock balance and weighted average cost for every item by replaying its history in
    ''' order. It stamps each source row with the balance and cost after that row, and writes the
    ''' final totals of each item to items.
    ''' </summary>
    Sub Backupof_Update_AvgCost()
        Dim dtstart As Date = Now
        Dim dtend As Date = Now
        Dim current_item_id As Integer = 0
        Dim current_cost As Decimal = 0
        Dim current_balqty As Integer = 0
        Dim cost As Decimal = 0
        'both purchasee and opening querry
        Dim cmd As New MySqlCommand("SELECT 'P' AS type, purchase_m.dated, purchase_d.item_id, purchase_d.rate, purchase_d.qty, purchase_d.disc_value, purchase_d.tax_value, purchase_d.purchased_id,purchase_d.disctype_id,purchase_d.taxtype_id FROM purchase_d INNER Join purchase_m ON purchase_d.purchasem_id = purchase_m.purchasem_id where qty>0 " & _
                            "UNION SELECT 'O' AS type, '1901-01-01' AS dated, item_id,rate,qty,0,0,itemsopening_id,0,0 FROM items_opening where qty>0 " & _
                            "UnIOn SELECT 'PR' AS type, purchase_m.dated, purchase_d.item_id, purchase_d.rate, abs(purchase_d.qty), purchase_d.disc_value, purchase_d.tax_value, purchase_d.purchased_id, purchase_d.disctype_id, purchase_d.taxtype_id " & _
                            " FROM purchase_d INNER Join purchase_m ON purchase_d.purchasem_id = purchase_m.purchasem_id where qty<0 " & _
                            "UnIOn SELECT 'S2' AS type, saletax_m.dated, saletax_d.item_id, saletax_d.rate, saletax_d.qty, saletax_d.disc_value, saletax_d.tax_value, saletax_d.saletaxd_id, saletax_d.disctype_id, saletax_d.taxtype_id " & _
                            " FROM saletax_d INNER Join saletax_m ON saletax_d.saletaxm_id = saletax_m.saletaxm_id where qty>0 " & _
                            "order by item_id,dated", conn)
        ' The union feeds opening stock (O, dated 1901-01-01 so it sorts ahead of real
        ' transactions), positive purchase lines (P), negative purchase lines as PR with their qty
        ' made positive, and positive saletax_d lines (S2). Ordering by item then date keeps each
        ' item's history contiguous. Every branch returns its row id under the name purchased_id.
        Dim tmq As New DataSet
        Dim MyDA As New MySqlDataAdapter()

        MyDA.SelectCommand = cmd
        MyDA.Fill(tmq, "items_opening")

        Dim cmd1, cmd2, cmd3, cmd4, cmd5, cmd6, cmd7, cmd8, cmd9 As MySqlCommand

        For i As Integer = 0 To tmq.Tables(0).Rows.Count - 1
            With tmq.Tables(0).Rows(i)
                ' A row for the same item as the previous row extends the running totals. A new
                ' item_id first flushes the previous item's totals in the Else branch.
                If .Item("item_id") = current_item_id Then
                    Select Case .Item("type")
                        Case "O"
                            If .Item("qty") <> 0 Then
                                ' Weighted average example: balance 10 at cost 5 gives cost 50;
                                ' adding 5 at rate 8 makes the balance 15 and the cost (50 + 40) /
                                ' 15 = 6. When the balance reaches zero, the division is skipped
                                ' and the old cost stays.
                                cost = current_balqty * current_cost
                                current_balqty = current_balqty + .Item("qty")
                                If current_balqty <> 0 Then
                                    current_cost = (cost + (.Item("qty") * .Item("rate"))) / current_balqty
                                End If
                                Application.DoEvents()
                                cmd1 = New MySqlCommand("update items_opening set balqty=" & current_balqty & ",cost=" & _
                                                        current_cost & " where itemsopening_id=" & .Item("purchased_id"), conn)
                                cmd1.ExecuteNonQuery()
                            End If
                        Case "P"
                            If .Item("qty") <> 0 Then
                                cost = current_balqty * current_cost
                                current_balqty = current_balqty + .Item("qty")
                                If current_balqty <> 0 Then
                                    ' Effective unit cost is rate minus discount plus tax. A type
                                    ' 2 discount or tax is a line total spread over qty. Example:
                                    ' rate 10, disctype 2, disc_value 20, qty 10, taxtype 1,
                                    ' tax_value 1 gives 10 - 2 + 1 = 9.
                                    current_cost = (cost + (.Item("qty") * (.Item("rate") - _
                                                IIf(.Item("disctype_id") = 2, .Item("disc_value") / .Item("qty"), .Item("disc_value")) + _
                                                 IIf(.Item("taxtype_id") = 2, .Item("tax_value") / .Item("qty"), .Item("tax_value"))))) / current_balqty
                                End If
                                Application.DoEvents()
                                cmd2 = New MySqlCommand("update Purchase_D set balqty=" & current_balqty & ",cost=" & _
                                                             current_cost & " where purchased_id=" & .Item("purchased_id"), conn)
                                cmd2.ExecuteNonQuery()
                            End If
                            Application.DoEvents()
                        Case "S2"
                            ' Saletax rows only lower the balance. The average cost carries over
                            ' unchanged and is stamped on the row.
                            current_balqty = current_balqty - .Item("qty")
                            cmd3 = New MySqlCommand("update saletax_D set balqty=" & current_balqty & ",cost=" & _
                                                     current_cost & " where saletaxD_id=" & .Item("purchased_id"), conn)
                            cmd3.ExecuteNonQuery()

                            Application.DoEvents()
                        Case "PR"
                            ' PR qty already comes through abs(), so subtracting it lowers the
                            ' balance. Cost is left as it was.
                            current_balqty = current_balqty - .Item("qty")
                            cmd4 = New MySqlCommand("update purchase_D set balqty=" & current_balqty & ",cost=" & _
                                                     current_cost & " where purchaseD_id=" & .Item("purchased_id"), conn)
                            cmd4.ExecuteNonQuery()
                            Application.DoEvents()

                    End Select
                Else
                    ' current_item_id starts at 0, so on the first row this write targets item_id
                    ' 0 before any real item is processed.
                    cmd5 = New MySqlCommand("update items set current_balqty=" & current_balqty & ",current_cost=" & _
                                            current_cost & " where item_id=" & current_item_id, conn)
                    cmd5.ExecuteNonQuery()
                    ' The first row of an item seeds its totals. An S2 or PR first row starts the
                    ' balance negative and takes the row's rate as the cost.
                    Select Case .Item("type")
                        Case "O"
                            current_balqty = .Item("qty")
                            current_cost = .Item("rate")
                            cost = current_balqty * current_cost
                            cmd6 = New MySqlCommand("update items_opening set balqty=" & current_balqty & ",cost=" & _
                                                    current_cost & " where itemsopening_id=" & .Item("purchased_id"), conn)
                            cmd6.ExecuteNonQuery()
                        Case "P"
                            current_balqty = .Item("qty")
                            ' Same effective cost formula as the P case above, without averaging,
                            ' since there is no prior balance.
                            current_cost = .Item("rate") - IIf(.Item("disctype_id") = 2, .Item("disc_value") / .Item("qty"), .Item("disc_value")) + _
                                            IIf(.Item("taxtype_id") = 2, .Item("tax_value") / .Item("qty"), .Item("tax_value"))
                            cost = current_balqty * current_cost
                            cmd9 = New MySqlCommand("update Purchase_D set balqty=" & current_balqty & ",cost=" & _
                                                         current_cost & " where purchased_id=" & .Item("purchased_id"), conn)
                            cmd9.ExecuteNonQuery()
                        Case "S2"
                            current_balqty = -.Item("qty")
                            current_cost = .Item("rate")
                            cost = current_balqty * current_cost
                            cmd7 = New MySqlCommand("update saletax_D set balqty=" & current_balqty & ",cost=" & _
                                                     current_cost & " where saletaxD_id=" & .Item("purchased_id"), conn)
                            cmd7.ExecuteNonQuery()
                        Case "PR"
                            current_balqty = -.Item("qty")
                            current_cost = .Item("rate")
                            cost = current_balqty * current_cost
                            cmd8 = New MySqlCommand("update purchase_D set balqty=" & current_balqty & ",cost=" & _
                                                     current_cost & " where purchaseD_id=" & .Item("purchased_id"), conn)
                            cmd8.ExecuteNonQuery()
                    End Select
                End If
                ' Shows progress in the main window caption. Together with DoEvents, this keeps
                ' the UI repainting during the long loop.
                mdiMain.Text = "The Retailer.Net-Basic (Processing-" & .Item("item_id") & "-" & .Item("type") & "-" & .Item("purchased_id") & ")"
                ' Remembered so the next row can tell whether it continues this item.
                current_item_id = .Item("item_id")
            End With
        Next
        ' The last item is never followed by a different item_id, so its totals are flushed here.
        ' With an empty result set, this writes zero totals to item_id 0.
        cmd5 = New MySqlCommand("update items set current_balqty=@balqty,current_cost=@cost where item_id=@id", conn)
        cmd5.Parameters.AddWithValue("@balqty", current_balqty)
        cmd5.Parameters.AddWithValue("@cost", current_cost)
        cmd5.Parameters.AddWithValue("@id", current_item_id)
        cmd5.ExecuteNonQuery()
        dtend = Now
        mdiMain.Text = "The Retailer.Net-Basic"
        ' Reports the start time, the end time and the elapsed whole minutes.
        MsgBox("Updation of Items Costing on weighted average base, finished" & vbNewLine & dtstart & vbNewLine & dtend & vbNewLine & DateDiff(DateInterval.Minute, dtstart, dtend), vbInformation)
    End Sub
    ''' <summary>
    ''' Sets one registry value under the given hive and subkey, creating the subkey when it does
    ''' not exist. Returns True on success.
    ''' </summary>
    Public Function WriteToRegistry(ByVal ParentKeyHive As RegistryHive, _
                                ByVal SubKeyName As String, _
                                ByVal ValueName As String, _
                                ByVal Value As Object) As Boolean

        Dim ParentKey As RegistryKey = Nothing
        Dim RootKey As String = ""
        Dim rk As RegistryKey

        Try
            Select Case ParentKeyHive
                Case RegistryHive.ClassesRoot
                    ParentKey = Registry.ClassesRoot
                Case RegistryHive.CurrentConfig
                    ParentKey = Registry.CurrentConfig
                Case RegistryHive.CurrentUser
                    ParentKey = Registry.CurrentUser
                Case RegistryHive.DynData
                    ParentKey = Registry.DynData
                Case RegistryHive.LocalMachine
                    ParentKey = Registry.LocalMachine
                Case RegistryHive.PerformanceData
                    ParentKey = Registry.PerformanceData
                Case RegistryHive.Users
                    ParentKey = Registry.Users
            End Select
            ' The subkey is opened writable so SetValue can succeed. CreateSubKey covers a missing
            ' path.
            rk = ParentKey.OpenSubKey(SubKeyName, True)
            If rk Is Nothing Then
                rk = ParentKey.CreateSubKey(SubKeyName)
            End If
            rk.SetValue(ValueName, Value)
            rk.Close()
            Return True
        Catch ex As Exception

            ' Every failure becomes a plain False, including an unmapped hive that leaves
            ' ParentKey as Nothing and denied access.
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Reads a registry value as a string, returning an empty string when none is found. The reason
    ''' goes into ErrInfo.
    ''' </summary>
    Public Function RegValue(ByVal Hive As RegistryHive, ByVal Key _
       As String, ByVal ValueName As String, _
       Optional ByRef ErrInfo As String = "") As String

        Dim TempKey As RegistryKey = Nothing, rk As RegistryKey
        Dim ValueText As String = ""

        Select Case Hive
            Case RegistryHive.ClassesRoot
                TempKey = Registry.ClassesRoot
            Case RegistryHive.CurrentConfig
                TempKey = Registry.CurrentConfig
            Case RegistryHive.CurrentUser
                TempKey = Registry.CurrentUser
            Case RegistryHive.DynData
                TempKey = Registry.DynData
            Case RegistryHive.LocalMachine
                TempKey = Registry.LocalMachine
            Case RegistryHive.PerformanceData
                TempKey = Registry.PerformanceData
            Case RegistryHive.Users
                TempKey = Registry.Users
        End Select

        Try
            ' The key is opened read-only. A missing key leaves ValueText empty without an
            ' exception.
            rk = TempKey.OpenSubKey(Key)
            If Not (rk Is Nothing) Then
                ' CStr of a missing value (Nothing) yields an empty string.
                ValueText = CStr(rk.GetValue(ValueName))
                rk.Close()
            End If
        Catch ex As Exception
            ErrInfo = ex.Message
        Finally
            ' The Finally block runs in every case. An exception message is kept, while an empty
            ' result with no message gets the not-found text, so an empty value and a missing
            ' value look the same. A non-empty ErrInfo passed in by the caller suppresses this
            ' text.
            If ErrInfo = "" And ValueText = "" Then _
                ErrInfo = "No value found for requested registry key"
        End Try
        Return ValueText
    End Function
    ''' <summary>
    ''' Runs a query on conn into a new DataSet under Table_Name. Returns Nothing when there is no
    ''' connection or the user cancels after an error.
    ''' </summary>
    Public Function MyDataSet(ByVal SqlStr As String, ByVal Table_Name As String) As DataSet
        On Error GoTo err_ctl
        ' Leaves without a message, so the caller sees Nothing.
        If check_Conn() = False Then Exit Function

        Dim cmd As New MySqlCommand(SqlStr, conn)
        Dim tmq As New DataSet
        Dim MyDA As New MySqlDataAdapter()
        ' A timeout of 0 removes the command time limit, so long reports are not cut off.
        cmd.CommandTimeout = 0
        MyDA.SelectCommand = cmd
        MyDA.Fill(tmq, Table_Name)
        MyDataSet = tmq
        Exit Function
err_ctl:
        Dim intReply As MsgBoxResult
        ' Shows the error with the SQL text and lets the user retry or cancel.
        intReply = MsgBox(Err.Description & "(" & Err.Number & ")" & vbNewLine & SqlStr, MsgBoxStyle.RetryCancel)
        Select Case intReply
            Case MsgBoxResult.Cancel
                MyDataSet = Nothing
                Exit Function
            Case MsgBoxResult.Retry
                ' Resume re-runs the statement that failed, usually the Fill. Retry can repeat
                ' until it succeeds or the user chooses Cancel.
                Resume
        End Select
    End Function
    ''' <summary>
    ''' Same load on conn_Cloud, but with no handler, so any failure propagates to the caller.
    ''' </summary>
    Public Function MyDataSet_Cloud(ByVal SqlStr As String, ByVal Table_Name As String) As DataSet
        Dim cmd As New MySqlCommand(SqlStr, conn_Cloud)
        Dim tmq As New DataSet
        Dim MyDA As New MySqlDataAdapter()
        cmd.CommandTimeout = 0
        MyDA.SelectCommand = cmd
        MyDA.Fill(tmq, Table_Name)
        MyDataSet_Cloud = tmq
    End Function
    ''' <summary>
    ''' SQL Server counterpart using MsSqlConn. Errors propagate to the caller.
    ''' </summary>
    Public Function MyMsDataSet(ByVal SqlStr As String, ByVal Table_Name As String) As DataSet
        Dim cmd As New SqlClient.SqlCommand(SqlStr, MsSqlConn)
        Dim tmq As New DataSet
        Dim MyDA As New SqlClient.SqlDataAdapter()
        cmd.CommandTimeout = 0
        MyDA.SelectCommand = cmd
        MyDA.Fill(tmq, Table_Name)
        MyMsDataSet = tmq
    End Function
    ''' <summary>
    ''' Same retry dialog as MyDataSet, but on a connection the caller supplies and without a
    ''' connection check. Cancel leaves the result Nothing.
    ''' </summary>
    Public Function MyDataSetWithConn(ByVal SqlStr As String, ByVal Table_Name As String, _
                                      ByVal Conne As MySqlConnection) As DataSet
        On Error GoTo err_ctl
        Dim cmd As New MySqlCommand(SqlStr, Conne)
        Dim tmq As New DataSet
        Dim MyDA As New MySqlDataAdapter()
        cmd.CommandTimeout = 0
        MyDA.SelectCommand = cmd
        MyDA.Fill(tmq, Table_Name)
        MyDataSetWithConn = tmq
        Exit Function
err_ctl:
        Dim intReply As MsgBoxResult

        intReply = MsgBox(Err.Description & "(" & Err.Number & ")" & vbNewLine & _
                      SqlStr, MsgBoxStyle.RetryCancel, )
        Select Case intReply
            Case MsgBoxResult.Cancel
                Exit Function
            Case MsgBoxResult.Retry
                Resume
        End Select
    End Function
    ''' <summary>
    ''' Decodes image bytes into a Bitmap that no longer depends on the source stream.
    ''' </summary>
    Public Function ByteToImage(ByVal blob() As Byte) As Bitmap


        Dim mStream As New MemoryStream()

        Dim pData() As Byte = blob

        mStream.Write(pData, 0, Convert.ToInt32(pData.Length))

        ' The handler starts only after the write, so a Nothing blob raises to the caller.
        ' Undecodable bytes leave bm as Nothing, and that is returned.
        On Error Resume Next
        Dim src As New Bitmap(mStream, False)
        ' GDI+ needs the stream alive for a bitmap built from it. Copying into a new Bitmap lets
        ' both the source and the stream be disposed.
        Dim bm As Bitmap = New Bitmap(src)
        src.Dispose()

        mStream.Dispose()

        Return bm

    End Function
    ''' <summary>
    ''' Last match position, with X as the column and Y as the row. It persists between FindInGrid
    ''' calls so the next search resumes after it.
    ''' </summary>
    Dim g As Point
    ''' <summary>
    ''' Column loop counter for FindInGrid, kept at module level.
    ''' </summary>
    Dim h As Integer
    ''' <summary>
    ''' Row loop counter for FindInGrid, kept at module level.
    ''' </summary>
    Dim f As Integer
    ''' <summary>
    ''' Searches cells for strFind, ignoring case, starting just after the previous match or at the
    ''' top. On a hit it selects a cell and makes it current.
    ''' </summary>
    Public Function FindInGrid(ByRef dgvGrid As DataGridView, ByVal strFind As String, _
                            Optional ByVal bStartAtBeggining As Boolean = False, Optional ByVal ColNumber As Integer = -1) As Point

        Dim bFound As Boolean = False
        Dim dgvrowTemp As System.Windows.Forms.DataGridViewRow = Nothing

        ' Clears row selection so only the cell chosen below appears selected.
        For Each dgvrowTemp In dgvGrid.SelectedRows
            dgvrowTemp.Selected = False
        Next

        If bStartAtBeggining = True Then
            g.X = 0 : g.Y = 0
        Else
            ' Steps one cell past the last match, wrapping to the next row and then to row 0.
            ' Example: with 3 columns and 2 rows, a last match at (2,0) moves the search start to
            ' (0,1).
            If g.X < dgvGrid.Columns.Count - 1 Then
                g.X = g.X + 1
            Else
                g.X = 0
                If g.Y < dgvGrid.Rows.Count - 1 Then
                    g.Y = g.Y + 1
                Else
                    g.Y = 0
                End If
            End If
        End If

        For f = g.Y To dgvGrid.Rows.Count - 1
            ' With ColNumber set, only that column is checked on every row. Otherwise the scan
            ' runs from g.X to the last column.
            For h = IIf(ColNumber = -1, g.X, ColNumber) To IIf(ColNumber = -1, dgvGrid.Columns.Count - 1, ColNumber)
                Dim celTemp As DataGridViewCell = dgvGrid.Item(h, f)
                ' Cells with no value are skipped. The text match is a lowercase substring test.
                If celTemp.Value IsNot Nothing AndAlso celTemp.Value.ToString.ToLower.Contains(strFind.ToLower) Then
                    g.X = h : g.Y = f
                    bFound = True
                    Exit For
                End If

            Next
            If bFound = True Then Exit For
            ' Only the starting row begins at g.X. Later rows start at column 0.
            g.X = 0
            ' After a full pass without a hit, the position returns to row 0 for the next call.
            If f = dgvGrid.Rows.Count - 1 Then
                g.Y = 0
            End If
        Next

        If bFound = True Then
            ' GetNextVisibleCell starts at the column after the match and sets Col and Row. The
            ' cell selected is the first visible, non-zero-width column to the right of the match,
            ' wrapping to the next row.
            GetNextVisibleCell(dgvGrid, g.X, g.Y)
            dgvGrid.Item(Col, Row).Selected = True
            dgvGrid.CurrentCell = dgvGrid.Item(Col, Row)
        End If


    End Function
    'Method to get the next visible cell in a DataGridView
    Private Sub GetNextVisibleCell(ByVal grd As DataGridView, ByVal ColumnNumber As Integer, ByVal RowNumber As Integer)

        'Get next column number
        Col = ColumnNumber + 1

        'Get current row index
        Row = RowNumber

        'Check if first row was reached
        If Row > grd.RowCount - 1 Then Row = 0

        'Check if first column was reached
        If Col > grd.ColumnCount - 1 Then Col = 0

        'If column wrapped then increment row
        If Col = 0 Then Row = RowNumber + 1
        ' Incrementing the row can pass the last row, so it wraps to row 0 again.
        If Row > grd.RowCount - 1 Then Row = 0

        With grd
            ' A column qualifies only when it is visible and has a non-zero width.
            If .Columns.Item(Col).Visible = True And .Columns.Item(Col).Width <> 0 Then
                Exit Sub
            Else
                ' Recursing with the rejected column makes the next call try the column after it,
                ' wrapping rows as needed.
                GetNextVisibleCell(grd, Col, Row)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Adds an unlabeled button column named txt. NullValue makes each button show txt while its
    ''' cell holds no value.
    ''' </summary>
    Public Sub CreateButtonCol(ByVal dgv As DataGridView, ByVal txt As String, ByVal visible As Boolean)
        Dim button As New DataGridViewButtonColumn
        button.HeaderText = ""
        button.Visible = visible
        button.Name = txt
        button.DefaultCellStyle.NullValue = txt
        dgv.Columns.Add(button)
    End Sub
    Public Sub CreateCheckBoxCol(ByVal dgv As DataGridView, ByVal txt As String, ByVal visible As Boolean)
        Dim CHK As New DataGridViewCheckBoxColumn()
        CHK.HeaderText = txt
        CHK.Visible = visible
        CHK.Name = txt
        dgv.Columns.Add(CHK)
    End Sub
    ''' <summary>
    ''' The optional id is stored in the column's Tag for later lookup.
    ''' </summary>
    Public Sub CreateTextBoxCol(ByVal dgv As DataGridView, ByVal txt As String, ByVal visible As Boolean, Optional ByVal id As Int64 = 0)
        Dim txtbox As New DataGridViewTextBoxColumn
        txtbox.HeaderText = txt
        txtbox.Visible = visible
        txtbox.Name = txt
        txtbox.Tag = id
        dgv.Columns.Add(txtbox)
    End Sub
    Public Sub CreateImageCol(ByVal dgv As DataGridView, ByVal txt As String, ByVal visible As Boolean)
        Dim img As New DataGridViewImageColumn
        img.HeaderText = txt
        img.Visible = visible
        ' Images are stretched to fill the cell.
        img.ImageLayout = DataGridViewImageCellLayout.Stretch
        img.Name = txt
        dgv.Columns.Add(img)
    End Sub
    Public Function GetFirstDayOfMonth(ByVal dtDate As Date) As DateTime
        Dim date1 As Date = dtDate
        ' Steps back Day - 1 days and keeps the time of day. Example: day 17 moves back 16 days to
        ' day 1.
        date1 = date1.AddDays(-(date1.Day - 1))
        Return date1
    End Function
    Public Function GetLastDayOfMonth(ByVal dtDate As Date) As DateTime
        Dim date1 As Date = New Date(dtDate.Year, dtDate.Month, 1)
        date1 = date1.AddMonths(1)
        ' After moving to day 1 of the next month, subtracting its Day (1) lands on the last day
        ' of the original month at midnight.
        date1 = date1.AddDays(-date1.Day)
        Return date1
    End Function
    ''' <summary>
    ''' When a child form's handle is destroyed, removes its entry from mdiMain.Grd_OpenForms.
    ''' </summary>
    Public Sub Child_HandleDestroyed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim child_Index As Integer = 0
        For child_Index = 0 To mdiMain.Grd_OpenForms.RowCount - 1 Step 1
            ' A row matches when column 1 equals the form's caption and column 2 equals its window
            ' handle as a string. The caption and handle are read late-bound from sender.
            If mdiMain.Grd_OpenForms.Rows(child_Index).Cells(1).Value = sender.text And _
                mdiMain.Grd_OpenForms.Rows(child_Index).Cells(2).Value = sender.Handle.ToString Then
                mdiMain.Grd_OpenForms.Rows.RemoveAt(child_Index)
                ' Leaving right after RemoveAt removes only the first match. It also stops the
                ' loop from reading past the shrunken row count.
                Exit Sub
            End If
        Next

    End Sub
End Module
