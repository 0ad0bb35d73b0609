' Builds a battery claim gain/loss report inside the MDI shell, using the company, fiscal year,
' invoice range, date range and customer chosen on the form. On load the combos are filled and
' Setup_VoucherType reads the setup row of vouchertype_report_battclaim_gainloss for the selected
' company, fiscal year and the form's Tag into class fields of voucher type ids. Generate_Report
' checks Print rights and calls Generate_Claim_GainLoss. That routine refills the current user's
' rows in tmp_claim_gainloss from those ids. The Crystal report, filtered to that user, then goes
' to the shared preview form. The fields stay at 0 until Setup_VoucherType has read a setup row,
' so it must run before printing.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Public Class rpt_PnL_Battery
    ''' <summary>
    ''' Kept as a String from the setup row and passed through Val when spliced into the
    ''' base-transaction insert, so a non-numeric value becomes 0.
    ''' </summary>
    Dim baseTrans_VoucherType_Id As String
    ''' <summary>
    ''' Picks the report layout: 0 hides the print button in Setup_VoucherType, and Generate_Report
    ''' builds a report only for the value 1.
    ''' </summary>
    Dim PrintType1_Id As Integer
    Dim PrintType2_Id As Integer
    ''' <summary>
    ''' Quick date-range preset index cycled 0 to 3 by the date label clicks and applied by
    ''' ToggleDateCase.
    ''' </summary>
    Dim DateCase As Integer

    ''' <summary>
    ''' Voucher type ids read from the setup row; Generate_Claim_GainLoss uses each one to pick
    ''' which saletax_m documents fill one group of columns in tmp_claim_gainloss.
    ''' </summary>
    Dim PaymentOfClaimToCust_VoucherTypeId As Integer
    Dim IssueOfClaimBattToCust_VoucherTypeId As Integer
    Dim IssueOfClaimBattToVendor_VoucherTypeId As Integer
    Dim ApprovalOfClaimFromVendor_VoucherTypeId As Integer
    Dim ReceiptOfClaimBattFromVendor_VoucherTypeId As Integer
    ''' <summary>
    ''' Restricts the customer lookup list to customers whose vouchertype_id matches this value.
    ''' </summary>
    Dim Party_VoucherTypeId As Integer

    ''' <summary>
    ''' Rejection voucher types: customer rejections are matched on the claim line, vendor
    ''' rejections on the line issued to the vendor.
    ''' </summary>
    Dim RejectCust_VoucherTypeId As Integer
    Dim RejectVendor_VoucherTypeId As Integer

    Private Sub rpt_VoucherRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        ' When the session is bound to a fiscal year or company, the combo is locked to the
        ' session's id; otherwise it only defaults to the global id.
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
        ' The date pickers start at the selected fiscal year's bounds, read with two scalar
        ' queries.
        If IsNumeric(Cmb_FiscalYear.SelectedValue) Then
            Dim cmd As New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
            Dt_From.Value = cmd.ExecuteScalar
            cmd = New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
            Dt_To.Value = cmd.ExecuteScalar
        End If
        ' Adding one day to today's midnight and subtracting one second gives the last second of
        ' today, so Dt_To becomes today at 23:59:59 whatever was read above.
        Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))

        ' Runs after both combos have a selection, because Setup_VoucherType exits unless both
        ' selected values are numeric.
        Setup_VoucherType()
    End Sub
    Private Sub Setup_VoucherType()
        ' Exits while the form is not yet created or either combo lacks a numeric id, leaving the
        ' voucher type fields as they were.
        If Not Me.Created Then Exit Sub
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Companies.SelectedValue) Then Exit Sub

        ' Looks up the user's 'Setup' right on the voucher type held in Me.Tag. With no matching
        ' row ExecuteScalar returns Nothing, which becomes 0 in the Integer and hides the setup
        ' button.
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim ii As Integer = cmd.ExecuteScalar

        If ii = 0 Then
            Tb_Setup.Visible = False
        Else
            ' The setup row for this company, fiscal year and voucher type supplies the values
            ' shown in the grid.
            Dim ds As DataSet = MyDataSet("select * from vouchertype_report_battclaim_gainloss where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", "vouchertype_trans")

            Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Grd_Setup, "Value", True, 0)

            ' DESCRIBE returns one row per table column, with its name in "Field". So the grid
            ' lists every setup column, even when no setup row exists, and then shows empty
            ' values.
            Dim dt As DataSet = MyDataSet("DESCRIBE  vouchertype_report_battclaim_gainloss", "vouchertype_report_battclaim_gainloss")
            Dim gg As DataRow
            Dim vv As String
            For j As Integer = 0 To dt.Tables(0).Rows.Count - 1
                gg = dt.Tables(0).Rows(j)
                vv = ""
                If ds.Tables(0).Rows.Count > 0 Then vv = ds.Tables(0).Rows(0).Item(gg.Item("Field"))
                Grd_Setup.Rows.Add(gg.Item("Field"), vv)
                gg = Nothing
            Next

            Set_GridColumnAutoSizeMode(Grd_Setup)
            Grd_Setup.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Grd_Setup.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Grd_Setup.RowHeadersVisible = False
        End If

        ' Reads the same setup row again, this time into the fields, for every user whatever their
        ' Setup right. When several rows match, the loop leaves the last row's values.
        cmd = New MySqlCommand("select * from vouchertype_report_battclaim_gainloss where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & Me.Tag & ")", conn)
        Dim ds1 As New DataSet
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(ds1, "vouchertype_report_battclaim_gainloss")
        Dim row As DataRow
        For b As Integer = 0 To ds1.Tables(0).Rows.Count - 1
            row = ds1.Tables(0).Rows(b)
            baseTrans_VoucherType_Id = row.Item("baseTrans_VoucherType_Id")
            PaymentOfClaimToCust_VoucherTypeId = row.Item("PaymentOfClaimToCust_VoucherTypeId")
            IssueOfClaimBattToCust_VoucherTypeId = row.Item("IssueOfClaimBattToCust_VoucherTypeId")
            IssueOfClaimBattToVendor_VoucherTypeId = row.Item("IssueOfClaimBattToVendor_VoucherTypeId")
            ApprovalOfClaimFromVendor_VoucherTypeId = row.Item("ApprovalOfClaimFromVendor_VoucherTypeId")
            ReceiptOfClaimBattFromVendor_VoucherTypeId = row.Item("ReceiptOfClaimBattFromVendor_VoucherTypeId")

            PrintType1_Id = row.Item("PrintType1_Id")
            PrintType2_Id = row.Item("PrintType2_Id")

            Party_VoucherTypeId = row.Item("Party_VoucherTypeId")

            RejectCust_VoucherTypeId = row.Item("RejectCust_VoucherTypeId")
            RejectVendor_VoucherTypeId = row.Item("RejectVendor_VoucherTypeId")
            row = Nothing
        Next


        ' The print button is hidden while PrintType1_Id is 0, which is also its value when no
        ' setup row was read.
        Cmd_General.Visible = IIf(PrintType1_Id = 0, False, True)
        ' With no setup row the main criteria panel is hidden, so nothing can be printed until the
        ' setup is saved.
        If ds1.Tables(0).Rows.Count = 0 Then
            Panel_Main.Visible = False
        Else
            Panel_Main.Visible = True

        End If

    End Sub
    ''' <summary>
    ''' Reloads the list on each drop-down and clears the selection, so changes to the companies
    ''' table show up without reopening the form.
    ''' </summary>
    Private Sub Cmb_Companies_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Companies.DropDown
        FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
        Cmb_Companies.SelectedIndex = -1
    End Sub

    Private Sub Cmb_FiscalYear_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.DropDown
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        Cmb_FiscalYear.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' Checks the user's 'Print' right on this voucher type; without it the method stops before any
    ''' temp rows are rebuilt.
    ''' </summary>
    Private Sub Generate_Report(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_General.Click
        Dim Cmd As MySqlCommand = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        Cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim ii As Integer = Cmd.ExecuteScalar
        If ii = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Exit Sub
        ' The clicked button stays disabled while the temp table is rebuilt and the preview opens,
        ' which stops a second click from starting another rebuild.
        sender.Enabled = False
        Dim myreport As Object = Nothing
        ' sender.name is resolved late-bound. With any PrintType1_Id other than 1, myreport stays
        ' Nothing and the preview gets no report source.
        Select Case sender.name
            Case "Cmd_General"
                Select Case PrintType1_Id
                    Case 1
                        Generate_Claim_GainLoss()
                        myreport = New Dsr_PnL_Battery_General
                        ' Generate_Claim_GainLoss has just rebuilt this user's rows, and the
                        ' selection formula keeps rows of other users out of the report.
                        Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_claim_gainloss.user_id}=" & CurrentUser_Id
                End Select
        End Select
        ' Each criterion is added with a leading line break only when it is set, and Trim removes
        ' the first break. For example, invoice From "5" with everything else empty gives "From #
        ' 5".
        Dim CrystalRepPara As String = ""
        CrystalRepPara = CrystalRepPara & IIf(Txt_InvFrom.Text = "", "", vbCrLf & "From # " & Txt_InvFrom.Text) & IIf(Txt_InvTo.Text = "", "", vbCrLf & "To # " & Txt_InvTo.Text)
        CrystalRepPara = CrystalRepPara & IIf(Not Dt_From.Checked, "", vbCrLf & "From date: " & Dt_From.Text) & IIf(Not Dt_To.Checked, "", vbCrLf & "To Date: " & Dt_To.Text)

        CrystalRepPara = CrystalRepPara & IIf(SlcMultiCombo_Customer.MyText = "", "", vbCrLf & "Party: " & SlcMultiCombo_Customer.MyText & "(" & SlcMultiCombo_Customer.MyId & ")")

        ' The criteria text goes to the report through its discrete parameter named CriteriaText.
        Dim p As New CrystalDecisions.Shared.ParameterFields
        Dim f1 As New CrystalDecisions.Shared.ParameterField
        Dim v1 As New CrystalDecisions.Shared.ParameterDiscreteValue
        f1.ParameterFieldName = "CriteriaText"
        v1.Value = Trim(CrystalRepPara)
        f1.CurrentValues.Add(v1)
        p.Add(f1)
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = p
        Frm_PrintPreview.rpt_Viewer.ReportSource = myreport

        ' The preview is shown as a child of the MDI main form.
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
        sender.Enabled = True
    End Sub

    ''' <summary>
    ''' Checks the 'Open' right when the form is first shown; without it the form is disposed at
    ''' once.
    ''' </summary>
    Private Sub rpt_VoucherRegister_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Dim Cmd As MySqlCommand = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        Cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim ii As Integer = Cmd.ExecuteScalar
        If ii = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Me.Dispose() : Exit Sub
        Lbl_FormCaption.Text = Me.Text
        ' The button caption follows the current visibility of the main menu panel.
        If mdiMain.TableLayoutPanel1.Visible = True Then Cmd_ShowMenu.Text = "Hide &Menu" Else Cmd_ShowMenu.Text = "Show &Menu"
        ' With auto-cascade off, the form fills the MDI client area less 7 pixels in each
        ' direction.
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
    ''' Fills the customer picker for the selected company and fiscal year, limited to the party
    ''' voucher type from the setup row; it does nothing until both combos hold numeric ids.
    ''' </summary>
    Private Sub SlcMultiCombo_Customer_Dropdown() Handles SlcMultiCombo_Customer.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Companies.SelectedValue) Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' FROM            customers LEFT OUTER JOIN letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id WHERE  customers.companies_id=" & Cmb_Companies.SelectedValue & " and customers.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and customers.Customer_name like @customer_name and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " _
                                    , conn)
        ' The typed text is wrapped in wildcards after single quotes are removed, so "O'Neil"
        ' searches for "%ONeil%".
        cmd.Parameters.AddWithValue("@customer_name", "%" & Replace(SlcMultiCombo_Customer.MyText, "'", "") & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_Customer.Table = dt
        ' The picker shows the Id column as its display value, and Generate_Report reads MyId and
        ' MyText from it.
        SlcMultiCombo_Customer.DisplayMember = "id"
        SlcMultiCombo_Customer.ColumnsToDisplay = New String() {"Id", "Name", "Contact", "Address", "Head", "Cust Type", "Hid"}

    End Sub

    ''' <summary>
    ''' A left padding of 230 on the MDI form makes room for the menu panel; setting it to 0 gives
    ''' that space back when the panel is hidden.
    ''' </summary>
    Private Sub Cmd_ShowMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        If mdiMain.TableLayoutPanel1.Visible = False Then
            Dim myPadding As Padding = New Padding
            myPadding.Left = 230
            mdiMain.Padding = myPadding
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim myPadding As Padding = New Padding
            myPadding.Left = 0
            mdiMain.Padding = myPadding
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Only each form's top-level Controls collection is searched, so a matching control inside a
    ''' container is not renamed. The MDI form itself is skipped by its upper-cased name.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        Dim FRM As Form
        Dim CTRL As Control
        For Each FRM In My.Application.OpenForms
            If UCase(FRM.Name) <> "MDIMAIN" Then
                For Each CTRL In FRM.Controls
                    If CTRL.Name = ControlName Then
                        CTRL.Text = NewText
                        ' After a caption changes, the form is cascaded or stretched again to
                        ' match the new padding of the MDI client area.
                        If AutoCascadeWindow = 1 Then mdiMain.LayoutMdi(MdiLayout.Cascade) Else FRM.Left = 0 : FRM.Top = 0 : FRM.Width = mdiMain.DisplayRectangle.Width - 7 : FRM.Height = mdiMain.DisplayRectangle.Height - 7
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub

    Private Sub tb_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        ' A count of 2 means this form and one other are open; the menu panel and its 230 padding
        ' are then restored before this form is disposed.
        If My.Application.OpenForms.Count = 2 Then
            Dim myPadding As Padding = New Padding
            myPadding.Left = 230
            mdiMain.Padding = myPadding
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub


    ''' <summary>
    ''' Each click moves the preset one step: 0 today, 1 this month, 2 this calendar year, 3 the
    ''' global fiscal year, then back to 0.
    ''' </summary>
    Private Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click, Label9.Click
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
    ''' Each preset sets both pickers, with the end at 23:59:59 so that records from the whole last
    ''' day fall inside the range.
    ''' </summary>
    Private Sub ToggleDateCase()
        Select Case DateCase
            Case 0
                Dt_From.Value = Today
                Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
            Case 1
                Dt_From.Value = GetFirstDayOfMonth(Today)
                ' The date and " 23:59:59" are joined as a string, and the result is converted
                ' back to a Date when assigned to Value.
                Dt_To.Value = GetLastDayOfMonth(Today) & " 23:59:59"
            Case 2
                Dt_From.Value = New Date(DateTime.Now.Year, 1, 1)
                Dt_To.Value = New Date(DateTime.Now.Year, 12, 31) & " 23:59:59"
            Case 3
                ' The fiscal year preset uses the global fiscal year id, not the one selected in
                ' the combo.
                If IsNumeric(Global_FiscalYearId) Then
                    Dim cmd1 As New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=" & Global_FiscalYearId, conn)
                    Dim cmd2 As New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=" & Global_FiscalYearId, conn)
                    ' The scalar is parsed, formatted as text, then converted back when assigned,
                    ' so only the date part is kept before 23:59:59 is added.
                    Dt_From.Value = DateTime.Parse(cmd1.ExecuteScalar).ToString("MMM dd, yyyy")
                    Dt_To.Value = DateTime.Parse(cmd2.ExecuteScalar).ToString("MMM dd, yyyy") & " 23:59:59"
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The setup panel is placed over the main panel with the same location and size. Toggling both
    ''' keeps exactly one of them visible, given they start opposite.
    ''' </summary>
    Private Sub Tb_Setup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Setup.Click
        Panel_Setup.Location = Panel_Main.Location
        Panel_Setup.Size = Panel_Main.Size
        Panel_Main.Visible = Not Panel_Main.Visible
        Panel_Setup.Visible = Not Panel_Setup.Visible
    End Sub

    Private Sub Grd_Setup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Setup.DoubleClick
        ' The prompt shows the column name, and the default is the current value.
        Dim ss As String = InputBox(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value, "Edit Setup", Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value)
        ' InputBox returns an empty string on Cancel, and that equals Nothing, so an empty value
        ' can never be saved this way.
        If ss = Nothing Then Exit Sub
        Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = ss

        ' The column name from the grid is placed into the SET clause, while the new value goes in
        ' as a parameter. The update only changes a row that already exists for this company,
        ' fiscal year and Tag.
        Dim cmd As New MySqlCommand("update vouchertype_report_battclaim_gainloss set " & Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value & "=@value where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", conn)
        cmd.Parameters.AddWithValue("@value", ss)
        cmd.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Rebuilds this user's rows in tmp_claim_gainloss. One insert of claim lines is followed by
    ''' updates that attach each later document found through saletax_d.DcD_id. The vendor-issue
    ''' update must run before the approval, receipt and vendor-reject updates, which match on
    ''' claimissuetovendord_id.
    ''' </summary>
    Private Sub Generate_Claim_GainLoss()
        ' Deleting the user's old rows first keeps repeated runs from adding duplicate lines; rows
        ' of other users are left alone.
        ExecuteQuery("delete from tmp_claim_gainloss where user_id=" & CurrentUser_Id)

        ' An invoice bound is skipped when empty or "0". An unchecked date picker becomes the
        ' fixed bound 1901-01-01 or 2999-12-31 23:59:59. The customer filter applies only when
        ' MyId is neither empty nor "0". For example, From "10", To empty, both dates unchecked
        ' and no customer give a display_id of at least 10 and the wide date range.
        Dim CriteriaCondForBaseTrans As String = IIf(Txt_InvFrom.Text = "0" Or Txt_InvFrom.Text = "", "", " and saletax_m.display_id >=" & Val(Txt_InvFrom.Text)) & IIf(Txt_InvTo.Text = "0" Or Txt_InvTo.Text = "", "", " and saletax_m.display_id <=" & Val(Txt_InvTo.Text)) & " and saletax_m.dated between '" & IIf(Not Dt_From.Checked, MySqlDateTime("1901-01-01"), MySqlDateTime(Dt_From.Value)) & "' and '" & IIf(Not Dt_To.Checked, MySqlDateTime("2999-12-31 23:59:59"), MySqlDateTime(Dt_To.Value)) & "'" & IIf(SlcMultiCombo_Customer.MyId = "" Or SlcMultiCombo_Customer.MyId = "0", "", " and customer_id=" & Val(SlcMultiCombo_Customer.MyId))

        ' Adds one row per detail line of the base voucher type. The quantity is turned into base
        ' units as qty times unit_equalto; for example, qty 2 with unit_equalto 12 stores 24.
        ExecuteQuery("insert into tmp_claim_gainloss (user_id,claimd_id,claim_displayid,claim_dated,claim_party_id,claimd_item_id,claimd_qty)" _
        & "select " & CurrentUser_Id & ",saletax_d.saletaxd_id " _
        & ",saletax_m.display_id " _
        & ",saletax_m.dated " _
        & ",saletax_m.customer_id " _
        & ",saletax_d.item_id " _
        & ",saletax_d.qty*saletax_d.unit_equalto " _
        & " from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id " _
        & " where saletax_m.vouchertype_id= " & Val(baseTrans_VoucherType_Id) & CriteriaCondForBaseTrans)

        ' A payment line is linked when its DcD_id equals the claim line id. Each scalar subquery
        ' gives NULL when nothing matches, and MySQL raises an error if it finds more than one
        ' row. The rate is brought to base units; for example, rate 240 with rate_unitequalto 12
        ' gives 20.
        ExecuteQuery("update tmp_claim_gainloss " _
        & "set claimpaymentd_id=(select saletax_d.saletaxd_id from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & PaymentOfClaimToCust_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimd_id)" _
        & ",claimpayment_displayid=(select saletax_m.display_id from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & PaymentOfClaimToCust_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimd_id)" _
        & ",claimpayment_dated=(select saletax_m.dated from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & PaymentOfClaimToCust_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimd_id)" _
        & ",claimpayment_qty=(select saletax_d.qty*saletax_d.unit_equalto from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & PaymentOfClaimToCust_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimd_id)" _
        & ",claimpayment_rate=(select saletax_d.rate/saletax_d.rate_unitequalto from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & PaymentOfClaimToCust_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimd_id)" _
        & ",claimpayment_amount=(select saletax_d.amount from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & PaymentOfClaimToCust_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimd_id) where user_id=" & CurrentUser_Id)

        ' Issue lines to the customer are matched the same way. Their amount is cost times base
        ' quantity; for example, cost 50 on qty 2 of unit_equalto 12 gives 1200.
        ExecuteQuery("update tmp_claim_gainloss " _
        & "set claimissued_id=(select saletax_d.saletaxd_id from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & IssueOfClaimBattToCust_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimd_id)" _
        & ",claimissue_displayid=(select saletax_m.display_id from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & IssueOfClaimBattToCust_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimd_id)" _
        & ",claimissue_dated=(select saletax_m.dated from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & IssueOfClaimBattToCust_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimd_id)" _
        & ",claimissue_qty=(select saletax_d.qty*saletax_d.unit_equalto from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & IssueOfClaimBattToCust_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimd_id)" _
        & ",claimissue_cost=(select saletax_d.cost from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & IssueOfClaimBattToCust_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimd_id)" _
        & ",claimissue_amount=(select saletax_d.cost*saletax_d.qty*saletax_d.unit_equalto from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & IssueOfClaimBattToCust_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimd_id) where user_id=" & CurrentUser_Id)

        ' Here each subquery has limit 1, so when several vendor-issue lines point at one claim
        ' line, the first row the server returns is used.
        ExecuteQuery("update tmp_claim_gainloss " _
        & "set claimissuetovendord_id=(select saletax_d.saletaxd_id from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & IssueOfClaimBattToVendor_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimd_id limit 1)" _
        & ",claimissuetovendor_displayid=(select saletax_m.display_id from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & IssueOfClaimBattToVendor_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimd_id limit 1)" _
        & ",claimissuetovendor_dated=(select saletax_m.dated from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & IssueOfClaimBattToVendor_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimd_id limit 1)" _
        & ",claimissuetovendor_qty=(select saletax_d.qty*saletax_d.unit_equalto from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & IssueOfClaimBattToVendor_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimd_id limit 1) where user_id=" & CurrentUser_Id)

        ' Approval lines point at the vendor-issue line, not the claim line, so they match only
        ' rows where the update above stored a claimissuetovendord_id; otherwise the columns stay
        ' NULL.
        ExecuteQuery("update tmp_claim_gainloss " _
        & "set claimapprovald_id=(select saletax_d.saletaxd_id from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & ApprovalOfClaimFromVendor_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimissuetovendord_id)" _
        & ",claimapproval_displayid=(select saletax_m.display_id from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & ApprovalOfClaimFromVendor_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimissuetovendord_id)" _
        & ",claimapproval_dated=(select saletax_m.dated from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & ApprovalOfClaimFromVendor_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimissuetovendord_id)" _
        & ",claimapproval_qty=(select saletax_d.qty*saletax_d.unit_equalto from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & ApprovalOfClaimFromVendor_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimissuetovendord_id)" _
        & ",claimapproval_rate=(select saletax_d.rate/saletax_d.rate_unitequalto from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & ApprovalOfClaimFromVendor_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimissuetovendord_id)" _
        & ",claimapproval_amount=(select saletax_d.amount from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & ApprovalOfClaimFromVendor_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimissuetovendord_id) where user_id=" & CurrentUser_Id)

        ' Receipt lines from the vendor are also matched on the vendor-issue line, and their
        ' amount is cost times base quantity, as for issues to the customer.
        ExecuteQuery("update tmp_claim_gainloss " _
        & "set claimreceiptd_id=(select saletax_d.saletaxd_id from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & ReceiptOfClaimBattFromVendor_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimissuetovendord_id)" _
        & ",claimreceipt_displayid=(select saletax_m.display_id from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & ReceiptOfClaimBattFromVendor_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimissuetovendord_id)" _
        & ",claimreceipt_dated=(select saletax_m.dated from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & ReceiptOfClaimBattFromVendor_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimissuetovendord_id)" _
        & ",claimreceipt_qty=(select saletax_d.qty*saletax_d.unit_equalto from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & ReceiptOfClaimBattFromVendor_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimissuetovendord_id)" _
        & ",claimreceipt_cost=(select saletax_d.cost from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & ReceiptOfClaimBattFromVendor_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimissuetovendord_id)" _
        & ",claimreceipt_amount=(select saletax_d.cost*saletax_d.qty*saletax_d.unit_equalto from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & ReceiptOfClaimBattFromVendor_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimissuetovendord_id) where user_id=" & CurrentUser_Id)

        ' Customer rejections are matched directly on the claim line, like payments.
        ExecuteQuery("update tmp_claim_gainloss " _
        & "set claimcustreject_id=(select saletax_d.saletaxd_id from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & RejectCust_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimd_id)" _
        & ",claimcustreject_displayid=(select saletax_m.display_id from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & RejectCust_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimd_id)" _
        & ",claimcustreject_dated=(select saletax_m.dated from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & RejectCust_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimd_id) where user_id=" & CurrentUser_Id)

        ' Vendor rejections are matched on the vendor-issue line, so they also rely on the
        ' vendor-issue update having run first.
        ExecuteQuery("update tmp_claim_gainloss " _
        & "set claimvendorreject_id=(select saletax_d.saletaxd_id from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & RejectVendor_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimissuetovendord_id)" _
        & ",claimvendorreject_displayid=(select saletax_m.display_id from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & RejectVendor_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimissuetovendord_id)" _
        & ",claimvendorreject_dated=(select saletax_m.dated from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.vouchertype_id=" & RejectVendor_VoucherTypeId & " and saletax_d.DcD_id=tmp_claim_gainloss.claimissuetovendord_id) where user_id=" & CurrentUser_Id)


    End Sub
End Class
