' A form that gathers a company, a fiscal year, one subscribable item, three dates and an
' add-to-rate amount, then passes them to the stored procedure
' proc_SubscriptionClosureAndExtention over the shared connection conn. The company and
' fiscal-year lists are refilled each time they open. The subscribable list is filtered by
' whatever company and year are chosen when it opens, so those two should be picked first. The
' remaining handlers show or hide the main window's side menu and size this form inside the MDI
' parent.
Imports MySql.Data.MySqlClient
Public Class Frm_SubscriptionClosureAndExtension

    Private Sub Cmb_Fiscalyear_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.DropDown
        fill_fiscalyear()
    End Sub
    Private Sub fill_fiscalyear()
        ' The list is refilled each time it opens, and the earlier choice is kept.
        Dim sel As Object = Cmb_FiscalYear.SelectedValue
        Common.FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        ' Resetting to -1 before restoring means that if the earlier value is missing from the
        ' refreshed list, no stale row stays selected.
        Cmb_FiscalYear.SelectedIndex = -1
        If sel IsNot Nothing Then Cmb_FiscalYear.SelectedValue = sel
    End Sub
    ''' <summary>
    ''' Same refill-and-restore pattern as fill_fiscalyear, applied to the company list.
    ''' </summary>
    Private Sub fill_Companies()
        Dim sel As Object = Cmb_Company.SelectedValue
        Common.FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
        Cmb_Company.SelectedIndex = -1
        If sel IsNot Nothing Then Cmb_Company.SelectedValue = sel
    End Sub

    Private Sub Cmb_Company_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Company.DropDown
        fill_Companies()
    End Sub

    Private Sub Cmb_Subscribables_DropDown(sender As Object, e As EventArgs) Handles Cmb_Subscribables.DropDown
        ' Only rows with BillingMethod_Id 2 for the chosen company and year are listed. Val(x &
        ' "") turns an empty selection into 0, so with no company chosen the filter reads
        ' companies_id=0. With company 5 and year 3 it reads companies_id=5 and fiscalyear_id=3.
        ' The list is rebuilt only on drop-down, not when the company or year changes.
        Common.FillComboBox(Cmb_Subscribables, "subscribables", "subscribables.subscribable_id", "subscribables.subscribable_name", " WHERE subscribables.BillingMethod_Id=2 and subscribables.companies_id=" & Val(Cmb_Company.SelectedValue & "") & " and subscribables.fiscalyear_id=" & Val(Cmb_FiscalYear.SelectedValue & ""), "")
    End Sub

    Private Sub Frm_SubscriptionClosureAndExtension_Load(sender As Object, e As EventArgs) Handles Me.Load
        fill_Companies()
        fill_fiscalyear()

        ' A bounded flag of 1 fixes the year to FiscalYear_id and locks the box. Otherwise
        ' Global_FiscalYearId is only a preselection the user can change.
        If Common.FiscalYear_Bounded = 1 Then
            ShowComboText(Cmb_FiscalYear, FiscalYear_id)
            Cmb_FiscalYear.Enabled = False
        Else
            ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        End If

        If Common.Company_Bounded = 1 Then
            ShowComboText(Cmb_Company, Company_Id)
            Cmb_Company.Enabled = False
        Else
            ShowComboText(Cmb_Company, Global_CompanyId)
        End If


        Dt_ActiveOn.Value = Today
        Dt_CloseOn.Value = Today
        Dt_ExtendUpto.Value = Today

    End Sub

    Private Sub Cmd_OK_Click(sender As Object, e As EventArgs) Handles Cmd_OK.Click
        Cursor = Cursors.WaitCursor

        Dim v_Company_Id As Object
        Dim v_FiscalYear_Id As Object
        Dim v_Subscribable_Id As Object
        Dim v_ActiveOn_Dated As Object
        Dim v_CloseOn_Dated As Object
        Dim v_ExtendUpto_Dated As Object
        Dim v_AddTorate As Object

        Dim cmd As Object
        cmd = New MySqlCommand("proc_SubscriptionClosureAndExtention", conn)
        cmd.CommandType = CommandType.StoredProcedure
        ' A timeout of 0 lets the procedure run with no time limit.
        cmd.CommandTimeout = 0

        ' These names must match the stored procedure's parameter names, because the call is made
        ' as CommandType.StoredProcedure.
        v_Company_Id = cmd.Parameters.Add("v_company_id", MySqlDbType.Int16)
        v_FiscalYear_Id = cmd.Parameters.Add("v_fiscalyear_id", MySqlDbType.Int16)
        v_Subscribable_Id = cmd.Parameters.Add("v_subscribable_id", MySqlDbType.Int16)
        v_ActiveOn_Dated = cmd.Parameters.Add("v_ActiveOn_Dated", MySqlDbType.DateTime)
        v_CloseOn_Dated = cmd.Parameters.Add("v_CloseOn_Dated", MySqlDbType.DateTime)
        v_ExtendUpto_Dated = cmd.Parameters.Add("v_ExtendUpto_Dated", MySqlDbType.DateTime)
        v_AddTorate = cmd.Parameters.Add("V_AddToRate", MySqlDbType.Decimal)

        Try
        ' Values are filled inside the Try, so an error while assigning them or while running the
        ' procedure gives the same message box and skips the success message.
        v_Company_Id.Value = Cmb_Company.SelectedValue
        v_FiscalYear_Id.Value = Cmb_FiscalYear.SelectedValue
        v_Subscribable_Id.Value = Cmb_Subscribables.SelectedValue
        v_ActiveOn_Dated.Value = MySqlDateTime(Dt_ActiveOn.Value)
        v_CloseOn_Dated.Value = MySqlDateTime(Dt_CloseOn.Value)
        v_ExtendUpto_Dated.Value = MySqlDateTime(Dt_ExtendUpto.Value)
        v_AddTorate.value = Txt_AddToRate.Text
        cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' The cursor is restored before the message so it does not stay as a wait cursor while
            ' the box is open.
            Cursor = Cursors.Arrow
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try

        Cursor = Cursors.Arrow
        MsgBox("Finished Successfully", MsgBoxStyle.Information)
    End Sub

    Private Sub Cmd_Cancel_Click(sender As Object, e As EventArgs) Handles Cmd_Cancel.Click
        Me.Dispose()
    End Sub

    Private Sub Cmd_ShowMenu_Click(sender As Object, e As EventArgs) Handles Cmd_ShowMenu.Click
        ' A left padding of 230 leaves room in the parent for the side panel. Setting it to 0
        ' gives the whole width back to child forms.
        If mdiMain.TableLayoutPanel1.Visible = False Then
            Dim p As System.Windows.Forms.Padding
            p = New Padding
            p.Left = 230
            mdiMain.Padding = p
            Call ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim p As System.Windows.Forms.Padding
            p = New Padding
            p.Left = 0
            mdiMain.Padding = p
            Call ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Only each form's top-level Controls collection is searched, and the loop stops at the first
    ''' match on each form. Every match triggers a layout pass: either cascading all children, or
    ''' stretching the form to the parent's display area less 7 pixels.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        Dim CurrentForm As Form
        Dim CurrentControl As Control
        For Each CurrentForm In My.Application.OpenForms
            If UCase(CurrentForm.Name) <> "MDIMAIN" Then
                For Each CurrentControl In CurrentForm.Controls
                    If CurrentControl.Name = ControlName Then
                        CurrentControl.Text = NewText
                        If AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(MdiLayout.Cascade)
                        Else
                            CurrentForm.Left = 0
                            CurrentForm.Top = 0
                            CurrentForm.Width = mdiMain.DisplayRectangle.Width - 7
                            CurrentForm.Height = mdiMain.DisplayRectangle.Height - 7
                        End If
                        Exit For
                    End If
                Next
            End If
        Next

    End Sub


    Private Sub tb_Close_Click(sender As Object, e As EventArgs) Handles tb_Close.Click
        ' When exactly two forms are open, this one and one other, the side menu and its padding
        ' are restored before this form is disposed.
        If My.Application.OpenForms.Count = 2 Then
            Dim p As System.Windows.Forms.Padding
            p = New Padding
            p.Left = 230
            mdiMain.Padding = p
            mdiMain.Panel1.Visible = True
        End If

        Me.Dispose()
    End Sub


    Private Sub Frm_SubscriptionClosureAndExtension_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The caption label copies the window title. The button text is set to match whether the
        ' menu is currently visible.
        Lbl_FormCaption.Text = Me.Text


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
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height - 7
        End If

    End Sub

End Class
