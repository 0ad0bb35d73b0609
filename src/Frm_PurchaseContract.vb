' Maintains purchase contracts (party, date, weight, rate, remarks) for one voucher type, company
' and fiscal year, with FTP file attachments, a search list, party ledger views and printing.
' Tb_Refresh_Click loads every matching contract into ds_contract, and Fill_All shows one of them
' by filtering that table's DefaultView and re-querying the row. Add_contract or Edit_contract
' sets AddorEdit and unlocks the fields. save_contract inserts or updates, reloads the list and
' shows the saved record; revert_contract discards. Each action first asks the rights table
' whether the user holds the matching access type, and Setup_VoucherType must run before party
' lookups and attachment work because it loads the settings they read.
Imports System.IO
Imports System.Data.OleDb
Imports System.Math
Imports System.Array
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports System.Reflection.Assembly
Imports System.Resources
Imports HtmlAgilityPack
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Web
Imports System.Web.Script.Serialization
Imports System.Net
Imports System.Threading
Public Class Frm_PurchaseContract
    ''' <summary>
    ''' Voucher type ids allowed in the party lookups. It comes from vouchertype_contract and stays
    ''' 0 when this company and fiscal year have no settings row.
    ''' </summary>
    Dim Party_VoucherTypeId As Integer
    ''' <summary>
    ''' Set to 1 in vouchertype_contract to show the attachment panel on saved records and to delete
    ''' FTP files along with a contract.
    ''' </summary>
    Dim fileattachment_visible As Integer
    ''' <summary>
    ''' Prefix joined directly to stored file names to form FTP URLs, so it must already end in a
    ''' path separator.
    ''' </summary>
    Dim ftpServer_address As String
    ''' <summary>
    ''' A 0 or non-zero setting that picks the ledger mode passed to Show_PartyLedger.
    ''' </summary>
    Dim FinancialEntries As Integer

    ''' <summary>
    ''' Index into ds_contract's DefaultView, moved by the navigation buttons. Fill_All has a
    ''' parameter of the same name, so calling Fill_All never changes this field.
    ''' </summary>
    Dim RowPosition As Long
    ''' <summary>
    ''' Holds "Add" or "Edit" while a record is unlocked and "" otherwise; save_contract branches on
    ''' it.
    ''' </summary>
    Public AddorEdit As String
    ''' <summary>
    ''' The adapter and dataset hold the list that Tb_Refresh_Click loads and that Fill_All and the
    ''' navigation buttons index into.
    ''' </summary>
    Dim sqlCmd_contract As New MySqlCommand
    Dim ds_contract As New DataSet
    Dim da_contract As New MySqlDataAdapter

    Private Sub Frm_HandleCreated(sender As Object, e As EventArgs) Handles Me.HandleCreated
        ' Fills the client area of the MDI parent, leaving a 7-pixel margin on the right and
        ' bottom.
        Me.Left = 0
        Me.Top = 0
        Me.Width = mdiMain.DisplayRectangle.Width - 7
        Me.Height = mdiMain.DisplayRectangle.Height - 7
    End Sub

    Private Sub Frm_SaleTaxInvoice_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Shown can fire while the form is being torn down; it does nothing unless the form is
        ' fully created.
        If Not Me.Created Then Exit Sub
        Application.DoEvents()

        ' Checks the 'Open' right for this voucher type (Me.Tag) and the logged-in user name. No
        ' matching row means no right, and the form disposes itself before logging or loading
        ' anything.
        Dim rights As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", "rights")
        If rights.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical, Nothing)
            Call Me.Dispose()
            Exit Sub
        End If

        Log(Me.Tag, "OPEN", "")
        Me.Lbl_FormCaption.Text = Me.Text
        Cursor.Current = Cursors.WaitCursor

        If mdiMain.TableLayoutPanel1.Visible = True Then Cmd_ShowMenu.Text = "Hide &Menu" Else Cmd_ShowMenu.Text = "Show &Menu"
        ' Both combos must be filled and selected before Setup_VoucherType and Tb_Refresh_Click
        ' run, because both exit early unless the two SelectedValues are numeric.
        Call fill_fiscalyear()
        ' A bounded user is locked to the fiscal year or company assigned to them; otherwise the
        ' global default is preselected and can be changed.
        If FiscalYear_Bounded = 1 Then
            Cmb_FiscalYear.Enabled = False
            ShowComboText(Cmb_FiscalYear, FiscalYear_id)
        Else : ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        End If
        Call fill_Companies()
        If Company_Bounded = 1 Then
            Cmb_Company.Enabled = False
            ShowComboText(Cmb_Company, Company_Id)
        Else
            ShowComboText(Cmb_Company, Global_CompanyId)
        End If

        ' Loads the settings fields (party voucher types, attachment flag, FTP address) that the
        ' lookups, Delete_contract and the attachment buttons depend on.
        Setup_VoucherType()

        Tb_Refresh_Click(Me, e)

        Dt_From.Checked = True
        Dt_To.Checked = True
        Dt_From.Value = Today
        ' Makes the search range cover all of today. Adding a day to midnight and subtracting one
        ' second gives today at 23:59:59.
        Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
    End Sub

    Private Sub Setup_VoucherType()
        If Not Me.Created Then Exit Sub
        ' VB's Or evaluates both sides, but the result is the same: either combo lacking a numeric
        ' id stops the setup.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub

        Dim cmdcheck As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        ' ExecuteScalar returns Nothing when no rights row matches, and assigning that to an
        ' Integer yields 0, so a missing row reads the same as no right.
        Dim hasXs As Integer = cmdcheck.ExecuteScalar

        If hasXs = 0 Then
            ' Without the 'Setup' right, the settings tab is removed instead of filled.
            Tab_Main.TabPages.Remove(Tab_Setup)
        Else

            Dim ds As DataSet
            ds = MyDataSet("select * from vouchertype_contract where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Me.Tag, "vouchertype_contract")

            ' Builds a two-column name/value grid. DESCRIBE returns one row per table column, and
            ' each value comes from the first settings row; with no settings row, every value is
            ' left blank.
            Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Grd_Setup, "Value", True, 0)

            Dim classnames As DataSet
            classnames = MyDataSet("DESCRIBE  vouchertype_contract", "vouchertype_contract")
            For i = 0 To classnames.Tables(0).Rows.Count - 1
                Dim classname As DataRow = classnames.Tables(0).Rows(i)
                Dim value As String = ""
                If ds.Tables(0).Rows.Count > 0 Then
                    Dim record As DataRow = ds.Tables(0).Rows(0)
                    ' Indexes the settings row by the column name that DESCRIBE reports in its
                    ' "Field" column, so the grid follows the table's current columns.
                    value = record.Item(classname("Field"))
                End If
                Grd_Setup.Rows.Add(classname("Field"), value)
                classname = Nothing
            Next
            Call Set_GridColumnAutoSizeMode(Grd_Setup)

            Grd_Setup.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Grd_Setup.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Grd_Setup.RowHeadersVisible = False
        End If

        With Grd_Pics
            .ColumnCount = 0
            .RowHeadersVisible = False
            ' The first two columns are hidden but read by name in the attachment handlers:
            ' contractpic_id for the database row, pic_filename for the stored FTP name. The third
            ' column shows the user's original file name.
            CreateTextBoxCol(Grd_Pics, "contractpic_id", False, 0)
            CreateTextBoxCol(Grd_Pics, "pic_filename", False, 0)
            CreateTextBoxCol(Grd_Pics, "File Name(s)", True, 0)
        End With

        Dim data As DataSet
        data = MyDataSet("select * from vouchertype_contract where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", "vouchertype_contract")
        ' If several settings rows match, each one overwrites the fields, so the last row returned
        ' wins.
        For i = 0 To data.Tables(0).Rows.Count - 1
            Dim drow As DataRow = data.Tables(0).Rows(i)
            Party_VoucherTypeId = drow("Party_VoucherTypeId")
            fileattachment_visible = drow("fileattachment_visible")
            ftpServer_address = drow("ftpServer_address")
            FinancialEntries = drow("FinancialEntries")

            drow = Nothing
        Next
        If data.Tables(0).Rows.Count = 0 Then
            Exit Sub
        End If

    End Sub


    Private Sub fill_fiscalyear()
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub

    Private Sub fill_Companies()
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub

    Private Sub tb_Close_Click(sender As Object, e As EventArgs) Handles tb_Close.Click
        ' When exactly two forms are open, the MDI parent's left padding of 230 and Panel1 are
        ' restored before this form goes.
        If My.Application.OpenForms.Count = 2 Then
            Dim p As New Padding
            p.Left = 230
            mdiMain.Padding = p
            mdiMain.Panel1.Visible = True
        End If
        Log(Me.Tag, "CLOSE", "")
        Me.Dispose()
    End Sub

    Private Sub Cmd_ShowMenu_Click(sender As Object, e As EventArgs) Handles Cmd_ShowMenu.Click
        ' Visibility of TableLayoutPanel1 decides the direction, while Panel1 and the padding are
        ' what get changed. Both branches also relabel the same-named button on every open form so
        ' they stay in step.
        If mdiMain.TableLayoutPanel1.Visible = False Then
            Dim p As New Padding
            p.Left = 230
            mdiMain.Padding = p
            Call ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim p As New Padding
            p.Left = 0
            mdiMain.Padding = p
            Call ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)


        ' Skips the MDI parent and looks only at each form's top-level controls, so a button
        ' nested inside a panel would not be found.
        For Each frm As Form In My.Application.OpenForms()
            If UCase(frm.Name) = UCase("MDIMAIN") Then Continue For
            For Each c As Control In frm.Controls
                If c.Name = ControlName Then
                    c.Text = NewText
                    ' After relabeling, the form is either cascaded with the others or stretched
                    ' to fill the new client area. The client area changed when the padding was
                    ' switched.
                    If Common.AutoCascadeWindow = 1 Then
                        mdiMain.LayoutMdi(MdiLayout.Cascade)
                    Else
                        frm.Left = 0
                        frm.Top = 0
                        frm.Width = mdiMain.DisplayRectangle.Width - 7
                        frm.Height = mdiMain.DisplayRectangle.Height - 7
                    End If
                    Exit For
                End If
            Next
        Next

    End Sub

    Sub Blank_All()
        ' Does nothing until both combos hold numeric ids, as on the first Shown pass before they
        ' are filled.
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub

        Txt_Id.Text = ""
        Txt_DisplayId.Text = ""
        Dt_Contract.Value = Today
        Txt_Wt.Text = 0
        Txt_Rate.Text = 0
        Txt_Remarks.Text = ""
        ' Clearing both the id and the text of the party combo matters: save_contract refuses to
        ' save while MyText is empty.
        SlcMultiCombo_Party.MyId = ""
        SlcMultiCombo_Party.MyText = ""

        Grd_PartyHistory.RowCount = 0

        Grd_Pics.RowCount = 0
    End Sub

    ''' <summary>
    ''' Shows one record. Contract_Id takes precedence over Display_Id; when both are 0, RowPosition
    ''' indexes the whole list. Example: Fill_All(57, 0, 0) filters the view to the one row with
    ''' contract_id 57 and shows view row 0. The filter stays set after this returns, so callers
    ''' clear RowFilter afterwards to restore navigation over every record.
    ''' </summary>
    Private Sub Fill_All(Contract_Id As Integer, RowPosition As Integer, Display_Id As Integer)
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub


        Dim cmdcheck As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        Dim hasXs As Integer = cmdcheck.ExecuteScalar
        If hasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical, Nothing)
            Exit Sub
        End If


        ' Display_Id is only unique within the loaded list, which Tb_Refresh_Click already limits
        ' to one voucher type, fiscal year and company.
        If Contract_Id > 0 Then
            ds_contract.Tables(0).DefaultView.RowFilter = "Contract_Id=" & Contract_Id
        ElseIf Display_Id > 0 Then
            ds_contract.Tables(0).DefaultView.RowFilter = "Display_Id=" & Display_Id
        Else
            ds_contract.Tables(0).DefaultView.RowFilter = ""
        End If

        ' An empty view or an out-of-range position blanks the form instead of failing. Example:
        ' after deleting the last of 5 records at position 4, the view has 4 rows, and 4 > 3
        ' blanks the form.
        If ds_contract.Tables(0).DefaultView.Count = 0 Then Blank_All() : Exit Sub
        If RowPosition < 0 Then Blank_All() : Exit Sub
        If RowPosition > ds_contract.Tables(0).DefaultView.Count - 1 Then Blank_All() : Exit Sub

        ' Both toolbars are toggled while the record loads and toggled back at the end of the
        ' load, and SetRecordStatus("lock") then forces navigation visible.
        Tb_Navigation.Visible = Not Tb_Navigation.Visible
        Tb_Main.Visible = Not Tb_Main.Visible

        Dim sqlCmd As New MySqlCommand
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter


        ' The record is re-read from the database rather than from ds_contract, so the form shows
        ' current values even if the list is out of date. The inner join means a contract whose
        ' party_id has no customers row is not returned.
        sqlCmd = New MySqlCommand("SELECT contract.*,  customers.customer_name  FROM contract inner JOIN  customers ON (customers.customer_id = contract.party_id) WHERE contract.contract_id =" & ds_contract.Tables(0).DefaultView(RowPosition).Item("contract_id"), conn)
        da.SelectCommand = sqlCmd
        ds.Reset()
        da.Fill(ds, "contract")


        Txt_Id.Text = ds.Tables(0).DefaultView(0).Item("contract_id")
        Txt_DisplayId.Text = ds.Tables(0).DefaultView(0).Item("display_id")
        Dt_Contract.Value = ds.Tables(0).DefaultView(0).Item("dated")
        Txt_Wt.Text = ds.Tables(0).DefaultView(0).Item("Contracted_Weight")
        Txt_Rate.Text = ds.Tables(0).DefaultView(0).Item("Contracted_Rate")
        Txt_Remarks.Text = ds.Tables(0).DefaultView(0).Item("Remarks")
        SlcMultiCombo_Party.MyId = ds.Tables(0).DefaultView(0).Item("party_id")
        SlcMultiCombo_Party.MyText = ds.Tables(0).DefaultView(0).Item("customer_Name")
        Dim Owner_Id = ds.Tables(0).DefaultView(0).Item("Owner_Id")


        Tb_Navigation.Visible = Not Tb_Navigation.Visible
        Tb_Main.Visible = Not Tb_Main.Visible


        ' A newly shown record starts with an empty balance and history; they are filled only on
        ' request through Cmd_ShowPartyHistory.
        Lbl_PartyBalance.Text = 0
        Grd_PartyHistory.RowCount = 0


        Grd_Pics.RowCount = 0

        Dim data As DataSet
        ' Attachment rows are listed in contractpic_id order, with values in the same column order
        ' the grid was built with in Setup_VoucherType.
        data = MyDataSet("SELECT * from contract_pic  WHERE contract_id = " & ds_contract.Tables(0).DefaultView(RowPosition).Item("contract_id") & " ORDER BY contractpic_id", "contract_pic")
        For i = 0 To data.Tables(0).Rows.Count - 1

            Dim drow As DataRow = data.Tables(0).Rows(i)
            Grd_Pics.Rows.Add(drow.Item("contractpic_id"), drow.Item("pic_filename"), drow.Item("original_filename"))
            drow = Nothing
        Next
        Grd_Pics.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_Pics.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        SetRecordStatus("lock")

    End Sub


    ''' <summary>
    ''' "lock" is the browse state and "unlock" the editing state; any other string changes nothing.
    ''' Id fields stay read-only in both states, since their values always come from
    ''' NextAvailableID.
    ''' </summary>
    Private Sub SetRecordStatus(Status As String)
        Select Case Status
            Case "lock"

                LockTextbox(Txt_Id)
                LockTextbox(Txt_DisplayId)

                LockTextbox(Txt_Wt)
                LockTextbox(Txt_Rate)
                LockTextbox(Txt_Remarks)

                ' Attachments need a saved record to hang off, so the panel appears only for a
                ' positive numeric id and only when the attachment setting is 1.
                If IsNumeric(Txt_Id.Text) And MyConvertToDecimal(Txt_Id.Text) > 0 And fileattachment_visible = 1 Then
                    Panel_Pics.Visible = True
                Else
                    Panel_Pics.Visible = False
                End If

                Tb_Add.Visible = True
                Tb_Delete.Visible = True
                Tb_Edit.Visible = True
                Tb_find.Visible = True
                Tb_Revert.Visible = False
                Tb_Save.Visible = False

                Tb_Print.Visible = True

                Tb_Navigation.Visible = True

            ' In edit mode only Save and Revert stay available. Grd_Results_DoubleClick uses
            ' Tb_Revert's visibility to tell that a record is open for editing.
            Case "unlock"
                Call dispose_ROPanel()

                LockTextbox(Txt_Id)
                LockTextbox(Txt_DisplayId)

                UnLockTextbox(Txt_Wt)
                UnLockTextbox(Txt_Rate)
                UnLockTextbox(Txt_Remarks)

                Panel_Pics.Visible = False

                Tb_Add.Visible = False
                Tb_Delete.Visible = False
                Tb_Edit.Visible = False
                Tb_find.Visible = False
                Tb_Revert.Visible = True
                Tb_Save.Visible = True

                Tb_Navigation.Visible = False
        End Select
    End Sub

    Private Sub dispose_ROPanel()
        ' Disposing a control removes it from FlowLayoutPanel1.Controls, which would break the
        ' running For Each. The method therefore stops after one disposal and calls itself again
        ' until no control whose name contains "ROPanel" is left.
        For Each c As Control In FlowLayoutPanel1.Controls
            If InStr(c.Name, "ROPanel") > 0 Then
                c.Dispose()
                Call dispose_ROPanel()
                Exit For
            End If
        Next
    End Sub

    Private Sub Tb_Refresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Refresh.Click
        ' Needs numeric ids in both combos, which also keeps the call from Shown harmless before
        ' they are filled.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub


        Move_First.Visible = True
        Move_Last.Visible = True
        Move_Next.Visible = True
        Move_Previous.Visible = True

        Tb_Navigation.Visible = Not Tb_Navigation.Visible

        ' Loads the navigation list for this voucher type, fiscal year and company, sorted by
        ' display_id ascending; RowPosition 0 is the lowest display number.
        sqlCmd_contract = New MySqlCommand("SELECT contract.*,  customers.customer_name  FROM contract inner JOIN  customers ON (customers.customer_id = contract.party_id) WHERE contract.vouchertype_id = " & Me.Tag & " and contract.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and contract.company_id=" & Cmb_Company.SelectedValue & " order by contract.display_id ASC", conn)
        da_contract.SelectCommand = sqlCmd_contract
        ' Reset clears both the rows and the schema of the previous load before refilling.
        ds_contract.Reset()
        da_contract.Fill(ds_contract, "contract")

        Tb_Navigation.Visible = Not Tb_Navigation.Visible

    End Sub

    Private Sub Tb_Add_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Add.Click
        Call Add_contract()
    End Sub

    Private Sub Add_contract()

        Dim cmdcheck As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add'))", conn)
        Dim hasXs As Integer = cmdcheck.ExecuteScalar
        If hasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical, Nothing)
            Exit Sub
        End If


        ' VB's Or evaluates both sides; an empty combo on either side cancels the add after the
        ' rights check.
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then Exit Sub
        If Tab_Main.SelectedTab Is Tab_Main.TabPages("Tab_mainList") Then Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")

        Blank_All()
        Call dispose_ROPanel()
        Call SetRecordStatus("unlock")

        ' These ids fill the form for display only. save_contract asks NextAvailableID again at
        ' save time, so the saved numbers may differ from those shown here.
        Txt_Id.Text = NextAvailableID("contract", "contract_id", "")
        ' Display numbers are counted separately for each fiscal year, company and voucher type,
        ' hence the where clause.
        Txt_DisplayId.Text = NextAvailableID("contract", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)

        AddorEdit = "Add"
        Dt_Contract.Focus()
    End Sub

    Private Sub Tb_Edit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Edit.Click
        Call Edit_contract()
    End Sub

    Private Sub Edit_contract()

        Dim cmdcheck As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        Dim hasXs As Integer = cmdcheck.ExecuteScalar
        If hasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical, Nothing)
            Exit Sub
        End If


        ' An empty Txt_Id means no record is loaded, so there is nothing to edit.
        If Txt_Id.Text = "" Then Exit Sub
        If Tab_Main.SelectedTab Is Tab_Main.TabPages("Tab_mainList") Then Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")


        Call dispose_ROPanel()
        Call SetRecordStatus("unlock")

        AddorEdit = "Edit"
        Dt_Contract.Focus()
    End Sub

    Private Sub Tb_Delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Delete.Click
        Call Delete_contract()
    End Sub
    Private Sub Delete_contract()
        Dim cmdcheck As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Delete'))", conn)
        Dim hasXs As Integer = cmdcheck.ExecuteScalar
        If hasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical, Nothing)
            Exit Sub
        End If

        If Txt_Id.Text = "" Then Exit Sub
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then Exit Sub


        ' The contract row is removed first. Its attachments are cleared only when the attachment
        ' setting is 1.
        Dim x As Integer = MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If x = vbYes Then

            ExecuteQuery("delete from contract where contract_id=" & MyConvertToDecimal(Txt_Id.Text))

            If fileattachment_visible = 1 Then
                Dim ds As DataSet
                ds = MyDataSet("select * from contract_pic where contract_id=" & Txt_Id.Text, "contract_pic")
                If ds.Tables(0).Rows.Count > 0 Then
                    For i = 0 To ds.Tables(0).Rows.Count - 1
                        ' Each stored file is deleted on the FTP server; GetResponse is what sends
                        ' the request. The contract_pic rows are deleted once every file is gone.
                        Dim reqFTP As FtpWebRequest = DirectCast(FtpWebRequest.Create(ftpServer_address & ds.Tables(0).Rows(i).Item("pic_filename")), FtpWebRequest)
                        reqFTP.Credentials = New NetworkCredential(My.Settings.AttachmentsFtp_User, My.Settings.AttachmentsFtp_Password)
                        reqFTP.Method = WebRequestMethods.Ftp.DeleteFile
                        Dim ftpResponse = DirectCast(reqFTP.GetResponse(), FtpWebResponse)
                        ftpResponse.Close()
                    Next
                    ExecuteQuery("delete from contract_pic where contract_id=" & Txt_Id.Text)
                End If

            End If
            MessageBox.Show("Deleted successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Dim e As New System.EventArgs
            ' Reloads the list and reshows the current position. That position may now be past the
            ' end, which blanks the form.
            Tb_Refresh_Click(Me, e)
            Call Fill_All(0, RowPosition, 0)
        End If
    End Sub

    ''' <summary>
    ''' Reloads the list and reshows the record in Txt_Id. After an unsaved Add, that id is not in
    ''' the table yet, so the filter finds nothing and the form is blanked.
    ''' </summary>
    Private Sub revert_contract()
        Dim e As New System.EventArgs
        Tb_Refresh_Click(Me, e)
        AddorEdit = ""

        Call Fill_All(MyConvertToDecimal(Txt_Id.Text), 0, 0)
        ds_contract.Tables(0).DefaultView.RowFilter = ""
        Call SetRecordStatus("lock")
    End Sub


    Private Sub save_contract()
        ' Returns without any message when the record id or party text is missing or when weight
        ' or rate is not numeric.
        If Txt_Id.Text = "" Or SlcMultiCombo_Party.MyText = "" Or Not IsNumeric(Txt_Rate.Text) Or Not IsNumeric(Txt_Wt.Text) Then Exit Sub


        Select Case AddorEdit
            Case "Add"
                ' Ids are taken again here, at save time, rather than reusing those shown by
                ' Add_contract.
                Txt_Id.Text = NextAvailableID("contract", "contract_id", "")
                Txt_DisplayId.Text = NextAvailableID("contract", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
                ' Row 0 holds column names and row 1 the SQL literal for each; only columns 0 to
                ' 10 are used. Text and dates carry their own quotes, and numbers go in bare.
                Dim newar(2, 11) As String
                newar(0, 0) = "contract_id" : newar(1, 0) = MyConvertToDecimal(Txt_Id.Text)
                newar(0, 1) = "VoucherType_Id" : newar(1, 1) = Me.Tag
                newar(0, 2) = "Display_Id" : newar(1, 2) = MyConvertToDecimal(Txt_DisplayId.Text)
                newar(0, 3) = "Owner_Id" : newar(1, 3) = CurrentUser_Id
                newar(0, 4) = "fiscalYear_id" : newar(1, 4) = Cmb_FiscalYear.SelectedValue
                newar(0, 5) = "company_id" : newar(1, 5) = Cmb_Company.SelectedValue
                newar(0, 6) = "Party_Id" : newar(1, 6) = SlcMultiCombo_Party.MyId
                newar(0, 7) = "Contracted_Weight" : newar(1, 7) = MyConvertToDecimal(Txt_Wt.Text)
                newar(0, 8) = "Contracted_Rate" : newar(1, 8) = MyConvertToDecimal(Txt_Rate.Text)
                ' Single quotes in the remarks become backticks before escaping, so the saved text
                ' never contains an apostrophe.
                newar(0, 9) = "Remarks" : newar(1, 9) = "'" & MySqlHelper.EscapeString(If(Replace(Txt_Remarks.Text, "'", "`"), "")) & "'"
                newar(0, 10) = "dated" : newar(1, 10) = "'" & MySqlDateTime(Dt_Contract.Value) & "'"

                Dim fields As String = ""
                Dim values As String = ""
                ' Joins the pairs into matching lists, e.g. fields "contract_id,VoucherType_Id,…"
                ' with values "57,3,…", and builds a single INSERT from them.
                For i = 0 To 10
                    fields = fields & IIf(fields = "", "", ",") & newar(0, i)
                    values = values & IIf(values = "", "", ",") & newar(1, i)
                Next i
                ExecuteQuery("insert into contract (" & fields & ") values (" & values & ")")
                AddorEdit = ""
                ' Reloads the list so it includes the new row, shows it by id, then clears the
                ' filter so navigation covers the whole list again. RowPosition is left where it
                ' was.
                Call Tb_Refresh_Click(Me, Nothing)
                Call Fill_All(MyConvertToDecimal(Txt_Id.Text), 0, 0)
                ds_contract.Tables(0).DefaultView.RowFilter = ""
            Case "Edit"
                Dim newar(2, 11) As String
                newar(0, 0) = "contract_id" : newar(1, 0) = MyConvertToDecimal(Txt_Id.Text)
                newar(0, 1) = "VoucherType_Id" : newar(1, 1) = Me.Tag
                newar(0, 2) = "Display_Id" : newar(1, 2) = MyConvertToDecimal(Txt_DisplayId.Text)
                ' Owner_Id is written on edits too, so it becomes the user who saved last.
                newar(0, 3) = "Owner_Id" : newar(1, 3) = CurrentUser_Id
                newar(0, 4) = "fiscalYear_id" : newar(1, 4) = Cmb_FiscalYear.SelectedValue
                newar(0, 5) = "company_id" : newar(1, 5) = Cmb_Company.SelectedValue
                newar(0, 6) = "Party_Id" : newar(1, 6) = SlcMultiCombo_Party.MyId
                newar(0, 7) = "Contracted_Weight" : newar(1, 7) = MyConvertToDecimal(Txt_Wt.Text)
                newar(0, 8) = "Contracted_Rate" : newar(1, 8) = MyConvertToDecimal(Txt_Rate.Text)
                newar(0, 9) = "Remarks" : newar(1, 9) = "'" & MySqlHelper.EscapeString(If(Replace(Txt_Remarks.Text, "'", "`"), "")) & "'"
                newar(0, 10) = "dated" : newar(1, 10) = "'" & MySqlDateTime(Dt_Contract.Value) & "'"

                Dim fieldvalues As String = ""
                For i = 0 To 10
                    ' Builds "contract_id=57,VoucherType_Id=3,…" for the SET clause; the WHERE
                    ' clause uses the same id.
                    fieldvalues = fieldvalues & IIf(fieldvalues = "", "", ",") & newar(0, i) & "=" & newar(1, i)
                Next i
                ExecuteQuery("update contract set " & fieldvalues & " where contract_id=" & MyConvertToDecimal(Txt_Id.Text))
                AddorEdit = ""
                Call Tb_Refresh_Click(Me, Nothing)
                Call Fill_All(MyConvertToDecimal(Txt_Id.Text), 0, 0)
                ds_contract.Tables(0).DefaultView.RowFilter = ""
        End Select
        ' Locks again after either branch, including the case where AddorEdit was empty and
        ' nothing was written.
        Call SetRecordStatus("lock")
    End Sub


    Private Sub Tb_Revert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Revert.Click
        Call revert_contract()
    End Sub

    Private Sub Tb_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Save.Click
        Call save_contract()
    End Sub

    Private Sub Tb_PicsAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_PicsAdd.Click
        Dim file As New OpenFileDialog
        file.ShowDialog()
        ' A cancelled dialog leaves FileName empty.
        If file.FileName = "" Then Exit Sub

        Dim f As String = file.FileName
        Dim fInfo As New IO.FileInfo(f)
        ' The limit is 1048576 bytes, that is 1024 × 1024, or 1 MB.
        If fInfo.Length > 1048576 Then
            MsgBox("Please select a file less than 1 MB", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The stored name is the user id, an underscore, a timestamp down to milliseconds, and the
        ' original extension. For user 7 and a .pdf, that is "7_" then the stamp then ".pdf", so
        ' two uploads by one user get different names unless they fall in the same millisecond.
        Dim newFileName As String = CurrentUser_Id & "_" & Now.ToString("yyyy-MM-dd-HH-mm-ss-fff") & fInfo.Extension
        Dim request As FtpWebRequest = DirectCast(WebRequest.Create(ftpServer_address & newFileName), FtpWebRequest)
        request.Credentials = New NetworkCredential(My.Settings.AttachmentsFtp_User, My.Settings.AttachmentsFtp_Password)
        request.Method = WebRequestMethods.Ftp.UploadFile

        ' The whole file is read into memory and sent in one write; the upload finishes when the
        ' request stream is closed.
        Dim fileContents As Byte() = IO.File.ReadAllBytes(file.FileName)
        Dim requestStream As IO.Stream = request.GetRequestStream
        requestStream.Write(fileContents, 0, fileContents.Length)
        requestStream.Close() : requestStream.Dispose()

        ' The database row is added only after the upload succeeds. It stores both the server name
        ' and the user's original file name, and is linked to the saved contract in Txt_Id.
        Dim newparty_id As Long = NextAvailableID("contract_pic", "contractpic_id", "")
        Dim cmd As New MySqlCommand("insert into contract_pic (contractpic_id,contract_id,pic_filename,original_filename) values (" & newparty_id & "," & MyConvertToDecimal(Txt_Id.Text) & ",'" & MySqlHelper.EscapeString(newFileName) & "','" & MySqlHelper.EscapeString(fInfo.Name) & "')", conn)
        cmd.ExecuteNonQuery()

        Grd_Pics.Rows.Add(newparty_id, newFileName, fInfo.Name)


        Grd_Pics.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_Pics.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        MsgBox("Attached Successfully", MsgBoxStyle.Information)

    End Sub

    Private Sub Tb_PicsDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_PicsDelete.Click
        If Grd_Pics.CurrentCellAddress.Y < 0 Then Exit Sub

        ' Uses the hidden pic_filename cell of the selected row, and GetResponse carries out the
        ' FTP delete before the database row and grid row are removed.
        Dim reqFTP As FtpWebRequest = DirectCast(FtpWebRequest.Create(ftpServer_address & Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("pic_filename").Value), FtpWebRequest)
        reqFTP.Credentials = New NetworkCredential(My.Settings.AttachmentsFtp_User, My.Settings.AttachmentsFtp_Password)
        reqFTP.Method = WebRequestMethods.Ftp.DeleteFile
        Dim ftpResponse = DirectCast(reqFTP.GetResponse(), FtpWebResponse)


        Dim cmd As New MySqlCommand("delete from contract_pic where contractpic_id=" & Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("contractpic_id").Value, conn)
        cmd.ExecuteNonQuery()

        Grd_Pics.Rows.Remove(Grd_Pics.CurrentRow)
        ftpResponse.Close()

        MsgBox("Deleted Successfully", MsgBoxStyle.Information)

    End Sub

    Private Sub Tb_PicsDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_PicsDownload.Click
        If Grd_Pics.CurrentCellAddress.Y < 0 Then Exit Sub

        Dim wc As New Net.WebClient()
        wc.Credentials = New NetworkCredential(My.Settings.AttachmentsFtp_User, My.Settings.AttachmentsFtp_Password)


        Dim saveit As New SaveFileDialog
        ' Offers the user's original file name, while the file is fetched from the server under
        ' its stored name.
        saveit.FileName = Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("File Name(s)").Value
        If saveit.ShowDialog() <> DialogResult.OK Then Exit Sub
        If saveit.FileName = "" Then Exit Sub

        wc.DownloadFile(ftpServer_address & Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("pic_filename").Value, saveit.FileName)

        MsgBox("Downloaded Successfully", MsgBoxStyle.Information)
    End Sub


    Private Sub SlcMultiCombo_Party_Dropdown() Handles SlcMultiCombo_Party.Dropdown
        ' Runs each time the party list drops down, so the results follow whatever has been typed
        ' so far.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub


        ' Lists active customers of the selected fiscal year and company whose name contains the
        ' typed text or whose ref equals it, limited to the voucher types in Party_VoucherTypeId.
        ' Quotes are stripped from the text before escaping.
        Dim cmb As New MySqlCommand("SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' FROM            customers LEFT OUTER JOIN letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id WHERE customers.active=1 and customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & " and (Customer_name like '%" & MySqlHelper.EscapeString(Replace(SlcMultiCombo_Party.MyText, "'", "")) & "%' or ref = '" & MySqlHelper.EscapeString(Replace(SlcMultiCombo_Party.MyText, "'", "")) & "') and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " & " order by customers.customer_name", conn)
        Dim dttbl As New DataTable
        Dim daa As New MySqlDataAdapter
        daa.SelectCommand = cmb
        daa.Fill(dttbl)
        SlcMultiCombo_Party.Table = dttbl
        ' ColumnsToDisplay lists the columns shown in the drop-down, and the Id column is the
        ' display member.
        SlcMultiCombo_Party.DisplayMember = "id"
        SlcMultiCombo_Party.ColumnsToDisplay = New String() {"Id", "Name", "Contact", "Address", "Cust Type", "Head", "Hid"}
    End Sub

    Private Sub Move_First_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_First.Click
        RowPosition = 0
        Fill_All(0, RowPosition, 0)
    End Sub

    Private Sub Move_Previous_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Previous.Click
        ' Stepping below the first record shows a message and puts the position back to 0 without
        ' reloading.
        RowPosition = RowPosition - 1
        If RowPosition < 0 Then
            MsgBox("No previous records found", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = 0
        Else
            Call Fill_All(0, RowPosition, 0)
        End If
    End Sub

    Private Sub Move_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Next.Click
        RowPosition = RowPosition + 1
        ' Stepping past the end clamps the position to the last row. On an empty list that gives
        ' -1, which Fill_All would treat as a blank.
        If RowPosition > ds_contract.Tables(0).DefaultView.Count - 1 Then
            MsgBox("Records finished", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = ds_contract.Tables(0).DefaultView.Count - 1
        Else
            Call Fill_All(0, RowPosition, 0)
        End If
    End Sub

    Private Sub Move_Last_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_Last.Click
        ' With an empty list this is -1, and Fill_All blanks the form.
        RowPosition = ds_contract.Tables(0).DefaultView.Count - 1
        Call Fill_All(0, RowPosition, 0)
    End Sub

    Private Sub Cmd_ShowResults_Click(sender As Object, e As EventArgs) Handles Cmd_ShowResults.Click
        Dim cmdcheck As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        Dim hasXs As Integer = cmdcheck.ExecuteScalar
        If hasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical, Nothing)
            Exit Sub
        End If

        If Not Me.Created Then Exit Sub
        Dim qrylist_base As String, qrylist_filter As String
        qrylist_base = "SELECT contract.contract_id,contract.Display_id as Id,contract.Dated as Dated,customers.customer_name as Party,contract.Contracted_Weight as 'Weight (Kg.)',contract.Contracted_Rate as Rate,contract.Remarks as Remarks   FROM contract inner JOIN  customers ON (customers.customer_id = contract.party_id) "
        ' Each optional filter begins with " and ", and they all follow "where true", so any of
        ' them can be left out. The id bounds are applied only when their boxes are filled.
        qrylist_filter = " and contract.vouchertype_id = " & Me.Tag _
                        & IIf(Txt_IdFrom.Text = "", "", " and contract.display_id>=" & CStr(MyConvertToDecimal(Txt_IdFrom.Text))) _
                        & IIf(Txt_IdTo.Text = "", "", " and contract.display_id<=" & CStr(MyConvertToDecimal(Txt_IdTo.Text))) _
                        & IIf(Dt_From.Checked Or Dt_To.Checked, " and contract.dated between '" & IIf(Dt_From.Checked, MySqlDateTime(Dt_From.Value), MySqlDateTime(CDate("1901/1/1"))) & "' and '" & IIf(Dt_To.Checked, MySqlDateTime(Dt_To.Value), MySqlDateTime(CDate("2999/1/1"))) & "' ", "") _
                        & IIf(MyConvertToDecimal(SlcMultiCombo_PartyFind.MyId) = 0, "", " and contract.party_id =" + CStr(MyConvertToDecimal(CStr(SlcMultiCombo_PartyFind.MyId)))) _
                        & " and contract.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and contract.company_id=" & Cmb_Company.SelectedValue
        Dim cmd As MySqlCommand = New MySqlCommand(qrylist_base & " where true " & qrylist_filter & " order by Dated", conn)

        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter
        ' A timeout of 0 lets a long search run with no time limit.
        cmd.CommandTimeout = 0
        da.SelectCommand = cmd
        ds.Reset()
        da.Fill(ds, "contract")
        ' DataSource and DataMember are cleared before rebinding so the grid rebuilds its columns
        ' for the new dataset.
        Grd_Results.DataSource = Nothing
        Grd_Results.DataMember = Nothing
        Grd_Results.DataSource = ds
        Grd_Results.DataMember = "contract"
        Grd_Results.RowHeadersVisible = False
        ' contract_id is hidden but read by Grd_Results_DoubleClick to open the row.
        Grd_Results.Columns("contract_id").Visible = False
        Grd_Results.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        Grd_Results.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        Call Set_GridColumnAutoSizeMode(Grd_Results)

    End Sub

    Private Sub Grd_Results_DoubleClick(sender As Object, e As EventArgs) Handles Grd_Results.DoubleClick
        ' A visible Revert button means a record is being edited, and opening another would
        ' discard those changes.
        If Tb_Revert.Visible = True Then
            MsgBox("Cannot open the selected entry" & vbCrLf & "An entry is already open", MsgBoxStyle.Information)
            Exit Sub
        End If

        Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")

        Blank_All()

        If Grd_Results.CurrentCellAddress.Y < 0 Then Exit Sub
        ' Opens the row by contract_id and then clears the filter. The RowPosition field still
        ' holds its old value, so the next navigation step starts from there.
        Call Fill_All(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("contract_id").Value, 0, 0)
        ds_contract.Tables(0).DefaultView.RowFilter = ""
    End Sub


    Private Sub Cmd_ShowPartyLedger_Click(sender As Object, e As EventArgs) Handles Cmd_ShowPartyHistory.Click
        ' The button is disabled while the balance and ledger load so it cannot be clicked again
        ' during the call.
        Cmd_ShowPartyHistory.Enabled = False
        Call show_partybalance(Lbl_PartyBalance, Now, MyConvertToDecimal(CStr(SlcMultiCombo_Party.MyId)), 0, FinancialEntries)
        ' The ledger mode depends on the FinancialEntries setting: 1 when it is 0, 4 otherwise.
        If FinancialEntries = 0 Then
            Call Show_PartyLedger(Grd_PartyHistory, Now, MyConvertToDecimal(CStr(SlcMultiCombo_Party.MyId)), 0, 1)
        Else
            Call Show_PartyLedger(Grd_PartyHistory, Now, MyConvertToDecimal(CStr(SlcMultiCombo_Party.MyId)), 0, 4)
        End If
        Cmd_ShowPartyHistory.Enabled = True
    End Sub

    Private Sub Grd_PartyHistory_DoubleClick(sender As Object, e As EventArgs) Handles Grd_PartyHistory.DoubleClick
        If Grd_PartyHistory.CurrentCellAddress.Y < 0 Then Exit Sub
        ' The id is put into Common before Open_Voucher runs, so it is already set when the
        ' voucher opens; vType_Id selects which voucher to open.
        Common.DefaultTransactionToOpen_Id = Grd_PartyHistory.Rows(Grd_PartyHistory.CurrentCellAddress.Y).Cells("m_id").Value
        Open_Voucher(Grd_PartyHistory.Rows(Grd_PartyHistory.CurrentCellAddress.Y).Cells("vType_Id").Value)
    End Sub

    Private Sub SlcMultiCombo_PartyFind_Dropdown() Handles SlcMultiCombo_PartyFind.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub

        Dim cmb As New MySqlCommand("SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' FROM            customers LEFT OUTER JOIN letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id WHERE customers.active=1 and customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & " and (Customer_name like @SearchText or ref = @Ref) and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " & " order by customers.customer_name", conn)
        ' Same lookup as the entry party combo, but the typed text is sent as parameters. Quotes
        ' are therefore kept, and the % wildcards give a contains match on the name.
        cmb.Parameters.AddWithValue("@SearchText", "%" & SlcMultiCombo_PartyFind.MyText & "%")
        cmb.Parameters.AddWithValue("@Ref", SlcMultiCombo_PartyFind.MyText)
        Dim dttbl As New DataTable
        Dim daa As New MySqlDataAdapter
        daa.SelectCommand = cmb
        daa.Fill(dttbl)
        SlcMultiCombo_PartyFind.Table = dttbl
        SlcMultiCombo_PartyFind.DisplayMember = "id"
        SlcMultiCombo_PartyFind.ColumnsToDisplay = New String() {"Id", "Name", "Contact", "Address", "Cust Type", "Head", "Hid"}
    End Sub

    Private Sub Tb_find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_find.Click
        Dim cmdcheck As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        Dim hasXs As Integer = cmdcheck.ExecuteScalar
        If hasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical, Nothing)
            Exit Sub
        End If

        Log(Me.Tag, "FIND", "")
        ' Input that converts to 0, including a cancelled or empty box, loads nothing. Otherwise
        ' the number is looked up as a display number within the loaded list.
        Dim Id As Integer = Convert.ToInt32(MyConvertToDecimal(InputBox("Enter " & Lbl_FormCaption.Text & " to find", "")))
        If Not Id = 0 Then
            Call Fill_All(0, 0, Id)
            ds_contract.Tables(0).DefaultView.RowFilter = ""
        End If
    End Sub

    Private Sub Tb_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Print.Click
        Dim cmdcheck As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        Dim hasXs As Integer = cmdcheck.ExecuteScalar
        If hasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical, Nothing)
            Exit Sub
        End If
        ' Needs a loaded record; the report is selected by its display number.
        If Txt_Id.Text = "" Then Exit Sub

        Frm_PrintPreview.rpt_Viewer.ReportSource = New Dsr_PurchaseContract_BalanceDetail_Invoice
        ' display_id repeats across fiscal years, companies and voucher types, so all four values
        ' are needed to pick out one contract.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{qry_contract_bal.display_id} = " & MyConvertToDecimal(Txt_DisplayId.Text) & " and {qry_contract_bal.fiscalyear_id} = " & Cmb_FiscalYear.SelectedValue & " and {qry_contract_bal.company_id} = " & Cmb_Company.SelectedValue & " and {qry_contract_bal.vouchertype_id} = " & Me.Tag
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
    End Sub

    ' The party's ledger up to now, as the receipt screens print it: the ledger is built first
    ' (tmp_accledger, rows of this user), then the report reads it.
    Private Sub Cmd_PrintPartyLedger_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_PrintPartyLedger.Click
        ' The ledger is rebuilt first so the report reflects the party now selected in the entry
        ' form.
        Cmd_ShowPartyLedger_Click(Me, Nothing)
        Dim PF As New CrystalDecisions.Shared.ParameterFields
        ' The report runs from 1901 up to now, so it covers the party's whole history.
        For Each P In {New Object() {"v_dtto", MySqlDateTime(Now)}, New Object() {"v_dtfrom", MySqlDateTime(CDate("1/1/1901"))}}
            Dim Field As New CrystalDecisions.Shared.ParameterField With {.ParameterFieldName = P(0)}
            Field.CurrentValues.Add(New CrystalDecisions.Shared.ParameterDiscreteValue With {.Value = P(1)})
            PF.Add(Field)
        Next
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = PF
        Frm_PrintPreview.rpt_Viewer.ReportSource = New Dsr_LedgerAccWOchqDate
        ' Only this user's rows are printed, so other users building a ledger at the same time do
        ' not show up in it.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_accledger.user_id}=" & CurrentUser_Id
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
    End Sub

End Class
