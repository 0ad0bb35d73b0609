' Extends subscriptions for one chosen subscribable item. For every subscription detail row whose
' period covers the chosen active date, it inserts a continuation row and moves the original row's
' ending date. The company and fiscal-year combos are refilled each time they drop down, and the
' subscribables list is filtered by their current selections, so those two must be chosen first.
' Cmd_OK_Click does the work in this order for each row: insert a copy, cut the original short,
' delete its due dates, then post both rows to accounts when the customer exists. The remaining
' handlers toggle the MDI side menu and lay out open child forms.
Imports MySql.Data.MySqlClient
Public Class Frm_SubscriptionClosureAndExtensionHalfYearly
    Private Sub Cmb_Fiscalyear_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                       Cmb_FiscalYear.DropDown
        fill_fiscalyear()
    End Sub


    ''' <summary>
    ''' The current selection is saved before FillComboBox repopulates the list, so it can be put
    ''' back afterwards.
    ''' </summary>
    Private Sub fill_fiscalyear()
        Dim PrevFiscalYear As Object = Cmb_FiscalYear.SelectedValue
        Common.FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", _
                           "fiscalyear.fiscalyear_name", "", "")
        ' Refilling keeps any earlier choice; on Load, the default is selected afterwards.
        Cmb_FiscalYear.SelectedIndex = -1
        If PrevFiscalYear IsNot Nothing Then Cmb_FiscalYear.SelectedValue = PrevFiscalYear
    End Sub

    ''' <summary>
    ''' Same save, refill and restore pattern as fill_fiscalyear, so a chosen company survives each
    ''' drop-down.
    ''' </summary>
    Private Sub fill_Companies()
        Dim PrevCompany As Object = Cmb_Company.SelectedValue
        Common.FillComboBox(Cmb_Company, "companies", "companies.companies_id", _
                              "companies.companies_name", "", "")
        Cmb_Company.SelectedIndex = -1
        If PrevCompany IsNot Nothing Then Cmb_Company.SelectedValue = PrevCompany
    End Sub

    Private Sub Cmb_Company_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles Cmb_Company.DropDown
        fill_Companies()

    End Sub

    Private Sub Cmb_Subscribables_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Subscribables.DropDown
        ' The filter is built from the live company and fiscal-year selections, so this list
        ' always matches whatever those two combos show at the moment it is opened.
        Common.FillComboBox(Cmb_Subscribables, "subscribables", "subscribables.subscribable_id", _
                               "subscribables.subscribable_name", _
                               " WHERE subscribables.BillingMethod_Id=6 and subscribables.companies_id=" & Cmb_Company.SelectedValue & " and subscribables.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, "")
    End Sub

    ''' <summary>
    ''' Both lists are filled before ShowComboText picks a default, so there are items to select.
    ''' When a bounded flag equals 1, the combo is fixed to the bound id and disabled; otherwise the
    ''' global default is shown and stays editable.
    ''' </summary>
    Private Sub Frm_SubscriptionClosureAndExtension_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fill_Companies()
        fill_fiscalyear()

        If FiscalYear_Bounded = 1 Then
            Common.ShowComboText(Cmb_FiscalYear, FiscalYear_id)
            Cmb_FiscalYear.Enabled = False
        Else
            Common.ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        End If

        If Company_Bounded = 1 Then
            Common.ShowComboText(Cmb_Company, Company_Id)
            Cmb_Company.Enabled = False
        Else
            Common.ShowComboText(Cmb_Company, Global_CompanyId)
        End If

        ' The active date decides which detail rows are extended, and its year is used for the new
        ' boundary dates.
        Dt_ActiveOn.Value = Today
    End Sub


    ''' <summary>
    ''' Nothing happens unless a numeric subscribable id is selected. Each matching row is processed
    ''' and committed on its own, so an error partway leaves the earlier rows already changed.
    ''' </summary>
    Private Sub Cmd_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_OK.Click
        'Exit if Subscription Not Selected
        If Not IsNumeric(Cmb_Subscribables.SelectedValue) Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim _ActiveOn As Date
        _ActiveOn = Dt_ActiveOn.Value
        Dim dsX, dsY, dsZ As DataSet, cmd2 As Object
        Dim ExtendFromDate As Object
        Dim _ExtendTill As Object
        Dim _ExtendFrom As Date
        Dim i As Integer
        Dim v_seq_id As Long
        ' BETWEEN is inclusive, so a row whose start or end equals the active date is included.
        dsZ = MyDataSet("select subscriptiond_id from subscription_d where subscribable_id = " & Cmb_Subscribables.SelectedValue _
                        & " and  '" & MySqlDateTime(Dt_ActiveOn.Value) & _
                        "' between Subscription_StartingDate and Subscription_EndingDate", "subscription_d")
        dsY = MyDataSet("select  BillingMethod_Id FROM subscribables where subscribable_id=" & Cmb_Subscribables.SelectedValue, "subscribables")
        For i = 0 To dsZ.Tables(0).Rows.Count - 1

            ' Column 1 of this row is Subscription_EndingDate, which supplies the month and day of
            ' the split point.
            dsX = MyDataSet("Select Subscription_StartingDate, Subscription_EndingDate from subscription_d where subscriptiond_id=" & dsZ.Tables(0).Rows(i)(0), "subscription_d")

            ' A 29 February end date is clamped to the 28th, because the active-date year may not
            ' be a leap year. Example: end 29 Feb 2024 with an active date in 2025 gives 28 Feb
            ' 2025 23:59:59.
            If leapyear_check(Year(dsX.Tables(0).Rows(0)(1))) = True _
                                 And Month(dsX.Tables(0).Rows(0)(1)) = 2 _
                                 And DateAndTime.Day(dsX.Tables(0).Rows(0)(1)) = 29 Then
                _ExtendFrom = CDate(Month(dsX.Tables(0).Rows(0)(1)) & "/" & 28 & "/" & Year(Dt_ActiveOn.Value) & " 23:59:59")
            Else
                ' The original end month and day are kept but moved into the active date's year;
                ' the date string is built month first. Example: end 30 Jun 2023 with an active
                ' date of 10 Mar 2024 gives 30 Jun 2024 23:59:59.
                _ExtendFrom = CDate(Month(dsX.Tables(0).Rows(0)(1)) & "/" & DateAndTime.Day(dsX.Tables(0).Rows(0)(1)) & "/" & Year(Dt_ActiveOn.Value) & " 23:59:59")
            End If

            ' Adding one second lands on midnight of the next day, so the new row starts right
            ' after the original one ends.
            ExtendFromDate = DateAdd(DateInterval.Second, 1, _ExtendFrom)
            ' Each unit in Txt_YearsExtention adds six months, and the final one-second step back
            ' makes the end 23:59:59. Example: start 1 Jul 2024 00:00:00 and a value of 2 gives 12
            ' months, so the end is 30 Jun 2025 23:59:59.
            _ExtendTill = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Month, MyConvertToDecimal(Txt_YearsExtention.Text) * 6, CDate(ExtendFromDate)))
            ' Every column is copied from the original row except the two dates and the rate. The
            ' rate becomes the Txt_AddToRate value itself; it is not added to the old rate.
            ExecuteQuery("Insert into subscription_d (subscriptionm_id, subscribable_id, Subscription_StartingDate, Subscription_EndingDate, qty, SubscriptionBillingMethod_Detail, rate, disc_percent, disc_value, tax_percent, tax_value, seq_Id) " & _
                        " select subscriptionm_id, subscribable_id, '" & MySqlDateTime(CDate(ExtendFromDate)) & "','" & _
                        MySqlDateTime(CDate(_ExtendTill)) & "', qty, SubscriptionBillingMethod_Detail, " & _
                        MyConvertToDecimal(Txt_AddToRate.Text) & ", disc_percent, disc_value, tax_percent, tax_value, seq_Id from subscription_d where subscriptiond_id=" & dsZ.Tables(0).Rows(i)(0))
            ' This value minus one is what the second posting call below passes as the new row's
            ' subscriptiond_id.
            v_seq_id = NextAvailableID("subscription_d", "subscriptiond_id", "")

            ' The original row now ends at the split point, so it and the inserted row are
            ' contiguous.
            ExecuteQuery("Update subscription_d set Subscription_EndingDate='" & MySqlDateTime(_ExtendFrom) & "' where subscriptiond_id=" & dsZ.Tables(0).Rows(i)(0))

            '***deleting automatic generated invoices to avoid duplication
            dsY = MyDataSet("select ifnull(count(subscriptiond_id),0) from subscription_duedates where subscriptiond_id=" & dsZ.Tables(0).Rows(i)(0), "subscription_duedates")
            ' Only the original row's due dates are removed here; the inserted row gets none at
            ' this point.
            If dsY.Tables(0).Rows(0)(0) > 0 Then
                ExecuteQuery("delete from subscription_duedates where subscriptiond_id=" & dsZ.Tables(0).Rows(i)(0))
            End If
            '*******************************************************

            '*********Post to accounts********
            dsY = MyDataSet("select ifnull(count(customer_id),0) from customers where customer_id=(select  customer_id FROM subscription_m inner join subscription_d on subscription_m.subscriptionm_id=subscription_d.subscriptionm_id where subscription_d.subscriptiond_id=" & dsZ.Tables(0).Rows(i)(0) & ")", "customers")

            ' Posting happens only when the subscription master's customer_id exists in customers.
            If dsY.Tables(0).Rows(0)(0) > 0 Then
                ' The accounting procedure runs for the original row over a fixed date window.
                cmd2 = New MySqlCommand("proc_AccSubscriptionTrans", conn)
                cmd2.CommandType = CommandType.StoredProcedure
                cmd2.CommandTimeout = 0
                Dim VarSubscriptiondID As Object
                Dim VarFromDated As Object
                Dim VarToDated As Object
                VarSubscriptiondID = cmd2.Parameters.Add("v_subscriptiond_id", MySql.Data.MySqlClient.MySqlDbType.Int16)
                VarFromDated = cmd2.Parameters.Add("v_from_Dated", MySql.Data.MySqlClient.MySqlDbType.DateTime)
                VarToDated = cmd2.Parameters.Add("v_to_Dated", MySql.Data.MySqlClient.MySqlDbType.DateTime)

                VarSubscriptiondID.Value = dsZ.Tables(0).Rows(i)(0)
                VarFromDated.Value = Common.MySqlDateTime(CDate("01/01/2009"))
                VarToDated.Value = Common.MySqlDateTime(CDate("01/01/2030"))
                cmd2.ExecuteNonQuery()

                'Posting the closing record as well
                cmd2 = New MySqlCommand("proc_AccSubscriptionTrans", conn)
                cmd2.CommandType = CommandType.StoredProcedure
                cmd2.CommandTimeout = 0
                VarSubscriptiondID = cmd2.Parameters.Add("v_subscriptiond_id", MySql.Data.MySqlClient.MySqlDbType.Int16)
                VarFromDated = cmd2.Parameters.Add("v_from_Dated", MySql.Data.MySqlClient.MySqlDbType.DateTime)
                VarToDated = cmd2.Parameters.Add("v_to_Dated", MySql.Data.MySqlClient.MySqlDbType.DateTime)

                ' The same procedure is run for the inserted row, using the id derived from
                ' v_seq_id.
                VarSubscriptiondID.Value = v_seq_id - 1
                VarFromDated.Value = Common.MySqlDateTime(CDate("01/01/2009"))
                VarToDated.Value = Common.MySqlDateTime(CDate("01/01/2030"))
                cmd2.ExecuteNonQuery()

            End If
            '******************************************
            Cmd_OK.Text = i & " / " & dsZ.Tables(0).Rows.Count - 1
            Application.DoEvents()
        Next i
        Me.Cursor = Cursors.Arrow
        Cmd_OK.Text = "Process"
        MsgBox("Finished Successfully", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
        Exit Sub

    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Showing the menu sets a left padding of 230 on mdiMain and hiding it sets 0. The button
    ''' caption is then updated on every open child form, not just this one.
    ''' </summary>
    Private Sub Cmd_ShowMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        If mdiMain.TableLayoutPanel1.Visible = False Then

            Dim pad As New Padding : pad.Left = 230
            mdiMain.Padding = pad
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim pad As New Padding : pad.Left = 0
            mdiMain.Padding = pad
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Only top-level controls of each form are searched, and the form named mdiMain (compared
    ''' case-insensitively) is skipped. Exit For ends only the inner loop, so every form is still
    ''' visited. When AutoCascadeWindow is 1, the cascade runs once for each form that has a match.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        For Each frm As Form In My.Application.OpenForms
            If UCase(frm.Name) <> "MDIMAIN" Then
                For Each ctrl As Control In frm.Controls
                    If ctrl.Name = ControlName Then
                        ctrl.Text = NewText
                        If AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(MdiLayout.Cascade)
                        Else
                            frm.Left = 0
                            frm.Top = 0
                            frm.Width = mdiMain.DisplayRectangle.Width - 7 'this value is obtained by trial and error
                            frm.Height = mdiMain.DisplayRectangle.Height - 7 'this value is obtained by trial and error
                        End If
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' When this is one of only two open forms, the side panel and its padding are restored before
    ''' this form is disposed.
    ''' </summary>
    Private Sub tb_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        If My.Application.OpenForms.Count = 2 Then
            Dim pad As New Padding : pad.Left = 230
            mdiMain.Padding = pad
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' The label takes the window's caption, the menu button's caption follows the visibility of
    ''' mdiMain's TableLayoutPanel1, and then the form is either cascaded or sized to fill the MDI
    ''' area.
    ''' </summary>
    Private Sub Frm_SubscriptionClosureAndExtension_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Lbl_FormCaption.Text = Me.Text
        If mdiMain.TableLayoutPanel1.Visible Then
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Cmd_ShowMenu.Text = "Show &Menu"
        End If
        If AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            Me.Left = 0
            Me.Top = 0
            Me.Width = mdiMain.DisplayRectangle.Width - 7 'this value is obtained by trial and error
            Me.Height = mdiMain.DisplayRectangle.Height - 7 'this value is obtained by trial and error
        End If
    End Sub

    ''' <summary>
    ''' Uses the Gregorian rule: divisible by 4 but not by 100, or divisible by 400. So 2024 and
    ''' 2000 give True, and 1900 gives False.
    ''' </summary>
    Private Function leapyear_check(ByVal v_year As Integer)
        Dim remainder1 As Object = v_year Mod 4
        Dim remainder2 As Object = v_year Mod 100
        Dim remainder3 As Object = v_year Mod 400
        If (remainder1 = 0 And (remainder2 <> 0)) Or (remainder3 = 0) Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
