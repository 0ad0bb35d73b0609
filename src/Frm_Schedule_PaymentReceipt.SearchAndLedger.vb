' Runs the search, print and housekeeping side of a scheduled-transaction form. Each rights check
' sends one query that matches the logged-in user name, the voucher type held in Me.Tag and an
' access type name ('Open', 'Search' or 'Print'). A zero result means the user has no right. The
' search builds a filtered query whose results fill Grd_Results with each scheduled entry's debit
' and credit totals, and double-clicking a row loads that entry into the entry tab through
' Blank_All and Fill_Master. Ticking rows keeps running debit and credit totals in two status
' labels, which the single-click, select-all and select-none handlers must keep in step.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_Schedule_PaymentReceipt
    Inherits System.Windows.Forms.Form

    Private Sub Tb_find_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_find.Click
        ' ExecuteScalar returns Nothing when no rights row matches, and VB turns that into 0 for
        ' the Integer. So a missing row and an ifnull'd right_id both end up as "no right".
        Dim sqlCmd As MySqlCommand = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        sqlCmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim co As Integer = sqlCmd.ExecuteScalar
        If co = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)

        Else
            ' With the right, this only switches to the list tab; the query itself runs from
            ' Cmd_ShowResults_Click.
            Tab_Main.SelectedTab = Me.Tab_Main.TabPages.Item("Tab_List")
        End If
    End Sub


    Private Sub Frm_JV_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' The Open right is checked before any control is set up, so a denied user never sees a
        ' filled form.
        Dim sqlCmd As MySqlCommand = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        sqlCmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim co As Integer = sqlCmd.ExecuteScalar
        If co = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            ' Dispose closes the form at once, and Exit Sub stops the remaining setup from
            ' touching the disposed controls.
            Me.Dispose()
            Exit Sub
        End If

        Lbl_FormCaption.Text = Me.Text
        If mdiMain.TableLayoutPanel1.Visible Then
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Cmd_ShowMenu.Text = "Show &Menu"
        End If

        If FiscalYear_Bounded = 1 Then ShowComboText(Cmb_FiscalYear, FiscalYear_id)
        If Company_Bounded = 1 Then ShowComboText(Cmb_Company, Company_Id)

        Setup_VoucherType()
        Blank_All()

        If AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            Me.Left = 0
            Me.Top = 0
            ' Without cascading, the form fills the MDI client area less 7 pixels in each
            ' direction.
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height - 7
        End If

        If FiscalYear_Bounded = 1 Then Cmb_FiscalYear.Enabled = False
        If Company_Bounded = 1 Then Cmb_Company.Enabled = False

        ' The "Selected" checkbox column is what the click, select-all and select-none handlers
        ' read and write by name.
        CreateCheckBoxCol(Grd_Results, "Selected", True)

        ' A non-zero id requests a specific entry at open time. It is cleared after loading so the
        ' next form shown does not reopen the same entry.
        If DefaultTransactionToOpen_Id <> 0 Then
            Fill_Master(DefaultTransactionToOpen_Id, 0, Cmb_FiscalYear.SelectedValue, Cmb_Company.SelectedValue)
            DefaultTransactionToOpen_Id = 0
        End If
    End Sub

    Private Sub fill_fiscalyear()
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub
    Private Sub fill_Companies()
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub
    ''' <summary>
    ''' The combos are refilled on every dropdown, so they reflect the current table contents rather
    ''' than a list cached at load.
    ''' </summary>
    Private Sub Cmb_Fiscalyear_DropDown(sender As Object, e As EventArgs) Handles Cmb_FiscalYear.DropDown
        fill_fiscalyear()
    End Sub
    Private Sub Cmb_Fiscalyear_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cmb_FiscalYear.SelectedIndexChanged, Cmb_Company.SelectedIndexChanged

    End Sub
    Private Sub Cmb_Company_DropDown(sender As Object, e As EventArgs) Handles Cmb_Company.DropDown
        fill_Companies()
    End Sub
    Private Function MakeCriteria() As String
        ' Builds a report selection formula. For example, "42" gives
        ' "{scheduled_trans_m.SchTransM_Id} = 42 and True", while empty or non-numeric text gives
        ' just "True", which selects every record.
        MakeCriteria = IIf(Not IsNumeric(Txt_VoucherId.Text), "", "{scheduled_trans_m.SchTransM_Id} = " & Val(Txt_VoucherId.Text) & " and ") & "True"
    End Function
    Private Sub Tb_Print_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Print.Click

        Dim sqlCmd As MySqlCommand = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        sqlCmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        Dim co As Integer = sqlCmd.ExecuteScalar
        If co = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)

        Else



            ' The button stays disabled while the preview is prepared and is enabled again after
            ' the preview form is shown.
            Tb_Print.Enabled = False


            Dim MyReport
            MyReport = Nothing

            frm_PrintPreview.rpt_Viewer.SelectionFormula = MakeCriteria()

            ' Only PrintType_Id 1 picks a report class; any other value leaves MyReport as
            ' Nothing, and that is what the viewer receives as its source.
            Select Case PrintType_Id
                Case 1
                    MyReport = New Dsr_VoucherDrCr
                Case Else
            End Select


            frm_PrintPreview.rpt_Viewer.ReportSource = MyReport
            frm_PrintPreview.MdiParent = mdiMain
            frm_PrintPreview.Show()
            Tb_Print.Enabled = True


        End If

    End Sub
    ''' <summary>
    ''' Shared by both Display_Id range boxes. Backspace (character code 8) passes, and any typed
    ''' key other than a digit is swallowed by setting Handled.
    ''' </summary>
    Private Sub Txt_voucheridFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_VoucherIdTo.KeyPress, Txt_VoucherIdFrom.KeyPress
        Dim Validstring As String
        Validstring = "0123456789"
        If Asc(e.KeyChar) = 8 Then Exit Sub
        If Validstring.IndexOf(e.KeyChar) = -1 Then
            e.Handled = True
        End If
    End Sub
    Private Sub SlcMultiCombo_PartyFind_Dropdown() Handles SlcMultiCombo_PartyFind.Dropdown
        Dim sqlCmd As MySqlCommand
        ' Lists active customers of the party voucher type in the selected fiscal year and company
        ' whose names contain the typed text. Single quotes are stripped before the text is
        ' wrapped in % for LIKE.
        sqlCmd = New MySqlCommand("SELECT customers.customer_id as 'Id', customers.customer_name 'Name' FROM customers WHERE customers.vouchertype_id=" & PartyVoucherType_Id & _
                                  " and (customers.active = 1) AND (customers.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & ") AND (customers.companies_id=" & Cmb_Company.SelectedValue & ") and (customers.customer_name like @party_name)", conn)
        sqlCmd.Parameters.AddWithValue("@party_name", "%" & Replace(CType(SlcMultiCombo_PartyFind.MyText, String), "'", "") & "%")

        Dim itemTable As New DataTable
        Dim itemAdapter As New MySqlDataAdapter

        itemAdapter.SelectCommand = sqlCmd
        itemAdapter.Fill(itemTable)

        SlcMultiCombo_PartyFind.Table = itemTable
        SlcMultiCombo_PartyFind.DisplayMember = "Id"
        SlcMultiCombo_PartyFind.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub
    Private Sub Cmd_ShowResults_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ShowResults.Click

        Dim sqlCmd As MySqlCommand = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        sqlCmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim co As Integer = sqlCmd.ExecuteScalar
        If co = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If


        ' The Debit column sums an entry's positive detail amounts and the Credit column sums the
        ' negated negative ones, with ifnull giving 0 when there are no details. For example,
        ' amounts 100, -40 and -60 give Debit 100 and Credit 100.
        Dim SqlCommand1 As String = "SELECT scheduled_trans_m.SchTransM_Id, scheduled_trans_m.Display_Id as Id, customers.customer_name as 'Party Name', vouchertype.vouchertype_name as 'Entry Type', scheduled_trans_m.Entry_Name as 'Entry Detail', (SELECT ifnull(sum(if(Amount>0,Amount,0)),0) FROM scheduled_trans_d WHERE scheduled_trans_d.SchTransM_Id=scheduled_trans_m.SchTransM_Id) as Debit, (SELECT ifnull(sum(if(Amount<0,-Amount,0)),0) FROM scheduled_trans_d WHERE scheduled_trans_d.SchTransM_Id=scheduled_trans_m.SchTransM_Id) as Credit FROM (scheduled_trans_m INNER JOIN vouchertype ON (scheduled_trans_m.Entry_VoucherTypeId = vouchertype.vouchertype_id)) INNER JOIN customers ON (scheduled_trans_m.Party_Id = customers.customer_id)"


        Dim Wherepart As String = ""
        ' Every clause starts with " and " so it can follow "where 1=1". The voucher type filter
        ' is always applied.
        Wherepart = " and scheduled_trans_m.vouchertype_id=" & Me.Tag & " "

        ' A blank bound leaves that side of the range open, and Val converts the text: From "10"
        ' and To "20" give Display_Id>=10 and Display_Id<=20. Fiscal year and company are tested
        ' by combo text but filtered by SelectedValue. The party clause is added only when text
        ' was typed.
        Wherepart = Wherepart & IIf(Txt_VoucherIdFrom.Text = "", "", " and scheduled_trans_m.Display_Id>=" & Val(Txt_VoucherIdFrom.Text)) & _
                IIf(Txt_VoucherIdTo.Text = "", "", " and scheduled_trans_m.Display_Id<=" & Val(Txt_VoucherIdTo.Text)) & _
                IIf(Cmb_FiscalYear.Text = "", "", " and scheduled_trans_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " ") & _
                 IIf(Cmb_Company.Text = "", "", " and scheduled_trans_m.company_id=" & Cmb_Company.SelectedValue & " ") & _
        IIf(SlcMultiCombo_PartyFind.MyText = "", "", " and customers.customer_name like @party_name")


        Dim sqlcmd1 As New MySqlCommand(SqlCommand1 & " where  1=1 " & Wherepart & " order by scheduled_trans_m.Display_Id ", conn)
        ' The parameter is always added, even when the party clause is absent. Here single quotes
        ' become backticks, whereas the dropdown query strips them.
        sqlcmd1.Parameters.AddWithValue("@party_name", "%" & Replace(CType(SlcMultiCombo_PartyFind.MyText, String), "'", "`") & "%")

        Dim itemAdapter1 As New MySqlDataAdapter
        Dim itemTable1 As New DataSet
        itemAdapter1.SelectCommand = sqlcmd1
        itemAdapter1.Fill(itemTable1, "scheduled_trans_m")

        Application.DoEvents()

        Grd_Results.DataSource = itemTable1
        Grd_Results.DataMember = ("scheduled_trans_m")

        Grd_Results.RowHeadersVisible = False
        ' The id column is hidden but kept, because the double-click handler reads it to open the
        ' entry.
        Grd_Results.Columns("SchTransM_Id").Visible = False

        Application.DoEvents()
        Grd_Results.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_Results.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        Set_GridColumnAutoSizeMode(Grd_Results)

        ' Clearing the selection zeroes both totals and unticks every row, so the totals start
        ' consistent with the fresh result set.
        Tb_ActionSelectNone_Click(sender, e)

    End Sub
    Private Sub Grd_Results_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Results.DoubleClick
        ' A visible Tb_Revert is taken to mean an entry is already open in the entry tab, so
        ' opening another is refused.
        If Tb_Revert.Visible Then
            MsgBox("Cannot open the selected transaction" & vbNewLine & "A transaction is already open", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Y is negative when there is no current cell, for example in an empty grid.
        If Grd_Results.CurrentCellAddress.Y < 0 Then Exit Sub
        Tab_Main.SelectedTab = Me.Tab_Main.TabPages.Item("Tab_Entry")
        ' The entry tab is cleared before Fill_Master so no fields carry over from a previously
        ' shown transaction.
        Blank_All()
        Fill_Master(CType(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("SchTransM_Id").Value, Long), 0, Cmb_FiscalYear.SelectedValue, Cmb_Company.SelectedValue)
    End Sub
    Private Sub Grd_Results_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Grd_Results.KeyPress
        Select Case e.KeyChar
            ' Space opens the current row, giving keyboard users the same action as a
            ' double-click.
            Case Chr(Keys.Space)
                Grd_Results_DoubleClick(sender, e)
        End Select
    End Sub

    Private Sub Cmd_ShowPartyLedger_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ShowPartyLedger.Click

    End Sub
    Private Sub Cmd_PrintPartyLedger_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_PrintPartyLedger.Click

    End Sub



    Private Sub Setup_Ledger(ByVal sender As Object, ByVal Rpt As Object)

    End Sub

    Private Sub Cmd_ShowMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        ' The visibility of TableLayoutPanel1 decides the direction. Showing the menu pads the MDI
        ' client 230 pixels on the left to make room for Panel1, and hiding it sets the padding
        ' back to 0.
        If mdiMain.TableLayoutPanel1.Visible = False Then
            Dim MyPad As Padding
            MyPad = New Padding
            MyPad.Left = 230
            mdiMain.Padding = MyPad
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim MyPad As Padding
            MyPad = New Padding
            MyPad.Left = 0
            mdiMain.Padding = MyPad
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Walks every open form except the MDI parent and checks only each form's top-level Controls
    ''' collection. It renames the first control with the given name, then lays the form out again
    ''' because the client padding changed. With cascading on, the whole MDI is re-cascaded for each
    ''' matching form.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        Dim frm As Form
        For Each frm In My.Application.OpenForms
            If UCase(frm.Name) = "MDIMAIN" Then
            Else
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
        Next
    End Sub


    Private Sub tb_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        ' A count of 2 means only the MDI parent and this form are open, so closing the last child
        ' restores the side menu and its padding.
        If My.Application.OpenForms.Count = 2 Then
            Dim MyPad As Padding
            MyPad = New Padding
            MyPad.Left = 230
            mdiMain.Padding = MyPad
            mdiMain.Panel1.Visible = True

        End If
        Me.Dispose()
    End Sub


    Private Sub Grd_Setup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Setup.DoubleClick
        Dim Option1 As String
        ' Column 0 holds a setting name, used both as the prompt and as the database column to
        ' update, and column 1 holds its value. InputBox returns an empty string on Cancel, and
        ' comparing a String with Nothing tests for empty, so Cancel or blank input skips the
        ' update.
        Option1 = InputBox(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value, "Edit Setup", Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value)
        If Option1 <> Nothing Then
            Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = Option1
            ' Backticks in the column name are doubled for identifier quoting and the value is
            ' passed as a parameter. The update targets the row for the current company, fiscal
            ' year and voucher type.
            Dim sqlCommand As New MySqlCommand("update vouchertype_schtrans set `" & Replace(CStr(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value), "`", "``") & "`=@value where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", conn)
            sqlCommand.Parameters.AddWithValue("@value", Option1)
            sqlCommand.ExecuteNonQuery()
        End If
    End Sub

    Private Sub Tb_Refresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Refresh.Click
        ' Both combos must hold numeric selected values, because those values are concatenated
        ' into the query.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Tb_Navigation.Visible = Not (Tb_Navigation.Visible)

        ' A non-zero global FiscalYear_id or Company_Id overrides the combo value, matching the
        ' bound-scope behaviour set up on Shown.
        sqlCmd_JV = New MySqlCommand("SELECT scheduled_trans_m.*, customers.customer_name as Party_name FROM scheduled_trans_m inner join customers on scheduled_trans_m.party_id=customers.customer_id  WHERE  (scheduled_trans_m.vouchertype_id = (" & Me.Tag & ")) " & _
                                    IIf(FiscalYear_id = 0, " and scheduled_trans_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, " and scheduled_trans_m.fiscalyear_id=" & FiscalYear_id) & _
                                   IIf(Company_Id = 0, " and scheduled_trans_m.company_id=" & Cmb_Company.SelectedValue, " and scheduled_trans_m.company_id=" & Company_Id) & " order by Display_Id", conn)
        da_JV.SelectCommand = sqlCmd_JV

        ' Reset drops the existing tables and schema, so Fill rebuilds "scheduled_trans_m" instead
        ' of merging new rows into old ones.
        ds_JV.Reset()
        da_JV.Fill(ds_JV, "scheduled_trans_m")

        Tb_Navigation.Visible = Not (Tb_Navigation.Visible)

    End Sub


    ''' <summary>
    ''' Walks upward from row r to the nearest visible row, selects it and makes its fourth cell
    ''' current. Nothing happens on an empty grid or when r is negative.
    ''' </summary>
    Private Sub SetFocusOnGrd(ByVal r As Integer)
        With Grd_Schedule
            If .RowCount > 0 And r >= 0 Then
                Do While True
                    If .Rows(r).Visible = True Then Exit Do
                    r = r - 1
                Loop
                .Rows(r).Selected = True
                .CurrentCell = .Rows(r).Cells(3)
                .Focus()
            End If
        End With

    End Sub

    Private Sub Grd_Results_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Grd_Results.CellMouseClick
        Dim ColIndex As Integer
        ColIndex = Grd_Results.CurrentCellAddress.X

        ' Only clicks in the Selected column toggle the tick. The row's Debit and Credit are added
        ' to or taken from the totals; for example, a Debit total of 100 plus a ticked row with
        ' Debit 50 gives 150, and unticking it returns 100.
        If ColIndex = Grd_Results.Columns("Selected").Index Then
            Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Selected").Value = Not (Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Selected").Value)
            Dim IsChecked As Boolean = Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Selected").Value
            If IsChecked Then
                Tb_StatusSelectedDebits.Text = MyConvertToDecimal(Tb_StatusSelectedDebits.Text) + MyConvertToDecimal(CStr(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Debit").Value))
                Tb_StatusSelectedCredits.Text = MyConvertToDecimal(Tb_StatusSelectedCredits.Text) + MyConvertToDecimal(CStr(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Credit").Value))
            Else
                Tb_StatusSelectedDebits.Text = MyConvertToDecimal(Tb_StatusSelectedDebits.Text) - MyConvertToDecimal(CStr(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Debit").Value))
                Tb_StatusSelectedCredits.Text = MyConvertToDecimal(Tb_StatusSelectedCredits.Text) - MyConvertToDecimal(CStr(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Credit").Value))
            End If
        End If

        ' The totals are reformatted as currency after every click, and MyConvertToDecimal parses
        ' that formatted text back on the next click.
        Tb_StatusSelectedDebits.Text = MyConvertToCurrency(CDec(Tb_StatusSelectedDebits.Text))
        Tb_StatusSelectedCredits.Text = MyConvertToCurrency(CDec(Tb_StatusSelectedCredits.Text))
    End Sub

    Private Sub Tb_ActionSelectAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_ActionSelectAll.Click
        If Grd_Results.RowCount <= 0 Then Exit Sub
        ' The totals restart from 0 before summing, so selecting all on a partly ticked grid does
        ' not count any row twice.
        Tb_StatusSelectedDebits.Text = 0
        Tb_StatusSelectedCredits.Text = 0
        For r As Integer = 0 To Grd_Results.RowCount - 1
            Grd_Results.Rows(r).Cells("Selected").Value = True
            Tb_StatusSelectedDebits.Text = MyConvertToDecimal(Tb_StatusSelectedDebits.Text) + MyConvertToDecimal(CStr(Grd_Results.Rows(r).Cells("Debit").Value))
            Tb_StatusSelectedCredits.Text = MyConvertToDecimal(Tb_StatusSelectedCredits.Text) + MyConvertToDecimal(CStr(Grd_Results.Rows(r).Cells("Credit").Value))
            ' DoEvents lets the UI repaint between rows on large result sets.
            Application.DoEvents()
        Next

        Tb_StatusSelectedDebits.Text = MyConvertToCurrency(CDec(Tb_StatusSelectedDebits.Text))
        Tb_StatusSelectedCredits.Text = MyConvertToCurrency(CDec(Tb_StatusSelectedCredits.Text))

    End Sub

    Private Sub Tb_ActionSelectNone_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_ActionSelectNone.Click
        ' Clearing zeroes the totals directly rather than subtracting row by row, since no row
        ' remains ticked afterwards.
        Tb_StatusSelectedDebits.Text = 0
        Tb_StatusSelectedCredits.Text = 0
        For r As Integer = 0 To Grd_Results.RowCount - 1
            Grd_Results.Rows(r).Cells("Selected").Value = False
            Application.DoEvents()
        Next
    End Sub


End Class
