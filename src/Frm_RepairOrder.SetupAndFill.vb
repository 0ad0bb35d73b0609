' Prepares the repair order voucher form for the current company, fiscal year and voucher type,
' and loads a single repair order into it. Setup_VoucherType checks the user's Setup right and
' builds the Setup grid from the columns of vouchertype_repairorder. It then copies the settings
' row into form fields and uses Role_Id to rearrange the entry controls before calling
' SetupDetailGrids. Fill_All checks the Search right, picks a row from ds_contract's filtered
' view, fills the header fields and the repair sourcing grid, totals the costs through Update_Net,
' and locks the record. Blank_All resets the same controls, and Fill_All calls it whenever no row
' can be shown. Both loaders need numeric selections in Cmb_Company and Cmb_FiscalYear, because
' those values are concatenated into their SQL.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_RepairOrder
    Inherits System.Windows.Forms.Form



    '=================================================================================================================================================================
    '=================================================================================================================================================================
    Private Sub Setup_VoucherType()
        ' Nothing runs until the form's window exists, so calls made while the form is still being
        ' constructed do nothing.
        If Not Me.Created Then Exit Sub
        ' An unselected company or fiscal year leaves SelectedValue non-numeric, and that would
        ' break the SQL text built below.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim bln_setup As Integer = 0
        Dim mycmd As MySqlCommand


        'Check Rights for Setup Tab
        mycmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        mycmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' ExecuteScalar gives Nothing when no rights row matches, and Nothing converts to 0 for an
        ' Integer. A missing row therefore counts as no right, the same as a NULL right_id turned
        ' into 0 by ifnull.
        bln_setup = mycmd.ExecuteScalar
        If bln_setup = 0 Then
            ' Without the Setup right the tab is removed from Tab_Main, not merely hidden.
            Tab_Main.TabPages.Remove(Tab_Setup)
        Else
            Dim ds_setup As DataSet
            Dim ds_struct As DataSet
            Dim rscounter As Integer
            Dim row As DataRow
            Dim item As String
            ' Only the first row of this settings query feeds the Value column below.
            ds_setup = MyDataSet("select * from vouchertype_repairorder where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Me.Tag, "vouchertype_repairorder")
            ' Setting ColumnCount to 0 also drops every row, so calling this again after the
            ' company or year changes rebuilds the grid instead of adding to it.
            Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Grd_Setup, "Value", True, 0)
            Grd_Setup.ColumnCount = 2
            ' DESCRIBE returns one row per table column, with its name in Field. Each column of
            ' the settings table, key columns included, therefore becomes one Parameter Name row.
            ds_struct = MyDataSet("DESCRIBE  vouchertype_repairorder", "vouchertype_repairorder")
            For rscounter = 0 To ds_struct.Tables(0).Rows.Count - 1
                row = ds_struct.Tables(0).Rows(rscounter)
                item = ""
                If ds_setup.Tables(0).Rows.Count > 0 Then
                    ' The Field name indexes the settings row by column. For example, the row for
                    ' Role_Id shows that column's stored value. With no settings row, Value stays
                    ' empty.
                    item = ds_setup.Tables(0).Rows(0).Item(row!Field)
                End If
                Grd_Setup.Rows.Add(row!Field, item)
                row = Nothing
            Next
            Common.Set_GridColumnAutoSizeMode(Grd_Setup)
            Grd_Setup.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Grd_Setup.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Grd_Setup.RowHeadersVisible = False
        End If



        ' The settings are read again whether or not the Setup right exists, because every user
        ' needs the fields filled below.
        Dim ds1 As DataSet = Common.MyDataSet("select * from vouchertype_repairorder where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", "vouchertype_repairorder")
        ' If several rows match, the last one wins. With no rows, the fields keep whatever values
        ' they already had.
        For x As Integer = 0 To ds1.Tables(0).Rows.Count - 1
            Dim row As DataRow = ds1.Tables(0).Rows(x)
            Me.Party_VoucherTypeId = row!Party_VoucherTypeId
            Me.fileattachment_visible = row!fileattachment_visible
            Me.ftpServer_address = row!ftpServer_address
            Me.FinancialEntries = row!FinancialEntries
            Me.QtyPositive = row!QtyPositive
            Me.Location_VoucherTypeId = row!Location_VoucherTypeId
            Me.Repairer_VoucherTypeId = row!Repairer_VoucherTypeId
            Me.Repairer_Enabled = row!Repairer_Enabled
            Me.PrintType_Id = row!PrintType_Id
            Me.RO_VoucherTypeId = row!RO_VoucherTypeId
            Me.Role_Id = row!Role_Id
            row = Nothing
        Next
        ' Role_Id 1 hides the order date, RO number and final payment, makes the advance editable
        ' and shows the sourcing panel. Role_Id 2 freezes the header, customer and device fields,
        ' locks the advance, makes the final payment editable and hides the sourcing panel. Any
        ' other value leaves the layout as it is.
        Select Case Me.Role_Id
            Case 1
                Dt_Dated.Visible = False
                ' Hiding a control still leaves its TableLayoutPanel row taking space, so the row
                ' height is set to 0 to collapse it. GetPositionFromControl reports row -1 for a
                ' control that is not in Tlp_1, and the check skips that case.
                If Tlp_1.GetPositionFromControl(Dt_Dated).Row >= 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Dt_Dated).Row).Height = 0

                Txt_RO_No.Visible = False
                If Tlp_1.GetPositionFromControl(Txt_RO_No).Row >= 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_RO_No).Row).Height = 0

                Lbl_RepairingEstimate.Text = "Repair Estimate"

                If Tlp_1.GetPositionFromControl(Txt_PaidFinal).Row >= 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_PaidFinal).Row).Height = 0
                Txt_PaidFinal.Visible = False
                ' Role 1 allows only the advance payment to be entered; role 2 reverses the lock
                ' on the two payment boxes.
                UnLockTextbox(Txt_PaidAdvance)
                Panel_RepairSourcing.Visible = True
            Case 2
                ' In role 2 every order, customer and device-condition field is disabled, so the
                ' remaining edits are to the payment fields.
                Dt_RO.Enabled = False
                Txt_RefNo.Enabled = False
                SlcMultiCombo_SelectCustomer.Enabled = False
                Txt_CustName.Enabled = False
                Txt_CustCell.Enabled = False

                Txt_ProductName.Enabled = False
                Txt_Processor.Enabled = False
                Txt_Ram.Enabled = False
                Txt_Hdd.Enabled = False
                Txt_Dvd.Enabled = False
                Txt_Casing.Enabled = False

                Txt_Battery.Enabled = False
                Txt_Scratches.Enabled = False
                Txt_Damage.Enabled = False
                Txt_Problem.Enabled = False
                Txt_Wifi.Enabled = False
                Txt_LcdRepairing.Enabled = False
                Txt_Charger.Enabled = False
                Txt_LaptopBag.Enabled = False
                Txt_Camera.Enabled = False

                Lbl_RepairingEstimate.Text = "Repair Charges"

                LockTextbox(Txt_PaidAdvance)
                UnLockTextbox(Txt_PaidFinal)
                Panel_RepairSourcing.Visible = False


        End Select

        ' Detail grids are set up after the role layout, even when no settings row was found.
        SetupDetailGrids()
        If ds1.Tables(0).Rows.Count = 0 Then Exit Sub


    End Sub
    '=================================================================================================================================================================
    '=================================================================================================================================================================
    '=================================================================================================================================================================
    '=================================================================================================================================================================
    Private Sub fill_fiscalyear()
        ' The ids chosen in this combo and in Cmb_Company are concatenated into every query in
        ' this class.
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub
    '=================================================================================================================================================================
    '=================================================================================================================================================================
    Private Sub fill_Companies()
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub
    '=================================================================================================================================================================
    '=================================================================================================================================================================
    Private Sub tb_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        '=========================
        If My.Application.OpenForms.Count = 2 Then
            ' When only two forms are open, taken here as the main form and this one, closing
            ' restores the main form's 230-pixel left padding and shows its menu panel.
            Dim p As Padding = New Padding()
            p.Left = 230
            mdiMain.Padding = p
            mdiMain.Panel1.Visible = True
        End If
        '=========================
        Call Common.Log(Me.Tag, "CLOSE", "")
        ' The close is logged before Dispose, while Me.Tag is still readable; Dispose closes the
        ' form.
        Me.Dispose()
    End Sub

    Private Sub Cmd_ShowMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        ' Showing the menu reserves 230 pixels of left padding on the main form; hiding it sets
        ' the padding to 0. The button caption on every open form is changed to match.
        If mdiMain.TableLayoutPanel1.Visible = False Then
            Dim p As Padding = New Padding()
            p.Left = 230
            mdiMain.Padding = p
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else

            Dim p As Padding = New Padding()
            p.Left = 0
            mdiMain.Padding = p
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Only the direct children of each form are searched, so a control nested inside a panel is
    ''' not renamed. Each form that has the control is re-laid out. When AutoCascadeWindow is 1, the
    ''' whole MDI area is cascaded once per matching form; otherwise the form is placed at the
    ''' corner and sized to the main display area less 7 pixels.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        Dim Frm As Form
        For Each Frm In My.Application.OpenForms
            If UCase(Frm.Name) <> "MDIMAIN" Then
                For Each ctr As Control In Frm.Controls
                    If ctr.Name = ControlName Then
                        ctr.Text = NewText
                        If AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(MdiLayout.Cascade)
                        Else
                            Frm.Left = 0
                            Frm.Top = 0
                            Frm.Width = mdiMain.DisplayRectangle.Width - 7
                            Frm.Height = mdiMain.DisplayRectangle.Height - 7
                        End If
                        ' Exit For leaves only the control loop, so each form is renamed and
                        ' resized at most once.
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub

    '=================================================================================================================================================================
    '=================================================================================================================================================================
    '=================================================================================================================================================================
    '=================================================================================================================================================================
    '=================================================================================================================================================================
    '=================================================================================================================================================================
    '=================================================================================================================================================================
    '=================================================================================================================================================================
    Public Sub Blank_All()
        ' Uses the same guard as Fill_All, so nothing is cleared while company or year is unset.
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub


        Txt_Id.Text = ""
        Txt_DisplayId.Text = ""
        Txt_RefNo.Text = ""
        Dt_Dated.Value = Now
        Txt_RO_No.Text = ""
        Dt_RO.Value = Now
        ' The customer picker is cleared through both its id and its shown text.
        SlcMultiCombo_SelectCustomer.MyId = ""
        SlcMultiCombo_SelectCustomer.MyText = ""
        Txt_CustName.Text = ""
        Txt_CustCell.Text = ""


        Txt_ProductName.Text = ""
        Txt_Processor.Text = ""
        Txt_Ram.Text = ""
        Txt_Hdd.Text = ""
        Txt_Dvd.Text = ""
        Txt_Casing.Text = ""


        Txt_Battery.Text = ""
        Txt_Scratches.Text = ""
        Txt_Damage.Text = ""
        Txt_Problem.Text = ""
        Txt_Wifi.Text = ""
        Txt_LcdRepairing.Text = ""
        Txt_Charger.Text = ""
        Txt_LaptopBag.Text = ""
        Txt_Camera.Text = ""


        ' The amount boxes get 0 rather than an empty string.
        Txt_RepairingEstimate.Text = 0
        Txt_PaidAdvance.Text = 0
        Txt_PaidFinal.Text = 0
        Txt_Balance.Text = 0
        Grd_RepairSourcing.RowCount = 0

    End Sub
    '=================================================================================================================================================================
    '=================================================================================================================================================================
    Private Sub Fill_All(ByVal Contract_Id As Integer, ByVal RowPosition As Integer, ByVal Display_Id As Integer)
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub


        Dim bln_search As Integer = 0
        Dim mycmd As MySqlCommand
        ' Same rights lookup as in Setup_VoucherType, but for the 'Search' access type. Without
        ' that right, a message is shown and the current fields are neither loaded nor cleared.
        mycmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        mycmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        bln_search = mycmd.ExecuteScalar
        If bln_search = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' A positive Contract_Id takes precedence, then a positive Display_Id; otherwise the
        ' filter is cleared. For example, Fill_All(0, 3, 0) shows the fourth row of the whole
        ' ds_contract view, and Fill_All(57, 0, 0) shows the order whose repairorder_Id is 57. The
        ' filter stays on the view after the method returns.
        If Contract_Id > 0 Then
            ds_contract.Tables(0).DefaultView.RowFilter = "repairorder_Id=" & Contract_Id
        ElseIf Display_Id > 0 Then
            ds_contract.Tables(0).DefaultView.RowFilter = "Display_Id=" & Display_Id
        Else
            ds_contract.Tables(0).DefaultView.RowFilter = ""
        End If


        ' An empty view, a negative position and a position past the last row all end in
        ' Blank_All. With 5 rows in the view, RowPosition 5 blanks the form.
        If ds_contract.Tables(0).DefaultView.Count = 0 Then
            Me.Blank_All()
            Exit Sub
        End If

        If RowPosition < 0 Then
            Me.Blank_All()
            Exit Sub
        End If

        If RowPosition > ds_contract.Tables(0).DefaultView.Count - 1 Then
            Me.Blank_All()
            Exit Sub
        End If

        ' Make Data Entry Enable
        Tb_Navigation.Visible = Not Tb_Navigation.Visible
        ' Both toolbars are flipped here and flipped back after the header is filled, so a
        ' completed load leaves their visibility unchanged.
        Tb_Main.Visible = Not Tb_Main.Visible
        Dim search As New MySqlCommand


        Dim dataset_search As New DataSet
        Dim dataadopter_search As New MySqlDataAdapter
        ' The order is reloaded by the id found in the view. The left join keeps the order even
        ' when no customer matches, in which case cust_name comes back null.
        search = New MySqlCommand("SELECT repairorder.*, customers.customer_name as cust_name " & _
                                  "FROM repairorder  left outer JOIN customers ON (repairorder.customer_id = customers.customer_id) " & _
                                  "WHERE repairorder.repairorder_Id =" & ds_contract.Tables(0).DefaultView(RowPosition).Item("repairorder_Id"), conn)

        dataadopter_search.SelectCommand = search

        dataset_search.Reset()
        dataadopter_search.Fill(dataset_search, "repairorder")

        ' Every header field is read from the first returned row.
        Txt_Id.Text = dataset_search.Tables(0).DefaultView(0).Item("repairorder_Id")
        Txt_DisplayId.Text = dataset_search.Tables(0).DefaultView(0).Item("display_id")
        Txt_RefNo.Text = dataset_search.Tables(0).DefaultView(0).Item("ref")
        Dt_Dated.Value = dataset_search.Tables(0).DefaultView(0).Item("dated")

        ' The owner id is kept in RecordOwner_UserId for use elsewhere in the class.
        Me.RecordOwner_UserId = dataset_search.Tables(0).DefaultView(0).Item("Owner_Id")

        SlcMultiCombo_SelectCustomer.MyId = dataset_search.Tables(0).DefaultView(0).Item("customer_id")
        SlcMultiCombo_SelectCustomer.MyText = dataset_search.Tables(0).DefaultView(0).Item("cust_name")
        ' Txt_CustName shows the customer name stored on the order itself, separately from the
        ' customers-table name shown in the picker.
        Txt_CustName.Text = dataset_search.Tables(0).DefaultView(0).Item("customer_name")
        Txt_CustCell.Text = dataset_search.Tables(0).DefaultView(0).Item("customer_cell")


        Txt_ProductName.Text = dataset_search.Tables(0).DefaultView(0).Item("ProductName")
        Txt_Processor.Text = dataset_search.Tables(0).DefaultView(0).Item("Processor")
        Txt_Ram.Text = dataset_search.Tables(0).DefaultView(0).Item("ram")
        Txt_Hdd.Text = dataset_search.Tables(0).DefaultView(0).Item("hdd")
        Txt_Dvd.Text = dataset_search.Tables(0).DefaultView(0).Item("dvd")
        Txt_Casing.Text = dataset_search.Tables(0).DefaultView(0).Item("casing")


        Txt_Battery.Text = dataset_search.Tables(0).DefaultView(0).Item("battery")
        Txt_Scratches.Text = dataset_search.Tables(0).DefaultView(0).Item("scratches")
        Txt_Damage.Text = dataset_search.Tables(0).DefaultView(0).Item("damage")
        Txt_Problem.Text = dataset_search.Tables(0).DefaultView(0).Item("problem")
        Txt_Wifi.Text = dataset_search.Tables(0).DefaultView(0).Item("wifi")
        Txt_LcdRepairing.Text = dataset_search.Tables(0).DefaultView(0).Item("lcd_repairing")
        Txt_Charger.Text = dataset_search.Tables(0).DefaultView(0).Item("charger")
        Txt_LaptopBag.Text = dataset_search.Tables(0).DefaultView(0).Item("laptop_bag")
        Txt_Camera.Text = dataset_search.Tables(0).DefaultView(0).Item("camera")


        Dt_RO.Value = dataset_search.Tables(0).DefaultView(0).Item("ro_Dated")
        Txt_RO_No.Text = dataset_search.Tables(0).DefaultView(0).Item("ro_no")
        Txt_RepairingEstimate.Text = MyConvertToCurrency_X(dataset_search.Tables(0).DefaultView(0).Item("repair_estimate"), 2)
        Txt_PaidAdvance.Text = MyConvertToCurrency_X(dataset_search.Tables(0).DefaultView(0).Item("repair_advancepaid"), 2)
        Txt_PaidFinal.Text = MyConvertToCurrency_X(dataset_search.Tables(0).DefaultView(0).Item("repair_finalpaid"), 2)
        ' The balance is computed from the raw column values before formatting: estimate minus
        ' advance minus final payment. For example, 5000 - 1500 - 2000 gives 1500.
        Txt_Balance.Text = MyConvertToCurrency_X(dataset_search.Tables(0).DefaultView(0).Item("repair_estimate") - dataset_search.Tables(0).DefaultView(0).Item("repair_advancepaid") - dataset_search.Tables(0).DefaultView(0).Item("repair_finalpaid"), 2)


        Tb_Navigation.Visible = Not Tb_Navigation.Visible
        Tb_Main.Visible = Not Tb_Main.Visible

        Grd_RepairSourcing.RowCount = 0
        ' Detail rows are read for the same master id and ordered by seq_id. The inner join leaves
        ' out any detail row whose repairer_id has no customers row.
        Dim ds As DataSet = MyDataSet("SELECT repairorder_d.*, customers.customer_name  " & _
                                      "FROM repairorder_d  INNER JOIN customers ON repairorder_d.repairer_id = customers.customer_id  " & _
                                      "WHERE repairorderM_id = " & ds_contract.Tables(0).DefaultView(RowPosition).Item("repairorder_Id") & _
                                      " ORDER BY repairorder_d.seq_id", "repairorder_d")
        With Grd_RepairSourcing
            For RowsCount = 0 To ds.Tables(0).Rows.Count - 1
                Dim row As New DataGridViewRow
                ' CreateCells gives the new row one cell per grid column, so each cell can be set
                ' through the index of its named column before the row is added.
                row.CreateCells(Grd_RepairSourcing)

                row.Cells(.Columns("d_id").Index).Value = ds.Tables(0).Rows(RowsCount).Item("repairorderD_id")
                row.Cells(.Columns("repairer_id").Index).Value = ds.Tables(0).Rows(RowsCount).Item("repairer_id")
                row.Cells(.Columns("Repairer").Index).Value = ds.Tables(0).Rows(RowsCount).Item("customer_name")
                row.Cells(.Columns("Detail").Index).Value = ds.Tables(0).Rows(RowsCount).Item("repair_detail")
                row.Cells(.Columns("Cost").Index).Value = MyConvertToCurrency_X(ds.Tables(0).Rows(RowsCount).Item("repair_cost"), 2)
                row.Cells(.Columns("seq_id").Index).Value = ds.Tables(0).Rows(RowsCount).Item("seq_id")


                Grd_RepairSourcing.Rows.Add(row)

            Next
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        End With
        ' All columns are auto-sized to their contents and centered at the top.
        For x As Integer = 0 To Grd_RepairSourcing.ColumnCount - 1
            Grd_RepairSourcing.Columns(x).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Grd_RepairSourcing.Columns(x).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
        Next
        ' Sorting is turned off so the grid keeps the seq_id order from the query.
        For Each col As DataGridViewColumn In Grd_RepairSourcing.Columns
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' The sourcing total is recomputed from the grid that was just filled.
        Me.Update_Net()

        ' The record is locked only after every field and grid row has been loaded.
        SetRecordStatus("lock")
    End Sub
    '=================================================================================================================================================================
    '=================================================================================================================================================================
    Private Sub Update_Net()

        ' The running total is kept in the text box itself. It starts at 0 and adds the Cost of
        ' each visible row through MyConvertToDecimal. For example, visible costs of 1200 and 800
        ' plus a hidden row of 300 give 2000.
        Txt_RepairSourcingTotal.Text = 0
        With Grd_RepairSourcing
            For RowsCount = 0 To .Rows.Count - 1
                If Grd_RepairSourcing.Rows(RowsCount).Visible = True Then Txt_RepairSourcingTotal.Text = MyConvertToDecimal(Txt_RepairSourcingTotal.Text) + MyConvertToDecimal(Grd_RepairSourcing.Rows(RowsCount).Cells("Cost").Value)
            Next
        End With
        ' The total is formatted once at the end, after all rows have been added.
        Txt_RepairSourcingTotal.Text = MyConvertToCurrency_X(Txt_RepairSourcingTotal.Text, 2)

    End Sub
End Class
