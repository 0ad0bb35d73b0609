' Runs a yearly renewal over the subscriptions of one subscribable item, and handles the window's
' menu and layout chrome. On Load, the company and fiscal-year combos are filled and a default is
' picked. The subscribable list is filtered by those two picks. Process finds the matching
' subscription detail rows active on the chosen date and renews each one. The show/hide menu
' button and the close button adjust the shared MDI parent's side panel and padding, and keep the
' same button on other open forms in step.
Imports MySql.Data.MySqlClient

Public Class Frm_SubscriptionClosureAndExtensionYearly

    Private Sub Cmb_Fiscalyear_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.DropDown
        fill_fiscalyear()
    End Sub
    Private Sub fill_fiscalyear()
        ' The selected value is saved before the list is replaced, so a dropdown refresh does not
        ' lose the user's choice.
        Dim PrevFiscalYear As Object = Cmb_FiscalYear.SelectedValue
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        ' Refilling keeps any earlier selection; on Load, the default is selected afterwards.
        Cmb_FiscalYear.SelectedIndex = -1
        If PrevFiscalYear IsNot Nothing Then Cmb_FiscalYear.SelectedValue = PrevFiscalYear
    End Sub
    Private Sub fill_Companies()
        Dim PrevCompany As Object = Cmb_Company.SelectedValue
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
        Cmb_Company.SelectedIndex = -1
        If PrevCompany IsNot Nothing Then Cmb_Company.SelectedValue = PrevCompany
    End Sub

    Private Sub Cmb_Company_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Company.DropDown
        fill_Companies()
    End Sub

    Private Sub Cmb_Subscribables_DropDown(sender As Object, e As EventArgs) Handles Cmb_Subscribables.DropDown
        ' The list is built from the current company and fiscal-year selections, so those must be
        ' chosen first; reopening the dropdown after changing either rebuilds it.
        FillComboBox(Cmb_Subscribables, "subscribables", "subscribables.subscribable_id", "subscribables.subscribable_name", " WHERE subscribables.BillingMethod_Id=3 and subscribables.companies_id=" & Cmb_Company.SelectedValue & " and subscribables.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, "")
    End Sub

    Private Sub Frm_SubscriptionClosureAndExtension_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        fill_Companies()
        fill_fiscalyear()

        ' When the session is bound to a fiscal year, that year is shown and the combo is locked;
        ' otherwise the global default is only preselected.
        If FiscalYear_Bounded = 1 Then
            ShowComboText(Cmb_FiscalYear, FiscalYear_id)
            Cmb_FiscalYear.Enabled = False
        Else
            ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        End If

        If Company_Bounded = 1 Then
            ShowComboText(Cmb_Company, Company_Id)
            Cmb_Company.Enabled = False
        Else
            ShowComboText(Cmb_Company, Global_CompanyId)
        End If
        Dt_ActiveOn.Value = Today
    End Sub

    Private Sub Cmd_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_OK.Click
        ' With no numeric subscribable selected, nothing runs and no message is shown.
        If Not IsNumeric(Cmb_Subscribables.SelectedValue) Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        ' Only rows of active customers are taken, and only those whose start-to-end date range
        ' contains the chosen active date, with both ends inclusive.
        Dim TargetDs As DataSet = MyDataSet("select subscription_d.subscriptiond_id from subscription_d inner join subscription_m on subscription_d.subscriptionm_id=subscription_m.subscriptionm_id inner join customers on subscription_m.customer_id=customers.customer_id  where customers.active=1 and subscription_d.subscribable_id = " & Cmb_Subscribables.SelectedValue & " and  '" & MySqlDateTime(Dt_ActiveOn.Value) & "' between subscription_d.Subscription_StartingDate and subscription_d.Subscription_EndingDate", "subscription_d")

        ' If no rows match, the loop is skipped but the success message still appears.
        For i As Integer = 0 To TargetDs.Tables(0).Rows.Count - 1
            ' The years text is converted to Decimal and then to Integer, and CType rounds to the
            ' nearest integer with ties going to the even number: 1.5 gives 2 and 2.5 gives 2.
            Subscription_YearlyRewal(CType(TargetDs.Tables(0).Rows(i).Item(0), Long), CType(MyConvertToDecimal(Txt_YearsExtention.Text), Integer), MyConvertToDecimal(Txt_AddToRate.Text), Dt_ActiveOn.Value)
            ' The counter is zero-based on both sides, so three rows display 0 / 2, 1 / 2, then 2
            ' / 2.
            Cmd_OK.Text = CStr(i) + " / " + CStr(TargetDs.Tables(0).Rows.Count - 1)
            ' This lets the button text repaint during the loop, which otherwise keeps the UI
            ' thread busy.
            Application.DoEvents()
        Next
        Me.Cursor = Cursors.Arrow
        Cmd_OK.Text = "Process"
        MsgBox("Finished Successfully", MsgBoxStyle.Information)
    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Dispose()
    End Sub

    Private Sub Cmd_ShowMenu_Click(sender As Object, e As EventArgs) Handles Cmd_ShowMenu.Click

        ' Showing the menu reserves 230 pixels of left padding on the MDI parent, and hiding it
        ' sets the padding back to zero.
        If mdiMain.TableLayoutPanel1.Visible = False Then
            Dim p As Padding
            p.Left = 230
            mdiMain.Padding = p
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim p As Padding
            p.Left = 0
            mdiMain.Padding = p
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If

    End Sub


    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        For Each OP As Form In My.Application.OpenForms
            ' The parent is matched by name, case-insensitively, and is skipped. Only each form's
            ' top-level controls are searched, so a button nested in a panel is not found.
            If UCase(OP.Name) <> "MDIMAIN" Then
                For Each ctrl As Control In OP.Controls
                    If ctrl.Name = ControlName Then
                        ctrl.Text = NewText

                        If AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(MdiLayout.Cascade)
                        Else
                            OP.Left = 0
                            OP.Top = 0
                            OP.Width = mdiMain.DisplayRectangle.Width - 7
                            OP.Height = mdiMain.DisplayRectangle.Height - 7
                        End If
                        ' After the first matching control on a form, that form's search stops.
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub

    Private Sub tb_Close_Click(sender As Object, e As EventArgs) Handles tb_Close.Click

        ' A count of two means only the parent and this form are open, so closing it leaves no
        ' child; the menu panel is shown again with its padding.
        If (My.Application.OpenForms.Count = 2) Then
            Dim p As Padding
            p.Left = 230
            mdiMain.Padding = p
            mdiMain.Panel1.Visible = True
        End If


        Me.Dispose()
    End Sub

    Private Sub Frm_SubscriptionClosureAndExtension_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Lbl_FormCaption.Text = Me.Text
        ' The button caption is set to match the menu's current state, because another form may
        ' have toggled the menu earlier.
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
