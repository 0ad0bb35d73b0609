' Runs the form's search and print side: a barcode lookup, the account drop-down, a filtered
' result grid, opening a grid row on the entry tab, a list report, and the side-menu toggle.
' Me.Tag holds the voucher type id, and every query here uses it together with the shared
' connection conn. The barcode lookup and the grid open both call Blank_All before Fill_Master,
' then hide the record-navigation buttons. Fill_Master takes the record id, 0, the fiscal year and
' the company. The search, list-tab and print actions first check the rights table for the current
' user and stop when it returns 0. Changing the company or fiscal year resets the entry tab
' through Setup_VoucherType and Blank_All.
Partial Public Class Frm_Subscribables
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripTxt_Itembarcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
        ToolStripTxt_Itembarcode.KeyPress
        ' Only Enter starts a lookup. Setting Handled stops the Enter key from being processed any
        ' further by the text box.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            ' Clears the fields first, so nothing from a previously shown record stays on screen
            ' if the lookup loads a different one.
            Blank_All()

            Move_First.Visible = False
            Move_Previous.Visible = False
            Move_Next.Visible = False
            Move_Last.Visible = False

            Dim sqlstr As String = "SELECT subscribable_id from subscribables "
            ' Each clause begins with "and" because it is appended after "where 1=1". An empty box
            ' leaves only the voucher-type filter, so the first matching subscribable of that type
            ' is loaded. Quotes are stripped and the text goes through Common.MyConvertToDecimal,
            ' so "12" adds " and (subscribables.display_id = 12)".
            Dim sqlstrCondition As String = "and vouchertype_id=(@vouchertype_id) " & IIf(ToolStripTxt_Itembarcode.Text =
                                                                                        "", "",
                                                                                        " and (subscribables.display_id = " & Common.MyConvertToDecimal(Replace(
                                                                                         ToolStripTxt_Itembarcode.Text, "'", "")) & ")")

            Dim cmd_sqlstr As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand(
                                                                                                              sqlstr &
                                                                                                              " where  1=1 " &
                                                                                                              sqlstrCondition,
                                                                                                              conn)
            cmd_sqlstr.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
            ' ExecuteScalar returns the subscribable_id of the first row found. That id goes to
            ' Fill_Master with the fiscal year and company currently chosen in the toolbar combos.
            Fill_Master(cmd_sqlstr.ExecuteScalar, 0, Tb_CmbFiscalYear.SelectedValue, Tb_CmbCompany.SelectedValue)
            ' Empties the box and keeps focus on it, so the next code can be typed or scanned
            ' straight away.
            ToolStripTxt_Itembarcode.Text = ""
            ToolStripTxt_Itembarcode.Focus()
        End If

    End Sub
    Private Sub SlcMultiCombo_Coa_Dropdown() Handles SlcMultiCombo_SubscriptionCoaId.Dropdown
        ' Both combos must hold numeric ids before querying. Otherwise the drop-down keeps
        ' whatever list it already had.
        If IsNumeric(Tb_CmbFiscalYear.SelectedValue) = False Or IsNumeric(Tb_CmbCompany.SelectedValue) = False Then
            Exit Sub
        End If

        Dim oDA As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim oTable As DataTable
        Dim cmd_sqlstr As MySql.Data.MySqlClient.MySqlCommand =
            New MySql.Data.MySqlClient.MySqlCommand(
                "SELECT coa.coa_id as 'Id', coa.coa_name 'Name' FROM coa WHERE (coa.ispostable = True) AND (coa.fiscalyear_id= " &
                "@fiscalyear_id) AND (coa.companies_id = @companies_id" &
                ") and (coa.coa_name like @coa_name)",
                conn)
        cmd_sqlstr.Parameters.AddWithValue("@fiscalyear_id", Tb_CmbFiscalYear.SelectedValue)
        cmd_sqlstr.Parameters.AddWithValue("@companies_id", Tb_CmbCompany.SelectedValue)
        ' The typed text is wrapped in % so it matches anywhere in the account name: "cash"
        ' becomes "%cash%". Empty text gives "%%", which lists every postable account of that year
        ' and company.
        cmd_sqlstr.Parameters.AddWithValue("@coa_name", "%" & Replace(CStr(SlcMultiCombo_SubscriptionCoaId.MyText), "'", "") & "%")
        oTable = New DataTable
        oDA = New MySql.Data.MySqlClient.MySqlDataAdapter
        oDA.SelectCommand = cmd_sqlstr
        oDA.Fill(oTable)
        SlcMultiCombo_SubscriptionCoaId.Table = oTable
        ' After a pick the combo shows the account Id, while the drop-down list shows both Id and
        ' Name.
        SlcMultiCombo_SubscriptionCoaId.DisplayMember = "Id"
        SlcMultiCombo_SubscriptionCoaId.ColumnsToDisplay = New String(1) {"Id", "Name"}
    End Sub

    Private Sub Txt_VoucherIdFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles Txt_VoucherIdFrom.KeyPress
        ' Only the digits 0–9 and backspace (character 8) get through. Any other key is marked
        ' handled and never reaches the box, so the range filter below receives digits only.
        Dim ValidStrings As String = "0123456789"

        If Asc(e.KeyChar) = 8 Then Exit Sub

        If ValidStrings.IndexOf(e.KeyChar) = -1 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Txt_VoucherIdTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles Txt_VoucherIdTo.KeyPress
        ' Applies the same digit-only rule as the From box. The two handlers should stay identical
        ' so both ends of the range accept the same input.
        Dim ValidStrings As String = "0123456789"

        If Asc(e.KeyChar) = 8 Then Exit Sub

        If ValidStrings.IndexOf(e.KeyChar) = -1 Then
            e.Handled = True
        End If

    End Sub

    Private Sub Cmd_ShowResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles Cmd_ShowResults.Click

        ' Returns the user's right_id for this voucher type under the 'Search' access type. A
        ' result of 0 blocks the search.
        Dim cmd_RightsStr As MySql.Data.MySqlClient.MySqlCommand =
            New MySql.Data.MySqlClient.MySqlCommand(
                "SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " &
                "@vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=" &
                "@user_name)) AND (rights.accesstype_id = " &
                "(select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmd_RightsStr.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd_RightsStr.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        Dim RightsResult As Integer

        RightsResult = cmd_RightsStr.ExecuteScalar
        If RightsResult = 0 Then
            MsgBox("Dont have enough rights", vbCritical)
            Exit Sub
        End If


        ' The column order is relied on by index below and in Grd_Results_DoubleClick. The columns
        ' are 0 fiscalyear_id, 1 companies_id, 2 vouchertype_id, 3 Id, 4 subscribable_id, 5 Name,
        ' 6 Category and 7 Subscription.
        Dim sqlstr As String = "SELECT subscribables.fiscalyear_id, subscribables.companies_id, subscribables.vouchertype_id," _
              & "subscribables.display_id as Id, subscribables.subscribable_id, " _
              & "subscribables.subscribable_name as 'Name', " _
              & "customer_type.customertype_name as 'Category', " _
              & "subscribables.subscription as 'Subscription' " _
              & "FROM subscribables " _
              & "LEFT OUTER JOIN customer_type ON subscribables.itemscategory_id = customer_type.customertype_id"

        ' Each optional filter is added only when its control is non-empty. For example, From "10"
        ' with an empty To adds just display_id>=@display_id_from. All six parameters are still
        ' supplied below, whether or not their clause appears.
        Dim sqlstrCondition As String = " and subscribables.vouchertype_id=(@vouchertype_id) " _
                                       & IIf(Tb_CmbFiscalYear.Text =
                                             "", "",
                                             " and subscribables.fiscalyear_id=@fiscalyear_id") _
                                       & IIf(Tb_CmbCompany.Text =
                                             "", "",
                                             " and subscribables.companies_id=@companies_id ") _
                                       & IIf(Txt_VoucherIdFrom.Text =
                                             "", "",
                                             " and subscribables.display_id>=@display_id_from") _
                                       & IIf(Txt_VoucherIdTo.Text =
                                             "", "",
                                             " and subscribables.display_id<=@display_id_to") _
                                       & IIf(Txt_ItemLoose.Text =
                                             "", "",
                                             " and subscribables.subscribable_name like @subscribable_name ")

        Dim cmd_sqlstr As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand(
                                                                                                         sqlstr &
                                                                                                         " where  1=1 " &
                                                                                                         sqlstrCondition &
                                                                                                         " order by subscribables.subscribable_name",
                                                                                                         conn)
        cmd_sqlstr.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd_sqlstr.Parameters.AddWithValue("@fiscalyear_id", Tb_CmbFiscalYear.SelectedValue)
        cmd_sqlstr.Parameters.AddWithValue("@companies_id", Tb_CmbCompany.SelectedValue)
        cmd_sqlstr.Parameters.AddWithValue("@display_id_from", Txt_VoucherIdFrom.Text)
        cmd_sqlstr.Parameters.AddWithValue("@display_id_to", Txt_VoucherIdTo.Text)
        ' Quotes are stripped and the name is wrapped in %, so a loose name search matches any
        ' part of subscribable_name.
        cmd_sqlstr.Parameters.AddWithValue("@subscribable_name", "%" & Replace(Txt_ItemLoose.Text, "'", "") & "%")

        Dim Dsr_Items As New DataSet
        Dim oDA As MySql.Data.MySqlClient.MySqlDataAdapter

        oDA = New MySql.Data.MySqlClient.MySqlDataAdapter
        oDA.SelectCommand = cmd_sqlstr
        ' The table name given here must match the DataMember set on the grid, or the grid shows
        ' nothing.
        oDA.Fill(Dsr_Items, "subscribables")
        Grd_Results.DataSource = Dsr_Items
        Grd_Results.DataMember = "subscribables"
        Grd_Results.RowHeadersVisible = False
        ' Columns 0, 1, 2 and 4 are hidden but stay in the grid. Grd_Results_DoubleClick reads
        ' columns 4, 0 and 1 from them.
        Grd_Results.Columns(0).Visible = False
        Grd_Results.Columns(1).Visible = False
        Grd_Results.Columns(2).Visible = False

        Grd_Results.Columns(3).Width = 50
        Grd_Results.Columns(4).Visible = False
        Grd_Results.Columns(5).Width = 250
        Grd_Results.Columns(6).Width = 70
        Grd_Results.Columns(7).Width = 100

        Grd_Results.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke

        Grd_Results.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

    End Sub
    Private Sub Grd_Results_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles Grd_Results.DoubleClick
        ' A visible Tb_Revert is treated as an open transaction, and opening another record is
        ' refused.
        If Tb_Revert.Visible = True Then
            MsgBox("Cannot open the selected transaction" & vbNewLine & "A transaction is already open",
                   MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Moves to the entry tab before clearing and loading, so the user sees the record being
        ' filled.
        Me.Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")

        Blank_All()


        ' If no row is current, the entry tab is left blank and nothing is loaded.
        If Me.Grd_Results.CurrentCellAddress.Y < 0 Then Exit Sub

        ' Passes cell 4 (subscribable_id), cell 0 (fiscalyear_id) and cell 1 (companies_id), which
        ' follow the column order of the search query.
        Fill_Master(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells(4).Value, 0,
                    Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells(0).Value,
                    Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells(1).Value)

        Move_First.Visible = False
        Move_Previous.Visible = False
        Move_Next.Visible = False
        Move_Last.Visible = False

    End Sub
    Private Sub TabPage2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tab_mainList.Click

        ' Repeats the 'Search' rights check when the list tab is clicked. A user without the right
        ' is sent back to the entry tab.
        Dim cmd_RightsStr As MySql.Data.MySqlClient.MySqlCommand =
            New MySql.Data.MySqlClient.MySqlCommand(
                "SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " &
                "@vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=" &
                "@user_name) ) AND (rights.accesstype_id = " &
                "(select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmd_RightsStr.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd_RightsStr.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        Dim RightsResult As Integer

        RightsResult = cmd_RightsStr.ExecuteScalar
        If RightsResult = 0 Then
            MsgBox("Dont have enough rights", vbCritical)
            Me.Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")
            Exit Sub
        End If

    End Sub

    Private Sub Grd_Results_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles Grd_Results.KeyPress
        ' Space on the grid opens the current row, the same as a double-click.
        Select Case e.KeyChar
            Case ChrW(Keys.Space)
                Grd_Results_DoubleClick(sender, e)
            Case Else
        End Select

    End Sub
    Private Sub Tb_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Print.Click

        ' Uses the same rights query as the search, but for the 'Print' access type.
        Dim cmd_RightsStr As MySql.Data.MySqlClient.MySqlCommand =
            New MySql.Data.MySqlClient.MySqlCommand(
                "SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " &
                "@vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=" &
                "@user_name) ) AND (rights.accesstype_id = " &
                "(select accesstype_id from access_types where accesstype_name='Print'))", conn)
        cmd_RightsStr.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd_RightsStr.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        Dim RightsResult As Integer

        RightsResult = cmd_RightsStr.ExecuteScalar
        If RightsResult = 0 Then
            MsgBox("Dont have enough rights", vbCritical)
            Exit Sub
        End If


        Dim ReportName

        ' Limits the report to rows whose VoucherType_Id equals the Vouchertype_id value, not
        ' Me.Tag.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{items.VoucherType_Id} = " & Vouchertype_id

        ReportName = New Dsr_ItemsList
        Frm_PrintPreview.rpt_Viewer.ReportSource = ReportName
        ' Shows the preview as an MDI child of mdiMain.
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()


    End Sub

    Private Sub Rtb_Description_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles Rtb_Description.KeyDown
        ' While Tb_Add is visible, Enter is swallowed in KeyDown and every character is swallowed
        ' in KeyPress. Together they stop typing into the description in that state.
        If e.KeyCode = Keys.Enter And Tb_Add.Visible = True Then e.Handled = True
    End Sub

    Private Sub Rtb_Description_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles Rtb_Description.KeyPress
        If Tb_Add.Visible = True Then e.Handled = True
    End Sub

    Private Sub Cmd_ShowMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles Cmd_ShowMenu.Click
        ' Showing the menu sets a left padding of 230, leaving room for the menu panel. Hiding it
        ' sets the padding back to 0, giving the full width to the child forms.
        If mdiMain.TableLayoutPanel1.Visible = False Then
            'Display the Menu
            Dim Padd As New System.Windows.Forms.Padding
            Padd.Left = 230
            mdiMain.Padding = Padd

            ' Updates the menu button caption on every open form, not just this one, so all of
            ' them show the same Show/Hide label.
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True

        Else
            ' Hide the Menu
            Dim Padd As New System.Windows.Forms.Padding
            Padd.Left = 0
            mdiMain.Padding = Padd

            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Skips mdiMain and searches only each form's top-level Controls, so a button placed inside a
    ''' container is not found. On the first match per form it sets the text. It then either
    ''' cascades all MDI children when AutoCascadeWindow is 1, or stretches that form to the MDI
    ''' client area minus 7 pixels: 1000×700 gives 993×693.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        Dim cControlName As String = ControlName
        Dim cNewText As String = NewText
        Dim f As System.Windows.Forms.Form
        Dim c As System.Windows.Forms.Control

        For Each f In My.Application.OpenForms
            If UCase(f.Name) <> "MDIMAIN" Then
                For Each c In f.Controls
                    If c.Name = cControlName Then
                        c.Text = cNewText

                        If AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(MdiLayout.Cascade)
                        Else
                            f.Left = 0
                            f.Top = 0
                            f.Width = mdiMain.DisplayRectangle.Width - 7
                            f.Height = mdiMain.DisplayRectangle.Height - 7
                        End If
                        ' Stops after the first control with that name on this form and moves on
                        ' to the next form.
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub
    Private Sub tb_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        ' This form is counted among the open forms. A count of 2 means one other form remains
        ' open, and in that case the side menu is restored before this form goes away.
        If My.Application.OpenForms.Count = 2 Then
            ' Display the Menu
            Dim Padd As New System.Windows.Forms.Padding
            Padd.Left = 230
            mdiMain.Padding = Padd
            mdiMain.Panel1.Visible = True
        End If

        Me.Dispose()
    End Sub

    Private Sub Tb_CmbCompany_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles Tb_CmbCompany.DropDown
        ' Reloads the company list every time it drops down. Resetting the index to -1 clears the
        ' selection, which raises SelectedIndexChanged when a company had been chosen.
        fill_Companies()
        Tb_CmbCompany.SelectedIndex = -1

    End Sub

    Private Sub Tb_CmbFiscalYear_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles Tb_CmbFiscalYear.DropDown
        ' Reloads the fiscal years every time the list drops down and clears the selection, the
        ' same way as the company combo.
        fill_fiscalyear()
        Tb_CmbFiscalYear.SelectedIndex = -1
    End Sub

    Private Sub Tb_CmbCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles Tb_CmbFiscalYear.SelectedIndexChanged, Tb_CmbCompany.SelectedIndexChanged

        ' Both combos share this handler. Any change of company or fiscal year reloads the
        ' voucher-type setup, clears the entry fields, hides navigation and makes GroupBox1
        ' read-only until a record is loaded again.
        Call Setup_VoucherType()
        Blank_All()

        Me.Move_First.Visible = False
        Me.Move_Last.Visible = False
        Me.Move_Next.Visible = False
        Me.Move_Previous.Visible = False
        makeGroupBoxReadOnly(Me.GroupBox1)
    End Sub
End Class
