' Runs the pending-voucher form's startup, search, print and window-layout behaviour. The Open,
' Print and Search actions first run the same rights query. It is keyed on Me.Tag as the voucher
' type id and on the login name, and the action stops when the query yields 0. On Shown the form
' applies bounded fiscal year and company, then calls Setup_VoucherType, which loads the settings
' such as PrintType_Id and DisplayType_Id that printing later reads. A search builds a filter
' string and binds Grd_Results. Double-clicking a result, or pressing Space on it, loads that
' voucher into the entry tab and focuses its matching detail row.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_JV_Pending
    Inherits System.Windows.Forms.Form

    Private Sub Frm_JV_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' ExecuteScalar returns Nothing when no rights row matches, and assigning that to an
        ' Integer gives 0. A missing row and a null right_id are therefore both treated as no
        ' access.
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim iAllowed As Integer = cmd.ExecuteScalar
        If iAllowed = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            ' Exit Sub is needed so none of the setup below runs against the disposed form.
            Me.Dispose()
            Exit Sub
        Else
            Log(Me.Tag, "OPEN", "")
        End If

        Lbl_FormCaption.Text = Me.Text

        ' The caption follows the current visibility of the MDI menu panel, so the button offers
        ' the opposite action.
        If mdiMain.TableLayoutPanel1.Visible Then
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Cmd_ShowMenu.Text = "Show &Menu"
        End If

        ' Combos are set before Setup_VoucherType runs, because that method reads their selected
        ' ids.
        If FiscalYear_Bounded = 1 Then
            ShowComboText(Cmb_FiscalYear, FiscalYear_id)
        End If

        If Company_Bounded = 1 Then
            ShowComboText(Cmb_Company, Company_Id)
        End If


        ' By Shown the form's window exists, so the Me.Created guard inside Setup_VoucherType lets
        ' it run. Blank_All then clears the entry fields it prepared.
        Setup_VoucherType()
        Blank_All()

        If AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(System.Windows.Forms.MdiLayout.Cascade)
        Else
            Me.Left = 0
            Me.Top = 0
            ' Without cascading, the form is placed at the top-left and sized from the MDI
            ' parent's display rectangle.
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height - 7
        End If

        If FiscalYear_Bounded = 1 Then
            Cmb_FiscalYear.Enabled = False
        End If

        If Company_Bounded = 1 Then
            Cmb_Company.Enabled = False
        End If

        ' The "Selected" checkbox column is added before any search, because Cmd_ShowResults_Click
        ' later sets its width by name.
        CreateCheckBoxCol(Grd_Results, "Selected", True)


        ' A nonzero global id opens that transaction at once. It is reset to 0 so later openings
        ' of the form don't reopen it.
        If Not (DefaultTransactionToOpen_Id = 0) Then
            Fill_Master(DefaultTransactionToOpen_Id, 0)
            DefaultTransactionToOpen_Id = 0
        End If
    End Sub

    ''' <summary>
    ''' Refilled on every dropdown, so the list reflects the table contents at the time it opens.
    ''' </summary>
    Private Sub fill_fiscalyear()
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub

    Private Sub fill_Companies()
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub


    Private Sub Cmb_Fiscalyear_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.DropDown
        fill_fiscalyear()
    End Sub

    ''' <summary>
    ''' Empty handler wired to both combos, so changing either selection doesn't reload settings
    ''' here.
    ''' </summary>
    Private Sub Cmb_Fiscalyear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.SelectedIndexChanged, Cmb_Company.SelectedIndexChanged
    End Sub

    Private Sub Cmb_Company_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Company.DropDown
        fill_Companies()
    End Sub

    Private Function MakeCriteria() As String

        ' Returns a report selection formula. For example, Txt_VoucherId "125" gives
        ' "{vouchers_m_pending.voucher_id} = 125 and True", while empty or non-numeric text gives
        ' just "True", which selects every record.
        Return IIf(Not IsNumeric(Txt_VoucherId.Text), "", "{vouchers_m_pending.voucher_id} = " & MyConvertToDecimal(Txt_VoucherId.Text) & " and ") & "True"

    End Function

    Private Sub Tb_Print_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Print.Click
        ' Same rights query as on Shown, checked against the 'Print' access type.
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim iAllowed As Integer = cmd.ExecuteScalar
        If iAllowed = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim rpt As Object


        ' The button is disabled while the report is built and is enabled again at the end.
        Tb_Print.Enabled = False
        rpt = Nothing
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = MakeCriteria()

        ' PrintType_Id comes from the voucher type settings. Any value other than 1, 2 or 7 leaves
        ' rpt as Nothing, so the viewer gets no report source.
        Select Case PrintType_Id
            Case 1
                rpt = New Dsr_VoucherDrCr

            Case 2
                rpt = New Dsr_VoucherDrCr_Tag

            Case 7
                rpt = New Dsr_VoucherDrCr_FOR
        End Select

        ' Passes DisplayType_Id to the report as one discrete value of the parameter field named
        ' DisplayType_Id.
        Dim CRParameterFieldDefinitions As CrystalDecisions.Shared.ParameterFields = New CrystalDecisions.Shared.ParameterFields
        Dim CRParameterFieldDefinition As CrystalDecisions.Shared.ParameterField = New CrystalDecisions.Shared.ParameterField
        Dim CurrentValue As CrystalDecisions.Shared.ParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue

        CRParameterFieldDefinition.ParameterFieldName = "DisplayType_Id"
        CurrentValue.Value = DisplayType_Id
        CRParameterFieldDefinition.CurrentValues.Add(CurrentValue)
        CRParameterFieldDefinitions.Add(CRParameterFieldDefinition)

        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = CRParameterFieldDefinitions
        Frm_PrintPreview.rpt_Viewer.ReportSource = rpt

        ' Frm_PrintPreview is used through its default instance, so every print reuses the same
        ' preview form.
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()

        Tb_Print.Enabled = True
    End Sub


    Private Sub Txt_AmountFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_AmountFrom.KeyPress
        '*** for valid numeric entry *****
        Dim strValidChars As String = "0123456789"
        ' Character code 8 is Backspace. It is let through so digits can still be deleted. Every
        ' other non-digit key, including a minus sign or decimal point, is suppressed.
        If (Asc(e.KeyChar) = 8) Then
            Return
        End If

        If strValidChars.IndexOf(e.KeyChar) = -1 Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Same digit-only rule as Txt_AmountFrom.
    ''' </summary>
    Private Sub Txt_Amountto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_AmountTo.KeyPress
        '*** for valid numeric entry *****
        Dim strValidChars As String = "0123456789"
        If (Asc(e.KeyChar) = 8) Then
            Return
        End If

        If strValidChars.IndexOf(e.KeyChar) = -1 Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Same digit-only rule as the amount boxes.
    ''' </summary>
    Private Sub Txt_voucheridFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_VoucherIdFrom.KeyPress
        '*** for valid numeric entry *****
        Dim strValidChars As String = "0123456789"
        If (Asc(e.KeyChar) = 8) Then
            Return
        End If

        If strValidChars.IndexOf(e.KeyChar) = -1 Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Same digit-only rule as the amount boxes.
    ''' </summary>
    Private Sub Txt_VoucherIdto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_VoucherIdTo.KeyPress
        '*** for valid numeric entry *****
        Dim strValidChars As String = "0123456789"
        If (Asc(e.KeyChar) = 8) Then
            Return
        End If

        If strValidChars.IndexOf(e.KeyChar) = -1 Then
            e.Handled = True
        End If

    End Sub

    Private Sub SlcMultiCombo_Coa_Dropdown() Handles SlcMultiCombo_Coa.Dropdown
        ' Both ids are written straight into the query below, so a non-numeric selection leaves
        ' the list unchanged.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then
            Exit Sub
        End If
        ' Lists distinct account names from pending details in the selected fiscal year and
        ' company, with Id fixed at 0. Typed text "cash" becomes the pattern "%cash%", a substring
        ' match.
        Dim cmd As New MySqlCommand("select 0 as Id,table_1.Name from (SELECT distinct coa_name 'Name' FROM vouchers_d_pending inner join vouchers_m_pending on vouchers_m_pending.voucher_id=vouchers_d_pending.voucher_id WHERE  (fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & ") AND (companies_id=" & Cmb_Company.SelectedValue & ") and (coa_name like @coa_name)) as table_1", conn)
        cmd.Parameters.AddWithValue("@coa_name", "%" & SlcMultiCombo_Coa.MyText & "%")
        Dim ds As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(ds)


        SlcMultiCombo_Coa.Table = ds
        SlcMultiCombo_Coa.DisplayMember = "Id"
        SlcMultiCombo_Coa.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    Private Sub Cmd_ShowResults_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ShowResults.Click
        Dim sSQL, sFilter As String
        Dim ds As DataSet

        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim iAllowed As Integer = cmd.ExecuteScalar
        If iAllowed = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        Else
            Log(Me.Tag, "SHOW RESULT", "")
        End If


        ' The grid code below looks up columns by these aliases ('Ctrl #', 'Dated', 'Account',
        ' 'Amount', 'Clear Description'), so renaming an alias breaks those lookups. A Clear_Date
        ' of 1901-01-01 is shown as blank.
        sSQL = "SELECT vouchers_m_pending.voucher_id as 'Ctrl #',vouchers_d_pending.voucher_id2,vouchertype_id ,vouchers_m_pending.display_id AS 'V.Id.', vouchers_d_pending.chq_detail as 'Chq. No.', vouchers_d_pending.Bank_Name as 'Bank',vouchers_d_pending.Branch_Name as 'Branch',vouchers_d_pending.amount as Amount, vouchers_d_pending.chq_dated AS 'Dated', coa_name as Account, Rec_From 'Rec From', if(Clear_Date='1901-01-01','',Clear_Date) 'Clear Date', vouchers_d_pending.narration 'Clear Description' FROM vouchers_m_pending INNER JOIN vouchers_d_pending ON vouchers_m_pending.voucher_id = vouchers_d_pending.voucher_id "

        sFilter = ""
        ' Each clause starts with " and " so it can follow "where 1=1", and empty fields add
        ' nothing. For example, DisplayIdFrom "10" with an empty To adds only " and
        ' vouchers_m_pending.display_Id>=10".
        sFilter = sFilter & " and vouchers_m_pending.vouchertype_id=" & Me.Tag & " "
        sFilter = sFilter & IIf(Txt_DisplayIdFrom.Text = "", "", " and vouchers_m_pending.display_Id>=" & MyConvertToDecimal(Txt_DisplayIdFrom.Text))
        sFilter = sFilter & IIf(Txt_DisplayIdTo.Text = "", "", " and vouchers_m_pending.display_Id<=" & MyConvertToDecimal(Txt_DisplayIdTo.Text))
        sFilter = sFilter & IIf(Txt_VoucherIdFrom.Text = "", "", " and vouchers_m_pending.voucher_id>=" & MyConvertToDecimal(Txt_VoucherIdFrom.Text))
        sFilter = sFilter & IIf(Txt_VoucherIdTo.Text = "", "", " and vouchers_m_pending.voucher_id<=" & MyConvertToDecimal(Txt_VoucherIdTo.Text))

        ' Cheque-date bounds apply only when the picker's checkbox is ticked.
        sFilter = sFilter & IIf(Dt_From.Checked, " and chq_dated >= '" & MySqlDateTime(Dt_From.Value) & "' ", "")
        sFilter = sFilter & IIf(Dt_To.Checked, " and chq_dated <= '" & MySqlDateTime(Dt_To.Value) & "' ", "")
        ' Text filters are escaped with EscapeString and wrapped in % for substring matching.
        sFilter = sFilter & IIf(SlcMultiCombo_Coa.MyText = "", "", " and vouchers_d_pending.coa_name like '%" & MySqlHelper.EscapeString("" & SlcMultiCombo_Coa.MyText) & "%'")


        sFilter = sFilter & IIf(Txt_Narration.Text = "", "", " and narration like '%" & MySqlHelper.EscapeString("" & Txt_Narration.Text) & "%'")
        sFilter = sFilter & IIf(Txt_AmountFrom.Text = "", "", " and amount>=" & MyConvertToDecimal(Txt_AmountFrom.Text))
        sFilter = sFilter & IIf(Txt_AmountTo.Text = "", "", " and amount<=" & MyConvertToDecimal(Txt_AmountTo.Text))

        ' The table name passed here must equal the DataMember set below for the grid to bind.
        ds = MyDataSet(sSQL & " where  1=1 " & sFilter, "vouchers_m_pending")

        Application.DoEvents()
        Grd_Results.DataSource = ds
        Grd_Results.DataMember = "vouchers_m_pending"
        Grd_Results.RowHeadersVisible = False

        ' Widths are set after binding because the bound columns exist only then.
        Grd_Results.Columns("Selected").Width = 55
        Grd_Results.Columns("Dated").Width = 120
        Grd_Results.Columns("Account").Width = 126
        Grd_Results.Columns("Clear Description").Width = 157
        Grd_Results.Columns("Amount").Width = 100

        ' These id columns are hidden but still read by the double-click handler.
        Grd_Results.Columns("Ctrl #").Visible = False
        Grd_Results.Columns("voucher_id2").Visible = False
        Grd_Results.Columns("vouchertype_id").Visible = False

        Application.DoEvents()
        Grd_Results.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_Results.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        ' Runs the select-none toolbar handler after every search.
        Tb_ActionSelectNone_Click(sender, e)

    End Sub

    Private Sub Grd_Results_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Results.DoubleClick
        ' A visible Revert button means a transaction is open, so nothing is loaded over it.
        If Tb_Revert.Visible = True Then
            MsgBox("Cannot open the selected transaction" & vbCrLf & "A transaction is already open", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Y is negative when there is no current cell, for example in an empty grid.
        If Grd_Results.CurrentCellAddress.Y < 0 Then
            Exit Sub
        End If
        Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_Entry")
        Blank_All()

        ' The hidden 'Ctrl #' column holds the master voucher_id that is loaded.
        Fill_Master(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Ctrl #").Value, 0)

        ' Finds the detail row whose Id2 equals the result's voucher_id2 and focuses it. If no row
        ' matches, focus is not moved.
        For i As Integer = 0 To Grd_JV.Rows.Count - 1
            If Grd_JV.Rows(i).Cells("Id2").Value = Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("voucher_id2").Value Then
                SetFocusOnGrd(i)
                Exit For
            End If
        Next
    End Sub


    Private Sub Grd_Results_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Grd_Results.KeyPress
        Select Case e.KeyChar
            ' Space opens the current result, the same as a double-click.
            Case Chr(32)
                Grd_Results_DoubleClick(sender, e)
        End Select
    End Sub

    Private Sub Cmd_ShowMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click

        ' Showing the menu sets a 230-pixel left padding on the MDI parent; hiding it sets 0. In
        ' both cases the button caption is updated on every open child form.
        If mdiMain.TableLayoutPanel1.Visible = False Then
            Dim mysetting As Padding = New Padding
            mysetting.Left = 230
            mdiMain.Padding = mysetting
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim mysetting As Padding = New Padding
            mysetting.Left = 0
            mdiMain.Padding = mysetting
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If


    End Sub


    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        Dim openForm As Form, ctrl As Control
        For Each openForm In My.Application.OpenForms
            ' The MDI parent is skipped by a case-insensitive name check. Only each form's
            ' top-level controls are searched, not controls inside containers.
            If UCase(openForm.Name) <> "MDIMAIN" Then
                For Each ctrl In openForm.Controls
                    If ctrl.Name = ControlName Then
                        ctrl.Text = NewText
                        If AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(System.Windows.Forms.MdiLayout.Cascade)
                        Else
                            openForm.Left = 0
                            openForm.Top = 0
                            openForm.Width = mdiMain.DisplayRectangle.Width - 7
                            openForm.Height = mdiMain.DisplayRectangle.Height - 7
                        End If

                        ' Exit For leaves only the inner control loop, so the remaining forms are
                        ' still updated.
                        Exit For
                    End If
                Next
            End If
        Next

    End Sub

    Private Sub tb_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        ' With exactly two open forms, closing this one leaves one, and the menu panel is shown
        ' again first.
        If My.Application.OpenForms.Count = 2 Then
            Dim mysetting As Padding = New Padding
            mysetting.Left = 230
            mdiMain.Padding = mysetting
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub


    Private Sub Grd_Setup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Setup.DoubleClick
        Dim response As String
        If Grd_Setup.CurrentCellAddress.Y < 0 Then
            Exit Sub
        End If
        ' The prompt is the parameter name and the default is its current value. Cancel returns an
        ' empty string, which equals Nothing here, so cancelling or clearing the value changes
        ' nothing.
        response = InputBox(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value, "Edit Setup", Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value)
        If response <> Nothing Then
            Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = response
            ' The parameter name in column 0 is used as the SQL column name. Only the settings row
            ' for the selected company, fiscal year and voucher type is updated.
            ExecuteQuery("update vouchertype_transacc set " & Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value & "='" & MySqlHelper.EscapeString(response) & "' where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")")
        End If
    End Sub

    Private Sub Tb_Refresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Refresh.Click
        ' Both combo ids are concatenated into the query, so they must be numeric.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) _
        Then
            Exit Sub
        End If
        ' Toggled here and again after the fill, so the toolbar is hidden during the reload and
        ' then returns to its earlier state.
        Tb_Navigation.Visible = Not Tb_Navigation.Visible
        ' A nonzero bounded id overrides the combo. For example, FiscalYear_id 0 with combo value
        ' 3 adds " and vouchers_m_pending.fiscalyear_id=3".
        sqlCmd_JV = New MySqlCommand("SELECT vouchers_m_pending.* FROM vouchers_m_pending  WHERE  (vouchers_m_pending.vouchertype_id = (" & Me.Tag & ")) " & _
        IIf(FiscalYear_id = 0, " and vouchers_m_pending.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, " and vouchers_m_pending.fiscalyear_id=" & FiscalYear_id) & _
        IIf(Company_Id = 0, " and vouchers_m_pending.companies_id=" & Cmb_Company.SelectedValue, " and vouchers_m_pending.companies_id=" & Company_Id) & _
        " order by vouchers_m_pending.display_id", conn)
        da_JV.SelectCommand = sqlCmd_JV
        ' Reset clears the old tables and schema, so refilled rows don't mix with earlier ones.
        ds_JV.Reset()
        da_JV.Fill(ds_JV, "vouchers_m_pending")
        Tb_Navigation.Visible = Not Tb_Navigation.Visible
    End Sub

    Private Sub SetFocusOnGrd(ByVal r As Integer)
        With Grd_JV
            ' Requires rows and a non-negative index. From r it steps upward past hidden rows to
            ' the nearest visible one, then selects and focuses its first cell.
            If .RowCount > 0 And r >= 0 Then
                While Not .Rows(r).Visible
                    r = r - 1
                End While
                .Rows(r).Selected = True
                .CurrentCell = .Rows(r).Cells(0)
                .Focus()
            End If
        End With
    End Sub


End Class
