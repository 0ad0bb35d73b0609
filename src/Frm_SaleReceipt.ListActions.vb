' Implements the list-tab toolbar actions of the sale receipt form: moving selected cheque
' receipts back to not-cleared or to void status, printing them, searching the result grid,
' looking up accounts, and toggling or restoring the main menu panel. Every data-changing, print
' and search action first runs the same rights query for this form's voucher type (held in Me.Tag)
' and the signed-in user's name, then works on the grid rows whose "Selected" cell is checked.
' Status changes update SaleReceipt_m one row at a time with a status id looked up by name under
' ChequeStatus_VoucherTypeId and the chosen company and fiscal year.
Partial Public Class Frm_SaleReceipt
    Inherits System.Windows.Forms.Form

    Private Sub Tb_ActionRevertToNotCleared_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionRevertToNotCleared.Click
        ' ExecuteScalar returns the first column of the first row; when the user has no matching
        ' Edit right there is no row, so it returns Nothing, CInt turns that into 0, and the
        ' handler stops here.
        Dim cmdRights As New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id" _
                                            & " WHERE (vouchertype.vouchertype_id = @VoucherTypeId)" _
                                            & " AND (rights.user_id = (select user_id from users where user_name=@UserName)" _
                                             & " ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        cmdRights.Parameters.AddWithValue("@VoucherTypeId", Me.Tag)
        cmdRights.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        Dim HasXs As Integer = CInt(cmdRights.ExecuteScalar)
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim MsgText As String = ""
        ' Each checked row adds one line of date, cheque detail and amount; CBool treats an empty
        ' cell as False, so unset rows are skipped.
        For r = 0 To Grd_Results.RowCount - 1
            If CBool(Grd_Results.Rows(r).Cells("Selected").Value) Then
                MsgText += vbCrLf & "Dated: " & Grd_Results.Rows(r).Cells("Chq. Date").Value & vbTab & "Chq Detail: " & Grd_Results.Rows(r).Cells("Chq. Detail").Value & vbTab & "Amount: " & Grd_Results.Rows(r).Cells("Chq Amount").Value
            End If
        Next r
        ' An empty summary means no row is checked, so the handler returns without asking
        ' anything.
        If Len(MsgText) = 0 Then Exit Sub
        Dim ans As Integer = MsgBox("Do you want to revert the following, " & vbCrLf & MsgText & vbCrLf & "to [Not Cleared] status ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If ans = vbYes Then
            ' The grid is scanned a second time so that each checked row gets its own UPDATE,
            ' keyed by its SaleReceiptm_id.
            For r = 0 To Grd_Results.RowCount - 1
                If CBool(Grd_Results.Rows(r).Cells("Selected").Value) Then
                    ' The subquery finds the 'Not Yet Cleared' status id for the selected company
                    ' and fiscal year, and the same statement sets Clearing_CoaId to 0 and
                    ' Clearing_Dated to a fixed date, so no clearing account or date is left on
                    ' the receipt.
                    Dim com As New MySql.Data.MySqlClient.MySqlCommand("update SaleReceipt_m set ClearingStatus_Id=(select customertype_id from customer_type where vouchertype_id=" & ChequeStatus_VoucherTypeId _
                                                                        & " and Company_Id=@CompanyId" _
                                                                        & " and FiscalYear_Id=@FiscalYearId" _
                                                            & " and customertype_name='Not Yet Cleared'), Clearing_CoaId=0,Clearing_Dated='1901-01-01' where SaleReceiptm_id=@SaleReceiptId", conn)
                    com.Parameters.AddWithValue("@CompanyId", Cmb_Company.SelectedValue)
                    com.Parameters.AddWithValue("@FiscalYearId", Cmb_FiscalYear.SelectedValue)
                    com.Parameters.AddWithValue("@SaleReceiptId", Grd_Results.Rows(r).Cells("SaleReceiptm_id").Value)
                    com.ExecuteNonQuery()
                End If
            Next
            MessageBox.Show("Revert back to [Not Cleared] successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub Tb_ActionBankDepositEncash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionBankDepositEncash.Click
        ' Runs the issue-to-another-account handler, passing this button rather than the original
        ' sender.
        Tb_ActionIssueToAnotherAccount_Click(Tb_ActionBankDepositEncash, e)
    End Sub
    Private Sub SlcMultiCombo_ForwardToAnotherAccountFind_Dropdown() Handles SlcMultiCombo_ForwardToAnotherAccountFind.Dropdown
        ' IsNumeric returns False for Nothing, so the lookup waits until both company and fiscal
        ' year hold a numeric selection.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub

        ' Lists only postable accounts of the selected fiscal year and company whose name contains
        ' the typed text.
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT coa.coa_id as 'Id', coa.coa_name 'Name' FROM coa WHERE (coa.ispostable = True) AND (coa.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & ") AND (coa.companies_id = " & Cmb_Company.SelectedValue & ") and (coa.coa_name like @AccountName)", conn)
        ' Single quotes are removed and the text is wrapped in wildcards, so typing "ban" searches
        ' for "%ban%".
        cmd.Parameters.AddWithValue("@AccountName", "%" & Replace(SlcMultiCombo_ForwardToAnotherAccountFind.MyText, "'", "") & "%")
        Dim dt As New DataTable
        Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_ForwardToAnotherAccountFind.Table = dt
        ' The account id, not the name, is what the combo shows once a row is picked, while the
        ' dropdown lists both columns.
        SlcMultiCombo_ForwardToAnotherAccountFind.DisplayMember = "Id"
        SlcMultiCombo_ForwardToAnotherAccountFind.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    Private Sub TbActionVoidCancelled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbActionVoidCancelled.Click
        ' Same Edit-rights check as the revert action: a missing row or a null right_id gives 0
        ' and ends the handler.
        Dim cmdRights As New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id" _
                                            & " WHERE (vouchertype.vouchertype_id = @VoucherTypeId)" _
                                            & " AND (rights.user_id = (select user_id from users where user_name=@UserName)" _
                                             & " ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        cmdRights.Parameters.AddWithValue("@VoucherTypeId", Me.Tag)
        cmdRights.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        Dim HasXs As Integer = CInt(cmdRights.ExecuteScalar)
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim MsgText As String = ""
        For r = 0 To Grd_Results.RowCount - 1
            If CBool(Grd_Results.Rows(r).Cells("Selected").Value) Then
                MsgText += vbCrLf & "Dated: " & Grd_Results.Rows(r).Cells("Chq. Date").Value & vbTab & "Chq Detail: " & Grd_Results.Rows(r).Cells("Chq. Detail").Value & vbTab & "Amount: " & Grd_Results.Rows(r).Cells("Chq Amount").Value
            End If
        Next r
        If Len(MsgText) = 0 Then Exit Sub
        Dim ans As Integer = MsgBox("Do you want to Cancell/VOID the following, " & vbCrLf & MsgText & vbCrLf & "to [Void / Cancelled] status ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If ans = vbYes Then
            For r = 0 To Grd_Results.RowCount - 1
                If CBool(Grd_Results.Rows(r).Cells("Selected").Value) Then
                    ' Sets each checked receipt to the 'Void / Cancelled' status of the selected
                    ' company and fiscal year and resets its clearing account to 0 and its
                    ' clearing date to the same fixed date used by the revert action.
                    Dim com As New MySql.Data.MySqlClient.MySqlCommand("update SaleReceipt_m set ClearingStatus_Id=(select customertype_id from customer_type where vouchertype_id=" & ChequeStatus_VoucherTypeId _
                                                                        & " and Company_Id=@CompanyId" _
                                                                        & " and FiscalYear_Id=@FiscalYearId" _
                                                            & " and customertype_name='Void / Cancelled'), Clearing_CoaId=0,Clearing_Dated='1901-01-01' where SaleReceiptm_id=@SaleReceiptId", conn)
                    com.Parameters.AddWithValue("@CompanyId", Cmb_Company.SelectedValue)
                    com.Parameters.AddWithValue("@FiscalYearId", Cmb_FiscalYear.SelectedValue)
                    com.Parameters.AddWithValue("@SaleReceiptId", Grd_Results.Rows(r).Cells("salereceiptm_id").Value)
                    com.ExecuteNonQuery()
                End If
            Next
            MessageBox.Show("Transaction(s) set to [Void / Cancelled] status", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Unlike the revert action, this one calls Fill_All with RowPosition after the
            ' updates.
            Fill_All(RowPosition)
        End If
    End Sub
    Private Sub Cmb_ChqStatusFind_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_ChqStatusFind.SelectedIndexChanged
        ' For these three statuses both issue-date pickers are unchecked; any other status checks
        ' them both.
        If Cmb_ChqStatusFind.Text = "Not Yet Cleared" Or Cmb_ChqStatusFind.Text = "Void / Cancelled" Or Cmb_ChqStatusFind.Text = "-All-" Then
            Dt_FromIssue.Checked = False
            Dt_ToIssue.Checked = False
        Else
            Dt_FromIssue.Checked = True
            Dt_ToIssue.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Builds a record selection formula from the ids of the checked rows.
    ''' </summary>
    Private Function MakeCriteria() As String
        Dim ReceiptNos As String = ""
        For r = 0 To Grd_Results.RowCount - 1
            Dim IsSelected As Boolean = Grd_Results.Rows(r).Cells("Selected").Value
            If IsSelected Then
                ' Each id is prefixed by a comma, so rows with ids 5 and 9 give ",5,9".
                ReceiptNos += "," & Grd_Results.Rows(r).Cells("SaleReceiptm_id").Value
            End If
        Next
        ' Mid from position 2 drops the leading comma, so ",5,9" becomes "5,9" and the result is
        ' "{salereceipt_m.salereceiptm_id} in [5,9]"; with nothing checked the list stays empty
        ' and the result ends in "[]".
        If Len(ReceiptNos) > 0 Then ReceiptNos = Mid(ReceiptNos, 2)
        Return "{salereceipt_m.salereceiptm_id} in [" & ReceiptNos & "]"
    End Function
    Private Sub Tb_ActionPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionPrint.Click
        ' Same rights query as the other actions, but for the Print access type.
        Dim cmdRights As New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id" _
                                       & " WHERE (vouchertype.vouchertype_id = @VoucherTypeId)" _
                                       & " AND (rights.user_id = (select user_id from users where user_name=@UserName)" _
                                        & " ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        cmdRights.Parameters.AddWithValue("@VoucherTypeId", Me.Tag)
        cmdRights.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        Dim IsAllowed As Integer = CInt(cmdRights.ExecuteScalar)
        If IsAllowed = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim rptDocument As Object = Nothing
        Dim Criteria As String = MakeCriteria()
        ' An empty id list from MakeCriteria shows up as a trailing "[]", which means no row is
        ' checked.
        If Criteria.EndsWith("[]") Then
            MsgBox("No transaction selected", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = Criteria
        ' Only PrintType_Id values 1 and 2 pick a report; for any other value rptDocument is still
        ' Nothing when it is set as the report source.
        Select Case PrintType_Id
            Case 1
                rptDocument = New Dsr_SaleReceiptReportGeneral
            Case 2
                rptDocument = New Dsr_ChequeReceiptReportGeneral
        End Select
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.rpt_Viewer.ReportSource = rptDocument
        Frm_PrintPreview.Show()
    End Sub

    Private Sub Tb_ActionFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionFind.Click
        ' Opens the find panel only when it is hidden, so a second click leaves any typed text
        ' alone.
        If Panel_Find.Visible = False Then
            Panel_Find.Parent = TabMain_List
            ' Puts the panel directly above the results toolbar; for example, a toolbar top of 400
            ' and a panel height of 60 give a panel top of 340.
            Panel_Find.Top = tb_ResultActions.Top - Panel_Find.Height
            Panel_Find.Left = Tb_ActionOpen.Width + Tb_ActionDeleteSelected.Width
            Panel_Find.Visible = True
            Panel_Find.BringToFront()
            Txt_TextToFindinGrid.Text = ""
            ' The results toolbar stays disabled until Tb_FindCancel hides the panel again.
            tb_ResultActions.Enabled = False
        End If
    End Sub
    Private Sub Cmb_FindInColumn_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_FindInColumn.DropDown
        ' The list is rebuilt on every dropdown so it always matches the grid's current visible
        ' columns.
        Cmb_FindInColumn.Items.Clear()
        For c As Integer = 0 To Grd_Results.ColumnCount - 1
            If Grd_Results.Columns(c).Visible = True Then
                Cmb_FindInColumn.Items.Add(Grd_Results.Columns(c).HeaderText)
            End If
        Next
    End Sub
    Private Sub Tb_FindCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_FindCancel.Click
        If Panel_Find.Visible = True Then
            Panel_Find.Visible = False
            tb_ResultActions.Enabled = True
        End If
    End Sub

    Private Sub Tb_FindOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_FindOk.Click
        Dim cmdRights As New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id" _
                                            & " WHERE (vouchertype.vouchertype_id = @VoucherTypeId)" _
                                            & " AND (rights.user_id = (select user_id from users where user_name=@UserName)" _
                                             & " ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmdRights.Parameters.AddWithValue("@VoucherTypeId", Me.Tag)
        cmdRights.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        Dim HasXs As Integer = CInt(cmdRights.ExecuteScalar)
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim ColPosition As Integer
        ' Finds the column whose header text matches the chosen entry; if none matches, the loop
        ' ends with ColPosition equal to ColumnCount.
        For ColPosition = 0 To Grd_Results.ColumnCount - 1
            If Grd_Results.Columns(ColPosition).HeaderText = Cmb_FindInColumn.Text Then
                Exit For
            End If
        Next
        FindInGrid(Grd_Results, Txt_TextToFindinGrid.Text, False, ColPosition)
    End Sub

    Private Sub Cmd_ShowMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        ' Visibility is read from TableLayoutPanel1, while Panel1 is what gets shown or hidden,
        ' together with a 230-pixel or zero left padding on the main window.
        If Not mdiMain.TableLayoutPanel1.Visible Then
            Dim p As New Padding
            p.Left = 230
            mdiMain.Padding = p
            ' The button caption is updated on every open child form so that all of them show the
            ' same Show/Hide label.
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim p As New Padding
            p.Left = 0
            mdiMain.Padding = p
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        ' Only each form's top-level Controls collection is searched, so a button inside a nested
        ' container is not found.
        For Each frm As Form In My.Application.OpenForms
            ' UCase makes the name test ignore case, so the main window itself is never changed.
            If UCase(frm.Name) <> "MDIMAIN" Then
                For Each ctl As Control In frm.Controls
                    If ctl.Name = ControlName Then
                        ctl.Text = NewText
                        ' With AutoCascadeWindow set to 1 the whole MDI layout is cascaded once
                        ' for each form that matched; otherwise that form is moved to the top-left
                        ' corner and sized to the main window's display area minus 7 pixels each
                        ' way.
                        If AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(MdiLayout.Cascade)
                        Else
                            frm.Left = 0
                            frm.Top = 0
                            frm.Width = mdiMain.DisplayRectangle.Width - 7
                            frm.Height = mdiMain.DisplayRectangle.Height - 7
                        End If
                        ' Stops after the first matching control on this form.
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub

    Private Sub tb_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_close.Click
        ' When only two forms are open, this one included, the menu panel and its 230-pixel
        ' padding are brought back before the form goes away.
        If My.Application.OpenForms.Count = 2 Then
            Dim p As New Padding
            p.Left = 230
            mdiMain.Padding = p
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub

    Private Sub Txt_CustId_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_CustId.KeyPress
        ' Asc gives 13 for the Enter key, which matches Keys.Enter, so pressing Enter in the
        ' customer id box loads the customer details.
        If Asc(e.KeyChar) = Keys.Enter Then
            show_CustDetails()
        End If
    End Sub

End Class
