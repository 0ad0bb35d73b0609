' Lets the user filter sale receipts and open them as a Crystal Reports preview, with one print
' button per report layout. Load fills the fiscal-year and company combos and resets the date
' pickers. Shown checks the user's Open right, sizes the window, then calls Setup_VoucherType.
' That method reads this form's configuration rows into the fields, using Me.Tag plus the selected
' company and fiscal year. The dropdown handlers and MakeCriteria read those fields, so they give
' correct results only after Setup_VoucherType has run. Generate_Report checks the Print right,
' turns the filters into a selection formula and picks a report class from the clicked button and
' its print-type id.
Imports MySql.Data.MySqlClient

Public Class rpt_SaleReceiptReport
    Dim VoucherType_Name As String
    ''' <summary>
    ''' Filled from vouchertype_reports.baseTrans_VoucherType_Id. It is inserted unquoted into an
    ''' "in [...]" Crystal list in MakeCriteria and an "in (...)" SQL list in Setup_VoucherType, so
    ''' it must be valid list text for both.
    ''' </summary>
    Dim baseVoucherType_Id As String
    Dim Party_VoucherTypeId As Integer
    Dim Item_VoucherTypeId As Integer
    Dim PartyType_VoucherTypeId As Integer
    Dim ItemType_VoucherTypeId As Integer
    ''' <summary>
    ''' PrintType1_Id to PrintType4_Id are loaded by Setup_VoucherType. A value of 0 hides the
    ''' matching button, and Generate_Report uses the value to choose the report class.
    ''' </summary>
    Dim PrintType1_Id As Integer
    Dim PrintType2_Id As Integer
    Dim PrintType3_Id As Integer
    Dim PrintType4_Id As Integer
    Dim PrintType5_Id As Integer
    Dim PrintType6_Id As Integer
    Dim PrintType7_Id As Integer
    Dim PrintType8_Id As Integer
    Dim location_VoucherTypeId As Integer
    Dim middleman_VoucherTypeId As Integer
    Dim rep_VoucherTypeId As Integer
    Dim zone_VoucherTypeId As Integer
    ''' <summary>
    ''' When 1, Setup_VoucherType shows the cheque panel and MakeCriteria adds the cheque,
    ''' clearing-date, forward-account, status and cheque-detail filters. Any other value leaves all
    ''' of them out.
    ''' </summary>
    Dim ChqClearanceStatus_Visible As Integer
    ''' <summary>
    ''' Comes from vouchertype_cust. It limits the zone dropdown to customer_type rows of this
    ''' voucher type.
    ''' </summary>
    Dim ZoneVoucherType_Id As Integer
    Dim Zone_Caption As String
    Dim ChequeStatus_VoucherTypeId As Integer
    ''' <summary>
    ''' When 1, the job panel is shown and the job and sub-job ids take part in MakeCriteria.
    ''' </summary>
    Dim Job_Visible As Integer
    Dim JobParameters_VoucherTypeId As Integer
    Dim Job_Prefix As String
    ''' <summary>
    ''' Voucher type of the items listed by the sub-job dropdown.
    ''' </summary>
    Dim SubJob_VoucherTypeId As Integer
    ''' <summary>
    ''' Builds the Crystal Reports selection formula for the preview viewer. Each optional filter
    ''' adds a clause ending in " and ", or adds nothing. The fiscal year, company, letterhead and
    ''' voucher-type clauses are always present. The formula ends with "True" so the last "and"
    ''' always has a right operand. Example: From # 5 with nothing else set gives
    ''' "{salereceipt_m.display_id} &gt;= 5 and {salereceipt_m.fiscalyear_id} = … and … True".
    ''' </summary>
    Private Function MakeCriteria() As String
        ' IIf is an ordinary function, so both of its branches are evaluated even when a filter is
        ' off. Dates are written as Date(y,m,d), so the time part of a picker is dropped. A
        ' customer, account, job or sub-job id of 0 means no filter, and so does the "-All-"
        ' status. Double quotes in the cheque detail are doubled, and the text is wrapped in *
        ' wildcards for a contains match.
        Return IIf(Not IsNumeric(Txt_VoucherIdFrom.Text), "", "{salereceipt_m.display_id} >= " & Common.MyConvertToDecimal(Txt_VoucherIdFrom.Text) & " and ") &
               IIf(Not IsNumeric(Txt_VoucherIdTo.Text), "", "{salereceipt_m.display_id} <= " & Common.MyConvertToDecimal(Txt_VoucherIdTo.Text) & " and ") &
            IIf(Not IsNumeric(SlcMultiCombo_ZoneFind.MyId), "", "{customers.zone_id} = " & Common.MyConvertToDecimal(SlcMultiCombo_ZoneFind.MyId) & " and ") &
               IIf(Dt_From.Checked = True, "{salereceipt_m.dated} >= Date (" & Year(Dt_From.Value) & "," & Month(Dt_From.Value) & "," & DateAndTime.Day(Dt_From.Value) & ") and ", "") &
               IIf(Dt_To.Checked = True, "{salereceipt_m.dated} <= Date (" & Year(Dt_To.Value) & "," & Month(Dt_To.Value) & "," & DateAndTime.Day(Dt_To.Value) & ") and ", "") &
               IIf(ChqClearanceStatus_Visible = 1 And Dt_FromChq.Checked = True, "{salereceipt_m.Chq_Dated} >= Date (" & Year(Dt_FromChq.Value) & "," & Month(Dt_FromChq.Value) & "," & DateAndTime.Day(Dt_FromChq.Value) & ") and ", "") &
               IIf(ChqClearanceStatus_Visible = 1 And Dt_ToChq.Checked = True, "{salereceipt_m.Chq_Dated} <= Date (" & Year(Dt_ToChq.Value) & "," & Month(Dt_ToChq.Value) & "," & DateAndTime.Day(Dt_ToChq.Value) & ") and ", "") &
               IIf(ChqClearanceStatus_Visible = 1 And Dt_FromIssue.Checked = True, "{salereceipt_m.Clearing_Dated} >= Date (" & Year(Dt_FromIssue.Value) & "," & Month(Dt_FromIssue.Value) & "," & DateAndTime.Day(Dt_FromIssue.Value) & ") and ", "") &
               IIf(ChqClearanceStatus_Visible = 1 And Dt_ToIssue.Checked = True, "{salereceipt_m.Clearing_Dated} <= Date (" & Year(Dt_ToIssue.Value) & "," & Month(Dt_ToIssue.Value) & "," & DateAndTime.Day(Dt_ToIssue.Value) & ") and ", "") &
               IIf(Common.MyConvertToDecimal(SlcMultiCombo_Customer.MyId) = 0, "", "{salereceipt_m.customer_id} = " & SlcMultiCombo_Customer.MyId & " and  ") &
               IIf(ChqClearanceStatus_Visible = 1 And Common.MyConvertToDecimal(SlcMultiCombo_ForwardToAnotherAccountFind.MyId) <> 0, "{salereceipt_m.Clearing_CoaId} = " & SlcMultiCombo_ForwardToAnotherAccountFind.MyId & " and  ", "") &
               IIf(ChqClearanceStatus_Visible = 1 And Cmb_ChqStatusFind.Text <> "" And Cmb_ChqStatusFind.Text <> "-All-", "{salereceipt_m.ClearingStatus_Id}  = " & Common.MyConvertToDecimal(Cmb_ChqStatusFind.SelectedValue) & " and  ", "") &
               "{salereceipt_m.fiscalyear_id} = " & Cmb_FiscalYear.SelectedValue & " and  " &
               "{salereceipt_m.companies_id} = " & Cmb_Companies.SelectedValue & " and  " &
               "{salereceipt_m.letterhead_id} = " & Cmb_LetterHeadFind.SelectedValue & " and  " &
               "{salereceipt_m.vouchertype_id} in [" & baseVoucherType_Id & "] and  " &
               IIf(ChqClearanceStatus_Visible = 1 And Txt_ChqDetailFind.Text <> "", " {salereceipt_m.Chq_Detail} like ""*" & Replace(Txt_ChqDetailFind.Text, """", """""") & "*"" and  ", "") &
               IIf(Job_Visible = 1 And Common.MyConvertToDecimal(SlcMultiCombo_Job.MyId) <> 0, "{salereceipt_m.job_Id} = " & SlcMultiCombo_Job.MyId & " and  ", "") &
               IIf(Job_Visible = 1 And Common.MyConvertToDecimal(SlcMultiCombo_SubJob.MyId) <> 0, "{salereceipt_m.SubJob_Id} = " & SlcMultiCombo_SubJob.MyId & " and  ", "") &
               "True"
    End Function

    ''' <summary>
    ''' Runs before the form is shown. When a Bounded flag is 1, the combo is locked to the fixed
    ''' id; otherwise it starts on the global default.
    ''' </summary>
    Private Sub rpt_VoucherRegister_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = mdiMain
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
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
        ' Setup_VoucherType exits early if the form is not yet created or the combos hold no
        ' numeric values. Shown calls it again later.
        Setup_VoucherType()
        Txt_VoucherIdFrom.Text = ""
        Txt_VoucherIdTo.Text = ""
        ' Calls the dropdown handler directly so the letterhead list is filled before the first
        ' entry is selected. MakeCriteria needs a letterhead value.
        Cmb_LetterHeadFind_DropDown(sender, e)
        If Cmb_LetterHeadFind.Items.Count > 0 Then Cmb_LetterHeadFind.SelectedIndex = 0

        ' Each picker is checked, given a default, then unchecked. The control keeps showing the
        ' default, but MakeCriteria ignores unchecked pickers. If the fiscal-year selection
        ' handler already wrote dates, these lines replace them.
        Dt_From.Checked = True
        Dt_From.Value = Today
        Dt_From.Checked = False

        Dt_To.Checked = True
        ' One day after today's midnight, minus one second, gives 23:59:59 today as the default
        ' end.
        Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
        Dt_To.Checked = False

        Dt_FromChq.Checked = True
        Dt_FromChq.Value = Today
        Dt_FromChq.Checked = False

        Dt_ToChq.Checked = True
        Dt_ToChq.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
        Dt_ToChq.Checked = False

        Dt_FromIssue.Checked = True
        Dt_FromIssue.Value = Today
        Dt_FromIssue.Checked = False

        Dt_ToIssue.Checked = True
        Dt_ToIssue.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
        Dt_ToIssue.Checked = False
    End Sub
    ''' <summary>
    ''' Loads this form's configuration for the selected company and fiscal year. It also builds the
    ''' Setup grid when the user holds the Setup right.
    ''' </summary>
    Private Sub Setup_VoucherType()
        If Not Me.Created Then Exit Sub
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not (IsNumeric(Cmb_Companies.SelectedValue)) Then Exit Sub
        ' The Setup right is granted when a rights row exists for this user, Me.Tag and access
        ' type 'Setup' with a non-zero right_id. No row gives Nothing, which converts to 0.
        Dim CMd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@UserName) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        CMd.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        Dim dr As Integer = CMd.ExecuteScalar
        If dr = 0 Then
            Tb_Setup.Visible = False
        Else
            Dim ds As DataSet
            ds = MyDataSet("select * from vouchertype_reports where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", "vouchertype_trans")

            'Creating Grid Columns to hold Data ---------------------------------------------------
            With Grd_Setup
                ' Rebuilds the grid from scratch. DESCRIBE gives one row per column of
                ' vouchertype_reports, paired with that column's value from the first config row,
                ' or "" when no row exists. Grd_Setup_DoubleClick later uses the name in the first
                ' cell as the column to update.
                .ColumnCount = 0
                CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
                CreateTextBoxCol(Grd_Setup, "Value", True, 0)
                Dim dsCol As DataSet = MyDataSet("DESCRIBE  vouchertype_reports", "vouchertype_reports")
                Dim drCol As DataRow

                For Each drCol In dsCol.Tables(0).Rows
                    Dim Value As String = ""
                    If ds.Tables(0).Rows.Count > 0 Then Value = ds.Tables(0).Rows(0).Item(drCol.Item("Field"))
                    .Rows.Add(drCol.Item("Field"), Value)
                Next
                Set_GridColumnAutoSizeMode(Grd_Setup)
                .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
                .RowHeadersVisible = False
            End With
        End If

        Dim Cmds As New MySqlCommand("select * from vouchertype_reports where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", conn)
        Dim Re As New DataSet
        Dim Adp As New MySqlDataAdapter()
        Adp.SelectCommand = Cmds
        Adp.Fill(Re, "vouchertype_reports")
        ' If more than one row matches, the values of the last row are kept.
        For a As Integer = 0 To Re.Tables(0).Rows.Count - 1
            Dim dRow As DataRow = Re.Tables(0).Rows(a)
            baseVoucherType_Id = dRow.Item("baseTrans_VoucherType_Id")
            VoucherType_Name = dRow.Item("baseTrans_VoucherType_Id")
            PrintType1_Id = dRow.Item("PrintType1_Id")
            PrintType2_Id = dRow.Item("PrintType2_Id")
            PrintType3_Id = dRow.Item("PrintType3_Id")
            PrintType4_Id = dRow.Item("PrintType4_Id")
            Party_VoucherTypeId = dRow.Item("Party_VoucherTypeId")
        Next
        ' With no configuration row, the filter panel is hidden. The fields keep whatever values
        ' they held before.
        If Re.Tables(0).Rows.Count = 0 Then Panel_Main.Visible = False : Exit Sub
        ' A print type of 0 hides its button, so Generate_Report is reached only for configured
        ' layouts.
        Cmd_General.Visible = IIf(PrintType1_Id = 0, False, True)
        Cmd_Party.Visible = IIf(PrintType2_Id = 0, False, True)
        Cmd_Job.Visible = IIf(PrintType3_Id = 0, False, True)
        Cmd_SubJob.Visible = IIf(PrintType4_Id = 0, False, True)
        Panel_Main.Visible = True
        Dim dt As DataSet
        ' Receipt settings for the base voucher types. The last row wins. With no rows, the cheque
        ' and job fields keep their previous values, which are 0 on first load.
        dt = MyDataSet("select * from vouchertype_receipt where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & baseVoucherType_Id & ")", "vouchertype_receipt")
        For a As Integer = 0 To dt.Tables(0).Rows.Count - 1
            Dim dRow As DataRow = dt.Tables(0).Rows(a)
            ChqClearanceStatus_Visible = dRow.Item("ChqClearanceStatus_Visible")
            ChequeStatus_VoucherTypeId = dRow.Item("ChequeStatus_VoucherTypeId")
            Job_Visible = dRow.Item("Job_Visible")
            SubJob_VoucherTypeId = dRow.Item("SubJob_VoucherTypeId")
        Next
        Panel_ChqClearanceStatus.Visible = IIf(ChqClearanceStatus_Visible = 0, False, True)
        Tlp_Job.Visible = IIf(Job_Visible = 1, True, False)
        ' Customer settings for the party voucher type supply the zone voucher type, the zone
        ' label caption and the job prefix.
        Dim Cmd2 As New MySqlCommand("select * from vouchertype_cust" & " where vouchertype_id=" & Common.MyConvertToDecimal(Party_VoucherTypeId) & " and company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
        Dim ds2 As New DataSet
        Dim adp2 As New MySqlDataAdapter()
        adp2.SelectCommand = Cmd2
        adp2.Fill(ds2, "vouchertype_cust")
        For a As Integer = 0 To ds2.Tables(0).Rows.Count - 1
            Dim dRow As DataRow = ds2.Tables(0).Rows(a)
            ZoneVoucherType_Id = dRow.Item("ZoneVoucherType_Id")
            Zone_Caption = dRow.Item("Zone_Caption")
            Dim Multidimensional_Address = dRow.Item("Multidimensional_Address")
            Dim BuildingVoucherType_Id = dRow.Item("BuildingVoucherType_Id")
            Dim Subscription_visible = dRow.Item("Subscription_visible")
            Dim Subscription_VoucherTypeId = dRow.Item("Subscription_VoucherTypeId")
            Job_Prefix = dRow.Item("Job_Prefix")
            JobParameters_VoucherTypeId = dRow.Item("JobParameters_VoucherTypeId")
        Next
        Lbl_ZoneFind.Text = Zone_Caption
    End Sub

    ''' <summary>
    ''' Refills on every drop-down so the list reflects current table contents.
    ''' </summary>
    Private Sub Cmb_Companies_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Companies.DropDown
        FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub

    Private Sub Cmb_FiscalYear_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.DropDown
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub

    Private Sub Cmb_CompanyAndFiscalyear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Companies.SelectedIndexChanged, Cmb_FiscalYear.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Shared handler for the four print buttons. The button's Name selects the layout group, and
    ''' its print-type id selects the report class.
    ''' </summary>
    Private Sub Generate_Report(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_General.Click, Cmd_Party.Click, Cmd_Job.Click, Cmd_SubJob.Click
        ' Same rights query as Setup_VoucherType, but for the 'Print' access type. A missing right
        ' stops here with a message.
        Dim CMd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@UserName) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        CMd.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        Dim dr As Integer = CMd.ExecuteScalar
        If dr = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Exit Sub
        ' The clicked button is disabled while the report is built. Both later exits turn it back
        ' on.
        sender.Enabled = False
        Dim myReport As Object
        myReport = Nothing
        ' The formula is set on the shared preview viewer before the report class is known. It
        ' stays there even if no report is created.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = MakeCriteria()
        ' Only the listed combinations produce a report. For example, Cmd_Party with PrintType2_Id
        ' = 1 leaves myReport as Nothing, and the next check returns quietly.
        Select Case sender.name
            Case "Cmd_General"
                Select Case Me.PrintType1_Id
                    Case 1
                        myReport = New Dsr_SaleReceiptReportGeneral
                    Case 2
                        myReport = New Dsr_SaleReceiptReportGeneral_Dejavu
                    Case 3
                        myReport = New Dsr_SaleReceiptReportGeneral_OneTen
                End Select
            Case "Cmd_Party"
                Select Case Me.PrintType2_Id
                    Case 3
                        myReport = New Dsr_SaleReceiptReportParty_OneTen
                End Select
            Case "Cmd_Job"
                Select Case Me.PrintType3_Id
                    Case 3
                        myReport = New Dsr_SaleReceiptReportJob_OneTen
                End Select
            Case "Cmd_SubJob"
                Select Case Me.PrintType4_Id
                    Case 3
                        myReport = New Dsr_SaleReceiptReportSubJob_OneTen
                End Select
        End Select
        If myReport Is Nothing Then sender.Enabled = True : Exit Sub
        ' Every report class chosen above must contain text objects named Txt_Heading1 and
        ' Txt_filter, or these lookups fail.
        Dim txt1 As CrystalDecisions.CrystalReports.Engine.TextObject = myReport.ReportDefinition.ReportObjects.Item("Txt_Heading1")
        ' The heading is the form caption plus the button caption with the mnemonic "&" removed,
        ' so "&General" becomes "General".
        txt1.Text = Text & " - " & Replace(sender.text, "&", "")
        Dim txt As CrystalDecisions.CrystalReports.Engine.TextObject = myReport.ReportDefinition.ReportObjects.Item("Txt_filter")
        ' Prints a readable summary of the main filters. It does not list every clause
        ' MakeCriteria adds, such as customer, zone or job.
        txt.Text = "Fiscal Year: " & Cmb_FiscalYear.Text & vbNewLine & _
                    "Company Name: " & Cmb_Companies.Text & vbNewLine & _
                   "Head: " & Cmb_LetterHeadFind.Text & vbNewLine & _
                    IIf(Txt_VoucherIdFrom.Text = "", "", "From # " & Txt_VoucherIdFrom.Text) & _
                   IIf(Txt_VoucherIdTo.Text = "", "", " To # " & Txt_VoucherIdTo.Text) & _
                   vbNewLine & IIf(Dt_From.Checked = False, "", "From date " & Dt_From.Text) & IIf(Dt_To.Checked = False, "", " to date " & Dt_To.Text) & vbNewLine & _
                   IIf(SlcMultiCombo_ForwardToAnotherAccountFind.MyText = "", "", "Issued to: " & SlcMultiCombo_ForwardToAnotherAccountFind.MyText & "(" & SlcMultiCombo_ForwardToAnotherAccountFind.MyId & ")") & vbNewLine & _
                   IIf(Cmb_ChqStatusFind.Text = "", "", "Bank/Cash: " & Cmb_ChqStatusFind.Text)
        Frm_PrintPreview.rpt_Viewer.ReportSource = myReport
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
        sender.Enabled = True
    End Sub

    ''' <summary>
    ''' Checks the 'Open' right first and disposes the form when it is missing. Only then does it
    ''' lay out the window and load the configuration.
    ''' </summary>
    Private Sub rpt_VoucherRegister_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Dim CMd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@UserName) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        CMd.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        Dim dr As Integer = CMd.ExecuteScalar
        If dr = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Me.Dispose() : Exit Sub
        Lbl_FormCaption.Text = Me.Text
        ' The button caption is matched to the current visibility of the main window's menu panel.
        If mdiMain.TableLayoutPanel1.Visible = True Then
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Cmd_ShowMenu.Text = "Show &Menu"
        End If

        If AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            Me.Left = 0
            Me.Top = 0
            ' Fills the MDI client area, less a 7-pixel margin, when auto-cascade is off.
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height - 7
        End If
        ' Runs here because by this point the form exists and the company and fiscal-year combos
        ' hold values.
        Setup_VoucherType()
    End Sub

    ''' <summary>
    ''' Selecting a fiscal year moves the date pickers to that year's dt_from and dt_to. Two
    ''' separate queries read the two bounds.
    ''' </summary>
    Private Sub Cmb_FiscalYear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.SelectedIndexChanged
        If IsNumeric(Cmb_FiscalYear.SelectedValue) Then
            Dim Cmds = New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
            Dt_From.Value = Cmds.ExecuteScalar
            Cmds = New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
            Dt_To.Value = Cmds.ExecuteScalar
        End If
    End Sub

    Private Sub Cmb_LetterHeadFind_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_LetterHeadFind.DropDown
        ' Letterheads for the selected company and fiscal year. When the global LetterHead_Id is
        ' non-zero, the list is limited to that single letterhead.
        FillComboBox(Cmb_LetterHeadFind, "LetterHeads", "LetterHeads.letterhead_id", "LetterHeads.letterhead_name", " where LetterHeads.Company_Id=" & Cmb_Companies.SelectedValue & " and LetterHeads.FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & IIf(LetterHead_Id = 0, "", " and LetterHeads.letterhead_id=" & LetterHead_Id), "")
    End Sub
    ''' <summary>
    ''' Lists postable accounts whose name contains the typed text. The chosen Id becomes the
    ''' Clearing_CoaId filter in MakeCriteria.
    ''' </summary>
    Private Sub SlcMultiCombo_ForwardToAnotherAccountFind_Dropdown() Handles SlcMultiCombo_ForwardToAnotherAccountFind.Dropdown
        Dim Cmds As MySqlCommand = New MySqlCommand("SELECT coa.coa_id as 'Id', coa.coa_name 'Name' FROM coa" & " WHERE (coa.ispostable = True) AND (coa.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & ") AND (coa.companies_id = " & Cmb_Companies.SelectedValue & ") and (coa.coa_name like @Search)", conn)
        Cmds.Parameters.AddWithValue("@Search", "%" & SlcMultiCombo_ForwardToAnotherAccountFind.MyText & "%")
        Dim dttbl As New DataTable
        Dim DtAdp As New MySqlDataAdapter
        DtAdp.SelectCommand = Cmds
        DtAdp.Fill(dttbl)
        SlcMultiCombo_ForwardToAnotherAccountFind.Table = dttbl
        SlcMultiCombo_ForwardToAnotherAccountFind.DisplayMember = "Id"
        SlcMultiCombo_ForwardToAnotherAccountFind.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub
    ''' <summary>
    ''' Lists customers of the party voucher type whose name contains the typed text. The chosen Id
    ''' filters salereceipt_m.customer_id.
    ''' </summary>
    Private Sub SlcMultiCombo_CustomerFind_Dropdown() Handles SlcMultiCombo_Customer.Dropdown
        Dim Cmds As MySqlCommand = New MySqlCommand("SELECT customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type' FROM customers INNER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id WHERE customers.vouchertype_id in (" & Party_VoucherTypeId & ") and customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Companies.SelectedValue & " and Customer_name like @Search", conn)
        Cmds.Parameters.AddWithValue("@Search", "%" & SlcMultiCombo_Customer.MyText & "%")
        Dim dttbl As New DataTable
        Dim DtAdp As New MySqlDataAdapter
        DtAdp.SelectCommand = Cmds
        DtAdp.Fill(dttbl)
        SlcMultiCombo_Customer.Table = dttbl
        SlcMultiCombo_Customer.DisplayMember = "id"
        SlcMultiCombo_Customer.ColumnsToDisplay = New String() {"Id", "Name", "Contact", "Address", "Cust Type"}
    End Sub
    Private Sub Cmb_ChqStatusFind_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_ChqStatusFind.DropDown
        ' "-All-" is passed as the extra entry, and MakeCriteria treats that text as no status
        ' filter. The list comes from customer_type rows of ChequeStatus_VoucherTypeId.
        FillComboBox(Cmb_ChqStatusFind, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & ChequeStatus_VoucherTypeId, "-All-")
    End Sub


    ''' <summary>
    ''' Showing the menu gives the main window a 230-pixel left padding; hiding it sets the padding
    ''' to 0. Every open form's Cmd_ShowMenu caption is updated to match.
    ''' </summary>
    Private Sub Cmd_ShowMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        If mdiMain.TableLayoutPanel1.Visible = False Then
            Dim p As New Padding()
            p.Left = 230
            mdiMain.Padding = p
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim p As New Padding()
            p.Left = 0
            mdiMain.Padding = p
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Only each form's top-level Controls collection is searched, not nested containers. The first
    ''' match is renamed and its form is laid out again. Exit For leaves only the inner loop, so the
    ''' other forms are still visited.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        For Each FRM As Form In My.Application.OpenForms
            If UCase(FRM.Name) = "MDIMAIN" Then Continue For   'this is mdimain form

            For Each ctrl As Control In FRM.Controls
                If ctrl.Name = ControlName Then
                    ctrl.Text = NewText
                    If AutoCascadeWindow = 1 Then
                        mdiMain.LayoutMdi(MdiLayout.Cascade)
                    Else
                        FRM.Left = 0
                        FRM.Top = 0
                        FRM.Width = mdiMain.DisplayRectangle.Width - 7
                        FRM.Height = mdiMain.DisplayRectangle.Height - 7
                    End If
                    Exit For
                End If
            Next
        Next

    End Sub
    Private Sub tb_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        ' When exactly two forms are open, the menu panel and its 230-pixel padding are restored
        ' before this form is disposed.
        If My.Application.OpenForms.Count = 2 Then
            Dim p As New Padding()
            p.Left = 230
            mdiMain.Padding = p
            mdiMain.Panel1.Visible = True
        End If
        Dispose()
    End Sub

    Private Sub Tb_Setup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Setup.Click
        ' The setup panel is placed exactly over the main panel, and the two visibilities are
        ' swapped so only one shows at a time.
        Panel_Setup.Location = Panel_Main.Location
        Panel_Setup.Size = Panel_Main.Size
        Panel_Main.Visible = Not Panel_Main.Visible
        Panel_Setup.Visible = Not Panel_Setup.Visible
    End Sub

    Private Sub Grd_Setup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Setup.DoubleClick
        ' The prompt shows the column name and its current value. Cancel or an empty answer
        ' returns "", which equals Nothing for a String in VB, so nothing is written.
        Dim Retval As String = InputBox(Me.Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value, "Edit Setup", Me.Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value)
        If Retval <> Nothing Then
            Me.Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = Retval
            ' Updates the named column of this form's config row. The fields filled by
            ' Setup_VoucherType are not reloaded here, so the new value applies the next time it
            ' runs.
            Dim Cmds As New MySqlCommand("update vouchertype_reports set " & Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value & "=@Value where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", conn)
            Cmds.Parameters.AddWithValue("@Value", Retval)
            Cmds.ExecuteNonQuery()
        End If
    End Sub
    ''' <summary>
    ''' Zones are customer_type rows of ZoneVoucherType_Id. The chosen Id filters customers.zone_id
    ''' in MakeCriteria.
    ''' </summary>
    Private Sub SlcMultiCombo_ZoneFind_Dropdown() Handles SlcMultiCombo_ZoneFind.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not (IsNumeric(Cmb_Companies.SelectedValue)) Then Exit Sub
        Dim Cmds As MySqlCommand = New MySqlCommand("SELECT customer_type.customertype_id as 'Id', customer_type.customertype_name as 'Name' FROM customer_type WHERE ispostable=1 and customer_type.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customer_type.company_id = " & Cmb_Companies.SelectedValue & " and vouchertype_id=" & ZoneVoucherType_Id & " and (customer_type.customertype_name like @Search)", conn)
        Cmds.Parameters.AddWithValue("@Search", "%" & SlcMultiCombo_ZoneFind.MyText & "%")
        Dim dttbl As New DataTable
        Dim DtAdp As New MySqlDataAdapter
        DtAdp.SelectCommand = Cmds
        DtAdp.Fill(dttbl)
        SlcMultiCombo_ZoneFind.Table = dttbl
        SlcMultiCombo_ZoneFind.DisplayMember = "Id"
        SlcMultiCombo_ZoneFind.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Shows the selected job's detail rows as "type : detail" lines, one line per row. The IIf
    ''' keeps a leading newline off the first line.
    ''' </summary>
    Private Sub SlcMultiCombo_Job_AfterSelectEvent() Handles SlcMultiCombo_Job.AfterSelectEvent
        Txt_JobDetails.Text = ""
        Dim ds As DataSet
        ds = MyDataSet("select * from customer_jobs_d inner join customer_type on customer_jobs_d.JobType_Id=customer_type.customertype_id   where Customer_Job_Id=" & SlcMultiCombo_Job.MyId, "customer_jobs_d")
        For a As Integer = 0 To ds.Tables(0).Rows.Count - 1
            Txt_JobDetails.Text = IIf(Txt_JobDetails.Text = "", ds.Tables(0).Rows(a).Item("customertype_name") & " : " & ds.Tables(0).Rows(a).Item("Detail"), Txt_JobDetails.Text & vbNewLine & ds.Tables(0).Rows(a).Item("customertype_name") & " : " & ds.Tables(0).Rows(a).Item("Detail"))
        Next
    End Sub
    Private Sub SlcMultiCombo_Job_Dropdown() Handles SlcMultiCombo_Job.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not (IsNumeric(Cmb_Companies.SelectedValue)) Then Exit Sub
        Dim Cmds As MySqlCommand = New MySqlCommand("select  CustomerJob_Id as Id, concat(Display_Prefix,customer_jobs.Display_Id) as Job, customers.customer_name as Party" &
                                               " from customer_jobs" &
                                               " inner join customers on customers.customer_id=customer_jobs.customer_id" &
                                               " where true " & IIf(Common.MyConvertToDecimal(SlcMultiCombo_Customer.MyId) = 0, "", " and customer_jobs.Customer_Id=" & Common.MyConvertToDecimal(SlcMultiCombo_Customer.MyId)) &
                                               " and customer_jobs.Company_Id=" & Cmb_Companies.SelectedValue &
                                               " and customer_jobs.Fiscalyear_Id=" & Cmb_FiscalYear.SelectedValue &
                                               " and customer_jobs.Vouchertype_Id=" & Party_VoucherTypeId &
                                               IIf(SlcMultiCombo_Job.MyText = "", "", " and (concat(Display_Prefix,customer_jobs.Display_Id) like @Search or customers.customer_name like @Search)"), conn)
        If SlcMultiCombo_Job.MyText <> "" Then Cmds.Parameters.AddWithValue("@Search", "%" & SlcMultiCombo_Job.MyText & "%")
        Dim dttbl As New DataTable
        Dim DtAdp As New MySqlDataAdapter
        DtAdp.SelectCommand = Cmds
        DtAdp.Fill(dttbl)
        SlcMultiCombo_Job.Table = dttbl
        SlcMultiCombo_Job.DisplayMember = "Id"
        SlcMultiCombo_Job.ColumnsToDisplay = New String() {"Id", "Job", "Party"}
    End Sub
    Private Sub SlcMultiCombo_SubJob_AfterSelectEvent() Handles SlcMultiCombo_SubJob.AfterSelectEvent
        ' Replaces the typed text with "Name / Head" of the chosen row.
        SlcMultiCombo_SubJob.MyText = SlcMultiCombo_SubJob.SelectedRow.Item("Name") & " / " & SlcMultiCombo_SubJob.SelectedRow.Item("Head")
    End Sub
    ''' <summary>
    ''' The items table is joined to itself to fetch each item's head item name. Results are limited
    ''' to postable items of SubJob_VoucherTypeId and sorted by name.
    ''' </summary>
    Private Sub SlcMultiCombo_subJob_Dropdown() Handles SlcMultiCombo_SubJob.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not (IsNumeric(Cmb_Companies.SelectedValue)) Then Exit Sub
        Dim Cmds As MySqlCommand = New MySqlCommand("SELECT items.item_id as 'Id', items.item_name as 'Name',head.item_name as 'Head' FROM items inner join items Head on items.head_Itemid=head.item_id" & " WHERE items.ispostable=1 and items.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND items.companies_id = " & Cmb_Companies.SelectedValue & " and items.vouchertype_id=" & SubJob_VoucherTypeId & IIf(SlcMultiCombo_SubJob.MyText = "", "", " and (items.item_name like @Search)") & " order by items.item_name ", conn)
        If SlcMultiCombo_SubJob.MyText <> "" Then Cmds.Parameters.AddWithValue("@Search", "%" & SlcMultiCombo_SubJob.MyText & "%")
        Dim dttbl As New DataTable
        Dim DtAdp As New MySqlDataAdapter
        DtAdp.SelectCommand = Cmds
        DtAdp.Fill(dttbl)
        SlcMultiCombo_SubJob.Table = dttbl
        SlcMultiCombo_SubJob.DisplayMember = "Id"
        SlcMultiCombo_SubJob.ColumnsToDisplay = New String() {"Id", "Name", "Head"}
    End Sub
End Class
