' Drives the search side of the subscription form: the result grid, its lookup pickers, and
' opening a found row for editing. Show Results first checks that the current user has the Search
' right for the voucher type held in the form's Tag. It then builds a filtered query over
' subscription master and detail rows and binds the result to Grd_Results. Clicking a Selected
' cell, or pressing Space, toggles that row and steps the selected count, which Show Results
' resets to zero. Double-clicking a row switches to the entry tab, loads the master through
' Fill_Master and then searches Grd_Subscription for the row's detail id.
Partial Public Class Frm_Subscription
    Inherits System.Windows.Forms.Form

#Region "FORM RESULTS "
#End Region

#Region "Transactions"

    ''' <summary>
    ''' Toggles the current row's Selected cell only when the current cell is in that column, and
    ''' keeps Tb_StatusSelectedCount in step with it: +1 when the new value is True, -1 when it is
    ''' False. For example, a count of "3" and an unticked box gives True and "4". It reads
    ''' CurrentCellAddress rather than e, so the Space-key path can call it with Nothing.
    ''' </summary>
    Private Sub Grd_Results_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Grd_Results.CellMouseClick
        ' An X or Y of -1 means there is no current cell, and the Rows(...) lookups below would
        ' fail.
        If Grd_Results.CurrentCellAddress.X = -1 Then Exit Sub
        If Grd_Results.CurrentCellAddress.Y = -1 Then Exit Sub
        If Grd_Results.CurrentCellAddress.X = Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Selected").ColumnIndex Then
            ' The new value is written first so that the read just below sees the toggled state.
            Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Selected").Value = Not CBool(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Selected").Value)

            Dim myBoolean As Boolean
            myBoolean = Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Selected").Value
            If myBoolean = True Then
                ' The count is kept as text, parsed through MyConvertToDecimal and written back;
                ' Show Results starts it at "0".
                Tb_StatusSelectedCount.Text = MyConvertToDecimal(Tb_StatusSelectedCount.Text) + 1
            Else
                Tb_StatusSelectedCount.Text = MyConvertToDecimal(Tb_StatusSelectedCount.Text) - 1
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opening is refused while Tb_Revert is visible, which the message treats as a transaction
    ''' already being open.
    ''' </summary>
    Private Sub Grd_Results_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Results.DoubleClick
        If Tb_Revert.Visible = True Then
            MsgBox("Cannot open the selected transaction" & vbCrLf & "A transaction is already open", MsgBoxStyle.Information)
            Exit Sub
        End If
        Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_Entry")
        Blank_All()
        ' Blank_All has already run, so with no current row the entry tab is left shown and empty.
        If Grd_Results.CurrentCellAddress.Y < 0 Then Exit Sub
        ' Passes the master id, a 0, and the row's own fiscal year and company, not the values
        ' picked in the combos.
        Fill_Master(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("subscriptionm_id").Value, 0, Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("fiscalyear_id").Value, Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("companies_id").Value)
        ' All four navigation buttons are hidden after opening a record from the search.
        Move_First.Visible = False
        Move_Previous.Visible = False
        Move_Next.Visible = False
        Move_Last.Visible = False

        ' The clicked row's detail id is searched for in Grd_Subscription, passing True and 0 as
        ' they stand.
        FindInGrid(Grd_Subscription, Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("subscriptiond_id").Value, True, 0)

    End Sub
    Private Sub SlcMultiCombo_Item_Dropdown() Handles SlcMultiCombo_Item.Dropdown
        ' Both combos are spliced into the SQL text, so they must hold numeric values; otherwise
        ' the picker keeps its previous table.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT subscribable_id as 'Id', subscribable_name as Name, Subscription FROM subscribables where subscribables.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and subscribables.companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id in (" & Item_VoucherTypeId & ") and subscribable_name like @search order by subscribable_name", conn)
        ' Single quotes are removed from the typed text before it is wrapped in % wildcards.
        cmd.Parameters.AddWithValue("@search", "%" & Replace(SlcMultiCombo_Item.MyText, "'", "") & "%")
        Dim dta As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim dtb As DataTable
        dtb = New DataTable
        dta = New MySql.Data.MySqlClient.MySqlDataAdapter
        dta.SelectCommand() = cmd
        dta.Fill(dtb)
        SlcMultiCombo_Item.Table = dtb
        SlcMultiCombo_Item.DisplayMember = "id"
        SlcMultiCombo_Item.ColumnsToDisplay = New String() {"Id", "Name", "Subscription"}
    End Sub
    ''' <summary>
    ''' Same pattern as the item picker, for customers joined to their customer type, filtered by
    ''' Party_VoucherTypeId, fiscal year, company and the typed name.
    ''' </summary>
    Private Sub SlcMultiCombo_CustomerFind_Dropdown() Handles SlcMultiCombo_CustomerFind.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type' FROM customers INNER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id WHERE customers.vouchertype_id in (" & Party_VoucherTypeId & ") and customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & " and Customer_name like @search order by customers.customer_name", conn)
        cmd.Parameters.AddWithValue("@search", "%" & Replace(SlcMultiCombo_CustomerFind.MyText, "'", "") & "%")
        Dim dta As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim dtb As DataTable
        dtb = New DataTable
        dta = New MySql.Data.MySqlClient.MySqlDataAdapter
        dta.SelectCommand() = cmd
        dta.Fill(dtb)
        SlcMultiCombo_CustomerFind.Table = dtb
        SlcMultiCombo_CustomerFind.DisplayMember = "id"
        SlcMultiCombo_CustomerFind.ColumnsToDisplay = New String() {"Id", "Name", "Contact", "Address", "Cust Type"}
    End Sub
    Private Sub Cmb_LetterHeadFind_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_LetterHeadFind.DropDown
        ' Lists letterheads for the selected fiscal year and company, through FillComboBox with a
        ' where clause built from the two combo values.
        FillComboBox(Cmb_LetterHeadFind, "LetterHeads", "LetterHeads.letterhead_id", "LetterHeads.letterhead_name", " where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue, "")
    End Sub
    Private Sub Grd_Results_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Grd_Results.KeyPress
        Select Case e.KeyChar
            ' Space toggles the current row through the mouse handler; that handler does not read
            ' e, so Nothing is passed.
            Case Chr(Keys.Space)
                Grd_Results_CellMouseClick(Grd_Results, Nothing)
        End Select
    End Sub
    Private Sub Cmd_ShowResults_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ShowResults.Click
        ' Looks up a right_id for this user, the voucher type in Me.Tag and the access type named
        ' 'Search'.
        Dim cmd As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim Has As Integer
        ' If no rights row matches, ExecuteScalar returns Nothing, which becomes 0 in the Integer,
        ' so that case gets the same refusal.
        Has = cmd.ExecuteScalar
        If Has = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim StrSql2 As String
        ' Joins master, detail, item and customer, giving one result row per detail line. Qty is
        ' shown as an absolute value. The id columns are selected so that double-click can open
        ' the record; they are hidden after binding.
        StrSql2 = "SELECT subscription_m.Display_Id as 'Trans Id',subscription_m.subscriptionm_id, subscription_d.subscriptiond_id, subscription_m.fiscalyear_id, subscription_m.companies_id, DATE_FORMAT(subscription_m.dated,'%M %d, %Y') AS `Date`, subscription_m.customer_id, Customers.Customer_name AS Party, subscribables.subscribable_name AS Item , DATE_FORMAT(subscription_d.Subscription_StartingDate,'%M %d, %Y') AS `Start`, DATE_FORMAT(subscription_d.Subscription_EndingDate,'%M %d, %Y') AS `End`,abs(subscription_d.qty) AS Qty,subscription_d.Rate,subscription_m.VoucherType_Id,subscription_m.LetterHead_id,subscription_m.remarks as Remarks " & _
                                             " FROM vouchertype INNER JOIN subscription_m ON vouchertype.vouchertype_id = subscription_m.VoucherType_Id INNER JOIN subscription_d ON subscription_m.subscriptionm_id = subscription_d.subscriptionm_id INNER JOIN subscribables ON subscription_d.subscribable_id = subscribables.subscribable_id INNER JOIN customers ON subscription_m.customer_id = customers.customer_id "
        Dim StrSqlCriteria As String
        ' Each filter is appended only when its control has a value. The query adds them after
        ' "where 1=1", so every piece can begin with "and". An unticked end of a date range falls
        ' back to 1901/1/1 or 2999/1/1. The starting and ending "to" dates move to the last second
        ' of that day: a day is added, then one second is taken off, so 5 March becomes 5 March
        ' 23:59:59. A Cmb_Active index of 2 or -1 adds no filter; index 0 or 1 is compared with
        ' customers.active.
        StrSqlCriteria = " and vouchertype.vouchertype_id=" & Me.Tag & _
                     " " & IIf(Txt_VoucherIdFrom.Text = "", "", " and subscription_m.display_id>=@voucherid_from") & _
                     IIf(Txt_VoucherIdTo.Text = "", "", " and subscription_m.display_id<=@voucherid_to") & _
                     IIf(Cmb_FiscalYear.Text = "", "", " and subscription_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue) & _
                     IIf(Cmb_Company.Text = "", "", " and subscription_m.companies_id=" & Cmb_Company.SelectedValue & " ") & _
                     IIf(Cmb_LetterHeadFind.Text = "", "", " and subscription_m.letterhead_id=" & Cmb_LetterHeadFind.SelectedValue & " ") & _
                     IIf(Dt_From.Checked Or Dt_To.Checked, " and dated between '" & IIf(Dt_From.Checked, MySqlDateTime(Dt_From.Value), MySqlDateTime("1901/1/1")) & "' and '" & IIf(Dt_To.Checked, MySqlDateTime(Dt_To.Value), MySqlDateTime("2999/1/1")) & "' ", "") & _
                      IIf(Not IsNumeric(SlcMultiCombo_CustomerFind.MyId), "", " and subscription_m.Customer_id =" & MyConvertToDecimal(SlcMultiCombo_CustomerFind.MyId)) & _
                     IIf(MyConvertToDecimal(SlcMultiCombo_Item.MyId) <= 0, "", " and subscription_d.subscribable_id =" & MyConvertToDecimal(SlcMultiCombo_Item.MyId)) & _
                     IIf(Len(Txt_RemarksFind.Text) = 0, "", " and subscription_m.remarks  like @remarks") & _
                     IIf(Len(Txt_RefFind.Text) = 0, "", " and subscription_m.ref_no  like @ref_no") & _
                     IIf(Dt_StartingFrom.Checked Or Dt_StartingTo.Checked, " and subscription_d.Subscription_StartingDate between '" & IIf(Dt_StartingFrom.Checked, MySqlDateTime(Dt_StartingFrom.Value.ToString("MM/dd/yyyy")), MySqlDateTime("1901/1/1")) & "' and '" & IIf(Dt_StartingTo.Checked, MySqlDateTime(DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, CDate(Dt_StartingTo.Value.ToString("MM/dd/yyyy"))))), MySqlDateTime("2999/1/1")) & "' ", "") & _
                     IIf(Dt_EndingFrom.Checked Or Dt_EndingTo.Checked, " and subscription_d.Subscription_EndingDate between '" & IIf(Dt_EndingFrom.Checked, MySqlDateTime(Dt_EndingFrom.Value.ToString("MM/dd/yyyy")), MySqlDateTime("1901/1/1")) & "' and '" & IIf(Dt_EndingTo.Checked, MySqlDateTime(DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, CDate(Dt_EndingTo.Value.ToString("MM/dd/yyyy"))))), MySqlDateTime("2999/1/1")) & "' ", "") & _
                     IIf(Dt_ValidOn.Checked, " and '" & MySqlDateTime(Dt_ValidOn.Value) & "' between subscription_d.Subscription_StartingDate and subscription_d.Subscription_EndingDate ", "") & _
                     IIf(Cmb_Active.SelectedIndex = 2 Or Cmb_Active.SelectedIndex = -1, "", " and customers.active=" & Cmb_Active.SelectedIndex) & _
                     IIf(Txt_Rate.Text = "", "", " and subscription_d.rate=" & MyConvertToDecimal(Txt_Rate.Text))

        Cmd_Results = New MySql.Data.MySqlClient.MySqlCommand(StrSql2 & " where  1=1 " & StrSqlCriteria & " order by subscription_m.subscriptionm_id,subscription_d.subscriptiond_id", conn)
        ' All four parameters are bound every time. When a filter's text is empty, its placeholder
        ' is simply absent from the SQL.
        Cmd_Results.Parameters.AddWithValue("@voucherid_from", Txt_VoucherIdFrom.Text)
        Cmd_Results.Parameters.AddWithValue("@voucherid_to", Txt_VoucherIdTo.Text)
        Cmd_Results.Parameters.AddWithValue("@remarks", "%" & Txt_RemarksFind.Text & "%")
        Cmd_Results.Parameters.AddWithValue("@ref_no", "%" & Txt_RefFind.Text & "%")

        ds_Results = New DataSet
        da_Results = New MySql.Data.MySqlClient.MySqlDataAdapter
        da_Results.SelectCommand() = Cmd_Results
        ' The table name "subscription_m" must match the DataMember set below.
        da_Results.Fill(ds_Results, "subscription_m")

        ' Unbound first: Mono dropped the old columns while reading their cells through the new
        ' DataSet, and threw on a second Show Results.
        Grd_Results.DataSource = Nothing
        Grd_Results.DataSource = ds_Results
        Grd_Results.DataMember = "subscription_m"
        Grd_Results.RowHeadersVisible = False
        ' Columns whose header contains "Column" are hidden; every other column sizes to its
        ' cells.
        For i = 0 To Grd_Results.ColumnCount - 1
            If Grd_Results.Columns(i).HeaderText.Contains("Column") Then
                Grd_Results.Columns(i).Visible = False
            Else
                Grd_Results.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            End If
        Next

        ' These id columns stay in the grid because double-click reads them, but they are hidden
        ' from view.
        Grd_Results.Columns("subscriptionm_id").Visible = False
        Grd_Results.Columns("subscriptiond_id").Visible = False
        Grd_Results.Columns("customer_id").Visible = False
        Grd_Results.Columns("fiscalyear_id").Visible = False
        Grd_Results.Columns("companies_id").Visible = False
        Grd_Results.Columns("VoucherType_Id").Visible = False
        Grd_Results.Columns("LetterHead_id").Visible = False

        Grd_Results.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        Grd_Results.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        ' The counts Select All copies from and a click steps, as the other lists set them.
        Tb_StatusSelectedCount.Text = "0"
        Tb_StatusTotalCount.Text = Grd_Results.Rows.Count
    End Sub
    Private Sub Tb_Copy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Copy.Click
        ' Stores the open transaction's Txt_Id in IdM_Clipboard, not in the system clipboard.
        IdM_Clipboard = Txt_Id.Text
        MsgBox("Transaction copied to clipboard", MsgBoxStyle.Information)
    End Sub
#End Region
End Class
