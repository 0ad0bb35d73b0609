' Loads a customer's ledger and balance, fills the customer picker's lookup table, and sets up the
' form when it is first shown. Show_PartyLedger reads the customer's account id and then runs two
' stored procedures on the shared connection conn, one for ledger rows and one for the closing
' balance. The dropdown handler queries customers for the selected company and fiscal year and
' branches on Multidimensional_Address. The Shown handler first checks the user's 'Open' right for
' the voucher type held in Me.Tag and disposes the form if that right is absent. It then fills the
' company and fiscal year combos, sets the date range and lays out the window.
Imports MySql.Data.MySqlClient
Imports ThoughtWorks.QRCode.Codec
Imports HtmlAgilityPack
Imports Ionic.Zip

Partial Public Class Frm_Complain
    Inherits System.Windows.Forms.Form

    Private Sub Show_PartyLedger()
        ' When no customer is chosen, MyId converts to 0, so the grid and balance are cleared and
        ' no query runs.
        If MyConvertToDecimal(SlcMultiCombo_Customer.MyId) = 0 Then
            Grd_PartyLedger.RowCount = 0
            Lbl_PartyBalance.Text = "0.00"
            Exit Sub
        End If
        Dim cmd As MySqlCommand
        ' This command is only prepared here. It is executed twice below to supply the account id
        ' to each stored procedure.
        cmd = New MySqlCommand("select customer_coaid from customers where customer_id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId), conn)
        Dim _Dt_FromField As Object
        Dim _Dt_ToField As Object
        Dim _DetailedField As Object
        Dim _InsertIntoTempTableField As Object
        Dim _CurrentUserField As Object
        Dim _COAIDField As Object

        Dim cmd1 As MySqlCommand
        ' The parameter objects are held in Object variables, so their Value properties are set
        ' late-bound further down.
        cmd1 = New MySqlCommand("proc_accLedger_Multicurrency", conn)
        cmd1.CommandType = CommandType.StoredProcedure
        _COAIDField = cmd1.Parameters.Add("v_coa_id", MySqlDbType.Text)
        _Dt_FromField = cmd1.Parameters.Add("v_dt_from", MySqlDbType.DateTime)
        _Dt_ToField = cmd1.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
        _DetailedField = cmd1.Parameters.Add("v_Detailed", MySqlDbType.Int24)
        _InsertIntoTempTableField = cmd1.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int16)
        _CurrentUserField = cmd1.Parameters.Add("v_UserId", MySqlDbType.Int16)

        _COAIDField.Value = MyConvertToDecimal(cmd.ExecuteScalar)
        ' The range runs from 1/1/1901 to the current moment, so the ledger covers every entry up
        ' to now.
        _Dt_FromField.Value = MySqlDateTime("1/1/1901")
        _Dt_ToField.Value = MySqlDateTime(Now)
        _DetailedField.Value = 0
        _InsertIntoTempTableField.Value = 0
        _CurrentUserField.Value = CurrentUser_Id
        cmd1.ExecuteNonQuery()

        Dim da As MySqlDataAdapter
        Dim ds As DataSet
        ds = New DataSet
        da = New MySqlDataAdapter
        da.SelectCommand = cmd1
        ' Fill executes cmd1 and reads its first result set into Tables(0), which the loop below
        ' reads.
        da.Fill(ds, "proc_accLedger_Multicurrency")

        Grd_PartyLedger.RowCount = 0
        Dim StartingIndex As Integer = 0
        ' Only the last 50 rows are shown. With 120 rows, StartingIndex is 70 and rows 70 to 119
        ' are added. With 50 or fewer rows, it stays 0 and all rows are added.
        If ds.Tables(0).Rows.Count > 50 Then StartingIndex = ds.Tables(0).Rows.Count - 50

        Dim dr As DataRow
        For i As Integer = StartingIndex To ds.Tables(0).Rows.Count - 1
            dr = ds.Tables(0).Rows(i)
            ' Values are added by position: date, OB, voucher number, and the amount formatted as
            ' currency. They must match the grid's column order.
            Grd_PartyLedger.Rows.Add( _
                                    dr("Dated"), _
                                    dr("OB"), _
                                    dr("vno"), _
                                    MyConvertToCurrency(dr("open_amount")))
            dr = Nothing
        Next

        ' Turning sorting off keeps the rows in the order the procedure returned them.
        For Each c As DataGridViewColumn In Grd_PartyLedger.Columns
            c.SortMode = DataGridViewColumnSortMode.NotSortable
        Next c

        If Grd_PartyLedger.RowCount > 0 Then
            ' Selecting the last row and making its column 1 the current cell scrolls the grid to
            ' the newest entry.
            Grd_PartyLedger.Rows(Grd_PartyLedger.Rows.Count - 1).Selected = True
            Grd_PartyLedger.CurrentCell = Grd_PartyLedger.Rows(Grd_PartyLedger.Rows.Count - 1).Cells(1)
        End If

        cmd1 = New MySqlCommand("proc_acctrialClosingBalOnly_MultiCurrency", conn)
        cmd1.CommandType = CommandType.StoredProcedure
        ' The second procedure returns the closing balance for the same account up to now. Here
        ' the account id is passed as the raw scalar result without conversion.
        _COAIDField = cmd1.Parameters.Add("v_coa_id", MySqlDbType.Int32)
        _Dt_ToField = cmd1.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
        _CurrentUserField = cmd1.Parameters.Add("v_UserId", MySqlDbType.Int32)
        _InsertIntoTempTableField = cmd1.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int16)
        _COAIDField.Value = cmd.ExecuteScalar
        _Dt_ToField.Value = MySqlDateTime(Now)
        _CurrentUserField.Value = CurrentUser_Id
        _InsertIntoTempTableField.Value = 0
        cmd1.ExecuteNonQuery()

        Dim dat As MySqlDataAdapter
        Dim dset As DataSet
        dset = New DataSet
        dat = New MySqlDataAdapter
        dat.SelectCommand = cmd1
        dat.Fill(dset, "proc_acctrialClosingBalOnly_MultiCurrency")

        ' If several rows come back, the label keeps the last row's balance. If none come back, it
        ' keeps its previous text.
        For i = 0 To dset.Tables(0).Rows.Count - 1
            Lbl_PartyBalance.Text = MyConvertToCurrency(dset.Tables(0).Rows(i).Item("balance"))
        Next i
    End Sub
    Private Sub SlcMultiCombo_Customer_Dropdown() Handles SlcMultiCombo_Customer.Dropdown
        ' Both combos must hold numeric ids because their values are concatenated into the SQL.
        ' Otherwise the picker's table is left as it was.
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then
            Exit Sub
        End If

        ' Mode 0 lists customers with their customer type. Mode 1 joins on the building id, shows
        ' address1 and the building name, and can also filter by the chosen building.
        If Multidimensional_Address = 0 Then
            Dim cmd As MySqlCommand
            cmd = New MySqlCommand("SELECT customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type' " _
                                   & "FROM customers INNER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id " _
                                   & "WHERE customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " _
                                   & Cmb_Company.SelectedValue & " and Customer_name like @CustomerName and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " _
                                   & IIf(LetterHead_Id = 0, "", " and customers.letterhead_id=" & LetterHead_Id) _
                 , conn)
            ' Single quotes are removed from the typed text, and the text is wrapped in % for a
            ' contains match. Empty text matches every name.
            cmd.Parameters.AddWithValue("@CustomerName", "%" & Replace(SlcMultiCombo_Customer.MyText, "'", "") & "%")

            Dim dt As DataTable = New DataTable
            Dim da As MySqlDataAdapter = New MySqlDataAdapter
            da.SelectCommand = cmd
            da.Fill(dt)

            SlcMultiCombo_Customer.Table = dt
            ' DisplayMember "id" makes the picker show the selected customer's id.
            SlcMultiCombo_Customer.DisplayMember = "id"
            SlcMultiCombo_Customer.ColumnsToDisplay = New String() {"Id", "Name", "Contact", "Address", "Cust Type"}
        ElseIf Multidimensional_Address = 1 Then
            Dim cmd As MySqlCommand
            cmd = New MySqlCommand("SELECT customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address1 AS Address, customer_type.customertype_name as 'Building' " _
                                   & "FROM customers INNER JOIN customer_type ON customers.Building_id = customer_type.customertype_id " _
                                   & "WHERE customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " _
                                   & Cmb_Company.SelectedValue & " and Customer_name like @CustomerName and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " _
                                   & IIf(LetterHead_Id = 0, "", " and customers.letterhead_id=" & LetterHead_Id) _
                                   & IIf(MyConvertToDecimal(SlcMultiCombo_Building.MyId) = 0, "", " and customers.building_id=@BuildingId") _
                 , conn)
            cmd.Parameters.AddWithValue("@CustomerName", "%" & Replace(SlcMultiCombo_Customer.MyText, "'", "") & "%")
            If MyConvertToDecimal(SlcMultiCombo_Building.MyId) <> 0 Then
                cmd.Parameters.AddWithValue("@BuildingId", SlcMultiCombo_Building.MyId)
            End If

            Dim dt As DataTable = New DataTable
            Dim da As MySqlDataAdapter = New MySqlDataAdapter
            da.SelectCommand = cmd
            da.Fill(dt)

            SlcMultiCombo_Customer.Table = dt
            SlcMultiCombo_Customer.DisplayMember = "id"
            SlcMultiCombo_Customer.ColumnsToDisplay = New String() {"Id", "Name", "Address", "Building", "Contact"}
        End If

    End Sub
    Private Sub Frm_SaleReceiptInvoice_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        'Check for rights
        Dim cmd As MySqlCommand
        ' A right_id comes back only when the user named in the login box has 'Open' access to the
        ' voucher type whose id is in Me.Tag.
        cmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs " _
                             & "FROM rights INNER JOIN vouchertype " _
                             & "ON rights.module_id = vouchertype.vouchertype_id " _
                             & "WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = " _
                             & "(select user_id from users where user_name=@UserName) ) AND " _
                             & "(rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))" _
                             , conn)
        cmd.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        ' If there is no matching row, ExecuteScalar returns Nothing, which converts to 0 and is
        ' treated as no right.
        Dim n As Integer = cmd.ExecuteScalar
        If n = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            ' Exit Sub after Dispose keeps the rest of the setup from touching the disposed form's
            ' controls.
            Me.Dispose()
            Exit Sub
        End If

        Lbl_FormCaption.Text = Me.Text
        Txt_VoucherIdFrom.Text = ""
        Txt_VoucherIdTo.Text = ""
        Grd_Results.DataSource = CType(Nothing, DataTable)
        Grd_Results.DataMember = Nothing
        SetRecordStatus("lock")
        fill_Companies()
        fill_fiscalyear()

        ' When fiscal year binding is on, the combo is fixed to FiscalYear_id and disabled.
        ' Otherwise it defaults to the global fiscal year and stays editable.
        If FiscalYear_Bounded = 1 Then
            ShowComboText(Cmb_FiscalYear, FiscalYear_id)
            Cmb_FiscalYear.Enabled = False
        Else
            ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        End If

        ' Company binding follows the same pattern as the fiscal year, using Company_Id or the
        ' global company.
        If Company_Bounded = 1 Then
            ShowComboText(Cmb_Company, Company_Id)
            Cmb_Company.Enabled = False
        Else
            ShowComboText(Cmb_Company, Global_CompanyId)
        End If

        ' The date pickers get the fiscal year's start and end dates, each read by its own query.
        ' This runs only when the selected value is numeric.
        If IsNumeric(Cmb_FiscalYear.SelectedValue) Then
            Dim cmd1
            cmd1 = New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
            Dt_From.Value = cmd1.ExecuteScalar
            cmd1 = New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
            Dt_To.Value = cmd1.ExecuteScalar
        End If
        ' The letterhead dropdown handler is called directly to load its items, and then the first
        ' item is selected if there is one.
        Cmb_LetterHeadFind_DropDown(sender, e)
        If Cmb_LetterHeadFind.Items.Count > 0 Then Cmb_LetterHeadFind.SelectedIndex = 0


        ' The button caption reflects whether the main window's menu panel is currently visible.
        If mdiMain.TableLayoutPanel1.Visible Then Cmd_ShowMenu.Text = "Hide &Menu" Else Cmd_ShowMenu.Text = "Show &Menu"
        ' The form either cascades all MDI children or fills the MDI client area, less 7 pixels in
        ' each direction.
        If AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            Me.Left = 0
            Me.Top = 0
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height() - 7
        End If
    End Sub
End Class
