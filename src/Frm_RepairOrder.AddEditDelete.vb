' Adds, edits, deletes, refreshes and reverts repair orders on this form, loads one order into the
' entry controls, and builds the sourcing grid. Add, Edit and Delete first look up the current
' user's right for this form's voucher type (Me.Tag) and stop unless a nonzero right exists.
' SetRecordStatus switches the toolbar between browsing ("lock") and editing ("unlock"). While
' browsing, a blank label named ROPanel covers the entry area, and dispose_ROPanel removes it
' again. AddorEdit records the pending mode, and revert_contract clears it, reloads the list and
' locks the form again.
Imports MySql.Data.MySqlClient
Imports System.Net
Partial Public Class Frm_RepairOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the repair order with the given display number for the selected company and fiscal
    ''' year. The self-join matches other repairorder rows whose RO_No and RO_VoucherTypeId point at
    ''' this order, and "repairbill.display_id IS NULL" keeps the order only when no such row
    ''' exists. An order that another row already references therefore loads nothing, and the form
    ''' is blanked.
    ''' </summary>
    Private Sub Fill_RO(ByVal Display_Id As Integer)
        ' Both selected values are spliced into the SQL text, so both must be numeric; otherwise
        ' the method returns and the controls keep their current contents.
        If Not (IsNumeric(Cmb_Company.SelectedValue)) Or Not (IsNumeric(Cmb_FiscalYear.SelectedValue)) Then
            Exit Sub
        End If
        Dim MyDs As DataSet = MyDataSet("SELECT repairorder.*, customers.customer_name as cust_name " & _
                                        " FROM repairorder LEFT OUTER JOIN repairorder repairbill ON (repairorder.display_id = repairbill.RO_No) AND (repairorder.fiscalyear_id = repairbill.fiscalyear_id) AND (repairorder.company_id = repairbill.company_id) AND (repairorder.vouchertype_id = repairbill.RO_VoucherTypeId) " & _
                                        " inner JOIN customers ON (repairorder.customer_id = customers.customer_id)" & _
                                        " WHERE (repairbill.display_id IS NULL) AND (repairorder.vouchertype_id = " & RO_VoucherTypeId & ") and repairorder.company_id=" & Cmb_Company.SelectedValue & " and repairorder.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and repairorder.display_id =" & Display_Id, "repairorder")
        ' Only the first row is used. cust_name comes from the joined customers table, while
        ' customer_name and customer_cell are the values stored on the order row itself.
        If MyDs.Tables(0).Rows.Count > 0 Then
            Txt_Id.Text = MyDs.Tables(0).Rows(0).Item("repairorder_Id")


            Txt_DisplayId.Text = MyDs.Tables(0).Rows(0).Item("display_id")
            Dt_RO.Value = MyDs.Tables(0).Rows(0).Item("dated")
            ' Keeps the loaded order's Owner_Id in the form-level RecordOwner_UserId.
            RecordOwner_UserId = MyDs.Tables(0).Rows(0).Item("Owner_Id")
            Txt_RefNo.Text = MyDs.Tables(0).Rows(0).Item("ref")
            SlcMultiCombo_SelectCustomer.MyId = MyDs.Tables(0).Rows(0).Item("customer_id")
            SlcMultiCombo_SelectCustomer.MyText = MyDs.Tables(0).Rows(0).Item("cust_name")
            Txt_CustName.Text = MyDs.Tables(0).Rows(0).Item("customer_name")
            Txt_CustCell.Text = MyDs.Tables(0).Rows(0).Item("customer_cell")
            Txt_ProductName.Text = MyDs.Tables(0).Rows(0).Item("ProductName")
            Txt_Processor.Text = MyDs.Tables(0).Rows(0).Item("Processor")
            Txt_Ram.Text = MyDs.Tables(0).Rows(0).Item("ram")
            Txt_Hdd.Text = MyDs.Tables(0).Rows(0).Item("hdd")
            Txt_Dvd.Text = MyDs.Tables(0).Rows(0).Item("dvd")
            Txt_Casing.Text = MyDs.Tables(0).Rows(0).Item("casing")
            Txt_Battery.Text = MyDs.Tables(0).Rows(0).Item("battery")
            Txt_Scratches.Text = MyDs.Tables(0).Rows(0).Item("scratches")
            Txt_Damage.Text = MyDs.Tables(0).Rows(0).Item("damage")
            Txt_Problem.Text = MyDs.Tables(0).Rows(0).Item("problem")
            Txt_Wifi.Text = MyDs.Tables(0).Rows(0).Item("wifi")
            Txt_LcdRepairing.Text = MyDs.Tables(0).Rows(0).Item("lcd_repairing")
            Txt_Charger.Text = MyDs.Tables(0).Rows(0).Item("charger")
            Txt_LaptopBag.Text = MyDs.Tables(0).Rows(0).Item("laptop_bag")
            ' The estimate and the advance go through MyConvertToCurrency_X instead of being
            ' assigned directly like the text fields.
            Txt_RepairingEstimate.Text = MyConvertToCurrency_X(MyDs.Tables(0).Rows(0).Item("repair_estimate"), 0)
            Txt_PaidAdvance.Text = MyConvertToCurrency_X(MyDs.Tables(0).Rows(0).Item("repair_advancepaid"), 0)

        Else
            ' When no order matches, Blank_All clears every entry control.
            Blank_All()
        End If
    End Sub
    ''' <summary>
    ''' "lock" is the browsing state: Add, Edit, Delete, Find, Print, navigation and the sourcing
    ''' buttons are shown, and Save and Revert are hidden. "unlock" reverses this. Any other string
    ''' changes nothing.
    ''' </summary>
    Private Sub SetRecordStatus(ByVal Status As String)

        Select Case Status
            Case "lock"
                LockTextbox(Txt_Id)
                LockTextbox(Txt_DisplayId)
                ' Txt_Balance is locked here, but the unlock branch leaves it as it is.
                LockTextbox(Txt_Balance)
                Tb_Add.Visible = True
                Tb_Delete.Visible = True
                Tb_Edit.Visible = True
                Tb_find.Visible = True
                Tb_Revert.Visible = False
                Tb_Save.Visible = False
                Tb_Print.Visible = True
                Tb_Navigation.Visible = True
                Tb_Add_RepairSourcing.Visible = True
                Tb_Delete_RepairSourcing.Visible = True
                Tb_Edit_RepairSourcing.Visible = True

                ' A blank label covers Tlp_1 and Tlp_2 from the tab's top-left corner, so it sits
                ' over the entry controls while browsing. Its name "ROPanel" is what
                ' dispose_ROPanel looks for. Each lock call adds one more label.
                Dim label1 As New iGreen.Controls.uControls.uLabelX.uLabelX
                label1.Parent = Me.Tab_mainEntry
                label1.Width = Tlp_1.Width + Tlp_2.Width
                label1.Height = Tlp_1.Height
                label1.Top = 0
                label1.Left = 0
                label1.Text = ""
                label1.Name = "ROPanel"
                label1.BringToFront()
                ' Moves focus to the main toolbar, away from the controls under the overlay.
                Tb_Main.Focus()


            Case "unlock"

                ' Removes every overlay label first so the entry controls can be reached again.
                dispose_ROPanel()
                LockTextbox(Txt_Id)
                LockTextbox(Txt_DisplayId)
                Tb_Add.Visible = False
                Tb_Delete.Visible = False
                Tb_Edit.Visible = False
                Tb_find.Visible = False
                Tb_Revert.Visible = True
                Tb_Save.Visible = True
                Tb_Navigation.Visible = False
                Tb_Add_RepairSourcing.Visible = False
                Tb_Delete_RepairSourcing.Visible = False
                Tb_Edit_RepairSourcing.Visible = False

        End Select
    End Sub
    ''' <summary>
    ''' Disposes every control on the entry tab whose name contains "ROPanel". Disposing a control
    ''' removes it from the collection being looped over, so the loop stops after one removal and
    ''' recurses to scan again. Recursion ends on a pass that finds none; two stacked labels take
    ''' three passes.
    ''' </summary>
    Private Sub dispose_ROPanel()
        For Each MyCtrl As Control In Me.Tab_mainEntry.Controls
            If InStr(MyCtrl.Name, "ROPanel") > 0 Then
                MyCtrl.Dispose()
                dispose_ROPanel()
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Reloads ds_contract with every order of this voucher type, fiscal year and company, ordered
    ''' by display_id. Tb_Navigation is toggled before and after the fill, so it ends as visible as
    ''' it started.
    ''' </summary>
    Private Sub Tb_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Refresh.Click
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then
            Exit Sub
        End If
        Me.Move_First.Visible = True
        Me.Move_Last.Visible = True
        Me.Move_Next.Visible = True
        Me.Move_Previous.Visible = True
        Me.Tb_Navigation.Visible = Not Me.Tb_Navigation.Visible
        sqlCmd_contract = New MySqlCommand("SELECT repairorder.*  FROM repairorder WHERE repairorder.vouchertype_id = " & Me.Tag & " and repairorder.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and repairorder.company_id=" & Cmb_Company.SelectedValue & " order by repairorder.display_id ASC", conn)
        da_contract.SelectCommand = sqlCmd_contract
        ' Reset clears the old tables and schema so the new rows do not pile onto the previous
        ' list.
        ds_contract.Reset()
        da_contract.Fill(ds_contract, "repairorder")
        Me.Tb_Navigation.Visible = Not Me.Tb_Navigation.Visible
    End Sub
    Private Sub Tb_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Add.Click
        Add_contract()
    End Sub
    ''' <summary>
    ''' ExecuteScalar returns the first column of the first row. When no rights row matches it
    ''' returns Nothing, which converts to 0 here and counts as no permission.
    ''' </summary>
    Private Sub Add_contract()
        Dim sec As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add'))", conn)
        ' The user name is read from Txt_Id on the Connect_to_Application form and passed as a
        ' parameter.
        sec.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        Dim RecCount As Integer = sec.ExecuteScalar
        If RecCount = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then
            Exit Sub
        Else
            If Tab_Main.SelectedTab Is Tab_Main.TabPages.Item("Tab_mainList") Then
                Tab_Main.SelectedTab = Tab_Main.TabPages.Item("Tab_mainEntry")
            End If
            Blank_All()
            SetRecordStatus("unlock")
            ' New ids are taken when Add is clicked: repairorder_Id is counted over the whole
            ' table, and display_id only within this fiscal year, company and voucher type.
            Txt_Id.Text = NextAvailableID("repairorder", "repairorder_Id", "")
            Txt_DisplayId.Text = NextAvailableID("repairorder", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)

            AddorEdit = "Add"
            ' Role 1 starts at the customer picker and role 2 at Txt_RO_No. Any other role leaves
            ' focus where it is.
            Select Case Role_Id
                Case 1
                    SlcMultiCombo_SelectCustomer.Focus()

                Case 2
                    Txt_RO_No.Focus()
            End Select
        End If
    End Sub
    Private Sub Tb_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Edit.Click
        Edit_contract()
    End Sub
    ''' <summary>
    ''' Same rights check as Add, using the 'Edit' access type. Edit needs a loaded record (Txt_Id
    ''' not empty) and keeps the current ids and field values instead of blanking them.
    ''' </summary>
    Private Sub Edit_contract()
        Dim sec As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        sec.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        Dim RecCount As Integer = sec.ExecuteScalar
        If RecCount = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If Txt_Id.Text = "" Then
            Exit Sub
        Else
            If Tab_Main.SelectedTab Is Tab_Main.TabPages.Item("Tab_mainList") Then
                Tab_Main.SelectedTab = Tab_Main.TabPages.Item("Tab_mainEntry")
            End If
            SetRecordStatus("unlock")
            AddorEdit = "Edit"
            Select Case Role_Id
                Case 1
                    SlcMultiCombo_SelectCustomer.Focus()


                Case 2
                    Txt_RO_No.Focus()

            End Select
        End If
    End Sub
    Private Sub Tb_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Delete.Click
        Delete_contract()
    End Sub
    ''' <summary>
    ''' Rights check for 'Delete'. After that, a loaded record and both combos must be filled before
    ''' the user is asked to confirm.
    ''' </summary>
    Private Sub Delete_contract()
        Dim sec As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Delete'))", conn)
        sec.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        Dim RecCount As Integer = sec.ExecuteScalar
        If RecCount = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If Txt_Id.Text = "" Then
            Exit Sub
        End If
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then
            Exit Sub
        End If

        Dim result As Integer = MessageBox.Show("Are you Sure ?", "DORNEMEX Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = DialogResult.Yes Then
            ' Deletes the master row and then its repairorder_d rows, which are linked through
            ' repairorderM_id, both keyed by the numeric value of Txt_Id.
            ExecuteQuery("delete from repairorder   where repairorder_Id =" & Val(Txt_Id.Text))
            ExecuteQuery("delete from repairorder_d where repairorderM_id=" & Val(Txt_Id.Text))
            ' When fileattachment_visible is 1, each file named in repairorder_pic is deleted from
            ' the FTP server at ftpServer_address using the credentials in settings. The
            ' repairorder_pic rows are removed only after every file is gone. If GetResponse
            ' throws, the master and detail rows are already deleted and the pic rows remain.
            If fileattachment_visible = 1 Then
                Dim MyDS_pic As DataSet = MyDataSet("select * from repairorder_pic where repairorder_id=" & Val(Txt_Id.Text), "repairorder_pic")
                If MyDS_pic.Tables(0).Rows.Count > 0 Then
                    For pic = 0 To MyDS_pic.Tables(0).Rows.Count - 1
                        Dim request As FtpWebRequest = WebRequest.Create(ftpServer_address & MyDS_pic.Tables(0).Rows(pic)("pic_filename"))
                        request.Credentials = New NetworkCredential(My.Settings.RepairOrderFtp_User, My.Settings.RepairOrderFtp_Password)
                        request.Method = WebRequestMethods.Ftp.DeleteFile
                        Dim response As FtpWebResponse = request.GetResponse()
                        response.Close()
                    Next
                    ExecuteQuery("delete from repairorder_pic where repairorder_id=" & Val(Txt_Id.Text))
                End If
            End If

            MessageBox.Show("Deleted successfully", "DORNEMEX Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Dim ee As New EventArgs
            ' Reloads the list, then calls Fill_All with id 0 and the stored RowPosition to show a
            ' record from the refreshed list.
            Tb_Refresh_Click(Me, ee)
            Fill_All(0, RowPosition, 0)
        Else
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Drops a pending add or edit: reloads the list, clears AddorEdit, refills the record whose id
    ''' is in Txt_Id, and returns to the browsing state.
    ''' </summary>
    Private Sub revert_contract()
        Dim ee As New EventArgs
        Tb_Refresh_Click(Me, ee)
        AddorEdit = ""
        Fill_All(Val(Txt_Id.Text), 0, 0)
        SetRecordStatus("lock")
    End Sub
    Public Sub SetupDetailGrids()
        '=========== setup grid_sourcing
        With Grd_RepairSourcing
            ' Setting ColumnCount to 0 drops existing columns, so a repeated call rebuilds the
            ' grid instead of adding duplicate columns.
            .ColumnCount = 0
            .RowHeadersVisible = False


            ' d_id, repairer_id and seq_id are created hidden; only Repairer, Detail and Cost are
            ' shown.
            CreateTextBoxCol(Grd_RepairSourcing, "d_id", False, 0)

            CreateTextBoxCol(Grd_RepairSourcing, "repairer_id", False, 0)

            CreateTextBoxCol(Grd_RepairSourcing, "Repairer", True, 0)

            CreateTextBoxCol(Grd_RepairSourcing, "Detail", True, 0)

            CreateTextBoxCol(Grd_RepairSourcing, "Cost", True, 0)


            CreateTextBoxCol(Grd_RepairSourcing, "seq_id", False, 0)

            .RowCount = 0

            .Font = New Font("Segoe UI", 10, FontStyle.Regular)
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            ' Turns off sorting on every column, so clicking a header never reorders the rows.
            For Each dgvCol As DataGridViewColumn In .Columns

                dgvCol.SortMode = DataGridViewColumnSortMode.NotSortable
                Application.DoEvents()
            Next
            Set_GridColumnAutoSizeMode(Grd_RepairSourcing)

        End With

    End Sub
End Class
