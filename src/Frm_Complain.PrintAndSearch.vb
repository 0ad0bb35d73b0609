' Prints one complaint and runs the complaint search tab. Printing and searching first run a
' rights query that matches the form's Tag (as the voucher type) and the logged-in user name
' against an access type named 'Print' or 'Search'. The search builds a joined SELECT and a WHERE
' clause from the filter controls, then binds the result to Grd_Results. The double-click handler
' reads the hidden id columns of that grid to load a complaint through Fill_Master. Clicks and the
' space key toggle the Selected cell and keep a running count. The dropdown handlers refill their
' lists for the selected fiscal year and company.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.Shared
Partial Public Class Frm_Complain
    Inherits System.Windows.Forms.Form

    Private Sub Tb_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Print.Click
        Dim SQLQuery As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        SQLQuery.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' ExecuteScalar returns Nothing when no rights row matches, and CInt(Nothing) is 0, so a
        ' missing row and a NULL right_id both lead to the refusal.
        If CInt(SQLQuery.ExecuteScalar) = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If


        ' A blank or non-numeric id converts to 0, and nothing is printed.
        If MyConvertToDecimal(Txt_Id.Text) = 0 Then Exit Sub
        Dim crParameterFields As New ParameterFields
        Dim crParameterFieldLocation As New CrystalDecisions.Shared.ParameterField
        Dim crParameterDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue
        Dim crParameterRangeValue As New CrystalDecisions.Shared.ParameterRangeValue

        ' The report receives the complaint id through a single discrete parameter named "id".
        crParameterFieldLocation.ParameterFieldName = "id"
        crParameterDiscreteValue.Value = MyConvertToDecimal(Txt_Id.Text)
        crParameterFieldLocation.CurrentValues.Add(crParameterDiscreteValue)
        crParameterFields.Add(crParameterFieldLocation)

        frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = crParameterFields
        Dim cryrpt1 As Object = Nothing
        ' Only PrintType_Id 1 chooses a report class; for any other value cryrpt1 stays Nothing
        ' when it is given to the viewer.
        Select Case PrintType_Id
            Case 1 : cryrpt1 = New Dsr_ComplainTokenGARRETO
        End Select


        frm_PrintPreview.MdiParent = mdiMain
        frm_PrintPreview.rpt_Viewer.ReportSource = cryrpt1
        ' The report goes to the printer from the viewer; the preview form is made an MDI child
        ' but is not shown here.
        frm_PrintPreview.rpt_Viewer.PrintReport()
    End Sub
    ''' <summary>
    ''' The list is only refilled once both fiscal year and company hold numeric selected values;
    ''' when LetterHead_Id is set, the list is narrowed to that one letterhead.
    ''' </summary>
    Private Sub Cmb_LetterHead_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_LetterHead.DropDown
        If IsNumeric(Cmb_FiscalYear.SelectedValue) And IsNumeric(Cmb_Company.SelectedValue) Then
            FillComboBox(Cmb_LetterHead, "LetterHeads", "LetterHeads.letterhead_id", "LetterHeads.letterhead_name", " where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & IIf(LetterHead_Id = Nothing, "", " and LetterHeads.letterhead_id=" & LetterHead_Id), "")
        End If
    End Sub
    Private Sub Cmd_ShowPartyLedger_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ShowPartyLedger.Click
        ' The button stays disabled while Show_PartyLedger runs and is enabled again afterwards.
        Cmd_ShowPartyLedger.Enabled = False
        Show_PartyLedger()
        Cmd_ShowPartyLedger.Enabled = True
    End Sub
    ''' <summary>
    ''' Without the Search right, the user is sent back to the entry tab instead of staying on the
    ''' search page.
    ''' </summary>
    Private Sub TabPage3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'check rights
        Dim SQLQuery As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        SQLQuery.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasXs As Integer
        ' Assigning a Nothing result to an Integer gives 0, so a user with no matching rights row
        ' fails the check.
        HasXs = SQLQuery.ExecuteScalar
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Tab_Main.SelectedTab = Tab_Main.TabPages("TabMain_Entry")
        Else
        End If
    End Sub
    ''' <summary>
    ''' Only digits and backspace (character 8) reach the box; any other key is marked handled and
    ''' dropped, which keeps the display_id lower bound numeric.
    ''' </summary>
    Private Sub Txt_VoucherIdFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_VoucherIdFrom.KeyPress
        Dim AllowableChars As String
        AllowableChars = "0123456789"
        If Asc(e.KeyChar) = 8 Then   'Allow for backspace character
        ElseIf AllowableChars.IndexOf(e.KeyChar) = -1 Then
            e.Handled = True
        End If

    End Sub
    ''' <summary>
    ''' Same digit-only filter as the lower bound, applied to the upper display_id bound.
    ''' </summary>
    Private Sub Txt_VoucherIdTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_VoucherIdTo.KeyPress
        Dim AllowableChars As String
        AllowableChars = "0123456789"
        If Asc(e.KeyChar) = 8 Then   'Allow for backspace character
        ElseIf AllowableChars.IndexOf(e.KeyChar) = -1 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' The steps run in order: Search rights, then filter checks, then query text, then fill, then
    ''' grid layout; any failed check exits before the database is queried.
    ''' </summary>
    Private Sub Cmd_ShowResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowResults.Click
        'check rights
        Dim SQLQuery As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        SQLQuery.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasXs As Integer
        HasXs = SQLQuery.ExecuteScalar
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        '''''
        If Chk_BuildingFind.Checked = True And IsNumeric(SlcMultiCombo_BuildingFind.MyId) = False Then
            MsgBox("Please select proper Building/Stress", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' A checked filter needs a numeric id, because the id is joined directly into the WHERE
        ' text below.
        If Chk_ZoneFind.Checked = True And IsNumeric(SlcMultiCombo_ZoneFind.MyId) = False Then
            MsgBox("Please select proper " & Zone_Caption, MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim SQLstr As String
        ' Column order matters: Selected, Trans Id, complainm_id, fiscalyear_id and companies_id
        ' take positions 0 to 4, and positions 2 to 4 are hidden and read by index on
        ' double-click. The Building Name column is present only when Multidimensional_Address is
        ' 1.
        SQLstr = "SELECT tmp_selected.Selected as Selected, complain_m.Display_Id as 'Trans Id',complain_m.complainm_id, complain_m.fiscalyear_id, complain_m.companies_id,complain_m.ref_no as 'Ref.',DATE_FORMAT(complain_m.dated,'%M %d, %Y') AS `Date`," & IIf(Multidimensional_Address = 1, " Buildings.customertype_name AS `Building Name`,", "") & "Customers.Customer_id AS 'Party Id',Customers.Display_id AS 'Party Code' ,Customers.Customer_name AS Party, " & _
           "Customers.customer_cellno AS 'Cell No',NatureofComplain.customertype_name as 'Nature Of Complain',ForwardedToTechnician1.customer_name as 'Forward to (1)', ForwardedToTechnician2.customer_name  as 'Forward to (2)', DATE_FORMAT(complain_m.ForwardedToTechnician_DateTime,'%M %d, %Y') as 'Complain Forward Date',if(Visited=1,'Yes','No') AS 'Visited', DATE_FORMAT(complain_m.Visited_DateTime,'%M %d, %Y') as 'Visit Date',if(Solved=1,'Yes','No') AS 'Solved', DATE_FORMAT(complain_m.Solved_DateTime,'%M %d, %Y') as 'Solved Date',HowSolved.customertype_name AS 'How Solved', Remarks "

        ' Every complaint row is repeated once for each row in tmp_selected, which supplies the
        ' Selected checkbox column. A complaint with no match for the customer or its nature is
        ' left out of the results.
        SQLstr = SQLstr & " FROM tmp_selected tmp_selected " & _
          " CROSS Join " & _
           " (((((complain_m complain_m " & _
        " LEFT JOIN Customers ForwardedToTechnician2 " & _
        " ON (complain_m.ForwardedToTechnician2_id = " & _
         " ForwardedToTechnician2.customer_id)) " & _
       " INNER JOIN Customers Customers " & _
        " ON (complain_m.customer_id = Customers.customer_id)) " & _
       " LEFT JOIN customer_type Buildings " & _
        " ON (Customers.Building_Id = Buildings.customertype_id)) " & _
      " INNER JOIN customer_type NatureofComplain " & _
        " ON (complain_m.NatureOfComplain_id = " & _
         " NatureofComplain.customertype_id)) " & _
       " LEFT JOIN Customers ForwardedToTechnician1 " & _
        " ON (complain_m.ForwardedToTechnician1_id = " & _
         " ForwardedToTechnician1.customer_id)) " & _
       " LEFT JOIN customer_type HowSolved " & _
        " ON (complain_m.HowComplainSolved_Id = HowSolved.customertype_id) "

        Dim SQLWhere As String
        ' Each condition starts with " and " because the whole string is appended after " where
        ' 1=1 ". For Solved, "ALL" adds nothing, "Yes" gives solved=1 and any other text gives
        ' solved=0. When only one date box is checked, the other end defaults; for example, a
        ' checked From with an unchecked To gives dated between From and 2999-01-01.
        SQLWhere = " and complain_m.vouchertype_id=(" & BaseComplain_VoucherTypeId & ") " & _
                   IIf(Cmb_ComplainSolvedFind.Text = "ALL", "", " and solved=" & IIf(Cmb_ComplainSolvedFind.Text = "Yes", 1, 0)) & _
                   IIf(Chk_BuildingFind.Checked = False, "", " and customers.Building_Id=" & SlcMultiCombo_BuildingFind.MyId) & _
                   IIf(Chk_ZoneFind.Checked = False, "", " and customers.zone_Id=" & SlcMultiCombo_ZoneFind.MyId) & _
                   IIf(Txt_VoucherIdFrom.Text = "", "", " and complain_m.display_id>=@voucher_from") & _
                   IIf(Txt_VoucherIdTo.Text = "", "", " and complain_m.display_id<=@voucher_to") & _
            IIf(Cmb_FiscalYear.Text = "", "", " and complain_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue) & _
            IIf(Cmb_Company.Text = "", "", " and complain_m.companies_id=" & Cmb_Company.SelectedValue & " ") & _
            IIf(Cmb_LetterHeadFind.Text = "", "", " and complain_m.letterhead_id=" & Cmb_LetterHeadFind.SelectedValue & " ") & _
            IIf(Me.Dt_From.Checked Or Me.Dt_To.Checked, " and dated between '" & _
            IIf(Me.Dt_From.Checked, Common.MySqlDateTime(Me.Dt_From.Value), Common.MySqlDateTime(CDate("1901/1/1"))) & "' and '" & _
                IIf(Me.Dt_To.Checked, Common.MySqlDateTime(Me.Dt_To.Value), Common.MySqlDateTime(CDate("2999/1/1"))) & "' ", "") & _
            IIf(IsNumeric(SlcMultiCombo_CustomerFind.MyId) = False, "", " and complain_m.Customer_id =" & MyConvertToDecimal(SlcMultiCombo_CustomerFind.MyId))


        ' Rows come back ordered by complainm_id, and that order is the grid order.
        Dim SQLQuery_Find As New MySqlCommand(SQLstr & " where  1=1 " & SQLWhere & " order by complain_m.complainm_id", conn)
        ' Both voucher parameters are added whether or not their placeholders were put into the
        ' WHERE text.
        SQLQuery_Find.Parameters.AddWithValue("@voucher_from", Me.Txt_VoucherIdFrom.Text)
        SQLQuery_Find.Parameters.AddWithValue("@voucher_to", Me.Txt_VoucherIdTo.Text)

        Dim myDS As New DataSet()
        Dim Da1 As New MySqlDataAdapter
        Da1.SelectCommand = SQLQuery_Find
        ' The table name "complain_m" must match the DataMember set just below, or the grid shows
        ' nothing.
        Da1.Fill(myDS, "complain_m")
        Grd_Results.DataSource = myDS
        Grd_Results.DataMember = "complain_m"
        Grd_Results.RowHeadersVisible = False
        Grd_Results.Columns("Selected").Width = 50
        Grd_Results.Columns("Ref.").Width = 50
        Grd_Results.Columns("Trans Id").Width = 50

        ' These indexes point to complainm_id, fiscalyear_id and companies_id only while the
        ' SELECT keeps its column order; moving a column there also changes what
        ' Grd_Results_DoubleClick passes to Fill_Master.
        Grd_Results.Columns(2).Visible = False
        Grd_Results.Columns(3).Visible = False
        Grd_Results.Columns(4).Visible = False
        Grd_Results.Columns("Date").Width = 120
        Grd_Results.Columns("Complain Forward Date").Width = 120
        Grd_Results.Columns("Visit Date").Width = 120
        Grd_Results.Columns("Solved Date").Width = 120
        Grd_Results.Columns("Party Id").Visible = False 'customer_id
        Grd_Results.Columns("Visited").Width = 50
        Grd_Results.Columns("Solved").Width = 50
        Grd_Results.Columns("Remarks").Width = 100
        ' The status bar shows the number of grid rows after the fill.
        Tb_StatusTotalCount.Text = Grd_Results.Rows.Count
        Grd_Results.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        Grd_Results.AlternatingRowsDefaultCellStyle.BackColor = Color.Gainsboro
        Grd_Results.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
    End Sub
    Private Sub Chk_BuildingFind_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_BuildingFind.CheckedChanged
        SlcMultiCombo_BuildingFind.Enabled = sender.checked
    End Sub
    Private Sub Chk_ZoneFind_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_ZoneFind.CheckedChanged
        SlcMultiCombo_ZoneFind.Enabled = sender.checked
    End Sub
    ''' <summary>
    ''' The row is taken from the current cell, not from the event arguments, which is why the key
    ''' handler can call this with Nothing. The counter moves with the new value: with "3" shown,
    ''' selecting an unselected row shows 4.
    ''' </summary>
    Private Sub Grd_Results_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Grd_Results.CellMouseClick
        Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Selected").Value = Not (Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Selected").Value)
        If Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Selected").Value Then
            Tb_StatusSelectedCount.Text = MyConvertToDecimal(Tb_StatusSelectedCount.Text) + 1
        Else
            Tb_StatusSelectedCount.Text = MyConvertToDecimal(Tb_StatusSelectedCount.Text) - 1
        End If
    End Sub
    Private Sub Grd_Results_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Results.DoubleClick
        ' A visible Tb_Revert marks a transaction already open on the entry tab, so loading
        ' another one is refused.
        If Tb_Revert.Visible = True Then
            MsgBox("Cannot open the selected transaction" & vbNewLine & "A transaction is already open", MsgBoxStyle.Information)
            Exit Sub
        End If
        Tab_Main.SelectedTab = Tab_Main.TabPages("TabMain_Entry")
        ' The entry tab is switched to and cleared before the row check, so with no current row
        ' the user is left on a blank entry page.
        Blank_All()
        If Grd_Results.CurrentCellAddress.Y < 0 Then Exit Sub
        ' Fill_Master receives complainm_id, 0, fiscalyear_id and companies_id from hidden cells
        ' 2, 3 and 4 of the current row.
        Fill_Master(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells(2).Value, 0, Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells(3).Value, Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells(4).Value)
        ' Record navigation is hidden while a complaint opened from the search is shown.
        Move_First.Visible = False
        Move_Previous.Visible = False
        Move_Next.Visible = False
        Move_Last.Visible = False
    End Sub
    Private Sub SlcMultiCombo_CustomerFind_Dropdown() Handles SlcMultiCombo_CustomerFind.Dropdown
        ' Customers are only listed when both company and fiscal year have numeric selected
        ' values.
        If IsNumeric(Cmb_Company.SelectedValue) = False Or IsNumeric(Cmb_FiscalYear.SelectedValue) = False Then Exit Sub
        ' Party_VoucherTypeId is placed inside an IN list, so it can hold one id or several
        ' comma-separated ids.
        Dim SQLQueryRef As New MySqlCommand("SELECT customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type' FROM customers INNER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id WHERE customers.vouchertype_id in (" & Party_VoucherTypeId & ") and customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & " and Customer_name like @customer_name", conn)
        ' Single quotes are removed and the text is wrapped in wildcards, so typing "ali" searches
        ' Customer_name like "%ali%".
        SQLQueryRef.Parameters.AddWithValue("@customer_name", "%" & Replace(SlcMultiCombo_CustomerFind.MyText, "'", "") & "%")
        Dim dtProducts As New DataTable()
        Dim daSupplier As New MySqlDataAdapter()
        daSupplier.SelectCommand = SQLQueryRef
        daSupplier.Fill(dtProducts)
        SlcMultiCombo_CustomerFind.Table = dtProducts
        SlcMultiCombo_CustomerFind.DisplayMember = "id"
        SlcMultiCombo_CustomerFind.ColumnsToDisplay = New String() {"Id", "Name", "Contact", "Address", "Cust Type"}
    End Sub
    ''' <summary>
    ''' Same filtering as the entry letterhead dropdown, applied to the search tab's letterhead
    ''' filter.
    ''' </summary>
    Private Sub Cmb_LetterHeadFind_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_LetterHeadFind.DropDown
        If IsNumeric(Cmb_FiscalYear.SelectedValue) And IsNumeric(Cmb_Company.SelectedValue) Then
            FillComboBox(Cmb_LetterHeadFind, "LetterHeads", "LetterHeads.letterhead_id", "LetterHeads.letterhead_name", " where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & IIf(LetterHead_Id = Nothing, "", " and LetterHeads.letterhead_id=" & LetterHead_Id), "")
        End If
    End Sub
    Private Sub Grd_Results_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Grd_Results.KeyPress
        ' Enter (13) opens the current row as a double-click does, and Space (32) toggles its
        ' Selected cell; the toggle passes Nothing because that handler only reads the current
        ' cell.
        Select Case e.KeyChar
            Case Chr(13)
                Grd_Results_DoubleClick(sender, e)
            Case Chr(32)
                Grd_Results_CellMouseClick(sender, Nothing)
        End Select
    End Sub
    Private Sub Cmb_NatureOfComplain_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_NatureOfComplain.DropDown
        ' The list is filled only once both fiscal year and company are numeric. It is limited to
        ' postable customer types of the nature-of-complaint voucher type, and narrowed to
        ' NatureOfComplain_Id when that is set.
        If IsNumeric(Cmb_FiscalYear.SelectedValue) = False Or IsNumeric(Cmb_Company.SelectedValue) = False Then Exit Sub
        FillComboBox(Cmb_NatureOfComplain, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where customer_type.ispostable=1 and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and customer_type.company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & NatureOfComplainVoucherType_Id & IIf(NatureOfComplain_Id = Nothing, "", " and customer_type.customertype_id=" & NatureOfComplain_Id), "")
    End Sub
End Class
