' Handles the save, edit and delete actions of a vehicle calibration chart form, plus record
' navigation and combo box refills. Save pairs column names with SQL literal values in a two-row
' array. It then joins them into an INSERT when AddorEdit is "Add", or an UPDATE keyed on Txt_Id
' when it is "Edit". Edit_saletax sets "Edit" after a rights check, and each save branch clears
' the mode and locks the form again. Delete and Edit both look up the current user's right for the
' form's Tag before acting. Navigation moves the shared RowPosition over the default view of
' ds_saletax and reloads the form through Fill_All.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.VisualBasic
Partial Public Class Frm_Veh_CalibrationChart
    Inherits Form


#Region "Save Data"
    ''' <summary>
    ''' Passes e on to Tb_Refresh_Click after writing, and checks the form state before choosing
    ''' INSERT or UPDATE from AddorEdit.
    ''' </summary>
    Private Sub save_saletax(e As System.EventArgs)

        ' Exits silently, with no message. In Add mode this runs before Txt_Id is replaced, so
        ' Txt_Id and a non-zero numeric Txt_DisplayId must already be present.
        If Txt_Id.Text = "" Or Not IsNumeric(Txt_DisplayId.Text) Or Val(Txt_DisplayId.Text) = 0 Then
            Exit Sub
        End If

        ' Val returns 0 for an empty or non-numeric MyId, so a missing vehicle is rejected
        ' together with an empty reference or letterhead.
        If Txt_Calibration_Ref.Text = "" Or (Cmb_LetterHead.Text = "") Or Val(SlcMultiCombo_Vehicle.MyId) = 0 Then
            MsgBox("Invalid Data", MsgBoxStyle.Critical)
            Exit Sub
        End If


        ' Any other mode, such as the empty string left after a save, writes nothing and only
        ' moves focus to the vehicle control.
        Select Case AddorEdit

            Case "Add" 'Add

                ' The key is fetched at save time rather than when Add began, and it overwrites
                ' whatever Txt_Id held.
                Txt_Id.Text = NextAvailableID("veh_calibration_chart", "calibration_Id", "")

                'to get next available displayid
                NextAvailableDisplayId()
                Dim collist As String = ""


                Dim Cmdstr1 As String = ""
                ' Row 0 holds column names and row 1 holds SQL literals. ReDim Preserve may only
                ' grow the last dimension, so each column gets a new index ctr. Row 2 is allocated
                ' but never filled.
                Dim fld(-1, -1) As String
                Dim ctr As Integer
                ctr = 0
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "calibration_Id"
                fld(1, ctr) = Txt_Id.Text
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "VoucherType_Id"
                ' The form's Tag is inserted unquoted. The rights queries below use it as the
                ' voucher type id.
                fld(1, ctr) = Me.Tag
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "Display_Id"
                fld(1, ctr) = Txt_DisplayId.Text
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "Company_Id"
                fld(1, ctr) = Cmb_Company.SelectedValue
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "FiscalYear_Id"
                fld(1, ctr) = Cmb_FiscalYear.SelectedValue
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "Vehicle_Id"
                fld(1, ctr) = SlcMultiCombo_Vehicle.MyId
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "Calibration_At"
                ' Text fields are escaped and wrapped in single quotes, while ids and numbers are
                ' placed into the SQL bare.
                fld(1, ctr) = "'" & MySqlHelper.EscapeString(Txt_Calibration_At.Text) & "'"
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "Calibration_Ref"
                fld(1, ctr) = "'" & MySqlHelper.EscapeString(Txt_Calibration_Ref.Text) & "'"
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "Security_Sticker_No"
                fld(1, ctr) = "'" & MySqlHelper.EscapeString(Txt_Security_Sticker_No.Text) & "'"
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "Control_No"
                fld(1, ctr) = "'" & MySqlHelper.EscapeString(txt_Control_No.Text) & "'"
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "PSO_SAP_NO"
                fld(1, ctr) = "'" & MySqlHelper.EscapeString(Txt_PSO_SAP_NO.Text) & "'"
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "LetterHead_Id"
                fld(1, ctr) = Cmb_LetterHead.SelectedValue
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "Vendor_Code"
                fld(1, ctr) = "'" & MySqlHelper.EscapeString(Txt_Vendor_Code.Text) & "'"
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "PSO_CASH_REC_NO"
                fld(1, ctr) = "'" & MySqlHelper.EscapeString(Txt_PSO_CASH_REC_NO.Text) & "'"
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "PSO_CASH_REC_DATE"
                ' These two dates come from the picker's Value. The calibration dates below are
                ' parsed from Text with CDate under the current culture, and text CDate cannot
                ' read throws before anything is written.
                fld(1, ctr) = "'" & MySqlDateTime(Dt_PSO_CASH_REC_DATE.Value) & "'"
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "GOVT_CERT_NO"
                fld(1, ctr) = "'" & MySqlHelper.EscapeString(Txt_GOVT_CERT_NO.Text) & "'"
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "GOVT_CERT_DATE"
                fld(1, ctr) = "'" & MySqlDateTime(Dt_GOVT_CERT_DATE.Value) & "'"
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "Calibration_DateTime"
                fld(1, ctr) = "'" & MySqlDateTime(CDate(Dt_Calibration_DateTime.Text)) & "'"
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "Calibration_ValidUpto"
                fld(1, ctr) = "'" & MySqlDateTime(CDate(Dt_Calibration_ValidUpto.Text)) & "'"
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "length_of_tank"
                ' Length and diameter are stored as quoted text exactly as typed, unlike the
                ' numeric height that follows.
                fld(1, ctr) = "'" & MySqlHelper.EscapeString(Txt_length_of_tank.Text) & "'"
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "diameter_of_tank"
                fld(1, ctr) = "'" & MySqlHelper.EscapeString(Txt_diameter_of_tank.Text) & "'"
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "height_of_tank"
                ' Val reads the leading number with "." as the decimal point, so "12.5 m" gives
                ' 12.5 and "abc" gives 0. The invariant culture keeps the literal as "12.5" rather
                ' than "12,5".
                fld(1, ctr) = Val(Txt_height_of_tank.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "calibrated_capacity"
                fld(1, ctr) = Val(Txt_calibrated_capacity.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "no_of_spring_leaves_f"
                fld(1, ctr) = Val(Txt_no_of_spring_leaves_f.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "no_of_spring_leaves_r"
                fld(1, ctr) = Val(txt_no_of_spring_leaves_r.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "tyre_pressure_f"
                fld(1, ctr) = Val(Txt_tyre_pressure_f.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "tyre_pressure_r"
                fld(1, ctr) = Val(Txt_tyre_pressure_r.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                ctr = ctr + 1

                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "Owner_Id"
                ' Owner is set only on insert. The Edit branch leaves it as first saved.
                fld(1, ctr) = CurrentUser_Id
                ctr = ctr + 1


                ' Builds one tuple by skipping the comma while value is still "(". For example,
                ' values 5 and 3 give "(5,3)".
                Dim value As String = "("
                Dim i As Integer
                For i = 0 To ctr - 1
                    value = value & IIf(value = "(", "", ",") & fld(1, i)
                Next
                value = value & ")"
                ' Cmdstr1 starts empty, so it ends up holding just this tuple and the length check
                ' passes.
                Cmdstr1 = Cmdstr1 & IIf(Cmdstr1 = "", "", ",") & value
                If Len(Cmdstr1) > 0 Then
                    For i = 0 To ctr - 1
                        ' Columns are joined in the same index order as the values, so the Nth
                        ' column pairs with the Nth value.
                        collist = collist & IIf(collist = "", "", ",") & fld(0, i)
                    Next
                    Dim cmditem As New MySqlCommand("insert into veh_calibration_chart (" & collist & ") values " & Cmdstr1, conn)
                    ' If this throws, the lines that reset AddorEdit and lock the form are
                    ' skipped, and the form stays in Add mode.
                    cmditem.ExecuteNonQuery()
                End If


                ' Clearing the mode makes a second Save press fall through the Select without
                ' inserting again.
                AddorEdit = ""

                Tb_Refresh_Click(Me, e)
                SetRecordStatus("lock")


                ' The attachment button is shown once the record exists in the table.
                Tb_AddDeleteDownloadAttachment.Visible = True
                dispose_ChildForm()

            Case "Edit" 'Update

                ' Id, voucher type, display id, company, fiscal year and owner are left out, so an
                ' update keeps the values written at insert.
                Dim fld(-1, -1) As String
                ' ctr starts at 0 because Visual Basic initialises a local Integer to 0.
                Dim ctr As Integer
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "Vehicle_Id"
                fld(1, ctr) = SlcMultiCombo_Vehicle.MyId
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "Calibration_At"
                fld(1, ctr) = "'" & MySqlHelper.EscapeString(Txt_Calibration_At.Text) & "'"
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "Calibration_Ref"
                fld(1, ctr) = "'" & MySqlHelper.EscapeString(Txt_Calibration_Ref.Text) & "'"
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "Security_Sticker_No"
                fld(1, ctr) = "'" & MySqlHelper.EscapeString(Txt_Security_Sticker_No.Text) & "'"
                ctr = ctr + 1

                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "Control_No"
                fld(1, ctr) = "'" & MySqlHelper.EscapeString(txt_Control_No.Text) & "'"
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "PSO_SAP_NO"
                fld(1, ctr) = "'" & MySqlHelper.EscapeString(Txt_PSO_SAP_NO.Text) & "'"
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "LetterHead_Id"
                fld(1, ctr) = Cmb_LetterHead.SelectedValue
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "Vendor_Code"
                fld(1, ctr) = "'" & MySqlHelper.EscapeString(Txt_Vendor_Code.Text) & "'"
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "PSO_CASH_REC_NO"
                fld(1, ctr) = "'" & MySqlHelper.EscapeString(Txt_PSO_CASH_REC_NO.Text) & "'"
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "PSO_CASH_REC_DATE"
                fld(1, ctr) = "'" & MySqlDateTime(Dt_PSO_CASH_REC_DATE.Value) & "'"
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "GOVT_CERT_NO"
                fld(1, ctr) = "'" & MySqlHelper.EscapeString(Txt_GOVT_CERT_NO.Text) & "'"
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "GOVT_CERT_DATE"
                fld(1, ctr) = "'" & MySqlDateTime(Dt_GOVT_CERT_DATE.Value) & "'"
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "Calibration_DateTime"
                fld(1, ctr) = "'" & MySqlDateTime(CDate(Dt_Calibration_DateTime.Text)) & "'"
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "Calibration_ValidUpto"
                fld(1, ctr) = "'" & MySqlDateTime(CDate(Dt_Calibration_ValidUpto.Text)) & "'"
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "length_of_tank"
                fld(1, ctr) = "'" & MySqlHelper.EscapeString(Txt_length_of_tank.Text) & "'"
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "diameter_of_tank"
                fld(1, ctr) = "'" & MySqlHelper.EscapeString(Txt_diameter_of_tank.Text) & "'"
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "height_of_tank"
                fld(1, ctr) = Val(Txt_height_of_tank.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "calibrated_capacity"
                fld(1, ctr) = Val(Txt_calibrated_capacity.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "no_of_spring_leaves_f"
                fld(1, ctr) = Val(Txt_no_of_spring_leaves_f.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "no_of_spring_leaves_r"
                fld(1, ctr) = Val(txt_no_of_spring_leaves_r.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "tyre_pressure_f"
                fld(1, ctr) = Val(Txt_tyre_pressure_f.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                ctr = ctr + 1
                ReDim Preserve fld(2, ctr)
                fld(0, ctr) = "tyre_pressure_r"
                fld(1, ctr) = Val(Txt_tyre_pressure_r.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                ctr = ctr + 1
                Dim Cmdstr1 As String = ""
                For i As Integer = 0 To ctr - 1
                    ' Produces "col=value" pairs joined by commas, for example
                    ' "Vehicle_Id=7,Calibration_At='x',...".
                    Cmdstr1 = Cmdstr1 & IIf(Cmdstr1 = "", "", ",") & fld(0, i) & "=" & fld(1, i)
                Next
                ' The key goes through Val, so a non-numeric Txt_Id becomes 0. A key that matches
                ' no row updates nothing and raises no error.
                Dim cmditem As New MySqlCommand("update veh_calibration_chart set " & Cmdstr1 & " where calibration_Id=" & Val(Txt_Id.Text), conn)
                cmditem.ExecuteNonQuery()

                AddorEdit = ""

                Tb_Refresh_Click(Me, e)
                ' Passes the saved id as the first argument, where the navigation routines pass 0
                ' with a row position.
                Fill_All(Txt_Id.Text, 0, 0)
                ' Clearing the row filter lets the navigation counts cover every row of the first
                ' table again.
                ds_saletax.Tables(0).DefaultView.RowFilter = ""
                SetRecordStatus("lock")


                Tb_AddDeleteDownloadAttachment.Visible = True
                dispose_ChildForm()


        End Select

        ' Runs after either branch and also when no mode was set.
        SlcMultiCombo_Vehicle.Focus()
    End Sub
#End Region



    ''' <summary>
    ''' Rebuilds the grid from empty with three text columns. The two id and stored-file-name
    ''' columns receive False and only the display column receives True.
    ''' </summary>
    Public Sub SetupAttachmentGrid(ByVal Grd As DataGridView)
        With Grd
            .ColumnCount = 0
            .RowCount = 0
            .RowHeadersVisible = False
        End With
        CreateTextBoxCol(Grd, "veh_calibration_chart_pic_id", False, 0)
        CreateTextBoxCol(Grd, "pic_filename", False, 0)
        CreateTextBoxCol(Grd, "File Name(s)", True, 0)

        ' Makes the display column the grid's width less 30 pixels.
        Grd.Columns("File Name(s)").Width = Grd.Width - 30

        For Each col As DataGridViewColumn In Grd.Columns
            ' Sorting is disabled, so rows stay in the order they were added.
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

    End Sub

#Region " Edit Data "
    ''' <summary>
    ''' Writes nothing itself. It unlocks the controls and sets the mode, so the next Save runs the
    ''' UPDATE branch.
    ''' </summary>
    Private Sub Edit_saletax()

        ' A right row must exist for this voucher type (the form's Tag), for the user whose name
        ' is in the login form's Txt_Id, and for the access type named 'Edit'. When no row
        ' matches, ExecuteScalar returns Nothing, which converts to 0.
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name)" & ") AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim list As Integer = cmd.ExecuteScalar

        ' The rights check comes before the form-state checks, so a user without the right sees
        ' the message even on an empty form.
        If list = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Exits silently when no company, fiscal year or record is loaded.
        If Cmb_FiscalYear.Text = "" Or (Cmb_Company.Text = "") Then
            Exit Sub
        End If
        If Txt_Id.Text = "" Then
            Exit Sub
        End If

        dispose_ROPanel()
        SetRecordStatus("unlock")

        Tb_AddDeleteDownloadAttachment.Visible = True

        ' The mode is set only after the controls are unlocked and every check has passed.
        AddorEdit = "Edit"
        SlcMultiCombo_Vehicle.Focus()
    End Sub
#End Region

#Region " Delete Data "
    ''' <summary>
    ''' Follows the same rights pattern as Edit, using the 'Delete' access type, then asks for
    ''' confirmation before removing anything.
    ''' </summary>
    Private Sub Delete_saletax()


        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name)" & ") AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Delete'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim list As Integer = cmd.ExecuteScalar

        If list = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If


        If Txt_Id.Text = "" Then Exit Sub

        If Cmb_FiscalYear.Text = "" Or (Cmb_Company.Text = "") Then
            Exit Sub
        End If

        Dim iMsg As Integer
        ' Comparing against vbYes works because it has the same value as DialogResult.Yes.
        iMsg = MessageBox.Show("Are you Sure ?", mdiMain.Lbl_AppName.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If iMsg = vbYes Then
            'Delete code here
            Dim st As String = "delete from veh_calibration_chart where calibration_Id=@calibration_Id"
            ' Unlike the save statements, the id here is passed as a parameter rather than
            ' concatenated into the SQL.
            Dim Cmd1 As New MySqlCommand(st)
            Cmd1.Parameters.AddWithValue("@calibration_Id", Txt_Id.Text)
            Cmd1.Connection = conn
            Cmd1.ExecuteNonQuery()

            ' The picture rows are removed by a separate command with the same id. If this one
            ' throws, the chart row is already deleted.
            Dim st1 As String = "delete from veh_calibration_chart_pic where calibration_Id=@calibration_Id"
            Dim Cmd2 As New MySqlCommand(st1)
            Cmd2.Parameters.AddWithValue("@calibration_Id", Txt_Id.Text)
            Cmd2.Connection = conn
            Cmd2.ExecuteNonQuery()

            MessageBox.Show("Deleted successfully", mdiMain.Lbl_AppName.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
    End Sub
#End Region


    Private Sub Cmb_Fiscalyear_DropDown(sender As Object, e As EventArgs) Handles Cmb_FiscalYear.DropDown
        ' The list is reloaded on every drop-down, so it reflects the current table contents.
        Call fill_fiscalyear()
    End Sub

    Private Sub fill_fiscalyear()
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")


    End Sub

    Private Sub fill_Companies()
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub
    Private Sub Cmb_Company_DropDown(sender As Object, e As EventArgs) Handles Cmb_Company.DropDown
        Call fill_Companies()
    End Sub
    ''' <summary>
    ''' Handles both the fiscal year and company combos. A change to either blanks the form and
    ''' hides all four navigation buttons.
    ''' </summary>
    Private Sub Cmb_Company_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cmb_FiscalYear.SelectedIndexChanged, Cmb_Company.SelectedIndexChanged

        Blank_All()
        Move_First.Visible = False
        Move_Last.Visible = False
        Move_Next.Visible = False
        Move_Previous.Visible = False
    End Sub


    Private Sub move2first()
        RowPosition = 0
        ' Resets the shared position to the first row of the view and reloads from it.
        Fill_All( _
            0,
            RowPosition, 0)
    End Sub

#Region " Move2Previous "
    Private Sub move2previous()

        ' Decrements before checking. From row 0 the position becomes -1, which shows the message
        ' and resets it to 0 without reloading.
        RowPosition = RowPosition - 1

        If RowPosition < 0 Then
            MsgBox("No previous records found", MsgBoxStyle.OkOnly, "DORNEMEX Accounting")
            RowPosition = 0
        Else
            Fill_All(0, RowPosition, 0)
        End If
    End Sub
#End Region

#Region " Move2Next "
    Private Sub move2next()

        RowPosition = RowPosition + 1


        ' With a view of 5 rows and the position at 4, the increment gives 5, which is greater
        ' than 4. The message shows and the position returns to 4.
        If RowPosition > ds_saletax.Tables(0).DefaultView.Count - 1 Then
            MsgBox("Records finished", MsgBoxStyle.OkOnly, "DORNEMEX Accounting")
            RowPosition = ds_saletax.Tables(0).DefaultView.Count - 1
        Else
            Fill_All(0, RowPosition, 0)
        End If
    End Sub
#End Region

#Region " Move2Last "
    Private Sub move2last()

        ' For an empty view this passes -1 to Fill_All.
        RowPosition = ds_saletax.Tables(0).DefaultView.Count - 1
        Fill_All(0, RowPosition, 0)
    End Sub
#End Region

    Private Sub Move_First_Click(sender As Object, e As EventArgs) Handles Move_First.Click
        move2first()
    End Sub
    Private Sub Move_Previous_Click(sender As Object, e As EventArgs) Handles Move_Previous.Click
        move2previous()
    End Sub
    Private Sub move_Next_Click(sender As Object, e As EventArgs) Handles Move_Next.Click
        move2next()
    End Sub
    Private Sub move_Last_Click(sender As Object, e As EventArgs) Handles Move_Last.Click
        move2last()
    End Sub

    ''' <summary>
    ''' Each toolbar button calls one routine. Only Save receives the event arguments, which it
    ''' forwards to Tb_Refresh_Click.
    ''' </summary>
    Private Sub tb_Add_Click(sender As Object, e As EventArgs) Handles Tb_Add.Click
        Add_saletax()
    End Sub
    Private Sub tb_Delete_Click(sender As Object, e As EventArgs) Handles Tb_Delete.Click
        Delete_saletax()
    End Sub
    Private Sub tb_Edit_Click(sender As Object, e As EventArgs) Handles Tb_Edit.Click
        Edit_saletax()
    End Sub
    Private Sub tb_Revert_Click(sender As Object, e As EventArgs) Handles Tb_Revert.Click
        revert_saletax()
    End Sub
    Private Sub tb_Save_Click(sender As Object, e As EventArgs) Handles Tb_Save.Click
        save_saletax(e)
    End Sub
End Class
