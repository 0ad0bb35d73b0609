' Writes the form's voucher and its cheque lines to vouchers_m_pending and vouchers_d_pending, and
' handles the edit, delete and line buttons that lead up to a save. Add_JV and Edit_JV set
' AddorEdit, save_JV branches on it and clears it at the end, and after writing, save_JV fetches
' the master rows again with sqlCmd_JV from Fill_Master. In Edit mode each grid line carries an
' Edit_Status that decides whether it is inserted, updated, deleted or only renumbered. New lines
' hold a Rnd placeholder in Id2 until they are stored. When SaveDirect_Enabled is 1, adding or
' deleting a line is written to the database at once.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_JV_Pending
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does nothing for a blank voucher id, so a record must first come from Add_JV or Fill_All.
    ''' Any AddorEdit other than Add or Edit writes nothing but still clears the mode.
    ''' </summary>
    Sub save_JV()
        Dim nextId2 As Integer = 0
        Dim clear_date As String
        Dim chqdated As String
        If Txt_VoucherId.Text = "" Then
            Exit Sub
        End If
        Select Case AddorEdit
            Case "Add"
                ' The voucher id is fetched again here instead of using the one Add_JV put in the
                ' box.
                Txt_VoucherId.Text = NextAvailableID("vouchers_m_pending", "voucher_id", "")
                ' Apostrophes in the description are turned into backticks before escaping, so the
                ' stored text has no single quotes. Owner_Id is set to the current user.
                ExecuteQuery("insert into vouchers_m_pending (voucher_id,display_id,description,fiscalyear_id,companies_id,vouchertype_id,posted,Owner_Id) " &
                                 "values (" & CInt(Txt_VoucherId.Text) & "," & MyConvertToDecimal(Lbl_DisplayId.Text) & ",'" & MySqlHelper.EscapeString(Replace(Txt_Description.Text, "'", "`") & "") & "'," &
                                    Cmb_FiscalYear.SelectedValue & "," & Cmb_Company.SelectedValue & "," & Me.Tag & "," & IsPosted & "," & CurrentUser_Id & ")")
                For checkrow As Integer = 0 To Grd_JV.Rows.Count - 1

                    ' Each line gets its own voucher_id2 just before its insert, and the grid cell
                    ' is updated with it so later edits and deletes of that line can find it by
                    ' Id2.
                    nextId2 = NextAvailableID("vouchers_d_pending", "voucher_id2", "")
                    Grd_JV.Rows(checkrow).Cells("Id2").Value = nextId2
                    Dim Net As Decimal = MyConvertToDecimal(CStr(Grd_JV.Rows(checkrow).Cells("Amount").Value))
                    If SaveDirect_Enabled = 1 Then
                        Grd_JV.Rows(checkrow).Cells("Edit_Status").Value = Detail_EditStatus.Original
                    End If
                    ' A cheque date that is not a date is stored as today. A clear date that is
                    ' not a date is stored as 1901-01-01, which Fill_All shows as an empty cell.
                    chqdated = If(IsDate(Grd_JV.Rows(checkrow).Cells("Chq. Dated").Value), MySqlDateTime(CDate(Grd_JV.Rows(checkrow).Cells("Chq. Dated").Value)), MySqlDateTime(Today))
                    clear_date = If(IsDate(Grd_JV.Rows(checkrow).Cells("Clear Date").Value), MySqlDateTime(CDate(Grd_JV.Rows(checkrow).Cells("Clear Date").Value)), "1901-01-01")
                    ' seq_id is the grid position plus one, so the first line gets 1.
                    ExecuteQuery("insert into vouchers_d_pending (voucher_id,coa_name,narration,currency_id,amount,voucher_id2,seq_id,Bank_Name,Branch_Name,Rec_From,chq_dated,Clear_Date) " &
                        "values (" & Txt_VoucherId.Text & ",'" &
                                    MySqlHelper.EscapeString(Grd_JV.Rows(checkrow).Cells("Account Name").Value & "") & "','" &
                                    MySqlHelper.EscapeString(Replace(CStr(Grd_JV.Rows(checkrow).Cells("Clear Description").Value), "'", "`") & "") & "'," &
                                    Grd_JV.Rows(checkrow).Cells("Curr_Id").Value & "," & Net & "," & nextId2 & "," & (checkrow + 1) & ",'" &
                                     MySqlHelper.EscapeString(Replace(Grd_JV.Rows(checkrow).Cells("Bank Name").Value, "'", "`") & "") & "','" &
                                     MySqlHelper.EscapeString(Replace(Grd_JV.Rows(checkrow).Cells("Branch Name").Value, "'", "`") & "") & "','" &
                                     MySqlHelper.EscapeString(Replace(Grd_JV.Rows(checkrow).Cells("Rec From").Value, "'", "`") & "") & "','" & chqdated & "','" & clear_date & "'" &
                                    ")")

                Next
                ' After the inserts, the master rows are fetched again with sqlCmd_JV, which
                ' orders by display_id. RowPosition then points at the last row fetched, or
                ' becomes -1 when no rows come back.
                ds_JV.Reset()
                da_JV.SelectCommand = sqlCmd_JV
                da_JV.Fill(ds_JV, "vouchers_m_pending")
                RowPosition = ds_JV.Tables(0).Rows.Count - 1


            Case "Edit"


                ExecuteQuery("update vouchers_m_pending set display_id=" & MyConvertToDecimal(Lbl_DisplayId.Text) &
                            ",description = '" & MySqlHelper.EscapeString(Replace(Txt_Description.Text, "'", "`") & "") &
                             "',posted=" & IsPosted &
                             " where voucher_Id = " & MyConvertToDecimal(Txt_VoucherId.Text))

                For checkrow As Integer = 0 To Grd_JV.Rows.Count - 1

                    ' A line that was edited but still has an Id2 below 1 holds the Rnd
                    ' placeholder from Add_JVd and was never stored, so it is inserted instead of
                    ' updated. For example, an Id2 of 0.7 makes the line Inserted, while an Id2 of
                    ' 42 leaves it Edited.
                    If Grd_JV.Rows(checkrow).Cells("Edit_Status").Value = Detail_EditStatus.Edited And
                       MyConvertToDecimal(CStr(Grd_JV.Rows(checkrow).Cells("Id2").Value)) < 1 Then

                        Grd_JV.Rows(checkrow).Cells("Edit_Status").Value = Detail_EditStatus.Inserted
                    End If

                    Select Case Grd_JV.Rows(checkrow).Cells("Edit_Status").Value
                        ' Unchanged lines only have their seq_id set to their current grid
                        ' position.
                        Case Detail_EditStatus.Original
                            ExecuteQuery("update vouchers_d_pending set seq_id=" & checkrow + 1 &
                             " where voucher_id2=" & Grd_JV.Rows(checkrow).Cells("Id2").Value)


                        Case Detail_EditStatus.Inserted
                            ' The new voucher_id2 is one more than the largest in the table, so a
                            ' largest id of 41 gives 42. On an empty table the query gives DBNull
                            ' and 1 is used.
                            Dim cmd_nextId2 As New MySqlCommand("select max(voucher_id2)+1 from vouchers_d_pending ", conn)
                            nextId2 = IIf(TypeOf cmd_nextId2.ExecuteScalar Is System.DBNull, 1, cmd_nextId2.ExecuteScalar)
                            Grd_JV.Rows(checkrow).Cells("Id2").Value = nextId2
                            Dim Amount As Decimal = MyConvertToDecimal(CStr(Grd_JV.Rows(checkrow).Cells("amount").Value))



                            ' In direct-save mode the line is marked Original at once, so a later
                            ' save of the same grid does not insert it again.
                            If SaveDirect_Enabled = 1 Then
                                Grd_JV.Rows(checkrow).Cells("Edit_Status").Value = Detail_EditStatus.Original
                            End If
                            chqdated = If(IsDate(Grd_JV.Rows(checkrow).Cells("Chq. Dated").Value), MySqlDateTime(CDate(Grd_JV.Rows(checkrow).Cells("Chq. Dated").Value)), MySqlDateTime(Today))
                            clear_date = If(IsDate(Grd_JV.Rows(checkrow).Cells("Clear Date").Value), MySqlDateTime(CDate(Grd_JV.Rows(checkrow).Cells("Clear Date").Value)), "1901-01-01")
                            ExecuteQuery("insert into vouchers_d_pending (voucher_Id,coa_name,narration,currency_id,amount,voucher_id2,seq_id,Bank_Name,Branch_Name,Rec_From,chq_dated,Clear_Date) " &
                                  "values (" & CInt(Txt_VoucherId.Text) & ",'" & MySqlHelper.EscapeString(Grd_JV.Rows(checkrow).Cells("Account Name").Value & "") & "','" &
                                  MySqlHelper.EscapeString(Replace(CStr(Grd_JV.Rows(checkrow).Cells("Clear Description").Value), "'", "`") & "") & "'," &
                                  Grd_JV.Rows(checkrow).Cells("Curr_Id").Value & "," & Amount & "," & nextId2 & "," & (checkrow + 1) & ",'" &
                                    MySqlHelper.EscapeString(Replace(Grd_JV.Rows(checkrow).Cells("Bank Name").Value, "'", "`") & "") & "','" &
                                    MySqlHelper.EscapeString(Replace(Grd_JV.Rows(checkrow).Cells("Branch Name").Value, "'", "`") & "") & "','" &
                                    MySqlHelper.EscapeString(Replace(Grd_JV.Rows(checkrow).Cells("Rec From").Value, "'", "`") & "") & "','" & chqdated & "','" & clear_date & "'" &
                                    ")")

                        ' An edited line has every column rewritten from the grid, including
                        ' cheque number, deposit slip and seq_id, and is matched by its stored
                        ' Id2. The date fallbacks are the same as for inserts.
                        Case Detail_EditStatus.Edited
                            Dim Amount As Decimal = MyConvertToDecimal(CStr(Grd_JV.Rows(checkrow).Cells("amount").Value))


                            chqdated = ""
                            If Not IsDate(Grd_JV.Rows(checkrow).Cells("Chq. Dated").Value) Then
                                chqdated = MySqlDateTime(Today)
                            Else
                                chqdated = MySqlDateTime(CType(Grd_JV.Rows(checkrow).Cells("Chq. Dated").Value, DateTime))
                            End If

                            clear_date = ""
                            If Not IsDate(Grd_JV.Rows(checkrow).Cells("Clear Date").Value) Then
                                clear_date = "1901-01-01"
                            Else
                                clear_date = MySqlDateTime(CType(Grd_JV.Rows(checkrow).Cells("Clear Date").Value, DateTime))
                            End If

                            ExecuteQuery("update vouchers_d_pending set voucher_id=" & CInt(Txt_VoucherId.Text) &
                                         " ,chq_detail='" & MySqlHelper.EscapeString(Replace(Grd_JV.Rows(checkrow).Cells("Chq. No.").Value, "'", "`") & "") &
                                         "',chq_dated='" & chqdated &
                                         "',DepositSlip_Detail='" & MySqlHelper.EscapeString(Replace(Grd_JV.Rows(checkrow).Cells("Deposit Slip No.").Value, "'", "`") & "") &
                                         "',coa_name='" & MySqlHelper.EscapeString(Grd_JV.Rows(checkrow).Cells("Account Name").Value & "") &
                                         "',narration='" & MySqlHelper.EscapeString(Replace(CStr(Grd_JV.Rows(checkrow).Cells("Clear Description").Value), "'", "`") & "") &
                                         "',currency_id=" & Grd_JV.Rows(checkrow).Cells("Curr_Id").Value &
                                         ",amount=" & Amount & ",seq_id=" & (checkrow + 1) &
                                         ",Bank_Name='" & MySqlHelper.EscapeString(Replace(Grd_JV.Rows(checkrow).Cells("Bank Name").Value, "'", "`") & "") &
                                         "',Branch_Name='" & MySqlHelper.EscapeString(Replace(Grd_JV.Rows(checkrow).Cells("Branch Name").Value, "'", "`") & "") &
                                         "',Rec_From='" & MySqlHelper.EscapeString(Replace(Grd_JV.Rows(checkrow).Cells("Rec From").Value, "'", "`") & "") &
                                         "',Clear_Date='" & clear_date & "' " &
                             " where voucher_id2=" & Grd_JV.Rows(checkrow).Cells("Id2").Value)

                        ' Deleted lines are removed by Id2; delete_JVd leaves them hidden in the
                        ' grid until this point.
                        Case Detail_EditStatus.Deleted
                            ExecuteQuery("delete from vouchers_d_pending where voucher_id2=" & Grd_JV.Rows(checkrow).Cells("Id2").Value)


                    End Select

                    ExecuteQuery("update vouchers_d_pending set seq_id=" & checkrow + 1 &
                            " where voucher_id2=" & Grd_JV.Rows(checkrow).Cells("Id2").Value)

                Next

                ' The master rows are fetched again so ds_JV holds the saved description, display
                ' id and posted flag; RowPosition is left as it was.
                ds_JV.Reset()
                da_JV.SelectCommand = sqlCmd_JV
                da_JV.Fill(ds_JV, "vouchers_m_pending")
        End Select
        AddorEdit = ""
    End Sub
    Private Sub Tb_Edit_Click(sender As System.Object, e As System.EventArgs) Handles Tb_Edit.Click
        Edit_JV()
    End Sub
    ''' <summary>
    ''' Needs the Edit right for the voucher type. The edit is logged before the blank-id check, so
    ''' an edit on a blank form is logged but changes nothing. The form is unlocked first, and then
    ''' AddorEdit is set to Edit for save_JV to use.
    ''' </summary>
    Private Sub Edit_JV()
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        If CInt(cmd.ExecuteScalar) = 0 Then
            MsgBox("Dont have enough rights", vbCritical)
            Exit Sub
        End If

        Log(Me.Tag, "EDIT", Lbl_DisplayId.Text)
        If Txt_VoucherId.Text = "" Then
            Exit Sub
        End If
        SetRecordStatus("unlock")
        AddorEdit = "Edit"
    End Sub

    Private Sub Tb_Delete_Click(sender As System.Object, e As System.EventArgs) Handles Tb_Delete.Click
        Delete_JV()
    End Sub
    ''' <summary>
    ''' Needs the Delete right and a Yes answer. The master row is deleted before its lines, and
    ''' both are deleted by voucher_id.
    ''' </summary>
    Private Sub Delete_JV()
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Delete'))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        If CInt(cmd.ExecuteScalar) = 0 Then
            MsgBox("Dont have enough rights", vbCritical)
            Exit Sub
        End If

        Log(Me.Tag, "DELETE", Lbl_DisplayId.Text)
        If Txt_VoucherId.Text = "" Then
            Exit Sub
        End If
        Dim Result As Integer
        Result = MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If Result = DialogResult.Yes Then

            ExecuteQuery("delete from vouchers_m_pending where voucher_id=" & Txt_VoucherId.Text)

            ExecuteQuery("delete from vouchers_d_pending where voucher_id=" & Txt_VoucherId.Text)
            MessageBox.Show("Voucher deleted successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)


            ' After the fetch, a RowPosition at or past the end moves to the last row. For
            ' example, five rows at position 4 become four rows, so position 3 is shown. With no
            ' rows left it becomes -1, and Fill_All blanks the form.
            ds_JV.Reset()
            da_JV.SelectCommand = sqlCmd_JV
            da_JV.Fill(ds_JV, "vouchers_m_pending")

            If ds_JV.Tables(0).Rows.Count <= RowPosition Then
                RowPosition = ds_JV.Tables(0).Rows.Count - 1
            End If
            Fill_All(0, RowPosition)
        End If
    End Sub

    Private Sub Tb_AddJVd_Click(sender As System.Object, e As System.EventArgs) Handles Tb_AddJVd.Click
        Add_JVd()
    End Sub
    Private Sub Add_JVd()
        ' Runs only while the line button is visible, and SetRecordStatus decides that, so lines
        ' can't be added to a locked record unless direct saving is on.
        If Not Tb_AddJVd.Visible Then
            Exit Sub
        End If
        Grd_JV.Rows.Add()
        Grd_JV.Rows(Grd_JV.Rows.Count - 1).Cells("Account Name").Value = ""
        Grd_JV.Rows(Grd_JV.Rows.Count - 1).Cells("Clear Description").Value = ""

        ' The new line takes the default currency for the selected company, fiscal year and
        ' CurrencyVoucherType_Id. The first row found is used, so at least one default must exist.
        Dim currencyds As DataSet = MyDataSet("select customertype_id,customertype_name from customer_type where defa=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & CurrencyVoucherType_Id, "customer_type")

        Grd_JV.Rows(Grd_JV.Rows.Count - 1).Cells("Curr_Id").Value = currencyds.Tables(0).Rows(0)(0)
        Grd_JV.Rows(Grd_JV.Rows.Count - 1).Cells("Currency").Value = currencyds.Tables(0).Rows(0)(1)

        Grd_JV.Rows(Grd_JV.Rows.Count - 1).Cells("Amount").Value = "0"
        ' Rnd gives a value below 1, which marks the line as not yet stored; save_JV replaces it
        ' with a real voucher_id2.
        Grd_JV.Rows(Grd_JV.Rows.Count - 1).Cells("Id2").Value = Rnd()
        Grd_JV.Rows(Grd_JV.Rows.Count - 1).Cells("Seq").Value = 0
        Grd_JV.Rows(Grd_JV.Rows.Count - 1).Cells("Edit_Status").Value = Detail_EditStatus.Inserted
        ' In direct-save mode the line is stored at once through the Edit path of save_JV, which
        ' inserts Inserted lines and renumbers the others.
        If SaveDirect_Enabled = 1 Then
            AddorEdit = "Edit"
            save_JV()
        End If
    End Sub

    Private Sub Tb_DeleteJVd_Click(sender As System.Object, e As System.EventArgs) Handles Tb_DeleteJVd.Click
        delete_JVd()
    End Sub
    ''' <summary>
    ''' How a line is removed depends on the mode. With direct saving it is deleted from the table
    ''' after a Yes and removed from the grid. In Edit mode it is only marked Deleted and hidden, so
    ''' Update_Net leaves it out and save_JV deletes it later. In Add mode nothing is stored yet, so
    ''' the row is just removed.
    ''' </summary>
    Private Sub delete_JVd()
        If Grd_JV.CurrentCellAddress.Y < 0 Then ' there is no cell selected within the detail grid
            Exit Sub
        End If
        If Not Tb_DeleteJVd.Visible Then
            Exit Sub
        End If
        If SaveDirect_Enabled = 1 Then
            Dim res
            res = MsgBox("Are you sure, you want to delete the line", MsgBoxStyle.Question Or MsgBoxStyle.YesNo)
            If res = MsgBoxResult.Yes Then
                ExecuteQuery("delete from vouchers_d_pending where voucher_id2=" & Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Id2").Value)
                Grd_JV.Rows.Remove(Grd_JV.CurrentRow)
            End If
            Update_Net()
        ElseIf AddorEdit = "Edit" Then
            Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Edit_Status").Value = Detail_EditStatus.Deleted
            Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Visible = False
            Update_Net()
        ElseIf AddorEdit = "Add" Then
            Grd_JV.Rows.Remove(Grd_JV.CurrentRow)
            Update_Net()
        End If
    End Sub

    Private Sub Grd_JV_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grd_JV.CellEnter
        If Inline_Editing = 1 Then
            GrdCellEditing(Grd_JV)
        End If
    End Sub
    Private Sub grd_jv_RowEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grd_JV.RowEnter
    End Sub
End Class
