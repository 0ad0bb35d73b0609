Imports MySql.Data.MySqlClient


Partial Public Class Frm_Complain
    Inherits System.Windows.Forms.Form


    Private Sub Save_Details(ByVal AddorEdit As String)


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
            ExecuteQuery("insert into complain_natureofcomplains (Complain_Id,NatureOfComplain_Id) values (" & MyConvertToDecimal(Txt_Id.Text) & "," & Itemrow("items_natureOfComplain_id").ToString & ")")
        Next
        For Each Itemrow In Lst_Technicians.CheckedItems
            ExecuteQuery("insert into complain_technicians (Complain_Id,Technician_Id) values (" & MyConvertToDecimal(Txt_Id.Text) & "," & Itemrow("customer_id").ToString & ")")
        Next

        ' Each grid row becomes one complain_maintenanceparam row.
        For x As Integer = 0 To Grd_MaintenanceParameters.RowCount - 1
            'complain_id,Parameter,Value,Unit,Status,seq_id,Detail
            Dim Arr(2, 7) As String

            Arr(0, 0) = "complain_id"
            Arr(1, 0) = MyConvertToDecimal(Txt_Id.Text)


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
            SqlStr = ""
            SqlStr2 = ""
            ' Joins the pairs into a column list and a values list, e.g.
            ' "complain_id,Parameter,Value,..." and "12,'Pressure',3.5,...".
            For i As Integer = 0 To 6
                SqlStr = SqlStr & IIf(SqlStr = "", "", ",") & Arr(0, i)
                SqlStr2 = SqlStr2 & IIf(SqlStr2 = "", "", ",") & Arr(1, i)
            Next
            ExecuteQuery("insert into complain_maintenanceparam (" & SqlStr & ") values (" & SqlStr2 & ")")

        Next

    End Sub


    Private Sub Edit_SaleReceipt()

        'Testing Access Rights
        Dim sqlAccessCommand As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ")" & _
                                      " AND (rights.user_id = (select user_id from users where user_name=@UserName)" & _
                                      " )" & _
                                      " AND (rights.accesstype_id = " & _
                                      "(select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        sqlAccessCommand.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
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

        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then
            Exit Sub
        End If

        If Txt_Id.Text = "" Then Exit Sub

        ' The form is unlocked only after the rights, ownership, selection and id checks pass.
        ' AddorEdit = "Edit" is what makes Save_Details clear the old child rows.
        SetRecordStatus("unlock")
        AddorEdit = "Edit"
    End Sub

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
            cmd1.Parameters.AddWithValue("@Id", Txt_Id.Text)
            cmd1.Connection = conn
            cmd1.ExecuteNonQuery()

            MessageBox.Show("Item deleted successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)


            ' Reset clears the old tables so Tables(0) is the freshly filled complain_m.
            ds_SaleReceipt.Reset()
            da_SaleReceipt.SelectCommand = sqlCmd_SaleReceipt
            da_SaleReceipt.Fill(ds_SaleReceipt, "complain_m")

            ' Keeps the position inside the shrunken list. For example, with 5 rows at position 4,
            ' a delete leaves 4 rows and the position becomes 3. If no rows remain, the position
            ' becomes -1.
            If ds_SaleReceipt.Tables(0).Rows.Count <= RowPosition Then
                RowPosition = ds_SaleReceipt.Tables(0).Rows.Count - 1
            End If

            Fill_All(RowPosition)

        End If

    End Sub

    Private Sub Cmb_Fiscalyear_DropDown(ByVal sender As Object, ByVal e As System.EventArgs)
        fill_fiscalyear()
    End Sub

    Private Sub fill_fiscalyear()
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        ' The list is rebuilt on every drop-down, and the selection is cleared afterwards.
        Cmb_FiscalYear.SelectedIndex = -1
    End Sub


    Private Sub fill_Companies()
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
        Cmb_Company.SelectedIndex = -1
    End Sub


    Private Sub Cmb_CompanyAndFiscalyear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Changing either selection clears the form and hides navigation.
        Setup_Vouchertype()

        Blank_All()
        Move_First.Visible = False

        Move_Last.Visible = False

        Move_Next.Visible = False
        Move_Previous.Visible = False

    End Sub


    Private Sub Cmb_Company_DropDown(ByVal sender As Object, ByVal e As System.EventArgs)
        fill_Companies()
    End Sub


#Region "Navigation"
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
        Fill_All(RowPosition)
    End Sub

    Private Sub Move_First_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Call move2first()
    End Sub

    Private Sub Move_Previous_Click(ByVal sender As Object, ByVal e As System.EventArgs)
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

End Class
