' Loads pending vouchers of the form's voucher type (Me.Tag) and switches the form between
' browsing and editing. Fill_Master checks the user's Search right, then queries
' vouchers_m_pending into ds_JV, filtered by type, fiscal year and company. Fill_All then picks
' one master row, shows its header and rebuilds Grd_JV from its vouchers_d_pending rows.
' Update_Net totals the visible amounts. Add_JV checks the Add right, clears and unlocks the form
' and assigns new ids, while revert_JV reloads the current row and relocks. ds_JV, RowPosition,
' AddorEdit and SaveDirect_Enabled are form-level state shared with the rest of the class.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_JV_Pending
    Inherits System.Windows.Forms.Form

#Region "Fill"

    Public Sub Fill_Master(ByVal VOucher_Id As Long, ByVal rowPosition As Long)
        'Check Rights
        Dim RightsCount As Integer
        ' The scalar is the right_id of a rights row matching this voucher type, the logged-in
        ' user name and the Search access type; ifnull turns a null right_id into 0.
        Dim sqlCmd_Rights As New MySqlCommand(("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))"), conn)
        sqlCmd_Rights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' When no row matches, ExecuteScalar returns Nothing, which becomes 0 in an Integer, so a
        ' missing right and a zero right both stop here.
        RightsCount = sqlCmd_Rights.ExecuteScalar
        If RightsCount = 0 Then
            MsgBox("Dont have enough rights", vbCritical)
            Exit Sub
        End If

        ' Both combo values are concatenated into the query, so non-numeric selections end the
        ' load before any SQL is built.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' A VOucher_Id of -1 drops the voucher_id condition and loads every voucher of the type.
        ' Nonzero FiscalYear_id or Company_Id override the combos: with FiscalYear_id 0 and combo
        ' value 3 the clause is "and fiscalyear_id=3". Ordering by display_id fixes what row
        ' positions mean.
        sqlCmd_JV = New MySqlCommand("SELECT vouchers_m_pending.* FROM vouchers_m_pending  WHERE  (vouchers_m_pending.vouchertype_id = (" & Me.Tag & ")) " & IIf(VOucher_Id = -1, "", " and vouchers_m_pending.voucher_id=" & VOucher_Id) & IIf(FiscalYear_id = 0, " and vouchers_m_pending.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, " and vouchers_m_pending.fiscalyear_id=" & FiscalYear_id) & IIf(Company_Id = 0, " and vouchers_m_pending.companies_id=" & Cmb_Company.SelectedValue, " and vouchers_m_pending.companies_id=" & Company_Id) & " order by vouchers_m_pending.display_id", conn)

        da_JV.SelectCommand = sqlCmd_JV
        ' Reset discards earlier tables so that Tables(0) in Fill_All is this query's result.
        ds_JV.Reset()
        da_JV.Fill(ds_JV, "vouchers_m_pending")
        ' The form is cleared first so an empty result leaves nothing from the previous record on
        ' screen.
        Blank_All()
        Fill_All(VOucher_Id, rowPosition)

    End Sub

    ''' <summary>
    ''' Chooses a master row by voucher id or by position, shows its header fields, then reloads the
    ''' detail grid. RowPosition is ByVal, so the search below leaves the caller's value unchanged.
    ''' </summary>
    Private Sub Fill_All(VoucherM_Id As Long, RowPosition As Integer)
        Dim dr As DataGridViewRow
        If ds_JV.Tables(0).Rows.Count = 0 Then
            Blank_All()
            Exit Sub
        End If
        ' A positive id takes priority over RowPosition. The scan runs from the last row down and
        ' stops at the first match, so the highest-indexed matching row is used.
        If Not VoucherM_Id <= 0 Then
            RowPosition = ds_JV.Tables(0).Rows.Count - 1
            While RowPosition >= 0
                If ds_JV.Tables(0).Rows(RowPosition).Item("voucher_id") = VoucherM_Id Then Exit While
                RowPosition = RowPosition - 1
            End While
        Else
            ' For an id of zero or less, RowPosition is used as given; with 3 rows, a position of
            ' -1 or 3 blanks the form instead of indexing.
            If RowPosition < 0 Then
                Blank_All()
                Exit Sub
            End If
            If RowPosition > ds_JV.Tables(0).Rows.Count - 1 Then
                Blank_All()
                Exit Sub
            End If
        End If
        ' The navigation toolbar stays hidden while the record loads and is shown again at the
        ' end.
        Me.Tb_Navigation.Visible = False
        RecordOwner_UserId = ds_JV.Tables(0).Rows(RowPosition).Item("Owner_Id")
        IsPosted = ds_JV.Tables(0).Rows(RowPosition).Item("posted")
        ShowComboText(Me.Cmb_FiscalYear, ds_JV.Tables(0).Rows(RowPosition).Item("fiscalyear_id"))
        ShowComboText(Me.Cmb_Company, ds_JV.Tables(0).Rows(RowPosition).Item("companies_id"))
        Txt_VoucherId.Text = ds_JV.Tables(0).Rows(RowPosition).Item("voucher_Id").ToString
        Lbl_DisplayId.Text = ds_JV.Tables(0).Rows(RowPosition).Item("display_Id")
        Txt_Description.Text = ds_JV.Tables(0).Rows(RowPosition).Item("description").ToString
        Log(Me.Tag, "FILL RECORD", Lbl_DisplayId.Text)

        Grd_JV.RowCount = 0
        Dim sqlCmd_JVd As MySqlCommand
        Dim ds_JVd As DataSet
        Dim da_JVd As MySqlDataAdapter

        ' Details are ordered by cheque date. The inner join leaves out detail rows whose
        ' currency_id has no customer_type row.
        sqlCmd_JVd = New MySqlCommand("SELECT vouchers_d_pending.*, customer_type.customertype_name as currency_name  FROM vouchers_d_pending inner join customer_type on vouchers_d_pending.currency_id = customer_type.customertype_id  WHERE vouchers_d_pending.voucher_id = " & ds_JV.Tables(0).Rows(RowPosition).Item("voucher_id") & " ORDER BY vouchers_d_pending.chq_dated asc", conn)
        ds_JVd = New DataSet
        da_JVd = New MySqlDataAdapter
        da_JVd.SelectCommand = sqlCmd_JVd
        da_JVd.Fill(ds_JVd, "vouchers_d_pending")

        With Grd_JV

            Dim i As Integer
            For i = 0 To ds_JVd.Tables(0).Rows.Count - 1
                dr = New DataGridViewRow
                dr.CreateCells(Grd_JV)
                dr.Cells(.Columns("Chq. No.").Index).Value = ds_JVd.Tables(0).Rows(i).Item("chq_detail")
                dr.Cells(.Columns("Bank Name").Index).Value = ds_JVd.Tables(0).Rows(i).Item("Bank_Name")
                dr.Cells(.Columns("Branch Name").Index).Value = ds_JVd.Tables(0).Rows(i).Item("Branch_Name")
                dr.Cells(.Columns("Deposit Slip No.").Index).Value = ds_JVd.Tables(0).Rows(i).Item("DepositSlip_Detail")
                dr.Cells(.Columns("Curr_Id").Index).Value = ds_JVd.Tables(0).Rows(i).Item("currency_id")
                dr.Cells(.Columns("Currency").Index).Value = ds_JVd.Tables(0).Rows(i).Item("currency_name")
                dr.Cells(.Columns("Amount").Index).Value = MyConvertToCurrency_X(ds_JVd.Tables(0).Rows(i).Item("amount"), Decimals)
                dr.Cells(.Columns("Chq. Dated").Index).Value = ds_JVd.Tables(0).Rows(i).Item("chq_dated")
                dr.Cells(.Columns("Account Name").Index).Value = ds_JVd.Tables(0).Rows(i).Item("coa_name")
                dr.Cells(.Columns("Rec From").Index).Value = ds_JVd.Tables(0).Rows(i).Item("Rec_From")
                ' A stored clear date of 1901-01-01 is displayed as an empty cell.
                dr.Cells(.Columns("Clear Date").Index).Value = IIf(ds_JVd.Tables(0).Rows(i).Item("Clear_Date") = "1901-01-01", "", ds_JVd.Tables(0).Rows(i).Item("Clear_Date"))
                dr.Cells(.Columns("Clear Description").Index).Value = ds_JVd.Tables(0).Rows(i).Item("narration")
                dr.Cells(.Columns("Id2").Index).Value = ds_JVd.Tables(0).Rows(i).Item("voucher_id2")
                ' Seq is the 1-based grid position in cheque-date order. The update below writes
                ' the same number to seq_id for that voucher_id2, so stored sequence follows
                ' display order each time a voucher is shown.
                dr.Cells(.Columns("Seq").Index).Value = (i + 1)
                ' Every loaded row starts with Edit_Status Original.
                dr.Cells(.Columns("Edit_Status").Index).Value = Detail_EditStatus.Original
                Grd_JV.Rows.Add(dr)
                ExecuteQuery("update vouchers_d_pending set seq_id=" & (i + 1) & " where voucher_id2=" & ds_JVd.Tables(0).Rows(i).Item("voucher_id2"))
            Next
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        End With
        ' Sorting is disabled so grid order keeps matching the Seq numbers written above.
        For Each col As DataGridViewColumn In Grd_JV.Columns
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        Update_Net()
        Me.Tb_Navigation.Visible = True
        Txt_Description.Focus()
        Dispose_Holder(Panel1)
    End Sub

    ''' <summary>
    ''' Sums Amount over visible rows only, so rows hidden in the grid are left out of the total.
    ''' The running sum is kept in the text box and converted back to decimal on each pass, then
    ''' formatted once with Decimals.
    ''' </summary>
    Private Sub Update_Net()
        Txt_AmountTotal.Text = 0
        For i = 0 To Grd_JV.Rows.Count - 1
            If Grd_JV.Rows(i).Visible = True Then
                Txt_AmountTotal.Text = MyConvertToDecimal(Txt_AmountTotal.Text) + MyConvertToDecimal(Grd_JV.Rows(i).Cells("Amount").Value)
            End If
        Next
        Txt_AmountTotal.Text = MyConvertToCurrency_X(Txt_AmountTotal.Text, Decimals)
    End Sub
#End Region

#Region "Utilities"


    ''' <summary>
    ''' "lock" sets browsing mode and "unlock" sets editing mode; any other value changes only the
    ''' shared colours at the end. With SaveDirect_Enabled = 1, detail add/delete and the
    ''' description stay usable while locked, and navigation stays visible while unlocked.
    ''' </summary>
    Private Sub SetRecordStatus(ByVal Status As String)

        Select Case Status
            Case "lock"
                ' The combos are re-enabled only when the matching Bounded flag is 0.
                If FiscalYear_Bounded = 0 Then Cmb_FiscalYear.Enabled = True
                If Company_Bounded = 0 Then Cmb_Company.Enabled = True
                Txt_VoucherId.Enabled = False

                Tb_Add.Visible = True
                Tb_Delete.Visible = True
                If SaveDirect_Enabled = 0 Then
                    Tb_Edit.Visible = True
                Else
                    Tb_Edit.Visible = False
                End If

                Tb_find.Visible = True
                Tb_Print.Visible = True
                Tb_Revert.Visible = False
                Tb_Save.Visible = False
                If SaveDirect_Enabled = 0 Then
                    Tb_AddJVd.Visible = False
                    Tb_DeleteJVd.Visible = False
                    Txt_Description.Enabled = False
                Else
                    Tb_AddJVd.Visible = True
                    Tb_DeleteJVd.Visible = True
                    Txt_Description.Enabled = True
                End If
                Move_First.Visible = True
                Move_Previous.Visible = True
                Tb_Refresh.Visible = True
                Move_Next.Visible = True
                Move_Last.Visible = True
            Case "unlock"
                Cmb_FiscalYear.Enabled = False
                Cmb_Company.Enabled = False
                Txt_VoucherId.Enabled = False
                Txt_Description.Enabled = True

                If SaveDirect_Enabled = 0 Then
                    Tb_Add.Visible = False
                    Tb_Delete.Visible = False
                    Tb_Edit.Visible = False
                    Tb_find.Visible = False
                    Tb_Print.Visible = False
                    Tb_Revert.Visible = True
                    Tb_Save.Visible = True
                End If
                Tb_AddJVd.Visible = True
                Tb_DeleteJVd.Visible = True
                If SaveDirect_Enabled = 0 Then
                    Move_First.Visible = False
                    Move_Previous.Visible = False
                    Tb_Refresh.Visible = False
                    Move_Next.Visible = False
                    Move_Last.Visible = False
                End If
        End Select
        '' Common Setting - lock & unlock -------
        Txt_VoucherId.BackColor = System.Drawing.Color.White
        Txt_VoucherId.ForeColor = System.Drawing.Color.Black
        Txt_Description.BackColor = System.Drawing.Color.White
        Txt_Description.ForeColor = System.Drawing.Color.Black
    End Sub

#End Region

#Region "Button_Add "
    Private Sub Tb_Add_Click(sender As System.Object, e As System.EventArgs) Handles Tb_Add.Click
        Add_JV()
    End Sub

    Private Sub Add_JV()
        Dim RightsCount As Integer
        ' This is the same rights lookup as in Fill_Master, checking the Add access type instead.
        Dim sqlCmd_Rights As New MySqlCommand(("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add'))"), conn)
        sqlCmd_Rights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        RightsCount = sqlCmd_Rights.ExecuteScalar
        If RightsCount = 0 Then
            MsgBox("Dont have enough rights", vbCritical)
            Exit Sub
        End If
        Log(Me.Tag, "ADD", "")
        ' The add is logged before this check, so it is recorded even when no fiscal year is
        ' chosen.
        If Cmb_FiscalYear.Text = "" Then Exit Sub
        AddorEdit = "Add"
        Blank_All()
        SetRecordStatus("unlock")
        ' voucher_id is requested across the whole table. display_id is requested with a where
        ' clause limited to the selected fiscal year, company and voucher type.
        Txt_VoucherId.Text = NextAvailableID("vouchers_m_pending", "voucher_id", "")
        Lbl_DisplayId.Text = NextAvailableID("vouchers_m_pending", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")")
        ' In direct-save mode the new voucher is saved immediately, without waiting for the Save
        ' button.
        If SaveDirect_Enabled = 1 Then
            save_JV()
        End If
    End Sub

    ''' <summary>
    ''' Resets the header fields, IsPosted, the grid and the total; the combos and ds_JV are not
    ''' touched.
    ''' </summary>
    Public Sub Blank_All()
        IsPosted = 0
        Txt_VoucherId.Text = ""
        Lbl_DisplayId.Text = ""
        Txt_Description.Text = ""
        Grd_JV.RowCount = 0
        Txt_AmountTotal.Text = 0
    End Sub


#End Region

#Region "Button_Revert"


    Private Sub revert_JV()
        ' Passing 0 forces the position path, so the row at RowPosition is reloaded from ds_JV and
        ' unsaved on-screen edits are discarded. An out-of-range position leaves the form blank.
        Fill_All(0, RowPosition)
        SetRecordStatus("lock")
    End Sub

#End Region

End Class
