' Loads, shows and prepares scheduled payment or receipt records for the voucher type held in
' Me.Tag. Fill_Master checks the user's Search right and fills ds_JV with the matching master
' rows. It then calls Blank_All and Fill_All, which shows one row by position, loads its detail
' lines into Grd_Schedule and lets Update_Net total them against the entry amount. SetRecordStatus
' switches the screen between browsing ("lock") and editing ("unlock"). Add_JV checks the Add
' right and enters edit state with fresh ids, and revert_JV redisplays the current row and returns
' to browsing.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_Schedule_PaymentReceipt
    Inherits System.Windows.Forms.Form

    Sub Fill_Master(ByVal VOucher_Id As Long, ByVal Row_Position As Long, ByVal FiscalYear_id As Integer, ByVal Company_id As Integer)

        ' The rights lookup yields right_id for this user, voucher type and the Search access
        ' type. When no row matches, ExecuteScalar gives Nothing, which converts to 0, so a
        ' missing right and a null right_id both stop here.
        Dim sqlcmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        sqlcmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim count As Integer = sqlcmd.ExecuteScalar
        If count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Leaves quietly when either combo has no numeric selection, because those values are
        ' pasted into the query below.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then
            Exit Sub
        End If

        ' VOucher_Id -1 means every record of this voucher type, and 0 for year or company falls
        ' back to the combo's selection. For example, Fill_Master(-1, 0, 0, 0) loads all records
        ' for the selected year and company, ordered by Display_Id, and shows the first.
        ' Fill_Master(15, 0, 2, 3) loads only record 15 of year 2 and company 3.
        sqlCmd_JV = New MySqlCommand("SELECT scheduled_trans_m.*, customers.customer_name as Party_name  FROM scheduled_trans_m inner join customers on scheduled_trans_m.party_id=customers.customer_id  WHERE  (scheduled_trans_m.vouchertype_id = (" & Me.Tag & ")) " & _
                                     IIf(VOucher_Id = -1, "", " and scheduled_trans_m.SchTransM_Id=" & VOucher_Id) & _
                                     IIf(FiscalYear_id = 0, " and scheduled_trans_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, " and scheduled_trans_m.fiscalyear_id=" & FiscalYear_id) & _
                                     IIf(Company_id = 0, " and scheduled_trans_m.company_id=" & Cmb_Company.SelectedValue, " and scheduled_trans_m.company_id=" & Company_id) & _
                                     " order by scheduled_trans_m.Display_Id", conn)
        da_JV.SelectCommand = sqlCmd_JV
        ' Reset drops the earlier tables, so Fill_All's Tables(0) holds only this query's rows.
        ds_JV.Reset()
        da_JV.Fill(ds_JV, "scheduled_trans_m")

        ' Blank_All also reloads the Cmb_VoucherType list, which Fill_All then selects from.
        Blank_All()
        Fill_All(Row_Position)
    End Sub

    ''' <summary>
    ''' Shows row RowPosition of ds_JV.Tables(0). With 3 rows, positions 0 to 2 display a record,
    ''' while -1, 3 or an empty table leave the form blank.
    ''' </summary>
    Private Sub Fill_All(ByVal RowPosition As Integer)

        If ds_JV.Tables(0).Rows.Count = 0 Then
            Blank_All()
            Exit Sub
        End If


        If RowPosition < 0 Then
            Blank_All()
            Exit Sub
        End If

        If RowPosition > ds_JV.Tables(0).Rows.Count - 1 Then
            Blank_All()
            Exit Sub
        End If

        ' Keeps the record's owner in a class-level field for use outside this method.
        RecordOwner_UserId = ds_JV.Tables(0).Rows(RowPosition)("Owner_Id")

        ShowComboText(Cmb_FiscalYear, ds_JV.Tables(0).Rows(RowPosition)("fiscalyear_id"))
        ShowComboText(Cmb_Company, ds_JV.Tables(0).Rows(RowPosition)("company_id"))

        Txt_VoucherId.Text = ds_JV.Tables(0).Rows(RowPosition)("SchTransM_Id")
        Txt_DisplayId.Text = ds_JV.Tables(0).Rows(RowPosition)("display_Id")
        SlcMultiCombo_Party.MyId = ds_JV.Tables(0).Rows(RowPosition)("Party_Id")
        SlcMultiCombo_Party.MyText = ds_JV.Tables(0).Rows(RowPosition)("Party_Name")
        ShowComboText(Cmb_VoucherType, ds_JV.Tables(0).Rows(RowPosition)("Entry_VoucherTypeId"))
        SlcMultiCombo_Voucher.MyId = ds_JV.Tables(0).Rows(RowPosition)("Entry_Id")
        SlcMultiCombo_Voucher.MyText = ds_JV.Tables(0).Rows(RowPosition)("Entry_Name")

        Dt_TransActualDate.Value = ds_JV.Tables(0).Rows(RowPosition)("ActualTrans_Date")
        Txt_TransActualAmount.Text = MyConvertToCurrency(ds_JV.Tables(0).Rows(RowPosition)("ActualTrans_Amount"))
        Txt_EntryAmountTotal.Text = MyConvertToCurrency(ds_JV.Tables(0).Rows(RowPosition)("Entry_Amount"))

        ' Clears the grid first, so showing another record replaces its lines instead of appending
        ' to them.
        Grd_Schedule.RowCount = 0
        ' Detail lines come back in date order, with ties broken by detail id. The currency name
        ' comes from customer_type.
        Dim sqlCmd As MySqlCommand = New MySqlCommand("SELECT scheduled_trans_d.* ,customer_type.customertype_name as currency_name FROM scheduled_trans_d inner join customer_type on scheduled_trans_d.currency_id = customer_type.customertype_id WHERE (scheduled_trans_d.SchTransM_Id = " & ds_JV.Tables(0).Rows(RowPosition)("SchTransM_Id") & ") ORDER BY scheduled_trans_d.dated, scheduled_trans_d.SchTransD_Id", conn)
        Dim ds_Fill_Ledger As New DataSet
        Dim da_Fill_Ledger As New MySqlDataAdapter
        da_Fill_Ledger.SelectCommand = sqlCmd
        da_Fill_Ledger.Fill(ds_Fill_Ledger, "scheduled_trans_d")

        With Grd_Schedule
            Dim i As Integer
            For i = 0 To ds_Fill_Ledger.Tables(0).Rows.Count - 1
                ' The signed amount is split into two columns. For example, 250 shows as Debit 250
                ' and Credit 0, and -80 shows as Debit 0 and Credit 80. The detail id and the
                ' Original edit status travel in the last two columns.
                .Rows.Add(Format(ds_Fill_Ledger.Tables(0).Rows(i)("Dated"), "MMM dd, yyyy") _
                   , ds_Fill_Ledger.Tables(0).Rows(i)("Description") _
                   , ds_Fill_Ledger.Tables(0).Rows(i)("currency_id") _
                   , ds_Fill_Ledger.Tables(0).Rows(i)("currency_name") _
                   , MyConvertToCurrency(IIf(ds_Fill_Ledger.Tables(0).Rows(i)("amount") > 0, ds_Fill_Ledger.Tables(0).Rows(i)("amount"), 0)) _
                   , MyConvertToCurrency(IIf(ds_Fill_Ledger.Tables(0).Rows(i)("amount") < 0, System.Math.Abs(ds_Fill_Ledger.Tables(0).Rows(i)("amount")), 0)) _
                   , ds_Fill_Ledger.Tables(0).Rows(i)("SchTransD_Id") _
                   , Detail_EditStatus.Original)
            Next
            .AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.LightGray
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        End With

        ' Runs only after every detail row is in the grid, since it totals the grid.
        Update_Net()

        Call Set_GridColumnAutoSizeMode(Grd_Schedule)
        ' Turning off sorting keeps the grid in the query's date order.
        For Each dc As DataGridViewColumn In Grd_Schedule.Columns
            dc.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

    End Sub

    ''' <summary>
    ''' Sums Debit minus Credit over visible rows only, so hidden rows are excluded. It sets
    ''' Difference to the entry amount minus that sum. For example, an entry of 1,000 with rows of
    ''' Debit 600 and Credit 100 gives a scheduled total of 500 and a difference of 500.
    ''' </summary>
    Private Sub Update_Net()
        Dim i As Integer

        Txt_ScheduledAmountTotal.Text = 0
        For i = 0 To Grd_Schedule.Rows.Count - 1
            If Grd_Schedule.Rows(i).Visible Then
                ' The running total is kept as text in the box and read back each pass. It is
                ' formatted as currency only after the loop.
                Txt_ScheduledAmountTotal.Text = MyConvertToDecimal(Txt_ScheduledAmountTotal.Text) + MyConvertToDecimal(Grd_Schedule.Rows(i).Cells("Debit").Value) - MyConvertToDecimal(Grd_Schedule.Rows(i).Cells("Credit").Value)
            End If
            ' Yields to the message loop at rows 0, 5, 10 and so on, so long grids don't freeze
            ' the window.
            If i Mod 5 = 0 Then
                System.Windows.Forms.Application.DoEvents()
            End If

        Next

        Txt_Difference.Text = MyConvertToCurrency(MyConvertToDecimal(Txt_EntryAmountTotal.Text) - MyConvertToDecimal(Txt_ScheduledAmountTotal.Text))
        Txt_ScheduledAmountTotal.Text = MyConvertToCurrency(Txt_ScheduledAmountTotal.Text)

    End Sub

    ''' <summary>
    ''' Disables the control but keeps black on white, so its value stays readable.
    ''' </summary>
    Sub LockTextbox(ByVal TextBoxname As System.Windows.Forms.Control)

        TextBoxname.Enabled = False
        TextBoxname.BackColor = Color.White
        TextBoxname.ForeColor = Color.Black

    End Sub

    Public Sub UnLockTextbox(ByVal TextBoxname As System.Windows.Forms.Control)

        TextBoxname.Enabled = True
        TextBoxname.BackColor = Color.White
        TextBoxname.ForeColor = Color.Black

    End Sub

    ''' <summary>
    ''' "lock" sets up browsing and "unlock" sets up editing. Any other string changes nothing.
    ''' </summary>
    Private Sub SetRecordStatus(ByVal Status As String)

        Select Case Status
            Case "lock"
                ' The year and company combos are freed for browsing only when the matching
                ' Bounded flag is 0.
                If FiscalYear_Bounded = 0 Then Cmb_FiscalYear.Enabled = True
                If Company_Bounded = 0 Then Cmb_Company.Enabled = True

                Txt_VoucherId.Enabled = False

                LockTextbox(SlcMultiCombo_Party)
                LockTextbox(Cmb_VoucherType)
                LockTextbox(SlcMultiCombo_Voucher)


                Tb_Add.Visible = True
                Tb_Delete.Visible = True
                Tb_Edit.Visible = True
                Tb_find.Visible = True
                Tb_Print.Visible = True

                Tb_Revert.Visible = False
                Tb_Save.Visible = False

                Tb_AddJVd.Visible = False
                Tb_AddJvMultipleD.Visible = False
                Tb_EditJvd.Visible = False
                Tb_DeleteJVd.Visible = False

                Move_First.Visible = True
                Move_Previous.Visible = True
                Move_Next.Visible = True
                Move_Last.Visible = True

            Case "unlock"
                ' While editing, year and company are always fixed, because new ids and saved rows
                ' depend on them.
                Cmb_FiscalYear.Enabled = False
                Cmb_Company.Enabled = False

                Txt_VoucherId.Enabled = False

                UnLockTextbox(SlcMultiCombo_Party)
                UnLockTextbox(Cmb_VoucherType)
                UnLockTextbox(SlcMultiCombo_Voucher)
                Tb_Add.Visible = False
                Tb_Delete.Visible = False
                Tb_Edit.Visible = False
                Tb_find.Visible = False
                Tb_Print.Visible = False

                Tb_Revert.Visible = True
                Tb_Save.Visible = True

                Tb_AddJVd.Visible = True
                Tb_AddJvMultipleD.Visible = True
                Tb_EditJvd.Visible = True
                Tb_DeleteJVd.Visible = True

                Move_First.Visible = False
                Move_Previous.Visible = False
                Move_Next.Visible = False
                Move_Last.Visible = False
        End Select

    End Sub

    Private Sub Tb_Add_Click(sender As Object, e As EventArgs) Handles Tb_Add.Click
        Call Add_JV()
    End Sub


    Private Sub Add_JV()
        ' This is the same rights query as in Fill_Master, but it checks the Add access type.
        Dim sqlcmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add'))", conn)
        sqlcmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim count As Integer = sqlcmd.ExecuteScalar
        If count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Adding needs a fiscal year, because the display id below is numbered per year.
        If Cmb_FiscalYear.Text = "" Then
            Exit Sub
        End If
        ' AddorEdit records that the pending save is a new record.
        AddorEdit = "Add"
        Blank_All()
        SetRecordStatus("unlock")

        ' The internal id is numbered across the whole table. The display id is numbered
        ' separately within each fiscal year, company and voucher type.
        Txt_VoucherId.Text = NextAvailableID("scheduled_trans_m", "SchTransM_Id", "")
        Txt_DisplayId.Text = NextAvailableID("scheduled_trans_m", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")")


    End Sub

    ''' <summary>
    ''' Empties every field and the grid. It reloads the voucher type list, limited to the ids in
    ''' Against_VoucherTypeId.
    ''' </summary>
    Sub Blank_All()
        Txt_VoucherId.Text = ""
        Txt_DisplayId.Text = ""
        SlcMultiCombo_Party.MyText = ""
        SlcMultiCombo_Party.MyId = 0

        Call FillComboBox(Cmb_VoucherType, "vouchertype", "vouchertype.vouchertype_id", "vouchertype.vouchertype_name", " where vouchertype_id in (" & Against_VoucherTypeId & ")", "")

        SlcMultiCombo_Voucher.MyText = ""
        SlcMultiCombo_Voucher.MyId = 0

        Dt_TransActualDate.Value = Today
        Txt_TransActualAmount.Text = "0.00"
        Grd_Schedule.RowCount = 0

        Txt_EntryAmountTotal.Text = 0
        Txt_ScheduledAmountTotal.Text = 0
        Txt_Difference.Text = 0

    End Sub

    ''' <summary>
    ''' Redisplays the record at RowPosition from the loaded ds_JV, which discards on-screen edits
    ''' without querying again.
    ''' </summary>
    Private Sub revert_JV()
        Fill_All(RowPosition)
        SetRecordStatus("lock")
    End Sub

End Class
