' Loads an existing subscription voucher into the entry form under fresh ids, looks up customers
' by display number, toggles the main window's side menu, closes the form, and opens a voucher
' from one of its detail lines. Tb_Paste_Click reads the master row named by IdM_Clipboard for the
' voucher type held in Me.Tag. It blanks the form, assigns new ids, refills the location,
' middleman and representative combos, loads the detail rows into Grd_Subscription and then calls
' Update_net. Both customer lookups filter on the selected fiscal year and company,
' Party_VoucherTypeId and, when nonzero, LetterHead_Id.
Imports MySql.Data.MySqlClient
Imports System.Math
Partial Public Class Frm_Subscription
    Inherits System.Windows.Forms.Form

    Private Sub Tb_Paste_Click(sender As Object, e As EventArgs) Handles Tb_Paste.Click
        ' An IdM_Clipboard of zero means nothing is held, so the handler returns before any query
        ' runs.
        If IdM_Clipboard = 0 Then Exit Sub
        Dim Old_DataSet As DataSet
        ' The RIGHT OUTER JOIN keeps the master row even when its customer is missing, so customer
        ' columns can come back DBNull. Me.Tag sits inside parentheses as the voucher type filter,
        ' so a master of another voucher type returns no row.
        Dim Old_Cmd = New MySqlCommand("SELECT subscription_m.*, customers.customer_name, customers.customer_address, customers.customer_cellno, customer_type.customertype_name FROM customers LEFT OUTER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id RIGHT OUTER JOIN subscription_m ON customers.customer_id = subscription_m.customer_id WHERE 1=1 " & _
            " and subscription_m.vouchertype_id=(" & Me.Tag & ") " & _
            " and subscription_m.subscriptionm_id=" & IdM_Clipboard, conn)
        Old_DataSet = New DataSet
        Dim Old_Da = New MySqlDataAdapter
        Old_Da.SelectCommand = Old_Cmd
        Old_DataSet.Reset()
        Old_Da.Fill(Old_DataSet, "subscription_m")
        ' Blank_All runs only after a row is found, so a failed lookup leaves the current entry
        ' untouched.
        If Old_DataSet.Tables(0).Rows.Count = 0 Then Exit Sub
        Blank_All()
        ' The display id is numbered separately per letterhead, fiscal year, company and voucher
        ' type. It is computed only when all three combos hold numeric values; otherwise
        ' Txt_DisplayId keeps whatever Blank_All left.
        Txt_Id.Text = NextAvailableID("subscription_m", "subscriptionm_id", "")
        If IsNumeric(Cmb_LetterHead.SelectedValue) And IsNumeric(Cmb_Company.SelectedValue) And IsNumeric(Cmb_FiscalYear.SelectedValue) Then Txt_DisplayId.Text = NextAvailableID("subscription_m", "Display_Id", "where letterhead_id=" & Cmb_LetterHead.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")")
        ' The location list is narrowed to Location_Id when that value is nonzero. The combo must
        ' be filled before ShowComboText can select the copied location_id.
        FillComboBox(Cmb_Location, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where vouchertype_id=(select vouchertype_id from vouchertype where vouchertype_name='Locations') " & IIf(Location_Id = 0, "", " and customer_type.customertype_id=" & Location_Id), "")
        ShowComboText(Cmb_Location, Old_DataSet.Tables(0).Rows(0)("location_id"))
        ' The voucher date is set to now rather than copied from the source row.
        Dt_subscription.Value = Now
        Txt_Ref.Text = Old_DataSet.Tables(0).Rows(0)("ref_no").ToString
        SlcMultiCombo_Customer.MyId = Old_DataSet.Tables(0).Rows(0)("Customer_id").ToString
        SlcMultiCombo_Customer.MyText = Old_DataSet.Tables(0).Rows(0)("Customer_name").ToString
        Lbl_CustomerCellNo.Text = Old_DataSet.Tables(0).Rows(0)("Customer_cellno").ToString
        lbl_CustomerDetail.Text = Old_DataSet.Tables(0).Rows(0)("Customer_address").ToString
        ' This column needs an explicit IsDBNull check because customer_type is outer-joined. The
        ' other customer fields rely on ToString, which turns DBNull into an empty string.
        Lbl_CustType.Text = IIf(IsDBNull(Old_DataSet.Tables(0).Rows(0)("customertype_name")), "", Old_DataSet.Tables(0).Rows(0)("customertype_name"))
        Txt_Remarks.Text = Old_DataSet.Tables(0).Rows(0)("remarks")
        FillComboBox(Cmb_Middleman, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where vouchertype_id=(select vouchertype_id from vouchertype where vouchertype_name='Middleman') ", "")
        ShowComboText(Cmb_Middleman, Old_DataSet.Tables(0).Rows(0)("middleman_id"))
        FillComboBox(Cmb_Representative, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where vouchertype_id=(select vouchertype_id from vouchertype where vouchertype_name='Representatives') ", "")
        ShowComboText(Cmb_Representative, Old_DataSet.Tables(0).Rows(0)("rep_id"))
        Dim Cmd_S_Detail As MySqlCommand
        Dim Da_S_Detail As MySqlDataAdapter
        Dim Ds_S_Detail As DataSet
        Dim Sql_String As String
        ' The grid is emptied first so that only the source voucher's lines appear.
        Grd_Subscription.RowCount = 0
        Sql_String = "SELECT subscription_d.subscriptiond_id, subscription_d.subscriptionm_id, subscription_d.subscribable_id, subscribables.barcode, subscribables.subscribable_name, subscription_d.Subscription_StartingDate, subscription_d.Subscription_EndingDate, subscription_d.qty, subscription_d.SubscriptionBillingMethod_Detail, subscription_d.rate, subscription_d.disc_percent, subscription_d.disc_value, subscription_d.tax_percent, subscription_d.tax_value, subscription_d.seq_Id " & _
        " FROM subscription_d INNER JOIN subscribables ON subscription_d.subscribable_id = subscribables.subscribable_id WHERE (subscription_d.subscriptionm_id = " & IdM_Clipboard & ")"
        Cmd_S_Detail = New MySqlCommand(Sql_String, conn)
        Ds_S_Detail = New DataSet
        Da_S_Detail = New MySqlDataAdapter
        Da_S_Detail.SelectCommand = Cmd_S_Detail
        Da_S_Detail.Fill(Ds_S_Detail, "subscription_d")
        Dim Amt As Object
        For counter As Integer = 0 To Ds_S_Detail.Tables(0).Rows.Count - 1
            Dim RowDetail As DataRow
            RowDetail = Ds_S_Detail.Tables(0).Rows(counter)
            ' Signs are removed from qty, disc_value and tax_value, but not from rate. For
            ' example, qty -2, rate 50, disc_value -10 and tax_value 5 give 2*50 - 10 + 5 = 95.
            Amt = Abs(RowDetail("qty")) * RowDetail("rate") - Abs(RowDetail("disc_value")) + Abs(RowDetail("tax_value"))
            With Grd_Subscription.Rows
                ' The values must follow the grid's column order: detail id first, billing method
                ' fifth, and the edit status last. Each row is marked Detail_EditStatus.Original.
                .Add(RowDetail("subscriptiond_id"), _
                    RowDetail("subscribable_id"), _
                    RowDetail("barcode"), _
                    RowDetail("subscribable_name"), _
                    RowDetail("SubscriptionBillingMethod_Detail"), _
                    RowDetail("Subscription_StartingDate"), _
                    RowDetail("Subscription_EndingDate"), _
                    Abs(RowDetail("qty")),
                    RowDetail("rate"),
                    RowDetail("disc_percent"), _
                    Abs(RowDetail("disc_value")), _
                    RowDetail("tax_percent"), _
                    Abs(RowDetail("tax_value")), _
                    MyConvertToCurrency1(Abs(Amt)), _
                    RowDetail("seq_id"), _
                    Detail_EditStatus.Original _
                )
            End With
            RowDetail = Nothing
        Next
        ' Column index 4 receives SubscriptionBillingMethod_Detail in the Add call above, and it
        ' is sized to fit its cells.
        Grd_Subscription.Columns(4).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        Grd_Subscription.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_Subscription.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        ' Every column is made unsortable, so rows stay in the order they were loaded.
        For Each col As DataGridViewColumn In Grd_Subscription.Columns
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' Update_net is called once, after all detail rows are in the grid.
        Update_net()
    End Sub
    Private Sub Grd_subscription_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Grd_Subscription.RowEnter
        ' The grid's zero-based row index is shown as a one-based position.
        Txt_StandingAt.Text = e.RowIndex + 1
    End Sub

    Private Sub Txt_CustId_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Txt_CustId.KeyPress
        ' Only the Enter key triggers the lookup. Refocusing and selecting all lets the user type
        ' the next number straight over the old one.
        If Asc(e.KeyChar) = Keys.Enter Then
            Show_CustName()
            Txt_CustId.Focus()
            Txt_CustId.SelectAll()
        End If
    End Sub
    Private Sub Show_CustName()
        Dim Sql As String
        ' The typed text is converted with MyConvertToDecimal and matched against
        ' customers.display_id, not customer_id. The letterhead condition is added only when
        ' LetterHead_Id is nonzero.
        Sql = "SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' FROM            customers LEFT OUTER JOIN letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id WHERE customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & " and customers.display_id=" & MyConvertToDecimal(Txt_CustId.Text) & " and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " & IIf(LetterHead_Id = 0, "", " and customers.letterhead_id=" & LetterHead_Id)
        Dim Customer_Cmd As MySqlCommand = New MySqlCommand(Sql, conn)
        Dim CustomerDA As New MySqlDataAdapter(Customer_Cmd)
        Dim CustomersDS As DataSet = New DataSet
        CustomerDA.Fill(CustomersDS, "customers")
        ' If several customers match, only the first row returned is used.
        If CustomersDS.Tables(0).Rows.Count > 0 Then
            SlcMultiCombo_Customer.MyId = CustomersDS.Tables(0).Rows(0)("id")
            SlcMultiCombo_Customer.MyText = CustomersDS.Tables(0).Rows(0)("name")
            Lbl_CustomerCellNo.Text = CustomersDS.Tables(0).Rows(0)("Contact")
            lbl_CustomerDetail.Text = CustomersDS.Tables(0).Rows(0)("Address")
            Lbl_CustType.Text = IIf(IsDBNull(CustomersDS.Tables(0).Rows(0)("Cust Type")), "", CustomersDS.Tables(0).Rows(0)("Cust Type"))
            ' Selecting the customer also switches the letterhead combo to that customer's
            ' letterhead.
            Cmb_LetterHead.SelectedValue = CustomersDS.Tables(0).Rows(0)("Hid")
        Else
            ' With no match, every customer field is cleared and the letterhead combo is
            ' deselected.
            SlcMultiCombo_Customer.MyId = ""
            SlcMultiCombo_Customer.MyText = ""
            Lbl_CustomerCellNo.Text = ""
            lbl_CustomerDetail.Text = ""
            Lbl_CustType.Text = ""
            Cmb_LetterHead.SelectedIndex = -1
        End If
    End Sub
    Private Sub Cmd_ShowMenu_Click(sender As System.Object, e As System.EventArgs) Handles Cmd_ShowMenu.Click
        ' Showing the menu gives the main window a 230-pixel left padding; hiding it sets the
        ' padding to zero. In both cases the button caption is updated on every open form.
        If mdiMain.TableLayoutPanel1.Visible = False Then
            Dim mp As New Padding
            mp.Left = 230
            mdiMain.Padding = mp
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim mp As New Padding
            mp.Left = 0
            mdiMain.Padding = mp
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Only the top-level Controls collection of each form is searched, and the main window is
    ''' skipped by its upper-cased name.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        For Each frm As Form In My.Application.OpenForms
            If UCase(frm.Name) <> "MDIMAIN" Then
                For Each ctl As Control In frm.Controls
                    If ctl.Name = ControlName Then
                        ctl.Text = NewText
                        ' After relabelling, the forms are either cascaded when AutoCascadeWindow
                        ' is 1 or stretched to fill the main window's display area less 7 pixels
                        ' each way.
                        If AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(MdiLayout.Cascade)
                        Else
                            frm.Left = 0
                            frm.Top = 0
                            frm.Width = mdiMain.DisplayRectangle.Width - 7
                            frm.Height = mdiMain.DisplayRectangle.Height - 7
                        End If
                        ' Only the first matching control on each form is changed.
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub
    Private Sub tb_Close_Click(sender As System.Object, e As System.EventArgs) Handles tb_close.Click
        ' With exactly two open forms, the side panel and its 230-pixel padding are restored
        ' before this form is disposed.
        If My.Application.OpenForms.Count = 2 Then
            Dim mp As New Padding
            mp.Left = 230
            mdiMain.Padding = mp
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub
    Private Sub Txt_CustIdFind_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Txt_CustIdFind.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            Dim Sql As String
            ' This builds the same query as Show_CustName but reads the number from sender.Text
            ' through late binding. The result fills the find combo instead of the entry fields.
            Sql = "SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' FROM            customers LEFT OUTER JOIN letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id WHERE customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & " and customers.display_id=" & MyConvertToDecimal(sender.Text) & " and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " & IIf(LetterHead_Id = 0, "", " and customers.letterhead_id=" & LetterHead_Id)
            Dim Customer_Cmd As MySqlCommand = New MySqlCommand(Sql, conn)
            Dim CustomerDA As New MySqlDataAdapter(Customer_Cmd)
            Dim CustomersDS As DataSet = New DataSet
            CustomerDA.Fill(CustomersDS, "customers")
            ' Only the customer id and name are copied into the find combo. A miss clears both
            ' fields.
            If CustomersDS.Tables(0).Rows.Count > 0 Then
                SlcMultiCombo_CustomerFind.MyId = CustomersDS.Tables(0).Rows(0)("id")
                SlcMultiCombo_CustomerFind.MyText = CustomersDS.Tables(0).Rows(0)("name")
            Else
                SlcMultiCombo_CustomerFind.MyId = ""
                SlcMultiCombo_CustomerFind.MyText = ""
            End If
            ' Focus and SelectAll are also late-bound calls on sender, which this handler expects
            ' to be a text box.
            sender.Focus()
            sender.SelectAll()
        End If
    End Sub

    Public Sub Find_Externally(ByVal d_Id As Integer)
        ' A visible Tb_Revert is treated as an open transaction, and the request is refused with a
        ' message.
        If Tb_Revert.Visible = True Then
            MsgBox("Cannot open the selected transaction" & vbCrLf & _
            "A transaction is already open", MsgBoxStyle.Information)
            Exit Sub
        End If
        Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_Entry")
        Blank_All()
        ' The master row is located through the detail id, so any detail line can open its whole
        ' voucher.
        Dim ds_payment As DataSet = MyDataSet("select * from subscription_m inner join subscription_d on " _
        & "subscription_m.subscriptionm_id=subscription_d.subscriptionm_id where subscription_d.subscriptiond_id=" & MyConvertToDecimal(d_Id), "subscription_m")
        If ds_payment.Tables(0).Rows.Count > 0 Then
            ' The master is loaded using the fiscal year and company stored on the found row, not
            ' those currently selected.
            Fill_Master(ds_payment.Tables(0).Rows(0)("subscriptionm_id"), 0, ds_payment.Tables(0).Rows(0)("fiscalyear_id"), ds_payment.Tables(0).Rows(0)("companies_id"))
            ' All four navigation buttons are hidden after an external load.
            Move_First.Visible = False
            Move_Previous.Visible = False
            Move_Next.Visible = False
            Move_Last.Visible = False
            ' The grid row whose column 0 equals d_Id is located; column 0 holds subscriptiond_id.
            FindInGrid(Grd_Subscription, d_Id, True, 0)
        End If
    End Sub

End Class
