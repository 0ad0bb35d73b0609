' Handles the browse and ledger side of the voucher form. The results grid opens a voucher into
' the entry tab, and the setup grid writes edits straight back to vouchertype_transacc. The party
' ledger buttons fill a ledger grid and hand a Crystal report to the shared print preview form.
' Queries are scoped by the company and fiscal year combos and by the comma-separated voucher type
' ids held in Me.Tag. Read-only display is made by overlaying label panels named "ROPanel", which
' dispose_ROPanel later removes.
Option Explicit On
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class Frm_PaymentReceiptVoucher3
    Inherits System.Windows.Forms.Form

    Private Sub Grd_Results_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Results.DoubleClick
        ' A visible Tb_Revert means a transaction is already open in the entry tab, so opening
        ' another is refused.
        If Tb_Revert.Visible = True Then
            MsgBox("Cannot open the selected transaction" & vbCrLf & _
                       "A transaction is already open", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' CurrentCellAddress.Y is -1 when no cell is current, for example on an empty grid, so
        ' nothing is opened.
        If Grd_Results.CurrentCellAddress.Y < 0 Then
            Exit Sub
        End If

        Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_Entry")
        Blank_All()

        ' Cell 1 of the current row supplies the key for Fill_All, and the three trailing
        ' arguments are always 0; the tab is switched and blanked first so the loaded voucher
        ' lands on a cleared entry tab.
        Fill_All(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells(1).Value, 0, 0, 0)

    End Sub


    Private Sub Grd_Results_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Grd_Results.KeyPress
        Select Case e.KeyChar
            ' Space behaves like a double-click so the highlighted voucher can be opened from the
            ' keyboard; the double-click handler never reads e, so passing KeyPressEventArgs is
            ' harmless.
            Case Chr(Keys.Space)
                Grd_Results_DoubleClick(sender, e)
        End Select
    End Sub

    'Frm_PaymentReceiptVoucher3 ---------------------------------------------------------------------------------------

    Private Sub Cmd_ShowPartyLedger_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ShowPartyLedger.Click
        ' The button stays disabled during the synchronous balance and ledger queries and is
        ' re-enabled once both return.
        Cmd_ShowPartyLedger.Enabled = False
        ' The account comes from the "Account #" cell of the current Grd_JV row, and Now is passed
        ' as the end date.
        Call show_partybalance(Lbl_PartyBalance, Now, 0, MyConvertToDecimal(Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Account #").Value), FinancialEntries)

        ' A FinancialEntries value of 1 passes 4 as the last ledger argument; any other value
        ' passes 1.
        If FinancialEntries = 1 Then
            Call Show_PartyLedger(Grd_PartyLedger, Now, 0, MyConvertToDecimal(Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Account #").Value), 4)
        Else
            Call Show_PartyLedger(Grd_PartyLedger, Now, 0, MyConvertToDecimal(Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Account #").Value), 1)
        End If
        Cmd_ShowPartyLedger.Enabled = True
    End Sub

    Private Sub Cmd_PrintPartyLedger_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_PrintPartyLedger.Click
        Setup_Ledger(sender, New Dsr_LedgerAccWOchqDate)
    End Sub

    ''' <summary>
    ''' Reruns the Show Party Ledger click so the ledger reflects the current account, then gives
    ''' the report a date range from 1/1/1901 to now. Rpt is typed Object so any report class can be
    ''' passed in.
    ''' </summary>
    Private Sub Setup_Ledger(ByVal sender As Object, ByVal Rpt As Object)
        Cmd_ShowPartyLedger_Click(Me, Nothing)
        Dim MyParam As New ParameterFields
        Dim MyField As ParameterField
        Dim mydate As ParameterDiscreteValue
        MyField = New ParameterField
        mydate = New ParameterDiscreteValue()
        MyField.ParameterFieldName = "v_dtto"
        ' v_dtto and v_dtfrom must match the report's parameter names; both dates go through
        ' MySqlDateTime.
        mydate.Value = MySqlDateTime(Now)
        MyField.CurrentValues.Add(mydate)
        MyParam.Add(MyField)

        Dim MyField2 As ParameterField
        MyField2 = New ParameterField
        Dim mydate2 As New ParameterDiscreteValue()
        MyField2.ParameterFieldName = "v_dtfrom"
        mydate2.Value = MySqlDateTime("1/1/1901")
        MyField2.CurrentValues.Add(mydate2)
        MyParam.Add(MyField2)
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = MyParam

        Dim Ldg As Object = Rpt
        Frm_PrintPreview.rpt_Viewer.ReportSource = Ldg
        ' Limits the report to the current user's rows, e.g. with CurrentUser_Id 5 the formula
        ' becomes {tmp_accledger.user_id}=5.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_accledger.user_id}=" & CurrentUser_Id

        ' Frm_PrintPreview is the VB default instance, so the same preview form is reused and
        ' shown as an MDI child.
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()

    End Sub

    Private Sub Cmd_ShowMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        ' Showing the menu pads the MDI client 230 px on the left and shows Panel1; hiding removes
        ' the padding. The button caption is then updated on every open child form so all stay in
        ' step.
        If mdiMain.TableLayoutPanel1.Visible = False Then
            mdiMain.Padding = New Padding(230, 0, 0, 0)
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            mdiMain.Padding = New Padding(0, 0, 0, 0)
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Only each form's top-level Controls are searched, not nested containers, and mdiMain is
    ''' skipped by a case-insensitive name check. With AutoCascadeWindow = 1 the whole MDI area is
    ''' cascaded once per matching form. Otherwise the form is moved to 0,0 and sized 7 px smaller
    ''' than mdiMain's display rectangle, e.g. 1000x700 gives 993x693.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        Dim FormC As Form
        Dim ctrl As Control

        For Each FormC In My.Application.OpenForms
            If UCase(FormC.Name) <> "MDIMAIN" Then
                For Each ctrl In FormC.Controls
                    If ctrl.Name = ControlName Then
                        ctrl.Text = NewText
                        If AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(MdiLayout.Cascade)
                        Else
                            FormC.Left = 0
                            FormC.Top = 0
                            FormC.Width = mdiMain.DisplayRectangle.Width - 7
                            FormC.Height = mdiMain.DisplayRectangle.Height - 7
                        End If
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub

    Private Sub tb_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        ' A count of 2 means only mdiMain and this form are open, so the menu panel and its
        ' padding are restored before this last child goes.
        If My.Application.OpenForms.Count = 2 Then
            mdiMain.Padding = New Padding(230, 0, 0, 0)
            mdiMain.Panel1.Visible = True
        End If
        Dispose()
    End Sub


    Private Sub Tb_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Refresh.Click

        ' Both combos need numeric selected values, such as once their data has bound; otherwise
        ' the refresh does nothing.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then
            Exit Sub
        End If
        ' Tb_Navigation is flipped around the query so it ends as it began once Fill returns.
        Tb_Navigation.Visible = Not Tb_Navigation.Visible


        ' Lists voucher ids of the types in Me.Tag for the selected year and company, ordered by
        ' date when MasterRecord_Sorting is 0 and by display_id otherwise.
        sqlCmd_JV = New MySqlCommand("SELECT vouchers_m.voucher_id " & _
                                        "FROM vouchers_m " & _
                                        "WHERE  (vouchers_m.vouchertype_id in (" & Me.Tag & ")) " & _
                                        " and vouchers_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & _
                                        " and vouchers_m.companies_id=" & Cmb_Company.SelectedValue & _
                                        " order by " & IIf(MasterRecord_Sorting = 0, " vouchers_m.dated", " vouchers_m.display_id"), conn)
        da_JV.SelectCommand = sqlCmd_JV
        ' Reset drops existing tables and schema so Fill rebuilds "vouchers_m" instead of
        ' appending rows to the old ones.
        ds_JV.Reset()

        da_JV.Fill(ds_JV, "vouchers_m")
        Tb_Navigation.Visible = Not Tb_Navigation.Visible
    End Sub

    Private Sub Dispose_Holder()
        ' Walks backwards because each Dispose removes the control from Panel_Detail.Controls, and
        ' a forward index would skip the control after each removed one.
        For i As Integer = Panel_Detail.Controls.Count - 1 To 0 Step -1
            Dim ctl As Control = Panel_Detail.Controls(i)
            If InStr(ctl.Name, "Holder") > 0 Then
                ctl.Dispose()
            End If
        Next
    End Sub

    Private Sub dispose_ROPanel()
        ' Disposing inside For Each changes the collection, so after each removal the search
        ' restarts by recursion and this pass exits; it stops when a pass finds no name containing
        ' "ROPanel".
        For Each ctl As Control In Tab_Entry.Controls
            If InStr(ctl.Name, "ROPanel") > 0 Then
                ctl.Dispose()
                dispose_ROPanel()
                Exit Sub
            End If
        Next
    End Sub

    Private Sub makeTableLayoutPanelReadOnly(ByVal tblPanel As TableLayoutPanel)
    End Sub

    ''' <summary>
    ''' Covers ThisPanel with a same-sized panel named "ROPanel", added to sender at column c and
    ''' row r through a late-bound Controls.Add. Each visible child is mirrored by a
    ''' white-on-dark-magenta label showing its text, so values stay readable while the originals
    ''' sit underneath.
    ''' </summary>
    Private Sub makePanelReadOnly(ByVal ThisPanel As Panel, ByVal sender As Object, ByVal r As Integer, ByVal c As Integer)
        Dim newPanel As New Panel
        newPanel.Size = ThisPanel.Size
        newPanel.Location = ThisPanel.Location
        sender.Controls.Add(newPanel, c, r)
        newPanel.Visible = ThisPanel.Visible
        newPanel.Left = ThisPanel.Left
        newPanel.Name = "ROPanel"
        Dim RowsTotal As Integer = 0

        For Each ctl In ThisPanel.Controls
            If ctl.visible = True Then
                Dim lbl As New Label
                lbl.AutoSize = False
                lbl.Size = ctl.size
                lbl.Location = ctl.Location
                lbl.TextAlign = ContentAlignment.MiddleCenter
                Dim font1 As System.Drawing.Font = New System.Drawing.Font("Segoe UI", 10.0!, FontStyle.Regular)
                lbl.Font = font1
                lbl.BackColor = Color.DarkMagenta
                lbl.Font = font1
                lbl.ForeColor = Color.White
                lbl.Text = ctl.Text
                newPanel.Controls.Add(lbl)
            End If
        Next
        newPanel.BringToFront()
    End Sub

    'Vouchers ----------------------------------------------------------------------------------------------------------

    Private Sub Grd_Setup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Setup.DoubleClick
        If Grd_Setup.CurrentCellAddress.Y < 0 Then Exit Sub
        ' Column 0 of the setup row serves as the prompt and as the column name in the update, and
        ' column 1 is the current value offered as the default.
        Dim s As String = InputBox(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value, _
                                        "Edit Setup", _
                                        Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value)
        ' InputBox returns an empty string on Cancel, and in VB an empty string equals Nothing, so
        ' cancelling or clearing the text changes nothing.
        If s = Nothing Then Exit Sub
        Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = s
        ' The value is escaped and quoted, and every vouchertype_transacc row for this company,
        ' fiscal year and any type in Me.Tag gets it.
        ExecuteQuery("update vouchertype_transacc set " & Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value & "='" & MySqlHelper.EscapeString(s) & "' where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & Me.Tag & ")")

    End Sub

    Private Sub Grd_JV_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_JV.SelectionChanged
        If Grd_JV.CurrentCellAddress.Y < 0 Then Exit Sub


        ' Settlement rows whose d_id equals the current JV row's "Id2-Right side" turn yellow and
        ' all others revert to white, so only the matching rows stay marked.
        For I As Integer = 0 To Grd_Settlement.RowCount - 1
            If Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Id2-Right side").Value = Grd_Settlement.Rows(I).Cells("d_id").Value Then
                Grd_Settlement.Rows(I).DefaultCellStyle.BackColor = Color.Yellow
            Else
                Grd_Settlement.Rows(I).DefaultCellStyle.BackColor = Color.White
            End If
        Next
    End Sub

#Region "FILLTER IN MODULES"

    ''' <summary>
    ''' Each dropdown requeries postable customer types for the selected year and company and the
    ''' types in Rep_VoucherTypeId. Quotes are stripped from the typed text, which is then wrapped
    ''' in %, so typing ret matches "%ret%".
    ''' </summary>
    Private Sub SlcMultiCombo_RepFind_Dropdown() Handles SlcMultiCombo_RepFind.Dropdown
        Dim dt As System.Data.DataTable
        Dim sqlda As MySqlDataAdapter
        Dim sqlCmd As MySqlCommand = New MySqlCommand("SELECT customer_type.customertype_id AS Id, customer_type.customertype_name AS Name " & _
                                                      " FROM customer_type WHERE ispostable=1 and customer_type.fiscalyear_id = " & _
                                                     Cmb_FiscalYear.SelectedValue & " AND customer_type.company_id = " & Cmb_Company.SelectedValue & _
                                                      " and customer_type.customertype_name like @typename and customer_type.vouchertype_id in (" & Rep_VoucherTypeId & ") ", conn)
        sqlCmd.Parameters.AddWithValue("@typename", "%" & Replace(SlcMultiCombo_RepFind.MyText, "'", "") & "%")
        dt = New System.Data.DataTable
        sqlda = New MySqlDataAdapter
        sqlda.SelectCommand = sqlCmd
        sqlda.Fill(dt)
        SlcMultiCombo_RepFind.Table = dt
        SlcMultiCombo_RepFind.DisplayMember = "Id"
        SlcMultiCombo_RepFind.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

#End Region

    Private Sub Grd_Results_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Grd_Results.CellMouseClick
        Dim AlreadySelected As Boolean
        ' Only clicks in the "Selected" column toggle a row, but every click reformats the totals
        ' below.
        Select Case Grd_Results.CurrentCellAddress.X
            Case Grd_Results.Columns("Selected").Index
                Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Selected").Value = Not Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Selected").Value
                AlreadySelected = Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Selected").Value
                If AlreadySelected = True Then

                    ' Selecting adds Amount to debits, adds deducted tax to credits and subtracts
                    ' added tax; unselecting reverses each step. For example, Amount 1000 with 50
                    ' deducted raises debits by 1000 and credits by 50, and a second click
                    ' restores both.
                    Tb_StatusSelectedDebits.Text = MyConvertToDecimal(Tb_StatusSelectedDebits.Text) + MyConvertToDecimal(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Amount").Value)
                    If TaxDeduction_Visible = 1 Then
                        Tb_StatusSelectedCredits.Text = MyConvertToDecimal(Tb_StatusSelectedCredits.Text) + MyConvertToDecimal(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells(TaxDeduction_Caption & " Deducted").Value)
                    End If
                    If TaxAddition_Visible = 1 Then
                        Tb_StatusSelectedCredits.Text = MyConvertToDecimal(Tb_StatusSelectedCredits.Text) - MyConvertToDecimal(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells(TaxAddition_Caption & " Added").Value)
                    End If
                Else
                    Tb_StatusSelectedDebits.Text = MyConvertToDecimal(Tb_StatusSelectedDebits.Text) - MyConvertToDecimal(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Amount").Value)
                    If TaxDeduction_Visible = 1 Then
                        Tb_StatusSelectedCredits.Text = MyConvertToDecimal(Tb_StatusSelectedCredits.Text) - MyConvertToDecimal(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells(TaxDeduction_Caption & " Deducted").Value)
                    End If
                    If TaxAddition_Visible = 1 Then
                        Tb_StatusSelectedCredits.Text = MyConvertToDecimal(Tb_StatusSelectedCredits.Text) + MyConvertToDecimal(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells(TaxAddition_Caption & " Added").Value)
                    End If
                End If
        End Select
        ' Both totals are reformatted to Decimals places after every click, including clicks
        ' outside the "Selected" column.
        Tb_StatusSelectedDebits.Text = MyConvertToCurrency_X(Tb_StatusSelectedDebits.Text, Decimals)
        Tb_StatusSelectedCredits.Text = MyConvertToCurrency_X(Tb_StatusSelectedCredits.Text, Decimals)
    End Sub

End Class
