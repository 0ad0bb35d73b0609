' Serves the list tab and customer lookups of the cheque receipt and issue form. The account and
' customer lookups query the coa and customers tables, limited to the selected fiscal year and
' company. The void, print and find actions first check the user's right for the voucher type held
' in the form's Tag, then work on the result rows whose Selected cell is checked. After a void,
' the master dataset is reloaded and Fill_All shows the current position again, moved back to the
' last row if needed. The menu toggle and the close button change the MDI parent's left padding
' and its side panel.
Imports MySql.Data.MySqlClient

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.VisualBasic.Interaction

Partial Public Class Frm_ChequeReceiptIssue
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The list is rebuilt from the database on every drop-down, matching the typed text anywhere
    ''' in the account name and offering only postable accounts. If the fiscal year or company
    ''' selection is not numeric, the handler leaves the combo's previous table in place.
    ''' </summary>
    Private Sub SlcMultiCombo_ForwardToAnotherAccountFind_Dropdown() Handles SlcMultiCombo_ForwardToAnotherAccountFind.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim qStr = "SELECT coa.coa_id as 'Id', coa.coa_name 'Name' " & _
                    "FROM coa " & _
                    "WHERE (coa.ispostable = True) AND (coa.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & ") " & _
                    "AND  (coa.companies_id = " & Cmb_Company.SelectedValue & ") and (coa.coa_name like CONCAT('%', @CoaName, '%'))"
        Dim cmd As New MySqlCommand(qStr, conn)
        ' Single quotes are stripped from the typed text before it becomes the LIKE parameter, so
        ' text containing a quote matches as if the quote were absent.
        cmd.Parameters.AddWithValue("@CoaName", Replace(SlcMultiCombo_ForwardToAnotherAccountFind.MyText, "'", ""))

        Dim mytable As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(mytable)
        SlcMultiCombo_ForwardToAnotherAccountFind.Table = mytable
        ' The combo displays the Id column, while the drop-down shows both Id and Name.
        SlcMultiCombo_ForwardToAnotherAccountFind.DisplayMember = "Id"
        SlcMultiCombo_ForwardToAnotherAccountFind.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Voiding needs the Edit right. The checked rows are summarised for confirmation, and nothing
    ''' changes unless at least one row is checked and the user answers Yes.
    ''' </summary>
    Private Sub TbActionVoidCancelled_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbActionVoidCancelled.Click
        Dim SqlCmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@UserName) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        SqlCmd.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        ' When the user has no matching rights row, ExecuteScalar returns Nothing, which becomes 0
        ' in the Integer, so that user is refused.
        Dim Granted As Integer = SqlCmd.ExecuteScalar
        If Granted = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim TransactionsTobeVoided As String = ""


        For i As Integer = 0 To Grd_Results.RowCount - 1
            ' Only rows whose Selected cell holds True are listed in the prompt and later updated.
            Dim chk As Boolean = Grd_Results.Rows(i).Cells("Selected").Value
            If chk Then
                TransactionsTobeVoided = TransactionsTobeVoided & vbCrLf & "Dated: " & Grd_Results.Rows(i).Cells("Chq. Date").Value & vbTab & "Chq Detail: " & Grd_Results.Rows(i).Cells("Chq. Detail").Value & vbTab & "Amount: " & Grd_Results.Rows(i).Cells("Chq Amount").Value
            End If
        Next
        If Len(TransactionsTobeVoided) = 0 Then Exit Sub

        Dim Dr As Integer = MsgBox("Do you want to Cancell/VOID the following, " & vbCrLf & _
                                   TransactionsTobeVoided & vbCrLf & _
                                   "to [Not Cleared] status ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
        If Dr <> MsgBoxResult.Yes Then Exit Sub
        For i As Integer = 0 To Grd_Results.RowCount - 1
            Dim myCmd As MySqlCommand
            Dim chk As Boolean = Grd_Results.Rows(i).Cells("Selected").Value
            If chk Then
                ' The status ID is the customer_type row named 'Void / Cancelled' under the cheque
                ' status voucher type for the current fiscal year and company. If no such row
                ' exists, the subquery yields NULL and the status column gets NULL. The clearing
                ' account is reset to 0.
                myCmd = New MySqlCommand("update ChequeReceiveIssue_D set ClearingStatus_Id=(select customertype_id from customer_type where vouchertype_id=" & ChequeStatus_VoucherTypeId & " and customertype_name='Void / Cancelled' and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue & ")   " & _
                                         ",Clearing_CoaId=0 " & _
                                         ",Clearing_Dated='1901-01-01' " & _
                                         "where ChequeReceiveIssueD_id=" & Grd_Results.Rows(i).Cells("ChequeReceiveIssueD_id").Value, conn)
                myCmd.ExecuteNonQuery()
            End If
        Next
        MessageBox.Show("Transaction(s) set to [Void / Cancelled] status", "Northgate Books", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' Reset drops the old tables, so refilling with the same select command rebuilds the
        ' master list and it shows the new statuses.
        ds_SaleReceipt.Reset()
        da_SaleReceipt.SelectCommand = sqlCmd_SaleReceipt
        da_SaleReceipt.Fill(ds_SaleReceipt, "ChequeReceiveIssue_M")
        ' Clamps the position to the reloaded row count. For example, 5 rows with RowPosition 7
        ' gives 4. With 0 rows it gives -1, which makes Fill_All blank the form.
        If ds_SaleReceipt.Tables(0).Rows.Count <= RowPosition Then RowPosition = ds_SaleReceipt.Tables(0).Rows.Count - 1
        Fill_All(RowPosition)

    End Sub

    Private Sub Cmb_ChqStatusFind_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_ChqStatusFind.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Builds a Crystal selection formula from the master IDs of the checked rows. Each ID is added
    ''' with a leading comma, and Mid from position 2 drops the first comma. For example, checked
    ''' rows with IDs 12 and 15 give "{ChequeReceiveIssue_M.ChequeReceiveIssueM_id} in [12,15]". A
    ''' master ID appears once for each checked row that carries it. With nothing checked, the
    ''' result ends in "[]".
    ''' </summary>
    Private Function MakeCriteria() As String

        Dim TransactionsTobeVoided As String = ""
        For i As Integer = 0 To Grd_Results.RowCount - 1
            Dim chk As Boolean = Grd_Results.Rows(i).Cells("Selected").Value
            If chk Then
                TransactionsTobeVoided = TransactionsTobeVoided & "," & Grd_Results.Rows(i).Cells("ChequeReceiveIssueM_id").Value
            End If
        Next
        If Len(TransactionsTobeVoided) > 0 Then TransactionsTobeVoided = Mid(TransactionsTobeVoided, 2)

        Return "{ChequeReceiveIssue_M.ChequeReceiveIssueM_id} in [" & TransactionsTobeVoided & "]"

    End Function
    ''' <summary>
    ''' Printing needs the Print right and at least one checked row. The empty "[]" list from
    ''' MakeCriteria is the signal that no row is checked.
    ''' </summary>
    Private Sub Tb_ActionPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_ActionPrint.Click
        Dim SqlCmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@UserName) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        SqlCmd.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        Dim Granted As Integer = SqlCmd.ExecuteScalar
        If Granted = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim myrpt As Object = Nothing
        Dim Criteria As String = MakeCriteria()
        If Criteria.EndsWith("[]") Then
            MsgBox("No transaction selected", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The selection formula is set on the viewer before the report is assigned as its source,
        ' so the preview shows only the chosen vouchers.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = Criteria
        myrpt = New Dsr_SaleReceiptReportGeneral

        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.rpt_Viewer.ReportSource = myrpt
        Frm_PrintPreview.Show()

    End Sub



    ''' <summary>
    ''' The find panel is moved onto the list tab, placed just above the results toolbar and offset
    ''' to the right by the width of two toolbar buttons. The toolbar stays disabled until Cancel. A
    ''' click while the panel is already visible does nothing, so the typed text is kept.
    ''' </summary>
    Private Sub Tb_ActionFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_ActionFind.Click
        If Not Panel_Find.Visible Then
            Panel_Find.Parent = TabMain_List
            Panel_Find.Top = tb_ResultActions.Top - Panel_Find.Height
            Panel_Find.Left = Tb_ActionOpen.Width + Tb_ActionDeleteSelected.Width
            Panel_Find.Visible = True
            Panel_Find.BringToFront()
            Txt_TextToFindinGrid.Text = ""
            tb_ResultActions.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The column list is rebuilt on each drop-down and contains only visible columns, so hidden
    ''' columns can never be chosen for a search.
    ''' </summary>
    Private Sub Cmb_FindInColumn_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FindInColumn.DropDown
        Cmb_FindInColumn.Items.Clear()
        For i As Integer = 0 To Grd_Results.ColumnCount - 1
            If Grd_Results.Columns(i).Visible Then Cmb_FindInColumn.Items.Add(Grd_Results.Columns(i).HeaderText)
        Next
    End Sub

    Private Sub Tb_FindCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_FindCancel.Click
        If Panel_Find.Visible Then
            Panel_Find.Visible = False
            tb_ResultActions.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Searching needs the Search right. The chosen column is matched by header text.
    ''' </summary>
    Private Sub Tb_FindOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_FindOk.Click
        Dim SqlCmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@UserName) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        SqlCmd.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        Dim Granted As Integer = SqlCmd.ExecuteScalar
        If Granted = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim col As Integer
        For col = 0 To Grd_Results.ColumnCount - 1
            ' If no header matches, the loop ends with col equal to ColumnCount, and that value is
            ' passed on to FindInGrid.
            If Grd_Results.Columns(col).HeaderText = Cmb_FindInColumn.Text Then Exit For
        Next
        FindInGrid(Grd_Results, Txt_TextToFindinGrid.Text, False, col)
    End Sub

    ''' <summary>
    ''' Showing the menu sets a left padding of 230 on the MDI parent to make room for its side
    ''' panel. Hiding it sets the padding back to 0. The button caption is changed on every open
    ''' form so that all forms agree.
    ''' </summary>
    Private Sub Cmd_ShowMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        If Not mdiMain.TableLayoutPanel1.Visible Then
            Dim mypading As Padding
            mypading.Left = 230
            mdiMain.Padding = mypading
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim mypading As Padding
            mypading.Left = 0
            mdiMain.Padding = mypading
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Each open form except the MDI parent is searched, but only among its top-level controls, and
    ''' only the first control with the given name is changed. Each form where the control is found
    ''' is either cascaded or resized to fill the parent's display area less 7 pixels, depending on
    ''' AutoCascadeWindow.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        For Each frm As Form In My.Application.OpenForms
            If UCase(frm.Name) = "MDIMAIN" Then Continue For
            For Each aControl As Control In frm.Controls
                If aControl.Name = ControlName Then
                    aControl.Text = NewText
                    If AutoCascadeWindow = 1 Then
                        mdiMain.LayoutMdi(MdiLayout.Cascade)
                    Else
                        frm.Left = 0 : frm.Top = 0
                        frm.Width = mdiMain.DisplayRectangle.Width - 7
                        frm.Height = mdiMain.DisplayRectangle.Height - 7
                    End If
                    Exit For
                End If
            Next
        Next
    End Sub

    Private Sub tb_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_close.Click
        ' An open-form count of 2 means only the MDI parent and this form are open, so closing
        ' this form leaves the parent alone and its side menu is shown again.
        If My.Application.OpenForms.Count = 2 Then
            Dim mypading As Padding
            mypading.Left = 230
            mdiMain.Padding = mypading
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub


    ''' <summary>
    ''' Pressing Enter, character 13, runs the customer lookup for the typed display number.
    ''' </summary>
    Private Sub Txt_CustId_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_CustId.KeyPress
        If Asc(e.KeyChar) = 13 Then
            show_CustDetails()
        End If
    End Sub
    ''' <summary>
    ''' Finds the customer whose display ID equals the typed number, within the current fiscal year
    ''' and company and the party voucher types. The letterhead filter is added only when
    ''' LetterHead_Id is not 0. If several rows match, the first one fills the form. When
    ''' Multidimensional_Address is not 0, a second query is used that takes address1 and the
    ''' building name instead.
    ''' </summary>
    Private Sub show_CustDetails()
        If Multidimensional_Address = 0 Then
            Dim Cmd_Supp As New MySqlCommand("SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' FROM            customers LEFT OUTER JOIN letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id WHERE customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & " and customers.Display_id=" & MyConvertToDecimal(Txt_CustId.Text) & " and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " & IIf(LetterHead_Id = 0, "", " and customers.letterhead_id=" & LetterHead_Id), conn)
            Dim da_Supp As New MySqlDataAdapter(Cmd_Supp)
            Dim ds_Supp As New DataSet
            da_Supp.Fill(ds_Supp, "customers")
            If ds_Supp.Tables(0).Rows.Count > 0 Then
                SlcMultiCombo_Customer.MyId = ds_Supp.Tables(0).Rows(0)("id")
                SlcMultiCombo_Customer.MyText = ds_Supp.Tables(0).Rows(0)("name")
                Txt_CustomerCellNo.Text = ds_Supp.Tables(0).Rows(0)("Contact")
                Txt_CustomerDetail.Text = ds_Supp.Tables(0).Rows(0)("Address")
                ' The customer type comes from an outer join and can be DBNull, so it is turned
                ' into an empty string before it is shown.
                Txt_CustType.Text = IIf(IsDBNull(ds_Supp.Tables(0).Rows(0)("Cust Type")), "", ds_Supp.Tables(0).Rows(0)("Cust Type"))
                Cmb_LetterHead.SelectedValue = ds_Supp.Tables(0).Rows(0)("Hid")
            Else
                SlcMultiCombo_Customer.MyId = ""
                SlcMultiCombo_Customer.MyText = ""

                Txt_CustomerCellNo.Text = ""
                Txt_CustomerDetail.Text = ""
                Txt_CustType.Text = ""
                Cmb_LetterHead.SelectedIndex = -1
            End If
        Else
            Dim Cmd_Supp As New MySqlCommand("SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address1 AS Address, Buildings.customertype_name as 'Building'  ,customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid'  " & _
                                             "FROM customers " & _
                                             " LEFT OUTER JOIN letterheads ON customers.LetterHead_id = letterheads.LetterHead_id " & _
                                             " LEFT OUTER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id " & _
                                             " left outer JOIN customer_type Buildings ON customers.Building_id = Buildings.customertype_id " & _
                                             " WHERE customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & " and customers.Display_id=" & MyConvertToDecimal(Txt_CustId.Text) & " and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " & IIf(LetterHead_Id = 0, "", " and customers.letterhead_id=" & LetterHead_Id), conn)
            Dim da_Supp As New MySqlDataAdapter(Cmd_Supp)
            Dim ds_Supp As New DataSet
            da_Supp.Fill(ds_Supp, "customers")
            If ds_Supp.Tables(0).Rows.Count > 0 Then
                SlcMultiCombo_Customer.MyId = ds_Supp.Tables(0).Rows(0)("id")
                SlcMultiCombo_Customer.MyText = ds_Supp.Tables(0).Rows(0)("name")
                Txt_CustomerCellNo.Text = ds_Supp.Tables(0).Rows(0)("Contact")
                ' The address and the building name are joined with a single space.
                Txt_CustomerDetail.Text = ds_Supp.Tables(0).Rows(0)("Address") & " " & ds_Supp.Tables(0).Rows(0)("Building")
                Txt_CustType.Text = IIf(IsDBNull(ds_Supp.Tables(0).Rows(0)("Cust Type")), "", ds_Supp.Tables(0).Rows(0)("Cust Type"))
                Cmb_LetterHead.SelectedValue = ds_Supp.Tables(0).Rows(0)("Hid")
            Else
                SlcMultiCombo_Customer.MyId = ""
                SlcMultiCombo_Customer.MyText = ""

                Txt_CustomerCellNo.Text = ""
                Txt_CustomerDetail.Text = ""
                Txt_CustType.Text = ""
                Cmb_LetterHead.SelectedIndex = -1
            End If
        End If
        ' Focusing and selecting the ID text lets the user type the next number straight over it.
        Txt_CustId.Focus()
        Txt_CustId.SelectAll()
    End Sub
    ''' <summary>
    ''' Does the same lookup as show_CustDetails, but for the find panel. It fills only the find
    ''' customer combo, and reads its text through the sender, which is the key-press source.
    ''' </summary>
    Private Sub Txt_CustFindId_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_CustFindId.KeyPress
        If Asc(e.KeyChar) = 13 Then
            Dim Cmd_Supp As New MySqlCommand("SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' FROM            customers LEFT OUTER JOIN letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id WHERE customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & " and customers.display_id=" & MyConvertToDecimal(sender.Text) & " and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " & IIf(LetterHead_Id = 0, "", " and customers.letterhead_id=" & LetterHead_Id), conn)
            Dim da_Supp As New MySqlDataAdapter(Cmd_Supp)
            Dim ds_Supp As New DataSet
            da_Supp.Fill(ds_Supp, "customers")
            If ds_Supp.Tables(0).Rows.Count > 0 Then
                SlcMultiCombo_CustomerFind.MyId = ds_Supp.Tables(0).Rows(0)("id")
                SlcMultiCombo_CustomerFind.MyText = ds_Supp.Tables(0).Rows(0)("name")
            Else
                SlcMultiCombo_CustomerFind.MyId = ""
                SlcMultiCombo_CustomerFind.MyText = ""
            End If
            sender.Focus()
            sender.SelectAll()
        End If
    End Sub

    Private Sub makeTableLayoutPanelReadOnly(ByVal tblPanel As TableLayoutPanel)
    End Sub

End Class
