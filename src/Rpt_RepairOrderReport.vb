' Filters repair orders and hands a Crystal Reports selection formula, plus a readable summary of
' the criteria, to the shared print preview form. On load the company and fiscal year combos are
' filled and the date range is set. Setup_VoucherType then reads setup rows keyed by Me.Tag,
' company and fiscal year into the class fields. Those fields decide which print buttons show,
' which voucher types the formula allows and which customers the lookups fetch, so
' Setup_VoucherType must run before printing or lookups. Rights rows for Open, Setup and Print
' gate showing the form, the setup tab and printing.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Public Class Rpt_RepairOrderReport
    ''' <summary>
    ''' Steps 0 to 3 select today, this month, this calendar year or the global fiscal year. It
    ''' starts at 0, so the first label click moves to the month range.
    ''' </summary>
    Dim DateCase As Integer
    ''' <summary>
    ''' Inserted verbatim into "in [...]" of the formula and "in (...)" of SQL, so it has to hold a
    ''' comma-separated id list. It stays Nothing until Setup_VoucherType finds a setup row.
    ''' </summary>
    Private baseTrans_VoucherType_Id As String
    ''' <summary>
    ''' A value of 0 hides the matching print button, and only the value 1 makes Generate_Report
    ''' build a report.
    ''' </summary>
    Private PrintType1_Id, PrintType2_Id As Integer
    ''' <summary>
    ''' Limits the customers offered in the party lookups through "vouchertype_id in (...)". It
    ''' stays 0 until a vouchertype_repairorder row is read.
    ''' </summary>
    Private Party_VoucherTypeId As Integer
    ''' <summary>
    ''' Plays the same role for the repairer lookups as Party_VoucherTypeId does for party lookups.
    ''' </summary>
    Private Repairer_VoucherTypeId As Integer
    Private Repairer_Enabled As Integer
    Private RO_VoucherTypeId As Integer
    ''' <summary>
    ''' Set, like the other fields above it, from the last matching vouchertype_repairorder row.
    ''' Only the value 2 shows Tlp_RO.
    ''' </summary>
    Private Role_Id As Integer
    ''' <summary>
    ''' Each optional clause ends in " and ", and the chain closes with "True", so any mix of empty
    ''' inputs still leaves a valid formula. The fiscal year, company and voucher type clauses are
    ''' always present. Example: InvFrom "10", everything else blank, year 3, company 1, types "5"
    ''' gives "{repairorder.display_id} &gt;= 10 and {repairorder.fiscalyear_id} = 3 and
    ''' {repairorder.company_id} = 1 and {repairorder.vouchertype_id} in [5] and True".
    ''' </summary>
    Private Function MakeCriteria_RO() As String
        ''Make Where Clause for report
        Dim Str As String
        Str = ""
        Dim MyItem
        ' Checked list items are joined without a leading comma, so ids 4 and 9 give "4,9". The
        ' result is ANDed with the single-customer combo clause, so when both are set a record
        ' must match both.
        For Each MyItem In Lst_Customer_n.CheckedItems
            Str = Str & IIf(Len(Str) = 0, MyItem("customer_id").ToString, "," & MyItem("customer_id").ToString)
        Next

        ' Dates are written as Date(y,m,d), which drops the pickers' time part, and a date clause
        ' only appears when its picker's checkbox is ticked. Text filters upper-case both the
        ' field and the input and wrap the input in * wildcards, making a case-insensitive
        ' "contains" match. An invoice bound is ignored unless it is numeric.
        Return IIf(IsNumeric(Txt_InvFrom.Text) = False, "", "{repairorder.display_id} >= " & Common.MyConvertToDecimal(Txt_InvFrom.Text) & " and ") & IIf(IsNumeric(Txt_InvTo.Text) = False, "", "{repairorder.display_id} <= " & Common.MyConvertToDecimal(Txt_InvTo.Text) & " and ") & IIf(Dt_From.Checked = True, "{repairorder.dated} >= Date (" & Year(Dt_From.Value) & "," & Month(Dt_From.Value) & "," & DateAndTime.Day(Dt_From.Value) & ") and ", "") & IIf(Dt_To.Checked = True, "{repairorder.dated} <= Date (" & Year(Dt_To.Value) & "," & Month(Dt_To.Value) & "," & DateAndTime.Day(Dt_To.Value) & ") and ", "") & IIf(Txt_Ref.Text = "", "", "UCASE({repairorder.ref}) like '*" & FormulaLiteralText(Txt_Ref.Text) & "*' and  ") & IIf(Txt_CustName.Text = "", "", "UCASE({repairorder.customer_name}) like '*" & FormulaLiteralText(Txt_CustName.Text) & "*' and  ") & IIf(Txt_CustCell.Text = "", "", "UCASE({repairorder.customer_cell}) like '*" & FormulaLiteralText(Txt_CustCell.Text) & "*' and  ") & IIf(SlcMultiCombo_Customer.MyId = "", "", "{repairorder.customer_id} = " & SlcMultiCombo_Customer.MyId & " and  ") & IIf(Str = "", "", "{repairorder.customer_id} in [" & Str & "] and  ") & "{repairorder.fiscalyear_id} = " & Cmb_FiscalYear.SelectedValue & " and  " & "{repairorder.company_id} = " & Cmb_Companies.SelectedValue & " and  " & "{repairorder.vouchertype_id} in [" & baseTrans_VoucherType_Id & "] and  " & IIf(Txt_Remarks.Text = "", "", "UCASE({repairorder.remarks}) like '*" & FormulaLiteralText(Txt_Remarks.Text) & "*' and  ") & "True"
    End Function
    ''' <summary>
    ''' Doubling quotes keeps input inside the quoted literal, so O'Neil becomes O''NEIL.
    ''' </summary>
    Private Function FormulaLiteralText(ByVal Value As String) As String
        ''Upper-case text for use inside a single-quoted formula string
        Return Replace(UCase(Value), "'", "''")
    End Function
    ''' <summary>
    ''' Order matters here: the combos get their values first, then the dates, and Setup_VoucherType
    ''' runs last because it reads both combos.
    ''' </summary>
    Private Sub rpt_VoucherRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Common.FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
        Common.FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        ' When the user is bound to a fiscal year, the combo is locked to that year; otherwise it
        ' only defaults to the global year. Company selection follows the same rule below.
        If Common.FiscalYear_Bounded = 1 Then
            Cmb_FiscalYear.Enabled = False
            Common.ShowComboText(Cmb_FiscalYear, Common.FiscalYear_id)
        Else
            Common.ShowComboText(Cmb_FiscalYear, Common.Global_FiscalYearId)
        End If
        If Common.Company_Bounded = 1 Then
            Cmb_Companies.Enabled = False
            Common.ShowComboText(Cmb_Companies, Common.Company_Id)
        Else
            Common.ShowComboText(Cmb_Companies, Common.Global_CompanyId)
        End If

        ' The fiscal-year bounds are only queried when the selected value is numeric; otherwise
        ' the pickers keep their designer values.
        If IsNumeric(Cmb_FiscalYear.SelectedValue) = True Then
            Dim cmd As Object = New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, Common.conn)
            Dt_From.Value = cmd.ExecuteScalar
            cmd = New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, Common.conn)
            Dt_To.Value = cmd.ExecuteScalar
        End If


        ' Overwrites the fiscal-year end just read with the end of today. Today 00:00 plus one day
        ' is tomorrow 00:00, and minus one second gives today 23:59:59.
        Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
        Dt_ROFrom.Value = Dt_From.Value
        Dt_ROto.Value = Dt_To.Value

        Setup_VoucherType()
    End Sub

    Private Sub Setup_VoucherType()
        ' Exits without touching any setup field if the form is not yet created, or if either
        ' combo lacks a numeric value.
        If Me.Created = False Then Exit Sub
        If IsNumeric(Cmb_FiscalYear.SelectedValue) = False Or IsNumeric(Cmb_Companies.SelectedValue) = False Then Exit Sub

        Dim cmd As MySqlCommand
        ' ExecuteScalar returns Nothing when the user has no Setup right row, and that converts to
        ' 0 in the Integer below, so a missing row hides the setup tab just as right_id 0 does.
        cmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", Common.conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasRights As Integer = cmd.ExecuteScalar
        If HasRights = 0 Then
            Tb_Setup.Visible = False
        Else
            ''Grid Setup Showing Logic Started
            Dim Grd_Setup_ds As DataSet = Common.MyDataSet("select * from vouchertype_reportrepairorder where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", "vouchertype_reportrepairorder")
            Grd_Setup.ColumnCount = 0
            Common.CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            Common.CreateTextBoxCol(Grd_Setup, "Value", True, 0)
            Dim ds As DataSet = Common.MyDataSet("DESCRIBE  vouchertype_reportrepairorder", "vouchertype_reportrepairorder")

            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                Dim dr As DataRow = ds.Tables(0).Rows(i)
                Dim val As String = ""
                If Grd_Setup_ds.Tables(0).Rows.Count > 0 Then val = Grd_Setup_ds.Tables(0).Rows(0).Item(dr.Item("Field"))
                Grd_Setup.Rows.Add(dr.Item("Field"), val)
                dr = Nothing
            Next
            Common.Set_GridColumnAutoSizeMode(Grd_Setup)
            Me.Grd_Setup.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Me.Grd_Setup.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Me.Grd_Setup.RowHeadersVisible = False
            ''Grid Setup Showing Logic Completed
        End If

        Dim cmd2 As MySqlCommand
        Dim ds2 As DataSet
        Dim da As MySqlDataAdapter
        ' The same setup row is read again for the fields. Because the loop assigns on each row,
        ' the last row wins. If there are no rows, the fields keep their earlier values, which are
        ' initially Nothing and 0, so both buttons stay hidden.
        cmd2 = New MySqlCommand("select * from vouchertype_reportrepairorder where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", Common.conn)
        ds2 = New DataSet
        da = New MySqlDataAdapter
        da.SelectCommand = cmd2
        da.Fill(ds2, "vouchertype_reportrepairorder")
        For I As Integer = 0 To ds2.Tables(0).Rows.Count - 1
            Dim dr2 As DataRow = ds2.Tables(0).Rows(I)
            baseTrans_VoucherType_Id = dr2.Item("baseTrans_VoucherType_Id")
            PrintType1_Id = dr2.Item("PrintType1_Id")
            PrintType2_Id = dr2.Item("PrintType2_Id")
            dr2 = Nothing
        Next
        Cmd_General.Visible = IIf(PrintType1_Id = 0, False, True)
        Cmd_PartyWise.Visible = IIf(PrintType2_Id = 0, False, True)

        Dim ds3 As DataSet
        ' The voucher type list from the setup row feeds an IN list here, so the repair-order
        ' settings follow whichever base types the report setup names.
        ds3 = Common.MyDataSet("select * from vouchertype_repairorder where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & baseTrans_VoucherType_Id & ")", "vouchertype_repairorder")
        For I As Integer = 0 To ds3.Tables(0).Rows.Count - 1
            Dim dr3 As DataRow = ds3.Tables(0).Rows(I)
            Party_VoucherTypeId = dr3.Item("Party_VoucherTypeId")
            Repairer_VoucherTypeId = dr3.Item("Repairer_VoucherTypeId")
            Repairer_Enabled = dr3.Item("Repairer_Enabled")
            RO_VoucherTypeId = dr3.Item("RO_VoucherTypeId")
            Role_Id = dr3.Item("Role_Id")
            dr3 = Nothing
        Next
        Tlp_RO.Visible = IIf(Role_Id = 2, True, False)
    End Sub

    ''' <summary>
    ''' Handles both print buttons and tells them apart by control name, so renaming either button
    ''' changes which branch runs.
    ''' </summary>
    Private Sub Generate_Report(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_General.Click, Cmd_PartyWise.Click
        Dim cmd As MySqlCommand
        ' The same rights query as the setup check, but for the Print access type. No row or a
        ' zero right stops printing.
        cmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", Common.conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasRights As Integer = cmd.ExecuteScalar
        If HasRights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The clicked button is disabled while the report is built and re-enabled on both exit
        ' paths below, so a second click cannot start a parallel build.
        sender.Enabled = False

        Dim RepObject As Object
        RepObject = Nothing

        ' Only print type 1 produces a report, and both buttons then build the same report class
        ' with the same formula. Any other type leaves RepObject Nothing and returns quietly.
        Select Case sender.name
            Case "Cmd_General"
                Select Case PrintType1_Id
                    Case 1
                        ' The selection formula goes on the shared viewer before the report source
                        ' is assigned further down.
                        Frm_PrintPreview.rpt_Viewer.SelectionFormula = MakeCriteria_RO()
                        RepObject = New Dsr_RepairOrderReportGeneral
                End Select
            Case "Cmd_PartyWise"
                Select Case PrintType2_Id
                    Case 1
                        Frm_PrintPreview.rpt_Viewer.SelectionFormula = MakeCriteria_RO()
                        RepObject = New Dsr_RepairOrderReportGeneral
                End Select
        End Select

        If RepObject Is Nothing Then
            sender.Enabled = True
            Exit Sub
        End If

        ' The heading is the form caption plus the button text with its & accelerator markers
        ' removed, so "&Print" would add " - Print". The report must contain a text object named
        ' Txt_Heading1.
        CType(RepObject.ReportDefinition.ReportObjects.Item("Txt_Heading1"), TextObject).Text = Me.Text & " - " & Replace(sender.text, "&", "")

        Dim MyCriteriaText As String = ""

        ' Each criterion starts with a line break, and Trim later removes the leading one. The
        ' invoice lines only test for empty text, so a non-numeric entry is listed here even
        ' though MakeCriteria_RO leaves it out of the formula.
        MyCriteriaText = MyCriteriaText & IIf(Txt_InvFrom.Text = "", "", vbCrLf & "From # " & Txt_InvFrom.Text) & IIf(Txt_InvTo.Text = "", "", vbCrLf & "To # " & Txt_InvTo.Text)
        MyCriteriaText = MyCriteriaText & IIf(Dt_From.Checked = False, "", vbCrLf & "From date: " & Dt_From.Text) & IIf(Dt_To.Checked = False, "", vbCrLf & "To Date: " & Dt_To.Text)
        ' The summary labels are the report's wording ("G.P.", "Vehicle", "BLT") for the
        ' reference, name and cell filters.
        MyCriteriaText = MyCriteriaText & IIf(Txt_Ref.Text = "", "", vbCrLf & "G.P.: " & Txt_Ref.Text)
        MyCriteriaText = MyCriteriaText & IIf(Txt_CustName.Text = "", "", vbCrLf & "Vehicle: " & Txt_CustName.Text)
        MyCriteriaText = MyCriteriaText & IIf(Txt_CustCell.Text = "", "", vbCrLf & "BLT: " & Txt_CustCell.Text)
        MyCriteriaText = MyCriteriaText & IIf(SlcMultiCombo_Customer.MyText = "", "", vbCrLf & "Party: " & SlcMultiCombo_Customer.MyText & "(" & SlcMultiCombo_Customer.MyId & ")")
        MyCriteriaText = MyCriteriaText & IIf(Txt_Remarks.Text = "", "", vbCrLf & "Remarks: " & Txt_Remarks.Text)

        Dim paramFields As New ParameterFields()
        Dim paramField As New ParameterField()
        Dim discreteVal As New ParameterDiscreteValue()
        ' The report must declare a parameter named CriteriaText; the viewer receives it through
        ' ParameterFieldInfo rather than through the report object.
        paramField.ParameterFieldName = "CriteriaText"
        discreteVal.Value = Trim(MyCriteriaText)
        paramField.CurrentValues.Add(discreteVal)
        paramFields.Add(paramField)

        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = paramFields
        Frm_PrintPreview.rpt_Viewer.ReportSource = RepObject
        ' The preview opens as an MDI child of the main window before the print button is
        ' re-enabled.
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
        sender.Enabled = True
    End Sub

    ''' <summary>
    ''' The Open right is checked when the form is first shown; without it the form is disposed
    ''' before any layout is done.
    ''' </summary>
    Private Sub rpt_VoucherRegister_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Dim cmd As MySqlCommand
        cmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", Common.conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasRights As Integer = cmd.ExecuteScalar
        If HasRights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Me.Dispose()
            Exit Sub
        End If

        Lbl_FormCaption.Text = Me.Text
        ' The menu button caption mirrors the current visibility of the main window's menu panel.
        If mdiMain.TableLayoutPanel1.Visible = True Then
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Cmd_ShowMenu.Text = "Show &Menu"
        End If
        ' When cascading is off, the form fills the parent's display area less 7 pixels each way.
        If Common.AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            Me.Left = 0
            Me.Top = 0
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height - 7
        End If
    End Sub

    ''' <summary>
    ''' The lookup is refetched each time the list drops down, filtered by company, fiscal year, the
    ''' typed text with single quotes removed, and Party_VoucherTypeId. That id is 0 until setup
    ''' finds a row, giving "in (0)". The returned columns are aliased to match ColumnsToDisplay.
    ''' </summary>
    Private Sub SlcMultiCombo_Customer_Dropdown() Handles SlcMultiCombo_Customer.Dropdown
        Dim cmd As MySqlCommand
        Dim da As MySqlDataAdapter
        Dim ods As DataTable
        cmd = New MySqlCommand("SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' FROM            customers LEFT OUTER JOIN letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id WHERE  customers.companies_id=" & Cmb_Companies.SelectedValue & " and customers.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and customers.Customer_name like '%" & Replace(SlcMultiCombo_Customer.MyText, "'", "") & "%' and customers.vouchertype_id in (" & Party_VoucherTypeId & ") ", Common.conn)
        ods = New DataTable
        da = New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(ods)
        SlcMultiCombo_Customer.Table = ods
        SlcMultiCombo_Customer.DisplayMember = "id"
        SlcMultiCombo_Customer.ColumnsToDisplay = New String() {"Id", "Name", "Contact", "Address", "Head", "Cust Type", "Hid"}
    End Sub

    ''' <summary>
    ''' Mirrors the customer lookup, but filters by Repairer_VoucherTypeId and fills the repairer
    ''' combo.
    ''' </summary>
    Private Sub SlcMultiCombo_ProcessCont_Dropdown() Handles SlcMultiCombo_Repairer.Dropdown
        Dim cmd As MySqlCommand
        Dim da As MySqlDataAdapter
        Dim ods As DataTable
        cmd = New MySqlCommand("SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' FROM            customers LEFT OUTER JOIN letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id WHERE  customers.companies_id=" & Cmb_Companies.SelectedValue & " and customers.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and customers.Customer_name like '%" & Replace(SlcMultiCombo_Repairer.MyText, "'", "") & "%' and customers.vouchertype_id in (" & Repairer_VoucherTypeId & ") ", Common.conn)
        ods = New DataTable
        da = New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(ods)
        SlcMultiCombo_Repairer.Table = ods
        SlcMultiCombo_Repairer.DisplayMember = "id"
        SlcMultiCombo_Repairer.ColumnsToDisplay = New String() {"Id", "Name", "Contact", "Address", "Head", "Cust Type", "Hid"}
    End Sub

    ''' <summary>
    ''' A left padding of 230 reserves room in the main window for the side panel, and 0 gives that
    ''' room back. The caption change goes to every open form so all menu buttons stay in step.
    ''' </summary>
    Private Sub Cmd_ShowMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        If mdiMain.TableLayoutPanel1.Visible = False Then
            Dim myPadding As System.Windows.Forms.Padding
            myPadding = New Windows.Forms.Padding
            myPadding.Left = 230
            mdiMain.Padding = myPadding
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim myPadding As System.Windows.Forms.Padding
            myPadding = New Windows.Forms.Padding
            myPadding.Left = 0
            mdiMain.Padding = myPadding
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Skips the main window by comparing upper-cased names, and searches only each form's
    ''' top-level controls. After the first matching control it re-lays that form, cascading or
    ''' filling the parent, and moves on to the next form.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        For Each Frm As Form In My.Application.OpenForms
            If UCase(Frm.Name) <> "MDIMAIN" Then
                For Each ctrl As Control In Frm.Controls
                    If ctrl.Name = ControlName Then
                        ctrl.Text = NewText
                        If Common.AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(MdiLayout.Cascade)
                        Else
                            Frm.Left = 0
                            Frm.Top = 0
                            Frm.Width = mdiMain.DisplayRectangle.Width - 7
                            Frm.Height = mdiMain.DisplayRectangle.Height - 7
                        End If
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub

    Private Sub tb_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        ' A count of 2 means only the main window and this form are open, so the side menu is
        ' restored before this last child closes.
        If My.Application.OpenForms.Count = 2 Then
            Dim myPadding As System.Windows.Forms.Padding
            myPadding = New Windows.Forms.Padding
            myPadding.Left = 230
            mdiMain.Padding = myPadding
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Clicking either date label steps DateCase 0→1→2→3→0 and applies the new range at once.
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
    ''' The end dates for month, year and fiscal year are built as text ending in " 23:59:59" and
    ''' converted on assignment, so each range covers its whole last day. For example, 31 Dec of
    ''' this year becomes 31 Dec 23:59:59.
    ''' </summary>
    Private Sub ToggleDateCase()
        Select Case DateCase
            Case 0
                Dt_From.Value = Today
                Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
            Case 1
                Dt_From.Value = Common.GetFirstDayOfMonth(Today)
                Dt_To.Value = Common.GetLastDayOfMonth(Today) & " 23:59:59"
            Case 2
                Dt_From.Value = New Date(Date.Now.Year, 1, 1)
                Dt_To.Value = New Date(Date.Now.Year, 12, 31) & " 23:59:59"
            Case 3
                ' The global fiscal year is used here, not the year in the combo. Nothing changes
                ' if that id is not numeric.
                If IsNumeric(Common.Global_FiscalYearId) = True Then
                    Dim cmd As MySqlCommand = New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=" & Common.Global_FiscalYearId, Common.conn)
                    Dim cmd2 As MySqlCommand = New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=" & Common.Global_FiscalYearId, Common.conn)
                    Dt_From.Value = Date.Parse(cmd.ExecuteScalar).ToString("MMM dd, yyyy")
                    Dt_To.Value = Date.Parse(cmd2.ExecuteScalar).ToString("MMM dd, yyyy") & " 23:59:59"
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The setup panel is first moved onto the main panel's place and size, so swapping their
    ''' visibility shows one in place of the other.
    ''' </summary>
    Private Sub Tb_Setup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Setup.Click
        Panel_Setup.Location = Panel_Main.Location
        Panel_Setup.Size = Panel_Main.Size
        Panel_Main.Visible = Not Panel_Main.Visible
        Panel_Setup.Visible = Not Panel_Setup.Visible
    End Sub

    ''' <summary>
    ''' The InputBox prompt is the column name and its default is the current value. Cancel or empty
    ''' input returns an empty string and nothing is saved. The saved value updates the row for this
    ''' company, fiscal year and Me.Tag, but the class fields only pick it up when Setup_VoucherType
    ''' runs again.
    ''' </summary>
    Private Sub Grd_Setup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Setup.DoubleClick
        Dim InputVar As String = InputBox(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value, "Edit Setup", Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value)
        If InputVar = vbNullString Then Exit Sub
        Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = InputVar
        Dim cmd As MySqlCommand = New MySqlCommand("update vouchertype_reportrepairorder set " & Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value & "=@value where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", Common.conn)
        cmd.Parameters.AddWithValue("@value", InputVar)
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Replaces the single-customer combo with the multi-select list and fills that list right
    ''' away, instead of waiting for typing.
    ''' </summary>
    Private Sub Pic_Party_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_Customer.Click
        Tlp_Customer_n.Visible = True
        Tlp_Customer.Visible = False
        Txt_Party_n_TextChanged(sender, e)
    End Sub

    Private Sub Pic_Party_n_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_Customer_n.Click
        Tlp_Customer.Visible = True
        Tlp_Customer_n.Visible = False
    End Sub

    ''' <summary>
    ''' The list is refilled on every keystroke, filtered by company, fiscal year,
    ''' Party_VoucherTypeId and the typed name with quotes removed, and sorted by name.
    ''' </summary>
    Private Sub Txt_Party_n_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Customner_n.TextChanged
        Common.FillListBox(Lst_Customer_n, "customers", "customers.customer_id", "customers.customer_name", " WHERE  customers.companies_id=" & Cmb_Companies.SelectedValue & " and customers.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & Party_VoucherTypeId & ")" & " and customer_name like '%" & Replace(Txt_Customner_n.Text, "'", "") & "%' order by customer_name", "")
    End Sub

    ''' <summary>
    ''' Repairer counterpart of the customer swap, filling the repairer list at once.
    ''' </summary>
    Private Sub Pic_ProcessCont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_ProcessCont.Click
        Tlp_Repairer_n.Visible = True
        Tlp_Repairer.Visible = False
        Txt_ProcessCont_n_TextChanged(sender, e)
    End Sub

    Private Sub Pic_ProcessCont_n_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_Repairer_n.Click
        Tlp_Repairer.Visible = True
        Tlp_Repairer_n.Visible = False
    End Sub

    ''' <summary>
    ''' Refills the repairer list on each keystroke, using Repairer_VoucherTypeId instead of the
    ''' party type.
    ''' </summary>
    Private Sub Txt_ProcessCont_n_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Repairer_n.TextChanged
        Common.FillListBox(Lst_Repairer_n, "customers", "customers.customer_id", "customers.customer_name", " WHERE  customers.companies_id=" & Cmb_Companies.SelectedValue & " and customers.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & Repairer_VoucherTypeId & ")" & " and customer_name like '%" & Replace(Txt_Repairer_n.Text, "'", "") & "%' order by customer_name", "")
    End Sub

End Class
