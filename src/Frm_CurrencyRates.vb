' Lists postable entries from customer_type with their rates for the chosen company and fiscal
' year, and opens an edit dialog for the selected row. On Shown the form checks the user's Open
' right for the voucher type in Me.Tag, fills and optionally locks the company and fiscal year
' combos, and resolves Currency_VoucherTypeId. It then calls Cmd_Refresh_Click, which runs
' Fill_All, so the voucher type must be resolved before the grid is filled. Double-click, F2 and
' the Edit button all go through EditRecord, which checks the Edit right first.
Imports MySql.Data.MySqlClient
Public Class Frm_CurrencyRates
    Public ApplicableFor_VoucherTypeId As Integer
    Public RefreshAction As Integer
    Public RecordOwner_UserId As Integer
    Public LastAccessedKey As String
    Public FocusTvwGrd As Integer
    ''' <summary>
    ''' Voucher type whose customer_type rows are listed. It is set only by Setup_VoucherType and
    ''' stays 0 if no mapping row is found, in which case Fill_All filters on vouchertype_id=0.
    ''' </summary>
    Dim Currency_VoucherTypeId As Integer
    Dim sql_Coa As MySqlCommand
    Dim Ds_Coa As DataSet
    Dim Da_Coa As MySqlDataAdapter
    Private Sub Setup_VoucherType()
        ' Skips the call when the form's handle does not exist yet, since the combos have no
        ' selected values to read.
        If Not Me.Created Then Exit Sub
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim tmpDs As DataSet = MyDataSet("select * from vouchertype_currencyrate where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", "vouchertype_currencyrate")
        ' If several mapping rows match, the last one read wins. If none match, the previous value
        ' is kept.
        For i = 0 To tmpDs.Tables(0).Rows.Count - 1
            Dim R As DataRow = tmpDs.Tables(0).Rows(i)
            Me.Currency_VoucherTypeId = R.Item("Currency_VoucherTypeId")
            R = Nothing
        Next
    End Sub
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        EditRecord()

    End Sub
    Public Sub Fill_All()
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        ' The LEFT OUTER JOIN keeps every postable entry even when no rate row exists for it.
        ' ifnull then turns the missing ID and Rate into 0, so a row with ID 0 and Rate 0 is an
        ' entry that has no stored rate yet.
        Dim m As DataSet = MyDataSet("SELECT ifnull(currency_rate.currencyrate_id,0) ID, " & _
                                     " customer_type.customertype_Id Currency_Id, " & _
                                     " customer_type.customertype_name Currency, " & _
                                     " ifnull(currency_rate.currency_rate,0) Rate" & _
                                     " FROM customer_type LEFT OUTER JOIN currency_rate ON (customer_type.customertype_id=currency_rate.currency_custtypeid) AND (customer_type.Company_Id = currency_rate.Company_Id) AND" & _
                                     " (customer_type.FiscalYear_Id = currency_rate.FiscalYear_Id)" & _
                                     " WHERE (customer_type.ispostable = 1) AND customer_type.Company_Id =" & Cmb_Company.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and customer_type.vouchertype_id=" & Me.Currency_VoucherTypeId & " order by customer_type.display_id", "customer_type")
        ' Clearing both binding properties before rebinding drops the old columns. DataMember must
        ' match the table name passed as the second argument to MyDataSet above.
        DataGridView1.DataSource = Nothing
        DataGridView1.DataMember = Nothing
        DataGridView1.DataSource = m
        DataGridView1.DataMember = "customer_type"
        DataGridView1.RowHeadersVisible = False
        ' The hidden Currency_Id column is still read by EditRecord and passed to the dialog
        ' through Txt_Name.Tag.
        DataGridView1.Columns("Currency_Id").Visible = False
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        DataGridView1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        For Each COlumn As DataGridViewColumn In DataGridView1.Columns
            COlumn.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub
    Private Sub EditRecord()
        ' Returns right_id only if the user named in the login box holds the Edit right on this
        ' voucher type. With no matching row, ExecuteScalar yields Nothing, which becomes 0 when
        ' assigned to the Integer.
        Dim DirectCommand As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        DirectCommand.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasRight As Integer
        HasRight = DirectCommand.ExecuteScalar
        If HasRight = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The rights check runs first, so a user without rights gets the message even when the
        ' grid has no current row. CurrentCellAddress.Y is -1 when there is no current cell.
        If DataGridView1.CurrentCellAddress.Y < 0 Then Exit Sub
        Dim FrmRatesAdd As New Frm_CurrencyRatesAddEdit
        With FrmRatesAdd
            .Text = "Edit " & Me.Text
            ' Receives 0 when the entry has no stored rate row yet, because of the ifnull in
            ' Fill_All.
            .Lbl_Id.Text = DataGridView1.Rows(DataGridView1.CurrentCellAddress.Y).Cells("id").Value
            .Txt_Name.Tag = DataGridView1.Rows(DataGridView1.CurrentCellAddress.Y).Cells("Currency_Id").Value
            .Txt_Name.Text = DataGridView1.Rows(DataGridView1.CurrentCellAddress.Y).Cells("Currency").Value
            .Txt_Rate.Text = DataGridView1.Rows(DataGridView1.CurrentCellAddress.Y).Cells("Rate").Value
            ' Passes this form to the dialog before ShowDialog opens it modally.
            .SourceForm = Me
            .ShowDialog()
        End With
    End Sub
    Private Sub Tb_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Edit.Click
        EditRecord()
    End Sub
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        Select Case e.KeyCode
            Case Keys.F2
                EditRecord()
        End Select
    End Sub
    Public Sub Frm_CurrencyRates_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Lbl_FormCaption.Text = Me.Text
        ' Same check as in EditRecord, but for the Open right. On failure the form is disposed
        ' before any combo or grid is filled.
        Dim DirectCommand As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        DirectCommand.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasRight As Integer
        HasRight = DirectCommand.ExecuteScalar
        If HasRight = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Me.Dispose()
            Exit Sub
        End If
        fill_Companies()
        fill_fiscalyear()
        ' When the fiscal year or company is bound globally, the combo is preset to that value
        ' and, further down, disabled.
        If FiscalYear_Bounded = 1 Then ShowComboText(Cmb_FiscalYear, FiscalYear_id)
        If Company_Bounded = 1 Then ShowComboText(Cmb_Company, Company_Id)
        If mdiMain.TableLayoutPanel1.Visible = True Then
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Cmd_ShowMenu.Text = "Show &Menu"
        End If
        ' Either cascades all MDI children or fills this form to the MDI client area, 7 pixels
        ' short in each direction.
        If AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            Me.Left = 0
            Me.Top = 0
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height - 7
        End If
        If FiscalYear_Bounded = 1 Then
            Cmb_FiscalYear.Enabled = False
        End If
        If Company_Bounded = 1 Then
            Cmb_Company.Enabled = False
        End If
        ' Must follow the combo fills because it reads their selected values, and must precede the
        ' refresh because Fill_All filters on its result.
        Call Setup_VoucherType()
        Cmd_Refresh_Click(Me, e)
    End Sub

    Private Sub Cmd_ShowMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        If mdiMain.TableLayoutPanel1.Visible = False Then
            Dim p As New System.Windows.Forms.Padding
            ' The 230-pixel left padding makes room for the side menu panel in the MDI parent.
            p.Left = 230
            mdiMain.Padding = p
            Call ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim p As New System.Windows.Forms.Padding
            p.Left = 0
            mdiMain.Padding = p
            Call ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Searches only the top-level controls of each open form, skipping the MDI parent. On a match
    ''' it updates the text and re-lays out the windows.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        Dim frm As Form
        Dim ctl As Control
        For Each frm In My.Application.OpenForms
            If UCase(frm.Name) = "MDIMAIN" Then Continue For
            For Each ctl In frm.Controls
                If ctl.Name = ControlName Then
                    ctl.Text = NewText
                    If AutoCascadeWindow = 1 Then
                        mdiMain.LayoutMdi(MdiLayout.Cascade)
                    Else
                        frm.Left = 0
                        frm.Top = 0
                        frm.Width = mdiMain.DisplayRectangle.Width - 7
                        frm.Height = mdiMain.DisplayRectangle.Height - 7
                    End If

                    ' Stops at the first control with that name on each form.
                    Exit For
                End If

            Next
        Next

    End Sub
    Private Sub tb_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        ' When only two forms remain open, the padding is reset to 230 pixels and the side panel
        ' is shown again before this form is disposed.
        If My.Application.OpenForms.Count = 2 Then
            Dim p As New System.Windows.Forms.Padding
            p.Left = 230
            mdiMain.Padding = p
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub
    Private Sub fill_fiscalyear()
        ' Empty last two arguments pass no extra restriction to FillComboBox.
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub
    Private Sub fill_Companies()
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub
    Private Sub Cmd_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Refresh.Click
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        Log(Me.Tag, "REFRESH", "")
        ' The button text is toggled. From "&Refresh" it becomes "Stop", Fill_All runs, then the
        ' text returns to "&Refresh". If the text already read "Stop", it just flips back to
        ' "&Refresh" and no fill happens.
        If Cmd_Refresh.Text = "Stop" Then
            Cmd_Refresh.Text = "&Refresh"
        Else
            Cmd_Refresh.Text = "Stop"
        End If
        If Cmd_Refresh.Text = "Stop" Then
            Fill_All()
            Cmd_Refresh.Text = "&Refresh"
        End If
    End Sub
End Class
