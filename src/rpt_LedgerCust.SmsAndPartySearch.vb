' Queues balance text messages for customers, finds a customer in Tvw_COA by typed display id or
' by a searchable customer list, edits per-report setup values, cycles date-range presets and
' builds the letterhead and customer-type tree. Sending checks the user's Search right for the
' voucher type in the form's Tag, reads closing balances for the accounts selected in Tvw_COA,
' fills a stored template for each customer and inserts each message into the sms table. The
' barcode box and customer combo both resolve a customer to its account id and pass it to
' CallRecursive after collapsing the tree. Every command runs on the shared connection conn.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class rpt_LedgerCust
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Queues one row in the sms table per selected account whose customer has a usable cell
    ''' number; nothing is sent directly from here, the rows are left for whatever reads that table.
    ''' </summary>
    Private Sub Cmd_SendSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_SendSMS.Click
        ' Returns right_id only when the current user holds the Search access type on the voucher
        ' type whose id is stored in the form's Tag.
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        Dim ada As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim ds As DataSet

        ' With no matching rights row ExecuteScalar returns Nothing, which converts to 0 here, so
        ' a missing row and a null right both count as no access.
        Dim HasXs As Integer = cmd.ExecuteScalar
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Unset option combos get default indexes before the balances are read, so later code
        ' never sees index -1.
        If cmb_Zerobalance.SelectedIndex = -1 Then
            cmb_Zerobalance.SelectedIndex = 0
        End If

        If Cmb_IncludeBalances.SelectedIndex = -1 Then
            Cmb_IncludeBalances.SelectedIndex = 2
        End If
        If Cmb_Active.SelectedIndex = -1 Then
            Cmb_Active.SelectedIndex = 1
        End If
        ' SelectedItems is read after getSelectedItems has run over the tree and goes to the
        ' procedure as v_coa_id.
        getSelectedItems(Tvw_COA)
        Dim cmd3 As Object = New MySql.Data.MySqlClient.MySqlCommand("proc_acctrialClosingBalOnly_MultiCurrency", conn)
        cmd3.CommandType = CommandType.StoredProcedure
        Dim parm As Object = cmd3.Parameters.Add("v_coa_id", MySql.Data.MySqlClient.MySqlDbType.Text)
        parm.Value = SelectedItems

        Dim parm2 As Object = cmd3.Parameters.Add("v_dt_to", MySql.Data.MySqlClient.MySqlDbType.Datetime)
        ' Balances are taken as at the Dt_To date; Dt_From plays no part in the messages.
        parm2.Value = MySqlDateTime(Dt_To.Value)
        Dim parm3 As Object = cmd3.Parameters.Add("v_InsertIntoTempTable", MySql.Data.MySqlClient.MySqlDbType.Int64)
        parm3.Value = 0
        Dim parm4 As Object = cmd3.Parameters.Add("v_UserId", MySql.Data.MySqlClient.MySqlDbType.Int64)
        parm4.Value = CurrentUser_Id
        ' The procedure runs once here and again when the adapter fills the DataSet below, both
        ' times with v_InsertIntoTempTable set to 0.
        cmd3.ExecuteNonQuery()

        ds = New DataSet
        ada = New MySql.Data.MySqlClient.MySqlDataAdapter
        ada.SelectCommand = cmd3
        ada.Fill(ds, "proc_acctrialClosingBalOnly_MultiCurrency")

        ' Each result row carries a coa_id and a balance; the loop does nothing if no accounts
        ' were selected or none returned rows.
        For I As Integer = 0 To ds.Tables(0).Rows.Count - 1
            ' Only the first customer linked to the account is used, and accounts with no customer
            ' are skipped.
            Dim Ds4 As DataSet = MyDataSet("select * from customers where customer_coaid=" & ds.Tables(0).Rows(I).Item("coa_id"), "customers")
            If Ds4.Tables(0).Rows.Count > 0 Then

                ' A number qualifies only when it is exactly 11 characters long and starts with
                ' "03"; other numbers are skipped silently.
                If Len(Ds4.Tables(0).Rows(0).Item("customer_cellno")) = 11 And Mid(Ds4.Tables(0).Rows(0).Item("customer_cellno"), 1, 2) = "03" Then

                    Dim SmsTextFinal As String = ""
                    ' PrintType4_Id picks the template: value 1 loads the template whose id is
                    ' PrintType4_Id, value 2 loads PrintType5_Id, and any other value leaves
                    ' SmsTextFinal empty, so an empty message is still inserted.
                    Select Case PrintType4_Id
                        Case 1
                            Dim VbalText As String = MyConvertToCurrency(ds.Tables(0).Rows(I).Item("balance"))
                            Dim Vcust As Object = Ds4.Tables(0).Rows(0).Item("customer_name")
                            Dim VCustId As Object = Ds4.Tables(0).Rows(0).Item("Display_Id")
                            Dim Vdate As DateTime = Now
                            Dim DsPrintType As DataSet = MyDataSet("select * from sms_Strings where smsString_id=" & PrintType4_Id, "sms_Strings")
                            If DsPrintType.Tables(0).Rows.Count > 0 Then
                                SmsTextFinal = DsPrintType.Tables(0).Rows(0).Item("SmsString_Text")
                                ' Placeholders are plain text swaps: a template "Dear @@2 (@@3),
                                ' balance @@1 on @@4" becomes the customer name, display id,
                                ' formatted balance and the current date-time as text.
                                SmsTextFinal = Replace(SmsTextFinal, "@@1", VbalText)
                                SmsTextFinal = Replace(SmsTextFinal, "@@2", Vcust)
                                SmsTextFinal = Replace(SmsTextFinal, "@@3", VCustId)
                                SmsTextFinal = Replace(SmsTextFinal, "@@4", Vdate)
                            End If
                        Case 2
                            Dim VbalText As String = MyConvertToCurrency(ds.Tables(0).Rows(I).Item("balance"))
                            Dim Vcust As Object = Ds4.Tables(0).Rows(0).Item("customer_name")
                            Dim VCustId As Object = Ds4.Tables(0).Rows(0).Item("Display_Id")
                            Dim Vdate As DateTime = Now
                            Dim VCmp As String = Trim(Cmb_Companies.Text)
                            Dim DsPrintType As DataSet = MyDataSet("select * from sms_Strings where smsString_id=" & PrintType5_Id, "sms_Strings")
                            If DsPrintType.Tables(0).Rows.Count > 0 Then
                                SmsTextFinal = DsPrintType.Tables(0).Rows(0).Item("SmsString_Text")
                                SmsTextFinal = Replace(SmsTextFinal, "@@1", VbalText)
                                SmsTextFinal = Replace(SmsTextFinal, "@@2", Vcust)
                                SmsTextFinal = Replace(SmsTextFinal, "@@3", VCustId)
                                SmsTextFinal = Replace(SmsTextFinal, "@@4", Vdate)
                                ' Only the second template kind gets @@5, the trimmed company name
                                ' from the combo.
                                SmsTextFinal = Replace(SmsTextFinal, "@@5", VCmp)

                            End If
                    End Select
                    ' The new sms_id comes from NextAvailableID before the insert, while number
                    ' and message are bound as parameters.
                    Dim cmd2 As New MySql.Data.MySqlClient.MySqlCommand("insert into sms (sms_id,number,message)values (" & NextAvailableID("sms", "sms_id", "") & ",@number,@message)", conn)
                    cmd2.Parameters.AddWithValue("@number", Ds4.Tables(0).Rows(0).Item("customer_cellno"))
                    cmd2.Parameters.AddWithValue("@message", SmsTextFinal)
                    cmd2.ExecuteNonQuery()
                End If
                ' Lets the form repaint between customers, since the loop can run one query per
                ' selected account.
                Application.DoEvents()
            End If
        Next
        ' Shown after the loop no matter how many messages were queued, including none.
        MsgBox("Sent to Sms-Engine Successfully")
        Exit Sub
    End Sub
    ''' <summary>
    ''' On Enter (character code 13) the typed display id is looked up for the current company,
    ''' fiscal year and party voucher type.
    ''' </summary>
    Private Sub Txt_Barcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Barcode.KeyPress
        If Asc(e.KeyChar) = 13 Then
            ' Leaves quietly until both company and fiscal year combos hold numeric values, since
            ' they are joined straight into the query.
            If Not IsNumeric(Cmb_Companies.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then
                Exit Sub
            End If

            Dim Vcmd As New MySql.Data.MySqlClient.MySqlCommand("select ifnull(customer_coaid,0) from customers where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Companies.SelectedValue & " and vouchertype_id=" & Party_VoucherTypeId & " and display_id=" & MyConvertToDecimal(Txt_Barcode.Text), conn)
            Tvw_COA.CollapseAll()
            ' A missing or zero account id leaves the tree collapsed; otherwise the query runs a
            ' second time to get the id handed to CallRecursive.
            If Not Vcmd.ExecuteScalar = 0 Then
                CallRecursive(Tvw_COA, Vcmd.ExecuteScalar)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works in reverse of the barcode path: the picked customer id yields both its account id and
    ''' display id, so the barcode box is refilled to match.
    ''' </summary>
    Private Sub SlcMultiCombo_Customer_AfterSelectEvent() Handles SlcMultiCombo_Customer.AfterSelectEvent
        Dim Ds As DataSet = MyDataSet("select ifnull(customer_coaid,0) as coaid, ifnull(display_id,0) as display_id from customers where customer_id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId), "customers")
        Tvw_COA.CollapseAll()

        If Ds.Tables(0).Rows.Count > 0 Then
            ' Customers with no account id (0 after ifnull) leave the tree collapsed and the
            ' barcode text unchanged.
            If Not Ds.Tables(0).Rows(0).Item("coaid") = 0 Then
                Txt_Barcode.Text = Ds.Tables(0).Rows(0).Item("display_id")
                CallRecursive(Tvw_COA, Ds.Tables(0).Rows(0).Item("coaid"))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Multidimensional_Address chooses between two query shapes; any value other than 0 or 1
    ''' leaves the combo's table as it was.
    ''' </summary>
    Private Sub SlcMultiCombo_Customer_Dropdown() Handles SlcMultiCombo_Customer.Dropdown
        If Multidimensional_Address = 0 Then
            Dim Adp1 As MySql.Data.MySqlClient.MySqlDataAdapter
            Dim DT1 As DataTable
            Dim cmdM As MySql.Data.MySqlClient.MySqlCommand

            ' Mode 0 joins customer type and letterhead, so customers lacking either match are
            ' left out of the list.
            cmdM = New MySql.Data.MySqlClient.MySqlCommand("SELECT customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Type',letterheads.LetterHead_name as 'Head' FROM customers INNER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id inner join letterheads on customers.LetterHead_id=letterheads.LetterHead_id WHERE customers.fiscalyear_id = @fiscalyear_id AND customers.companies_id = @companies_id and Customer_name like @customer_name and customers.vouchertype_id in (" & Party_VoucherTypeId & ") ", conn)
            cmdM.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
            cmdM.Parameters.AddWithValue("@companies_id", Cmb_Companies.SelectedValue)
            ' The typed text has apostrophes stripped and is wrapped in % so the LIKE matches it
            ' anywhere in the name.
            cmdM.Parameters.AddWithValue("@customer_name", "%" & Replace(SlcMultiCombo_Customer.MyText, "'", "") & "%")

            DT1 = New DataTable()
            Adp1 = New MySql.Data.MySqlClient.MySqlDataAdapter()
            Adp1.SelectCommand = cmdM
            Adp1.Fill(DT1)

            SlcMultiCombo_Customer.Table = DT1
            SlcMultiCombo_Customer.DisplayMember = "id"
            SlcMultiCombo_Customer.ColumnsToDisplay = New String() {"Id", "Name", "Type", "Head", "Contact", "Address"}
        ElseIf Multidimensional_Address = 1 Then
            Dim Adp1 As MySql.Data.MySqlClient.MySqlDataAdapter
            Dim DT1 As DataTable
            Dim cmdM As MySql.Data.MySqlClient.MySqlCommand

            ' Mode 1 shows the second address column and joins customer_type through Building_id,
            ' labelling that name as Building.
            cmdM = New MySql.Data.MySqlClient.MySqlCommand("SELECT customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address1 AS Address, customer_type.customertype_name as 'Building' FROM customers INNER JOIN customer_type ON customers.Building_id = customer_type.customertype_id WHERE customers.fiscalyear_id = @fiscalyear_id AND customers.companies_id = @companies_id and Customer_name like @customer_name and customers.vouchertype_id in (" & Party_VoucherTypeId & ") ", conn)
            cmdM.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
            cmdM.Parameters.AddWithValue("@companies_id", Cmb_Companies.SelectedValue)
            cmdM.Parameters.AddWithValue("@customer_name", "%" & Replace(SlcMultiCombo_Customer.MyText, "'", "") & "%")

            DT1 = New DataTable()
            Adp1 = New MySql.Data.MySqlClient.MySqlDataAdapter()
            Adp1.SelectCommand = cmdM
            Adp1.Fill(DT1)

            SlcMultiCombo_Customer.Table = DT1
            SlcMultiCombo_Customer.DisplayMember = "id"
            SlcMultiCombo_Customer.ColumnsToDisplay = New String() {"Id", "Name", "Address", "Building", "Contact"}
        End If
    End Sub

    ''' <summary>
    ''' Lays the setup panel exactly over the main panel and flips both visibilities, so one
    ''' replaces the other as long as just one was visible to start.
    ''' </summary>
    Private Sub Tb_Setup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Setup.Click
        Panel_Setup.Location = Panel_Main.Location
        Panel_Setup.Size = Panel_Main.Size
        Panel_Main.Visible = Not Panel_Main.Visible
        Panel_Setup.Visible = Not Panel_Setup.Visible
    End Sub

    ''' <summary>
    ''' Column 0 of the current row is both the prompt and the vouchertype_reports column to update;
    ''' column 1 holds the value and is the default shown.
    ''' </summary>
    Private Sub Grd_Setup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Setup.DoubleClick
        Dim NewValue As String = InputBox(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value, "Edit Setup", Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value)
        ' Cancel or an empty entry returns an empty string, which equals Nothing in VB, so neither
        ' changes the grid or the database.
        If Not NewValue = Nothing Then
            Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = NewValue
            ' Backticks in the column name are doubled so the name stays inside the
            ' backtick-quoted MySQL identifier.
            Dim SetupColumn As String = Replace(CStr(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value), "`", "``")
            ' Only the row for the current company, fiscal year and the voucher type in Tag is
            ' updated.
            Dim cmd2 As New MySql.Data.MySqlClient.MySqlCommand("update vouchertype_reports set `" & SetupColumn & "`=@value where company_id=@company_id and fiscalyear_id=@fiscalyear_id and vouchertype_id=(" & Tag & ")", conn)
            cmd2.Parameters.AddWithValue("@value", NewValue)
            cmd2.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
            cmd2.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
            cmd2.ExecuteNonQuery()
        End If
    End Sub

    ''' <summary>
    ''' Each click moves DateCase one step round the cycle 0, 1, 2, 3 and back to 0, then applies
    ''' that preset; values outside 0 to 3 leave it unchanged.
    ''' </summary>
    Private Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.Click, Label10.Click
        If DateCase = 0 Then
            DateCase = 1
            ToggleDateCase()
        ElseIf DateCase = 1 Then
            DateCase = 2
            ToggleDateCase()
        ElseIf DateCase = 2 Then
            DateCase = 3
            ToggleDateCase()
        ElseIf DateCase = 3 Then
            DateCase = 0
            ToggleDateCase()
        End If
    End Sub
    ''' <summary>
    ''' Sets Dt_From and Dt_To from DateCase; each range ends at 23:59:59 so the whole last day is
    ''' included.
    ''' </summary>
    Private Sub ToggleDateCase()
        Select Case DateCase
            Case 0
                Dt_From.Value = Today
                ' Adding a day to Today and stepping back one second gives the range end, e.g.
                ' Today 5 Mar 00:00 becomes 5 Mar 23:59:59.
                Dt_To.Value = CDate(DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today)))
            Case 1
                Dt_From.Value = GetFirstDayOfMonth(Today)
                Dt_To.Value = Format(GetLastDayOfMonth(Today), "MM/dd/yyyy 23:59:59")
            Case 2
                Dt_From.Value = New Date(DateTime.Now.Year, 1, 1)
                Dt_To.Value = Format(New Date(DateTime.Now.Year, 12, 31), "MM/dd/yyyy 23:59:59")
            Case 3
                ' The fiscal-year preset only applies when Global_FiscalYearId is numeric;
                ' otherwise both dates keep their previous values.
                If IsNumeric(Global_FiscalYearId) Then
                    Dim DS2grid1 As New MySql.Data.MySqlClient.MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=" & Global_FiscalYearId, conn)
                    Dim DS2grid1y As New MySql.Data.MySqlClient.MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=" & Global_FiscalYearId, conn)
                    Dt_From.Value = Date.Parse(DS2grid1.ExecuteScalar).ToString("MMM dd, yyyy")
                    Dt_To.Value = Date.Parse(DS2grid1y.ExecuteScalar).ToString("MMM dd, yyyy 23:59:59")
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Rebuilds the tree with one node per letterhead of the current company and fiscal year, keyed
    ''' "L" plus its id.
    ''' </summary>
    Sub fill_treeview_2()
        If Not IsNumeric(Cmb_Companies.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then
            Exit Sub
        End If
        Tvw_COA.Nodes.Clear()
        Dim ds As New DataSet
        Dim da As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT * from letterheads where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Companies.SelectedValue, conn)
        Dim Rel_Tab As TreeNode
        Dim Rel_Group As TreeNode

        da = New MySql.Data.MySqlClient.MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(ds, "letterheads")

        Dim ds2 As DataSet
        Dim da2 As MySql.Data.MySqlClient.MySqlDataAdapter
        For I As Integer = 0 To ds.Tables(0).Rows.Count - 1
            Rel_Tab = New TreeNode
            Rel_Tab = Tvw_COA.Nodes.Add("L" & ds.Tables(0).Rows(I).Item("LetterHead_id"), ds.Tables(0).Rows(I).Item("LetterHead_name"))
            Application.DoEvents()
            ' The customer-type query does not depend on the letterhead, so every letterhead
            ' receives the same postable types sorted by name.
            Dim cmd2 As New MySql.Data.MySqlClient.MySqlCommand("SELECT * from customer_type where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Companies.SelectedValue & " and vouchertype_id=" & CustTypeVouchertype_Id & " and ispostable=1 order by customertype_name ", conn)
            ds2 = New DataSet
            da2 = New MySql.Data.MySqlClient.MySqlDataAdapter
            da2.SelectCommand = cmd2
            da2.Fill(ds2, "customer_type")

            For j As Integer = 0 To ds2.Tables(0).Rows.Count - 1
                Rel_Group = New TreeNode
                ' Type nodes are keyed "T" plus the type id and handed to Fill2_Node_Level_2 for
                ' their children.
                Rel_Group = Rel_Tab.Nodes.Add("T" & ds2.Tables(0).Rows(j).Item("customertype_id"), ds2.Tables(0).Rows(j).Item("customertype_name"))
                Fill2_Node_Level_2(Rel_Group)
            Next
        Next
        ' Collapses everything after filling so the rebuilt tree shows only its letterhead level.
        Tvw_COA.CollapseAll()
    End Sub
End Class
