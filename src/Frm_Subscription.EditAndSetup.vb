' Edit, delete and search on the subscription header are gated by a per-user rights lookup for the
' voucher type held in Me.Tag, and edit and delete also by a record ownership check. Detail rows
' in Grd_Subscription are added or edited through a modal Frm_SubscriptionAddEdit dialog, and
' removed by marking or deleting grid rows. Setup_VoucherType reads the vouchertype_trans settings
' for the selected company and fiscal year into form-level fields, and those fields decide which
' controls and grid columns appear. Navigation moves RowPosition over ds_subscription.Tables(0)
' and redraws through Fill_All, while toolbar, key and double-click handlers only forward to these
' routines.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_Subscription
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the raw LocationEnabled column from vouchertype_trans as loaded by Setup_VoucherType,
    ''' which then compares it with 0 to enable or disable Cmb_Location.
    ''' </summary>
    Public LocationEnabled As Object

    ''' <summary>
    ''' Checks run in a fixed order: Edit right, ownership, non-empty fiscal year and company,
    ''' non-empty Id. Only when all pass is the record unlocked and AddorEdit set to "Edit", the
    ''' value delete_subscriptiond reads to choose soft deletion of detail rows. The last two checks
    ''' exit without a message.
    ''' </summary>
    Sub Edit_subscription()

        Dim cmd_Rights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @VoucherTypeId) AND (rights.user_id = (select user_id from users where user_name=@UserName) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        cmd_Rights.Parameters.AddWithValue("@VoucherTypeId", Me.Tag)
        cmd_Rights.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        ' ifnull turns a null right_id into 0, and when no rights row matches, ExecuteScalar
        ' returns Nothing, which converts to 0 here, so both cases fail the check below.
        Dim Rights As Integer = cmd_Rights.ExecuteScalar
        If Rights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Passes when the current user owns the record or IsParentOfUser(owner, current) returns
        ' True; because Or is not short-circuiting, IsParentOfUser is called even when the user is
        ' the owner.
        If ((RecordOwner_UserId = CurrentUser_Id) Or (IsParentOfUser(RecordOwner_UserId, CurrentUser_Id))) = False Then
            MsgBox("Record ownership conflict", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then
            Exit Sub
        End If
        If Txt_Id.Text = "" Then
            Exit Sub
        End If

        ' AddorEdit is set only after the unlock, so every early exit above leaves the previous
        ' mode untouched.
        SetRecordStatus("unlock")
        AddorEdit = "Edit"
    End Sub

    ''' <summary>
    ''' After the same rights and ownership gates (here for the Delete access type) and a
    ''' confirmation, rows are removed from subscription_m, subscription_d and
    ''' subscription_duedates. The stored procedure then runs for the customer's account over the
    ''' fiscal year range, and the list reloads.
    ''' </summary>
    Private Sub Delete_subscription()
        Dim cmd_Rights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @VoucherTypeId) AND (rights.user_id = (select user_id from users where user_name=@UserName) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Delete'))", conn)
        cmd_Rights.Parameters.AddWithValue("@VoucherTypeId", Me.Tag)
        cmd_Rights.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        Dim Rights As Integer = cmd_Rights.ExecuteScalar
        If Rights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If ((RecordOwner_UserId = CurrentUser_Id) Or (IsParentOfUser(RecordOwner_UserId, CurrentUser_Id))) = False Then
            MsgBox("Record ownership conflict", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If Txt_Id.Text = "" Then
            Exit Sub
        End If

        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then
            Exit Sub
        End If

        Dim MsgBox_Message As Integer
        ' MessageBox.Show returns a DialogResult; the comparison with MsgBoxResult.Yes holds
        ' because both enums give Yes the value 6.
        MsgBox_Message = MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If MsgBox_Message = MsgBoxResult.Yes Then 'if YES chosen.........
            ' Header and details are both keyed by the text in Txt_Id, the header being deleted
            ' first.
            Dim cmd_header As New MySqlCommand("delete from subscription_m where subscriptionm_id=@Id")
            cmd_header.Connection = conn
            cmd_header.Parameters.AddWithValue("@Id", Txt_Id.Text)
            cmd_header.ExecuteNonQuery()

            Dim cmd_details As New MySqlCommand("delete from subscription_d where subscriptionm_id=@Id")
            cmd_details.Connection = conn
            cmd_details.Parameters.AddWithValue("@Id", Txt_Id.Text)
            cmd_details.ExecuteNonQuery()

            ' Due dates are removed by customer, not by subscription id, so every due-date row of
            ' the selected customer goes, with the id concatenated into the SQL as a decimal.
            Dim cmd_SubduesDelete As New MySqlCommand("delete from subscription_duedates where customer_id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId), conn)
            cmd_SubduesDelete.ExecuteNonQuery()

            ' Built here but only executed when p1 is filled, giving the customer's
            ' customer_coaid.
            Dim CmdCoaId As New MySqlCommand("select customer_coaid from customers where customer_id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId), conn)
            'Subscription voucher
            Dim Cmd_Suspension As New MySqlCommand("proc_AccSubscriptionTransCoa", conn)
            ' The procedure receives the customer's account id and the global fiscal year start
            ' and end dates, each converted through MySqlDateTime.
            Cmd_Suspension.CommandType = CommandType.StoredProcedure
            Dim p1 As Object = Cmd_Suspension.Parameters.Add("v_coa_id", MySqlDbType.Int64)
            Dim p2 As Object = Cmd_Suspension.Parameters.Add("v_from_Dated", MySqlDbType.DateTime)
            Dim p3 As Object = Cmd_Suspension.Parameters.Add("v_to_Dated", MySqlDbType.DateTime)
            ' The scalar account id passes through MyConvertToDecimal before being stored in an
            ' Int64 parameter.
            p1.Value = MyConvertToDecimal(CmdCoaId.ExecuteScalar)
            p2.Value = MySqlDateTime(Global_FiscalYearStartingFrom)
            p3.Value = MySqlDateTime(Global_FiscalYearStartingTo)
            Cmd_Suspension.ExecuteNonQuery()

            MessageBox.Show("Item deleted successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The dataset is reset and refilled, then RowPosition is clamped: with 5 rows at
            ' position 4, deleting leaves 4 rows, 4 <= 4, so the position becomes 3. An empty
            ' table gives -1, which is passed to Fill_All.
            ds_subscription.Reset()
            da_subscription.SelectCommand = sqlCmd_subscription
            da_subscription.Fill(ds_subscription, "subscription_m")
            If ds_subscription.Tables(0).Rows.Count <= RowPosition Then
                RowPosition = ds_subscription.Tables(0).Rows.Count - 1
            End If
            Fill_All(RowPosition)
        End If
    End Sub

    ''' <summary>
    ''' Runs only while the detail toolbar is shown. SourceForm gives the dialog a reference back to
    ''' this form, and the explicit Dispose is needed because a form shown with ShowDialog is not
    ''' disposed on close. Update_net runs after the dialog closes whatever the user did in it.
    ''' </summary>
    Sub Add_subscriptiond()
        If Tb_AddDeleteEditD.Visible = False Then
            Exit Sub
        End If

        Dim AddEdit As New Frm_SubscriptionAddEdit
        With AddEdit
            .Text = "Add New " & Me.Text
            .SourceForm = Me
            .ShowDialog()
            .Dispose()
        End With

        Update_net()
    End Sub

    ''' <summary>
    ''' Requires a current grid row (Y of -1 means none). It opens the same dialog as the add path,
    ''' differing only in caption, and no row index is passed to it.
    ''' </summary>
    Sub edit_subscriptiond()

        If Grd_Subscription.CurrentCellAddress.Y < 0 Then Exit Sub

        If Tb_AddDeleteEditD.Visible = False Then
            Exit Sub
        End If

        Dim AddEdit As New Frm_SubscriptionAddEdit
        With AddEdit
            .Text = "Edit " & Me.Text
            .SourceForm = Me
            .ShowDialog()
            .Dispose()
        End With
        Update_net()
    End Sub

    ''' <summary>
    ''' In Edit mode the row stays in the grid, marked Deleted in its last column and hidden, so
    ''' later processing can still see it; in Add mode it is removed outright. In any other mode
    ''' nothing changes, yet Update_net still runs.
    ''' </summary>
    Sub delete_subscriptiond()

        If Grd_Subscription.CurrentCellAddress.Y < 0 Then Exit Sub

        If Tb_AddDeleteEditD.Visible = False Then
            Exit Sub
        End If
        If AddorEdit = "Edit" Then
            ' ColumnCount - 1 is column 15 under the 16-column layout from Setup_VoucherType, the
            ' hidden Edit_Status column.
            Grd_Subscription.Rows(Grd_Subscription.CurrentCellAddress.Y).Cells(Grd_Subscription.ColumnCount - 1).Value = Detail_EditStatus.Deleted
            Grd_Subscription.Rows(Grd_Subscription.CurrentCellAddress.Y).Visible = False
        ElseIf AddorEdit = "Add" Then
            Grd_Subscription.Rows.Remove(Grd_Subscription.CurrentRow)
        End If
        Update_net()
    End Sub

    ''' <summary>
    ''' Keypad minus and Delete both delete a detail row, keypad plus adds one, and F2 edits the
    ''' current one; these are the same routines the detail toolbar buttons call.
    ''' </summary>
    Private Sub Grd_subscription_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd_Subscription.KeyUp
        Select Case e.KeyCode
            Case Keys.Subtract                      'for Grid minus button
                delete_subscriptiond()

            Case Keys.Add                           'for Grid plus button
                Add_subscriptiond()

            Case Keys.Delete
                delete_subscriptiond()

            Case Keys.F2
                edit_subscriptiond()

        End Select
    End Sub

    ''' <summary>
    ''' The list is refilled on every drop-down, so it reflects the fiscalyear table at the moment
    ''' it opens.
    ''' </summary>
    Private Sub Cmb_Fiscalyear_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.DropDown
        fill_fiscalyear()
    End Sub

    Sub fill_fiscalyear()
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub

    ''' <summary>
    ''' Fills Cmb_Company from companies, using companies_id as the value and companies_name as the
    ''' display text.
    ''' </summary>
    Sub fill_Companies()
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub

    Private Sub Cmb_Company_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Company.DropDown
        fill_Companies()
    End Sub

    Private Sub Grd_subscription_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Subscription.DoubleClick
        edit_subscriptiond()
    End Sub

    ''' <summary>
    ''' Needs a created form and numeric SelectedValue in both combos. A missing Setup right removes
    ''' Tab_Setup but does not stop the method. The vouchertype_trans settings then drive the
    ''' toolbars, combos and both grid layouts.
    ''' </summary>
    Private Sub Setup_VoucherType()
        ' Calls made before the form's window exists return at once.
        If Me.Created = False Then Exit Sub

        If IsNumeric(Cmb_FiscalYear.SelectedValue) = False Or IsNumeric(Cmb_Company.SelectedValue) = False Then
            Exit Sub
        End If

        Dim cmd_Rights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @VoucherTypeId) AND (rights.user_id = (select user_id from users where user_name=@UserName) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        cmd_Rights.Parameters.AddWithValue("@VoucherTypeId", Me.Tag)
        cmd_Rights.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        Dim Rights As Integer = cmd_Rights.ExecuteScalar
        If Rights = 0 Then
            Tab_Main.TabPages.Remove(Tab_Setup)
        End If

        Dim sqlCmd_vouchertype As New MySqlCommand("select * from vouchertype_trans where company_id=@CompanyId and fiscalyear_id=@FiscalYearId and vouchertype_id=(@VoucherTypeId)", conn)
        sqlCmd_vouchertype.Parameters.AddWithValue("@CompanyId", Cmb_Company.SelectedValue)
        sqlCmd_vouchertype.Parameters.AddWithValue("@FiscalYearId", Cmb_FiscalYear.SelectedValue)
        sqlCmd_vouchertype.Parameters.AddWithValue("@VoucherTypeId", Me.Tag)
        Dim ds_vouchertype As New DataSet
        Dim da_vouchertype As New MySqlDataAdapter
        da_vouchertype.SelectCommand = sqlCmd_vouchertype
        da_vouchertype.Fill(ds_vouchertype, "vouchertype_trans")
        Dim Row As DataRow
        ' Each row overwrites the same fields, so if several rows match, the last one read wins.
        For Each Row In ds_vouchertype.Tables(0).Rows
            Party_VoucherTypeId = Row.Item("Party_VoucherTypeId")
            Item_VoucherTypeId = Row.Item("Item_VoucherTypeId")
            BarcodeActive = Row.Item("BarcodeActive")
            QtyPositve = Row.Item("QtyPositve")
            RateColumnVisible = Row.Item("RateColumnVisible")
            TaxColumnVisible = Row.Item("TaxColumnVisible")
            Dim DetailLinked As Object = Row.Item("DetailLinked")
            Dim DetailLinked_Vouchertypeid As Object = Row.Item("DetailLinked_VoucherTypeId")
            PrintType_Id = Row.Item("PrintType_Id")
            Dim PaymentTermsVisible As Object = Row.Item("PaymentTermsVisible")
            Dim VehicleVisible As Object = Row.Item("VehicleVisible")
            Dim FreightVisible As Object = Row.Item("FreightVisible")
            LetterHead_Id = Row.Item("LetterHead_Id")
            Dim WeightVisible As Object = Row.Item("WeightVisible")
            LetterHeadEnabled = Row.Item("LetterHeadEnabled")
            LocationEnabled = Row.Item("LocationEnabled")
            Location_Id = Row.Item("Location_Id")
            PartyHistory_Visible = Row.Item("PartyHistory_Visible")
            PartyBalance_Visible = Row.Item("PartyBalance_Visible")
            Dim ItemHistory_Visible As Object = Row.Item("ItemHistory_Visible")
            Dim ItemBalance_Visible As Object = Row.Item("ItemBalance_Visible")
            Dim ItemBalanceQtySerial_Load As Object = Row.Item("ItemBalanceQtySerial_Load")
            ClipBoard_Enabled = Row.Item("ClipBoard_Enabled")
            Location_VoucherTypeId = Row.Item("Location_VoucherTypeId")
            CurrencyVoucherType_Id = Row.Item("CurrencyVoucherType_Id")
            Currency_Visible = Row.Item("Currency_Visible")
            Middleman_VoucherTypeId = Row.Item("Middleman_VoucherTypeId")
            Rep_VoucherTypeId = Row.Item("Rep_VoucherTypeId")
        Next

        ' With no settings row the whole working area and toolbars are hidden, and the grid
        ' layouts below are never built.
        If ds_vouchertype.Tables(0).Rows.Count = 0 Then
            Tab_Main.Visible = False
            Tb_Navigation.Visible = False
            Tb_Main.Visible = False
            MsgBox("Voucher parameters not properly setup.", vbCritical)
            Exit Sub
        Else
            Tab_Main.Visible = True
            Tb_Navigation.Visible = True
            Tb_Main.Visible = True
        End If

        ' Only the value 1 shows the currency controls; any other value hides them.
        Lbl_Currency.Visible = IIf(Currency_Visible = 1, True, False)
        Cmb_Currency.Visible = IIf(Currency_Visible = 1, True, False)


        If ClipBoard_Enabled = 1 Then
            Tb_Copy.Visible = True
        Else
            Tb_Copy.Visible = False
        End If


        If LetterHeadEnabled = 0 Then
            Cmb_LetterHead.Enabled = False
        Else
            Cmb_LetterHead.Enabled = True
        End If

        If LocationEnabled = 0 Then
            Cmb_Location.Enabled = False
        Else
            Cmb_Location.Enabled = True
        End If

        ' Sixteen columns are laid out, with widths as percentages of Panel1.Width: at 1000 pixels
        ' Item # gets 50, Barcode 70 and the name 200. Columns 4 to 6 keep default widths.
        ' RateColumnVisible values other than 0 or 1 leave columns 8 to 10 and 13 untouched.
        ' RowCount = 0 clears any existing rows.
        With Me.Grd_Subscription
            .ColumnCount = 16
            .RowHeadersVisible = False
            .Columns(0).HeaderText = "Trans #"
            .Columns(0).Visible = False
            .Columns(1).HeaderText = "Item #"
            ' The division yields a Double that is rounded on assignment to Width; a Panel1 width
            ' of 1010 gives 50.5, which rounds to even, 50.
            .Columns(1).Width = Panel1.Width * 5 / 100
            .Columns(2).HeaderText = "Barcode"
            If BarcodeActive = 0 Then
                .Columns(2).Visible = False
            Else
                .Columns(2).Width = Panel1.Width * 7 / 100
            End If
            .Columns(3).HeaderText = "Item / Product Name"
            .Columns(3).Width = Panel1.Width * 20 / 100
            .Columns(4).HeaderText = "Detail"
            .Columns(5).HeaderText = "From"
            .Columns(6).HeaderText = "To"
            .Columns(7).HeaderText = "Qty"
            .Columns(7).Width = Panel1.Width * 4 / 100
            If RateColumnVisible = 1 Then
                .Columns(8).HeaderText = "Rate"
                .Columns(8).Width = Panel1.Width * 7 / 100
                .Columns(9).HeaderText = "Disc.%"
                .Columns(9).Width = Panel1.Width * 6 / 100
                .Columns(10).HeaderText = "Disc. Value"
                .Columns(10).Width = Panel1.Width * 6 / 100
                .Columns(13).HeaderText = "Amount"
                .Columns(13).Width = Panel1.Width * 7 / 100
            ElseIf RateColumnVisible = 0 Then
                .Columns(8).HeaderText = "Rate"
                .Columns(8).Visible = False
                .Columns(9).HeaderText = "Disc.%"
                .Columns(9).Visible = False
                .Columns(10).HeaderText = "Disc. Value"
                .Columns(10).Visible = False
                .Columns(13).HeaderText = "Amount"
                .Columns(13).Visible = False
            End If

            If TaxColumnVisible = 1 Then
                .Columns(11).HeaderText = "Tax %"
                .Columns(11).Width = Panel1.Width * 3 / 100
                .Columns(12).HeaderText = "Tax Value"
                .Columns(12).Width = Panel1.Width * 7 / 100
            Else
                .Columns(11).HeaderText = "Tax %"
                .Columns(11).Visible = False
                .Columns(12).HeaderText = "Tax Value"
                .Columns(12).Visible = False
            End If
            .Columns(14).HeaderText = "Seq_Id"
            .Columns(14).Visible = False
            .Columns(Me.Grd_Subscription.ColumnCount - 1).HeaderText = "Edit_Status"
            .Columns(Me.Grd_Subscription.ColumnCount - 1).Visible = False
            .RowCount = 0
        End With

        ' Three blocks run in sequence and the last decides the label's visibility. History only
        ' shows "Party History" with the ledger grid; balance only shows "Party Balance" with the
        ' balance label. Neither hides the label and Cmd_ShowPartyLedger, and the button is never
        ' made visible here.
        If PartyHistory_Visible = 1 Then
            Lbl_PartyLedger.Visible = True
            Grd_PartyLedger.Visible = True
            Lbl_PartyLedger.Text = "Party History"
        Else
            Lbl_PartyLedger.Visible = False
            Grd_PartyLedger.Visible = False
        End If

        If PartyBalance_Visible = 1 Then
            Lbl_PartyLedger.Visible = True
            Lbl_PartyBalance.Visible = True
            Lbl_PartyLedger.Text = "Party Balance"
        Else
            Lbl_PartyLedger.Visible = False
            Lbl_PartyBalance.Visible = False
        End If

        If PartyHistory_Visible = 1 And PartyBalance_Visible = 1 Then
            ' The doubled ampersand displays as a single "&" because a Label treats a single "&"
            ' as a mnemonic marker by default.
            Lbl_PartyLedger.Text = "History && Balance"
            Lbl_PartyLedger.Visible = True
        ElseIf PartyHistory_Visible = 1 Or PartyBalance_Visible = 1 Then
            Lbl_PartyLedger.Visible = True
        Else
            Lbl_PartyLedger.Visible = False
            Cmd_ShowPartyLedger.Visible = False
        End If

        ' The ledger grid is rebuilt with four fixed-width columns, the amount column
        ' right-aligned.
        With Grd_PartyLedger
            .AllowUserToResizeColumns = True
            .AllowUserToOrderColumns = False
            .RowCount = 0
            .ColumnCount = 4
            .RowHeadersVisible = False
            .Columns(0).HeaderText = "Date"
            .Columns(0).Width = 70
            .Columns(1).HeaderText = "Type"
            .Columns(1).Width = 100
            .Columns(2).HeaderText = "V.No."
            .Columns(2).Width = 70
            .Columns(3).HeaderText = "Amount"
            .Columns(3).Width = 110
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
    End Sub


    ''' <summary>
    ''' RowPosition indexes ds_subscription.Tables(0); first and last do no bounds check, so an
    ''' empty table makes move2last pass -1 to Fill_All.
    ''' </summary>
    Private Sub move2first()
        RowPosition = 0
        Fill_All(RowPosition)
    End Sub

    ''' <summary>
    ''' The decrement happens before the check, so at position 0 it becomes -1, triggers the message
    ''' and is restored to 0 without redrawing.
    ''' </summary>
    Private Sub move2previous()
        RowPosition = RowPosition - 1
        If RowPosition < 0 Then
            MsgBox("No previous records found", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = 0
            Exit Sub
        End If
        Fill_All(RowPosition)
    End Sub

    ''' <summary>
    ''' With 3 rows at position 2, moving next gives 3, which exceeds 2, so the message shows and
    ''' the position returns to 2 without redrawing.
    ''' </summary>
    Private Sub move2next()
        RowPosition = RowPosition + 1
        If RowPosition > ds_subscription.Tables(0).Rows.Count - 1 Then
            MsgBox("Records finished", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = ds_subscription.Tables(0).Rows.Count - 1
            Exit Sub
        End If
        Fill_All(RowPosition)
    End Sub

    Private Sub move2last()
        RowPosition = ds_subscription.Tables(0).Rows.Count - 1
        Fill_All(RowPosition)
    End Sub

    ''' <summary>
    ''' The navigation and toolbar handlers below only forward to the matching routine.
    ''' </summary>
    Private Sub Move_First_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_First.Click
        move2first()
    End Sub

    Private Sub Move_Previous_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Previous.Click
        move2previous()
    End Sub

    Private Sub move_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Next.Click
        move2next()
    End Sub

    Private Sub move_Last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Last.Click
        move2last()
    End Sub

    Private Sub tb_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Add.Click
        Add_subscription()
    End Sub

    Private Sub tb_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Delete.Click
        Delete_subscription()
    End Sub

    Private Sub tb_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Edit.Click
        Edit_subscription()
    End Sub

    Private Sub tb_Revert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Revert.Click
        revert_subscription()
    End Sub

    Private Sub tb_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Save.Click
        save_subscription()
    End Sub

    Private Sub tb_AddD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_AddD.Click
        Add_subscriptiond()
    End Sub

    Private Sub tb_DeleteD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_DeleteD.Click
        delete_subscriptiond()
    End Sub

    Private Sub tb_EditD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_EditD.Click
        edit_subscriptiond()
    End Sub

    ''' <summary>
    ''' The same rights lookup is used here with the Search access type; on success the tab page
    ''' named "Tab_List" is selected by its key.
    ''' </summary>
    Private Sub tb_Find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_find.Click
        Dim cmd_Rights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @VoucherTypeId) AND (rights.user_id = (select user_id from users where user_name=@UserName) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmd_Rights.Parameters.AddWithValue("@VoucherTypeId", Me.Tag)
        cmd_Rights.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        Dim Rights As Integer = cmd_Rights.ExecuteScalar
        If Rights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_List")
    End Sub

End Class
