' Keeps vehicle tank calibration records for the voucher type in the form's Tag, the chosen fiscal
' year and the chosen company, with file attachments stored on an FTP server. Shown checks the
' 'Open' right, fills the fiscal year and company combos (fixed when the user is bounded to one),
' reads the screen's settings, loads every matching record into ds_saletax and shows a blank,
' locked entry. Fill_All filters ds_saletax's default view and copies one row and its attachment
' list onto the fields. Add, revert, find and the results grid all lead either into Fill_All or
' into Blank_All. HasRight guards each action against the rights table, and SetRecordStatus
' switches between locked and editing.
Imports MySql.Data.MySqlClient
Imports System.Net

Partial Public Class Frm_Veh_CalibrationChart
    Inherits Form

    ''' <summary>
    ''' Looks up a rights row for this module, the signed-in user name and the named access type. A
    ''' result that converts to 0 shows the message here and returns False, so callers only need to
    ''' exit.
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

    Private Sub Frm_HandleCreated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.HandleCreated
        Me.Left = 0
        Me.Top = 0
        ' The form sits at the top-left and fills the main window's display area less 7 pixels
        ' each way; a 1200 by 800 area gives a 1193 by 793 form.
        Me.Width = mdiMain.DisplayRectangle.Width - 7
        Me.Height = mdiMain.DisplayRectangle.Height - 7
    End Sub

    Private Sub Frm_Veh_CalibrationChart_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' Shown can arrive after the form was disposed, and then there is nothing to set up.
        ' DoEvents lets pending window messages run before the database work starts.
        If Not Me.Created Then Exit Sub
        Application.DoEvents()
        If Not HasRight("Open") Then
            Me.Dispose()
            Exit Sub
        End If
        Log(Me.Tag, "OPEN", "")
        Lbl_FormCaption.Text = Me.Text
        If mdiMain.TableLayoutPanel1.Visible Then Cmd_ShowMenu.Text = "Hide &Menu" Else Cmd_ShowMenu.Text = "Show &Menu"
        ' When the user is bounded to a fiscal year, the combo is fixed on that year; otherwise it
        ' starts on the global year. The same rule applies to the company below.
        fill_fiscalyear()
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
        ' Settings, the grid setup and the refresh depend on the combos above holding numeric
        ' values, so they must run after the combos are filled.
        Setup_VoucherType()
        SetupAttachmentGrid(Grd_Attachment)
        Tb_Refresh_Click(Me, e)
        ' Blank_All runs after the refresh, so the data is loaded while the entry itself starts
        ' empty.
        Blank_All()
        SetRecordStatus("lock")
    End Sub

    Private Sub Setup_VoucherType()
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' The 'Setup' right is checked without a message; it only decides whether the setup tab
        ' stays.
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim dsSettings As DataSet = MyDataSet("select * from vouchertype_vehcalibrationchart where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Me.Tag, "vouchertype_vehcalibrationchart")
        If MyConvertToDecimal(cmd.ExecuteScalar) = 0 Then
            Tab_Main.TabPages.Remove(Tab_Setup)
        Else
            ' The setup grid's columns are cleared first, so running this again does not add a
            ' second pair of columns.
            Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Grd_Setup, "Value", True, 0)
            ' DESCRIBE returns one row per column of the settings table, with the column name in
            ' "Field". Each column becomes a grid row holding that name and the value from the
            ' first settings row, or "" when there is none. For example, the ftpServer_address
            ' column becomes the row ("ftpServer_address", its stored address).
            Dim dsFields As DataSet = MyDataSet("DESCRIBE  vouchertype_vehcalibrationchart", "vouchertype_vehcalibrationchart")
            For c As Integer = 0 To dsFields.Tables(0).Rows.Count - 1
                Dim Vl As String = ""
                If dsSettings.Tables(0).Rows.Count > 0 Then Vl = dsSettings.Tables(0).Rows(0).Item(dsFields.Tables(0).Rows(c)("Field"))
                Grd_Setup.Rows.Add(dsFields.Tables(0).Rows(c)("Field"), Vl)
            Next
            Call Set_GridColumnAutoSizeMode(Grd_Setup)
            Grd_Setup.RowHeadersVisible = False
        End If
        ' If several settings rows exist, the last one sets the FTP address and the vehicle
        ' voucher type. With no row, both keep their earlier values.
        For i = 0 To dsSettings.Tables(0).Rows.Count - 1
            With dsSettings.Tables(0).Rows(i)
                ftpServer_address = .Item("ftpServer_address")
                vehicle_vouchertypeid = .Item("vehicle_vouchertypeid")
            End With
        Next
    End Sub

    Private Sub tb_Close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tb_Close.Click
        ' A count of 2 means only this form and one other remain open; the main menu panel is then
        ' shown again with a left padding of 230.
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
        Dim p As New Padding
        ' The state is read from TableLayoutPanel1. Showing sets a 230-pixel left padding and
        ' shows Panel1; hiding sets the padding to zero and hides Panel1.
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

    Private Sub NextAvailableDisplayId()
        ' Display ids are counted within the fiscal year, company and voucher type, while
        ' calibration_Id in Add_saletax is taken from the whole table.
        Txt_DisplayId.Text = NextAvailableID("veh_calibration_chart", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
    End Sub

    ' Closes the dialogs this screen opened (none stays open once a record is saved).
    Private Sub dispose_ChildForm()
        For Each F As Form In Me.OwnedForms
            F.Dispose()
        Next
    End Sub

    Private Sub dispose_ROPanel()
        ' After disposing the first control whose name contains "ROPanel", the loop exits and the
        ' search restarts by recursion, because disposing changes the collection being walked.
        ' With two such panels this gives two disposals and a final pass that finds none.
        For Each C As Control In Flp_Master.Controls
            If InStr(C.Name, "ROPanel") > 0 Then
                C.Dispose()
                dispose_ROPanel()
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Blank_All and SetRecordStatus both walk this list, so a field added here is both cleared and
    ''' locked. Each read builds a new array.
    ''' </summary>
    Private ReadOnly Property EntryBoxes As TextBox()
        Get
            Return {Txt_Calibration_At, Txt_Calibration_Ref, Txt_Security_Sticker_No, txt_Control_No, Txt_PSO_SAP_NO, Txt_Vendor_Code, Txt_PSO_CASH_REC_NO, Txt_GOVT_CERT_NO,
                    Txt_length_of_tank, Txt_diameter_of_tank, Txt_height_of_tank, Txt_calibrated_capacity, Txt_no_of_spring_leaves_f, txt_no_of_spring_leaves_r, Txt_tyre_pressure_f, Txt_tyre_pressure_r}
        End Get
    End Property

    Private ReadOnly Property EntryDates As DateTimePicker()
        Get
            Return {Dt_PSO_CASH_REC_DATE, Dt_GOVT_CERT_DATE, Dt_Calibration_DateTime, Dt_Calibration_ValidUpto}
        End Get
    End Property

    Public Sub Blank_All()
        ' Nothing is cleared until both combos hold numeric values.
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        Txt_Id.Text = ""
        Txt_DisplayId.Text = ""
        SlcMultiCombo_Vehicle.MyId = "" : SlcMultiCombo_Vehicle.MyText = ""
        Cmb_LetterHead.SelectedIndex = -1
        For Each Box In EntryBoxes
            Box.Text = ""
        Next
        For Each Dt In EntryDates
            Dt.Value = Now
        Next
        Grd_Attachment.RowCount = 0
    End Sub

    ''' <summary>
    ''' The filter is chosen in order: calibration id if positive, else display id (compared as
    ''' text), else no filter. RowPosition then picks a row of the filtered view. For example,
    ''' Fill_All(0, 0, 12) filters on Display_Id='12' and shows the first match. An empty view or a
    ''' position out of range blanks the form instead.
    ''' </summary>
    Private Sub Fill_All(ByVal Calibration_Id As Integer, ByVal RowPosition As Integer, ByVal Display_Id As Integer)
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        ' Without the 'Search' right, the message shows and the fields stay as they were.
        If Not HasRight("Search") Then Exit Sub
        If Calibration_Id > 0 Then
            ds_saletax.Tables(0).DefaultView.RowFilter = "calibration_Id=" & Calibration_Id
        ElseIf Display_Id > 0 Then
            ds_saletax.Tables(0).DefaultView.RowFilter = "Display_Id='" & Display_Id & "'"
        Else
            ds_saletax.Tables(0).DefaultView.RowFilter = ""
        End If
        If ds_saletax.Tables(0).DefaultView.Count = 0 Or RowPosition < 0 Or RowPosition > ds_saletax.Tables(0).DefaultView.Count - 1 Then
            Blank_All()
            Exit Sub
        End If
        With ds_saletax.Tables(0).DefaultView(RowPosition)
            RecordOwner_UserId = .Item("Owner_Id")
            Txt_Id.Text = .Item("calibration_Id")
            Txt_DisplayId.Text = .Item("Display_Id")
            SlcMultiCombo_Vehicle.MyId = .Item("Vehicle_Id")
            SlcMultiCombo_Vehicle.MyText = .Item("Vehicle")
            ' The letterhead list is refilled before selecting, so the record's letterhead id can
            ' be found in it.
            Cmb_LetterHead_DropDown(Me, Nothing)
            ShowComboText(Cmb_LetterHead, .Item("LetterHead_Id"))
            Txt_Calibration_At.Text = .Item("Calibration_At")
            Txt_Calibration_Ref.Text = .Item("Calibration_Ref")
            Txt_Security_Sticker_No.Text = .Item("Security_Sticker_No")
            txt_Control_No.Text = .Item("Control_No")
            Txt_PSO_SAP_NO.Text = .Item("PSO_SAP_NO")
            Txt_Vendor_Code.Text = .Item("Vendor_Code")
            Txt_PSO_CASH_REC_NO.Text = .Item("PSO_CASH_REC_NO")
            ' Empty dates in the database are shown as the current date and time.
            Dt_PSO_CASH_REC_DATE.Value = IIf(IsDBNull(.Item("PSO_CASH_REC_DATE")), Now, .Item("PSO_CASH_REC_DATE"))
            Txt_GOVT_CERT_NO.Text = .Item("GOVT_CERT_NO")
            Dt_GOVT_CERT_DATE.Value = IIf(IsDBNull(.Item("GOVT_CERT_DATE")), Now, .Item("GOVT_CERT_DATE"))
            Dt_Calibration_DateTime.Value = IIf(IsDBNull(.Item("Calibration_DateTime")), Now, .Item("Calibration_DateTime"))
            Dt_Calibration_ValidUpto.Value = IIf(IsDBNull(.Item("Calibration_ValidUpto")), Now, .Item("Calibration_ValidUpto"))
            Txt_length_of_tank.Text = .Item("length_of_tank")
            Txt_diameter_of_tank.Text = .Item("diameter_of_tank")
            Txt_height_of_tank.Text = .Item("height_of_tank")
            Txt_calibrated_capacity.Text = .Item("calibrated_capacity")
            Txt_no_of_spring_leaves_f.Text = .Item("no_of_spring_leaves_f")
            txt_no_of_spring_leaves_r.Text = .Item("no_of_spring_leaves_r")
            Txt_tyre_pressure_f.Text = .Item("tyre_pressure_f")
            Txt_tyre_pressure_r.Text = .Item("tyre_pressure_r")
        End With
        Grd_Attachment.RowCount = 0
        ' Attachments are read from the database by the shown id, in id order. Each grid row gets
        ' the attachment id, the stored file name and the original file name.
        Dim pics As DataSet = MyDataSet("select * from veh_calibration_chart_pic where calibration_Id=" & MyConvertToDecimal(Txt_Id.Text) & " order by veh_calibration_chart_pic_id", "veh_calibration_chart_pic")
        For i = 0 To pics.Tables(0).Rows.Count - 1
            Grd_Attachment.Rows.Add(pics.Tables(0).Rows(i).Item("veh_calibration_chart_pic_id"), pics.Tables(0).Rows(i).Item("pic_filename"), pics.Tables(0).Rows(i).Item("original_filename"))
        Next
        SetRecordStatus("lock")
    End Sub

    ''' <summary>
    ''' Statuses other than "lock" and "unlock" return at once and leave every control as it is.
    ''' </summary>
    Private Sub SetRecordStatus(ByVal Status As String)
        Dim Editable As Boolean
        Select Case Status
            Case "lock" : Editable = False
            Case "unlock" : Editable = True
            Case Else : Exit Sub
        End Select
        ' The id and display id stay locked in both states.
        LockTextbox(Txt_Id)
        LockTextbox(Txt_DisplayId)
        SlcMultiCombo_Vehicle.Enabled = Editable
        Cmb_LetterHead.Enabled = Editable
        For Each Box In EntryBoxes
            If Editable Then UnLockTextbox(Box) Else LockTextbox(Box)
        Next
        For Each Dt In EntryDates
            Dt.Enabled = Editable
        Next
        ' The attachment toolbar shows only while locked and when the shown id is above 0. After
        ' Blank_All the id is "", which converts to 0, so the toolbar is hidden.
        Tb_AddDeleteDownloadAttachment.Visible = Not Editable And MyConvertToDecimal(Txt_Id.Text) > 0
        Tb_Add.Visible = Not Editable : Tb_Delete.Visible = Not Editable : Tb_Edit.Visible = Not Editable : Tb_find.Visible = Not Editable
        Tb_Revert.Visible = Editable : Tb_Save.Visible = Editable
        Tb_Navigation.Visible = Not Editable
    End Sub

    Private Sub Tb_Refresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Refresh.Click
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Move_First.Visible = True : Move_Last.Visible = True : Move_Next.Visible = True : Move_Previous.Visible = True
        ' All records of the voucher type, fiscal year and company are loaded, in calibration_Id
        ' order. Vehicle is "Reg Make Model", or "" when no vehicle row matches, because concat
        ' gives null and ifnull replaces it.
        sqlCmd_saletax = New MySqlCommand("SELECT veh_calibration_chart.*, ifnull(concat(vehicle.Reg,' ',vehicle.Make,' ',vehicle.Model),'') as Vehicle FROM veh_calibration_chart LEFT JOIN vehicle ON vehicle.Vehicle_Id = veh_calibration_chart.Vehicle_Id WHERE veh_calibration_chart.VoucherType_Id=@vouchertype_id and veh_calibration_chart.FiscalYear_Id=@fiscalyear_id and veh_calibration_chart.Company_Id=@company_id order by veh_calibration_chart.calibration_Id", conn)
        sqlCmd_saletax.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sqlCmd_saletax.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        sqlCmd_saletax.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        da_saletax.SelectCommand = sqlCmd_saletax
        ds_saletax.Reset()
        da_saletax.Fill(ds_saletax, "veh_calibration_chart")
        ' The count is the number of loaded rows, not affected by any row filter set later.
        Txt_StandingCount.Text = ds_saletax.Tables(0).Rows.Count
    End Sub

    ''' <summary>
    ''' The 'Add' right and both combo texts are needed before the entry tab is cleared, opened for
    ''' editing and given new ids.
    ''' </summary>
    Private Sub Add_saletax()
        If Not HasRight("Add") Then Exit Sub
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then Exit Sub
        Tab_Main.SelectedTab = Tab_Entry
        Blank_All()
        dispose_ROPanel()
        SetRecordStatus("unlock")
        Txt_Id.Text = NextAvailableID("veh_calibration_chart", "calibration_Id", "")
        NextAvailableDisplayId()
        AddorEdit = "Add"
        SlcMultiCombo_Vehicle.Focus()
    End Sub

    ''' <summary>
    ''' The data is reloaded and the record with the current Txt_Id is shown. For a new record that
    ''' was never saved (say id 51), no row matches, Fill_All blanks the form and returns before
    ''' locking, so the lock call below is still needed.
    ''' </summary>
    Private Sub revert_saletax()
        Tb_Refresh_Click(Me, Nothing)
        AddorEdit = ""
        Fill_All(MyConvertToDecimal(Txt_Id.Text), 0, 0)
        SetRecordStatus("lock")
    End Sub

    Private Sub Tb_find_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_find.Click
        If Not HasRight("Search") Then Exit Sub
        Log(Me.Tag, "FIND", "")
        ' The typed text is converted to a number and used as a display id. A result of 0 does
        ' nothing.
        Dim Id As Integer = Convert.ToInt32(MyConvertToDecimal(InputBox("Enter " & Lbl_FormCaption.Text & " to find", "")))
        If Not Id = 0 Then Fill_All(0, 0, Id)
    End Sub

    Private Sub Cmb_LetterHead_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles Cmb_LetterHead.DropDown
        If IsNumeric(Cmb_FiscalYear.SelectedValue) And IsNumeric(Cmb_Company.SelectedValue) Then
            ' The letterhead list is reloaded on every drop-down for the current fiscal year and
            ' company.
            FillComboBox(Cmb_LetterHead, "LetterHeads", "LetterHeads.letterhead_id", "LetterHeads.letterhead_name", " where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue, "")
        End If
    End Sub

    Private Sub SlcMultiCombo_Vehicle_Dropdown() Handles SlcMultiCombo_Vehicle.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' The typed text can match anywhere in "Reg Make Model", because % is added on both sides:
        ' typing 12 matches a registration such as LE-1234.
        Dim cmd As New MySqlCommand("SELECT vehicle.Vehicle_Id AS Id, concat(vehicle.Reg,' ',vehicle.Make,' ',vehicle.Model) AS Name, vehicle.Reg, vehicle.Make, vehicle.Model FROM vehicle WHERE vehicle.fiscalyear_id=@fiscalyear_id and vehicle.company_id=@company_id and concat(vehicle.Reg,' ',vehicle.Make,' ',vehicle.Model) like @SearchText order by vehicle.Reg", conn)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        cmd.Parameters.AddWithValue("@SearchText", "%" & SlcMultiCombo_Vehicle.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        SlcMultiCombo_Vehicle.Table = dt
        SlcMultiCombo_Vehicle.DisplayMember = "id"
        SlcMultiCombo_Vehicle.ColumnsToDisplay = New String() {"Id", "Reg", "Make", "Model"}
    End Sub

    Private Sub Cmd_ShowResults_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_ShowResults.Click
        If Not HasRight("Search") Then Exit Sub
        ' The name condition is added only when Txt_NameFind has text. It matches either the
        ' vehicle text or Calibration_Ref, and the dates are formatted as month name, day and
        ' year.
        Cmd_Results = New MySqlCommand("SELECT veh_calibration_chart.calibration_Id, veh_calibration_chart.Display_Id as Id, concat(vehicle.Reg,' ',vehicle.Make,' ',vehicle.Model) as Vehicle, veh_calibration_chart.Calibration_Ref as 'Ref.', " &
                                       "veh_calibration_chart.Calibration_At as 'At', DATE_FORMAT(veh_calibration_chart.Calibration_DateTime,'%M %d, %Y') as 'Calibrated', DATE_FORMAT(veh_calibration_chart.Calibration_ValidUpto,'%M %d, %Y') as 'Valid Upto', veh_calibration_chart.calibrated_capacity as 'Capacity' " &
                                       "FROM veh_calibration_chart LEFT JOIN vehicle ON vehicle.Vehicle_Id = veh_calibration_chart.Vehicle_Id WHERE veh_calibration_chart.VoucherType_Id=@vouchertype_id and veh_calibration_chart.FiscalYear_Id=@fiscalyear_id and veh_calibration_chart.Company_Id=@company_id" &
                                       IIf(Txt_NameFind.Text = "", "", " and (concat(vehicle.Reg,' ',vehicle.Make,' ',vehicle.Model) like @NameFind or veh_calibration_chart.Calibration_Ref like @NameFind)") & " order by veh_calibration_chart.calibration_Id", conn)
        Cmd_Results.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        Cmd_Results.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        Cmd_Results.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        Cmd_Results.Parameters.AddWithValue("@NameFind", "%" & Txt_NameFind.Text & "%")
        da_Results.SelectCommand = Cmd_Results
        ds_Results.Reset()
        da_Results.Fill(ds_Results, "veh_calibration_chart")
        ' The source is cleared first, so the grid binds afresh to the table that was just reset
        ' and refilled.
        Grd_Results.DataSource = Nothing
        Grd_Results.DataSource = ds_Results.Tables(0)
        Grd_Results.RowHeadersVisible = False
        ' calibration_Id is hidden but still read by the double-click handler to open the record.
        Grd_Results.Columns("calibration_Id").Visible = False
        Call Set_GridColumnAutoSizeMode(Grd_Results)
    End Sub

    Private Sub Grd_Results_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles Grd_Results.DoubleClick
        ' While an edit is open (Revert visible), another record cannot be loaded over it.
        If Tb_Revert.Visible = True Then
            MsgBox("Cannot open the selected entry" & vbCrLf & "An entry is already open", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Grd_Results.CurrentCellAddress.Y < 0 Then Exit Sub
        Tab_Main.SelectedTab = Tab_Entry
        Fill_All(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("calibration_Id").Value, 0, 0)
        ' Fill_All left a filter on the view; clearing it lets later navigation see every loaded
        ' row.
        ds_saletax.Tables(0).DefaultView.RowFilter = ""
    End Sub

    Private Sub Grd_Results_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Grd_Results.KeyPress
        ' Pressing Enter in the results grid opens the entry, just as a double-click does.
        If e.KeyChar = Chr(13) Then Grd_Results_DoubleClick(sender, e)
    End Sub

    Private Sub Txt_Measure_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Txt_calibrated_capacity.KeyPress, Txt_diameter_of_tank.KeyPress, Txt_height_of_tank.KeyPress, Txt_length_of_tank.KeyPress
        ' Only digits, ".", "-" and backspace reach these size and capacity boxes; any other key
        ' is swallowed.
        Dim strAccept As String = "0123456789.-"
        If Asc(e.KeyChar) = Keys.Back Then Exit Sub
        If strAccept.IndexOf(e.KeyChar) = -1 Then e.Handled = True
    End Sub

    Private Sub Tb_AddAttachment_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_AddAttachment.Click
        Dim file As New OpenFileDialog
        file.ShowDialog()
        If file.FileName = "" Then Exit Sub
        Dim fInfo As New IO.FileInfo(file.FileName)
        ' 1048576 bytes is 1 MB. A larger file is refused before anything is uploaded.
        If fInfo.Length > 1048576 Then
            MsgBox("Please select a file less than 1 MB", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The stored name is the current user id, an underscore, the current time down to
        ' milliseconds, and the original extension. User 7 attaching a .pdf gets "7_" plus that
        ' time stamp plus ".pdf".
        Dim newFileName As String = CurrentUser_Id & "_" & Now.ToString("yyyy-MM-dd-HH-mm-ss-fff") & fInfo.Extension
        ' The server address is joined directly to the file name, so the address has to end with
        ' the folder separator.
        Dim request As FtpWebRequest = DirectCast(WebRequest.Create(ftpServer_address & newFileName), FtpWebRequest)
        request.Credentials = New NetworkCredential(My.Settings.AttachmentsFtp_User, My.Settings.AttachmentsFtp_Password)
        request.Method = WebRequestMethods.Ftp.UploadFile
        Dim fileContents As Byte() = IO.File.ReadAllBytes(file.FileName)
        ' The upload finishes before the database row is written, so if the upload throws, no row
        ' is inserted.
        Using requestStream As IO.Stream = request.GetRequestStream
            requestStream.Write(fileContents, 0, fileContents.Length)
        End Using
        Dim NewId As Long = NextAvailableID("veh_calibration_chart_pic", "veh_calibration_chart_pic_id", "")
        Dim cmd As New MySqlCommand("insert into veh_calibration_chart_pic (veh_calibration_chart_pic_id,calibration_Id,pic_filename,original_filename) values (@id,@calibration_Id,@pic_filename,@original_filename)", conn)
        cmd.Parameters.AddWithValue("@id", NewId)
        cmd.Parameters.AddWithValue("@calibration_Id", MyConvertToDecimal(Txt_Id.Text))
        cmd.Parameters.AddWithValue("@pic_filename", newFileName)
        cmd.Parameters.AddWithValue("@original_filename", fInfo.Name)
        cmd.ExecuteNonQuery()
        ' The new row is added to the grid directly instead of reloading the attachment list.
        Grd_Attachment.Rows.Add(NewId, newFileName, fInfo.Name)
        MsgBox("Attached Successfully", MsgBoxStyle.Information)
    End Sub

    Private Sub Tb_DeleteAttachment_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_DeleteAttachment.Click
        If Grd_Attachment.CurrentCellAddress.Y < 0 Then Exit Sub
        ' The file is deleted on the server first. If that request throws, the database row and
        ' the grid row stay as they were.
        Dim reqFTP As FtpWebRequest = DirectCast(FtpWebRequest.Create(ftpServer_address & Grd_Attachment.Rows(Grd_Attachment.CurrentCellAddress.Y).Cells("pic_filename").Value), FtpWebRequest)
        reqFTP.Credentials = New NetworkCredential(My.Settings.AttachmentsFtp_User, My.Settings.AttachmentsFtp_Password)
        reqFTP.Method = WebRequestMethods.Ftp.DeleteFile
        Dim ftpResponse = DirectCast(reqFTP.GetResponse(), FtpWebResponse)
        Dim cmd As New MySqlCommand("delete from veh_calibration_chart_pic where veh_calibration_chart_pic_id=@id", conn)
        cmd.Parameters.AddWithValue("@id", Grd_Attachment.Rows(Grd_Attachment.CurrentCellAddress.Y).Cells("veh_calibration_chart_pic_id").Value)
        cmd.ExecuteNonQuery()
        ' CurrentRow is the same row whose cells were read above through CurrentCellAddress.Y.
        Grd_Attachment.Rows.Remove(Grd_Attachment.CurrentRow)
        ftpResponse.Close()
        MsgBox("Deleted Successfully", MsgBoxStyle.Information)
    End Sub

    Private Sub Tb_DownloadAttachment_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_DownloadAttachment.Click
        If Grd_Attachment.CurrentCellAddress.Y < 0 Then Exit Sub
        Dim wc As New Net.WebClient()
        wc.Credentials = New NetworkCredential(My.Settings.AttachmentsFtp_User, My.Settings.AttachmentsFtp_Password)
        Dim saveit As New SaveFileDialog
        ' The save dialog suggests the grid's "File Name(s)" value, while the download uses the
        ' stored name on the server.
        saveit.FileName = Grd_Attachment.Rows(Grd_Attachment.CurrentCellAddress.Y).Cells("File Name(s)").Value
        saveit.ShowDialog()
        If saveit.FileName = "" Then Exit Sub
        wc.DownloadFile(ftpServer_address & Grd_Attachment.Rows(Grd_Attachment.CurrentCellAddress.Y).Cells("pic_filename").Value, saveit.FileName)
        MsgBox("Downloaded Successfully", MsgBoxStyle.Information)
    End Sub

    ' Enter moves to the next field (the screen previews the keys).
    Private Sub Frm_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        ' Grids are left out, so Enter in a grid keeps its own handling, for example opening a
        ' result in Grd_Results.
        If e.KeyChar = Chr(Keys.Enter) And Not TypeOf Me.ActiveControl Is DataGridView And Not Me.ActiveControl Is Nothing Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.Handled = True
        End If
    End Sub

    Private Sub Tab_List_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tab_List.Click
        ' Clicking the list tab without the 'Search' right sends the user back to the entry tab.
        If Not HasRight("Search") Then Tab_Main.SelectedTab = Tab_Entry
    End Sub

    Private Sub Grd_Setup_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles Grd_Setup.DoubleClick
        If Grd_Setup.CurrentCellAddress.Y < 0 Then Exit Sub
        ' The prompt shows the parameter name with its current value as the default. Cancel
        ' returns "", and comparing a string to Nothing treats Nothing as "", so both Cancel and
        ' an empty entry skip the update.
        Dim obj As String = InputBox(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value, "Edit Setup", Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value)
        If obj <> Nothing Then
            Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = obj
            ' The column name comes from the first cell, with any backtick doubled so the name
            ' stays quoted. Only an existing settings row is updated; if there is none, no row
            ' changes even though the grid shows the new value.
            Dim ObjCmd As New MySqlCommand("update vouchertype_vehcalibrationchart set `" & CStr(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value).Replace("`", "``") & "`=@Value where company_id=@company_id and fiscalyear_id=@fiscalyear_id and vouchertype_id=@vouchertype_id", conn)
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
        ' All four buttons share the dragging flag and the grab point, which is taken relative to
        ' the pressed button.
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
            ' The button moves along with the mouse, so e.X stays relative to the grab point.
            ' Grabbed at (5,5) with the mouse now at (9,3), the whole group shifts by (+4,-2).
            C.Location = New Point(C.Left + e.X - beginX, C.Top + e.Y - beginY)
        Next
        Me.Refresh()
    End Sub

    Private Sub Cmd_ResizePanel_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Cmd_ResizeFlpMaster.MouseMove, Cmd_ResizeDetailPanel.MouseMove
        If Not dragging Then Exit Sub
        Dim Panel As Control = If(sender Is Cmd_ResizeFlpMaster, CType(Flp_Master, Control), Tab_Detail)
        ' Only the resize button and the panel's size change: the panel grows by the same amount
        ' the button moved, and the panel's location stays put.
        sender.Location = New Point(sender.Left + e.X - beginX, sender.Top + e.Y - beginY)
        Panel.Size = New Size(Panel.Width + e.X - beginX, Panel.Height + e.Y - beginY)
        Me.Refresh()
    End Sub
End Class
