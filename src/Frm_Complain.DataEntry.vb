' Manages complaint records on this form. Complaints for the selected company, fiscal year and
' voucher type (the form's Tag) are loaded into ds_SaleReceipt, shown one at a time through the
' shared RowPosition, and added, edited, deleted or saved together with their child rows. Each
' action first runs a rights query for the current user. Add_SaleReceipt or Edit_SaleReceipt sets
' AddorEdit and unlocks the controls. save_SaleReceipt uses AddorEdit to choose insert or update,
' then calls Save_Details, then revert_SaleReceipt, which reloads the data and locks the form
' again. SetRecordStatus switches the controls and the toolbar between browsing and editing.
Imports MySql.Data.MySqlClient


Partial Public Class Frm_Complain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Writes the child rows of the complaint whose id is in Txt_Id: the ticked nature-of-complaint
    ''' items, the ticked technicians, and one row for each grid row. save_SaleReceipt calls it only
    ''' after the master row is written, so on Add it sees the id that was computed again at save
    ''' time. The parameter has the same name as the form's AddorEdit field, so inside this method
    ''' the name means the parameter.
    ''' </summary>
    Private Sub Save_Details(ByVal AddorEdit As String)


        ' SqlStr collects the column list and SqlStr2 the values list for one grid row. Both are
        ' cleared before each row.
        Dim SqlStr, SqlStr2 As String
        If AddorEdit = "Edit" Then
            ' Editing replaces all child rows for this complaint: delete the existing ones first,
            ' then the inserts below write the current state. Without this, every save would
            ' duplicate rows.
            ExecuteQuery("delete from complain_maintenanceparam where Complain_Id=" & MyConvertToDecimal(Txt_Id.Text))
            ExecuteQuery("delete from complain_natureofcomplains where Complain_Id=" & MyConvertToDecimal(Txt_Id.Text))
            ExecuteQuery("delete from complain_technicians where Complain_Id=" & MyConvertToDecimal(Txt_Id.Text))
        End If

        ' Only checked entries are stored; unchecked ones are dropped by the delete above.
        For Each Itemrow In Lst_Complains.CheckedItems
            ' Each ticked item is indexed by column name, so the list's items must carry this
            ' column. The id is concatenated into the statement without quotes.
            ExecuteQuery("insert into complain_natureofcomplains (Complain_Id,NatureOfComplain_Id) values (" & MyConvertToDecimal(Txt_Id.Text) & "," & Itemrow("items_natureOfComplain_id").ToString & ")")
        Next
        For Each Itemrow In Lst_Technicians.CheckedItems
            ExecuteQuery("insert into complain_technicians (Complain_Id,Technician_Id) values (" & MyConvertToDecimal(Txt_Id.Text) & "," & Itemrow("customer_id").ToString & ")")
        Next

        ' Each grid row becomes one complain_maintenanceparam row.
        For x As Integer = 0 To Grd_MaintenanceParameters.RowCount - 1
            'complain_id,Parameter,Value,Unit,Status,seq_id,Detail
            Dim Arr(2, 7) As String

            ' Row 0 of Arr holds column names and row 1 holds the matching SQL literal. The
            ' declaration gives upper bounds, so the array is 3 by 8, but the join loop reads only
            ' columns 0 to 6 of rows 0 and 1.
            Arr(0, 0) = "complain_id"
            ' The id is a number, so it goes in unquoted.
            Arr(1, 0) = MyConvertToDecimal(Txt_Id.Text)


            ' Grid cells map by position: 2 is Parameter, 3 is Status, 4 is Value, 5 is Unit and 6
            ' is Detail. Cells 0 and 1 are not stored. Reordering the grid columns changes what is
            ' saved.
            Arr(0, 1) = "Parameter"
            ' Text fields are escaped and wrapped in single quotes because they are concatenated
            ' into the statement.
            Arr(1, 1) = "'" & MySqlHelper.EscapeString(Convert.ToString(Grd_MaintenanceParameters.Rows.Item(x).Cells(2).Value)) & "'"

            Arr(0, 2) = "Value"
            ' Value goes in unquoted as a number.
            Arr(1, 2) = MyConvertToDecimal(CStr(Grd_MaintenanceParameters.Rows.Item(x).Cells(4).Value))

            Arr(0, 3) = "Unit"
            Arr(1, 3) = "'" & MySqlHelper.EscapeString(Convert.ToString(Grd_MaintenanceParameters.Rows.Item(x).Cells(5).Value)) & "'"

            Arr(0, 4) = "Status"
            Arr(1, 4) = "'" & MySqlHelper.EscapeString(Convert.ToString(Grd_MaintenanceParameters.Rows.Item(x).Cells(3).Value)) & "'"

            Arr(0, 5) = "seq_id"
            ' The grid row index (starting at 0) is stored so the original row order can be
            ' rebuilt.
            Arr(1, 5) = CStr(x)

            Arr(0, 6) = "Detail"
            Arr(1, 6) = "'" & MySqlHelper.EscapeString(Convert.ToString(Grd_MaintenanceParameters.Rows.Item(x).Cells(6).Value)) & "'"
            ' These must be cleared here; otherwise the lists from the previous grid row would
            ' carry into this insert.
            SqlStr = ""
            SqlStr2 = ""
            ' Joins the pairs into a column list and a values list, e.g.
            ' "complain_id,Parameter,Value,..." and "12,'Pressure',3.5,...".
            For i As Integer = 0 To 6
                ' IIf adds a comma only once the list already has text, so there is no leading
                ' comma.
                SqlStr = SqlStr & IIf(SqlStr = "", "", ",") & Arr(0, i)
                SqlStr2 = SqlStr2 & IIf(SqlStr2 = "", "", ",") & Arr(1, i)
            Next
            ' One insert runs per grid row. An empty grid inserts nothing, so on Edit the
            ' maintenance rows end up empty after the delete above.
            ExecuteQuery("insert into complain_maintenanceparam (" & SqlStr & ") values (" & SqlStr2 & ")")

        Next

    End Sub


    ''' <summary>
    ''' Puts the loaded complaint into edit mode after several checks. Nothing is written here; the
    ''' change is stored only when save_SaleReceipt runs.
    ''' </summary>
    Private Sub Edit_SaleReceipt()

        'Testing Access Rights
        Dim sqlAccessCommand As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ")" & _
                                      " AND (rights.user_id = (select user_id from users where user_name=@UserName)" & _
                                      " )" & _
                                      " AND (rights.accesstype_id = " & _
                                      "(select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        ' The user name is read from the Txt_Id box of Connect_to_Application.
        sqlAccessCommand.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        ' The query returns right_id when the user has the 'Edit' right on this voucher type. When
        ' no row matches, the result converts to 0 on assignment to Integer, so missing rights and
        ' a null right_id both fail the check.
        Dim HasEditRights As Integer = sqlAccessCommand.ExecuteScalar
        If HasEditRights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Passes when the current user owns the record or IsParentOfUser is True for the pair. VB
        ' "And" evaluates both sides, so IsParentOfUser runs even when the owner matches.
        If RecordOwner_UserId <> CurrentUser_Id _
         And IsParentOfUser(RecordOwner_UserId, CurrentUser_Id) = False Then
            MsgBox("Record ownership conflict", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Without both selections nothing is loaded, so the method returns without a message.
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then
            Exit Sub
        End If

        ' An empty id means no record is shown, for example after Blank_All.
        If Txt_Id.Text = "" Then Exit Sub

        ' The form is unlocked only after the rights, ownership, selection and id checks pass.
        ' AddorEdit = "Edit" is what makes Save_Details clear the old child rows.
        SetRecordStatus("unlock")
        AddorEdit = "Edit"
    End Sub

    ''' <summary>
    ''' Deletes the shown complaint after the Delete-right check, the ownership check and a Yes/No
    ''' confirmation. Only the complain_m row is deleted by this statement. The list is then
    ''' reloaded with the last query and the nearest remaining record is shown.
    ''' </summary>
    Private Sub Delete_SaleReceipt()
        'Testing Access Rights
        Dim sqlAccessCommand As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ")" & _
                                      " AND (rights.user_id = (select user_id from users where user_name=@UserName)" & _
                                      " )" & _
                                      " AND (rights.accesstype_id = " & _
                                      "(select accesstype_id from access_types where accesstype_name='Delete'))", conn)
        sqlAccessCommand.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        Dim HasDeleteRights As Integer = sqlAccessCommand.ExecuteScalar
        If HasDeleteRights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If RecordOwner_UserId <> CurrentUser_Id _
         And IsParentOfUser(RecordOwner_UserId, CurrentUser_Id) = False Then
            MsgBox("Record ownership conflict", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' reply receives the DialogResult of the confirmation box as an Integer.
        Dim msg As String, reply As Integer
        If Txt_Id.Text = "" Then Exit Sub
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then
            Exit Sub
        End If


        reply = MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If reply = Windows.Forms.DialogResult.Yes Then
            msg = "delete from complain_m where complainm_id=@Id"
            ' The id is sent as a parameter rather than concatenated.
            Dim cmd1 As New MySqlCommand(msg)
            ' The id text is passed as a parameter value.
            cmd1.Parameters.AddWithValue("@Id", Txt_Id.Text)
            cmd1.Connection = conn
            cmd1.ExecuteNonQuery()

            MessageBox.Show("Item deleted successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)


            ' Reset clears the old tables so Tables(0) is the freshly filled complain_m.
            ds_SaleReceipt.Reset()
            ' Reuses the command built by the last Fill_Master call, so the same company, fiscal
            ' year and voucher filters apply.
            da_SaleReceipt.SelectCommand = sqlCmd_SaleReceipt
            da_SaleReceipt.Fill(ds_SaleReceipt, "complain_m")

            ' Keeps the position inside the shrunken list. For example, with 5 rows at position 4,
            ' a delete leaves 4 rows and the position becomes 3. If no rows remain, the position
            ' becomes -1.
            If ds_SaleReceipt.Tables(0).Rows.Count <= RowPosition Then
                RowPosition = ds_SaleReceipt.Tables(0).Rows.Count - 1
            End If

            ' A position of -1 makes Fill_All blank the form.
            Fill_All(RowPosition)

        End If

    End Sub

    Private Sub Cmb_Fiscalyear_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.DropDown
        fill_fiscalyear()
    End Sub

    ''' <summary>
    ''' Rebuilds the fiscal-year list from the fiscalyear table, using the id as value and the name
    ''' as text.
    ''' </summary>
    Private Sub fill_fiscalyear()
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        ' The list is rebuilt on every drop-down, and the selection is cleared afterwards.
        Cmb_FiscalYear.SelectedIndex = -1
    End Sub


    ''' <summary>
    ''' Rebuilds the company list in the same way and clears the selection.
    ''' </summary>
    Private Sub fill_Companies()
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
        Cmb_Company.SelectedIndex = -1
    End Sub


    ''' <summary>
    ''' One handler serves both combos. fill_fiscalyear and fill_Companies set SelectedIndex to -1
    ''' on each drop-down, so opening either list can also run this handler. In that case Blank_All
    ''' returns early because that combo no longer has a numeric value.
    ''' </summary>
    Private Sub Cmb_CompanyAndFiscalyear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Company.SelectedIndexChanged, Cmb_FiscalYear.SelectedIndexChanged
        ' Changing either selection clears the form and hides navigation.
        Setup_Vouchertype()

        Blank_All()
        ' The navigation buttons are hidden whenever the company or fiscal-year selection changes.
        Move_First.Visible = False

        Move_Last.Visible = False

        Move_Next.Visible = False
        Move_Previous.Visible = False

    End Sub


    Private Sub Cmb_Company_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Company.DropDown
        fill_Companies()
    End Sub


#Region "Navigation"
    ''' <summary>
    ''' With an empty table, Fill_All(0) finds the position out of range and blanks the form.
    ''' </summary>
    Private Sub move2first()
        RowPosition = 0
        Fill_All(RowPosition)
    End Sub

    Private Sub move2previous()

        ' Decrements first. At the start it resets to 0 without reloading, so the shown record is
        ' unchanged.
        RowPosition = RowPosition - 1

        If RowPosition < 0 Then
            MsgBox("No previous records found", , "Belralix Accounting")
            RowPosition = 0
        Else

            Fill_All(RowPosition)

        End If
    End Sub


    ''' <summary>
    ''' Increments first, then checks. For example, with 3 rows at position 2, the position becomes
    ''' 3, the message appears, and it goes back to 2 without reloading.
    ''' </summary>
    Private Sub move2next()

        RowPosition = RowPosition + 1

        ' Past the end, the position returns to the last index and nothing is reloaded.
        If RowPosition > ds_SaleReceipt.Tables(0).Rows.Count - 1 Then
            MsgBox("Records finished", , "Belralix Accounting")
            RowPosition = ds_SaleReceipt.Tables(0).Rows.Count - 1
        Else

            Fill_All(RowPosition)

        End If

    End Sub

    Private Sub move2last()
        ' With an empty table this gives -1.
        RowPosition = ds_SaleReceipt.Tables(0).Rows.Count - 1
        ' When the position is -1, Fill_All blanks the form instead of showing a row.
        Fill_All(RowPosition)
    End Sub

    ''' <summary>
    ''' The toolbar and navigation click handlers only forward to the matching private method.
    ''' </summary>
    Private Sub Move_First_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_First.Click
        Call move2first()
    End Sub

    Private Sub Move_Previous_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_Previous.Click
        Call move2previous()
    End Sub

    Private Sub move_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Next.Click
        Call move2next()
    End Sub

    Private Sub move_Last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Last.Click
        Call move2last()
    End Sub
#End Region

#Region "Data Entry"

    Private Sub tb_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Add.Click
        Call Add_SaleReceipt()
    End Sub

    Private Sub tb_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Delete.Click
        Call Delete_SaleReceipt()
    End Sub


    Private Sub tb_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Edit.Click
        Call Edit_SaleReceipt()
    End Sub

    Private Sub tb_Revert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Revert.Click
        revert_SaleReceipt()
    End Sub

    Private Sub tb_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Save.Click

        save_SaleReceipt()


    End Sub


    ''' <summary>
    ''' Requires the Search right, then only switches to the list tab.
    ''' </summary>
    Private Sub tb_Find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_find.Click

        'Testing Access Rights
        Dim sqlAccessCommand As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ")" & _
                                      " AND (rights.user_id = (select user_id from users where user_name=@UserName)" & _
                                      " )" & _
                                      " AND (rights.accesstype_id = " & _
                                      "(select accesstype_id from access_types where accesstype_name='Search'))", conn)
        sqlAccessCommand.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        Dim HasSearchRights As Integer = sqlAccessCommand.ExecuteScalar
        If HasSearchRights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Tab_Main.SelectedTab = Tab_Main.TabPages("TabMain_List")

    End Sub


#End Region

#Region "Record"
    ' Loads the complaints of this form's voucher type (one when Voucher_Id is not -1) and shows
    ' the one at rowPosition.
    Public Sub Fill_Master(ByVal Voucher_Id As Long, ByVal rowPosition As Long, ByVal FiscalYear_id As Integer, ByVal Companies_Id As Integer)
        ' Returns without loading when either combo has no numeric value, even if explicit ids
        ' were passed. A Voucher_Id of -1 loads every complaint for the filters; any other value
        ' adds a complainm_id condition.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        sqlCmd_SaleReceipt = New MySqlCommand("SELECT complain_m.*, customers.display_id as CustDisplay_Id, customers.customer_name, customers.customer_address, customers.customer_cellno, ifnull(customer_type.customertype_name,'') as customertype_name, " &
                                              "ifnull(Locations.customertype_name,'') as location_name, ifnull(Assets.item_name,'') as asset_name " &
                                              "FROM complain_m LEFT OUTER JOIN customers ON complain_m.customer_id = customers.customer_id " &
                                              "LEFT OUTER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id " &
                                              "LEFT OUTER JOIN customer_type Locations ON complain_m.location_id = Locations.customertype_id " &
                                              "LEFT OUTER JOIN items Assets ON complain_m.asset_id = Assets.item_id " &
                                              "WHERE complain_m.vouchertype_id=@vouchertype_id" & IIf(Voucher_Id = -1, "", " and complain_m.complainm_id=@complainm_id") &
                                              " and complain_m.fiscalyear_id=@fiscalyear_id and complain_m.companies_id=@companies_id order by complain_m.display_id", conn)
        sqlCmd_SaleReceipt.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        ' This parameter is added in both cases. The query text refers to it only when Voucher_Id
        ' is not -1.
        sqlCmd_SaleReceipt.Parameters.AddWithValue("@complainm_id", Voucher_Id)
        ' A value of 0 means use the combo's value. For example, Fill_Master(-1, -1, 0, 0) filters
        ' by both combos.
        sqlCmd_SaleReceipt.Parameters.AddWithValue("@fiscalyear_id", IIf(FiscalYear_id = 0, Cmb_FiscalYear.SelectedValue, FiscalYear_id))
        sqlCmd_SaleReceipt.Parameters.AddWithValue("@companies_id", IIf(Companies_Id = 0, Cmb_Company.SelectedValue, Companies_Id))
        ' The command is kept in sqlCmd_SaleReceipt so Delete_SaleReceipt can reload with the same
        ' filters.
        da_SaleReceipt.SelectCommand = sqlCmd_SaleReceipt
        ' Reset drops the old tables so Tables(0) holds only this result.
        ds_SaleReceipt.Reset()
        da_SaleReceipt.Fill(ds_SaleReceipt, "complain_m")
        Fill_All(rowPosition)
    End Sub

    ''' <summary>
    ''' Shows the row at RowPosition in the entry controls and locks them. It checks the Search
    ''' right first, so every navigation step runs a rights query. A position outside the table
    ''' blanks the form instead.
    ''' </summary>
    Private Sub Fill_All(ByVal RowPosition As Long)
        Dim CmdRights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@UserName) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        CmdRights.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        Dim HasRights As Integer = CmdRights.ExecuteScalar
        If HasRights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' No table exists before the first Fill_Master call.
        If ds_SaleReceipt.Tables.Count = 0 Then Exit Sub
        If RowPosition < 0 Or RowPosition > ds_SaleReceipt.Tables(0).Rows.Count - 1 Then
            Blank_All()
            Exit Sub
        End If
        ' The parameter has the same name as the field, so Me. is needed to store it. Out-of-range
        ' calls leave the field unchanged.
        Me.RowPosition = RowPosition
        With ds_SaleReceipt.Tables(0).Rows(RowPosition)
            ' The owner read here is what Edit_SaleReceipt and Delete_SaleReceipt compare against
            ' CurrentUser_Id, and what save_SaleReceipt writes back as @Owner_Id.
            RecordOwner_UserId = .Item("Owner_Id")
            Txt_Id.Text = .Item("complainm_id")
            Txt_DisplayId.Text = .Item("Display_Id")
            Dt_Complain.Value = .Item("dated")
            Txt_Ref.Text = .Item("ref_no")
            SlcMultiCombo_Customer.MyId = .Item("customer_id")
            ' The customer columns come from a left join and can be DBNull, so each is replaced
            ' with an empty string.
            SlcMultiCombo_Customer.MyText = IIf(IsDBNull(.Item("customer_name")), "", .Item("customer_name"))
            Txt_CustId.Text = IIf(IsDBNull(.Item("CustDisplay_Id")), "", .Item("CustDisplay_Id"))
            Txt_CustomerCellNo.Text = IIf(IsDBNull(.Item("customer_cellno")), "", .Item("customer_cellno"))
            Txt_CustomerDetail.Text = IIf(IsDBNull(.Item("customer_address")), "", .Item("customer_address"))
            ' customertype_name, location_name and asset_name are wrapped in ifnull in the query,
            ' so they need no DBNull guard here.
            Txt_CustType.Text = .Item("customertype_name")
            ' The drop-down handler is called directly to fill the combo's list before
            ' ShowComboText selects the stored id.
            Cmb_LetterHead_DropDown(Me, Nothing)
            ShowComboText(Cmb_LetterHead, .Item("letterhead_id"))
            SlcMultiCombo_Location.MyId = .Item("location_id")
            SlcMultiCombo_Location.MyText = .Item("location_name")
            SlcMultiCombo_Asset.MyId = .Item("asset_id")
            SlcMultiCombo_Asset.MyText = .Item("asset_name")
            Cmb_NatureOfComplain_DropDown(Me, Nothing)
            ShowComboText(Cmb_NatureOfComplain, .Item("NatureOfComplain_id"))
            Cmb_Technician_DropDown(Cmb_Technician1, Nothing)
            ShowComboText(Cmb_Technician1, .Item("ForwardedToTechnician1_id"))
            Cmb_Technician_DropDown(Cmb_Technician2, Nothing)
            ShowComboText(Cmb_Technician2, .Item("ForwardedToTechnician2_id"))
            Txt_TechnicianDateTime.Value = .Item("ForwardedToTechnician_DateTime")
            ' The 1/0 column is shown as Yes/No. save_SaleReceipt maps "Yes" back to 1 and any
            ' other text to 0.
            Cmb_ComplainVisited.Text = IIf(.Item("Visited") = 1, "Yes", "No")
            Txt_VisitDateTime.Value = .Item("Visited_DateTime")
            Cmb_ComplainSolved.Text = IIf(.Item("Solved") = 1, "Yes", "No")
            Txt_ComplainSolvedDateTime.Value = .Item("Solved_DateTime")
            Cmb_HowComplainSolved_DropDown(Cmb_HowComplainSolved, Nothing)
            ShowComboText(Cmb_HowComplainSolved, .Item("HowComplainSolved_Id"))
            Cmb_Priority.Text = .Item("Priority")
            Txt_ComplainDetail.Text = .Item("ComplainDetail")
            Txt_ComplainantName.Text = .Item("ComplainantName")
            Txt_ComplainantMobileNo.Text = .Item("ComplainantMobileNo")
            Txt_ComplainantDesignation.Text = .Item("ComplainantDesignation")
            Txt_Remarks.Text = .Item("Remarks")
        End With
        ' A displayed record always ends in the locked, browsing state.
        SetRecordStatus("lock")
    End Sub

    ''' <summary>
    ''' Resets the entry controls to empty values, the current time for dates, and "No" for the
    ''' visited and solved flags. It does nothing unless both combos hold numeric values.
    ''' </summary>
    Public Sub Blank_All()
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        Txt_Id.Text = ""
        Txt_DisplayId.Text = ""
        Dt_Complain.Value = Now
        Txt_Ref.Text = ""
        SlcMultiCombo_Customer.MyId = "" : SlcMultiCombo_Customer.MyText = ""
        Txt_CustId.Text = ""
        Txt_CustomerCellNo.Text = ""
        Txt_CustomerDetail.Text = ""
        Txt_CustType.Text = ""
        SlcMultiCombo_Location.MyId = "" : SlcMultiCombo_Location.MyText = ""
        SlcMultiCombo_Asset.MyId = "" : SlcMultiCombo_Asset.MyText = ""
        SlcMultiCombo_Building.MyId = "" : SlcMultiCombo_Building.MyText = ""
        Cmb_NatureOfComplain.SelectedIndex = -1
        Cmb_Technician1.SelectedIndex = -1
        Cmb_Technician2.SelectedIndex = -1
        Txt_TechnicianDateTime.Value = Now
        Cmb_ComplainVisited.Text = "No"
        Txt_VisitDateTime.Value = Now
        Cmb_ComplainSolved.Text = "No"
        Txt_ComplainSolvedDateTime.Value = Now
        Cmb_HowComplainSolved.SelectedIndex = -1
        Cmb_Priority.SelectedIndex = -1
        Txt_ComplainDetail.Text = ""
        Txt_ComplainantName.Text = ""
        Txt_ComplainantMobileNo.Text = ""
        Txt_ComplainantDesignation.Text = ""
        Txt_Remarks.Text = ""
        ' A blank or new record is owned by the current user, so the ownership checks pass for it.
        RecordOwner_UserId = CurrentUser_Id
    End Sub

    ''' <summary>
    ''' Switches between browsing ("lock") and editing ("unlock"). Any other text returns without
    ''' changing anything.
    ''' </summary>
    Private Sub SetRecordStatus(ByVal Status As String)
        Dim Editable As Boolean
        Select Case Status
            Case "lock" : Editable = False
            Case "unlock" : Editable = True
            Case Else : Exit Sub
        End Select
        ' The id boxes are locked in both states.
        LockTextbox(Txt_Id)
        LockTextbox(Txt_DisplayId)
        Dt_Complain.Enabled = Editable
        Txt_Ref.ReadOnly = Not Editable
        SlcMultiCombo_Customer.Enabled = Editable
        Txt_CustId.ReadOnly = Not Editable
        ' Some controls also need a settings flag. For example, on unlock with LetterHeadEnabled =
        ' 0, the letterhead combo stays disabled.
        Cmb_LetterHead.Enabled = Editable And LetterHeadEnabled <> 0
        SlcMultiCombo_Location.Enabled = Editable And LocationEnabled <> 0
        SlcMultiCombo_Asset.Enabled = Editable
        Cmb_NatureOfComplain.Enabled = Editable And NatureOfComplainEnabled <> 0
        Cmb_Technician1.Enabled = Editable And TechnicianEnabled <> 0
        Cmb_Technician2.Enabled = Editable And TechnicianEnabled <> 0
        Txt_TechnicianDateTime.Enabled = Editable
        Cmb_ComplainVisited.Enabled = Editable
        Txt_VisitDateTime.Enabled = Editable
        Cmb_ComplainSolved.Enabled = Editable
        Txt_ComplainSolvedDateTime.Enabled = Editable
        Cmb_HowComplainSolved.Enabled = Editable
        Cmb_Priority.Enabled = Editable
        Txt_ComplainDetail.ReadOnly = Not Editable
        Txt_ComplainantName.ReadOnly = Not Editable
        Txt_ComplainantMobileNo.ReadOnly = Not Editable
        Txt_ComplainantDesignation.ReadOnly = Not Editable
        Txt_Remarks.ReadOnly = Not Editable
        Lst_Complains.Enabled = Editable
        Lst_Technicians.Enabled = Editable
        Grd_MaintenanceParameters.ReadOnly = Not Editable

        ' The browsing buttons and the Save/Revert pair are toggled in opposite directions, so
        ' only one set is visible at a time.
        Tb_Add.Visible = Not Editable : Tb_Delete.Visible = Not Editable : Tb_Edit.Visible = Not Editable : Tb_find.Visible = Not Editable : Tb_Print.Visible = Not Editable
        Tb_Revert.Visible = Editable : Tb_Save.Visible = Editable
        Tb_Navigation.Visible = Not Editable
    End Sub

    ''' <summary>
    ''' Requires the Add right and both combos. It blanks the form, shows the next ids, applies the
    ''' default location, unlocks the controls and sets AddorEdit to "Add" for save_SaleReceipt.
    ''' </summary>
    Private Sub Add_SaleReceipt()
        Dim sqlAccessCommand As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@UserName) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add'))", conn)
        sqlAccessCommand.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        Dim HasAddRights As Integer = sqlAccessCommand.ExecuteScalar
        If HasAddRights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then Exit Sub
        Tab_Main.SelectedTab = Tab_Main.TabPages("TabMain_Entry")
        Blank_All()
        ' These ids are only for display. save_SaleReceipt computes them again before inserting.
        Txt_Id.Text = NextAvailableID("complain_m", "complainm_id", "")
        ' The display id is numbered separately for each fiscal year, company and voucher type.
        Txt_DisplayId.Text = NextAvailableID("complain_m", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
        ' A nonzero Location_Id is used as the default location for new complaints.
        If Location_Id <> 0 Then SlcMultiCombo_Location.MyId = Location_Id
        SetRecordStatus("unlock")
        AddorEdit = "Add"
        SlcMultiCombo_Customer.Focus()
    End Sub

    ''' <summary>
    ''' Requires an id and a customer. It builds one parameter set, and the same Fields list is used
    ''' for both the insert and the update.
    ''' </summary>
    Private Sub save_SaleReceipt()
        If Txt_Id.Text = "" Then Exit Sub
        ' A customer id that converts to 0 blocks the save.
        If MyConvertToDecimal(SlcMultiCombo_Customer.MyId) = 0 Then
            MsgBox("Select a customer", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim cmd As New MySqlCommand("", conn)
        ' On Add this value is replaced after the id is computed again below.
        cmd.Parameters.AddWithValue("@complainm_id", MyConvertToDecimal(Txt_Id.Text))
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@companies_id", Cmb_Company.SelectedValue)
        cmd.Parameters.AddWithValue("@Owner_Id", RecordOwner_UserId)
        cmd.Parameters.AddWithValue("@dated", Dt_Complain.Value)
        cmd.Parameters.AddWithValue("@ref_no", Txt_Ref.Text)
        cmd.Parameters.AddWithValue("@customer_id", MyConvertToDecimal(SlcMultiCombo_Customer.MyId))
        cmd.Parameters.AddWithValue("@letterhead_id", MyConvertToDecimal(Cmb_LetterHead.SelectedValue))
        cmd.Parameters.AddWithValue("@location_id", MyConvertToDecimal(SlcMultiCombo_Location.MyId))
        cmd.Parameters.AddWithValue("@asset_id", MyConvertToDecimal(SlcMultiCombo_Asset.MyId))
        cmd.Parameters.AddWithValue("@NatureOfComplain_id", MyConvertToDecimal(Cmb_NatureOfComplain.SelectedValue))
        cmd.Parameters.AddWithValue("@ForwardedToTechnician1_id", MyConvertToDecimal(Cmb_Technician1.SelectedValue))
        cmd.Parameters.AddWithValue("@ForwardedToTechnician2_id", MyConvertToDecimal(Cmb_Technician2.SelectedValue))
        cmd.Parameters.AddWithValue("@ForwardedToTechnician_DateTime", Txt_TechnicianDateTime.Value)
        cmd.Parameters.AddWithValue("@Visited", IIf(Cmb_ComplainVisited.Text = "Yes", 1, 0))
        cmd.Parameters.AddWithValue("@Visited_DateTime", Txt_VisitDateTime.Value)
        cmd.Parameters.AddWithValue("@Solved", IIf(Cmb_ComplainSolved.Text = "Yes", 1, 0))
        cmd.Parameters.AddWithValue("@Solved_DateTime", Txt_ComplainSolvedDateTime.Value)
        cmd.Parameters.AddWithValue("@HowComplainSolved_Id", MyConvertToDecimal(Cmb_HowComplainSolved.SelectedValue))
        cmd.Parameters.AddWithValue("@Priority", Cmb_Priority.Text)
        cmd.Parameters.AddWithValue("@ComplainDetail", Txt_ComplainDetail.Text)
        cmd.Parameters.AddWithValue("@ComplainantName", Txt_ComplainantName.Text)
        cmd.Parameters.AddWithValue("@ComplainantMobileNo", Txt_ComplainantMobileNo.Text)
        cmd.Parameters.AddWithValue("@ComplainantDesignation", Txt_ComplainantDesignation.Text)
        cmd.Parameters.AddWithValue("@Remarks", Txt_Remarks.Text)
        Dim Fields As String = "vouchertype_id=@vouchertype_id,fiscalyear_id=@fiscalyear_id,companies_id=@companies_id,Owner_Id=@Owner_Id,dated=@dated,ref_no=@ref_no,customer_id=@customer_id,letterhead_id=@letterhead_id," &
                               "location_id=@location_id,asset_id=@asset_id,NatureOfComplain_id=@NatureOfComplain_id,ForwardedToTechnician1_id=@ForwardedToTechnician1_id,ForwardedToTechnician2_id=@ForwardedToTechnician2_id," &
                               "ForwardedToTechnician_DateTime=@ForwardedToTechnician_DateTime,Visited=@Visited,Visited_DateTime=@Visited_DateTime,Solved=@Solved,Solved_DateTime=@Solved_DateTime,HowComplainSolved_Id=@HowComplainSolved_Id," &
                               "Priority=@Priority,ComplainDetail=@ComplainDetail,ComplainantName=@ComplainantName,ComplainantMobileNo=@ComplainantMobileNo,ComplainantDesignation=@ComplainantDesignation,Remarks=@Remarks"
        ' When AddorEdit is empty, the method returns before writing child rows or reverting, so
        ' the form stays as it is.
        Select Case AddorEdit
            Case "Add"
                ' The ids are computed at save time, so the insert uses values that account for
                ' records saved since Add_SaleReceipt ran.
                Txt_Id.Text = NextAvailableID("complain_m", "complainm_id", "")
                Txt_DisplayId.Text = NextAvailableID("complain_m", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
                cmd.Parameters("@complainm_id").Value = MyConvertToDecimal(Txt_Id.Text)
                ' display_id is set only on insert. The update below leaves both display_id and
                ' complainm_id as they are.
                cmd.Parameters.AddWithValue("@display_id", MyConvertToDecimal(Txt_DisplayId.Text))
                cmd.CommandText = "insert into complain_m set complainm_id=@complainm_id,display_id=@display_id," & Fields
                cmd.ExecuteNonQuery()
                Log(Me.Tag, "ADD", Txt_DisplayId.Text)
            Case "Edit"
                cmd.CommandText = "update complain_m set " & Fields & " where complainm_id=@complainm_id"
                cmd.ExecuteNonQuery()
                Log(Me.Tag, "EDIT", Txt_DisplayId.Text)
            Case Else
                Exit Sub
        End Select
        ' Child rows are written after the master row, using the final Txt_Id.
        Save_Details(AddorEdit)
        AddorEdit = ""
        ' Reloads the list, reselects the saved complaint and locks the form.
        revert_SaleReceipt()
    End Sub

    ''' <summary>
    ''' Discards unsaved changes by reloading every complaint for the selected company and fiscal
    ''' year. It then shows the row whose id matches the id that was on screen. If no row matches,
    ''' as after Revert on an unsaved Add, the form stays blank and locked.
    ''' </summary>
    Private Sub revert_SaleReceipt()
        ' The id must be captured first, because Fill_Master(-1, -1, …) calls Fill_All(-1), which
        ' blanks Txt_Id.
        Dim Id As Decimal = MyConvertToDecimal(Txt_Id.Text)
        AddorEdit = ""
        Fill_Master(-1, -1, Cmb_FiscalYear.SelectedValue, Cmb_Company.SelectedValue)
        For r As Integer = 0 To ds_SaleReceipt.Tables(0).Rows.Count - 1
            ' Every row is compared, and Fill_All runs for each match.
            If ds_SaleReceipt.Tables(0).Rows(r).Item("complainm_id") = Id Then Fill_All(r)
        Next
        SetRecordStatus("lock")
    End Sub

    ' A customer's cell number that the SMS queue would not take (11 digits starting 03) is asked
    ' for again, and a valid answer is kept on the customer.
    Private Sub VerifyCellNumberAndAsk(ByVal CellNo As String)
        ' A number is accepted only when it is exactly 11 characters and begins with "03".
        If Len(CellNo) = 11 And Mid(CellNo, 1, 2) = "03" Then Exit Sub
        ' Without a selected customer there is no row to update, so no prompt is shown.
        If MyConvertToDecimal(SlcMultiCombo_Customer.MyId) = 0 Then Exit Sub
        ' Cancel returns an empty string, which fails the check below, so nothing is updated.
        Dim NewCellNo As String = InputBox("Cell number of " & SlcMultiCombo_Customer.MyText & " is not valid for SMS." & vbNewLine & "Enter cell number (03xxxxxxxxx)", "Cell Number", CellNo)
        If Len(NewCellNo) = 11 And Mid(NewCellNo, 1, 2) = "03" Then
            Dim cmd As New MySqlCommand("update customers set customer_cellno=@customer_cellno where customer_id=@customer_id", conn)
            cmd.Parameters.AddWithValue("@customer_cellno", NewCellNo)
            cmd.Parameters.AddWithValue("@customer_id", MyConvertToDecimal(SlcMultiCombo_Customer.MyId))
            cmd.ExecuteNonQuery()
            Txt_CustomerCellNo.Text = NewCellNo
        End If
    End Sub

    ' Queues an SMS in the sms table for each ticked complaint whose cell number is valid.
    Private Sub SMSqMultiple()
        ' Requires the SMS right on this voucher type.
        Dim cmd_rights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='SMS'))", conn)
        cmd_rights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasRights As Integer = cmd_rights.ExecuteScalar
        If HasRights = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Exit Sub
        Dim sms As String = ""
        For i As Integer = 0 To Grd_Results.RowCount - 1
            ' A row qualifies only when its Selected cell is true and its Cell No is 11 characters
            ' beginning with "03". The matching rows are listed for confirmation.
            If Grd_Results.Rows(i).Cells("Selected").Value And Len(Grd_Results.Rows(i).Cells("Cell No").Value) = 11 And Mid(Grd_Results.Rows(i).Cells("Cell No").Value.ToString, 1, 2) = "03" Then
                sms = sms & vbCrLf & "Dated: " & Grd_Results.Rows(i).Cells("Date").Value & vbTab & "Name: " & Grd_Results.Rows(i).Cells("Party").Value
            End If
        Next
        ' When no row qualifies, no prompt is shown.
        If Len(sms) = 0 Then Exit Sub
        If MsgBox("Do you want to send Complain-SMS to the following ?" & vbCrLf & sms, vbYesNo + vbQuestion) = MsgBoxResult.Yes Then
            For j As Integer = 0 To Grd_Results.RowCount - 1
                ' The same test is repeated, so the rows queued are the ones listed in the prompt.
                If Grd_Results.Rows(j).Cells("Selected").Value And Len(Grd_Results.Rows(j).Cells("Cell No").Value) = 11 And Mid(Grd_Results.Rows(j).Cells("Cell No").Value.ToString, 1, 2) = "03" Then
                    Dim message As String = "Dear Sir," & vbCrLf & "Your Complain # " & Grd_Results.Rows(j).Cells("Trans Id").Value & " dated " & Grd_Results.Rows(j).Cells("Date").Value & " (" & Grd_Results.Rows(j).Cells("Nature Of Complain").Value & ") has been registered. " & Grd_Results.Rows(j).Cells("Party").Value & " [" & Grd_Results.Rows(j).Cells("Party Id").Value & "]"
                    ' Each message gets the next sms_id at the moment of its insert. The number
                    ' and text are passed as parameters.
                    Dim cmdSMSq As New MySqlCommand("insert into sms (sms_id,number,message) values (" & NextAvailableID("sms", "sms_id", "") & ",@number,@message)", conn)
                    cmdSMSq.Parameters.AddWithValue("@number", Grd_Results.Rows(j).Cells("Cell No").Value.ToString)
                    cmdSMSq.Parameters.AddWithValue("@message", message)
                    cmdSMSq.ExecuteNonQuery()
                End If
            Next
            ' The message appears after all inserts. The rows have only been added to the sms
            ' table.
            MessageBox.Show("SMS Sent to SMS-Engine successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
#End Region

End Class
