' Handles bulk status changes on the complaint list: the user ticks rows in Grd_Results, then
' marks them Visited, or Visited & Solved with a chosen solution type, or prints them. Each status
' action runs the same pattern. It checks the user's right on the voucher type held in Me.Tag,
' lists the ticked rows for confirmation, and updates complain_m one row at a time. It then
' refills ds_SaleReceipt through da_SaleReceipt and redisplays it with Fill_All at a clamped
' RowPosition. The drop-down handlers fill combo boxes filtered by the selected fiscal year and
' company, and the menu handlers keep mdiMain's side panel, padding and the Cmd_ShowMenu captions
' on open forms in step.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_Complain
    Inherits System.Windows.Forms.Form

    '***** Sale Receipts

    Private Sub Cmb_HowComplainSolved_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_HowComplainSolved.DropDown, Cmb_HowComplainSolvedList.DropDown
        ' Both selected values are concatenated straight into the SQL filter, so if either is not
        ' numeric the list is left unchanged.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' The sender is whichever of the two combos dropped down, so one handler fills both with
        ' postable customer types for the current fiscal year, company and
        ' HowComplainSolvedVouchertype_Id.
        Call FillComboBox(sender, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where customer_type.ispostable=1 and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and customer_type.company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.HowComplainSolvedVouchertype_Id, "")
    End Sub

    Private Sub Cmb_Technician_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Technician2.DropDown, Cmb_Technician1.DropDown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' When Technician_Id is 0 no type condition is added; otherwise a condition on
        ' customer_type.customertype_id is appended to the customers filter.
        Call FillComboBox(sender, "customers", "customers.customer_id", "customers.customer_name", " where  customers.active=1 and customers.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and customers.companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id = " & Me.TechnicianVoucherType_Id & IIf(Technician_Id = 0, "", " And customer_type.customertype_id = " & Technician_Id), "")
    End Sub

    Private Sub Tb_ActionSolved_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_ActionSolved.Click
        ' Already open: returning here keeps a second click from repositioning the panel.
        If Panel_Solved.Visible = True Then Exit Sub
        ' The list and the result toolbar stay disabled while the panel is shown, so the panel
        ' acts like a modal step; Tb_SolvedCancel_Click undoes these same three settings.
        Panel_List.Enabled = False
        Panel_Solved.Parent = TabMain_List
        ' Reparented onto the list tab, the panel sits just above tb_ResultActions, shifted right
        ' by the combined widths of Tb_ActionSMS and Tb_ActionVisited.
        Panel_Solved.Top = tb_ResultActions.Top - Panel_Solved.Height
        Panel_Solved.Left = Tb_ActionSMS.Width + Tb_ActionVisited.Width
        Panel_Solved.Visible = True
        Panel_Solved.BringToFront()
        tb_ResultActions.Enabled = False
    End Sub

    Private Sub Tb_SolvedCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_SolvedCancel.Click
        ' Also called at the end of Tb_SolvedOK_Click, so the guard keeps a second call from
        ' changing anything.
        If Panel_Solved.Visible = False Then Exit Sub
        Panel_List.Enabled = True
        Panel_Solved.Visible = False
        tb_ResultActions.Enabled = True
    End Sub

    Private Sub Tb_SolvedOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_SolvedOK.Click
        ' If no rights row matches, ExecuteScalar returns Nothing, which converts to 0, so a
        ' missing grant is refused just like a null right_id.
        Dim sqlCmd As MySqlCommand = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add'))", conn)
        sqlCmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sqlCmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasXs As Integer = sqlCmd.ExecuteScalar
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Without a solution type there is nothing to store in HowComplainSolved_Id, so nothing
        ' happens and the panel stays open.
        If Cmb_HowComplainSolvedList.SelectedIndex = -1 Then Exit Sub
        Dim CurrentText As String = ""
        ' Builds one confirmation line per ticked row; two ticked rows give two lines, each
        ' starting with a line break.
        For r As Integer = 0 To Grd_Results.RowCount - 1
            If Grd_Results.Rows(r).Cells("Selected").Value Then
                CurrentText &= vbCrLf & "Dated: " & Grd_Results.Rows(r).Cells("Date").Value & vbTab & " Name: " & Grd_Results.Rows(r).Cells("Party").Value & vbTab & " -> " & Grd_Results.Rows(r).Cells("Forward to (1)").Value
            End If
        Next
        ' No ticked rows means no confirmation and no update, and the panel stays open.
        If Len(CurrentText) = 0 Then Exit Sub
        Dim Dr As Integer
        Dr = MsgBox("Do you want to change the status of following " & Me.Text & " to [Visited & Solved], " & vbNewLine & CurrentText & " ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo)
        If Dr = vbYes Then
            For r As Integer = 0 To Grd_Results.RowCount - 1
                If Grd_Results.Rows(r).Cells("Selected").Value Then

                    ' Sets both flags and both timestamps from the server clock in one statement
                    ' per ticked row.
                    sqlCmd = New MySqlCommand("update complain_m set Visited=1,Solved=1,Visited_DateTime=now(),Solved_DateTime=now(),HowComplainSolved_Id=@howcomplainsolved_id where complainm_id=@complainm_id", conn)
                    sqlCmd.Parameters.AddWithValue("@howcomplainsolved_id", Cmb_HowComplainSolvedList.SelectedValue)
                    sqlCmd.Parameters.AddWithValue("@complainm_id", Grd_Results.Rows(r).Cells("complainm_id").Value)
                    Call sqlCmd.ExecuteNonQuery()
                    '#######  Send SMS #######
                    Dim Msg As String = ""
                    ' A text is queued only for 11-character numbers starting with "03"; a
                    ' 10-character number or one starting with any other digits gets no message.
                    If Len(Grd_Results.Rows(r).Cells("Cell No").Value) = 11 And Mid(Grd_Results.Rows(r).Cells("Cell No").Value.ToString, 1, 2) = "03" Then
                        Msg = "-: GARRETO Complain Solved :-" & vbNewLine & "Dear Sir," & vbNewLine & "Your Complain # " & Grd_Results.Rows(r).Cells("Trans Id").Value & " has been solved. " & Grd_Results.Rows(r).Cells("Party").Value & " [" & Grd_Results.Rows(r).Cells("Party Id").Value & "]  dated " & Now() & vbNewLine & "GARRETO: 021-00000000 / 021-00000001"
                        ' The new sms_id comes from NextAvailableID and is placed into the SQL
                        ' text. The row is only inserted into the sms table; nothing here sends
                        ' it.
                        Dim sqlCmd_SMS As MySqlCommand = New MySqlCommand("insert into sms (sms_id,number,message)values (" & NextAvailableID("sms", "sms_id", "") & ",@number,@message)", conn)
                        sqlCmd_SMS.Parameters.AddWithValue("@number", Grd_Results.Rows(r).Cells("Cell No").Value)
                        sqlCmd_SMS.Parameters.AddWithValue("@message", Msg)
                        Call sqlCmd_SMS.ExecuteNonQuery()
                    End If
                End If
            Next
            MessageBox.Show("[Solved & Visited] done successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Reset clears the dataset before refilling, so the grid reflects the new Visited and
            ' Solved values from the database.
            Call ds_SaleReceipt.Reset()
            da_SaleReceipt.SelectCommand = sqlCmd_SaleReceipt
            da_SaleReceipt.Fill(ds_SaleReceipt, "complain_m")
            ' Keeps the position inside the refilled table: with 5 rows and RowPosition 5 it
            ' becomes 4, and with an empty table it becomes -1.
            If ds_SaleReceipt.Tables(0).Rows.Count <= RowPosition Then RowPosition = ds_SaleReceipt.Tables(0).Rows.Count - 1
            Call Fill_All(RowPosition)
        End If

        ' Reached whether the user answered Yes or No, so the panel closes and the list is
        ' re-enabled after confirmation.
        Call Tb_SolvedCancel_Click(sender, e)

    End Sub
    ''' <summary>
    ''' Follows the same rights check, confirmation and reload as the Solved action, but needs no
    ''' solution type, queues no SMS and has no panel to close.
    ''' </summary>
    Private Sub Tb_ActionVisited_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_ActionVisited.Click
        Dim sqlCmd As MySqlCommand = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add'))", conn)
        sqlCmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sqlCmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasXs As Integer = sqlCmd.ExecuteScalar
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim CurrentText As String = ""
        For r As Integer = 0 To Grd_Results.RowCount - 1
            If Grd_Results.Rows(r).Cells("Selected").Value Then
                CurrentText &= vbCrLf & "Dated: " & Grd_Results.Rows(r).Cells("Date").Value & vbTab & " Name: " & Grd_Results.Rows(r).Cells("Party").Value & vbTab & " -> " & Grd_Results.Rows(r).Cells("Forward to (1)").Value
            End If
        Next
        If Len(CurrentText) = 0 Then Exit Sub
        Dim Dr As Integer
        Dr = MsgBox("Do you want to change the status of following " & Me.Text & " to [Visited], " & vbNewLine & CurrentText & " ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo)
        If Dr = vbYes Then
            For r As Integer = 0 To Grd_Results.RowCount - 1
                If Grd_Results.Rows(r).Cells("Selected").Value Then
                    ' Only Visited and its timestamp change; Solved and HowComplainSolved_Id keep
                    ' their values.
                    Dim sqlCmd_ As MySqlCommand = New MySqlCommand("update complain_m set Visited=1,Visited_DateTime=now() where complainm_id=@complainm_id", conn)
                    sqlCmd_.Parameters.AddWithValue("@complainm_id", Grd_Results.Rows(r).Cells("complainm_id").Value)
                    Call sqlCmd_.ExecuteNonQuery()
                End If
            Next
            MessageBox.Show("[Visited] done successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Call ds_SaleReceipt.Reset()
            da_SaleReceipt.SelectCommand = sqlCmd_SaleReceipt
            da_SaleReceipt.Fill(ds_SaleReceipt, "complain_m")
            If ds_SaleReceipt.Tables(0).Rows.Count <= RowPosition Then RowPosition = ds_SaleReceipt.Tables(0).Rows.Count - 1
            Call Fill_All(RowPosition)
        End If

    End Sub
    ''' <summary>
    ''' Ticked ids 4 and 9 give "{complain_m.ComplainM_id} in [4,9]"; with none ticked the list
    ''' inside the brackets is empty.
    ''' </summary>
    Private Function MakeCriteria() As String
        '"MakeCriteria" makes a criteria for Crystal Reports
        Dim CryCriteria As String = ""
        Dim SelVal As Boolean
        For r As Integer = 0 To Grd_Results.RowCount - 1
            SelVal = Grd_Results.Rows(r).Cells("Selected").Value
            If SelVal Then
                CryCriteria &= "," & Grd_Results.Rows(r).Cells("ComplainM_id").Value
            End If
        Next
        ' Drops the leading comma added before the first id.
        If Len(CryCriteria) > 0 Then CryCriteria = Mid(CryCriteria, 2)

        Return "{complain_m.ComplainM_id} in [" & CryCriteria & "]"
    End Function
    Private Sub Tb_ActionPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Same rights query as the status actions, but it requires the Print access type instead
        ' of Add.
        Dim sqlCmd As MySqlCommand = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        sqlCmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sqlCmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasXs As Integer = sqlCmd.ExecuteScalar
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim Doc As Object = Nothing
        ' The selection formula is set on the viewer before the report source is assigned, so the
        ' report shows only the ticked complaints.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = MakeCriteria()
        Doc = New Dsr_SaleReceiptReportGeneral
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.rpt_Viewer.ReportSource = Doc
        Frm_PrintPreview.Show()

    End Sub

    Private Sub Cmd_ShowMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        ' A hidden TableLayoutPanel1 is the cue to show the menu: a 230-pixel left padding on
        ' mdiMain makes room for Panel1. Otherwise the padding goes back to 0 and Panel1 is
        ' hidden.
        If mdiMain.TableLayoutPanel1.Visible = False Then
            Dim Pd As New Padding
            Pd.Left = 230
            mdiMain.Padding = Pd
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim Pd As New Padding
            Pd.Left = 0
            mdiMain.Padding = Pd
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' For each open form other than mdiMain (name compared case-insensitively), this looks only at
    ''' the form's top-level controls and stops at the first name match. After relabelling, it
    ''' either cascades all MDI children when AutoCascadeWindow is 1 or stretches that form to
    ''' mdiMain's display area less 7 pixels.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        '************* ControlName = Name of a control
        '************* NewText = The new Text to be assign to control on all the open-forms
        For Each Frm As Form In My.Application.OpenForms
            If UCase(Frm.Name) = "MDIMAIN" Then Continue For
            For Each Cnt As Control In Frm.Controls
                If Cnt.Name = ControlName Then
                    Cnt.Text = NewText
                    If AutoCascadeWindow = 1 Then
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
        Next
    End Sub
    Private Sub tb_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_close.Click
        ' A count of 2 means only mdiMain and this form are open, so the menu panel and its
        ' padding are restored before this last child goes away.
        If My.Application.OpenForms.Count = 2 Then
            Dim Pd As New Padding
            Pd.Left = 230
            mdiMain.Padding = Pd
            mdiMain.Panel1.Visible = True
        End If
        Dispose()
    End Sub
End Class
