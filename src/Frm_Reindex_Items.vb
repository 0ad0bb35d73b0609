''' <summary>
''' Renumbers item ids that sit at or above the threshold in the query, moving each one down to the
''' lowest free id. The Start button first rebuilds items_reindex as a map from old id to new id. It
''' then rewrites every table and column listed in items_fk, then the items row itself, marking each
''' map row done. Stop only sets Status, which the loop checks between items; DoEvents keeps the
''' form responsive. The user combo, when not 0, limits the items to the chosen company and fiscal
''' year.
''' </summary>
Public Class Frm_Reindex_Items
    Dim ds_items As DataSet
    Dim StartTime As DateTime
    Dim EndTime As DateTime
    Dim Status As String = ""
    Dim IsReindexing As Boolean = False

    Private Sub Cmd_StartReindex_Click(sender As Object, e As EventArgs) Handles Cmd_StartReindex.Click
        ' Guards against a second click while DoEvents runs inside the loops below.
        If IsReindexing Then Exit Sub
        IsReindexing = True
        Cmd_StartReindex.Visible = False
        Status = "Running"
        StartTime = Now
        ' The map is rebuilt from scratch on each start.
        ExecuteQuery("delete from items_reindex")
        ' Descending order means the highest old id gets the smallest free new id.
        Dim rst_items As DataSet = MyDataSet("select item_id from items where item_id>=2147483647 " &
             IIf(Cmb_User.SelectedValue = 0, "", " and companies_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue) &
                                             " order by item_id desc ", "items")
        Dim i As Long = 0
        For j = 0 To rst_items.Tables(0).Rows.Count - 1
NextId:
            ' i is a counter shared across all items. It keeps rising, skipping any id already in
            ' items. Example: if ids 1 and 2 exist, the first two old ids get 3 and 4.
            i += 1
            Label1.Text = j & "/" & rst_items.Tables(0).Rows.Count - 1 & "      Old:" & rst_items.Tables(0).Rows(j).Item(0) & "      New: " & i
            Application.DoEvents()
            Dim rst_check As DataSet = MyDataSet("select item_id from items where item_id=" & i, "items")
            ' Jumps back to take the next i without moving on to the next old item.
            If rst_check.Tables(0).Rows.Count > 0 Then GoTo NextId
            ExecuteQuery("insert into items_reindex (Item_Id_Old,Item_Id_New) values (" & rst_items.Tables(0).Rows(j).Item(0) & "," & i & ")")
        Next
        Cmd_StopReindex.Visible = True
        ' Only rows not yet marked done are applied.
        Dim rst_itemsReindex As DataSet = MyDataSet("select * from items_reindex where done=0", "items_reindex")
        For n = 0 To rst_itemsReindex.Tables(0).Rows.Count - 1
            Dim rst_tbls As DataSet = MyDataSet("select * from items_fk", "items_fk")
            For f = 0 To rst_tbls.Tables(0).Rows.Count - 1
                ' Each referencing column is switched from old id to new id before items itself
                ' changes.
                ExecuteQuery("update " & rst_tbls.Tables(0).Rows(f).Item("fk_TableName") & " set " & rst_tbls.Tables(0).Rows(f).Item("fk_FieldName") & "=" & rst_itemsReindex.Tables(0).Rows(n).Item("Item_Id_New") & " where " & rst_tbls.Tables(0).Rows(f).Item("fk_FieldName") & "=" & rst_itemsReindex.Tables(0).Rows(n).Item("Item_Id_Old"))
                Label1.Text = n & "-" & f
                Application.DoEvents()
            Next
            ExecuteQuery("update items set item_id=" & rst_itemsReindex.Tables(0).Rows(n).Item("Item_Id_New") & " where item_id=" & rst_itemsReindex.Tables(0).Rows(n).Item("Item_Id_Old"))
            ' Marks this row done only after every update for that item has been run.
            ExecuteQuery("update items_reindex set done=1 where Item_Id_Old=" & rst_itemsReindex.Tables(0).Rows(n).Item("Item_Id_Old"))
            ' Stop takes effect only after the item in progress is fully moved.
            If Status = "Not Running" Then Exit For
            Application.DoEvents()
        Next
        EndTime = Now
        IsReindexing = False
        Cmd_StartReindex.Visible = True
        Cmd_StopReindex.Visible = False
        Status = "Not Running"
        MsgBox("Started at: " & FormatDateTime(StartTime, vbShortTime) & vbCrLf &
               "Finished at: " & FormatDateTime(EndTime, vbShortTime) & vbCrLf &
               "Time spent: " & DateDiff(DateInterval.Minute, StartTime, EndTime) & " minutes")
    End Sub

    ''' <summary>
    ''' Only flips Status and the buttons. The running loop sees Status and ends itself.
    ''' </summary>
    Private Sub Cmd_StopReindex_Click(sender As Object, e As EventArgs) Handles Cmd_StopReindex.Click
        Cmd_StartReindex.Visible = True
        Cmd_StopReindex.Visible = False
        Status = "Not Running"
    End Sub

    Private Sub Frm_Reindex_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
        ' Only user 1 gets an extra "-ALL-" entry and every user. Other users see just themselves.
        If CurrentUser_Id = 1 Then
            FillComboBox(Cmb_User, "users", "users.user_id", "users.user_name", "", "-ALL-")
        Else
            FillComboBox(Cmb_User, "users", "users.user_id", "users.user_name",
                         " where user_id=" & CurrentUser_Id & " order by users.user_name", "")
        End If
        ' Called directly so the company and year combos match the starting user.
        Cmb_User_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub Cmb_User_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cmb_User.SelectedIndexChanged
        ' Skips calls made while SelectedValue is not a number.
        If Not IsNumeric(Cmb_User.SelectedValue) Then Exit Sub
        ' Value 0 clears company and year, so the reindex query applies no filter.
        If Cmb_User.SelectedValue = 0 Then
            Cmb_Company.SelectedIndex = -1
            Cmb_FiscalYear.SelectedIndex = -1
        Else
            Dim Rst_Users As DataSet = MyDataSet("select * from users where user_id=" & Cmb_User.SelectedValue, "users")
            If Rst_Users.Tables(0).Rows.Count > 0 Then
                ShowComboText(Cmb_Company, Rst_Users.Tables(0).Rows(0).Item("company_id"))
                ShowComboText(Cmb_FiscalYear, Rst_Users.Tables(0).Rows(0).Item("fiscalyear_id"))
            End If
        End If
    End Sub

End Class
