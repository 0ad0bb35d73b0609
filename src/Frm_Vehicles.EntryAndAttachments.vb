' Lists, browses, adds, edits and deletes vehicle rows for the selected company and fiscal year
' and the voucher type held in Me.Tag, and keeps each vehicle's attached files on an FTP server,
' with their names stored in vehicle_pic. On Shown the form checks the Open right, fills both
' combos, loads the setup row (which also sets ftpServer_address) and fills ds_saletax. Fill_All
' then shows one row of that dataset's DefaultView at RowPosition, and the navigation buttons move
' RowPosition. Fields pairs each vehicle column with its control, so blanking, filling, locking
' and saving all walk the same list. Tb_Add_Click and Tb_Edit_Click set AddorEdit, which
' Tb_Save_Click reads to choose between insert and update.
Imports MySql.Data.MySqlClient
Imports System.Net

Partial Public Class Frm_Vehicles
    Inherits Form

    ''' <summary>
    ''' Looks up a rights row for the logged-in user name, the given access type name and the
    ''' voucher type in Me.Tag. A result that converts to 0 counts as no right and shows a message,
    ''' so callers only need to exit on False.
    ''' </summary>
    Private Function HasRight(ByVal AccessType As String) As Boolean
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name=@accesstype_name))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        cmd.Parameters.AddWithValue("@accesstype_name", AccessType)
        If MyConvertToDecimal(cmd.ExecuteScalar) = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Places the form at the top left of the MDI parent and sizes it to the parent's display area
    ''' less 7 pixels each way, as soon as the handle exists.
    ''' </summary>
    Private Sub Frm_HandleCreated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.HandleCreated
        Me.Left = 0
        Me.Top = 0
        Me.Width = mdiMain.DisplayRectangle.Width - 7
        Me.Height = mdiMain.DisplayRectangle.Height - 7
    End Sub

    Private Sub Frm_Vehicles_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        If Not Me.Created Then Exit Sub
        ' Lets the form paint before the rights query and any message box run.
        Application.DoEvents()
        ' Without the Open right the form disposes itself before any data is loaded.
        If Not HasRight("Open") Then
            Me.Dispose()
            Exit Sub
        End If
        Log(Me.Tag, "OPEN", "")
        Lbl_FormCaption.Text = Me.Text
        If mdiMain.TableLayoutPanel1.Visible Then Cmd_ShowMenu.Text = "Hide &Menu" Else Cmd_ShowMenu.Text = "Show &Menu"
        ' Both combos must be filled and selected before Setup_VoucherType, Tb_Refresh_Click and
        ' Blank_All run, because each of them exits unless both SelectedValues are numeric.
        fill_fiscalyear()
        ' When bounded, the fiscal year is fixed to FiscalYear_id and the combo is disabled;
        ' otherwise Global_FiscalYearId is only the starting choice.
        If FiscalYear_Bounded = 1 Then
            Cmb_FiscalYear.Enabled = False
            ShowComboText(Cmb_FiscalYear, FiscalYear_id)
        Else
            ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        End If
        fill_Companies()
        If Company_Bounded = 1 Then
            Cmb_Company.Enabled = False
            ShowComboText(Cmb_Company, Company_Id)
        Else
            ShowComboText(Cmb_Company, Global_CompanyId)
        End If
        Setup_VoucherType()
        SetupAttachmentGrid(Grd_Attachment)
        ' The form opens with the data loaded but no record shown, and with the view buttons
        ' active.
        Tb_Refresh_Click(Me, e)
        Blank_All()
        SetRecordStatus("lock")
    End Sub

    ''' <summary>
    ''' Without the Setup right the Setup tab is removed. With it, every column of vouchertype_veh,
    ''' listed by DESCRIBE, becomes a grid row holding its value from the settings row for this
    ''' company, year and voucher type, or blank when that row is missing.
    ''' </summary>
    Private Sub Setup_VoucherType()
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim dsSettings As DataSet = MyDataSet("select * from vouchertype_veh where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Me.Tag, "vouchertype_veh")
        If MyConvertToDecimal(cmd.ExecuteScalar) = 0 Then
            Tab_Main.TabPages.Remove(Tab_Setup)
        Else
            Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Grd_Setup, "Value", True, 0)
            Dim dsFields As DataSet = MyDataSet("DESCRIBE  vouchertype_veh", "vouchertype_veh")
            For c As Integer = 0 To dsFields.Tables(0).Rows.Count - 1
                Dim Vl As String = ""
                ' Only the first settings row supplies values.
                If dsSettings.Tables(0).Rows.Count > 0 Then Vl = dsSettings.Tables(0).Rows(0).Item(dsFields.Tables(0).Rows(c)("Field"))
                Grd_Setup.Rows.Add(dsFields.Tables(0).Rows(c)("Field"), Vl)
            Next
            Call Set_GridColumnAutoSizeMode(Grd_Setup)
            Grd_Setup.RowHeadersVisible = False
        End If
        ' Every settings row overwrites ftpServer_address, so the last one wins; with no row it
        ' keeps its earlier value. All attachment paths are built on it.
        For i = 0 To dsSettings.Tables(0).Rows.Count - 1
            With dsSettings.Tables(0).Rows(i)
                ftpServer_address = .Item("ftpServer_address")
            End With
        Next
    End Sub

    Private Sub tb_Close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tb_Close.Click
        ' When this form and one other are the only open forms, the side menu is restored
        ' (230-pixel padding, panel shown) before this form closes.
        If My.Application.OpenForms.Count = 2 Then
            Dim p As New Padding
            p.Left = 230
            mdiMain.Padding = p
            mdiMain.Panel1.Visible = True
        End If
        Log(Me.Tag, "CLOSE", "")
        Me.Dispose()
    End Sub

    Private Sub Cmd_ShowMenu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_ShowMenu.Click
        ' Menu state is read from TableLayoutPanel1: showing it gives a 230-pixel left padding for
        ' the menu, and hiding it sets the padding to 0 so the form gets the full width.
        Dim p As New Padding
        If mdiMain.TableLayoutPanel1.Visible = False Then
            p.Left = 230
            mdiMain.Padding = p
            mdiMain.Panel1.Visible = True
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            p.Left = 0
            mdiMain.Padding = p
            mdiMain.Panel1.Visible = False
            Cmd_ShowMenu.Text = "Show &Menu"
        End If
    End Sub

    ' Columns of vehicle and the boxes that hold them.
    Private ReadOnly Property Fields As Object()()
        Get
            ' Each entry is {column name, control}. The name serves as the vehicle column, the SQL
            ' parameter name and the row key in Fill_All, so it must match the column exactly. A
            ' new array is built on each read.
            Return New Object()() {
                New Object() {"Reg", Txt_Reg}, New Object() {"Make", Txt_Make}, New Object() {"Model", Txt_Model},
                New Object() {"Category", Cmb_Category}, New Object() {"Chassis", Txt_Chassis}, New Object() {"Engine", Txt_Engine},
                New Object() {"Engine_Capacity", Txt_Engine_Capacity}, New Object() {"Cylinders", Txt_Cylinders}, New Object() {"HorsePower", Txt_HorsePower},
                New Object() {"Tyres", Txt_Tyres}, New Object() {"Registered_In", Txt_Registered_In}, New Object() {"Loading_Capacity", Txt_Loading_Capacity},
                New Object() {"Reg_Book_Stat", Txt_Reg_Book_Stat}, New Object() {"Ownership_Name", Txt_Ownership_Name}, New Object() {"Ownership_Address", Txt_Ownership_Address}}
        End Get
    End Property

    ''' <summary>
    ''' Clears both ids, every field control and the attachment grid. It does nothing while either
    ''' combo lacks a numeric selection.
    ''' </summary>
    Public Sub Blank_All()
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        Txt_Id.Text = ""
        Txt_DisplayId.Text = ""
        For Each Fld In Fields
            CType(Fld(1), Control).Text = ""
        Next
        Grd_Attachment.RowCount = 0
    End Sub

    ''' <summary>
    ''' Picks the record by filtering the view on Vehicle_Id if it is positive, else on Display_Id,
    ''' else with no filter, then shows the RowPosition-th row. For example, Fill_All(57, 0, 0)
    ''' shows the only row whose Vehicle_Id is 57, while Fill_All(0, 3, 0) shows the fourth row in
    ''' Display_Id order.
    ''' </summary>
    Private Sub Fill_All(ByVal Vehicle_Id As Integer, ByVal RowPosition As Integer, ByVal Display_Id As Integer)
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        If Not HasRight("Search") Then Exit Sub
        If Vehicle_Id > 0 Then
            ' The filter stays on the view after return, so later navigation counts only the
            ' filtered rows until a call with both ids 0 clears it.
            ds_saletax.Tables(0).DefaultView.RowFilter = "Vehicle_Id=" & Vehicle_Id
        ElseIf Display_Id > 0 Then
            ds_saletax.Tables(0).DefaultView.RowFilter = "Display_Id=" & Display_Id
        Else
            ds_saletax.Tables(0).DefaultView.RowFilter = ""
        End If
        ' An empty view or an out-of-range position blanks the form instead of failing.
        If ds_saletax.Tables(0).DefaultView.Count = 0 Or RowPosition < 0 Or RowPosition > ds_saletax.Tables(0).DefaultView.Count - 1 Then
            Blank_All()
            Exit Sub
        End If
        With ds_saletax.Tables(0).DefaultView(RowPosition)
            RecordOwner_UserId = .Item("Owner_Id")
            Txt_Id.Text = .Item("Vehicle_Id")
            Txt_DisplayId.Text = .Item("Display_Id")
            For Each Fld In Fields
                CType(Fld(1), Control).Text = .Item(Fld(0))
            Next
        End With
        Grd_Attachment.RowCount = 0
        ' Attachments are reloaded in vehiclepic_id order, in the three-column order
        ' SetupAttachmentGrid creates.
        Dim pics As DataSet = MyDataSet("select * from vehicle_pic where vehicle_id=" & MyConvertToDecimal(Txt_Id.Text) & " order by vehiclepic_id", "vehicle_pic")
        For i = 0 To pics.Tables(0).Rows.Count - 1
            Grd_Attachment.Rows.Add(pics.Tables(0).Rows(i).Item("vehiclepic_id"), pics.Tables(0).Rows(i).Item("pic_filename"), pics.Tables(0).Rows(i).Item("original_filename"))
        Next
        SetRecordStatus("lock")
    End Sub

    ''' <summary>
    ''' Accepts only "lock" or "unlock"; any other string changes nothing. The two id boxes are
    ''' always locked because their values come from NextAvailableID.
    ''' </summary>
    Private Sub SetRecordStatus(ByVal Status As String)
        Dim Editable As Boolean
        Select Case Status
            Case "lock" : Editable = False
            Case "unlock" : Editable = True
            Case Else : Exit Sub
        End Select
        LockTextbox(Txt_Id)
        LockTextbox(Txt_DisplayId)
        For Each Fld In Fields
            If TypeOf Fld(1) Is ComboBox Then
                CType(Fld(1), ComboBox).Enabled = Editable
            ElseIf Editable Then
                UnLockTextbox(Fld(1))
            Else
                LockTextbox(Fld(1))
            End If
        Next
        ' The attachment toolbar shows only while locked and with a positive id, so files are
        ' attached only to a vehicle that is displayed and not being edited.
        Tb_AddDeleteDownloadAttachment.Visible = Not Editable And MyConvertToDecimal(Txt_Id.Text) > 0
        ' The view buttons and the Revert/Save pair are never visible together, and
        ' Grd_Results_DoubleClick uses Tb_Revert.Visible to tell that an edit is open.
        Tb_Add.Visible = Not Editable : Tb_Delete.Visible = Not Editable : Tb_Edit.Visible = Not Editable : Tb_find.Visible = Not Editable
        Tb_Revert.Visible = Editable : Tb_Save.Visible = Editable
        Tb_Navigation.Visible = Not Editable
    End Sub

    ''' <summary>
    ''' Rows are added in the order id, stored name, original name, and the attachment handlers read
    ''' cells by these column names, so renaming a column breaks them.
    ''' </summary>
    Public Sub SetupAttachmentGrid(ByVal Grd As DataGridView)
        With Grd
            .ColumnCount = 0
            .RowCount = 0
            .RowHeadersVisible = False
        End With
        CreateTextBoxCol(Grd, "vehiclepic_id", False, 0)
        CreateTextBoxCol(Grd, "pic_filename", False, 0)
        CreateTextBoxCol(Grd, "File Name(s)", True, 0)
    End Sub

    Private Sub Tb_Refresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Refresh.Click
        ' Reloads the vehicle rows for the chosen voucher type, fiscal year and company, ordered
        ' by Display_Id, which is the order RowPosition indexes.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' Shows the navigation buttons again, since changing a combo hides them until the rows are
        ' reloaded.
        Move_First.Visible = True : Move_Last.Visible = True : Move_Next.Visible = True : Move_Previous.Visible = True
        sqlCmd_saletax = New MySqlCommand("SELECT vehicle.* FROM vehicle WHERE vehicle.vouchertype_id=@vouchertype_id and vehicle.fiscalyear_id=@fiscalyear_id and vehicle.company_id=@company_id order by vehicle.Display_Id", conn)
        sqlCmd_saletax.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sqlCmd_saletax.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        sqlCmd_saletax.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        da_saletax.SelectCommand = sqlCmd_saletax
        ' Reset drops the old table and its schema, so Tables(0) is always the freshly filled
        ' vehicle table.
        ds_saletax.Reset()
        da_saletax.Fill(ds_saletax, "vehicle")
        Txt_StandingCount.Text = ds_saletax.Tables(0).Rows.Count
    End Sub

    Private Sub Tb_Add_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Add.Click
        If Not HasRight("Add") Then Exit Sub
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then Exit Sub
        Tab_Main.SelectedTab = Tab_Entry
        Blank_All()
        SetRecordStatus("unlock")
        ' These ids are only shown here; Tb_Save_Click fetches both again when it inserts.
        ' Display_id is numbered within one fiscal year, company and voucher type.
        Txt_Id.Text = NextAvailableID("vehicle", "Vehicle_Id", "")
        Txt_DisplayId.Text = NextAvailableID("vehicle", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
        AddorEdit = "Add"
        Txt_Reg.Focus()
    End Sub

    Private Sub Tb_Edit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Edit.Click
        If Not HasRight("Edit") Then Exit Sub
        If Txt_Id.Text = "" Then Exit Sub
        SetRecordStatus("unlock")
        AddorEdit = "Edit"
        Txt_Reg.Focus()
    End Sub

    Private Sub Tb_Save_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Save.Click
        If Txt_Id.Text = "" Then Exit Sub
        If Txt_Reg.Text = "" Then
            MsgBox("Invalid Data", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim cmd As New MySqlCommand("", conn)
        ' Builds one SET list, such as "...,Owner_Id=@Owner_Id,Reg=@Reg,Make=@Make,...", that
        ' serves both the MySQL INSERT ... SET and the UPDATE. Owner_Id becomes the current user
        ' on every save, edits included.
        Dim SetList As String = "vouchertype_id=@vouchertype_id,fiscalyear_id=@fiscalyear_id,company_id=@company_id,Owner_Id=@Owner_Id"
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        cmd.Parameters.AddWithValue("@Owner_Id", CurrentUser_Id)
        For Each Fld In Fields
            SetList &= "," & Fld(0) & "=@" & Fld(0)
            cmd.Parameters.AddWithValue("@" & Fld(0), CType(Fld(1), Control).Text)
        Next
        Select Case AddorEdit
            Case "Add"
                ' The ids are fetched again at save time and replace the values shown since
                ' Tb_Add_Click.
                Txt_Id.Text = NextAvailableID("vehicle", "Vehicle_Id", "")
                Txt_DisplayId.Text = NextAvailableID("vehicle", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
                cmd.Parameters.AddWithValue("@Vehicle_Id", MyConvertToDecimal(Txt_Id.Text))
                cmd.Parameters.AddWithValue("@display_id", MyConvertToDecimal(Txt_DisplayId.Text))
                cmd.CommandText = "insert into vehicle set Vehicle_Id=@Vehicle_Id,display_id=@display_id," & SetList
            Case "Edit"
                cmd.Parameters.AddWithValue("@Vehicle_Id", MyConvertToDecimal(Txt_Id.Text))
                cmd.CommandText = "update vehicle set " & SetList & " where Vehicle_Id=@Vehicle_Id"
            ' An empty AddorEdit means nothing is pending, so nothing is written.
            Case Else
                Exit Sub
        End Select
        cmd.ExecuteNonQuery()
        Log(Me.Tag, AddorEdit.ToUpper, Txt_DisplayId.Text)
        AddorEdit = ""
        ' Reloads the rows, then shows the saved vehicle by its id, locked.
        Tb_Refresh_Click(Me, e)
        Fill_All(MyConvertToDecimal(Txt_Id.Text), 0, 0)
    End Sub

    Private Sub Tb_Revert_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Revert.Click
        ' After an Add that was never saved, no row has the shown id, so Fill_All blanks the form.
        ' The explicit lock covers the cases where Fill_All exits early on the combo check or a
        ' missing Search right.
        Tb_Refresh_Click(Me, e)
        AddorEdit = ""
        Fill_All(MyConvertToDecimal(Txt_Id.Text), 0, 0)
        SetRecordStatus("lock")
    End Sub

    Private Sub Tb_Delete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Delete.Click
        If Not HasRight("Delete") Then Exit Sub
        If Txt_Id.Text = "" Then Exit Sub
        If MessageBox.Show("Are you Sure ?", mdiMain.Lbl_AppName.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        ' Deletes the vehicle, then its vehicle_pic rows, reusing the same @Vehicle_Id parameter.
        Dim cmd As New MySqlCommand("delete from vehicle where Vehicle_Id=@Vehicle_Id", conn)
        cmd.Parameters.AddWithValue("@Vehicle_Id", MyConvertToDecimal(Txt_Id.Text))
        cmd.ExecuteNonQuery()
        cmd.CommandText = "delete from vehicle_pic where vehicle_id=@Vehicle_Id"
        cmd.ExecuteNonQuery()
        Log(Me.Tag, "DELETE", Txt_DisplayId.Text)
        MessageBox.Show("Deleted successfully", mdiMain.Lbl_AppName.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Tb_Refresh_Click(Me, e)
        ' Shows whichever record now sits at the same position, or blanks the form when the
        ' deleted record was the last one.
        Fill_All(0, RowPosition, 0)
    End Sub

    Private Sub Move_First_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Move_First.Click
        ' Every navigation button counts against DefaultView, which may still carry the filter
        ' from the last Fill_All.
        RowPosition = 0
        Fill_All(0, RowPosition, 0)
    End Sub

    Private Sub Move_Previous_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Move_Previous.Click
        RowPosition = RowPosition - 1
        ' The position is held at 0 and nothing is reloaded.
        If RowPosition < 0 Then
            MsgBox("No previous records found", MsgBoxStyle.OkOnly, "DORNEMEX Accounting")
            RowPosition = 0
        Else
            Fill_All(0, RowPosition, 0)
        End If
    End Sub

    Private Sub Move_Next_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Move_Next.Click
        RowPosition = RowPosition + 1
        ' The position is held at the last index and nothing is reloaded.
        If RowPosition > ds_saletax.Tables(0).DefaultView.Count - 1 Then
            MsgBox("Records finished", MsgBoxStyle.OkOnly, "DORNEMEX Accounting")
            RowPosition = ds_saletax.Tables(0).DefaultView.Count - 1
        Else
            Fill_All(0, RowPosition, 0)
        End If
    End Sub

    Private Sub Move_Last_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Move_Last.Click
        ' With an empty view this gives -1, and Fill_All then blanks the form.
        RowPosition = ds_saletax.Tables(0).DefaultView.Count - 1
        Fill_All(0, RowPosition, 0)
    End Sub

    Private Sub Cmb_Fiscalyear_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles Cmb_FiscalYear.DropDown
        ' Each combo is refilled every time it drops down, so newly added years and companies
        ' appear without reopening the form.
        fill_fiscalyear()
    End Sub
    Private Sub fill_fiscalyear()
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub
    Private Sub Cmb_Company_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles Cmb_Company.DropDown
        fill_Companies()
    End Sub
    Private Sub fill_Companies()
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub
    ''' <summary>
    ''' One handler serves both combos. Because ds_saletax still holds the previous selection's
    ''' rows, navigation stays hidden until Refresh reloads them.
    ''' </summary>
    Private Sub Cmb_Company_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Cmb_FiscalYear.SelectedIndexChanged, Cmb_Company.SelectedIndexChanged
        Blank_All()
        Move_First.Visible = False
        Move_Last.Visible = False
        Move_Next.Visible = False
        Move_Previous.Visible = False
    End Sub

    Private Sub Tb_find_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_find.Click
        If Not HasRight("Search") Then Exit Sub
        Log(Me.Tag, "FIND", "")
        ' The entry is read as a Display_Id. A result of 0 does nothing; any other value shows the
        ' first matching row.
        Dim Id As Integer = Convert.ToInt32(MyConvertToDecimal(InputBox("Enter " & Lbl_FormCaption.Text & " to find", "")))
        If Not Id = 0 Then Fill_All(0, 0, Id)
    End Sub

    Private Sub Cmd_ShowResults_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_ShowResults.Click
        If Not HasRight("Search") Then Exit Sub
        ' The name condition is added only when the text is non-empty. It matches the text
        ' anywhere in Reg, Make or Ownership_Name, because the value is wrapped in %. Vehicle_Id
        ' is fetched but hidden so the double-click can open the row.
        Cmd_Results = New MySqlCommand("SELECT vehicle.Vehicle_Id, vehicle.Display_Id as Id, vehicle.Reg as 'Registration No.', vehicle.Make, vehicle.Model, vehicle.Category, vehicle.Chassis, vehicle.Engine, vehicle.Loading_Capacity as 'Loading Capacity', vehicle.Ownership_Name as 'Owner' " &
                                       "FROM vehicle WHERE vehicle.vouchertype_id=@vouchertype_id and vehicle.fiscalyear_id=@fiscalyear_id and vehicle.company_id=@company_id" &
                                       IIf(Txt_NameFind.Text = "", "", " and (vehicle.Reg like @NameFind or vehicle.Make like @NameFind or vehicle.Ownership_Name like @NameFind)") & " order by vehicle.Display_Id", conn)
        Cmd_Results.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        Cmd_Results.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        Cmd_Results.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        Cmd_Results.Parameters.AddWithValue("@NameFind", "%" & Txt_NameFind.Text & "%")
        da_Results.SelectCommand = Cmd_Results
        ds_Results.Reset()
        da_Results.Fill(ds_Results, "vehicle")
        ' Clearing DataSource first makes the grid rebuild its columns for the new table.
        Grd_Results.DataSource = Nothing
        Grd_Results.DataSource = ds_Results.Tables(0)
        Grd_Results.RowHeadersVisible = False
        Grd_Results.Columns("Vehicle_Id").Visible = False
        Call Set_GridColumnAutoSizeMode(Grd_Results)
    End Sub

    Private Sub Grd_Results_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles Grd_Results.DoubleClick
        ' Refuses to open another record while an add or edit is unsaved.
        If Tb_Revert.Visible = True Then
            MsgBox("Cannot open the selected entry" & vbCrLf & "An entry is already open", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Grd_Results.CurrentCellAddress.Y < 0 Then Exit Sub
        Tab_Main.SelectedTab = Tab_Entry
        Fill_All(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Vehicle_Id").Value, 0, 0)
        ' Clears the Vehicle_Id filter left by Fill_All, so navigation again covers all rows.
        ds_saletax.Tables(0).DefaultView.RowFilter = ""
    End Sub

    Private Sub Grd_Results_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Grd_Results.KeyPress
        ' Enter in the results grid opens the record, like a double-click.
        If e.KeyChar = Chr(13) Then Grd_Results_DoubleClick(sender, e)
    End Sub

    Private Sub Tb_AddAttachment_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_AddAttachment.Click
        Dim file As New OpenFileDialog
        file.ShowDialog()
        If file.FileName = "" Then Exit Sub
        Dim fInfo As New IO.FileInfo(file.FileName)
        ' Files larger than 1,048,576 bytes (1 MB) are refused.
        If fInfo.Length > 1048576 Then
            MsgBox("Please select a file less than 1 MB", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The stored name is the user id, a timestamp to the millisecond and the original
        ' extension, in the form 5_yyyy-MM-dd-HH-mm-ss-fff.pdf. The original name is kept only in
        ' the database.
        Dim newFileName As String = CurrentUser_Id & "_" & Now.ToString("yyyy-MM-dd-HH-mm-ss-fff") & fInfo.Extension
        Dim request As FtpWebRequest = DirectCast(WebRequest.Create(ftpServer_address & newFileName), FtpWebRequest)
        request.Credentials = New NetworkCredential(My.Settings.AttachmentsFtp_User, My.Settings.AttachmentsFtp_Password)
        request.Method = WebRequestMethods.Ftp.UploadFile
        Dim fileContents As Byte() = IO.File.ReadAllBytes(file.FileName)
        ' The upload finishes before the database row is inserted; the new row is linked to the
        ' vehicle shown in Txt_Id.
        Using requestStream As IO.Stream = request.GetRequestStream
            requestStream.Write(fileContents, 0, fileContents.Length)
        End Using
        Dim NewId As Long = NextAvailableID("vehicle_pic", "vehiclepic_id", "")
        Dim cmd As New MySqlCommand("insert into vehicle_pic (vehiclepic_id,vehicle_id,pic_filename,original_filename) values (@id,@vehicle_id,@pic_filename,@original_filename)", conn)
        cmd.Parameters.AddWithValue("@id", NewId)
        cmd.Parameters.AddWithValue("@vehicle_id", MyConvertToDecimal(Txt_Id.Text))
        cmd.Parameters.AddWithValue("@pic_filename", newFileName)
        cmd.Parameters.AddWithValue("@original_filename", fInfo.Name)
        cmd.ExecuteNonQuery()
        ' The grid row is added directly instead of being reloaded from the database.
        Grd_Attachment.Rows.Add(NewId, newFileName, fInfo.Name)
        MsgBox("Attached Successfully", MsgBoxStyle.Information)
    End Sub

    Private Sub Tb_DeleteAttachment_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_DeleteAttachment.Click
        If Grd_Attachment.CurrentCellAddress.Y < 0 Then Exit Sub
        ' The remote file is addressed by its stored name under ftpServer_address.
        Dim reqFTP As FtpWebRequest = DirectCast(FtpWebRequest.Create(ftpServer_address & Grd_Attachment.Rows(Grd_Attachment.CurrentCellAddress.Y).Cells("pic_filename").Value), FtpWebRequest)
        reqFTP.Credentials = New NetworkCredential(My.Settings.AttachmentsFtp_User, My.Settings.AttachmentsFtp_Password)
        reqFTP.Method = WebRequestMethods.Ftp.DeleteFile
        ' GetResponse sends the delete and throws on an FTP error, which happens before the
        ' database row and grid row are removed.
        Dim ftpResponse = DirectCast(reqFTP.GetResponse(), FtpWebResponse)
        Dim cmd As New MySqlCommand("delete from vehicle_pic where vehiclepic_id=@id", conn)
        cmd.Parameters.AddWithValue("@id", Grd_Attachment.Rows(Grd_Attachment.CurrentCellAddress.Y).Cells("vehiclepic_id").Value)
        cmd.ExecuteNonQuery()
        Grd_Attachment.Rows.Remove(Grd_Attachment.CurrentRow)
        ftpResponse.Close()
        MsgBox("Deleted Successfully", MsgBoxStyle.Information)
    End Sub

    Private Sub Tb_DownloadAttachment_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_DownloadAttachment.Click
        If Grd_Attachment.CurrentCellAddress.Y < 0 Then Exit Sub
        Dim wc As New Net.WebClient()
        wc.Credentials = New NetworkCredential(My.Settings.AttachmentsFtp_User, My.Settings.AttachmentsFtp_Password)
        Dim saveit As New SaveFileDialog
        ' The save dialog suggests the original file name, while the download uses the stored
        ' name.
        saveit.FileName = Grd_Attachment.Rows(Grd_Attachment.CurrentCellAddress.Y).Cells("File Name(s)").Value
        saveit.ShowDialog()
        If saveit.FileName = "" Then Exit Sub
        wc.DownloadFile(ftpServer_address & Grd_Attachment.Rows(Grd_Attachment.CurrentCellAddress.Y).Cells("pic_filename").Value, saveit.FileName)
        MsgBox("Downloaded Successfully", MsgBoxStyle.Information)
    End Sub

    ' Enter moves to the next field (the screen previews the keys).
    Private Sub Frm_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        ' Grids are left out so Enter keeps its own meaning there, such as opening a record in the
        ' results grid.
        If e.KeyChar = Chr(Keys.Enter) And Not TypeOf Me.ActiveControl Is DataGridView And Not Me.ActiveControl Is Nothing Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.Handled = True
        End If
    End Sub

    Private Sub Tab_List_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tab_List.Click
        ' Without the Search right the user is sent back to the entry tab.
        If Not HasRight("Search") Then Tab_Main.SelectedTab = Tab_Entry
    End Sub

    Private Sub Grd_Setup_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles Grd_Setup.DoubleClick
        If Grd_Setup.CurrentCellAddress.Y < 0 Then Exit Sub
        ' The prompt shows the parameter name and the default is its current value. An empty
        ' reply, whether from a cancel or a cleared box, compares equal to Nothing and changes
        ' nothing.
        Dim obj As String = InputBox(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value, "Edit Setup", Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value)
        If obj <> Nothing Then
            Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = obj
            ' The column name comes from the grid and is backtick-quoted with inner backticks
            ' doubled. Only the settings row for the current company, year and voucher type is
            ' updated.
            Dim ObjCmd As New MySqlCommand("update vouchertype_veh set `" & CStr(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value).Replace("`", "``") & "`=@Value where company_id=@company_id and fiscalyear_id=@fiscalyear_id and vouchertype_id=@vouchertype_id", conn)
            ObjCmd.Parameters.AddWithValue("@Value", obj)
            ObjCmd.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
            ObjCmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
            ObjCmd.Parameters.AddWithValue("@vouchertype_id", CStr(Me.Tag))
            ObjCmd.ExecuteNonQuery()
        End If
    End Sub

    ' The move and resize buttons sit above their panel: a drag moves the panel (with both its
    ' buttons), or widens and lengthens it, by how far the mouse has travelled.
    Private Sub Cmd_MoveFlpMaster_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Cmd_MoveFlpMaster.MouseDown, Cmd_ResizeFlpMaster.MouseDown, Cmd_MovePanelDetail.MouseDown, Cmd_ResizeDetailPanel.MouseDown
        ' The start point is taken in the pressed button's own coordinates.
        dragging = True
        beginX = e.X
        beginY = e.Y
    End Sub

    Private Sub Cmd_MoveFlpMaster_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Cmd_MoveFlpMaster.MouseUp, Cmd_ResizeFlpMaster.MouseUp, Cmd_MovePanelDetail.MouseUp, Cmd_ResizeDetailPanel.MouseUp
        dragging = False
    End Sub

    Private Sub Cmd_MovePanel_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Cmd_MoveFlpMaster.MouseMove, Cmd_MovePanelDetail.MouseMove
        If Not dragging Then Exit Sub
        Dim Group As Control() = If(sender Is Cmd_MoveFlpMaster, New Control() {Cmd_MoveFlpMaster, Cmd_ResizeFlpMaster, Flp_Master}, New Control() {Cmd_MovePanelDetail, Cmd_ResizeDetailPanel, Tab_Detail})
        For Each C As Control In Group
            ' Each control in the group moves by the mouse offset. Because the button moves too,
            ' each MouseMove applies only the movement since the last one.
            C.Location = New Point(C.Left + e.X - beginX, C.Top + e.Y - beginY)
        Next
        Me.Refresh()
    End Sub

    Private Sub Cmd_ResizePanel_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Cmd_ResizeFlpMaster.MouseMove, Cmd_ResizeDetailPanel.MouseMove
        If Not dragging Then Exit Sub
        Dim Panel As Control = If(sender Is Cmd_ResizeFlpMaster, CType(Flp_Master, Control), Tab_Detail)
        ' The button moves by the same offset while the panel grows by it, so the button stays at
        ' the panel's corner; a negative offset shrinks the panel.
        sender.Location = New Point(sender.Left + e.X - beginX, sender.Top + e.Y - beginY)
        Panel.Size = New Size(Panel.Width + e.X - beginX, Panel.Height + e.Y - beginY)
        Me.Refresh()
    End Sub
End Class
