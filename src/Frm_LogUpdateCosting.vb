' Shows a filtered history of costing updates for the current user and the users they own, and
' lets the user open the voucher behind a log row. On Shown the form checks the user's Open right
' for the voucher type id held in Tag. It then fills the filter combos and builds the Users id
' list. Cmd_ShowResult turns the filled-in combos into one query over log_updatecosting and binds
' it to Grd_Log. Double-clicking a "Doc #" or "Linked Id" cell opens the related voucher. The
' party, item and voucher-type combos refill on each drop-down, narrowed by the text already
' typed.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Public Class Frm_LogUpdateCosting
    ''' <summary>
    ''' Starts as the current user's id, and Me_Shown appends the ids of owned users as a comma
    ''' list, e.g. "5,8,9", which is later put inside an SQL in (...) clause.
    ''' </summary>
    Dim Users As String = CurrentUser_Id
    ''' <summary>
    ''' Tracks which value the next Lbl_Tag click puts in Dt_From: 1 means today at the current
    ''' hour, 2 means today at midnight.
    ''' </summary>
    Dim ToggleDtFrom As Integer = 1
    ''' <summary>
    ''' Decides from TableLayoutPanel1's visibility whether to open or close the side menu; opening
    ''' sets a 230-pixel left padding on mdiMain so child windows sit beside Panel1, and closing
    ''' sets it back to 0.
    ''' </summary>
    Private Sub Cmd_ShowMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        If mdiMain.TableLayoutPanel1.Visible = False Then
            Dim Padding1 As New Padding
            Padding1.Left = 230
            mdiMain.Padding = Padding1
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim Padding1 As New Padding
            Padding1.Left = 0
            mdiMain.Padding = Padding1
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Only the direct child controls of each form are searched, so a button nested in a panel is
    ''' not renamed. After a match the form is re-laid out, either by cascading all MDI children or
    ''' by filling mdiMain's display area less 7 pixels. Exit For stops after the first match on
    ''' each form.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        Dim frm As Form
        For Each frm In My.Application.OpenForms
            If UCase(frm.Name) <> "MDIMAIN" Then
                For Each ctrl As Control In frm.Controls
                    If ctrl.Name = ControlName Then
                        ctrl.Text = NewText
                        If AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(MdiLayout.Cascade)
                        Else
                            frm.Left = 0
                            frm.Top = 0
                            frm.Width = mdiMain.DisplayRectangle.Width - 7
                            frm.Height = mdiMain.DisplayRectangle.Height - 7
                        End If
                        Exit For
                    End If
                Next
            End If
        Next frm
    End Sub
    Private Sub tb_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        ' When only two forms are open, the menu panel and its 230-pixel padding are restored
        ' before this form is disposed.
        If My.Application.OpenForms.Count = 2 Then
            Dim Padding1 As New Padding
            Padding1.Left = 230
            mdiMain.Padding = Padding1
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub
    Private Sub Me_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Me.Tag is concatenated into the SQL as a voucher type id, so it must hold a number. If
        ' no rights row matches, ExecuteScalar returns Nothing and CInt gives 0, so a missing row
        ' and a right_id of 0 both close the form.
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE " & _
"(vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name)" & _
" ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        If CInt(cmd.ExecuteScalar) = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Me.Dispose()
            Exit Sub
        End If
        ' The company and fiscal year combos must be filled before ShowComboText selects values in
        ' them, and before fill_modules, fill_items and fill_parties read their SelectedValue.
        fill_users()
        fill_Companies()
        fill_fiscalyear()
        ' Both are disabled, so their values come only from the bound globals or from the user
        ' picked in Cmb_User.
        Me.Cmb_Company.Enabled = False
        Me.Cmb_FiscalYear.Enabled = False
        If FiscalYear_Bounded = 1 Then
            ShowComboText(Me.Cmb_FiscalYear, FiscalYear_id)
        End If
        If Company_Bounded = 1 Then ShowComboText(Me.Cmb_Company, Company_Id)
        Me.Lbl_FormCaption.Text = Me.Text
        If mdiMain.TableLayoutPanel1.Visible = True Then
            Me.Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Me.Cmd_ShowMenu.Text = "Show &Menu"
        End If
        If AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            Me.Left = 0
            Me.Top = 0
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height - 7
        End If
        Grd_Log.RowHeadersVisible = False
        ' The range runs from an early fixed date up to the last second of today: midnight today
        ' plus one day, minus one second, is 23:59:59 today.
        Dt_From.Value = "1/1/1901"
        Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
        ' Adds direct subordinates first, then users owned by those subordinates, giving two
        ' levels of ownership; e.g. user 5 owning 8, which owns 12, gives "5,8,12".
        Dim ds = MyDataSet("select user_id from users where owner_id=" & CurrentUser_Id, "users")
        For i = 0 To ds.Tables(0).Rows.Count - 1
            Users &= IIf(Users.Length = 0, "", ",") & ds.Tables(0).Rows(i)(0)
        Next
        ds = MyDataSet("select user_id from users where owner_id in (select user_id from users where owner_id=" & CurrentUser_Id & ")", "users")
        For i = 0 To ds.Tables(0).Rows.Count - 1
            Users &= IIf(Users.Length = 0, "", ",") & ds.Tables(0).Rows(i)(0)
        Next

        ' This replaces the list loaded by fill_users. For user id 1, a union adds a row with id 0
        ' and an empty name.
        ds = MyDataSet("SELECT users.user_id, users.user_name FROM users " & IIf(Users.Length = 0, "", "where user_id in (" & Users & ")") & IIf(CurrentUser_Id = 1, " union select 0,''", "") & " order by user_name ", "users")
        Cmb_User.DataSource = ds.Tables(0)
        Cmb_User.DisplayMember = "user_name"
        Cmb_User.ValueMember = "user_id"

        ' Each of these queries filters on the company and fiscal year that were just selected.
        fill_modules()
        fill_items()
        fill_parties()
        ' Clearing the text matters because Cmd_ShowResult adds each combo's filter only when its
        ' text is not empty.
        Cmb_VoucherType.Text = ""
        Cmb_Party.Text = ""
        Cmb_Item.Text = ""
    End Sub
    ''' <summary>
    ''' Lists the distinct voucher types found in saletax_m for the selected company and fiscal
    ''' year. Typed text narrows this as a substring match, and the text is escaped before it goes
    ''' into the LIKE pattern.
    ''' </summary>
    Sub fill_modules()
        Dim Eds As Object = MyDataSet("SELECT distinct saletax_m.Vouchertype_Id, vouchertype.vouchertype_name FROM saletax_m inner join vouchertype on saletax_m.vouchertype_id=vouchertype.vouchertype_id " & IIf(Users.Length = 0, "", "where saletax_m.companies_id = " & Cmb_Company.SelectedValue) & " and saletax_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & IIf(Cmb_VoucherType.Text = "", "", " and vouchertype.vouchertype_name like '%" & MySqlHelper.EscapeString(Cmb_VoucherType.Text) & "%' ") & "  order by vouchertype.vouchertype_name ", "vouchertype")
        Cmb_VoucherType.DataSource = Eds.Tables(0)
        Cmb_VoucherType.DisplayMember = "vouchertype_name"
        Cmb_VoucherType.ValueMember = "vouchertype_id"
    End Sub
    Private Sub Cmd_ShowResult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowResult.Click
        ' Clearing the binding first makes the grid rebuild its columns from the new DataSet.
        Grd_Log.DataSource = Nothing
        Grd_Log.DataMember = Nothing

        ' The left joins keep log rows that have no matching voucher type, item, party or linked
        ' saletax_m row, and ifnull turns a missing party or item into 0 and an empty name. The
        ' aliases "Doc #" and "Linked Id" are the header texts that the double-click handler
        ' matches. Each IIf adds a condition only for a combo with text. The date bounds use
        ' BETWEEN, so both ends are included.
        Dim ds = MyDataSet("select Id, log_updatecosting.dated Date ,m_id,d_id,log_updatecosting.vouchertype_id, vouchertype.vouchertype_name Module, log_updatecosting.display_id 'Doc #', ifnull(log_updatecosting.party_id,0) party_id, ifnull(customers.customer_name,'') 'Party', ifnull(log_updatecosting.item_id,0) item_id, ifnull(item_name,'') 'Article', log_updatecosting.qty Qty, log_updatecosting.rate Rate, log_updatecosting.cost Cost, log_updatecosting.bal 'R/Bal', log_updatecosting.case_id 'Case #', log_updatecosting.against_m_id ,m_against.display_id 'Linked Id'  " & _
" from log_updatecosting " & _
" left outer join vouchertype on log_updatecosting.vouchertype_id = vouchertype.vouchertype_id " & _
" left outer join items on log_updatecosting.item_id = items.item_id" & _
" left outer join customers on log_updatecosting.party_id= customers.customer_id " & _
" left outer join saletax_m m_against on log_updatecosting.against_m_id =m_against.saletaxm_id " & _
" where log_updatecosting.dated between '" & MySqlDateTime(Dt_From.Value) & "' and '" & MySqlDateTime(Dt_To.Value) & "' " & _
IIf(Cmb_Case.Text = "", "", " and log_updatecosting.case_id='" & MySqlHelper.EscapeString(Cmb_Case.Text) & "'") & _
IIf(Cmb_Party.Text = "", "", " and (log_updatecosting.party_id=" & Cmb_Party.SelectedValue & ") ") & _
IIf(Cmb_Item.Text = "", "", " and log_updatecosting.item_id=" & Cmb_Item.SelectedValue) & _
IIf(Cmb_Company.Text = "", "", " and log_updatecosting.company_id=" & Cmb_Company.SelectedValue) & _
IIf(Cmb_FiscalYear.Text = "", "", " and log_updatecosting.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue) & _
IIf(Cmb_VoucherType.Text = "", "", " and log_updatecosting.Vouchertype_Id=" & Cmb_VoucherType.SelectedValue), "log_updatecosting")
        Grd_Log.DataSource = ds
        Grd_Log.DataMember = "log_updatecosting"
        Grd_Log.RowHeadersVisible = False
        ' The id columns stay in the data because the double-click handler reads vouchertype_id,
        ' against_m_id and m_id from the row. Only m_id and d_id are shown.
        Grd_Log.Columns("vouchertype_id").Visible = False
        Grd_Log.Columns("m_id").Visible = True
        Grd_Log.Columns("d_id").Visible = True

        Grd_Log.Columns("party_id").Visible = False
        Grd_Log.Columns("item_id").Visible = False
        Grd_Log.Columns("against_m_id").Visible = False

        Grd_Log.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
        Set_GridColumnAutoSizeMode(Grd_Log)
    End Sub

    Private Sub Lbl_Tag_Click(sender As Object, e As EventArgs) Handles Lbl_Tag.Click
        ' The value alternates on each click; e.g. a first click at 14:35 sets Dt_From to 14:00
        ' today, and a second click sets it to 00:00 today.
        Select Case ToggleDtFrom
            Case 1
                Me.Dt_From.Value = Today.AddHours(Now.Hour)
                ToggleDtFrom = 2
            Case 2
                Me.Dt_From.Value = Today
                ToggleDtFrom = 1
        End Select
    End Sub

    Private Sub Cmb_User_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cmb_User.SelectedIndexChanged
        ' While a combo is being bound, SelectedValue can be a DataRowView instead of an id, so
        ' non-numeric values are skipped before they are put into the query.
        If Not IsNumeric(Cmb_User.SelectedValue) Then
            Exit Sub
        End If
        ' The selected user's stored company and fiscal year are copied into the disabled combos.
        Dim ds As DataSet = MyDataSet("select * from users where user_id=" & Cmb_User.SelectedValue, "users")
        If ds.Tables(0).Rows.Count > 0 Then
            ShowComboText(Me.Cmb_Company, CLng(ds.Tables(0).Rows(0)("company_id")))
            ShowComboText(Me.Cmb_FiscalYear, CLng(ds.Tables(0).Rows(0)("fiscalyear_id")))
        End If
    End Sub
    Private Sub fill_users()
        ' User id 1 sees every user and others see only themselves, though Me_Shown later rebinds
        ' this combo from the Users list.
        If CurrentUser_Id = 1 Then
            FillComboBox(Cmb_User, "users", "users.user_id", "users.user_name", " order by users.user_name", "")
        Else
            FillComboBox(Cmb_User, "users", "users.user_id", "users.user_name", " where user_id=" & CurrentUser_Id & " order by users.user_name", "")
        End If
    End Sub
    Private Sub fill_fiscalyear()
        FillComboBox(Me.Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub
    Private Sub fill_Companies()
        FillComboBox(Me.Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub
    Private Sub fill_parties()
        ' Lists customers of the selected company and fiscal year. Any typed text narrows the list
        ' by substring, so refilling on drop-down turns the combo into a search box.
        FillComboBox(Me.Cmb_Party, "customers", "customers.customer_id", "customers.customer_name", " where customers.companies_id=" & Me.Cmb_Company.SelectedValue & " and customers.fiscalyear_id=" & Me.Cmb_FiscalYear.SelectedValue & IIf(Cmb_Party.Text = "", "", " and customer_name like '%" & MySqlHelper.EscapeString(Cmb_Party.Text) & "%' ") & " order by customers.customer_name", "")
    End Sub
    Private Sub fill_items()
        ' Each item shows as its name with its customer_type name in brackets, joined through
        ' itemscategory_id. The inner join drops items whose category has no customer_type row.
        Dim ds As DataSet = MyDataSet("select table_1.item_id,table_1.Detail from (SELECT items.item_id,concat(items.item_name,' [',customer_type.customertype_name,']') as Detail  FROM items inner join customer_type on items.itemscategory_id=customer_type.customertype_id where items.companies_id=" & Me.Cmb_Company.SelectedValue & " and items.fiscalyear_id=" & Me.Cmb_FiscalYear.SelectedValue & IIf(Cmb_Item.Text = "", "", " and items.item_name like '%" & MySqlHelper.EscapeString(Cmb_Item.Text) & "%' ") & " order by items.item_name" & ") table_1 ", "table_1")
        Me.Cmb_Item.DataSource = ds.Tables(0)
        Me.Cmb_Item.DisplayMember = "Detail"
        Me.Cmb_Item.ValueMember = "item_id"
    End Sub

    Private Sub Grd_Log_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grd_Log.CellContentClick

    End Sub

    Private Sub Grd_Log_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grd_Log.CellDoubleClick
        ' The action depends on the header text of the current cell's column. "Doc #" opens the
        ' row's own voucher from m_id and vouchertype_id. "Linked Id" opens against_m_id after
        ' looking up its voucher type in saletax_m. If that lookup finds no row, nothing opens,
        ' but DefaultTransactionToOpen_Id stays set.
        Select Case Grd_Log.Columns(Grd_Log.CurrentCellAddress.X).HeaderText
            Case "Doc #"
                DefaultTransactionToOpen_Id = Grd_Log.Rows(Grd_Log.CurrentCellAddress.Y).Cells("m_id").Value
                Open_Voucher(Grd_Log.Rows(Grd_Log.CurrentCellAddress.Y).Cells("vouchertype_id").Value)
            Case "Linked Id"
                DefaultTransactionToOpen_Id = Grd_Log.Rows(Grd_Log.CurrentCellAddress.Y).Cells("against_m_id").Value
                Dim dataest As DataSet = MyDataSet("select vouchertype_id from saletax_m where saletaxm_id=" & DefaultTransactionToOpen_Id, "saletax_m")
                If dataest.Tables(0).Rows.Count > 0 Then
                    Open_Voucher(dataest.Tables(0).Rows(0)(0))
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Refilling on every drop-down makes the list reflect the text typed so far and the current
    ''' company and fiscal year.
    ''' </summary>
    Private Sub Cmb_Party_DropDown(sender As Object, e As EventArgs) Handles Cmb_Party.DropDown
        fill_parties()
    End Sub

    ''' <summary>
    ''' Same pattern as the party combo, with typed text narrowing items by name.
    ''' </summary>
    Private Sub Cmb_Item_DropDown(sender As Object, e As EventArgs) Handles Cmb_Item.DropDown
        fill_items()
    End Sub

    ''' <summary>
    ''' Same pattern, so the voucher-type list follows the typed text and the selected company and
    ''' fiscal year.
    ''' </summary>
    Private Sub Cmb_VoucherType_DropDown(sender As Object, e As EventArgs) Handles Cmb_VoucherType.DropDown
        fill_modules()
    End Sub
End Class
