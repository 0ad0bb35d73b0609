' Drives the period picker, account selection, setup grid and location filter of a stock ledger
' report form. Clicking Label9 builds a temporary period list over the label, and the list's
' selected index is turned into a Dt_From/Dt_To range when the list loses focus. Choosing an item
' disposes the list. The setup button swaps the main and setup panels, and a double click on the
' setup grid saves the edited value to vouchertype_reports. The location controls fill their lists
' from customer_type rows for the selected company and fiscal year.
Imports MySql.Data.MySqlClient
Partial Public Class rpt_LedgerStock3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a ListBox at run time and places it over the calling control. The item order must
    ''' match the Select Case in ShowPeriodsList_LostFocus: today, this month, this calendar year,
    ''' then the fiscal year.
    ''' </summary>
    Sub ShowPeriodsList(ByVal sender As Object)
        Dim Lst_periods As New ListBox


        Lst_periods.Items.Clear()
        Lst_periods.Items.Add(Date.Parse(Today).ToString("MMM dd, yyyy"))
        Lst_periods.Items.Add(Date.Parse(Today).ToString("MMMM , yyyy"))
        ' Spans the whole current calendar year, from January 1 to December 31.
        Lst_periods.Items.Add(Date.Parse(CDate("01/01/" & Year(Today))).ToString("MMM dd, yyyy") & " - " & Date.Parse(CDate("12/31/" & Year(Today))).ToString("MMM dd, yyyy"))
        ' The fiscal-year item is added only when Global_FiscalYearId is numeric, so the list may
        ' have three items instead of four.
        If IsNumeric(Global_FiscalYearId) Then
            Dim Cmd As New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=" & Global_FiscalYearId, conn)
            Dim Cmd1 As New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=" & Global_FiscalYearId, conn)
            ' Reads the start and end dates with two separate scalar queries against the same
            ' fiscalyear row.
            Lst_periods.Items.Add(Date.Parse(Cmd.ExecuteScalar).ToString("MMM dd, yyyy") & " - " & Date.Parse(Cmd1.ExecuteScalar).ToString("MMM dd, yyyy"))

        End If

        ' Uses late binding, so the sender must expose Parent and Location; the list shares the
        ' sender's container and top-left corner.
        Lst_periods.Parent = sender.parent
        Lst_periods.Location = sender.location
        Lst_periods.Name = "Lst_periods"
        Lst_periods.Visible = True

        Lst_periods.BringToFront()
        AddHandler Lst_periods.SelectedIndexChanged, AddressOf ShowPeriodsList_SelectedIndexChanged
        AddHandler Lst_periods.LostFocus, AddressOf ShowPeriodsList_LostFocus
    End Sub
    Sub ShowPeriodsList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Disposes the first control in the parent whose name contains "Lst_periods". Exit For
        ' stops the loop right after disposal, which changes the collection being enumerated.
        For Each ctr As Control In sender.parent.Controls
            If InStr(ctr.Name, "Lst_periods") > 0 Then
                ctr.Dispose()
                Exit For
            End If
        Next

    End Sub
    Sub ShowPeriodsList_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)


        Select Case sender.selectedindex
            Case 0
                Dt_From.Value = Today
                ' Adds one day to today's midnight and subtracts one second, so the range ends at
                ' 23:59:59 today.
                Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
            Case 1
                Dt_From.Value = GetFirstDayOfMonth(Today)
                Dt_To.Value = GetLastDayOfMonth(Today)
            Case 2
                Dt_From.Value = New Date(Date.Now.Year, 1, 1)
                ' The range ends one second before midnight, so all of Dec 31 is covered.
                Dt_To.Value = New Date(Date.Now.Year, 12, 31, 23, 59, 59)
            Case 3
                If IsNumeric(Global_FiscalYearId) Then
                    Dim Cmd As New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=" & Global_FiscalYearId, conn)
                    Dim Cmd1 As New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=" & Global_FiscalYearId, conn)
                    ' The date is formatted as text and converted back to a Date on assignment, so
                    ' any time part of the stored values is dropped.
                    Dt_From.Value = Date.Parse(Cmd.ExecuteScalar).ToString("MMM dd, yyyy")
                    Dt_To.Value = Date.Parse(Cmd1.ExecuteScalar).ToString("MMM dd, yyyy")
                End If
        End Select
    End Sub
    Private Sub Label9_Click(sender As Object, e As EventArgs) Handles Label9.Click
        ShowPeriodsList(Label9)
    End Sub
    Private Sub Tb_ActionSelectAll_Click(sender As Object, e As EventArgs) Handles Tb_ActionSelectAll.Click
        Tb_StatusSelectedCount.Text = "0"
        ' Tvw_COA.Nodes holds only root-level nodes, so child nodes keep their checked state.
        For Each Node In Tvw_COA.Nodes
            Node.Checked = True

        Next

    End Sub
    Private Sub Tb_ActionSelectNone_Click(sender As Object, e As EventArgs) Handles Tb_ActionSelectNone.Click
        For Each Node In Tvw_COA.Nodes
            Node.Checked = False

        Next
        Tb_StatusSelectedCount.Text = "0"
    End Sub
    Private Sub Tb_Setup_Click(sender As Object, e As EventArgs) Handles Tb_Setup.Click
        ' Sizes the setup panel to cover the main panel exactly. Inverting both Visible flags
        ' swaps the panels when exactly one of them is shown.
        Panel_Setup.Location = Panel_Main.Location
        Panel_Setup.Size = Panel_Main.Size
        Panel_Main.Visible = Not Panel_Main.Visible
        Panel_Setup.Visible = Not Panel_Setup.Visible
    End Sub


    Private Sub Grd_Setup_DoubleClick(sender As Object, e As EventArgs) Handles Grd_Setup.DoubleClick
        ' The prompt is the setting name from column 0, and the default answer is the current
        ' value from column 1.
        Dim input As String = InputBox(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value, "Edit Setup", CStr(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value))
        ' InputBox returns an empty string on Cancel, and comparing it with Nothing treats Nothing
        ' as empty, so both Cancel and blank input skip the update.
        If input <> Nothing Then
            Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = input
            ' The column 0 text becomes the column name being updated, and Me.Tag supplies the
            ' voucher type id list inside the parentheses.
            Dim cmd As New MySqlCommand("update vouchertype_reports set " & Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value & "=@value where company_id=@company_id and fiscalyear_id=@fiscalyear_id and vouchertype_id=(" & Me.Tag & ")", conn)
            cmd.Parameters.AddWithValue("@value", input)
            cmd.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
            cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
            cmd.ExecuteNonQuery()

        End If
    End Sub
    ''' <summary>
    ''' Shows the alternate location layout and fills its list at once with the current filter text.
    ''' </summary>
    Private Sub Pic_Party_Click(sender As Object, e As EventArgs) Handles Pic_Location.Click
        Tlp_Location_n.Visible = True
        Tlp_Location.Visible = False
        Txt_Party_n_TextChanged(sender, e)
    End Sub

    Private Sub Pic_Party_n_Click(sender As Object, e As EventArgs) Handles Pic_Location_n.Click
        Tlp_Location.Visible = True
        Tlp_Location_n.Visible = False
    End Sub

    Private Sub Txt_Party_n_TextChanged(sender As Object, e As EventArgs) Handles Txt_Location_n.TextChanged
        ' Removes single quotes and escapes the text, then matches customer types whose names
        ' contain it, restricted to the selected company, fiscal year and location voucher types.
        FillListBox(Lst_Location_n, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " WHERE  customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & LocationVoucherType_Id & ") and customertype_name like '%" & MySqlHelper.EscapeString(Replace(Txt_Location_n.Text, "'", "", 1, -1, CompareMethod.Binary)) & "%' order by customertype_name", "")
    End Sub
    Private Sub SlcMultiCombo_Location_Dropdown() Handles SlcMultiCombo_Location.Dropdown
        ' Unlike the list filter, this query keeps only postable customer types and passes the
        ' name pattern as a parameter with wildcards on both sides.
        Dim cmd As New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE  customer_type.ispostable=1 and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & LocationVoucherType_Id & ") and customertype_name like @customertype_name", conn)
        cmd.Parameters.AddWithValue("@customertype_name", "%" & Replace(SlcMultiCombo_Location.MyText, "'", "", 1, -1, CompareMethod.Binary) & "%")
        Dim MyTable As New DataTable
        Dim MyAdapter As New MySql.Data.MySqlClient.MySqlDataAdapter
        MyAdapter.SelectCommand = cmd
        MyAdapter.Fill(MyTable)
        SlcMultiCombo_Location.Table = MyTable
        SlcMultiCombo_Location.DisplayMember = "id"
        SlcMultiCombo_Location.ColumnsToDisplay = {"Id", "Name"}

    End Sub

End Class
