' Saves, edits, deletes and browses scheduled payment or receipt vouchers, each kept as one master
' row in scheduled_trans_m plus detail rows in scheduled_trans_d that are edited in Grd_Schedule
' before saving. The AddorEdit field carries the mode between calls: Edit_JV sets it to "Edit"
' after a rights check, save_JV branches on it and clears it, and delete_JVd uses it to choose
' between hiding and removing a grid row. Detail rows are entered through modal dialog forms that
' get this form as SourceForm, and Update_Net is called after each dialog or removal. After a save
' or delete, ds_JV is refilled through da_JV from sqlCmd_JV and Fill_All shows the row at
' RowPosition, which the navigation buttons also move.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_Schedule_PaymentReceipt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the current voucher to the database in the mode held by AddorEdit, then reloads,
    ''' locks the form and clears the mode; saving stops early when no voucher id is shown or when
    ''' the schedule does not balance.
    ''' </summary>
    Private Sub save_JV()

        Dim dCurr_ID As Integer = 0

        If Txt_VoucherId.Text = "" Then Exit Sub
        ' Val reads only the leading number, so a blank or non-numeric Difference counts as 0 and
        ' passes; "0.00" passes while "-12.5" stops the save with a message.
        If Val(Txt_Difference.Text) <> 0 Then
            MsgBox("Difference Found", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Any other AddorEdit value, such as "" after a previous save, skips both branches, but
        ' the reload and lock below still run.
        Select Case AddorEdit
            Case "Add"

                '=====Generate VoucherId
                Txt_VoucherId.Text = NextAvailableID("scheduled_trans_m", "SchTransM_Id", "")
                '=====
                '-------Save Master
                Dim sqlCmdM As New MySqlCommand("insert into scheduled_trans_m ( SchTransM_Id,Vouchertype_Id,Company_Id,FiscalYear_id,Owner_Id,Display_Id,Party_Id,Entry_VoucherTypeId,Entry_Id,Entry_Name,Entry_amount,ActualTrans_Date,ActualTrans_Amount) values (@SchTransM_Id,@Vouchertype_Id,@Company_Id,@FiscalYear_id,@Owner_Id,@Display_Id,@Party_Id,@Entry_VoucherTypeId,@Entry_Id,@Entry_Name,@Entry_amount,@ActualTrans_Date,@ActualTrans_Amount)", conn)
                ' The id here is the text that NextAvailableID just put in Txt_VoucherId; the
                ' detail inserts pass the same text through Val, so master and details share one
                ' key.
                sqlCmdM.Parameters.AddWithValue("@SchTransM_Id", Txt_VoucherId.Text)
                ' The form's Tag holds the voucher type id, the same value Edit_JV and Delete_JV
                ' use in their rights queries.
                sqlCmdM.Parameters.AddWithValue("@Vouchertype_Id", Me.Tag)
                sqlCmdM.Parameters.AddWithValue("@Company_Id", Cmb_Company.SelectedValue)
                sqlCmdM.Parameters.AddWithValue("@FiscalYear_id", Cmb_FiscalYear.SelectedValue)
                sqlCmdM.Parameters.AddWithValue("@Owner_Id", CurrentUser_Id)
                sqlCmdM.Parameters.AddWithValue("@Display_Id", Txt_DisplayId.Text)
                sqlCmdM.Parameters.AddWithValue("@Party_Id", SlcMultiCombo_Party.MyId)
                sqlCmdM.Parameters.AddWithValue("@Entry_VoucherTypeId", Cmb_VoucherType.SelectedValue)
                sqlCmdM.Parameters.AddWithValue("@Entry_Id", SlcMultiCombo_Voucher.MyId)
                sqlCmdM.Parameters.AddWithValue("@Entry_Name", SlcMultiCombo_Voucher.MyText)
                sqlCmdM.Parameters.AddWithValue("@Entry_amount", MyConvertToDecimal(Txt_EntryAmountTotal.Text))
                sqlCmdM.Parameters.AddWithValue("@ActualTrans_Date", MySqlDateTime(Dt_TransActualDate.Value))
                sqlCmdM.Parameters.AddWithValue("@ActualTrans_Amount", MyConvertToDecimal(Txt_TransActualAmount.Text))
                ' The master row is written before any detail row, so every detail insert refers
                ' to a master id that is already stored.
                sqlCmdM.ExecuteNonQuery()
                '----End Save Master

                '-------save Details
                For i As Integer = 0 To Grd_Schedule.Rows.Count - 1
                    ' A new detail id is requested for each grid row, after the previous row's
                    ' insert has already run.
                    dCurr_ID = NextAvailableID("scheduled_trans_d", "SchTransD_Id", "")
                    ' The id is written back into the grid so the row shown matches the stored
                    ' detail row.
                    Grd_Schedule.Rows(i).Cells("SchTransD_Id").Value = dCurr_ID
                    ' Debit and credit fold into one signed Amount: debit 100 and credit 0 store
                    ' 100, while debit 0 and credit 40 store -40.
                    Dim Net_Amount As Decimal = MyConvertToDecimal(Grd_Schedule.Rows(i).Cells("Debit").Value) - MyConvertToDecimal(Grd_Schedule.Rows(i).Cells("Credit").Value)
                    Dim MycmdD As New MySqlCommand("insert into scheduled_trans_d ( SchTransD_Id,SchTransM_Id,Dated,Description,Currency_Id,Amount) values (@SchTransD_Id,@SchTransM_Id,@Dated,@Description,@Currency_Id,@Amount)", conn)
                    MycmdD.Parameters.AddWithValue("@SchTransD_Id", Grd_Schedule.Rows(i).Cells("SchTransD_Id").Value)
                    MycmdD.Parameters.AddWithValue("@SchTransM_Id", Val(Txt_VoucherId.Text))
                    MycmdD.Parameters.AddWithValue("@Dated", MySqlDateTime(Grd_Schedule.Rows(i).Cells("Dated").Value))
                    ' Single quotes become backticks, and the trailing & "" turns a Nothing result
                    ' into an empty string.
                    MycmdD.Parameters.AddWithValue("@Description", Replace(Grd_Schedule.Rows(i).Cells("Description").Value, "'", "`") & "")
                    MycmdD.Parameters.AddWithValue("@Currency_Id", Grd_Schedule.Rows(i).Cells("Curr_Id").Value)
                    MycmdD.Parameters.AddWithValue("@Amount", Net_Amount)
                    MycmdD.ExecuteNonQuery()
                Next
                '---end Save Details
                ds_JV.Reset()
                da_JV.SelectCommand = sqlCmd_JV
                da_JV.Fill(ds_JV, "scheduled_trans_m")
                ' RowPosition points at the last row of the refilled table, so the new voucher is
                ' shown only when sqlCmd_JV returns it last.
                RowPosition = ds_JV.Tables(0).Rows.Count - 1

            Case "Edit"


                '-------Save Master
                Dim sqlCmdM As New MySqlCommand("update scheduled_trans_m set  Party_Id=@Party_Id,Entry_VoucherTypeId=@Entry_VoucherTypeId,Entry_Id=@Entry_Id,Entry_Name=@Entry_Name,Entry_Amount=@Entry_Amount,ActualTrans_Date=@ActualTrans_Date,ActualTrans_Amount=@ActualTrans_Amount where SchTransM_Id = @SchTransM_Id", conn)
                sqlCmdM.Parameters.AddWithValue("@Party_Id", SlcMultiCombo_Party.MyId)
                sqlCmdM.Parameters.AddWithValue("@Entry_VoucherTypeId", Cmb_VoucherType.SelectedValue)
                sqlCmdM.Parameters.AddWithValue("@Entry_Id", SlcMultiCombo_Voucher.MyId)
                sqlCmdM.Parameters.AddWithValue("@Entry_Name", SlcMultiCombo_Voucher.MyText)
                sqlCmdM.Parameters.AddWithValue("@Entry_Amount", MyConvertToDecimal(Txt_EntryAmountTotal.Text))
                sqlCmdM.Parameters.AddWithValue("@ActualTrans_Date", MySqlDateTime(Dt_TransActualDate.Value))
                sqlCmdM.Parameters.AddWithValue("@ActualTrans_Amount", MyConvertToDecimal(Txt_TransActualAmount.Text))
                sqlCmdM.Parameters.AddWithValue("@SchTransM_Id", Val(Txt_VoucherId.Text))
                sqlCmdM.ExecuteNonQuery()
                '----End Save Master

                '---begin save Detail
                For i As Integer = 0 To Grd_Schedule.Rows.Count - 1
                    ' A row marked Edited without a stored id (blank gives Val 0) has never been
                    ' written, so it is switched to Inserted and handled by the insert branch
                    ' instead of an update that would match nothing.
                    If Grd_Schedule.Rows(i).Cells("Edit_Status").Value = Detail_EditStatus.Edited And Val(Grd_Schedule.Rows(i).Cells("SchTransD_Id").Value) < 1 Then Grd_Schedule.Rows(i).Cells("Edit_Status").Value = Detail_EditStatus.Inserted
                    ' Rows are handled by their Edit_Status flag; Original rows need no statement
                    ' and fall through untouched.
                    Select Case Grd_Schedule.Rows(i).Cells("Edit_Status").Value
                        Case Detail_EditStatus.Original
                        Case Detail_EditStatus.Inserted
                            Dim Mcmd_ser As New MySqlCommand("select max(SchTransD_Id)+1 from scheduled_trans_d ", conn)
                            ' New ids here come from the table maximum plus one, e.g. max 57 gives
                            ' 58; an empty table makes the query return DBNull, which becomes 1.
                            dCurr_ID = IIf(TypeOf (Mcmd_ser.ExecuteScalar()) Is DBNull, 1, Mcmd_ser.ExecuteScalar())
                            Grd_Schedule.Rows(i).Cells("SchTransD_Id").Value = dCurr_ID
                            Dim Net_Amount As Decimal = MyConvertToDecimal(Grd_Schedule.Rows(i).Cells("Debit").Value) - MyConvertToDecimal(Grd_Schedule.Rows(i).Cells("Credit").Value)
                            Dim MycmdD As New MySqlCommand("insert into scheduled_trans_d ( SchTransD_Id,SchTransM_Id,Dated,Description,Currency_Id,Amount) values (@SchTransD_Id,@SchTransM_Id,@Dated,@Description,@Currency_Id,@Amount)", conn)
                            MycmdD.Parameters.AddWithValue("@SchTransD_Id", Grd_Schedule.Rows(i).Cells("SchTransD_Id").Value)
                            MycmdD.Parameters.AddWithValue("@SchTransM_Id", Val(Txt_VoucherId.Text))
                            MycmdD.Parameters.AddWithValue("@Dated", MySqlDateTime(Grd_Schedule.Rows(i).Cells("Dated").Value))
                            MycmdD.Parameters.AddWithValue("@Description", Replace(Grd_Schedule.Rows(i).Cells("Description").Value, "'", "`") & "")
                            MycmdD.Parameters.AddWithValue("@Currency_Id", Grd_Schedule.Rows(i).Cells("Curr_Id").Value)
                            MycmdD.Parameters.AddWithValue("@Amount", Net_Amount)
                            MycmdD.ExecuteNonQuery()
                        Case Detail_EditStatus.Edited
                            Dim Net_Amount As Decimal = MyConvertToDecimal(Grd_Schedule.Rows(i).Cells("Debit").Value) - MyConvertToDecimal(Grd_Schedule.Rows(i).Cells("Credit").Value)
                            ' The update is keyed on SchTransD_Id alone, and the row's master id
                            ' is never changed.
                            Dim MycmdD As New MySqlCommand("update scheduled_trans_d set  Dated=@Dated,Description=@Description,currency_id=@Currency_Id,amount=@Amount where SchTransD_Id=@SchTransD_Id", conn)
                            MycmdD.Parameters.AddWithValue("@Dated", MySqlDateTime(Grd_Schedule.Rows(i).Cells("Dated").Value))
                            MycmdD.Parameters.AddWithValue("@Description", Replace(Grd_Schedule.Rows(i).Cells("Description").Value, "'", "`") & "")
                            MycmdD.Parameters.AddWithValue("@Currency_Id", Grd_Schedule.Rows(i).Cells("Curr_Id").Value)
                            MycmdD.Parameters.AddWithValue("@Amount", Net_Amount)
                            MycmdD.Parameters.AddWithValue("@SchTransD_Id", Grd_Schedule.Rows(i).Cells("SchTransD_Id").Value)
                            MycmdD.ExecuteNonQuery()
                        Case Detail_EditStatus.Deleted
                            ' Rows reach this case after delete_JVd has flagged and hidden them;
                            ' the database row is removed only here, at save time.
                            Dim MycmdD As New MySqlCommand("delete from scheduled_trans_d where SchTransD_Id=@SchTransD_Id", conn)
                            MycmdD.Parameters.AddWithValue("@SchTransD_Id", Grd_Schedule.Rows(i).Cells("SchTransD_Id").Value)
                            MycmdD.ExecuteNonQuery()
                    End Select
                Next


                '-----------End Edit 

                ds_JV.Reset()
                ' RowPosition is left as it was, so the edited voucher is shown again at the same
                ' position.
                da_JV.SelectCommand = sqlCmd_JV
                da_JV.Fill(ds_JV, "scheduled_trans_m")
        End Select

        ' Runs for both modes and also when AddorEdit matched neither case.
        Fill_All(RowPosition)

        ' Locking and clearing the mode means a later save with no Edit or Add mode writes
        ' nothing.
        SetRecordStatus("lock")
        AddorEdit = ""

    End Sub

    Private Sub Tb_Edit_Click(sender As Object, e As EventArgs) Handles Tb_Edit.Click
        Edit_JV()
    End Sub
    ''' <summary>
    ''' Allows editing only when the rights query finds a non-zero right_id for this voucher type,
    ''' the logged-in user name and the 'Edit' access type.
    ''' </summary>
    Private Sub Edit_JV()
        Dim mysqlcmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @VoucherType_Id) AND (rights.user_id = (select user_id from users where user_name=@User_Name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        mysqlcmd.Parameters.AddWithValue("@VoucherType_Id", Me.Tag)
        mysqlcmd.Parameters.AddWithValue("@User_Name", Connect_to_Application.Txt_Id.Text)
        ' ifnull turns a null right_id into 0; when no rights row matches, ExecuteScalar gives
        ' Nothing, which converts to 0 in the Integer, so both cases are refused.
        Dim ExecuteRights As Integer = mysqlcmd.ExecuteScalar
        Select Case ExecuteRights
            Case 0
                MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
                Exit Sub
        End Select

        ' The rights check runs even when no voucher is loaded; only then does a blank id end the
        ' call without unlocking.
        If Txt_VoucherId.Text = "" Then Exit Sub
        SetRecordStatus("unlock")
        ' "Edit" makes save_JV take its update path and makes delete_JVd hide and flag rows
        ' instead of removing them.
        AddorEdit = "Edit"
    End Sub

    Private Sub Tb_Delete_Click(sender As Object, e As EventArgs) Handles Tb_Delete.Click
        Delete_JV()
    End Sub
    ''' <summary>
    ''' Uses the same rights query as Edit_JV, with the 'Delete' access type, then asks for
    ''' confirmation before removing the voucher.
    ''' </summary>
    Private Sub Delete_JV()
        Dim mysqlcmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @VoucherType_Id) AND (rights.user_id = (select user_id from users where user_name=@User_Name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Delete'))", conn)
        mysqlcmd.Parameters.AddWithValue("@VoucherType_Id", Me.Tag)
        mysqlcmd.Parameters.AddWithValue("@User_Name", Connect_to_Application.Txt_Id.Text)
        Dim ExecuteRights As Integer = mysqlcmd.ExecuteScalar
        Select Case ExecuteRights
            Case 0
                MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
                Exit Sub
        End Select

        If Txt_VoucherId.Text = "" Then Exit Sub

        Dim response As Integer = MessageBox.Show("Are you Sure ?", "DORNEMEX Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If response = vbYes Then
            ' The master row is deleted first and its detail rows second, both matched on the
            ' voucher id text.
            Dim DeleteM As String = "delete from scheduled_trans_m where SchTransM_Id=@SchTransM_Id"
            Dim MyCommand As New MySqlCommand(DeleteM)
            MyCommand.Connection = conn
            MyCommand.Parameters.AddWithValue("@SchTransM_Id", Txt_VoucherId.Text)
            MyCommand.ExecuteNonQuery()

            Dim DeleteD As String = "delete from scheduled_trans_d where SchTransM_Id=@SchTransM_Id"
            Dim MyCommand2 As New MySqlCommand(DeleteD)
            MyCommand2.Connection = conn
            MyCommand2.Parameters.AddWithValue("@SchTransM_Id", Txt_VoucherId.Text)
            MyCommand2.ExecuteNonQuery()

            MessageBox.Show("Schedule deleted successfully", "DORNEMEX Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ds_JV.Reset()
            da_JV.SelectCommand = sqlCmd_JV
            da_JV.Fill(ds_JV, "scheduled_trans_m")
            ' When the deleted voucher was last, the position steps back: 5 rows at position 4
            ' become 4 rows, and 4 <= 4 sets position 3; an empty table gives -1.
            If ds_JV.Tables(0).Rows.Count <= RowPosition Then
                RowPosition = ds_JV.Tables(0).Rows.Count - 1
            End If
            Fill_All(RowPosition)
        End If
    End Sub

    Private Sub Tb_AddJVd_Click(sender As Object, e As EventArgs) Handles Tb_AddJVd.Click
        Add_JVd()
    End Sub
    ''' <summary>
    ''' The visibility check makes the keypad shortcut in Grd_JV_KeyUp obey the same gate as the
    ''' toolbar button.
    ''' </summary>
    Private Sub Add_JVd()
        If Not Me.Tb_AddJVd.Visible Then Exit Sub
        Dim NewSchAddEdit As New Frm_Schedule_PaymentRecceipt_AddEdit
        NewSchAddEdit.Text = "Add New " & Me.Text
        NewSchAddEdit.SourceForm = Me
        NewSchAddEdit.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' after the dialog returns.
        NewSchAddEdit.Dispose()
        Call Update_Net()
        ' Columns are resized to fit all cells after the dialog may have changed the grid's
        ' contents.
        For a As Integer = 0 To Grd_Schedule.ColumnCount - 1
            Grd_Schedule.Columns.Item(a).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        Next
    End Sub

    Private Sub Tb_AddJvMultipleD_Click(sender As Object, e As EventArgs) Handles Tb_AddJvMultipleD.Click
        Add_JvMultipleD()
    End Sub
    Private Sub Add_JvMultipleD()
        ' Gated on the single-add button's visibility, so both add paths are enabled or blocked
        ' together.
        If Not Me.Tb_AddJVd.Visible Then Exit Sub
        Dim NewSchAddEditMultiple As New Frm_Schedule_PaymentRecceiptMultiple_AddEdit
        NewSchAddEditMultiple.Text = "Add New " & Me.Text
        NewSchAddEditMultiple.SourceForm = Me
        NewSchAddEditMultiple.ShowDialog()
        NewSchAddEditMultiple.Dispose()
        Call Update_Net()
        For a As Integer = 0 To Grd_Schedule.ColumnCount - 1
            Grd_Schedule.Columns.Item(a).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        Next
    End Sub

    Private Sub Tb_EditJVd_Click(sender As Object, e As EventArgs) Handles Tb_EditJvd.Click
        edit_JVd()
    End Sub
    Private Sub edit_JVd()
        ' CurrentCellAddress.Y is -1 when the grid has no current cell, as when it is empty.
        If Grd_Schedule.CurrentCellAddress.Y < 0 Then Exit Sub
        If Not Me.Tb_EditJvd.Visible Then Exit Sub
        Dim NewSchAddEdit As New Frm_Schedule_PaymentRecceipt_AddEdit
        NewSchAddEdit.Text = "Edit " & Me.Text
        NewSchAddEdit.SourceForm = Me
        With NewSchAddEdit
            .Dt_Schedule.Value = Grd_Schedule.Rows(Grd_Schedule.CurrentCellAddress.Y).Cells("Dated").Value
            .Txt_Description.Text = Grd_Schedule.Rows(Grd_Schedule.CurrentCellAddress.Y).Cells("Description").Value
            ' The dialog's currency dropdown handler is called before ShowComboText selects the
            ' row's Curr_Id in that combo.
            .Cmb_Currency_DropDown(Me, Nothing)
            ShowComboText(.Cmb_Currency, Grd_Schedule.Rows(Grd_Schedule.CurrentCellAddress.Y).Cells("Curr_Id").Value)
            ' Debit is tested first; a row with both amounts zero or blank sets neither field,
            ' leaving the dialog's defaults.
            If Val(Grd_Schedule.Rows(Grd_Schedule.CurrentCellAddress.Y).Cells("Debit").Value) > 0 Then
                .Txt_Amount.Text = Grd_Schedule.Rows(Grd_Schedule.CurrentCellAddress.Y).Cells("Debit").Value
                .Cmb_AmountType.Text = "Debit"
            ElseIf Val(Grd_Schedule.Rows(Grd_Schedule.CurrentCellAddress.Y).Cells("Credit").Value) > 0 Then
                .Txt_Amount.Text = Grd_Schedule.Rows(Grd_Schedule.CurrentCellAddress.Y).Cells("Credit").Value
                .Cmb_AmountType.Text = "Credit"
            End If
            ' The detail id goes to the dialog; a row not yet saved carries a blank or zero id
            ' here.
            .Txt_VoucherId2.Text = Grd_Schedule.Rows(Grd_Schedule.CurrentCellAddress.Y).Cells("SchTransD_Id").Value
            .ShowDialog()
            ' In Add mode the edited row is flagged Inserted; save_JV's Add branch inserts every
            ' grid row regardless of the flag.
            If AddorEdit = "Add" Then Grd_Schedule.Rows(Grd_Schedule.CurrentCellAddress.Y).Cells("Edit_Status").Value = Detail_EditStatus.Inserted
            Call Update_Net()
            .Dispose()
        End With
        For a As Integer = 0 To Grd_Schedule.ColumnCount - 1
            Grd_Schedule.Columns.Item(a).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        Next
    End Sub

    Private Sub Tb_DeleteJVd_Click(sender As Object, e As EventArgs) Handles Tb_DeleteJVd.Click
        delete_JVd()
    End Sub
    ''' <summary>
    ''' In Edit mode the row stays in the grid, hidden and flagged Deleted, so save_JV can issue the
    ''' delete; in Add mode nothing is stored yet, so the row is removed outright.
    ''' </summary>
    Private Sub delete_JVd()
        If Grd_Schedule.CurrentCellAddress.Y < 0 Then Exit Sub
        If Not Me.Tb_DeleteJVd.Visible Then Exit Sub
        Dim Response = MessageBox.Show("Are you Sure ?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Response = vbYes Then
            ' With no mode set, confirming changes no row and only Update_Net runs.
            If AddorEdit = "Edit" Then
                Grd_Schedule.Rows(Grd_Schedule.CurrentCellAddress.Y).Cells("Edit_Status").Value = Detail_EditStatus.Deleted
                Grd_Schedule.Rows(Grd_Schedule.CurrentCellAddress.Y).Visible = False
            ElseIf AddorEdit = "Add" Then
                Grd_Schedule.Rows.Remove(Grd_Schedule.CurrentRow)
            End If
            Call Update_Net()
        End If
    End Sub

    Private Sub Grd_JV_DoubleClick(sender As Object, e As EventArgs) Handles Grd_Schedule.DoubleClick
        edit_JVd()
    End Sub

    ''' <summary>
    ''' Keypad minus and Delete both remove the current row, keypad plus adds one and F2 edits it.
    ''' </summary>
    Private Sub Grd_JV_KeyUp(sender As Object, e As KeyEventArgs) Handles Grd_Schedule.KeyUp
        Select Case e.KeyCode
            Case Keys.Subtract
                delete_JVd()
            Case Keys.Add
                Add_JVd()
            Case Keys.Delete
                delete_JVd()
            Case Keys.F2
                edit_JVd()
        End Select
    End Sub

    Private Sub Move_First_Click(sender As Object, e As EventArgs) Handles Move_First.Click
        RowPosition = 0
        Fill_All(RowPosition)
    End Sub

    Private Sub Move_Previous_Click(sender As Object, e As EventArgs) Handles Move_Previous.Click
        ' Moving before the first record shows a message and clamps the position to 0 without
        ' reloading.
        RowPosition -= 1
        If RowPosition < 0 Then
            MsgBox("No previous records found", MsgBoxStyle.OkOnly, "DORNEMEX Accounting")
            RowPosition = 0
            Exit Sub
        End If
        Fill_All(RowPosition)
    End Sub

    Private Sub Move_Next_Click(sender As Object, e As EventArgs) Handles Move_Next.Click
        RowPosition += 1
        ' Moving past the end clamps to the last index; an empty table leaves the position at -1.
        If RowPosition > (ds_JV.Tables(0).Rows.Count - 1) Then
            MsgBox("Records finished", MsgBoxStyle.OkOnly, "DORNEMEX Accounting")
            RowPosition = ds_JV.Tables(0).Rows.Count - 1
            Exit Sub
        End If
        Fill_All(RowPosition)
    End Sub

    Private Sub Move_Last_Click(sender As Object, e As EventArgs) Handles Move_Last.Click
        ' An empty table gives -1, which is passed straight to Fill_All.
        RowPosition = ds_JV.Tables(0).Rows.Count - 1
        Fill_All(RowPosition)
    End Sub

    Private Sub Tb_Revert_Click(sender As Object, e As EventArgs) Handles Tb_Revert.Click
        ' Yes runs the normal save path, which still returns early on a blank voucher id or a
        ' non-zero difference; No calls revert_JV.
        Dim x = MsgBox("Do you want to save ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If x = vbYes Then
            Call Tb_Save_Click(sender, e)
        Else
            revert_JV()
        End If
    End Sub

    Private Sub Tb_Save_Click(sender As Object, e As EventArgs) Handles Tb_Save.Click
        save_JV()
    End Sub

End Class
