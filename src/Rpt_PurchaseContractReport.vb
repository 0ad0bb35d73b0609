' Builds purchase contract balance reports in Crystal Reports from filters chosen on this form. On
' load it picks the company and fiscal year, then Setup_VoucherType reads the settings row in
' vouchertype_reports for this form's voucher type (Me.Tag) into form fields. Those fields decide
' which report buttons show, feed the voucher type list in MakeCriteria and restrict the customer
' lookup, so Setup_VoucherType must run before a report is generated or customers are listed. Each
' of opening, setup and printing is gated by a rights lookup for the current user. A setup grid
' lets a permitted user edit the settings row column by column.
Imports MySql.Data.MySqlClient

Public Class Rpt_PurchaseContractReport
    ''' <summary>
    ''' Comma-separated voucher type ids from the settings row, spliced as text into both the
    ''' Crystal "in [...]" filter and the SQL "in (...)" lookup.
    ''' </summary>
    Dim baseTrans_VoucherType_Id As String
    ''' <summary>
    ''' Comma-joined Party_VoucherTypeId values from vouchertype_contract, used to limit which
    ''' customers the party lookup lists.
    ''' </summary>
    Dim Party_VoucherTypeId As String
    ''' <summary>
    ''' A value of 0 hides the matching report button, and only 1 makes Generate_Report create a
    ''' report. Any other value shows the button, but clicking it produces nothing.
    ''' </summary>
    Dim PrintType1_Id, PrintType2_Id, PrintType3_Id As Integer
    Dim PrintText1 As String
    ''' <summary>
    ''' Preset date range index cycled 0 to 3 by label clicks. It starts at 0, so the first click
    ''' selects case 1, the current month.
    ''' </summary>
    Dim DateCase As Integer

    ''' <summary>
    ''' Builds a Crystal record selection formula. Each optional filter contributes "clause and ",
    ''' and the string always ends in "True" so the last "and" has an operand. For example, with
    ''' only the From number 5 set, the result is "{qry_contract_bal.display_id} &gt;= 5 and
    ''' {qry_contract_bal.fiscalyear_id} = ... and True".
    ''' </summary>
    Private Function MakeCriteria() As String
        Dim str As String = ""
        ' Number bounds apply only when the text is numeric, and date bounds only when the picker
        ' is checked. Company, fiscal year and voucher types are always included. Remarks have
        ' quotes doubled and both sides uppercased, and are wrapped in * so the text matches
        ' anywhere.
        str = IIf(Not IsNumeric(Txt_InvFrom.Text), "", "{qry_contract_bal.display_id} >= " & MyConvertToDecimal(Txt_InvFrom.Text) & " and ") & _
                IIf(Not IsNumeric(Txt_InvTo.Text), "", "{qry_contract_bal.display_id} <= " & MyConvertToDecimal(Txt_InvTo.Text) & " and ") & _
                IIf(Dt_From.Checked, "{qry_contract_bal.dated} >= Date (" & Year(Dt_From.Value) & "," & Month(Dt_From.Value) & "," & DateAndTime.Day(Dt_From.Value) & ") and ", "") & _
                IIf(Dt_To.Checked, "{qry_contract_bal.dated} <= Date (" & Year(Dt_To.Value) & "," & Month(Dt_To.Value) & "," & DateAndTime.Day(Dt_To.Value) & ") and ", "") & _
                IIf(SlcMultiCombo_Customer.MyId = "", "", "{qry_contract_bal.party_id} = " & SlcMultiCombo_Customer.MyId & " and  ") & _
                "{qry_contract_bal.fiscalyear_id} = " & Cmb_FiscalYear.SelectedValue & " and  " & _
                "{qry_contract_bal.company_id} = " & Cmb_Companies.SelectedValue & " and  " & _
                "{qry_contract_bal.vouchertype_id} in [" & baseTrans_VoucherType_Id & "] and  " & _
                IIf(Txt_Remarks.Text = "", "", "UCASE({qry_contract_bal.remarks}) like '*" & UCase(Replace(Txt_Remarks.Text, "'", "''")) & "*' and  ") & _
                "True"
        MakeCriteria = str

    End Function

    ''' <summary>
    ''' Prepares the combos and date range, then loads the voucher type settings. It must run before
    ''' any report button is used.
    ''' </summary>
    Private Sub rpt_VoucherRegister_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        ' When the session is bound to one fiscal year, the combo is locked to it. Otherwise the
        ' global default is preselected and can still be changed.
        If FiscalYear_Bounded = 1 Then
            Cmb_FiscalYear.Enabled = False
            ShowComboText(Cmb_FiscalYear, FiscalYear_id)
        Else
            ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        End If
        If Company_Bounded = 1 Then
            Cmb_Companies.Enabled = False
            ShowComboText(Cmb_Companies, Company_Id)
        Else
            ShowComboText(Cmb_Companies, Global_CompanyId)
        End If
        ' Starts the date range at the selected fiscal year's bounds. The query needs a numeric id
        ' because it is concatenated into the SQL.
        If IsNumeric(Cmb_FiscalYear.SelectedValue) Then
            Dim command As MySqlCommand
            command = New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
            Dt_From.Value = (command.ExecuteScalar)

            command = New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
            Dt_To.Value = (command.ExecuteScalar)
        End If
        ' Today plus one day minus one second gives 23:59:59 today. This replaces the fiscal year
        ' end that was just loaded.
        Dt_To.Value = DateAdd(DateInterval.Second, -1, (DateAdd(DateInterval.Day, 1, Date.Today)))

        Setup_VoucherType()
    End Sub


    ''' <summary>
    ''' Reads the settings row for the chosen company, fiscal year and Me.Tag voucher type into the
    ''' form fields, and fills the setup grid when the user holds the Setup right.
    ''' </summary>
    Private Sub Setup_VoucherType()
        If Not Me.Created Then Exit Sub
        ' Both ids are concatenated into the SQL below, so non-numeric values end the method
        ' before any query runs.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Companies.SelectedValue) Then Exit Sub

        Dim command As MySqlCommand
        Dim str As String

        Dim realcount As Integer
        ' ifnull turns a null right into 0. When no row matches, ExecuteScalar gives Nothing,
        ' which VB converts to 0 for an Integer. So 0 means no Setup right in either case.
        command = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        command.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        realcount = command.ExecuteScalar
        If realcount = 0 Then
            Tb_Setup.Visible = False
        Else
            Dim xrdr As DataSet
            ' Fetches the settings row that the grid displays and edits.
            str = "select * from vouchertype_reports where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")"
            xrdr = MyDataSet(str, "vouchertype_trans")
            Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Grd_Setup, "Value", True, 0)
            Dim rcn_Cols As DataSet
            ' DESCRIBE returns one row per table column with its name in "Field". This gives the
            ' grid one row per settings column, whether or not a settings row exists.
            rcn_Cols = MyDataSet("DESCRIBE  vouchertype_reports", "vouchertype_reports")

            Dim i As Integer
            Dim str1 As String
            Dim configDataRow As DataRow
            For i = 0 To rcn_Cols.Tables(0).Rows.Count - 1
                configDataRow = rcn_Cols.Tables(0).Rows(i)
                str1 = ""
                ' Without a settings row, every value shows as blank. With several rows, only the
                ' first is shown.
                If xrdr.Tables(0).Rows.Count > 0 Then
                    Dim dr As DataRow
                    dr = xrdr.Tables(0).Rows(0)
                    str1 = dr.Item(configDataRow.Item("Field"))
                End If
                Grd_Setup.Rows.Add(configDataRow.Item("Field"), str1)
                configDataRow = Nothing
            Next
            Set_GridColumnAutoSizeMode(Grd_Setup)
            Grd_Setup.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Grd_Setup.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Grd_Setup.RowHeadersVisible = False
        End If

        ' Runs whether or not the user has the Setup right, because the report fields below are
        ' needed for printing too.
        Dim cmd_trans As MySqlCommand = New MySqlCommand("select * from vouchertype_reports where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", conn)
        Dim dstrans_Detail As New DataSet
        Dim dadtrans_Detail As New MySqlDataAdapter
        dadtrans_Detail.SelectCommand = cmd_trans
        dadtrans_Detail.Fill(dstrans_Detail, "vouchertype_reports")
        Dim drdetail As DataRow
        Dim i3 As Integer
        ' If several rows match, the last one's values win. With no rows, the fields keep whatever
        ' values they already held.
        For i3 = 0 To dstrans_Detail.Tables(0).Rows.Count - 1
            drdetail = dstrans_Detail.Tables(0).Rows(i3)
            baseTrans_VoucherType_Id = drdetail.Item("baseTrans_VoucherType_Id")
            PrintType1_Id = drdetail.Item("PrintType1_Id")
            PrintType2_Id = drdetail.Item("PrintType2_Id")
            PrintType3_Id = drdetail.Item("PrintType3_Id")
            PrintText1 = drdetail.Item("PrintText1")
            drdetail = Nothing
        Next

        ' A zero print type hides its button. The buttons are set even when no settings row
        ' exists.
        Cmd_BalanceSummary.Visible = IIf(PrintType1_Id = 0, False, True)
        Cmd_BalanceDetail_Invoice.Visible = IIf(PrintType2_Id = 0, False, True)
        Cmd_BalanceDetail_Item.Visible = IIf(PrintType3_Id = 0, False, True)

        ' With no settings row there is nothing to report on, so the filter panel is hidden and
        ' the party list is not built.
        If dstrans_Detail.Tables(0).Rows.Count = 0 Then
            Panel_Main.Visible = False
            Exit Sub
        Else
            Panel_Main.Visible = True
        End If

        ' baseTrans_VoucherType_Id is spliced unquoted into the IN list, so it must be a
        ' comma-separated list of ids.
        Dim dsTrans_Category As DataSet = MyDataSet("select * from vouchertype_contract where " _
                               & "vouchertype_id in (" & baseTrans_VoucherType_Id & ") and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Companies.SelectedValue, "vouchertype_contract")
        If dsTrans_Category.Tables(0).Rows.Count > 0 Then
            Dim i4 As Integer
            Party_VoucherTypeId = ""
            For i4 = 0 To dsTrans_Category.Tables(0).Rows.Count - 1
                ' Rows holding 7 and 9 give "7,9". The separator is skipped only for the first
                ' row.
                Party_VoucherTypeId = Party_VoucherTypeId & IIf(i4 = 0, "", ",") & dsTrans_Category.Tables(0).Rows(i4).Item("Party_VoucherTypeId")
            Next
        End If
    End Sub

    ''' <summary>
    ''' Reloads the list on every dropdown so that newly added companies appear.
    ''' </summary>
    Private Sub Cmb_Companies_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Companies.DropDown
        FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub

    ''' <summary>
    ''' Reloads the list on every dropdown so that newly added fiscal years appear.
    ''' </summary>
    Private Sub Cmb_FiscalYear_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.DropDown
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub

    ''' <summary>
    ''' Shared click handler for the three report buttons. It checks the Print right, picks the
    ''' report by button name and opens it in the shared preview form.
    ''' </summary>
    Private Sub Generate_Report(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_BalanceSummary.Click, Cmd_BalanceDetail_Invoice.Click, Cmd_BalanceDetail_Item.Click
        Dim command As MySqlCommand
        Dim realcount As Integer
        command = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        command.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        realcount = command.ExecuteScalar
        If realcount = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If


        ' sender is late-bound, and the button stays disabled while the report is built. Both the
        ' early exit and the normal end enable it again.
        sender.Enabled = False

        Dim rpt As Object = Nothing
        ' The formula is set before a report is chosen, so it is the same for all three report
        ' types.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = MakeCriteria()

        ' The name of the clicked button selects the report class. A report is created only when
        ' the matching print type is exactly 1.
        Select Case sender.name
            Case "Cmd_BalanceSummary"
                If PrintType1_Id = 1 Then
                    rpt = New Dsr_PurchaseContract_BalanceSummary
                End If
            Case "Cmd_BalanceDetail_Invoice"
                If PrintType2_Id = 1 Then
                    rpt = New Dsr_PurchaseContract_BalanceDetail_Invoice
                End If
            Case "Cmd_BalanceDetail_Item"
                If PrintType3_Id = 1 Then
                    rpt = New Dsr_PurchaseContract_BalanceDetail_Item
                End If
        End Select

        If rpt Is Nothing Then
            sender.Enabled = True
            Exit Sub
        End If
        ' Each report class must contain a text object named Txt_Heading1. The heading is the form
        ' caption plus the button text with & mnemonics removed, so "&Summary" becomes "Summary".
        Dim txtHeading1 As CrystalDecisions.CrystalReports.Engine.TextObject = rpt.ReportDefinition.ReportObjects.Item("Txt_Heading1")
        txtHeading1.Text = Text & " - " & Replace(sender.text, "&", "")
        Dim str As String
        str = ""
        ' Builds a readable summary of the active filters, one CR LF-prefixed line per filter that
        ' has a value.
        str = str & IIf(Txt_InvFrom.Text = "", "", vbCr & Chr(10) & "From # " & Txt_InvFrom.Text) & _
        IIf(Txt_InvTo.Text = "", "", vbCr & Chr(10) & "To # " & Txt_InvTo.Text)

        str = str & IIf(Not Dt_From.Checked, "", vbCr & Chr(10) & "From date: " & Dt_From.Text) & _
                IIf(Not Dt_To.Checked, "", vbCr & Chr(10) & "To Date: " & Dt_To.Text)
        str = str & IIf(SlcMultiCombo_Customer.MyText = "", "", vbCr & Chr(10) & "Party: " & SlcMultiCombo_Customer.MyText & "(" & SlcMultiCombo_Customer.MyId & ")")
        str = str & IIf(Txt_Remarks.Text = "", "", vbCr & Chr(10) & "Remarks: " & Txt_Remarks.Text)
        Dim paramFields As CrystalDecisions.Shared.ParameterFields
        paramFields = New CrystalDecisions.Shared.ParameterFields()
        Dim paramField As CrystalDecisions.Shared.ParameterField
        paramField = New CrystalDecisions.Shared.ParameterField()
        Dim paramDiscreteValue As CrystalDecisions.Shared.ParameterDiscreteValue
        paramDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()

        ' The report must declare a parameter named CriteriaText to receive the filter summary.
        paramField.ParameterFieldName = "CriteriaText"
        paramDiscreteValue.Value = Trim(str)
        paramField.CurrentValues.Add(paramDiscreteValue)
        paramFields.Add(paramField)
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = paramFields

        ' The report and its parameters are attached to the shared preview form, which is then
        ' shown as an MDI child of the main window.
        Frm_PrintPreview.rpt_Viewer.ReportSource = rpt
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
        sender.Enabled = True
    End Sub

    ''' <summary>
    ''' Closes the form straight away when the user lacks the Open right for this voucher type.
    ''' Otherwise it sets the menu button caption and places the window.
    ''' </summary>
    Private Sub rpt_VoucherRegister_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Dim command As MySqlCommand
        Dim realcount As Integer
        command = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        command.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        realcount = command.ExecuteScalar

        If realcount = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Me.Dispose()
            Exit Sub
        End If

        Lbl_FormCaption.Text = Text
        ' Keeps this form's menu button caption in step with the current state of the main
        ' window's menu.
        If mdiMain.TableLayoutPanel1.Visible = True Then
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Cmd_ShowMenu.Text = "Show &Menu"
        End If
        ' Either cascades all MDI children or fills the main client area, less 7 pixels on each
        ' dimension.
        If AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            Me.Left = 0
            Me.Top = 0
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height - 7
        End If
    End Sub

    ''' <summary>
    ''' Loads customers for the selected company and fiscal year whose names contain the typed text.
    ''' They are restricted to the party voucher types found by Setup_VoucherType.
    ''' </summary>
    Private Sub SlcMultiCombo_Customer_Dropdown() Handles SlcMultiCombo_Customer.Dropdown
        Dim command As MySqlCommand = New MySqlCommand("SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' " & _
            "FROM            customers LEFT OUTER JOIN letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id WHERE  customers.companies_id=@companies_id and customers.fiscalyear_id=@fiscalyear_id and customers.Customer_name like CONCAT('%', @customer_name, '%') and customers.vouchertype_id in (" & Party_VoucherTypeId & ") ", conn)
        command.Parameters.AddWithValue("@companies_id", Cmb_Companies.SelectedValue)
        command.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        command.Parameters.AddWithValue("@customer_name", SlcMultiCombo_Customer.MyText)
        Dim dtCustomers As New DataTable
        Dim daCustomers As New MySqlDataAdapter
        daCustomers.SelectCommand = command
        daCustomers.Fill(dtCustomers)
        SlcMultiCombo_Customer.Table = dtCustomers
        SlcMultiCombo_Customer.DisplayMember = "id"
        SlcMultiCombo_Customer.ColumnsToDisplay = {"Id", "Name", "Contact", "Address", "Head", "Cust Type", "Hid"}
    End Sub

    ''' <summary>
    ''' Shows or hides the side menu by setting a 230-pixel left padding on the main window, then
    ''' updates the menu button caption on every open form.
    ''' </summary>
    Private Sub Cmd_ShowMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        If Not mdiMain.TableLayoutPanel1.Visible Then
            Dim PC As Padding
            PC = New Padding
            PC.Left = 230
            mdiMain.Padding = PC
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim PC As Padding
            PC = New Padding
            PC.Left = 0
            mdiMain.Padding = PC
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Looks only at each form's direct child controls and renames the first one with the given
    ''' name. Every form that has such a control is re-laid out, and the main form itself is
    ''' skipped.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        For Each frm As Form In My.Application.OpenForms
            If (UCase(frm.Name) <> "MDIMAIN") Then
                For Each ctl As Control In frm.Controls
                    If ctl.Name = ControlName Then
                        ctl.Text = NewText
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
        Next
    End Sub

    Private Sub tb_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        ' A count of 2 means only the main window and this form are open, so the side menu is
        ' restored before the last child closes.
        If My.Application.OpenForms.Count = 2 Then
            Dim PC As Padding
            PC = New Padding
            PC.Left = 230
            mdiMain.Padding = PC
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Each click moves DateCase one step through 0, 1, 2, 3 and back to 0, then applies the
    ''' matching preset.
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
    ''' Sets both pickers for the current DateCase: 0 is today, 1 is this month, 2 is this calendar
    ''' year and 3 is the global fiscal year. Each end value is set to 23:59:59.
    ''' </summary>
    Private Sub ToggleDateCase()
        Select Case DateCase
            Case 0
                Dt_From.Value = Date.Today
                Dt_To.Value = DateAdd(DateInterval.Second, -1, (DateAdd(DateInterval.Day, 1, Date.Today)))
            Case 1
                Dt_From.Value = GetFirstDayOfMonth(Date.Today)
                ' A date string with " 23:59:59" appended is assigned to Value, which relies on
                ' VB's implicit string-to-date conversion.
                Dt_To.Value = GetLastDayOfMonth(Date.Today) & " 23:59:59"
            Case 2
                Dt_From.Value = New Date(Date.Now.Year, 1, 1)
                Dt_To.Value = New Date(Date.Now.Year, 12, 31) & " 23:59:59"
            Case 3
                ' Case 3 uses the global fiscal year, not the year selected in the combo.
                If IsNumeric(Global_FiscalYearId) Then
                    Dim xCmd = New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=" & Global_FiscalYearId, conn)
                    Dim yCmd = New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=" & Global_FiscalYearId, conn)
                    Dt_From.Value = Date.Parse(xCmd.ExecuteScalar).ToString("MMM dd, yyyy")
                    Dt_To.Value = Date.Parse(yCmd.ExecuteScalar).ToString("MMM dd, yyyy") & " 23:59:59"
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Places the setup panel over the main panel at the same position and size, then swaps which
    ''' of the two is visible.
    ''' </summary>
    Private Sub Tb_Setup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Setup.Click
        Panel_Setup.Location = Panel_Main.Location
        Panel_Setup.Size = Panel_Main.Size
        Panel_Main.Visible = Not Panel_Main.Visible
        Panel_Setup.Visible = Not Panel_Setup.Visible


    End Sub

    ''' <summary>
    ''' Prompts for a new value in the current grid row and writes it to that settings column. The
    ''' column name comes from the row's first cell.
    ''' </summary>
    Private Sub Grd_Setup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Setup.DoubleClick
        Dim retVal As String

        retVal = InputBox(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value, "Edit Setup", Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value)
        ' In VB, an empty string equals Nothing, so Cancel or an empty entry leaves both the grid
        ' and the database unchanged.
        If retVal <> Nothing Then
            Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = retVal
            ' The value goes in as a parameter. The fields used for printing are not reloaded
            ' here, so they keep their old values until Setup_VoucherType runs again.
            Dim command As MySqlCommand = New MySqlCommand("update vouchertype_reports set " & Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value & "=@value where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", conn)
            command.Parameters.AddWithValue("@value", retVal)

            command.ExecuteNonQuery()

        End If
    End Sub


End Class
